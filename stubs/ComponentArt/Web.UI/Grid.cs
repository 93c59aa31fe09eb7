// Stand-in for the ComponentArt.Web.UI Grid (not served): renders the rows of its DataSource for its
// first level's visible columns (a second level's rows under each row), fills client templates from
// the row (a page's own function in a template is called in the browser), and raises its paging, sort,
// search, group, delete, insert and check events on postback; in client running mode it keeps its rows
// and sorts, searches and pages them itself.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Globalization;
using System.Linq;
using System.Text;
using System.Text.RegularExpressions;
using System.Web;
using System.Web.UI;

namespace ComponentArt.Web.UI
{
    public class GridColumn
    {
        public string HeadingText { get; set; }
        public bool Visible { get; set; } = true;
        public string FormatString { get; set; }
        public TextAlign Align { get; set; }
        public InheritBool AllowEditing { get; set; }
        public InheritBool AllowGrouping { get; set; }
        public InheritBool AllowSorting { get; set; }
        public GridColumnType ColumnType { get; set; }
        public string DataCellClientTemplateId { get; set; }
        public string DataField { get; set; }
        public GridColumnEditControlType EditControlType { get; set; }
        public bool FixedWidth { get; set; }
        public string HeadingImageUrl { get; set; }
        public bool IsSearchable { get; set; }
        public int Width { get; set; }
    }

    public class GridColumnCollection : List<GridColumn> { }

    public class GridLevel
    {
        public GridColumnCollection Columns { get; } = new GridColumnCollection();
        public bool AllowGrouping { get; set; } = true;
        public string AlternatingRowCssClass { get; set; }
        public string DataCellCssClass { get; set; }
        public string DataKeyField { get; set; }
        public string DataMember { get; set; }
        public string EditCellCssClass { get; set; }
        public string EditCommandClientTemplateId { get; set; }
        public string EditFieldCssClass { get; set; }
        public string GroupHeadingCssClass { get; set; }
        public string HeadingCellCssClass { get; set; }
        public string HeadingRowCssClass { get; set; }
        public string HeadingTextCssClass { get; set; }
        public string InsertCommandClientTemplateId { get; set; }
        public string RowCssClass { get; set; }
        public string SelectedRowCssClass { get; set; }
        public string SelectorCellCssClass { get; set; }
        public int SelectorCellWidth { get; set; }
        public string SelectorImageUrl { get; set; }
        public bool ShowSelectorCells { get; set; }
        public string SortAscendingImageUrl { get; set; }
        public string SortDescendingImageUrl { get; set; }
    }

    public class GridLevelCollection : List<GridLevel> { }

    public class GridItem
    {
        internal readonly IDictionary<string, string> values;
        internal GridItem(IDictionary<string, string> v) { values = v; }
        public string this[string column] => values.TryGetValue(column, out var v) ? v : null;
    }

    public class GridItemCollection : List<GridItem> { }

    public class GridItemEventArgs : EventArgs { public GridItem Item; }
    public class GridItemCheckChangedEventArgs : GridItemEventArgs { public bool Checked; }
    public class GridItemContentCreatedEventArgs : GridItemEventArgs { public Control Content; }
    public class GridSortCommandEventArgs : EventArgs { public string SortExpression; }
    public class GridPageIndexChangedEventArgs : EventArgs { public int NewIndex; }
    public class GridFilterCommandEventArgs : EventArgs { public string FilterExpression; }
    public class GridGroupCommandEventArgs : EventArgs { public string GroupExpression; }

    [ParseChildren(true), PersistChildren(false)]
    public class Grid : WebControl, IPostBackEventHandler, IPostBackDataHandler
    {
        string[] selected = new string[0];

