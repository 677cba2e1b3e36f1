Imports System.Globalization

''' <summary>
''' What the account ledger pages (NewLedger and the older LEDGER) share: the party list with opening and
''' closing balances, the extra columns and the seven filters; one party's ledger (PartyLedger) in the
''' chosen view; Excel of the list; one PDF of the ticked parties' ledgers; WhatsApp (AL templates) with
''' the ledger attached. List rows carry a checkbox "chkrow" (class row-checkbox) holding the party id.
''' </summary>
Public MustInherit Class AccountLedgerPage
    Inherits LedgerBase

    Protected WithEvents chkrefparty As CheckBoxList
    Protected WithEvents chksalesman As CheckBoxList
    Protected WithEvents chkparty As CheckBoxList
    Protected WithEvents chkcity As CheckBoxList
    Protected WithEvents chkarea As CheckBoxList
    Protected WithEvents chkstate As CheckBoxList
    Protected WithEvents chkgroup As CheckBoxList
    Protected WithEvents hdnLedgerRowValue As HiddenField
    Protected WithEvents lblrefparty As Label
    Protected WithEvents hdnSelectedRows As HiddenField
    Protected WithEvents btnPreview As Button
    Protected WithEvents drpmobile As DropDownList
    Protected WithEvents btnexcel As Button

    ''' <summary>The extra columns of the list and the account field each shows.</summary>
    Protected Shared ReadOnly ExtraColumns As New Dictionary(Of String, String) From {
        {"CITYNAME", "city"}, {"MobileNumber", "mobile1"}, {"MobileNumber2", "mobile2"}, {"RefParty", "refparty"}, {"SalesMan", "salesman"}}

    ' The page's controls for what the two pages do alike.
    Protected MustOverride ReadOnly Property OpenButton As Control
    Protected MustOverride ReadOnly Property ListLiteral As Literal
    Protected MustOverride ReadOnly Property LedgerLiteral As Literal
    Protected MustOverride ReadOnly Property PreviewLiteral As Literal
    Protected MustOverride ReadOnly Property Template As DropDownList
    Protected MustOverride ReadOnly Property PdfLandscape As Boolean
    Protected MustOverride ReadOnly Property WhatsAppLandscape As Boolean
    ''' <summary>The view: the bill and/or freight parts, item lines, expense lines, totals only.</summary>
    Protected MustOverride ReadOnly Property WithBill As Boolean
    Protected MustOverride ReadOnly Property WithFreight As Boolean
    Protected MustOverride ReadOnly Property Products As Boolean
    Protected MustOverride ReadOnly Property Expenses As Boolean
    Protected MustOverride ReadOnly Property Summary As Boolean
    ''' <summary>The extra columns chosen (keys of ExtraColumns).</summary>
    Protected MustOverride Function Columns() As String()
    ''' <summary>Shows a message (nothing ticked, nothing chosen, what was sent).</summary>
    Protected MustOverride Sub Say(message As String)

    ''' <summary>Parties in the list last built.</summary>
    Protected shownRows As Integer

    Protected Overrides Sub OnLoad(e As EventArgs)
        If Not IsPostBack Then FillFilters()
        MyBase.OnLoad(e)
    End Sub

    Protected Sub FillFilters()
        PartyReportPage.FillFilters(CompanyNo, "", chkrefparty, chksalesman, chkparty, chkcity, chkarea, chkstate, chkgroup)
    End Sub

    ''' <summary>The list and, when one is open, the party's ledger, built again from the books on every request.</summary>
    Protected Overrides Sub OnPreRender(e As EventArgs)
        MyBase.OnPreRender(e)
        If Template.Items.Count = 0 Then
            Template.DataSource = WhatsApp.Templates(CompanyNo, "AL")
            Template.DataTextField = "name"
            Template.DataValueField = "id"
            Template.DataBind()
        End If
        ListLiteral.Text = ListHtml(False)
        btnPreview.Enabled = True ' the lost script enabled it; the server reads the ticks
        Dim party = Db.Table("select accountname, refparty from accounts where field01 = @p0 and companyno = @p1", CInt(If(Opened, "0")), CompanyNo)
        If party.Rows.Count = 0 Then Opened = Nothing
        lblpartyname.Text = If(Opened Is Nothing, "", HttpUtility.HtmlEncode(party.Rows(0)("accountname")))
        lblrefparty.Text = If(Opened Is Nothing, "", HttpUtility.HtmlEncode(party.Rows(0)("refparty")))
        LedgerLiteral.Text = If(Opened Is Nothing, "", LedgerHtml(CInt(Opened)))
    End Sub

    Private Function LedgerHtml(partyId As Integer) As String
        Return PartyLedger.Html(CompanyNo, partyId, FromDate, ToDate, False, Products, Expenses, Summary, WithBill, WithFreight)
    End Function

    ''' <summary>The company's parties with their balances for the period, narrowed by the applied filters.</summary>
    Protected Function Rows() As List(Of DataRow)
        Return Balances(WithBill, WithFreight).Rows.Cast(Of DataRow)().Where(Function(r) Keeps(chkrefparty, r("refparty")) AndAlso Keeps(chksalesman, r("salesman")) AndAlso
            Keeps(chkparty, r("field01")) AndAlso Keeps(chkcity, r("city")) AndAlso Keeps(chkarea, r("area")) AndAlso Keeps(chkstate, r("state")) AndAlso Keeps(chkgroup, r("groupid"))).ToList()
    End Function

    ''' <summary>The party ids ticked in the list.</summary>
    Protected Function Ticked() As String()
        Return If(Request.Form.GetValues("chkrow"), New String() {})
    End Function

    ''' <summary>The list: party (a link opening its ledger), extra columns, opening, closing; totals.</summary>
    Protected Function ListHtml(forExport As Boolean) As String
        Dim rows = Me.Rows(), cols = Columns(), ticked = Me.Ticked()
        Dim check = If(forExport, "", "<td></td>")
        Dim sb As New Text.StringBuilder("<table id=""tblledger"" border=""1"" cellpadding=""2""><tr>" & If(forExport, "", "<th></th>") & "<th>Party</th>" &
                                         String.Concat(cols.Select(Function(c) "<th>" & HttpUtility.HtmlEncode(c) & "</th>")) & "<th>Opening</th><th>Closing</th></tr>")
        For Each r In rows
            Dim id = Convert.ToString(r("field01"))
            sb.Append("<tr>" & If(forExport, "", "<td><input type=""checkbox"" class=""row-checkbox"" name=""chkrow"" value=""" & id & """" & If(ticked.Contains(id), " checked=""checked""", "") & " /></td>") &
                      "<td>" & If(forExport, HttpUtility.HtmlEncode(r("accountname")), RowLink(OpenButton, id, r("accountname"))) & "</td>" &
                      String.Concat(cols.Select(Function(c) "<td>" & HttpUtility.HtmlEncode(r(ExtraColumns(c))) & "</td>")) & Money(r("opening")) & Money(r("closing")) & "</tr>")
        Next
        sb.Append("<tr>" & check & "<td><b>Total</b></td>" & String.Concat(cols.Select(Function(c) "<td></td>")) &
                  Money(rows.Sum(Function(r) CDec(r("opening")))) & Money(rows.Sum(Function(r) CDec(r("closing")))) & "</tr></table>")
        shownRows = rows.Count
        Return sb.ToString()
    End Function

    Protected Sub btnexcel_Click(sender As Object, e As EventArgs)
        Export.Excel(Response, ListHtml(True), "Ledger")
    End Sub

    ''' <summary>One PDF holding the ledger of each ticked party, in the chosen orientation.</summary>
    Protected Sub btnGeneratePdf_Click(sender As Object, e As EventArgs)
        Dim message As String = Nothing
        Dim parties = Chosen(message, False)
        If parties Is Nothing Then
            Say(message)
            Return
        End If
        Export.Pdf(Response, String.Concat(parties.Select(Function(r) LedgerHtml(CInt(r("field01"))))), "Ledger", PdfLandscape)
    End Sub

    ''' <summary>The ticked parties of the list; Nothing with the message when something is missing.</summary>
    Private Function Chosen(ByRef message As String, forWhatsApp As Boolean) As List(Of DataRow)
        Dim ticked = Me.Ticked()
        If ticked.Length = 0 Then
            message = "Please select at least one party."
        ElseIf forWhatsApp AndAlso Template.SelectedValue = "" Then
            message = "Please select a message format."
        ElseIf forWhatsApp AndAlso drpmobile.SelectedValue = "" Then
            message = "Please select a mobile option."
        Else
            Return Rows().Where(Function(r) ticked.Contains(Convert.ToString(r("field01")))).ToList()
        End If
        Return Nothing
    End Function

    ''' <summary>The AL template variables of a party's row.</summary>
    Private Function Values(r As DataRow) As Dictionary(Of String, String)
        Return New Dictionary(Of String, String) From {
            {"PartyName", Convert.ToString(r("accountname"))}, {"City", Convert.ToString(r("city"))},
            {"Opening", CDec(r("opening")).ToString("0.00", CultureInfo.InvariantCulture)}, {"Closing", CDec(r("closing")).ToString("0.00", CultureInfo.InvariantCulture)},
            {"FromDate", txtfromdate.Text}, {"ToDate", txttodate.Text}, {"CompanyName", Convert.ToString(Session("CompanyName"))}}
    End Function

    ''' <summary>Preview: each ticked party's message with the numbers it would go to.</summary>
    Protected Sub btnPreview_Click(sender As Object, e As EventArgs)
        Dim message As String = Nothing
        Dim parties = Chosen(message, True)
        If parties Is Nothing Then
            Say(message)
            Return
        End If
        PreviewLiteral.Text = String.Concat(parties.Select(Function(r) WhatsApp.PreviewHtml(CInt(r("field01")), Convert.ToString(r("accountname")), drpmobile.SelectedValue,
            WhatsApp.Preview(CInt(Template.SelectedValue), Values(r)))))
    End Sub

    ''' <summary>Send: each ticked party's message to its numbers with its ledger PDF attached.</summary>
    Protected Sub SendWhatsApp()
        Dim message As String = Nothing
        Dim parties = Chosen(message, True)
        If parties Is Nothing Then
            Say(message)
            Return
        End If
        Dim sent = 0
        Dim failures As New List(Of String)
        For Each r In parties
            Dim name = Convert.ToString(r("accountname"))
            Dim partyId = CInt(r("field01"))
            sent += WhatsApp.SendToParty(CompanyNo, partyId, name, drpmobile.SelectedValue, WhatsApp.Preview(CInt(Template.SelectedValue), Values(r)), failures,
                                         "Ledger " & name & ".pdf", Function() Export.PdfBytes(LedgerHtml(partyId), WhatsAppLandscape))
        Next
        Say(String.Join(vbLf, {"Sent " & sent & " message(s)."}.Concat(failures)))
    End Sub
End Class
