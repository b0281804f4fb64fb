-- Stand-in for Microsoft SQL Server (part of stubs/SqlServer): PostgreSQL helpers for the T-SQL that the translator
-- passes on: string +, case-insensitive text (citext), DATEDIFF/DATEADD units, LEN, CHARINDEX, ...
CREATE EXTENSION IF NOT EXISTS citext;
CREATE TABLE IF NOT EXISTS public.ts_names(lname text PRIMARY KEY, name text);
CREATE TABLE IF NOT EXISTS public.ts_procedures(name text PRIMARY KEY, params text, body text);

-- CREATE OPERATOR unless it exists
CREATE OR REPLACE FUNCTION public.ts_operator(def text) RETURNS void LANGUAGE plpgsql AS $$
BEGIN EXECUTE 'CREATE OPERATOR ' || def; EXCEPTION WHEN duplicate_function OR duplicate_object THEN NULL; END $$;
DROP OPERATOR IF EXISTS public.= (citext, bigint); DROP OPERATOR IF EXISTS public.<> (citext, bigint);
DROP OPERATOR IF EXISTS public.= (bigint, citext); DROP OPERATOR IF EXISTS public.<> (bigint, citext);

CREATE OR REPLACE FUNCTION public.ts_concat(text, text) RETURNS text LANGUAGE sql IMMUTABLE AS $$ SELECT $1 || $2 $$;
CREATE OR REPLACE FUNCTION public.ts_addday(timestamp, integer) RETURNS timestamp LANGUAGE sql IMMUTABLE AS $$ SELECT $1 + $2 * interval '1 day' $$;
CREATE OR REPLACE FUNCTION public.ts_subday(timestamp, integer) RETURNS timestamp LANGUAGE sql IMMUTABLE AS $$ SELECT $1 - $2 * interval '1 day' $$;
CREATE OR REPLACE FUNCTION public.ts_ilike_num(bigint, text) RETURNS boolean LANGUAGE sql IMMUTABLE AS $$ SELECT $1::text ILIKE $2 $$;
CREATE OR REPLACE FUNCTION public.ts_nilike_num(bigint, text) RETURNS boolean LANGUAGE sql IMMUTABLE AS $$ SELECT $1::text NOT ILIKE $2 $$;
-- varchar compared with a number: SQL Server compares as numbers
CREATE OR REPLACE FUNCTION public.ts_txt_num(text) RETURNS numeric LANGUAGE sql IMMUTABLE AS $$
SELECT CASE WHEN $1 ~ '^\s*[-+]?(\d+\.?\d*|\.\d+)\s*$' THEN trim($1)::numeric END $$;
CREATE OR REPLACE FUNCTION public.ts_eq_txt_num(text, bigint) RETURNS boolean LANGUAGE sql IMMUTABLE AS $$ SELECT public.ts_txt_num($1) = $2 $$;
CREATE OR REPLACE FUNCTION public.ts_ne_txt_num(text, bigint) RETURNS boolean LANGUAGE sql IMMUTABLE AS $$ SELECT public.ts_txt_num($1) <> $2 $$;
CREATE OR REPLACE FUNCTION public.ts_eq_num_txt(bigint, text) RETURNS boolean LANGUAGE sql IMMUTABLE AS $$ SELECT $1 = public.ts_txt_num($2) $$;
CREATE OR REPLACE FUNCTION public.ts_ne_num_txt(bigint, text) RETURNS boolean LANGUAGE sql IMMUTABLE AS $$ SELECT $1 <> public.ts_txt_num($2) $$;
SELECT public.ts_operator($op$public.+ (LEFTARG = text, RIGHTARG = text, FUNCTION = public.ts_concat)$op$);
SELECT public.ts_operator($op$public.+ (LEFTARG = timestamp, RIGHTARG = integer, FUNCTION = public.ts_addday)$op$);
SELECT public.ts_operator($op$public.- (LEFTARG = timestamp, RIGHTARG = integer, FUNCTION = public.ts_subday)$op$);
SELECT public.ts_operator($op$public.~~* (LEFTARG = bigint, RIGHTARG = text, FUNCTION = public.ts_ilike_num)$op$);
SELECT public.ts_operator($op$public.!~~* (LEFTARG = bigint, RIGHTARG = text, FUNCTION = public.ts_nilike_num)$op$);
SELECT public.ts_operator($op$public.= (LEFTARG = text, RIGHTARG = bigint, FUNCTION = public.ts_eq_txt_num)$op$);
SELECT public.ts_operator($op$public.<> (LEFTARG = text, RIGHTARG = bigint, FUNCTION = public.ts_ne_txt_num)$op$);
SELECT public.ts_operator($op$public.= (LEFTARG = bigint, RIGHTARG = text, FUNCTION = public.ts_eq_num_txt)$op$);
SELECT public.ts_operator($op$public.<> (LEFTARG = bigint, RIGHTARG = text, FUNCTION = public.ts_ne_num_txt)$op$);
CREATE OR REPLACE FUNCTION public.ts_lt_txt_num(text, bigint) RETURNS boolean LANGUAGE sql IMMUTABLE AS $$ SELECT public.ts_txt_num($1) < $2 $$;
CREATE OR REPLACE FUNCTION public.ts_gt_txt_num(text, bigint) RETURNS boolean LANGUAGE sql IMMUTABLE AS $$ SELECT public.ts_txt_num($1) > $2 $$;
CREATE OR REPLACE FUNCTION public.ts_mul_txt_num(text, bigint) RETURNS numeric LANGUAGE sql IMMUTABLE AS $$ SELECT public.ts_txt_num($1) * $2 $$;
SELECT public.ts_operator($op$public.< (LEFTARG = text, RIGHTARG = bigint, FUNCTION = public.ts_lt_txt_num)$op$);
SELECT public.ts_operator($op$public.> (LEFTARG = text, RIGHTARG = bigint, FUNCTION = public.ts_gt_txt_num)$op$);
SELECT public.ts_operator($op$public.* (LEFTARG = text, RIGHTARG = bigint, FUNCTION = public.ts_mul_txt_num)$op$);

