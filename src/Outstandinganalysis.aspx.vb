' Reports receivable parties with bills dated From-To that are still pending on To, giving each
' party's bill total, the part received and the part pending, plus any account columns ticked in
' the column list. The Ledger and Products links are built by Link as postbacks to ledgerData and
' ltproduct carrying the party id. Page_Load reads the event target and fills that literal through
' ShowLedger or ShowProducts, and btnCloseLedger empties everything the two popups write. The
' table itself is rebuilt in OnPreRender, after every handler has run, so it always reflects the
' latest filters and dates.
Imports System.Globalization

''' <summary>
''' The old Outstanding Analysis (~/Outstandinganalysis.aspx, not in the menu): the receivable parties with
''' bills From-To still pending on To (FIFO, Receivables), with the bills' amount, what was received of them
''' and what is pending; the eight filters (the column list adds CITYNAME ... OPENING (balance before From),
''' CLOSING (balance on To)). Each row's Ledger and Products links post the party id back: the ledger popup
''' (PartyLedger, From-To) and the product popup (items sold From-To) stay until btnCloseLedger closes them.
''' </summary>
Public Class Outstandinganalysis
    Inherits PartyFilterPage

    Protected WithEvents txtfromdate As TextBox
    Protected WithEvents cal1 As Global.AjaxControlToolkit.CalendarExtender
    Protected WithEvents txttodate As TextBox
    Protected WithEvents CalendarExtender1 As Global.AjaxControlToolkit.CalendarExtender
    Protected WithEvents Button1 As Button
    Protected WithEvents TXTPARTY As TextBox
    Protected WithEvents selectallparty As CheckBox
    Protected WithEvents chkparty As CheckBoxList
    Protected WithEvents btnpartyok As Button
    Protected WithEvents btnpartycancel As Button
    Protected WithEvents txtcol As TextBox
    Protected WithEvents chkallcol As CheckBox
    Protected WithEvents chkcolomnlist As CheckBoxList
    Protected WithEvents btnokcol As Button
    Protected WithEvents btncanclecol As Button
    Protected WithEvents TXTSEARCHPARTYNAME As TextBox
    Protected WithEvents ltTable As Literal
    Protected WithEvents btnCloseLedger As Button
    Protected WithEvents lblpartyname As Label
    Protected WithEvents lblrefparty As Label
    Protected WithEvents lblrange As Label
    Protected WithEvents ledgerData As Literal
    Protected WithEvents popupTitle As HtmlGenericControl
    Protected WithEvents ltproduct As Literal

    ''' <summary>The account fields of the column list's items (OPENING and CLOSING are amounts).</summary>
    Private Shared ReadOnly ColumnFields As New Dictionary(Of String, String) From {
        {"CITYNAME", "city"}, {"MobileNumber", "mobile1"}, {"RefParty", "refparty"}, {"SalesMan", "salesman"}, {"MobileNumber2", "mobile2"}}

    Protected Overrides ReadOnly Property ReportTitle As String
        Get
            Return "Outstanding Analysis"
        End Get
    End Property

    Private ReadOnly Property FromDate As Date
        Get
            Return DateOf(txtfromdate, CDate(Session("YearFrom")))
        End Get
    End Property

    Private ReadOnly Property ToDate As Date
        Get
            Return DateOf(txttodate, Today)
        End Get
    End Property

    ''' <summary>A CalendarExtender box's date (dd/MM/yyyy), else the default.</summary>
    Private Shared Function DateOf(box As TextBox, otherwise As Date) As Date
        Dim value As Date
        ' Only dd/MM/yyyy is accepted, so a blank box or a typed "2024-01-31" falls back to the
        ' default date.
        Return If(Date.TryParseExact(box.Text.Trim(), "dd/MM/yyyy", CultureInfo.InvariantCulture, DateTimeStyles.None, value), value, otherwise)
    End Function

    Protected Sub Page_Load(sender As Object, e As EventArgs)
        If Not IsPostBack Then FillFilters()
        ' Postback arguments arrive as the party id passed to Link, so no handler is wired to
        ' these literals; the target's UniqueID selects the popup.
        Select Case Request.Form("__EVENTTARGET")
            Case ledgerData.UniqueID : ShowLedger(CInt(Request.Form("__EVENTARGUMENT")))
            Case ltproduct.UniqueID : ShowProducts(CInt(Request.Form("__EVENTARGUMENT")))
        End Select
    End Sub

    Protected Overrides Sub FillFilters()
        MyBase.FillFilters()
        FilterLists.Fill(chkparty, CompanyNo, "party")
    End Sub

    Protected Overrides Function Keeps(account As DataRow) As Boolean
        ' The party list is checked against the account's field01, the same id that the party rows
        ' carry.
        Return MyBase.Keeps(account) AndAlso FilterLists.Keeps(Applied(chkparty), chkparty, account("field01"))
    End Function

    Protected Overrides Sub OnPreRender(e As EventArgs)
        MyBase.OnPreRender(e)
        ' The parsed dates are written back, so an entry that failed to parse shows the default
        ' that was actually used.
        txtfromdate.Text = FromDate.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
        txttodate.Text = ToDate.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
        ltTable.Text = ReportHtml(False)
    End Sub

    Protected Overrides Function ReportHtml(forExport As Boolean) As String
        Dim columns = Applied(chkcolomnlist)
        ' Signed totals per party for vouchers dated before From, so OPENING is the account's
        ' opening balance plus this movement.
        Dim before = Db.Table("select v.partyid, sum(" & PartyLedger.SignedSql(True, True) & ") as amount from vouchers v " &
                              "where v.companyno = @p0 and v.field02 < @p1 group by v.partyid", CompanyNo, FromDate).Rows.Cast(Of DataRow)().ToDictionary(Function(r) CInt(r("partyid")), Function(r) CDec(r("amount")))
        Dim sb As New Text.StringBuilder("<table id=""tbloutstanding"" border=""1"" cellpadding=""2""><tr><th>Party</th>" & String.Concat(columns.Select(Function(c) "<th>" & c & "</th>")) &
                                         "<th>Bill Amount</th><th>Received</th><th>Pending</th>" & If(forExport, "", "<th></th><th></th>") & "</tr>")
        Dim totals(2) As Decimal
        ' The filters are tested on each party's account row before any of its bills are summed.
        For Each party In Receivables.Parties(CompanyNo, "DEBTORS", ToDate).Where(Function(p) Keeps(p.Account))
            Dim bills = party.Bills.Where(Function(b) b.BillDate >= FromDate AndAlso b.BillDate <= ToDate).ToList()
            ' The slots are bill amount, received and pending; received is filled in only once the
            ' row is kept.
            Dim amounts = {bills.Sum(Function(b) b.Amount(True, True)), 0D, bills.Sum(Function(b) b.Pending(True, True))}
            ' A party whose From-To bills are fully settled is skipped, even if it has dues from
            ' bills outside the range.
            If amounts(2) <= 0 Then Continue For
            ' Received is derived from the other two: bills of 1000 and 500 with 300 still pending
            ' give 1200 received.
            amounts(1) = amounts(0) - amounts(2)
            Dim opening = CDec(party.Account("opening")) + If(before.ContainsKey(party.Id), before(party.Id), 0D)
            sb.Append("<tr><td>" & HttpUtility.HtmlEncode(party.Name) & "</td>")
            For Each c In columns
                ' OPENING and CLOSING are computed amounts; every other ticked item is looked up
                ' in ColumnFields and read from the account.
                sb.Append("<td>" & If(c = "OPENING", Money(opening), If(c = "CLOSING", Money(party.Balance(True, True, False)), HttpUtility.HtmlEncode(party.Account(ColumnFields(c))))) & "</td>")
            Next
            For i = 0 To 2
                ' Totals accumulate only over rows that were shown, so the footer matches the
                ' table.
                totals(i) += amounts(i)
                sb.Append("<td align=""right"">" & Money(amounts(i)) & "</td>")
            Next
            ' The export leaves out the two link cells, just as the header leaves out their
            ' headings.
            If Not forExport Then sb.Append("<td>" & Link(ledgerData, "Ledger", party.Id) & "</td><td>" & Link(ltproduct, "Products", party.Id) & "</td>")
            sb.Append("</tr>")
        Next
        ' One blank cell per ticked column keeps the three totals under their own headings.
        sb.Append("<tr><td><b>Total</b></td>" & String.Concat(columns.Select(Function(c) "<td></td>")) & String.Concat(totals.Select(Function(t) "<td align=""right"">" & Money(t) & "</td>")) &
                  If(forExport, "", "<td></td><td></td>") & "</tr></table>")
        Return sb.ToString()
    End Function

    Private Function Link(target As Control, text As String, partyId As Integer) As String
        Return "<a href=""javascript:" & ClientScript.GetPostBackEventReference(target, partyId.ToString()) & """>" & text & "</a>"
    End Function

    Private Shared Function Money(value As Decimal) As String
        Return value.ToString("0.00", CultureInfo.InvariantCulture)
    End Function

    ''' <summary>The ledger popup: the party's ledger From-To.</summary>
    Private Sub ShowLedger(partyId As Integer)
        Dim party = Db.Table("select accountname, refparty from accounts where field01 = @p0 and companyno = @p1", partyId, CompanyNo).Rows(0)
        lblpartyname.Text = HttpUtility.HtmlEncode(party("accountname"))
        lblrefparty.Text = HttpUtility.HtmlEncode(party("refparty"))
        lblrange.Text = FromDate.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture) & " to " & ToDate.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
        ledgerData.Text = PartyLedger.Html(CompanyNo, partyId, FromDate, ToDate)
    End Sub

    ''' <summary>The product popup: the items sold to the party From-To.</summary>
    Private Sub ShowProducts(partyId As Integer)
        popupTitle.InnerText = "Products: " & CStr(Db.Scalar("select accountname from accounts where field01 = @p0 and companyno = @p1", partyId, CompanyNo))
        Dim sb As New Text.StringBuilder("<table border=""1"" cellpadding=""2""><tr><th>Product</th><th>Qty</th><th>Amount</th></tr>")
        For Each item As DataRow In Db.Table("select it.itemname, sum(i.qty) as qty, sum(i.amount) as amount from voucher_items i join vouchers v on v.field01 = i.voucherid " &
                                             "join items it on it.field01 = i.itemid where v.partyid = @p0 and v.field98 = 'Sales' and v.field02 between @p1 and @p2 " &
                                             "group by it.itemname order by it.itemname", partyId, FromDate, ToDate).Rows
            ' Quantities show up to three decimals with trailing zeros dropped: 2.5000 prints as
            ' 2.5 and 3 as 3.
            sb.Append("<tr><td>" & HttpUtility.HtmlEncode(item("itemname")) & "</td><td align=""right"">" & CDec(item("qty")).ToString("0.###", CultureInfo.InvariantCulture) &
                      "</td><td align=""right"">" & Money(CDec(item("amount"))) & "</td></tr>")
        Next
        ltproduct.Text = sb.Append("</table>").ToString()
    End Sub

    Protected Sub btnCloseLedger_Click(sender As Object, e As EventArgs)
        ' Emptying the labels and literals removes both popups' content, which otherwise stays in
        ' place across postbacks.
        For Each label In {lblpartyname, lblrefparty, lblrange}
            label.Text = ""
        Next
        ledgerData.Text = ""
        popupTitle.InnerText = ""
        ltproduct.Text = ""
    End Sub

    Protected Sub btnpartyok_Click(sender As Object, e As EventArgs)
        Apply(chkparty, selectallparty)
    End Sub

    Protected Sub btnokcol_Click(sender As Object, e As EventArgs)
        Apply(chkcolomnlist, chkallcol)
    End Sub

    ' The dates post back on change; the report is built in OnPreRender.
    Protected Sub txtfromdate_TextChanged(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>
    ''' Each empty handler gives its date box a change event to post back on; the report picks up
    ''' the new date in OnPreRender.
    ''' </summary>
    Protected Sub txttodate_TextChanged(sender As Object, e As EventArgs)
    End Sub
End Class
