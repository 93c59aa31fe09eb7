/*
 * Supplies a design-time drop-down for choosing an input mask from a list of named masks.
 * FillValues first tries a FormatMasks.xml file in the folder named by a registry key. It falls
 * back to five built-in masks, whose names and values may be localized through resources. In
 * either case it fills the ListBox with names and the values field with the matching mask strings,
 * both in the same order. EditValue preselects the current mask, shows the list and returns the
 * mask at the index the user clicked.
 */
#region Using directives

using System;
using System.ComponentModel;
using System.Drawing.Design;
using System.Windows.Forms.Design;
using System.Windows.Forms;
using System.IO;
using Microsoft.Win32;
using System.Runtime.InteropServices;
using System.Xml;
using System.Collections;
using System.Text;

#endregion

namespace Infragistics.WebUI.WebDataInput
{
	/// <summary>
	/// Provides a way to edit the MaskInput property of the masked input control
	/// </summary>
	[ComVisible(false)]
	public class MaskUITypeEditor : System.Drawing.Design.UITypeEditor
	{
		/// <summary>
		/// Built-in names, index-aligned with maskValues, used only when the XML file gives no
		/// entries.
		/// </summary>
		static string[] maskNames = { "Telephone Number1", "Telephone Number2", "Social Security", "Zip Code", "State" };
		
		static string[] maskValues = { "(###) ###-####", "(###) ###-#### Ext. 99999", "###-##-####", "#####", ">LL" };
		
		bool clicked = false;

		/// <summary>
		/// Mask strings aligned by index with the ListBox items. FillValues rebuilds this on each
		/// EditValue call.
		/// </summary>
		object[] values = null;
		
		IWindowsFormsEditorService service = null;
		
		/// <summary>
		/// Returns whether this editor will respond to calls from PaintValue
		/// </summary>
		/// <returns></returns>
		public override bool GetPaintValueSupported( ITypeDescriptorContext context )
		{
			return false;		// don't respond to PaintValue
		}

		/// <summary>
		/// Shows a drop-down list of input masks and returns the selected one.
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

					FillValues( listBox );

					// select
					for ( int i = values.Length; i-- > 0; )
						if ( values[i].Equals( value ) )
						{
							listBox.SelectedIndex = i;
							break;
						}
					
					listBox.Click += new EventHandler( this.OnListClick );

					if( listBox.Height >= listBox.PreferredHeight )
						listBox.Height  = listBox.PreferredHeight + 1;

					service.DropDownControl( listBox );

					if ( listBox.SelectedItem != null && clicked)
					{
						clicked = false;
						int id = listBox.SelectedIndex;
						if ( id >= 0 )
							return values[id];
					}
				}
			}
			return value;
		}

		private void FillValues( ListBox listBox )
		{
			// The key's default value is used as a folder path, and the file name is appended to
			// it directly.
			RegistryKey key = Registry.ClassesRoot.OpenSubKey( "Infragistics.UltraWebDataInput.NET\\Version1\\InstallDir" );

			int count = 0;
			XmlTextReader reader = null;
			if ( key != null )
			{
				// get values from the file
				string file = (string)key.GetValue( null ) + "FormatMasks.xml";
				try
				{
					reader = new XmlTextReader( file );
					// A null resolver keeps the reader from fetching external resources referenced
					// by the file.
					reader.XmlResolver = null;
				}
				catch ( FileNotFoundException ){}
			}

			if ( reader != null )
			{
				ArrayList list = null;
				while ( true )
				{
					try
					{
						if ( ! reader.Read() )
							break;
					}
					catch ( FileNotFoundException ){ break; }

					if ( reader.NodeType == XmlNodeType.Element )
					{
						if ( list == null )
							list = new ArrayList();
						string name = reader.GetAttribute( "Name" );
						string value = reader.GetAttribute( "Value" );
	
						// Elements lacking a non-empty Name or Value are skipped, which keeps the
						// list items and values aligned.
						if ( name != null && name.Length > 0 && value != null && value.Length > 0 )
						{
							listBox.Items.Add( name );
							list.Add( value );
							count++;
						}
					}
				}
				reader.Close();

				// A file with no usable elements falls through to the built-in list, so the
				// ListBox is never left empty.
				if ( count > 0 )
				{
					values = list.ToArray();
					return ;
				}
			}

			// load from resources
			int size = maskNames.Length;
			
			count = -1;
			values = new string[size];
			while ( ++count < size )
			{
				listBox.Items.Add( GetLocalizedName( count, true ) );
				values[count] = GetLocalizedName( count, false );
			}
			
		}
		
		// return localized string if the value already exists, the default value otherwise
		private string GetLocalizedName( int id, bool name )
		{
			string mask = maskNames[id];
			
			StringBuilder key = new StringBuilder( mask );
			// Builds the resource key by stripping spaces from indices Length-3 down to 2. For
			// example, "Zip Code" becomes LD_MaskPropertyEditor_ZipCode_Name, or ZipCode_Value
			// when a value is requested.
			for ( int i = key.Length - 2; i-- > 2; )
				if ( key[i] == ' ' )
					key.Remove( i, 1 );
			key.Append( name ? "_Name" : "_Value" );
			key.Insert( 0, "LD_MaskPropertyEditor_" );
			
			try
			{
				string s = SR.GetString( key.ToString() );
				if ( s != null && s.Length > 0 )
					return s;
			}
			catch ( System.Resources.MissingManifestResourceException ){}
			
			// Without a resource, the English name or the built-in mask string is used.
			return name ? mask : maskValues[id];
		}
		
		/// <summary>
		/// Returns the style of the editor (DropDown, Modal or None)
		/// </summary>
		/// <returns></returns>
		public override UITypeEditorEditStyle GetEditStyle( ITypeDescriptorContext context )
		{
			return UITypeEditorEditStyle.DropDown;
		}

		private void OnListClick( object sender, System.EventArgs e )
		{
			clicked = true;
			
			if( service != null )
				service.CloseDropDown();
		}
		
	//End class
	} 
}