        public GridLevelCollection Levels { get; } = new GridLevelCollection();
        public ArrayList ClientTemplates { get; } = new ArrayList();
        public object DataSource { get; set; }
        public int CurrentPageIndex { get => (int)V("p", 0); set => ViewState["p"] = value; }
        public int PageSize { get => (int)V("ps", 20); set => ViewState["ps"] = value; }
        public string Sort { get => (string)V("so", ""); set => ViewState["so"] = value; }
        public string Filter { get => (string)V("f", ""); set => ViewState["f"] = value; }
        public string GroupBy { get => (string)V("g", ""); set => ViewState["g"] = value; }
        public string Search { get => (string)V("q", ""); set => ViewState["q"] = value; }
        public string SearchText { get => (string)V("st", "Search:"); set => ViewState["st"] = value; }
        public string EmptyGridText { get => (string)V("e", ""); set => ViewState["e"] = value; }
        public string GroupingNotificationText { get => (string)V("gn", ""); set => ViewState["gn"] = value; }
        public bool ShowSearchBox { get => (bool)V("sb", false); set => ViewState["sb"] = value; }
        public bool AllowPaging { get; set; } = true;
        public bool ShowHeader { get; set; } = true;
        public bool ShowFooter { get; set; } = true;
        public string ClientSideOnDelete { get; set; }
        public string OnContextMenu { get; set; }
        public bool AllowEditing { get; set; }
        public bool AllowHorizontalScrolling { get; set; }
        /// <summary>
        /// AllowMultipleSelect is only stored in this stub. The row script always lets Ctrl+click
        /// add rows to the selection, whereas the real grid follows this setting.
        /// </summary>
        public bool AllowMultipleSelect { get; set; }
        public bool AllowTextSelection { get; set; }
        public bool AutoAdjustPageSize { get; set; }
        public bool AutoCallBackOnCheckChanged { get; set; }
        public bool AutoCallBackOnDelete { get; set; }
        public bool AutoCallBackOnInsert { get; set; }
        public bool AutoCallBackOnUpdate { get; set; }
        public bool AutoFocusSearchBox { get; set; }
        public bool AutoPostBackOnUpdate { get; set; }
        public string ClientSideOnCheckChanged { get; set; }
        public string ClientSideOnInsert { get; set; }
        public string ClientSideOnUpdate { get; set; }
        public SlideType CollapseSlide { get; set; }
        public bool FillContainer { get; set; }
        public string FooterCssClass { get; set; }
        public string GroupByTextCssClass { get; set; }
        public string GroupingNotificationTextCssClass { get; set; }
        public int GroupingPageSize { get; set; }
        public string HeaderCssClass { get; set; }
        public string ImagesBaseUrl { get; set; }
        public string IndentCellCssClass { get; set; }
        public int IndentCellWidth { get; set; }
        public bool KeyboardEnabled { get; set; }
        public string LoadingPanelClientTemplateId { get; set; }
        public GridRelativePosition LoadingPanelPosition { get; set; }
        public int PagerButtonHeight { get; set; }
        public int PagerButtonWidth { get; set; }
        public string PagerImagesFolderUrl { get; set; }
        /// <summary>
        /// PagerStyle is only stored in this stub. The footer always shows numbered page links,
        /// whereas the real grid draws a slider pager for Slider.
        /// </summary>
        public GridPagerStyle PagerStyle { get; set; }
        public string PagerTextCssClass { get; set; }
        public bool PreExpandOnGroup { get; set; }
        /// <summary>
        /// Here Callback mode acts like any mode other than Client: each page, sort or search
        /// command makes a full postback. The real grid in Callback mode fetches the new rows
        /// through a callback without reloading the page.
        /// </summary>
        public GridRunningMode RunningMode { get; set; }
        public bool SearchOnKeyPress { get; set; }
        public int SliderGripWidth { get; set; }
        public int SliderHeight { get; set; }
        public string SliderPopupClientTemplateId { get; set; }
        public int SliderPopupOffsetX { get; set; }
        public int SliderWidth { get; set; }
        public int TreeLineImageHeight { get; set; }
        public string TreeLineImagesFolderUrl { get; set; }
        public int TreeLineImageWidth { get; set; }