CREATE OR REPLACE FUNCTION public.scope_identity() RETURNS numeric LANGUAGE plpgsql AS $$
BEGIN RETURN lastval(); EXCEPTION WHEN others THEN RETURN NULL; END $$;

CREATE OR REPLACE FUNCTION public.ts_datediff(u text, a timestamp, b timestamp) RETURNS integer LANGUAGE sql IMMUTABLE AS $$
SELECT CASE u
  WHEN 'year' THEN (extract(year FROM b) - extract(year FROM a))::int
  WHEN 'quarter' THEN ((extract(year FROM b) - extract(year FROM a)) * 4 + extract(quarter FROM b) - extract(quarter FROM a))::int
  WHEN 'month' THEN ((extract(year FROM b) - extract(year FROM a)) * 12 + extract(month FROM b) - extract(month FROM a))::int
  WHEN 'week' THEN ((date_trunc('day', b)::date - extract(dow FROM b)::int) - (date_trunc('day', a)::date - extract(dow FROM a)::int)) / 7
  WHEN 'hour' THEN (extract(epoch FROM date_trunc('hour', b) - date_trunc('hour', a)) / 3600)::int
  WHEN 'minute' THEN (extract(epoch FROM date_trunc('minute', b) - date_trunc('minute', a)) / 60)::int
  WHEN 'second' THEN extract(epoch FROM date_trunc('second', b) - date_trunc('second', a))::int
  WHEN 'millisecond' THEN (extract(epoch FROM b - a) * 1000)::int
  ELSE (b::date - a::date) END $$;

