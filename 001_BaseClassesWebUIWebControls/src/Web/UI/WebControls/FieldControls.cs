using System;
using System.Linq;
using System.Web;
using System.Web.UI;
using BaseClasses.Data;
using BaseClasses.Utils;

namespace BaseClasses.Web.UI.WebControls
{
    /// <summary>A control that shows, and may save, one column of its record component's record.</summary>
    public interface IFieldControl
    {
        string FieldName { get; }
        void ShowValue(BaseColumn column, IRecord record);
        void SaveValue(BaseColumn column, IRecord record);
    }

    public static class FieldControls
    {
        /// <summary>The column a field control names, in the table of its nearest record component.</summary>
        public static BaseColumn ColumnOf(Control control)
        {
            var field = control as IFieldControl;
            var component = MiscUtils.FindAncestor<IRecordComponent>(control);
            var page = control == null ? null : control.Page as BasePage;
            if (field == null || component == null || page == null) return null;
            return page.GetTable(component).TableDefinition.ColumnList.GetByAnyName(field.FieldName);
        }
    }

    public class FieldValueLiteral : Literal, IFieldControl
    {
        public string FieldName { get; set; }

        public void ShowValue(BaseColumn column, IRecord record) { Text = HttpUtility.HtmlEncode(column.ToDisplayString(record.GetValue(column))); }

        public void SaveValue(BaseColumn column, IRecord record) { }
    }

    public class FieldValueTextBox : TextBox, IFieldControl
    {
        public string FieldName { get; set; }

        public void ShowValue(BaseColumn column, IRecord record) { Text = column.ToDisplayString(record.GetValue(column)); }

        public void SaveValue(BaseColumn column, IRecord record) { record.SetString(Text, column); }
    }

    /// <summary>Lists the rows of a lookup table: LookupTable, with LookupValueField as the
    /// value and LookupTextField as the text.</summary>
    public class FieldValueDropDown : DropDownList, IFieldControl
    {
        public string FieldName { get; set; }
        public string LookupTable { get; set; }
        public string LookupValueField { get; set; }
        public string LookupTextField { get; set; }

        public void ShowValue(BaseColumn column, IRecord record)
        {
            var table = BaseTable.CreateInstance(LookupTable);
            var valueColumn = table.TableDefinition.ColumnList.GetByAnyName(LookupValueField);
            var textColumn = table.TableDefinition.ColumnList.GetByAnyName(LookupTextField);
            var sort = new SqlBuilderSortOrder();
            sort.Add(textColumn, true);
            Items.Clear();
            Items.Add(new System.Web.UI.WebControls.ListItem("", ""));
            foreach (IRecord r in table.GetRecordList(null, sort, BaseTable.MIN_PAGE_NUMBER, BaseTable.MAX_BATCH_SIZE))
                Items.Add(new System.Web.UI.WebControls.ListItem(r.GetString(textColumn), r.GetString(valueColumn)));
            string value = record.GetString(column);
            if (value != "" && Items.FindByValue(value) == null) Items.Add(value);
            SelectedValue = value;
        }

        public void SaveValue(BaseColumn column, IRecord record) { record.SetString(SelectedValue, column); }
    }

    /// <summary>A drop-down of a column's values that narrows its table control's rows.</summary>
    public class FieldValueFilterControl : Control
    {
        public string FieldName { get; set; }

        public DropDownList DropDown { get { return MiscUtils.FindOwnControls<DropDownList>(this).FirstOrDefault(); } }

        internal void Fill(BaseTable table)
        {
            var list = DropDown;
            if (list == null || list.Items.Count > 0) return;
            list.Items.Add(new System.Web.UI.WebControls.ListItem("All", ""));
            foreach (var value in table.GetColumnValues(table.TableDefinition.ColumnList.GetByAnyName(FieldName))) list.Items.Add(value);
        }

        internal SqlFilter GetFilter(BaseTable table)
        {
            var list = DropDown;
            if (list == null || string.IsNullOrEmpty(list.SelectedValue)) return null;
            var column = table.TableDefinition.ColumnList.GetByAnyName(FieldName);
            return SqlFilter.Compare(column, "=", column.ToDatabase(column.Parse(list.SelectedValue)));
        }
    }

    /// <summary>A column header that sorts its table control by FieldName.</summary>
    public class FieldSortControl : LinkButton
    {
        public string FieldName { get; set; }

        public FieldSortControl() { CommandName = "Sort"; CausesValidation = false; }
    }

    /// <summary>A search box: the text of its text box narrows its table control's rows to those
    /// whose text columns, or the columns SearchFields names (separated by commas), hold it, or,
    /// where its ID starts with StartsWith, begin with it.</summary>
    public class SearchTextControl : Control
    {
        public string SearchFields { get; set; }

        public string SearchText
        {
            get
            {
                var box = MiscUtils.FindOwnControls<System.Web.UI.WebControls.TextBox>(this).FirstOrDefault();
                return box == null ? "" : box.Text.Trim();
            }
        }

        internal SqlFilter GetFilter(BaseTable table)
        {
            string text = SearchText;
            if (text == "") return null;
            bool startsWith = ID != null && ID.StartsWith("StartsWith", StringComparison.OrdinalIgnoreCase);
            string pattern = (startsWith ? "" : "%") + text.Replace("%", "").Replace("_", "") + "%";
            SqlFilter filter = null;
            var columns = string.IsNullOrEmpty(SearchFields) ? table.TableDefinition.ColumnList.OfType<StringColumn>()
                : SearchFields.Split(',').Select(name => table.TableDefinition.ColumnList.GetByAnyName(name.Trim())).Where(c => c != null);
            foreach (var column in columns)
                filter = SqlFilter.Combine(filter, SqlFilter.Compare(column, "LIKE", pattern), "OR");
            return filter;
        }
    }

    /// <summary>A part of a table control's paging: where its ID ends with CurrentPage, TotalPages
    /// or TotalItems it shows that number; the buttons inside it raise the paging events.</summary>
    public class PagingControl : Control
    {
        public string Text { get; set; }

        protected override void Render(HtmlTextWriter writer)
        {
            writer.Write(HttpUtility.HtmlEncode(Text));
            base.Render(writer);
        }
    }
}