        public event EventHandler NeedRebind, NeedDataSource;
        public event EventHandler<GridSortCommandEventArgs> SortCommand;
        public event EventHandler<GridPageIndexChangedEventArgs> PageIndexChanged;
        public event EventHandler<GridItemEventArgs> DeleteCommand, InsertCommand, UpdateCommand;
        public event EventHandler<GridFilterCommandEventArgs> FilterCommand;
        public event EventHandler<GridGroupCommandEventArgs> GroupCommand;
        public event EventHandler<GridItemCheckChangedEventArgs> ItemCheckChanged;
        public event EventHandler<GridItemContentCreatedEventArgs> ItemContentCreated;

        // Rows of the last binding: [client id, level, group value, then raw and shown text per column].
        ArrayList Rows => (ArrayList)ViewState["r"] ?? new ArrayList();
        IEnumerable<GridColumn> AllColumns => Levels.SelectMany(l => l.Columns);

        public GridItemCollection SelectedItems
        {
            get
            {
                var c = new GridItemCollection();
                foreach (var id in selected) { var i = Find(id); if (i != null) c.Add(i); }
                return c;
            }
        }

        protected override void OnInit(EventArgs e)
        {
            base.OnInit(e);
            Page.RegisterRequiresPostBack(this);
        }

        // Column headings, visibility and formats set in code are kept across postbacks.
        protected override object SaveViewState() =>
            new object[] { base.SaveViewState(), AllColumns.Select(c => c.HeadingText).ToArray(), AllColumns.Select(c => c.Visible).ToArray(), AllColumns.Select(c => c.FormatString).ToArray() };

        protected override void LoadViewState(object state)
        {
            var s = (object[])state;
            base.LoadViewState(s[0]);
            int i = 0;
            foreach (var c in AllColumns)
            {
                if (i >= ((string[])s[1]).Length) break;
                c.HeadingText = ((string[])s[1])[i]; c.Visible = ((bool[])s[2])[i]; c.FormatString = ((string[])s[3])[i++];
            }
        }

        public bool LoadPostData(string key, System.Collections.Specialized.NameValueCollection form)
        {
            selected = (form[key] ?? "").Split(new[] { ',' }, StringSplitOptions.RemoveEmptyEntries);
            return false;
        }

        public void RaisePostDataChangedEvent() { }

        public void RaisePostBackEvent(string a)
        {
            int k = a.IndexOf(':');
            string x = a.Substring(k + 1);
            GridItem item;
            switch (a.Substring(0, k + 1))
            {
                case "page:":
                    int page = int.Parse(x);
                    if (RunningMode == GridRunningMode.Client) CurrentPageIndex = page;
                    PageIndexChanged?.Invoke(this, new GridPageIndexChangedEventArgs { NewIndex = page }); break;
                case "sort:":
                    if (RunningMode == GridRunningMode.Client) Sort = x;
                    SortCommand?.Invoke(this, new GridSortCommandEventArgs { SortExpression = x }); break;
                case "group:": GroupCommand?.Invoke(this, new GridGroupCommandEventArgs { GroupExpression = x }); break;
                case "search:":
                    Search = x;
                    FilterCommand?.Invoke(this, new GridFilterCommandEventArgs { FilterExpression = SearchFilter(x) });
                    break;
                case "delete:":
                    if ((item = Find(x)) != null) DeleteCommand?.Invoke(this, new GridItemEventArgs { Item = item });
                    break;
                case "check:":
                    k = x.LastIndexOf(':');
                    if ((item = Find(x.Substring(0, k))) != null)
                        ItemCheckChanged?.Invoke(this, new GridItemCheckChangedEventArgs { Item = item, Checked = x.Substring(k + 1) == "true" });
                    break;
                case "insert:":
                    InsertCommand?.Invoke(this, new GridItemEventArgs { Item = Edited(new GridItem(new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase)), x) });
                    break;
                case "update:":
                    k = x.IndexOf(':');
                    if ((item = Find(x.Substring(0, k))) != null) UpdateCommand?.Invoke(this, new GridItemEventArgs { Item = Edited(item, x.Substring(k + 1)) });
                    break;
            }
            NeedDataSource?.Invoke(this, EventArgs.Empty);
            if (NeedRebind != null) NeedRebind(this, EventArgs.Empty); else DataBind();
        }

