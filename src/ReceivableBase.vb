' Builds the Receivable or Payable report as an HTML table from the base page's party list, in the
' format chosen in drprecformatename, and runs the WhatsApp popup for the parties ticked in it.
' ReportHtml picks the columns from the format and works out every party's amount cells with one
' shared function. For the bill-wise formats it also adds a row for each pending bill. It counts
' the party rows shown, and OnPreRender runs after the event handlers and uses that count to
' switch the send controls on or off. Preview and Send rebuild the party list and keep only the
' ticked ids.
Imports System.Globalization

''' <summary>
''' What Receivable and Payable share on top of the toolbar and filters: the report formats
''' (Default, onlypending, fifodemo, agewises, agewise), the day ranges with Save Range, and the
''' WhatsApp popup (template, mobile option, Preview, Send, Send With Ledger). Report rows carry a
''' checkbox named "chkrow" holding the party id; Preview and Send read the ticked ones from the form.
''' </summary>
Public MustInherit Class ReceivableBase
    Inherits PartyReportPage

    Protected WithEvents btnsendwhatsapp As Button
    Protected WithEvents TXTRange1 As TextBox
    Protected WithEvents TXTRange2 As TextBox
    Protected WithEvents TXTRange3 As TextBox
    Protected WithEvents TXTRange4 As TextBox
    Protected WithEvents btnrangeok As Button
    Protected WithEvents drpselectformate As DropDownList
    Protected WithEvents hdnSelectedRows As HiddenField
    Protected WithEvents txtfromdate As TextBox
    Protected WithEvents txttodate As TextBox
    Protected WithEvents drpmobile As DropDownList
    Protected WithEvents btnPreview As Button
    Protected WithEvents btnwhatsapp As Button
    Protected WithEvents chkledger As CheckBox
    Protected WithEvents chkdetail As CheckBox
    Protected WithEvents chkpdetail As CheckBox
    Protected WithEvents chkexp As CheckBox
    Protected WithEvents chkviewsummary As CheckBox
    Protected WithEvents lblper As Label
    Protected WithEvents hdnPopupSelected As HiddenField
    Protected WithEvents ltrPreview As Literal
    Protected WithEvents updPreview As UpdatePanel

    ''' <summary>Party rows in the report last built.</summary>
    Private shownRows As Integer

    Protected Overrides ReadOnly Property ReportTitle As String
        Get
            ' Payable sets Nature to CREDITORS; any other Nature is titled Receivable.
            Return If(Nature = "CREDITORS", "Payable", "Receivable")
        End Get
    End Property

    ''' <summary>The WhatsApp page code of the format: RD Default, R Receivable, RF Fifo, RA Day Wise.</summary>
    Protected ReadOnly Property PageCode As String
        Get
            ' Default and any value not listed fall to RD; both age-wise formats share RA.
            Select Case drprecformatename.SelectedValue
                Case "onlypending" : Return "R"
                Case "fifodemo" : Return "RF"
                Case "agewise", "agewises" : Return "RA"
                Case Else : Return "RD"
            End Select
        End Get
    End Property

    Protected Overrides Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)
        ' Ranges are loaded only on the first request, so typed ranges survive postbacks until
        ' saved.
        If Not IsPostBack Then ShowRanges()
    End Sub

    Protected Overrides Sub OnPreRender(e As EventArgs)
        MyBase.OnPreRender(e)
        ' ViewState holds the page code whose templates are bound. The list is rebound only when
        ' the format's code changes, so a chosen template survives other postbacks.
        If CStr(ViewState("templates")) <> PageCode Then
            drpselectformate.DataSource = WhatsApp.Templates(CompanyNo, PageCode)
            drpselectformate.DataTextField = "name"
            drpselectformate.DataValueField = "id"
            drpselectformate.DataBind()
            ViewState("templates") = PageCode
        End If
        ' Both agewise and agewises start with agewise, so the range boxes are editable for
        ' either.
        Dim ageWise = drprecformatename.SelectedValue.StartsWith("agewise")
        For Each box In {TXTRange1, TXTRange2, TXTRange3, TXTRange4}
            box.Enabled = ageWise
        Next
        For Each control As WebControl In {btnsendwhatsapp, btnPreview, chkdetail, chkpdetail, chkexp, chkviewsummary}
            ' shownRows stays 0 unless ReportHtml ran in this request and showed a party, so
            ' otherwise these controls are off.
            control.Enabled = shownRows > 0
        Next
    End Sub

    Private Sub ShowRanges()
        Dim ranges = Receivables.Ranges(CompanyNo)
        TXTRange1.Text = ranges(0).ToString()
        TXTRange2.Text = ranges(1).ToString()
        TXTRange3.Text = ranges(2).ToString()
        TXTRange4.Text = ranges(3).ToString()
    End Sub

    ''' <summary>Save Range: the four day ranges, whole numbers rising, kept for the company.</summary>
    Protected Sub btnrangeok_Click(sender As Object, e As EventArgs)
        Dim ranges(3) As Integer
        ' And, unlike AndAlso, runs all four TryParse calls, so each range gets its parsed value
        ' or 0.
        Dim ok = Integer.TryParse(TXTRange1.Text, ranges(0)) And Integer.TryParse(TXTRange2.Text, ranges(1)) And
                 Integer.TryParse(TXTRange3.Text, ranges(2)) And Integer.TryParse(TXTRange4.Text, ranges(3))
        ' Accepted only when positive and strictly rising: 30, 60, 90, 120 passes, while 30, 30,
        ' 90, 120 is refused.
        If ok AndAlso ranges(0) > 0 AndAlso ranges(0) < ranges(1) AndAlso ranges(1) < ranges(2) AndAlso ranges(2) < ranges(3) Then
            Db.Execute("update company set range1 = @p1, range2 = @p2, range3 = @p3, range4 = @p4 where field01 = @p0", CompanyNo, ranges(0), ranges(1), ranges(2), ranges(3))
        Else
            Ui.Alert(Me, "Please enter the day ranges as whole numbers, each above the one before.")
        End If
        ' Runs after either branch, so a refused entry is replaced by the stored ranges.
        ShowRanges()
    End Sub

    ''' <summary>The party ids ticked in the report (its "chkrow" checkboxes).</summary>
    Protected Function TickedParties() As String()
        ' Unticked checkboxes are not posted, so with none ticked GetValues gives Nothing and an
        ' empty array is returned.
        Return If(Request.Form.GetValues("chkrow"), New String() {})
    End Function

    Protected Overrides Function ReportHtml(forExport As Boolean) As String
        Dim format = drprecformatename.SelectedValue
        ' The bill-wise formats (fifodemo and agewise, not agewises) list each pending bill under
        ' its party, with Date and Days columns.
        Dim ageWise = format.StartsWith("agewise"), fifo = format = "fifodemo", billWise = fifo OrElse format = "agewise"
        Dim ranges = Receivables.Ranges(CompanyNo)
        Dim ticked = TickedParties()
        Dim heads As New List(Of String)
        If billWise Then heads.AddRange({"Date", "Days"})
        If ageWise Then
            ' The age-wise cells are five buckets plus their sum, so BucketCaptions must yield
            ' five captions for the cells, totals and headings to line up.
            heads.AddRange(Receivables.BucketCaptions(ranges))
        ElseIf fifo Then
            heads.AddRange({"Amount", If(Nature = "CREDITORS", "Paid", "Received")})
        Else
            If WithBill Then heads.Add("Bill Amount")
            If WithFreight Then heads.Add("Freight Amount")
        End If
        ' The last heading matches the last cell of amounts: the bucket sum, the FIFO pending
        ' amount or the combined balance.
        heads.Add(If(fifo, "Pending", "Total"))
        ' The amount cells of some bills (or, party-wise, of the party's balance).
        Dim amounts = Function(party As PartyPending, bills As List(Of PendingBill)) As Decimal()
                          If ageWise Then
                              Dim cells(5) As Decimal
                              For Each b In bills
                                  cells(Receivables.Bucket(b.Days, ranges)) += b.Pending(WithBill, WithFreight)
                              Next
                              cells(5) = cells.Sum()
                              Return cells
                          ElseIf fifo Then
                              Dim total = bills.Sum(Function(b) b.Amount(WithBill, WithFreight)), pending = bills.Sum(Function(b) b.Pending(WithBill, WithFreight))
                              ' Bills of 1000 and 500 with 200 and 500 pending give 1500, then 800
                              ' paid or received, then 700 pending.
                              Return {total, total - pending, pending}
                          End If
                          ' Party-wise, the cells are the bill-only and freight-only balances when
                          ' their columns are on, then the combined balance last, matching the
                          ' headings above.
                          Dim balances As New List(Of Decimal)
                          If WithBill Then balances.Add(party.Balance(True, False, OverdueOnly))
                          If WithFreight Then balances.Add(party.Balance(False, True, OverdueOnly))
                          balances.Add(party.Balance(WithBill, WithFreight, OverdueOnly))
                          Return balances.ToArray()
                      End Function
        Dim sb As New Text.StringBuilder()
        ' Rows other than a party's get an empty cell under the checkbox column; exports have no
        ' such column.
        Dim check = If(forExport, "", "<td></td>")
        sb.Append("<table id=""tblreceivable"" border=""1"" cellpadding=""2""><tr>" & If(forExport, "", "<th></th>") & "<th>" & If(billWise, "Party / Bill No", "Party") & "</th>" &
                  ColumnHeads() & String.Concat(heads.Select(Function(h) "<th>" & HttpUtility.HtmlEncode(h) & "</th>")) & "</tr>")
        Dim totals(heads.Count - 1) As Decimal
        shownRows = 0
        For Each party In Report()
            Dim bills = party.PendingBills(WithBill, WithFreight, OverdueOnly)
            Dim cells = amounts(party, bills)
            Dim total = cells(cells.Length - 1)
            ' Default hides only zero totals and so shows credit balances; the other formats hide
            ' zero and negative totals.
            If If(format = "Default", total = 0, total <= 0) Then Continue For
            shownRows += 1
            For i = 0 To cells.Length - 1
                ' Totals are offset past the two Date and Days slots. Only party rows are added,
                ' so bills are not counted twice.
                totals(i + If(billWise, 2, 0)) += cells(i)
            Next
            ' The checkbox carries the party id and is re-ticked when the posted form had it
            ' ticked, so a selection survives the rebuild.
            sb.Append("<tr>" & If(forExport, "", "<td><input type=""checkbox"" name=""chkrow"" value=""" & party.Id & """" & If(ticked.Contains(party.Id.ToString()), " checked=""checked""", "") & " /></td>") &
                      "<td><b>" & HttpUtility.HtmlEncode(party.Name) & "</b></td>" & ColumnCells(party) & If(billWise, "<td></td><td></td>", "") & Money(cells) & "</tr>")
            If Not billWise Then Continue For
            For Each b In bills
                ' A bill's cells come from amounts on a one-bill list, so its columns match its
                ' party's.
                sb.Append("<tr>" & check & "<td>" & HttpUtility.HtmlEncode(b.BillNo) & "</td>" & ColumnCells(Nothing) & "<td>" & b.BillDate.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture) &
                          "</td><td>" & b.Days & "</td>" & Money(amounts(party, New List(Of PendingBill) From {b})) & "</tr>")
            Next
        Next
        ' Skipping two drops the Date and Days positions, which the total row fills with empty
        ' cells.
        sb.Append("<tr>" & check & "<td><b>Total</b></td>" & ColumnCells(Nothing) & If(billWise, "<td></td><td></td>", "") & Money(totals.Skip(If(billWise, 2, 0)).ToArray()) & "</tr></table>")
        Return sb.ToString()
    End Function

    Private Shared Function Money(values As Decimal()) As String
        Return String.Concat(values.Select(Function(v) "<td align=""right"">" & v.ToString("0.00", CultureInfo.InvariantCulture) & "</td>"))
    End Function

    ''' <summary>The ticked parties of the report as it stands; Nothing with the message when something is missing.</summary>
    Private Function Chosen(ByRef message As String) As List(Of PartyPending)
        Dim ticked = TickedParties()
        ' The first missing choice wins: parties, then template, then mobile option. A mobile
        ' value of 0 counts as none.
        If ticked.Length = 0 Then
            message = "Please select at least one party."
        ElseIf drpselectformate.SelectedValue = "" Then
            message = "Please select a message format."
        ElseIf drpmobile.SelectedValue = "" OrElse drpmobile.SelectedValue = "0" Then
            message = "Please select a mobile option."
        Else
            ' The report is rebuilt with the current filters, so a ticked id that is no longer in
            ' it is dropped.
            Return Report().Where(Function(p) ticked.Contains(p.Id.ToString())).ToList()
        End If
        Return Nothing
    End Function

    ''' <summary>The template variables of a party's row (WhatsApp.Variables of RD, R, RF, RA).</summary>
    Private Function Values(party As PartyPending) As Dictionary(Of String, String)
        ' Days is the largest Days among the pending bills, or 0 when there are none.
        Dim bills = party.PendingBills(WithBill, WithFreight, OverdueOnly)
        Return New Dictionary(Of String, String) From {
            {"PartyName", party.Name}, {"City", Convert.ToString(party.Account("city"))},
            {"Amount", party.Balance(WithBill, WithFreight, OverdueOnly).ToString("0.00", CultureInfo.InvariantCulture)},
            {"BillAmount", party.Balance(True, False, OverdueOnly).ToString("0.00", CultureInfo.InvariantCulture)},
            {"FreightAmount", party.Balance(False, True, OverdueOnly).ToString("0.00", CultureInfo.InvariantCulture)},
            {"Days", If(bills.Count = 0, "0", bills.Max(Function(b) b.Days).ToString())},
            {"Date", AsOn.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)}, {"CompanyName", Convert.ToString(Session("CompanyName"))}}
    End Function

    ''' <summary>Preview: each ticked party's message with the numbers it would go to.</summary>
    Protected Sub btnPreview_Click(sender As Object, e As EventArgs)
        Dim message As String = Nothing
        Dim parties = Chosen(message)
        If parties Is Nothing Then
            ltrPreview.Text = HttpUtility.HtmlEncode(message)
            Return
        End If
        ' Each party's template text is filled from Values and shown through PreviewHtml with the
        ' chosen mobile option.
        ltrPreview.Text = String.Concat(parties.Select(Function(p) WhatsApp.PreviewHtml(p.Id, p.Name, drpmobile.SelectedValue, WhatsApp.Preview(CInt(drpselectformate.SelectedValue), Values(p)))))
    End Sub

    ''' <summary>Send: each ticked party's message to its numbers, with its ledger PDF when "Send With Ledger" is ticked.</summary>
    Protected Sub btnwhatsapp_Click(sender As Object, e As EventArgs)
        Dim message As String = Nothing
        Dim parties = Chosen(message)
        If parties Is Nothing Then
            ltrPreview.Text = HttpUtility.HtmlEncode(message)
            Return
        End If
        Dim sent = 0
        Dim failures As New List(Of String)
        For Each party In parties
            Dim partyId = party.Id
            ' The ledger goes in as a function that returns Nothing unless Send With Ledger is
            ' ticked, so no PDF is built otherwise. It covers the year's start to AsOn, using the
            ' page's orientation and detail boxes.
            sent += WhatsApp.SendToParty(CompanyNo, partyId, party.Name, drpmobile.SelectedValue, WhatsApp.Preview(CInt(drpselectformate.SelectedValue), Values(party)), failures,
                "Ledger " & party.Name & ".pdf", Function() If(chkledger.Checked, PartyLedger.Pdf(CompanyNo, partyId, CDate(Session("YearFrom")), AsOn, Landscape, chkdetail.Checked, chkpdetail.Checked, chkexp.Checked, chkviewsummary.Checked), Nothing))
        Next
        ltrPreview.Text = HttpUtility.HtmlEncode("Sent " & sent & " message(s).") & String.Concat(failures.Select(Function(f) "<br />" & HttpUtility.HtmlEncode(f)))
    End Sub
End Class
