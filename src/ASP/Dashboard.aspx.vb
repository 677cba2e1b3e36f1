' Builds and renders the dashboard page on top of the CRMREPORT Dashboard class. It creates the
' server controls that the Dashboard class fills: receivable and payable summary labels, age-wise
' literals, promise and month panels, message-sending controls and option check boxes. It also
' writes the markup and script around those controls. FrameworkInitialize drives setup: it points
' the page at a shared string resource, builds the control tree and registers two content
' templates that the master page fills into its placeholders. Each template's render delegate
' writes resource text, literal strings and child controls, picking children by position, so the
' order in which children are added must match the indexes the render methods use.
Imports CRMREPORT
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Namespace Global.ASP
    ''' <summary>
    ''' Page class that the framework creates for each request. It inherits its control fields and
    ''' click handlers from CRMREPORT.Dashboard and adds only construction and rendering.
    ''' IRequiresSessionState gives it read-write session access, and IHttpAsyncHandler lets
    ''' requests enter through BeginProcessRequest and EndProcessRequest.
    ''' </summary>
    Public Class dashboard_aspx
        Inherits Global.CRMREPORT.Dashboard
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpAsyncHandler, System.Web.IHttpHandler

        ''' <summary>
        ''' Set by the first constructor call, so the string resource and dependency list are loaded
        ''' once per application domain and reused by every later instance.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Handle to the page's embedded markup text. FrameworkInitialize passes it to the base
        ''' class so that the WriteUTF8ResourceString calls can copy slices from it.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Wrapped list of the files this page depends on, the page markup and its master page;
        ''' FrameworkInitialize registers it on each instance.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            ' Set on every instance, unlike the shared fields below, so the base page always knows
            ' its own app-relative location.
            MyBase.AppRelativeVirtualPath = "~/Dashboard.aspx"
            ' Only an instance that finds the flag unset loads the shared state; later instances
            ' skip straight to setting AsyncMode.
            If Not __initialized Then
                __stringResource = MyBase.ReadStringResource()
                ' Dim dependencies(1) declares an upper bound of 1, so the array holds two
                ' entries, at indexes 0 and 1.
                Dim dependencies(1) As String
                dependencies(0) = "~/Dashboard.aspx"
                dependencies(1) = "~/SiteMasterPage.Master"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' Marks the page as asynchronous, which the base class consults when
            ' BeginProcessRequest hands it the request.
            MyBase.AsyncMode = True
        End Sub

        ''' <summary>
        ''' Typed view of the request's profile. If the configured profile object is not a
        ''' DefaultProfile, reading this property throws InvalidCastException.
        ''' </summary>
        Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
            Get
                Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        ''' <summary>
        ''' Same pattern for the application object: it returns the current application cast to
        ''' global_asax and throws if the application is of another type.
        ''' </summary>
        Protected ReadOnly Property ApplicationInstance As global_asax
            Get
                Return CType(Me.Context.ApplicationInstance, global_asax)
            End Get
        End Property

        ''' <summary>
        ''' Builds the content for the master page's head placeholder. It adds no child controls and
        ''' installs a render delegate instead, so everything in the head comes from
        ''' __RenderContent1.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(__ctrl As Control)
            __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderContent1))
        End Sub

        ''' <summary>
        ''' Writes the head markup in pieces. Resource blocks alternate with the ClientIDs of the
        ''' hidden selected-rows field and the option check boxes, so the script can call
        ''' document.getElementById with the ids the browser actually receives. Under a master page
        ''' those ids can differ from the server IDs.
        ''' </summary>
        Private Sub __RenderContent1(__w As HtmlTextWriter, parameterContainer As Control)
            ' The second argument is an offset and the third a length into the string resource.
            ' Each offset plus its length equals the next offset (264813 + 17529 = 282342, 282342
            ' + 3341 = 285683, 285683 + 960 = 286643), so the slices are read back to back.
            ' __RenderContent2 then continues at 286643 + 625 = 287268.
            MyBase.WriteUTF8ResourceString(__w, 264813, 17529, False)
            __w.Write(hdnSelectedRows.ClientID)
            MyBase.WriteUTF8ResourceString(__w, 282342, 3341, True)
            __w.Write(hdnSelectedRows.ClientID)
            MyBase.WriteUTF8ResourceString(__w, 285683, 960, True)
            __w.Write(chkledger.ClientID)
            ' In this script text, if the ledger box is missing from the page the code returns
            ' early. Otherwise its checked state goes into enable, and the four dependant boxes
            ' (detail, product detail, tax or expense, summary) are collected below by their
            ' ClientIDs.
            __w.Write("');" & vbCrLf & vbCrLf & "            // No ""Send With Ledger"" box on the page means there is nothing to cascade from." & vbCrLf & "            if (!ledger) return;" & vbCrLf & vbCrLf & "            var enable = ledger.checked;" & vbCrLf & vbCrLf & "            var dependants = [" & vbCrLf & "                document.getElementById('")
            __w.Write(chkdetail.ClientID)
            __w.Write("')," & vbCrLf & "                document.getElementById('")
            __w.Write(chkpdetail.ClientID)
            __w.Write("')," & vbCrLf & "                document.getElementById('")
            __w.Write(chkexp.ClientID)
            __w.Write("')," & vbCrLf & "                document.getElementById('")
            __w.Write(chkviewsummary.ClientID)
            MyBase.WriteUTF8ResourceString(__w, 286643, 625, True)
        End Sub

        ''' <summary>
        ''' Creates the combined receivable total label and stores it in the inherited field so the
        ''' Dashboard class can set its text. ApplyStyleSheetSkin applies any theme skin before the
        ''' ID is set. The bill and freight label builders below follow the same steps.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControllbltotalreceivable() As Label
            Dim ctrl As New Label()
            lbltotalreceivable = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbltotalreceivable"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblbillreceivable() As Label
            Dim ctrl As New Label()
            lblbillreceivable = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblbillreceivable"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblfrieghtreceivable() As Label
            Dim ctrl As New Label()
            lblfrieghtreceivable = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblfrieghtreceivable"
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the combined receivable card: literal markup around three labels, the total
        ''' first, then the Bill and Freight split lines. Children are added in display order
        ''' because the div renders them in the order they were added.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlboth() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            both = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "card ab-sum ab-rec")
            ctrl.ID = "both"
            ' This card starts visible while its bill-only sibling onlybillingr starts hidden. A
            ' control with Visible set to False renders nothing, so its labels are absent from the
            ' browser page.
            ctrl.Visible = True
            CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                <div class=""ab-label""><span class=""ab-dot""></span>Receivable</div>" & vbCrLf & "                <div class=""ab-total"">"))
            Dim totalLabel As Label = __BuildControllbltotalreceivable()
            CType(ctrl, IParserAccessor).AddParsedSubObject(totalLabel)
            CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl("</div>" & vbCrLf & "                <div class=""ab-sub"">Customers owe you</div>" & vbCrLf & "                <div class=""ab-split"">" & vbCrLf & "                    <div class=""ab-line""><span>Bill</span>"))
            Dim billLabel As Label = __BuildControllblbillreceivable()
            CType(ctrl, IParserAccessor).AddParsedSubObject(billLabel)
            CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl("</div>" & vbCrLf & "                    <div class=""ab-line""><span>Freight</span>"))
            Dim freightLabel As Label = __BuildControllblfrieghtreceivable()
            CType(ctrl, IParserAccessor).AddParsedSubObject(freightLabel)
            CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl("</div>" & vbCrLf & "                </div>" & vbCrLf & "            "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblototal() As Label
            Dim ctrl As New Label()
            lblototal = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblototal"
            Return ctrl
        End Function

        ''' <summary>
        ''' Wraps lblototal, the only figure on the bill-only receivable card, in a div that carries
        ''' the ab-total class with no Bill or Freight lines.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControldiv2() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            div2 = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "ab-total")
            ctrl.ID = "div2"
            Dim totalLabel As Label = __BuildControllblototal()
            CType(ctrl, IParserAccessor).AddParsedSubObject(totalLabel)
            Return ctrl
        End Function

        ''' <summary>
        ''' Alternative receivable card with a single total and no Bill/Freight split; it uses the
        ''' same CSS classes as the combined card.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlonlybillingr() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            onlybillingr = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "card ab-sum ab-rec")
            ctrl.ID = "onlybillingr"
            ' Hidden by default, so neither this card nor lblototal reaches the browser unless
            ' Visible is set to True elsewhere.
            ctrl.Visible = False
            CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                <div class=""ab-label""><span class=""ab-dot""></span>Receivable</div>" & vbCrLf & "                "))
            Dim totalDiv As HtmlGenericControl = __BuildControldiv2()
            CType(ctrl, IParserAccessor).AddParsedSubObject(totalDiv)
            CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                <div class=""ab-sub"">Customers owe you</div>" & vbCrLf & "            "))
            Return ctrl
        End Function

        ''' <summary>
        ''' Placeholder inside the age-wise receivable card. The markup around it is fixed, and any
        ''' text assigned to it appears between the card heading and the card's closing div.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControldashboardreceivable() As Literal
            Dim ctrl As New Literal()
            dashboardreceivable = ctrl
            ctrl.ID = "dashboardreceivable"
            Return ctrl
        End Function

        ''' <summary>
        ''' Assembles the receivable row in display order: the combined card, the bill-only card,
        ''' then the age-wise card holding the dashboardreceivable literal. This div is the first
        ''' child of the main content, which __RenderContent2 renders as Controls(0).
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlDASHBOARDRECEIVABLE1() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            DASHBOARDRECEIVABLE1 = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "dashboard-row row1 ab-row")
            ctrl.ID = "DASHBOARDRECEIVABLE1"
            CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "            "))
            Dim bothDiv As HtmlGenericControl = __BuildControlboth()
            CType(ctrl, IParserAccessor).AddParsedSubObject(bothDiv)
            CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "            <!-- bill only companies -->" & vbCrLf & "            "))
            Dim billOnlyDiv As HtmlGenericControl = __BuildControlonlybillingr()
            CType(ctrl, IParserAccessor).AddParsedSubObject(billOnlyDiv)
            CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "            <div class=""card ab-age age-receivable"">" & vbCrLf & "                <div class=""ab-label"">Age Wise Receivable <span class=""ab-hint"">days since bill</span></div>" & vbCrLf & "                "))
            Dim ageLiteral As Literal = __BuildControldashboardreceivable()
            CType(ctrl, IParserAccessor).AddParsedSubObject(ageLiteral)
            CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "            </div>" & vbCrLf & vbCrLf & "        "))
            Return ctrl
        End Function

        ''' <summary>
        ''' Payable counterparts of the receivable labels, built the same way and stored in
        ''' inherited fields so their text can be set.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControllbltotalpayable() As Label
            Dim ctrl As New Label()
            lbltotalpayable = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbltotalpayable"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblbillpayable() As Label
            Dim ctrl As New Label()
            lblbillpayable = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblbillpayable"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblfrieghtpayable() As Label
            Dim ctrl As New Label()
            lblfrieghtpayable = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblfrieghtpayable"
            Return ctrl
        End Function

        ''' <summary>
        ''' Combined payable card, mirroring the receivable card but with the ab-pay class. It sets
        ''' no Visible value, so it keeps the default and renders.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlbothp() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            bothp = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "card ab-sum ab-pay")
            ctrl.ID = "bothp"
            CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                <div class=""ab-label""><span class=""ab-dot""></span>Payable</div>" & vbCrLf & "                <div class=""ab-total"">"))
            Dim totalLabel As Label = __BuildControllbltotalpayable()
            CType(ctrl, IParserAccessor).AddParsedSubObject(totalLabel)
            CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl("</div>" & vbCrLf & "                <div class=""ab-sub"">You owe suppliers</div>" & vbCrLf & "                <div class=""ab-split"">" & vbCrLf & "                    <div class=""ab-line""><span>Bill</span>"))
            Dim billLabel As Label = __BuildControllblbillpayable()
            CType(ctrl, IParserAccessor).AddParsedSubObject(billLabel)
            CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl("</div>" & vbCrLf & "                    <div class=""ab-line""><span>Freight</span>"))
            Dim freightLabel As Label = __BuildControllblfrieghtpayable()
            CType(ctrl, IParserAccessor).AddParsedSubObject(freightLabel)
            CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl("</div>" & vbCrLf & "                </div>" & vbCrLf & "            "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblonlybpay() As Label
            Dim ctrl As New Label()
            lblonlybpay = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblonlybpay"
            Return ctrl
        End Function

        ''' <summary>
        ''' Bill-only payable card holding lblonlybpay. It starts hidden, like onlybillingr, so its
        ''' label is not rendered by default.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlonlybillp() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            onlybillp = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "card ab-sum ab-pay")
            ctrl.ID = "onlybillp"
            ctrl.Visible = False
            CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                <div class=""ab-label""><span class=""ab-dot""></span>Payable</div>" & vbCrLf & "                <div class=""ab-total"">"))
            Dim totalLabel As Label = __BuildControllblonlybpay()
            CType(ctrl, IParserAccessor).AddParsedSubObject(totalLabel)
            CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl("</div>" & vbCrLf & "                <div class=""ab-sub"">You owe suppliers</div>" & vbCrLf & "            "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldashboardpayable() As Literal
            Dim ctrl As New Literal()
            dashboardpayable = ctrl
            ctrl.ID = "dashboardpayable"
            Return ctrl
        End Function

        ''' <summary>
        ''' Second summary row, laid out like the receivable row; __RenderContent2 renders it as
        ''' Controls(1).
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlDASHBOARDPAYABLE1() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            DASHBOARDPAYABLE1 = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "dashboard-row row2 ab-row")
            ctrl.ID = "DASHBOARDPAYABLE1"
            CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "            "))
            Dim bothDiv As HtmlGenericControl = __BuildControlbothp()
            CType(ctrl, IParserAccessor).AddParsedSubObject(bothDiv)
            CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "            <!-- bill only companies -->" & vbCrLf & "            "))
            Dim billOnlyDiv As HtmlGenericControl = __BuildControlonlybillp()
            CType(ctrl, IParserAccessor).AddParsedSubObject(billOnlyDiv)
            CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "            <div class=""card ab-age age-payable"">" & vbCrLf & "                <div class=""ab-label"">Age Wise Payable <span class=""ab-hint"">days since bill</span></div>" & vbCrLf & "                "))
            Dim ageLiteral As Literal = __BuildControldashboardpayable()
            CType(ctrl, IParserAccessor).AddParsedSubObject(ageLiteral)
            CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "            </div>" & vbCrLf & vbCrLf & "        "))
            Return ctrl
        End Function

        ''' <summary>
        ''' PassThrough writes the literal's Text to the response unchanged, so markup assigned to
        ''' it renders as HTML. It is Controls(2), placed directly under the two summary rows.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlltPromisePanel() As Literal
            Dim ctrl As New Literal()
            ltPromisePanel = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "ltPromisePanel"
            ctrl.Mode = LiteralMode.PassThrough
            Return ctrl
        End Function

        ''' <summary>
        ''' Also PassThrough. It is Controls(3), with resource slices written on both sides of it.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlltMonthData() As Literal
            Dim ctrl As New Literal()
            ltMonthData = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "ltMonthData"
            ctrl.Mode = LiteralMode.PassThrough
            Return ctrl
        End Function

        ''' <summary>
        ''' Dropdown with no items declared here; any choices are added by other code, and with none
        ''' it renders an empty select.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControldrpselectformate() As DropDownList
            Dim ctrl As New DropDownList()
            drpselectformate = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "drpselectformate"
            ctrl.CssClass = "mobile-dropdown"
            Return ctrl
        End Function

        ''' <summary>
        ''' Both date boxes start hidden, so neither renders until its Visible property is set to
        ''' True.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControltxtfromdate() As TextBox
            Dim ctrl As New TextBox()
            txtfromdate = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtfromdate"
            ctrl.Visible = False
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxttodate() As TextBox
            Dim ctrl As New TextBox()
            txttodate = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txttodate"
            ctrl.Visible = False
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As ListItem
            Return New ListItem() With {.Value = "", .Text = "📱 Select Mobile Option"}
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As ListItem
            ' Selected True makes Mobile No1 the initial choice, so a fresh page shows it rather
            ' than the placeholder.
            Return New ListItem() With {.Value = "1", .Selected = True, .Text = "Mobile No1"}
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As ListItem
            Return New ListItem() With {.Value = "2", .Text = "Mobile No2"}
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As ListItem
            Return New ListItem() With {.Value = "3", .Text = "Both"}
        End Function

        ''' <summary>
        ''' Fills drpmobile with four items in order: a placeholder with an empty value, then values
        ''' 1, 2 and 3. SelectedValue comes back empty only when the user picks the placeholder.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(__ctrl As ListItemCollection)
            Dim selectItem As ListItem = __BuildControl__control3()
            __ctrl.Add(selectItem)
            Dim mobile1Item As ListItem = __BuildControl__control4()
            __ctrl.Add(mobile1Item)
            Dim mobile2Item As ListItem = __BuildControl__control5()
            __ctrl.Add(mobile2Item)
            Dim bothItem As ListItem = __BuildControl__control6()
            __ctrl.Add(bothItem)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControldrpmobile() As DropDownList
            Dim ctrl As New DropDownList()
            drpmobile = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "drpmobile"
            ctrl.CssClass = "mobile-dropdown"
            __BuildControl__control2(ctrl.Items)
            Return ctrl
        End Function

        ''' <summary>
        ''' Hidden field whose ClientID is written twice into the head script. Whatever the browser
        ''' puts in it comes back as Value on postback.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnSelectedRows() As HiddenField
            Dim ctrl As New HiddenField()
            hdnSelectedRows = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnSelectedRows"
            Return ctrl
        End Function

        ''' <summary>
        ''' Preview button that starts disabled. OnClientClick runs GetSelectedRows first; if that
        ''' returns false, the browser cancels the submit and btnPreview_Click never runs.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnPreview() As Button
            Dim ctrl As New Button()
            btnPreview = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnPreview"
            ctrl.Text = "👁 Preview Message"
            ctrl.Enabled = False
            ctrl.CssClass = "preview-btn"
            ctrl.OnClientClick = "return GetSelectedRows();"
            ' On a freshly created button RemoveHandler has nothing to remove, and the pair leaves
            ' exactly one subscription to the inherited handler.
            RemoveHandler ctrl.Click, AddressOf MyBase.btnPreview_Click
            AddHandler ctrl.Click, AddressOf MyBase.btnPreview_Click
            Return ctrl
        End Function

        ''' <summary>
        ''' Same pattern for sending: the button starts disabled, sendWhatsapp() gates it in the
        ''' browser, and btnwhatsapp_Click handles it on the server.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnwhatsapp() As Button
            Dim ctrl As New Button()
            btnwhatsapp = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnwhatsapp"
            ctrl.Text = "📲 Send WhatsApp"
            ctrl.Enabled = False
            ctrl.CssClass = "send-btn"
            ctrl.OnClientClick = "return sendWhatsapp();"
            RemoveHandler ctrl.Click, AddressOf MyBase.btnwhatsapp_Click
            AddHandler ctrl.Click, AddressOf MyBase.btnwhatsapp_Click
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As ListItem
            Return New ListItem() With {.Value = "portrait", .Text = "Portrait"}
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As ListItem
            Return New ListItem() With {.Value = "landscape", .Text = "Landscape"}
        End Function

        ''' <summary>
        ''' Adds two orientation items and marks neither as Selected, so the DropDownList falls back
        ''' to the first one, Portrait.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control7(__ctrl As ListItemCollection)
            Dim portraitItem As ListItem = __BuildControl__control8()
            __ctrl.Add(portraitItem)
            Dim landscapeItem As ListItem = __BuildControl__control9()
            __ctrl.Add(landscapeItem)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControldrppageoriantation() As DropDownList
            Dim ctrl As New DropDownList()
            drppageoriantation = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "drppageoriantation"
            ctrl.CssClass = "mobile-dropdown"
            __BuildControl__control7(ctrl.Items)
            Return ctrl
        End Function

        ''' <summary>
        ''' The Send With Ledger box. Its onclick calls togglecheckbox() in the browser, and the
        ''' head script finds it through this control's ClientID.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlchkledger() As CheckBox
            Dim ctrl As New CheckBox()
            chkledger = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkledger"
            CType(ctrl, IAttributeAccessor).SetAttribute("onclick", "togglecheckbox();")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkdetail() As CheckBox
            Dim ctrl As New CheckBox()
            chkdetail = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkdetail"
            ctrl.Enabled = False
            ' Detail, product detail, expense and summary all start disabled, and these four are
            ' the dependants the head script collects. Only Detail gets its caption from Text,
            ' which is why the markup after it has no caption span.
            ctrl.Text = "Detail"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkpdetail() As CheckBox
            Dim ctrl As New CheckBox()
            chkpdetail = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkpdetail"
            ctrl.Enabled = False
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkexp() As CheckBox
            Dim ctrl As New CheckBox()
            chkexp = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkexp"
            ctrl.Enabled = False
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkviewsummary() As CheckBox
            Dim ctrl As New CheckBox()
            chkviewsummary = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkviewsummary"
            ctrl.Enabled = False
            Return ctrl
        End Function

        ''' <summary>
        ''' Fixed Per: caption in black text; it is Controls(17) and closes the popup options block.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControllblper() As Label
            Dim ctrl As New Label()
            lblper = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblper"
            ctrl.Text = "Per:"
            ctrl.ForeColor = System.Drawing.Color.Black
            Return ctrl
        End Function

        ''' <summary>
        ''' Empty literal placed in the popup content area as Controls(18); ltrPreview below is
        ''' Controls(19), the last child.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlltwpopup() As Literal
            Dim ctrl As New Literal()
            ltwpopup = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "ltwpopup"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlltrPreview() As Literal
            Dim ctrl As New Literal()
            ltrPreview = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "ltrPreview"
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the main content: twenty top-level children added in a fixed order, then a render
        ''' delegate. __RenderContent2 renders them by index: 0 receivable row, 1 payable row, 2
        ''' promise panel, 3 month data, 4 format list, 5 and 6 date boxes, 7 mobile list, 8 hidden
        ''' field, 9 and 10 buttons, 11 orientation list, 12 to 16 check boxes, 17 Per label, 18 and
        ''' 19 literals. Inserting or reordering a child here shifts every later index.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(__ctrl As Control)
            Dim receivableRow As HtmlGenericControl = __BuildControlDASHBOARDRECEIVABLE1()
            CType(__ctrl, IParserAccessor).AddParsedSubObject(receivableRow)
            Dim payableRow As HtmlGenericControl = __BuildControlDASHBOARDPAYABLE1()
            CType(__ctrl, IParserAccessor).AddParsedSubObject(payableRow)
            Dim promisePanel As Literal = __BuildControlltPromisePanel()
            CType(__ctrl, IParserAccessor).AddParsedSubObject(promisePanel)
            Dim monthData As Literal = __BuildControlltMonthData()
            CType(__ctrl, IParserAccessor).AddParsedSubObject(monthData)
            Dim formatList As DropDownList = __BuildControldrpselectformate()
            CType(__ctrl, IParserAccessor).AddParsedSubObject(formatList)
            Dim fromDateBox As TextBox = __BuildControltxtfromdate()
            CType(__ctrl, IParserAccessor).AddParsedSubObject(fromDateBox)
            Dim toDateBox As TextBox = __BuildControltxttodate()
            CType(__ctrl, IParserAccessor).AddParsedSubObject(toDateBox)
            Dim mobileList As DropDownList = __BuildControldrpmobile()
            CType(__ctrl, IParserAccessor).AddParsedSubObject(mobileList)
            Dim selectedRowsField As HiddenField = __BuildControlhdnSelectedRows()
            CType(__ctrl, IParserAccessor).AddParsedSubObject(selectedRowsField)
            Dim previewButton As Button = __BuildControlbtnPreview()
            CType(__ctrl, IParserAccessor).AddParsedSubObject(previewButton)
            Dim whatsappButton As Button = __BuildControlbtnwhatsapp()
            CType(__ctrl, IParserAccessor).AddParsedSubObject(whatsappButton)
            Dim orientationList As DropDownList = __BuildControldrppageoriantation()
            CType(__ctrl, IParserAccessor).AddParsedSubObject(orientationList)
            Dim ledgerCheck As CheckBox = __BuildControlchkledger()
            CType(__ctrl, IParserAccessor).AddParsedSubObject(ledgerCheck)
            Dim detailCheck As CheckBox = __BuildControlchkdetail()
            CType(__ctrl, IParserAccessor).AddParsedSubObject(detailCheck)
            Dim productDetailCheck As CheckBox = __BuildControlchkpdetail()
            CType(__ctrl, IParserAccessor).AddParsedSubObject(productDetailCheck)
            Dim expenseCheck As CheckBox = __BuildControlchkexp()
            CType(__ctrl, IParserAccessor).AddParsedSubObject(expenseCheck)
            Dim summaryCheck As CheckBox = __BuildControlchkviewsummary()
            CType(__ctrl, IParserAccessor).AddParsedSubObject(summaryCheck)
            Dim perLabel As Label = __BuildControllblper()
            CType(__ctrl, IParserAccessor).AddParsedSubObject(perLabel)
            Dim popupLiteral As Literal = __BuildControlltwpopup()
            CType(__ctrl, IParserAccessor).AddParsedSubObject(popupLiteral)
            Dim previewLiteral As Literal = __BuildControlltrPreview()
            CType(__ctrl, IParserAccessor).AddParsedSubObject(previewLiteral)
            ' The delegate replaces the default rendering of children, so each child appears only
            ' where __RenderContent2 calls RenderControl on it.
            __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderContent2))
        End Sub

        ''' <summary>
        ''' Writes the main content by mixing resource slices and literal markup with each child,
        ''' picked by index. The resource offsets continue from the head section: 287268 + 368 =
        ''' 287636, and so on up to 308500.
        ''' </summary>
        Private Sub __RenderContent2(__w As HtmlTextWriter, parameterContainer As Control)
            MyBase.WriteUTF8ResourceString(__w, 287268, 368, False)
            ' Index 0 must be the receivable row, the first child added in __BuildControlContent2;
            ' a mismatch renders the wrong control in this spot.
            parameterContainer.Controls(0).RenderControl(__w)
            __w.Write(vbCrLf & vbCrLf & "        <!-- 🔹 ROW 2 -->" & vbCrLf & "        ")
            parameterContainer.Controls(1).RenderControl(__w)
            __w.Write(vbCrLf & vbCrLf & "        <!-- 🔹 Promise to pay follow-up, right under Receivable / Payable. Built in Dashboard.Extras.cs. -->" & vbCrLf & "        ")
            parameterContainer.Controls(2).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 287636, 1602, False)
            parameterContainer.Controls(3).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 289238, 362, False)
            parameterContainer.Controls(4).RenderControl(__w)
            __w.Write(vbCrLf & vbCrLf & vbCrLf & vbCrLf & "            ")
            parameterContainer.Controls(5).RenderControl(__w)
            __w.Write(vbCrLf & vbCrLf & "            ")
            parameterContainer.Controls(6).RenderControl(__w)
            __w.Write(vbCrLf & "            ")
            parameterContainer.Controls(7).RenderControl(__w)
            __w.Write(vbCrLf & "            ")
            parameterContainer.Controls(8).RenderControl(__w)
            __w.Write(vbCrLf & "            ")
            parameterContainer.Controls(9).RenderControl(__w)
            __w.Write(vbCrLf & vbCrLf & "            ")
            parameterContainer.Controls(10).RenderControl(__w)
            ' Closes the block holding the sending controls and opens the popup options, where the
            ' orientation list (11) and the ledger box (12) follow.
            __w.Write(vbCrLf & "        </div>" & vbCrLf & "        <div class=""popup-options"">" & vbCrLf & "                                ")
            parameterContainer.Controls(11).RenderControl(__w)
            __w.Write(vbCrLf & "            <label>" & vbCrLf & "                ")
            parameterContainer.Controls(12).RenderControl(__w)
            __w.Write(vbCrLf & "                <span>Send With Ledger</span>" & vbCrLf & "            </label>" & vbCrLf & vbCrLf & "            <label>" & vbCrLf & "                ")
            parameterContainer.Controls(13).RenderControl(__w)
            ' No caption span follows chkdetail because that check box renders its own Detail
            ' text.
            __w.Write(vbCrLf & "                " & vbCrLf & "            </label>" & vbCrLf & vbCrLf & "            <label>" & vbCrLf & "                ")
            parameterContainer.Controls(14).RenderControl(__w)
            __w.Write(vbCrLf & "                <span>Product Detail</span>" & vbCrLf & "            </label>" & vbCrLf & vbCrLf & "            <label>" & vbCrLf & "                ")
            parameterContainer.Controls(15).RenderControl(__w)
            __w.Write(vbCrLf & "                <span>Tax / Expense</span>" & vbCrLf & "            </label>" & vbCrLf & vbCrLf & "            <label>" & vbCrLf & "                ")
            parameterContainer.Controls(16).RenderControl(__w)
            __w.Write(vbCrLf & "                <span>Summary</span>" & vbCrLf & "            </label>" & vbCrLf & "            ")
            parameterContainer.Controls(17).RenderControl(__w)
            __w.Write(vbCrLf & "        </div>" & vbCrLf & "        <div class=""popup-content"">" & vbCrLf & "            ")
            parameterContainer.Controls(18).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 289600, 326, False)
            parameterContainer.Controls(19).RenderControl(__w)
            ' The script slice starting at 289926 is followed by the ClientIDs of the summary
            ' labels, and the script reads the rendered figures from those labels into variables.
            MyBase.WriteUTF8ResourceString(__w, 289926, 18574, False)
            __w.Write(lblfrieghtreceivable.ClientID)
            ' recFreight and recBill each pass 0 as the second argument to firstValue. recTotal
            ' passes the combined total, then the bill-only total, then recFreight + recBill. With
            ' the default visibility lbltotalreceivable is rendered and lblototal is not, so both
            ' ids are supplied and the script can cover whichever card is shown.
            __w.Write("'), 0);" & vbCrLf & "                var recBill = firstValue(labelValue('")
            __w.Write(lblbillreceivable.ClientID)
            __w.Write("'), 0);" & vbCrLf & "                var recTotal = firstValue(labelValue('")
            __w.Write(lbltotalreceivable.ClientID)
            __w.Write("')," & vbCrLf & "                                          labelValue('")
            __w.Write(lblototal.ClientID)
            ' Payable figures follow the same order: the combined total lbltotalpayable, then the
            ' bill-only lblonlybpay, with the last argument inside the closing resource slice.
            __w.Write("')," & vbCrLf & "                                          recFreight + recBill);" & vbCrLf & vbCrLf & "                var payFreight = firstValue(labelValue('")
            __w.Write(lblfrieghtpayable.ClientID)
            __w.Write("'), 0);" & vbCrLf & "                var payBill = firstValue(labelValue('")
            __w.Write(lblbillpayable.ClientID)
            __w.Write("'), 0);" & vbCrLf & "                var payTotal = firstValue(labelValue('")
            __w.Write(lbltotalpayable.ClientID)
            __w.Write("')," & vbCrLf & "                                          labelValue('")
            __w.Write(lblonlybpay.ClientID)
            ' Final slice, offset 308500 with length 6710, which ends the main content.
            MyBase.WriteUTF8ResourceString(__w, 308500, 6710, False)
        End Sub

        ''' <summary>
        ''' Runs from FrameworkInitialize before any page event. That is early enough to set
        ''' MasterPageFile, which ASP.NET accepts only up to PreInit.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(__ctrl As dashboard_aspx)
            __ctrl.Title = "UGHARANI MITRA-Dash Board"
            __ctrl.MasterPageFile = "~/SiteMasterPage.Master"
            ' Called before either content template is registered, so culture settings made in
            ' InitializeCulture are in place before any content control is built.
            Me.InitializeCulture()
            ' The keys head and ContentPlaceHolder1 must match ContentPlaceHolder IDs in
            ' SiteMasterPage.Master. The templates are only registered here and are built when the
            ' master page instantiates them.
            MyBase.AddContentTemplate("head", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("ContentPlaceHolder1", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
            ' Whitespace literals that sit between the page's content blocks in the markup.
            CType(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
            CType(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            MyBase.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 1380928817
        End Function

        <DebuggerNonUserCode()>
        Public Overridable Function BeginProcessRequest(context As System.Web.HttpContext, cb As System.AsyncCallback, data As Object) As System.IAsyncResult Implements System.Web.IHttpAsyncHandler.BeginProcessRequest
            Return MyBase.AsyncPageBeginProcessRequest(context, cb, data)
        End Function

        <DebuggerNonUserCode()>
        Public Overridable Sub EndProcessRequest(ar As System.IAsyncResult) Implements System.Web.IHttpAsyncHandler.EndProcessRequest
            MyBase.AsyncPageEndProcessRequest(ar)
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
