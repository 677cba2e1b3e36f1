' Registers a customer and its first login from one form. Save runs Check's local rules first,
' then, for License only, asks License.Check about the key. The first refusal from either is shown
' with Ui.Alert and nothing is written. Otherwise the registration row and the users row are
' inserted in one Db.InTransaction call, followed by a success alert.
Imports System.Text.RegularExpressions

''' <summary>Registration of the product and its first user (reached by "New Register" on the login page).</summary>
Public Class NEWUSER
    Inherits System.Web.UI.Page

    Protected WithEvents Drplicense As DropDownList
    Protected WithEvents txtfolder As TextBox
    Protected WithEvents lblCustomerID As Label
    Protected WithEvents txtcustid As TextBox
    Protected WithEvents txtname As TextBox
    Protected WithEvents txtcity As TextBox
    Protected WithEvents drpstate As DropDownList
    Protected WithEvents txtmobileno As TextBox
    Protected WithEvents txtemailid As TextBox
    Protected WithEvents revEmail As RegularExpressionValidator
    Protected WithEvents drpproduct As DropDownList
    Protected WithEvents lbllkey As Label
    Protected WithEvents spankey As HtmlGenericControl
    Protected WithEvents txtlicensekey As TextBox
    Protected WithEvents lblusername As Label
    Protected WithEvents txtuserName As TextBox
    Protected WithEvents Label1 As Label
    Protected WithEvents txtpassword As TextBox
    Protected WithEvents lblconfirmpassword As Label
    Protected WithEvents txtconfirmpassword As TextBox
    Protected WithEvents btnsave As Button
    Protected WithEvents btnclose As Button
    Protected WithEvents hdnenteredkey As HiddenField
    Protected WithEvents form1 As HtmlForm

    Protected Sub Page_Load(sender As Object, e As EventArgs)
        If Not IsPostBack Then ShowKeyRow()
    End Sub

    ''' <summary>
    ''' Only the value "License" shows the key row. Any other value, the "Select" placeholder
    ''' included, hides it.
    ''' </summary>
    Protected Sub Drplicense_SelectedIndexChanged(sender As Object, e As EventArgs)
        ShowKeyRow()
    End Sub

    ''' <summary>The licence-key row is for License only.</summary>
    Private Sub ShowKeyRow()
        Dim forLicense = Drplicense.SelectedValue = "License"
        lbllkey.Visible = forLicense
        spankey.Visible = forLicense
        txtlicensekey.Visible = forLicense
    End Sub

    Protected Sub btnsave_Click(sender As Object, e As EventArgs)
        ' The server is asked only when the form passes Check, so an incomplete form never reaches
        ' it. The key is trimmed the same way for the hidden field, the check and the saved row.
        Dim refusal = Check()
        If refusal Is Nothing AndAlso Drplicense.SelectedValue = "License" Then
            hdnenteredkey.Value = txtlicensekey.Text.Trim()
            refusal = License.Check(txtlicensekey.Text.Trim(), txtcustid.Text.Trim())
        End If
        If refusal IsNot Nothing Then
            Ui.Alert(Me, refusal)
            Return
        End If
        Db.InTransaction(Sub(run)
                             ' The state and the software column take the lists' display texts,
                             ' while producttype takes the product's value. A blank key box saves
                             ' Nothing rather than an empty string.
                             run("insert into registration (custid, name, city, state, mobile, email, producttype, folder, licensetype, licensekey, software) " &
                                 "values (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10)",
                                 {txtcustid.Text.Trim(), txtname.Text.Trim(), txtcity.Text.Trim(), drpstate.SelectedItem.Text, txtmobileno.Text.Trim(), txtemailid.Text.Trim(),
                                  drpproduct.SelectedValue, txtfolder.Text.Trim(), Drplicense.SelectedValue, If(txtlicensekey.Text.Trim() = "", Nothing, txtlicensekey.Text.Trim()), drpproduct.SelectedItem.Text})
                             ' The user name is trimmed as in the uniqueness check, but the
                             ' password is stored as typed, so leading or trailing spaces are part
                             ' of it.
                             run("insert into users (username, password) values (@p0, @p1)", {txtuserName.Text.Trim(), txtpassword.Text})
                         End Sub)
        Ui.Alert(Me, "Registration saved. You can now log in.")
    End Sub

    ''' <summary>Why the form can't be saved, or Nothing.</summary>
    Private Function Check() As String
        For Each box In {txtcustid, txtname, txtcity, txtmobileno, txtemailid, txtuserName, txtpassword, txtconfirmpassword, txtfolder}
            If box.Text.Trim() = "" Then Return "Please fill in all the required fields."
        Next
        If drpstate.SelectedValue = "Select" OrElse drpproduct.SelectedValue = "Select" OrElse Drplicense.SelectedValue = "Select" Then Return "Please select the state, the product type and Demo or License."
        ' Exactly ten digits and nothing else, so a leading +91, a space or a dash fails.
        If Not Regex.IsMatch(txtmobileno.Text.Trim(), "^[0-9]{10}$") Then Return "Please enter a 10 digit mobile number."
        ' Page.IsValid depends on validation having run for this postback. revEmail's message is
        ' returned whichever validator made the page invalid.
        If Not Page.IsValid Then Return revEmail.ErrorMessage
        If txtpassword.Text <> txtconfirmpassword.Text Then Return "Password and Confirm Password do not match."
        If Drplicense.SelectedValue = "License" AndAlso txtlicensekey.Text.Trim() = "" Then Return "Please enter the licence key."
        ' Any row found for the trimmed name blocks the save.
        If Db.Scalar("select 1 from users where username = @p0", txtuserName.Text.Trim()) IsNot Nothing Then Return "This user name is already taken."
        Return Nothing
    End Function

    Protected Sub btnclose_Click(sender As Object, e As EventArgs)
        ' Passing False lets the request finish without the thread being aborted. The redirect
        ' still goes out with the response.
        Response.Redirect("~/LOGIN.aspx", False)
    End Sub
End Class
