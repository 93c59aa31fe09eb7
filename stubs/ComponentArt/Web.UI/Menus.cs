// Stand-in for the ComponentArt.Web.UI Menu, NavBar, TabStrip and MultiPage (not served): items render
// as links (Text, NavigateUrl, Visible, ClientSideCommand); selecting a menu item that posts back raises
// ItemSelected; a context menu is hidden until its client object's ShowContextMenu(event); the tab strip
// shows its MultiPage's selected PageView. Looks and other style members are kept and ignored.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Linq;
using System.Web;
using System.Web.UI;
using W = System.Web.UI.WebControls;

namespace ComponentArt.Web.UI
{
    /// <summary>
    /// The navigators flatten their item trees depth-first for lookup by ID and for view state, and
    /// address items by a dotted index path such as "2.0", meaning the first child of the third
    /// top-level item. A menu posts back "sel:" followed by that path, which RaisePostBackEvent
    /// resolves through AtPath. The tab strip posts the chosen index in a hidden field named by its
    /// UniqueID, and LoadPostData copies that index into the MultiPage's SelectedIndex.
    /// </summary>
    public class ItemLook
    {
        public string CssClass { get; set; }
        public string LookId { get; set; }
        public string HoverCssClass { get; set; }
        public string ExpandedCssClass { get; set; }
        public W.Unit LabelPaddingBottom { get; set; }
        public W.Unit LabelPaddingLeft { get; set; }
        public W.Unit LabelPaddingRight { get; set; }
        public W.Unit LabelPaddingTop { get; set; }
        public string LeftIconUrl { get; set; }
        public W.Unit LeftIconWidth { get; set; }
        public W.Unit LeftIconHeight { get; set; }
        public string RightIconUrl { get; set; }
        public W.Unit RightIconWidth { get; set; }
        public W.Unit RightIconHeight { get; set; }
        public string HoverLeftIconUrl { get; set; }
        public string HoverRightIconUrl { get; set; }
    }

    public class ItemLookCollection : List<ItemLook> { }

    public class NavigationNode : Control
    {
        public string Text { get; set; }
        public string Value { get; set; }
        public bool AutoPostBackOnSelect { get; set; }
        public string NavigateUrl { get; set; }
        public string ClientSideCommand { get; set; }
    }

    [ParseChildren(true)]
    public abstract class BaseMenuItem : NavigationNode
    {
        public string DefaultSubGroupCssClass { get; set; }
        public ItemLook Look { get; set; } = new ItemLook();
        public string LookId { get; set; }
        public string SubGroupCssClass { get; set; }
        internal abstract IList Children { get; }
    }

    public class MenuItem : BaseMenuItem, System.Web.UI.IAttributeAccessor
    {
        public string GetAttribute(string k) => k == "NoWrap" ? NoWrap.ToString() : null;
        public void SetAttribute(string k, string v) { if (k == "NoWrap") NoWrap = bool.Parse(v); }
        public MenuItemCollection Items { get; } = new MenuItemCollection();
        public W.Unit DefaultSubGroupItemSpacing { get; set; }
        public W.Unit SubGroupItemSpacing { get; set; }
        public bool NoWrap { get; set; }
        internal override IList Children => Items;
    }

    public class NavBarItem : BaseMenuItem
    {
        public NavBarItemCollection Items { get; } = new NavBarItemCollection();
        public string DefaultSubItemLookId { get; set; }
        public bool Expanded { get; set; }
        public bool TextWrap { get; set; }
        internal override IList Children => Items;
    }

    public class TabStripTab : BaseMenuItem
    {
        public W.Unit DefaultSubGroupTabSpacing { get; set; }
        public W.Unit SubGroupTabSpacing { get; set; }
        internal override IList Children => new ArrayList();
    }

    public class MenuItemCollection : List<MenuItem> { }
    public class NavBarItemCollection : List<NavBarItem> { }
    public class TabStripTabCollection : List<TabStripTab> { }

    public class MenuItemEventArgs : EventArgs { public MenuItem Item; }

    [ParseChildren(true), PersistChildren(false)]
    public abstract class BaseNavigator : WebControl
    {
        public bool AutoPostBackOnSelect { get; set; }
        public string ImagesBaseUrl { get; set; }
        public string MultiPageId { get; set; }
        internal abstract IList Top { get; }

