''' <summary>
''' AutoEventWireup is off, so page events need Handles; markup calls btnupdate_Click.
''' </summary>
Public Class SUBKEY
    Inherits System.Web.UI.Page

    Protected Sub btnupdate_Click(sender As Object, e As EventArgs)
        ' Input made only of spaces counts as empty.
        If txtsubkey.Text.Trim() = "" Then
            lblMessage.Text = "Please enter the new key."
            Return
        End If
        ' The customer id comes from the registration row with the highest id.
        Dim custId = CStr(Db.Scalar("select custid from registration order by id desc limit 1"))
        ' A Nothing result means the key is accepted; any other result is shown as the refusal
        ' message.
        Dim refusal = License.Check(txtsubkey.Text.Trim(), custId)
        If refusal IsNot Nothing Then
            lblMessage.Text = refusal
        Else
            Db.Execute("update registration set licensekey = @p0 where custid = @p1", txtsubkey.Text.Trim(), custId)
            lblMessage.Text = "Key updated."
        End If
    End Sub
End Class
