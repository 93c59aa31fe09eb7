// Stands for Infragistics.WebUI.WebDataInput's editors (not served here): each renders as one text
// input through 007's RenderDownLevel, reads its posted text back and raises ValueChange when the
// value changed.
using System;
using System.Collections.Specialized;
using System.Globalization;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;

namespace Infragistics.WebUI.WebDataInput
{
	public enum NumericDataMode { Double, Int, UInt }

	public class ValueChangeEventArgs : EventArgs {}

	public class WebTextEdit : Infragistics.WebUI.WebControls.WebControlBase, IPostBackDataHandler
	{
		public event EventHandler<ValueChangeEventArgs> ValueChange;

		public virtual string Text
		{
			get { return ViewState["Text"] as string ?? string.Empty; }
			set { ViewState["Text"] = value; }
		}

		public bool PasswordMode { get; set; }
		public bool ReadOnly { get; set; }
		public bool Section508Compliant { get; set; }
		public HorizontalAlign HorizontalAlign { get; set; }

		internal string htmlID { get { return ClientID; } }

		/// <summary>The text the input shows.</summary>
		internal virtual string GetClientText() { return Text; }

		/// <summary>Takes the posted text.</summary>
		internal virtual void SetClientText( string text ) { Text = text; }

		internal static string ToElementValue( string text ) { return HttpUtility.HtmlAttributeEncode( text ); }

		protected override void OnPreRender( EventArgs e )
		{
			base.OnPreRender( e );
			Page.RegisterRequiresPostBack( this );
		}

		/// <summary>The span around the input takes the class and style; the id stays the input's.</summary>
		protected override void AddAttributesToRender( HtmlTextWriter writer )
		{
			ControlStyle.AddAttributesToRender( writer, this );
			if ( HorizontalAlign != HorizontalAlign.NotSet )
				writer.AddStyleAttribute( HtmlTextWriterStyle.TextAlign, HorizontalAlign.ToString().ToLowerInvariant() );
		}

		protected override void RenderContents( HtmlTextWriter writer )
		{
			new RenderDownLevel( this ).Render( writer );
		}

		bool IPostBackDataHandler.LoadPostData( string postDataKey, NameValueCollection postCollection )
		{
			string text = postCollection[htmlID];
			if ( text == null )
				return false;
			string old = GetClientText();
			SetClientText( text );
			return GetClientText() != old;
		}

		void IPostBackDataHandler.RaisePostDataChangedEvent()
		{
			ValueChange?.Invoke( this, new ValueChangeEventArgs() );
		}
	}

	public class WebNumericEdit : WebTextEdit
	{
		public double Value
		{
			get { return ViewState["Value"] is double d ? d : 0; }
			set { ViewState["Value"] = value; }
		}

		public double MinValue { get; set; } = double.MinValue;
		public double MaxValue { get; set; } = double.MaxValue;
		public bool Nullable { get; set; } = true;
		public NumericDataMode DataMode { get; set; }

		public override string Text
		{
			get { return GetClientText(); }
			set { SetClientText( value ); }
		}

		internal override string GetClientText()
		{
			return ViewState["Value"] == null ? string.Empty : Value.ToString( CultureInfo.CurrentCulture );
		}

		/// <summary>A number is rounded to the data mode and kept within MinValue..MaxValue; empty text clears
		/// a nullable editor; other text leaves the value as it was.</summary>
		internal override void SetClientText( string text )
		{
			double d;
			if ( text.Trim().Length == 0 && Nullable )
				ViewState["Value"] = null;
			else if ( double.TryParse( text, NumberStyles.Number, CultureInfo.CurrentCulture, out d ) )
			{
				if ( DataMode != NumericDataMode.Double )
					d = Math.Round( d );
				if ( DataMode == NumericDataMode.UInt )
					d = Math.Max( d, 0 );
				Value = Math.Min( Math.Max( d, MinValue ), MaxValue );
			}
		}
	}

	public class WebDateTimeEdit : WebTextEdit
	{
		public string DisplayModeFormat { get; set; } = "d";
		public string EditModeFormat { get; set; } = "d";

		DateTime Date
		{
			get { return ViewState["Date"] is DateTime d ? d : DateTime.Today; }
			set { ViewState["Date"] = value; }
		}

		/// <summary>The date as "year-month-day-hour-minute-second-millisecond".</summary>
		public string Fields
		{
			get { DateTime d = Date; return string.Join( "-", d.Year, d.Month, d.Day, d.Hour, d.Minute, d.Second, d.Millisecond ); }
			set
			{
				int[] f = Array.ConvertAll( value.Split( '-' ), int.Parse );
				Date = new DateTime( f[0], f[1], f[2], f[3], f[4], f[5], f[6] );
			}
		}

		/// <summary>The date in DisplayModeFormat; set, text that is no date leaves it as it was.</summary>
		public override string Text
		{
			get { return Date.ToString( DisplayModeFormat, CultureInfo.CurrentCulture ); }
			set { SetClientText( value ); }
		}

		internal override string GetClientText() { return Date.ToString( EditModeFormat, CultureInfo.CurrentCulture ); }

		internal override void SetClientText( string text )
		{
			DateTime d;
			if ( DateTime.TryParse( text, CultureInfo.CurrentCulture, DateTimeStyles.None, out d ) )
				Date = d;
		}
	}
}
