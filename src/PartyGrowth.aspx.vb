Imports System.Globalization

''' <summary>
''' Party Growth (~/PartyGrowth.aspx): each party's Sales in the month against the month before. New: no
''' sales before the month; Lost: sales last month, none now; Growing: up by the Growth % threshold or more
''' (or back after a month without sales); Declining: down by the threshold or more; Steady: in between.
''' </summary>
Public Class PartyGrowth
    Inherits InsightsReport

    Protected WithEvents txtMonth As TextBox
    Protected WithEvents txtThreshold As TextBox
    Protected WithEvents drpStatus As DropDownList

    Protected Overrides ReadOnly Property ReportName As String
        Get
            Return "PartyGrowth"
        End Get
    End Property

    Protected Overrides Sub Prepare()
        txtMonth.Text = Today.ToString("yyyy-MM", CultureInfo.InvariantCulture)
    End Sub

    Protected Overrides Function BuildReport() As String
        Dim month As Date
        If Not Date.TryParseExact(txtMonth.Text.Trim(), "yyyy-MM", CultureInfo.InvariantCulture, DateTimeStyles.None, month) Then month = New Date(Today.Year, Today.Month, 1)
        Dim threshold = NumberOf(txtThreshold, 10)
        Dim values As New List(Of Object) From {CompanyNo, month, month.AddMonths(1), month.AddMonths(-1)}
        Dim data = Db.Table("select * from (select a.accountname, a.city, " &
            "coalesce(sum(v.field06) filter (where v.field02 >= @p1 and v.field02 < @p2), 0) as now, " &
            "coalesce(sum(v.field06) filter (where v.field02 >= @p3 and v.field02 < @p1), 0) as prev, " &
            "count(*) filter (where v.field02 < @p1) as before " &
            "from accounts a join vouchers v on v.partyid = a.field01 and v.field98 = 'Sales' where a.companyno = @p0" & PartyWhere("a", values) &
            " group by a.field01) t where now > 0 or prev > 0 order by accountname", values.ToArray())
        Dim rows As New List(Of String())
        For Each row As DataRow In data.Rows
            Dim now = CDec(row("now")), prev = CDec(row("prev")), growth = If(prev = 0, 0D, (now - prev) * 100 / prev)
            Dim status = If(CLng(row("before")) = 0, "New", If(now = 0, "Lost", If(prev = 0 OrElse growth >= threshold, "Growing", If(growth <= -threshold, "Declining", "Steady"))))
            If drpStatus.SelectedValue <> "ALL" AndAlso drpStatus.SelectedValue <> status Then Continue For
            rows.Add({Enc(row("accountname")), Enc(row("city")), Amt(prev), Amt(now), If(prev = 0, "-", Amt(growth) & "%"), status})
        Next
        Return HtmlTable({"Party", "City", "Previous Month", "This Month", "Growth %", "Status"}, rows)
    End Function
End Class
