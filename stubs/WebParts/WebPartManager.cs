// Stands for ASP.NET's WebPartManager, WebPartDisplayMode(Collection) and WebPartPersonalization, which
// Mono's System.Web lacks. There is no personalization store: the display mode and the scope live in the
// manager's view state (the postbacks of one page), the parts added from a catalog (or closed) in the
// session, per page.
using System.Collections.Generic;
using System.Linq;

namespace System.Web.UI.WebControls.WebParts
{
	public class WebPartDisplayMode
	{
		internal WebPartDisplayMode( string name ) { Name = name; }

		public string Name { get; }
	}

	public class WebPartDisplayModeCollection : List<WebPartDisplayMode>
	{
		public WebPartDisplayMode this[string modeName] { get { return Find( m => m.Name == modeName ); } }
	}

	public class WebPartPersonalization
	{
		readonly StateBag state;

		internal WebPartPersonalization( StateBag state ) { this.state = state; }

		public PersonalizationScope Scope { get { return state["Shared"] is true ? PersonalizationScope.Shared : PersonalizationScope.User; } }

		public void ToggleScope() { state["Shared"] = Scope == PersonalizationScope.User; }
	}

	public class WebPartManager : Control
	{
		public static readonly WebPartDisplayMode BrowseDisplayMode = new WebPartDisplayMode( "Browse" ),
			CatalogDisplayMode = new WebPartDisplayMode( "Catalog" ), DesignDisplayMode = new WebPartDisplayMode( "Design" ),
			EditDisplayMode = new WebPartDisplayMode( "Edit" );

		/// <summary>The page's zones, as they register at Init.</summary>
		internal readonly List<WebZone> Zones = new List<WebZone>();
		WebPartPersonalization personalization;

		public static WebPartManager GetCurrentWebPartManager( Page page ) { return page.Items[typeof( WebPartManager )] as WebPartManager; }

		protected override void OnInit( EventArgs e )
		{
			base.OnInit( e );
			Page.Items[typeof( WebPartManager )] = this;
		}

		public WebPartPersonalization Personalization { get { return personalization ?? ( personalization = new WebPartPersonalization( ViewState ) ); } }

		/// <summary>Browse and Design always; Catalog and Edit where the page has such a zone.</summary>
		public WebPartDisplayModeCollection SupportedDisplayModes
		{
			get
			{
				var modes = new WebPartDisplayModeCollection { BrowseDisplayMode };
				if ( Zones.OfType<CatalogZone>().Any() )
					modes.Add( CatalogDisplayMode );
				modes.Add( DesignDisplayMode );
				if ( Zones.OfType<EditorZone>().Any() )
					modes.Add( EditDisplayMode );
				return modes;
			}
		}

		public WebPartDisplayMode DisplayMode
		{
			get { return SupportedDisplayModes[ViewState["Mode"] as string ?? "Browse"] ?? BrowseDisplayMode; }
			set { ViewState["Mode"] = value.Name; }
		}

		/// <summary>Parts on the page as "zone/part" IDs, in the order they were added; and closed parts' IDs.</summary>
		internal IEnumerable<string[]> Added { get { return List( "Parts" ).Select( p => p.Split( '/' ) ); } }
		internal IEnumerable<string> Closed { get { return List( "Closed" ); } }

		IEnumerable<string> List( string key ) { return ( Page.Session[Page.AppRelativeVirtualPath + key] as string ?? "" ).Split( new[] { ';' }, StringSplitOptions.RemoveEmptyEntries ); }

		void SetList( string key, IEnumerable<string> items ) { Page.Session[Page.AppRelativeVirtualPath + key] = string.Join( ";", items ); }

		/// <summary>New instances of the controls of every declarative catalog part on the page, out of any parent.</summary>
		internal IEnumerable<Control> Catalog
		{
			get { return Zones.OfType<CatalogZone>().SelectMany( z => z.Controls.OfType<DeclarativeCatalogPart>() ).SelectMany( p => p.CreateParts() ); }
		}

		internal void AddWebPart( WebPartZone zone, string id )
		{
			SetList( "Parts", List( "Parts" ).Concat( new[] { zone.ID + "/" + id } ) );
			SetList( "Closed", Closed.Where( c => c != id ) );
			zone.AddPart( id );
		}

		internal void CloseWebPart( GenericWebPart part )
		{
			string id = part.ChildControl.ID;
			SetList( "Parts", List( "Parts" ).Where( p => p.Split( '/' )[1] != id ) );
			SetList( "Closed", Closed.Concat( new[] { id } ) );
			part.Parent.Controls.Remove( part );
		}

		internal Control CreatePartControl( string id ) { return Catalog.FirstOrDefault( c => c.ID == id ); }
	}
}
