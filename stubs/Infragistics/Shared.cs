// Stands for Infragistics.WebUI.Shared and WebUI.Design (not served here): the base of the editors'
// renderers, the attributes on 007's ClientSideEvents, and the assembly's string resources.
using System;
using System.ComponentModel;
using System.Reflection;
using System.Resources;
using System.Web.UI;

[assembly: AssemblyVersion("6.1.20061.1008")]

namespace Infragistics.WebUI.Shared
{
	/// <summary>Writes a control's markup; VisitObjects draws it through w/iw/wl.</summary>
	public abstract class RendererBase
	{
		HtmlTextWriter o;

		public abstract void VisitObjects( HtmlTextWriter o );

		internal void Render( HtmlTextWriter writer )
		{
			o = writer;
			VisitObjects( writer );
		}

		protected void w( string s ) { o.Write( s ); }
		protected void iw( string s ) { o.WriteLine(); o.Write( s ); }
		protected void wl() { o.WriteLine(); }
		protected void wl( string s ) { o.WriteLine( s ); }
	}

	/// <summary>A description looked up by key in the assembly's resources.</summary>
	public class LocalizedDescriptionAttribute : DescriptionAttribute
	{
		public LocalizedDescriptionAttribute( string key ) : base( key ) {}
	}
}

namespace Infragistics.WebUI.Design
{
	/// <summary>Names the arguments a client-side event handler receives.</summary>
	public class ClientSideEventArgumentsAttribute : Attribute
	{
		public ClientSideEventArgumentsAttribute( string arguments ) { Arguments = arguments; }
		public string Arguments { get; }
	}
}

namespace Infragistics.WebUI.WebDataInput
{
	/// <summary>The assembly's string resources; a missing key or resource throws as ResourceManager does.</summary>
	internal static class SR
	{
		static readonly ResourceManager rm = new ResourceManager( "Infragistics.WebUI.WebDataInput.strings", typeof( SR ).Assembly );

		internal static string GetString( string name ) { return rm.GetString( name ); }
	}
}
