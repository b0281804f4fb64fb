// Stand-in for Microsoft SQL Server (part of stubs/SqlServer): "--check file.json" runs a list of T-SQL texts
// ([file, line, text] triples) through the translator on PostgreSQL, parameters NULL, each in a rolled-back
// transaction, and prints the ones PostgreSQL refuses. A tool for widening the translation.
using System.Text.Json;
using Npgsql;

namespace SqlServerStandIn;

public static class Check
{
    public static int Run(string path)
    {
        var items = JsonSerializer.Deserialize<List<List<JsonElement>>>(File.ReadAllText(path));
        using var c = Program.Source.OpenConnection();
        int bad = 0, n = 0;
        foreach (var it in items)
        {
            var where = it[0].ToString() + ":" + it[1].ToString();
            var text = it[2].GetString();
            n++;
            string err = null, sql = null;
            try
            {
                var list = Translator.Translate(text);
                using (var b = new NpgsqlCommand("BEGIN", c)) b.ExecuteNonQuery();
                try
                {
                    foreach (var s in Flatten(list))
                    {
                        foreach (var st in s.Stores) Program.EnsureStore(c, st, true);
                        sql = System.Text.RegularExpressions.Regex.Replace(s.Sql, "\u0001([^\u0002]*)\u0002", m => Guess(m.Groups[1].Value));
                        using var cmd = new NpgsqlCommand(sql, c);
                        using var r = cmd.ExecuteReader();
                        while (r.NextResult()) { }
                    }
                }
                finally { using var rb = new NpgsqlCommand("ROLLBACK", c); rb.ExecuteNonQuery(); }
            }
            catch (PostgresException e) { err = e.MessageText; }
            catch (Exception e) { err = e.GetType().Name + ": " + e.Message; }
            if (err != null)
            {
                bad++;
                Console.WriteLine($"== {where}\n   {err}\n   {sql}");
            }
        }
        Console.WriteLine($"{n - bad} of {n} ran");
        return 0;
    }

    // STANDIN_CHECK_GUESS=1: a value of the type the parameter's name suggests instead of NULL
    static string Guess(string name)
    {
        if (Environment.GetEnvironmentVariable("STANDIN_CHECK_GUESS") == null) return "NULL";
        if (name == "@@rowcount") return "0";
        var n = name.ToLowerInvariant();
        if (n.Contains("date") || n.Contains("expir") || n.EndsWith("time") || n.StartsWith("dt")) return "'2024-01-02 00:00:00.000'";
        if (n.EndsWith("id") || n.EndsWith("ids") || n.StartsWith("is") || n.StartsWith("en") || n.Contains("count") || n.Contains("qty") || n.Contains("size") || n.Contains("amount")) return "1";
        return "'x'";
    }

    static IEnumerable<Stmt> Flatten(IEnumerable<Stmt> list)
    {
        foreach (var s in list)
        {
            if (s.Kind == "if") { yield return s.Pred; foreach (var x in Flatten(s.Then.Concat(s.Else))) yield return x; }
            else if (s.Kind == "block") foreach (var x in Flatten(s.Then)) yield return x;
            else if (s.Kind != "noop") yield return s;
        }
    }
}
