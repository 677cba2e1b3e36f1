' Drives the company screens through a browser session on a fresh company and checks the rendered
' labels and the rows left in the database. CompanyTests covers the master page: company name,
' financial year, year change, opening-balance update, menu, logout and the stored data folder.
' RegistrationTests covers the register form reached from the login page and the about panel. Each
' test seeds rows with Sql, then feeds every returned page into the next post, so session and form
' state carry forward in order.
Imports Xunit

''' <summary>
''' Tests in one xUnit collection do not run in parallel; the folder-path test rewrites the single
''' DataPath row in site_settings, so it must not overlap others.
''' </summary>
<Collection("DataPath")>
Public Class CompanyTests
    <Fact>
    Public Sub OpeningACompanyShowsItAndItsYearInTheMaster()
        Dim companyNo = NewCompany("Alpha & Sons")
        Dim browser = OpenCompany(companyNo)
        Dim page = browser.Get("PriceList.aspx")
        Assert.Equal("Alpha & Sons", page.Text("lblCompanyName"))
        Assert.Equal(companyNo.ToString(), page.Text("lblcmpno"))
        ' The financial year runs from 1 April: in February it began the previous April, from
        ' April on it began this year, and it ends the day before the next 1 April, for example
        ' "01-04-Y - 31-03-Y+1".
        Dim from = New Date(If(Today.Month >= 4, Today.Year, Today.Year - 1), 4, 1)
        Assert.Equal(from.ToString("dd-MM-yyyy") & " - " & from.AddYears(1).AddDays(-1).ToString("dd-MM-yyyy"), page.Text("lnkyear"))
    End Sub

    <Fact>
    Public Sub ChangeYearSwitchesTheSessionsYear()
        Dim companyNo = NewCompany()
        ' A second, older year (field02 start, field03 end) gives the change-year list an entry to
        ' pick.
        Sql("insert into years (companyno, field02, field03) values (@p0, '2020-04-01', '2021-03-31')", companyNo)
        Dim browser = OpenCompany(companyNo)
        ' Posting lnkyear as the event target answers with the change-year panel shown, which is
        ' checked through its inline display:block style.
        Dim page = browser.Post(browser.Get("PriceList.aspx"), eventTarget:="lnkyear")
        Assert.Matches("id=""ctl00_changeyear1""[^>]*display:block", page.Html)
        ' Group 1 is the postback target of the link whose text begins 01-04-2020; the quotes
        ' around it are HTML-encoded as &#39;.
        Dim older = Text.RegularExpressions.Regex.Match(page.Html, "__doPostBack\(&#39;([^&]*)&#39;,&#39;&#39;\)"">01-04-2020").Groups(1).Value
        page = browser.Post(page, eventTarget:=older)
        Assert.Equal("01-04-2020 - 31-03-2021", page.Text("lnkyear"))
    End Sub

    <Fact>
    Public Sub UpdateBalanceStoresEachPartysBalanceBeforeTheYear()
        Dim companyNo = NewCompany()
        Dim party = Sql("insert into accounts (companyno, accountname, opening) values (@p0, 'P', 100) returning field01", companyNo)
        ' Opening 100, a 50 sale and a 30 receipt in 2020, plus a 999 sale dated today, inside the
        ' session's current year.
        Sql("insert into vouchers (companyno, field98, field02, partyid, field06) values (@p0, 'Sales', '2020-05-01', @p1, 50), (@p0, 'Receipt', '2020-06-01', @p1, 30), (@p0, 'Sales', @p2, @p1, 999)", companyNo, party, Today)
        Dim browser = OpenCompany(companyNo)
        ' The update button sits on the change-year panel, so lnkyear is posted first and
        ' btnupdatebal is clicked on the page that comes back.
        browser.Post(browser.Post(browser.Get("PriceList.aspx"), eventTarget:="lnkyear"), button:="btnupdatebal")
        ' Only activity before the current year counts: 100 + 50 − 30 = 120, with today's 999 sale
        ' left out.
        Assert.Equal(120D, CDec(Sql("select prevyearamt from accounts where field01 = @p0", party)))
    End Sub

    <Fact>
    Public Sub TheMenuLinksEveryPageAndLogoutEndsTheSession()
        Dim browser = OpenCompany(NewCompany())
        Dim page = browser.Get("PriceList.aspx")
        Assert.Contains("href=""PaymentBehaviour.aspx""", page.Html)
        Assert.Contains("href=""Inactiveparty.aspx""", page.Html)
        Assert.Contains("href=""PriceList.aspx""", page.Html)
        ' Logout lands on LOGIN.aspx, and both protected pages fetched afterwards redirect there
        ' too, showing the session has ended.
        page = browser.Post(page, eventTarget:="btnLogout")
        Assert.EndsWith("/LOGIN.aspx", page.Url.AbsolutePath)
        Assert.EndsWith("/LOGIN.aspx", browser.Get("RECEIVABLE.aspx").Url.AbsolutePath)
        Assert.EndsWith("/LOGIN.aspx", browser.Get("CompanyList.aspx").Url.AbsolutePath)
    End Sub

    <Fact>
    Public Sub TheFolderPathIsSavedAndAnEmptyOneRefused()
        Dim browser = OpenCompany(NewCompany())
        Dim path = Unique("/data/")
        Dim page = browser.Post(browser.Get("CompanyList.aspx"), New Dictionary(Of String, String) From {{"txtpath", path}}, "btnsavepath")
        Assert.Equal(path, page.Text("lblpath"))
        ' An empty path is refused with a message and the stored DataPath keeps the first value.
        page = browser.Post(page, New Dictionary(Of String, String) From {{"txtpath", ""}}, "btnsavepath")
        Assert.Contains("Please enter the folder path", page.Html)
        Assert.Equal(path, CStr(Sql("select value from site_settings where name = 'DataPath'")))
    End Sub
