Imports System.Globalization

''' <summary>
''' What Collection, Mobile Collection and Reminder share on top of the toolbar and filters: the pending
''' receivable report (format "Receivable" only; Over Due ticked at first), whose party names open the call
''' panel (CallLog.Link), and the call panel: the party's name, mobile, bill and freight amounts and last
''' calls, More History, the remarks list with Add Remarks, and Save. The chosen party is kept in hdnAccountId.
''' </summary>
Public MustInherit Class CollectionPage
    Inherits PartyReportPage

    Protected WithEvents btnshowhistory As Button
    Protected WithEvents grdcall As GridView
    Protected WithEvents lblName As Label
    Protected WithEvents lblbillamount As Label
    Protected WithEvents lblfamounr As Label
    Protected WithEvents freighttr As HtmlTableRow
    Protected WithEvents txtreminderdate As TextBox
    Protected WithEvents txtPromiseBill As TextBox
    Protected WithEvents txtPromiseFreight As TextBox
    Protected WithEvents promisefreighttr As HtmlTableRow
    Protected WithEvents txtremarks As TextBox
    Protected WithEvents rptArea As Repeater
    Protected WithEvents btnadd As Button
    Protected WithEvents updateremarks As UpdatePanel
    Protected WithEvents txtOtherRemark As TextBox
    Protected WithEvents btnSaveCall As Button
    Protected WithEvents ltproduct As Literal
    Protected WithEvents hdnAccountId As HiddenField
    Protected WithEvents hdnName As HiddenField
    Protected WithEvents hdnBillAmount As HiddenField
    Protected WithEvents hdnFAmount As HiddenField
    Protected WithEvents hdnMobile As HiddenField

    ''' <summary>How many calls the panel shows when a party is opened (More History shows all).</summary>
    Private Const LastCalls = 3

    ''' <summary>Shows the chosen party's mobile number (a label, or a tel: link, by page).</summary>
    Protected MustOverride Sub ShowMobile(mobile As String)

    Protected Overrides Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)
        If Not IsPostBack Then BindRemarks()
        Dim opened = CallLog.Opened(LTRGRDRECEIVABLE)
        If opened.HasValue Then OpenParty(opened.Value)
    End Sub

    ''' <summary>Fills the call panel with the party's figures as the report shows them, and its last calls.</summary>
    Private Sub OpenParty(partyId As Integer)
        Dim party = Receivables.Parties(CompanyNo, Nature, AsOn).FirstOrDefault(Function(p) p.Id = partyId)
        If party Is Nothing Then Return
        hdnAccountId.Value = party.Id.ToString()
        lblName.Text = HttpUtility.HtmlEncode(party.Name)
        ShowMobile(Convert.ToString(party.Account("mobile1")).Trim())
        Dim freight = party.Balance(False, True, OverdueOnly)
        lblbillamount.Text = party.Balance(True, False, OverdueOnly).ToString("0.00", CultureInfo.InvariantCulture)
        lblfamounr.Text = freight.ToString("0.00", CultureInfo.InvariantCulture)
        freighttr.Visible = freight > 0
        promisefreighttr.Visible = freight > 0
        ShowCalls(LastCalls)
    End Sub

    ''' <summary>The chosen party's calls in grdcall (the last few, or all with 0); False when no party is chosen.</summary>
    Private Function ShowCalls(last As Integer) As Boolean
        Dim partyId As Integer
        If Not Integer.TryParse(hdnAccountId.Value, partyId) Then Return False
        grdcall.DataSource = CallLog.Calls(CompanyNo, partyId, last)
        grdcall.DataBind()
        Return True
    End Function

    Private Sub BindRemarks()
        rptArea.DataSource = CallLog.Remarks(CompanyNo)
        rptArea.DataBind()
    End Sub

    Protected Sub btnshowhistory_Click(sender As Object, e As EventArgs)
        If Not ShowCalls(0) Then Ui.Alert(Me, "Please select a party.")
    End Sub

    Protected Sub btnaddremrks_Click(sender As Object, e As EventArgs)
        Dim refusal = CallLog.AddRemark(CompanyNo, txtremarks.Text)
        If refusal Is Nothing Then BindRemarks() Else Ui.Alert(Me, refusal)
    End Sub

    ''' <summary>Save: the call dated today, its reminder txtreminderdate days later; the boxes are cleared and the last calls shown.</summary>
    Protected Sub btnSaveCall_Click(sender As Object, e As EventArgs)
        Dim refusal = CallLog.Save(CompanyNo, hdnAccountId.Value, txtreminderdate.Text, txtPromiseBill.Text, txtPromiseFreight.Text, txtremarks.Text, txtOtherRemark.Text, CStr(Session("UserName")))
        If refusal IsNot Nothing Then
            Ui.Alert(Me, refusal)
            Return
        End If
        For Each box In {txtreminderdate, txtPromiseBill, txtPromiseFreight, txtremarks, txtOtherRemark}
            box.Text = ""
        Next
        ShowCalls(LastCalls)
    End Sub

    ''' <summary>What each party owes as on the date (overdue bills only with Over Due); each name opens the call panel.</summary>
    Protected Overrides Function ReportHtml(forExport As Boolean) As String
        Dim heads As New List(Of String)
        If WithBill Then heads.Add("Bill Amount")
        If WithFreight Then heads.Add("Freight Amount")
        heads.Add("Total")
        Dim sb As New Text.StringBuilder("<table id=""tblreceivable"" border=""1"" cellpadding=""2""><tr><th>Party</th>" & ColumnHeads() & String.Concat(heads.Select(Function(h) "<th>" & h & "</th>")) & "</tr>")
        Dim totals(heads.Count - 1) As Decimal
        For Each party In Report()
            Dim cells As New List(Of Decimal)
            If WithBill Then cells.Add(party.Balance(True, False, OverdueOnly))
            If WithFreight Then cells.Add(party.Balance(False, True, OverdueOnly))
            cells.Add(party.Balance(WithBill, WithFreight, OverdueOnly))
            If cells.Last() <= 0 Then Continue For
            For i = 0 To cells.Count - 1
                totals(i) += cells(i)
            Next
            sb.Append("<tr><td>" & If(forExport, HttpUtility.HtmlEncode(party.Name), CallLog.Link(LTRGRDRECEIVABLE, party.Id, party.Name)) & "</td>" & ColumnCells(party) & Money(cells) & "</tr>")
        Next
        Return sb.Append("<tr><td><b>Total</b></td>" & ColumnCells(Nothing) & Money(totals) & "</tr></table>").ToString()
    End Function

    Private Shared Function Money(values As IEnumerable(Of Decimal)) As String
        Return String.Concat(values.Select(Function(v) "<td align=""right"">" & v.ToString("0.00", CultureInfo.InvariantCulture) & "</td>"))
    End Function
End Class
