Namespace ASP
    ''' <summary>
    ''' Master page class for ~/HelpDesk.master: the document around every help-desk page, with the
    ''' server head, the server form, the message board and the CPH_HelpDesk placeholder.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class helpdesk_master
        Inherits Global.HelpDesk

        <DebuggerNonUserCode()>
        Public Sub New()
            Me.AppRelativeVirtualPath = "~/HelpDesk.master"
            ' A content page may fill only the placeholders listed here.
            Me.ContentPlaceHolders.Add("cph_helpdesk")
        End Sub

        ''' <summary>
        ''' The head takes the page's title, and the theme adds its stylesheet links to it.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As HtmlHead
            Dim head As New HtmlHead("head")
            Dim parser As IParserAccessor = head
            parser.AddParsedSubObject(New HtmlTitle())
            Return head
        End Function

        ''' <summary>
        ''' The board stays hidden until MessageBox.Show writes a message into it.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControluxMessageBoardDiv() As HtmlGenericControl
            Dim board As New HtmlGenericControl("div")
            uxMessageBoardDiv = board
            board.TemplateControl = Me
            board.ID = "uxMessageBoardDiv"
            board.Visible = False
            Return board
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlCPH_HelpDesk() As ContentPlaceHolder
            Dim holder As New ContentPlaceHolder()
            CPH_HelpDesk = holder
            holder.ID = "CPH_HelpDesk"
            ' The content page's template for this placeholder is built inside it.
            If ContentTemplates IsNot Nothing AndAlso ContentTemplates("CPH_HelpDesk") IsNot Nothing Then
                CType(ContentTemplates("CPH_HelpDesk"), ITemplate).InstantiateIn(holder)
            End If
            Return holder
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlform1() As HtmlForm
            Dim form As New HtmlForm()
            form.ID = "form1"
            Dim parser As IParserAccessor = form
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            parser.AddParsedSubObject(__BuildControluxMessageBoardDiv())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            parser.AddParsedSubObject(__BuildControlCPH_HelpDesk())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            Return form
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(__ctrl As helpdesk_master)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl("<!DOCTYPE html>" & vbCrLf & "<html>" & vbCrLf))
            parser.AddParsedSubObject(__BuildControl__control2())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<body>" & vbCrLf))
            parser.AddParsedSubObject(__BuildControlform1())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            __BuildControlTree(Me)
        End Sub
    End Class
End Namespace
