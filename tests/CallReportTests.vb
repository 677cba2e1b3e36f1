' Checks the call report against four logged calls for two parties, over a period from ten days
' before today to ten days after. Logged dates every call from today, so the overdue, today and
' upcoming counts hold on whatever day the check runs.
Imports Xunit

Public Class CallReportTests
    Private Function Logged() As Browser
        Dim companyNo = NewCompany()
        Dim ravi = Party(companyNo, "Ravi Traders"), mehta = Party(companyNo, "Mehta Stores")
        ' Ravi has a reminder yesterday with 1000 + 200 promised and a reminder today. Mehta has a
        ' reminder in 3 days, plus a call in 2000 that the period leaves out.
        Sql("insert into calls (companyno, partyid, calldate, reminderdate, remarks, promisebill, promisefreight) values " &
            "(@p0, @p1, @p3::date - 2, @p3::date - 1, 'Will pay', 1000, 200), (@p0, @p1, @p3::date - 1, @p3, 'Not reachable', 0, 0), " &
            "(@p0, @p2, @p3, @p3::date + 3, 'Will pay', 0, 0), (@p0, @p2, '2000-01-01', '2000-01-02', 'Old', 0, 0)", companyNo, ravi, mehta, Today)
        Return OpenCompany(companyNo)
    End Function

    Private Function Period() As Dictionary(Of String, String)
        Return New Dictionary(Of String, String) From {{"txtFromDate", Today.AddDays(-10).ToString("yyyy-MM-dd")}, {"txtToDate", Today.AddDays(10).ToString("yyyy-MM-dd")}}
    End Function

    <Fact>
    Public Sub TheKpisCountTheLoggedCallsAndTheFiltersNarrowThem()
        Dim browser = Logged()
        Dim page = browser.Post(browser.Get("callreport.aspx"), Period(), "btnShow")
        ' Three calls in the period from two parties, one reminder each that is overdue, due today
        ' and upcoming, and one promise worth 1000 + 200 = 1200.00.
        Assert.Equal({"3", "2", "1", "1", "1", "1", "1200.00"}, {"kpiCalls", "kpiParties", "kpiOverdue", "kpiToday", "kpiUpcoming", "kpiPromises", "kpiPromised"}.Select(Function(id) page.Text(id)))
        ' Will pay together with an upcoming reminder leaves only Mehta's call.
        page = browser.Post(page, New Dictionary(Of String, String) From {{"drpRemarks", "Will pay"}, {"drpReminder", "UPCOMING"}}, "btnShow")
        Assert.Equal("1", page.Text("kpiCalls"))
        Assert.Contains(">Mehta Stores<", page.Html)
        page = browser.Post(page, button:="btnReset")
        Assert.Equal("", page.Fields(page.FullName("drpRemarks")))
        Assert.Equal("ALL", page.Fields(page.FullName("drpReminder")))
    End Sub

    <Fact>
    Public Sub ExportSendsTheViewMadeActive()
        Dim browser = Logged()
        Dim page = browser.Post(browser.Get("callreport.aspx"), Period(), "btnShow")
        page = browser.Post(page, eventTarget:="hfActiveTab", eventArgument:="remark")
        Assert.Contains("By Remark (active)", page.Html)
        page = browser.Post(page, button:="btnExport")
        Assert.Equal("application/vnd.ms-excel", page.ContentType)
        Assert.Equal("|Will pay|2|2|", Row(page, "Will pay"))
        Assert.DoesNotContain("Call Date", page.Html)
    End Sub
End Class
