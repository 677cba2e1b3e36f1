''' <summary>
''' The older account ledger (~/LEDGER.aspx): the same list and ledger as NewLedger, with an Ok per filter
''' (Select All: no filter) and the column filter (CITYNAME ... SalesMan; Opening and Closing always show).
''' View: bill only; "Detail Both" bill + freight; "Freight Only".
''' </summary>
Public Class LEDGER
    Inherits AccountLedgerPage

    Protected WithEvents cal1 As Global.AjaxControlToolkit.CalendarExtender
    Protected WithEvents CalendarExtender1 As Global.AjaxControlToolkit.CalendarExtender
    Protected WithEvents chkdetail As CheckBox
    Protected WithEvents chkfreight As CheckBox
    Protected WithEvents chkpdetail As CheckBox
    Protected WithEvents chkexp As CheckBox
    Protected WithEvents chkviewsummary As CheckBox
    Protected WithEvents btnsendwhatsapp As Button
    Protected WithEvents btnPrintLedger As Button
    Protected WithEvents Button1 As Button
    Protected WithEvents btnmultiledger As Button
    Protected WithEvents txtrefparty As TextBox
    Protected WithEvents selectallrefparty As CheckBox
    Protected WithEvents Button2 As Button
    Protected WithEvents btnrefpcancel As Button
    Protected WithEvents txtsalesman As TextBox
    Protected WithEvents selectallsalesman As CheckBox
    Protected WithEvents btnsalok As Button
    Protected WithEvents btnsalcancel As Button
    Protected WithEvents TXTPARTY As TextBox
    Protected WithEvents selectallparty As CheckBox
    Protected WithEvents btnpartyok As Button
    Protected WithEvents btnpartycancel As Button
    Protected WithEvents txtcity As TextBox
    Protected WithEvents chkallcity As CheckBox
    Protected WithEvents btnokcity As Button
    Protected WithEvents btncanclecity As Button
    Protected WithEvents txtarea As TextBox
    Protected WithEvents chkallarea As CheckBox
    Protected WithEvents Btnokarea As Button
    Protected WithEvents Btncancelarea As Button
    Protected WithEvents txtstate As TextBox
    Protected WithEvents chkallstate As CheckBox
    Protected WithEvents btnokstate As Button
    Protected WithEvents Btncanclestate As Button
    Protected WithEvents txtcol As TextBox
    Protected WithEvents chkallcol As CheckBox
    Protected WithEvents chkcolomnlist As CheckBoxList
    Protected WithEvents btnokcol As Button
    Protected WithEvents btncanclecol As Button
    Protected WithEvents txtgroup As TextBox
    Protected WithEvents chkallgroup As CheckBox
    Protected WithEvents btnokgroup As Button
    Protected WithEvents Button3 As Button
    Protected WithEvents TXTSEARCHPARTYNAME As TextBox
    Protected WithEvents ltTable As Literal
    Protected WithEvents showledger As Button
    Protected WithEvents ledgerData As Literal
    Protected WithEvents drppageoriantationw As DropDownList
    Protected WithEvents drpselectformate As DropDownList
    Protected WithEvents TextBox1 As TextBox
    Protected WithEvents TextBox2 As TextBox
    Protected WithEvents btnwhatsapp As Button
    Protected WithEvents hdnPopupSelected As HiddenField
    Protected WithEvents hdnSelectedRowspdf As HiddenField
    Protected WithEvents drppageoriantation As DropDownList
    Protected WithEvents btngeneratepdf As Button
    Protected WithEvents hdnPopupSelectedpdf As HiddenField
    Protected WithEvents ltrPreview As Literal
    Protected WithEvents updPreview As UpdatePanel

    ''' <summary>
    ''' The base reaches this page's controls through these overrides. showledger is the open
    ''' button, and its click handler below decides which row's ledger opens.
    ''' </summary>
    Protected Overrides ReadOnly Property OpenButton As Control
        Get
            Return showledger
        End Get
    End Property

    Protected Overrides ReadOnly Property ListLiteral As Literal
        Get
            Return ltTable
        End Get
    End Property

    Protected Overrides ReadOnly Property LedgerLiteral As Literal
        Get
            Return ledgerData
        End Get
    End Property

    Protected Overrides ReadOnly Property PreviewLiteral As Literal
        Get
            Return ltrPreview
        End Get
    End Property

    Protected Overrides ReadOnly Property Template As DropDownList
        Get
            Return drpselectformate
        End Get
    End Property

    ''' <summary>
    ''' Only the exact value "landscape" gives a landscape PDF. Any other choice, an empty one
    ''' included, means portrait. The WhatsApp copy reads its own list, drppageoriantationw.
    ''' </summary>
    Protected Overrides ReadOnly Property PdfLandscape As Boolean
        Get
            Return drppageoriantation.SelectedValue = "landscape"
        End Get
    End Property

    Protected Overrides ReadOnly Property WhatsAppLandscape As Boolean
        Get
            Return drppageoriantationw.SelectedValue = "landscape"
        End Get
    End Property

    ''' <summary>
    ''' WithBill and WithFreight together pick the View. No tick gives bill only (True, False).
    ''' chkdetail alone gives both (True, True). chkfreight gives freight only (False, True)
    ''' whatever chkdetail says, because it both clears the bill and sets freight.
    ''' </summary>
    Protected Overrides ReadOnly Property WithBill As Boolean
        Get
            Return Not chkfreight.Checked
        End Get
    End Property

    Protected Overrides ReadOnly Property WithFreight As Boolean
        Get
            Return chkfreight.Checked OrElse chkdetail.Checked
        End Get
    End Property

    Protected Overrides ReadOnly Property Products As Boolean
        Get
            Return chkpdetail.Checked
        End Get
    End Property

    Protected Overrides ReadOnly Property Expenses As Boolean
        Get
            Return chkexp.Checked
        End Get
    End Property

    Protected Overrides ReadOnly Property Summary As Boolean
        Get
            Return chkviewsummary.Checked
        End Get
    End Property

    ''' <summary>The columns kept by the column filter's Ok.</summary>
    Protected Overrides Function Columns() As String()
        ' Until the column Ok has been pressed, Applied is empty, so no extra columns show. Ticked
        ' values that are not keys of ExtraColumns are dropped, so the array only ever holds
        ' ExtraColumns keys.
        Return Applied(chkcolomnlist).Where(Function(c) ExtraColumns.ContainsKey(c)).ToArray()
    End Function

    Protected Overrides Sub Say(message As String)
        ' Encoding comes before the line breaks are turned into <br />, so the message's own text
        ' can't add markup while its breaks still show. A CR before each LF is left in place.
        ltrPreview.Text = HttpUtility.HtmlEncode(message).Replace(vbLf, "<br />")
    End Sub

    ''' <summary>
    ''' The base runs first. By PreRender the click handlers have set or cleared Opened, so Print
    ''' shows only while a ledger is open and hides once Back clears it.
    ''' </summary>
    Protected Overrides Sub OnPreRender(e As EventArgs)
        MyBase.OnPreRender(e)
        btnPrintLedger.Visible = Opened IsNot Nothing
    End Sub

    ''' <summary>
    ''' Each filter's Ok keeps its list's ticked items in ViewState under "filter" plus the list's
    ''' ID. Passing the Select All box makes it keep every item of the list.
    ''' </summary>
    Protected Sub Button2_Click(sender As Object, e As EventArgs)
        Apply(chkrefparty, selectallrefparty)
    End Sub

    Protected Sub btnsalok_Click(sender As Object, e As EventArgs)
        Apply(chksalesman, selectallsalesman)
    End Sub

    Protected Sub btnpartyok_Click(sender As Object, e As EventArgs)
        Apply(chkparty, selectallparty)
    End Sub

    Protected Sub btnokcity_Click(sender As Object, e As EventArgs)
        Apply(chkcity, chkallcity)
    End Sub

    Protected Sub Btnokarea_Click(sender As Object, e As EventArgs)
        Apply(chkarea, chkallarea)
    End Sub

    Protected Sub btnokstate_Click(sender As Object, e As EventArgs)
        Apply(chkstate, chkallstate)
    End Sub

    Protected Sub btnokgroup_Click(sender As Object, e As EventArgs)
        Apply(chkgroup, chkallgroup)
    End Sub

    Protected Sub btnokcol_Click(sender As Object, e As EventArgs)
        ' The column list's Ok stores its ticks like the other filters, but Columns reads them as
        ' the columns to show, not as a filter on rows.
        Apply(chkcolomnlist, chkallcol)
    End Sub

    ''' <summary>
    ''' Open takes the key from __EVENTARGUMENT, decoded with Ui.FromPostKey, when a row link posted
    ''' one. A plain click of showledger carries none, so hdnLedgerRowValue's value is used as it
    ''' stands, without decoding. An empty key clears Opened and the list shows again.
    ''' </summary>
    Protected Sub showledger_Click(sender As Object, e As EventArgs)
        Open(hdnLedgerRowValue)
    End Sub

    Protected Sub btnwhatsapp_Click(sender As Object, e As EventArgs)
        SendWhatsApp()
    End Sub

    ' The view ticks post back on change; the list and ledger are built again in OnPreRender.
    Protected Sub chkdetail_CheckedChanged(sender As Object, e As EventArgs)
    End Sub

    Protected Sub chkpdetail_CheckedChanged(sender As Object, e As EventArgs)
    End Sub

    Protected Sub chkexp_CheckedChanged(sender As Object, e As EventArgs)
    End Sub

    Protected Sub chkviewsummary_CheckedChanged(sender As Object, e As EventArgs)
    End Sub
End Class
