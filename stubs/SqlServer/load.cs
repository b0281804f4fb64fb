// Loader for the SQL Server stand-in (stubs/SqlServer), in the manner of sqlcmd: runs each T-SQL file named in
// SQL_FILES through Mono's System.Data.SqlClient, batch by batch (batches end at a line holding only GO).
// Run: SQL_FILES="a.sql b.sql" csharp -r:System.Data stubs/SqlServer/load.cs
using System.Data.SqlClient;
using System.IO;
using System.Text.RegularExpressions;
var cs = Environment.GetEnvironmentVariable("SQL_CONNECTION") ?? "Data Source=127.0.0.1,1433;Initial Catalog=OBDAVIO_Software;User ID=sa;Password=fleet";
int failed = 0;
using (var c = new SqlConnection(cs)) {
  c.Open();
  foreach (var f in Environment.GetEnvironmentVariable("SQL_FILES").Split(new[] {' '}, StringSplitOptions.RemoveEmptyEntries)) {
    foreach (var batch in Regex.Split(File.ReadAllText(f), @"^\s*GO\s*$", RegexOptions.Multiline | RegexOptions.IgnoreCase)) {
      if (batch.Trim().Length == 0) continue;
      try { using (var cmd = new SqlCommand(batch, c)) { cmd.CommandTimeout = 300; cmd.ExecuteNonQuery(); } }
      catch (SqlException e) { failed++; Console.Error.WriteLine(f + ": " + e.Message + "\n" + batch.Trim()); }
    }
    Console.WriteLine("loaded " + f);
  }
}
if (failed > 0) { Console.Error.WriteLine(failed + " batch(es) failed"); Environment.Exit(1); }
