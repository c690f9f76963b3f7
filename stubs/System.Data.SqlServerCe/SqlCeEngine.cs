// Stand-in for SQL Server Compact's SqlCeEngine. LINQ to SQL's DataContext.CreateDatabase calls
// CreateDatabase (by reflection) before it sends one CREATE TABLE per entity: here that makes an
// empty SQLite file where the connection string's Data Source points.
using System.IO;

namespace System.Data.SqlServerCe
{
    public sealed class SqlCeEngine : IDisposable
    {
        public SqlCeEngine() { }

        public SqlCeEngine(string connectionString) { LocalConnectionString = connectionString; }

        public string LocalConnectionString { get; set; }

        public void CreateDatabase()
        {
            string source = SqlCeConnection.DataSourceOf(LocalConnectionString);
            string path = SqlCePath.Map(source);
            SqlCePath.CheckFolder(source, path);
            if (File.Exists(path))
                throw new SqlCeException("File already exists. Try using a different database name. [ File name = " + source + " ]", 25114);
            SqlCePath.OpenSqlite(path).Dispose();
        }

        public void Dispose() { }
    }
}
