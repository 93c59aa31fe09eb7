#region Using directives

using System.Web.UI;
using Infragistics.WebUI.Shared;

#endregion

namespace Infragistics.WebUI.WebDataInput
{
	/// <summary>
	/// Writes the editor as a single plain input element, with no script behavior attached.
	/// </summary>
	internal class RenderDownLevel : RendererBase
	{
		internal WebTextEdit owner;

		internal RenderDownLevel( WebTextEdit owner )
		{
			this.owner = owner;
		}
		
		/// <summary>
		/// Draws the editor as a plain input element to the writer
		/// </summary>
		/// <param name="o">Client side text writer</param>
		public override void VisitObjects( HtmlTextWriter o )
		{
			wl();
			iw( owner.PasswordMode ? "<input type=\"password\"" : "<input type=\"text\"" );
			
			// value
			string value = WebTextEdit.ToElementValue( owner.GetClientText() );
			if ( value.Length > 0 )
			{
				w( " value=\"" );
				w( value );
				w( "\"" );
			}
			
			value = owner.ToolTip;
			// When Section508Compliant is set and there is no tooltip, the title falls back to the
			// control's Text (left empty in password mode), so the element still has a title.
			if ( value.Length > 0 || owner.Section508Compliant )
			{
				if ( value.Length == 0 && ! owner.PasswordMode )
					value = owner.Text;
				w( " title=\"" );
				w( WebTextEdit.ToElementValue( value ) );
				w( "\"" );
			}
			
			// id and name are the same htmlID, so the posted field is keyed by that ID.
			w( " id=\"" );
			w( owner.htmlID );
			w( "\" name=\"" );
			w( owner.htmlID );
			w( "\"" );
			
			if ( owner.ReadOnly )
				w( " readonly" );
			
			if ( ! owner.Enabled )
				w( " disabled" );
			
			// A tab index of 0 is left out, which keeps the browser's default tab order.
			if ( owner.TabIndex != 0 )
			{
				w( " tabindex=\"" );
				w( owner.TabIndex.ToString() );
				w( "\"" );
			}

			wl( ">" );
		}
	}
}
