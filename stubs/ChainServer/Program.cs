// Stand-in for the chain server of 012_IxneVik: the page phpdev/onregidb.php at the chain's server
// address M_CHAIN.CHASVER, which frm09IxneVikDB reads for the master upload and download
// (frmA5マスタアップロード, modA5 / modA6, M_MSTUPD_GET). The program sends its SQL in the query:
// mode=select|insert|update|delete with sql=..., or mode=mline with sql0, sql1, ...; "%a%" stands for
// AND and "%o%" for OR. This runs the SQL on a MariaDB database of its own and answers in the page form
// frm09 reads (lines inside <pre>): a select gives the statement, one line per row (fields joined by
// "<>") and "ＳＱＬ実行完了" last; the other modes give "ＳＱＬ実行完了" when every statement ran, else
// the database's error message.
// The masters are kept as the program uploads them. A table is made at its first INSERT, with TEXT
// columns in the layout the downloads (modA6) read: the "新DB版" tables (CHADTEN 1) are the register's
// own tables with the chain code in front, so the columns of the same table in the register's database
// (the layout database) come first, then the other columns the INSERT names (e.g. DELKBN; for the old
// m_ tables, all of them). A column an INSERT leaves out holds 0 where the register's column is a
// number, else "". A table not yet written holds nothing (a select finds no row, a delete removes
// none). m_mstupd (each chain's last upload times) holds a row for each chain code given at the start.
// Start: mono ChainServer.exe [http prefix, default http://127.0.0.1:18082/] [database, default chainserver]
//        [layout database, default ixnevik] [chain code ...]
// The database server is the one of ADODB_MARIADB (a MySqlConnector connection string; default root
// over /run/mysqld/mysqld.sock), as for stubs/ADODB. 012 reaches it when M_CHAIN.CHASVER is the prefix.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Linq;
using System.Net;
using System.Text;
using System.Text.RegularExpressions;
using MySqlConnector;

namespace ChainServer
{
    static class Program
    {
        const string SqlOk = "ＳＱＬ実行完了";
        static string s_conn;
        static string s_layout;

        static void Main(string[] args)
        {
            string prefix = args.Length > 0 ? args[0] : "http://127.0.0.1:18082/";
            string db = args.Length > 1 ? args[1] : "chainserver";
            s_layout = args.Length > 2 ? args[2] : "ixnevik";
            var b = new MySqlConnectionStringBuilder(Environment.GetEnvironmentVariable("ADODB_MARIADB") ?? "Server=/run/mysqld/mysqld.sock;Protocol=Unix;User ID=root");
            b.Database = "";
            using (var conn = new MySqlConnection(b.ConnectionString))
            {
                conn.Open();
                Run(conn, "CREATE DATABASE IF NOT EXISTS `" + db + "` CHARACTER SET utf8mb4");
                conn.ChangeDatabase(db);
                Run(conn, "CREATE TABLE IF NOT EXISTS m_mstupd (updchcd INT PRIMARY KEY, updsysf TEXT, updtant TEXT, updbumn TEXT, updbrui TEXT, upditem TEXT"
                    + ", updnebi TEXT, updtori TEXT, updpset TEXT, updriyu TEXT, updtenp TEXT, updsire TEXT, updswak TEXT)");
                for (int i = 3; i < args.Length; i++)
                    Run(conn, "INSERT IGNORE INTO m_mstupd (updchcd) VALUES (" + int.Parse(args[i], CultureInfo.InvariantCulture) + ")");
            }
            b.Database = db;
            s_conn = b.ConnectionString;
            var http = new HttpListener();
            http.Prefixes.Add(prefix);
            http.Start();
            Console.WriteLine("ChainServer: " + prefix + " database " + db);
            while (true)
            {
                var ctx = http.GetContext();
                string raw = ctx.Request.RawUrl;
                int at = raw.IndexOf('?');
                var q = new Dictionary<string, string>();
                if (at >= 0)
                    foreach (string part in raw.Substring(at + 1).Split('&'))
                    {
                        int eq = part.IndexOf('=');
                        if (eq > 0) q[WebUtility.UrlDecode(part.Substring(0, eq))] = WebUtility.UrlDecode(part.Substring(eq + 1));
                    }
                if (!(at < 0 ? raw : raw.Substring(0, at)).EndsWith("/phpdev/onregidb.php"))
                {
                    ctx.Response.StatusCode = 404;
                    ctx.Response.Close();
                    continue;
                }
                string mode;
                q.TryGetValue("mode", out mode);
                var sqls = new List<string>();
                if (mode == "mline")
                    for (int i = 0; q.ContainsKey("sql" + i); i++) sqls.Add(q["sql" + i]);
                else if (q.ContainsKey("sql"))
                    sqls.Add(q["sql"]);
                var lines = new List<string>();
                try
                {
                    using (var conn = new MySqlConnection(s_conn))
                    {
                        conn.Open();
                        if (mode == "select")
                        {
                            lines.Add(sqls[0]);
                            Select(conn, Sql(sqls[0]), lines);
                        }
                        else
                            foreach (string s in sqls) Execute(conn, Sql(s));
                    }
                    lines.Add(SqlOk);
                }
                catch (Exception ex)
                {
                    lines.Add(ex.Message);
                }
                Console.WriteLine(mode + " " + string.Join(" / ", sqls) + " -> " + lines[lines.Count - 1]);
                byte[] body = Encoding.UTF8.GetBytes("<pre>\n" + string.Join("\n", lines) + "\n</pre>\n");
                ctx.Response.ContentType = "text/html; charset=utf-8";
                ctx.Response.ContentLength64 = body.Length;
                ctx.Response.OutputStream.Write(body, 0, body.Length);
                ctx.Response.Close();
            }
        }

