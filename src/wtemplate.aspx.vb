''' <summary>
''' WhatsApp Template (~/wtemplate.aspx): the company's message templates, by the report (page code)
''' they are for. The scripts that opened the list and posted the chosen template's id are lost:
''' View Template, Edit and Delete post back, the list's links carry the id in __EVENTARGUMENT,
''' and the server shows the list (with the edit form) in place.
''' </summary>
Public Class wtemplate
    Inherits System.Web.UI.Page

    Protected WithEvents btncreate As Button
    Protected WithEvents btnview As Button
    Protected WithEvents awhatsapp As HtmlAnchor
    Protected WithEvents drpselectpage As DropDownList
    Protected WithEvents txtformatename As TextBox
    Protected WithEvents ltspanvalue As Literal
    Protected WithEvents txtmessage As TextBox
    Protected WithEvents btnsavetemplate As Button
    Protected WithEvents ltuser As Literal
    Protected WithEvents txtTemplateName1 As TextBox
    Protected WithEvents ltledit As Literal
    Protected WithEvents txtMessage1 As TextBox
    Protected WithEvents btnupdate As Button
    Protected WithEvents btnClose As Button
    Protected WithEvents hdtempid As HiddenField
    Protected WithEvents hdpageid As HiddenField
    Protected WithEvents btnloadvar As Button
    Protected WithEvents hdDeleteTemplateId As HiddenField
    Protected WithEvents btnDeleteTemplate As Button

    Private ReadOnly Property CompanyNo As Integer
        Get
            Return CInt(Session("CompanyNo"))
        End Get
    End Property

    Protected Sub drpselectpage_SelectedIndexChanged(sender As Object, e As EventArgs)
        ltspanvalue.Text = VariableList(drpselectpage.SelectedValue)
    End Sub

    Protected Sub btnsavetemplate_Click(sender As Object, e As EventArgs)
        If drpselectpage.SelectedValue = "S" Then
            Ui.Alert(Me, "Please select a page.")
        ElseIf txtformatename.Text.Trim() = "" OrElse txtmessage.Text.Trim() = "" Then
            Ui.Alert(Me, "Please enter template name and message.")
        Else
            Db.Execute("insert into wtemplates (companyno, pagecode, name, message) values (@p0, @p1, @p2, @p3)", CompanyNo, drpselectpage.SelectedValue, txtformatename.Text.Trim(), txtmessage.Text.Trim())
            txtformatename.Text = ""
            txtmessage.Text = ""
            Ui.Alert(Me, "Template saved.")
        End If
    End Sub

    Protected Sub btnview_Click(sender As Object, e As EventArgs) Handles btnview.Click
        ShowList()
    End Sub

    Protected Sub btnloadvar_Click(sender As Object, e As EventArgs)
        Dim template = Db.Table("select id, pagecode, name, message from wtemplates where id = @p0 and companyno = @p1", PostedId(hdtempid), CompanyNo)
        If template.Rows.Count > 0 Then
            hdpageid.Value = CStr(template.Rows(0)("pagecode"))
            txtTemplateName1.Text = CStr(template.Rows(0)("name"))
            txtMessage1.Text = CStr(template.Rows(0)("message"))
            ltledit.Text = VariableList(hdpageid.Value)
        End If
        ShowList()
    End Sub

    Protected Sub btnupdate_Click(sender As Object, e As EventArgs)
        If txtTemplateName1.Text.Trim() = "" OrElse txtMessage1.Text.Trim() = "" Then
            Ui.Alert(Me, "Please enter template name and message.")
        Else
            Db.Execute("update wtemplates set name = @p0, message = @p1 where id = @p2 and companyno = @p3", txtTemplateName1.Text.Trim(), txtMessage1.Text.Trim(), CInt(Val(hdtempid.Value)), CompanyNo)
            Ui.Alert(Me, "Template updated.")
        End If
        ShowList()
    End Sub

    Protected Sub btnDeleteTemplate_Click(sender As Object, e As EventArgs)
        Db.Execute("delete from wtemplates where id = @p0 and companyno = @p1", PostedId(hdDeleteTemplateId), CompanyNo)
        ShowList()
    End Sub

    ''' <summary>The template id a list link posted (or the hidden field's, when posted by a form).</summary>
    Private Function PostedId(field As HiddenField) As Integer
        If Request.Form("__EVENTARGUMENT") <> "" Then field.Value = Request.Form("__EVENTARGUMENT")
        Return CInt(field.Value)
    End Function

    Private Function VariableList(pageCode As String) As String
        If Not WhatsApp.Variables.ContainsKey(pageCode) Then Return ""
        Return String.Join(" ", WhatsApp.Variables(pageCode).Select(Function(v) "<span class=""variable"">{" & v & "}</span>"))
    End Function

    ''' <summary>Shows the list box (with the edit form); the list itself is built when the page renders.</summary>
    Private Sub ShowList()
        listShown = True
        ' The list box is static markup hidden by its style; the lost viewtemp() script showed it.
        For Each literal In ltuser.Parent.Controls.OfType(Of LiteralControl)()
            literal.Text = literal.Text.Replace("id=""divviewtemp"" class=""box1"" style=""display: none;""", "id=""divviewtemp"" class=""box1""")
        Next
    End Sub

    Private listShown As Boolean

    ''' <summary>Lists the company's templates with Edit and Delete links, registering each link's id for event validation.</summary>
    Protected Overrides Sub Render(writer As HtmlTextWriter)
        If listShown Then
            Dim html As New Text.StringBuilder("<table class=""template-table""><tr><th>Page</th><th>Template Name</th><th>Message</th><th></th><th></th></tr>")
            For Each row As DataRow In Db.Table("select id, pagecode, name, message from wtemplates where companyno = @p0 order by pagecode, name", CompanyNo).Rows
                Dim page = drpselectpage.Items.FindByValue(CStr(row("pagecode")))
                html.Append("<tr><td>" & HttpUtility.HtmlEncode(If(page Is Nothing, CStr(row("pagecode")), page.Text)) & "</td><td>" & HttpUtility.HtmlEncode(row("name")) &
                            "</td><td>" & HttpUtility.HtmlEncode(row("message")) & "</td><td>" & PostBackLink(btnloadvar, "Edit", row("id").ToString()) &
                            "</td><td>" & PostBackLink(btnDeleteTemplate, "Delete", row("id").ToString()) & "</td></tr>")
            Next
            ltuser.Text = html.Append("</table>").ToString()
        End If
        MyBase.Render(writer)
    End Sub

    Private Function PostBackLink(button As Button, text As String, id As String) As String
        ClientScript.RegisterForEventValidation(button.UniqueID, id)
        Return "<a href=""javascript:" & ClientScript.GetPostBackEventReference(button, id) & """>" & text & "</a>"
    End Function
End Class
