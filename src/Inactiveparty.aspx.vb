' Finds receivable parties whose Sales bills have stopped, lists them in a table, and lets the
' user message or call the ones they tick. Report() builds each party's bill count, first and last
' bill from one Sales query. It keeps the parties that pass the filters and meet the chosen
' criterion. OnPreRender builds the table again on every request, so the result always follows the
' click handlers that ran before it; clicking Search only sets a ViewState flag. The WhatsApp
' buttons re-run Report() and match the posted "chkrow" party ids against it. The call panel stays
' open across posts through hdnCallAccountId, which Page_Load reads on every request.
Imports System.Globalization

''' <summary>
''' In Active Party (~/Inactiveparty.aspx): after Search, the receivable parties that have stopped buying
''' (Sales bills): "Avg Bill Days" lists a party whose days since its last bill exceed its own average gap
''' between bills (two bills or more) by more than the days typed; "In Active Days" one whose last bill is
''' more than the days typed ago. The six filters, Refresh, Excel, PDF; WhatsApp on the ticked rows
''' ("chkrow", read on the server) with the IP templates; each row's Call link opens the call panel.
''' </summary>
Public Class Inactiveparty
    Inherits PartyFilterPage

    Protected WithEvents btnrefresh As Button
    Protected WithEvents btnPrintLedger As Button
    Protected WithEvents btnsendwhatsapp As Button
    Protected WithEvents hdnLedgerRowValue As HiddenField
    Protected WithEvents txtpartysearch As TextBox
    Protected WithEvents drpoptionin As DropDownList
    Protected WithEvents txtdays As TextBox
    Protected WithEvents btngetrecord As Button
    Protected WithEvents ltinactiveparty As Literal
    Protected WithEvents drpselectformate As DropDownList
    Protected WithEvents hdnSelectedRows As HiddenField
    Protected WithEvents TextBox1 As TextBox
    Protected WithEvents TextBox2 As TextBox
    Protected WithEvents drpmobile As DropDownList
    Protected WithEvents btnPreview As Button
    Protected WithEvents btnwhatsapp As Button
    Protected WithEvents hdnPopupSelected As HiddenField
    Protected WithEvents ltrPreview As Literal
    Protected WithEvents updPreview As UpdatePanel
    Protected WithEvents btnCallHistory As Button
    Protected WithEvents grdLastCall As GridView
    Protected WithEvents lblCallName As Label
    Protected WithEvents lblCallMobile As Label
    Protected WithEvents lblCallClosing As Label
    Protected WithEvents txtCallReminderDays As TextBox
    Protected WithEvents txtCallPromise As TextBox
    Protected WithEvents txtCallRemarks As TextBox
    Protected WithEvents rptCallRemarks As Repeater
    Protected WithEvents btnAddCallRemark As Button
    Protected WithEvents updCallRemarks As UpdatePanel
    Protected WithEvents txtCallOtherRemark As TextBox
    Protected WithEvents btnSaveCall As Button
    Protected WithEvents ltCallHistory As Literal
    ''' <summary>
    ''' Holds the id of the party whose call panel is open; Page_Load reopens the panel from it, and
    ''' More History and Save read it.
    ''' </summary>
    Protected WithEvents hdnCallAccountId As HiddenField
    Protected WithEvents hdnCallName As HiddenField
    Protected WithEvents hdnCallMobile As HiddenField
    Protected WithEvents hdnCallClosing As HiddenField

    ''' <summary>
    ''' One reported party; AverageDays stays Nothing for a party with a single bill, so such a
    ''' party never passes the "Avg Bill Days" criterion.
    ''' </summary>
    Private Class Row
        Public Party As PartyPending
        Public LastBill As Date
        Public Days As Integer
        Public AverageDays As Decimal?
    End Class

    Protected Overrides ReadOnly Property ReportTitle As String
        Get
            Return "In Active Party"
        End Get
    End Property

    ''' <summary>
    ''' Filters and IP templates are filled only on the first visit, so their selections survive
    ''' postbacks; the call panel is reopened on every request when CallLog.Opened yields a party
    ''' id.
    ''' </summary>
    Protected Sub Page_Load(sender As Object, e As EventArgs)
        If Not IsPostBack Then
            FillFilters()
            drpselectformate.DataSource = WhatsApp.Templates(CompanyNo, "IP")
            drpselectformate.DataTextField = "name"
            drpselectformate.DataValueField = "id"
            drpselectformate.DataBind()
        End If
        Dim opened = CallLog.Opened(hdnCallAccountId)
        If opened.HasValue Then OpenCall(opened.Value)
    End Sub

    ''' <summary>
    ''' Row count of the last built report; it is set by ReportHtml and stays 0 until the report is
    ''' built in OnPreRender.
    ''' </summary>
    Private shownRows As Integer

    Protected Overrides Sub OnPreRender(e As EventArgs)
        MyBase.OnPreRender(e)
        ' Buttons are enabled only after the table is built here, because nothing can be ticked in
        ' an empty report.
        ltinactiveparty.Text = ReportHtml(False)
        For Each button In {btnsendwhatsapp, btnPreview}
            button.Enabled = shownRows > 0
        Next
    End Sub

    ''' <summary>The days typed; Nothing when they are not a whole number.</summary>
    Private ReadOnly Property Days As Integer?
        Get
            Dim value As Integer
            ' " 15 " gives 15, and "0" is accepted; "-3", "1.5" or an empty box give Nothing.
            Return If(Integer.TryParse(txtdays.Text.Trim(), value) AndAlso value >= 0, value, CType(Nothing, Integer?))
        End Get
    End Property

    ''' <summary>The inactive parties by the chosen criterion, once Search has been clicked.</summary>
    Private Function Report() As List(Of Row)
        Dim result As New List(Of Row)
        ' The report stays empty until Search has set the flag, and also whenever the days box no
        ' longer holds a valid number.
        If ViewState("searched") Is Nothing OrElse Days Is Nothing Then Return result
        ' One pass over all Sales vouchers of the company, keyed by party; a party with no Sales
        ' bill is not in the dictionary, so the next line drops it.
        Dim bills = Db.Table("select partyid, count(*) as bills, min(field02) as firstbill, max(field02) as lastbill from vouchers where companyno = @p0 and field98 = 'Sales' group by partyid",
                             CompanyNo).Rows.Cast(Of DataRow)().ToDictionary(Function(r) CInt(r("partyid")))
        ' Keeps applies the six filter lists to the party's account row.
        For Each party In Receivables.Parties(CompanyNo, "DEBTORS", Today).Where(Function(p) bills.ContainsKey(p.Id) AndAlso Keeps(p.Account))
            Dim b = bills(party.Id)
            ' Whole days from the last bill to today; CInt rounds any fractional part.
            Dim row As New Row With {.Party = party, .LastBill = CDate(b("lastbill")), .Days = CInt((Today - CDate(b("lastbill"))).TotalDays)}
            ' The gap is the span over the number of intervals: 5 bills from day 0 to day 120 give
            ' 120 / 4 = 30 days.
            If CInt(b("bills")) > 1 Then row.AverageDays = CDec((row.LastBill - CDate(b("firstbill"))).TotalDays) / (CInt(b("bills")) - 1)
            ' Value "1" is Avg Bill Days: with an average of 30 and 10 typed, a last bill 45 days
            ' ago (45 > 40) is listed, and one 40 days ago is not. Any other value compares the
            ' days with the typed number alone.
            If If(drpoptionin.SelectedValue = "1", row.AverageDays.HasValue AndAlso row.Days > row.AverageDays.Value + Days.Value, row.Days > Days.Value) Then result.Add(row)
        Next
        Return result
    End Function

    Protected Overrides Function ReportHtml(forExport As Boolean) As String
        Dim rows = Report()
        shownRows = rows.Count
        ' The tick boxes are plain inputs, so their posted values are written back here to keep
        ' the ticks across postbacks.
        Dim ticked = TickedParties()
        ' For export, the tick and Call columns are left out of both the header and the rows, so
        ' the columns stay aligned.
        Dim sb As New Text.StringBuilder("<table id=""tblinactive"" border=""1"" cellpadding=""2""><tr>" & If(forExport, "", "<th></th>") &
                                         "<th>Party</th><th>City</th><th>Mobile</th><th>Last Bill</th><th>Days</th><th>Avg Bill Days</th><th>Closing</th>" & If(forExport, "", "<th></th>") & "</tr>")
        For Each r In rows
            Dim id = r.Party.Id.ToString()
            ' Each checkbox carries the party id, which TickedParties and Chosen match against.
            sb.Append("<tr>" & If(forExport, "", "<td><input type=""checkbox"" name=""chkrow"" value=""" & id & """" & If(ticked.Contains(id), " checked=""checked""", "") & " /></td>") &
                      "<td>" & HttpUtility.HtmlEncode(r.Party.Name) & "</td><td>" & HttpUtility.HtmlEncode(r.Party.Account("city")) & "</td><td>" & HttpUtility.HtmlEncode(r.Party.Account("mobile1")) &
                      "</td><td>" & r.LastBill.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture) & "</td><td align=""right"">" & r.Days &
                      "</td><td align=""right"">" & If(r.AverageDays.HasValue, r.AverageDays.Value.ToString("0", CultureInfo.InvariantCulture), "") &
                      "</td><td align=""right"">" & r.Party.Balance(True, True, False).ToString("0.00", CultureInfo.InvariantCulture) & "</td>" &
                      If(forExport, "", "<td>" & CallLog.Link(hdnCallAccountId, r.Party.Id, "Call") & "</td>") & "</tr>")
        Next
        Return sb.Append("</table>").ToString()
    End Function

    Protected Sub btngetrecord_Click(sender As Object, e As EventArgs)
        If Days Is Nothing Then
            Ui.Alert(Me, "Please enter the days.")
        Else
            ' Sets only the flag; OnPreRender then builds the report. On invalid days, an earlier
            ' search flag stays as it was.
            ViewState("searched") = True
        End If
    End Sub

    ''' <summary>Reads the books again: the filter lists (ticks kept) and the report.</summary>
    Protected Sub btnrefresh_Click(sender As Object, e As EventArgs)
        ' The report itself is built again in OnPreRender.
        FillFilters()
    End Sub

    ' ---- WhatsApp (IP templates) -------------------------------------------------------------------

    ''' <summary>The party ids ticked in the report (its "chkrow" checkboxes).</summary>
    Private Function TickedParties() As String()
        ' GetValues gives Nothing when no box is ticked; an empty array keeps Contains and Length
        ' working.
        Return If(Request.Form.GetValues("chkrow"), New String() {})
    End Function

    ''' <summary>The ticked rows of the report; Nothing with the message when something is missing.</summary>
    Private Function Chosen(ByRef message As String) As List(Of Row)
        ' Checks run in order and report only the first thing missing; Nothing is returned with
        ' that message.
        Dim ticked = TickedParties()
        If ticked.Length = 0 Then
            message = "Please select at least one party."
        ElseIf drpselectformate.SelectedValue = "" Then
            message = "Please select a message format."
        ElseIf drpmobile.SelectedValue = "" Then
            message = "Please select a mobile option."
        Else
            ' Rows come from a fresh Report(), so a ticked id that no longer qualifies is dropped.
            Return Report().Where(Function(r) ticked.Contains(r.Party.Id.ToString())).ToList()
        End If
        Return Nothing
    End Function

    ''' <summary>The IP template's variables for a row.</summary>
    Private Function Values(r As Row) As Dictionary(Of String, String)
        ' Keys are the IP template's variable names; the date uses dd/MM/yyyy as in the table.
        Return New Dictionary(Of String, String) From {
            {"PartyName", r.Party.Name}, {"City", Convert.ToString(r.Party.Account("city"))},
            {"LastBillDate", r.LastBill.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)}, {"Days", r.Days.ToString()},
            {"CompanyName", Convert.ToString(Session("CompanyName"))}}
    End Function

    Protected Sub btnPreview_Click(sender As Object, e As EventArgs)
        Dim message As String = Nothing
        Dim rows = Chosen(message)
        ' A refusal message is shown encoded; otherwise the previews of all ticked rows are
        ' joined.
        ltrPreview.Text = If(rows Is Nothing, HttpUtility.HtmlEncode(message), String.Concat(rows.Select(Function(r) WhatsApp.PreviewHtml(r.Party.Id, r.Party.Name, drpmobile.SelectedValue,
            WhatsApp.Preview(CInt(drpselectformate.SelectedValue), Values(r))))))
    End Sub

    Protected Sub btnwhatsapp_Click(sender As Object, e As EventArgs)
        Dim message As String = Nothing
        Dim rows = Chosen(message)
        If rows Is Nothing Then
            ltrPreview.Text = HttpUtility.HtmlEncode(message)
            Return
        End If
        Dim sent = 0
        Dim failures As New List(Of String)
        For Each r In rows
            ' SendToParty returns the count to add and records each failure in the list; every
            ' failure is shown encoded on its own line.
            sent += WhatsApp.SendToParty(CompanyNo, r.Party.Id, r.Party.Name, drpmobile.SelectedValue, WhatsApp.Preview(CInt(drpselectformate.SelectedValue), Values(r)), failures)
        Next
        ltrPreview.Text = HttpUtility.HtmlEncode("Sent " & sent & " message(s).") & String.Concat(failures.Select(Function(f) "<br />" & HttpUtility.HtmlEncode(f)))
    End Sub

    ' ---- The call panel --------------------------------------------------------------------------------

    ''' <summary>The last call's dates as the panel shows them (dd/MM/yyyy).</summary>
    Protected Function CallDate(value As Object) As String
        ' Null and DBNull both show as blank.
        Return If(value Is Nothing OrElse IsDBNull(value), "", CDate(value).ToString("dd/MM/yyyy", CultureInfo.InvariantCulture))
    End Function

    ''' <summary>Opens the call panel on a party: its name, mobile, closing balance, last call and the remarks to pick from.</summary>
    Private Sub OpenCall(partyId As Integer)
        ' Only today's receivable parties can be opened; an unknown id leaves the panel as it was.
        Dim party = Receivables.Parties(CompanyNo, "DEBTORS", Today).FirstOrDefault(Function(p) p.Id = partyId)
        If party Is Nothing Then Return
        hdnCallAccountId.Value = partyId.ToString()
        lblCallName.Text = HttpUtility.HtmlEncode(party.Name)
        lblCallMobile.Text = HttpUtility.HtmlEncode(party.Account("mobile1"))
        lblCallClosing.Text = party.Balance(True, True, False).ToString("0.00", CultureInfo.InvariantCulture)
        ' Entry boxes and the history are cleared, and only the latest call (limit 1) is bound.
        For Each box In {txtCallReminderDays, txtCallPromise, txtCallRemarks, txtCallOtherRemark}
            box.Text = ""
        Next
        ltCallHistory.Text = ""
        grdLastCall.DataSource = CallLog.Calls(CompanyNo, partyId, 1)
        grdLastCall.DataBind()
        BindRemarks()
    End Sub

    Private Sub BindRemarks()
        rptCallRemarks.DataSource = CallLog.Remarks(CompanyNo)
        rptCallRemarks.DataBind()
    End Sub

    ''' <summary>More History: every call of the party.</summary>
    Protected Sub btnCallHistory_Click(sender As Object, e As EventArgs)
        ' An empty hidden id means no party's panel is open.
        If hdnCallAccountId.Value = "" Then
            Ui.Alert(Me, "Please select a party.")
            Return
        End If
        Dim sb As New Text.StringBuilder("<table border=""1"" cellpadding=""2""><tr><th>Call Date</th><th>Reminder</th><th>Remarks</th><th>Other Remarks</th><th>Promise</th></tr>")
        For Each c As DataRow In CallLog.Calls(CompanyNo, CInt(hdnCallAccountId.Value)).Rows
            ' Column names are read in upper case as CallLog.Calls returns them; the Promise
            ' column shows PROMISEBILL only.
            sb.Append("<tr><td>" & CallDate(c("CALLDATE")) & "</td><td>" & CallDate(c("REMINDERDATE")) & "</td><td>" & HttpUtility.HtmlEncode(c("REMARKS")) & "</td><td>" &
                      HttpUtility.HtmlEncode(c("EXTRA_REMARKS")) & "</td><td align=""right"">" & CDec(c("PROMISEBILL")).ToString("0.00", CultureInfo.InvariantCulture) & "</td></tr>")
        Next
        ltCallHistory.Text = sb.Append("</table>").ToString()
    End Sub

    Protected Sub btnAddCallRemark_Click(sender As Object, e As EventArgs)
        Dim refusal = CallLog.AddRemark(CompanyNo, txtCallRemarks.Text)
        ' AddRemark returns Nothing on success, and the remarks are rebound so the new one can be
        ' picked; otherwise its text is shown.
        If refusal Is Nothing Then BindRemarks() Else Ui.Alert(Me, refusal)
    End Sub

    ''' <summary>Save: the call dated today, its reminder txtCallReminderDays days later, the promise and remarks; the panel shows it as the last call.</summary>
    Protected Sub btnSaveCall_Click(sender As Object, e As EventArgs)
        Dim refusal = CallLog.Save(CompanyNo, hdnCallAccountId.Value, txtCallReminderDays.Text, txtCallPromise.Text, "", txtCallRemarks.Text, txtCallOtherRemark.Text, CStr(Session("UserName")))
        ' On success the panel is reopened, which shows the saved call as the last one and clears
        ' the boxes.
        If refusal Is Nothing Then OpenCall(CInt(hdnCallAccountId.Value)) Else Ui.Alert(Me, refusal)
    End Sub
End Class
