/*
 * Reads, counts, inserts, updates and deletes table rows through the adapter, and turns them into
 * records and back. SqlFilter carries where text together with its named parameter values, and
 * Compare and Combine build such filters. BaseTable makes records from adapter rows with
 * RecordFromRow. It writes them back through InsertRecord, UpdateRecord and DeleteRecord, which
 * PrimaryKeyRecord's Create, Save and Delete call. Each record remembers the key it had when last
 * loaded or saved, and updates and deletes find the stored row by that key.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Data;
using System.IO;
using System.Linq;
using System.Reflection;
using BaseClasses.Data.SqlProvider;

namespace BaseClasses.Data
{
    /// <summary>A where clause as text; it goes to the database as given.</summary>
    [Serializable]
    public class SqlFilter
    {
        private static int parameterCount;
        /// <summary>
        /// The keys include the leading '@', which the adapter strips before binding.
        /// </summary>
        private readonly Dictionary<string, object> parameters = new Dictionary<string, object>();

        public SqlFilter(string whereText) { Text = whereText; }
        public string Text { get; private set; }
        /// <summary>The values the text names as parameters.</summary>
        public IDictionary<string, object> Parameters { get { return parameters; } }
        public override string ToString() { return Text; }

        /// <summary>A comparison of a column with a value, which travels as a parameter.</summary>
        public static SqlFilter Compare(BaseColumn column, string op, object value)
        {
            // For example, Compare(amount, ">", 5) with the counter at 6 gives "[Amount] > @f7",
            // with @f7 bound to 5.
            string name = "@f" + System.Threading.Interlocked.Increment(ref parameterCount);
            var filter = new SqlFilter("[" + column.Name + "] " + op + " " + name);
            filter.parameters[name] = value;
            return filter;
        }

        /// <summary>Both filters, or one where the other is Nothing.</summary>
        public static SqlFilter Combine(SqlFilter a, SqlFilter b, string op)
        {
            // A null or blank side returns the other filter object itself. If both sides are
            // blank, b is returned, and it may be null.
            if (a == null || string.IsNullOrWhiteSpace(a.Text)) return b;
            if (b == null || string.IsNullOrWhiteSpace(b.Text)) return a;
            // The parentheses keep each side intact. With a = "[X] = @f1", b = "[Y] = @f2" and op
            // "OR", the text is "([X] = @f1) OR ([Y] = @f2)".
            var filter = new SqlFilter("(" + a.Text + ") " + op + " (" + b.Text + ")");
            // Both sides' parameters are copied so that every name in the combined text can be
            // bound.
            foreach (var p in a.parameters) filter.parameters[p.Key] = p.Value;
            foreach (var p in b.parameters) filter.parameters[p.Key] = p.Value;
            return filter;
        }
    }

    /// <summary>An order by: columns, each ascending or descending.</summary>
    [Serializable]
    public class SqlBuilderSortOrder
    {
        /// <summary>
        /// The list order is the order of the ORDER BY terms; the bool is true for ascending.
        /// </summary>
        private readonly List<KeyValuePair<BaseColumn, bool>> items = new List<KeyValuePair<BaseColumn, bool>>();

        public void Add(BaseColumn column, bool ascending) { items.Add(new KeyValuePair<BaseColumn, bool>(column, ascending)); }

        public IList<KeyValuePair<BaseColumn, bool>> Items { get { return items; } }
    }

    /// <summary>A table of the database: reads, counts, creates, saves, deletes and exports its
    /// records through its adapter.</summary>
    [Serializable]
    public class BaseTable
    {
        /// <summary>
        /// Pages are 0-based, because the adapter computes its offset as pageIndex times pageSize.
        /// </summary>
        public const int MIN_PAGE_NUMBER = 0;
        public const int MIN_BATCH_SIZE = 1;
        public const int MAX_BATCH_SIZE = 10000;

        public TableDefinition TableDefinition { get; set; }
        public string ConnectionName { get; set; }
        public string RecordClassName { get; set; }
        public string ApplicationName { get; set; }
        public MicrosoftDynamicSQLAdapter DataAdapter { get; set; }

        /// <summary>Finds a type by its name, with or without an assembly part that may name an
        /// assembly other than the one that holds it.</summary>
        public static Type FindType(string qualifiedName)
        {
            // When the assembly part is missing or names the wrong assembly, this returns null,
            // because throwOnError is false.
            var type = Type.GetType(qualifiedName, false);
            if (type != null) return type;
            // Everything after the first comma is dropped, and the first loaded assembly that has
            // the type wins. For example, "Ns.EmployeeRecord, Other" becomes "Ns.EmployeeRecord".
            string name = qualifiedName.Split(',')[0].Trim();
            return AppDomain.CurrentDomain.GetAssemblies().Select(a => a.GetType(name, false)).FirstOrDefault(t => t != null);
        }

        /// <summary>The table singleton for a table name (Employee), a class name (EmployeeTable)
        /// or a full class name.</summary>
        public static BaseTable CreateInstance(string name)
        {
            // "Employee" matches a class named EmployeeTable through the "Table" suffix, and
            // "Ns.EmployeeTable" matches its FullName.
            string simple = name.Split(',')[0].Trim();
            foreach (var assembly in AppDomain.CurrentDomain.GetAssemblies())
            {
                if (assembly.IsDynamic) continue;
                Type[] types;
                // If some types fail to load, the ones that did load are still searched, and the
                // nulls for the failed ones are dropped.
                try { types = assembly.GetTypes(); } catch (ReflectionTypeLoadException e) { types = e.Types.Where(t => t != null).ToArray(); }
                foreach (var t in types)
                {
                    if (!typeof(ISingleton).IsAssignableFrom(t) || !typeof(BaseTable).IsAssignableFrom(t)) continue;
                    if (t.FullName != simple && t.Name != simple && t.Name != simple + "Table") continue;
                    // The singleton must be a public static field named Instance. A type without
                    // one is passed over and the search goes on.
                    var field = t.GetField("Instance", BindingFlags.Public | BindingFlags.Static);
                    if (field != null) return (BaseTable)field.GetValue(null);
                }
            }
            throw new ArgumentException("No table named " + name + ".");
        }

        /// <summary>A new record of the class RecordClassName names.</summary>
        public PrimaryKeyRecord CreateRecord()
        {
            var type = FindType(RecordClassName);
            if (type == null) throw new TypeLoadException("Record class " + RecordClassName + " not found.");
            // nonPublic lets the record class's parameterless constructor be non-public. A class
            // that is not a PrimaryKeyRecord fails the cast.
            return (PrimaryKeyRecord)Activator.CreateInstance(type, true);
        }

        protected PrimaryKeyRecord RecordFromRow(DataRow row)
        {
            // Each column is read by its Name. FromDatabase turns DBNull into null and parses
            // strings, and LoadValue stores the result without a second conversion.
            var record = CreateRecord();
            foreach (var column in TableDefinition.ColumnList)
                record.LoadValue(column, column.FromDatabase(row[column.Name]));
            // Without this step the record would count as new, and Save would insert a second row.
            record.MarkSaved();
            return record;
        }

        /// <summary>One page of the records the filter selects, in the given order.</summary>
        public ArrayList GetRecordList(SqlFilter where, SqlBuilderSortOrder orderBy, int pageIndex, int pageSize)
        {
            var list = new ArrayList();
            foreach (DataRow row in DataAdapter.Select(TableDefinition, where, orderBy, pageIndex, pageSize).Rows)
                list.Add(RecordFromRow(row));
            return list;
        }

        public long GetRecordListCount(SqlFilter where, SqlBuilderSortOrder orderBy)
        {
            return DataAdapter.Count(TableDefinition, where);
        }

        /// <summary>The distinct values of a column, in order, for a filter's list.</summary>
        public string[] GetColumnValues(BaseColumn column)
        {
            // The adapter returns only non-null values, sorted. Each one goes through FromDatabase
            // and then ToDisplayString, so a date shows as its current-culture text.
            return DataAdapter.SelectDistinct(TableDefinition, column).Select(v => column.ToDisplayString(column.FromDatabase(v))).ToArray();
        }

        public void DeleteRecordList(SqlFilter where)
        {
            DataAdapter.Delete(TableDefinition, where);
        }

        /// <summary>The records as a DataTable, with the given columns, or all.</summary>
        public DataTable CreateDataTable(IRecord[] records, BaseColumn[] columns)
        {
            // When columns is null, every column is used, in definition order.
            var cols = columns ?? TableDefinition.ColumnList.ToArray();
            var table = new DataTable(TableDefinition.TableName);
            foreach (var c in cols)
            {
                // NumberColumn maps to double, DateColumn to DateTime, and every other column to
                // string. A null value is stored as DBNull.
                var type = c is NumberColumn ? typeof(double) : c is DateColumn ? typeof(DateTime) : typeof(string);
                table.Columns.Add(c.Name, type);
            }
            foreach (var r in records)
                table.Rows.Add(cols.Select(c => r.GetValue(c).Value ?? DBNull.Value).ToArray());
            return table;
        }

        /// <summary>The records the filter selects, as XML.</summary>
        public string ExportRecordData(SqlFilter where)
        {
            // Reads one page of at most MAX_BATCH_SIZE (10000) records from page 0, in no set
            // order.
            var records = GetRecordList(where, null, MIN_PAGE_NUMBER, MAX_BATCH_SIZE).Cast<IRecord>().ToArray();
            var writer = new StringWriter();
            CreateDataTable(records, null).WriteXml(writer);
            return writer.ToString();
        }

        internal void InsertRecord(PrimaryKeyRecord record)
        {
            // Identity columns are left out so the database assigns them. ToDatabase turns dates
            // into stored-format text.
            var values = TableDefinition.ColumnList.Where(c => !c.IsIdentity).ToDictionary(c => c, c => c.ToDatabase(record.GetValue(c)));
            object identity = DataAdapter.Insert(TableDefinition, values);
            var idColumn = TableDefinition.ColumnList.FirstOrDefault(c => c.IsIdentity);
            // Only the first identity column receives the returned row id.
            if (idColumn != null) record.LoadValue(idColumn, idColumn.FromDatabase(identity));
        }

        internal void UpdateRecord(PrimaryKeyRecord record)
        {
            // Every non-identity column is written, changed or not, including the key columns.
            var values = TableDefinition.ColumnList.Where(c => !c.IsIdentity).ToDictionary(c => c, c => c.ToDatabase(record.GetValue(c)));
            // The row is found by OriginalKey, the key as last loaded or saved, so changing a key
            // column updates the existing row.
            DataAdapter.Update(TableDefinition, values, record.OriginalKey);
        }

        internal void DeleteRecord(PrimaryKeyRecord record)
        {
            DataAdapter.DeleteByKey(TableDefinition, record.OriginalKey);
        }
    }

    /// <summary>A table whose records are found by their primary key.</summary>
    [Serializable]
    public class PrimaryKeyTable : BaseTable
    {
        /// <summary>The record with this key (its values joined by commas), or Nothing.</summary>
        public PrimaryKeyRecord GetRecordData(string id, bool mutable)
        {
            // The key columns come in ColumnList order, and the parts of id must follow that
            // order.
            var keyColumns = TableDefinition.ColumnList.Where(c => c.IsPrimaryKey).ToArray();
            // The id is split on commas only when there are several key columns. For example,
            // "7,A" with key columns Id and Code gives Id 7 and Code "A". Too few parts throw an
            // IndexOutOfRangeException.
            var parts = keyColumns.Length > 1 ? id.Split(',') : new[] { id };
            var key = new KeyValue();
            // Each part is parsed by its column, which can throw a FormatException, and then
            // brought to stored form so it matches what the database holds.
            for (int i = 0; i < keyColumns.Length; i++) key.AddElement(keyColumns[i].Name, keyColumns[i].ToDatabase(keyColumns[i].Parse(parts[i])));
            return GetRecordData(key, mutable);
        }

        public PrimaryKeyRecord GetRecordData(KeyValue id, bool mutable)
        {
            var rows = DataAdapter.SelectByKey(TableDefinition, id).Rows;
            // Only the first matching row is used; no row gives null.
            return rows.Count == 0 ? null : RecordFromRow(rows[0]);
        }
    }

    /// <summary>A row of a PrimaryKeyTable: values by column, created or saved to the database.</summary>
    [Serializable]
    public class PrimaryKeyRecord : IPrimaryKeyRecord
    {
        /// <summary>
        /// Values are keyed by column Name. A column with no entry reads as a null ColumnValue.
        /// </summary>
        private readonly Dictionary<string, ColumnValue> values = new Dictionary<string, ColumnValue>();
        /// <summary>
        /// This is null until the record is loaded or saved, and IsNewRecord depends on it.
        /// </summary>
        private KeyValue originalKey;

        protected PrimaryKeyRecord(PrimaryKeyTable table) { TableAccess = table; }

        protected PrimaryKeyRecord(PrimaryKeyRecord record, PrimaryKeyTable table)
        {
            TableAccess = table;
            // The copy keeps the original key, so saving it updates the same stored row.
            foreach (var pair in record.values) values[pair.Key] = pair.Value;
            originalKey = record.originalKey;
        }

        public BaseTable TableAccess { get; private set; }

        public bool IsNewRecord { get { return originalKey == null; } }

        internal KeyValue OriginalKey { get { return originalKey; } }

        public ColumnValue GetValue(BaseColumn column)
        {
            ColumnValue v;
            return values.TryGetValue(column.Name, out v) ? v : new ColumnValue(null);
        }

        public string GetString(BaseColumn column) { return GetValue(column).ToString(); }

        /// <summary>
        /// Convert parses strings and converts other values, so SetValue with "5" on a NumberColumn
        /// stores 5.0. Unparseable text throws a FormatException.
        /// </summary>
        public void SetValue(ColumnValue value, BaseColumn column) { values[column.Name] = column.Convert(value); }

        public void SetString(string value, BaseColumn column) { values[column.Name] = column.Parse(value); }

        /// <summary>
        /// Stores the value as given, for values FromDatabase has already converted.
        /// </summary>
        internal void LoadValue(BaseColumn column, ColumnValue value) { values[column.Name] = value; }

        /// <summary>
        /// The key is built from the current values, so calling this after an insert or update
        /// remembers the key the row now has.
        /// </summary>
        internal void MarkSaved() { originalKey = GetID(); }

        public KeyValue GetID()
        {
            var key = new KeyValue();
            foreach (var c in TableAccess.TableDefinition.ColumnList.Where(c => c.IsPrimaryKey))
                key.AddElement(c.Name, c.ToDatabase(GetValue(c)));
            return key;
        }

        /// <summary>Inserts the record; an identity key comes back from the database.</summary>
        public void Create()
        {
            // MarkSaved runs after the insert so that an identity value loaded by InsertRecord
            // becomes part of the remembered key.
            TableAccess.InsertRecord(this);
            MarkSaved();
        }

        /// <summary>Creates a new record, or updates the stored one.</summary>
        public void Save()
        {
            if (IsNewRecord) { Create(); return; }
            // After the update the key is remembered again, so a changed key is the one the next
            // save uses.
            TableAccess.UpdateRecord(this);
            MarkSaved();
        }

        public void Delete()
        {
            // A record that was never saved has no stored row, so nothing is deleted.
            if (!IsNewRecord) TableAccess.DeleteRecord(this);
        }
    }
}
