// Stand-in for ComponentArt.Web.UI (not served): the base control, enums, client templates,
// CallBack and Splitter, with only the members the site uses. Each control renders plain HTML and a
// small client object (named by ClientObjectId) whose calls post back with __doPostBack(uniqueId, 'cmd:arg')
// (CallBack: an ASP.NET client callback).
using System;
using System.Collections.Generic;
using System.IO;
using System.Web;
using System.Web.UI;
using W = System.Web.UI.WebControls;

namespace ComponentArt.Web.UI
{
    public enum ClientTargetLevel { Auto, Downlevel }
    public enum ContextMenuType { None, Custom, Grid }
    public enum GridColumnEditControlType { Default, Custom, EditCommand }
    public enum GridColumnType { Default, CheckBox }
    public enum GridPagerStyle { Numbered, Slider }
    public enum GridRelativePosition { MiddleCenter }
    public enum GridRunningMode { Callback, Client }
    public enum GroupOrientation { Horizontal, Vertical }
    public enum InheritBool { Inherit, False, True }
    public enum SlideType { None }
    public enum SplitterOrientation { Horizontal, Vertical }
    public enum TextAlign { Left, Center, Right }
    public enum TransitionType { None, Fade }

    public class WebControl : W.WebControl
    {
        const string Script = @"function CAO(u,i,o){this.u=u;this.id=i;for(var k in o)this[k]=o[k];var g=this;this.Table={AddRow:function(){g.add()}}}
CAO.prototype={post:function(a){if(!CAO.p){CAO.p=1;__doPostBack(this.u,a)}},
Callback:function(a){this.post('cb:'+(a==null?'':a))},callback:function(a){this.Callback(a)},Render:function(){},
GetRowFromClientId:function(c){var v=this.rows[c]||{};return {ClientId:c,GetMember:function(m){return {Value:v[m]}}}},
Delete:function(r){var f=window[this.od];if(!f||f(r)!==false)this.post('delete:'+r.ClientId)},
s:function(r,e,k){var q=document.getElementsByName(this.u)[0],a=q.value?q.value.split(','):[],c=r.getAttribute('data-c'),j=a.indexOf(c);if(k&&j>=0)return;
if(!(e&&e.ctrlKey)){a=[];j=-1;var t=document.getElementById(this.id).getElementsByTagName('tr');for(var n=0;n<t.length;n++)t[n].style.background=''}
if(j<0){a.push(c);r.style.background='#ddd'}else{a.splice(j,1);r.style.background=''}q.value=a.join(',')},
cm:function(r,e){this.s(r,e,1);var f=window[this.ocm];if(f)f(this.GetRowFromClientId(r.getAttribute('data-c')),null,e);return false},
find:function(){this.post('search:'+document.getElementById(this.id+'_q').value)},
add:function(){if(this.nr)return;var r=this.nr=document.getElementById(this.id+'_t').insertRow(-1);for(var j=0;j<this.ec.length;j++){var c=r.insertCell(-1),f=this.ec[j];
if(f==1)c.innerHTML=this.it;else if(f){var i=document.createElement('input');i.setAttribute('data-f',f);c.appendChild(i)}}},
edit:function(r){if(this.nr)return;this.nr=r;var c=this.nc=r.getAttribute('data-c');for(var j=0;j<this.ec.length;j++){var d=r.cells[j],f=this.ec[j];
if(f==1)d.innerHTML=this.et;else if(f){var i=document.createElement('input');i.setAttribute('data-f',f);i.value=this.rows[c][f];d.innerHTML='';d.appendChild(i)}}},
EditComplete:function(){if(!this.nr)return;var a=[],x=this.nr.getElementsByTagName('input');for(var j=0;j<x.length;j++)a.push(encodeURIComponent(x[j].getAttribute('data-f'))+'='+encodeURIComponent(x[j].value));this.post((this.nc?'update:'+this.nc+':':'insert:')+a.join('&'))},
EditCancel:function(){if(this.nc)this.post('cb:');else if(this.nr){this.nr.parentNode.removeChild(this.nr);this.nr=null}},
sel:function(p){var f=window[this.os];if(!f||f()!==false)this.post('sel:'+p)},
ShowContextMenu:function(e){var d=document.getElementById(this.id);d.style.left=e.pageX+'px';d.style.top=e.pageY+'px';d.style.display='block';document.onclick=function(){d.style.display='none'}},
tab:function(i,n){for(var k=0;k<n;k++){var d=document.getElementById(this.mp+'_'+k);if(d)d.style.display=k==i?'':'none'}document.getElementsByName(this.u)[0].value=i}};
CAO.ev=function(t){var e=document.getElementById(t).getElementsByTagName('*');for(var i=0;i<e.length;i++)for(var j=0;j<e[i].attributes.length;j++){var a=e[i].attributes[j];
if(a.value.indexOf('{{')>=0)a.value=a.value.replace(/\{\{(\w+)\((""(?:[^""\\]|\\.)*"")\)\}\}/g,function(m,f,v){return window[f](JSON.parse(v))})}};
CAO.fill=function(r,c){var d=document.getElementById(c);d.innerHTML=r;var s=d.getElementsByTagName('script');for(var i=0;i<s.length;i++)(0,eval)(s[i].text)};";

