''' <summary>Create User (~/CREATEUSER.aspx, admin master): a user is stored only when the licence server accepts the key.</summary>
Public Class CREATEUSER
    Inherits System.Web.UI.Page

    Protected WithEvents txtuserName As TextBox
    Protected WithEvents txtpassword As TextBox
    Protected WithEvents txtkey As TextBox
    Protected WithEvents btnSave As Button
    Protected WithEvents lblMessage As Label

    Protected Sub btnSave_Click(sender As Object, e As EventArgs)
        ' The name is trimmed for every check and for storing, while the password is taken exactly
        ' as typed.
        If txtuserName.Text.Trim() = "" OrElse txtpassword.Text = "" Then
            lblMessage.Text = "Please enter user name and password."
            Return
        End If
        ' The key is checked against the custid of the newest registration row; any non-Nothing
        ' result is the refusal text, shown as it comes.
        Dim refusal = License.Check(txtkey.Text.Trim(), CStr(Db.Scalar("select custid from registration order by id desc limit 1")))
        If refusal IsNot Nothing Then
            lblMessage.Text = refusal
        ElseIf Db.Scalar("select 1 from users where username = @p0", txtuserName.Text.Trim()) IsNot Nothing Then
            lblMessage.Text = "This user name already exists."
        Else
            Db.Execute("insert into users (username, password) values (@p0, @p1)", txtuserName.Text.Trim(), txtpassword.Text)
            lblMessage.Text = "User saved."
        End If
    End Sub
End Class
