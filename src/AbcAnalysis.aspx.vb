''' <summary>
''' ABC Analysis (~/AbcAnalysis.aspx): the parties (their Sales vouchers) or the products (their Sales lines)
''' from-to by sales amount or quantity, largest first; while the cumulative share stays within "A up to %"
''' a row is A, within "B up to %" B, else C. The product group/category lists (products only) and the party
''' filter narrow it.
''' </summary>
Public Class AbcAnalysis
    Inherits InsightsReport

    Protected WithEvents txtFromDate As TextBox
    Protected WithEvents txtToDate As TextBox
    Protected WithEvents drpAnalyse As DropDownList
    Protected WithEvents drpMeasure As DropDownList
    Protected WithEvents txtA As TextBox
    Protected WithEvents txtB As TextBox
    Protected WithEvents chkPGroup As CheckBoxList
    Protected WithEvents chkPCategory As CheckBoxList
    Protected WithEvents btnClearProduct As LinkButton
    Protected WithEvents pnlProduct As Panel

    Protected Overrides ReadOnly Property ReportName As String
        Get
            Return "AbcAnalysis"
        End Get
    End Property

    Protected Overrides Sub Prepare()
        ' The period defaults to the session's year start through today; the product filter panel
        ' stays hidden until BuildReport shows it for products.
        txtFromDate.Text = BoxDate(CDate(Session("YearFrom")))
        txtToDate.Text = BoxDate(Today)
        ProductReports.BindFilters(CompanyNo, chkPGroup, chkPCategory)
        Ui.SetDisplay(pnlProduct, "none")
    End Sub

    Protected Sub btnClearProduct_Click(sender As Object, e As EventArgs)
        chkPGroup.ClearSelection()
        chkPCategory.ClearSelection()
        ' Rebuilding right after clearing the ticks shows the report unfiltered by group and
        ' category at once.
        ShowReport()
    End Sub

    Protected Overrides Function BuildReport() As String
        Dim products = drpAnalyse.SelectedValue = "PRODUCT"
        Ui.SetDisplay(pnlProduct, If(products, "flex", "none"))
        ' 70 and 90 are passed to NumberOf as fallbacks; equal limits are refused as well, since
        ' no row could then be B.
        Dim limitA = NumberOf(txtA, 70), limitB = NumberOf(txtB, 90)
        If limitA >= limitB Then Return "<p>A up to % must be below B up to %.</p>"
        Dim values As New List(Of Object) From {CompanyNo, DateOf(txtFromDate), DateOf(txtToDate)}
        ' Parties summed by amount use the voucher total with no line join, so a voucher with
        ' several lines is not counted once per line; quantity always comes from the lines.
        Dim measure = If(drpMeasure.SelectedValue = "QTY", "vi.qty", If(products, "vi.amount", "v.field06"))
        Dim sql = If(products,
            "select i.itemname as name, sum(" & measure & ") as total from vouchers v join accounts a on a.field01 = v.partyid " &
            "join voucher_items vi on vi.voucherid = v.field01 join items i on i.field01 = vi.itemid " &
            "where v.companyno = @p0 and v.field98 = 'Sales' and v.field02 between @p1 and @p2" & ProductReports.FilterSql(chkPGroup, chkPCategory, values) & PartyWhere("a", values) &
            " group by i.field01, i.itemname",
            "select a.accountname as name, sum(" & measure & ") as total from vouchers v join accounts a on a.field01 = v.partyid" &
            If(drpMeasure.SelectedValue = "QTY", " join voucher_items vi on vi.voucherid = v.field01 and vi.itemid is not null", "") &
            " where v.companyno = @p0 and v.field98 = 'Sales' and v.field02 between @p1 and @p2" & PartyWhere("a", values) &
            " group by a.field01, a.accountname")
        ' Only positive totals are kept, sorted largest first with ties by name, so the running
        ' share rises to 100%; with no rows the loop never divides by the zero grand total.
        Dim data = Db.Table("select * from (" & sql & ") t where total > 0 order by total desc, name", values.ToArray())
        Dim grand = data.Rows.Cast(Of DataRow).Sum(Function(r) CDec(r("total")))
        Dim rows As New List(Of String()), running = 0D
        For Each row As DataRow In data.Rows
            running += CDec(row("total"))
            ' E.g. totals 50, 30, 20 give cumulative 50%, 80%, 100%; with limits 70 and 90 these
            ' rows are A, B, C, so the row that crosses a limit falls in the next class.
            Dim cumulative = running * 100 / grand
            ' The rank is taken before the row is added, so numbering starts at 1.
            rows.Add({CStr(rows.Count + 1), Enc(row("name")), Amt(CDec(row("total"))), Amt(CDec(row("total")) * 100 / grand) & "%", Amt(cumulative) & "%",
                      If(cumulative <= limitA, "A", If(cumulative <= limitB, "B", "C"))})
        Next
        Return HtmlTable({"#", If(products, "Product", "Party"), If(drpMeasure.SelectedValue = "QTY", "Quantity", "Sales Amount"), "Share", "Cumulative", "Class"}, rows)
    End Function
End Class
