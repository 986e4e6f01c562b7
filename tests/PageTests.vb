''' <summary>One test per job of the page, through the running site as a browser uses it.</summary>
Public Class PageTests
    Implements IClassFixture(Of Sites)

    ''' <summary>
    ''' Script the page emits after a row is deleted; the delete test looks for it in the returned
    ''' HTML.
    ''' </summary>
    Private Const Deleted As String = "displayPopupMessage('Active Directory Domain Successfully Deleted');"
    Private Const Saved As String = "displayPopupMessage('Grid Settings Successfully Saved.');"

    ''' <summary>
    ''' The fixture is shared by every test, but xUnit builds a new PageTests for each Fact, so this
    ''' constructor runs before every test.
    ''' </summary>
    Private ReadOnly sites As Sites
    Private ReadOnly admin As Site

    Public Sub New(sites As Sites)
        Me.sites = sites
        admin = sites.Admin
        ' Reset clears domains and grid settings left by earlier tests and keeps only the admin's
        ' role row, so each test starts with an empty grid.
        admin.Reset()
    End Sub

    <Fact>
    Public Sub ListShowsEachDomainAndTheTheme()
        ' LAB is stored before CORP, yet CORP is expected first, so the grid's order does not
        ' follow insertion order.
        admin.AddDomain("LAB", "lab.example.com")
        admin.AddDomain("CORP", "corp.example.com")
        Dim browser As New Browser(admin)
        Assert.Equal(HttpStatusCode.OK, browser.Open().StatusCode)

        Assert.Equal({"CORP", "LAB"}, browser.Rows())
        For Each field In {"corp.example.com", "LDAP://DC=corp,DC=example,DC=com", "CORP\reader", "lab.example.com", "LDAP://DC=lab,DC=example,DC=com", "LAB\reader"}
            Assert.Contains(field, browser.Html)
        Next
        ' Only the part before </head> is searched, so the theme rules must sit in the page head.
        Dim head As String = browser.Html.Substring(0, browser.Html.IndexOf("</head>"))
        Assert.Contains(".BaseColor { background-color: #2A6EBB; color: #FFFFFF; }", head)
        Assert.Contains("a.stLink:hover, a.GridHyperlink:hover { color: #1F528C; }", head)
    End Sub

    <Fact>
    Public Sub UserWithoutTheRoleIsRefused()
        Dim corp As Long = admin.AddDomain("CORP", "corp.example.com")
        ' This page is loaded while the role still exists, so its later postback carries state
        ' from an authorised view.
        Dim openedBefore As New Browser(admin)
        openedBefore.Open()
        admin.Sql("DELETE FROM SecurityAdminRoles")

        Dim response As HttpResponseMessage = New Browser(admin).Open()

        Assert.Equal(HttpStatusCode.Found, response.StatusCode)
        Assert.Equal("/error/nonsecurityadmin.aspx", response.Headers.Location.OriginalString)
        ' The redirect body must not leak any domain name.
        Assert.DoesNotContain("CORP", response.Content.ReadAsStringAsync().Result)

        ' A postback from the page opened while the user held the role is refused as well.
        response = openedBefore.Click(corp & ChrW(191) & "CORP&#39; })) ", "")
        ' This is the same click that deletes a row in DeleteRemovesOnlyThatDomain.
        Assert.Equal(HttpStatusCode.Found, response.StatusCode)
        Assert.Equal("/error/nonsecurityadmin.aspx", response.Headers.Location.OriginalString)
        ' A count of 1 shows the refused postback deleted nothing.
        Assert.Equal(1L, admin.Sql("SELECT COUNT(*) FROM ADDomains").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub NobodySignedInIsSentToSignIn()
        Dim response As HttpResponseMessage = New Browser(sites.NoUser).Open()

        Assert.Equal(HttpStatusCode.Found, response.StatusCode)
        ' ReturnUrl holds the page's own path, lower-cased and URL-encoded.
        Assert.Equal("/logon.aspx?ReturnUrl=%2fadmin%2fpasswordresetportal%2faddomains%2fdefault.aspx", response.Headers.Location.OriginalString)
    End Sub

    <Fact>
    Public Sub AddGoesToTheAddPage()
        Dim browser As New Browser(admin)
        browser.Open()

        Dim response As HttpResponseMessage = browser.Click("", """>Add</a>")

        Assert.Equal(HttpStatusCode.Found, response.StatusCode)
        Assert.EndsWith("/addomains/add.aspx", response.Headers.Location.OriginalString)
    End Sub

    <Fact>
    Public Sub NetBIOSLinkEditsThatDomain()
        admin.AddDomain("CORP", "corp.example.com")
        Dim lab As Long = admin.AddDomain("LAB", "lab.example.com")
        Dim browser As New Browser(admin)
        browser.Open()

        Dim response As HttpResponseMessage = browser.Click("", """>LAB</a>")

        Assert.Equal(HttpStatusCode.Found, response.StatusCode)
        ' The id must be LAB's, not CORP's, so the link is tied to its own row.
        Assert.EndsWith("/addomains/edit.aspx?ADDomainID=" & lab, response.Headers.Location.OriginalString)
    End Sub

    <Fact>
    Public Sub DeleteRemovesOnlyThatDomain()
        admin.AddDomain("CORP", "corp.example.com")
        Dim lab As Long = admin.AddDomain("LAB", "lab.example.com")
        admin.AddDomain("DEV", "dev.example.com")
        Dim browser As New Browser(admin)
        browser.Open()

        Assert.Equal(HttpStatusCode.OK, browser.Click(lab & ChrW(191) & "LAB&#39; })) ", "").StatusCode)

        Assert.Contains(Deleted, browser.Html)
        Assert.Equal({"CORP", "DEV"}, browser.Rows())
        ' The database is checked as well as the rendered grid, so a row that is only hidden would
        ' fail.
        Assert.Equal({"CORP", "DEV"}, admin.Sql("SELECT ADDomainNetBIOS FROM ADDomains ORDER BY 1").Rows.Cast(Of DataRow).Select(Function(r) r(0)))
    End Sub

    <Fact>
    Public Sub GridLayoutActionsSetAndStoreThePageSize()
        For index = 1 To 25
            ' Two-digit names (D01..D25) keep text order equal to numeric order.
            admin.AddDomain("D" & index.ToString("00"), "d" & index & ".example.com")
        Next
        Dim browser As New Browser(admin)
        browser.Open()
        ' Each choice posts the grid action and checks four things: the saved popup, the rows
        ' shown, the presence of Page$1 only when fewer than all 25 rows fit on one page, and the
        ' PageSize stored for admin.
        Dim choose =
            Sub(action As String, rows As Integer, stored As Integer)
                Assert.Equal(HttpStatusCode.OK, browser.PostBack("GridActionsComboBox", "", "GridActionsComboBox=" & action).StatusCode)
                Assert.Contains(Saved, browser.Html)
                Assert.Equal(rows, browser.Rows().Length)
                Assert.Equal(rows < 25, browser.Html.Contains("Page$1"))
                Assert.Equal(stored, CInt(admin.Sql("SELECT PageSize FROM GridSettings WHERE UserID = 'admin' AND GridName = 'PR_ADDomains'").Rows(0)(0)))
            End Sub

        ' 20 shows 20 rows and stores 20; 0 shows all 25 and stores 0; Save shows all 25 but
        ' stores 20.
        choose("20", 20, 20)
        choose("0", 25, 0)
        choose("Save", 25, 20)

        ' A fresh browser has no page state, so its 20 rows come from the stored setting.
        Dim later As New Browser(admin)
        later.Open()
        Assert.Equal(20, later.Rows().Length)
    End Sub

    <Fact>
    Public Sub PagerAndHeadersPageAndSortTheRows()
        For index = 1 To 12
            ' Host numbers run opposite to names (D01 gets host12, D12 gets host01), so sorting by
            ' FQDN reverses the name order.
            admin.AddDomain("D" & index.ToString("00"), "host" & (13 - index).ToString("00") & ".example.com")
        Next
        Dim names = Function(numbers As IEnumerable(Of Integer)) numbers.Select(Function(n) "D" & n.ToString("00")).ToArray()
        Dim browser As New Browser(admin)
        browser.Open()
        Assert.Equal(names(Enumerable.Range(1, 10)), browser.Rows())

        browser.Click("", """>FQDN</a>")
        ' The first FQDN click sorts host01..host10, which is D12 down to D03.
        Assert.Equal(names(Enumerable.Range(3, 10).Reverse()), browser.Rows())

        browser.Click("", """>FQDN</a>")
        ' The second click sorts descending (host12..host03), which is D01..D10 again.
        Assert.Equal(names(Enumerable.Range(1, 10)), browser.Rows())

        browser.Click("", """>2</a>")
        ' Page 2 holds the last two rows of that descending order, host02 and host01.
        Assert.Equal(names({11, 12}), browser.Rows())
    End Sub

    <Fact>
    Public Sub PassiveNodeDisablesAddAndGridActions()
        ' This site also signs in as admin, and Sites gave it the role, so only the passive
        ' setting differs.
        Dim browser As New Browser(sites.PassiveNode)
        browser.Open()

        Assert.Matches("<a id=""AddButton"" [^>]*class=""aspNetDisabled stLink_Disabled"">", browser.Html)
        Assert.DoesNotContain("__doPostBack(&#39;AddButton&#39;", browser.Html)
        Assert.Matches("<select disabled=""disabled"" id=""GridActionsComboBox""", browser.Html)
    End Sub

End Class
