' Lists items that have stock and whose last sale is older than the number of days typed, narrowed
' by the group and category lists and a product name search. First load, Get Record, Refresh and
' the Ok buttons all end in Show, which puts Report's HTML into the literal. Report returns
' Nothing when the days box is not a plain number; Show turns that into a message, and the Excel
' and PDF buttons then show the same message instead of sending a file. The SQL parameters are
' numbered by their position in one shared list, so each condition appends its value before it
' names @p with the list's count less one.
Imports System.Globalization

''' <summary>
''' Non Moving Product (~/Nonmovingproduct.aspx): items with stock and no sale in the last txtdays days,
''' narrowed by product group, category and the product search.
''' </summary>
Public Class Nonmovingproduct
    Inherits System.Web.UI.Page

    Protected WithEvents txtdays As TextBox
    Protected WithEvents txtproductsearch As TextBox
    Protected WithEvents btngetrecord As Button
    Protected WithEvents btnrefresh As Button
    Protected WithEvents btnexcel As Button
    Protected WithEvents btnpdf As Button
    Protected WithEvents btnPrintLedger As Button
    Protected WithEvents txtpgroup As TextBox
    Protected WithEvents chkpgroupall As CheckBox
    Protected WithEvents chkpgroup As CheckBoxList
    Protected WithEvents btngroupok As Button
    Protected WithEvents btngroupcancel As Button
    Protected WithEvents txtcategory As TextBox
    Protected WithEvents chkcategoryall As CheckBox
    Protected WithEvents chkcategory As CheckBoxList
    Protected WithEvents btncategoryok As Button
    Protected WithEvents btncategorycancel As Button
    Protected WithEvents ltnonmoving As Literal

    Protected Sub Page_Load(sender As Object, e As EventArgs)
        If IsPostBack Then Return
        ' The lists are bound only on the first request, so their ticks survive postbacks.
        BindFilters(CInt(Session("CompanyNo")), chkpgroup, chkcategory)
        Show()
    End Sub

    Protected Sub btngetrecord_Click(sender As Object, e As EventArgs)
        Show()
    End Sub

    Protected Sub btnrefresh_Click(sender As Object, e As EventArgs)
        Show()
    End Sub

    ''' <summary>Both Ok buttons (group and category).</summary>
    Protected Sub btngroupok_Click(sender As Object, e As EventArgs)
        ' Both captions are refreshed from the current ticks, so one handler serves whichever Ok
        ' was pressed.
        ShowChosen(txtpgroup, chkpgroup)
        ShowChosen(txtcategory, chkcategory)
        Show()
    End Sub

    Protected Sub btnexcel_Click(sender As Object, e As EventArgs)
        Dim html = Report()
        If html Is Nothing Then Show() Else Export.Excel(Response, html, "NonMovingProduct")
    End Sub

    Protected Sub btnpdf_Click(sender As Object, e As EventArgs)
        Dim html = Report()
        If html Is Nothing Then Show() Else Export.Pdf(Response, html, "NonMovingProduct")
    End Sub

    Private Sub Show()
        ltnonmoving.Text = If(Report(), "<p>Please enter the non moving days as a number.</p>")
    End Sub

    ''' <summary>The report, or Nothing when the days are not a number.</summary>
    Private Function Report() As String
        Dim days As Integer
        ' NumberStyles.None accepts digits only: "30" parses, but "-5", "+5" and "3.5" fail, so
        ' the cutoff can never move past today.
        If Not Integer.TryParse(txtdays.Text.Trim(), NumberStyles.None, CultureInfo.InvariantCulture, days) Then Return Nothing
        Dim values As New List(Of Object) From {Session("CompanyNo"), Session("YearFrom"), Session("YearTo")}
        Dim where = FilterSql(chkpgroup, chkcategory, values)
        If txtproductsearch.Text.Trim() <> "" Then
            ' The index is read after the add, so with the three base values and no filter values
            ' the search becomes @p3.
            values.Add("%" & txtproductsearch.Text.Trim() & "%")
            where &= " and i.itemname ilike @p" & (values.Count - 1)
        End If
        Dim since = Date.Today.AddDays(-days)
        Dim rows As New List(Of String())
        For Each row As DataRow In StockRows(where, values).Rows
            Dim lastSale = If(row("lastsale") Is DBNull.Value, CType(Nothing, Date?), CDate(row("lastsale")))
            ' Kept only with stock above zero and no sale after the cutoff. With 30 days on 31 Jan
            ' the cutoff is 1 Jan: a last sale on 1 Jan is kept, one on 2 Jan drops the item, and
            ' an item never sold is kept with an empty Last Sale.
            If StockOf(row) <= 0 OrElse (lastSale.HasValue AndAlso lastSale.Value > since) Then Continue For
            rows.Add({row("itemname"), row("groupname").ToString(), row("categoryname").ToString(), Qty(StockOf(row)),
                      If(lastSale.HasValue, lastSale.Value.ToString("dd/MM/yyyy"), "")})
        Next
        Return HtmlTable(Session("CompanyName") & " - Non Moving Product (" & days & " days)", {"Product", "Group", "Category", "Stock", "Last Sale"}, rows)
    End Function
End Class
