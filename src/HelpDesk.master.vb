''' <summary>
''' Master page base class; helpdesk_master assigns both fields while it builds its control tree.
''' </summary>
Public Class HelpDesk
    Inherits System.Web.UI.MasterPage

    ''' <summary>
    ''' MessageBox.Show finds this board by its ID through FindControl, not through this field.
    ''' </summary>
    Protected WithEvents uxMessageBoardDiv As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents CPH_HelpDesk As Global.System.Web.UI.WebControls.ContentPlaceHolder

End Class
