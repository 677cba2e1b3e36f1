' Finds party openings that differ from opbill + opfreight, and vouchers of the session's year
' whose field06 differs from billamt + freightamt. Each set is shown in a grid with the sum of its
' differences, and the user can store a new split for any row. Both grids' row commands pass
' "id;row index" to UpdateSplit. Its update matches a row only when the typed bill and freight add
' up to the stored total. On success that grid is rebound, so the corrected row drops out.
Imports System.Globalization

''' <summary>
''' Vou. Cheking (~/integrity.aspx): party openings and vouchers whose bill + freight split does not
''' add up to the total; the user types the split and Update stores it.
''' </summary>
Public Class integrity
    Inherits System.Web.UI.Page

    Protected WithEvents LBLOPENINGDIFF As Label
    Protected WithEvents grdmaster As GridView
    Protected WithEvents record As GridView
    Protected WithEvents LBLTRANSACTIONDIFF As Label

    Protected Sub Page_Load(sender As Object, e As EventArgs)
        ' Binding only on the first request lets the grids come back from view state on a
        ' postback, with the typed amounts still in their boxes for UpdateSplit to read.
        If Not IsPostBack Then
            BindOpenings()
            BindVouchers()
        End If
    End Sub

    Private Sub BindOpenings()
        ' The "Diffrence" alias must keep this spelling in both queries, because TotalDifference
        ' sums it by name.
        Dim rows = Db.Table("select field01 as ""Field01"", accountname as ""AccountName"", opening, opbill as uopamt, opfreight as ""Ufreight"", " &
                            "opening - opbill - opfreight as ""Diffrence"" from accounts " &
                            "where companyno = @p0 and opening <> opbill + opfreight order by accountname", Session("CompanyNo"))
        grdmaster.DataSource = rows
        grdmaster.DataBind()
        LBLOPENINGDIFF.Text = TotalDifference(rows)
    End Sub

    ''' <summary>The open year's vouchers.</summary>
    Private Sub BindVouchers()
        ' field06 is the voucher total, and the session's year bounds are inclusive.
        Dim rows = Db.Table("select v.field01 as ""Field01"", v.field98, v.field02, v.field12, a.accountname as ""AccountName"", v.field06, " &
                            "v.billamt as ubillamt, v.freightamt as ""USFREAMT"", v.field06 - v.billamt - v.freightamt as ""Diffrence"" " &
                            "from vouchers v join accounts a on a.field01 = v.partyid " &
                            "where v.companyno = @p0 and v.field02 between @p1 and @p2 and v.field06 <> v.billamt + v.freightamt " &
                            "order by v.field02, v.field01", Session("CompanyNo"), Session("YearFrom"), Session("YearTo"))
        record.DataSource = rows
        record.DataBind()
        LBLTRANSACTIONDIFF.Text = TotalDifference(rows)
    End Sub

    Private Shared Function TotalDifference(rows As DataTable) As String
        ' With no rows the sum is DBNull and shows as 0.00; differences of 10.50 and -4.00 show as
        ' 6.50.
        Dim sum = rows.Compute("sum(Diffrence)", "")
        Return If(IsDBNull(sum), 0D, CDec(sum)).ToString("N2")
    End Function

    Protected Sub grdmaster_RowCommand(sender As Object, e As GridViewCommandEventArgs)
        If e.CommandName <> "Updateopening" Then Return
        If UpdateSplit(grdmaster, e.CommandArgument, "update accounts set opbill = @p0, opfreight = @p1 " &
                       "where field01 = @p2 and companyno = @p3 and opening = @p0 + @p1") Then BindOpenings()
    End Sub

    Protected Sub record_RowCommand(sender As Object, e As GridViewCommandEventArgs)
        If e.CommandName <> "UpdateRow" Then Return
        If UpdateSplit(record, e.CommandArgument, "update vouchers set billamt = @p0, freightamt = @p1 " &
                       "where field01 = @p2 and companyno = @p3 and field06 = @p0 + @p1") Then BindVouchers()
    End Sub

    ''' <summary>
    ''' Stores the bill and freight typed in the row of the argument "id;row index" when they add up to
    ''' the row's total (the update's condition); otherwise says so and stores nothing.
    ''' </summary>
    Private Function UpdateSplit(grid As GridView, argument As String, sql As String) As Boolean
        ' parts(0) is the record id and parts(1) the grid row, so "123;4" updates record 123 from
        ' the fifth row's boxes.
        Dim parts = argument.Split(";"c)
        Dim row = grid.Rows(CInt(parts(1)))
        Dim bill, freight As Decimal
        ' Amounts parse with the invariant culture, so "." is the decimal point on any server, and
        ' the update runs only when both amounts parse.
        If Decimal.TryParse(CType(row.FindControl("TXTBILLAMT"), TextBox).Text, NumberStyles.Number, CultureInfo.InvariantCulture, bill) AndAlso
           Decimal.TryParse(CType(row.FindControl("TXTFAMOUNT"), TextBox).Text, NumberStyles.Number, CultureInfo.InvariantCulture, freight) AndAlso
           Db.Execute(sql, bill, freight, CInt(parts(0)), Session("CompanyNo")) = 1 Then Return True
        Ui.Alert(Me, "Bill + Freight must be equal to the total amount. Nothing is updated.")
        Return False
    End Function
End Class
