''' <summary>
''' Company Setup (~/companysetup.aspx): the open company's settings. The font colours, which the
''' company table has no columns for, are kept in page_settings (billfontcolor, freightfontcolor,
''' netfontcolor); prefix/suffix removal is stored as "Y"/"N".
''' </summary>
Public Class companysetup
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Holds the choices 1 to 10 added on first load; the chosen value is saved to company.noofyear
    ''' as an integer.
    ''' </summary>
    Protected WithEvents DRPNOOFYEAR As DropDownList
    Protected WithEvents txtpath As TextBox
    Protected WithEvents chkremoveprefix As CheckBox
    Protected WithEvents chkremovesuffix As CheckBox
    Protected WithEvents salebilsuffixprifix As HtmlGenericControl
    Protected WithEvents rptsalesbillcolumns As Repeater
    Protected WithEvents lblsalesbillcolumnsnone As Label
    Protected WithEvents salesbillcolumnsrow As HtmlGenericControl
    Protected WithEvents txtsessiontimeout As TextBox
    Protected WithEvents drpwhatsappmode As DropDownList
    Protected WithEvents drpwhatsapplogin As DropDownList
    Protected WithEvents txtwaphoneid As TextBox
    Protected WithEvents txtwabusinessid As TextBox
    Protected WithEvents txtwatoken As TextBox
    Protected WithEvents BTNSAVE As Button
    Protected WithEvents txtBillBalanceColor As TextBox
    Protected WithEvents pnlBillColor As Panel
    Protected WithEvents txtFreightBalanceColor As TextBox
    Protected WithEvents pnlFreightColor As Panel
    Protected WithEvents txtNetBalanceColor As TextBox
    Protected WithEvents txtBillBalanceFontColor As TextBox
    Protected WithEvents pnlBillFontColor As Panel
    Protected WithEvents txtFreightBalanceFontColor As TextBox
    Protected WithEvents pnlFreightFontColor As Panel
    Protected WithEvents txtNetBalanceFontColor As TextBox
    Protected WithEvents pnlBillPreview As Panel
    Protected WithEvents pnlFreightPreview As Panel

    Private ReadOnly Property CompanyNo As Integer
        Get
            Return CInt(Session("CompanyNo"))
        End Get
    End Property

    Protected Sub Page_Load(sender As Object, e As EventArgs)
        ' On a postback the boxes must keep what the user typed, because BTNSAVE_Click reads them
        ' after Page_Load; reloading here would overwrite the edits.
        If IsPostBack Then Return
        ' The items are the strings "1" to "10", so the stored noofyear must match one of them for
        ' the selection below.
        For years = 1 To 10
            DRPNOOFYEAR.Items.Add(years.ToString())
        Next
        ' The open company's row, keyed by field01, the same key the save's update uses.
        Dim company = Db.Table("select * from company where field01 = @p0", CompanyNo).Rows(0)
        DRPNOOFYEAR.SelectedValue = company("noofyear").ToString()
        txtpath.Text = Convert.ToString(company("defaultpath"))
        ' Only a stored "Y" ticks the box; "N", any other value or a null leaves it clear.
        chkremoveprefix.Checked = Convert.ToString(company("removeprefix")) = "Y"
        chkremovesuffix.Checked = Convert.ToString(company("removesuffix")) = "Y"
        txtsessiontimeout.Text = company("sessiontimeout").ToString()
        ' Both lists are selected by the stored value, so their items must carry the values kept
        ' in wamode and loginscope.
        drpwhatsappmode.SelectedValue = company("wamode").ToString()
        drpwhatsapplogin.SelectedValue = company("loginscope").ToString()
        txtwaphoneid.Text = Convert.ToString(company("metaphoneid"))
        txtwabusinessid.Text = Convert.ToString(company("metabusinessid"))
        txtwatoken.Text = Convert.ToString(company("metatoken"))
        txtBillBalanceColor.Text = Convert.ToString(company("billcolor"))
        txtFreightBalanceColor.Text = Convert.ToString(company("freightcolor"))
        txtNetBalanceColor.Text = Convert.ToString(company("netcolor"))
        ' The font colours are read one by one from page_settings; a missing or null value becomes
        ' an empty box through Convert.ToString.
        txtBillBalanceFontColor.Text = Convert.ToString(Db.Scalar("select value from page_settings where companyno = @p0 and name = 'billfontcolor'", CompanyNo))
        txtFreightBalanceFontColor.Text = Convert.ToString(Db.Scalar("select value from page_settings where companyno = @p0 and name = 'freightfontcolor'", CompanyNo))
        txtNetBalanceFontColor.Text = Convert.ToString(Db.Scalar("select value from page_settings where companyno = @p0 and name = 'netfontcolor'", CompanyNo))
        ' The quoted aliases keep their capitals, so the repeater's items can bind to Col,
        ' Caption, Seq, Width and Show; seq orders the rows and col breaks ties.
        Dim columns = Db.Table("select col as ""Col"", caption as ""Caption"", seq as ""Seq"", width as ""Width"", show as ""Show"" from salesbill_columns where companyno = @p0 order by seq, col", CompanyNo)
        rptsalesbillcolumns.DataSource = columns
        rptsalesbillcolumns.DataBind()
        rptsalesbillcolumns.Visible = columns.Rows.Count > 0
        lblsalesbillcolumnsnone.Visible = columns.Rows.Count = 0
    End Sub

    ''' <summary>A column the Sales Bill always shows: its box can't be unticked.</summary>
    Protected Function IsFixedSalesBillColumn(col As Object) As Boolean
        ' A column with no row for this company yields Nothing, which the If turns into False, so
        ' it counts as not fixed.
        Return CBool(If(Db.Scalar("select isfixed from salesbill_columns where companyno = @p0 and col = @p1", CompanyNo, Convert.ToString(col)), False))
    End Function

    Protected Sub BTNSAVE_Click(sender As Object, e As EventArgs)
        Dim timeout As Integer
        ' The timeout is whole minutes from 1 to 1440, which is one day. A blank, non-numeric or
        ' out-of-range entry alerts and returns before anything is written, columns included.
        If Not Integer.TryParse(txtsessiontimeout.Text, timeout) OrElse timeout < 1 OrElse timeout > 1440 Then
            Ui.Alert(Me, "Session timeout must be between 1 and 1440 minutes.")
            Return
        End If
        ' Every column row is checked and gathered before any write, so one bad row stops the
        ' whole save.
        Dim columns As New List(Of Object())
        For Each item As RepeaterItem In rptsalesbillcolumns.Items
            Dim col = DirectCast(item.FindControl("hdncol"), HiddenField).Value
            Dim seq, width As Integer
            ' OrElse stops at the first failure, so the width is parsed only once the sequence is
            ' valid; a sequence of 0 or a width of 15 stops the save and names this column.
            If Not Integer.TryParse(DirectCast(item.FindControl("txtseq"), TextBox).Text, seq) OrElse seq < 1 OrElse seq > 999 OrElse
               Not Integer.TryParse(DirectCast(item.FindControl("txtwidth"), TextBox).Text, width) OrElse width < 20 OrElse width > 1000 Then
                Ui.Alert(Me, "Sales bill column " & col & ": sequence must be 1 to 999 and width 20 to 1000.")
                Return
            End If
            ' The array's order follows @p0 to @p4 in the column update: seq, width, ticked,
            ' company, column.
            columns.Add({seq, width, DirectCast(item.FindControl("chkshow"), CheckBox).Checked, CompanyNo, col})
        Next
        Db.InTransaction(
            Sub(execute)
                ' Colours are stored as typed, without checking; the flags become "Y" or "N", and
                ' the text fields are trimmed.
                execute("update company set noofyear = @p0, defaultpath = @p1, removeprefix = @p2, removesuffix = @p3, sessiontimeout = @p4, wamode = @p5, loginscope = @p6, metaphoneid = @p7, metabusinessid = @p8, metatoken = @p9, billcolor = @p10, freightcolor = @p11, netcolor = @p12 where field01 = @p13",
                        {CInt(DRPNOOFYEAR.SelectedValue), txtpath.Text.Trim(), If(chkremoveprefix.Checked, "Y", "N"), If(chkremovesuffix.Checked, "Y", "N"), timeout,
                         drpwhatsappmode.SelectedValue, drpwhatsapplogin.SelectedValue, txtwaphoneid.Text.Trim(), txtwabusinessid.Text.Trim(), txtwatoken.Text.Trim(),
                         txtBillBalanceColor.Text, txtFreightBalanceColor.Text, txtNetBalanceColor.Text, CompanyNo})
                ' Each anonymous pair ties a page_settings name to the box holding its value.
                For Each font In {New With {.Name = "billfontcolor", .Box = txtBillBalanceFontColor}, New With {.Name = "freightfontcolor", .Box = txtFreightBalanceFontColor}, New With {.Name = "netfontcolor", .Box = txtNetBalanceFontColor}}
                    ' This is an upsert: the first save inserts the row and later saves overwrite
                    ' its value; on conflict needs a unique constraint on (companyno, name).
                    execute("insert into page_settings (companyno, name, value) values (@p0, @p1, @p2) on conflict (companyno, name) do update set value = excluded.value", {CompanyNo, font.Name, font.Box.Text})
                Next
                ' A fixed column's box is disabled, so it never posts a tick: it stays shown.
                For Each column In columns
                    execute("update salesbill_columns set seq = @p0, width = @p1, show = (@p2 or isfixed) where companyno = @p3 and col = @p4", column)
                Next
            End Sub)
        ' The boxes are not reloaded after saving, because Page_Load skips postbacks, so they
        ' still show the untrimmed text.
        Ui.Alert(Me, "Settings saved.")
    End Sub

    ''' <summary>
    ''' The compiled page opens a script element right before the resource slice at 658275, and its end was in the
    ''' lost string resource: it is ended there, so that Save Setting and the colour boxes after it stay controls.
    ''' </summary>
    Protected Shadows Sub WriteUTF8ResourceString(output As HtmlTextWriter, offset As Integer, size As Integer, fAsciiOnly As Boolean)
        If offset = 658275 Then output.Write("</script>")
        MyBase.WriteUTF8ResourceString(output, offset, size, fAsciiOnly)
    End Sub
End Class
