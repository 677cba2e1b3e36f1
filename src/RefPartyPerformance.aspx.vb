''' <summary>
''' Ref Party / Salesman Performance (~/RefPartyPerformance.aspx): the receivable parties grouped by
''' their reference party or salesman, with each one's parties, sales and receipts of the period and
''' outstanding at its end.
''' </summary>
Public Class RefPartyPerformance
    Inherits FilterListReport

    ''' <summary>
    ''' Report reads these two boxes through DateBoxes.IsoDate and passes the session's YearFrom and
    ''' YearTo as the second argument. Prepare first fills them with those same bounds in yyyy-MM-dd
    ''' form.
    ''' </summary>
    Protected WithEvents txtFromDate As TextBox
    Protected WithEvents txtToDate As TextBox
    Protected WithEvents drpGroupBy As DropDownList

    Protected Overrides ReadOnly Property ReportName As String
        Get
            Return "Performance"
        End Get
    End Property

    Protected Overrides Sub Prepare()
        txtFromDate.Text = CDate(Session("YearFrom")).ToString("yyyy-MM-dd")
        txtToDate.Text = CDate(Session("YearTo")).ToString("yyyy-MM-dd")
        ' The item values matter: Report groups by a.salesman only when the selected value is
        ' exactly "salesman". Any other value groups by a.refparty.
        drpGroupBy.Items.Add(New ListItem("Reference Party", "refparty"))
        drpGroupBy.Items.Add(New ListItem("Salesman", "salesman"))
    End Sub

    Protected Overrides Function Report() As String
        Dim byColumn = If(drpGroupBy.SelectedValue = "salesman", "a.salesman", "a.refparty")
        ' The parameter order is fixed: @p0 company, @p1 from, @p2 to. Filters.Condition is handed
        ' this same list and appends its own values after these three, so they must stay first and
        ' in this order.
        Dim values As New List(Of Object) From {CInt(Session("CompanyNo")), DateBoxes.IsoDate(txtFromDate.Text, CDate(Session("YearFrom"))), DateBoxes.IsoDate(txtToDate.Text, CDate(Session("YearTo")))}
        ' The lateral subquery totals each account's vouchers once. Sales and Receipt vouchers
        ' count only between the two dates, inclusive. The balance takes every voucher up to To,
        ' including those before From: Sales, Payment and Debit Note add and other types subtract.
        ' Example: opening 1000, a 500 sale and a 300 receipt give outstanding 1200. A blank or
        ' null grouping value shows as "(None)".
        Dim sql = "select coalesce(nullif(trim(" & byColumn & "), ''), '(None)') as name, count(*) as parties, sum(s.sales) as sales, sum(s.receipts) as receipts, sum(a.opening + s.balance) as outstanding " &
                  "from accounts a join acgroups g on g.field01 = a.groupid cross join lateral (select " &
                  "coalesce(sum(case when v.field98 = 'Sales' and v.field02 between @p1::date and @p2::date then v.field06 end), 0) as sales, " &
                  "coalesce(sum(case when v.field98 = 'Receipt' and v.field02 between @p1::date and @p2::date then v.field06 end), 0) as receipts, " &
                  "coalesce(sum(case when v.field02 > @p2::date then 0 when v.field98 in ('Sales', 'Payment', 'Debit Note') then v.field06 else -v.field06 end), 0) as balance " &
                  "from vouchers v where v.partyid = a.field01) s where a.companyno = @p0 and g.nature = 'DEBTORS'"
        ' "group by 1" groups on the computed name expression itself, so all blank and null values
        ' fall into the one "(None)" row.
        sql &= Filters.Condition(values) & " group by 1 order by 1"
        Dim html As New Text.StringBuilder("<table class=""rp-table""><tr><th>" & drpGroupBy.SelectedItem.Text & "</th><th>Parties</th><th>Sales</th><th>Receipts</th><th>Outstanding</th></tr>")
        ' The slots run parallel to result columns 1 to 4: parties, sales, receipts, outstanding.
        Dim totals(3) As Decimal
        Dim data = Db.Table(sql, values.ToArray())
        For Each row As DataRow In data.Rows
            html.Append("<tr><td>" & HttpUtility.HtmlEncode(row("name")) & "</td>")
            For i = 0 To 3
                ' The i + 1 offset skips the name column. The party count (i = 0) prints as a
                ' whole number and the amounts print with two decimals.
                Dim value = CDec(row(i + 1))
                totals(i) += value
                html.Append("<td>" & value.ToString(If(i = 0, "0", "0.00")) & "</td>")
            Next
            html.Append("</tr>")
        Next
        ' With no rows the table ends in a message row and no Total row is added.
        If data.Rows.Count = 0 Then Return html.Append("<tr><td colspan=""5"">No records found</td></tr></table>").ToString()
        Return html.Append("<tr><th>Total</th>" & String.Join("", totals.Select(Function(t, i) "<th>" & t.ToString(If(i = 0, "0", "0.00")) & "</th>")) & "</tr></table>").ToString()
    End Function
End Class
