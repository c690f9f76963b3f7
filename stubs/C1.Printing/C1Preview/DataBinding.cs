// Stand-in for ComponentOne's C1.C1Preview.DataBinding (not available here): data sources,
// queries and aggregates of a print document. A query runs when the document is generated;
// a SqlClient source whose connection string names a .sdf file runs through the SQL Server
// Compact stand-in (System.Data.SqlServerCe), any other through System.Data.SqlClient.
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;
using System.Text.RegularExpressions;

namespace C1.C1Preview.DataBinding
{
    public enum DataProviderEnum { SqlClient, OleDb, Odbc }

    public enum AggregateFuncEnum { Sum, Count, Avg, Min, Max }

    public enum RunningEnum { None, Cumulative }

    public class ConnectionProperties
    {
        public DataProviderEnum DataProvider { get; set; }
        public string ConnectString { get; set; }
    }

    public class DataSource
    {
        public ConnectionProperties ConnectionProperties { get; } = new ConnectionProperties();
    }

    /// <summary>A query on a data source; its rows are read once per generation.</summary>
    public class DataSet
    {
        DataTable table;

        public DataSet(DataSource dataSource, string query)
        {
            DataSource = dataSource;
            Query = query;
        }

        public DataSource DataSource { get; }
        public string Query { get; }

        internal void Reset() { table = null; }

        internal DataTable Table
        {
            get
            {
                if (table == null)
                    table = Data.Query(DataSource.ConnectionProperties.ConnectString, Query, DataSource.ConnectionProperties.DataProvider == DataProviderEnum.SqlClient);
                return table;
            }
        }
    }

    public class GroupingInfo
    {
        public List<string> Expressions { get; } = new List<string>();
    }

    public class DataBinding
    {
        public object DataSource { get; set; }
        public GroupingInfo Grouping { get; } = new GroupingInfo();
    }

    /// <summary>A named total of an expression over the records of a binding.</summary>
    public class Aggregate
    {
        public Aggregate(string name, string expression, DataBinding dataBinding, RunningEnum running, AggregateFuncEnum func)
        {
            Name = name;
            Expression = expression;
            DataBinding = dataBinding;
            Running = running;
            Func = func;
        }

        public string Name { get; }
        public string Expression { get; }
        public DataBinding DataBinding { get; }
        public RunningEnum Running { get; }
        public AggregateFuncEnum Func { get; }
    }

    public class AggregateCollection : List<Aggregate> { }

    public class DataSourceCollection : List<DataSource> { }

    public class DataSetCollection : List<DataSet> { }

    public class DataSchema
    {
        public AggregateCollection Aggregates { get; } = new AggregateCollection();
        public DataSourceCollection DataSources { get; } = new DataSourceCollection();
        public DataSetCollection DataSets { get; } = new DataSetCollection();
    }

    /// <summary>Runs queries for the report stand-ins.</summary>
    internal static class Data
    {
        public static DataTable Query(string connectionString, string sql, bool sqlClient)
        {
            using (DbConnection connection = Open(connectionString, sqlClient))
            using (DbCommand command = connection.CreateCommand())
            {
                command.CommandText = sql;
                using (DbDataReader reader = command.ExecuteReader())
                {
                    var table = new DataTable();
                    table.Load(reader);
                    return table;
                }
            }
        }

        static DbConnection Open(string connectionString, bool sqlClient)
        {
            DbConnection connection;
            // Every provider other than SqlClient, including OleDb and Odbc, opens a
            // SqlCeConnection in this stub. So does a SqlClient connection string that names a
            // .sdf file. The library opens OleDb and Odbc sources through their own providers.
            if (!sqlClient || Regex.IsMatch(connectionString ?? "", @"\.sdf\s*(;|$|"")", RegexOptions.IgnoreCase))
                connection = new System.Data.SqlServerCe.SqlCeConnection(connectionString);
            else
                connection = new System.Data.SqlClient.SqlConnection(connectionString);
            connection.Open();
            return connection;
        }
    }
}
