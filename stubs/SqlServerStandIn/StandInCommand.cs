// Stand-in for SQL Server: a command that takes T-SQL, turns it into SQLite's dialect (TSqlTranslator) and runs
// it on the SQLite file; CREATE/DROP DATABASE make and remove the files, and each datetime column keeps one stored
// format ("yyyy-MM-dd HH:mm:ss.fff", set by triggers that the stand-in adds when a table is made or altered).
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;
using System.IO;
using System.Text.RegularExpressions;
using Mono.Data.Sqlite;

namespace SqlServerStandIn
{
    public sealed class StandInCommand : DbCommand
    {
        readonly SqliteCommand inner = new SqliteCommand();
        StandInConnection connection;

        public StandInCommand() { }
        public StandInCommand(string text, StandInConnection conn) { CommandText = text; connection = conn; }

        public override string CommandText { get; set; }
        public override int CommandTimeout { get { return inner.CommandTimeout; } set { inner.CommandTimeout = value; } }
        public override CommandType CommandType { get; set; }
        public override UpdateRowSource UpdatedRowSource { get; set; }
        public override bool DesignTimeVisible { get; set; }
        protected override DbConnection DbConnection { get { return connection; } set { connection = (StandInConnection)value; } }
        protected override DbParameterCollection DbParameterCollection { get { return inner.Parameters; } }
        SqliteTransaction transaction;
        protected override DbTransaction DbTransaction { get { return transaction; } set { transaction = (SqliteTransaction)value; } }
        protected override DbParameter CreateDbParameter() { return new SqliteParameter(); }
        public override void Cancel() { }
        public override void Prepare() { }

        static readonly Regex CreateDb = new Regex(@"^\s*CREATE\s+DATABASE\s+\[?([^\]\s;]+)\]?", RegexOptions.IgnoreCase);
        static readonly Regex DropDb = new Regex(@"^\s*DROP\s+DATABASE\s+\[?([^\]\s;]+)\]?", RegexOptions.IgnoreCase);
        /// <summary>The server's data folder is the folder of this server's database files.</summary>
        static readonly Regex DataPath = new Regex(@"\bSERVERPROPERTY\s*\(\s*N?'Instance(?:Default)?DataPath'\s*\)", RegexOptions.IgnoreCase);
        /// <summary>@@VERSION (the login's probe "Select @@Version"): the stand-in's version text.</summary>
        static readonly Regex Version = new Regex(@"@@VERSION\b", RegexOptions.IgnoreCase);
        static readonly Regex TableDdl = new Regex(@"\b(?:CREATE|ALTER)\s+TABLE\s+(?:\[?dbo\]?\.)?(?:\[([^\]]+)\]|([^\s(]+))", RegexOptions.IgnoreCase);

        /// <summary>Runs CREATE/DROP DATABASE itself; returns true when it did.</summary>
        bool DatabaseStatement(out int result)
        {
            result = -1;
            string text = CommandText ?? "";
            Match m = CreateDb.Match(text);
            if (m.Success)
            {
                string file = StandInConnection.DatabaseFile(connection.DataSource, m.Groups[1].Value);
                if (File.Exists(file)) throw new StandInException(string.Format("Database '{0}' already exists. Choose a different database name.", m.Groups[1].Value));
                using (var c = new SqliteConnection("Data Source=" + file + ";Version=3")) { c.Open(); }
                if (connection.IsMaster) connection.RefreshDatabaseList();
                return true;
            }
            m = DropDb.Match(text);
            if (m.Success)
            {
                string file = StandInConnection.DatabaseFile(connection.DataSource, m.Groups[1].Value);
                if (!File.Exists(file)) throw new StandInException(string.Format("Cannot drop the database '{0}', because it does not exist.", m.Groups[1].Value));
                File.Delete(file);
                if (connection.IsMaster) connection.RefreshDatabaseList();
                return true;
            }
            return false;
        }

