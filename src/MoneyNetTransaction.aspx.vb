' Shows a user's accounts and, on request, loads transaction records from the MoneyNetClient
' service, filtered by an optional date range. On the first request BindAccountGrid fills the
' account grid. uxShow_Click builds a filter text through GenerateXMLForFilter, calls the service
' and binds the result to uxMNTrView. The returned DataSet is kept in ViewState under "TrDetails",
' so paging can rebind without calling the service again. checked_changed stores the selected
' account's id and org id in ViewState and clears the transaction grid.
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Text
Imports Pelravia.Framework
Imports System.Web.SessionState
Imports MelleLio.WsHelpDesk.Proxy

Public Class MoneyNetTransaction
    Inherits System.Web.UI.Page
    Implements IRequiresSessionState

    Protected WithEvents uxAccoutDetailsGrid As Global.System.Web.UI.WebControls.GridView
    Protected WithEvents uxfromDate As Global.ASP.usercontrols_tssipldatepicker_ascx
    Protected WithEvents uxToDate As Global.ASP.usercontrols_tssipldatepicker_ascx
    Protected WithEvents uxShow As Global.System.Web.UI.WebControls.Button
    Protected WithEvents uxMNTrView As Global.System.Web.UI.WebControls.GridView

#Region "event handlers"

    Private Sub uxShow_Click(sender As Object, e As EventArgs) Handles uxShow.Click
        Try

            ' Hides the master page's message board first, so an earlier message is not left
            ' showing.
            Page.Master.FindControl("uxMessageBoardDiv").Visible = False
            Dim result As DataSet
            Dim proxy As New MelleLio.WsHelpDesk.Proxy.MoneyNetClient()
            result = Nothing
            ' On success the proxy is closed; on any failure it is aborted and the exception
            ' rethrown, so the outer handler shows its message.
            Try
                result = proxy.LoadMoneyNetTransaction(SessionHelper.User.UserId, Me.GenerateXMLForFilter().ToString())
                proxy.Close()
            Catch
                proxy.Abort()
                Throw
            End Try
            ' Only a first table with rows is bound. An empty result clears both the grid and the
            ' stored copy, so later paging binds nothing.
            If result.Tables.Count > 0 AndAlso result.Tables(0).Rows.Count > 0 Then
                uxMNTrView.DataSource = result
                uxMNTrView.DataBind()
                ' Keeps the result so uxMNTrView_PageIndexChanging can rebind it on later
                ' postbacks.
                ViewState("TrDetails") = result
            Else
                MessageBox.Show("Record Not Exists.", MessageBox.eMessageType.Error)
                uxMNTrView.DataSource = Nothing
                uxMNTrView.DataBind()
                ViewState("TrDetails") = Nothing
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, MessageBox.eMessageType.Error)

        End Try
    End Sub

#End Region

#Region "private methods"

    Private Function GenerateXMLForFilter() As StringBuilder 'For Filter control
        Try
            Dim resultXML As New StringBuilder()

            If Not String.IsNullOrEmpty(uxfromDate.Text) Then
                resultXML.AppendFormat("@p_fromDate : {0} |", CType(uxfromDate.Text, Date).ToShortDateString())
            End If
            If Not String.IsNullOrEmpty(uxToDate.Text) Then
                ' The order check runs only when both dates are filled. Equal dates pass, because
                ' Compare returns 0.
                If Not String.IsNullOrEmpty(uxfromDate.Text) AndAlso Date.Compare(CType(uxfromDate.Text, Date), CType(uxToDate.Text, Date)) > 0 Then
                    Throw New ApplicationException("From date should be less than to date.")
                End If
                resultXML.AppendFormat("@p_toDate : {0} ", CType(uxToDate.Text, Date).ToShortDateString())
            End If

            Return resultXML
        Catch ex As Exception
            Throw ex
        End Try
    End Function
#End Region

    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            Return CType(Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
        Get
            Return CType(Context.ApplicationInstance, Global.ASP.global_asax)
        End Get
    End Property

    Private Sub MoneyNetTransaction_Init(sender As Object, e As EventArgs) Handles Me.Init
        Try
            ' Caches the page on the server and keeps it out of the browser history.
            Response.Cache.SetCacheability(HttpCacheability.Server)
            Response.Cache.SetAllowResponseInBrowserHistory(False)

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub MoneyNetTransaction_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The account grid is bound only on the first request. Postbacks reuse the rows the grid
        ' restored itself.
        If Not IsPostBack Then BindAccountGrid()
    End Sub

    Public Sub BindAccountGrid()
        Dim proxy As New MelleLio.WsHelpDesk.Proxy.AuthenticationClient()
        Dim result As DataSet
        result = proxy.GetHdAccountsAndMenus(SessionHelper.User.UserId, CInt(Session("ParentLoginId")))
        proxy.Close()
        uxAccoutDetailsGrid.DataSource = result.Tables("Account")
        uxAccoutDetailsGrid.DataBind()
        ' Hides the grid's container when the service returns no accounts.
        uxAccoutDetailsGrid.Parent.Visible = uxAccoutDetailsGrid.Rows.Count > 0
    End Sub

    ''' <summary>
    ''' Walks every row. For each checked radio button it clears the transaction grid and stores
    ''' AccountId and OrgID, so with several checked the last one wins. Any failure redirects to the
    ''' error page and ends the response.
    ''' </summary>
    Public Sub checked_changed()
        Try
            Page.Master.FindControl("uxMessageBoardDiv").Visible = False
            Dim vprow As Integer

            Dim radio As RadioButton

            Dim vraccount As HiddenField
            Dim vpintOrgid As Integer


            For vprow = 0 To uxAccoutDetailsGrid.Rows.Count - 1


                radio = CType(uxAccoutDetailsGrid.Rows(vprow).Cells(0).FindControl("uxselectrdo"), RadioButton)

                vraccount = CType(uxAccoutDetailsGrid.Rows(vprow).Cells(0).FindControl("hidgridaccountId"), HiddenField)

                ' Needs OrgElementId among the grid's data keys, or the lookup throws and the
                ' catch redirects.
                vpintOrgid = Convert.ToInt32(uxAccoutDetailsGrid.DataKeys(vprow)("OrgElementId"))

                If radio.Checked = True Then
                    uxMNTrView.DataSource = Nothing
                    uxMNTrView.DataBind()

                    ViewState.Add("AccountId", vraccount.Value)

                    ViewState.Add("OrgID", CLng(vpintOrgid))

                End If

            Next

        Catch ex As Exception

            Response.Redirect("~/Error.aspx?id=" + Server.UrlEncode("Error from -> pr_b_AccountMNIDetails") + "", True)

        End Try
    End Sub

    Private Sub uxMNTrView_PageIndexChanging(sender As Object, e As Web.UI.WebControls.GridViewPageEventArgs) Handles uxMNTrView.PageIndexChanging
        Try
            ' Rebinds from the stored DataSet. If none is stored, the grid binds to Nothing and
            ' shows no rows.
            uxMNTrView.PageIndex = e.NewPageIndex
            uxMNTrView.DataSource = ViewState("TrDetails")
            uxMNTrView.DataBind()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

End Class
