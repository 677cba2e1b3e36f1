' Drives the admin pages through a Browser as a user would, then checks both the page shown and
' the database. The class is in the DataPath collection, so xUnit runs it one at a time with the
' other classes in that collection that use this site-wide setting. Each check posts first without
' a required field and then with it, on the page the first post returned. The key checks can only
' end in refusal, because the licence server at LicenseServerUrl answers INVALID to every request.
Imports Xunit

''' <summary>The admin master's pages: Set Path, Create User, Key.</summary>
<Collection("DataPath")>
Public Class AdminTests
    <Fact>
    Public Sub APathIsSavedAndShownAndAnEmptyOneIsRefused()
        Dim browser As New Browser()
        Dim path = Unique("D:\Data\")
        browser.Post(browser.Get("SETFILEPATH.aspx"), New Dictionary(Of String, String) From {{"txtpath", path}}, "btnsavepath")
        Dim page = browser.Get("SETFILEPATH.aspx")
        Assert.Equal(path, page.Fields(page.FullName("txtpath")))
        page = browser.Post(page, New Dictionary(Of String, String) From {{"txtpath", " "}}, "btnsavepath")
        Assert.Contains("Please enter the folder path.", page.Html)
        ' The refused blank path must leave the stored setting as the path saved first.
        Assert.Equal(path, CStr(Sql("select value from site_settings where name = 'DataPath'")))
    End Sub

    <Fact>
    Public Sub CreateUserAsksForNameAndPasswordFirstAndTheKeyIsRefused()
        Dim browser As New Browser()
        Dim name = Unique("user")
        ' The first post leaves out the password. The next post adds it to the page this one
        ' returned.
        Dim page = browser.Post(browser.Get("CREATEUSER.aspx"), New Dictionary(Of String, String) From {{"txtuserName", name}, {"txtkey", "ABCD-1234"}}, "btnSave")
        Assert.Equal("Please enter user name and password.", page.Text("lblMessage"))
        page = browser.Post(page, New Dictionary(Of String, String) From {{"txtpassword", "secret"}}, "btnSave")
        Assert.Equal("The licence key was refused by the licence server.", page.Text("lblMessage"))
        ' A refused key must create no user, so the count for the name stays 0.
        Assert.Equal(0L, Sql("select count(*) from users where username = @p0", name))
    End Sub

    <Fact>
    Public Sub UpdateKeyAsksForAKeyFirstAndTheKeyIsRefused()
        Dim browser As New Browser()
        Dim page = browser.Post(browser.Get("SUBKEY.aspx"), button:="btnupdate")
        Assert.Equal("Please enter the new key.", page.Text("lblMessage"))
        page = browser.Post(page, New Dictionary(Of String, String) From {{"txtsubkey", "ABCD-1234"}}, "btnupdate")
        Assert.Equal("The licence key was refused by the licence server.", page.Text("lblMessage"))
    End Sub
End Class
