' Drives USER.aspx through a Browser logged in as a new user of a new company, posting its forms
' as a browser would and checking both the page's messages and the rows in the database. Form
' turns name/value pairs into the changes that Browser.Post applies, and Right finds the posted
' name of a rights checkbox so that a test can tick or untick it. Each role and user name comes
' from Unique, so the tests don't collide with rows left by earlier runs.
Imports System.Text.RegularExpressions
Imports Xunit

''' <summary>User Management (USER.aspx): roles with their menu rights, and users.</summary>
Public Class UserTests
    ''' <summary>
    ''' Pairs alternate name, value, so the count must be even; a Nothing value is kept, and Post
    ''' then drops that field from the form.
    ''' </summary>
    Private Shared Function Form(ParamArray pairs As String()) As Dictionary(Of String, String)
        Dim values As New Dictionary(Of String, String)
        For i = 0 To pairs.Length - 1 Step 2
            values(pairs(i)) = pairs(i + 1)
        Next
        Return values
    End Function

    ''' <summary>The posted name of the rights box of this page (a ticked box posts the page's file name).</summary>
    Private Shared Function Right(page As Page, list As String, file As String) As String
        ' Picks the checkbox whose name ends in "$list$N" and whose value is the file, e.g. name
        ' "...$chkRights$3" with value "RECEIVABLE.aspx"; First throws if the page has no such
        ' box.
        Dim index = Regex.Matches(page.Html, "name=""[^""]*\$" & list & "\$(\d+)""[^>]*value=""([^""]*)""").Cast(Of Match)().First(Function(m) m.Groups(2).Value = file)
        ' The full name is returned; because it holds "$", Page.FullName keeps it as it is when it
        ' is posted.
        Return Regex.Match(index.Value, "name=""([^""]*)""").Groups(1).Value
    End Function

    <Fact>
    Public Sub ARoleAndAUserCreatedHereLogInAndSeeOnlyTheLinksOfTheRole()
        Dim companyNo = NewCompany()
        Dim admin = OpenCompany(companyNo)
        Dim page = admin.Get("USER.aspx")
        Dim role = Unique("role"), name = Unique("user")
        ' A box is ticked by posting its name with the file name as its value, as a browser does.
        page = admin.Post(page, Form("TXTROLL", role, Right(page, "chkRights", "RECEIVABLE.aspx"), "RECEIVABLE.aspx", Right(page, "chkRights", "collection.aspx"), "collection.aspx"), "BTNSAVE")
        Assert.Contains("Role saved.", page.Html)
        Dim roleId = Sql("select roleid from roles where rolename = @p0", role).ToString()
        page = admin.Post(page, Form("txtusername", name, "TXTPASSWORD", "pw1", "drproll", roleId), "Btnsaveuser")
        Assert.Contains("User saved.", page.Html)

        ' Redirects are off so that the login's Location can be checked.
        Dim user As New Browser(followRedirects:=False)
        Assert.EndsWith("/CompanyList.aspx", user.Post(user.Get("LOGIN.aspx"), Form("txtUser", name, "txtPass", "pw1"), "btnLogin").Location.ToString())
        Dim list = user.Get("CompanyList.aspx")
        ' Opens the company by posting the postback target of its row, as OpenCompany does.
        user.Post(list, eventTarget:=Regex.Match(list.Html, "<td>" & companyNo & "</td>.*?__doPostBack\((?:&#39;|')([^&']+)", RegexOptions.Singleline).Groups(1).Value)
        Dim menu = user.Get("PriceList.aspx")
        ' Links are read from the menu of an ordinary page; Dashboard is expected whatever the
        ' role holds.
        Assert.Contains("href=""RECEIVABLE.aspx""", menu.Html)
        Assert.Contains("href=""collection.aspx""", menu.Html)
        Assert.DoesNotContain("href=""Payable.aspx""", menu.Html)
        Assert.DoesNotContain("href=""USER.aspx""", menu.Html)
        Assert.Contains("href=""Dashboard.aspx""", menu.Html)
    End Sub

    <Fact>
    Public Sub AUserChosenInTheListIsEditedAndARolesRightsAreChanged()
        Dim role = Unique("role"), name = Unique("user")
        Dim roleId = CInt(Sql("insert into roles (rolename) values (@p0) returning roleid", role))
        Sql("insert into role_rights (roleid, pagename) values (@p0, 'Stock.aspx')", roleId)
        Dim loginId = CInt(Sql("insert into users (username, password) values (@p0, 'old') returning loginid", name))
        Dim admin = OpenCompany(NewCompany())
        ' The login id as event argument selects that user, which fills the edit panel and shows
        ' it.
        Dim page = admin.Post(admin.Get("USER.aspx"), eventTarget:="ltuser", eventArgument:=loginId.ToString())
        Assert.Equal(name, page.Fields(page.FullName("txtUserName1")))
        Assert.Equal("old", page.Fields(page.FullName("txtPassword1")))
        Assert.Matches("id=""\w*diveditUser""[^>]*display:block", page.Html)
        page = admin.Post(page, Form("txtUserName1", name & "x", "txtPassword1", "new", "drproll1", roleId.ToString()), "btnupdate")
        Assert.Contains("User updated.", page.Html)
        Assert.Equal(roleId, CInt(Sql("select roleid from users where loginid = @p0 and username = @p1 and password = 'new'", loginId, name & "x")))

        ' Posting with drproll2 as event target loads that role's rights into chkroll.
        page = admin.Post(page, Form("drproll2", roleId.ToString()), eventTarget:="drproll2")
        Dim stock = Right(page, "chkroll", "Stock.aspx")
        Assert.True(page.Fields.ContainsKey(stock))
        ' The Nothing value unticks Stock while Payable is ticked, so Payable alone should remain.
        page = admin.Post(page, Form(stock, Nothing, Right(page, "chkroll", "Payable.aspx"), "Payable.aspx"), "BTNUPDATERIGHTS")
        Assert.Contains("Rights saved.", page.Html)
        Assert.Equal("Payable.aspx", CStr(Sql("select string_agg(pagename, ',') from role_rights where roleid = @p0", roleId)))
    End Sub

    <Fact>
    Public Sub EmptyAndDuplicateNamesAreRefused()
        Dim role = Unique("role"), name = Unique("user")
        Sql("insert into roles (rolename) values (@p0)", role)
        Sql("insert into users (username, password) values (@p0, 'pw')", name)
        Dim admin = OpenCompany(NewCompany())
        Dim page = admin.Get("USER.aspx")
        ' Every post starts from the same first page, so each refusal is checked on its own.
        Assert.Contains("Please enter the role name.", admin.Post(page, button:="BTNSAVE").Html)
        Assert.Contains("This role already exists.", admin.Post(page, Form("TXTROLL", role), "BTNSAVE").Html)
        Assert.Contains("Please enter user name and password.", admin.Post(page, Form("txtusername", Unique("user")), "Btnsaveuser").Html)
        Assert.Contains("This user name already exists.", admin.Post(page, Form("txtusername", name, "TXTPASSWORD", "pw"), "Btnsaveuser").Html)
        ' The refused duplicate added no row; count(*) comes back as a Long.
        Assert.Equal(1L, Sql("select count(*) from users where username = @p0", name))
    End Sub
End Class