        IEnumerable<BaseMenuItem> All(IList l) => l.Cast<BaseMenuItem>().SelectMany(i => new[] { i }.Concat(All(i.Children)));

        internal BaseMenuItem Find(string id) => All(Top).FirstOrDefault(i => i.ID == id);

        internal BaseMenuItem AtPath(string p)
        {
            IList l = Top;
            BaseMenuItem i = null;
            foreach (var k in p.Split('.')) { i = (BaseMenuItem)l[int.Parse(k)]; l = i.Children; }
            return i;
        }

        // Item texts and visibility set in code are kept across postbacks.
        protected override object SaveViewState() =>
            new object[] { base.SaveViewState(), All(Top).Select(i => i.Text).ToArray(), All(Top).Select(i => i.Visible).ToArray() };

        protected override void LoadViewState(object state)
        {
            var s = (object[])state;
            base.LoadViewState(s[0]);
            var items = All(Top).ToList();
            if (items.Count != ((string[])s[1]).Length) return;
            for (int i = 0; i < items.Count; i++) { items[i].Text = ((string[])s[1])[i]; items[i].Visible = ((bool[])s[2])[i]; }
        }

        protected string Href(BaseMenuItem i, string path) =>
            !string.IsNullOrEmpty(i.ClientSideCommand) ? HttpUtility.HtmlAttributeEncode("javascript:" + i.ClientSideCommand)
            : !string.IsNullOrEmpty(i.NavigateUrl) ? Page.ResolveUrl(i.NavigateUrl)
            : i.AutoPostBackOnSelect || AutoPostBackOnSelect ? HttpUtility.HtmlAttributeEncode("javascript:" + ClientID + ".sel('" + path + "')") : null;

        void RenderItems(HtmlTextWriter w, IList l, string path)
        {
            if (!l.Cast<Control>().Any(i => i.Visible)) return;
            w.Write("<ul>");
            for (int k = 0; k < l.Count; k++)
            {
                var i = (BaseMenuItem)l[k];
                if (!i.Visible) continue;
                string p = path + k, h = Href(i, p), t = HttpUtility.HtmlEncode(i.Text);
                w.Write("<li>" + (h == null ? "<span>" + t + "</span>" : "<a href=\"" + h + "\">" + t + "</a>"));
                RenderItems(w, i.Children, p + ".");
                w.Write("</li>");
            }
            w.Write("</ul>");
        }

        protected override void RenderContents(HtmlTextWriter w) => RenderItems(w, Top, "");
    }

    public abstract class BaseMenu : BaseNavigator
    {
        public SlideType CollapseSlide { get; set; }
        public SlideType ExpandSlide { get; set; }
        public TransitionType CollapseTransition { get; set; }
        public TransitionType ExpandTransition { get; set; }
        public string DefaultDisabledItemLookId { get; set; }
        public string DefaultItemLookId { get; set; }
        public string DefaultSelectedItemLookId { get; set; }
        public string DefaultGroupCssClass { get; set; }
        public ItemLookCollection ItemLooks { get; } = new ItemLookCollection();
    }

    public class Menu : BaseMenu, IPostBackEventHandler
    {
        public MenuItemCollection Items { get; } = new MenuItemCollection();
        internal override IList Top => Items;
        public string ClientSideOnItemSelect { get; set; }
        public ContextMenuType ContextMenu { get; set; }
        public W.Unit DefaultGroupItemSpacing { get; set; }
        public int ExpandDelay { get; set; }
        public bool ExpandOnClick { get; set; }
        public GroupOrientation Orientation { get; set; }
        public string ScrollDownLookId { get; set; }
        public string ScrollUpLookId { get; set; }
        public W.Unit TopGroupItemSpacing { get; set; }
        public event EventHandler<MenuItemEventArgs> ItemSelected;

        public MenuItem FindItemById(string id) => (MenuItem)Find(id);

        public void RaisePostBackEvent(string a)
        {
            if (a.StartsWith("sel:")) ItemSelected?.Invoke(this, new MenuItemEventArgs { Item = (MenuItem)AtPath(a.Substring(4)) });
        }

