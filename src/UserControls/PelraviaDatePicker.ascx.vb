Namespace Pelravia.UserControls
    ''' <summary>
    ''' A text box for a date. The page reads what the user typed through Text.
    ''' </summary>
    Public Class PelraviaDatePicker
        Inherits System.Web.UI.UserControl

        Protected WithEvents uxDate As Global.System.Web.UI.WebControls.TextBox

        ''' <summary>
        ''' What the user typed; on a postback the text box has loaded it from the form.
        ''' </summary>
        Public ReadOnly Property Text() As String
            Get
                Return uxDate.Text
            End Get
        End Property

        Public Property Width() As Unit
            Get
                Return uxDate.Width
            End Get
            Set(value As Unit)
                uxDate.Width = value
            End Set
        End Property

    End Class
End Namespace
