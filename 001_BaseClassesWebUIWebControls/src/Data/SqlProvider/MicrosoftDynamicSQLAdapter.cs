/*
 * Builds the SQL for each table operation and runs it on a new SQLite connection opened and closed
 * per call. Query returns every row as a DataTable, and Execute returns the scalar result. Filter,
 * key and column values are bound as command parameters, and table and column names are put in
 * brackets. Paging uses LIMIT and OFFSET.
 */
using System;
using System.Collections.Generic;
using System.Configuration;
using System.Data;
using System.Data.Common;
using System.IO;
using System.Linq;
using System.Web;
using Mono.Data.Sqlite;

namespace BaseClasses.Data.SqlProvider
{
    /// <summary>Runs a table's SQL on the connection that the configuration names. The database
    /// is a SQLite file (Mono.Data.Sqlite), which stands in for SQL Server; |DataDirectory| in the
    /// connection string is the application's App_Data folder.</summary>
    public class MicrosoftDynamicSQLAdapter
    {
        /// <summary>
        /// ConnectionName must be set before any query, because OpenConnection looks it up.
        /// </summary>
        public MicrosoftDynamicSQLAdapter() { }

        public MicrosoftDynamicSQLAdapter(string connectionName) { ConnectionName = connectionName; }

        public string ConnectionName { get; set; }

        /// <summary>The ADO.NET provider this adapter uses.</summary>
        public object AdapterMetaData { get { return SqliteFactory.Instance; } }

        public DbConnection OpenConnection()
        {
            var setting = ConfigurationManager.ConnectionStrings[ConnectionName];
            if (setting == null) throw new ConfigurationErrorsException("No connection string named " + ConnectionName + ".");
            // An AppDomain "DataDirectory" value is used first. Otherwise the folder is App_Data
            // under the application path, or the base directory when there is no application path.
            string dataDirectory = AppDomain.CurrentDomain.GetData("DataDirectory") as string;
            if (dataDirectory == null)
                dataDirectory = HttpRuntime.AppDomainAppPath != null ? Path.Combine(HttpRuntime.AppDomainAppPath, "App_Data") : AppDomain.CurrentDomain.BaseDirectory;
            // Trailing slashes are trimmed and one separator is added, so
            // "|DataDirectory|db.sqlite" becomes ".../App_Data/db.sqlite" whether or not the
            // folder path ended in a slash.
            var connection = new SqliteConnection(setting.ConnectionString.Replace("|DataDirectory|", dataDirectory.TrimEnd('/', '\\') + Path.DirectorySeparatorChar));
            connection.Open();
            return connection;
        }

        private static string Quote(string name) { return "[" + name + "]"; }

        private static string Where(DbCommand command, SqlFilter where)
        {
            if (where == null || string.IsNullOrWhiteSpace(where.Text)) return "";
            // Filter keys start with '@', and Parameter adds one back, so "@f7" binds as "@f7".
            // The parameters must be added to the same command that runs the text.
            foreach (var p in where.Parameters) Parameter(command, p.Key.TrimStart('@'), p.Value);
            return " WHERE " + where.Text;
        }

        private static string KeyWhere(DbCommand command, KeyValue key)
        {
            // Key parameters are named @k0, @k1 and so on, apart from the @v names of an UPDATE's
            // SET list. For example, key Id 7 gives " WHERE [Id] = @k0".
            return " WHERE " + string.Join(" AND ", key.Elements.Select((e, i) => Quote(e.Key) + " = " + Parameter(command, "k" + i, e.Value)).ToArray());
        }

        private static string Parameter(DbCommand command, string name, object value)
        {
            var p = command.CreateParameter();
            p.ParameterName = "@" + name;
            // A null value binds as SQL NULL.
            p.Value = value ?? DBNull.Value;
            command.Parameters.Add(p);
            return p.ParameterName;
        }

        /// <summary>
        /// build receives the command so it can add parameters as it writes the text. The
        /// connection, command and reader are disposed once the rows are read.
        /// </summary>
        private DataTable Query(Func<DbCommand, string> build)
        {
            using (var connection = OpenConnection())
            using (var command = connection.CreateCommand())
            {
                command.CommandText = build(command);
                var table = new DataTable();
                using (var reader = command.ExecuteReader())
                {
                    // Every column is typed object, so each value keeps the type the reader
                    // returned.
                    for (int i = 0; i < reader.FieldCount; i++) table.Columns.Add(reader.GetName(i), typeof(object));
                    while (reader.Read())
                    {
                        var row = new object[reader.FieldCount];
                        reader.GetValues(row);
                        table.Rows.Add(row);
                    }
                }
                return table;
            }
        }

