Imports System.Globalization

''' <summary>
''' Outstanding Analysis (~/NewOutstandingAnalysis.aspx): each receivable party's dues on To and its
''' buying (Sales bills) From-To, classed by Buying Status: Dues + Buying, Dues + Not Buying (bought
''' before From, not since), Dues + No Pattern (never bought), Regular (clear and buying), Clear + Not
''' Buying; a party with neither dues nor any bill is left out. The seven filter lists apply on their Ok
''' (Filter_Changed, as do the status list and "Only parties with dues"). A party's name posts its id
''' back (ltPopup) and the popup shows its pending bills and purchases.
''' </summary>
Partial Public Class NewOutstandingAnalysis
    Inherits System.Web.UI.Page

    Private Class Row
        Public Party As PartyPending
        Public Dues As Decimal
        Public Sales As Decimal
        Public Bills As Integer
        Public LastBill As Object
        Public Status As String
    End Class

    Private ReadOnly Property CompanyNo As Integer
        Get
            Return CInt(Session("CompanyNo"))
        End Get
    End Property

    ''' <summary>The filter lists and the account field each filters on.</summary>
    Private ReadOnly Property Lists As Dictionary(Of CheckBoxList, String)
        Get
            Return New Dictionary(Of CheckBoxList, String) From {{chkRefParty, "refparty"}, {chkSalesman, "salesman"}, {chkParty, "party"},
                {chkCity, "city"}, {chkArea, "area"}, {chkState, "state"}, {chkGroup, "group"}}
        End Get
    End Property

    Protected Sub Page_Load(sender As Object, e As EventArgs)
        If Not IsPostBack Then
            txtFromDate.Text = CDate(Session("YearFrom")).ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)
            txtToDate.Text = Today.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)
            FillFilters()
        End If
        If Request.Form("__EVENTTARGET") = ltPopup.UniqueID Then ShowParty(CInt(Request.Form("__EVENTARGUMENT")))
    End Sub

    Private Sub FillFilters()
        For Each pair In Lists
            FilterLists.Fill(pair.Key, CompanyNo, pair.Value)
        Next
    End Sub

    ''' <summary>The report is built again on every request (ltReport keeps no view state).</summary>
    Protected Overrides Sub OnPreRender(e As EventArgs)
        MyBase.OnPreRender(e)
        ltReport.Text = ReportHtml(False)
    End Sub

    ''' <summary>The parties as filtered, with their dues, buying and status.</summary>
    Private Function Report() As List(Of Row)
        Dim fromDate = DateBoxes.IsoDate(txtFromDate.Text, Today), toDate = DateBoxes.IsoDate(txtToDate.Text, Today)
        Dim sales = Db.Table("select partyid, count(*) filter (where field02 >= @p1) as bills, coalesce(sum(field06) filter (where field02 >= @p1), 0) as amount, max(field02) as lastbill " &
                             "from vouchers where companyno = @p0 and field98 = 'Sales' and field02 <= @p2 group by partyid", CompanyNo, fromDate, toDate).Rows.Cast(Of DataRow)().ToDictionary(Function(r) CInt(r("partyid")))
        Dim result As New List(Of Row)
        For Each party In Receivables.Parties(CompanyNo, "DEBTORS", toDate)
            Dim bought As DataRow = Nothing
            sales.TryGetValue(party.Id, bought)
            Dim row As New Row With {.Party = party, .Dues = party.Balance(True, True, False), .LastBill = If(bought Is Nothing, Nothing, bought("lastbill")),
                                     .Bills = If(bought Is Nothing, 0, CInt(bought("bills"))), .Sales = If(bought Is Nothing, 0D, CDec(bought("amount")))}
            If row.Dues > 0 Then
                row.Status = If(row.Bills > 0, "Dues + Buying", If(bought IsNot Nothing, "Dues + Not Buying", "Dues + No Pattern"))
            ElseIf bought IsNot Nothing Then
                row.Status = If(row.Bills > 0, "Regular", "Clear + Not Buying")
            Else
                Continue For
            End If
            If drpStatus.SelectedValue <> "" AndAlso row.Status <> drpStatus.SelectedValue Then Continue For
            If chkOnlyDues.Checked AndAlso row.Dues <= 0 Then Continue For
            If Not Lists.All(Function(l) FilterLists.Keeps(CType(ViewState("filter" & l.Key.ID), String()), l.Key,
                                                           If(l.Value = "party", party.Id, party.Account(If(l.Value = "group", "groupid", l.Value))))) Then Continue For
            result.Add(row)
        Next
        Return result
    End Function

    Private Function ReportHtml(forExport As Boolean) As String
        Dim rows = Report()
        Dim sb As New Text.StringBuilder("<table id=""tbloutstanding"" border=""1"" cellpadding=""2""><tr><th>Party</th><th>City</th><th>Mobile</th><th>Dues</th>" &
                                         "<th>Sales</th><th>Bills</th><th>Last Bill</th><th>Buying Status</th></tr>")
        For Each r In rows
            Dim name = HttpUtility.HtmlEncode(r.Party.Name)
            sb.Append("<tr><td>" & If(forExport, name, "<a href=""javascript:" & ClientScript.GetPostBackEventReference(ltPopup, r.Party.Id.ToString()) & """>" & name & "</a>") &
                      "</td><td>" & HttpUtility.HtmlEncode(r.Party.Account("city")) & "</td><td>" & HttpUtility.HtmlEncode(r.Party.Account("mobile1")) &
                      "</td><td align=""right"">" & Money(r.Dues) & "</td><td align=""right"">" & Money(r.Sales) & "</td><td align=""right"">" & r.Bills &
                      "</td><td>" & If(r.LastBill Is Nothing, "", CDate(r.LastBill).ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)) & "</td><td>" & r.Status & "</td></tr>")
        Next
        sb.Append("<tr><td><b>Total</b></td><td></td><td></td><td align=""right"">" & Money(rows.Sum(Function(r) r.Dues)) & "</td><td align=""right"">" & Money(rows.Sum(Function(r) r.Sales)) &
                  "</td><td align=""right"">" & rows.Sum(Function(r) r.Bills) & "</td><td></td><td></td></tr></table>")
        Return sb.ToString()
    End Function

    Private Shared Function Money(value As Decimal) As String
        Return value.ToString("0.00", CultureInfo.InvariantCulture)
    End Function

    ''' <summary>The popup: the party's pending bills on To and its purchases From-To.</summary>
    Private Sub ShowParty(partyId As Integer)
        Dim fromDate = DateBoxes.IsoDate(txtFromDate.Text, Today), toDate = DateBoxes.IsoDate(txtToDate.Text, Today)
        Dim party = Receivables.Parties(CompanyNo, "DEBTORS", toDate).FirstOrDefault(Function(p) p.Id = partyId)
        If party Is Nothing Then Return
        ltPopupTitle.Text = HttpUtility.HtmlEncode(party.Name)
        Dim sb As New Text.StringBuilder("<h4>Pending Bills</h4><table border=""1"" cellpadding=""2""><tr><th>Bill No</th><th>Date</th><th>Days</th><th>Amount</th><th>Pending</th></tr>")
        For Each b In party.PendingBills(True, True, False)
            sb.Append("<tr><td>" & HttpUtility.HtmlEncode(b.BillNo) & "</td><td>" & b.BillDate.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture) & "</td><td>" & b.Days &
                      "</td><td align=""right"">" & Money(b.Amount(True, True)) & "</td><td align=""right"">" & Money(b.Pending(True, True)) & "</td></tr>")
        Next
        sb.Append("</table><h4>Purchases</h4><table border=""1"" cellpadding=""2""><tr><th>Date</th><th>Bill No</th><th>Amount</th></tr>")
        For Each v As DataRow In Db.Table("select field02, field12, field06 from vouchers where partyid = @p0 and field98 = 'Sales' and field02 between @p1 and @p2 order by field02, field01", partyId, fromDate, toDate).Rows
            sb.Append("<tr><td>" & CDate(v("field02")).ToString("dd/MM/yyyy", CultureInfo.InvariantCulture) & "</td><td>" & HttpUtility.HtmlEncode(v("field12")) &
                      "</td><td align=""right"">" & Money(CDec(v("field06"))) & "</td></tr>")
        Next
        ltPopup.Text = sb.Append("</table>").ToString()
    End Sub

    ''' <summary>An Ok of a filter list, the status list or "Only parties with dues": every list's ticks apply.</summary>
    Protected Sub Filter_Changed(sender As Object, e As EventArgs)
        For Each list In Lists.Keys
            ViewState("filter" & list.ID) = FilterLists.Ticked(list)
        Next
    End Sub

    Protected Sub btnClearFilters_Click(sender As Object, e As EventArgs)
        For Each list In Lists.Keys
            list.ClearSelection()
            ViewState.Remove("filter" & list.ID)
        Next
        drpStatus.SelectedIndex = 0
        chkOnlyDues.Checked = False
    End Sub

    ' Show: the report is built for the dates as posted (OnPreRender).
    Protected Sub btnShow_Click(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>Reads the books again: the filter lists (ticks kept); the report is built afresh anyway.</summary>
    Protected Sub btnRefresh_Click(sender As Object, e As EventArgs)
        FillFilters()
    End Sub

    Protected Sub btnExcel_Click(sender As Object, e As EventArgs)
        Export.Excel(Response, ReportHtml(True), "Outstanding Analysis")
    End Sub
End Class
