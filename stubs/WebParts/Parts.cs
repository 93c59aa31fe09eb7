// Stands for ASP.NET's GenericWebPart, catalog parts and editor parts, which Mono's System.Web lacks.
// A GenericWebPart wraps a user control shown in a zone: a title bar (the control's Title attribute and a
// Close verb) above the control. Catalog parts list the parts that can be added; editor parts show their
// title (no part can be chosen for editing here).
using System.Collections.Generic;
using System.Linq;

namespace System.Web.UI.WebControls.WebParts
{
	public class GenericWebPart : WebPart
	{
		internal GenericWebPart( Control control )
		{
			ChildControl = control;
			ID = "gwp" + control.ID;
			Title = TitleOf( control );
			var close = new LinkButton { ID = "close", Text = "Close" };
			close.Click += ( s, e ) => WebPartManager.GetCurrentWebPartManager( Page ).CloseWebPart( this );
			// Part.Controls is a collection of its own that is not rendered: the children go in Control's.
			( (Control)this ).Controls.Add( close );
			( (Control)this ).Controls.Add( control );
		}

		public Control ChildControl { get; }

		// Mono leaves a "<%$Resources:Class,Key%>" title of a user control as text: it is looked up as ASP.NET would.
		internal static string TitleOf( Control control )
		{
			var title = ( control as IAttributeAccessor )?.GetAttribute( "Title" ) ?? control.ID;
			var m = System.Text.RegularExpressions.Regex.Match( title ?? "", @"^<%\s*\$\s*Resources\s*:\s*(\w+)\s*,\s*(\w+)\s*%>$" );
			return m.Success ? (string)HttpContext.GetGlobalResourceObject( m.Groups[1].Value, m.Groups[2].Value ) : title;
		}

		protected override void Render( HtmlTextWriter writer )
		{
			var zone = (WebZone)Parent;
			zone.PartChromeStyle.AddAttributesToRender( writer );
			writer.RenderBeginTag( HtmlTextWriterTag.Div );
			zone.PartTitleStyle.AddAttributesToRender( writer );
			writer.RenderBeginTag( HtmlTextWriterTag.Div );
			writer.Write( HttpUtility.HtmlEncode( Title ) + " " );
			( (Control)this ).Controls[0].RenderControl( writer );
			writer.RenderEndTag();
			zone.PartStyle.AddAttributesToRender( writer );
			writer.RenderBeginTag( HtmlTextWriterTag.Div );
			ChildControl.RenderControl( writer );
			writer.RenderEndTag();
			writer.RenderEndTag();
		}
	}

	/// <summary>A titled list of parts to check for adding.</summary>
	public abstract class CatalogPart : WebControl, INamingContainer
	{
		internal CheckBoxList List;

		public string Title
		{
			get { return ViewState["Title"] as string ?? string.Empty; }
			set { ViewState["Title"] = value; }
		}

		protected WebPartManager WebPartManager { get { return WebPartManager.GetCurrentWebPartManager( Page ); } }

		protected override HtmlTextWriterTag TagKey { get { return HtmlTextWriterTag.Div; } }

		internal abstract IEnumerable<ListItem> Items { get; }

		protected override void CreateChildControls()
		{
			List = new CheckBoxList { ID = "list", EnableViewState = false };
			Controls.Add( List );
			Fill();
		}

		/// <summary>Lists the parts in catalog mode only, the one mode that shows them.</summary>
		void Fill()
		{
			List.Items.Clear();
			if ( WebPartManager.DisplayMode == WebPartManager.CatalogDisplayMode )
				foreach ( ListItem item in Items )
					List.Items.Add( item );
		}

		/// <summary>Lists the parts as they are after this request's additions.</summary>
		protected override void OnPreRender( EventArgs e )
		{
			Fill();
			base.OnPreRender( e );
		}

		protected override void RenderContents( HtmlTextWriter writer )
		{
			WebZone.RenderText( writer, ( (WebZone)Parent ).PartTitleStyle, Title );
			base.RenderContents( writer );
		}
	}

	/// <summary>Offers the controls of its WebPartsTemplate that are not on the page.</summary>
	public class DeclarativeCatalogPart : CatalogPart
	{
		public ITemplate WebPartsTemplate { get; set; }

		/// <summary>New instances of the template's controls, out of any parent.</summary>
		internal List<Control> CreateParts()
		{
			var holder = new Control();
			WebPartsTemplate?.InstantiateIn( holder );
			List<Control> parts = holder.Controls.Cast<Control>().Where( c => c.ID != null ).ToList();
			holder.Controls.Clear();
			return parts;
		}

		internal override IEnumerable<ListItem> Items
		{
			get
			{
				var shown = WebPartManager.Added.Select( p => p[1] ).Concat( WebPartManager.Closed ).ToList();
				return CreateParts().Where( c => !shown.Contains( c.ID ) ).Select( c => new ListItem( GenericWebPart.TitleOf( c ), c.ID ) );
			}
		}
	}

	/// <summary>Offers the parts closed on this page.</summary>
	public class PageCatalogPart : CatalogPart
	{
		internal override IEnumerable<ListItem> Items
		{
			get { return WebPartManager.Catalog.Where( c => WebPartManager.Closed.Contains( c.ID ) ).Select( c => new ListItem( GenericWebPart.TitleOf( c ), c.ID ) ); }
		}
	}

	public class AppearanceEditorPart : Panel
	{
		protected override void RenderContents( HtmlTextWriter writer ) { WebZone.RenderText( writer, ( (WebZone)Parent ).PartTitleStyle, "Appearance" ); }
	}

	public class LayoutEditorPart : Panel
	{
		protected override void RenderContents( HtmlTextWriter writer ) { WebZone.RenderText( writer, ( (WebZone)Parent ).PartTitleStyle, "Layout" ); }
	}
}
