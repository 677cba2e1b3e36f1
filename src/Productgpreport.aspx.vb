''' <summary>
''' Product GP Report (~/Productgpreport.aspx): for From-To, each item's sales, cost and gross profit.
''' The cost rate is the item's opening rate (Product Opening Rate, weighted by the opening quantities),
''' else its average purchase rate up to the To date.
''' </summary>
Public Class Productgpreport
    Inherits System.Web.UI.Page

    Protected WithEvents txtfromdate As TextBox
    Protected WithEvents cal1 As AjaxControlToolkit.CalendarExtender
    Protected WithEvents txttodate As TextBox
    Protected WithEvents CalendarExtender1 As AjaxControlToolkit.CalendarExtender
    Protected WithEvents btnrefresh As Button
    Protected WithEvents btnexcel As Button
    Protected WithEvents btnpdf As Button
    Protected WithEvents Button1 As Button
    Protected WithEvents txtpgroup As TextBox
    Protected WithEvents chkpgroupall As CheckBox
    Protected WithEvents chkpgroup As CheckBoxList
    Protected WithEvents btngroupok As Button
    Protected WithEvents Button4 As Button
    Protected WithEvents txtcategory As TextBox
    Protected WithEvents chkcategoryall As CheckBox
    Protected WithEvents chkcategory As CheckBoxList
    Protected WithEvents btncategoryok As Button
    Protected WithEvents Button6 As Button
    Protected WithEvents TXTSEARCHPARTYNAME As TextBox
    Protected WithEvents ltstock As Literal

    Protected Sub Page_Load(sender As Object, e As EventArgs)
        ' Only the first request fills the boxes and filters; on postbacks the typed dates and the
        ' ticked items stay as posted.
        If IsPostBack Then Return
        txtfromdate.Text = CDate(Session("YearFrom")).ToString("dd/MM/yyyy")
        txttodate.Text = CDate(Session("YearTo")).ToString("dd/MM/yyyy")
        BindFilters(CInt(Session("CompanyNo")), chkpgroup, chkcategory)
        Show()
    End Sub

    Protected Sub txtfromdate_TextChanged(sender As Object, e As EventArgs)
        Show()
    End Sub

    Protected Sub txttodate_TextChanged(sender As Object, e As EventArgs)
        Show()
    End Sub

    Protected Sub btnrefresh_Click(sender As Object, e As EventArgs)
        Show()
    End Sub

    ''' <summary>Both Ok buttons (group and category).</summary>
    Protected Sub btngroupok_Click(sender As Object, e As EventArgs)
        ' Both boxes are refreshed whichever Ok was pressed, so each box matches its list before
        ' the report is rebuilt.
        ShowChosen(txtpgroup, chkpgroup)
        ShowChosen(txtcategory, chkcategory)
        Show()
    End Sub

    Protected Sub btnexcel_Click(sender As Object, e As EventArgs)
        Dim html = Report()
        ' With a bad date nothing is exported; the page shows the date message instead.
        If html Is Nothing Then Show() Else Export.Excel(Response, html, "ProductGP")
    End Sub

    Protected Sub btnpdf_Click(sender As Object, e As EventArgs)
        Dim html = Report()
        If html Is Nothing Then Show() Else Export.Pdf(Response, html, "ProductGP", True)
    End Sub

    Private Sub Show()
        ltstock.Text = If(Report(), "<p>Please enter From and To dates as dd/MM/yyyy.</p>")
    End Sub

    ''' <summary>The report, or Nothing when a date is not dd/MM/yyyy.</summary>
    Private Function Report() As String
        Dim fromDate = ParseDate(txtfromdate.Text), toDate = ParseDate(txttodate.Text)
        If Not fromDate.HasValue OrElse Not toDate.HasValue Then Return Nothing
        ' Company, From and To must be @p0 to @p2 before FilterSql appends the ticked ids, which
        ' it numbers from the list's length.
        Dim values As New List(Of Object) From {Session("CompanyNo"), fromDate.Value, toDate.Value}
        ' The inner join to the sales totals keeps only items sold in From-To. The opening rate is
        ' weighted by quantity over the openings that have a rate, and falls back to their plain
        ' average when those quantities sum to zero. The purchase rate is amount over quantity of
        ' every purchase up to To, including those before From. With neither rate the cost is 0
        ' and the whole sale counts as profit.
        Dim table = Db.Table("select i.itemname, g.field02 as groupname, s.qty, s.amount, coalesce(o.rate, p.rate, 0) as costrate " &
            "from items i left join itemgroups g on g.field01 = i.groupid " &
            "join (select vi.itemid, sum(vi.qty) as qty, sum(vi.amount) as amount from voucher_items vi join vouchers v on v.field01 = vi.voucherid " &
            "  where v.companyno = @p0 and v.field98 = 'Sales' and v.field02 between @p1 and @p2 group by vi.itemid) s on s.itemid = i.field01 " &
            "left join (select productid, coalesce(sum(qty * rate) / nullif(sum(qty), 0), avg(rate)) as rate from item_opening " &
            "  where rate > 0 group by productid) o on o.productid = i.field01 " &
            "left join (select vi.itemid, sum(vi.amount) / nullif(sum(vi.qty), 0) as rate from voucher_items vi join vouchers v on v.field01 = vi.voucherid " &
            "  where v.companyno = @p0 and v.field98 = 'Purchase' and v.field02 <= @p2 group by vi.itemid) p on p.itemid = i.field01 " &
            "where i.companyno = @p0" & FilterSql(chkpgroup, chkcategory, values) & " order by g.field02, i.itemname", values.ToArray())
        Dim rows As New List(Of String())
        Dim totalSales, totalCost As Decimal
        For Each row As DataRow In table.Rows
            ' Cost is sold quantity times cost rate, rounded to two places (4 x 12.50 = 50.00), so
            ' the totals add the rounded costs shown.
            Dim sales = CDec(row("amount")), cost = Math.Round(CDec(row("qty")) * CDec(row("costrate")), 2)
            ' groupname is DBNull for items without a group and prints empty.
            rows.Add({row("itemname"), row("groupname").ToString(), Qty(row("qty")), Amount(sales), Amount(row("costrate")), Amount(cost), Amount(sales - cost), Percent(sales, cost)})
            totalSales += sales
            totalCost += cost
        Next
        ' The total GP % comes from summed sales and cost, not from averaging the item
        ' percentages.
        rows.Add({"Total", "", "", Amount(totalSales), "", Amount(totalCost), Amount(totalSales - totalCost), Percent(totalSales, totalCost)})
        Return HtmlTable(Session("CompanyName") & " - Product GP " & txtfromdate.Text & " to " & txttodate.Text,
                         {"Product", "Group", "Qty", "Sales", "Cost Rate", "Cost", "GP", "GP %"}, rows)
    End Function

    Private Function Percent(sales As Decimal, cost As Decimal) As String
        ' No sales gives 0 instead of a division by zero. Sales 1000 and cost 750 give 25.00, and
        ' a cost above sales gives a negative percent.
        Return Amount(If(sales = 0, 0D, (sales - cost) * 100D / sales))
    End Function
End Class