CREATE OR REPLACE FUNCTION public.ts_dateadd(u text, n float8, d timestamp) RETURNS timestamp LANGUAGE sql IMMUTABLE AS $$
SELECT CASE u
  WHEN 'year' THEN d + trunc(n)::int * interval '1 year'
  WHEN 'quarter' THEN d + trunc(n)::int * interval '3 month'
  WHEN 'month' THEN d + trunc(n)::int * interval '1 month'
  WHEN 'week' THEN d + trunc(n)::int * interval '7 day'
  WHEN 'hour' THEN d + trunc(n)::int * interval '1 hour'
  WHEN 'minute' THEN d + trunc(n)::int * interval '1 minute'
  WHEN 'second' THEN d + trunc(n)::int * interval '1 second'
  WHEN 'millisecond' THEN d + trunc(n)::int * interval '1 millisecond'
  ELSE d + trunc(n)::int * interval '1 day' END $$;

CREATE OR REPLACE FUNCTION public.ts_datepart(u text, d timestamp) RETURNS integer LANGUAGE sql IMMUTABLE AS $$
SELECT CASE u WHEN 'dow' THEN extract(dow FROM d)::int + 1 ELSE date_part(u, d)::int END $$;
CREATE OR REPLACE FUNCTION public.ts_datename(u text, d timestamp) RETURNS text LANGUAGE sql IMMUTABLE AS $$
SELECT CASE u WHEN 'month' THEN trim(to_char(d, 'Month')) WHEN 'dow' THEN trim(to_char(d, 'Day')) ELSE date_part(u, d)::int::text END $$;

CREATE OR REPLACE FUNCTION public.ts_year(timestamp) RETURNS integer LANGUAGE sql IMMUTABLE AS $$ SELECT extract(year FROM $1)::int $$;
CREATE OR REPLACE FUNCTION public.ts_month(timestamp) RETURNS integer LANGUAGE sql IMMUTABLE AS $$ SELECT extract(month FROM $1)::int $$;
CREATE OR REPLACE FUNCTION public.ts_day(timestamp) RETURNS integer LANGUAGE sql IMMUTABLE AS $$ SELECT extract(day FROM $1)::int $$;
CREATE OR REPLACE FUNCTION public.ts_eomonth(timestamp) RETURNS date LANGUAGE sql IMMUTABLE AS $$ SELECT (date_trunc('month', $1) + interval '1 month - 1 day')::date $$;

CREATE OR REPLACE FUNCTION public.ts_len(text) RETURNS integer LANGUAGE sql IMMUTABLE AS $$ SELECT length(rtrim($1)) $$;
CREATE OR REPLACE FUNCTION public.ts_len(bigint) RETURNS integer LANGUAGE sql IMMUTABLE AS $$ SELECT length($1::text) $$;
CREATE OR REPLACE FUNCTION public.ts_datalength(text) RETURNS integer LANGUAGE sql IMMUTABLE AS $$ SELECT octet_length($1) $$;
CREATE OR REPLACE FUNCTION public.ts_datalength(bytea) RETURNS integer LANGUAGE sql IMMUTABLE AS $$ SELECT length($1) $$;
CREATE OR REPLACE FUNCTION public.ts_charindex(text, text) RETURNS integer LANGUAGE sql IMMUTABLE AS $$ SELECT strpos(lower($2), lower($1)) $$;
CREATE OR REPLACE FUNCTION public.ts_charindex(text, text, integer) RETURNS integer LANGUAGE sql IMMUTABLE AS $$
SELECT CASE WHEN strpos(lower(substr($2, greatest($3, 1))), lower($1)) = 0 THEN 0 ELSE strpos(lower(substr($2, greatest($3, 1))), lower($1)) + greatest($3, 1) - 1 END $$;
CREATE OR REPLACE FUNCTION public.ts_patindex(p text, s text) RETURNS integer LANGUAGE sql IMMUTABLE AS $$
SELECT coalesce((SELECT length(m[1]) + 1 FROM regexp_match(s,
  '^(.*?)' || replace(replace(regexp_replace(regexp_replace(p, '^%', ''), '%$', ''), '%', '.*'), '_', '.')
  || CASE WHEN p LIKE '%\%' THEN '' ELSE '$' END, 'i') AS m), 0) $$;
