// Stand-in for SQL Server: a connection in SQL Server's connection-string form (Data Source=server\instance;
// Initial Catalog=db;...) kept in one SQLite file per database. The files live under the folder that the
// appSetting "SqlServerStandIn.DataDirectory" names (relative to the program's folder), by default
// <LocalApplicationData>/SqlServerStandIn; then one sub-folder per Data Source (this machine's names share one, under
// the machine name), one <db>.sqlite per database.
using System;
using System.Configuration;
using System.Data;
using System.Data.Common;
using System.IO;
using Mono.Data.Sqlite;

namespace SqlServerStandIn
{
    public sealed class StandInConnection : DbConnection
    {
        string connectionString = "";
        string dataSource = "";
        string database = "master";
        internal SqliteConnection Inner;

        static StandInConnection() { SqlFunctions.RegisterAll(); }

        public StandInConnection() { }
        public StandInConnection(string connectionString) { ConnectionString = connectionString; }

        public override string ConnectionString
        {
            get { return connectionString; }
            set
            {
                connectionString = value ?? "";
                var b = new DbConnectionStringBuilder();
                b.ConnectionString = connectionString;
                dataSource = First(b, "Data Source", "Server", "Address", "Addr") ?? "(local)";
                database = First(b, "Initial Catalog", "Database") ?? "master";
            }
        }

        static string First(DbConnectionStringBuilder b, params string[] keys)
        {
            foreach (var k in keys)
                if (b.ContainsKey(k) && !string.IsNullOrEmpty(Convert.ToString(b[k]))) return Convert.ToString(b[k]);
            return null;
        }

        public override string Database { get { return database; } }
        public override string DataSource { get { return dataSource; } }
        public override string ServerVersion { get { return "11.00.0000"; } }
        public override ConnectionState State { get { return Inner == null ? ConnectionState.Closed : Inner.State; } }
        internal bool IsMaster { get { return string.Equals(database, "master", StringComparison.OrdinalIgnoreCase); } }

