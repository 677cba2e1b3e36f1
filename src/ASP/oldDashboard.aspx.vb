' Builds and serves a dashboard page that sits inside a master page and fills two of its
' placeholders. The head placeholder is written straight to the output by a render delegate, which
' splices the client ids of server controls into script text. The body placeholder is assembled as
' a control tree. That tree holds receivable and payable rows of labels and literals, a block of
' dropdowns and hidden date boxes, preview and send buttons, a group of option check boxes, and
' popup literals. Each builder stores its control in an inherited field before returning it, so
' the code-behind can fill those controls later. A string resource and file dependencies are
' shared across instances, loaded once, and must be wired in before the tree is built.
Imports CRMREPORT
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Namespace Global.ASP
''' <summary>
''' Extends the code-behind class, so every field assigned below (labels, buttons, check boxes) is
''' declared there. It also picks up the btnPreview_Click and btnwhatsapp_Click handlers from there.
''' IRequiresSessionState gives the request read-write session access, and IHttpAsyncHandler lets
''' the runtime drive it through the begin/end pair near the end of the class.
''' </summary>
Public Class olddashboard_aspx
    Inherits CRMREPORT.oldDashboard
    Implements System.Web.SessionState.IRequiresSessionState, IHttpAsyncHandler, IHttpHandler

    ''' <summary>
    ''' Shared by every instance in the AppDomain. It turns true after the first constructor run, so
    ''' the resource read and dependency wrapping happen once rather than per request.
    ''' </summary>
    Private Shared __initialized As Boolean
    ''' <summary>
    ''' Holds the page's stored string data. Every CreateResourceBasedLiteralControl and
    ''' WriteUTF8ResourceString call reads spans from it by offset and length once
    ''' FrameworkInitialize has pointed the page at it.
    ''' </summary>
    Private Shared __stringResource As Object
    ''' <summary>
    ''' Holds the wrapped dependency list for the page file and its master. It is re-attached to
    ''' each instance so a change to either file invalidates the compiled page.
    ''' </summary>
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        ' Set on every instance, before the first-time block, because ReadStringResource and later
        ' path resolution work from the page's own virtual path.
        MyBase.AppRelativeVirtualPath = "~/oldDashboard.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            ' New String(1) gives indexes 0 and 1, which is exactly the two files named below.
            Dim dependencies As String() = New String(1) {}
            dependencies(0) = "~/oldDashboard.aspx"
            dependencies(1) = "~/SiteMasterPage.Master"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
        ' Routes each request through the asynchronous begin/end pipeline rather than a single
        ' blocking call, so page work can register async tasks.
        MyBase.AsyncMode = True
    End Sub

    ''' <summary>
    ''' Typed view of the request profile. CType throws InvalidCastException if the configured
    ''' profile object is not a DefaultProfile.
    ''' </summary>
    Protected Shadows ReadOnly Property Profile As System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    ''' <summary>
    ''' Typed view of the running application object. The cast fails if the application instance is
    ''' not global_asax.
    ''' </summary>
    Protected Shadows ReadOnly Property ApplicationInstance As global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, global_asax)
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(__ctrl As Control)
        ' Content1 gets no child controls. Its markup is written at render time by the delegate,
        ' so the ClientID values it embeds are read only after the whole tree exists.
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderContent1))
    End Sub

    ''' <summary>
    ''' Writes the head placeholder's markup as alternating stored spans and client ids. The spans
    ''' are laid end to end: 247129+7869=254998 and 254998+3341=258339, for example, so each offset
    ''' is the previous offset plus its length. ClientID is needed because controls inside the body
    ''' placeholder render with prefixed ids, so a hard-coded id would not match.
    ''' </summary>
    Private Sub __RenderContent1(__w As HtmlTextWriter, parameterContainer As Control)
        MyBase.WriteUTF8ResourceString(__w, 247129, 7869, True)
        ' The hidden field's client id is written twice, at two separate places in the script, so
        ' the script can look up that field by its rendered id.
        __w.Write(hdnSelectedRows.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 254998, 3341, True)
        __w.Write(hdnSelectedRows.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 258339, 960, True)
        ' Starts the script block that cascades the ledger check box to the four boxes below it.
        ' Script text like this must keep the exact id order that __BuildControlContent2 builds
        ' the check boxes with only if it refers to them by position.
        __w.Write(chkledger.ClientID)
        ' If the ledger box is absent the function returns early. Otherwise its checked state
        ' becomes the enable flag for the dependants array, which is filled from the four client
        ' ids written next.
        __w.Write("');" & vbCrLf & vbCrLf & "            // No ""Send With Ledger"" box on the page means there is nothing to cascade from." & vbCrLf & "            if (!ledger) return;" & vbCrLf & vbCrLf & "            var enable = ledger.checked;" & vbCrLf & vbCrLf & "            var dependants = [" & vbCrLf & "                document.getElementById('")
        __w.Write(chkdetail.ClientID)
        __w.Write("')," & vbCrLf & "                document.getElementById('")
        __w.Write(chkpdetail.ClientID)
        __w.Write("')," & vbCrLf & "                document.getElementById('")
        __w.Write(chkexp.ClientID)
        __w.Write("')," & vbCrLf & "                document.getElementById('")
        __w.Write(chkviewsummary.ClientID)
        ' Closes the script with the final stored span. Its offset 259299 equals 258339+960,
        ' continuing the end-to-end layout.
        MyBase.WriteUTF8ResourceString(__w, 259299, 625, True)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControllblfrieghtreceivable() As Label
        Dim label As New Label()
        lblfrieghtreceivable = label
        ' Applies the page's stylesheet-theme skin before ID and any explicit properties are set,
        ' so values set after this call override the skin.
        label.ApplyStyleSheetSkin(Me)
        label.ID = "lblfrieghtreceivable"
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblbillreceivable() As Label
        Dim label As New Label()
        lblbillreceivable = label
        label.ApplyStyleSheetSkin(Me)
        label.ID = "lblbillreceivable"
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllbltotalreceivable() As Label
        Dim label As New Label()
        lbltotalreceivable = label
        label.ApplyStyleSheetSkin(Me)
        label.ID = "lbltotalreceivable"
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlboth() As HtmlGenericControl
        ' Wraps the three receivable labels (freight, bill, total) in a card. The stored spans
        ' between them supply the surrounding markup.
        Dim div As New HtmlGenericControl("div")
        both = div
        DirectCast(div, IAttributeAccessor).SetAttribute("class", "card receivable")
        div.ID = "both"
        ' Visible is set explicitly here, unlike the payable card, so this card renders unless
        ' something sets it false before render.
        div.Visible = True
        Dim parser As IParserAccessor = div
        ' Offsets chain through the card: 259924+308=260232 and 260232+258=260490. Each label sits
        ' at a fixed spot between two spans.
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(259924, 308, True))
        Dim freightLabel As Label = __BuildControllblfrieghtreceivable()
        parser.AddParsedSubObject(freightLabel)
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(260232, 258, True))
        Dim billLabel As Label = __BuildControllblbillreceivable()
        parser.AddParsedSubObject(billLabel)
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(260490, 304, True))
        Dim totalLabel As Label = __BuildControllbltotalreceivable()
        parser.AddParsedSubObject(totalLabel)
        ' Closes the three nested divs opened inside the stored spans. Changing the spans without
        ' this literal would leave the markup unbalanced.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </div>" & vbCrLf & "                    </div>" & vbCrLf & "                </div>" & vbCrLf & "            "))
        Return div
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblototal() As Label
        Dim label As New Label()
        lblototal = label
        label.ApplyStyleSheetSkin(Me)
        label.ID = "lblototal"
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControldiv2() As HtmlGenericControl
        Dim div As New HtmlGenericControl("div")
        div2 = div
        DirectCast(div, IAttributeAccessor).SetAttribute("class", "rrow1")
        div.ID = "div2"
        Dim parser As IParserAccessor = div
        ' Wraps lblototal in a centred cell inside the rrow1 row.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                        <div class=""r1cl2"" style=""align-content: center"">" & vbCrLf & vbCrLf & "                            "))
        Dim totalLabel As Label = __BuildControllblototal()
        parser.AddParsedSubObject(totalLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </div>" & vbCrLf & "                    "))
        Return div
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlonlybillingr() As HtmlGenericControl
        Dim div As New HtmlGenericControl("div")
        onlybillingr = div
        DirectCast(div, IAttributeAccessor).SetAttribute("class", "card receivable")
        div.ID = "onlybillingr"
        ' Starts hidden, so neither it nor lblototal renders unless Visible is set true before
        ' render.
        div.Visible = False
        Dim parser As IParserAccessor = div
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                <div class=""card-value"">" & vbCrLf & "                    <div class=""card-title1"">Receivable</div>" & vbCrLf & vbCrLf & "                    "))
        Dim rowDiv As HtmlGenericControl = __BuildControldiv2()
        parser.AddParsedSubObject(rowDiv)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & vbCrLf & "                </div>" & vbCrLf & "            "))
        Return div
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControldashboardreceivable() As Literal
        Dim literal As New Literal()
        dashboardreceivable = literal
        literal.ID = "dashboardreceivable"
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlDASHBOARDRECEIVABLE1() As HtmlGenericControl
        Dim div As New HtmlGenericControl("div")
        DASHBOARDRECEIVABLE1 = div
        ' TemplateControl ties the div to this page, so relative paths and resource lookups inside
        ' it resolve against the page.
        div.TemplateControl = Me
        DirectCast(div, IAttributeAccessor).SetAttribute("class", "dashboard-row row1")
        div.ID = "DASHBOARDRECEIVABLE1"
        Dim parser As IParserAccessor = div
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "            "))
        Dim bothDiv As HtmlGenericControl = __BuildControlboth()
        parser.AddParsedSubObject(bothDiv)
        ' The bothDiv/billingDiv pair sit side by side in the row. Which one shows depends only on
        ' their Visible flags.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <!-- only white -->" & vbCrLf & "            "))
        Dim billingDiv As HtmlGenericControl = __BuildControlonlybillingr()
        parser.AddParsedSubObject(billingDiv)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <div class=""card age-receivable"">" & vbCrLf & "                <div class=""card-title1"">Age Wise Receivable</div>" & vbCrLf & "                "))
        ' A Literal renders its Text verbatim by default, so whatever markup is assigned to
        ' dashboardreceivable becomes the body of the age-wise card.
        Dim ageLiteral As Literal = __BuildControldashboardreceivable()
        parser.AddParsedSubObject(ageLiteral)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </div>" & vbCrLf & vbCrLf & "        "))
        Return div
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblfrieghtpayable() As Label
        Dim label As New Label()
        lblfrieghtpayable = label
        label.ApplyStyleSheetSkin(Me)
        label.ID = "lblfrieghtpayable"
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblbillpayable() As Label
        Dim label As New Label()
        lblbillpayable = label
        label.ApplyStyleSheetSkin(Me)
        label.ID = "lblbillpayable"
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllbltotalpayable() As Label
        Dim label As New Label()
        lbltotalpayable = label
        label.ApplyStyleSheetSkin(Me)
        label.ID = "lbltotalpayable"
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbothp() As HtmlGenericControl
        Dim div As New HtmlGenericControl("div")
        bothp = div
        ' No Visible assignment here, so it keeps the default and renders.
        DirectCast(div, IAttributeAccessor).SetAttribute("class", "card payable")
        div.ID = "bothp"
        Dim parser As IParserAccessor = div
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(260794, 299, True))
        Dim freightLabel As Label = __BuildControllblfrieghtpayable()
        parser.AddParsedSubObject(freightLabel)
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(261093, 258, True))
        Dim billLabel As Label = __BuildControllblbillpayable()
        parser.AddParsedSubObject(billLabel)
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(261351, 299, True))
        Dim totalLabel As Label = __BuildControllbltotalpayable()
        parser.AddParsedSubObject(totalLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </div>" & vbCrLf & "                    </div>" & vbCrLf & "                </div>" & vbCrLf & "            "))
        Return div
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblonlybpay() As Label
        Dim label As New Label()
        lblonlybpay = label
        label.ApplyStyleSheetSkin(Me)
        label.ID = "lblonlybpay"
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlonlybillp() As HtmlGenericControl
        Dim div As New HtmlGenericControl("div")
        onlybillp = div
        DirectCast(div, IAttributeAccessor).SetAttribute("class", "card receivable")
        div.ID = "onlybillp"
        div.Visible = False
        Dim parser As IParserAccessor = div
        ' Span 261650 follows 261351+299, the last span of the three-label payable card.
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(261650, 259, True))
        Dim payLabel As Label = __BuildControllblonlybpay()
        parser.AddParsedSubObject(payLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </div>" & vbCrLf & "                    </div>" & vbCrLf & vbCrLf & vbCrLf & "                </div>" & vbCrLf & "            "))
        Return div
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControldashboardpayable() As Literal
        Dim literal As New Literal()
        dashboardpayable = literal
        literal.ID = "dashboardpayable"
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlDASHBOARDPAYABLE1() As HtmlGenericControl
        Dim div As New HtmlGenericControl("div")
        DASHBOARDPAYABLE1 = div
        div.TemplateControl = Me
        DirectCast(div, IAttributeAccessor).SetAttribute("class", "dashboard-row row2")
        div.ID = "DASHBOARDPAYABLE1"
        Dim parser As IParserAccessor = div
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "            "))
        Dim bothDiv As HtmlGenericControl = __BuildControlbothp()
        parser.AddParsedSubObject(bothDiv)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        Dim billingDiv As HtmlGenericControl = __BuildControlonlybillp()
        parser.AddParsedSubObject(billingDiv)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <div class=""card age-payable"">" & vbCrLf & "                <div class=""card-title1"">Age Wise Payable</div>" & vbCrLf & "                "))
        Dim ageLiteral As Literal = __BuildControldashboardpayable()
        parser.AddParsedSubObject(ageLiteral)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </div>" & vbCrLf & vbCrLf & "        "))
        Return div
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControldrpselectformate() As DropDownList
        Dim list As New DropDownList()
        drpselectformate = list
        list.TemplateControl = Me
        list.ApplyStyleSheetSkin(Me)
        list.ID = "drpselectformate"
        list.CssClass = "mobile-dropdown"
        Return list
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtfromdate() As TextBox
        Dim textBox As New TextBox()
        txtfromdate = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtfromdate"
        ' Invisible controls emit no HTML, so no date input reaches the browser. The boxes still
        ' take part in the server lifecycle and can be shown by setting Visible.
        textBox.Visible = False
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxttodate() As TextBox
        Dim textBox As New TextBox()
        txttodate = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txttodate"
        textBox.Visible = False
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As ListItem
        ' The empty Value marks the prompt item. A posted empty SelectedValue means no mobile
        ' option was chosen, while choosing Both posts "3".
        Return New ListItem() With {.Value = "", .Text = "📱 Select Mobile Option"}
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As ListItem
        Return New ListItem() With {.Value = "1", .Text = "Mobile No1"}
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As ListItem
        Return New ListItem() With {.Value = "2", .Text = "Mobile No2"}
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As ListItem
        Return New ListItem() With {.Value = "3", .Text = "Both"}
    End Function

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
        Dim list As New DropDownList()
        drpmobile = list
        list.TemplateControl = Me
        list.ApplyStyleSheetSkin(Me)
        list.ID = "drpmobile"
        list.CssClass = "mobile-dropdown"
        ' Items are added at build time. On postback the posted selection is matched against these
        ' same values.
        __BuildControl__control2(list.Items)
        Return list
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnSelectedRows() As HiddenField
        Dim hidden As New HiddenField()
        hdnSelectedRows = hidden
        hidden.TemplateControl = Me
        ' A hidden input whose rendered id is spliced twice into the head script. It carries
        ' client-side values back to the server on postback.
        hidden.ID = "hdnSelectedRows"
        Return hidden
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnPreview() As Button
        Dim button As New Button()
        btnPreview = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnPreview"
        button.Text = "👁 Preview Message"
        ' Renders with the disabled attribute. Browsers won't submit a click from a disabled
        ' button while it stays that way.
        button.Enabled = False
        button.CssClass = "preview-btn"
        ' The client function runs first. If it returns false, the browser cancels the submit and
        ' the server Click handler is never reached.
        button.OnClientClick = "return GetSelectedRows();"
        ' Removing before adding leaves exactly one subscription on this instance. Removing a
        ' handler that was never added does nothing, so the first call is harmless.
        RemoveHandler button.Click, AddressOf MyBase.btnPreview_Click
        AddHandler button.Click, AddressOf MyBase.btnPreview_Click
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnwhatsapp() As Button
        Dim button As New Button()
        btnwhatsapp = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnwhatsapp"
        button.Text = "📲 Send WhatsApp"
        button.Enabled = False
        button.CssClass = "send-btn"
        ' Same client-first gate as the preview button: sendWhatsapp must return true for the
        ' postback and btnwhatsapp_Click to happen.
        button.OnClientClick = "return sendWhatsapp();"
        RemoveHandler button.Click, AddressOf MyBase.btnwhatsapp_Click
        AddHandler button.Click, AddressOf MyBase.btnwhatsapp_Click
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkledger() As CheckBox
        Dim check As New CheckBox()
        chkledger = check
        check.TemplateControl = Me
        check.ApplyStyleSheetSkin(Me)
        check.ID = "chkledger"
        ' Clicking the box runs togglecheckbox, the head-script function that reads this box's
        ' checked state and applies it to the four dependent boxes.
        DirectCast(check, IAttributeAccessor).SetAttribute("onclick", "togglecheckbox();")
        Return check
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkdetail() As CheckBox
        Dim check As New CheckBox()
        chkdetail = check
        check.TemplateControl = Me
        check.ApplyStyleSheetSkin(Me)
        check.ID = "chkdetail"
        ' Starts disabled. Browsers don't post disabled inputs, so while it stays disabled its
        ' state never reaches the server.
        check.Enabled = False
        check.Text = "Detail"
        Return check
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkpdetail() As CheckBox
        Dim check As New CheckBox()
        chkpdetail = check
        check.TemplateControl = Me
        check.ApplyStyleSheetSkin(Me)
        check.ID = "chkpdetail"
        check.Enabled = False
        Return check
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkexp() As CheckBox
        Dim check As New CheckBox()
        chkexp = check
        check.TemplateControl = Me
        check.ApplyStyleSheetSkin(Me)
        check.ID = "chkexp"
        check.Enabled = False
        Return check
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkviewsummary() As CheckBox
        Dim check As New CheckBox()
        chkviewsummary = check
        check.TemplateControl = Me
        check.ApplyStyleSheetSkin(Me)
        check.ID = "chkviewsummary"
        check.Enabled = False
        Return check
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblper() As Label
        Dim label As New Label()
        lblper = label
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "lblper"
        label.Text = "Per:"
        ' Text and ForeColor are set after the skin is applied, so they win over any skin values
        ' for this label.
        label.ForeColor = System.Drawing.Color.Black
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlltwpopup() As Literal
        Dim literal As New Literal()
        ltwpopup = literal
        literal.TemplateControl = Me
        literal.ID = "ltwpopup"
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlltrPreview() As Literal
        Dim literal As New Literal()
        ltrPreview = literal
        literal.TemplateControl = Me
        literal.ID = "ltrPreview"
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(__ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div id=""ledgerContainer"" style=""overflow-y: auto; height: 58vh;"">" & vbCrLf & "        <h2>📊 Dashboard</h2>" & vbCrLf & vbCrLf & "        <!-- 🔹 RECEIVABLE GROUP -->" & vbCrLf & "        "))
        Dim receivableRow As HtmlGenericControl = __BuildControlDASHBOARDRECEIVABLE1()
        parser.AddParsedSubObject(receivableRow)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "        <!-- 🔹 ROW 2 -->" & vbCrLf & "        "))
        Dim payableRow As HtmlGenericControl = __BuildControlDASHBOARDPAYABLE1()
        parser.AddParsedSubObject(payableRow)
        ' Passes False as the ASCII-only flag, so the reader treats this span as possibly holding
        ' non-ASCII text. Its offset 261909 follows 261650+259.
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(261909, 362, False))
        Dim formatList As DropDownList = __BuildControldrpselectformate()
        parser.AddParsedSubObject(formatList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & vbCrLf & vbCrLf & "            "))
        Dim fromDate As TextBox = __BuildControltxtfromdate()
        parser.AddParsedSubObject(fromDate)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "            "))
        Dim toDate As TextBox = __BuildControltxttodate()
        parser.AddParsedSubObject(toDate)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        Dim mobileList As DropDownList = __BuildControldrpmobile()
        parser.AddParsedSubObject(mobileList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        Dim selectedRows As HiddenField = __BuildControlhdnSelectedRows()
        parser.AddParsedSubObject(selectedRows)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        Dim previewButton As Button = __BuildControlbtnPreview()
        parser.AddParsedSubObject(previewButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "            "))
        Dim whatsappButton As Button = __BuildControlbtnwhatsapp()
        parser.AddParsedSubObject(whatsappButton)
        ' Closes the strip that held the dropdowns and buttons, then opens the popup-options group
        ' for the check boxes.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "        <div class=""popup-options"">" & vbCrLf & "            <label>" & vbCrLf & "                "))
        Dim ledgerCheck As CheckBox = __BuildControlchkledger()
        parser.AddParsedSubObject(ledgerCheck)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <span>Send With Ledger</span>" & vbCrLf & "            </label>" & vbCrLf & vbCrLf & "            <label>" & vbCrLf & "                "))
        ' The dependent boxes are built in the same order as the client ids in the head script:
        ' detail, product detail, tax/expense, summary.
        Dim detailCheck As CheckBox = __BuildControlchkdetail()
        parser.AddParsedSubObject(detailCheck)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                " & vbCrLf & "            </label>" & vbCrLf & vbCrLf & "            <label>" & vbCrLf & "                "))
        Dim productDetailCheck As CheckBox = __BuildControlchkpdetail()
        parser.AddParsedSubObject(productDetailCheck)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <span>Product Detail</span>" & vbCrLf & "            </label>" & vbCrLf & vbCrLf & "            <label>" & vbCrLf & "                "))
        Dim expenseCheck As CheckBox = __BuildControlchkexp()
        parser.AddParsedSubObject(expenseCheck)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <span>Tax / Expense</span>" & vbCrLf & "            </label>" & vbCrLf & vbCrLf & "            <label>" & vbCrLf & "                "))
        Dim summaryCheck As CheckBox = __BuildControlchkviewsummary()
        parser.AddParsedSubObject(summaryCheck)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <span>Summary</span>" & vbCrLf & "            </label>" & vbCrLf & "            "))
        Dim perLabel As Label = __BuildControllblper()
        parser.AddParsedSubObject(perLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "        <div class=""popup-content"">" & vbCrLf & "            "))
        Dim popupLiteral As Literal = __BuildControlltwpopup()
        parser.AddParsedSubObject(popupLiteral)
        ' Sits between the popup literal and the preview literal. Offset 262271 equals 261909+362,
        ' continuing the end-to-end layout.
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(262271, 326, False))
        Dim previewLiteral As Literal = __BuildControlltrPreview()
        parser.AddParsedSubObject(previewLiteral)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & vbCrLf & "    </div>" & vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(__ctrl As olddashboard_aspx)
        __ctrl.Title = "UGHARANI MITRA-Dash Board"
        __ctrl.MasterPageFile = "~/SiteMasterPage.Master"
        ' Runs culture setup before the templates are registered, so controls built inside them
        ' see the request's culture.
        Me.InitializeCulture()
        ' The keys "head" and "ContentPlaceHolder1" must match ContentPlaceHolder ids in the
        ' master. A key with no matching placeholder makes the master page raise an error.
        MyBase.AddContentTemplate("head", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("ContentPlaceHolder1", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
        ' Only whitespace is added at the top level, since a content page may hold nothing outside
        ' its content templates except whitespace.
        DirectCast(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
        DirectCast(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
        ' Turns on lazy request validation. Reading Form, QueryString or Cookies later throws
        ' HttpRequestValidationException if a value looks like markup.
        MyBase.Request.ValidateInput()
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return 230267829
    End Function

    <DebuggerNonUserCode()>
    Public Overridable Function BeginProcessRequest(context As HttpContext, cb As AsyncCallback, data As Object) As IAsyncResult Implements IHttpAsyncHandler.BeginProcessRequest
        Return MyBase.AsyncPageBeginProcessRequest(context, cb, data)
    End Function

    <DebuggerNonUserCode()>
    Public Overridable Sub EndProcessRequest(ar As IAsyncResult) Implements IHttpAsyncHandler.EndProcessRequest
        MyBase.AsyncPageEndProcessRequest(ar)
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(context As HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