        // The item with the values typed into its row ("field=value&...").
        static GridItem Edited(GridItem i, string edits)
        {
            var q = HttpUtility.ParseQueryString(edits);
            foreach (var n in q.AllKeys.Where(n => n != null)) i.values[n] = q[n];
            return i;
        }

        // A row the last binding did not keep (e.g. one shown by a CallBack) is looked up in fresh data.
        GridItem Find(string id) => Find(id, true);

        GridItem Find(string id, bool rebind)
        {
            foreach (string[] r in Rows)
            {
                if (r[0] != id) continue;
                var l = Levels[int.Parse(r[1])];
                var d = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
                for (int i = 0; i < l.Columns.Count; i++)
                    if (!string.IsNullOrEmpty(l.Columns[i].DataField)) d[l.Columns[i].DataField] = r[3 + 2 * i];
                if (!string.IsNullOrEmpty(l.DataKeyField) && !d.ContainsKey(l.DataKeyField)) d[l.DataKeyField] = id;
                return new GridItem(d);
            }
            if (!rebind) return null;
            NeedDataSource?.Invoke(this, EventArgs.Empty);
            DataBind();
            return Find(id, false);
        }

        string SearchFilter(string s)
        {
            if (string.IsNullOrEmpty(s) || Levels.Count == 0) return "";
            var t = string.Concat(s.Select(ch => "*%[]".IndexOf(ch) >= 0 ? "[" + ch + "]" : ch == '\'' ? "''" : ch.ToString()));
            return string.Join(" OR ", Levels[0].Columns.Where(c => c.IsSearchable && !string.IsNullOrEmpty(c.DataField))
                .Select(c => "Convert([" + c.DataField + "], 'System.String') LIKE '%" + t + "%'"));
        }

        static object Val(object o, string f)
        {
            if (string.IsNullOrEmpty(f)) return null;
            if (o is DataRowView v) o = v.Row;
            if (o is DataRow r) return r.Table.Columns.Contains(f) ? r[f] : null;
            try { return DataBinder.Eval(o, f); } catch (HttpException) { return null; }
        }

        static string Str(object o) => o == null || o is DBNull ? "" : Convert.ToString(o, CultureInfo.InvariantCulture);

        static string[] Row(object o, GridLevel l, int level, string key, string group)
        {
            var r = new List<string> { string.IsNullOrEmpty(l.DataKeyField) ? key : Str(Val(o, l.DataKeyField)), level.ToString(), group };
            foreach (var c in l.Columns)
            {
                object x = Val(o, c.DataField);
                r.Add(Str(x));
                r.Add(x is IFormattable f && !string.IsNullOrEmpty(c.FormatString) ? f.ToString(c.FormatString, null) : x is DBNull ? "" : Convert.ToString(x));
            }
            return r.ToArray();
        }

