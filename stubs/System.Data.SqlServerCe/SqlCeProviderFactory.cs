// Stand-in for SQL Server Compact's provider factory. LINQ to SQL asks DbProviderFactories for the
// invariant name "System.Data.SqlServerCe.3.5" when a connection string's Data Source ends in .sdf;
// each program's .exe.config registers this class under that name:
//   <system.data><DbProviderFactories>
//     <remove invariant="System.Data.SqlServerCe.3.5" />
//     <add name="SQL Server Compact stand-in" invariant="System.Data.SqlServerCe.3.5"
//          description="SQL Server Compact over SQLite"
//          type="System.Data.SqlServerCe.SqlCeProviderFactory, System.Data.SqlServerCe" />
//   </DbProviderFactories></system.data>
using System.Data.Common;

namespace System.Data.SqlServerCe
{
    public sealed class SqlCeProviderFactory : DbProviderFactory
    {
        public static readonly SqlCeProviderFactory Instance = new SqlCeProviderFactory();

        public override DbConnection CreateConnection() => new SqlCeConnection();

        public override DbCommand CreateCommand() => new SqlCeCommand();

        public override DbParameter CreateParameter() => new SqlCeParameter();
    }
}
