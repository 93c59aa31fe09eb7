/*
 * Supplies a design-time drop-down that lets a date format be picked from a list. The two parallel
 * arrays pair each display name with the format string it stands for, by index. EditValue fills a
 * ListBox with the names, preselects the entry matching the current value, and shows it through
 * the editor service. The list's Click handler records that a choice was made and closes the
 * drop-down, and EditValue then returns the chosen format string. Closing the drop-down any other
 * way leaves the value unchanged.
 */
#region Using directives

using System;
using System.ComponentModel;
using System.Drawing.Design;
using System.Windows.Forms.Design;
using System.Windows.Forms;
using System.Runtime.InteropServices;
using System.Text;

#endregion

namespace Infragistics.WebUI.WebDataInput
{
	/// <summary>
	/// Provides a way to edit the Format property of the masked input control
	/// </summary>
	[ComVisible(false)]
	public class DateFormatUITypeEditor : System.Drawing.Design.UITypeEditor
	{
		/// <summary>
		/// Returns whether this editor will respond to calls from PaintValue
		/// </summary>
		/// <returns></returns>
		public override bool GetPaintValueSupported( ITypeDescriptorContext context )
		{
			return false;		// don't respond to PaintValue
		}

		/// <summary>
		/// Display names, index-aligned with formatValues. Only the first 14 are looked up in the
		/// resources by GetLocalizedName; the last four are literal patterns that serve as their
		/// own names.
		/// </summary>
		static string[] formatNames = {
                                           "Short Date",
                                           "Long Date",
                                           "Long Date and Short Time",
                                           "Long Date and Long Time",
                                           "General Short Date and Short Time",
                                           "General Short Date and Long Time",
                                           "Short Time",
                                           "Long Time",
                                           "RFC 1123",
                                           "Sortable ISO 8601",
                                           "Universal Sortable",
                                           "Full Date and Time" ,
                                           "Month Day",
                                           "Year Month",
                                           "MM/dd/yyyy",
                                           "MM/dd/yyyy h:mm:ss tt",
                                           "MMM-dd-yyyy ddd",
                                           "H:mm:ss fff" };
		
		/// <summary>
		/// Format strings returned by EditValue. The first 14 are single-letter standard DateTime
		/// specifiers, held in one case only; EditValue maps the other case of R, M and Y onto
		/// them.
		/// </summary>
		static string[] formatValues = {
                                           "d",
                                           "D",
                                           "f",
                                           "F",
                                           "g",
                                           "G",
                                           "t",
                                           "T",
                                           "r",
                                           "s",
                                           "u",
                                           "U",
                                           "m",
                                           "y",
                                           "MM/dd/yyyy",
                                           "MM/dd/yyyy h:mm:ss tt",
                                           "MMM-dd-yyyy ddd",
                                           "H:mm:ss fff" };
		
		/// <summary>
		/// Set by OnListClick and cleared only when a clicked selection is returned. It lets
		/// EditValue tell a real pick from a drop-down closed by other means.
		/// </summary>
		bool clicked = false;
		IWindowsFormsEditorService service = null;
		
		/// <summary>
		/// Shows a drop-down list of date formats and returns the selected one.
		/// </summary>
		public override object EditValue( ITypeDescriptorContext context, IServiceProvider provider, object value )
		{
			if( context != null && context.Instance != null && provider != null )
			{
				service = (IWindowsFormsEditorService)provider.GetService( typeof( IWindowsFormsEditorService ) );
				if( service != null )
				{					
					ListBox listBox = new ListBox();

					listBox.BorderStyle = BorderStyle.None;

					for ( int i = 0; i < formatNames.Length; i++ )
						listBox.Items.Add( GetLocalizedName( i ) );
					
					// Uppercase R, M and Y format the same way as their lowercase forms, but only
					// the lowercase ones are in formatValues. Without this mapping, such a value
					// would find no entry to preselect. On cancel, the normalized value is
					// returned instead of the one passed in.
					if ( "R".Equals( value ) )
						value = "r";
					if ( "M".Equals( value ) )
						value = "m";
					if ( "Y".Equals( value ) )
						value = "y";
					
					// Searches from the end; a value with no match leaves nothing selected.
					for ( int i = formatValues.Length; i-- > 0; )
						if ( formatValues[i].Equals( value ) )
						{
							listBox.SelectedIndex = i;
							break;
						}
					
					listBox.Click += new EventHandler( this.OnListClick );

					// Shrinks the list to its preferred height so the drop-down shows no empty
					// space below the items.
					if( listBox.Height >= listBox.PreferredHeight )
						listBox.Height  = listBox.PreferredHeight + 1;

					// Blocks until the drop-down closes, either through OnListClick or because the
					// user dismissed it.
					service.DropDownControl( listBox );

					if ( listBox.SelectedItem != null && clicked)
					{
						clicked = false;
						int id = listBox.SelectedIndex;
						if ( id >= 0 )
							return formatValues[id];
					}
				}
			}
			return value;
		}

		// return localized value if the value exists in the resources, the default value otherwise
		private string GetLocalizedName( int id )
		{
			string format = formatNames[id];
			
			// localize format name if it's standard
			if ( id < 14 )
			{
				StringBuilder name = new StringBuilder( format );
				// Removes inner spaces but checks only indices Length-3 down to 2. For example,
				// "Short Date" (length 10) checks indices 7 to 2, drops the space at 5 and gives
				// the key LD_DateFormatEditor_ShortDate.
				for ( id = name.Length - 2; id-- > 2; )
					if ( name[id] == ' ' )
						name.Remove( id, 1 );
				name.Insert( 0, "LD_DateFormatEditor_" );
				
				// A missing resource set or an empty string both fall back to the English name
				// held in formatNames.
				try
				{
					string s = SR.GetString( name.ToString() );
					if ( s != null && s.Length > 0 )
						return s;
				}
				catch ( System.Resources.MissingManifestResourceException ){}
			}

			return format;
		}
		
		/// <summary>
		/// Returns the style of the editor (DropDown, Modal or None)
		/// </summary>
		/// <returns></returns>
		public override UITypeEditorEditStyle GetEditStyle( ITypeDescriptorContext context )
		{
			return UITypeEditorEditStyle.DropDown;
		}

		private void OnListClick( object sender, EventArgs e )
		{
			clicked = true;

			if( service != null )
				service.CloseDropDown();
		}
		
	//End class
	} 
}