CREATE OR REPLACE FUNCTION public.ts_isnumeric(text) RETURNS integer LANGUAGE sql IMMUTABLE AS $$
SELECT CASE WHEN $1 ~ '^\s*[-+]?(\d+\.?\d*|\.\d+)([eE][-+]?\d+)?\s*$' THEN 1 ELSE 0 END $$;
CREATE OR REPLACE FUNCTION public.ts_space(integer) RETURNS text LANGUAGE sql IMMUTABLE AS $$ SELECT repeat(' ', $1) $$;
CREATE OR REPLACE FUNCTION public.ts_str(float8) RETURNS text LANGUAGE sql IMMUTABLE AS $$ SELECT lpad(round($1)::bigint::text, 10) $$;
CREATE OR REPLACE FUNCTION public.ts_square(float8) RETURNS float8 LANGUAGE sql IMMUTABLE AS $$ SELECT $1 * $1 $$;
CREATE OR REPLACE FUNCTION public.ts_stuff(text, integer, integer, text) RETURNS text LANGUAGE sql IMMUTABLE AS $$ SELECT overlay($1 placing $4 from $2 for $3) $$;
CREATE OR REPLACE FUNCTION public.round(float8, integer) RETURNS float8 LANGUAGE sql IMMUTABLE AS $$ SELECT round($1::numeric, $2)::float8 $$;
CREATE OR REPLACE FUNCTION public.round(float8, integer, integer) RETURNS float8 LANGUAGE sql IMMUTABLE AS $$ SELECT CASE WHEN $3 = 0 THEN round($1::numeric, $2)::float8 ELSE trunc($1::numeric, $2)::float8 END $$;
CREATE OR REPLACE FUNCTION public.round(numeric, integer, integer) RETURNS numeric LANGUAGE sql IMMUTABLE AS $$ SELECT CASE WHEN $3 = 0 THEN round($1, $2) ELSE trunc($1, $2) END $$;
CREATE OR REPLACE FUNCTION public.ts_format(timestamp, text) RETURNS text LANGUAGE sql IMMUTABLE AS $$ SELECT to_char($1, 'MM/DD/YYYY') $$;

CREATE OR REPLACE FUNCTION public.ts_bitnot(smallint) RETURNS smallint LANGUAGE sql IMMUTABLE AS $$ SELECT CASE WHEN $1 = 0 THEN 1 WHEN $1 IS NULL THEN NULL ELSE 0 END::smallint $$;
CREATE OR REPLACE FUNCTION public.ts_bitnot(integer) RETURNS integer LANGUAGE sql IMMUTABLE AS $$ SELECT ~$1 $$;

-- ISNULL(x, '') where '' becomes the zero of x's type, as in SQL Server
CREATE OR REPLACE FUNCTION public.ts_isnull_empty(text) RETURNS text LANGUAGE sql IMMUTABLE AS $$ SELECT coalesce($1, '') $$;
CREATE OR REPLACE FUNCTION public.ts_isnull_empty(bigint) RETURNS bigint LANGUAGE sql IMMUTABLE AS $$ SELECT coalesce($1, 0) $$;
CREATE OR REPLACE FUNCTION public.ts_isnull_empty(integer) RETURNS integer LANGUAGE sql IMMUTABLE AS $$ SELECT coalesce($1, 0) $$;
CREATE OR REPLACE FUNCTION public.ts_isnull_empty(smallint) RETURNS smallint LANGUAGE sql IMMUTABLE AS $$ SELECT coalesce($1, 0::smallint) $$;
CREATE OR REPLACE FUNCTION public.ts_isnull_empty(numeric) RETURNS numeric LANGUAGE sql IMMUTABLE AS $$ SELECT coalesce($1, 0) $$;
CREATE OR REPLACE FUNCTION public.ts_isnull_empty(float8) RETURNS float8 LANGUAGE sql IMMUTABLE AS $$ SELECT coalesce($1, 0) $$;
CREATE OR REPLACE FUNCTION public.ts_isnull_empty(timestamp) RETURNS timestamp LANGUAGE sql IMMUTABLE AS $$ SELECT coalesce($1, '1900-01-01') $$;
CREATE OR REPLACE FUNCTION public.ts_isnull_empty(date) RETURNS date LANGUAGE sql IMMUTABLE AS $$ SELECT coalesce($1, '1900-01-01') $$;

