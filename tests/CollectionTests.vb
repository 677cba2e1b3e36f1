' Checks the collection pages against three debtor parties, each with one sales bill of a set age.
' Each check gets a new company, because xUnit builds a new instance of the class for every test.
' Row reads only the receivable table. OpenParty posts back the way a row's link does, so a check
' can open a party's call panel and read its figures. Each later post is made on the page the
' previous one returned.
Imports System.Net
Imports System.Text.RegularExpressions
Imports Xunit

Public Class CollectionTests
    ' Asha owes S1 1000 (900 + 100 freight, 100 days old: overdue at 30 credit days); Bharat owes S2 700, 10 days old
    ' (not yet due); Chetan owes S3 400, 60 days old, no freight.
    Private ReadOnly companyNo As Integer = NewCompany()
    ''' <summary>
    ''' Party ids that later checks use to open a party's panel or to log calls against it.
    ''' </summary>
    Private ReadOnly asha, chetan As Integer

    Public Sub New()
        Dim debtors = Sql("insert into acgroups (companyno, field02, nature) values (@p0, 'Debtors', 'DEBTORS') returning field01", companyNo)
        asha = Party(debtors, "Asha & Sons", "9100000001", 100, 1000, 100)
        Party(debtors, "Bharat Stores", "9100000002", 10, 700, 0)
        chetan = Party(debtors, "Chetan Mills", "9100000003", 60, 400, 0)
    End Sub

    ''' <summary>
    ''' Every party gets 30 credit days and one sales bill. The bill amount is stored as the total
    ''' less freight, so 1000 and 100 give 900 and 100.
    ''' </summary>
    Private Function Party(group As Object, name As String, mobile As String, daysAgo As Integer, total As Decimal, freight As Decimal) As Integer
        Dim id = CInt(Sql("insert into accounts (companyno, accountname, groupid, mobile1, creditdays) values (@p0, @p1, @p2, @p3, 30) returning field01", companyNo, name, group, mobile))
        Sql("insert into vouchers (companyno, field98, field02, field12, partyid, field06, billamt, freightamt) values (@p0, 'Sales', @p1, 'S', @p2, @p3, @p4, @p5)",
            companyNo, Today.AddDays(-daysAgo), id, total, total - freight, freight)
        Return id
    End Function

    Private Function Open(Optional url As String = "collection.aspx") As (Browser As Browser, Page As Page)
        Dim browser = OpenCompany(companyNo)
        Return (browser, browser.Get(url))
    End Function

    ''' <summary>The report row of the party: its cells after the name, joined by "|" (Nothing when not shown).</summary>
    Private Shared Function Row(page As Page, name As String) As String
        Dim table = Regex.Match(page.Html, "<table id=""tblreceivable"".*?</table>", RegexOptions.Singleline).Value
        For Each tr As Match In Regex.Matches(table, "<tr>(.*?)</tr>")
            ' Inner tags are stripped from each cell and its entities decoded, so Asha & Sons
            ' matches its name even though the HTML holds &amp;.
            Dim cells = Regex.Matches(tr.Groups(1).Value, "<t[dh][^>]*>(.*?)</t[dh]>").Select(Function(c) WebUtility.HtmlDecode(Regex.Replace(c.Groups(1).Value, "<[^>]+>", ""))).ToList()
            ' The first cell is the party name. The remaining cells, such as 900.00, 100.00 and
            ' 1000.00, are joined as 900.00|100.00|1000.00.
            If cells(0) = name Then Return String.Join("|", cells.Skip(1))
        Next
        Return Nothing
    End Function

    ''' <summary>Opens the party's call panel as its row's link does.</summary>
    Private Shared Function OpenParty(b As Browser, page As Page, partyId As Integer) As Page
        Return b.Post(page, eventTarget:="LTRGRDRECEIVABLE", eventArgument:=partyId.ToString())
    End Function

    Private Function CallCount() As Long
        Return CLng(Sql("select count(*) from calls where companyno = @p0", companyNo))
    End Function

    <Fact>
    Public Sub ReportShowsOverduePendingFirstAndAllPendingWithoutOverDue()
        Dim o = Open()
        Assert.Equal("900.00|100.00|1000.00", Row(o.Page, "Asha & Sons"))
        Assert.Null(Row(o.Page, "Bharat Stores"))
        ' Only overdue parties are totalled: Asha's 900 + 100 and Chetan's 400, which is 60 days
        ' old and past 30 credit days, give 1300|100|1400.
        Assert.Equal("1300.00|100.00|1400.00", Row(o.Page, "Total"))
        ' Clearing the overdue box brings in Bharat, whose 10-day-old bill is not yet due.
        Dim page = o.Browser.Post(o.Page, New Dictionary(Of String, String) From {{"chkoverdue", Nothing}}, eventTarget:="chkoverdue")
        Assert.Equal("700.00|0.00|700.00", Row(page, "Bharat Stores"))
        Dim excel = o.Browser.Post(o.Page, button:="btnexcel")
        Assert.Equal("application/vnd.ms-excel", excel.ContentType)
        ' The exported sheet keeps the ampersand in the name HTML-encoded.
        Assert.Contains("<td>Asha &amp; Sons</td>", excel.Html)
    End Sub

    <Fact>
    Public Sub ARowOpensThePartyWithItsLastCallsAndMoreHistoryShowsThemAll()
        ' Four calls, one to four days back, with reminders as many days ahead, so Call 1 is the
        ' latest and Call 4 the oldest.
        For i = 1 To 4
            Sql("insert into calls (companyno, partyid, calldate, reminderdate, remarks) values (@p0, @p1, @p2, @p3, @p4)", companyNo, asha, Today.AddDays(-i), Today.AddDays(i), "Call " & i)
        Next
        Dim o = Open()
        Dim page = OpenParty(o.Browser, o.Page, asha)
        Assert.Equal("Asha & Sons", page.Text("lblName"))
        Assert.Matches("href=""tel:9100000001""[^>]*>9100000001<", page.Html)
        Assert.Equal("900.00", page.Text("lblbillamount"))
        Assert.Equal("100.00", page.Text("lblfamounr"))
        ' The panel shows the recent calls but not the fourth and oldest one, and it shows Call
        ' 1's date of yesterday as dd-MM-yyyy.
        Assert.Contains("Call 3", page.Plain)
        Assert.Contains(Today.AddDays(-1).ToString("dd-MM-yyyy"), page.Plain)
        Assert.DoesNotContain("Call 4", page.Plain)
        page = o.Browser.Post(page, button:="btnshowhistory")
        Assert.Contains("Call 4", page.Plain)
        ' Chetan has no calls and no freight, so the panel shows no history and no freight row.
        page = OpenParty(o.Browser, page, chetan)
        Assert.Contains("No Call History Found", page.Plain)
        Assert.DoesNotContain("freighttr", page.Html)
    End Sub

    <Fact>
    Public Sub ASavedCallIsStoredWithItsReminderAndShownInTheHistory()
        Dim o = Open()
        Dim page = OpenParty(o.Browser, o.Page, asha)
        ' Reminder days of 7 must store a reminder date seven days after today's call date.
        page = o.Browser.Post(page, New Dictionary(Of String, String) From {{"txtreminderdate", "7"}, {"txtPromiseBill", "500"}, {"txtPromiseFreight", "100"},
                                                                            {"txtremarks", "Will pay"}, {"txtOtherRemark", "After Diwali"}}, "btnSaveCall")
        Assert.Equal(1L, CLng(Sql("select count(*) from calls where companyno = @p0 and partyid = @p1 and calldate = @p2 and reminderdate = @p3 and promisebill = 500 and promisefreight = 100",
                                  companyNo, asha, Today, Today.AddDays(7))))
        Assert.Contains("Will pay", page.Plain)
        Assert.Contains("After Diwali", page.Plain)
        Assert.Contains(Today.AddDays(7).ToString("dd-MM-yyyy"), page.Plain)
    End Sub

    <Fact>
    Public Sub AddRemarksPutsTheTypedRemarkInTheList()
        Dim o = Open()
        Dim page = o.Browser.Post(o.Page, New Dictionary(Of String, String) From {{"txtremarks", "Not reachable"}}, "btnadd")
        Assert.Equal(1L, CLng(Sql("select count(*) from remarks where companyno = @p0 and remarks = 'Not reachable'", companyNo)))
        ' The new remark appears as a list row whose click calls selectItem with its id.
        Assert.Matches("selectItem\('\d+'\)"">\s*<td[^>]*>\s*Not reachable", page.Html)
    End Sub

    <Fact>
    Public Sub SaveIsRefusedWithoutAPartyOrWithDaysNotANumber()
        Dim o = Open()
        Dim page = o.Browser.Post(o.Page, New Dictionary(Of String, String) From {{"txtreminderdate", "7"}}, "btnSaveCall")
        Assert.Contains("alert('Please select a party.')", page.Html)
        page = OpenParty(o.Browser, o.Page, asha)
        page = o.Browser.Post(page, New Dictionary(Of String, String) From {{"txtreminderdate", "seven"}}, "btnSaveCall")
        Assert.Contains("alert('Please enter the reminder days as a number.')", page.Html)
        ' Neither refused save may store a call.
        Assert.Equal(0L, CallCount())
    End Sub

    <Fact>
    Public Sub MobileCollectionLinksTheChatAndReminderListsItsTemplates()
        Dim o = Open("MobileCollection.aspx")
        Dim page = OpenParty(o.Browser, o.Page, asha)
        ' The chat link puts 91 before the ten-digit mobile number.
        Assert.Contains("href=""https://wa.me/919100000001""", page.Html)
        ' A template with page code RM is listed by Reminder.aspx, which also shows the same
        ' receivable row for the party.
        Sql("insert into wtemplates (companyno, pagecode, name, message) values (@p0, 'RM', 'Gentle reminder', 'Dear {PartyName}')", companyNo)
        page = o.Browser.Get("Reminder.aspx")
        Assert.Contains(">Gentle reminder</option>", page.Html)
        Assert.Equal("900.00|100.00|1000.00", Row(page, "Asha & Sons"))
    End Sub
End Class
