' Manages roles, the menu pages each role may open, and the users, all on one page with four boxes
' that are shown by server postbacks. Each request first hides every box, then the handler for the
' clicked button or changed list shows its box again with SetDisplay. Roles are bound to three
' drop-downs on the first request. The two rights check lists are filled from the master page's
' menu links in PreRenderComplete, and the user table is rebuilt after every handler has run.
' Rights are stored per role by page file name, and saving replaces all of a role's rights with
' the pages ticked; a user with no role is listed as "All pages".
Imports System.Text

''' <summary>
''' User Management (~/USER.aspx, menu "User Managment"): roles with the menu pages they may open, and
''' the users. AutoEventWireup is off and the markup names no handlers, so each is wired with Handles.
''' </summary>
Public Class USER
    Inherits System.Web.UI.Page

    Protected WithEvents divRoll As HtmlGenericControl
    Protected WithEvents divUser As HtmlGenericControl
    Protected WithEvents diveditUser As HtmlGenericControl
    Protected WithEvents divRollrights As HtmlGenericControl

    Private Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The script that showed and closed the boxes is lost: these buttons post back and the server shows the
        ' box the request is about (a box keeps its style in view state, so each request starts with all hidden).
        For Each button In {BTNCREATROLL, BTNCREATuser, btnchangeroll, btneditroll, btnClose}
            ' With no client script left, each of these buttons makes a normal postback, so
            ' ShowBox on the server decides which box appears.
            button.OnClientClick = ""
        Next
        For Each box In {divRoll, divUser, diveditUser, divRollrights}
            SetDisplay(box, "none")
        Next
        If Not IsPostBack Then BindRoles()
        ' A Literal raises no postback event, so the Edit links are recognised by hand here; this
        ' runs before any button handler, so the edit box is filled first.
        If Request.Form("__EVENTTARGET") = ltuser.UniqueID Then EditUser(Request.Form("__EVENTARGUMENT"))
    End Sub

    Private Sub Page_PreRenderComplete(sender As Object, e As EventArgs) Handles Me.PreRenderComplete
        If Not IsPostBack Then
            ' This runs only on the first request because the added items then persist in the
            ' check lists' view state.
            AddMenuPages(Master)
            ' This must follow AddMenuPages, since it ticks existing chkroll items; it ticks the
            ' rights of whichever role drproll2 selects first.
            LoadRights()
        End If
        ' A click on a user posts its login id back to the page (EditUser).
        Dim list As New StringBuilder("<table class=""table""><tr><th>User Name</th><th>Role</th><th></th></tr>")
        ' The list is built here, after any save in this request, so a user added or renamed just
        ' now is already listed.
        For Each row As DataRow In Db.Table("select u.loginid, u.username, r.rolename from users u left join roles r on r.roleid = u.roleid order by u.username").Rows
            ' The left join gives a null rolename both to a user without a role and to one whose
            ' roleid matches no role, and both show as "All pages".
            list.Append("<tr><td>" & HttpUtility.HtmlEncode(row("username")) & "</td><td>" & HttpUtility.HtmlEncode(If(IsDBNull(row("rolename")), "All pages", row("rolename"))) &
                        "</td><td><a href=""javascript:" & ClientScript.GetPostBackEventReference(ltuser, row("loginid").ToString()) & """>Edit</a></td></tr>")
        Next
        ltuser.Text = list.Append("</table>").ToString()
    End Sub

    ''' <summary>The rights are the master's menu pages, by file name as the master checks them; Dashboard is open to all.</summary>
    Private Sub AddMenuPages(parent As Control)
        ' The walk is depth first over the whole control tree, so menu links nested inside panels
        ' or lists are found too.
        For Each child As Control In parent.Controls
            Dim link = TryCast(child, HyperLink)
            ' Path.GetFileName drops the folders, so "~/Reports/Stock.aspx" is stored as
            ' "Stock.aspx"; a control that is not a hyperlink gives an empty name and is skipped.
            Dim file = If(link Is Nothing, "", Path.GetFileName(link.NavigateUrl))
            ' Only chkRights is checked, which keeps a page listed once even when the menu links
            ' to it twice; both lists get the same items, so they stay in step.
            If file <> "" AndAlso file <> "Dashboard.aspx" AndAlso chkRights.Items.FindByValue(file) Is Nothing Then
                chkRights.Items.Add(New ListItem(link.Text, file))
                chkroll.Items.Add(New ListItem(link.Text, file))
            End If
            AddMenuPages(child)
        Next
    End Sub

    Private Sub BindRoles()
        ' The same table feeds all three lists; only the new-user and edit-user lists get a
        ' leading "All pages" item.
        Dim roles = Db.Table("select roleid, rolename from roles order by rolename")
        For Each list In {drproll, drproll1, drproll2}
            list.DataSource = roles
            list.DataTextField = "rolename"
            list.DataValueField = "roleid"
            list.DataBind()
        Next
        drproll.Items.Insert(0, New ListItem("All pages", ""))
        drproll1.Items.Insert(0, New ListItem("All pages", ""))
    End Sub

    Private Sub LoadRights()
        ' drproll2 has no "All pages" item, so an empty value here means no role exists yet and
        ' nothing is ticked.
        If drproll2.SelectedValue = "" Then Return
        Dim rights As New List(Of String)
        For Each row As DataRow In Db.Table("select pagename from role_rights where roleid = @p0", CInt(drproll2.SelectedValue)).Rows
            rights.Add(CStr(row("pagename")))
        Next
        For Each item As ListItem In chkroll.Items
            ' Every item is set, not only the matches, so the ticks of the previously shown role
            ' are cleared.
            item.Selected = rights.Contains(item.Value)
        Next
    End Sub

    ''' <summary>Stores the role when new and replaces its rights with the pages ticked.</summary>
    Private Sub SaveRights(roleName As String, rights As CheckBoxList, isNew As Boolean)
        ' Roles are found by name rather than id, so the same steps serve a new role whose id is
        ' not yet known. The insert must come before the delete and the inserts because their
        ' subqueries need that row.
        Db.InTransaction(Sub(run)
                             If isNew Then run("insert into roles (rolename) values (@p0)", New Object() {roleName})
                             run("delete from role_rights where roleid = (select roleid from roles where rolename = @p0)", New Object() {roleName})
                             For Each item As ListItem In rights.Items
                                 If item.Selected Then run("insert into role_rights (roleid, pagename) select roleid, @p1 from roles where rolename = @p0", New Object() {roleName, item.Value})
                             Next
                         End Sub)
    End Sub

    Private Function RoleOf(list As DropDownList) As Object
        ' CObj makes the If typed as Object; without it the result would be Integer and "All
        ' pages" would store 0 instead of Nothing.
        Return If(list.SelectedValue = "", Nothing, CObj(CInt(list.SelectedValue)))
    End Function

    Private Sub ShowBox(sender As Object, e As EventArgs) Handles BTNCREATROLL.Click, BTNCREATuser.Click, btnchangeroll.Click, btneditroll.Click
        ' Only the first three buttons are tested, so any other sender, which here is btneditroll,
        ' shows divRollrights.
        SetDisplay(If(sender Is BTNCREATROLL, divRoll, If(sender Is BTNCREATuser, divUser, If(sender Is btnchangeroll, diveditUser, divRollrights))), "block")
    End Sub

    Private Sub BTNSAVE_Click(sender As Object, e As EventArgs) Handles BTNSAVE.Click
        ' The box is shown again before validating, so it stays open behind the alert whether the
        ' save fails or succeeds.
        SetDisplay(divRoll, "block")
        If TXTROLL.Text.Trim() = "" Then
            Ui.Alert(Me, "Please enter the role name.")
        ElseIf Db.Scalar("select 1 from roles where rolename = @p0", TXTROLL.Text.Trim()) IsNot Nothing Then
            Ui.Alert(Me, "This role already exists.")
        Else
            SaveRights(TXTROLL.Text.Trim(), chkRights, True)
            TXTROLL.Text = ""
            chkRights.ClearSelection()
            ' The lists are rebound so the new role appears, and then the rights list is ticked
            ' again for whatever role drproll2 now selects.
            BindRoles()
            LoadRights()
            Ui.Alert(Me, "Role saved.")
        End If
    End Sub

    Private Sub Btnsaveuser_Click(sender As Object, e As EventArgs) Handles Btnsaveuser.Click
        SetDisplay(divUser, "block")
        ' The user name is trimmed but the password is not, so leading or trailing spaces in the
        ' password are kept as typed.
        If txtusername.Text.Trim() = "" OrElse TXTPASSWORD.Text = "" Then
            Ui.Alert(Me, "Please enter user name and password.")
        ElseIf Db.Scalar("select 1 from users where username = @p0", txtusername.Text.Trim()) IsNot Nothing Then
            Ui.Alert(Me, "This user name already exists.")
        Else
            Db.Execute("insert into users (username, password, roleid) values (@p0, @p1, @p2)", txtusername.Text.Trim(), TXTPASSWORD.Text, RoleOf(drproll))
            txtusername.Text = ""
            TXTPASSWORD.Text = ""
            Ui.Alert(Me, "User saved.")
        End If
    End Sub

    Private Sub EditUser(loginId As String)
        ' hdloginid carries the chosen id across the later Update postback, because the edit
        ' link's argument exists only on this request.
        Dim row = Db.Table("select username, password, roleid from users where loginid = @p0", CInt(loginId)).Rows(0)
        hdloginid.Value = loginId
        txtUserName1.Text = CStr(row("username"))
        txtPassword1.Text = CStr(row("password"))
        ' A null roleid becomes an empty string, which selects the "All pages" item.
        drproll1.SelectedValue = row("roleid").ToString()
        SetDisplay(diveditUser, "block")
    End Sub

    Private Sub btnupdate_Click(sender As Object, e As EventArgs) Handles btnupdate.Click
        SetDisplay(diveditUser, "block")
        If hdloginid.Value = "" Then
            Ui.Alert(Me, "Please choose a user in the list.")
        ElseIf txtUserName1.Text.Trim() = "" OrElse txtPassword1.Text = "" Then
            Ui.Alert(Me, "Please enter user name and password.")
        ElseIf Db.Scalar("select 1 from users where username = @p0 and loginid <> @p1", txtUserName1.Text.Trim(), CInt(hdloginid.Value)) IsNot Nothing Then
            Ui.Alert(Me, "This user name already exists.")
        Else
            Db.Execute("update users set username = @p0, password = @p1, roleid = @p2 where loginid = @p3", txtUserName1.Text.Trim(), txtPassword1.Text, RoleOf(drproll1), CInt(hdloginid.Value))
            Ui.Alert(Me, "User updated.")
        End If
    End Sub

    Private Sub drproll2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles drproll2.SelectedIndexChanged
        SetDisplay(divRollrights, "block")
        LoadRights()
    End Sub

    Private Sub BTNUPDATERIGHTS_Click(sender As Object, e As EventArgs) Handles BTNUPDATERIGHTS.Click
        SetDisplay(divRollrights, "block")
        If drproll2.SelectedValue = "" Then
            Ui.Alert(Me, "Please create a role first.")
        Else
            ' The role is passed by its displayed name, which SaveRights looks up, with isNew
            ' False because the role already exists.
            SaveRights(drproll2.SelectedItem.Text, chkroll, False)
            Ui.Alert(Me, "Rights saved.")
        End If
    End Sub
End Class
