' Stand-in for the client of the help-desk web service, whose server can't be had here: the proxy
' classes with the two methods that the page calls, doing the service's work on the data file that
' the web.config setting "HelpDesk.DataFile" names (stubs/HelpDeskData.xml, relative to the site).
' They open no channel, so their Close and Abort have nothing to release.
Imports System.Web.Configuration

Namespace MelleLio.WsHelpDesk.Proxy

    Public MustInherit Class ServiceClient

        Public Sub Close()
        End Sub

        Public Sub Abort()
        End Sub

    End Class

    Public Class AuthenticationClient
        Inherits ServiceClient

        ''' <summary>
        ''' The user's accounts in the table "Account".
        ''' </summary>
        Public Function GetHdAccountsAndMenus(userId As Integer, parentLoginId As Integer) As DataSet
            Dim accounts As New DataTable("Account")
            accounts.Columns.Add("OrgElementId", GetType(Integer))
            accounts.Columns.Add("AccountId", GetType(Integer))
            accounts.Columns.Add("FullAccountNumber")
            accounts.Columns.Add("AccountType")
            accounts.Columns.Add("BranchName")
            accounts.Columns.Add("Balance", GetType(Decimal))
            Return HelpDeskData.Read(accounts, userId, Function(row) True)
        End Function

    End Class

    Public Class MoneyNetClient
        Inherits ServiceClient

        ''' <summary>
        ''' The user's wire transfers whose date falls within the filter's dates. The filter reads
        ''' "@p_fromDate : date |@p_toDate : date ", each part optional, in the current culture.
        ''' </summary>
        Public Function LoadMoneyNetTransaction(userId As Integer, filter As String) As DataSet
            Dim fromDate As Date = Date.MinValue
            Dim toDate As Date = Date.MaxValue
            For Each part As String In filter.Split("|"c)
                Dim pair As String() = part.Split(":"c)
                If pair(0).Trim() = "@p_fromDate" Then fromDate = Date.Parse(pair(1))
                If pair(0).Trim() = "@p_toDate" Then toDate = Date.Parse(pair(1))
            Next
            Dim transfers As New DataTable("MoneyNetTransaction")
            transfers.Columns.Add("moneynet_transaction_id", GetType(Integer))
            transfers.Columns.Add("client_transaction_id")
            transfers.Columns.Add("mniDate", GetType(Date))
            transfers.Columns.Add("accountnumberfordisplay")
            transfers.Columns.Add("to_amount", GetType(Decimal))
            transfers.Columns.Add("to_currency")
            transfers.Columns.Add("receiver_name")
            transfers.Columns.Add("TransStatus")
            Return HelpDeskData.Read(transfers, userId, Function(row) row("mniDate") >= fromDate AndAlso row("mniDate") <= toDate)
        End Function

    End Class

    Friend Module HelpDeskData

        ''' <summary>
        ''' Fills the table from the data file's elements of its name, each row's columns as
        ''' attributes, and keeps the rows of the user that pass the given test.
        ''' </summary>
        Function Read(table As DataTable, userId As Integer, keep As Func(Of DataRow, Boolean)) As DataSet
            Dim data As New DataSet()
            data.Tables.Add(table)
            table.Columns.Add("UserId", GetType(Integer))
            For Each column As DataColumn In table.Columns
                column.ColumnMapping = MappingType.Attribute
            Next
            data.ReadXml(IO.Path.Combine(HttpRuntime.AppDomainAppPath, WebConfigurationManager.AppSettings("HelpDesk.DataFile")), XmlReadMode.IgnoreSchema)
            For Each row As DataRow In table.Select()
                If row("UserId") <> userId OrElse Not keep(row) Then row.Delete()
            Next
            data.AcceptChanges()
            Return data
        End Function

    End Module
End Namespace
