namespace Infragistics.WebUI.WebDataInput
{

	using System;
	using System.ComponentModel;
	using System.Security.Permissions;
	using System.Web;
	using System.Web.UI;

	using Infragistics.WebUI.Shared;
	using Infragistics.WebUI.WebDataInput;

	
	/// <summary>
	/// Represents client-side event handlers.
	/// </summary>
	[ AspNetHostingPermission( SecurityAction.LinkDemand, Level= AspNetHostingPermissionLevel.Minimal ), AspNetHostingPermission( SecurityAction.InheritanceDemand, Level= AspNetHostingPermissionLevel.Minimal ) ]
	public class ClientSideEvents : IStateManager
	{
		// attributes names
		private const string InitializeID				= "A";
		/// <summary>
		/// Each key below names one handler's slot in the StateBag. Saved page state is keyed by
		/// these letters, so a key must stay unique and unchanged, or state saved earlier loads
		/// into the wrong handler or is lost.
		/// </summary>
		private const string CustomButtonPressID		= "B";
		private const string CustomButtonClickID		= "C";
		private const string BeforeValueChangeID		= "D";
		private const string ValueChangeID				= "E";
		private const string TextChangedID				= "F";
		private const string KeyDownID					= "G";
		private const string KeyPressID					= "H";
		private const string BlurID						= "K";
		private const string FocusID					= "L";
		private const string SpinID						= "M";
		private const string InvalidValueID				= "O";
		private const string MouseDownID					= "P";
		private const string MouseUpID					= "R";
		private const string MouseMoveID					= "S";
		private const string MouseOutID					= "T";
		private const string editorName					= "Infragistics.WebUI.Design.ClientSideEventEditor, Infragistics2.WebUI.Design.v6.1, Version=6.1.20061.28, Culture=neutral, PublicKeyToken=7dd5c3163f2cd0cb";

		// storage
		private bool isTrackingViewState;
		/// <summary>
		/// Created lazily by the ViewState property. It stays null until something is stored, which
		/// keeps an unused instance from adding anything to page state.
		/// </summary>
		private StateBag viewState;

		/// <summary>
		/// Initializes a new instance of ClientSideEvent class.
		/// </summary>
		public ClientSideEvents()
		{
		}

		/// <summary>
		/// Passing true starts tracking at once, so values set right after construction are marked
		/// dirty and end up in saved state.
		/// </summary>
		internal ClientSideEvents( bool isTrack )
		{
			if ( isTrack )
				( ( IStateManager )this ).TrackViewState();
		}

		/// <summary>
		/// Javascript fragment, called after the editor is initialized and before text has been drawn.
		/// </summary>
		/// <remarks><para>This event allows for before text is drawn, Java Script can be referenced and executed before the WebTextEdit object has it's value set.</para></remarks>
		/// <example><para>This code example demonstrates how to limit the number of characters in the input area between 1 and 10.</para>
		/// <para>All you need to do to program MaxLength behavior is to use the code provided in the example along with the Initialize Property of ClientSideEvent Class.</para>
		/// <code lang="C#">	
		///void Page_Load(object sender, EventArgs e)
		///{
		///	//Set the Client Side Events for the Control.
		///	_WebTextEdit1.ClientSideEvents.Initialize = "TextBoxInitialize(oEdit,oNewValue)";
		///} 
		///&lt;SCRIPT language="javascript"&gt;
		///function TextBoxInitialize( oEdit, oNewValue )
		///    {
		///		var str;
		///		str = oNewValue;
		///		if(str.length&gt;10)
		///			oEdit.setValue(str.substring(0,4));//Truncates the number of characters to 10.
		///  }
		///	&lt;/SCRIPT&gt;
		/// </code>
		/// </example>
		[ DefaultValue( "" ), NotifyParentProperty( true ) ]
		[ Infragistics.WebUI.Shared.LocalizedDescription("LD_ClientSideEvents_Initialize") ]
		[Infragistics.WebUI.Design.ClientSideEventArguments("oEdit, text")]
		[ Editor(editorName, typeof(System.Drawing.Design.UITypeEditor)) ]
		public string Initialize
		{
			get
			{
				// A missing key or a non-string entry reads as an empty string, so callers never
				// get null.
				object obj = ViewState[InitializeID];
				return obj is string ? (string)obj : string.Empty;
			}
			set
			{
				// Goes through SetVal, so the stored text is trimmed and trailing separators are
				// removed before it is saved.
				SetVal( InitializeID, value );
			}
		}

