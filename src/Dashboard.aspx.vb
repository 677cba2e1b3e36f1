' Shows the open company's receivable and payable position for the year kept in the session
' (CompanyNo, YearFrom, YearTo, CompanyName). Page_Load rebuilds every card and table from
' DashboardBooks and the database on each request, postbacks included. The age tables write plain
' checkboxes named agerow, and the posted ticks are read back from the form both to re-tick them
' on redraw and to choose recipients. The preview and send handlers both go through Recipients,
' which checks the choices and rebuilds the ticked buckets' parties from AgeWise before any
' template is filled.
Imports System.Globalization

''' <summary>
''' The dashboard (~/Dashboard.aspx), where opening a company lands: receivable and payable cards,
''' age-wise receivable and payable with a tick box a row, the promises to pay that are due, sales and
''' receipts by month, and WhatsApp (templates of page code RA) to the parties of the ticked age rows.
''' </summary>
Public Class Dashboard
    Inherits System.Web.UI.Page

    Protected WithEvents lbltotalreceivable As Label
    Protected WithEvents lblbillreceivable As Label
    Protected WithEvents lblfrieghtreceivable As Label
    Protected WithEvents both As HtmlGenericControl
    Protected WithEvents lblototal As Label
    Protected WithEvents div2 As HtmlGenericControl
    Protected WithEvents onlybillingr As HtmlGenericControl
    Protected WithEvents dashboardreceivable As Literal
    Protected WithEvents DASHBOARDRECEIVABLE1 As HtmlGenericControl
    Protected WithEvents lbltotalpayable As Label
    Protected WithEvents lblbillpayable As Label
    Protected WithEvents lblfrieghtpayable As Label
    Protected WithEvents bothp As HtmlGenericControl
    Protected WithEvents lblonlybpay As Label
    Protected WithEvents onlybillp As HtmlGenericControl
    Protected WithEvents dashboardpayable As Literal
    Protected WithEvents DASHBOARDPAYABLE1 As HtmlGenericControl
    Protected WithEvents ltPromisePanel As Literal
    Protected WithEvents ltMonthData As Literal
    Protected WithEvents drpselectformate As DropDownList
    Protected WithEvents txtfromdate As TextBox
    Protected WithEvents txttodate As TextBox
    Protected WithEvents drpmobile As DropDownList
    Protected WithEvents hdnSelectedRows As HiddenField
    Protected WithEvents btnPreview As Button
    Protected WithEvents btnwhatsapp As Button
    Protected WithEvents drppageoriantation As DropDownList
    Protected WithEvents chkledger As CheckBox
    Protected WithEvents chkdetail As CheckBox
    Protected WithEvents chkpdetail As CheckBox
    Protected WithEvents chkexp As CheckBox
    Protected WithEvents chkviewsummary As CheckBox
    Protected WithEvents lblper As Label
    Protected WithEvents ltwpopup As Literal
    Protected WithEvents ltrPreview As Literal

    ''' <summary>
    ''' Set at the start of Page_Load. The click handlers run after it and use these values.
    ''' </summary>
    Private companyNo As Integer
    Private yearFrom, yearTo As Date

    Protected Sub Page_Load(sender As Object, e As EventArgs)
        companyNo = CInt(Session("CompanyNo")) : yearFrom = CDate(Session("YearFrom")) : yearTo = CDate(Session("YearTo"))
        Dim company = DashboardBooks.Settings(companyNo)
        Dim receivable = DashboardBooks.Balances(companyNo, "DEBTORS", yearFrom, yearTo)
        Dim payable = DashboardBooks.Balances(companyNo, "CREDITORS", yearFrom, yearTo)
        ' Each card sums every party's signed balance, so parties with a negative balance reduce
        ' the total.
        lbltotalreceivable.Text = Total(receivable, "total") : lblbillreceivable.Text = Total(receivable, "bill") : lblfrieghtreceivable.Text = Total(receivable, "freight")
        lbltotalpayable.Text = Total(payable, "total") : lblbillpayable.Text = Total(payable, "bill") : lblfrieghtpayable.Text = Total(payable, "freight")
        ' The bill-only layout shows the same totals in its own labels.
        lblototal.Text = lbltotalreceivable.Text : lblonlybpay.Text = lbltotalpayable.Text
        Dim hasFreight = CBool(company("hasfreight"))
        ' With freight, the total, bill and freight cards show; without it, only the single-total
        ' panels do.
        both.Visible = hasFreight : bothp.Visible = hasFreight
        onlybillingr.Visible = Not hasFreight : onlybillp.Visible = Not hasFreight
        Dim names = DashboardBooks.BucketNames(company)
        ' The "R" and "P" prefixes mark each checkbox's side, which Recipients reads to choose
        ' debtors or creditors.
        dashboardreceivable.Text = AgeTable("R", "DEBTORS", names)
        dashboardpayable.Text = AgeTable("P", "CREDITORS", names)
        ' The old dashboard has no promise panel and no month figures.
        If ltPromisePanel IsNot Nothing Then ltPromisePanel.Text = Promises()
        If ltMonthData IsNot Nothing Then ltMonthData.Text = Months()
        ' The lost script enabled these once rows were ticked; the server reads the ticks instead.
        For Each control As WebControl In {btnPreview, btnwhatsapp, chkdetail, chkpdetail, chkexp, chkviewsummary}
            control.Enabled = True
        Next
        ' Templates are bound only on the first request, so the chosen template survives
        ' postbacks.
        If Not IsPostBack Then
            drpselectformate.DataSource = WhatsApp.Templates(companyNo, "RA")
            drpselectformate.DataTextField = "name" : drpselectformate.DataValueField = "id"
            drpselectformate.DataBind()
        End If
    End Sub

    Private Shared Function Amount(value As Object) As String
        ' Uses two decimals, a point and no grouping in every culture. For example, 1234.5 becomes
        ' "1234.50".
        Return CDec(value).ToString("0.00", CultureInfo.InvariantCulture)
    End Function

    Private Shared Function Total(parties As DataTable, column As String) As String
        Return Amount(parties.Rows.Cast(Of DataRow)().Sum(Function(r) CDec(r(column))))
    End Function

    ''' <summary>The age buckets' totals, a row each with a tick box named agerow (value side and bucket, e.g. R1).</summary>
    Private Function AgeTable(side As String, nature As String, names As String()) As String
        ' Ages as on today, or on the year's last day once the year has ended.
        Dim ages = DashboardBooks.AgeWise(companyNo, nature, yearFrom, yearTo, If(Today < yearTo, Today, yearTo))
        ' GetValues returns Nothing when no agerow box was posted, so an empty array stands in.
        Dim ticked = If(Request.Form.GetValues("agerow"), New String() {})
        Dim html As New Text.StringBuilder("<table class=""age-table""><tr><th></th><th>Days</th><th>Amount</th></tr>")
        ' Five rows, matching the five names BucketNames returns.
        For i = 0 To 4
            ' The lambda below reads this per-iteration copy instead of the loop variable.
            Dim bucket = i
            ' Values run R0 to R4 or P0 to P4. A value that was posted comes back ticked.
            html.Append("<tr><td><input type=""checkbox"" name=""agerow"" value=""" & side & i & """" & If(ticked.Contains(side & i), " checked=""checked""", "") & " /></td><td>" &
                        HttpUtility.HtmlEncode(names(i)) & "</td><td>" & Amount(ages.Rows.Cast(Of DataRow)().Where(Function(r) CInt(r("bucket")) = bucket).Sum(Function(r) CDec(r("amount")))) & "</td></tr>")
        Next
        Return html.Append("</table>").ToString()
    End Function

    ''' <summary>The promises to pay from the call log whose reminder date has come.</summary>
    Private Function Promises() As String
        Dim html As New Text.StringBuilder("<div class=""promise-panel""><h3>Promises to pay</h3><table class=""promise-table""><tr><th>Party</th><th>Bill</th><th>Freight</th><th>Reminder Date</th></tr>")
        ' Reminder dates up to and including today are listed, so promises whose date has passed
        ' stay on the panel. Calls with no positive promise are left out.
        For Each row As DataRow In Db.Table("select a.accountname, c.promisebill, c.promisefreight, c.reminderdate from calls c join accounts a on a.field01 = c.partyid" &
                                            " where c.companyno = @p0 and c.reminderdate <= @p1 and c.promisebill + c.promisefreight > 0 order by c.reminderdate, a.accountname", companyNo, Today).Rows
            html.Append("<tr><td>" & HttpUtility.HtmlEncode(row("accountname")) & "</td><td>" & Amount(row("promisebill")) & "</td><td>" & Amount(row("promisefreight")) &
                        "</td><td>" & CDate(row("reminderdate")).ToString("dd/MM/yyyy") & "</td></tr>")
        Next
        Return html.Append("</table></div>").ToString()
    End Function

    ''' <summary>Sales and receipts month by month for the open year.</summary>
    Private Function Months() As String
        ' Totals are grouped by each month's first day; months with no vouchers have no row.
        Dim totals = Db.Table("select date_trunc('month', field02)::date as month, sum(case when field98 = 'Sales' then field06 else 0 end) as sales," &
                              " sum(case when field98 = 'Receipt' then field06 else 0 end) as receipts from vouchers" &
                              " where companyno = @p0 and field02 between @p1 and @p2 group by 1", companyNo, yearFrom, yearTo)
        Dim html As New Text.StringBuilder("<table class=""month-table""><tr><th>Month</th><th>Sales</th><th>Receipts</th></tr>")
        ' Walks from the first day of the year's first month up to yearTo, so every month gets a
        ' row, showing zeros when it has no totals.
        Dim month = New Date(yearFrom.Year, yearFrom.Month, 1)
        While month <= yearTo
            ' DataTable.Select needs date literals in #MM/dd/yyyy# form, written here in invariant
            ' culture to match the month column.
            Dim row = totals.Select("month = #" & month.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture) & "#").FirstOrDefault()
            html.Append("<tr><td>" & month.ToString("MMM yyyy", CultureInfo.InvariantCulture) & "</td><td>" & Amount(If(row Is Nothing, 0, row("sales"))) &
                        "</td><td>" & Amount(If(row Is Nothing, 0, row("receipts"))) & "</td></tr>")
            month = month.AddMonths(1)
        End While
        Return html.Append("</table>").ToString()
    End Function

    ''' <summary>
    ''' The parties of the ticked age rows, each with its template values (RA: PartyName, City, Amount,
    ''' Days, Date, CompanyName); Nothing, with the reason shown, when there is nothing to send.
    ''' </summary>
    Private Function Recipients() As List(Of KeyValuePair(Of Integer, Dictionary(Of String, String)))
        ' The checks run in order and stop at the first failure, whose message goes to ltwpopup.
        Dim ticked = Request.Form.GetValues("agerow")
        If ticked Is Nothing Then
            ltwpopup.Text = "Please tick at least one row."
        ElseIf drpmobile.SelectedValue = "" Then
            ltwpopup.Text = "Please select a mobile option."
        ElseIf drpselectformate.SelectedValue = "" Then
            ltwpopup.Text = "Please select a template."
        Else
            Dim names = DashboardBooks.BucketNames(DashboardBooks.Settings(companyNo))
            Dim result As New List(Of KeyValuePair(Of Integer, Dictionary(Of String, String)))
            For Each row In ticked
                ' The first character is the side and the rest is the bucket number. For example,
                ' "P3" is bucket 3 of the creditors.
                Dim bucket = CInt(row.Substring(1))
                ' AgeWise is run once per ticked row. A party with amounts in two ticked buckets
                ' appears once for each, with that bucket's amount and name.
                For Each party In DashboardBooks.AgeWise(companyNo, If(row.StartsWith("P"), "CREDITORS", "DEBTORS"), yearFrom, yearTo, If(Today < yearTo, Today, yearTo)).Select("bucket = " & bucket)
                    result.Add(New KeyValuePair(Of Integer, Dictionary(Of String, String))(CInt(party("partyid")), New Dictionary(Of String, String) From {
                        {"PartyName", CStr(party("accountname"))}, {"City", Convert.ToString(party("city"))}, {"Amount", Amount(party("amount"))},
                        {"Days", names(bucket)}, {"Date", Today.ToString("dd/MM/yyyy")}, {"CompanyName", Convert.ToString(Session("CompanyName"))}}))
                Next
            Next
            ' An empty result is reported like a failed check, so callers only test for Nothing.
            If result.Count > 0 Then Return result
            ltwpopup.Text = "No party in the ticked rows."
        End If
        Return Nothing
    End Function

    Protected Sub btnPreview_Click(sender As Object, e As EventArgs)
        Dim parties = Recipients()
        If parties Is Nothing Then Return
        ' Only the first recipient's values fill the preview. The text is encoded first, then its
        ' line feeds become line breaks.
        ltrPreview.Text = HttpUtility.HtmlEncode(WhatsApp.Preview(CInt(drpselectformate.SelectedValue), parties(0).Value)).Replace(vbLf, "<br />")
    End Sub

    Protected Sub btnwhatsapp_Click(sender As Object, e As EventArgs)
        Dim parties = Recipients()
        If parties Is Nothing Then Return
        Dim sent = 0
        Dim failures As New List(Of String)
        For Each party In parties
            ' This per-iteration copy is what the ledger lambda reads.
            Dim partyId = party.Key
            ' Each call adds its return value to sent and may append to failures. The ledger
            ' lambda yields Nothing when Ledger is unticked, and otherwise builds the party's
            ' ledger PDF for the open year, in landscape only when the orientation dropdown exists
            ' and says so.
            sent += WhatsApp.SendToParty(companyNo, partyId, party.Value("PartyName"), drpmobile.SelectedValue, WhatsApp.Preview(CInt(drpselectformate.SelectedValue), party.Value), failures,
                party.Value("PartyName") & " Ledger.pdf", Function() If(chkledger.Checked, PartyLedger.Pdf(companyNo, partyId, yearFrom, yearTo, drppageoriantation IsNot Nothing AndAlso drppageoriantation.SelectedValue = "landscape",
                                                          chkdetail.Checked, chkpdetail.Checked, chkexp.Checked, chkviewsummary.Checked), Nothing))
        Next
        ' The whole summary, including the failure texts, is HTML-encoded before it is shown.
        ltwpopup.Text = HttpUtility.HtmlEncode(sent & " message(s) sent. " & String.Join(" ", failures))
    End Sub
End Class
