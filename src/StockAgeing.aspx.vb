''' <summary>
''' Stock Ageing &amp; Reorder (~/StockAgeing.aspx): each product's stock as on the date (ProductReports' rule),
''' its sales in the last Sales History months as an average a day and the days that stock covers. Status:
''' Dead when it sold nothing in the history, Reorder when the cover is under the Cover days, Overstock when
''' it is over three times the Cover days, else OK. The status list and the product lists narrow it.
''' </summary>
Public Class StockAgeing
    Inherits InsightsReport

    Protected WithEvents txtAsOn As TextBox
    Protected WithEvents txtMonths As TextBox
    Protected WithEvents txtCoverDays As TextBox
    Protected WithEvents drpStatus As DropDownList
    Protected WithEvents chkPGroup As CheckBoxList
    Protected WithEvents chkPCategory As CheckBoxList
    Protected WithEvents btnClearProduct As LinkButton

    Protected Overrides ReadOnly Property ReportName As String
        Get
            Return "StockAgeing"
        End Get
    End Property

    Protected Overrides Sub Prepare()
        txtAsOn.Text = BoxDate(Today)
        ProductReports.BindFilters(CompanyNo, chkPGroup, chkPCategory)
    End Sub

    Protected Sub btnClearProduct_Click(sender As Object, e As EventArgs)
        chkPGroup.ClearSelection()
        chkPCategory.ClearSelection()
        ShowReport()
    End Sub

    Protected Overrides Function BuildReport() As String
        Dim asOn = DateOf(txtAsOn), coverDays = NumberOf(txtCoverDays, 30)
        Dim since = asOn.AddMonths(-CInt(NumberOf(txtMonths, 3)))
        Dim values As New List(Of Object) From {CompanyNo, since, asOn}
        Dim data = Db.Table("select i.itemname, g.field02 as groupname, " &
            "i.openingqty + coalesce((select sum(o.qty) from item_opening o where o.productid = i.field01), 0) + " &
            "coalesce(sum(case when v.field98 in ('Purchase', 'Credit Note') then vi.qty when v.field98 in ('Sales', 'Debit Note') then -vi.qty end), 0) as stock, " &
            "coalesce(sum(vi.qty) filter (where v.field98 = 'Sales' and v.field02 > @p1), 0) as sold, " &
            "max(v.field02) filter (where v.field98 = 'Sales') as lastsale " &
            "from items i left join itemgroups g on g.field01 = i.groupid left join voucher_items vi on vi.itemid = i.field01 " &
            "left join vouchers v on v.field01 = vi.voucherid and v.field02 <= @p2 " &
            "where i.companyno = @p0" & ProductReports.FilterSql(chkPGroup, chkPCategory, values) &
            " group by i.field01, i.itemname, g.field02, i.openingqty order by i.itemname", values.ToArray())
        Dim rows As New List(Of String())
        For Each row As DataRow In data.Rows
            Dim stock = CDec(row("stock")), daily = CDec(row("sold")) / CDec((asOn - since).TotalDays)
            Dim cover = If(daily > 0, stock / daily, 0D)
            Dim status = If(daily = 0, "Dead", If(cover < coverDays, "Reorder", If(cover > 3 * coverDays, "Overstock", "OK")))
            If drpStatus.SelectedValue <> "ALL" AndAlso drpStatus.SelectedValue <> status Then Continue For
            rows.Add({Enc(row("itemname")), Enc(row("groupname")), ProductReports.Qty(stock), ProductReports.Qty(row("sold")), daily.ToString("0.00", Globalization.CultureInfo.InvariantCulture),
                      If(daily > 0, cover.ToString("0", Globalization.CultureInfo.InvariantCulture), ""), If(row("lastsale") Is DBNull.Value, "", ShowDate(CDate(row("lastsale")))), status})
        Next
        Return HtmlTable({"Product", "Group", "Stock", "Sold in History", "Avg Daily Sales", "Days of Cover", "Last Sale", "Status"}, rows)
    End Function
End Class