        protected override void OnDataBinding(EventArgs e)
        {
            base.OnDataBinding(e);
            var rows = new ArrayList();
            // In client running mode the grid keeps its rows, as the real one does in the browser, and
            // sorts, searches and pages them without a new data source.
            object ds = DataSource ?? (RunningMode == GridRunningMode.Client && ViewState["a"] is object[] a ? Held(a) : null);
            var l0 = Levels.Count > 0 ? Levels[0] : new GridLevel();
            if (ds is DataSet set)
                ds = set.Tables.Count == 0 ? null : set.Tables.Contains(l0.DataMember ?? "") ? set.Tables[l0.DataMember] : set.Tables[0];
            if (ds is DataTable t) ds = t.DefaultView;
            if (ds is DataView dv)
            {
                if (RunningMode == GridRunningMode.Client)
                {
                    var f = l0.Columns.Select(c => c.DataField).Append(l0.DataKeyField)
                        .Where(c => !string.IsNullOrEmpty(c) && dv.Table.Columns.Contains(c)).Distinct(StringComparer.OrdinalIgnoreCase).ToArray();
                    var types = f.Select(c => dv.Table.Columns[c].DataType).Select(y => typeof(IConvertible).IsAssignableFrom(y) || y == typeof(Guid) ? y : typeof(string));
                    ViewState["a"] = new object[] { f, types.Select(y => y.FullName).ToArray(),
                        dv.Table.Rows.Cast<DataRow>().Select(r => f.Select(c => r[c] is DBNull ? null : Str(r[c])).ToArray()).ToArray() };
                }
                var v = new DataView(dv.Table);
                try
                {
                    v.RowFilter = string.Join(" AND ", new[] { Filter, SearchFilter(Search) }.Where(f => f != "").Select(f => "(" + f + ")"));
                    v.Sort = string.Join(",", new[] { GroupBy, Sort }.Where(f => f != ""));
                }
                catch (Exception ex) when (ex is EvaluateException || ex is SyntaxErrorException || ex is IndexOutOfRangeException) { }
                ds = v;
            }
            var all = ((ds as IEnumerable) ?? (ds as IListSource)?.GetList() ?? new object[0]).Cast<object>().ToList();
            int size = AllowPaging && PageSize > 0 ? PageSize : Math.Max(all.Count, 1), pages = Math.Max(1, (all.Count + size - 1) / size);
            if (CurrentPageIndex >= pages) CurrentPageIndex = pages - 1;
            int n = CurrentPageIndex * size;
            string g = GroupBy.Split(' ')[0];
            foreach (var o in all.Skip(n).Take(size))
            {
                rows.Add(Row(o, l0, 0, "r" + n++, g == "" ? "" : Convert.ToString(Val(o, g))));
                if (Levels.Count > 1 && o is DataRowView p)
                    foreach (DataRelation rel in p.Row.Table.ChildRelations)
                        if (rel.ChildTable.TableName == Levels[1].DataMember)
                            foreach (var c in p.Row.GetChildRows(rel)) rows.Add(Row(c, Levels[1], 1, "c" + rows.Count, ""));
            }
            ViewState["r"] = rows;
            ViewState["n"] = pages;
        }

        // The rows kept in client running mode: column names, their types and the rows' values as text.
        static DataTable Held(object[] a)
        {
            string[] names = (string[])a[0], types = (string[])a[1];
            var t = new DataTable();
            for (int i = 0; i < names.Length; i++) t.Columns.Add(names[i], Type.GetType(types[i]));
            foreach (string[] r in (string[][])a[2])
                t.Rows.Add(r.Select((v, i) => v == null ? DBNull.Value : t.Columns[i].DataType == typeof(Guid) ? new Guid(v)
                    : Convert.ChangeType(v, t.Columns[i].DataType, CultureInfo.InvariantCulture)).ToArray());
            return t;
        }

        string Template(string id) => ClientTemplates.OfType<ClientTemplate>().FirstOrDefault(c => c.ID == id)?.Text;

        static readonly Regex Expr = new Regex(@"##\s*(?:(\w+)\()?DataItem\.(?:(?:GetMember|GetProperty)\(['""](\w+)['""]\)(?:\.Value)?|(ClientId))\)?\s*##");