-- SQL Server converts text to numbers and dates on assignment (INSERT ... SELECT, UPDATE SET)
DO $$ DECLARE src text; dst text; BEGIN
  FOREACH src IN ARRAY ARRAY['text', 'citext'] LOOP
    FOREACH dst IN ARRAY ARRAY['bigint', 'integer', 'smallint', 'float8', 'numeric', 'timestamp', 'date'] LOOP
      BEGIN
        EXECUTE format('CREATE CAST (%s AS %s) WITH INOUT AS ASSIGNMENT', src, dst);
      EXCEPTION WHEN duplicate_object THEN NULL; END;
    END LOOP;
  END LOOP;
END $$;

-- varchar + int adds (SQL Server converts the text to a number)
CREATE OR REPLACE FUNCTION public.ts_add_txt_num(text, bigint) RETURNS bigint LANGUAGE sql IMMUTABLE AS $$ SELECT trim($1)::bigint + $2 $$;
CREATE OR REPLACE FUNCTION public.ts_add_num_txt(bigint, text) RETURNS bigint LANGUAGE sql IMMUTABLE AS $$ SELECT $1 + trim($2)::bigint $$;
SELECT public.ts_operator($op$public.+ (LEFTARG = text, RIGHTARG = bigint, FUNCTION = public.ts_add_txt_num)$op$);
SELECT public.ts_operator($op$public.+ (LEFTARG = bigint, RIGHTARG = text, FUNCTION = public.ts_add_num_txt)$op$);