		/// <summary>
		/// Javascript fragment, called after the WebTextEdit.value property changes.
		/// </summary>
		/// <remarks><para>The WebTextEdit.value property of ValueChange event is returned as handled event.</para></remarks>
		/// <example>
		/// <para>This code example demonstrates how to get the formatted MaskedInput value </para>
		/// <para>All you need to do to program ValueChange behavior is to use the code provided in this example along with the ValueChange Property of ClientSideEvent Class.</para>
		/// <code lang="C#">		
		///void Page_Load(object sender, EventArgs e)
		///{
		///	// Set the Client Side Events for the control.
		///	WebTextEdit1.ClientSideEvents.ValueChange="ShowMaskedInputValue(oEdit, strValue, actualValue)";
		///}
		/// &lt;SCRIPT language="javascript"&gt;
		///function ShowMaskedInputValue( oEdit, strValue, actualValue )
		///{
		///    oEdit.setValue( strValue );
		///  }
		/// &lt;/SCRIPT&gt;		
		/// </code>
		/// </example>
		[ DefaultValue( "" ), NotifyParentProperty( true ) ]
		[ Infragistics.WebUI.Shared.LocalizedDescription("LD_ClientSideEvents_ValueChange") ]
		[Infragistics.WebUI.Design.ClientSideEventArguments("oEdit, oldValue, oEvent")]
		[ Editor(editorName, typeof(System.Drawing.Design.UITypeEditor)) ]
		public string ValueChange
		{
			get
			{
				object obj = ViewState[ValueChangeID];
				return obj is string ? (string)obj : string.Empty;
			}
			set
			{
				SetVal( ValueChangeID, value );
			}
		}

		/// <summary>
		/// Gets or sets Javascript fragment, called after the WebTextEdit.text property changes.
		/// </summary>
		/// <remarks><para>This event allows that the WebTextEdit.text property allows for text with full formatting applied will be returned as a client side event.</para></remarks>
		[ DefaultValue( "" ), NotifyParentProperty( true ) ]
		[ Infragistics.WebUI.Shared.LocalizedDescription("LD_ClientSideEvents_TextChanged") ]
		[Infragistics.WebUI.Design.ClientSideEventArguments("oEdit, newText, oEvent")]
		[ Editor(editorName, typeof(System.Drawing.Design.UITypeEditor)) ]
		public string TextChanged
		{
			get
			{
				object obj = ViewState[TextChangedID];
				return obj is string ? (string)obj : string.Empty;
			}
			set
			{
				SetVal( TextChangedID, value );
			}
		}

		/// <summary>
		/// Gets or sets Javascript fragment, called when the value entered fails validation.
		/// </summary>
		/// <remarks>Use this event to catch errors, write your own to handle these errors, and prevent unexpected returns in your application.</remarks>
		/// <example>
		/// <para>The following code example demonstrates how to use InvalidationValue event to catch errors. This particular example illustrates a Telephone number valid input.</para>
		/// <para>All you need to do to program MouseDown behavior is to use the code provided in the example along with the MouseDown Property of ClientSideEvent Class.</para>
		/// <code lang="C#">
		///void Page_Load(object sender, System.EventArgs e)
		///{
		///		// Set the Client Side Events for the control.
		///		this.WebTextEdit1.ClientSideEvents.InvalidValue = "PhoneValidation(oEdit, failedFields)";
		///}
		/// &lt;SCRIPT language="Javascript"&gt;
		///function PhoneValidation(oEdit, failedFields)
		///		{
		///			var sPhoneNumber = oEdit.getValue();
		///			if(sPhoneNumber.indexOf("(",0) == -1)
		///				alert("Phone number not valid");
		///
		///		}
		/// &lt;/SCRIPT&gt;		
		/// </code>
		/// </example>
		[ DefaultValue( "" ), NotifyParentProperty( true ) ]
		[ Infragistics.WebUI.Shared.LocalizedDescription("LD_ClientSideEvents_InvalidValue") ]
		[Infragistics.WebUI.Design.ClientSideEventArguments("oEdit, fields, oEvent")]
		[ Editor(editorName, typeof(System.Drawing.Design.UITypeEditor)) ]
		public string InvalidValue
		{
			get
			{
				object obj = ViewState[InvalidValueID];
				return obj is string ? (string)obj : string.Empty;
			}
			set
			{
				SetVal( InvalidValueID, value );
			}
		}

