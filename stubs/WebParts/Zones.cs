// Stands for ASP.NET's web part zones (WebZone, WebPartZone, ToolZone, CatalogZone, EditorZone), which
// Mono's System.Web lacks. A WebPartZone renders its parts, each with its title; the catalog zone shows
// its catalog parts in catalog mode and adds the checked ones to the chosen zone; the editor zone shows
// its editor parts in edit mode. Styles (TitleStyle, WebPartMenuStyle too) are kept; the zone and part
// ones are applied.
using System.Linq;

namespace System.Web.UI.WebControls.WebParts
{
	[ParseChildren( true ), PersistChildren( false )]
	public abstract class WebZone : WebControl, INamingContainer
	{
		public Style EmptyZoneTextStyle { get; } = new Style();
		public Style ErrorStyle { get; } = new Style();
		public TitleStyle FooterStyle { get; } = new TitleStyle();
		public TitleStyle HeaderStyle { get; } = new TitleStyle();
		public Style PartChromeStyle { get; } = new Style();
		public TableStyle PartStyle { get; } = new TableStyle();
		public TitleStyle PartTitleStyle { get; } = new TitleStyle();
		public int Padding { get; set; } = 2;

		protected WebPartManager WebPartManager { get { return WebPartManager.GetCurrentWebPartManager( Page ); } }

		protected override HtmlTextWriterTag TagKey { get { return HtmlTextWriterTag.Div; } }

		protected override void OnInit( EventArgs e )
		{
			base.OnInit( e );
			WebPartManager.Zones.Add( this );
		}

		protected override void AddAttributesToRender( HtmlTextWriter writer )
		{
			base.AddAttributesToRender( writer );
			writer.AddStyleAttribute( HtmlTextWriterStyle.Padding, Padding + "px" );
		}

		/// <summary>Writes text in a div of the given style.</summary>
		internal static void RenderText( HtmlTextWriter writer, Style style, string text )
		{
			style.AddAttributesToRender( writer );
			writer.RenderBeginTag( HtmlTextWriterTag.Div );
			writer.Write( HttpUtility.HtmlEncode( text ) );
			writer.RenderEndTag();
		}
	}

	public sealed class WebPartMenuStyle : TableStyle {}

	public sealed class TitleStyle : TableItemStyle {}

	public class WebPartZone : WebZone
	{
		public Style MenuLabelHoverStyle { get; } = new Style();
		public Style MenuLabelStyle { get; } = new Style();
		public WebPartMenuStyle MenuPopupStyle { get; } = new WebPartMenuStyle();
		public Style MenuVerbHoverStyle { get; } = new Style();
		public Style MenuVerbStyle { get; } = new Style();
		public Style TitleBarVerbStyle { get; } = new Style();

		/// <summary>Brings back the parts the manager holds for this zone.</summary>
		protected override void CreateChildControls()
		{
			foreach ( string[] part in WebPartManager.Added )
				if ( part[0] == ID )
					AddPart( part[1] );
		}

		protected override void OnLoad( EventArgs e )
		{
			EnsureChildControls();
			base.OnLoad( e );
		}

		internal void AddPart( string id )
		{
			Control control = WebPartManager.CreatePartControl( id );
			if ( control != null )
				Controls.Add( new GenericWebPart( control ) );
		}

		/// <summary>Outside browse mode the zone shows its title and, when empty, a line saying so.</summary>
		protected override void RenderContents( HtmlTextWriter writer )
		{
			if ( WebPartManager.DisplayMode != WebPartManager.BrowseDisplayMode )
			{
				RenderText( writer, HeaderStyle, Attributes["Title"] ?? ID );
				if ( !HasControls() )
					RenderText( writer, EmptyZoneTextStyle, "Add a Web Part to this zone from the catalog." );
			}
			base.RenderContents( writer );
		}
	}

	/// <summary>A zone shown only in its display mode, holding the parts of its ZoneTemplate.</summary>
	public abstract class ToolZone : WebZone
	{
		ITemplate zoneTemplate;

		public Style EditUIStyle { get; } = new Style();
		public Style HeaderVerbStyle { get; } = new Style();
		public Style InstructionTextStyle { get; } = new Style();
		public Style LabelStyle { get; } = new Style();
		public Style VerbStyle { get; } = new Style();

		/// <summary>Instantiated into the zone as it is set, so its parts are there from the start.</summary>
		public ITemplate ZoneTemplate
		{
			get { return zoneTemplate; }
			set { zoneTemplate = value; value.InstantiateIn( this ); }
		}

		internal abstract WebPartDisplayMode Mode { get; }

		protected override void Render( HtmlTextWriter writer )
		{
			if ( WebPartManager.DisplayMode == Mode )
				base.Render( writer );
		}

		protected override void RenderContents( HtmlTextWriter writer )
		{
			RenderText( writer, HeaderStyle, Mode.Name );
			base.RenderContents( writer );
		}
	}

	public class CatalogZone : ToolZone
	{
		DropDownList zones;

		public Style PartLinkStyle { get; } = new Style();
		public Style SelectedPartLinkStyle { get; } = new Style();

		internal override WebPartDisplayMode Mode { get { return WebPartManager.CatalogDisplayMode; } }

		/// <summary>Below the catalog parts: the zone to add to, Add, and Close (back to browse mode).</summary>
		protected override void CreateChildControls()
		{
			zones = new DropDownList { ID = "zones", EnableViewState = false };
			foreach ( WebPartZone zone in WebPartManager.Zones.OfType<WebPartZone>() )
				zones.Items.Add( new ListItem( zone.Attributes["Title"] ?? zone.ID, zone.ID ) );
			var add = new Button { ID = "add", Text = "Add" };
			add.Click += ( s, e ) => Add();
			var close = new LinkButton { ID = "close", Text = "Close" };
			close.Click += ( s, e ) => WebPartManager.DisplayMode = WebPartManager.BrowseDisplayMode;
			Controls.Add( new LiteralControl( "<div>" ) );
			Controls.Add( zones );
			Controls.Add( add );
			Controls.Add( new LiteralControl( " " ) );
			Controls.Add( close );
			Controls.Add( new LiteralControl( "</div>" ) );
		}

		void Add()
		{
			WebPartZone zone = WebPartManager.Zones.OfType<WebPartZone>().First( z => z.ID == zones.SelectedValue );
			foreach ( CatalogPart part in Controls.OfType<CatalogPart>() )
				foreach ( ListItem item in part.List.Items )
					if ( item.Selected )
						WebPartManager.AddWebPart( zone, item.Value );
		}
	}

	public class EditorZone : ToolZone
	{
		internal override WebPartDisplayMode Mode { get { return WebPartManager.EditDisplayMode; } }
	}
}
