''' <summary>
''' The group ledger (~/GroupLedger.aspx): the reference parties or salesmen (drpgroupledger) with their
''' parties' opening and closing balances for From–To; opening one shows the combined ledger of its parties
''' (Detail = narration, product and tax/expense lines, summary). Excel and PDF: the list, or the ledger open.
''' </summary>
Public Class GroupLedger
    Inherits LedgerBase

    Protected WithEvents drpgroupledger As DropDownList
    Protected WithEvents chkdetail As CheckBox
    Protected WithEvents chkpdetail As CheckBox
    Protected WithEvents chkexp As CheckBox
    Protected WithEvents chkviewsummary As CheckBox
    Protected WithEvents cal1 As Global.AjaxControlToolkit.CalendarExtender
    Protected WithEvents CalendarExtender1 As Global.AjaxControlToolkit.CalendarExtender
    Protected WithEvents btnexcel As Button
    Protected WithEvents btnpdf As Button
    Protected WithEvents btnPrintLedger As Button
    Protected WithEvents Button1 As Button
    Protected WithEvents ltTable As Literal
    Protected WithEvents showledger As Button
    Protected WithEvents ledgerData As Literal

    ''' <summary>The account field grouped by (Nothing: no group type chosen).</summary>
    Private ReadOnly Property Field As String
        Get
            Return If(drpgroupledger.SelectedValue = "Salesman", "salesman", If(drpgroupledger.SelectedValue = "Refparty", "refparty", Nothing))
        End Get
    End Property

    ''' <summary>The parties with their balances, by reference party or salesman.</summary>
    Private Function Groups() As List(Of IGrouping(Of String, DataRow))
        If Field Is Nothing Then Return New List(Of IGrouping(Of String, DataRow))
        Return Balances(True, True).Rows.Cast(Of DataRow)().Where(Function(r) Convert.ToString(r(Field)) <> "").GroupBy(Function(r) CStr(r(Field))).OrderBy(Function(g) g.Key).ToList()
    End Function

    Private Function ListHtml(forExport As Boolean) As String
        If Field Is Nothing Then Return ""
        Dim groups = Me.Groups()
        Dim sb As New Text.StringBuilder("<table id=""tblgroupledger"" border=""1"" cellpadding=""2""><tr><th>" & drpgroupledger.SelectedItem.Text & "</th><th>Parties</th><th>Opening</th><th>Closing</th></tr>")
        For Each g In groups
            sb.Append("<tr><td>" & If(forExport, HttpUtility.HtmlEncode(g.Key), RowLink(showledger, g.Key, g.Key)) & "</td><td>" & g.Count() & "</td>" &
                      Money(g.Sum(Function(r) CDec(r("opening")))) & Money(g.Sum(Function(r) CDec(r("closing")))) & "</tr>")
        Next
        sb.Append("<tr><td><b>Total</b></td><td>" & groups.Sum(Function(g) g.Count()) & "</td>" & Money(groups.Sum(Function(g) g.Sum(Function(r) CDec(r("opening"))))) &
                  Money(groups.Sum(Function(g) g.Sum(Function(r) CDec(r("closing"))))) & "</tr></table>")
        Return sb.ToString()
    End Function

    ''' <summary>The combined ledger of the open group's parties; empty when none is open.</summary>
    Private Function LedgerHtml() As String
        Dim group = Groups().FirstOrDefault(Function(g) g.Key = Opened)
        If group Is Nothing Then Return ""
        Return PartyLedger.Combined(CompanyNo, group.Select(Function(r) CInt(r("field01"))).ToArray(), group.Key, FromDate, ToDate,
                                    chkdetail.Checked, chkpdetail.Checked, chkexp.Checked, chkviewsummary.Checked, True, True)
    End Function

    Protected Overrides Sub OnPreRender(e As EventArgs)
        MyBase.OnPreRender(e)
        ltTable.Text = ListHtml(False)
        ledgerData.Text = LedgerHtml()
        If ledgerData.Text = "" Then Opened = Nothing
        lblpartyname.Text = HttpUtility.HtmlEncode(Opened)
        btnPrintLedger.Visible = Opened IsNot Nothing
    End Sub

    Private Function ExportHtml() As String
        Return If(Opened Is Nothing, ListHtml(True), LedgerHtml())
    End Function

    Protected Sub btnexcel_Click(sender As Object, e As EventArgs)
        Export.Excel(Response, ExportHtml(), "Group Ledger")
    End Sub

    Protected Sub btnpdf_Click(sender As Object, e As EventArgs)
        Export.Pdf(Response, ExportHtml(), "Group Ledger")
    End Sub

    Protected Sub showledger_Click(sender As Object, e As EventArgs)
        Open()
    End Sub

    Protected Sub drpgroupledger_SelectedIndexChanged(sender As Object, e As EventArgs)
        Opened = Nothing
    End Sub

    ' The view ticks post back on change; the ledger is built again in OnPreRender.
    Protected Sub chkdetail_CheckedChanged(sender As Object, e As EventArgs)
    End Sub

    Protected Sub chkpdetail_CheckedChanged(sender As Object, e As EventArgs)
    End Sub

    Protected Sub chkexp_CheckedChanged(sender As Object, e As EventArgs)
    End Sub

    Protected Sub chkviewsummary_CheckedChanged(sender As Object, e As EventArgs)
    End Sub
End Class