		/// <summary>
		/// Gets or sets Javascript fragment, called when a custom button is pressed.
		/// </summary>
		/// <remarks><para>This event allows proper handling of the CustomButtonPress client side event, when user clicks on the default button provided. This event is called after validation occurs and does not cancel an error.</para></remarks>
		/// <example>
		/// <para><para>The following code example demonstrates how to use CustomButtonPress event to handle the client side event when user clicks on a default button.</para>
		///  <I>All you need to do to use the CustomButtonPress behavior is to use the code provided in the example along with the CustomButtonPress Property of ClientSideEvent Class.</I>
		///  <I>The code snippet refers to the following properties for creating a WebTextEdit control:</I></para>
		/// <para>This code example demonstrates WebTextEdit control with a Default Custom button and returns a message.</para>
		/// <code lang="C#">
		///void Page_Load(object sender, EventArgs e)
		///{			
		///	//Set the Client Side Events for the control.
		///		this._WebTextEdit1.ClientSideEvents.CustomButtonPress = "CustomButtonPressHandler(oEdit,buttonName)";
		///  }
		/// &lt;SCRIPT language="Javascript"&gt;
		///function CustomButtonPressHandler( oEdit, buttonName )
		///    {
		///	 if(buttonName=="CustButton_Default")
		///		alert("You clicked "+buttonName+" with the value"+oEdit.getValue() );
		///  }
		/// &lt;/SCRIPT&gt;
		/// </code>
		/// </example>
		[ DefaultValue( "" ), NotifyParentProperty( true ) ]
		[ Infragistics.WebUI.Shared.LocalizedDescription("LD_ClientSideEvents_CustomButtonPress") ]
		[Infragistics.WebUI.Design.ClientSideEventArguments("oEdit, text, oEvent")]
		[ Editor(editorName, typeof(System.Drawing.Design.UITypeEditor)) ]
		public string CustomButtonPress
		{
			get
			{
				object obj = ViewState[CustomButtonPressID];
				return obj is string ? (string)obj : string.Empty;
			}
			set
			{
				SetVal( CustomButtonPressID, value );
			}
		}

		/// <summary>
		/// Javascript fragment, called when a key goes down in the WebTextEdit.
		/// </summary>
		/// <remarks>
		/// <para>The WebTextEdit.text property allows for text with full formatting applied to be returned as a client side event.</para>
		/// <note><see cref="Infragistics.WebUI.WebDataInput.WebTextEdit.KeySettings">KeySettings</see> are ignored so you can process any keys.</note>
		/// </remarks>
		[ DefaultValue( "" ), NotifyParentProperty( true ) ]
		[ Infragistics.WebUI.Shared.LocalizedDescription("LD_ClientSideEvents_KeyDown") ]
		[Infragistics.WebUI.Design.ClientSideEventArguments("oEdit, keyCode, oEvent")]
		[ Editor(editorName, typeof(System.Drawing.Design.UITypeEditor)) ]
		public string KeyDown
		{
			get
			{
				object obj = ViewState[KeyDownID];
				return obj is string ? (string)obj : string.Empty;
			}
			set
			{
				SetVal( KeyDownID, value );
			}
		}

		/// <summary>
		/// Javascript fragment, called after a key successfully clears the masked input in the WebTextEdit, including keydown event if it's handled in masked input.
		/// </summary>
		/// <remarks>
		/// <note>The WebTextEdit.text property allows for text with full formatting applied to be returned as a client side event</note></remarks>
		/// <example>
		/// <para><para>The following code example demonstrates how to use KeyPress event to handle the client side event when user presses on a particular key.</para>
		///  <I>All you need to do to use the KeyPress behavior is to follow the steps in the code provided in the example.</I></para>
		///  <para>All you need to do to program KeyPress behavior is to use the code provided in the example along with the KeyPress Property of ClientSideEvent Class.</para>
		///  <code lang="C#">
		///void Page_Load(object sender, System.EventArgs e)
		///{ 
		/// // Set the Client Side Events for the control.
		///		this.WebTextEdit1.ClientSideEvents.KeyPress="KeyPressed(oEdit,keyCode,keyChar,modifiersInt,controlKeyDown,altKeyDown,shiftKeyDown)";
		///} 
		///
		/// &lt;SCRIPT language=Javascript&gt;
		///function KeyPressed(oEdit,keyCode,keyChar,modifiersInt,controlKeyDown,altKeyDown,shiftKeyDown)
		///{
		///	if(controlKeyDown==true)
		///		alert("Controlkey was pressed");
		///	else if(altKeyDown==true)
		///		alert("Alt Key was pressed");
		///	else if(shiftKeyDown==true)
		///		alert("Shift Key was pressed");
		///	else
		///		alert("Please press a valid key");
		///  }
		/// &lt;/SCRIPT&gt;		
		///</code>
		/// </example>
		[ DefaultValue( "" ), NotifyParentProperty( true ) ]
		[ Infragistics.WebUI.Shared.LocalizedDescription("LD_ClientSideEvents_KeyPress") ]
		[Infragistics.WebUI.Design.ClientSideEventArguments("oEdit, keyCode, oEvent")]
		[ Editor(editorName, typeof(System.Drawing.Design.UITypeEditor)) ]
		public string KeyPress
		{
			get
			{
				object obj = ViewState[KeyPressID];
				return obj is string ? (string)obj : string.Empty;
			}
			set
			{
				SetVal( KeyPressID, value );
			}
		}

