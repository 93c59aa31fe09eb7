// Stands for Infragistics.WebUI.WebControls' WebControlBase and WebPanelBase and
// Infragistics.WebUI.Misc's WebGroupBox (not served here): a group box renders as a fieldset with
// its Text as legend around the controls of its Template.
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;

namespace Infragistics.WebUI.WebControls
{
	public class WebControlBase : WebControl
	{
		public string ImageDirectory
		{
			get { return ViewState["ImageDirectory"] as string ?? string.Empty; }
			set { ViewState["ImageDirectory"] = value; }
		}
	}

	public class WebPanelBase : WebControlBase
	{
		ITemplate template;

		/// <summary>Instantiated into the panel as it is set, so its controls exist from the start.</summary>
		public ITemplate Template
		{
			get { return template; }
			set { template = value; value.InstantiateIn( this ); }
		}
	}
}

namespace Infragistics.WebUI.Misc
{
	public class WebGroupBox : Infragistics.WebUI.WebControls.WebPanelBase
	{
		public string Text
		{
			get { return ViewState["Text"] as string ?? string.Empty; }
			set { ViewState["Text"] = value; }
		}

		protected override HtmlTextWriterTag TagKey { get { return HtmlTextWriterTag.Fieldset; } }

		protected override void RenderContents( HtmlTextWriter writer )
		{
			writer.RenderBeginTag( HtmlTextWriterTag.Legend );
			writer.Write( HttpUtility.HtmlEncode( Text ) );
			writer.RenderEndTag();
			base.RenderContents( writer );
		}
	}
}
