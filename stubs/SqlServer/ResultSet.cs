// Stand-in for Microsoft SQL Server (part of stubs/SqlServer): one PostgreSQL result, sent back as a TDS result set
// with the SQL Server types the code reads (bigint, int, bit, datetime, nvarchar, varbinary, decimal, float).
using System.Numerics;
using System.Text;
using Npgsql;

namespace SqlServerStandIn;

public enum Col { Bit, Int, BigInt, Float, Real, Decimal, DateTime, Text, Binary }

public sealed class ResultSet
{
    public List<string> Names = new();
    public List<Col> Types = new();
    public List<object[]> Rows = new();
    int[] scale; bool[] big;

    public static ResultSet Read(NpgsqlDataReader r)
    {
        var rs = new ResultSet();
        int n = r.FieldCount;
        for (int i = 0; i < n; i++)
        {
            rs.Names.Add(r.GetName(i));
            rs.Types.Add(System.Text.RegularExpressions.Regex.Replace(r.GetDataTypeName(i), @"\(.*?\)", "") switch
            {
                "smallint" or "boolean" => Col.Bit,
                "integer" => Col.Int,
                "bigint" => Col.BigInt,
                "double precision" => Col.Float,
                "real" => Col.Real,
                "numeric" or "money" => Col.Decimal,
                "timestamp without time zone" or "timestamp with time zone" or "date" => Col.DateTime,
                "bytea" => Col.Binary,
                _ => Col.Text
            });
        }
        while (r.Read())
        {
            var row = new object[n];
            for (int i = 0; i < n; i++)
            {
                if (r.IsDBNull(i)) { row[i] = null; continue; }
                row[i] = rs.Types[i] switch
                {
                    Col.Bit => r.GetDataTypeName(i) == "boolean" ? r.GetBoolean(i) : r.GetInt16(i) != 0,
                    Col.Int => r.GetInt32(i),
                    Col.BigInt => r.GetInt64(i),
                    Col.Float => r.GetDouble(i),
                    Col.Real => r.GetFloat(i),
                    Col.Decimal => SafeDecimal(r, i),
                    Col.DateTime => r.GetDateTime(i),
                    Col.Binary => r.GetFieldValue<byte[]>(i),
                    _ => Convert.ToString(r.GetValue(i), System.Globalization.CultureInfo.InvariantCulture)
                };
            }
            rs.Rows.Add(row);
        }
        return rs;
    }

    static decimal SafeDecimal(NpgsqlDataReader r, int i)
    {
        try { return r.GetDecimal(i); }
        catch (OverflowException) { return decimal.Parse(r.GetFieldValue<string>(i), System.Globalization.CultureInfo.InvariantCulture); }
    }

    public void Write(TdsWriter w, Dictionary<string, string> stmtNames, List<string> tables = null)
    {
        int n = Names.Count;
        scale = new int[n]; big = new bool[n];
        for (int i = 0; i < n; i++)
        {
            if (Types[i] == Col.Decimal)
                foreach (var row in Rows) if (row[i] is decimal d) scale[i] = Math.Max(scale[i], Math.Min(10, (int)((decimal.GetBits(d)[3] >> 16) & 0xFF)));
            // Text and binary columns are declared with the 8000-byte limit, or as MAX once any
            // value exceeds it, unlike SQL Server, which declares each column's defined length.
            if (Types[i] == Col.Text) foreach (var row in Rows) if (row[i] is string s && s.Length > 4000) { big[i] = true; break; }
            if (Types[i] == Col.Binary) foreach (var row in Rows) if (row[i] is byte[] b && b.Length > 8000) { big[i] = true; break; }
        }
        w.Byte(0x81); w.UShort(n);
        for (int i = 0; i < n; i++)
        {
            // Every column is sent with user type 0 and flags marking it nullable, whereas SQL
            // Server sets the nullable flag from each column's definition.
            w.UInt(0); w.UShort(0x0001);
            switch (Types[i])
            {
                case Col.Bit: w.Byte(0x68); w.Byte(1); break;
                case Col.Int: w.Byte(0x26); w.Byte(4); break;
                case Col.BigInt: w.Byte(0x26); w.Byte(8); break;
                case Col.Float: w.Byte(0x6D); w.Byte(8); break;
                case Col.Real: w.Byte(0x6D); w.Byte(4); break;
                // The declared precision is always 38 and the scale is the largest scale found
                // among this column's values, capped at 10, whereas SQL Server reports the
                // precision and scale from the column's definition.
                case Col.Decimal: w.Byte(0x6A); w.Byte(17); w.Byte(38); w.Byte((byte)scale[i]); break;
                case Col.DateTime: w.Byte(0x6F); w.Byte(8); break;
                case Col.Binary: w.Byte(0xA5); w.UShort(big[i] ? 0xFFFF : 8000); break;
                default: w.Byte(0xE7); w.UShort(big[i] ? 0xFFFF : 8000); w.Bytes(TdsWriter.Collation); break;
            }
            w.BVarChar(ColumnName(Names[i], stmtNames, tables));
        }
        foreach (var row in Rows)
        {
            w.Byte(0xD1);
            for (int i = 0; i < n; i++) Value(w, i, row[i]);
        }
    }