		/// <summary>
		/// Gets or sets Javascript fragment, called when the editor receives focus.
		/// </summary>
		/// <remarks><para>The WebTextEdit.text property allows for text with full formatting applied when Focus Client side returns WebTextEdit.text object.</para></remarks>
		/// <example> 
		/// <para>The following example uses focus and blur client side events to show the difference between the WebTextEdit.value property and WebTextEdit.text property.</para>
		/// <para>The WebTextEdit.value property shows the unformatted value. The WebTextEdit.text property shows the formatted value.</para>
		///<para> For example: In the ModifyMaskShow example, the value (without the prompt) is 333 with the text of &lt;123&gt;333.</para>
		/// <para><para>All you need to do to program Focus behavior is to use the code provided in the example along with the Focus Property of ClientSideEvent Class.</para>
		/// <I>The code snippet refers to the following properties for creating a WebTextEdit control:</I></para>
		///	<code lang="C#">
		///void Page_Load(object sender, EventArgs e)
		///{
		/// // Set the Client Side Events for the control.
		/// 	this._WebTextEdit1.ClientSideEvents.Focus = "show(oEdit,sText,type)";
		///}
		/// &lt;SCRIPT language="javascript"&gt;
		///	function show(oEvent,text,type)
		///		{
		///			alert(oEvent.getValue());	
		///		}
		/// 
		///		WebTextEdit1.ClientSideEvents.value="onblur='show( this, this.value );'";
		/// 
		///		&lt;/SCRIPT&gt;		
		///	</code>
		/// </example>
		[ DefaultValue( "" ), NotifyParentProperty( true ) ]
		[ Infragistics.WebUI.Shared.LocalizedDescription("LD_ClientSideEvents_Focus") ]
		[Infragistics.WebUI.Design.ClientSideEventArguments("oEdit, text, oEvent")]
		[ Editor(editorName, typeof(System.Drawing.Design.UITypeEditor)) ]
		public string Focus
		{
			get
			{
				object obj = ViewState[FocusID];
				return obj is string ? (string)obj : string.Empty;
			}
			set
			{
				SetVal( FocusID, value );
			}
		}

		/// <summary>
		/// Gets or sets Javascript fragment, called when the editor loses focus.
		/// </summary>
		/// <remarks><para>The WebTextEdit.text property allows for text with full formatting applied when Focus Client side returns WebTextEdit.text object.</para></remarks>
		/// <example> 
		/// <para>The following example uses focus and blur client side events to show the difference between the WebTextEdit.value property and WebTextEdit.text property.</para>
		/// <para>The WebTextEdit.value property shows the unformatted value. The WebTextEdit.text property shows the formatted value.</para> 
		///<para> For example: In the ModifyMaskShow example, the value (without the prompt) is 333 with the text of &lt;123&gt;333.</para>
		/// <para><para>All you need to do to program Blur behavior is to use the code provided in the following example along with the Blur Property of ClientSideEvent Class.</para>
		/// <I>The code snippet refers to the following properties for creating a WebTextEdit control:</I></para>
		/// <para>This code example demonstrates WebTextEdit control and returns a message if the user clicks OK.</para>
		///	<code lang="C#">
		///void Page_Load(object sender, EventArgs e) 
		///{			
		///// Set the Client Side Events for the control.
		///			this._WebTextEdit1.ClientSideEvents.Blur = "show(oEdit,sText,type)";
		///}
		/// 
		/// &lt;SCRIPT language="javascript"&gt;
		///	function show(oEvent,text,type)
		///		{
		///			alert(oEvent.getText());	
		///		}
		/// 
		///
		///			WebTextEdit1.ClientSideEvents.value="onblur='show( this, this.value );'";
		/// &lt;/SCRIPT&gt;
        /// </code>
		/// </example>
		[ DefaultValue( "" ), NotifyParentProperty( true ) ]
		[ Infragistics.WebUI.Shared.LocalizedDescription("LD_ClientSideEvents_Blur") ]
		[Infragistics.WebUI.Design.ClientSideEventArguments("oEdit, text, oEvent")]
		[ Editor(editorName, typeof(System.Drawing.Design.UITypeEditor)) ]
		public string Blur
		{
			get
			{
				object obj = ViewState[BlurID];
				return obj is string ? (string)obj : string.Empty;
			}
			set
			{
				SetVal( BlurID, value );
			}
		}

