/*
 * RecordControl and TableControl are record components: each asks the BasePage for the BaseTable
 * of its TableName and handles the application events raised inside it, passing unhandled ones
 * upward with RaiseAbove. Each finds its own field, filter, paging and repeater controls without
 * descending into nested record components. A TableControl builds its where filter from its parent
 * RecordControl's key, its search boxes and its filter drop-downs, then in OnPreRender counts,
 * pages, sorts and binds rows into its RecordRepeater, whose items hold RecordControls that take
 * their record from the bound data item. Paging, sort and filter state live in view state so they
 * survive postbacks.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Web;
using System.Web.UI;
using BaseClasses.Data;
using BaseClasses.Utils;

namespace BaseClasses.Web.UI.WebControls
{
    /// <summary>The rows of a table control, one item a record.</summary>
    public class RecordRepeater : System.Web.UI.WebControls.Repeater { }

    /// <summary>Shows one record of TableName in its field controls and saves it. A row of a table
    /// control gets its record from the table; any other reads its key from the URL parameter
    /// named after its table, and holds a new record where there is none.</summary>
    [ParseChildren(false), PersistChildren(true)]
    public class RecordControl : Control, IRecordComponent, IRecordSource, IEventConsumer
    {
        /// <summary>
        /// Cached for the request only, and set either from a repeater item's data item or by the
        /// first GetRecordData call.
        /// </summary>
        private IRecord record;

        public string TableName { get; set; }

        /// <summary>
        /// The record's ID as text, kept in view state after binding so that a postback reloads the
        /// same record.
        /// </summary>
        private string RecordKey { get { return (string)ViewState["RecordKey"]; } set { ViewState["RecordKey"] = value; } }

        private bool IsRow { get { return NamingContainer is System.Web.UI.WebControls.RepeaterItem; } }

        /// <summary>
        /// The table is fetched from the page on each use; the cast requires the page to be a
        /// BasePage.
        /// </summary>
        private BaseTable Table { get { return ((BasePage)Page).GetTable(this); } }

        public virtual IRecord GetRecordData(bool readWrite)
        {
            if (record != null) return record;
            // The key saved in view state comes first, else, for a non-row, the query string value
            // named after TableName; TableName Orders with URL ?Orders=42 loads key 42.
            string key = RecordKey ?? (IsRow ? null : Page.Request.QueryString[TableName]);
            // The cast requires a PrimaryKeyTable. readWrite counts only on this first load, since
            // later calls return the cached record. With no key a non-row gets a new record, and a
            // row gets null.
            if (!string.IsNullOrEmpty(key)) record = ((PrimaryKeyTable)Table).GetRecordData(key, readWrite);
            else if (!IsRow) record = Table.CreateRecord();
            return record;
        }

        private IEnumerable<KeyValuePair<IFieldControl, BaseColumn>> Fields()
        {
            var columns = Table.TableDefinition.ColumnList;
            // Field controls whose FieldName matches no column are dropped, so they neither show
            // nor save anything.
            return MiscUtils.FindOwnControls<IFieldControl>(this).Select(f => new KeyValuePair<IFieldControl, BaseColumn>(f, columns.GetByAnyName(f.FieldName)))
                .Where(p => p.Value != null);
        }

        /// <summary>Shows the record in the field controls once the children are bound.</summary>
        public override void DataBind()
        {
            var item = NamingContainer as IDataItemContainer;
            // In a repeater row the bound data item is the record; it is taken before the children
            // bind.
            if (item != null && item.DataItem is IRecord) record = (IRecord)item.DataItem;
            // The children bind first, so the values ShowValue writes afterwards are the ones that
            // stay.
            base.DataBind();
            var rec = GetRecordData(false);
            if (rec == null) return;
            var pk = rec as IPrimaryKeyRecord;
            // Only an existing record's key is remembered; for a new record the next request again
            // looks to the URL or creates one.
            if (pk != null && !pk.IsNewRecord) RecordKey = pk.GetID().ToString();
            foreach (var field in Fields()) field.Key.ShowValue(field.Value, rec);
        }

        /// <summary>Save validates the page, writes the fields into the record, saves it and
        /// redirects; any other event with a redirect URL, and Cancel, OK and Back, redirect.</summary>
        public virtual void OnApplicationEvent(ApplicationEventArgs args)
        {
            // Names compare in lower case, so "Save" and "SAVE" both match. A null name becomes
            // empty and takes the redirect or upward branch.
            string name = StringUtils.InvariantLCase(args.CustomEventName) ?? "";
            if (name == "save")
            {
                Page.Validate();
                // Invalid input stops here, before any field is written, and the page shows its
                // validator messages.
                if (!Page.IsValid) return;
                var rec = (IPrimaryKeyRecord)GetRecordData(true);
                try
                {
                    foreach (var field in Fields()) field.Key.SaveValue(field.Value, rec);
                    rec.Save();
                }
                catch (Exception e)
                {
                    if (e is System.Threading.ThreadAbortException) throw;
                    // Any other failure is HTML-encoded and shown through an invalid validator
                    // added to the page. The user stays on the form with their input.
                    Page.Validators.Add(new System.Web.UI.WebControls.CustomValidator { IsValid = false, ErrorMessage = HttpUtility.HtmlEncode(e.Message) });
                    return;
                }
                // Only a successful save redirects.
                Redirect(args.RedirectUrl);
            }
            else if (!string.IsNullOrEmpty(args.RedirectUrl) || name == "cancel" || name == "ok" || name == "back") Redirect(args.RedirectUrl);
            else args.RaiseAbove(this);
        }

        private void Redirect(string url)
        {
            // With no URL the control returns through the session navigation history, and the
            // response ends there.
            if (string.IsNullOrEmpty(url)) { ((BasePage)Page).RedirectBack(true); return; }
            var rec = GetRecordData(false) as IPrimaryKeyRecord;
            // The URL is a format string: "Show.aspx?Orders={0}" with ID 42 becomes
            // "Show.aspx?Orders=42". A record without a primary key fills in an empty string.
            Page.Response.Redirect(string.Format(url, rec == null ? "" : HttpUtility.UrlEncode(rec.GetID().ToString())));
        }
    }

    /// <summary>Lists the records of TableName a page at a time in its RecordRepeater, with its
    /// search, filters, sorting, paging, export, and new, edit, view and delete buttons. Inside a
    /// record control it lists the rows that share that record's key, and none where it has no record.</summary>
    [ParseChildren(false), PersistChildren(true)]
    public class TableControl : Control, IRecordComponent, IEventConsumer
    {
        public string TableName { get; set; }

        /// <summary>
        /// Rows per page; 10 until the pagesize event sets it.
        /// </summary>
        public int PageSize { get { return (int?)ViewState["PageSize"] ?? 10; } set { ViewState["PageSize"] = value; } }
        /// <summary>
        /// This index is zero-based and may be left too high by nextpage or lastpage; OnPreRender
        /// clamps it once the count is known.
        /// </summary>
        private int PageIndex { get { return (int?)ViewState["PageIndex"] ?? 0; } set { ViewState["PageIndex"] = value; } }
        private string SortField { get { return (string)ViewState["SortField"]; } set { ViewState["SortField"] = value; } }
        private bool SortAscending { get { return (bool?)ViewState["SortAscending"] ?? true; } set { ViewState["SortAscending"] = value; } }
        /// <summary>
        /// The parameter values of the previous where filter; when they change, paging goes back to
        /// the first page.
        /// </summary>
        private string LastFilter { get { return (string)ViewState["LastFilter"]; } set { ViewState["LastFilter"] = value; } }

        private BaseTable Table { get { return ((BasePage)Page).GetTable(this); } }

        /// <summary>The row whose selection button is checked, or Nothing.</summary>
        public IRecordComponent GetSelectedRecordComponent()
        {
            // The first row, in control order, that has any of its own selection radio buttons
            // checked.
            return MiscUtils.GetChildRecordComponents(this).FirstOrDefault(row =>
                MiscUtils.FindOwnControls<TableControlRadioButton>((Control)row).Any(b => b.Checked));
        }

        /// <summary>The search controls inside this table, and those registered for it.</summary>
        private IEnumerable<SearchTextControl> SearchControls()
        {
            // The whole page is searched, so a search box outside the table also applies when it
            // is registered for this table.
            return AllControls(Page).OfType<SearchTextControl>().Where(s =>
                MiscUtils.FindAncestor<TableControl>(s) == this || ApplicationEventArgs.GetRegisteredConsumers(s).Contains(this));
        }

        /// <summary>
        /// Walks depth first, parent before children, including inside nested record components.
        /// </summary>
        private static IEnumerable<Control> AllControls(Control root)
        {
            foreach (Control c in root.Controls)
            {
                yield return c;
                foreach (var d in AllControls(c)) yield return d;
            }
        }

        /// <summary>What the parent record, the search and the filters select.</summary>
        public SqlFilter GetWhereFilter()
        {
            var table = Table;
            SqlFilter filter = null;
            var parent = MiscUtils.FindAncestor<RecordControl>(this);
            var parentRecord = parent == null ? null : parent.GetRecordData(false) as IPrimaryKeyRecord;
            // Inside a RecordControl with no record, 1 = 0 lists no rows instead of the whole
            // table.
            if (parent != null && parentRecord == null) filter = new SqlFilter("1 = 0");
            else if (parentRecord != null)
                foreach (var part in parentRecord.GetID().Elements)
                {
                    // Each part of the parent's key becomes an equality on the column of the same
                    // name. Parts with no such column are skipped, so if none match, the parent
                    // puts no limit on the rows.
                    var column = table.TableDefinition.ColumnList.GetByAnyName(part.Key);
                    if (column != null) filter = SqlFilter.Combine(filter, SqlFilter.Compare(column, "=", part.Value), "AND");
                }
            // Search boxes and filters that are empty return null; all the parts are combined with
            // AND.
            foreach (var search in SearchControls()) filter = SqlFilter.Combine(filter, search.GetFilter(table), "AND");
            foreach (var f in MiscUtils.FindOwnControls<FieldValueFilterControl>(this)) filter = SqlFilter.Combine(filter, f.GetFilter(table), "AND");
            return filter;
        }

        public virtual void OnApplicationEvent(ApplicationEventArgs args)
        {
            var source = args.EventSource as Control;
            string name = StringUtils.InvariantLCase(args.CustomEventName) ?? "";
            switch (name)
            {
                case "firstpage": PageIndex = 0; break;
                case "previouspage": PageIndex = Math.Max(0, PageIndex - 1); break;
                case "nextpage": PageIndex = PageIndex + 1; break;
                // lastpage and an unbounded nextpage are clamped to the last page in OnPreRender.
                case "lastpage": PageIndex = int.MaxValue; break;
                case "pagesize":
                    int size;
                    // The page-size box is looked up in the PagingControl around the button, else
                    // among this table's own controls. Non-numeric or non-positive text is
                    // ignored.
                    var box = MiscUtils.FindOwnControls<System.Web.UI.WebControls.TextBox>((Control)MiscUtils.FindAncestor<PagingControl>(source) ?? this).FirstOrDefault();
                    if (box != null && int.TryParse(box.Text, out size) && size > 0) { PageSize = size; PageIndex = 0; }
                    break;
                case "sort":
                    var sort = source as FieldSortControl;
                    if (sort == null) break;
                    // Clicking the current sort column flips its direction, and a new column
                    // starts ascending: with Name ascending, a click on Name gives descending,
                    // then a click on Date gives Date ascending.
                    SortAscending = SortField != sort.FieldName || !SortAscending;
                    SortField = sort.FieldName;
                    break;
                case "search": PageIndex = 0; break;
                case "export":
                    var response = Page.Response;
                    // The filtered records are sent as an XML attachment named after TableName,
                    // and response.End stops the rest of the page.
                    response.Clear();
                    response.ContentType = "text/xml";
                    response.AddHeader("Content-Disposition", "attachment; filename=" + TableName + ".xml");
                    response.Write(Table.ExportRecordData(GetWhereFilter()));
                    response.End();
                    break;
                case "edit":
                case "view":
                case "delete":
                    // Edit, view and delete act on the row selected with its radio button; with
                    // none selected nothing happens.
                    var row = GetSelectedRecordComponent() as IRecordSource;
                    var rec = row == null ? null : row.GetRecordData(true) as PrimaryKeyRecord;
                    if (rec == null) break;
                    // Delete stays on the page, and OnPreRender relists the rows. Edit and view
                    // put the row's URL-encoded ID into the {0} of RedirectUrl.
                    if (name == "delete") rec.Delete();
                    else Page.Response.Redirect(string.Format(args.RedirectUrl, HttpUtility.UrlEncode(rec.GetID().ToString())));
                    break;
                default:
                    // Any other event goes to its redirect URL or, without one, to the consumer
                    // above.
                    if (!string.IsNullOrEmpty(args.RedirectUrl)) Page.Response.Redirect(args.RedirectUrl);
                    else args.RaiseAbove(this);
                    break;
            }
        }

        /// <summary>Lists the current page of rows and shows the paging numbers.</summary>
        protected override void OnPreRender(EventArgs e)
        {
            base.OnPreRender(e);
            var table = Table;
            // A filter drop-down is filled only while it is empty, so the list from the first fill
            // is kept.
            foreach (var f in MiscUtils.FindOwnControls<FieldValueFilterControl>(this)) f.Fill(table);
            var where = GetWhereFilter();
            // Only parameter values make up the signature; changing the search from "ab" to "abc"
            // changes the LIKE pattern and so resets paging.
            string signature = where == null ? "" : string.Join("|", where.Parameters.Values.Select(v => Convert.ToString(v)).ToArray());
            // On the first render LastFilter is null, so no reset happens.
            if (LastFilter != null && LastFilter != signature) PageIndex = 0;
            LastFilter = signature;
            long count = table.GetRecordListCount(where, null);
            // This is ceiling division with at least one page: 25 rows at 10 a page give (25+9)/10
            // = 3, and 0 rows still give 1.
            int pages = (int)Math.Max(1, (count + PageSize - 1) / PageSize);
            // An index past the end, such as int.MaxValue from lastpage with 3 pages, becomes 2.
            PageIndex = Math.Min(PageIndex, pages - 1);
            SqlBuilderSortOrder order = null;
            // A sort field that names no column passes no sort order.
            var sortColumn = SortField == null ? null : table.TableDefinition.ColumnList.GetByAnyName(SortField);
            if (sortColumn != null) { order = new SqlBuilderSortOrder(); order.Add(sortColumn, SortAscending); }
            var repeater = MiscUtils.FindOwnControls<RecordRepeater>(this).FirstOrDefault();
            if (repeater != null)
            {
                repeater.DataSource = table.GetRecordList(where, order, PageIndex, PageSize);
                // Binding creates the row RecordControls, which take their records from the
                // repeater items.
                repeater.DataBind();
            }
            foreach (var paging in MiscUtils.FindOwnControls<PagingControl>(this))
            {
                string id = paging.ID ?? "";
                // The ID suffix chooses the number shown. CurrentPage is one-based, so index 0
                // shows 1, and a PageSize part fills its text boxes with the current size.
                if (id.EndsWith("CurrentPage")) paging.Text = (PageIndex + 1).ToString();
                else if (id.EndsWith("TotalPages")) paging.Text = pages.ToString();
                else if (id.EndsWith("TotalItems")) paging.Text = count.ToString();
                else if (id.EndsWith("PageSize"))
                    foreach (var box in MiscUtils.FindOwnControls<System.Web.UI.WebControls.TextBox>(paging)) box.Text = PageSize.ToString();
            }
        }
    }

    /// <summary>The row selection of a table control: one radio group spans all its rows.</summary>
    public class TableControlRadioButton : BaseRadioButton
    {
        private string TableGroupName
        {
            get
            {
                var table = MiscUtils.FindAncestor<TableControl>(this);
                // Every selection button in one table shares this name: the table's UniqueID, the
                // separator, and then GroupName or "Selection". The browser therefore allows only
                // one checked row.
                return (table == null ? NamingContainer.UniqueID : table.UniqueID) + IdSeparator + (GroupName == "" ? "Selection" : GroupName);
            }
        }

        protected override bool IPostBackDataHandler_LoadPostData(string postDataKey, System.Collections.Specialized.NameValueCollection postCollection)
        {
            bool wasChecked = Checked;
            // The button is checked only when the group's posted value equals this button's
            // UniqueID, which Render writes as its value.
            Checked = postCollection[TableGroupName] == UniqueID;
            // A change is reported only when the button has just become checked.
            return Checked && !wasChecked;
        }

        protected override void OnPreRender(EventArgs e)
        {
            base.OnPreRender(e);
            // The posted name is the group name, not this UniqueID, so the page would not
            // otherwise call LoadPostData, and an unchecked button could not be cleared.
            if (Page != null) Page.RegisterRequiresPostBack(this);
        }

        protected override void Render(HtmlTextWriter writer)
        {
            // Only a bare input element is written, with the group name and with UniqueID as the
            // value.
            writer.AddAttribute(HtmlTextWriterAttribute.Type, "radio");
            writer.AddAttribute(HtmlTextWriterAttribute.Id, ClientID);
            writer.AddAttribute(HtmlTextWriterAttribute.Name, TableGroupName);
            writer.AddAttribute(HtmlTextWriterAttribute.Value, UniqueID);
            if (Checked) writer.AddAttribute(HtmlTextWriterAttribute.Checked, "checked");
            writer.RenderBeginTag(HtmlTextWriterTag.Input);
            writer.RenderEndTag();
        }
    }
}
