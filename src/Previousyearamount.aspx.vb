Imports System.Globalization

''' <summary>
''' Previous Year Amount (~/Previousyearamount.aspx): each party's previous-year amount
''' (accounts.prevyearamt), typed in the grid and saved all at once; the analysis pages read it from there.
''' </summary>
Public Class Previousyearamount
    Inherits System.Web.UI.Page

    Protected WithEvents grdmaster As GridView
    Protected WithEvents btnsaveall As Button

    Protected Sub Page_Load(sender As Object, e As EventArgs)
        If Not IsPostBack Then BindParties()
    End Sub

    ''' <summary>The grid's markup names no keys: the party ids are kept as its data keys.</summary>
    Private Sub BindParties()
        grdmaster.DataKeyNames = New String() {"field01"}
        grdmaster.DataSource = Db.Table("select a.field01, a.accountname as ""AccountName"", g.field02 as ppgroup, a.prevyearamt as ""Amount"" " &
                                        "from accounts a left join acgroups g on g.field01 = a.groupid " &
                                        "where a.companyno = @p0 order by g.field02, a.accountname", Session("CompanyNo"))
        grdmaster.DataBind()
    End Sub

    ''' <summary>Stores every row's amount; a blank box clears it, one that isn't a number keeps it.</summary>
    Protected Sub btnsaveall_Click(sender As Object, e As EventArgs)
        Db.InTransaction(
            Sub(execute)
                For Each row As GridViewRow In grdmaster.Rows
                    Dim amount As Decimal
                    Dim text = CType(row.FindControl("TXTBILLAMT"), TextBox).Text.Trim()
                    If text <> "" AndAlso Not Decimal.TryParse(text, NumberStyles.Number, CultureInfo.InvariantCulture, amount) Then Continue For
                    execute("update accounts set prevyearamt = @p0 where field01 = @p1 and companyno = @p2",
                            {If(text = "", Nothing, CObj(amount)),
                             grdmaster.DataKeys(row.RowIndex).Value, Session("CompanyNo")})
                Next
            End Sub)
        BindParties()
        Ui.Alert(Me, "Amounts saved.")
    End Sub
End Class