		/// <summary>
		/// Gets or sets Javascript fragment, called when the value is spun.
		/// </summary>
		/// <remarks><para>Spin leverages up/down arrows to alter the value of the number being spun. 
		/// The object you are spin on controls the spin animation. 
		/// To achieve rapid animation and still avoid the vestiges of infinite timers you can add interval attributes to make this control responsive.</para></remarks>
		/// <example>
		/// <para>The following code example demonstrates how to use Spin event to animate control, when "spin" event occurs on the control.</para>
		/// <para>All you need to do to program Spin behavior is to use the code provided in the example along with the Spin Property of ClientSideEvent Class.</para>
		/// <code lang="C#">
		///void Page_Load(object sender, System.EventArgs e)
		///	{
		///		// Type your initialization code here...
		///		this.WebTextEdit2.ClientSideEvents.Spin="handle_spin(oEdit,delta,oEvent)";
		///	}
		/// &lt;script&gt;
		///var iCountUp = 0;
		///var iCountDown = 0;
		///
		///function handle_spin(oEdit, delta, oEvent)
		///	{
		///		if(delta>0)
		///		{
		///			iCountDown = 0;
		///			UpCount();
		///		}
		///		else
		///		{
		///			iCountUp = 0;
		///			DownCount();
		///		}
		///	}
		///
		///function UpCount()
		///	{
		///		iCountUp++;
		///		if(iCountUp%10 == 0)
		///		{
		///		
		///		var num, num2;
		///		num2 = iCountUp/10;
		///		num=Math.floor(num2);
		///		
		///		
		///		var clocktext, clocktext2;
		///		clocktext = WebTextEdit1.getText();
		///		initialValue = clocktext-'0';
		///		clocktext2 = initialValue + num;
		///
		///		clocktext = clocktext2.toString();
		///
		///		WebTextEdit1.setValue(clocktext);
		///		if( clocktext < '10' )
		///				WebTextEdit1.setText("0"+clocktext);
		///		}
		///stopwatch = window.setTimeout("UpCount()", 100);
		///}
		///
		///
		///function DownCount()
		///	{
		///		iCountDown++;
		///		if(iCountDown%10 == 0)
		///		{
		///		
		///		var num, num2;
		///		num2 = iCountDown/10;
		///		num=Math.floor(num2);
		///		
		///		
		///		var clocktext, clocktext1, clocktext2;
		///		clocktext = WebTextEdit1.getText();
		///		initialValue = clocktext-'0';
		///		clocktext2 = initialValue - num;
		///				
		///		clocktext = clocktext2.toString();
		///
		///		if(clocktext == '0')
		///			stopK();
		///
		///		WebTextEdit1.setValue(clocktext);
		///		if( clocktext < '10' )
		///				WebTextEdit1.setText("0"+clocktext);
		///		}
		///stopwatch = window.setTimeout("DownCount()", 100);
		///}
		///
		///
		/// &lt;/script&gt;
		/// </code>
		/// </example>
		[ DefaultValue( "" ), NotifyParentProperty( true ) ]
		[ Infragistics.WebUI.Shared.LocalizedDescription("LD_ClientSideEvents_Spin") ]
		[Infragistics.WebUI.Design.ClientSideEventArguments("oEdit, delta, oEvent")]
		[ Editor(editorName, typeof(System.Drawing.Design.UITypeEditor)) ]
		public string Spin
		{
			get
			{
				object obj = ViewState[SpinID];
				return obj is string ? (string)obj : string.Empty;
			}
			set
			{
				SetVal( SpinID, value );
			}
		}