        private object Execute(Func<DbCommand, string> build)
        {
            using (var connection = OpenConnection())
            using (var command = connection.CreateCommand())
            {
                command.CommandText = build(command);
                return command.ExecuteScalar();
            }
        }

        /// <summary>One page (0-based) of the rows the filter selects.</summary>
        public DataTable Select(TableDefinition td, SqlFilter where, SqlBuilderSortOrder orderBy, int pageIndex, int pageSize)
        {
            return Query(cmd =>
            {
                // Where adds the filter's parameters before the paging parameters are added.
                string sql = "SELECT * FROM " + Quote(td.TableName) + Where(cmd, where);
                if (orderBy != null && orderBy.Items.Count > 0)
                    sql += " ORDER BY " + string.Join(", ", orderBy.Items.Select(i => Quote(i.Key.Name) + (i.Value ? " ASC" : " DESC")).ToArray());
                // For example, pageIndex 2 with pageSize 20 gives LIMIT 20 OFFSET 40. The long
                // cast keeps the product from overflowing an int.
                return sql + " LIMIT " + Parameter(cmd, "size", pageSize) + " OFFSET " + Parameter(cmd, "offset", (long)pageIndex * pageSize);
            });
        }

        public DataTable SelectByKey(TableDefinition td, KeyValue key)
        {
            return Query(cmd => "SELECT * FROM " + Quote(td.TableName) + KeyWhere(cmd, key));
        }

        public object[] SelectDistinct(TableDefinition td, BaseColumn column)
        {
            // NULLs are left out, and ORDER BY 1 sorts by the one selected column.
            return Query(cmd => "SELECT DISTINCT " + Quote(column.Name) + " FROM " + Quote(td.TableName) + " WHERE " + Quote(column.Name) + " IS NOT NULL ORDER BY 1")
                .Rows.Cast<DataRow>().Select(r => r[0]).ToArray();
        }

        public long Count(TableDefinition td, SqlFilter where)
        {
            return Convert.ToInt64(Execute(cmd => "SELECT COUNT(*) FROM " + Quote(td.TableName) + Where(cmd, where)));
        }

        /// <summary>Inserts a row; returns the new row's identity.</summary>
        public object Insert(TableDefinition td, IDictionary<BaseColumn, object> values)
        {
            // The column list and the value list come from the same dictionary, so each @v
            // parameter lines up with its column. The SELECT after the insert returns the new
            // row's id.
            return Execute(cmd =>
                "INSERT INTO " + Quote(td.TableName) + " (" + string.Join(", ", values.Keys.Select(c => Quote(c.Name)).ToArray()) + ") VALUES (" +
                string.Join(", ", values.Select((v, i) => Parameter(cmd, "v" + i, v.Value)).ToArray()) + "); SELECT last_insert_rowid()");
        }

        public void Update(TableDefinition td, IDictionary<BaseColumn, object> values, KeyValue key)
        {
            // The SET values are bound as @v0, @v1 and so on, and the key values as @k0 and up.
            Execute(cmd => "UPDATE " + Quote(td.TableName) + " SET " +
                string.Join(", ", values.Select((v, i) => Quote(v.Key.Name) + " = " + Parameter(cmd, "v" + i, v.Value)).ToArray()) + KeyWhere(cmd, key));
        }

        public void Delete(TableDefinition td, SqlFilter where)
        {
            // With a null or blank filter, every row of the table is deleted.
            Execute(cmd => "DELETE FROM " + Quote(td.TableName) + Where(cmd, where));
        }

        public void DeleteByKey(TableDefinition td, KeyValue key)
        {
            Execute(cmd => "DELETE FROM " + Quote(td.TableName) + KeyWhere(cmd, key));
        }
    }

    /// <summary>The adapter the generated SqlTable classes derive from.</summary>
    public class DynamicSQLServerAdapter : MicrosoftDynamicSQLAdapter
    {
        public DynamicSQLServerAdapter() { }

        public DynamicSQLServerAdapter(string connectionName) : base(connectionName) { }
    }
}
