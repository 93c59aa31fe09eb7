Imports ComponentArt.Web.UI

''' <summary>
''' Managed Mailboxes: who manages which mailbox of the site, and removing such a relationship.
''' </summary>
Partial Public Class admin_managed
    Inherits BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected WithEvents Admin1 As ASP.controls_admin_ascx
    Protected WithEvents PageTitle As System.Web.UI.WebControls.Literal
    Protected WithEvents Ctl_sites1 As ASP.controls_ctl_sites_ascx
    Protected WithEvents HelpButton As System.Web.UI.WebControls.ImageButton
    Protected WithEvents Grid1 As Grid
    Protected WithEvents Callback1 As CallBack
    Protected WithEvents ActionTemplate As ClientTemplate
    Protected WithEvents SenderTemplate As ClientTemplate
    Protected WithEvents OwnerTemplate As ClientTemplate
    Protected WithEvents MailboxIconTemplate As ClientTemplate
    Protected WithEvents LoadingFeedbackTemplate As ClientTemplate
    Protected WithEvents SliderTemplate As ClientTemplate

End Class
