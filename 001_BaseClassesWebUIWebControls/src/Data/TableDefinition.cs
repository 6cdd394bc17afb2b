/*
 * XmlTableDefinition loads a table's definition XML once, in its constructor, and copies it into a
 * TableDefinition. The table name comes from the root element. Each Column element then becomes
 * one BaseColumn, added in ColumnNum order, whose class is picked from its columnType text.
 * GetConnectionName reads the root's ConnectionName child from the same loaded document.
 */
using System;
using System.Linq;
using System.Xml;

namespace BaseClasses.Data
{
    /// <summary>What a table is: its name, its columns and its classes.</summary>
    [Serializable]
    public class TableDefinition
    {
        private readonly ColumnList columns = new ColumnList();

        public ColumnList ColumnList { get { return columns; } }
        public string TableName { get; set; }
        public string TableClassName { get; set; }
        /// <summary>The provider of the adapter the table runs its SQL through.</summary>
        public object AdapterMetaData { get; set; }
    }

    /// <summary>Reads a table's definition XML into a TableDefinition.</summary>
    public class XmlTableDefinition
    {
        private readonly XmlDocument document = new XmlDocument();

        public XmlTableDefinition(string definition) { document.LoadXml(definition); }

        public string GetConnectionName() { return Text(document.DocumentElement, "ConnectionName"); }

        /// <summary>Fills the table name and, in ColumnNum order, the columns.</summary>
        public void InitializeTableDefinition(TableDefinition definition)
        {
            definition.TableName = Text(document.DocumentElement, "TableName");
            // Every Column needs an integer ColumnNum, or int.Parse throws and the load fails. The
            // ordering is numeric, so 2 comes before 10.
            var columns = document.SelectNodes("/XMLDefinition/ColumnDefinition/Column").Cast<XmlElement>()
                .OrderBy(e => int.Parse(e.GetAttribute("ColumnNum")));
            foreach (var e in columns)
            {
                BaseColumn column = CreateColumn(Text(e, "columnType"));
                column.Name = Text(e, "columnName");
                column.InternalName = e.GetAttribute("InternalName");
                column.UIName = Text(e, "columnUIName");
                column.DBType = Text(e, "columnDBType");
                double length;
                // Parsing with the invariant culture makes "50.0" give 50 on any server. A missing
                // or unparsable value gives 0, and fractions are truncated, so 12.7 becomes 12.
                column.Length = double.TryParse(Text(e, "columnLengthSet"), System.Globalization.NumberStyles.Float,
                    System.Globalization.CultureInfo.InvariantCulture, out length) ? (int)length : 0;
                // Only the exact text "Y" sets a flag; "y", "Yes" or a missing element give false.
                column.IsPrimaryKey = Text(e, "columnPK") == "Y";
                column.IsIdentity = Text(e, "columnIdentity") == "Y";
                column.IsRequired = Text(e, "columnRequired") == "Y";
                definition.ColumnList.Add(column);
            }
        }

        private static BaseColumn CreateColumn(string columnType)
        {
            switch (columnType)
            {
                case "Very Large String": return new ClobColumn();
                case "Number": return new NumberColumn();
                case "Date": return new DateColumn();
                case "Email": return new EmailColumn();
                case "Url": return new UrlColumn();
                case "USA State": return new UsaStateColumn();
                case "USA Zip Code": return new UsaZipCodeColumn();
                // Any other text, including null from a missing columnType, makes a StringColumn.
                default: return new StringColumn();
            }
        }

        private static string Text(XmlElement parent, string name)
        {
            // The indexer returns the first child element with that name, so a missing element
            // gives null instead of throwing.
            var node = parent[name];
            return node == null ? null : node.InnerText;
        }
    }
}
