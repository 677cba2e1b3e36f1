''' <summary>
''' The account ledger (~/NewLedger.aspx, "Acc. Ledger"): the party list for From–To with the columns saved
''' with Save Columns and the seven filters (Apply, Clear filters); a party's ledger opened from its row, in
''' the view chosen (Net = bill only, Bill + Freight, Freight only; products, tax/expense lines, summary).
''' </summary>
Public Class NewLedger
    Inherits AccountLedgerPage

    Protected WithEvents calFrom As Global.AjaxControlToolkit.CalendarExtender
    Protected WithEvents calTo As Global.AjaxControlToolkit.CalendarExtender
    Protected WithEvents rblAmountView As RadioButtonList
    Protected WithEvents chkProducts As CheckBox
    Protected WithEvents chkExpenses As CheckBox
    Protected WithEvents chkSummary As CheckBox
    Protected WithEvents btnOpenWhatsApp As Button
    Protected WithEvents btnMultiPdf As Button
    Protected WithEvents btnRefresh As Button
    Protected WithEvents litMessage As Literal
    Protected WithEvents pnlMessage As Panel
    Protected WithEvents btnApplyRefParty As Button
    Protected WithEvents phRefParty As PlaceHolder
    Protected WithEvents btnApplySalesman As Button
    Protected WithEvents phSalesman As PlaceHolder
    Protected WithEvents btnApplyParty As Button
    Protected WithEvents btnApplyCity As Button
    Protected WithEvents btnApplyArea As Button
    Protected WithEvents btnApplyState As Button
    Protected WithEvents btnApplyGroup As Button
    Protected WithEvents chkcolumns As CheckBoxList
    Protected WithEvents btnSaveColumns As Button
    Protected WithEvents btnClearFilters As LinkButton
    Protected WithEvents txtSearch As TextBox
    Protected WithEvents litPartyCount As Literal
    Protected WithEvents litPartyTable As Literal
    Protected WithEvents btnOpenLedger As Button
    Protected WithEvents phRefPartyHead As PlaceHolder
    Protected WithEvents litLedger As Literal
    Protected WithEvents nlRoot As HtmlGenericControl
    Protected WithEvents drpTemplate As DropDownList
    Protected WithEvents drpOrientationWa As DropDownList
    Protected WithEvents btnSendWhatsApp As Button
    Protected WithEvents drpOrientationPdf As DropDownList
    Protected WithEvents btnGeneratePdf As Button
    Protected WithEvents hdnSelectedRowsPdf As HiddenField
    Protected WithEvents litPreview As Literal
    Protected WithEvents updPopups As UpdatePanel

    Protected Overrides ReadOnly Property OpenButton As Control
        Get
            Return btnOpenLedger
        End Get
    End Property

    Protected Overrides ReadOnly Property ListLiteral As Literal
        Get
            Return litPartyTable
        End Get
    End Property

    Protected Overrides ReadOnly Property LedgerLiteral As Literal
        Get
            Return litLedger
        End Get
    End Property

    Protected Overrides ReadOnly Property PreviewLiteral As Literal
        Get
            Return litPreview
        End Get
    End Property

    Protected Overrides ReadOnly Property Template As DropDownList
        Get
            Return drpTemplate
        End Get
    End Property

    Protected Overrides ReadOnly Property PdfLandscape As Boolean
        Get
            Return drpOrientationPdf.SelectedValue = "landscape"
        End Get
    End Property

    Protected Overrides ReadOnly Property WhatsAppLandscape As Boolean
        Get
            Return drpOrientationWa.SelectedValue = "landscape"
        End Get
    End Property

    ''' <summary>Net is the bill part alone (the total less freight).</summary>
    Protected Overrides ReadOnly Property WithBill As Boolean
        Get
            Return rblAmountView.SelectedValue <> "freight"
        End Get
    End Property

    Protected Overrides ReadOnly Property WithFreight As Boolean
        Get
            Return rblAmountView.SelectedValue <> "net"
        End Get
    End Property

    Protected Overrides ReadOnly Property Products As Boolean
        Get
            Return chkProducts.Checked
        End Get
    End Property

    Protected Overrides ReadOnly Property Expenses As Boolean
        Get
            Return chkExpenses.Checked
        End Get
    End Property

    Protected Overrides ReadOnly Property Summary As Boolean
        Get
            Return chkSummary.Checked
        End Get
    End Property

    ''' <summary>The columns stored by Save Columns for the company.</summary>
    Protected Overrides Function Columns() As String()
        Dim saved = Convert.ToString(Db.Scalar("select value from page_settings where companyno = @p0 and name = 'LedgerColumns'", CompanyNo))
        Return saved.Split({","c}, StringSplitOptions.RemoveEmptyEntries).Where(Function(c) ExtraColumns.ContainsKey(c)).ToArray()
    End Function

    Protected Overrides Sub Say(message As String)
        pnlMessage.Visible = True
        litMessage.Text = HttpUtility.HtmlEncode(message).Replace(vbLf, "<br />")
    End Sub

    Protected Overrides Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)
        If IsPostBack Then Return
        Dim saved = Columns()
        For Each column In ExtraColumns.Keys
            chkcolumns.Items.Add(New ListItem(column) With {.Selected = saved.Contains(column)})
        Next
    End Sub

    Protected Overrides Sub OnPreRender(e As EventArgs)
        MyBase.OnPreRender(e)
        litPartyCount.Text = shownRows.ToString()
        phRefPartyHead.Visible = lblrefparty.Text <> ""
        nlRoot.Attributes("class") = If(Opened Is Nothing, "nl nl--list", "nl nl--ledger")
    End Sub

    ''' <summary>Apply of any of the seven filters: the sender tells which list.</summary>
    Protected Sub FilterApply_Click(sender As Object, e As EventArgs)
        Dim buttons = {btnApplyRefParty, btnApplySalesman, btnApplyParty, btnApplyCity, btnApplyArea, btnApplyState, btnApplyGroup}
        Apply({chkrefparty, chksalesman, chkparty, chkcity, chkarea, chkstate, chkgroup}(Array.IndexOf(buttons, sender)))
    End Sub

    Protected Sub btnClearFilters_Click(sender As Object, e As EventArgs)
        For Each list In {chkrefparty, chksalesman, chkparty, chkcity, chkarea, chkstate, chkgroup}
            list.ClearSelection()
            Apply(list)
        Next
    End Sub

    Protected Sub btnSaveColumns_Click(sender As Object, e As EventArgs)
        Db.Execute("insert into page_settings (companyno, name, value) values (@p0, 'LedgerColumns', @p1) on conflict (companyno, name) do update set value = excluded.value",
                   CompanyNo, String.Join(",", chkcolumns.Items.Cast(Of ListItem)().Where(Function(i) i.Selected).Select(Function(i) i.Value)))
    End Sub

    ''' <summary>Reads the books again: the filter lists (ticks kept); the list is built afresh anyway.</summary>
    Protected Sub btnRefresh_Click(sender As Object, e As EventArgs)
        FillFilters()
    End Sub

    Protected Sub btnOpenLedger_Click(sender As Object, e As EventArgs)
        Open(hdnLedgerRowValue)
    End Sub

    Protected Sub btnSendWhatsApp_Click(sender As Object, e As EventArgs)
        SendWhatsApp()
    End Sub

    ' The view options post back on change; the ledger is built again in OnPreRender.
    Protected Sub ViewOption_Changed(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>
    ''' The compiled page opens a script element right before the resource slice at 99333, and its end was in the
    ''' lost string resource: it is ended there, so that the controls after it (the master's About Update) stay controls.
    ''' </summary>
    Protected Shadows Sub WriteUTF8ResourceString(output As HtmlTextWriter, offset As Integer, size As Integer, fAsciiOnly As Boolean)
        If offset = 99333 Then output.Write("</script>")
        MyBase.WriteUTF8ResourceString(output, offset, size, fAsciiOnly)
    End Sub
End Class