    static string ColumnName(string pgName, Dictionary<string, string> stmtNames, List<string> tables)
    {
        if (pgName == "?column?") return "";
        if (stmtNames != null && stmtNames.TryGetValue(pgName, out var s)) return s;
        lock (Program.SchemaNames)
        {
            if (tables != null)
                foreach (var t in tables)
                    if (Program.SchemaNames.TryGetValue(t + "." + pgName, out var tc)) return tc;
            if (Program.SchemaNames.TryGetValue(pgName, out var g)) return g;
        }
        return pgName;
    }

    static readonly DateTime Base = new(1900, 1, 1);

    void Value(TdsWriter w, int i, object v)
    {
        var t = Types[i];
        if (v == null)
        {
            if (t == Col.Text || t == Col.Binary) { if (big[i]) w.Long(-1); else w.UShort(0xFFFF); }
            else w.Byte(0);
            return;
        }
        switch (t)
        {
            case Col.Bit: w.Byte(1); w.Byte((byte)((bool)v ? 1 : 0)); break;
            case Col.Int: w.Byte(4); w.Int((int)v); break;
            case Col.BigInt: w.Byte(8); w.Long((long)v); break;
            case Col.Float: w.Byte(8); w.Long(BitConverter.DoubleToInt64Bits((double)v)); break;
            case Col.Real: w.Byte(4); w.Int(BitConverter.SingleToInt32Bits((float)v)); break;
            case Col.Decimal:
                {
                    var d = (decimal)v;
                    var scaled = Math.Round(d * Pow10(scale[i]));
                    var bi = new BigInteger(Math.Abs(scaled));
                    var mag = bi.ToByteArray(isUnsigned: true, isBigEndian: false);
                    w.Byte(17); w.Byte((byte)(scaled < 0 ? 0 : 1));
                    var buf = new byte[16]; Array.Copy(mag, buf, Math.Min(16, mag.Length)); w.Bytes(buf);
                    break;
                }
            case Col.DateTime:
                {
                    var dt = (DateTime)v;
                    // Dates before 1753-01-01 are raised to that date, while SQL Server's datetime
                    // type cannot hold such values at all.
                    if (dt < new DateTime(1753, 1, 1)) dt = new DateTime(1753, 1, 1);
                    int days = (int)(dt.Date - Base).TotalDays;
                    uint ticks = (uint)Math.Round((dt - dt.Date).Ticks / (10000000.0 / 300));
                    if (ticks >= 25920000) { ticks = 0; days++; }
                    w.Byte(8); w.Int(days); w.UInt(ticks);
                    break;
                }
            case Col.Binary: Bytes(w, (byte[])v, big[i]); break;
            default: Bytes(w, Encoding.Unicode.GetBytes((string)v), big[i]); break;
        }
    }

    static decimal Pow10(int n) { decimal r = 1; for (int k = 0; k < n; k++) r *= 10; return r; }

    static void Bytes(TdsWriter w, byte[] b, bool plp)
    {
        if (!plp) { w.UShort(b.Length); w.Bytes(b); return; }
        w.Long(b.Length);
        if (b.Length > 0) { w.Int(b.Length); w.Bytes(b); }
        w.Int(0);
    }
}
