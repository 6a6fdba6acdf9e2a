Namespace ASP
    ''' <summary>
    ''' User control class for ~/UserControls/PelraviaDatePicker.ascx. The page creates it with New
    ''' and calls InitializeAsUserControl, which runs FrameworkInitialize and so builds the text box.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class usercontrols_tssipldatepicker_ascx
        Inherits Global.Pelravia.UserControls.PelraviaDatePicker

        <DebuggerNonUserCode()>
        Public Sub New()
            Me.AppRelativeVirtualPath = "~/UserControls/PelraviaDatePicker.ascx"
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControluxDate() As TextBox
            Dim box As New TextBox()
            uxDate = box
            box.TemplateControl = Me
            box.ID = "uxDate"
            Return box
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(__ctrl As usercontrols_tssipldatepicker_ascx)
            Dim box As TextBox = __BuildControluxDate()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(box)
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            __BuildControlTree(Me)
        End Sub
    End Class
End Namespace