        public ClientTargetLevel ClientTarget { get; set; }
        public string ClientObjectId => ClientID;
        protected override HtmlTextWriterTag TagKey => HtmlTextWriterTag.Div;

        protected object V(string k, object d) => ViewState[k] ?? d;

        protected override void OnPreRender(EventArgs e)
        {
            base.OnPreRender(e);
            Page.ClientScript.GetPostBackEventReference(this, "");
            Page.ClientScript.RegisterClientScriptBlock(typeof(WebControl), "CAO", Script, true);
        }

        // Client options of this control's object, as JavaScript object members ("a:1,b:'x'").
        protected virtual string ClientOptions() => "";

        protected override void Render(HtmlTextWriter w)
        {
            base.Render(w);
            w.Write("<script type=\"text/javascript\">var " + ClientID + "=new CAO('" + UniqueID + "','" + ClientID + "',{" + ClientOptions() + "});</script>");
        }

        protected string Js(string s) => HttpUtility.JavaScriptStringEncode(s ?? "", true);

        protected string Link(string arg) => HttpUtility.HtmlAttributeEncode("javascript:" + ClientID + ".post(" + Js(arg) + ")");

        internal static string RenderText(Control c)
        {
            var s = new StringWriter();
            foreach (Control k in c.Controls) k.RenderControl(new HtmlTextWriter(s));
            return s.ToString();
        }
    }

    public class ClientTemplate : Control { internal string Text => WebControl.RenderText(this); }

    public class CallBackContent : Control { }

    public class CallBackEventArgs : EventArgs
    {
        public string Parameter;
        public HtmlTextWriter Output;
    }

    // Its client object's Callback(parameter) is an ASP.NET client callback: the Callback event runs
    // on the server and what the handler writes to e.Output replaces the control's content in the page.
    public class CallBack : WebControl, ICallbackEventHandler
    {
        string output, call;
        public bool PostState { get; set; }
        public CallBackContent Content
        {
            get => Controls.Count > 0 ? Controls[0] as CallBackContent : null;
            set { Controls.Clear(); Controls.Add(value); }
        }
        public bool IsCallback => Page != null && Page.IsCallback && Page.Request.Form["__CALLBACKID"] == UniqueID;
        public event EventHandler<CallBackEventArgs> Callback;

        public void RaiseCallbackEvent(string a)
        {
            var s = new StringWriter();
            Callback?.Invoke(this, new CallBackEventArgs { Parameter = a, Output = new HtmlTextWriter(s) });
            output = s.ToString();
        }

        public string GetCallbackResult() => output;

        protected override void OnPreRender(EventArgs e)
        {
            base.OnPreRender(e);
            call = Page.ClientScript.GetCallbackEventReference(this, "a==null?'':a", "CAO.fill", Js(ClientID), null, false);
        }

        protected override string ClientOptions() => "Callback:function(a){" + call + "}";
    }

    public class SplitterPaneContent : Control { }
    public class SplitterPane : Control
    {
        /// <summary>
        /// AllowResizing and AllowScrolling are only stored. Panes render as fixed table cells with
        /// no drag bar, whereas the real Splitter lets the user resize panes when AllowResizing is
        /// set.
        /// </summary>
        public bool AllowResizing { get; set; }
        public bool AllowScrolling { get; set; }
        public string PaneContentId { get; set; }
        public W.Unit Width { get; set; }
    }
    public class SplitterPaneGroup : Control { public SplitterOrientation Orientation { get; set; } }
    public class SplitterLayout : Control { public SplitterPaneGroup Panes { get; set; } }
    public class SplitterLayoutCollection : List<SplitterLayout> { }
    public class SplitterPaneContentCollection
    {
        readonly Control owner;
        internal SplitterPaneContentCollection(Control o) { owner = o; }
        public void Add(SplitterPaneContent c) => owner.Controls.Add(c);
    }

    public class Splitter : WebControl
    {
        public Splitter() { Content = new SplitterPaneContentCollection(this); }
        public SplitterPaneContentCollection Content { get; }
        public bool FillHeight { get; set; }
        public bool FillWidth { get; set; }
        public string ImagesBaseUrl { get; set; }
        public SplitterLayoutCollection Layouts { get; } = new SplitterLayoutCollection();

        // The first layout's panes in order, side by side (Horizontal) or one under another.
        protected override void RenderContents(HtmlTextWriter w)
        {
            var g = Layouts.Count > 0 ? Layouts[0].Panes : null;
            if (g == null) { base.RenderContents(w); return; }
            bool h = g.Orientation == SplitterOrientation.Horizontal;
            w.Write("<table width=\"100%\" cellpadding=\"0\" cellspacing=\"0\">" + (h ? "<tr>" : ""));
            foreach (Control c in g.Controls)
            {
                var p = c as SplitterPane;
                if (p == null) continue;
                w.Write((h ? "" : "<tr>") + "<td valign=\"top\"" + (p.Width.IsEmpty ? "" : " style=\"width:" + p.Width + "\"") + ">");
                FindControl(p.PaneContentId)?.RenderControl(w);
                w.Write("</td>" + (h ? "" : "</tr>"));
            }
            w.Write((h ? "</tr>" : "") + "</table>");
        }
    }
}