		/// <summary>
		/// Javascript fragment, called when the mouse button goes down in the Editor.
		/// </summary>
		/// <remarks><para>The WebTextEdit.text property allows for text with full formatting applied when MouseDown Client side returns WebTextEdit.text object.</para></remarks>
		/// <example>
		/// <para>The code snippet illustrates the Mouse down event of the control when the user clicks on the control and gets the text of the WebTextEdit.</para>
		/// <para>All you need to do to program MouseDown behavior is to use the code provided in the example along with the MouseDown Property of ClientSideEvent Class.</para>
		/// <code lang="C#">
		///void Page_Load(object sender, System.EventArgs e)
		///{
		/// // Set the Client Side Events for the control.
		///	this.WebTextEdit1.ClientSideEvents.MouseDown = "MouseDown_Handler(oEdit, text )";
		///	}
		/// &lt;/script&gt;
		/// &lt;Script language="javascript"&gt;
		/// function MouseDown_Handler(oEdit, text)
		///	{
		///   		var mtext = oEdit.getText();
		///   		alert("Mouse button down "+ mtext);
		///    }
		///&lt;/script&gt;
		/// </code>
		/// </example>
		[ DefaultValue( "" ), NotifyParentProperty( true ) ]
		[ Infragistics.WebUI.Shared.LocalizedDescription("LD_ClientSideEvents_MouseDown") ]
		[Infragistics.WebUI.Design.ClientSideEventArguments("oEdit, text, oEvent")]
		[ Editor(editorName, typeof(System.Drawing.Design.UITypeEditor)) ]
		public string MouseDown
		{
			get
			{
				object obj = ViewState[MouseDownID];
				return obj is string ? (string)obj : string.Empty;
			}
			set
			{
				SetVal( MouseDownID, value );
			}
		}

		/// <summary>
		/// Javascript fragment, called when the mouse button goes up in the Editor.
		/// </summary>
		/// <remarks><para>The WebTextEdit.text property allows for text with full formatting applied when MouseUp Client side returns WebTextEdit.text object.</para></remarks>
		/// <example><para>The code snippet illustrates the Mouse up event of the control when the user clicks on the control and gets the text of the WebTextEdit.</para>
		/// <para>All you need to do to program MouseUp behavior is to use the code provided in the example along with the MouseUp (Client) Property of ClientSideEvent Class.</para>
		/// <I>The code snippet refers to the following properties for creating a WebTextEdit control:</I></para>
		///	<code lang="C#">
		///void Page_Load(object sender, System.EventArgs e)
		///{
		/// // Set the Client Side Events for the control.
		///		this.WebTextEdit1.ClientSideEvents.MouseUp = "MouseUp_Handler(oEdit, text )";
		///} 
		/// &lt;/script&gt;
		/// &lt;Script language="javascript"&gt;
		/// function MouseUp_Handler(oEdit, text)
		///	{
		///   		var mtext = oEdit.getText();
		///   		alert("Mouse button up - "+ mtext);
		///    }   
		/// &lt;/script&gt;
		/// </code>
		/// </example>
		[ DefaultValue( "" ), NotifyParentProperty( true ) ]
		[ Infragistics.WebUI.Shared.LocalizedDescription("LD_ClientSideEvents_MouseUp") ]
		[Infragistics.WebUI.Design.ClientSideEventArguments("oEdit, text, oEvent")]
		[ Editor(editorName, typeof(System.Drawing.Design.UITypeEditor)) ]
		public string MouseUp
		{
			get
			{
				object obj = ViewState[MouseUpID];
				return obj is string ? (string)obj : string.Empty;
			}
			set
			{
				SetVal( MouseUpID, value );
			}
		}

