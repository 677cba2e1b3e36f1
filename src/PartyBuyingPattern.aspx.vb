''' <summary>
''' Party Buying Pattern (~/PartyBuyingPattern.aspx): each party and product sold in the months before
''' the As On date, with how often it was bought, its usual gap and the days since it was last bought,
''' classed Regular, Due, Stopped or One Time.
''' </summary>
Public Class PartyBuyingPattern
    Inherits FilterListReport

    Protected WithEvents txtAsOn As TextBox
    Protected WithEvents drpMonths As DropDownList
    Protected WithEvents drpStatus As DropDownList
    Protected WithEvents txtSearch As TextBox

    Protected Overrides ReadOnly Property ReportName As String
        Get
            Return "PartyBuyingPattern"
        End Get
    End Property

    Protected Overrides Sub Prepare()
        ' The As On box is filled in the yyyy-MM-dd form that DateBoxes.IsoDate reads back in
        ' Report.
        txtAsOn.Text = Today.ToString("yyyy-MM-dd")
    End Sub

    ''' <summary>One Time: bought once; Regular: within its usual gap; Due: past it; Stopped: past twice the gap.</summary>
    Private Shared Function Status(count As Integer, gap As Integer, since As Integer) As String
        ' A single purchase has no gap to measure, so it is One Time whatever the days since.
        If count = 1 Then Return "One Time"
        ' Because count is the number of distinct dates, any count above 1 gives a gap of at least
        ' 1 day. With 4 purchase dates from 1 Jan to 31 Jan, the gap is round(30 / 3) = 10.
        If since <= gap Then Return "Regular"
        ' With a gap of 10 days, 15 days since is Due and 25 days since is Stopped.
        Return If(since <= 2 * gap, "Due", "Stopped")
    End Function

    Protected Overrides Function Report() As String
        Dim asOn = DateBoxes.IsoDate(txtAsOn.Text, Today)
        ' The window starts the chosen number of months before As On and excludes that start day.
        ' An empty search gives "%%", which matches every row.
        Dim values As New List(Of Object) From {CInt(Session("CompanyNo")), asOn.AddMonths(-CInt(drpMonths.SelectedValue)), asOn, "%" & txtSearch.Text.Trim() & "%"}
        ' The gap is the average number of days between distinct purchase dates, and since is As
        ' On minus the last purchase in whole days.
        Dim sql = "with p as (select v.partyid, vi.itemid, count(distinct v.field02)::int as n, min(v.field02) as first, max(v.field02) as last " &
                  "from vouchers v join voucher_items vi on vi.voucherid = v.field01 " &
                  "where v.companyno = @p0 and v.field98 = 'Sales' and vi.itemid is not null and v.field02 > @p1::date and v.field02 <= @p2::date group by v.partyid, vi.itemid) " &
                  "select a.accountname, coalesce(a.city, '') as city, i.itemname, p.n, p.last, " &
                  "case when p.n > 1 then round((p.last - p.first)::numeric / (p.n - 1))::int else 0 end as gap, (@p2::date - p.last) as since " &
                  "from p join accounts a on a.field01 = p.partyid join items i on i.field01 = p.itemid " &
                  "where (a.accountname ilike @p3 or i.itemname ilike @p3 or coalesce(a.city, '') ilike @p3)"
        ' The filter lists append their conditions and parameter values after @p0–@p3, so the
        ' values list is passed in complete.
        sql &= Filters.Condition(values) & " order by a.accountname, i.itemname"
        Dim html As New Text.StringBuilder("<table class=""bp-table""><tr><th>Party</th><th>City</th><th>Product</th><th>Purchases</th><th>Last Purchase</th><th>Usual Gap (Days)</th><th>Days Since</th><th>Status</th></tr>")
        Dim shown = 0
        For Each row As DataRow In Db.Table(sql, values.ToArray()).Rows
            Dim rowStatus = Status(CInt(row("n")), CInt(row("gap")), CInt(row("since")))
            Dim wanted = drpStatus.SelectedValue
            ' ALL keeps every row, LATE keeps Due and Stopped together, and any other value keeps
            ' only that exact status.
            If wanted <> "ALL" AndAlso rowStatus <> wanted AndAlso Not (wanted = "LATE" AndAlso (rowStatus = "Due" OrElse rowStatus = "Stopped")) Then Continue For
            shown += 1
            html.Append("<tr><td>" & HttpUtility.HtmlEncode(row("accountname")) & "</td><td>" & HttpUtility.HtmlEncode(row("city")) & "</td><td>" &
                        HttpUtility.HtmlEncode(row("itemname")) & "</td><td>" & row("n").ToString() & "</td><td>" & CDate(row("last")).ToString("dd/MM/yyyy") &
                        "</td><td>" & If(CInt(row("n")) > 1, row("gap").ToString(), "") & "</td><td>" & row("since").ToString() & "</td><td>" & rowStatus & "</td></tr>")
        Next
        ' The placeholder row spans all eight columns.
        If shown = 0 Then html.Append("<tr><td colspan=""8"">No records found</td></tr>")
        Return html.Append("</table>").ToString()
    End Function
End Class
