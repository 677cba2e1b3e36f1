''' <summary>
''' Daily MIS (~/DailyMis.aspx): for the date (today at first; Previous Day and Next Day move it by a day and
''' show it) the day's Sales and Receipts, the calls logged, the promises due that day (calls whose promise
''' is dated on it) and the receivable balances older than Overdue After days as on it.
''' </summary>
Public Class DailyMis
    Inherits InsightsReport

    Protected WithEvents btnPrevDay As Button
    Protected WithEvents txtDate As TextBox
    Protected WithEvents btnNextDay As Button
    Protected WithEvents txtOverdueDays As TextBox

    Protected Overrides ReadOnly Property ReportName As String
        Get
            Return "DailyMis"
        End Get
    End Property

    ''' <summary>
    ''' The report is built at once, so the first view shows today without a click.
    ''' </summary>
    Protected Overrides Sub Prepare()
        txtDate.Text = BoxDate(Today)
        ShowReport()
    End Sub

    ''' <summary>
    ''' Steps from whatever date is in the box, so a typed date moves by one day from itself.
    ''' </summary>
    Protected Sub btnPrevDay_Click(sender As Object, e As EventArgs)
        txtDate.Text = BoxDate(DateOf(txtDate).AddDays(-1))
        ShowReport()
    End Sub

    Protected Sub btnNextDay_Click(sender As Object, e As EventArgs)
        txtDate.Text = BoxDate(DateOf(txtDate).AddDays(1))
        ShowReport()
    End Sub

    Protected Overrides Function BuildReport() As String
        Dim day = DateOf(txtDate)
        ' Returns a single row of independent subqueries, with @p0 the company and @p1 the day.
        ' Sales and receipts count only vouchers dated exactly on the day. Promises due count
        ' calls with a positive combined promise reminded for that day.
        Dim data = Db.Table("select " &
            "(select count(*) from vouchers where companyno = @p0 and field98 = 'Sales' and field02 = @p1) as salescount, " &
            "(select coalesce(sum(field06), 0) from vouchers where companyno = @p0 and field98 = 'Sales' and field02 = @p1) as sales, " &
            "(select count(*) from vouchers where companyno = @p0 and field98 = 'Receipt' and field02 = @p1) as receiptcount, " &
            "(select coalesce(sum(field06), 0) from vouchers where companyno = @p0 and field98 = 'Receipt' and field02 = @p1) as receipts, " &
            "(select count(*) from calls where companyno = @p0 and calldate = @p1) as calls, " &
            "(select count(*) from calls where companyno = @p0 and reminderdate = @p1 and promisebill + promisefreight > 0) as promisecount, " &
            "(select coalesce(sum(promisebill + promisefreight), 0) from calls where companyno = @p0 and reminderdate = @p1) as promised",
            CompanyNo, day).Rows(0)
        ' Each debtor's balance up to the day, less its debit-side vouchers from the cutoff to the
        ' day, floored at zero by greatest. For example, balance 80,000 with 50,000 recent debits
        ' gives 30,000 overdue. The date test sits in the join, so a party with no vouchers still
        ' shows its opening.
        Dim overdue = Db.Table("select greatest(a.opening + coalesce(sum(" & Signed & "), 0) - " &
            "coalesce(sum(v.field06) filter (where v.field98 in ('Sales', 'Payment', 'Debit Note') and v.field02 >= @p2), 0), 0) as overdue " &
            "from accounts a join acgroups g on g.field01 = a.groupid left join vouchers v on v.partyid = a.field01 and v.field02 <= @p1 " &
            "where a.companyno = @p0 and g.nature = 'DEBTORS' group by a.field01", CompanyNo, day, day.AddDays(-NumberOf(txtOverdueDays, 60))).
            Rows.Cast(Of DataRow).Select(Function(r) CDec(r("overdue"))).Where(Function(x) x > 0).ToList()
        ' The overdue row's label repeats the box text, HTML-encoded; its count is parties and its
        ' amount their sum.
        Return "<h3>Daily MIS: " & ShowDate(day) & "</h3>" & HtmlTable({"", "Count", "Amount"}, {
            New String() {"Sales", CStr(data("salescount")), Amt(CDec(data("sales")))},
            New String() {"Receipts", CStr(data("receiptcount")), Amt(CDec(data("receipts")))},
            New String() {"Calls logged", CStr(data("calls")), ""},
            New String() {"Promises due", CStr(data("promisecount")), Amt(CDec(data("promised")))},
            New String() {"Overdue outstanding (over " & Enc(txtOverdueDays.Text) & " days)", CStr(overdue.Count), Amt(overdue.Sum())}})
    End Function
End Class