		/// <summary>
		/// Gets or sets Javascript fragment, called when the mouse moves around in the WebTextEdit.
		/// </summary>
		/// <remarks><para>The WebTextEdit.text property allows for text with full formatting applied when MouseMove Client side returns WebTextEdit.text object.</para></remarks>
		/// <example>
		/// <para>The following code example illustrates MouseMove event of the masked input control with text as F3 when the user clicks on the control.</para>
		/// <para>All you need to do to program MouseMove behavior is to use the code provided in the example along with the MouseMove Property of ClientSideEvent Class.</para>
		/// <I>The code snippet refers to the following properties for creating a WebTextEdit control:</I>
		///	<code lang="C#">
		///void Page_Load(object sender, System.EventArgs e)
		///{
		/// // Set the Client Side Events for the control.
		///		this.WebTextEdit1.ClientSideEvents.MouseMove = "MouseMove_Handler(oEdit, text )";
		///}
		/// 
		///	&lt;/script&gt;
		///	&lt;Script language="Javascript"&gt;
		/// 
		///function MouseMove_Handler(oEdit, text)
		///	{
		///   		var mtext = oEdit.getText();
		///   		window.status="Status Changed"+mtext;
		///    }
		///	&lt;/script&gt;		///
		/// </code>
		/// </example>
		[ DefaultValue( "" ), NotifyParentProperty( true ) ]
		[ Infragistics.WebUI.Shared.LocalizedDescription("LD_ClientSideEvents_MouseMove") ]
		[Infragistics.WebUI.Design.ClientSideEventArguments("oEdit, text, oEvent")]
		[ Editor(editorName, typeof(System.Drawing.Design.UITypeEditor)) ]
		public string MouseMove
		{
			get
			{
				object obj = ViewState[MouseMoveID];
				return obj is string ? (string)obj : string.Empty;
			}
			set
			{
				SetVal( MouseMoveID, value );
			}
		}

		/// <summary>
		/// Gets or sets Javascript fragment, called when the mouse leaves the WebTextEdit.
		/// </summary>
		/// <remarks><para>The WebTextEdit.text property allows for text with full formatting applied when MouseOut Client side returns WebTextEdit.text object.</para></remarks>
		/// <example>
		/// <para>The code snippet illustrates mouse out event of the control when the user Hovers out from the control and gets the text of the WebTextEdit</para>
		/// <para><para>All you need to do to program MouseOut behavior is to use the code provided in the example along with the MouseOut Property of ClientSideEvent Class.</para>
		/// <I>The code snippet refers to the following properties for creating a WebTextEdit control:</I></para>
		///	<code lang="C#">
		///void Page_Load(object sender, System.EventArgs e)
		///	{
		/// // Set the Client Side Events for the control.
		///		this.WebTextEdit1.ClientSideEvents.MouseOut = "MouseOut_Handler(oEdit, text )";
		///	}
		/// &lt;/script&gt;
		/// &lt;Script language="javascript"&gt;
		/// function MouseOut_Handler(oEdit, text)
		///	{
		///   		var mtext = oEdit.getText();
		///   		alert("Mouse out -"+ mtext );
		///	}
		/// &lt;/script&gt;
		/// </code>
		/// </example>
		[ DefaultValue( "" ), NotifyParentProperty( true ) ]
		[ Infragistics.WebUI.Shared.LocalizedDescription("LD_ClientSideEvents_MouseOut") ]
		[Infragistics.WebUI.Design.ClientSideEventArguments("oEdit, text, oEvent")]
		[ Editor(editorName, typeof(System.Drawing.Design.UITypeEditor)) ]
		public string MouseOut
		{
			get
			{
				object obj = ViewState[MouseOutID];
				return obj is string ? (string)obj : string.Empty;
			}
			set
			{
				SetVal( MouseOutID, value );
			}
		}


		// private methods

		private void SetVal( string id, string val )
		{
			// Null is stored as it is. Assigning null to a StateBag entry removes it, and the
			// getter then reads it as empty.
			if ( val != null )
			{
				val = val.Trim();
				int i = val.Length;
				// Strips trailing commas and spaces, but index 0 is never tested. For example,
				// "f(a),, " becomes "f(a)" after the trim and the loop, while a lone "," stays
				// ",".
				while ( ( i = i - 1 ) > 0 && ( val[i] == ',' || val[i] == ' ' ) )					// i is local
					val = val.Substring( 0, i );
			}

			// This writes to the bag even when it is empty and not tracked. Tracking decides
			// whether the change is saved with page state.
			ViewState[id] = val;
		}

		/// <summary>
		/// Returns the custom designer text for an instance of the object.
		/// </summary>
		public override string ToString()
		{
			// Designer text is empty when there are no handlers or the resource is missing. A
			// missing resource is swallowed, so the property grid never throws here.
			string text = string.Empty;
			if ( HasData() )
				try{ text = SR.GetString("ToString_HasData"); }
				catch ( System.Resources.MissingManifestResourceException ){}
			return text;
		}

