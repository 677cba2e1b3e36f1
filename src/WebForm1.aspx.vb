''' <summary>The login page (~/LOGIN.aspx).</summary>
Public Class WebForm1
    Inherits System.Web.UI.Page

    Protected WithEvents ScriptManager1 As ScriptManager
    Protected WithEvents lblUser As Label
    Protected WithEvents txtUser As TextBox
    Protected WithEvents lblPass As Label
    Protected WithEvents txtPass As TextBox
    Protected WithEvents btnLogin As Button
    Protected WithEvents hdnTermsAgree As HiddenField
    Protected WithEvents lnknewregister As LinkButton
    Protected WithEvents lblerrormsg As Label
    Protected WithEvents btnerrormsg As Button
    Protected WithEvents errormsg As HtmlGenericControl
    Protected WithEvents form1 As HtmlForm

    Protected Sub btnLogin_Click(sender As Object, e As EventArgs)
        ' "0" is a refused terms dialog; "" means no dialog was answered in this form.
        If hdnTermsAgree.Value = "0" Then
            ShowError("Please agree to the terms and conditions to log in.")
        ElseIf txtUser.Text.Trim() = "" OrElse txtPass.Text = "" Then
            ShowError("Please enter user name and password.")
        Else
            ' Both the trimmed user name and the password exactly as typed must match; a wrong
            ' name and a wrong password get the same message.
            Dim user = Db.Table("select loginid, username, roleid from users where username = @p0 and password = @p1", txtUser.Text.Trim(), txtPass.Text)
            If user.Rows.Count = 0 Then
                ShowError("Invalid user name or password.")
            Else
                Session("LoginId") = user.Rows(0)("loginid")
                Session("UserName") = user.Rows(0)("username")
                ' RoleId is stored as the query returns it, so it holds DBNull for a user without
                ' a role.
                Session("RoleId") = user.Rows(0)("roleid")
                ' Passing False keeps the response from ending here, so the rest of the request
                ' runs before the redirect is sent.
                Response.Redirect("~/CompanyList.aspx", False)
            End If
        End If
    End Sub

    Private Sub ShowError(message As String)
        lblerrormsg.Text = message
        ' "flex" shows the message panel, and btnerrormsg's handler sets it back to "none".
        SetDisplay(errormsg, "flex")
    End Sub

    Protected Sub btnerrormsg_Click(sender As Object, e As EventArgs)
        SetDisplay(errormsg, "none")
    End Sub
End Class