End Class


Public Class RegistrationTests
    ''' <summary>
    ''' Every field is valid for the given user name; each failing test starts from a fresh copy and
    ''' spoils one field, so only that check can refuse it.
    ''' </summary>
    Private Function Filled(user As String) As Dictionary(Of String, String)
        Return New Dictionary(Of String, String) From {
            {"txtcustid", "C1"}, {"txtname", "Ravi"}, {"txtcity", "Surat"}, {"drpstate", "24"}, {"txtmobileno", "9876543210"},
            {"txtemailid", "ravi@example.com"}, {"drpproduct", "A1"}, {"txtuserName", user}, {"txtpassword", "pw1"},
            {"txtconfirmpassword", "pw1"}, {"txtfolder", "/data/ravi"}, {"Drplicense", "Demo"}}
    End Function

    ''' <summary>
    ''' The register form is reached through the login page's lnknewregister postback.
    ''' </summary>
    Private Function RegisterPage(browser As Browser) As Page
        Return browser.Post(browser.Get("LOGIN.aspx"), eventTarget:="lnknewregister")
    End Function

    <Fact>
    Public Sub ADemoRegistrationStoresTheUserWhoCanThenLogIn()
        Dim user = Unique("reg")
        ' Redirects are not followed, so after login the page's Location holds the redirect
        ' target.
        Dim browser As New Browser(followRedirects:=False)
        Dim page = browser.Post(RegisterPage(browser), Filled(user), "btnsave")
        Assert.Contains("Registration saved", page.Html)
        page = browser.Post(browser.Get("LOGIN.aspx"), New Dictionary(Of String, String) From {{"txtUser", user}, {"txtPass", "pw1"}}, "btnLogin")
        Assert.EndsWith("/CompanyList.aspx", page.Location.ToString())
    End Sub

    <Fact>
    Public Sub BadRegistrationsAreRefusedAndNothingIsStored()
        Dim user = Unique("reg")
        Dim browser As New Browser()
        Dim form = Filled(user)
        form("txtconfirmpassword") = "other"
        ' A mismatched confirm password, a five-digit mobile and an empty name are each posted on
        ' a fresh register page; the last assert shows none of them stored a user.
        Assert.Contains("do not match", browser.Post(RegisterPage(browser), form, "btnsave").Html)
        form = Filled(user)
        form("txtmobileno") = "12345"
        Assert.Contains("10 digit mobile", browser.Post(RegisterPage(browser), form, "btnsave").Html)
        form = Filled(user)
        form("txtname") = ""
        Assert.Contains("required fields", browser.Post(RegisterPage(browser), form, "btnsave").Html)
        Assert.Null(Sql("select 1 from users where username = @p0", user))
    End Sub

    <Fact>
    Public Sub ALicenceKeyIsRefusedByTheLicenceServer()
        Dim user = Unique("reg")
        Dim browser As New Browser()
        ' Choosing License posts back through the dropdown itself, and the answer adds the
        ' licence-key box that the save post needs.
        Dim page = browser.Post(RegisterPage(browser), New Dictionary(Of String, String) From {{"Drplicense", "License"}}, eventTarget:="Drplicense")
        Assert.Contains("txtlicensekey", page.Html)
        Dim form = Filled(user)
        form("Drplicense") = "License"
        form("txtlicensekey") = "ANY-KEY"
        page = browser.Post(page, form, "btnsave")
        ' The page reports the refusal and no user row is written.
        Assert.Contains("refused", page.Html)
        Assert.Null(Sql("select 1 from users where username = @p0", user))
    End Sub

    <Fact>
    Public Sub TheAboutPanelShowsTheRegistrationAndUpdateShowsTheLicenceRefusal()
        Dim custId = Unique("C")
        ' The master page's about panel shows this row's custid and folder, and its btnUpdate
        ' reports the licence refusal.
        Sql("insert into registration (custid, name, licensetype, software, folder) values (@p0, 'N', 'Demo', 'Ughrani Mitra', '/data/x')", custId)
        Dim browser = OpenCompany(NewCompany())
        Dim page = browser.Get("PriceList.aspx")
        Assert.Equal(custId, page.Text("lblCustid"))
        Assert.Equal("/data/x", page.Text("lblppath"))
        Assert.Contains("refused", browser.Post(page, button:="btnUpdate").Html)
    End Sub
End Class

