' Builds the control tree for the international wire transfer history page. The page has a hidden
' account-details panel holding a paged accounts grid (each row has a radio button, the account id
' and balance links), two date pickers, a display button and a paged transactions grid. The
' constructor fills shared state once: the string resource and the file dependency list.
' FrameworkInitialize then points the page at that resource, builds the tree into the master
' page's CPH_HelpDesk placeholder and registers the dependencies. A custom render method writes
' static markup and a RadioCheck client script around the five content controls, picking each
' control by its position.
Imports System.Globalization
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls
Imports System.Drawing

Namespace ASP
    ''' <summary>
    ''' The page class derives from MoneyNetTransaction, which supplies the uxAccoutDetailsGrid,
    ''' uxfromDate, uxToDate, uxShow and uxMNTrView fields assigned below and the checked_changed
    ''' handler wired to each row's radio button.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class moneynettransaction_aspx
        Inherits Global.MoneyNetTransaction

        ''' <summary>
        ''' Shared across every instance in the application domain; once True, later constructors
        ''' skip reading the resource and rebuilding the dependency list.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Holds the page's string resource; FrameworkInitialize passes it to
        ''' SetStringResourcePointer so __RenderContent1 can write slices of it by offset and
        ''' length.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Wrapped list of the markup, code and user-control files the page depends on, registered
        ''' on each instance in FrameworkInitialize.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            ' Set before the shared setup so the page knows its own virtual path when resources
            ' and dependencies are resolved.
            Me.AppRelativeVirtualPath = "~/MoneyNetTransaction.aspx"
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                ' Twelve entries, indexes 0 through 11; the array bound is the highest index, not
                ' the count.
                Dim dependencies(11) As String
                dependencies(0) = "~/UserControls/VerticalMenu.ascx"
                dependencies(1) = "~/MoneyNetTransaction.aspx"
                dependencies(2) = "~/HelpDesk.master"
                dependencies(3) = "~/UserControls/HorizontalMenu.ascx"
                dependencies(4) = "~/UserControls/HorizontalMenu.ascx.vb"
                dependencies(5) = "~/UserControls/VerticalMenu.ascx.vb"
                dependencies(6) = "~/UserControls/PELRAVIADatePicker.ascx.vb"
                dependencies(7) = "~/UserControls/ui_Print.ascx.vb"
                dependencies(8) = "~/UserControls/ui_Print.ascx"
                dependencies(9) = "~/MoneyNetTransaction.aspx.vb"
                dependencies(10) = "~/UserControls/PelraviaDatePicker.ascx"
                dependencies(11) = "~/HelpDesk.master.vb"
                __fileDependencies = GetWrappedFileDependencies(dependencies)
                ' Set last, so the flag only turns True after both shared fields hold values.
                __initialized = True
            End If
            ' Runs on every construction, not just the first, so each request to this page gets
            ' the long script timeout.
            Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' Returning False turns off name-based wiring of page events, so handlers such as the
        ''' radio button's CheckedChanged must be attached explicitly with AddHandler, as the
        ''' builders below do.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
            Get
                Return False
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As RadioButton
            Dim selectRadio As New RadioButton()
            selectRadio.TemplateControl = Me
            selectRadio.ApplyStyleSheetSkin(Me)
            selectRadio.ID = "uxselectrdo"
            selectRadio.AutoPostBack = True
            ' IAttributeAccessor writes the pair straight into the rendered tag's attributes;
            ' RadioCheck receives the clicked input element as its argument.
            CType(selectRadio, IAttributeAccessor).SetAttribute("onclick", "RadioCheck(this);")
            AddHandler selectRadio.CheckedChanged, AddressOf checked_changed
            Return selectRadio
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As HiddenField
            Dim hidden As New HiddenField()
            hidden.TemplateControl = Me
            hidden.ID = "hidgridaccountId"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control7
            Return hidden
        End Function

        ''' <summary>
        ''' Runs as each row's hidden field binds. Me.Eval reads AccountId from the data item
        ''' currently being bound. Convert.ToString turns Nothing or DBNull into an empty string, so
        ''' rows without an id get an empty value instead of an error.
        ''' </summary>
        Public Sub __DataBinding__control7(sender As Object, e As EventArgs)
            Dim container As IDataItemContainer
            Dim hidden As HiddenField = CType(sender, HiddenField)
            container = CType(hidden.BindingContainer, IDataItemContainer)
            hidden.Value = Convert.ToString(Me.Eval("AccountId"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control5(__ctrl As Control)
            Dim selectRadio As RadioButton
            Dim hidden As HiddenField
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            selectRadio = __BuildControl__control6()
            parser.AddParsedSubObject(selectRadio)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            hidden = __BuildControl__control7()
            parser.AddParsedSubObject(hidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control8(__ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Center
            __ctrl.CssClass = ".selnora-th"
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control5), Nothing)
            __BuildControl__control8(field.HeaderStyle)
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control10(__ctrl As TableItemStyle)
            __ctrl.CssClass = ".selnora-th"
            __ctrl.HorizontalAlign = HorizontalAlign.Left
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control11(__ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As BoundField
            Dim field As New BoundField()
            field.HeaderText = "Account Number"
            field.DataField = "FullAccountNumber"
            __BuildControl__control10(field.HeaderStyle)
            __BuildControl__control11(field.ItemStyle)
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control13(__ctrl As TableItemStyle)
            __ctrl.CssClass = ".selnora-th"
            __ctrl.HorizontalAlign = HorizontalAlign.Left
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As BoundField
            Dim field As New BoundField()
            field.HeaderText = "Account Type"
            field.DataField = "AccountType"
            __BuildControl__control13(field.HeaderStyle)
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control15(__ctrl As TableItemStyle)
            __ctrl.CssClass = ".selnora-th"
            __ctrl.HorizontalAlign = HorizontalAlign.Left
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As BoundField
            Dim field As New BoundField()
            field.HeaderText = "Branch Name"
            field.DataField = "BranchName"
            __BuildControl__control15(field.HeaderStyle)
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control18() As LinkButton
            Dim link As New LinkButton()
            link.TemplateControl = Me
            link.ApplyStyleSheetSkin(Me)
            link.ID = "uxShowBalance"
            CType(link, IAttributeAccessor).SetAttribute("AutoPostBack", "true")
            link.Text = "Show Balance"
            ' Both balance links carry the "Edit" command name, so the grid raises the same
            ' command for either one. A handler has to look at the source control or its ID to
            ' tell show from hide.
            link.CommandName = "Edit"
            link.CausesValidation = False
            Return link
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control19() As HiddenField
            Dim hidden As New HiddenField()
            hidden.TemplateControl = Me
            hidden.ID = "hdBalance"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control19
            Return hidden
        End Function

        ''' <summary>
        ''' Same pattern as the account id field: copies the row's Balance into the hidden field as
        ''' a current-culture string, or an empty string when it is Nothing or DBNull.
        ''' </summary>
        Public Sub __DataBinding__control19(sender As Object, e As EventArgs)
            Dim container As IDataItemContainer
            Dim hidden As HiddenField = CType(sender, HiddenField)
            container = CType(hidden.BindingContainer, IDataItemContainer)
            hidden.Value = Convert.ToString(Me.Eval("Balance"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control20() As LinkButton
            Dim link As New LinkButton()
            link.TemplateControl = Me
            link.ApplyStyleSheetSkin(Me)
            link.ID = "uxHideBalance"
            CType(link, IAttributeAccessor).SetAttribute("AutoPostBack", "true")
            link.Text = "Hide Balance"
            link.CommandName = "Edit"
            ' Starts hidden, so each row first offers only "Show Balance". Switching which link
            ' shows is left to server code on postback.
            link.Visible = False
            link.CausesValidation = False
            Return link
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control17(__ctrl As Control)
            Dim showLink As LinkButton
            Dim balanceHidden As HiddenField
            Dim hideLink As LinkButton
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            showLink = __BuildControl__control18()
            parser.AddParsedSubObject(showLink)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            balanceHidden = __BuildControl__control19()
            parser.AddParsedSubObject(balanceHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            hideLink = __BuildControl__control20()
            parser.AddParsedSubObject(hideLink)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control21(__ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.CssClass = ".selnora-th"
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control17), Nothing)
            field.HeaderText = "Balance"
            ' The whole balance column starts invisible, so the grid shows no Balance column until
            ' server code sets this field's Visible to True.
            field.Visible = False
            __BuildControl__control21(field.HeaderStyle)
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control3(__ctrl As DataControlFieldCollection)
            Dim selectField As TemplateField = __BuildControl__control4()
            ' Adding order sets column order left to right: selection, account number, account
            ' type, branch, balance.
            __ctrl.Add(selectField)
            Dim accountNumberField As BoundField = __BuildControl__control9()
            __ctrl.Add(accountNumberField)
            Dim accountTypeField As BoundField = __BuildControl__control12()
            __ctrl.Add(accountTypeField)
            Dim branchField As BoundField = __BuildControl__control14()
            __ctrl.Add(branchField)
            Dim balanceField As TemplateField = __BuildControl__control16()
            __ctrl.Add(balanceField)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControluxAccoutDetailsGrid() As GridView
            Dim grid As New GridView()
            ' Assigned before any other setting, so the base-class field points at this grid once
            ' the tree is built. __RenderContent1 reads its ClientID.
            uxAccoutDetailsGrid = grid
            grid.ApplyStyleSheetSkin(Me)
            grid.ID = "uxAccoutDetailsGrid"
            grid.Width = New Unit(100.0, UnitType.Percentage)
            grid.AutoGenerateColumns = False
            ' Five rows per page; paging itself needs a page-index handler outside this class.
            grid.PageSize = 5
            ' Makes the grid keep each row's OrgElementId in DataKeys. The bound data must contain
            ' that column, or binding fails.
            grid.DataKeyNames = New String() {"OrgElementId"}
            grid.AllowPaging = True
            CType(grid, IAttributeAccessor).SetAttribute("AutoPostBack", "true")
            __BuildControl__control3(grid.Columns)
            Return grid
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As HtmlGenericControl
            Dim panel As New HtmlGenericControl("div")
            panel.TemplateControl = Me
            CType(panel, IAttributeAccessor).SetAttribute("class", "main-form")
            ' The panel and everything in it start hidden. A hidden control renders nothing, so
            ' the accounts grid and its radios only reach the browser after server code shows the
            ' panel.
            panel.Visible = False
            Dim grid As GridView
            Dim parser As IParserAccessor = panel
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        <fieldset>" & vbCrLf & "            " & vbCrLf & "            <legend>Account Statement Details</legend>" & vbCrLf & vbCrLf & "            <div class=""row"">" & vbCrLf & "                <div class=""col-xs-12"">" & vbCrLf & "                    "))
            grid = __BuildControluxAccoutDetailsGrid()
            parser.AddParsedSubObject(grid)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </div>" & vbCrLf & "            </div>" & vbCrLf & vbCrLf & vbCrLf & "        </fieldset>" & vbCrLf & vbCrLf & "    "))
            Return panel
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControluxfromDate() As usercontrols_tssipldatepicker_ascx
            Dim picker As New usercontrols_tssipldatepicker_ascx()
            uxfromDate = picker
            picker.InitializeAsUserControl(Me.Page)
            picker.ID = "uxfromDate"
            picker.Width = 250
            Return picker
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControluxToDate() As usercontrols_tssipldatepicker_ascx
            Dim picker As New usercontrols_tssipldatepicker_ascx()
            uxToDate = picker
            picker.InitializeAsUserControl(Me.Page)
            picker.ID = "uxToDate"
            picker.Width = 250
            Return picker
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControluxShow() As Button
            ' The button that starts the search. It has no Click handler wired here, so its action
            ' lies with the base class or its own event wiring.
            Dim showButton As New Button()
            uxShow = showButton
            showButton.TemplateControl = Me
            showButton.ApplyStyleSheetSkin(Me)
            showButton.ID = "uxShow"
            showButton.CssClass = "btn btn-default"
            showButton.Text = "Disply"
            showButton.Visible = True
            Return showButton
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control24(__ctrl As TableItemStyle)
            __ctrl.CssClass = "grid-1"
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control25(__ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.Wrap = False
            __ctrl.Width = New Unit(50.0, UnitType.Pixel)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control23() As BoundField
            Dim field As New BoundField()
            field.HeaderText = "Wire Transfer Transaction ID"
            field.DataField = "moneynet_transaction_id"
            __BuildControl__control24(field.HeaderStyle)
            __BuildControl__control25(field.ItemStyle)
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control27(__ctrl As TableItemStyle)
            __ctrl.CssClass = "grid-1"
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control28(__ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.Wrap = False
            __ctrl.Width = New Unit(100.0, UnitType.Pixel)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control26() As BoundField
            Dim field As New BoundField()
            field.HeaderText = "Client Transaction Id"
            field.DataField = "client_transaction_id"
            __BuildControl__control27(field.HeaderStyle)
            __BuildControl__control28(field.ItemStyle)
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control30(__ctrl As TableItemStyle)
            __ctrl.CssClass = "grid-1"
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control31(__ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.Wrap = False
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control29() As BoundField
            Dim field As New BoundField()
            field.HeaderText = "Created On"
            field.DataField = "mniDate"
            __BuildControl__control30(field.HeaderStyle)
            __BuildControl__control31(field.ItemStyle)
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control33(__ctrl As TableItemStyle)
            __ctrl.CssClass = "grid-1"
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control34(__ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.Wrap = False
            __ctrl.Width = New Unit(100.0, UnitType.Pixel)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control32() As BoundField
            Dim field As New BoundField()
            field.HeaderText = "Account Number"
            field.DataField = "accountnumberfordisplay"
            __BuildControl__control33(field.HeaderStyle)
            __BuildControl__control34(field.ItemStyle)
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control36(__ctrl As TableItemStyle)
            __ctrl.CssClass = "grid-1"
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control37(__ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Right
            __ctrl.Wrap = False
            __ctrl.ForeColor = Color.Red
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control35() As BoundField
            Dim field As New BoundField()
            field.HeaderText = "Amount"
            field.DataField = "to_amount"
            field.DataFormatString = "{0:#0.00}"
            __BuildControl__control36(field.HeaderStyle)
            __BuildControl__control37(field.ItemStyle)
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control39(__ctrl As TableItemStyle)
            __ctrl.CssClass = "grid-1"
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control40(__ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.Wrap = False
            __ctrl.Width = New Unit(100.0, UnitType.Pixel)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control38() As BoundField
            Dim field As New BoundField()
            field.HeaderText = "Currency"
            field.DataField = "to_currency"
            __BuildControl__control39(field.HeaderStyle)
            __BuildControl__control40(field.ItemStyle)
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control42(__ctrl As TableItemStyle)
            __ctrl.CssClass = "grid-1"
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control43(__ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.Wrap = True
            __ctrl.Width = New Unit(150.0, UnitType.Pixel)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control41() As BoundField
            Dim field As New BoundField()
            field.HeaderText = "Receiver Name"
            field.DataField = "receiver_name"
            field.ItemStyle.Wrap = True
            __BuildControl__control42(field.HeaderStyle)
            __BuildControl__control43(field.ItemStyle)
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control45(__ctrl As TableItemStyle)
            __ctrl.CssClass = "grid-1"
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control46(__ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.Wrap = True
            __ctrl.Width = New Unit(150.0, UnitType.Pixel)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control44() As BoundField
            Dim field As New BoundField()
            field.HeaderText = "Status"
            field.DataField = "TransStatus"
            field.ItemStyle.Wrap = True
            __BuildControl__control45(field.HeaderStyle)
            __BuildControl__control46(field.ItemStyle)
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control22(__ctrl As DataControlFieldCollection)
            Dim transactionIdField As BoundField = __BuildControl__control23()
            __ctrl.Add(transactionIdField)
            Dim clientIdField As BoundField = __BuildControl__control26()
            __ctrl.Add(clientIdField)
            Dim createdOnField As BoundField = __BuildControl__control29()
            __ctrl.Add(createdOnField)
            Dim accountField As BoundField = __BuildControl__control32()
            __ctrl.Add(accountField)
            Dim amountField As BoundField = __BuildControl__control35()
            __ctrl.Add(amountField)
            Dim currencyField As BoundField = __BuildControl__control38()
            __ctrl.Add(currencyField)
            Dim receiverField As BoundField = __BuildControl__control41()
            __ctrl.Add(receiverField)
            Dim statusField As BoundField = __BuildControl__control44()
            __ctrl.Add(statusField)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControluxMNTrView() As GridView
            Dim grid As New GridView()
            uxMNTrView = grid
            grid.TemplateControl = Me
            grid.ApplyStyleSheetSkin(Me)
            grid.ID = "uxMNTrView"
            grid.Width = New Unit(100.0, UnitType.Percentage)
            grid.AutoGenerateColumns = False
            grid.PageSize = 10
            grid.AllowPaging = True
            grid.HeaderStyle.BackColor = Color.FromArgb(201, 230, 250)
            grid.HeaderStyle.ForeColor = Color.FromArgb(39, 80, 148)
            grid.Font.Size = New FontUnit(New Unit(14.0, UnitType.Pixel))
            grid.HeaderStyle.BorderColor = Color.FromArgb(153, 191, 231)
            grid.HeaderStyle.BorderStyle = BorderStyle.Solid
            grid.HeaderStyle.BorderWidth = New Unit(1.0, UnitType.Pixel)
            grid.HeaderStyle.HorizontalAlign = HorizontalAlign.Center
            __BuildControl__control22(grid.Columns)
            Return grid
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(__ctrl As Control)
            Dim detailsPanel As HtmlGenericControl = __BuildControl__control2()
            Dim fromDate, toDate As usercontrols_tssipldatepicker_ascx
            Dim showButton As Button
            Dim transactionsGrid As GridView
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(detailsPanel)
            fromDate = __BuildControluxfromDate()
            parser.AddParsedSubObject(fromDate)
            toDate = __BuildControluxToDate()
            parser.AddParsedSubObject(toDate)
            showButton = __BuildControluxShow()
            parser.AddParsedSubObject(showButton)
            transactionsGrid = __BuildControluxMNTrView()
            parser.AddParsedSubObject(transactionsGrid)
            ' Replaces normal child rendering with __RenderContent1, so the children appear only
            ' where that method calls RenderControl on them.
            __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderContent1))
        End Sub

        ''' <summary>
        ''' Writes the content area. The script is opened with the accounts grid's ClientID so
        ''' RadioCheck finds the rendered grid. The rest of the static markup comes from three
        ''' resource slices and inline strings, with each child control written at a fixed position.
        ''' </summary>
        Private Sub __RenderContent1(__w As HtmlTextWriter, parameterContainer As Control)
            __w.Write(vbCrLf & "    <script type=""text/javascript"">" & vbCrLf & "        function RadioCheck(rb) {" & vbCrLf & "            var gv = document.getElementById(""")
            __w.Write(uxAccoutDetailsGrid.ClientID)
            ' The resource slices run back to back: offset 0 with length 439 ends at 439, the next
            ' slice of 452 ends at 891, and the last starts at 891. Changing one length shifts
            ' every slice after it.
            Me.WriteUTF8ResourceString(__w, 0, 439, True)
            ' Index 0 is the details panel; when it is hidden, nothing is written at this spot.
            parameterContainer.Controls(0).RenderControl(__w)
            Me.WriteUTF8ResourceString(__w, 439, 452, True)
            parameterContainer.Controls(1).RenderControl(__w)
            __w.Write(vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""bold"" style=""text-align: left; width: 150px"">To Date :</td>" & vbCrLf & "                    <td style=""text-align: left; width: 300px"">" & vbCrLf & "                        ")
            parameterContainer.Controls(2).RenderControl(__w)
            __w.Write(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & vbCrLf & "                <tr class=""bg1"">" & vbCrLf & "                    <td style=""text-align: right;"" colspan=""4"">" & vbCrLf & "                        ")
            parameterContainer.Controls(3).RenderControl(__w)
            Me.WriteUTF8ResourceString(__w, 891, 289, True)
            parameterContainer.Controls(4).RenderControl(__w)
            __w.Write(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                </table>" & vbCrLf & "               " & vbCrLf & vbCrLf & "        </fieldset>" & vbCrLf & "    </div>" & vbCrLf & vbCrLf)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(__ctrl As moneynettransaction_aspx)
            __ctrl.Title = "International Wire Transfer Transactions History"
            __ctrl.MasterPageFile = "~/HelpDesk.master"
            __ctrl.Theme = "bank_theme1"
            InitializeCulture()
            AddContentTemplate("CPH_HelpDesk", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' Must run before the tree is built and rendered so WriteUTF8ResourceString reads from
            ' the shared resource loaded in the constructor.
            Me.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            ' Registers the shared file list so a change to any listed file invalidates this
            ' compiled page.
            AddWrappedFileDependencies(__fileDependencies)
            ' Turns on request validation, so form, query string and cookie values are checked
            ' when first read. Markup-like input then raises a validation exception.
            Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -842190554
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(context As HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
