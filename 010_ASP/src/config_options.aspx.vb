' Displays and edits the settings in config/spamcenter.config under the application directory:
' scheduled timings, notifications, error reporting, Active Directory options, the Exchange pickup
' folder and the language list. On the first request, Page_Load fills control captions from the
' WebAdmin resources, then LoadSettings reads each config item into its control. Postbacks skip
' both steps so the user's edits survive. btnSave_Click1 opens the same file, writes the control
' values back, saves, and re-applies the enable rules that LoadSettings set.
Imports System.Globalization
Imports System.IO

Imports Welrarel.SpamCenter.Common

Public Class config_options
    Inherits BasePage
    Implements System.Web.SessionState.IRequiresSessionState


    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Loading only on the first request matters: reloading on postback would overwrite the
        ' posted control values before btnSave_Click1 reads them.
        If Not IsPostBack Then
            Me.HelpButton.Attributes.Add("onClick", "showHelp('help/options.aspx'); return false;")
            LoadResources()
            LoadSettings()
        End If
    End Sub

    ''' <summary>
    ''' Sets captions only; the fixed indexes rely on the markup declaring four tabs and three radio
    ''' items in this order.
    ''' </summary>
    Sub LoadResources()
        ' Tabs
        TabStrip1.Tabs(0).Text = Resources.WebAdmin.SCOptions_ScheduledOperations
        TabStrip1.Tabs(1).Text = Resources.WebAdmin.ProductName
        TabStrip1.Tabs(2).Text = Resources.WebAdmin.SCOptions_ActiveDirectory
        TabStrip1.Tabs(3).Text = Resources.WebAdmin.SCOptions_Exchange

        ' Page Title
        Page.Title = Resources.PageTitles.TitlePrefix & Resources.WebAdmin.SCOptions_PageTitle ' Page title
        PageTitle.Text = Resources.WebAdmin.SCOptions_PageTitle ' Page "title"
        lblIntroduction.Text = Resources.WebAdmin.SCOptions_Introduction ' Describes the page

        ' tab 1 (Scheduled Operations)
        boxScheduled.Text = Resources.WebAdmin.SCOptions_ScheduledOperations

        lblDeleteTime.Text = Resources.WebAdmin.SCOptions_DeleteTime & ":"
        lblNotificationTime.Text = Resources.WebAdmin.SCOptions_NotificationTime & ":"
        chkNotifications.Text = Resources.WebAdmin.Notifications_Enabled
        ' tab 2 ()
        boxSpamCenter.Text = Resources.WebAdmin.ProductName

        chkSendErrors.Text = Resources.WebAdmin.SCOptions_SendErrors
        lblLanguages.Text = Resources.WebAdmin.SCOptions_Languages & ":"
        ' tab 3 ()
        boxADSettings.Text = Resources.WebAdmin.SCOptions_ActiveDirectory

        rdoADOptions.Items(0).Text = Resources.WebAdmin.SCOptions_ADOption1
        rdoADOptions.Items(1).Text = Resources.WebAdmin.SCOptions_ADOption2
        rdoADOptions.Items(2).Text = Resources.WebAdmin.SCOptions_ADOpotion3

        lblDefaultADDomain.Text = Resources.WebAdmin.SCOptions_DefaultADName & ":"
        lblDefaultOu.Text = Resources.WebAdmin.Options_DefaultOu & ":"
        ' tab 4 ()
        boxExchange.Text = Resources.WebAdmin.SCOptions_Exchange

        lblExchangePickup.Text = Resources.WebAdmin.SCOptions_ExchangePickup & ":"
        ' Button
        btnSave.Text = Resources.WebAdmin.Save
    End Sub

    Sub LoadSettings()
        ' Settings are read key by key through Item(name).Value, the same path the save handler
        ' writes through.
        Dim objConfig As New ConfigEditor(IO.Path.Combine(AppDir, "config", "spamcenter.config"))
        ' Get a list of languages (subdirectories)
        Dim strLanguages() As String = Directory.GetDirectories(IO.Path.Combine(AppDir, "bin"))
        ' English is listed first, ahead of any entry derived from a folder.
        Dim info As CultureInfo = CultureInfo.GetCultureInfo("en")
        lslLanguages.Items.Add(info.DisplayName)
        For Each language As String In strLanguages
            ' Reduces the full path to the folder name, so a path ending in bin\de gives "de",
            ' which is then used as a culture name; folders whose name contains "database" are
            ' skipped.
            language = IO.Path.GetFileName(language)
            If language.IndexOf("database") = -1 Then
                info = CultureInfo.GetCultureInfo(language)
                lslLanguages.Items.Add(info.DisplayName)
            End If
        Next

        txtDefaultADDomain.Text = objConfig.Item("DefaultDomain").Value
        txtDeleteTime.Text = objConfig.Item("DeleteTime").Value
        txtNotificationTime.Text = objConfig.Item("NotifyTime").Value
        txtExchangePickup.Text = objConfig.Item("PickupDir").Value

        ' The save handler stores this as "True" or "False" through ToString, which CBool reads
        ' back.
        chkNotifications.Checked = CBool(objConfig.Item("Notifications").Value)
        ' The notification time is editable only while notifications are turned on.
        If Not chkNotifications.Checked Then
            Me.txtNotificationTime.Enabled = False
        Else
            Me.txtNotificationTime.Enabled = True
        End If

        ' Clearing first leaves only the item matching the stored value selected.
        rdoADOptions.ClearSelection()
        rdoADOptions.Items.FindByValue(objConfig.Item("ShowADAuth").Value).Selected = True
        txtDefaultOu.Text = objConfig.Item("DefaultOu").Value

        chkSendErrors.Checked = CBool(objConfig.Item("SendErrors").Value)

        ' The default OU and domain fields stay editable only when ShowADAuth is "always",
        ' compared in lower case, so "Always" also keeps them enabled.
        If objConfig.Item("ShowADAuth").Value.ToLower <> "always" Then
            txtDefaultOu.Enabled = False
            txtDefaultADDomain.Enabled = False
        End If

    End Sub


    Protected Sub btnSave_Click1(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Results.Visible = True
        Results.Text = Resources.WebAdmin.SystemSettings_Saved


        Dim objConfig As New ConfigEditor(IO.Path.Combine(AppDir, "config", "spamcenter.config"))

        ' Booleans are written with ToString, giving "True" or "False" to match the CBool reads in
        ' LoadSettings.
        objConfig.Item("SendErrors").Value = chkSendErrors.Checked.ToString
        objConfig.Item("PickupDir").Value = txtExchangePickup.Text

        objConfig.Item("ShowADAuth").Value = rdoADOptions.SelectedItem.Value

        objConfig.Item("DefaultDomain").Value = txtDefaultADDomain.Text

        objConfig.Item("NotifyTime").Value = txtNotificationTime.Text
        objConfig.Item("Notifications").Value = chkNotifications.Checked.ToString
        objConfig.Item("DeleteTime").Value = txtDeleteTime.Text

        objConfig.Item("DefaultOu").Value = txtDefaultOu.Text
        ' LogToWeb takes the same checkbox as SendErrors, so each save gives both keys the same
        ' value.
        objConfig.Item("LogToWeb").Value = chkSendErrors.Checked.ToString

        objConfig.Save()

        ' LoadSettings does not run on postback, so the enable rules are re-applied here from the
        ' submitted choices.
        If rdoADOptions.SelectedItem.Value.ToLower <> "always" Then
            txtDefaultOu.Enabled = False
            txtDefaultADDomain.Enabled = False
        Else
            txtDefaultOu.Enabled = True
            txtDefaultADDomain.Enabled = True
        End If

        If Not chkNotifications.Checked Then
            Me.txtNotificationTime.Enabled = False
        Else
            Me.txtNotificationTime.Enabled = True
        End If
    End Sub
End Class
