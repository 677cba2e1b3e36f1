''' <summary>The companies a logged-in user can open, and the site's data folder path.</summary>
Public Class CompanyList
    Inherits System.Web.UI.Page

    Protected WithEvents lblpath As Label
    Protected WithEvents gvCompanies As GridView
    Protected WithEvents hdSelectedCompany As HiddenField
    Protected WithEvents txtpath As TextBox
    Protected WithEvents btnsavepath As Button
    Protected WithEvents form1 As HtmlForm

    ''' <summary>
    ''' Runs on every request. Without a LoginId in the session it redirects and ends the response.
    ''' The grid is bound only on the first request, so its rows survive postbacks for
    ''' gvCompanies_RowCommand to read. The path label is reloaded each time, which runs before any
    ''' button handler.
    ''' </summary>
    Protected Sub Page_Load(sender As Object, e As EventArgs)
        If Session("LoginId") Is Nothing Then
            Response.Redirect("~/LOGIN.aspx", True)
            Return
        End If
        If Not IsPostBack Then
            ' The quoted aliases keep the capitalised names Field01 and Field02; PostgreSQL would
            ' fold unquoted aliases to lower case.
            gvCompanies.DataSource = Db.Table("select field01 as ""Field01"", field02 as ""Field02"" from company order by field01")
            gvCompanies.DataBind()
        End If
        lblpath.Text = HttpUtility.HtmlEncode(Convert.ToString(Db.Scalar("select value from site_settings where name = 'DataPath'")))
    End Sub

    Protected Sub gvCompanies_RowDataBound(sender As Object, e As GridViewRowEventArgs)
    End Sub

    ''' <summary>Opens the row's company with its latest financial year.</summary>
    Protected Sub gvCompanies_RowCommand(sender As Object, e As GridViewCommandEventArgs)
        If e.CommandName <> "SelectCompany" Then Return
        ' The command argument is a row index and the company number is that row's first cell
        ' text. For example, argument "2" reads the third row's first cell. Both must parse as
        ' integers, or CInt throws.
        Dim companyNo = CInt(gvCompanies.Rows(CInt(e.CommandArgument)).Cells(0).Text)
        Dim company = Db.Table("select field02, sessiontimeout from company where field01 = @p0", companyNo)
        ' The latest year is the one with the greatest field02; the query keeps only that single
        ' row.
        Dim year = Db.Table("select field01, field02, field03 from years where companyno = @p0 order by field02 desc limit 1", companyNo)
        ' If the company or its year is missing, the alert shows and the session is left as it
        ' was.
        If company.Rows.Count = 0 OrElse year.Rows.Count = 0 Then
            Ui.Alert(Me, "This company has no financial year.")
            Return
        End If
        hdSelectedCompany.Value = companyNo.ToString()
        Session("CompanyNo") = companyNo
        Session("CompanyName") = company.Rows(0)("field02")
        Session("YearNo") = year.Rows(0)("field01")
        Session("YearFrom") = CDate(year.Rows(0)("field02"))
        Session("YearTo") = CDate(year.Rows(0)("field03"))
        ' Session.Timeout is in minutes, so the company's stored value sets the session length in
        ' minutes.
        Session.Timeout = CInt(company.Rows(0)("sessiontimeout"))
        ' Passing False lets the request finish normally instead of ending it at once.
        Response.Redirect("~/Dashboard.aspx", False)
    End Sub

    Protected Sub btnsavepath_Click(sender As Object, e As EventArgs)
        If txtpath.Text.Trim() = "" Then
            Ui.Alert(Me, "Please enter the folder path.")
            Return
        End If
        ' Inserts the setting or overwrites the existing DataPath row. ON CONFLICT (name) needs a
        ' unique constraint on name.
        Db.Execute("insert into site_settings (name, value) values ('DataPath', @p0) on conflict (name) do update set value = excluded.value", txtpath.Text.Trim())
        ' Page_Load already filled the label with the old value, so the new one is written here.
        lblpath.Text = HttpUtility.HtmlEncode(txtpath.Text.Trim())
    End Sub
End Class