        SqliteCommand Prepared()
        {
            if (connection == null || connection.Inner == null) throw new InvalidOperationException("The connection is not open.");
            inner.Connection = connection.Inner;
            inner.Transaction = transaction != null && transaction.Connection != null ? transaction : null;
            string text = DataPath.Replace(CommandText ?? "", "'" + StandInConnection.ServerFolder(connection.DataSource).Replace("'", "''") + Path.DirectorySeparatorChar + "'");
            text = Version.Replace(text, "'SQL Server stand-in " + connection.ServerVersion + "'");
            inner.CommandText = TSqlTranslator.Translate(text, connection.Inner);
            foreach (SqliteParameter p in inner.Parameters)
            {
                if (p.Value is DateTime) p.Value = ((DateTime)p.Value).ToString(SqlFunctions.DateFormat, System.Globalization.CultureInfo.InvariantCulture);
                else if (p.Value is Guid) p.Value = p.Value.ToString();
                else if (p.Value == null) p.Value = DBNull.Value;
            }
            return inner;
        }

        public override int ExecuteNonQuery()
        {
            int r;
            if (DatabaseStatement(out r)) return r;
            r = Wrap(() => Prepared().ExecuteNonQuery());
            AfterDdl();
            return r;
        }

        public override object ExecuteScalar()
        {
            int r;
            if (DatabaseStatement(out r)) return null;
            object v = Wrap(() => Prepared().ExecuteScalar());
            AfterDdl();
            return v;
        }

        void AfterDdl()
        {
            foreach (Match m in TableDdl.Matches(CommandText ?? ""))
                AddDateTriggers(connection.Inner, m.Groups[1].Success ? m.Groups[1].Value : m.Groups[2].Value);
        }

        protected override DbDataReader ExecuteDbDataReader(CommandBehavior behavior)
        {
            int r;
            if (DatabaseStatement(out r)) return new DataTable().CreateDataReader();
            if (TableDdl.IsMatch(CommandText ?? "")) { ExecuteNonQuery(); return new DataTable().CreateDataReader(); }
            return Wrap(() => Prepared().ExecuteReader(behavior));
        }

        T Wrap<T>(Func<T> run)
        {
            try { return run(); }
            catch (SqliteException ex) { throw new StandInException(ex.Message + Environment.NewLine + inner.CommandText, ex); }
        }

        /// <summary>Keeps the table's datetime columns in one stored format after each insert and update.</summary>
        internal static void AddDateTriggers(SqliteConnection conn, string table)
        {
            var cols = new List<string>();
            using (var cmd = conn.CreateCommand())
            {
                cmd.CommandText = "SELECT name, type FROM pragma_table_info(@t)";
                cmd.Parameters.Add(new SqliteParameter("@t", table));
                using (var r = cmd.ExecuteReader())
                    while (r.Read())
                        if (Convert.ToString(r.GetValue(1)).ToLowerInvariant().Contains("datetime")) cols.Add(Convert.ToString(r.GetValue(0)));
                string q = "[" + table.Replace("]", "]]") + "]";
                string tn = table.Replace("]", "]]");
                cmd.Parameters.Clear();
                cmd.CommandText = string.Format("DROP TRIGGER IF EXISTS [{0}__日時_追加]; DROP TRIGGER IF EXISTS [{0}__日時_更新];", tn);
                cmd.ExecuteNonQuery();
                if (cols.Count == 0) return;
                var set = new List<string>();
                foreach (var c in cols) set.Add(string.Format("[{0}] = sqldate([{0}])", c.Replace("]", "]]")));
                string body = string.Format("BEGIN UPDATE {0} SET {1} WHERE rowid = NEW.rowid; END;", q, string.Join(", ", set));
                cmd.CommandText = string.Format("CREATE TRIGGER [{0}__日時_追加] AFTER INSERT ON {1} {2} CREATE TRIGGER [{0}__日時_更新] AFTER UPDATE ON {1} {2}", tn, q, body);
                cmd.ExecuteNonQuery();
            }
        }
    }
}
