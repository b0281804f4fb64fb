// Stand-in for Microsoft SQL Server (part of stubs/SqlServer): turns the T-SQL that the suite sends into
// PostgreSQL statements. The batch is split and its IF/BEGIN..END/UPDATE..FROM structure read with ScriptDom;
// each statement is then rewritten token by token (names, parameters, functions, TOP, NULL ordering, LIKE, ...).
using System.Text;
using Microsoft.SqlServer.TransactSql.ScriptDom;

namespace SqlServerStandIn;

public sealed class Stmt
{
    public string Kind = "sql";            // sql | if | block | noop | error
    public string Sql;                     // PostgreSQL text; parameters appear as \u0001name\u0002
    public Stmt Pred;                      // for "if": a SELECT giving 1/0
    public List<Stmt> Then = new(), Else = new();
    public Dictionary<string, string> Names = new();   // lower-case name -> spelling in the T-SQL
    public HashSet<string> Stores = new();             // document-store schemas the statement names
    public List<string> Tables = new();                // tables named after FROM/JOIN/INTO/UPDATE, for SELECT * column spelling
    public bool Ddl;
}

enum K { Word, QIdent, Var, Str, Num, Sym }

sealed class Tok
{
    public K Kind; public string Text; public bool Sp = true; public bool Keyword;
    public Tok(K k, string t, bool sp = true) { Kind = k; Text = t; Sp = sp; }
    public string L => Text.ToLowerInvariant();
    public bool Is(string w) => (Kind == K.Word || Kind == K.Sym) && string.Equals(Text, w, StringComparison.OrdinalIgnoreCase);
    public override string ToString() => Text;
}

public static class Translator
{
    public const char P0 = '\u0001', P1 = '\u0002';
    static readonly Dictionary<string, List<Stmt>> cache = new();
    public static readonly HashSet<string> MainDatabases = new(StringComparer.OrdinalIgnoreCase) { "OBDAVIO_Software", "OBDAVIO_DriverPortal", "master", "ComplianceDb", "CAMS" };

    public static bool IsStore(string db) => db.StartsWith("OBDAVIODocuments", StringComparison.OrdinalIgnoreCase);
    public static string StoreSchema(string db) => new string(db.ToLowerInvariant().Where(char.IsLetterOrDigit).ToArray());

    public static List<Stmt> Translate(string tsql)
    {
        lock (cache) if (cache.TryGetValue(tsql, out var c)) return c;
        var list = TranslateUncached(tsql);
        lock (cache) { if (cache.Count > 5000) cache.Clear(); cache[tsql] = list; }
        return list;
    }

    static List<Stmt> TranslateUncached(string tsql)
    {
        var parser = new TSql160Parser(true);
        var frag = parser.Parse(new StringReader(tsql), out var errors);
        var result = new List<Stmt>();
        if (errors.Count > 0 || frag is not TSqlScript script)
        {
            // Not parsed: run the text as one statement after the token rewrite.
            var toks = parser.GetTokenStream(new StringReader(tsql), out _);
            // When ScriptDom reports parse errors, the text is still run as one statement after
            // the token rewrite. SQL Server rejects the whole batch with a syntax error and runs
            // none of it.
            result.Add(FromTokens(toks, 0, toks.Count - 1, null));
            return result;
        }
        foreach (var b in script.Batches)
            foreach (var s in b.Statements) result.Add(Statement(s));
        return result;
    }

