// Stand-in for Microsoft ActiveX Data Objects (ADODB): Connection, handing the work on to MariaDB
// through MySqlConnector. A Jet "Data Source=...\X.mdb" opens the database x, an SQLOLEDB
// "Initial Catalog=Y" the database y (names lower-cased). Which server and account are used comes
// from the environment variable ADODB_MARIADB (a MySqlConnector connection string), by default
// root over the local socket; the server named in the program's connection string is not used.
using System;
using System.Collections.Generic;
using MySqlConnector;

namespace ADODB
{
    public class Connection
    {
        internal const string ClosedMessage = "オブジェクトが閉じている場合は、操作は許可されません。";
        internal const string DefaultServer = "Server=/run/mysqld/mysqld.sock;Protocol=Unix;User ID=root";
        // MSSQL lets MariaDB read [bracketed] names (the programs' SQL quotes strings only with ', so
        // the ANSI_QUOTES it brings along does no harm); a backslash is a plain character in Jet
        // and SQL Server strings. The server's own modes (strictness) stay.
        internal const string SessionSqlMode = "SET SESSION sql_mode = CONCAT(@@sql_mode, ',MSSQL,NO_BACKSLASH_ESCAPES')";

        private MySqlConnection m_conn;
        private MySqlTransaction m_tran;

        public ConnectModeEnum Mode { get; set; }

        public void Open(string ConnectionString = "", string UserID = "", string Password = "", int Options = -1)
        {
            if (m_conn != null)
                throw new InvalidOperationException("Operation is not allowed when the object is open.");
            var b = new MySqlConnectionStringBuilder(Environment.GetEnvironmentVariable("ADODB_MARIADB") ?? DefaultServer);
            b.Database = DatabaseName(ConnectionString);
            b.AllowUserVariables = true;
            b.IgnorePrepare = false;
            var conn = new MySqlConnection(b.ConnectionString);
            conn.Open();
            try
            {
                using (var cmd = new MySqlCommand(SessionSqlMode, conn))
                    cmd.ExecuteNonQuery();
            }
            catch
            {
                conn.Dispose();
                throw;
            }
            m_conn = conn;
        }

        // The database a Jet file or an SQLOLEDB catalog stands for.
        internal static string DatabaseName(string connectionString)
        {
            var keys = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
            foreach (var part in (connectionString ?? "").Split(';'))
            {
                int eq = part.IndexOf('=');
                if (eq > 0)
                    keys[part.Substring(0, eq).Trim()] = part.Substring(eq + 1).Trim();
            }
            string name;
            if (keys.TryGetValue("Initial Catalog", out name) || keys.TryGetValue("Database", out name))
                return name.ToLowerInvariant();
            if (!keys.TryGetValue("Data Source", out name) || name == "")
                throw new ArgumentException("No database in the connection string.");
            name = name.Substring(name.LastIndexOfAny(new[] { '\\', '/' }) + 1);
            int dot = name.LastIndexOf('.');
            return (dot > 0 ? name.Substring(0, dot) : name).ToLowerInvariant();
        }

        public void Close()
        {
            if (m_conn == null)
                throw new InvalidOperationException(ClosedMessage);
            if (m_tran != null)
                throw new InvalidOperationException("Connection オブジェクトはトランザクションの途中で明示的に閉じられません。");
            m_conn.Dispose();
            m_conn = null;
        }

        public Recordset Execute(string CommandText)
        {
            object affected = null;
            return Execute(CommandText, ref affected);
        }

        public Recordset Execute(string CommandText, [System.Runtime.InteropServices.Optional] ref object RecordsAffected, int Options = -1)
        {
            using (var cmd = CreateCommand(CommandText))
                return Run(cmd, ref RecordsAffected);
        }

        internal MySqlCommand CreateCommand(string text)
        {
            if (m_conn == null)
                throw new InvalidOperationException(ClosedMessage);
            return new MySqlCommand(text, m_conn, m_tran);
        }

        // Reads the whole result, so that further statements can run on this connection while the
        // program walks the rows.
        internal static Recordset Run(MySqlCommand cmd, ref object recordsAffected)
        {
            using (var reader = cmd.ExecuteReader())
            {
                var rs = new Recordset(reader);
                while (reader.NextResult()) { }
                recordsAffected = reader.RecordsAffected;
                return rs;
            }
        }

        public int BeginTrans()
        {
            if (m_conn == null)
                throw new InvalidOperationException(ClosedMessage);
            m_tran = m_conn.BeginTransaction();
            return 1;
        }

        public void CommitTrans()
        {
            if (m_tran == null)
                throw new InvalidOperationException("No transaction is active.");
            m_tran.Commit();
            m_tran = null;
        }

        public void RollbackTrans()
        {
            if (m_tran == null)
                throw new InvalidOperationException("No transaction is active.");
            m_tran.Rollback();
            m_tran = null;
        }

        // Rowsets laid out as OLE DB's COLUMNS and PRIMARY_KEYS (DATA_TYPE at column 11 as an OLE DB type code).
        public Recordset OpenSchema(SchemaEnum Schema, object Restrictions = null, object SchemaID = null)
        {
            string sql;
            switch (Schema)
            {
                case SchemaEnum.adSchemaColumns:
                    sql = "SELECT NULL AS TABLE_CATALOG, NULL AS TABLE_SCHEMA, TABLE_NAME, COLUMN_NAME, NULL AS COLUMN_GUID, NULL AS COLUMN_PROPID," +
                          " ORDINAL_POSITION, COLUMN_DEFAULT IS NOT NULL AS COLUMN_HASDEFAULT, COLUMN_DEFAULT, 0 AS COLUMN_FLAGS, IS_NULLABLE = 'YES' AS IS_NULLABLE," +
                          " CASE DATA_TYPE WHEN 'int' THEN 3 WHEN 'smallint' THEN 2 WHEN 'tinyint' THEN 17 WHEN 'bigint' THEN 20 WHEN 'double' THEN 5" +
                          " WHEN 'float' THEN 4 WHEN 'decimal' THEN 131 WHEN 'datetime' THEN 7 WHEN 'date' THEN 7 WHEN 'bit' THEN 11" +
                          " WHEN 'blob' THEN 128 WHEN 'longblob' THEN 128 ELSE 130 END AS DATA_TYPE" +
                          " FROM information_schema.COLUMNS WHERE TABLE_SCHEMA = DATABASE() ORDER BY TABLE_NAME, ORDINAL_POSITION";
                    break;
                case SchemaEnum.adSchemaPrimaryKeys:
                    sql = "SELECT NULL AS TABLE_CATALOG, NULL AS TABLE_SCHEMA, TABLE_NAME, COLUMN_NAME, NULL AS COLUMN_GUID, NULL AS COLUMN_PROPID," +
                          " ORDINAL_POSITION AS ORDINAL, CONSTRAINT_NAME AS PK_NAME FROM information_schema.KEY_COLUMN_USAGE" +
                          " WHERE TABLE_SCHEMA = DATABASE() AND CONSTRAINT_NAME = 'PRIMARY' ORDER BY TABLE_NAME, ORDINAL_POSITION";
                    break;
                default:
                    throw new NotSupportedException("OpenSchema " + Schema);
            }
            return Execute(sql);
        }
    }
}