        /// <summary>The folder that holds this server's database files.</summary>
        public static string ServerFolder(string dataSource)
        {
            string root = ConfigurationManager.AppSettings["SqlServerStandIn.DataDirectory"];
            if (string.IsNullOrEmpty(root))
                root = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData, Environment.SpecialFolderOption.Create), "SqlServerStandIn");
            else if (!Path.IsPathRooted(root))
                root = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, root);
            // This machine is one server by each of its names ("", ".", localhost, (local), the machine name), alone or
            // before \instance; its folders take the machine name, as 014 writes it into the ini.
            string name = (dataSource ?? "").Trim();
            int cut = name.IndexOf('\\');
            string host = cut < 0 ? name : name.Substring(0, cut);
            if (host == "" || host == "." || host.Equals("localhost", StringComparison.OrdinalIgnoreCase) || host.Equals("(local)", StringComparison.OrdinalIgnoreCase))
                name = Environment.MachineName + name.Substring(host.Length);
            foreach (char c in Path.GetInvalidFileNameChars()) name = name.Replace(c, '_');
            name = name.Replace('\\', '_').Replace('/', '_').Replace(':', '_');
            string dir = Path.Combine(root, name.ToUpperInvariant());
            Directory.CreateDirectory(dir);
            return dir;
        }

        internal static string DatabaseFile(string dataSource, string db)
        {
            return Path.Combine(ServerFolder(dataSource), db.ToUpperInvariant() + ".sqlite");
        }

        public override void Open()
        {
            if (Inner != null && Inner.State == ConnectionState.Open) return;
            string file = DatabaseFile(dataSource, database);
            if (!IsMaster && !File.Exists(file))
                throw new StandInException(string.Format("Cannot open database \"{0}\" requested by the login. The login failed.", database));
            Inner = new SqliteConnection("Data Source=" + file + ";Version=3;BinaryGUID=False;Pooling=False;Journal Mode=WAL;Default Timeout=30");
            Inner.Open();
            using (var cmd = Inner.CreateCommand())
            {
                cmd.CommandText = "PRAGMA busy_timeout=30000;" +
                    "CREATE TEMP VIEW IF NOT EXISTS sysobjects AS SELECT name, name AS id," +
                    " CASE type WHEN 'table' THEN 'U' WHEN 'view' THEN 'V' WHEN 'index' THEN 'K' ELSE 'TR' END AS xtype," +
                    " CASE type WHEN 'table' THEN 'U' WHEN 'view' THEN 'V' WHEN 'index' THEN 'K' ELSE 'TR' END AS type" +
                    " FROM main.sqlite_master WHERE name NOT LIKE 'sqlite_%';" +
                    "CREATE TEMP VIEW IF NOT EXISTS systypes AS SELECT 'varchar' AS name, 167 AS xtype UNION ALL SELECT 'int', 56" +
                    " UNION ALL SELECT 'datetime', 61 UNION ALL SELECT 'uniqueidentifier', 36 UNION ALL SELECT 'varbinary', 165;" +
                    "CREATE TEMP VIEW IF NOT EXISTS syscolumns AS SELECT p.name AS name, m.name AS id, p.cid + 1 AS colid," +
                    " lower(p.type) AS typename, CASE lower(p.type) WHEN 'int' THEN 56 WHEN 'datetime' THEN 61 WHEN 'uniqueidentifier' THEN 36" +
                    " WHEN 'varbinary' THEN 165 ELSE 167 END AS xtype, CASE lower(p.type) WHEN 'int' THEN 4 WHEN 'datetime' THEN 8" +
                    " WHEN 'uniqueidentifier' THEN 16 ELSE -1 END AS length, CASE WHEN p.[notnull] = 1 THEN 0 ELSE 1 END AS isnullable" +
                    " FROM main.sqlite_master m, pragma_table_info(m.name) p WHERE m.type = 'table';" +
                    "CREATE TEMP VIEW IF NOT EXISTS sysindexkeys AS SELECT NULL AS id, NULL AS colid, NULL AS indid WHERE 0;";
                cmd.ExecuteNonQuery();
            }
            if (IsMaster) RefreshDatabaseList();
        }

        /// <summary>master's sysdatabases: the system databases and one row per database file of this server.</summary>
        internal void RefreshDatabaseList()
        {
            using (var cmd = Inner.CreateCommand())
            {
                cmd.CommandText = "CREATE TEMP TABLE IF NOT EXISTS sysdatabases (name varchar COLLATE NOCASE, dbid int); DELETE FROM temp.sysdatabases;" +
                    "INSERT INTO temp.sysdatabases VALUES ('master', 1), ('tempdb', 2), ('model', 3), ('msdb', 4);";
                cmd.ExecuteNonQuery();
                int id = 5;
                foreach (var f in Directory.GetFiles(ServerFolder(dataSource), "*.sqlite"))
                {
                    string n = Path.GetFileNameWithoutExtension(f);
                    if (n.Equals("MASTER", StringComparison.OrdinalIgnoreCase)) continue;
                    cmd.CommandText = "INSERT INTO temp.sysdatabases VALUES (@n, @i)";
                    cmd.Parameters.Clear();
                    cmd.Parameters.Add(new SqliteParameter("@n", n));
                    cmd.Parameters.Add(new SqliteParameter("@i", id++));
                    cmd.ExecuteNonQuery();
                }
            }
        }

        public override void Close()
        {
            if (Inner != null) { Inner.Close(); Inner.Dispose(); Inner = null; }
        }

        public override void ChangeDatabase(string databaseName)
        {
            bool open = State == ConnectionState.Open;
            Close();
            database = databaseName;
            if (open) Open();
        }

        protected override DbTransaction BeginDbTransaction(IsolationLevel isolationLevel)
        {
            return Inner.BeginTransaction();
        }

        protected override DbCommand CreateDbCommand() { return new StandInCommand { Connection = this }; }

        protected override void Dispose(bool disposing) { if (disposing) Close(); base.Dispose(disposing); }
    }
}