        static string Sql(string s)
        {
            return s.Replace("%a%", "and").Replace("%o%", "or");
        }

        static void Run(MySqlConnection conn, string sql)
        {
            using (var cmd = new MySqlCommand(sql, conn)) cmd.ExecuteNonQuery();
        }

        static void Execute(MySqlConnection conn, string sql)
        {
            try
            {
                Run(conn, sql);
            }
            catch (MySqlException ex) when (ex.ErrorCode == MySqlErrorCode.NoSuchTable)
            {
                Match m = Regex.Match(sql, @"^\s*INSERT\s+INTO\s+(\w+)\s*\(([^)]*)\)", RegexOptions.IgnoreCase);
                if (m.Success)
                {
                    var cols = new List<string>();
                    using (var cmd = new MySqlCommand("SELECT CONCAT('`', column_name, '` TEXT NOT NULL DEFAULT ', IF(numeric_precision IS NULL, \"''\", \"'0'\"))"
                        + " FROM information_schema.columns WHERE table_schema = @s AND table_name = @t ORDER BY ordinal_position", conn))
                    {
                        cmd.Parameters.AddWithValue("@s", s_layout);
                        cmd.Parameters.AddWithValue("@t", m.Groups[1].Value);
                        using (var r = cmd.ExecuteReader())
                            while (r.Read()) cols.Add(r.GetString(0));
                    }
                    if (cols.Count > 0) cols.Insert(0, "`chain` TEXT NOT NULL DEFAULT ''");
                    foreach (string c in m.Groups[2].Value.Split(',').Select(c => c.Trim()))
                        if (!cols.Any(d => d.StartsWith("`" + c + "` ", StringComparison.OrdinalIgnoreCase))) cols.Add("`" + c + "` TEXT NOT NULL DEFAULT ''");
                    Run(conn, "CREATE TABLE " + m.Groups[1].Value + " (" + string.Join(", ", cols) + ")");
                    Run(conn, sql);
                }
                else if (!Regex.IsMatch(sql, @"^\s*DELETE\s", RegexOptions.IgnoreCase))
                    throw;
            }
        }

        static void Select(MySqlConnection conn, string sql, List<string> lines)
        {
            try
            {
                using (var cmd = new MySqlCommand(sql, conn))
                using (var r = cmd.ExecuteReader())
                    while (r.Read())
                    {
                        var f = new string[r.FieldCount];
                        for (int i = 0; i < f.Length; i++)
                            f[i] = r.IsDBNull(i) ? "" : Convert.ToString(r.GetValue(i), CultureInfo.InvariantCulture);
                        lines.Add(string.Join("<>", f));
                    }
            }
            catch (MySqlException ex) when (ex.ErrorCode == MySqlErrorCode.NoSuchTable)
            {
            }
        }
    }
}
