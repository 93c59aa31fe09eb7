Option Strict On
Option Explicit On

Imports System

Namespace Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
     System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Class Menus
        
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
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Resources.Menus", GetType(Menus).Assembly)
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
        
        Public Shared ReadOnly Property AddSenderBlockedSenderList() As String
            Get
                Return ResourceManager.GetString("AddSenderBlockedSenderList", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property AddSenderSafeSenderList() As String
            Get
                Return ResourceManager.GetString("AddSenderSafeSenderList", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property AddSendersDomainSafeSender() As String
            Get
                Return ResourceManager.GetString("AddSendersDomainSafeSender", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property AdminHome() As String
            Get
                Return ResourceManager.GetString("AdminHome", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Agents() As String
            Get
                Return ResourceManager.GetString("Agents", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property AgentStatus() As String
            Get
                Return ResourceManager.GetString("AgentStatus", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Blocked() As String
            Get
                Return ResourceManager.GetString("Blocked", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Browse() As String
            Get
                Return ResourceManager.GetString("Browse", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Catalog() As String
            Get
                Return ResourceManager.GetString("Catalog", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ChangePass() As String
            Get
                Return ResourceManager.GetString("ChangePass", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ChooseReport() As String
            Get
                Return ResourceManager.GetString("ChooseReport", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ClosedWebParts() As String
            Get
                Return ResourceManager.GetString("ClosedWebParts", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property CloseWindow() As String
            Get
                Return ResourceManager.GetString("CloseWindow", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property CreateAccount() As String
            Get
                Return ResourceManager.GetString("CreateAccount", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Design() As String
            Get
                Return ResourceManager.GetString("Design", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Edit() As String
            Get
                Return ResourceManager.GetString("Edit", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ExcludeMailboxes() As String
            Get
                Return ResourceManager.GetString("ExcludeMailboxes", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property File() As String
            Get
                Return ResourceManager.GetString("File", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Help() As String
            Get
                Return ResourceManager.GetString("Help", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property JunkEmail() As String
            Get
                Return ResourceManager.GetString("JunkEmail", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Lists() As String
            Get
                Return ResourceManager.GetString("Lists", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Login() As String
            Get
                Return ResourceManager.GetString("Login", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Logins() As String
            Get
                Return ResourceManager.GetString("Logins", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Logout() As String
            Get
                Return ResourceManager.GetString("Logout", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ManageAdminsitrators() As String
            Get
                Return ResourceManager.GetString("ManageAdminsitrators", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ManagedMailboxes() As String
            Get
                Return ResourceManager.GetString("ManagedMailboxes", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ManageOtherMailbox() As String
            Get
                Return ResourceManager.GetString("ManageOtherMailbox", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ManageReviewers() As String
            Get
                Return ResourceManager.GetString("ManageReviewers", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ManageSettingsAdmins() As String
            Get
                Return ResourceManager.GetString("ManageSettingsAdmins", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ManageSites() As String
            Get
                Return ResourceManager.GetString("ManageSites", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ManageSystemSettings() As String
            Get
                Return ResourceManager.GetString("ManageSystemSettings", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MyAdminToday() As String
            Get
                Return ResourceManager.GetString("MyAdminToday", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MyBlockedLists() As String
            Get
                Return ResourceManager.GetString("MyBlockedLists", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MySafeLists() As String
            Get
                Return ResourceManager.GetString("MySafeLists", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MySpamCenterToday() As String
            Get
                Return ResourceManager.GetString("MySpamCenterToday", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MyStatistics() As String
            Get
                Return ResourceManager.GetString("MyStatistics", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property NavAdminWeb() As String
            Get
                Return ResourceManager.GetString("NavAdminWeb", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Navigate() As String
            Get
                Return ResourceManager.GetString("Navigate", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property NavSystemSettings() As String
            Get
                Return ResourceManager.GetString("NavSystemSettings", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property NavUserWeb() As String
            Get
                Return ResourceManager.GetString("NavUserWeb", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Options() As String
            Get
                Return ResourceManager.GetString("Options", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property OverallStatistics() As String
            Get
                Return ResourceManager.GetString("OverallStatistics", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Released() As String
            Get
                Return ResourceManager.GetString("Released", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Report() As String
            Get
                Return ResourceManager.GetString("Report", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Reports() As String
            Get
                Return ResourceManager.GetString("Reports", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property RetrievePassword() As String
            Get
                Return ResourceManager.GetString("RetrievePassword", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Security() As String
            Get
                Return ResourceManager.GetString("Security", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property SetOptions() As String
            Get
                Return ResourceManager.GetString("SetOptions", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property SettingsHome() As String
            Get
                Return ResourceManager.GetString("SettingsHome", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ShowHelp() As String
            Get
                Return ResourceManager.GetString("ShowHelp", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property SiteBlockedLists() As String
            Get
                Return ResourceManager.GetString("SiteBlockedLists", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property SiteOptions() As String
            Get
                Return ResourceManager.GetString("SiteOptions", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Sites() As String
            Get
                Return ResourceManager.GetString("Sites", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property SiteSafeLists() As String
            Get
                Return ResourceManager.GetString("SiteSafeLists", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property SpamCenter() As String
            Get
                Return ResourceManager.GetString("SpamCenter", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property SpamCenterActivity() As String
            Get
                Return ResourceManager.GetString("SpamCenterActivity", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property SpamCenterLicenses() As String
            Get
                Return ResourceManager.GetString("SpamCenterLicenses", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property SpamCenterSettings() As String
            Get
                Return ResourceManager.GetString("SpamCenterSettings", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property SystemLists() As String
            Get
                Return ResourceManager.GetString("SystemLists", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property SystemSettings() As String
            Get
                Return ResourceManager.GetString("SystemSettings", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property TopQuarantines() As String
            Get
                Return ResourceManager.GetString("TopQuarantines", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property TopReceivers() As String
            Get
                Return ResourceManager.GetString("TopReceivers", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property TopSenders() As String
            Get
                Return ResourceManager.GetString("TopSenders", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property TopSendingDomains() As String
            Get
                Return ResourceManager.GetString("TopSendingDomains", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ViewAllBlockedMail() As String
            Get
                Return ResourceManager.GetString("ViewAllBlockedMail", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ViewBlockedMail() As String
            Get
                Return ResourceManager.GetString("ViewBlockedMail", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ViewMailboxes() As String
            Get
                Return ResourceManager.GetString("ViewMailboxes", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ViewReports() As String
            Get
                Return ResourceManager.GetString("ViewReports", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property WebParts() As String
            Get
                Return ResourceManager.GetString("WebParts", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Welcome() As String
            Get
                Return ResourceManager.GetString("Welcome", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