-- text built from case-insensitive columns stays case-insensitive (SQL Server's collation applies to the result too)
CREATE OR REPLACE FUNCTION public.ts_concat_ci(citext, citext) RETURNS citext LANGUAGE sql IMMUTABLE AS $$ SELECT ($1::text || $2::text)::citext $$;
SELECT public.ts_operator($op$public.+ (LEFTARG = citext, RIGHTARG = citext, FUNCTION = public.ts_concat_ci)$op$);
CREATE OR REPLACE FUNCTION public.ts_isnull_empty(citext) RETURNS citext LANGUAGE sql IMMUTABLE AS $$ SELECT coalesce($1, '') $$;
CREATE OR REPLACE FUNCTION public.left(citext, integer) RETURNS citext LANGUAGE sql IMMUTABLE AS $$ SELECT pg_catalog.left($1::text, $2)::citext $$;
CREATE OR REPLACE FUNCTION public.right(citext, integer) RETURNS citext LANGUAGE sql IMMUTABLE AS $$ SELECT pg_catalog.right($1::text, $2)::citext $$;
CREATE OR REPLACE FUNCTION public.substring(citext, integer, integer) RETURNS citext LANGUAGE sql IMMUTABLE AS $$ SELECT pg_catalog.substr($1::text, $2, $3)::citext $$;
CREATE OR REPLACE FUNCTION public.ltrim(citext) RETURNS citext LANGUAGE sql IMMUTABLE AS $$ SELECT pg_catalog.ltrim($1::text)::citext $$;
CREATE OR REPLACE FUNCTION public.rtrim(citext) RETURNS citext LANGUAGE sql IMMUTABLE AS $$ SELECT pg_catalog.rtrim($1::text)::citext $$;

-- SUM and AVG give the argument's type as in SQL Server (SUM(int) int, SUM(bigint) bigint, AVG(int) truncated int)
CREATE OR REPLACE FUNCTION public.ts_avg_int(bigint[]) RETURNS integer LANGUAGE sql IMMUTABLE AS $$ SELECT CASE WHEN $1[1] = 0 THEN NULL ELSE ($1[2] / $1[1])::integer END $$;
CREATE OR REPLACE FUNCTION public.ts_avg_acc(numeric[], numeric) RETURNS numeric[] LANGUAGE sql IMMUTABLE AS $$ SELECT CASE WHEN $2 IS NULL THEN $1 ELSE ARRAY[$1[1] + 1, $1[2] + $2] END $$;
CREATE OR REPLACE FUNCTION public.ts_avg_acc_big(numeric[], bigint) RETURNS numeric[] LANGUAGE sql IMMUTABLE AS $$ SELECT CASE WHEN $2 IS NULL THEN $1 ELSE ARRAY[$1[1] + 1, $1[2] + $2] END $$;
CREATE OR REPLACE FUNCTION public.ts_avg_big(numeric[]) RETURNS bigint LANGUAGE sql IMMUTABLE AS $$ SELECT CASE WHEN $1[1] = 0 THEN NULL ELSE trunc($1[2] / $1[1])::bigint END $$;
CREATE OR REPLACE FUNCTION public.ts_avg_num(numeric[]) RETURNS numeric LANGUAGE sql IMMUTABLE AS $$ SELECT CASE WHEN $1[1] = 0 THEN NULL ELSE $1[2] / $1[1] END $$;
CREATE OR REPLACE FUNCTION public.ts_aggregate(def text) RETURNS void LANGUAGE plpgsql AS $$
BEGIN EXECUTE 'CREATE AGGREGATE ' || def; EXCEPTION WHEN duplicate_function OR duplicate_object THEN NULL; END $$;
SELECT public.ts_aggregate($a$public.ts_sum(integer) (SFUNC = int4pl, STYPE = integer)$a$);
CREATE OR REPLACE FUNCTION public.ts_sum2(integer, smallint) RETURNS integer LANGUAGE sql IMMUTABLE AS $$ SELECT CASE WHEN $2 IS NULL THEN $1 ELSE coalesce($1, 0) + $2 END $$;
SELECT public.ts_aggregate($a$public.ts_sum(smallint) (SFUNC = public.ts_sum2, STYPE = integer)$a$);
SELECT public.ts_aggregate($a$public.ts_sum(bigint) (SFUNC = int8pl, STYPE = bigint)$a$);
SELECT public.ts_aggregate($a$public.ts_sum(numeric) (SFUNC = numeric_add, STYPE = numeric)$a$);
SELECT public.ts_aggregate($a$public.ts_sum(double precision) (SFUNC = float8pl, STYPE = double precision)$a$);
SELECT public.ts_aggregate($a$public.ts_avg(integer) (SFUNC = int4_avg_accum, STYPE = bigint[], FINALFUNC = public.ts_avg_int, INITCOND = '{0,0}')$a$);
SELECT public.ts_aggregate($a$public.ts_avg(bigint) (SFUNC = public.ts_avg_acc_big, STYPE = numeric[], FINALFUNC = public.ts_avg_big, INITCOND = '{0,0}')$a$);
SELECT public.ts_aggregate($a$public.ts_avg(numeric) (SFUNC = public.ts_avg_acc, STYPE = numeric[], FINALFUNC = public.ts_avg_num, INITCOND = '{0,0}')$a$);
SELECT public.ts_aggregate($a$public.ts_avg(double precision) (SFUNC = float8_accum, STYPE = double precision[], FINALFUNC = float8_avg, INITCOND = '{0,0,0}')$a$);
