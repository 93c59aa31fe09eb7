Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("AgentConfig.Resources", GetType(Resources).Assembly)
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
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Friend ReadOnly Property AD_always() As String
            Get
                Return ResourceManager.GetString("AD_always", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AD_choose() As String
            Get
                Return ResourceManager.GetString("AD_choose", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AD_never() As String
            Get
                Return ResourceManager.GetString("AD_never", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Add() As String
            Get
                Return ResourceManager.GetString("Add", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AddDirectories() As String
            Get
                Return ResourceManager.GetString("AddDirectories", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AddDirectoriesBeforeStart() As String
            Get
                Return ResourceManager.GetString("AddDirectoriesBeforeStart", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ADOptions() As String
            Get
                Return ResourceManager.GetString("ADOptions", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AgentStatus() As String
            Get
                Return ResourceManager.GetString("AgentStatus", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Apply() As String
            Get
                Return ResourceManager.GetString("Apply", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AppTitle() As String
            Get
                Return ResourceManager.GetString("AppTitle", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AutodeleteBadmail() As String
            Get
                Return ResourceManager.GetString("AutodeleteBadmail", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Browse() As String
            Get
                Return ResourceManager.GetString("Browse", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Cancel() As String
            Get
                Return ResourceManager.GetString("Cancel", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CheckSettings() As String
            Get
                Return ResourceManager.GetString("CheckSettings", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ChooseExchangePickup() As String
            Get
                Return ResourceManager.GetString("ChooseExchangePickup", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ChooseIMFDirectories() As String
            Get
                Return ResourceManager.GetString("ChooseIMFDirectories", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Cofig_Web() As String
            Get
                Return ResourceManager.GetString("Cofig_Web", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Config_Agent() As String
            Get
                Return ResourceManager.GetString("Config_Agent", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Confirm() As String
            Get
                Return ResourceManager.GetString("Confirm", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Database() As String
            Get
                Return ResourceManager.GetString("Database", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property days() As String
            Get
                Return ResourceManager.GetString("days", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DefaultOU() As String
            Get
                Return ResourceManager.GetString("DefaultOU", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property EditDatabase() As String
            Get
                Return ResourceManager.GetString("EditDatabase", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property High() As String
            Get
                Return ResourceManager.GetString("High", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property LoggingLevel() As String
            Get
                Return ResourceManager.GetString("LoggingLevel", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Low() As String
            Get
                Return ResourceManager.GetString("Low", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property main() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("main", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        Friend ReadOnly Property ManageSettingsAdmins() As String
            Get
                Return ResourceManager.GetString("ManageSettingsAdmins", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MaxDirectories() As String
            Get
                Return ResourceManager.GetString("MaxDirectories", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Normal() As String
            Get
                Return ResourceManager.GetString("Normal", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property OK() As String
            Get
                Return ResourceManager.GetString("OK", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Password() As String
            Get
                Return ResourceManager.GetString("Password", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Remove() As String
            Get
                Return ResourceManager.GetString("Remove", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RemoveUser() As String
            Get
                Return ResourceManager.GetString("RemoveUser", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Server() As String
            Get
                Return ResourceManager.GetString("Server", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ServiceNotFound() As String
            Get
                Return ResourceManager.GetString("ServiceNotFound", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ServicePreStart() As String
            Get
                Return ResourceManager.GetString("ServicePreStart", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Tab_AD() As String
            Get
                Return ResourceManager.GetString("Tab_AD", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Tab_Configuration() As String
            Get
                Return ResourceManager.GetString("Tab_Configuration", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Tab_Database() As String
            Get
                Return ResourceManager.GetString("Tab_Database", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Tab_Directories() As String
            Get
                Return ResourceManager.GetString("Tab_Directories", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Tab_EmailHandling() As String
            Get
                Return ResourceManager.GetString("Tab_EmailHandling", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Tab_General() As String
            Get
                Return ResourceManager.GetString("Tab_General", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property User() As String
            Get
                Return ResourceManager.GetString("User", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
