// Stand-in for SQL Server (System.Data.SqlClient): an ADO.NET provider factory over SQLite (Mono.Data.Sqlite).
// A program's .config registers it under system.data/DbProviderFactories with the invariant name
// "SqlServerStandIn" and names that provider; the data layer then opens its connections through it.
using System.Data.Common;

namespace SqlServerStandIn
{
    public sealed class SqlServerStandInFactory : DbProviderFactory
    {
        public const string InvariantName = "SqlServerStandIn";
        public static readonly SqlServerStandInFactory Instance = new SqlServerStandInFactory();

        public override DbConnection CreateConnection() { return new StandInConnection(); }
        public override DbCommand CreateCommand() { return new StandInCommand(); }
        public override DbParameter CreateParameter() { return new Mono.Data.Sqlite.SqliteParameter(); }
        public override DbConnectionStringBuilder CreateConnectionStringBuilder() { return new DbConnectionStringBuilder(); }
        public override DbDataAdapter CreateDataAdapter() { return new StandInDataAdapter(); }
        public override DbCommandBuilder CreateCommandBuilder() { return new StandInCommandBuilder(); }
    }

    public sealed class StandInDataAdapter : DbDataAdapter
    {
        public StandInDataAdapter() { }
        public StandInDataAdapter(DbCommand selectCommand) { SelectCommand = selectCommand; }
    }

    public sealed class StandInCommandBuilder : DbCommandBuilder
    {
        protected override void ApplyParameterInfo(DbParameter parameter, System.Data.DataRow row, System.Data.StatementType statementType, bool whereClause) { }
        protected override string GetParameterName(int parameterOrdinal) { return "@p" + parameterOrdinal; }
        protected override string GetParameterName(string parameterName) { return "@" + parameterName; }
        protected override string GetParameterPlaceholder(int parameterOrdinal) { return "@p" + parameterOrdinal; }
        protected override void SetRowUpdatingHandler(DbDataAdapter adapter) { }
        public override string QuotePrefix { get { return "["; } set { } }
        public override string QuoteSuffix { get { return "]"; } set { } }
    }

    /// <summary>An error the stand-in raises the way SQL Server would refuse the request.</summary>
    public sealed class StandInException : DbException
    {
        public StandInException(string message) : base(message) { }
        public StandInException(string message, System.Exception inner) : base(message, inner) { }
    }
}