        protected override void AddAttributesToRender(HtmlTextWriter w)
        {
            if (ContextMenu != ContextMenuType.None) Style["display"] = "none";
            if (ContextMenu != ContextMenuType.None) Style["position"] = "absolute";
            base.AddAttributesToRender(w);
        }

        protected override string ClientOptions() => "os:" + Js(ClientSideOnItemSelect);
    }

    public class NavBar : BaseMenu
    {
        public NavBarItemCollection Items { get; } = new NavBarItemCollection();
        internal override IList Top => Items;
        public NavBarItem FindItemById(string id) => (NavBarItem)Find(id);
        public int CollapseDuration { get; set; }
        public int ExpandDuration { get; set; }
        public bool ExpandSinglePath { get; set; }
        public bool FullExpand { get; set; }
        public string ScrollDownActiveImageUrl { get; set; }
        public string ScrollDownHoverImageUrl { get; set; }
        public int ScrollDownImageHeight { get; set; }
        public string ScrollDownImageUrl { get; set; }
        public int ScrollDownImageWidth { get; set; }
        public string ScrollUpActiveImageUrl { get; set; }
        public string ScrollUpHoverImageUrl { get; set; }
        public int ScrollUpImageHeight { get; set; }
        public string ScrollUpImageUrl { get; set; }
        public int ScrollUpImageWidth { get; set; }
        public bool ShowScrollBar { get; set; }
    }

    public class TabStrip : BaseMenu, IPostBackDataHandler
    {
        public TabStripTabCollection Tabs { get; } = new TabStripTabCollection();
        internal override IList Top => Tabs;
        public W.Unit DefaultGroupTabSpacing { get; set; }
        public string ScrollDownLookId { get; set; }
        public string ScrollLeftLookId { get; set; }
        public string ScrollRightLookId { get; set; }
        public string ScrollUpLookId { get; set; }
        public W.Unit TopGroupTabSpacing { get; set; }

        MultiPage Pages => NamingContainer.FindControl(MultiPageId ?? "") as MultiPage;

        protected override void OnInit(EventArgs e)
        {
            base.OnInit(e);
            Page.RegisterRequiresPostBack(this);
        }

        public bool LoadPostData(string key, System.Collections.Specialized.NameValueCollection form)
        {
            if (int.TryParse(form[key], out var i) && Pages != null) Pages.SelectedIndex = i;
            return false;
        }

        public void RaisePostDataChangedEvent() { }

        // Tabs switch the MultiPage's page views in the browser; the choice is posted back in a hidden field.
        protected override void RenderContents(HtmlTextWriter w)
        {
            var m = Pages;
            int n = m?.Controls.OfType<PageView>().Count() ?? 0, s = m?.SelectedIndex ?? 0;
            w.Write("<input type=\"hidden\" name=\"" + UniqueID + "\" value=\"" + s + "\" />");
            for (int k = 0; k < Tabs.Count; k++)
                if (Tabs[k].Visible)
                    w.Write("<a class=\"" + (k == s ? "SelectedTab" : "DefaultTab") + "\" href=\"" +
                        (string.IsNullOrEmpty(Tabs[k].NavigateUrl) ? "javascript:" + ClientID + ".tab(" + k + "," + n + ")" : Page.ResolveUrl(Tabs[k].NavigateUrl)) + "\">" + HttpUtility.HtmlEncode(Tabs[k].Text) + "</a> ");
        }

        protected override string ClientOptions() => "mp:" + Js(Pages?.ClientID);
    }

    public class PageView : Control { }

    [ParseChildren(false), PersistChildren(true)]
    public class MultiPage : WebControl
    {
        public int SelectedIndex { get => (int)V("s", 0); set => ViewState["s"] = value; }

        protected override void RenderContents(HtmlTextWriter w)
        {
            int k = 0;
            foreach (var p in Controls.OfType<PageView>())
            {
                w.Write("<div id=\"" + ClientID + "_" + k + "\"" + (k == SelectedIndex ? "" : " style=\"display:none\"") + ">");
                p.RenderControl(w);
                w.Write("</div>");
                k++;
            }
        }
    }
}
