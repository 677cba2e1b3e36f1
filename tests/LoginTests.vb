' Takes the login page through a browser against users rows inserted per test, checking the
' redirect on success and the error box on each refusal.
Imports Xunit

Public Class LoginTests
    <Fact>
    Public Sub AKnownUserLogsInAndLandsOnTheCompanyList()
        Dim name = Unique("user")
        Sql("insert into users (username, password) values (@p0, 'secret')", name)
        ' Redirects are not followed, so the Location of the login response itself can be checked.
        Dim browser As New Browser(followRedirects:=False)
        Dim page = browser.Post(browser.Get("LOGIN.aspx"), New Dictionary(Of String, String) From {{"txtUser", name}, {"txtPass", "secret"}}, "btnLogin")
        Assert.EndsWith("/CompanyList.aspx", page.Location.ToString())
    End Sub

    <Fact>
    Public Sub AWrongPasswordIsRefusedWithTheMessageShownAndOkHidesIt()
        Dim name = Unique("user")
        Sql("insert into users (username, password) values (@p0, 'secret')", name)
        Dim browser As New Browser()
        Dim page = browser.Post(browser.Get("LOGIN.aspx"), New Dictionary(Of String, String) From {{"txtUser", name}, {"txtPass", "wrong"}}, "btnLogin")
        Assert.EndsWith("/LOGIN.aspx", page.Url.AbsolutePath)
        Assert.Equal("Invalid user name or password.", page.Text("lblerrormsg"))
        ' The error panel is shown by an inline display:flex style and hidden again with
        ' display:none after btnerrormsg.
        Assert.Matches("id=""errormsg""[^>]*display:flex", page.Html)
        page = browser.Post(page, button:="btnerrormsg")
        Assert.Matches("id=""errormsg""[^>]*display:none", page.Html)
    End Sub

    <Fact>
    Public Sub EmptyBoxesAndRefusedTermsDoNotLogIn()
        Dim browser As New Browser()
        ' Posting with no fields leaves both boxes empty.
        Dim page = browser.Post(browser.Get("LOGIN.aspx"), button:="btnLogin")
        Assert.Equal("Please enter user name and password.", page.Text("lblerrormsg"))
        Dim name = Unique("user")
        Sql("insert into users (username, password) values (@p0, 'secret')", name)
        ' Correct credentials still fail when hdnTermsAgree is 0, and the message mentions terms.
        page = browser.Post(page, New Dictionary(Of String, String) From {{"txtUser", name}, {"txtPass", "secret"}, {"hdnTermsAgree", "0"}}, "btnLogin")
        Assert.EndsWith("/LOGIN.aspx", page.Url.AbsolutePath)
        Assert.Contains("terms", page.Text("lblerrormsg"))
    End Sub
End Class
