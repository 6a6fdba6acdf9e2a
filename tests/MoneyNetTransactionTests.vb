''' <summary>
''' Uses the served page as a browser does: a GET, then postbacks that carry the page's hidden
''' fields and the session cookie. SITE_URL names the site (test.sh serves it). The site's user is
''' user 1 of stubs/HelpDeskData.xml; NO_ACCOUNTS_SITE_URL names the same site signed in as user 3.
''' </summary>
Public Class MoneyNetTransactionTests

    ''' <summary>
    ''' These tests drive the page over HTTP with one HttpClient whose cookie container keeps the
    ''' session between requests. Open fetches the page, Post sends a postback built from a previous
    ''' response, and Disply fills both date pickers and presses the Show button. TransferIds and
    ''' MessageBoard read results out of the returned HTML. Each postback has to use the text of the
    ''' response before it, because that page's view state holds the cached transfers and the grid's
    ''' state.
    ''' </summary>
    Private Const Field As String = "ctl00$CPH_HelpDesk$"
    Private ReadOnly pageUrl As String = If(Environment.GetEnvironmentVariable("SITE_URL"), "http://127.0.0.1:8080") & "/MoneyNetTransaction.aspx"
    Private ReadOnly browser As New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer()})

    Private Function Open() As String
        Return browser.GetStringAsync(pageUrl).Result
    End Function

    Private Function Post(page As String, fields As Dictionary(Of String, String)) As String
        ' This copies ASP.NET's hidden fields, such as the view state and event validation. TryAdd
        ' lets a field the test already set, such as __EVENTTARGET, win over the page's empty
        ' copy.
        For Each hidden As Match In Regex.Matches(page, "<input type=""hidden"" name=""(__\w+)"" id=""\w+"" value=""([^""]*)""")
            fields.TryAdd(hidden.Groups(1).Value, WebUtility.HtmlDecode(hidden.Groups(2).Value))
        Next
        Dim response = browser.PostAsync(pageUrl, New FormUrlEncodedContent(fields)).Result
        ' A server error fails the test here, not in the later asserts.
        response.EnsureSuccessStatusCode()
        Return response.Content.ReadAsStringAsync().Result
    End Function

    Private Function Disply(page As String, fromDate As String, toDate As String) As String
        ' Names follow the control tree: ctl00 is the master, then the placeholder, the picker and
        ' its inner text box. Sending the button's own value marks it as the button that was
        ' clicked.
        Return Post(page, New Dictionary(Of String, String) From {
            {Field & "uxfromDate$uxDate", fromDate}, {Field & "uxToDate$uxDate", toDate}, {Field & "uxShow", "Disply"}})
    End Function

    ''' <summary>
    ''' The transfer ids in the transfers grid, the first cell of each row.
    ''' </summary>
    Private Shared Function TransferIds(page As String) As String()
        Return Regex.Matches(page, "<td align=""left"" style=""width:50px;white-space:nowrap;"">(\d+)</td>").Select(Function(m) m.Groups(1).Value).ToArray()
    End Function

    Private Shared Function MessageBoard(page As String) As String
        ' A hidden board is not rendered at all, so the group comes back empty.
        Return Regex.Match(page, "<div id=""ctl00_uxMessageBoardDiv""[^>]*>(.*?)</div>").Groups(1).Value
    End Function

    <Fact>
    Public Sub PageOpensInTheMasterPage()
        Dim page = Open()
        Assert.Matches("<head>.*<title>\s*International Wire Transfer Transactions History\s*</title>", page)
        Assert.Contains("App_Themes/bank_theme1/", page)
        Assert.Contains("name=""ctl00$CPH_HelpDesk$uxfromDate$uxDate""", page)
        Assert.Contains("name=""ctl00$CPH_HelpDesk$uxToDate$uxDate""", page)
        Assert.Contains("value=""Disply""", page)
        Assert.Contains("<td colspan=""4"">", page)
        Assert.Empty(TransferIds(page))
        ' The board starts hidden, so no element with its id appears.
        Assert.DoesNotContain("uxMessageBoardDiv", page)
    End Sub

    <Fact>
    Public Sub ListsOnlyTheSignedInUsersAccounts()
        Dim page = Open()
        Assert.Contains("<legend>Account Statement Details</legend>", page)
        Assert.Contains(">0101-2000-1001<", page)
        Assert.Contains(">0101-3000-1002<", page)
        Assert.DoesNotContain("0202-2000-2001", page)
        ' User 3 has no accounts: the page opens with no account list.
        page = New HttpClient().GetStringAsync(If(Environment.GetEnvironmentVariable("NO_ACCOUNTS_SITE_URL"), "http://127.0.0.1:8082") & "/MoneyNetTransaction.aspx").Result
        Assert.Contains("value=""Disply""", page)
        Assert.DoesNotContain("uxselectrdo", page)
    End Sub

    <Fact>
    Public Sub SelectingAnAccountClearsTheTransfers()
        Dim page = Disply(Open(), "2026-11-01", "2026-11-30")
        Assert.NotEmpty(TransferIds(page))
        Dim radio = Field & "uxAccoutDetailsGrid$ctl03$uxselectrdo"
        ' Posting the radio button as __EVENTTARGET imitates its auto-postback.
        page = Post(page, New Dictionary(Of String, String) From {{"__EVENTTARGET", radio}, {radio, "uxselectrdo"}})
        Assert.Empty(TransferIds(page))
        Assert.Matches("name=""" & Regex.Escape(radio) & """ value=""uxselectrdo"" checked=""checked""", page)
    End Sub

    <Fact>
    Public Sub DisplyShowsTheUsersTransfersWithinTheDates()
        Dim page = Disply(Open(), "2026-11-20", "2026-11-25")
        ' Only transfers dated from 20 to 25 inclusive are kept; their amounts are the red,
        ' right-aligned cells.
        Assert.Equal({"5012", "5013"}, TransferIds(page))
        Assert.Equal({"89.99", "250.50"}, Regex.Matches(page, "<td align=""right"" style=""color:Red;white-space:nowrap;"">([^<]*)</td>").Select(Function(m) m.Groups(1).Value))
    End Sub

    <Fact>
    Public Sub PageTwoShowsTheRestOfTheTransfers()
        Dim page = Disply(Open(), "2026-11-01", "2026-11-30")
        Assert.Equal(10, TransferIds(page).Length)
        ' Page$2 is the grid's paging argument; the page rebinds from ViewState without calling
        ' the service again.
        page = Post(page, New Dictionary(Of String, String) From {{"__EVENTTARGET", Field & "uxMNTrView"}, {"__EVENTARGUMENT", "Page$2"}})
        Assert.Equal({"5013", "5014"}, TransferIds(page))
    End Sub

    <Theory>
    <InlineData("2025-01-01", "2025-01-31", "Record Not Exists.")>
    <InlineData("2026-11-30", "2026-11-01", "From date should be less than to date.")>
    <InlineData("soon", "", "Conversion from string &quot;soon&quot; to type &#39;Date&#39; is not valid.")>
    Public Sub DisplyShowsWhyItFoundNoTransfers(fromDate As String, toDate As String, message As String)
        Dim page = Disply(Open(), fromDate, toDate)
        Assert.Equal(message, MessageBoard(page))
        Assert.Empty(TransferIds(page))
    End Sub

End Class
