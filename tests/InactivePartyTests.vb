' Tests the inactive-party report on a company whose four debtors the constructor seeds, each with
' a 100 Sales voucher for every listed bill. Search opens the page and posts a criterion and a day
' count. It returns the browser too, so follow-up posts (city filter, exports, WhatsApp, call
' panel) continue the same session from the result page. Row reads one party's cells out of the
' tblinactive table, and a null result means the party is not listed.
Imports System.Net
Imports System.Text.RegularExpressions
Imports Xunit

Public Class InactivePartyTests
    ' Bills (days ago): Asha 100, 90, 80 (every 10 days, none for 80); Bharat 30, 20, 10; Chetan 400, 40; Dinesh 15 (one bill).
    Private ReadOnly companyNo As Integer = NewCompany()
    Private ReadOnly asha As Integer

    Public Sub New()
        Dim debtors = Sql("insert into acgroups (companyno, field02, nature) values (@p0, 'Debtors', 'DEBTORS') returning field01", companyNo)
        asha = Party(debtors, "Asha <Traders>", "Surat", 100, 90, 80)
        Party(debtors, "Bharat", "Pune", 30, 20, 10)
        Party(debtors, "Chetan", "Pune", 400, 40)
        Party(debtors, "Dinesh", "Pune", 15)
    End Sub

    Private Function Party(group As Object, name As String, city As String, ParamArray billsDaysAgo As Integer()) As Integer
        ' All parties share one mobile, so outbox rows are found by that number.
        Dim id = CInt(Sql("insert into accounts (companyno, accountname, groupid, city, mobile1) values (@p0, @p1, @p2, @p3, '9100000003') returning field01", companyNo, name, group, city))
        For Each days In billsDaysAgo
            ' Each bill adds 100 to the party's balance, so three bills leave 300.00.
            Sql("insert into vouchers (companyno, field98, field02, field12, partyid, field06, billamt) values (@p0, 'Sales', @p1, 'S', @p2, 100, 100)", companyNo, Today.AddDays(-days), id)
        Next
        Return id
    End Function

    ''' <summary>The cells after the checkbox and the name of the report row named so, joined by "|".</summary>
    Private Shared Function Row(page As Page, name As String) As String
        ' The lazy match ends at the report table's own closing tag.
        Dim table = Regex.Match(page.Html, "<table id=""tblinactive"".*?</table>", RegexOptions.Singleline).Value
        For Each tr As Match In Regex.Matches(table, "<tr>(.*?)</tr>")
            ' Tags inside a cell are stripped and entities decoded, so names compare as plain
            ' text; cell 0 is the checkbox and cell 1 the name.
            Dim cells = Regex.Matches(tr.Groups(1).Value, "<t[dh][^>]*>(.*?)</t[dh]>").Select(Function(c) WebUtility.HtmlDecode(Regex.Replace(c.Groups(1).Value, "<[^>]+>", ""))).ToList()
            If cells(1) = name Then Return String.Join("|", cells.Skip(2))
        Next
        Return Nothing
    End Function

    Private Function Search(criterion As String, days As String) As (Browser As Browser, Page As Page)
        Dim browser = OpenCompany(companyNo)
        Return (browser, browser.Post(browser.Get("Inactiveparty.aspx"), New Dictionary(Of String, String) From {{"drpoptionin", criterion}, {"txtdays", days}}, "btngetrecord"))
    End Function

    <Fact>
    Public Sub AvgBillDaysFindsPartiesPastTheirOwnGapBetweenBills()
        Dim page = Search("1", "10").Page
        ' Gaps of 10 and 10 days average 10, and the last bill is 80 days old, so the first party
        ' is past its gap. The others are not: the second party's last bill is 10 days old against
        ' a 10-day average, the third's 40 against 360, and the fourth has one bill and no gap.
        Assert.Equal("Surat|9100000003|" & Today.AddDays(-80).ToString("dd/MM/yyyy") & "|80|10|300.00|Call", Row(page, "Asha <Traders>"))
        Assert.Null(Row(page, "Bharat"))
        Assert.Null(Row(page, "Chetan"))
        Assert.Null(Row(page, "Dinesh"))
    End Sub

    <Fact>
    Public Sub InActiveDaysFindsPartiesWithoutABillForMoreThanTheDays()
        Dim s = Search("2", "30")
        Assert.NotNull(Row(s.Page, "Asha <Traders>"))
        ' More than 30 days without a bill leaves the first party (80) and the third (40), whose
        ' row shows its 360-day gap and 200.00 for two bills.
        Assert.Equal("Pune|9100000003|" & Today.AddDays(-40).ToString("dd/MM/yyyy") & "|40|360|200.00|Call", Row(s.Page, "Chetan"))
        Assert.Null(Row(s.Page, "Bharat"))
        Assert.Null(Row(s.Page, "Dinesh"))
        ' At 40 days the third party drops out, so a party needs strictly more days than entered.
        Dim page = s.Browser.Post(s.Page, New Dictionary(Of String, String) From {{"txtdays", "40"}}, "btngetrecord")
        Assert.Null(Row(page, "Chetan"))
        ' Box gives the form name and value of the Pune city checkbox; posting it with btnokcity
        ' keeps only Pune parties.
        Dim pune = s.Page.Box("Pune")
        page = s.Browser.Post(s.Page, New Dictionary(Of String, String) From {{pune.Key, pune.Value}}, "btnokcity")
        Assert.Null(Row(page, "Asha <Traders>"))
        Assert.NotNull(Row(page, "Chetan"))
    End Sub

    <Fact>
    Public Sub ExcelAndPdfDownloadTheList()
        Dim s = Search("2", "30")
        Dim excel = s.Browser.Post(s.Page, button:="btnexcel")
        Assert.Contains("<td>Asha &lt;Traders&gt;</td>", excel.Html)
        ' The Excel download keeps HTML-encoded names but drops the tick column.
        Assert.DoesNotContain("chkrow", excel.Html)
        Assert.StartsWith("%PDF", s.Browser.Post(s.Page, button:="btnpdf").Html)
    End Sub

    <Fact>
    Public Sub WhatsAppSendsTheIpTemplateToTheTickedParties()
        Sql("insert into wtemplates (companyno, pagecode, name, message) values (@p0, 'IP', 'Miss you', 'Dear {PartyName}, no order since {LastBillDate} ({Days} days).')", companyNo)
        Dim s = Search("2", "30")
        ' Preview without a mobile option is refused; with drpmobile 1 the IP template is filled
        ' with the raw name, the last bill date and 80 days.
        Dim page = s.Browser.Post(s.Page, New Dictionary(Of String, String) From {{"chkrow", asha.ToString()}}, "btnPreview")
        Assert.Contains("Please select a mobile option.", page.Plain)
        page = s.Browser.Post(s.Page, New Dictionary(Of String, String) From {{"chkrow", asha.ToString()}, {"drpmobile", "1"}}, "btnwhatsapp")
        Assert.Contains("Sent 1 message(s).", page.Plain)
        Assert.Equal("Dear Asha <Traders>, no order since " & Today.AddDays(-80).ToString("dd/MM/yyyy") & " (80 days).",
                     CStr(Sql("select message from wa_outbox where companyno = @p0 and mobile = '9100000003'", companyNo)))
    End Sub

    <Fact>
    Public Sub ACallIsSavedFromARowWithItsRemarksAndShownInTheHistory()
        Dim s = Search("2", "30")
        ' Posting hdnCallAccountId with the account id as the argument opens the call panel for
        ' that party, which shows a closing of 300.00 for its three bills.
        Dim page = s.Browser.Post(s.Page, eventTarget:="hdnCallAccountId", eventArgument:=asha.ToString())
        Assert.Equal("Asha <Traders>", page.Text("lblCallName"))
        Assert.Equal("300.00", page.Text("lblCallClosing"))
        Assert.Contains("No Call History Found", page.Plain)
        page = s.Browser.Post(page, New Dictionary(Of String, String) From {{"txtCallRemarks", "Will pay soon"}}, "btnAddCallRemark")
        Assert.Contains("<tr onclick=""selectCallRemark(this)""><td>Will pay soon</td></tr>", page.Html)
        ' The saved call holds the chosen remark, a reminder three days on, the 250 promise, the
        ' other remark and the logged-in user name.
        page = s.Browser.Post(page, New Dictionary(Of String, String) From {{"txtCallRemarks", "Will pay soon"}, {"txtCallReminderDays", "3"}, {"txtCallPromise", "250"},
                                                                          {"txtCallOtherRemark", "Asked for a discount"}}, "btnSaveCall")
        Assert.Equal(1L, Sql("select count(*) from calls where companyno = @p0 and partyid = @p1 and reminderdate = @p2 and remarks = 'Will pay soon' and promisebill = 250 " &
                             "and extra_remarks = 'Asked for a discount' and username is not null", companyNo, asha, Today.AddDays(3)))
        Assert.Contains("Reminder &#128197; " & Today.AddDays(3).ToString("dd/MM/yyyy"), page.Html)
        page = s.Browser.Post(page, button:="btnCallHistory")
        ' History rows list remark, other remark and promise in that order.
        Assert.Contains("<td>Will pay soon</td><td>Asked for a discount</td><td align=""right"">250.00</td>", page.Html)
    End Sub
End Class
