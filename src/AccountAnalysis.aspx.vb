''' <summary>
''' Markup wires the refresh, Excel and PDF clicks here; Print never posts back.
''' The open year's amounts per account group: opening, debit, credit and closing (debit-positive).
''' </summary>
Public Class AccountAnalysis
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Only the first request builds the report; after that, only the refresh button rebuilds the
    ''' literal.
    ''' </summary>
    Private Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
        If Not IsPostBack Then ltproduct.Text = Report()
    End Sub

    Protected Sub btnrefresh_Click(sender As Object, e As EventArgs)
        ltproduct.Text = Report()
    End Sub

    Protected Sub btnexcel_Click(sender As Object, e As EventArgs)
        Export.Excel(Response, Report(), "AccountAnalysis")
    End Sub

    Protected Sub btnpdf_Click(sender As Object, e As EventArgs)
        Export.Pdf(Response, Report(), "AccountAnalysis")
    End Sub

    Private Function Report() As String
        ' The lateral subquery always returns one row per account, so accounts with no vouchers
        ' still count, with zeros. Vouchers dated before @p1 are folded into the opening balance
        ' through their signed sum. Only vouchers from @p1 through @p2 feed debit and credit,
        ' split by voucher type. Accounts without a matching group fall under an empty group name.
        Dim table = Db.Table("select coalesce(g.field02, '') as groupname, count(*) as accounts, sum(a.opening + t.before) as opening, " &
            "sum(t.debit) as debit, sum(t.credit) as credit from accounts a left join acgroups g on g.field01 = a.groupid " &
            "cross join lateral (select coalesce(sum(v.field06) filter (where v.field98 in ('Sales', 'Payment', 'Debit Note') and v.field02 >= @p1), 0) as debit, " &
            "  coalesce(sum(v.field06) filter (where v.field98 in ('Receipt', 'Purchase', 'Credit Note') and v.field02 >= @p1), 0) as credit, " &
            "  coalesce(sum(" & PartyLedger.SignedSql(True, True) & ") filter (where v.field02 < @p1), 0) as before " &
            "  from vouchers v where v.partyid = a.field01 and v.field02 <= @p2) t " &
            "where a.companyno = @p0 group by 1 order by 1", Session("CompanyNo"), Session("YearFrom"), Session("YearTo"))
        Dim rows As New List(Of String())
        Dim total(3) As Decimal
        For Each row As DataRow In table.Rows
            ' Closing follows the debit-positive rule, for example opening 100, debit 50 and
            ' credit 30 give 120.
            Dim closing = CDec(row("opening")) + CDec(row("debit")) - CDec(row("credit"))
            rows.Add({row("groupname"), row("accounts").ToString(), Amount(row("opening")), Amount(row("debit")), Amount(row("credit")), Amount(closing)})
            ' Slots hold opening, debit, credit and closing in the same order as the columns.
            total(0) += CDec(row("opening")) : total(1) += CDec(row("debit")) : total(2) += CDec(row("credit")) : total(3) += closing
        Next
        ' The total row is added even when no groups are returned, and then shows zeros.
        rows.Add({"Total", "", Amount(total(0)), Amount(total(1)), Amount(total(2)), Amount(total(3))})
        ' The title depends on the session's year dates, and CDate fails if they are missing.
        Return HtmlTable(Session("CompanyName") & " - Account Analysis " & CDate(Session("YearFrom")).ToString("dd/MM/yyyy") & " to " & CDate(Session("YearTo")).ToString("dd/MM/yyyy"),
                         {"Group", "Accounts", "Opening", "Debit", "Credit", "Closing"}, rows)
    End Function
End Class
