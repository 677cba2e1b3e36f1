''' <summary>
''' Product Analysis (~/ProductAnalysis.aspx): for From-To, product sales rolled up by the chosen view
''' (State, City, Party, Salesman, Ref Party or Area of the party), narrowed by group and category.
''' AutoEventWireup is off: the markup wires only Button1 (category Ok); the rest are wired here.
''' </summary>
Partial Public Class productanalysis
    Inherits System.Web.UI.Page

    ''' <summary>The account column and caption of each view button.</summary>
    Private Shared ReadOnly Views As New Dictionary(Of String, String()) From {
        {"btnStateView", {"a.state", "State"}}, {"btnCityView", {"a.city", "City"}}, {"btnPartyView", {"a.accountname", "Party"}},
        {"btnSalesmanView", {"a.salesman", "Salesman"}}, {"btnRefPartyView", {"a.refparty", "Ref Party"}}, {"btnAreaView", {"a.area", "Area"}}}

    ''' <summary>This browser tab's id, kept across postbacks (the markup's script stores it).</summary>
    Protected tabId As String

    Private Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
        tabId = If(CStr(ViewState("tabId")), Guid.NewGuid().ToString("N"))
        ViewState("tabId") = tabId
        If IsPostBack Then Return
        txtfromdate.Text = CDate(Session("YearFrom")).ToString("dd/MM/yyyy")
        txttodate.Text = CDate(Session("YearTo")).ToString("dd/MM/yyyy")
        BindFilters(CInt(Session("CompanyNo")), chkpgroup, chkcategory)
        Show()
    End Sub

    Private Sub Refresh(sender As Object, e As EventArgs) Handles btnrefresh.Click, txtfromdate.TextChanged, txttodate.TextChanged
        Show()
    End Sub

    Private Sub View_Click(sender As Object, e As EventArgs) Handles btnStateView.Click, btnCityView.Click, btnPartyView.Click,
            btnSalesmanView.Click, btnRefPartyView.Click, btnAreaView.Click
        ViewState("view") = CType(sender, Button).ID
        Show()
    End Sub

    ''' <summary>Both Ok buttons (group, and category through the markup).</summary>
    Protected Sub btngroupok_Click(sender As Object, e As EventArgs) Handles btngroupok.Click
        ShowChosen(txtgroup, chkpgroup)
        ShowChosen(txtcategory, chkcategory)
        Show()
    End Sub

    Private Sub btnexcel_Click(sender As Object, e As EventArgs) Handles btnexcel.Click
        Dim html = Report()
        If html Is Nothing Then Show() Else Export.Excel(Response, html, "ProductAnalysis")
    End Sub

    Private Sub btnpdf_Click(sender As Object, e As EventArgs) Handles btnpdf.Click
        Dim html = Report()
        If html Is Nothing Then Show() Else Export.Pdf(Response, html, "ProductAnalysis")
    End Sub

    Private Sub Show()
        ltstock.Text = If(Report(), "<p>Please enter From and To dates as dd/MM/yyyy.</p>")
    End Sub

    ''' <summary>The roll-up of the chosen view (State-wise at first), or Nothing when a date is not dd/MM/yyyy.</summary>
    Private Function Report() As String
        Dim fromDate = ParseDate(txtfromdate.Text), toDate = ParseDate(txttodate.Text)
        If Not fromDate.HasValue OrElse Not toDate.HasValue Then Return Nothing
        Dim view = Views(If(CStr(ViewState("view")), "btnStateView"))
        Dim values As New List(Of Object) From {Session("CompanyNo"), fromDate.Value, toDate.Value}
        Dim table = Db.Table("select coalesce(" & view(0) & ", '') as key, i.itemname, sum(vi.qty) as qty, sum(vi.amount) as amount " &
            "from voucher_items vi join vouchers v on v.field01 = vi.voucherid join accounts a on a.field01 = v.partyid join items i on i.field01 = vi.itemid " &
            "where v.companyno = @p0 and v.field98 = 'Sales' and v.field02 between @p1 and @p2" & FilterSql(chkpgroup, chkcategory, values) &
            " group by 1, 2 order by 1, 2", values.ToArray())
        Dim rows As New List(Of String())
        Dim keyQty, keyAmount, total As Decimal
        For i = 0 To table.Rows.Count - 1
            Dim row = table.Rows(i), key = CStr(row("key"))
            rows.Add({If(i = 0 OrElse CStr(table.Rows(i - 1)("key")) <> key, key, ""), row("itemname"), Qty(row("qty")), Amount(row("amount"))})
            keyQty += CDec(row("qty")) : keyAmount += CDec(row("amount")) : total += CDec(row("amount"))
            If i = table.Rows.Count - 1 OrElse CStr(table.Rows(i + 1)("key")) <> key Then
                rows.Add({"Total " & key, "", Qty(keyQty), Amount(keyAmount)})
                keyQty = 0 : keyAmount = 0
            End If
        Next
        rows.Add({"Grand Total", "", "", Amount(total)})
        Return HtmlTable(Session("CompanyName") & " - Product Analysis " & view(1) & "-wise " & txtfromdate.Text & " to " & txttodate.Text,
                         {view(1), "Product", "Qty", "Amount"}, rows)
    End Function
End Class
