' Lists the session company's sales vouchers for a date range, narrowed by price list and area, as
' an HTML table whose bill numbers post back to the showledger button with the voucher id.
' showledger_Click checks that id through Bill, keeps it in view state as BillId and shows
' BillHtml. The Excel, PDF, preview and WhatsApp handlers rebuild their output from that id on
' each request. The Include Expense tick feeds one condition, "(@p or itemid is not null)", into
' the list amounts, the bill lines and the message total. The first load also seeds the default
' column layout that BillHtml reads.
Imports System.Globalization
Imports System.Text.RegularExpressions

''' <summary>
''' Sales Bill (~/salesinvoice.aspx): the sales bills of a period, narrowed by price list and area.
''' A bill's row posts back to showledger with the bill's id, which opens its lines in the columns,
''' order and widths set in Company Setup; the open bill goes out as Excel, PDF or WhatsApp.
''' "Include Expense" adds the bills' expense lines (lines without an item) to their amounts and lines.
''' </summary>
Public Class salesinvoice
    Inherits System.Web.UI.Page

    Protected WithEvents txtfromdate As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents cal1 As Global.AjaxControlToolkit.CalendarExtender
    Protected WithEvents txttodate As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents CalendarExtender1 As Global.AjaxControlToolkit.CalendarExtender
    Protected WithEvents TXTSEARCHPARTYNAME As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents drppricelist As Global.System.Web.UI.WebControls.DropDownList
    Protected WithEvents drparea As Global.System.Web.UI.WebControls.DropDownList
    Protected WithEvents chkinckexp As Global.System.Web.UI.WebControls.CheckBox
    Protected WithEvents btnrefresh As Global.System.Web.UI.WebControls.Button
    Protected WithEvents ltTable As Global.System.Web.UI.WebControls.Literal
    Protected WithEvents showledger As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btnsendwhatsapp As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btnexcel As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btnpdf As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btnPrintLedger As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btnCloseLedger As Global.System.Web.UI.WebControls.Button
    Protected WithEvents hdmobileno As Global.System.Web.UI.WebControls.HiddenField
    Protected WithEvents ledgerData As Global.System.Web.UI.WebControls.Literal
    Protected WithEvents drpselectformate As Global.System.Web.UI.WebControls.DropDownList
    Protected WithEvents hdnSelectedRows As Global.System.Web.UI.WebControls.HiddenField
    Protected WithEvents TextBox1 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents TextBox2 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents txtmobileno As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents btnPreview As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btnwhatsapp As Global.System.Web.UI.WebControls.Button
    Protected WithEvents lblper As Global.System.Web.UI.WebControls.Label
    Protected WithEvents hdnPopupSelected As Global.System.Web.UI.WebControls.HiddenField
    Protected WithEvents ltrPreview As Global.System.Web.UI.WebControls.Literal
    Protected WithEvents updPreview As Global.System.Web.UI.UpdatePanel

    Private ReadOnly Property CompanyNo As Integer
        Get
            Return CInt(Session("CompanyNo"))
        End Get
    End Property

    ''' <summary>The open bill's id, or Nothing.</summary>
    Private Property BillId As Object
        Get
            ' Kept in view state so the open bill survives postbacks; Nothing means no bill is
            ' open, which each export handler checks first.
            Return ViewState("BillId")
        End Get
        Set(value As Object)
            ViewState("BillId") = value
        End Set
    End Property

    Protected Sub Page_Load(sender As Object, e As EventArgs)
        ' Only the first request fills the filters and dates, so later postbacks keep the user's
        ' choices.
        If IsPostBack Then Return
        ' The dd/MM/yyyy text must match the format ShowBills parses; both boxes start at today.
        txtfromdate.Text = Today.ToString("dd/MM/yyyy")
        txttodate.Text = txtfromdate.Text
        ' Distinct, non-blank price lists of the company's sales vouchers.
        drppricelist.DataSource = Db.Table("select distinct pricelist from vouchers where companyno = @p0 and field98 = 'Sales' and coalesce(pricelist, '') <> '' order by 1", CompanyNo)
        drppricelist.DataTextField = "pricelist"
        drppricelist.DataBind()
        ' "All" with the value "" is inserted after binding, because binding replaces the items;
        ' the empty value turns the filter off in ShowBills.
        drppricelist.Items.Insert(0, New ListItem("All", ""))
        ' Areas are trimmed here because ShowBills compares against trim(a.area).
        drparea.DataSource = Db.Table("select distinct trim(area) as area from accounts where companyno = @p0 and coalesce(trim(area), '') <> '' order by 1", CompanyNo)
        drparea.DataTextField = "area"
        drparea.DataBind()
        drparea.Items.Insert(0, New ListItem("All", ""))
        ' The values "1", "2" and "3" go unchanged to WhatsApp.Mobiles as the mobile option.
        drpselectformate.Items.Add(New ListItem("Mobile No1", "1"))
        drpselectformate.Items.Add(New ListItem("Mobile No2", "2"))
        drpselectformate.Items.Add(New ListItem("Both", "3"))
        ' The columns Company Setup arranges: a company that has none yet gets them all, in this order.
        Db.Execute("insert into salesbill_columns (companyno, col, caption, seq, isfixed) select @p0, c.col, c.caption, c.seq, c.isfixed " &
                   "from (values ('item', 'Item', 1, true), ('itemgroup', 'Group', 2, false), ('category', 'Category', 3, false), ('qty', 'Qty', 4, false), ('rate', 'Rate', 5, false), ('amount', 'Amount', 6, true)) " &
                   "as c (col, caption, seq, isfixed) where not exists (select 1 from salesbill_columns where companyno = @p0)", CompanyNo)
        ShowBills()
    End Sub

    Protected Sub txtfromdate_TextChanged(sender As Object, e As EventArgs)
        ShowBills()
    End Sub

    Protected Sub drppricelist_SelectedIndexChanged(sender As Object, e As EventArgs)
        ShowBills()
    End Sub

    Protected Sub btnrefresh_Click(sender As Object, e As EventArgs)
        ShowBills()
    End Sub

    ''' <summary>A bill's row was clicked: its id comes in __EVENTARGUMENT.</summary>
    Protected Sub showledger_Click(sender As Object, e As EventArgs)
        Dim id As Integer
        ' The id comes from the link built in ShowBills. A non-number, or an id that Bill does not
        ' find among this company's sales vouchers, returns with the open bill unchanged.
        If Not Integer.TryParse(Request.Form("__EVENTARGUMENT"), id) OrElse Bill(id) Is Nothing Then Return
        BillId = id
        ledgerData.Text = BillHtml(id)
        ' The previous bill's preview and typed number are cleared so they are not used for the
        ' new one.
        ltrPreview.Text = ""
        txtmobileno.Text = ""
        btnsendwhatsapp.Enabled = True
        btnPreview.Enabled = True
    End Sub

    Protected Sub btnCloseLedger_Click(sender As Object, e As EventArgs)
        BillId = Nothing
        ledgerData.Text = ""
        ltrPreview.Text = ""
        btnsendwhatsapp.Enabled = False
        btnPreview.Enabled = False
    End Sub

    Protected Sub btnexcel_Click(sender As Object, e As EventArgs)
        ' The export is rebuilt from the database with the current Include Expense tick, not taken
        ' from the page.
        If BillId IsNot Nothing Then Export.Excel(Response, BillHtml(CInt(BillId)), FileName())
    End Sub

    Protected Sub btnpdf_Click(sender As Object, e As EventArgs)
        If BillId IsNot Nothing Then Export.Pdf(Response, BillHtml(CInt(BillId)), FileName())
    End Sub

    Protected Sub btnPreview_Click(sender As Object, e As EventArgs)
        ' The message is encoded first and its line feeds are turned into breaks afterwards, so
        ' its text cannot add markup while the breaks still render.
        If BillId IsNot Nothing Then ltrPreview.Text = HttpUtility.HtmlEncode(Message(CInt(BillId))).Replace(vbLf, "<br/>")
    End Sub

    ''' <summary>Sends the bill's message with its PDF to the number typed, else to the party's numbers by the mobile option.</summary>
    Protected Sub btnwhatsapp_Click(sender As Object, e As EventArgs)
        If BillId IsNot Nothing Then
            Dim id = CInt(BillId)
            ' A typed number replaces the party's numbers; otherwise the list comes from
            ' WhatsApp.Mobiles by party and mobile option.
            Dim mobiles = If(txtmobileno.Text.Trim() <> "", New List(Of String) From {txtmobileno.Text.Trim()}, WhatsApp.Mobiles(CInt(Bill(id)("partyid")), drpselectformate.SelectedValue))
            If mobiles.Count = 0 Then
                Ui.Alert(Me, "The party has no mobile number.")
                Return
            End If
            ' The PDF is built once and sent to every number.
            Dim pdf = Export.PdfBytes(BillHtml(id))
            ' Send yields Nothing on success and a message otherwise; ToList makes every send run
            ' here, once per number.
            Dim failures = mobiles.Select(Function(m) WhatsApp.Send(CompanyNo, m, Message(id), FileName() & ".pdf", pdf)).Where(Function(f) f IsNot Nothing).ToList()
            ' With two numbers and one failure, only that failure's text is shown.
            Ui.Alert(Me, If(failures.Count = 0, "WhatsApp sent to " & String.Join(", ", mobiles) & ".", String.Join(" ", failures)))
        End If
    End Sub

    Private Sub ShowBills()
        Dim from, [to] As Date
        ' A box that does not parse as dd/MM/yyyy falls back to today, so a blank or mistyped date
        ' lists today's bills.
        If Not Date.TryParseExact(txtfromdate.Text, "dd/MM/yyyy", CultureInfo.InvariantCulture, DateTimeStyles.None, from) Then from = Today
        If Not Date.TryParseExact(txttodate.Text, "dd/MM/yyyy", CultureInfo.InvariantCulture, DateTimeStyles.None, [to]) Then [to] = Today
        ' The amount sums all lines when @p3 is true, otherwise only lines with an item, and a
        ' bill with no matching lines shows 0. An empty price list or area value, the "All" item,
        ' turns that filter off.
        Dim bills = Db.Table("select v.field01, v.field02, coalesce(v.field12, '') as billno, a.accountname, coalesce(a.city, '') as city, coalesce(a.area, '') as area, coalesce(v.pricelist, '') as pricelist, " &
                             "coalesce((select sum(vi.amount) from voucher_items vi where vi.voucherid = v.field01 and (@p3 or vi.itemid is not null)), 0) as amount " &
                             "from vouchers v join accounts a on a.field01 = v.partyid where v.companyno = @p0 and v.field98 = 'Sales' and v.field02 between @p1::date and @p2::date " &
                             "and (@p4 = '' or v.pricelist = @p4) and (@p5 = '' or trim(a.area) = @p5) order by v.field02, v.field12",
                             CompanyNo, from, [to], chkinckexp.Checked, drppricelist.SelectedValue, drparea.SelectedValue)
        Dim html As New Text.StringBuilder("<table class=""ledger-table""><tr><th>Date</th><th>Bill No</th><th>Party</th><th>City</th><th>Area</th><th>Price List</th><th>Amount</th></tr>")
        For Each row As DataRow In bills.Rows
            ' The href is a postback to showledger carrying field01 as the event argument; it is
            ' attribute-encoded because it sits inside a quoted attribute.
            html.Append("<tr><td>" & CDate(row("field02")).ToString("dd/MM/yyyy") & "</td><td><a href=""" &
                        HttpUtility.HtmlAttributeEncode(ClientScript.GetPostBackClientHyperlink(showledger, row("field01").ToString())) & """>" &
                        HttpUtility.HtmlEncode(row("billno")) & "</a></td><td>" & HttpUtility.HtmlEncode(row("accountname")) & "</td><td>" & HttpUtility.HtmlEncode(row("city")) &
                        "</td><td>" & HttpUtility.HtmlEncode(row("area")) & "</td><td>" & HttpUtility.HtmlEncode(row("pricelist")) & "</td><td>" & CDec(row("amount")).ToString("0.00") & "</td></tr>")
        Next
        ' The colspan matches the seven header cells.
        If bills.Rows.Count = 0 Then html.Append("<tr><td colspan=""7"">No records found</td></tr>")
        ltTable.Text = html.Append("</table>").ToString()
    End Sub

    ''' <summary>The company's sales bill, or Nothing.</summary>
    Private Function Bill(id As Integer) As DataRow
        ' Both companyno and field98 = 'Sales' must match, so any other id gives Nothing.
        Dim rows = Db.Table("select v.field01, v.field02, coalesce(v.field12, '') as billno, v.partyid, a.accountname, coalesce(a.city, '') as city " &
                            "from vouchers v join accounts a on a.field01 = v.partyid where v.field01 = @p0 and v.companyno = @p1 and v.field98 = 'Sales'", id, CompanyNo).Rows
        Return If(rows.Count = 0, Nothing, rows(0))
    End Function

    ''' <summary>The bill's lines, with its party, number and date.</summary>
    Private Function BillHtml(id As Integer) As String
        Dim head = Bill(id)
        ' Expense lines have no itemid, so the left joins give a null item, group and category;
        ' coalesce shows the expense name as the item and blanks for the rest.
        Dim lines = Db.Table("select coalesce(i.itemname, vi.expensename, '') as item, coalesce(g.field02, '') as itemgroup, coalesce(c.field02, '') as category, vi.qty, vi.rate, vi.amount " &
                             "from voucher_items vi left join items i on i.field01 = vi.itemid left join itemgroups g on g.field01 = i.groupid left join itemcategories c on c.field01 = i.categoryid " &
                             "where vi.voucherid = @p0 and (@p1 or vi.itemid is not null) order by vi.id", id, chkinckexp.Checked)
        ' Only ticked columns are used, in Company Setup's order. Names with no matching field in
        ' lines are dropped, so Cell only reads fields that exist.
        Dim columns = Db.Table("select col, caption, width from salesbill_columns where companyno = @p0 and show order by seq, col", CompanyNo).Rows.Cast(Of DataRow)().
                          Where(Function(c) lines.Columns.Contains(CStr(c("col")))).ToList()
        Dim html As New Text.StringBuilder("<table><tr><td>Party: " & HttpUtility.HtmlEncode(head("accountname")) & " " & HttpUtility.HtmlEncode(head("city")) & "</td><td>Bill No: " &
                                           HttpUtility.HtmlEncode(head("billno")) & "</td><td>Date: " & CDate(head("field02")).ToString("dd/MM/yyyy") & "</td></tr></table>")
        html.Append("<table border=""1"" class=""ledger-table""><tr>" & String.Join("", columns.Select(Function(c) "<th width=""" & c("width").ToString() & """>" & HttpUtility.HtmlEncode(c("caption")) & "</th>")) & "</tr>")
        For Each line As DataRow In lines.Rows
            html.Append("<tr>" & String.Join("", columns.Select(Function(c) "<td>" & Cell(line, CStr(c("col"))) & "</td>")) & "</tr>")
        Next
        ' The total covers every listed line, whether or not the amount column is shown.
        Dim total = lines.Rows.Cast(Of DataRow)().Sum(Function(l) CDec(l("amount")))
        ' The footer puts the total under the amount column and "Total" in the first cell. For
        ' item, qty and amount it reads Total, blank, total; with amount hidden, no total appears.
        html.Append("<tr>" & String.Join("", columns.Select(Function(c, i) "<th>" & If(CStr(c("col")) = "amount", total.ToString("0.00"), If(i = 0, "Total", "")) & "</th>")) & "</tr></table>")
        Return html.ToString()
    End Function

    Private Shared Function Cell(line As DataRow, col As String) As String
        ' qty keeps up to three decimals, so 2.500 shows as 2.5; rate and amount always show two.
        Select Case col
            Case "qty" : Return CDec(line(col)).ToString("0.###")
            Case "rate", "amount" : Return CDec(line(col)).ToString("0.00")
            Case Else : Return HttpUtility.HtmlEncode(line(col))
        End Select
    End Function

    ''' <summary>The WhatsApp message of the open bill.</summary>
    Private Function Message(id As Integer) As String
        Dim head = Bill(id)
        ' Uses the same condition as the list and the bill lines, so with an unchanged tick the
        ' message total agrees with them.
        Dim total = CDec(Db.Scalar("select coalesce(sum(amount), 0) from voucher_items where voucherid = @p0 and (@p1 or itemid is not null)", id, chkinckexp.Checked))
        ' Lines are separated by vbLf, which the preview turns into breaks, and the company name
        ' from the session signs off.
        Return "Dear " & CStr(head("accountname")) & "," & vbLf & "Bill No: " & CStr(head("billno")) & vbLf & "Date: " & CDate(head("field02")).ToString("dd/MM/yyyy") & vbLf &
               "Amount: " & total.ToString("0.00") & vbLf & Convert.ToString(Session("CompanyName"))
    End Function

    Private Function FileName() As String
        ' Each non-word character becomes an underscore, so bill A/12-3 gives SalesBill_A_12_3.
        ' Callers check BillId first, because this reads it directly.
        Return "SalesBill_" & Regex.Replace(CStr(Bill(CInt(BillId))("billno")), "\W", "_")
    End Function
End Class