        // Fills the template expressions the site's templates use: DataItem.ClientId,
        // DataItem.GetMember('x').Value, DataItem.GetProperty('x'), optionally inside one function call.
        static string Fill(string text, string[] r, GridLevel l) => Expr.Replace(text, m =>
        {
            if (m.Groups[3].Success) return HttpUtility.HtmlAttributeEncode(r[0]);
            int i = l.Columns.FindIndex(c => string.Equals(c.DataField, m.Groups[2].Value, StringComparison.OrdinalIgnoreCase));
            string v = i < 0 ? (string.Equals(l.DataKeyField, m.Groups[2].Value, StringComparison.OrdinalIgnoreCase) ? r[0] : "") : r[3 + 2 * i];
            string f = m.Groups[1].Value;
            return f == "encodeURIComponent" ? Uri.EscapeDataString(v) : f == "" || f == "htmlEncodeGridValue" ? HttpUtility.HtmlEncode(v)
                : "{{" + f + "(" + HttpUtility.HtmlEncode(HttpUtility.JavaScriptStringEncode(v, true)) + ")}}"; // another page function: CAO.ev calls it in the browser
        });

        string Heads(GridLevel l, bool sortable)
        {
            var b = new StringBuilder("<tr class=\"" + l.HeadingRowCssClass + "\">");
            foreach (var c in l.Columns.Where(c => c.Visible))
            {
                string h = HttpUtility.HtmlEncode(c.HeadingText);
                if (sortable && c.AllowSorting != InheritBool.False && !string.IsNullOrEmpty(c.DataField))
                    h = "<a href=\"" + Link("sort:" + c.DataField + (Sort == c.DataField + " ASC" ? " DESC" : " ASC")) + "\">" + h + "</a>";
                b.Append("<th class=\"" + l.HeadingCellCssClass + "\">" + h + "</th>");
            }
            return b.Append("</tr>").ToString();
        }

        void RenderRow(HtmlTextWriter w, string[] r, GridLevel l, bool alt)
        {
            w.Write("<tr class=\"" + (alt ? l.AlternatingRowCssClass : l.RowCssClass) + "\" data-c=\"" + HttpUtility.HtmlAttributeEncode(r[0]) +
                "\" onclick=\"" + ClientID + ".s(this,event)\"" + (AllowEditing && l == Levels[0] ? " ondblclick=\"" + ClientID + ".edit(this)\"" : "") + (string.IsNullOrEmpty(OnContextMenu) ? "" : " oncontextmenu=\"return " + ClientID + ".cm(this,event)\"") + ">");
            for (int i = 0; i < l.Columns.Count; i++)
            {
                var c = l.Columns[i];
                if (!c.Visible) continue;
                string t = Template(c.DataCellClientTemplateId);
                w.Write("<td class=\"" + l.DataCellCssClass + "\" align=\"" + c.Align.ToString().ToLower() + "\">" + (t != null ? Fill(t, r, l)
                    : c.ColumnType == GridColumnType.CheckBox ? "<input type=\"checkbox\"" + (r[3 + 2 * i] == "True" || r[3 + 2 * i] == "1" ? " checked" : "") +
                        " onclick=\"" + ClientID + ".post(" + HttpUtility.HtmlAttributeEncode(Js("check:" + r[0] + ":")) + "+this.checked)\" />"
                    : HttpUtility.HtmlEncode(r[4 + 2 * i])) + "</td>");
            }
            w.Write("</tr>");
        }

