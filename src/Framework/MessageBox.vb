Namespace Pelravia.Framework
    ''' <summary>
    ''' Shows a message to the user on the current page's message board, the master page's
    ''' uxMessageBoardDiv.
    ''' </summary>
    Public NotInheritable Class MessageBox

        Public Enum eMessageType
            Information
            [Error]
        End Enum

        Public Shared Sub Show(message As String, Optional messageType As eMessageType = eMessageType.Information)
            Dim board As HtmlGenericControl = CType(CType(HttpContext.Current.Handler, Page).Master.FindControl("uxMessageBoardDiv"), HtmlGenericControl)
            board.InnerText = message
            ' The theme styles the board by its class: message-information or message-error.
            board.Attributes("class") = "message-" & messageType.ToString().ToLowerInvariant()
            board.Visible = True
        End Sub

    End Class
End Namespace
