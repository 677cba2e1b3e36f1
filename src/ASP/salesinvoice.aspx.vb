' Builds and serves the sales invoice report page. A shared string resource and a file dependency
' list are loaded on the first instance, then each request's FrameworkInitialize builds the
' control tree. Each builder stores its control in the matching inherited field, so the base class
' handlers can read it. Two content templates fill the master page's "head" and
' "ContentPlaceHolder1" placeholders. The first writes styles and script with control client IDs
' spliced in; the second lays out the filter toolbar, the ledger list, the ledger popup and a
' conditional update panel for the message preview.
Imports CRMREPORT
Namespace Global.ASP
    Public Class salesinvoice_aspx
        Inherits Global.CRMREPORT.salesinvoice
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpAsyncHandler, System.Web.IHttpHandler

        ''' <summary>
        ''' Guards the one-time static setup in the constructor. Once it is True, later instances
        ''' reuse __stringResource and __fileDependencies instead of reading them again.
        ''' </summary>
        Private Shared __initialized As Boolean

        ''' <summary>
        ''' Holds the page's string resource. FrameworkInitialize points each instance at it, so the
        ''' offset-based writes and resource literals below can read from it.
        ''' </summary>
        Private Shared __stringResource As Object

        ''' <summary>
        ''' Wrapped dependency list for the .aspx and its master page, attached to every instance in
        ''' FrameworkInitialize.
        ''' </summary>
        Private Shared __fileDependencies As Object

        ''' <summary>
        ''' Sets the app-relative path and does the shared setup on the first instance only. It also
        ''' turns on AsyncMode, so requests enter through BeginProcessRequest and EndProcessRequest.
        ''' </summary>
        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/salesinvoice.aspx"
            ' The flag is set last, after both shared values are stored, so a later instance in
            ' the same sequence never finds it True while the resource or the dependencies are
            ' still unset.
            If Not Global.ASP.salesinvoice_aspx.__initialized Then
                Global.ASP.salesinvoice_aspx.__stringResource = Me.ReadStringResource()
                ' dependencies(1) declares indices 0 and 1, which gives two entries. These are the
                ' page itself and SiteMasterPage.Master, so both files are registered as
                ' dependencies of this page.
                Dim dependencies(1) As String
                dependencies(0) = "~/salesinvoice.aspx"
                dependencies(1) = "~/SiteMasterPage.Master"
                Global.ASP.salesinvoice_aspx.__fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                Global.ASP.salesinvoice_aspx.__initialized = True
            End If
            ' AsyncMode routes processing through the IHttpAsyncHandler methods at the bottom of
            ' the class rather than only through ProcessRequest.
            Me.AsyncMode = True
        End Sub

        '''<summary>
        '''Profile property.
        '''</summary>
        '''<remarks>
        '''Auto-generated property.
        '''</remarks>
        Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
            Get
                ' CType here is a reference cast. A profile that is not a DefaultProfile throws
                ' InvalidCastException, while Nothing passes through as Nothing.
                Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
            End Get
        End Property

        '''<summary>
        '''ApplicationInstance property.
        '''</summary>
        '''<remarks>
        '''Auto-generated property.
        '''</remarks>
        Protected ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
            Get
                ' Same cast pattern: an application instance of any type other than global_asax
                ' throws InvalidCastException.
                Return CType(Me.Context.ApplicationInstance, Global.ASP.global_asax)
            End Get
        End Property

        ''' <summary>
        ''' Content template for the master's "head" placeholder. Instead of adding child controls,
        ''' it assigns a render delegate, so __RenderContent1 writes the markup straight to the
        ''' output when the content control renders.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Global.System.Web.UI.Control)
            __ctrl.SetRenderMethodDelegate(New Global.System.Web.UI.RenderMethod(AddressOf Me.__RenderContent1))
        End Sub

        ''' <summary>
        ''' Writes the head content as resource blocks and literal text, with control ClientIDs
        ''' spliced between them. This lets CSS selectors and script target the IDs the controls
        ''' actually render with inside the master page's naming containers. Each
        ''' WriteUTF8ResourceString call copies one block of the shared string resource, chosen by
        ''' offset and length.
        ''' </summary>
        Private Sub __RenderContent1(ByVal __w As Global.System.Web.UI.HtmlTextWriter, ByVal parameterContainer As Global.System.Web.UI.Control)
            Me.WriteUTF8ResourceString(__w, 593225, 14192, False)
            ' txtfromdate's ID is followed by a comma, '#' and txttodate's ID, forming a selector
            ' list that shares the width:100px rule. The same '#id{...}' pattern then gives
            ' drppricelist a width of 120px.
            __w.Write(txtfromdate.ClientID)
            __w.Write("," & vbCrLf & "#")
            __w.Write(txttodate.ClientID)
            __w.Write("{" & vbCrLf & "    width: 100px;" & vbCrLf & "}" & vbCrLf & vbCrLf & "#")
            __w.Write(drppricelist.ClientID)
            __w.Write("{" & vbCrLf & "    width: 120px;" & vbCrLf & "}" & vbCrLf & vbCrLf & "#")
            ' drparea's ID begins another selector whose body comes from the next resource block.
            ' The search box and mobile number box IDs are spliced in the same way, each between
            ' two resource blocks.
            __w.Write(drparea.ClientID)
            Me.WriteUTF8ResourceString(__w, 607417, 5518, False)
            __w.Write(TXTSEARCHPARTYNAME.ClientID)
            Me.WriteUTF8ResourceString(__w, 612935, 5549, False)
            __w.Write(txtmobileno.ClientID)
            Me.WriteUTF8ResourceString(__w, 618484, 15619, False)
            ' Writes the showledger button's UniqueID into the script. UniqueID is the
            ' naming-container form that server-side event lookup uses, unlike the ClientID used
            ' in the CSS selectors above.
            __w.Write(showledger.UniqueID)
            ' Closes the string, passes rowId as the next argument and ends the script block,
            ' which is the last output of the head content.
            __w.Write(""", rowId);" & vbCrLf & "            }" & vbCrLf & vbCrLf & "        </script>" & vbCrLf)
        End Sub

        ''' <summary>
        ''' Creates the from-date box and stores it in the inherited txtfromdate field before any
        ''' other setup. AutoPostBack makes a change in the browser post back at once rather than
        ''' waiting for a button.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControltxtfromdate() As Global.System.Web.UI.WebControls.TextBox
            Dim ctrl As Global.System.Web.UI.WebControls.TextBox = New Global.System.Web.UI.WebControls.TextBox()
            txtfromdate = ctrl
            ctrl.TemplateControl = Me
            ' Applies any stylesheet theme skin for TextBox before the explicit settings below, so
            ' CssClass and the other values set here take precedence over skin values.
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtfromdate"
            ctrl.CssClass = "input"
            ctrl.AutoPostBack = True
            ' Removing the handler before adding it keeps txtfromdate_TextChanged attached exactly
            ' once, so one change never runs it twice.
            RemoveHandler ctrl.TextChanged, AddressOf Me.txtfromdate_TextChanged
            AddHandler ctrl.TextChanged, AddressOf Me.txtfromdate_TextChanged
            Return ctrl
        End Function

        ''' <summary>
        ''' Calendar popup for txtfromdate. TargetControlID is a server ID resolved within the same
        ''' naming container, and that holds because cal1 is added to the same content container
        ''' right after the text box. The format dd/MM/yyyy puts the day first: day 7 of month 9
        ''' appears as 07/09 followed by the four-digit year.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlcal1() As Global.AjaxControlToolkit.CalendarExtender
            Dim ctrl As Global.AjaxControlToolkit.CalendarExtender = New Global.AjaxControlToolkit.CalendarExtender()
            cal1 = ctrl
            CType(ctrl, Global.System.Web.UI.Control).TemplateControl = Me
            CType(ctrl, Global.System.Web.UI.Control).ApplyStyleSheetSkin(Me)
            CType(ctrl, Global.System.Web.UI.Control).ID = "cal1"
            CType(ctrl, Global.System.Web.UI.ExtenderControl).TargetControlID = "txtfromdate"
            ctrl.Format = "dd/MM/yyyy"
            Return ctrl
        End Function

        ''' <summary>
        ''' Mirrors the from-date box, and its TextChanged is also routed to
        ''' txtfromdate_TextChanged. Changing either date therefore runs the same handler.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControltxttodate() As Global.System.Web.UI.WebControls.TextBox
            Dim ctrl As Global.System.Web.UI.WebControls.TextBox = New Global.System.Web.UI.WebControls.TextBox()
            txttodate = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txttodate"
            ctrl.CssClass = "input"
            ctrl.AutoPostBack = True
            RemoveHandler ctrl.TextChanged, AddressOf Me.txtfromdate_TextChanged
            AddHandler ctrl.TextChanged, AddressOf Me.txtfromdate_TextChanged
            Return ctrl
        End Function

        ''' <summary>
        ''' Same calendar setup for txttodate with the same dd/MM/yyyy format, so both date boxes
        ''' hold text in one order.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlCalendarExtender1() As Global.AjaxControlToolkit.CalendarExtender
            Dim ctrl As Global.AjaxControlToolkit.CalendarExtender = New Global.AjaxControlToolkit.CalendarExtender()
            CalendarExtender1 = ctrl
            CType(ctrl, Global.System.Web.UI.Control).TemplateControl = Me
            CType(ctrl, Global.System.Web.UI.Control).ApplyStyleSheetSkin(Me)
            CType(ctrl, Global.System.Web.UI.Control).ID = "CalendarExtender1"
            CType(ctrl, Global.System.Web.UI.ExtenderControl).TargetControlID = "txttodate"
            ctrl.Format = "dd/MM/yyyy"
            Return ctrl
        End Function

        ''' <summary>
        ''' Search box with no AutoPostBack and no server handler. Filtering happens in the browser,
        ''' because every key release calls the SEARCHPARTY() script function. SetAttribute writes
        ''' 'Placeholder' (as spelled) and 'onkeyup' as raw HTML attributes.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlTXTSEARCHPARTYNAME() As Global.System.Web.UI.WebControls.TextBox
            Dim ctrl As Global.System.Web.UI.WebControls.TextBox = New Global.System.Web.UI.WebControls.TextBox()
            TXTSEARCHPARTYNAME = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "TXTSEARCHPARTYNAME"
            ctrl.CssClass = "input search-box"
            CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("Placeholder", "Search Record...")
            CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("onkeyup", "SEARCHPARTY()")
            Return ctrl
        End Function

        ''' <summary>
        ''' Price list selector that posts back on each selection change to
        ''' drppricelist_SelectedIndexChanged. The same handler also serves drparea and chkinckexp,
        ''' so all three filters go through one code path.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControldrppricelist() As Global.System.Web.UI.WebControls.DropDownList
            Dim ctrl As Global.System.Web.UI.WebControls.DropDownList = New Global.System.Web.UI.WebControls.DropDownList()
            drppricelist = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "drppricelist"
            ctrl.CssClass = "input"
            ctrl.AutoPostBack = True
            RemoveHandler ctrl.SelectedIndexChanged, AddressOf Me.drppricelist_SelectedIndexChanged
            AddHandler ctrl.SelectedIndexChanged, AddressOf Me.drppricelist_SelectedIndexChanged
            Return ctrl
        End Function

        ''' <summary>
        ''' Area filter that shares drppricelist_SelectedIndexChanged. When that handler runs, the
        ''' sender may be this dropdown, the price list or the checkbox.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControldrparea() As Global.System.Web.UI.WebControls.DropDownList
            Dim ctrl As Global.System.Web.UI.WebControls.DropDownList = New Global.System.Web.UI.WebControls.DropDownList()
            drparea = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "drparea"
            ctrl.CssClass = "input"
            ctrl.AutoPostBack = True
            RemoveHandler ctrl.SelectedIndexChanged, AddressOf Me.drppricelist_SelectedIndexChanged
            AddHandler ctrl.SelectedIndexChanged, AddressOf Me.drppricelist_SelectedIndexChanged
            Return ctrl
        End Function

        ''' <summary>
        ''' CheckedChanged uses the same EventHandler shape as SelectedIndexChanged, which lets the
        ''' checkbox reuse drppricelist_SelectedIndexChanged. Toggling the box posts back and runs
        ''' that filter handler.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlchkinckexp() As Global.System.Web.UI.WebControls.CheckBox
            Dim ctrl As Global.System.Web.UI.WebControls.CheckBox = New Global.System.Web.UI.WebControls.CheckBox()
            chkinckexp = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkinckexp"
            ctrl.Text = "Include Expense"
            ctrl.AutoPostBack = True
            RemoveHandler ctrl.CheckedChanged, AddressOf Me.drppricelist_SelectedIndexChanged
            AddHandler ctrl.CheckedChanged, AddressOf Me.drppricelist_SelectedIndexChanged
            Return ctrl
        End Function

        ''' <summary>
        ''' Refresh button. It needs no AutoPostBack because a Button submits the form by default,
        ''' and btnrefresh_Click handles the click.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnrefresh() As Global.System.Web.UI.WebControls.Button
            Dim ctrl As Global.System.Web.UI.WebControls.Button = New Global.System.Web.UI.WebControls.Button()
            btnrefresh = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnrefresh"
            ctrl.Text = "Refresh"
            ctrl.CssClass = "btn btn-primary"
            RemoveHandler ctrl.Click, AddressOf Me.btnrefresh_Click
            AddHandler ctrl.Click, AddressOf Me.btnrefresh_Click
            Return ctrl
        End Function

        ''' <summary>
        ''' Literal that holds the ledger list markup inside #ledgerlist. PassThrough mode emits its
        ''' Text unchanged, so whatever HTML the code assigns is rendered as markup, not as encoded
        ''' text. No skin is applied to it.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlltTable() As Global.System.Web.UI.WebControls.Literal
            Dim ctrl As Global.System.Web.UI.WebControls.Literal = New Global.System.Web.UI.WebControls.Literal()
            ltTable = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "ltTable"
            ctrl.Mode = Global.System.Web.UI.WebControls.LiteralMode.PassThrough
            Return ctrl
        End Function

        ''' <summary>
        ''' showledger_Click handles this button's clicks on the server. Its UniqueID is the value
        ''' written into the head script, so changing its ID changes what that script receives.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlshowledger() As Global.System.Web.UI.WebControls.Button
            Dim ctrl As Global.System.Web.UI.WebControls.Button = New Global.System.Web.UI.WebControls.Button()
            showledger = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "showledger"
            ctrl.Text = "ShowLedger"
            ctrl.CssClass = "hidebutton"
            RemoveHandler ctrl.Click, AddressOf Me.showledger_Click
            AddHandler ctrl.Click, AddressOf Me.showledger_Click
            Return ctrl
        End Function

        ''' <summary>
        ''' Starts disabled and has no server handler. Its client click calls openrmPopup() and
        ''' returns false, which cancels the form submit, so this button never posts back.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnsendwhatsapp() As Global.System.Web.UI.WebControls.Button
            Dim ctrl As Global.System.Web.UI.WebControls.Button = New Global.System.Web.UI.WebControls.Button()
            btnsendwhatsapp = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnsendwhatsapp"
            ctrl.Enabled = False
            ctrl.Text = "Send WhatsApp"
            ctrl.CssClass = "btn btn-primary"
            ctrl.OnClientClick = "openrmPopup(); return false;"
            Return ctrl
        End Function

        ''' <summary>
        ''' Posts back to btnexcel_Click. It sits in the LEDGER popup toolbar together with the PDF,
        ''' Print and Send buttons.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnexcel() As Global.System.Web.UI.WebControls.Button
            Dim ctrl As Global.System.Web.UI.WebControls.Button = New Global.System.Web.UI.WebControls.Button()
            btnexcel = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnexcel"
            ctrl.Text = "Excel"
            ctrl.CssClass = "btn btn-success"
            RemoveHandler ctrl.Click, AddressOf Me.btnexcel_Click
            AddHandler ctrl.Click, AddressOf Me.btnexcel_Click
            Return ctrl
        End Function

        ''' <summary>
        ''' Posts back to btnpdf_Click; like Excel, it is a normal submit button in the popup
        ''' toolbar.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnpdf() As Global.System.Web.UI.WebControls.Button
            Dim ctrl As Global.System.Web.UI.WebControls.Button = New Global.System.Web.UI.WebControls.Button()
            btnpdf = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnpdf"
            ctrl.Text = "PDF"
            ctrl.CssClass = "btn btn-warning"
            RemoveHandler ctrl.Click, AddressOf Me.btnpdf_Click
            AddHandler ctrl.Click, AddressOf Me.btnpdf_Click
            Return ctrl
        End Function

        ''' <summary>
        ''' Client-only button: printLedger() runs and 'return false' stops the postback, which is
        ''' why no server handler is attached.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnPrintLedger() As Global.System.Web.UI.WebControls.Button
            Dim ctrl As Global.System.Web.UI.WebControls.Button = New Global.System.Web.UI.WebControls.Button()
            btnPrintLedger = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnPrintLedger"
            ctrl.Text = "Print"
            ctrl.CssClass = "btn btn-danger"
            ctrl.OnClientClick = "printLedger(); return false;"
            Return ctrl
        End Function

        ''' <summary>
        ''' Unlike Print, Close posts back to btnCloseLedger_Click. Its text is a single cross
        ''' character.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnCloseLedger() As Global.System.Web.UI.WebControls.Button
            Dim ctrl As Global.System.Web.UI.WebControls.Button = New Global.System.Web.UI.WebControls.Button()
            btnCloseLedger = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnCloseLedger"
            ctrl.CssClass = "close-btn1"
            ctrl.Text = "✖"
            RemoveHandler ctrl.Click, AddressOf Me.btnCloseLedger_Click
            AddHandler ctrl.Click, AddressOf Me.btnCloseLedger_Click
            Return ctrl
        End Function

        ''' <summary>
        ''' Hidden field inside the LEDGER popup. A HiddenField's value travels with the form, so
        ''' both script and server code can set it and read it across postbacks.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlhdmobileno() As Global.System.Web.UI.WebControls.HiddenField
            Dim ctrl As Global.System.Web.UI.WebControls.HiddenField = New Global.System.Web.UI.WebControls.HiddenField()
            hdmobileno = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdmobileno"
            Return ctrl
        End Function

        ''' <summary>
        ''' PassThrough literal for the ledger detail inside #ledgerContainer. As with ltTable, its
        ''' Text is emitted as raw HTML.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlledgerData() As Global.System.Web.UI.WebControls.Literal
            Dim ctrl As Global.System.Web.UI.WebControls.Literal = New Global.System.Web.UI.WebControls.Literal()
            ledgerData = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "ledgerData"
            ctrl.Mode = Global.System.Web.UI.WebControls.LiteralMode.PassThrough
            Return ctrl
        End Function

        ''' <summary>
        ''' Format dropdown in the preview panel with no AutoPostBack or handler. Its selection is
        ''' read only when another control posts the form back.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControldrpselectformate() As Global.System.Web.UI.WebControls.DropDownList
            Dim ctrl As Global.System.Web.UI.WebControls.DropDownList = New Global.System.Web.UI.WebControls.DropDownList()
            drpselectformate = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "drpselectformate"
            ctrl.CssClass = "mobile-dropdown"
            Return ctrl
        End Function

        ''' <summary>
        ''' Hidden field in the preview panel with no handler. Its value reaches the server only
        ''' with the next postback.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnSelectedRows() As Global.System.Web.UI.WebControls.HiddenField
            Dim ctrl As Global.System.Web.UI.WebControls.HiddenField = New Global.System.Web.UI.WebControls.HiddenField()
            hdnSelectedRows = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnSelectedRows"
            Return ctrl
        End Function

        ''' <summary>
        ''' Visible=False controls are not rendered at all, so TextBox1 and TextBox2 exist only on
        ''' the server. They never reach the browser, and script cannot read or set them.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlTextBox1() As Global.System.Web.UI.WebControls.TextBox
            Dim ctrl As Global.System.Web.UI.WebControls.TextBox = New Global.System.Web.UI.WebControls.TextBox()
            TextBox1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "TextBox1"
            ctrl.Visible = False
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlTextBox2() As Global.System.Web.UI.WebControls.TextBox
            Dim ctrl As Global.System.Web.UI.WebControls.TextBox = New Global.System.Web.UI.WebControls.TextBox()
            TextBox2 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "TextBox2"
            ctrl.Visible = False
            Return ctrl
        End Function

        ''' <summary>
        ''' Mobile number box inside the preview panel. The head content refers to it by ClientID,
        ''' so its ID and its container decide what that script and style target.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControltxtmobileno() As Global.System.Web.UI.WebControls.TextBox
            Dim ctrl As Global.System.Web.UI.WebControls.TextBox = New Global.System.Web.UI.WebControls.TextBox()
            txtmobileno = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtmobileno"
            Return ctrl
        End Function

        ''' <summary>
        ''' Starts disabled, so it cannot post back until server code enables it. Once enabled,
        ''' clicks go to btnPreview_Click, and because it is a child of updPreview its postback can
        ''' refresh that Conditional panel.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnPreview() As Global.System.Web.UI.WebControls.Button
            Dim ctrl As Global.System.Web.UI.WebControls.Button = New Global.System.Web.UI.WebControls.Button()
            btnPreview = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnPreview"
            ctrl.Enabled = False
            ctrl.Text = "👁 Preview Message"
            ctrl.CssClass = "preview-btn"
            RemoveHandler ctrl.Click, AddressOf Me.btnPreview_Click
            AddHandler ctrl.Click, AddressOf Me.btnPreview_Click
            Return ctrl
        End Function

        ''' <summary>
        ''' OnClientClick 'return sendWhatsapp();' lets the script decide: a false result cancels
        ''' the submit, and any other result lets the postback reach btnwhatsapp_Click.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnwhatsapp() As Global.System.Web.UI.WebControls.Button
            Dim ctrl As Global.System.Web.UI.WebControls.Button = New Global.System.Web.UI.WebControls.Button()
            btnwhatsapp = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnwhatsapp"
            ctrl.Text = "📲 Send WhatsApp"
            ctrl.CssClass = "send-btn"
            ctrl.OnClientClick = "return sendWhatsapp();"
            RemoveHandler ctrl.Click, AddressOf Me.btnwhatsapp_Click
            AddHandler ctrl.Click, AddressOf Me.btnwhatsapp_Click
            Return ctrl
        End Function

        ''' <summary>
        ''' Label with the fixed text 'Per:'. Its ForeColor of Black is rendered as an inline color
        ''' style.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControllblper() As Global.System.Web.UI.WebControls.Label
            Dim ctrl As Global.System.Web.UI.WebControls.Label = New Global.System.Web.UI.WebControls.Label()
            lblper = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblper"
            ctrl.Text = "Per:"
            ctrl.ForeColor = Global.System.Drawing.Color.Black
            Return ctrl
        End Function

        ''' <summary>
        ''' Hidden field inside the preview table container, next to the resource-based markup. Its
        ''' value is exchanged with the server only on postback.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnPopupSelected() As Global.System.Web.UI.WebControls.HiddenField
            Dim ctrl As Global.System.Web.UI.WebControls.HiddenField = New Global.System.Web.UI.WebControls.HiddenField()
            hdnPopupSelected = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnPopupSelected"
            Return ctrl
        End Function

        ''' <summary>
        ''' Preview literal left in the default Transform mode, unlike ltTable and ledgerData, which
        ''' use PassThrough.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlltrPreview() As Global.System.Web.UI.WebControls.Literal
            Dim ctrl As Global.System.Web.UI.WebControls.Literal = New Global.System.Web.UI.WebControls.Literal()
            ltrPreview = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "ltrPreview"
            Return ctrl
        End Function

        ''' <summary>
        ''' Content template for updPreview. It adds the popup's controls in markup order, with
        ''' LiteralControls and two resource-based literals supplying the static HTML between them.
        ''' AddParsedSubObject order is render order, so moving a call moves that element in the
        ''' output. The fields for these controls are set only when the panel instantiates this
        ''' template.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As Global.System.Web.UI.Control)
            ' The opening markup comes from a resource block rather than an inline string; the
            ' offset and length select which block.
            CType(__ctrl, Global.System.Web.UI.IParserAccessor).AddParsedSubObject(Me.CreateResourceBasedLiteralControl(634103, 330, False))
            Dim parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
            Dim formatList As Global.System.Web.UI.WebControls.DropDownList = Me.__BuildControldrpselectformate()
            parser.AddParsedSubObject(formatList)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "            "))
            Dim selectedRowsField As Global.System.Web.UI.WebControls.HiddenField = Me.__BuildControlhdnSelectedRows()
            parser.AddParsedSubObject(selectedRowsField)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "            "))
            Dim firstHiddenBox As Global.System.Web.UI.WebControls.TextBox = Me.__BuildControlTextBox1()
            parser.AddParsedSubObject(firstHiddenBox)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "            "))
            Dim secondHiddenBox As Global.System.Web.UI.WebControls.TextBox = Me.__BuildControlTextBox2()
            parser.AddParsedSubObject(secondHiddenBox)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "            "))
            Dim mobileNoBox As Global.System.Web.UI.WebControls.TextBox = Me.__BuildControltxtmobileno()
            parser.AddParsedSubObject(mobileNoBox)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "           " & vbCrLf & "            "))
            Dim previewButton As Global.System.Web.UI.WebControls.Button = Me.__BuildControlbtnPreview()
            parser.AddParsedSubObject(previewButton)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "            "))
            Dim whatsappButton As Global.System.Web.UI.WebControls.Button = Me.__BuildControlbtnwhatsapp()
            parser.AddParsedSubObject(whatsappButton)
            ' This literal closes the first row's div and opens the 'popup-options' row that holds
            ' the Per label.
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "            " & vbCrLf & "        </div>" & vbCrLf & "       " & vbCrLf & "        <!-- Row 2 -->" & vbCrLf & "        <div class=""popup-options"">" & vbCrLf & vbCrLf & "           " & vbCrLf & "             "))
            Dim perLabel As Global.System.Web.UI.WebControls.Label = Me.__BuildControllblper()
            parser.AddParsedSubObject(perLabel)
            ' Closes the options row and opens the 'table-container' div, where the hidden
            ' selection field and the preview literal live.
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "        </div>" & vbCrLf & "       <div>" & vbCrLf & "          " & vbCrLf & "       </div>" & vbCrLf & "        <!-- Row 3 -->" & vbCrLf & "        <div class=""table-container"">" & vbCrLf & "         " & vbCrLf & vbCrLf & "            "))
            Dim popupSelectedField As Global.System.Web.UI.WebControls.HiddenField = Me.__BuildControlhdnPopupSelected()
            parser.AddParsedSubObject(popupSelectedField)
            ' A second resource block supplies the static markup between hdnPopupSelected and
            ' ltrPreview.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(634433, 333, False))
            Dim previewLiteral As Global.System.Web.UI.WebControls.Literal = Me.__BuildControlltrPreview()
            parser.AddParsedSubObject(previewLiteral)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "        </div>" & vbCrLf & vbCrLf & "    </div>" & vbCrLf & "                    " & vbCrLf & "       " & vbCrLf & "            "))
        End Sub

        ''' <summary>
        ''' UpdatePanel whose ContentTemplate wraps __BuildControl__control2 in a
        ''' CompiledTemplateBuilder. With UpdateMode Conditional, it re-renders on a partial
        ''' postback only when one of its own children triggers it or code calls Update, not on
        ''' every asynchronous postback of the page.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlupdPreview() As Global.System.Web.UI.UpdatePanel
            Dim ctrl As Global.System.Web.UI.UpdatePanel = New Global.System.Web.UI.UpdatePanel()
            updPreview = ctrl
            ctrl.TemplateControl = Me
            ctrl.ContentTemplate = New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control2))
            ctrl.ID = "updPreview"
            ctrl.UpdateMode = Global.System.Web.UI.UpdatePanelUpdateMode.Conditional
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the ContentPlaceHolder1 content in document order. It adds the filter toolbar
        ''' (dates with calendars, search, price list, area, include expense), the refresh button
        ''' and the scrolling ledger list with showledger. Then come the LEDGER popup with its
        ''' toolbar, hidden mobile field and ledger literal, and finally the preview update panel.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As Global.System.Web.UI.Control)
            CType(__ctrl, Global.System.Web.UI.IParserAccessor).AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "   " & vbCrLf & "    <div class=""filter-toolbar"">" & vbCrLf & "    <label>From Date</label>" & vbCrLf & "    "))
            Dim parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
            Dim fromDateBox As Global.System.Web.UI.WebControls.TextBox = Me.__BuildControltxtfromdate()
            parser.AddParsedSubObject(fromDateBox)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "    "))
            ' Each calendar is added right after its text box and in the same container, which
            ' keeps its TargetControlID resolvable.
            Dim fromDateCalendar As Global.AjaxControlToolkit.CalendarExtender = Me.__BuildControlcal1()
            parser.AddParsedSubObject(fromDateCalendar)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "       " & vbCrLf & "    " & vbCrLf & "             " & vbCrLf & "     <label>To Date</label>" & vbCrLf & "     "))
            Dim toDateBox As Global.System.Web.UI.WebControls.TextBox = Me.__BuildControltxttodate()
            parser.AddParsedSubObject(toDateBox)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "     "))
            Dim toDateCalendar As Global.AjaxControlToolkit.CalendarExtender = Me.__BuildControlCalendarExtender1()
            parser.AddParsedSubObject(toDateCalendar)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "              <label>Search</label>" & vbCrLf & " "))
            Dim searchBox As Global.System.Web.UI.WebControls.TextBox = Me.__BuildControlTXTSEARCHPARTYNAME()
            parser.AddParsedSubObject(searchBox)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & vbCrLf & " <label>Price List</label>" & vbCrLf & " "))
            Dim priceListDropDown As Global.System.Web.UI.WebControls.DropDownList = Me.__BuildControldrppricelist()
            parser.AddParsedSubObject(priceListDropDown)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & vbCrLf & " <label>Area</label>" & vbCrLf & " "))
            Dim areaDropDown As Global.System.Web.UI.WebControls.DropDownList = Me.__BuildControldrparea()
            parser.AddParsedSubObject(areaDropDown)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & vbCrLf & " "))
            Dim includeExpenseCheckBox As Global.System.Web.UI.WebControls.CheckBox = Me.__BuildControlchkinckexp()
            parser.AddParsedSubObject(includeExpenseCheckBox)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & " </div>" & vbCrLf & "       <div class=""toolbar-buttons"">" & vbCrLf & "    "))
            Dim refreshButton As Global.System.Web.UI.WebControls.Button = Me.__BuildControlbtnrefresh()
            parser.AddParsedSubObject(refreshButton)
            ' Static markup opens the #ledgerlist div with a fixed 60vh height and vertical
            ' scrolling; ltTable and the showledger button are placed inside it.
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "</div>" & vbCrLf & "        " & vbCrLf & "        " & vbCrLf & vbCrLf & "     <div class=""ledger-list"">" & vbCrLf & "    <div id=""ledgerlist"" style=""overflow-y: auto; height: 60vh;"">" & vbCrLf & "    "))
            Dim tableLiteral As Global.System.Web.UI.WebControls.Literal = Me.__BuildControlltTable()
            parser.AddParsedSubObject(tableLiteral)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "         "))
            Dim showLedgerButton As Global.System.Web.UI.WebControls.Button = Me.__BuildControlshowledger()
            parser.AddParsedSubObject(showLedgerButton)
            ' Closes the ledger list, adds the empty #popupOverlay div and opens the LEDGER popup
            ' and its toolbar, so the buttons that follow render inside the popup.
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "</div> <div id=""popupOverlay"" class=""popup-overlay""></div>" & vbCrLf & "         </div>" & vbCrLf & "      <div id=""LEDGER"" class=""ledger-popup"">" & vbCrLf & "      <div class=""ledger-popup-content"">" & vbCrLf & "           <div class=""toolbar-buttons"">" & vbCrLf & "     "))
            Dim sendWhatsappButton As Global.System.Web.UI.WebControls.Button = Me.__BuildControlbtnsendwhatsapp()
            parser.AddParsedSubObject(sendWhatsappButton)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "    " & vbCrLf & vbCrLf & "     "))
            Dim excelButton As Global.System.Web.UI.WebControls.Button = Me.__BuildControlbtnexcel()
            parser.AddParsedSubObject(excelButton)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "     "))
            Dim pdfButton As Global.System.Web.UI.WebControls.Button = Me.__BuildControlbtnpdf()
            parser.AddParsedSubObject(pdfButton)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "     "))
            Dim printButton As Global.System.Web.UI.WebControls.Button = Me.__BuildControlbtnPrintLedger()
            parser.AddParsedSubObject(printButton)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & " </div>" & vbCrLf & "          "))
            Dim closeButton As Global.System.Web.UI.WebControls.Button = Me.__BuildControlbtnCloseLedger()
            parser.AddParsedSubObject(closeButton)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "         " & vbCrLf & "          "))
            Dim mobileNoField As Global.System.Web.UI.WebControls.HiddenField = Me.__BuildControlhdmobileno()
            parser.AddParsedSubObject(mobileNoField)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "         <div id=""ledgerContainer"">" & vbCrLf & vbCrLf & "   " & vbCrLf & vbCrLf & "    <!-- Ledger Data -->" & vbCrLf & "    "))
            Dim ledgerDataLiteral As Global.System.Web.UI.WebControls.Literal = Me.__BuildControlledgerData()
            parser.AddParsedSubObject(ledgerDataLiteral)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "</div>" & vbCrLf & vbCrLf & "      </div>" & vbCrLf & "  </div>" & vbCrLf & "             "))
            ' The update panel is added last, after the LEDGER popup's divs are closed, so it
            ' renders outside the popup markup.
            Dim previewPanel As Global.System.Web.UI.UpdatePanel = Me.__BuildControlupdPreview()
            parser.AddParsedSubObject(previewPanel)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        ''' <summary>
        ''' Page-level settings and content wiring. MasterPageFile makes the master's layout the
        ''' frame of the output. Each AddContentTemplate key must equal a ContentPlaceHolder ID in
        ''' SiteMasterPage.Master, or the master page cannot find where to place that content.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As salesinvoice_aspx)
            __ctrl.Title = ""
            __ctrl.MasterPageFile = "~/SiteMasterPage.Master"
            ' With event validation off, postback and callback arguments are not checked against
            ' the values registered during rendering. Dropdown values or event arguments set by
            ' script are accepted as they arrive.
            __ctrl.EnableEventValidation = False
            ' Culture is set up here, during tree construction, before either content template
            ' runs.
            Me.InitializeCulture()
            Me.AddContentTemplate("head", New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Me.AddContentTemplate("ContentPlaceHolder1", New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
            CType(__ctrl, Global.System.Web.UI.IParserAccessor).AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf))
            CType(__ctrl, Global.System.Web.UI.IParserAccessor).AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        ''' <summary>
        ''' Per-request order: base setup first, then the string resource pointer, which must be set
        ''' before any resource literal or WriteUTF8ResourceString call. The control tree is built
        ''' next, then the file dependencies are attached, and last, request validation is turned
        ''' on, so later reads of the form, query string and cookies go through ASP.NET's request
        ''' validation.
        ''' </summary>
        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(Global.ASP.salesinvoice_aspx.__stringResource, 0)
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(Global.ASP.salesinvoice_aspx.__fileDependencies)
            Me.Request.ValidateInput()
        End Sub

        ''' <summary>
        ''' Returns a fixed value that identifies this page type to the framework.
        ''' </summary>
        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 1392220811
        End Function

        ''' <summary>
        ''' With AsyncMode on, the runtime enters through this pair. AsyncPageBeginProcessRequest
        ''' runs the page lifecycle, and EndProcessRequest completes it with the IAsyncResult
        ''' returned here.
        ''' </summary>
        <DebuggerNonUserCode()>
        Public Overridable Function BeginProcessRequest(ByVal context As Global.System.Web.HttpContext, ByVal cb As Global.System.AsyncCallback, ByVal data As Object) As Global.System.IAsyncResult Implements Global.System.Web.IHttpAsyncHandler.BeginProcessRequest
            Return Me.AsyncPageBeginProcessRequest(context, cb, data)
        End Function

        <DebuggerNonUserCode()>
        Public Overridable Sub EndProcessRequest(ByVal ar As Global.System.IAsyncResult) Implements Global.System.Web.IHttpAsyncHandler.EndProcessRequest
            Me.AsyncPageEndProcessRequest(ar)
        End Sub

        ''' <summary>
        ''' Synchronous IHttpHandler entry point; it only forwards to the base Page implementation.
        ''' </summary>
        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As Global.System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