        protected override void RenderContents(HtmlTextWriter w)
        {
            var l0 = Levels.Count > 0 ? Levels[0] : new GridLevel();
            int cols = l0.Columns.Count(c => c.Visible), pages = (int)V("n", 1);
            w.Write("<input type=\"hidden\" name=\"" + UniqueID + "\" value=\"\" />");
            var groupable = l0.AllowGrouping ? l0.Columns.Where(c => c.Visible && c.AllowGrouping != InheritBool.False && !string.IsNullOrEmpty(c.DataField)).ToList() : new List<GridColumn>();
            if (ShowHeader && (ShowSearchBox || groupable.Count > 0))
            {
                w.Write("<div class=\"" + HeaderCssClass + "\">");
                if (ShowSearchBox)
                    w.Write(HttpUtility.HtmlEncode(SearchText) + " <input id=\"" + ClientID + "_q\" value=\"" + HttpUtility.HtmlAttributeEncode(Search) +
                        "\" onkeydown=\"if(event.keyCode==13){" + ClientID + ".find();return false}\" /><input type=\"button\" value=\"&raquo;\" onclick=\"" + ClientID + ".find()\" /> ");
                if (groupable.Count > 0)
                {
                    w.Write("<span class=\"" + GroupingNotificationTextCssClass + "\">" + HttpUtility.HtmlEncode(GroupingNotificationText) + "</span> <select onchange=\"" +
                        ClientID + ".post('group:'+this.value)\"><option value=\"\"></option>");
                    foreach (var c in groupable)
                        w.Write("<option value=\"" + HttpUtility.HtmlAttributeEncode(c.DataField) + "\"" + (GroupBy.Split(' ')[0] == c.DataField ? " selected" : "") + ">" +
                            HttpUtility.HtmlEncode(c.HeadingText ?? c.DataField) + "</option>");
                    w.Write("</select>");
                }
                w.Write("</div>");
            }
            w.Write("<table id=\"" + ClientID + "_t\" width=\"100%\" cellspacing=\"0\">" + Heads(l0, true));
            string group = null;
            bool child = false, alt = false;
            foreach (string[] r in Rows)
            {
                if (r[1] == "1")
                {
                    if (!child) w.Write("<tr><td colspan=\"" + cols + "\"><table width=\"100%\" cellspacing=\"0\">" + Heads(Levels[1], false));
                    child = true;
                    RenderRow(w, r, Levels[1], false);
                    continue;
                }
                if (child) w.Write("</table></td></tr>");
                child = false;
                if (GroupBy != "" && r[2] != group)
                    w.Write("<tr class=\"" + l0.GroupHeadingCssClass + "\"><td colspan=\"" + cols + "\">" + HttpUtility.HtmlEncode((group = r[2]) == "" ? "-" : r[2]) + "</td></tr>");
                RenderRow(w, r, l0, alt);
                alt = !alt;
            }
            if (child) w.Write("</table></td></tr>");
            if (!Rows.Cast<string[]>().Any(r => r[1] == "0"))
                w.Write("<tr><td colspan=\"" + cols + "\">" + HttpUtility.HtmlEncode(EmptyGridText) + "</td></tr>");
            w.Write("</table><script type=\"text/javascript\">CAO.ev('" + ClientID + "_t')</script>");
            if (ShowFooter && AllowPaging && pages > 1)
            {
                w.Write("<div class=\"" + FooterCssClass + "\">");
                for (int p = 0; p < pages; p++)
                    w.Write(p == CurrentPageIndex ? "<b>" + (p + 1) + "</b> " : "<a href=\"" + Link("page:" + p) + "\">" + (p + 1) + "</a> ");
                w.Write("</div>");
            }
        }

        protected override string ClientOptions()
        {
            var l0 = Levels.Count > 0 ? Levels[0] : new GridLevel();
            var b = new StringBuilder("rows:{");
            foreach (string[] r in Rows)
            {
                var l = Levels[int.Parse(r[1])];
                b.Append(Js(r[0]) + ":{" + string.Join(",", l.Columns.Select((c, i) => Js(c.DataField) + ":" + Js(r[3 + 2 * i]))) + "},");
            }
            return b.Append("'':0},od:" + Js(ClientSideOnDelete) + ",ocm:" + Js(OnContextMenu) + ",it:" + Js(Template(l0.InsertCommandClientTemplateId)) + ",et:" + Js(Template(l0.EditCommandClientTemplateId)) + ",ec:[" +
                string.Join(",", l0.Columns.Where(c => c.Visible).Select(c => c.EditControlType == GridColumnEditControlType.EditCommand ? "1"
                    : c.AllowEditing != InheritBool.False && !string.IsNullOrEmpty(c.DataField) ? Js(c.DataField) : "0")) + "]").ToString();
        }
    }
}
