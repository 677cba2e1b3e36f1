''' <summary>
''' Call Report (~/callreport.aspx): the calls logged in a period, narrowed by party, remark and
''' reminder status, as a KPI strip and five views (detail, by party, by remark, by day, promises).
''' The tabs' script is lost: each view's heading posts back to make it the active one (hfActiveTab),
''' the one Export Excel sends.
''' </summary>
Public Class callreport
    Inherits System.Web.UI.Page

    Protected WithEvents hfActiveTab As HiddenField
    Protected WithEvents txtFromDate As TextBox
    Protected WithEvents txtToDate As TextBox
    Protected WithEvents drpParty As DropDownList
    Protected WithEvents drpRemarks As DropDownList
    Protected WithEvents drpReminder As DropDownList
    Protected WithEvents btnShow As Button
    Protected WithEvents btnReset As Button
    Protected WithEvents btnExport As Button
    Protected WithEvents ltKpi As Literal
    Protected WithEvents ltDetail As Literal
    Protected WithEvents ltParty As Literal
    Protected WithEvents ltRemark As Literal
    Protected WithEvents ltDay As Literal
    Protected WithEvents ltPromise As Literal

    Private ReadOnly Property CompanyNo As Integer
        Get
            ' The value is read from the session on every use, so each query uses the company
            ' currently chosen in the session.
            Return CInt(Session("CompanyNo"))
        End Get
    End Property

    Protected Sub Page_Load(sender As Object, e As EventArgs)
        If Not IsPostBack Then
            ' Only parties that have calls in this company are listed; the "All" item's value "0"
            ' turns off the party filter through "@p4 = 0" in Build.
            drpParty.DataSource = Db.Table("select distinct a.field01, a.accountname from calls c join accounts a on a.field01 = c.partyid where c.companyno = @p0 order by a.accountname", CompanyNo)
            drpParty.DataValueField = "field01"
            drpParty.DataTextField = "accountname"
            drpParty.DataBind()
            drpParty.Items.Insert(0, New ListItem("All", "0"))
            ' Remarks are trimmed and blank ones dropped, matching the trim(c.remarks) = @p5 test
            ' in Build; the empty "All" value turns that test off.
            drpRemarks.DataSource = Db.Table("select distinct trim(remarks) as remarks from calls where companyno = @p0 and coalesce(trim(remarks), '') <> '' order by 1", CompanyNo)
            drpRemarks.DataTextField = "remarks"
            drpRemarks.DataBind()
            drpRemarks.Items.Insert(0, New ListItem("All", ""))
            ' On the first request, Reset fills the default filters and renders every view once.
            Reset()
        ElseIf Request.Form("__EVENTTARGET") = hfActiveTab.UniqueID Then
            ' The heading link sends the tab name as the event argument rather than as the field's
            ' value, so it is copied in here before Show marks the new active view.
            hfActiveTab.Value = Request.Form("__EVENTARGUMENT")
            Show()
        End If
    End Sub

    Protected Sub btnShow_Click(sender As Object, e As EventArgs)
        Show()
    End Sub

    Protected Sub btnReset_Click(sender As Object, e As EventArgs)
        Reset()
    End Sub

    Protected Sub btnExport_Click(sender As Object, e As EventArgs)
        Dim views = Build()
        ' An empty or unknown tab name falls back to the detail view.
        Dim tab = If(views.ContainsKey(hfActiveTab.Value), hfActiveTab.Value, "detail")
        Export.Excel(Response, views(tab), "CallReport_" & tab)
    End Sub

    Private Sub Reset()
        txtFromDate.Text = CDate(Session("YearFrom")).ToString("yyyy-MM-dd")
        txtToDate.Text = CDate(Session("YearTo")).ToString("yyyy-MM-dd")
        drpParty.SelectedIndex = 0
        drpRemarks.SelectedIndex = 0
        drpReminder.SelectedIndex = 0
        hfActiveTab.Value = "detail"
        ' Reset ends with Show, so the cleared filters take effect at once.
        Show()
    End Sub

    Private Sub Show()
        Dim views = Build()
        ltDetail.Text = Heading("detail", "Detail") & views("detail")
        ltParty.Text = Heading("party", "By Party") & views("party")
        ltRemark.Text = Heading("remark", "By Remark") & views("remark")
        ltDay.Text = Heading("day", "By Day") & views("day")
        ltPromise.Text = Heading("promise", "Promises") & views("promise")
        ltKpi.Text = views("kpi")
    End Sub

    ''' <summary>A view's heading: a link that makes it the active view.</summary>
    Private Function Heading(tab As String, title As String) As String
        ' The postback link holds quotes, so it is attribute-encoded before being placed in href;
        ' the active heading gets " (active)" appended.
        Return "<h4><a href=""" & HttpUtility.HtmlAttributeEncode(ClientScript.GetPostBackClientHyperlink(hfActiveTab, tab)) & """>" & title & If(hfActiveTab.Value = tab, " (active)", "") & "</a></h4>"
    End Function

    ''' <summary>The KPI strip and the five views' tables of the chosen calls.</summary>
    Private Function Build() As Dictionary(Of String, String)
        ' The parameter order fixes the names the query uses: @p0 company, @p1 and @p2 the period,
        ' @p3 today, @p4 party, @p5 remark.
        Dim values As New List(Of Object) From {CompanyNo, DateBoxes.IsoDate(txtFromDate.Text, CDate(Session("YearFrom"))), DateBoxes.IsoDate(txtToDate.Text, CDate(Session("YearTo"))), Today,
                                                CInt(drpParty.SelectedValue), drpRemarks.SelectedValue}
        ' A reminder choice not found in this map, such as an all option, adds no condition.
        Dim reminder = New Dictionary(Of String, String) From {{"OVERDUE", " and c.reminderdate < @p3::date"}, {"TODAY", " and c.reminderdate = @p3::date"}, {"UPCOMING", " and c.reminderdate > @p3::date"}}
        ' The period is inclusive at both ends. The newest-first order matters later, because the
        ' party and day views take each group's first row as its latest.
        Dim calls = Db.Table("select c.calldate, c.reminderdate, c.partyid, a.accountname, coalesce(a.city, '') as city, coalesce(trim(c.remarks), '') as remarks, coalesce(c.extra_remarks, '') as extra, " &
                             "c.promisebill, c.promisefreight, coalesce(c.username, '') as username from calls c join accounts a on a.field01 = c.partyid " &
                             "where c.companyno = @p0 and c.calldate between @p1::date and @p2::date and (@p4 = 0 or c.partyid = @p4) and (@p5 = '' or trim(c.remarks) = @p5)" &
                             If(reminder.ContainsKey(drpReminder.SelectedValue), reminder(drpReminder.SelectedValue), "") & " order by c.calldate desc, a.accountname", values.ToArray()).Rows.Cast(Of DataRow)().ToList()
        ' A call counts as a promise only when bill plus freight is positive; for example, 0 + 500
        ' = 500 counts, and 0 + 0 does not.
        Dim promised = Function(r As DataRow) CDec(r("promisebill")) + CDec(r("promisefreight"))
        Dim promises = calls.Where(Function(r) promised(r) > 0).ToList()
        Dim views As New Dictionary(Of String, String)
        ' The Overdue, Due Today and Upcoming counts compare each call's reminder date with Today,
        ' so they count calls, not parties.
        views("kpi") = "<div class=""cr-kpis"">" & Kpi("kpiCalls", "Total Calls", calls.Count) & Kpi("kpiParties", "Parties Called", calls.Select(Function(r) r("partyid")).Distinct().Count()) &
                       Kpi("kpiOverdue", "Overdue", calls.Where(Function(r) CDate(r("reminderdate")) < Today).Count()) & Kpi("kpiToday", "Due Today", calls.Where(Function(r) CDate(r("reminderdate")) = Today).Count()) &
                       Kpi("kpiUpcoming", "Upcoming", calls.Where(Function(r) CDate(r("reminderdate")) > Today).Count()) & Kpi("kpiPromises", "Promises", promises.Count) &
                       Kpi("kpiPromised", "Promised Amount", promises.Sum(promised).ToString("0.00")) & "</div>"
        views("detail") = Table({"Call Date", "Party", "City", "Remarks", "Extra Remarks", "Reminder Date", "Promise Bill", "Promise Freight", "User"},
                                calls.Select(Function(r) New Object() {CDate(r("calldate")).ToString("dd/MM/yyyy"), r("accountname"), r("city"), r("remarks"), r("extra"),
                                    CDate(r("reminderdate")).ToString("dd/MM/yyyy"), CDec(r("promisebill")).ToString("0.00"), CDec(r("promisefreight")).ToString("0.00"), r("username")}))
        ' Because the rows are newest first, g.First() is the party's latest call, which supplies
        ' Last Call and Last Remarks, while Next Reminder is the latest reminder over all the
        ' party's calls.
        views("party") = Table({"Party", "City", "Calls", "Last Call", "Last Remarks", "Next Reminder", "Promised"},
                               calls.GroupBy(Function(r) r("partyid")).Select(Function(g) New Object() {g.First()("accountname"), g.First()("city"), g.Count(),
                                   CDate(g.First()("calldate")).ToString("dd/MM/yyyy"), g.First()("remarks"), g.Max(Function(r) CDate(r("reminderdate"))).ToString("dd/MM/yyyy"), g.Sum(promised).ToString("0.00")}))
        ' Calls with a blank remark are grouped together under an empty key, which sorts first.
        views("remark") = Table({"Remarks", "Calls", "Parties"},
                                calls.GroupBy(Function(r) CStr(r("remarks"))).OrderBy(Function(g) g.Key).Select(Function(g) New Object() {g.Key, g.Count(), g.Select(Function(r) r("partyid")).Distinct().Count()}))
        ' Days keep the query's order, so the newest day comes first.
        views("day") = Table({"Date", "Calls", "Parties", "Promised"},
                             calls.GroupBy(Function(r) CDate(r("calldate"))).Select(Function(g) New Object() {g.Key.ToString("dd/MM/yyyy"), g.Count(), g.Select(Function(r) r("partyid")).Distinct().Count(), g.Sum(promised).ToString("0.00")}))
        views("promise") = Table({"Call Date", "Party", "Promise Date", "Bill", "Freight", "Total"},
                                 promises.Select(Function(r) New Object() {CDate(r("calldate")).ToString("dd/MM/yyyy"), r("accountname"), CDate(r("reminderdate")).ToString("dd/MM/yyyy"),
                                     CDec(r("promisebill")).ToString("0.00"), CDec(r("promisefreight")).ToString("0.00"), promised(r).ToString("0.00")}))
        Return views
    End Function

    Private Shared Function Kpi(id As String, caption As String, value As Object) As String
        Return "<div class=""cr-kpi""><span>" & caption & "</span> <b id=""" & id & """>" & value.ToString() & "</b></div>"
    End Function

    Private Shared Function Table(headers As String(), rows As IEnumerable(Of Object())) As String
        ' Headers are inserted as given, while each cell goes through Convert.ToString and HTML
        ' encoding, so a DBNull cell shows empty.
        Dim html As New Text.StringBuilder("<table class=""cr-table""><tr>" & String.Join("", headers.Select(Function(h) "<th>" & h & "</th>")) & "</tr>")
        For Each row In rows
            html.Append("<tr>" & String.Join("", row.Select(Function(cell) "<td>" & HttpUtility.HtmlEncode(Convert.ToString(cell)) & "</td>")) & "</tr>")
        Next
        ' An empty result still gets one row spanning every column, so the table never renders
        ' without a body.
        If Not rows.Any() Then html.Append("<tr><td colspan=""" & headers.Length & """>No records found</td></tr>")
        Return html.Append("</table>").ToString()
    End Function
End Class