		/// <summary>
		/// Resets all client side events to default values and clears view state content for this object.
		/// </summary>
		public void Reset()
		{
			// The bag is cleared rather than dropped, so tracking set on it earlier still applies
			// to later writes. If no bag exists yet, nothing is created.
			if ( viewState != null )
				viewState.Clear();
		}

		/// <summary>
		/// True only when at least one handler is non-empty. An empty bag, or one holding only
		/// empty values, gives false.
		/// </summary>
		internal bool HasData()
		{
			// Checked first because reading the properties goes through ViewState, which would
			// otherwise create a bag on an instance that has none.
			if ( ! IsDataPossible( this ) )
				return false;

			return Initialize.Length > 0 ||
				InvalidValue.Length > 0 ||
				TextChanged.Length > 0 ||
				ValueChange.Length > 0 ||
				CustomButtonPress.Length > 0 ||
				KeyDown.Length > 0 ||
				Blur.Length > 0 ||
				Focus.Length > 0 || 
				KeyPress.Length > 0 ||
				Spin.Length > 0 ||
				MouseDown.Length > 0 ||
				MouseMove.Length > 0 ||
				MouseOut.Length > 0 ||
				MouseUp.Length > 0;
		}

		/// <summary>
		/// Copies client side events from provided object.
		/// </summary>
		/// <param name="evts">Source object.</param>
		public void Copy( ClientSideEvents evts )
		{
			// When the source has no stored data this returns without touching the target, so
			// handlers already set on the target are kept rather than cleared.
			if ( ! IsDataPossible( evts ) )
				return ;
			// Each assignment passes through SetVal again, so copied text is normalized the same
			// way as text set directly.
			Initialize = evts.Initialize;
			InvalidValue = evts.InvalidValue;
			TextChanged = evts.TextChanged;
			ValueChange = evts.ValueChange;
			CustomButtonPress = evts.CustomButtonPress;
			KeyPress = evts.KeyPress;
			KeyDown = evts.KeyDown;
			Blur = evts.Blur;
			Focus = evts.Focus;
			Spin = evts.Spin;
			MouseDown = evts.MouseDown;
			MouseMove = evts.MouseMove;
			MouseOut = evts.MouseOut;
			MouseUp = evts.MouseUp;
		}

		/// <summary>
		/// Reads the field directly, not the property, so the check never allocates a StateBag as a
		/// side effect.
		/// </summary>
		internal static bool IsDataPossible( ClientSideEvents evts )
		{
			// Count > 0 only shows that some key exists. A stored empty string still counts, so
			// HasData goes on to test the lengths.
			return evts != null && evts.viewState != null && evts.viewState.Count > 0;
		}

		// properties

		internal StateBag ViewState
		{
			get
			{
				if ( viewState == null )
				{
					// The bag is built with ignoreCase false, so the single-letter keys are
					// case-sensitive.
					viewState = new StateBag( false );
					// A bag created after tracking began has to be told to track too. Without
					// this, values set from then on would not be saved.
					if ( isTrackingViewState )
						( ( IStateManager )viewState ).TrackViewState();
				}

				return viewState;
			}
		}

		// interface

		bool IStateManager.IsTrackingViewState
		{
			get
			{
				return isTrackingViewState;
			}
		}
		
		/// <summary>
		/// Restore state from previously saved state, implemented by IStateManager.
		/// </summary>
		/// <param name="savedState">An Object that represents the state to be restored.</param>
		void IStateManager.LoadViewState( object savedState )
		{
			( ( IStateManager ) ViewState ).LoadViewState( savedState );
		}

		/// <summary>
		/// Save the state of the current view, implemented by IStateManager.
		/// </summary>
		/// <returns>The Object that contains the view state of the server control.</returns>
		object IStateManager.SaveViewState()
		{
			// Returns null when no value was ever stored, so nothing is added to page state for an
			// untouched instance.
			if ( viewState != null )
				return ( ( IStateManager ) viewState ).SaveViewState();
			return null;
		}
		
		/// <summary>
		/// Track view state, implemented by IStateManager.
		/// </summary>
		void IStateManager.TrackViewState()
		{
			// Repeat calls do nothing, so an already tracking bag is not tracked a second time.
			if ( isTrackingViewState )
				return ;
			
			isTrackingViewState = true;
			
			// If no bag exists yet, the ViewState getter applies tracking when it later creates
			// one.
			if ( viewState != null )
				( ( IStateManager ) viewState ).TrackViewState();
		}

	}	//ClientSideEvent class
}