    static Stmt Statement(TSqlStatement s)
    {
        var toks = s.ScriptTokenStream;
        switch (s)
        {
            case IfStatement i:
                {
                    var st = new Stmt { Kind = "if" };
                    var p = FromTokens(toks, i.Predicate.FirstTokenIndex, i.Predicate.LastTokenIndex, null);
                    p.Sql = "SELECT CASE WHEN " + p.Sql + " THEN 1 ELSE 0 END";
                    st.Pred = p;
                    st.Then.Add(Statement(i.ThenStatement));
                    if (i.ElseStatement != null) st.Else.Add(Statement(i.ElseStatement));
                    return st;
                }
            case BeginEndBlockStatement be:
                {
                    var st = new Stmt { Kind = "block" };
                    foreach (var x in be.StatementList.Statements) st.Then.Add(Statement(x));
                    return st;
                }
            case PredicateSetStatement or SetTransactionIsolationLevelStatement or UseStatement or SetRowCountStatement or SetTextSizeStatement or SetCommandStatement or (SetOnOffStatement and not SetIdentityInsertStatement) or SetErrorLevelStatement:
                // These SET options and USE change nothing here. The current database, isolation
                // level, SET ROWCOUNT limit and session options that SQL Server would switch are
                // ignored, so later statements run as if these were never sent.
                return new Stmt { Kind = "noop" };
            case SetIdentityInsertStatement si:
                {
                    // SET IDENTITY_INSERT ON is a no-op here, so explicit identity values are
                    // accepted at any time. SQL Server refuses them unless the option is on for
                    // that table. OFF only moves the sequence of the column named id to MAX(id),
                    // or to 1 for an empty table.
                    if (si.IsOn) return new Stmt { Kind = "noop" };
                    // after explicit keys, move the identity past them
                    var tb = FromTokens(toks, si.Table.FirstTokenIndex, si.Table.LastTokenIndex, null);
                    return new Stmt
                    {
                        Sql = $"SELECT setval(pg_get_serial_sequence({Lit(tb.Sql.Replace("\"", ""))}, 'id'), GREATEST((SELECT MAX(id) FROM {tb.Sql}), 1))",
                        Stores = tb.Stores, Names = tb.Names, Kind = "sqlquiet"
                    };
                }
            case CreateProcedureStatement cp: return Procedure(cp);
            case CreateFunctionStatement cf: return Function(cf);
            case UpdateStatement u: return Update(u);
            case DeleteStatement d when d.DeleteSpecification.FromClause != null: return Delete(d);
        }
        var r = FromTokens(toks, s.FirstTokenIndex, s.LastTokenIndex, null);
        if (s is CreateTableStatement or AlterTableStatement) r.Ddl = true;
        return r;
    }

    // CREATE PROCEDURE: kept as T-SQL text in ts_procedures; a call runs the body through this translator.
    static Stmt Procedure(CreateProcedureStatement cp)
    {
        var name = cp.ProcedureReference.Name.BaseIdentifier.Value.ToLowerInvariant();
        var ps = string.Join(",", cp.Parameters.Select(p => p.VariableName.Value.TrimStart('@').ToLowerInvariant()));
        var sts = cp.StatementList.Statements;
        var first = sts[0]; var last = sts[sts.Count - 1];
        var body = cp.ScriptTokenStream;
        var sb = new StringBuilder();
        for (int i = first.FirstTokenIndex; i <= last.LastTokenIndex; i++) sb.Append(body[i].Text);
        // The procedure body is stored as text without being checked. A second CREATE with the
        // same name silently replaces it, whereas SQL Server raises an error when the procedure
        // already exists.
        return new Stmt
        {
            Sql = "INSERT INTO ts_procedures(name, params, body) VALUES (" + Lit(name) + "," + Lit(ps) + "," + Lit(sb.ToString()) +
                  ") ON CONFLICT (name) DO UPDATE SET params = EXCLUDED.params, body = EXCLUDED.body"
        };
    }

    // CREATE FUNCTION f(@a type, ...) RETURNS type AS BEGIN RETURN expr END  ->  a PostgreSQL SQL function.
    static Stmt Function(CreateFunctionStatement cf)
    {
        var toks = cf.ScriptTokenStream;
        var vars = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
        var args = new List<string>();
        foreach (var p in cf.Parameters)
        {
            vars[p.VariableName.Value.TrimStart('@')] = "$" + (args.Count + 1);
            args.Add(TypeOf(toks, p.DataType.FirstTokenIndex, p.DataType.LastTokenIndex));
        }
        var rt = (ScalarFunctionReturnType)cf.ReturnType;
        // Only the expression of the last RETURN becomes the PostgreSQL function. Any DECLARE,
        // SET, IF or earlier RETURN in the body is dropped, so a function whose result depends on
        // those steps gives other results than on SQL Server.
        var rets = new List<ReturnStatement>(); cf.StatementList.Accept(new Returns(rets)); var ret = rets.Last();
        var e = FromTokens(toks, ret.Expression.FirstTokenIndex, ret.Expression.LastTokenIndex, vars);
        var name = cf.Name.BaseIdentifier.Value.ToLowerInvariant();
        return new Stmt
        {
            Sql = $"CREATE OR REPLACE FUNCTION {name}({string.Join(",", args)}) RETURNS {TypeOf(toks, rt.DataType.FirstTokenIndex, rt.DataType.LastTokenIndex)} LANGUAGE sql AS $ts$ SELECT {e.Sql} $ts$",
            Names = e.Names
        };
    }

    static string TypeOf(IList<TSqlParserToken> toks, int a, int b)
    {
        var t = Tokens(toks, a, b);
        var outl = new List<Tok>();
        MapType(t, 0, outl);
        return string.Join(" ", outl.Select(x => x.Text));
    }

    // UPDATE x SET ... FROM ... : PostgreSQL's FROM must not repeat the target, so the target gets its own alias
    // and is tied to the FROM copy by ctid.
    static Stmt Update(UpdateStatement u)
    {
        var us = u.UpdateSpecification;
        var toks = u.ScriptTokenStream;
        var names = new Dictionary<string, string>();
        var stores = new HashSet<string>();
        string Part(TSqlFragment f) { var s = FromTokens(toks, f.FirstTokenIndex, f.LastTokenIndex, null); foreach (var kv in s.Names) names.TryAdd(kv.Key, kv.Value); stores.UnionWith(s.Stores); return s.Sql; }
        var sets = new List<string>();
        foreach (var sc in us.SetClauses)
        {
            if (sc is AssignmentSetClause a && a.Column != null)
            {
                var col = a.Column.MultiPartIdentifier.Identifiers.Last().Value;
                sets.Add(Ident(col) + " = " + Part(a.NewValue));
            }
            else sets.Add(Part(sc));
        }
        var target = (NamedTableReference)us.Target;
        string tname = target.SchemaObject.BaseIdentifier.Value;
        var sb = new StringBuilder("UPDATE ");
        if (us.FromClause == null)
        {
            sb.Append(Part(target)).Append(" SET ").Append(string.Join(", ", sets));
            if (us.WhereClause != null) sb.Append(' ').Append(Part(us.WhereClause));
        }
        else
        {
            var refs = new List<NamedTableReference>();
            us.FromClause.Accept(new TableRefs(refs));
            var match = refs.FirstOrDefault(r => r.Alias != null && r.Alias.Value.Equals(tname, StringComparison.OrdinalIgnoreCase))
                     ?? refs.FirstOrDefault(r => r.Alias == null && r.SchemaObject.BaseIdentifier.Value.Equals(tname, StringComparison.OrdinalIgnoreCase));
            if (match == null)
            {
                sb.Append(Part(target)).Append(" SET ").Append(string.Join(", ", sets)).Append(' ').Append(Part(us.FromClause));
                if (us.WhereClause != null) sb.Append(' ').Append(Part(us.WhereClause));
            }
            else
            {
                var real = FromTokens(toks, match.SchemaObject.FirstTokenIndex, match.SchemaObject.LastTokenIndex, null).Sql;
                var refName = Ident(match.Alias?.Value ?? match.SchemaObject.BaseIdentifier.Value);
                // names inside the sub-selects resolve to the FROM copy of the target, as in SQL Server
                var from = Part(us.FromClause);
                var where = us.WhereClause != null ? " AND (" + Part(us.WhereClause.SearchCondition) + ")" : "";
                var cols = sets.Select(x => x.Substring(0, x.IndexOf(" = "))).ToList();
                var vals = sets.Select(x => x.Substring(x.IndexOf(" = ") + 3)).ToList();
                sb.Append(real).Append(" AS ts_target SET ");
                var sub = $" {from} WHERE ts_target.ctid = {refName}.ctid{where} LIMIT 1)";
                if (cols.Count == 1) sb.Append(cols[0]).Append(" = (SELECT ").Append(vals[0]).Append(sub);
                else sb.Append('(').Append(string.Join(", ", cols)).Append(") = (SELECT ").Append(string.Join(", ", vals)).Append(sub);
                sb.Append($" WHERE ts_target.ctid IN (SELECT {refName}.ctid {from} WHERE 1=1{where})");
            }
        }
        return new Stmt { Sql = sb.ToString(), Names = names, Stores = stores };
    }

    static Stmt Delete(DeleteStatement d)
    {
        var ds = d.DeleteSpecification;
        var toks = d.ScriptTokenStream;
        var names = new Dictionary<string, string>();
        string Part(TSqlFragment f) { var s = FromTokens(toks, f.FirstTokenIndex, f.LastTokenIndex, null); foreach (var kv in s.Names) names.TryAdd(kv.Key, kv.Value); return s.Sql; }
        var target = (NamedTableReference)ds.Target;
        string tname = target.SchemaObject.BaseIdentifier.Value;
        var refs = new List<NamedTableReference>();
        ds.FromClause.Accept(new TableRefs(refs));
        var match = refs.FirstOrDefault(r => r.Alias != null && r.Alias.Value.Equals(tname, StringComparison.OrdinalIgnoreCase))
                 ?? refs.FirstOrDefault(r => r.SchemaObject.BaseIdentifier.Value.Equals(tname, StringComparison.OrdinalIgnoreCase));
        var from = Part(ds.FromClause);
        from = from.Substring(from.IndexOf(' ') + 1); // drop FROM
        var sb = new StringBuilder("DELETE FROM ");
        var real = match != null ? FromTokens(toks, match.SchemaObject.FirstTokenIndex, match.SchemaObject.LastTokenIndex, null).Sql : Part(target);
        var refName = Ident(match?.Alias?.Value ?? tname);
        sb.Append(real).Append(" AS ts_target USING ").Append(from).Append(" WHERE ts_target.ctid = ").Append(refName).Append(".ctid");
        if (ds.WhereClause != null) sb.Append(" AND (").Append(Part(ds.WhereClause.SearchCondition)).Append(')');
        return new Stmt { Sql = sb.ToString(), Names = names };
    }

    sealed class Returns : TSqlFragmentVisitor
    {
        readonly List<ReturnStatement> list;
        public Returns(List<ReturnStatement> l) { list = l; }
        public override void Visit(ReturnStatement node) => list.Add(node);
    }

    sealed class TableRefs : TSqlFragmentVisitor
    {
        readonly List<NamedTableReference> list;
        public TableRefs(List<NamedTableReference> l) { list = l; }
        public override void Visit(NamedTableReference node) => list.Add(node);
    }

    // ---------------------------------------------------------------- token rewrite

    static List<Tok> Tokens(IList<TSqlParserToken> toks, int a, int b)
    {
        var list = new List<Tok>();
        bool sp = false;
        for (int i = a; i <= b && i < toks.Count; i++)
        {
            var t = toks[i];
            switch (t.TokenType)
            {
                case TSqlTokenType.WhiteSpace: case TSqlTokenType.SingleLineComment: case TSqlTokenType.MultilineComment: sp = true; continue;
                case TSqlTokenType.EndOfFile: continue;
                case TSqlTokenType.Identifier: list.Add(new Tok(K.Word, t.Text, sp)); break;
                case TSqlTokenType.QuotedIdentifier: list.Add(new Tok(K.QIdent, t.Text.Substring(1, t.Text.Length - 2).Replace("]]", "]").Replace("\"\"", "\""), sp)); break;
                case TSqlTokenType.Variable: list.Add(new Tok(K.Var, t.Text, sp)); break;
                case TSqlTokenType.AsciiStringLiteral: list.Add(new Tok(K.Str, t.Text, sp)); break;
                case TSqlTokenType.UnicodeStringLiteral: list.Add(new Tok(K.Str, t.Text.Substring(1), sp)); break;
                case TSqlTokenType.Integer: case TSqlTokenType.Numeric: case TSqlTokenType.Real: case TSqlTokenType.Money:
                    list.Add(new Tok(K.Num, t.Text.TrimStart('$'), sp)); break;
                case TSqlTokenType.HexLiteral: list.Add(new Tok(K.Str, "'\\x" + t.Text.Substring(2) + "'::bytea", sp)); break;
                default:
                    if (t.Text.Length > 0 && (char.IsLetter(t.Text[0]) || t.Text[0] == '_'))
                    {
                        if (t.Text.StartsWith("@@")) list.Add(new Tok(K.Var, t.Text, sp));
                        else list.Add(new Tok(K.Word, t.Text, sp) { Keyword = true });
                    }
                    else if (t.Text.StartsWith("@")) list.Add(new Tok(K.Var, t.Text, sp));
                    else list.Add(new Tok(K.Sym, t.Text, sp));
                    break;
            }
            sp = false;
        }
        while (list.Count > 0 && list[^1].Is(";")) list.RemoveAt(list.Count - 1);
        return list;
    }

    static Stmt FromTokens(IList<TSqlParserToken> toks, int a, int b, Dictionary<string, string> vars)
    {
        var st = new Stmt();
        var t = Tokens(toks, a, b);
        foreach (var x in t)
            if (x.Kind == K.Word || x.Kind == K.QIdent) st.Names.TryAdd(x.L, x.Text);
        // a column alias (AS Name) is spelt as the alias says
        for (int k = 0; k + 1 < t.Count; k++)
            if (t[k].Is("AS") && (t[k + 1].Kind == K.Word || t[k + 1].Kind == K.QIdent)) st.Names[t[k + 1].L] = t[k + 1].Text;
        bool ddl = t.Count > 1 && t[0].Is("CREATE");
        t = Names(t, st.Stores);
        for (int k = 0; k + 1 < t.Count; k++)
            if ((t[k].Is("FROM") || t[k].Is("JOIN") || t[k].Is("INTO") || t[k].Is("UPDATE")) && (t[k + 1].Kind == K.QIdent || (t[k + 1].Kind == K.Word && !t[k + 1].Keyword)))
            {
                var name = t[k + 1].Text.Replace("\"", ""); name = name.Substring(name.LastIndexOf('.') + 1).ToLowerInvariant();
                if (!st.Tables.Contains(name)) st.Tables.Add(name);
            }
        t = Functions(t, ddl);
        t = Misc(t, vars, ddl);
        t = OrderBy(t);
        t = Top(t);
        st.Sql = Join(t);
        return st;
    }

    static string Join(List<Tok> t)
    {
        var sb = new StringBuilder();
        foreach (var x in t)
        {
            if (sb.Length > 0 && (x.Sp || (x.Kind != K.Sym && x.Kind != K.Var && (char.IsLetterOrDigit(sb[^1]) || sb[^1] == '"' || sb[^1] == '_')))) sb.Append(' ');
            sb.Append(x.Text);
        }
        return sb.ToString();
    }

    static readonly HashSet<string> pgReserved = new() { "limit", "offset", "analyse", "analyze", "array", "asymmetric", "both", "do", "leading", "localtime", "localtimestamp", "placing", "returning", "symmetric", "trailing", "variadic", "window", "only", "verbose", "freeze", "ilike", "isnull", "notnull", "user", "order", "group", "table", "desc", "asc", "end", "default", "check", "column", "constraint", "user", "current_user", "session_user", "authorization", "collation", "concurrently", "cross", "full", "inner", "join", "left", "right", "natural", "outer", "overlaps", "similar", "tablesample", "binary", "is", "like", "to", "from", "where", "having", "primary", "references", "unique", "all", "any", "some", "case", "when", "then", "else", "union", "intersect", "except", "select", "into", "grant", "on", "for", "foreign", "initially", "deferrable", "lateral", "fetch", "create", "current_date", "current_time", "current_timestamp", "distinct", "false", "true", "null", "not", "or", "and", "as", "with", "in", "between", "cast", "by", "of" };

    public static string Ident(string name)
    {
        var l = name.ToLowerInvariant();
        if (pgReserved.Contains(l) || l.Length == 0 || !(char.IsLetter(l[0]) || l[0] == '_') || l.Any(ch => !(char.IsLetterOrDigit(ch) || ch == '_')))
            return "\"" + l.Replace("\"", "\"\"") + "\"";
        return l;
    }

    static bool IsName(Tok t) => t.Kind == K.QIdent || (t.Kind == K.Word && !t.Keyword);

    // [x] and multi-part names: db.dbo.t -> t (main) or store.t (document store), dbo.t -> t.
    static List<Tok> Names(List<Tok> t, HashSet<string> stores)
    {
        var o = new List<Tok>();
        for (int i = 0; i < t.Count; i++)
        {
            var x = t[i];
            if (x.Kind == K.QIdent || (x.Kind == K.Word && (!x.Keyword || (i + 1 < t.Count && t[i + 1].Is(".")) || (i > 0 && t[i - 1].Is(".")))))
            {
                // collect chain a.b.c (allowing a..c)
                var parts = new List<string> { x.Text };
                int j = i;
                while (j + 2 < t.Count + 1 && j + 1 < t.Count && t[j + 1].Is("."))
                {
                    if (j + 2 < t.Count && (t[j + 2].Kind == K.QIdent || t[j + 2].Kind == K.Word)) { parts.Add(t[j + 2].Text); j += 2; }
                    else if (j + 2 < t.Count && t[j + 2].Is(".")) { parts.Add(""); j += 1; }
                    else if (j + 2 < t.Count && t[j + 2].Is("*")) { parts.Add("*"); j += 2; }
                    else break;
                }
                if (parts.Count == 1 && x.Kind == K.Word)
                {
                    if (pgReserved.Contains(x.L) && !x.Keyword && !(i + 1 < t.Count && t[i + 1].Is("("))) o.Add(new Tok(K.QIdent, Ident(x.Text), x.Sp));
                    else o.Add(x);
                    continue;
                }
                int dbo = parts.FindIndex(1, p => p == "" || p.Equals("dbo", StringComparison.OrdinalIgnoreCase));
                if (dbo >= 1 && dbo < parts.Count - 1 && parts.Count - dbo <= 3)
                {
                    var db = parts[dbo - 1];
                    var rest = parts.Skip(dbo + 1).ToList();
                    if (dbo >= 2 || (dbo == 1 && parts.Count >= 3 && !(parts.Count == 3 && parts[0].Equals("dbo", StringComparison.OrdinalIgnoreCase))))
                    {
                        if (IsStore(db)) { var sch = StoreSchema(db); stores.Add(sch); rest.Insert(0, sch); }
                        parts = rest;
                    }
                }
                if (parts.Count >= 2 && parts[0].Equals("dbo", StringComparison.OrdinalIgnoreCase) && parts[^1] != "*")
                    parts.RemoveAt(0);
                var text = string.Join(".", parts.Select(p => p == "*" ? "*" : Ident(p)));
                o.Add(new Tok(K.QIdent, text, x.Sp) { Keyword = false });
                i = j;
                continue;
            }
            o.Add(x);
        }
        return o;
    }

    static int Close(List<Tok> t, int open)
    {
        int d = 0;
        for (int i = open; i < t.Count; i++)
        {
            if (t[i].Is("(")) d++;
            else if (t[i].Is(")")) { d--; if (d == 0) return i; }
        }
        return t.Count - 1;
    }

    static List<List<Tok>> Args(List<Tok> t, int open, int close)
    {
        var res = new List<List<Tok>> { new() };
        int d = 0;
        for (int i = open + 1; i < close; i++)
        {
            if (t[i].Is("(")) d++; else if (t[i].Is(")")) d--;
            if (d == 0 && t[i].Is(",")) { res.Add(new()); continue; }
            res[^1].Add(t[i]);
        }
        return res;
    }

    static readonly Dictionary<string, string> units = new(StringComparer.OrdinalIgnoreCase)
    {
        ["year"] = "year", ["yy"] = "year", ["yyyy"] = "year", ["quarter"] = "quarter", ["qq"] = "quarter", ["q"] = "quarter",
        ["month"] = "month", ["mm"] = "month", ["m"] = "month", ["dayofyear"] = "doy", ["dy"] = "doy", ["y"] = "doy",
        ["day"] = "day", ["dd"] = "day", ["d"] = "day", ["week"] = "week", ["wk"] = "week", ["ww"] = "week",
        ["weekday"] = "dow", ["dw"] = "dow", ["hour"] = "hour", ["hh"] = "hour", ["minute"] = "minute", ["mi"] = "minute", ["n"] = "minute",
        ["second"] = "second", ["ss"] = "second", ["s"] = "second", ["millisecond"] = "millisecond", ["ms"] = "millisecond"
    };

    static readonly Dictionary<string, string> simpleFuncs = new(StringComparer.OrdinalIgnoreCase)
    {
        ["len"] = "ts_len", ["charindex"] = "ts_charindex", ["patindex"] = "ts_patindex", ["isnumeric"] = "ts_isnumeric",
        ["year"] = "ts_year", ["month"] = "ts_month", ["day"] = "ts_day", ["space"] = "ts_space", ["replicate"] = "repeat",
        ["datalength"] = "ts_datalength", ["eomonth"] = "ts_eomonth", ["str"] = "ts_str", ["newid"] = "gen_random_uuid",
        ["ceiling"] = "ceiling", ["square"] = "ts_square", ["stuff"] = "ts_stuff", ["sum"] = "ts_sum", ["avg"] = "ts_avg",
    };

    static List<Tok> Sub(List<Tok> t) => Functions(t, false);

    static List<Tok> Functions(List<Tok> t, bool ddl)
    {
        var o = new List<Tok>();
        for (int i = 0; i < t.Count; i++)
        {
            var x = t[i];
            bool call = (x.Kind == K.Word) && i + 1 < t.Count && t[i + 1].Is("(") && !(i > 0 && t[i - 1].Is("."));
            if (!call) { o.Add(x); continue; }
            var name = x.L;
            int close = Close(t, i + 1);
            List<List<Tok>> A() => Args(t, i + 1, close);
            void Emit(string head, IEnumerable<List<Tok>> args)
            {
                o.Add(new Tok(K.Word, head, x.Sp));
                o.Add(new Tok(K.Sym, "(", false));
                bool first = true;
                foreach (var a in args)
                {
                    if (!first) o.Add(new Tok(K.Sym, ",", false));
                    var s = Sub(a);
                    if (s.Count > 0 && !first) s[0] = new Tok(s[0].Kind, s[0].Text, true) { Keyword = s[0].Keyword };
                    o.AddRange(s); first = false;
                }
                o.Add(new Tok(K.Sym, ")", false));
            }
            switch (name)
            {
                case "getdate": case "sysdatetime": case "current_timestamp":
                    o.Add(new Tok(K.Word, "statement_timestamp()::timestamp(3)", x.Sp)); i = close; continue;
                case "getutcdate": case "sysutcdatetime":
                    o.Add(new Tok(K.Word, "(now() AT TIME ZONE 'utc')", x.Sp)); i = close; continue;
                case "isnull":
                    {
                        var a = A();
                        if (a.Count == 2 && a[1].Count == 1 && a[1][0].Text == "''") Emit("ts_isnull_empty", a.Take(1));
                        else
                        {
                            // ISNULL(bit, 0) stays bit as on SQL Server: an untyped literal takes the first argument's type
                            if (a.Count == 2 && a[1].Count == 1 && a[1][0].Kind == K.Num && (a[1][0].Text == "0" || a[1][0].Text == "1")
                                && !(a[0].Count == 1 && a[0][0].Kind == K.Var))
                                a[1] = new List<Tok> { new Tok(K.Str, "'" + a[1][0].Text + "'", a[1][0].Sp) };
                            Emit("COALESCE", a);
                        }
                        i = close; continue;
                    }
                case "datediff": case "dateadd": case "datepart": case "datename":
                    {
                        var a = A();
                        var u = a[0].Count == 1 && units.TryGetValue(a[0][0].Text.Trim('\''), out var un) ? un : a[0][0].Text.Trim('\'').ToLowerInvariant();
                        a[0] = new List<Tok> { new Tok(K.Str, "'" + u + "'") };
                        Emit("ts_" + name, a); i = close; continue;
                    }
                case "count": case "count_big":
                    {
                        bool over = close + 1 < t.Count && t[close + 1].Is("OVER");
                        // COUNT_BIG and windowed COUNT keep PostgreSQL's bigint count. Plain COUNT
                        // is cast to int, as SQL Server's COUNT returns int.
                        if (over || name == "count_big") { o.Add(new Tok(K.Word, "count", x.Sp)); continue; }
                        o.Add(new Tok(K.Sym, "(", x.Sp));
                        Emit("count", A()); o.Add(new Tok(K.Sym, ")", false)); o.Add(new Tok(K.Sym, "::int", false));
                        i = close; continue;
                    }
                case "format":
                    {
                        var a = A();
                        if (a.Count == 2 && a[1].Count == 1 && a[1][0].Kind == K.Str)
                        {
                            var pat = DotNetToPg(a[1][0].Text.Trim('\'').Replace("''", "'"));
                            var arg = new List<Tok> { new Tok(K.Sym, "(") }; arg.AddRange(a[0]); arg.Add(new Tok(K.Sym, ")", false)); arg.Add(new Tok(K.Sym, "::timestamp", false));
                            Emit("to_char", new[] { arg, new List<Tok> { new Tok(K.Str, Lit(pat)) } });
                        }
                        else Emit("ts_format", a);
                        i = close; continue;
                    }
                case "convert":
                    {
                        var a = A();
                        var type = new List<Tok>(); MapType(a[0], 0, type);
                        var tt = Join(type);
                        var val = Sub(a[1]);
                        if (a.Count >= 3 && tt == "citext")
                        {
                            var style = a[2].Count == 1 ? a[2][0].Text : "0";
                            // Only the listed styles are mapped. Any other style, such as 104,
                            // which SQL Server formats as dd.mm.yyyy, falls back here to the
                            // style-0 format "Mon DD YYYY hh:miAM".
                            var fmt = style switch
                            {
                                "101" => "MM/DD/YYYY", "1" => "MM/DD/YY", "120" => "YYYY-MM-DD HH24:MI:SS", "20" => "YYYY-MM-DD HH24:MI:SS",
                                "121" => "YYYY-MM-DD HH24:MI:SS.MS", "22" => "MM/DD/YY FMHH12:MI:SS AM", "23" => "YYYY-MM-DD", "103" => "DD/MM/YYYY",
                                "108" => "HH24:MI:SS", "110" => "MM-DD-YYYY", "112" => "YYYYMMDD", "102" => "YYYY.MM.DD", "126" => "YYYY-MM-DD\"T\"HH24:MI:SS.MS",
                                _ => "Mon DD YYYY FMHH12:MIAM"
                            };
                            o.Add(new Tok(K.Word, "to_char", x.Sp)); o.Add(new Tok(K.Sym, "(", false)); o.Add(new Tok(K.Sym, "(", false)); o.AddRange(val);
                            o.Add(new Tok(K.Sym, ")", false)); o.Add(new Tok(K.Sym, "::timestamp,", false)); o.Add(new Tok(K.Str, Lit(fmt))); o.Add(new Tok(K.Sym, ")", false));
                        }
                        else
                        {
                            o.Add(new Tok(K.Word, "CAST", x.Sp)); o.Add(new Tok(K.Sym, "(", false)); o.AddRange(val);
                            o.Add(new Tok(K.Word, "AS " + tt)); o.Add(new Tok(K.Sym, ")", false));
                        }
                        i = close; continue;
                    }
                case "cast": case "try_cast":
                    {
                        // CAST(expr AS type): find AS at depth 1
                        int d = 0, asAt = -1;
                        for (int k = i + 1; k <= close; k++)
                        {
                            if (t[k].Is("(")) d++; else if (t[k].Is(")")) d--;
                            else if (d == 1 && t[k].Is("AS")) asAt = k;
                        }
                        if (asAt < 0) { o.Add(x); continue; }
                        // VARCHAR(n) cuts the text to n characters
                        bool cut = asAt + 4 < close && (t[asAt + 1].Is("VARCHAR") || t[asAt + 1].Is("NVARCHAR") || t[asAt + 1].Is("CHAR") || t[asAt + 1].Is("NCHAR"))
                                   && t[asAt + 2].Is("(") && t[asAt + 3].Kind == K.Num;
                        o.Add(new Tok(K.Word, "CAST", x.Sp)); o.Add(new Tok(K.Sym, "(", false));
                        if (cut) { o.Add(new Tok(K.Word, "CAST", false)); o.Add(new Tok(K.Sym, "(", false)); }
                        o.AddRange(Sub(t.GetRange(i + 2, asAt - i - 2)));
                        if (cut) { o.Add(new Tok(K.Word, "AS varchar")); o.Add(new Tok(K.Sym, "(", false)); o.Add(new Tok(K.Num, t[asAt + 3].Text, false)); o.Add(new Tok(K.Sym, ")", false)); o.Add(new Tok(K.Sym, ")", false)); }
                        o.Add(new Tok(K.Word, "AS"));
                        var type = new List<Tok>(); MapType(t.GetRange(asAt + 1, close - asAt - 1), 0, type);
                        o.AddRange(type);
                        o.Add(new Tok(K.Sym, ")", false));
                        i = close; continue;
                    }
                case "iif":
                    {
                        var a = A();
                        if (a.Count != 3) { o.Add(x); continue; }
                        o.Add(new Tok(K.Word, "CASE WHEN", x.Sp)); o.AddRange(Sub(a[0]));
                        o.Add(new Tok(K.Word, "THEN")); o.AddRange(Sub(a[1]));
                        o.Add(new Tok(K.Word, "ELSE")); o.AddRange(Sub(a[2])); o.Add(new Tok(K.Word, "END"));
                        i = close; continue;
                    }
                case "identity" when ddl:
                    o.Add(new Tok(K.Word, "GENERATED BY DEFAULT AS IDENTITY", x.Sp)); i = close; continue;
                // DB_NAME() gives one fixed name here, ignoring any argument and the current
                // database. SQL Server returns the name of the current database, or of the one
                // whose id is passed.
                case "db_name":
                    o.Add(new Tok(K.Str, "'OBDAVIO_Software'", x.Sp)); i = close; continue;
                // SCOPE_IDENTITY() and IDENT_CURRENT(...) both become the last identity value. The
                // table argument of IDENT_CURRENT is ignored, and the value is not limited to the
                // current scope as SCOPE_IDENTITY is on SQL Server.
                case "scope_identity": case "ident_current":
                    o.Add(new Tok(K.Word, P0 + "@@identity" + P1, x.Sp)); i = close; continue;
            }
            if (simpleFuncs.TryGetValue(name, out var mapped)) { Emit(mapped, A()); i = close; continue; }
            o.Add(x);
        }
        return o;
    }

    /// <summary>
    /// Character types lose their length and become citext, so a longer string is stored here where
    /// SQL Server fails with a truncation error. bit becomes smallint, so a value such as 5 is
    /// stored as given instead of being converted to 1 as SQL Server does.
    /// </summary>
    static readonly Dictionary<string, string> typeMap = new(StringComparer.OrdinalIgnoreCase)
    {
        ["bigint"] = "bigint", ["int"] = "integer", ["integer"] = "integer", ["smallint"] = "smallint", ["tinyint"] = "smallint", ["bit"] = "smallint",
        ["float"] = "float8", ["real"] = "real", ["money"] = "numeric(19,4)", ["smallmoney"] = "numeric(10,4)", ["decimal"] = "numeric", ["numeric"] = "numeric",
        ["datetime"] = "timestamp(3)", ["smalldatetime"] = "timestamp(0)", ["datetime2"] = "timestamp", ["date"] = "date", ["time"] = "time",
        ["char"] = "citext", ["nchar"] = "citext", ["varchar"] = "citext", ["nvarchar"] = "citext", ["text"] = "citext", ["ntext"] = "citext", ["sysname"] = "citext",
        ["varbinary"] = "bytea", ["binary"] = "bytea", ["image"] = "bytea", ["uniqueidentifier"] = "uuid", ["xml"] = "text",
    };

    // A type at t[i..]: maps the name and drops the length unless it is decimal(p,s).
    static int MapType(List<Tok> t, int i, List<Tok> o)
    {
        if (i >= t.Count) return i;
        var name = t[i].Text;
        if (!typeMap.TryGetValue(name, out var pg)) { o.Add(t[i]); return i + 1; }
        var sp = t[i].Sp;
        int next = i + 1;
        if (next < t.Count && t[next].Is("("))
        {
            int c = Close(t, next);
            if (pg == "numeric") pg += Join(t.GetRange(next, c - next + 1)).Replace(" ", "");
            next = c + 1;
        }
        o.Add(new Tok(K.Word, pg, sp));
        return next;
    }

    static readonly HashSet<string> colStop = new(StringComparer.OrdinalIgnoreCase) { "NOT", "NULL", "PRIMARY", "DEFAULT", "CONSTRAINT", "IDENTITY", "UNIQUE", "REFERENCES", "CHECK", "GENERATED" };

    static List<Tok> Misc(List<Tok> t, Dictionary<string, string> vars, bool ddl)
    {
        var o = new List<Tok>();
        bool createTable = ddl && t.Count > 2 && t[1].Is("TABLE");
        bool alterTable = t.Count > 3 && t[0].Is("ALTER") && t[1].Is("TABLE") && t.Any(z => z.Is("ADD"));
        int depth = 0;
        for (int i = 0; i < t.Count; i++)
        {
            var x = t[i];
            if (x.Kind == K.Var)
            {
                var v = x.Text.ToLowerInvariant();
                if (v == "@@identity" || v == "@@rowcount") { o.Add(new Tok(K.Word, P0 + v + P1, x.Sp)); continue; }
                var n = x.Text.TrimStart('@');
                if (vars != null && vars.TryGetValue(n, out var rep)) { o.Add(new Tok(K.Word, rep, x.Sp)); continue; }
                o.Add(new Tok(K.Word, P0 + n.ToLowerInvariant() + P1, x.Sp));
                continue;
            }
            // LIKE always becomes ILIKE, so matching is case-insensitive even under a
            // case-sensitive SQL Server collation. Bracket patterns such as [a-z] are matched
            // literally by ILIKE instead of as character ranges.
            if (x.Is("LIKE")) { o.Add(new Tok(K.Word, "ILIKE", x.Sp)); continue; }
            if (x.Is("AS") && i + 1 < t.Count && t[i + 1].Kind == K.Str)
            {
                o.Add(x); var s = t[i + 1].Text; s = s.Substring(1, s.Length - 2).Replace("''", "'");
                o.Add(new Tok(K.QIdent, "\"" + s.Replace("\"", "\"\"") + "\"", t[i + 1].Sp)); i++; continue;
            }
            // Locking and dirty-read hints are removed. A NOLOCK or READUNCOMMITTED read on SQL
            // Server can see uncommitted rows, while PostgreSQL never returns them.
            if (x.Is("WITH") && i + 2 < t.Count && t[i + 1].Is("(") && (t[i + 2].Is("NOLOCK") || t[i + 2].Is("ROWLOCK") || t[i + 2].Is("UPDLOCK") || t[i + 2].Is("READUNCOMMITTED")))
            { i = Close(t, i + 1); continue; }
            if (x.Is("(") && i + 2 < t.Count && t[i + 1].Is("NOLOCK") && t[i + 2].Is(")")) { i += 2; continue; }
            if ((x.Is("CROSS") || x.Is("OUTER")) && i + 1 < t.Count && t[i + 1].Is("APPLY"))
            {
                // CROSS APPLY (SELECT col AS '*' FOR XML PATH('')) T(b64): base64 of a varbinary.
                int open = i + 2, close = open < t.Count && t[open].Is("(") ? Close(t, open) : -1;
                if (close > 0)
                {
                    var inner = t.GetRange(open + 1, close - open - 1);
                    int forAt = inner.FindIndex(z => z.Is("FOR"));
                    if (forAt > 0 && inner[0].Is("SELECT"))
                    {
                        int asAt = inner.FindLastIndex(forAt, z => z.Is("AS"));
                        var expr = inner.GetRange(1, (asAt > 0 ? asAt : forAt) - 1);
                        o.Add(new Tok(K.Word, (x.Is("CROSS") ? "CROSS" : "LEFT") + " JOIN LATERAL", x.Sp)); o.Add(new Tok(K.Sym, "("));
                        o.Add(new Tok(K.Word, "SELECT translate", false)); o.Add(new Tok(K.Sym, "(", false)); o.Add(new Tok(K.Word, "encode", false)); o.Add(new Tok(K.Sym, "(", false));
                        o.AddRange(Misc(expr, vars, false));
                        o.Add(new Tok(K.Sym, ",", false)); o.Add(new Tok(K.Str, "'base64'")); o.Add(new Tok(K.Sym, ")", false));
                        o.Add(new Tok(K.Sym, ",", false)); o.Add(new Tok(K.Str, "E'\\n\\r'")); o.Add(new Tok(K.Sym, ",", false)); o.Add(new Tok(K.Str, "''"));
                        o.Add(new Tok(K.Sym, ")", false)); o.Add(new Tok(K.Sym, ")", false));
                        i = close;
                        // the alias T(b64) follows
                        if (i + 1 < t.Count && IsAliasTok(t[i + 1]))
                        {
                            o.Add(t[i + 1]); i++;
                            if (i + 1 < t.Count && t[i + 1].Is("(")) { int c = Close(t, i + 1); o.AddRange(t.GetRange(i + 1, c - i)); i = c; }
                        }
                        if (x.Is("OUTER")) o.Add(new Tok(K.Word, "ON true"));
                        continue;
                    }
                }
                o.Add(new Tok(K.Word, x.Is("CROSS") ? "CROSS JOIN LATERAL" : "LEFT JOIN LATERAL", x.Sp)); i++;
                continue;
            }
            if (x.Is("~"))
            {
                // bitwise not of a bit: ~f(x) / ~col
                int j = i + 1;
                while (j + 1 < t.Count && t[j + 1].Is(".")) j += 2;
                int end = j;
                if (j + 1 < t.Count && t[j + 1].Is("(")) end = Close(t, j + 1);
                o.Add(new Tok(K.Word, "ts_bitnot", x.Sp)); o.Add(new Tok(K.Sym, "(", false));
                o.AddRange(Misc(t.GetRange(i + 1, end - i), vars, false));
                o.Add(new Tok(K.Sym, ")", false));
                i = end; continue;
            }
            if (x.Is("INSERT") && i + 1 < t.Count && !t[i + 1].Is("INTO")) { o.Add(x); o.Add(new Tok(K.Word, "INTO")); continue; }
            if (x.Is("DELETE") && i + 1 < t.Count && !t[i + 1].Is("FROM")) { o.Add(x); o.Add(new Tok(K.Word, "FROM")); continue; }
            if (ddl && (x.Is("CLUSTERED") || x.Is("NONCLUSTERED"))) continue;
            if (ddl && x.Is("ON") && i + 1 < t.Count && (t[i + 1].Text.Equals("PRIMARY", StringComparison.OrdinalIgnoreCase) || t[i + 1].Text.Equals("\"primary\"", StringComparison.OrdinalIgnoreCase))) { i++; continue; }
            if (x.Is("(")) depth++; else if (x.Is(")")) depth--;
            if (alterTable && depth == 0 && x.Is(",")) { o.Add(x); o.Add(new Tok(K.Word, "ADD")); continue; }
            if ((createTable || alterTable) && x.Kind != K.Sym && i > 0 && (t[i - 1].Is("(") || t[i - 1].Is(",") || t[i - 1].Is("ADD")) && i + 1 < t.Count && typeMap.ContainsKey(t[i + 1].Text))
            {
                // column definition: name type
                o.Add(x);
                var ty = new List<Tok>(); int nx = MapType(t, i + 1, ty); o.AddRange(ty); i = nx - 1; continue;
            }
            o.Add(x);
        }
        return o;
    }

    static bool IsAliasTok(Tok t) => t.Kind == K.QIdent || (t.Kind == K.Word && !t.Keyword);

    static readonly HashSet<string> orderStop = new(StringComparer.OrdinalIgnoreCase) { "LIMIT", "OFFSET", "FOR", "UNION", "EXCEPT", "INTERSECT", "OPTION" };

    // SQL Server sorts NULLs first ascending, last descending.
    static List<Tok> OrderBy(List<Tok> t)
    {
        var o = new List<Tok>();
        for (int i = 0; i < t.Count; i++)
        {
            o.Add(t[i]);
            if (!(t[i].Is("ORDER") && i + 1 < t.Count && t[i + 1].Is("BY"))) continue;
            o.Add(t[++i]);
            int d = 0;
            bool union = false; int dd = 0;
            for (int k = i - 2; k >= 0; k--)
            {
                if (t[k].Is(")")) dd++;
                else if (t[k].Is("(")) { if (dd == 0) break; dd--; }
                else if (dd == 0 && t[k].Is("UNION")) { union = true; break; }
            }
            bool hasNulls = false; string dir = null;
            void EndItem()
            {
                if (!hasNulls) o.Add(new Tok(K.Word, dir == "desc" ? "NULLS LAST" : "NULLS FIRST"));
                hasNulls = false; dir = null;
            }
            for (i = i + 1; i < t.Count; i++)
            {
                var x = t[i];
                if (x.Is("(")) d++;
                else if (x.Is(")")) { if (d == 0) { EndItem(); i--; break; } d--; }
                else if (d == 0 && x.Is(",")) { EndItem(); o.Add(x); continue; }
                else if (d == 0 && x.Kind == K.Word && orderStop.Contains(x.Text)) { EndItem(); i--; break; }
                else if (d == 0 && x.Is("DESC")) dir = "desc";
                else if (d == 0 && x.Is("NULLS")) hasNulls = true;
                if (union && d == 0 && x.Kind == K.QIdent && x.Text.Contains('.')) x = new Tok(K.QIdent, x.Text.Substring(x.Text.LastIndexOf('.') + 1), x.Sp);
                o.Add(x);
                if (i == t.Count - 1) EndItem();
            }
        }
        return o;
    }

    // SELECT [DISTINCT] TOP n ... -> SELECT ... LIMIT n
    static List<Tok> Top(List<Tok> t)
    {
        for (int i = 0; i < t.Count; i++)
        {
            if (!t[i].Is("TOP") || i == 0) continue;
            if (!(t[i - 1].Is("SELECT") || t[i - 1].Is("DISTINCT") || t[i - 1].Is("ALL"))) continue;
            int nEnd; string n;
            if (i + 1 < t.Count && t[i + 1].Is("(")) { nEnd = Close(t, i + 1); n = Join(t.GetRange(i + 1, nEnd - i)); }
            else { nEnd = i + 1; n = t[i + 1].Text; }
            // With PERCENT, the TOP clause is removed and no LIMIT is added, so every row is
            // returned where SQL Server returns that percentage of them.
            bool percent = nEnd + 1 < t.Count && t[nEnd + 1].Is("PERCENT");
            if (percent) nEnd++;
            t.RemoveRange(i, nEnd - i + 1);
            int d = 0, k;
            for (k = i; k < t.Count; k++)
            {
                if (t[k].Is("(")) d++;
                else if (t[k].Is(")")) { if (d == 0) break; d--; }
                else if (d == 0 && (t[k].Is("UNION") || t[k].Is("EXCEPT") || t[k].Is("INTERSECT"))) break;
            }
            if (!percent) t.Insert(k, new Tok(K.Word, "LIMIT " + n));
            i--;
        }
        return t;
    }

    // .NET date pattern -> to_char pattern
    static string DotNetToPg(string p)
    {
        var sb = new StringBuilder();
        int i = 0;
        while (i < p.Length)
        {
            char c = p[i]; int n = 1;
            while (i + n < p.Length && p[i + n] == c) n++;
            string r = (c, n) switch
            {
                ('y', >= 3) => "YYYY", ('y', _) => "YY",
                ('M', 1) => "FMMM", ('M', 2) => "MM", ('M', 3) => "Mon", ('M', _) => "FMMonth",
                ('d', 1) => "FMDD", ('d', 2) => "DD", ('d', 3) => "Dy", ('d', _) => "FMDay",
                ('h', 1) => "FMHH12", ('h', _) => "HH12", ('H', 1) => "FMHH24", ('H', _) => "HH24",
                ('m', 1) => "FMMI", ('m', _) => "MI", ('s', 1) => "FMSS", ('s', _) => "SS",
                ('t', _) => "AM", ('f', _) => "MS",
                _ => char.IsLetter(c) ? "\"" + new string(c, n) + "\"" : new string(c, n)
            };
            sb.Append(r);
            i += n;
        }
        return sb.ToString();
    }

    /// <summary>
    /// NUL characters are removed from the literal, so a string containing them differs from the
    /// one SQL Server would store.
    /// </summary>
    public static string Lit(string s) => "'" + s.Replace("\0", "").Replace("'", "''") + "'";
}
