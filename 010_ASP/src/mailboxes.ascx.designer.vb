Partial Public Class controls_mailboxes

    '''<summary>
    '''LoadingFeedbackTemplate control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents LoadingFeedbackTemplate As Global.ComponentArt.Web.UI.ClientTemplate

    '''<summary>
    '''UserIconTemplate control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents UserIconTemplate As Global.ComponentArt.Web.UI.ClientTemplate

    '''<summary>
    '''EditTemplate control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents EditTemplate As Global.ComponentArt.Web.UI.ClientTemplate

    '''<summary>
    '''UserTemplate control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents UserTemplate As Global.ComponentArt.Web.UI.ClientTemplate

    '''<summary>
    '''SliderTemplate control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents SliderTemplate As Global.ComponentArt.Web.UI.ClientTemplate

    '''<summary>
    '''Grid1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Grid1 As Global.ComponentArt.Web.UI.Grid
End Class
