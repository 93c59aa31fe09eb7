Option Strict On
Option Explicit On

Imports System

Namespace Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
     System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Class Tooltips
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Friend Sub New()
            MyBase.New
        End Sub
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Resources.Tooltips", GetType(Tooltips).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Public Shared ReadOnly Property options_tt_delete() As String
            Get
                Return ResourceManager.GetString("options_tt_delete", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property options_tt_firstname() As String
            Get
                Return ResourceManager.GetString("options_tt_firstname", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property options_tt_grid() As String
            Get
                Return ResourceManager.GetString("options_tt_grid", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property options_tt_language() As String
            Get
                Return ResourceManager.GetString("options_tt_language", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property options_tt_lastname() As String
            Get
                Return ResourceManager.GetString("options_tt_lastname", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property options_tt_notification() As String
            Get
                Return ResourceManager.GetString("options_tt_notification", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property options_tt_scl() As String
            Get
                Return ResourceManager.GetString("options_tt_scl", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
