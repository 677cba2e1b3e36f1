' Builds and runs the receivable report page as an HTTP handler. It creates each server control of
' the page, sets its properties, wires its events to handlers in the RECEIVABLE base class, and
' places the controls into the master page's two content regions. FrameworkInitialize starts the
' work: it points the page at a shared string resource and calls __BuildControlTree, which
' registers builders for the "head" and "ContentPlaceHolder1" regions. Those builders run later
' and call one __BuildControl method per control, in markup order. The head region is written by
' __RenderContent1, which splices run-time ClientIDs into client script. Shared fields hold the
' string resource and file dependencies once per application domain.
Imports CRMREPORT
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Namespace Global.ASP

    ''' <summary>
    ''' Page class for ~/RECEIVABLE.aspx. The interfaces let it use session state and be served
    ''' either synchronously through ProcessRequest or asynchronously through BeginProcessRequest
    ''' and EndProcessRequest. Control fields such as txtDate and chkparty are not declared here, so
    ''' they come from the inherited RECEIVABLE class, and each builder below stores its new control
    ''' into the matching inherited field before returning it.
    ''' </summary>
    Public Class receivable_aspx
        Inherits Global.CRMREPORT.RECEIVABLE
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpAsyncHandler, System.Web.IHttpHandler

        ''' <summary>
        ''' Set by the first constructor run in the application domain. It guards the one-time
        ''' loading of the two shared fields below, so later page instances skip that work and reuse
        ''' the stored values.
        ''' </summary>
        Private Shared __initialized As Boolean

        ''' <summary>
        ''' Shared string resource holding the page's larger blocks of static markup and script. The
        ''' WriteUTF8ResourceString and CreateResourceBasedLiteralControl calls read slices of it by
        ''' offset and length, and they only work after FrameworkInitialize has pointed the page at
        ''' it.
        ''' </summary>
        Private Shared __stringResource As Object

        ''' <summary>
        ''' Wrapped dependency list for the .aspx file and its master page. It is built once and
        ''' attached to every instance in FrameworkInitialize, so the framework watches both files
        ''' for this page type.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode>
        Public Sub New()
            ' The base constructor runs first, so the inherited RECEIVABLE state exists before
            ' this page sets its path and async flag.
            MyBase.New()
            ' The framework uses this app-relative path to resolve relative paths for this page,
            ' such as the "~/" master page path set in __BuildControlTree.
            Me.AppRelativeVirtualPath = "~/RECEIVABLE.aspx"
            ' The check is per application domain, not per request. The first instance loads the
            ' resource and the dependencies, and each later instance reuses them.
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                ' The array has an upper bound of 1, so it holds exactly two entries: the page
                ' file and its master page. Adding a third dependency means raising the bound.
                Dim dependencies(1) As String
                dependencies(0) = "~/RECEIVABLE.aspx"
                dependencies(1) = "~/SiteMasterPage.Master"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                ' The flag is set only after both shared fields are filled, so a later instance
                ' that finds it true also finds the fields populated.
                __initialized = True
            End If
            ' Async mode sends requests through the BeginProcessRequest and EndProcessRequest pair
            ' below rather than ProcessRequest. This lets page code register asynchronous tasks
            ' during the life cycle.
            Me.AsyncMode = True
        End Sub

        '''<summary>
        '''Profile property.
        '''</summary>
        Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
            Get
                ' Casts the request's profile to DefaultProfile. If the application is configured
                ' with a different profile class, this cast throws InvalidCastException.
                Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        '''<summary>
        '''ApplicationInstance property.
        '''</summary>
        Protected Shadows ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
            Get
                ' Shadows the inherited ApplicationInstance with a version typed as the
                ' application's global_asax class, so page code can reach its members without
                ' casting. The cast fails if the running application object is of another type.
                Return CType(Me.Context.ApplicationInstance, Global.ASP.global_asax)
            End Get
        End Property

        ''' <summary>
        ''' Builder for the "head" content region. It adds no child controls; it installs a render
        ''' delegate, so the region's whole output is written by __RenderContent1 when the page
        ''' renders.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            ' Deferring the output to render time matters. ClientID values read inside the
            ' delegate then reflect the final naming-container path under the master page, so the
            ' script gets the ids the browser actually sees.
            __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__RenderContent1))
        End Sub

        ''' <summary>
        ''' Writes the head script. Static text comes from the string resource by offset and byte
        ''' length, and between those slices it writes each control's ClientID inside quoted script
        ''' arguments. Renaming a control therefore changes the emitted ids automatically. The
        ''' hard-coded dropdown div ids in the literals here, however, must match the literal div
        ''' ids written in __BuildControlContent2.
        ''' </summary>
        Private Sub __RenderContent1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            ' The script text before the first id comes from the resource. The literal written
            ' after each id closes its quoted argument, so each preceding piece has to leave a
            ' double quote open.
            Me.WriteUTF8ResourceString(__w, 157317, 17112, False)
            ' Each setupDropdown call takes four arguments in this order: the filter textbox id,
            ' the plain dropdown div id, the checkbox list id, and the select-all checkbox id. For
            ' this first call those are txtrefparty, chkDropdownrefparty, chkrefparty and
            ' selectallrefparty.
            __w.Write(Me.txtrefparty.ClientID)
            __w.Write(""", ""chkDropdownrefparty"", """)
            __w.Write(Me.chkrefparty.ClientID)
            __w.Write(""", """)
            __w.Write(Me.selectallrefparty.ClientID)
            ' This literal closes one call and opens the next. The same four-argument pattern
            ' repeats for salesman, party, city, area, state, column and group, in that order.
            __w.Write(""");" & vbCrLf & "            setupDropdown(""")
            __w.Write(Me.txtsalesman.ClientID)
            __w.Write(""", ""chkDropdownsalesman"", """)
            __w.Write(Me.chksalesman.ClientID)
            __w.Write(""", """)
            __w.Write(Me.selectallsalesman.ClientID)
            __w.Write(""");" & vbCrLf & "            setupDropdown(""")
            __w.Write(Me.TXTPARTY.ClientID)
            __w.Write(""", ""chkdropparty"", """)
            __w.Write(Me.chkparty.ClientID)
            __w.Write(""", """)
            __w.Write(Me.selectallparty.ClientID)
            __w.Write(""");" & vbCrLf & "            setupDropdown(""")
            ' City, area, state, column and group use their chkall* boxes as the select-all
            ' argument, while the first three dropdowns use selectall* boxes. In every case the
            ' fourth argument is that select-all control's ClientID.
            __w.Write(Me.txtcity.ClientID)
            __w.Write(""", ""chkdropcity"", """)
            __w.Write(Me.chkcity.ClientID)
            __w.Write(""", """)
            __w.Write(Me.chkallcity.ClientID)
            __w.Write(""");" & vbCrLf & "            setupDropdown(""")
            __w.Write(Me.txtarea.ClientID)
            __w.Write(""", ""chkdroparea"", """)
            __w.Write(Me.chkarea.ClientID)
            __w.Write(""", """)
            __w.Write(Me.chkallarea.ClientID)
            __w.Write(""");" & vbCrLf & "            setupDropdown(""")
            __w.Write(Me.txtstate.ClientID)
            __w.Write(""", ""chkdropstate"", """)
            __w.Write(Me.chkstate.ClientID)
            __w.Write(""", """)
            __w.Write(Me.chkallstate.ClientID)
            __w.Write(""");" & vbCrLf & "            setupDropdown(""")
            ' The column dropdown gets the same setupDropdown wiring as the others, although its
            ' text filtering is written inline on txtcol instead of in a named filter function.
            __w.Write(Me.txtcol.ClientID)
            __w.Write(""", ""chkdropcol"", """)
            __w.Write(Me.chkcol.ClientID)
            __w.Write(""", """)
            __w.Write(Me.chkallcol.ClientID)
            __w.Write(""");" & vbCrLf & "            setupDropdown(""")
            ' The group dropdown's div id is chkdrpgroup, spelled differently from the chkdrop*
            ' ids of city, area, state and column. It matches the div written for the group block
            ' in __BuildControlContent2, and the two must change together.
            __w.Write(Me.txtgroup.ClientID)
            __w.Write(""", ""chkdrpgroup"", """)
            __w.Write(Me.chkgroup.ClientID)
            __w.Write(""", """)
            __w.Write(Me.chkallgroup.ClientID)
            Me.WriteUTF8ResourceString(__w, 174429, 786, False)
            ' The script that follows looks up chkledger by its ClientID and returns early if the
            ' box is absent. Otherwise it reads the checked state and gathers chkdetail,
            ' chkpdetail, chkexp and chkviewsummary as dependants. Those four start disabled on
            ' the server, and chkledger's onclick attribute calls togglecheckbox().
            __w.Write(Me.chkledger.ClientID)
            __w.Write("');" & vbCrLf & vbCrLf & "            // No ""Send With Ledger"" box on the page means there is nothing to cascade from." & vbCrLf & "            if (!ledger) return;" & vbCrLf & vbCrLf & "            var enable = ledger.checked;" & vbCrLf & vbCrLf & "            var dependants = [" & vbCrLf & "                document.getElementById('")
            __w.Write(Me.chkdetail.ClientID)
            __w.Write("')," & vbCrLf & "                document.getElementById('")
            __w.Write(Me.chkpdetail.ClientID)
            __w.Write("')," & vbCrLf & "                document.getElementById('")
            __w.Write(Me.chkexp.ClientID)
            __w.Write("')," & vbCrLf & "                document.getElementById('")
            __w.Write(Me.chkviewsummary.ClientID)
            ' The rest of the dependant handling comes from the resource. chkledger's id is then
            ' written a second time, for a later script block.
            Me.WriteUTF8ResourceString(__w, 175215, 6380, False)
            __w.Write(Me.chkledger.ClientID)
            Me.WriteUTF8ResourceString(__w, 181595, 724, True)
            ' hdnPopupSelected's id goes into the script so client code can reach that hidden
            ' field. Whatever value it holds is posted with the form and can be read on the server
            ' through hdnPopupSelected.Value.
            __w.Write(Me.hdnPopupSelected.ClientID)
            Me.WriteUTF8ResourceString(__w, 182319, 267, True)
            ' hdnSelectedRows' id is written into two separate script regions. Both use ClientID
            ' because the master page's naming containers make the rendered id longer than the
            ' server ID "hdnSelectedRows".
            __w.Write(Me.hdnSelectedRows.ClientID)
            Me.WriteUTF8ResourceString(__w, 182586, 7512, True)
            __w.Write(Me.hdnSelectedRows.ClientID)
            Me.WriteUTF8ResourceString(__w, 190098, 3541, False)
            ' Seven filter functions follow, one per dropdown, in this order: party, salesman, ref
            ' party, group, city, area, state. Each function reads its textbox by ClientID,
            ' lower-cases the typed value, and queries elements under its checkbox list by that
            ' list's ClientID. The rest of the selector and the matching logic come from the
            ' resource slice that follows.
            __w.Write(Me.TXTPARTY.ClientID)
            ' Example: typing "ABC" into TXTPARTY gives filter "abc", and the list query starts
            ' with "#" followed by chkparty's ClientID.
            __w.Write(""");" & vbCrLf & "            const filter = input.value.toLowerCase();" & vbCrLf & vbCrLf & "            const list = document.querySelectorAll(""#")
            __w.Write(Me.chkparty.ClientID)
            ' The textboxes' onkeyup attributes call filterParty(), filtersal(), filterref(),
            ' filtergroup(), filtercity(), filterarea() and filterstate(). Each of those calls
            ' needs a function of the same name defined in the script written here.
            Me.WriteUTF8ResourceString(__w, 193639, 457, True)
            __w.Write(Me.txtsalesman.ClientID)
            __w.Write(""");" & vbCrLf & "            const filter = input.value.toLowerCase();" & vbCrLf & vbCrLf & "            const list = document.querySelectorAll(""#")
            __w.Write(Me.chksalesman.ClientID)
            Me.WriteUTF8ResourceString(__w, 194096, 457, True)
            __w.Write(Me.txtrefparty.ClientID)
            __w.Write(""");" & vbCrLf & "            const filter = input.value.toLowerCase();" & vbCrLf & vbCrLf & "            const list = document.querySelectorAll(""#")
            __w.Write(Me.chkrefparty.ClientID)
            Me.WriteUTF8ResourceString(__w, 194553, 457, True)
            __w.Write(Me.txtgroup.ClientID)
            __w.Write(""");" & vbCrLf & "            const filter = input.value.toLowerCase();" & vbCrLf & vbCrLf & "            const list = document.querySelectorAll(""#")
            __w.Write(Me.chkgroup.ClientID)
            Me.WriteUTF8ResourceString(__w, 195010, 456, True)
            __w.Write(Me.txtcity.ClientID)
            __w.Write(""");" & vbCrLf & "            const filter = input.value.toLowerCase();" & vbCrLf & vbCrLf & "            const list = document.querySelectorAll(""#")
            __w.Write(Me.chkcity.ClientID)
            Me.WriteUTF8ResourceString(__w, 195466, 456, True)
            __w.Write(Me.txtarea.ClientID)
            __w.Write(""");" & vbCrLf & "            const filter = input.value.toLowerCase();" & vbCrLf & vbCrLf & "            const list = document.querySelectorAll(""#")
            __w.Write(Me.chkarea.ClientID)
            Me.WriteUTF8ResourceString(__w, 195922, 457, True)
            __w.Write(Me.txtstate.ClientID)
            ' The state function's text is indented one space deeper than the others; only
            ' whitespace differs, and the generated logic is the same.
            __w.Write(""");" & vbCrLf & "             const filter = input.value.toLowerCase();" & vbCrLf & vbCrLf & "             const list = document.querySelectorAll(""#")
            __w.Write(Me.chkstate.ClientID)
            Me.WriteUTF8ResourceString(__w, 196379, 396, True)
        End Sub

        ''' <summary>
        ''' Item for the default receivable format. Its Value "Default" differs from its display
        ''' text, so code should compare SelectedValue against "Default" rather than against the
        ''' label.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControl__control3() As ListItem
            Dim __ctrl As ListItem = New ListItem()
            __ctrl.Value = "Default"
            __ctrl.Text = "Receivable Default"
            Return __ctrl
        End Function

        ''' <summary>
        ''' The value "onlypending" is displayed as plain "Receivable"; selection logic sees only
        ''' the value.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControl__control4() As ListItem
            Dim __ctrl As ListItem = New ListItem()
            __ctrl.Value = "onlypending"
            __ctrl.Text = "Receivable"
            Return __ctrl
        End Function

        ''' <summary>
        ''' The display text uses the casing "ReCeivable Fifo". Comparisons should use the value
        ''' "fifodemo", which is unaffected by the label.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControl__control5() As ListItem
            Dim __ctrl As ListItem = New ListItem()
            __ctrl.Value = "fifodemo"
            __ctrl.Text = "ReCeivable Fifo"
            Return __ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control6() As ListItem
            Dim __ctrl As ListItem = New ListItem()
            __ctrl.Value = "agewises"
            __ctrl.Text = "Receivable Day Wise"
            Return __ctrl
        End Function

        ''' <summary>
        ''' The value "agewise" differs from the previous item's "agewises" by one trailing letter.
        ''' Only an exact string comparison tells the two day-wise formats apart; a prefix or
        ''' contains check would match both.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControl__control7() As ListItem
            Dim __ctrl As ListItem = New ListItem()
            __ctrl.Value = "agewise"
            __ctrl.Text = "Receivable Day Wise Detail"
            Return __ctrl
        End Function

        ''' <summary>
        ''' Adds the five format items in display order, which fixes their indexes at 0 to 4. With
        ''' no other selection, index 0 ("Default") is selected, and any code that relies on
        ''' SelectedIndex depends on this order.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Sub __BuildControl__control2(ByVal __ctrl As ListItemCollection)
            Dim __ctrl1 As ListItem = Me.__BuildControl__control3()
            __ctrl.Add(__ctrl1)
            Dim __ctrl2 As ListItem = Me.__BuildControl__control4()
            __ctrl.Add(__ctrl2)
            Dim __ctrl3 As ListItem = Me.__BuildControl__control5()
            __ctrl.Add(__ctrl3)
            Dim __ctrl4 As ListItem = Me.__BuildControl__control6()
            __ctrl.Add(__ctrl4)
            Dim __ctrl5 As ListItem = Me.__BuildControl__control7()
            __ctrl.Add(__ctrl5)
        End Sub

        ''' <summary>
        ''' Report-format dropdown. AutoPostBack submits the form as soon as the user changes the
        ''' selection. The server then raises SelectedIndexChanged, handled in the base class, only
        ''' when the posted value differs from the value kept in view state.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControldrprecformatename() As DropDownList
            Dim __ctrl As DropDownList = New DropDownList()
            Me.drprecformatename = __ctrl
            __ctrl.TemplateControl = Me
            ' Applies any StyleSheetTheme skin for this control type before the explicit
            ' properties below, so CssClass and the other values set here override the skin. The
            ' same call appears in most builders for the same reason.
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "drprecformatename"
            __ctrl.AutoPostBack = True
            __ctrl.CssClass = "input"
            Me.__BuildControl__control2(__ctrl.Items)
            ' Removing the handler before adding it keeps exactly one subscription. Removing a
            ' handler that is not attached does nothing, so this pair has no effect on first build
            ' other than the add.
            RemoveHandler __ctrl.SelectedIndexChanged, AddressOf MyBase.drprecformatename_SelectedIndexChanged
            AddHandler __ctrl.SelectedIndexChanged, AddressOf MyBase.drprecformatename_SelectedIndexChanged
            Return __ctrl
        End Function

        ''' <summary>
        ''' Date textbox. AutoPostBack posts when the text has changed and the field loses focus,
        ''' which raises the base class's txtDate_TextChanged.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControltxtDate() As TextBox
            Dim __ctrl As TextBox = New TextBox()
            Me.txtDate = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "txtDate"
            __ctrl.CssClass = "input"
            __ctrl.AutoPostBack = True
            RemoveHandler __ctrl.TextChanged, AddressOf MyBase.txtDate_TextChanged
            AddHandler __ctrl.TextChanged, AddressOf MyBase.txtDate_TextChanged
            Return __ctrl
        End Function

        ''' <summary>
        ''' Calendar popup bound to txtDate by server ID. TargetControlID is resolved within the
        ''' same naming container, so txtDate and cal1 must stay in the same content region.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlcal1() As Global.AjaxControlToolkit.CalendarExtender
            Dim __ctrl As Global.AjaxControlToolkit.CalendarExtender = New Global.AjaxControlToolkit.CalendarExtender()
            Me.cal1 = __ctrl
            CType(__ctrl, Control).TemplateControl = Me
            CType(__ctrl, Control).ApplyStyleSheetSkin(Me)
            CType(__ctrl, Control).ID = "cal1"
            CType(__ctrl, ExtenderControl).TargetControlID = "txtDate"
            ' Dates chosen in the calendar are written into txtDate as two-digit day, two-digit
            ' month and four-digit year, separated by slashes. Server code parsing txtDate must
            ' therefore expect the day before the month.
            __ctrl.Format = "dd/MM/yyyy"
            Return __ctrl
        End Function

        ''' <summary>
        ''' Freight and bill both start checked. Each click posts back immediately to its own
        ''' base-class CheckedChanged handler.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlchkfreight() As CheckBox
            Dim __ctrl As CheckBox = New CheckBox()
            Me.chkfreight = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "chkfreight"
            __ctrl.Checked = True
            __ctrl.AutoPostBack = True
            __ctrl.Text = "Freight"
            RemoveHandler __ctrl.CheckedChanged, AddressOf MyBase.chkfreight_CheckedChanged
            AddHandler __ctrl.CheckedChanged, AddressOf MyBase.chkfreight_CheckedChanged
            Return __ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlchkbill() As CheckBox
            Dim __ctrl As CheckBox = New CheckBox()
            Me.chkbill = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "chkbill"
            __ctrl.Checked = True
            __ctrl.AutoPostBack = True
            __ctrl.Text = "Bill"
            RemoveHandler __ctrl.CheckedChanged, AddressOf MyBase.chkbill_CheckedChanged
            AddHandler __ctrl.CheckedChanged, AddressOf MyBase.chkbill_CheckedChanged
            Return __ctrl
        End Function

        ''' <summary>
        ''' Starts disabled, so it renders disabled and its state cannot be changed in the browser
        ''' until server code enables it. Its handler fires only after that.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlchkoverdue() As CheckBox
            Dim __ctrl As CheckBox = New CheckBox()
            Me.chkoverdue = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "chkoverdue"
            __ctrl.AutoPostBack = True
            __ctrl.Text = "Over Due Only"
            __ctrl.Enabled = False
            RemoveHandler __ctrl.CheckedChanged, AddressOf MyBase.chkoverdue_CheckedChanged
            AddHandler __ctrl.CheckedChanged, AddressOf MyBase.chkoverdue_CheckedChanged
            Return __ctrl
        End Function

        ''' <summary>
        ''' HTML hidden input handled on the server; its value is posted with the form and read
        ''' through hdnSelected.Value. The type attribute is set explicitly through
        ''' IAttributeAccessor, and no skin is applied because this is an HTML control.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlhdnSelected() As HtmlInputHidden
            Dim __ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hdnSelected = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hdnSelected"
            Return __ctrl
        End Function

        ''' <summary>
        ''' Disabled at first. When enabled, its click runs openWhatsappPopup() in the browser and
        ''' then returns false, which cancels the postback. No server Click handler is attached, so
        ''' this button never raises a server event.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlbtnsendwhatsapp() As Button
            Dim __ctrl As Button = New Button()
            Me.btnsendwhatsapp = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnsendwhatsapp"
            __ctrl.Enabled = False
            __ctrl.Text = "Send WhatsApp"
            __ctrl.CssClass = "btn btn-primary"
            __ctrl.OnClientClick = "openWhatsappPopup(); return false;"
            Return __ctrl
        End Function

        ''' <summary>
        ''' Refresh, Excel and PDF do full postbacks to their base-class Click handlers; among these
        ''' three only the CSS class differs.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlbtnrefresh() As Button
            Dim __ctrl As Button = New Button()
            Me.btnrefresh = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnrefresh"
            __ctrl.Text = "Refresh"
            __ctrl.CssClass = "btn btn-primary"
            RemoveHandler __ctrl.Click, AddressOf MyBase.btnrefresh_Click
            AddHandler __ctrl.Click, AddressOf MyBase.btnrefresh_Click
            Return __ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlbtnexcel() As Button
            Dim __ctrl As Button = New Button()
            Me.btnexcel = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnexcel"
            __ctrl.Text = "Excel"
            __ctrl.CssClass = "btn btn-success"
            RemoveHandler __ctrl.Click, AddressOf MyBase.btnexcel_Click
            AddHandler __ctrl.Click, AddressOf MyBase.btnexcel_Click
            Return __ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlbtnpdf() As Button
            Dim __ctrl As Button = New Button()
            Me.btnpdf = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnpdf"
            __ctrl.Text = "PDF"
            __ctrl.CssClass = "btn btn-warning"
            RemoveHandler __ctrl.Click, AddressOf MyBase.btnpdf_Click
            AddHandler __ctrl.Click, AddressOf MyBase.btnpdf_Click
            Return __ctrl
        End Function

        ''' <summary>
        ''' Print runs printLedger() in the browser and then returns false. Like btnsendwhatsapp, it
        ''' never posts back and has no server handler.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlbtnPrintLedger() As Button
            Dim __ctrl As Button = New Button()
            Me.btnPrintLedger = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnPrintLedger"
            __ctrl.Text = "Print"
            __ctrl.CssClass = "btn btn-danger"
            __ctrl.OnClientClick = "printLedger(); return false;"
            Return __ctrl
        End Function

        ''' <summary>
        ''' Filter textbox for the ref-party dropdown. Each key release calls filterref() in the
        ''' browser, and the head script refers to this box by its ClientID. The placeholder is set
        ''' as a raw attribute, so it renders exactly as given.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControltxtrefparty() As TextBox
            Dim __ctrl As TextBox = New TextBox()
            Me.txtrefparty = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "txtrefparty"
            __ctrl.CssClass = "dropdown-textbox"
            CType(__ctrl, IAttributeAccessor).SetAttribute("Placeholder", "Select Ref. Party")
            CType(__ctrl, IAttributeAccessor).SetAttribute("onkeyup", "filterref()")
            Return __ctrl
        End Function

        ''' <summary>
        ''' Select-all box for the ref-party list. It has no AutoPostBack and no handler, so its
        ''' only effect is client-side, through the setupDropdown call that receives its ClientID.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlselectallrefparty() As CheckBox
            Dim __ctrl As CheckBox = New CheckBox()
            Me.selectallrefparty = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Text = "--Select All--"
            __ctrl.ID = "selectallrefparty"
            Return __ctrl
        End Function

        ''' <summary>
        ''' Declared with no items, so it renders an empty list unless items are added at run time.
        ''' By default a CheckBoxList renders as a table, one row per item.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlchkrefparty() As CheckBoxList
            Dim __ctrl As CheckBoxList = New CheckBoxList()
            Me.chkrefparty = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "chkrefparty"
            Return __ctrl
        End Function

        ''' <summary>
        ''' Red label inside the ref-party list area. It starts hidden with empty text and shows
        ''' nothing until server code makes it visible and gives it text.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControllblrefparty() As Label
            Dim __ctrl As Label = New Label()
            Me.lblrefparty = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "lblrefparty"
            __ctrl.ForeColor = System.Drawing.Color.Red
            __ctrl.Text = ""
            __ctrl.CssClass = "selectedRefParty"
            __ctrl.Visible = False
            Return __ctrl
        End Function

        ''' <summary>
        ''' Each dropdown's Ok button posts back to its own base-class Click handler, which is where
        ''' the checked items of that list reach the server.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlbtnrefpokk() As Button
            Dim __ctrl As Button = New Button()
            Me.btnrefpokk = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnrefpokk"
            __ctrl.Text = "Ok"
            __ctrl.Width = New Unit(100.0R, UnitType.Pixel)
            RemoveHandler __ctrl.Click, AddressOf MyBase.btnrefpokk_Click
            AddHandler __ctrl.Click, AddressOf MyBase.btnrefpokk_Click
            Return __ctrl
        End Function

        ''' <summary>
        ''' The Cancel buttons have neither a server handler nor client script. Clicking one is an
        ''' ordinary postback that runs no click logic of its own.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlbtnrefpcancel() As Button
            Dim __ctrl As Button = New Button()
            Me.btnrefpcancel = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnrefpcancel"
            __ctrl.Text = "Cancel"
            __ctrl.Width = New Unit(100.0R, UnitType.Pixel)
            Return __ctrl
        End Function

        ''' <summary>
        ''' Salesman filter textbox. It calls filtersal() on each key release, and the head script
        ''' refers to it by its ClientID.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControltxtsalesman() As TextBox
            Dim __ctrl As TextBox = New TextBox()
            Me.txtsalesman = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "txtsalesman"
            __ctrl.CssClass = "dropdown-textbox"
            CType(__ctrl, IAttributeAccessor).SetAttribute("Placeholder", "Select SalesMan")
            CType(__ctrl, IAttributeAccessor).SetAttribute("onkeyup", "filtersal()")
            Return __ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlselectallsalesman() As CheckBox
            Dim __ctrl As CheckBox = New CheckBox()
            Me.selectallsalesman = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Text = "--Select All--"
            __ctrl.ID = "selectallsalesman"
            Return __ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlchksalesman() As CheckBoxList
            Dim __ctrl As CheckBoxList = New CheckBoxList()
            Me.chksalesman = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "chksalesman"
            Return __ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlbtnsalok() As Button
            Dim __ctrl As Button = New Button()
            Me.btnsalok = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnsalok"
            __ctrl.Text = "Ok"
            __ctrl.Width = New Unit(100.0R, UnitType.Pixel)
            RemoveHandler __ctrl.Click, AddressOf MyBase.btnsalok_Click
            AddHandler __ctrl.Click, AddressOf MyBase.btnsalok_Click
            Return __ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlbtnsalcancel() As Button
            Dim __ctrl As Button = New Button()
            Me.btnsalcancel = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnsalcancel"
            __ctrl.Text = "Cancel"
            __ctrl.Width = New Unit(100.0R, UnitType.Pixel)
            Return __ctrl
        End Function

        ''' <summary>
        ''' Party filter textbox. Its server ID is upper-case TXTPARTY and the head script reads it
        ''' through Me.TXTPARTY, so the ID and the field name must change together.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlTXTPARTY() As TextBox
            Dim __ctrl As TextBox = New TextBox()
            Me.TXTPARTY = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "TXTPARTY"
            __ctrl.CssClass = "dropdown-textbox"
            CType(__ctrl, IAttributeAccessor).SetAttribute("Placeholder", "Select Party")
            CType(__ctrl, IAttributeAccessor).SetAttribute("onkeyup", "filterParty()")
            Return __ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlselectallparty() As CheckBox
            Dim __ctrl As CheckBox = New CheckBox()
            Me.selectallparty = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Text = "--Select All--"
            __ctrl.ID = "selectallparty"
            Return __ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlchkparty() As CheckBoxList
            Dim __ctrl As CheckBoxList = New CheckBoxList()
            Me.chkparty = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "chkparty"
            Return __ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlbtnpartyok() As Button
            Dim __ctrl As Button = New Button()
            Me.btnpartyok = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnpartyok"
            __ctrl.Text = "Ok"
            __ctrl.Width = New Unit(100.0R, UnitType.Pixel)
            RemoveHandler __ctrl.Click, AddressOf MyBase.btnpartyok_Click
            AddHandler __ctrl.Click, AddressOf MyBase.btnpartyok_Click
            Return __ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlbtnpartycancel() As Button
            Dim __ctrl As Button = New Button()
            Me.btnpartycancel = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnpartycancel"
            __ctrl.Text = "Cancel"
            __ctrl.Width = New Unit(100.0R, UnitType.Pixel)
            Return __ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControltxtcity() As TextBox
            Dim __ctrl As TextBox = New TextBox()
            Me.txtcity = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "txtcity"
            __ctrl.CssClass = "dropdown-textbox"
            CType(__ctrl, IAttributeAccessor).SetAttribute("Placeholder", "Select city")
            CType(__ctrl, IAttributeAccessor).SetAttribute("onkeyup", "filtercity()")
            Return __ctrl
        End Function

        ''' <summary>
        ''' The city select-all box is named chkallcity, unlike the selectall* names of the first
        ''' three dropdowns. The head script passes it as setupDropdown's fourth argument.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlchkallcity() As CheckBox
            Dim __ctrl As CheckBox = New CheckBox()
            Me.chkallcity = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Text = "--Select All--"
            __ctrl.ID = "chkallcity"
            Return __ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlchkcity() As CheckBoxList
            Dim __ctrl As CheckBoxList = New CheckBoxList()
            Me.chkcity = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "chkcity"
            Return __ctrl
        End Function

        ''' <summary>
        ''' The city and area Ok/Cancel buttons are 70 pixels wide, state and column 90, and the
        ''' other dropdowns 100. Only the layout differs.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlbtnokcity() As Button
            Dim __ctrl As Button = New Button()
            Me.btnokcity = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnokcity"
            __ctrl.Text = "Ok"
            __ctrl.Width = New Unit(70.0R, UnitType.Pixel)
            RemoveHandler __ctrl.Click, AddressOf MyBase.btnokcity_Click
            AddHandler __ctrl.Click, AddressOf MyBase.btnokcity_Click
            Return __ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlbtncanclecity() As Button
            Dim __ctrl As Button = New Button()
            Me.btncanclecity = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btncanclecity"
            __ctrl.Text = "Cancel"
            __ctrl.Width = New Unit(70.0R, UnitType.Pixel)
            Return __ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControltxtarea() As TextBox
            Dim __ctrl As TextBox = New TextBox()
            Me.txtarea = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "txtarea"
            __ctrl.CssClass = "dropdown-textbox"
            CType(__ctrl, IAttributeAccessor).SetAttribute("Placeholder", "Select area")
            CType(__ctrl, IAttributeAccessor).SetAttribute("onkeyup", "filterarea()")
            Return __ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlchkallarea() As CheckBox
            Dim __ctrl As CheckBox = New CheckBox()
            Me.chkallarea = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Text = "--Select All--"
            __ctrl.ID = "chkallarea"
            Return __ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlchkarea() As CheckBoxList
            Dim __ctrl As CheckBoxList = New CheckBoxList()
            Me.chkarea = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "chkarea"
            Return __ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlBtnokarea() As Button
            Dim __ctrl As Button = New Button()
            Me.Btnokarea = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "Btnokarea"
            __ctrl.Text = "Ok"
            __ctrl.Width = New Unit(70.0R, UnitType.Pixel)
            RemoveHandler __ctrl.Click, AddressOf MyBase.Btnokarea_Click
            AddHandler __ctrl.Click, AddressOf MyBase.Btnokarea_Click
            Return __ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlBtncancelarea() As Button
            Dim __ctrl As Button = New Button()
            Me.Btncancelarea = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "Btncancelarea"
            __ctrl.Text = "Cancel"
            __ctrl.Width = New Unit(70.0R, UnitType.Pixel)
            Return __ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControltxtstate() As TextBox
            Dim __ctrl As TextBox = New TextBox()
            Me.txtstate = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "txtstate"
            __ctrl.CssClass = "dropdown-textbox"
            CType(__ctrl, IAttributeAccessor).SetAttribute("Placeholder", "Select State")
            CType(__ctrl, IAttributeAccessor).SetAttribute("onkeyup", "filterstate()")
            Return __ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlchkallstate() As CheckBox
            Dim __ctrl As CheckBox = New CheckBox()
            Me.chkallstate = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Text = "--Select All--"
            __ctrl.ID = "chkallstate"
            Return __ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlchkstate() As CheckBoxList
            Dim __ctrl As CheckBoxList = New CheckBoxList()
            Me.chkstate = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "chkstate"
            Return __ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlbtnokstate() As Button
            Dim __ctrl As Button = New Button()
            Me.btnokstate = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnokstate"
            __ctrl.Text = "Ok"
            __ctrl.Width = New Unit(90.0R, UnitType.Pixel)
            RemoveHandler __ctrl.Click, AddressOf MyBase.btnokstate_Click
            AddHandler __ctrl.Click, AddressOf MyBase.btnokstate_Click
            Return __ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlBtncanclestate() As Button
            Dim __ctrl As Button = New Button()
            Me.Btncanclestate = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "Btncanclestate"
            __ctrl.Text = "Cancel"
            __ctrl.Width = New Unit(90.0R, UnitType.Pixel)
            Return __ctrl
        End Function

        ''' <summary>
        ''' Column filter textbox, which filters inline instead of calling a named function. On each
        ''' key release it lower-cases the text and hides every row under the element with id
        ''' chkdropcol whose text lacks it; the other rows are shown. Example: typing "MOB" hides
        ''' the CityName and AreaName rows and keeps both MobileNumber rows.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControltxtcol() As TextBox
            Dim __ctrl As TextBox = New TextBox()
            Me.txtcol = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "txtcol"
            __ctrl.CssClass = "dropdown-textbox"
            CType(__ctrl, IAttributeAccessor).SetAttribute("Placeholder", "Select Column")
            ' The selector uses the literal div id chkdropcol rather than a ClientID, so it
            ' depends on that div keeping its plain id in __BuildControlContent2. An empty box
            ' matches every row, because indexOf of an empty string is 0.
            CType(__ctrl, IAttributeAccessor).SetAttribute("onkeyup", "var f=this.value.toLowerCase();document.querySelectorAll('#chkdropcol tr').forEach(function(r){r.style.display=r.textContent.toLowerCase().indexOf(f)>-1?'':'none';});")
            Return __ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlchkallcol() As CheckBox
            Dim __ctrl As CheckBox = New CheckBox()
            Me.chkallcol = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Text = "--Select All--"
            __ctrl.ID = "chkallcol"
            Return __ctrl
        End Function

        ''' <summary>
        ''' Column items set only Text. An unset ListItem Value reads back as its Text, so chkcol's
        ''' selected values are the column names themselves, for example "MobileNumber2".
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControl__control9() As ListItem
            Dim __ctrl As ListItem = New ListItem()
            __ctrl.Text = "CityName"
            Return __ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control10() As ListItem
            Dim __ctrl As ListItem = New ListItem()
            __ctrl.Text = "AreaName"
            Return __ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control11() As ListItem
            Dim __ctrl As ListItem = New ListItem()
            __ctrl.Text = "MobileNumber"
            Return __ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control12() As ListItem
            Dim __ctrl As ListItem = New ListItem()
            __ctrl.Text = "MobileNumber2"
            Return __ctrl
        End Function

        ''' <summary>
        ''' Adds the four column choices in the order CityName, AreaName, MobileNumber,
        ''' MobileNumber2, which is also their order in the rendered table.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Sub __BuildControl__control8(ByVal __ctrl As ListItemCollection)
            Dim __ctrl1 As ListItem = Me.__BuildControl__control9()
            __ctrl.Add(__ctrl1)
            Dim __ctrl2 As ListItem = Me.__BuildControl__control10()
            __ctrl.Add(__ctrl2)
            Dim __ctrl3 As ListItem = Me.__BuildControl__control11()
            __ctrl.Add(__ctrl3)
            Dim __ctrl4 As ListItem = Me.__BuildControl__control12()
            __ctrl.Add(__ctrl4)
        End Sub

        ''' <summary>
        ''' Unlike the other checklists, the column checklist is filled here with fixed items, so it
        ''' has content before any run-time code touches it.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlchkcol() As CheckBoxList
            Dim __ctrl As CheckBoxList = New CheckBoxList()
            Me.chkcol = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "chkcol"
            Me.__BuildControl__control8(__ctrl.Items)
            Return __ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlbtnokcol() As Button
            Dim __ctrl As Button = New Button()
            Me.btnokcol = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnokcol"
            __ctrl.Text = "Ok"
            __ctrl.Width = New Unit(90.0R, UnitType.Pixel)
            RemoveHandler __ctrl.Click, AddressOf MyBase.btnokcol_Click
            AddHandler __ctrl.Click, AddressOf MyBase.btnokcol_Click
            Return __ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlbtncanclecol() As Button
            Dim __ctrl As Button = New Button()
            Me.btncanclecol = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btncanclecol"
            __ctrl.Text = "Cancel"
            __ctrl.Width = New Unit(90.0R, UnitType.Pixel)
            Return __ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControltxtgroup() As TextBox
            Dim __ctrl As TextBox = New TextBox()
            Me.txtgroup = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "txtgroup"
            __ctrl.CssClass = "dropdown-textbox"
            CType(__ctrl, IAttributeAccessor).SetAttribute("Placeholder", "Select GROUP")
            CType(__ctrl, IAttributeAccessor).SetAttribute("onkeyup", "filtergroup()")
            Return __ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlchkallgroup() As CheckBox
            Dim __ctrl As CheckBox = New CheckBox()
            Me.chkallgroup = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Text = "--Select All--"
            __ctrl.ID = "chkallgroup"
            Return __ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlchkgroup() As CheckBoxList
            Dim __ctrl As CheckBoxList = New CheckBoxList()
            Me.chkgroup = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "chkgroup"
            Return __ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlbtnokgroup() As Button
            Dim __ctrl As Button = New Button()
            Me.btnokgroup = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnokgroup"
            __ctrl.Text = "Ok"
            __ctrl.Width = New Unit(100.0R, UnitType.Pixel)
            RemoveHandler __ctrl.Click, AddressOf MyBase.btnokgroup_Click
            AddHandler __ctrl.Click, AddressOf MyBase.btnokgroup_Click
            Return __ctrl
        End Function

        ''' <summary>
        ''' Cancel button for the group dropdown. Its server ID is the generic Button2, and that is
        ''' the name server code must use to reach it.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlButton2() As Button
            Dim __ctrl As Button = New Button()
            Me.Button2 = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "Button2"
            __ctrl.Text = "Cancel"
            __ctrl.Width = New Unit(100.0R, UnitType.Pixel)
            Return __ctrl
        End Function

        ''' <summary>
        ''' The first range box is disabled and has no onblur check. The other three call
        ''' validateRange() when they lose focus. All four start disabled.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlTXTRange1() As TextBox
            Dim __ctrl As TextBox = New TextBox()
            Me.TXTRange1 = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "TXTRange1"
            __ctrl.Enabled = False
            Return __ctrl
        End Function

        ''' <summary>
        ''' Browsers do not post disabled inputs. Server code therefore receives typed values from
        ''' these range boxes only once they are enabled in the rendered page.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlTXTRange2() As TextBox
            Dim __ctrl As TextBox = New TextBox()
            Me.TXTRange2 = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "TXTRange2"
            __ctrl.CssClass = "range-box"
            CType(__ctrl, IAttributeAccessor).SetAttribute("onblur", "validateRange()")
            __ctrl.Enabled = False
            Return __ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlTXTRange3() As TextBox
            Dim __ctrl As TextBox = New TextBox()
            Me.TXTRange3 = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "TXTRange3"
            __ctrl.CssClass = "range-box"
            CType(__ctrl, IAttributeAccessor).SetAttribute("onblur", "validateRange()")
            __ctrl.Enabled = False
            Return __ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlTXTRange4() As TextBox
            Dim __ctrl As TextBox = New TextBox()
            Me.TXTRange4 = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "TXTRange4"
            __ctrl.CssClass = "range-box"
            CType(__ctrl, IAttributeAccessor).SetAttribute("onblur", "validateRange()")
            __ctrl.Enabled = False
            Return __ctrl
        End Function

        ''' <summary>
        ''' Save Range posts back to the base class's btnrangeok_Click.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlbtnrangeok() As Button
            Dim __ctrl As Button = New Button()
            Me.btnrangeok = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnrangeok"
            __ctrl.Text = "Save Range"
            RemoveHandler __ctrl.Click, AddressOf MyBase.btnrangeok_Click
            AddHandler __ctrl.Click, AddressOf MyBase.btnrangeok_Click
            Return __ctrl
        End Function

        ''' <summary>
        ''' Literal that receives the report output, inside the scrolling ledgerContainer div.
        ''' Transform mode passes Text through as markup for ordinary HTML browsers without HTML
        ''' encoding, so whatever string server code assigns is inserted into the page as written.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlLTRGRDRECEIVABLE() As Literal
            Dim __ctrl As Literal = New Literal()
            Me.LTRGRDRECEIVABLE = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "LTRGRDRECEIVABLE"
            __ctrl.Mode = LiteralMode.Transform
            Return __ctrl
        End Function

        ''' <summary>
        ''' Format dropdown in the preview popup, declared with no items. It stays empty unless
        ''' items are added at run time.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControldrpselectformate() As DropDownList
            Dim __ctrl As DropDownList = New DropDownList()
            Me.drpselectformate = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "drpselectformate"
            __ctrl.CssClass = "mobile-dropdown"
            Return __ctrl
        End Function

        ''' <summary>
        ''' Hidden field whose ClientID is written twice into the head script. Its value is posted
        ''' with the form and read on the server through Value.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlhdnSelectedRows() As HiddenField
            Dim __ctrl As HiddenField = New HiddenField()
            Me.hdnSelectedRows = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "hdnSelectedRows"
            Return __ctrl
        End Function

        ''' <summary>
        ''' Both date boxes are invisible. Visible=False means no markup is sent, so the browser
        ''' cannot post values for them, and any Text set on the server survives postbacks only
        ''' through view state.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControltxtfromdate() As TextBox
            Dim __ctrl As TextBox = New TextBox()
            Me.txtfromdate = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "txtfromdate"
            __ctrl.Visible = False
            Return __ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControltxttodate() As TextBox
            Dim __ctrl As TextBox = New TextBox()
            Me.txttodate = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "txttodate"
            __ctrl.Visible = False
            Return __ctrl
        End Function

        ''' <summary>
        ''' The prompt item, Value "0", comes first, so it is selected by default. Code reading
        ''' drpmobile.SelectedValue gets "0" when the user picked no real option.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControl__control15() As ListItem
            Dim __ctrl As ListItem = New ListItem()
            __ctrl.Value = "0"
            __ctrl.Text = "📱 Select Mobile Option"
            Return __ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control16() As ListItem
            Dim __ctrl As ListItem = New ListItem()
            __ctrl.Value = "1"
            __ctrl.Text = "Mobile No1"
            Return __ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control17() As ListItem
            Dim __ctrl As ListItem = New ListItem()
            __ctrl.Value = "2"
            __ctrl.Text = "Mobile No2"
            Return __ctrl
        End Function

        ''' <summary>
        ''' Value "3" with text "Both". Together with "1" and "2", the dropdown's values run from 0
        ''' to 3.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControl__control18() As ListItem
            Dim __ctrl As ListItem = New ListItem()
            __ctrl.Value = "3"
            __ctrl.Text = "Both"
            Return __ctrl
        End Function

        <DebuggerNonUserCode>
        Private Sub __BuildControl__control14(ByVal __ctrl As ListItemCollection)
            Dim __ctrl1 As ListItem = Me.__BuildControl__control15()
            __ctrl.Add(__ctrl1)
            Dim __ctrl2 As ListItem = Me.__BuildControl__control16()
            __ctrl.Add(__ctrl2)
            Dim __ctrl3 As ListItem = Me.__BuildControl__control17()
            __ctrl.Add(__ctrl3)
            Dim __ctrl4 As ListItem = Me.__BuildControl__control18()
            __ctrl.Add(__ctrl4)
        End Sub

        ''' <summary>
        ''' Mobile-number choice inside the preview popup. It has no AutoPostBack, so its value
        ''' reaches the server only with the next postback from one of the popup's buttons.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControldrpmobile() As DropDownList
            Dim __ctrl As DropDownList = New DropDownList()
            Me.drpmobile = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "drpmobile"
            __ctrl.CssClass = "mobile-dropdown"
            Me.__BuildControl__control14(__ctrl.Items)
            Return __ctrl
        End Function

        ''' <summary>
        ''' Disabled at first. When enabled, a click first runs GetSelectedRows() in the browser; if
        ''' that returns false the postback is cancelled, otherwise btnPreview_Click runs on the
        ''' server.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlbtnPreview() As Button
            Dim __ctrl As Button = New Button()
            Me.btnPreview = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnPreview"
            __ctrl.Enabled = False
            __ctrl.Text = "👁 Preview Message"
            __ctrl.CssClass = "preview-btn"
            __ctrl.OnClientClick = "return GetSelectedRows();"
            RemoveHandler __ctrl.Click, AddressOf MyBase.btnPreview_Click
            AddHandler __ctrl.Click, AddressOf MyBase.btnPreview_Click
            Return __ctrl
        End Function

        ''' <summary>
        ''' Send button in the popup. savePopupSelection() runs first, and its return value decides
        ''' whether btnwhatsapp_Click is reached. Because the button sits inside updPreview, its
        ''' postback is handled as an asynchronous panel update when partial rendering is available.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlbtnwhatsapp() As Button
            Dim __ctrl As Button = New Button()
            Me.btnwhatsapp = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnwhatsapp"
            __ctrl.Text = "📲 Send WhatsApp"
            __ctrl.CssClass = "send-btn"
            __ctrl.OnClientClick = "return savePopupSelection();"
            RemoveHandler __ctrl.Click, AddressOf MyBase.btnwhatsapp_Click
            AddHandler __ctrl.Click, AddressOf MyBase.btnwhatsapp_Click
            Return __ctrl
        End Function

        ''' <summary>
        ''' Orientation values are "portrait" and "landscape"; portrait comes first and is selected
        ''' by default.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControl__control20() As ListItem
            Dim __ctrl As ListItem = New ListItem()
            __ctrl.Value = "portrait"
            __ctrl.Text = "Portrait"
            Return __ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control21() As ListItem
            Dim __ctrl As ListItem = New ListItem()
            __ctrl.Value = "landscape"
            __ctrl.Text = "Landscape"
            Return __ctrl
        End Function

        <DebuggerNonUserCode>
        Private Sub __BuildControl__control19(ByVal __ctrl As ListItemCollection)
            Dim __ctrl1 As ListItem = Me.__BuildControl__control20()
            __ctrl.Add(__ctrl1)
            Dim __ctrl2 As ListItem = Me.__BuildControl__control21()
            __ctrl.Add(__ctrl2)
        End Sub

        <DebuggerNonUserCode>
        Private Function __BuildControldrppageoriantation() As DropDownList
            Dim __ctrl As DropDownList = New DropDownList()
            Me.drppageoriantation = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "drppageoriantation"
            __ctrl.CssClass = "mobile-dropdown"
            Me.__BuildControl__control19(__ctrl.Items)
            Return __ctrl
        End Function

        ''' <summary>
        ''' "Send With Ledger" box. Clicking it calls togglecheckbox() in the browser and never
        ''' posts back by itself. The four boxes built after it start disabled and are the
        ''' dependants the head script collects.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlchkledger() As CheckBox
            Dim __ctrl As CheckBox = New CheckBox()
            Me.chkledger = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "chkledger"
            CType(__ctrl, IAttributeAccessor).SetAttribute("onclick", "togglecheckbox();")
            Return __ctrl
        End Function

        ''' <summary>
        ''' The only dependant with its own Text, "Detail". The other three get their captions from
        ''' span elements in the surrounding markup.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlchkdetail() As CheckBox
            Dim __ctrl As CheckBox = New CheckBox()
            Me.chkdetail = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "chkdetail"
            __ctrl.Enabled = False
            __ctrl.Text = "Detail"
            Return __ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlchkpdetail() As CheckBox
            Dim __ctrl As CheckBox = New CheckBox()
            Me.chkpdetail = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "chkpdetail"
            __ctrl.Enabled = False
            Return __ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlchkexp() As CheckBox
            Dim __ctrl As CheckBox = New CheckBox()
            Me.chkexp = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "chkexp"
            __ctrl.Enabled = False
            Return __ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlchkviewsummary() As CheckBox
            Dim __ctrl As CheckBox = New CheckBox()
            Me.chkviewsummary = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "chkviewsummary"
            __ctrl.Enabled = False
            Return __ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControllblper() As Label
            Dim __ctrl As Label = New Label()
            Me.lblper = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "lblper"
            __ctrl.Text = "Per:"
            __ctrl.ForeColor = System.Drawing.Color.Black
            Return __ctrl
        End Function

        ''' <summary>
        ''' Hidden field whose ClientID the head script receives. Its Value is how a choice made in
        ''' the popup reaches the server.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlhdnPopupSelected() As HiddenField
            Dim __ctrl As HiddenField = New HiddenField()
            Me.hdnPopupSelected = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "hdnPopupSelected"
            Return __ctrl
        End Function

        ''' <summary>
        ''' Preview literal in the default Transform mode. Its Text is written into the popup
        ''' without encoding in ordinary HTML output.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlltrPreview() As Literal
            Dim __ctrl As Literal = New Literal()
            Me.ltrPreview = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "ltrPreview"
            Return __ctrl
        End Function

        ''' <summary>
        ''' Builds the content of updPreview's template. Each AddParsedSubObject call appends a
        ''' child in this exact order, so this order is the render order. The static markup between
        ''' controls is either a short LiteralControl or a resource-based literal read by offset and
        ''' length.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Sub __BuildControl__control13(ByVal __ctrl As Control)
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            ' The opening markup of the popup comes from the string resource.
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(196775, 330, False))
            Dim __ctrl1 As DropDownList = Me.__BuildControldrpselectformate()
            __parser.AddParsedSubObject(__ctrl1)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "            "))
            Dim __ctrl2 As HiddenField = Me.__BuildControlhdnSelectedRows()
            __parser.AddParsedSubObject(__ctrl2)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "            "))
            Dim __ctrl3 As TextBox = Me.__BuildControltxtfromdate()
            __parser.AddParsedSubObject(__ctrl3)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "            "))
            Dim __ctrl4 As TextBox = Me.__BuildControltxttodate()
            __parser.AddParsedSubObject(__ctrl4)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            Dim __ctrl5 As DropDownList = Me.__BuildControldrpmobile()
            __parser.AddParsedSubObject(__ctrl5)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            Dim __ctrl6 As Button = Me.__BuildControlbtnPreview()
            __parser.AddParsedSubObject(__ctrl6)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "            "))
            Dim __ctrl7 As Button = Me.__BuildControlbtnwhatsapp()
            __parser.AddParsedSubObject(__ctrl7)
            ' This literal closes the first row's div and opens the popup-options div, which holds
            ' the orientation list and the five checkboxes.
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            " & vbCrLf & "        </div>" & vbCrLf & "       " & vbCrLf & "        <!-- Row 2 -->" & vbCrLf & "        <div class=""popup-options"">" & vbCrLf & vbCrLf & "            "))
            Dim __ctrl8 As DropDownList = Me.__BuildControldrppageoriantation()
            __parser.AddParsedSubObject(__ctrl8)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "           <label>" & vbCrLf & "    "))
            Dim __ctrl9 As CheckBox = Me.__BuildControlchkledger()
            __parser.AddParsedSubObject(__ctrl9)
            ' Literal labels wrap each checkbox with a span caption. chkdetail's label has no
            ' span, because its caption is its own Text.
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <span>Send With Ledger</span>" & vbCrLf & "</label>" & vbCrLf & vbCrLf & "<label>" & vbCrLf & "    "))
            Dim __ctrl10 As CheckBox = Me.__BuildControlchkdetail()
            __parser.AddParsedSubObject(__ctrl10)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    " & vbCrLf & "</label>" & vbCrLf & vbCrLf & "<label>" & vbCrLf & "    "))
            Dim __ctrl11 As CheckBox = Me.__BuildControlchkpdetail()
            __parser.AddParsedSubObject(__ctrl11)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <span>Product Detail</span>" & vbCrLf & "</label>" & vbCrLf & vbCrLf & "<label>" & vbCrLf & "    "))
            Dim __ctrl12 As CheckBox = Me.__BuildControlchkexp()
            __parser.AddParsedSubObject(__ctrl12)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <span>Tax / Expense</span>" & vbCrLf & "</label>" & vbCrLf & vbCrLf & "<label>" & vbCrLf & "    "))
            Dim __ctrl13 As CheckBox = Me.__BuildControlchkviewsummary()
            __parser.AddParsedSubObject(__ctrl13)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <span>Summary</span>" & vbCrLf & "</label>" & vbCrLf & "             "))
            Dim __ctrl14 As Label = Me.__BuildControllblper()
            __parser.AddParsedSubObject(__ctrl14)
            ' A resource slice separates lblper from hdnPopupSelected, and another follows before
            ' ltrPreview.
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(197105, 571, True))
            Dim __ctrl15 As HiddenField = Me.__BuildControlhdnPopupSelected()
            __parser.AddParsedSubObject(__ctrl15)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(197676, 333, False))
            Dim __ctrl16 As Literal = Me.__BuildControlltrPreview()
            __parser.AddParsedSubObject(__ctrl16)
            ' Closes the popup's divs. The tags opened in the resource slices and literals above
            ' must balance with these closing tags.
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & vbCrLf & "    </div>" & vbCrLf & "                    " & vbCrLf & "       " & vbCrLf & "            "))
        End Sub

        ''' <summary>
        ''' UpdatePanel that wraps the preview popup. In Conditional mode it refreshes only when a
        ''' postback comes from a control inside it or when server code calls Update(), so partial
        ''' postbacks from elsewhere leave it unchanged. An UpdatePanel needs a ScriptManager on the
        ''' page at run time.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlupdPreview() As UpdatePanel
            Dim __ctrl As UpdatePanel = New UpdatePanel()
            Me.updPreview = __ctrl
            __ctrl.TemplateControl = Me
            ' The template builder points at __BuildControl__control13, which runs when the panel
            ' instantiates its content and adds the popup controls into it.
            __ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control13))
            __ctrl.ID = "updPreview"
            __ctrl.UpdateMode = UpdatePanelUpdateMode.Conditional
            Return __ctrl
        End Function

        ''' <summary>
        ''' Builds the ContentPlaceHolder1 region and appends its parts in render order. They are
        ''' the toolbar, eight filter dropdowns (ref party, salesman, party, city, area, state,
        ''' column, group), the range row, the report literal, the overlay div and updPreview.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Sub __BuildControlContent2(ByVal __ctrl As Control)
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(198009, 363, True))
            Dim __ctrl1 As DropDownList = Me.__BuildControldrprecformatename()
            __parser.AddParsedSubObject(__ctrl1)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </div>" & vbCrLf & vbCrLf & "                        <!-- Date -->" & vbCrLf & "                        <div class=""toolbar-group"">" & vbCrLf & "                            <label>Date</label>" & vbCrLf & "                            "))
            Dim __ctrl2 As TextBox = Me.__BuildControltxtDate()
            __parser.AddParsedSubObject(__ctrl2)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                            "))
            Dim __ctrl3 As Global.AjaxControlToolkit.CalendarExtender = Me.__BuildControlcal1()
            __parser.AddParsedSubObject(__ctrl3)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </div>" & vbCrLf & "                        <div class=""toolbar-buttons"">" & vbCrLf & "                            "))
            Dim __ctrl4 As CheckBox = Me.__BuildControlchkfreight()
            __parser.AddParsedSubObject(__ctrl4)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Dim __ctrl5 As CheckBox = Me.__BuildControlchkbill()
            __parser.AddParsedSubObject(__ctrl5)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Dim __ctrl6 As CheckBox = Me.__BuildControlchkoverdue()
            __parser.AddParsedSubObject(__ctrl6)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </div>" & vbCrLf & "                        <!-- Buttons -->" & vbCrLf & "                        "))
            Dim __ctrl7 As HtmlInputHidden = Me.__BuildControlhdnSelected()
            __parser.AddParsedSubObject(__ctrl7)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        <div class=""toolbar-buttons"">" & vbCrLf & "                            "))
            Dim __ctrl8 As Button = Me.__BuildControlbtnsendwhatsapp()
            __parser.AddParsedSubObject(__ctrl8)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Dim __ctrl9 As Button = Me.__BuildControlbtnrefresh()
            __parser.AddParsedSubObject(__ctrl9)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                            "))
            Dim __ctrl10 As Button = Me.__BuildControlbtnexcel()
            __parser.AddParsedSubObject(__ctrl10)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                            "))
            Dim __ctrl11 As Button = Me.__BuildControlbtnpdf()
            __parser.AddParsedSubObject(__ctrl11)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                            "))
            Dim __ctrl12 As Button = Me.__BuildControlbtnPrintLedger()
            __parser.AddParsedSubObject(__ctrl12)
            ' From here each dropdown follows one pattern: textbox, a div with a hard-coded id, a
            ' select-all box, a 180-pixel scrolling list, then Ok and Cancel. The div id written
            ' in the literal is the second argument of the matching setupDropdown call in the head
            ' script.
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(198372, 278, True))
            Dim __ctrl13 As TextBox = Me.__BuildControltxtrefparty()
            __parser.AddParsedSubObject(__ctrl13)
            ' chkDropdownrefparty is plain markup, not a server control, so its id renders exactly
            ' as written. It must match the same string in __RenderContent1.
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                        <span class=""dropdown-arrow"">&#9662;</span>" & vbCrLf & vbCrLf & "                        <div id=""chkDropdownrefparty"" class=""dropdown-contentparty"">" & vbCrLf & "                            "))
            Dim __ctrl14 As CheckBox = Me.__BuildControlselectallrefparty()
            __parser.AddParsedSubObject(__ctrl14)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                            <div style=""height: 180px; overflow: auto;"">" & vbCrLf & "                                "))
            Dim __ctrl15 As CheckBoxList = Me.__BuildControlchkrefparty()
            __parser.AddParsedSubObject(__ctrl15)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            ' lblrefparty sits inside the scroll area after the checklist, so any text it shows
            ' appears below the list items.
            Dim __ctrl16 As Label = Me.__BuildControllblrefparty()
            __parser.AddParsedSubObject(__ctrl16)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </div>" & vbCrLf & vbCrLf & "                            <center>" & vbCrLf & "                                "))
            Dim __ctrl17 As Button = Me.__BuildControlbtnrefpokk()
            __parser.AddParsedSubObject(__ctrl17)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Dim __ctrl18 As Button = Me.__BuildControlbtnrefpcancel()
            __parser.AddParsedSubObject(__ctrl18)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(198650, 264, True))
            Dim __ctrl19 As TextBox = Me.__BuildControltxtsalesman()
            __parser.AddParsedSubObject(__ctrl19)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                        <span class=""dropdown-arrow"">&#9662;</span>" & vbCrLf & vbCrLf & "                        <div id=""chkDropdownsalesman"" class=""dropdown-contentparty"">" & vbCrLf & "                            "))
            Dim __ctrl20 As CheckBox = Me.__BuildControlselectallsalesman()
            __parser.AddParsedSubObject(__ctrl20)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                            <div style=""height: 180px; overflow: auto;"">" & vbCrLf & "                                "))
            Dim __ctrl21 As CheckBoxList = Me.__BuildControlchksalesman()
            __parser.AddParsedSubObject(__ctrl21)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </div>" & vbCrLf & vbCrLf & "                            <center>" & vbCrLf & "                                "))
            Dim __ctrl22 As Button = Me.__BuildControlbtnsalok()
            __parser.AddParsedSubObject(__ctrl22)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Dim __ctrl23 As Button = Me.__BuildControlbtnsalcancel()
            __parser.AddParsedSubObject(__ctrl23)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(198914, 262, True))
            Dim __ctrl24 As TextBox = Me.__BuildControlTXTPARTY()
            __parser.AddParsedSubObject(__ctrl24)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                        <span class=""dropdown-arrow"">&#9662;</span>" & vbCrLf & vbCrLf & "                        <div id=""chkdropparty"" class=""dropdown-contentparty"">" & vbCrLf & "                            "))
            Dim __ctrl25 As CheckBox = Me.__BuildControlselectallparty()
            __parser.AddParsedSubObject(__ctrl25)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                            <div style=""height: 180px; overflow: auto;"">" & vbCrLf & "                                "))
            Dim __ctrl26 As CheckBoxList = Me.__BuildControlchkparty()
            __parser.AddParsedSubObject(__ctrl26)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </div>" & vbCrLf & vbCrLf & "                            <center>" & vbCrLf & "                                "))
            Dim __ctrl27 As Button = Me.__BuildControlbtnpartyok()
            __parser.AddParsedSubObject(__ctrl27)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Dim __ctrl28 As Button = Me.__BuildControlbtnpartycancel()
            __parser.AddParsedSubObject(__ctrl28)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(199176, 262, True))
            Dim __ctrl29 As TextBox = Me.__BuildControltxtcity()
            __parser.AddParsedSubObject(__ctrl29)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                        <span class=""dropdown-arrow"">&#9662;</span>" & vbCrLf & vbCrLf & "                        <div id=""chkdropcity"" class=""dropdown-contentparty"">" & vbCrLf & "                            "))
            Dim __ctrl30 As CheckBox = Me.__BuildControlchkallcity()
            __parser.AddParsedSubObject(__ctrl30)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                            <div style=""height: 180px; overflow: auto;"">" & vbCrLf & "                                "))
            Dim __ctrl31 As CheckBoxList = Me.__BuildControlchkcity()
            __parser.AddParsedSubObject(__ctrl31)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </div>" & vbCrLf & vbCrLf & "                            <center>" & vbCrLf & "                                "))
            Dim __ctrl32 As Button = Me.__BuildControlbtnokcity()
            __parser.AddParsedSubObject(__ctrl32)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Dim __ctrl33 As Button = Me.__BuildControlbtncanclecity()
            __parser.AddParsedSubObject(__ctrl33)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(199438, 262, True))
            Dim __ctrl34 As TextBox = Me.__BuildControltxtarea()
            __parser.AddParsedSubObject(__ctrl34)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                        <span class=""dropdown-arrow"">&#9662;</span>" & vbCrLf & vbCrLf & "                        <div id=""chkdroparea"" class=""dropdown-contentparty"">" & vbCrLf & "                            "))
            Dim __ctrl35 As CheckBox = Me.__BuildControlchkallarea()
            __parser.AddParsedSubObject(__ctrl35)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                            <div style=""height: 180px; overflow: auto;"">" & vbCrLf & "                                "))
            Dim __ctrl36 As CheckBoxList = Me.__BuildControlchkarea()
            __parser.AddParsedSubObject(__ctrl36)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </div>" & vbCrLf & vbCrLf & "                            <center>" & vbCrLf & "                                "))
            Dim __ctrl37 As Button = Me.__BuildControlBtnokarea()
            __parser.AddParsedSubObject(__ctrl37)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Dim __ctrl38 As Button = Me.__BuildControlBtncancelarea()
            __parser.AddParsedSubObject(__ctrl38)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(199700, 262, True))
            Dim __ctrl39 As TextBox = Me.__BuildControltxtstate()
            __parser.AddParsedSubObject(__ctrl39)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                        <span class=""dropdown-arrow"">&#9662;</span>" & vbCrLf & vbCrLf & "                        <div id=""chkdropstate"" class=""dropdown-contentparty"">" & vbCrLf & "                            "))
            Dim __ctrl40 As CheckBox = Me.__BuildControlchkallstate()
            __parser.AddParsedSubObject(__ctrl40)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                            <div style=""height: 180px; overflow: auto;"">" & vbCrLf & "                                "))
            Dim __ctrl41 As CheckBoxList = Me.__BuildControlchkstate()
            __parser.AddParsedSubObject(__ctrl41)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </div>" & vbCrLf & vbCrLf & "                            <center>" & vbCrLf & "                                "))
            Dim __ctrl42 As Button = Me.__BuildControlbtnokstate()
            __parser.AddParsedSubObject(__ctrl42)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Dim __ctrl43 As Button = Me.__BuildControlBtncanclestate()
            __parser.AddParsedSubObject(__ctrl43)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(199962, 522, True))
            Dim __ctrl44 As TextBox = Me.__BuildControltxtcol()
            __parser.AddParsedSubObject(__ctrl44)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                                        <span class=""dropdown-arrow"">&#9662;</span>" & vbCrLf & vbCrLf & "                                        <div id=""chkdropcol"" class=""dropdown-contentparty"">" & vbCrLf & "                                            "))
            Dim __ctrl45 As CheckBox = Me.__BuildControlchkallcol()
            __parser.AddParsedSubObject(__ctrl45)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                                            <div style=""height: 180px; overflow: auto;"">" & vbCrLf & "                                                "))
            Dim __ctrl46 As CheckBoxList = Me.__BuildControlchkcol()
            __parser.AddParsedSubObject(__ctrl46)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </div>" & vbCrLf & vbCrLf & "                                            <center>" & vbCrLf & "                                                "))
            Dim __ctrl47 As Button = Me.__BuildControlbtnokcol()
            __parser.AddParsedSubObject(__ctrl47)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
            Dim __ctrl48 As Button = Me.__BuildControlbtncanclecol()
            __parser.AddParsedSubObject(__ctrl48)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(200484, 374, True))
            Dim __ctrl49 As TextBox = Me.__BuildControltxtgroup()
            __parser.AddParsedSubObject(__ctrl49)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                                        <span class=""dropdown-arrow"">&#9662;</span>" & vbCrLf & vbCrLf & "                                        <div id=""chkdrpgroup"" class=""dropdown-contentparty"">" & vbCrLf & "                                            "))
            Dim __ctrl50 As CheckBox = Me.__BuildControlchkallgroup()
            __parser.AddParsedSubObject(__ctrl50)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                                            <div style=""height: 180px; overflow: auto;"">" & vbCrLf & "                                                "))
            Dim __ctrl51 As CheckBoxList = Me.__BuildControlchkgroup()
            __parser.AddParsedSubObject(__ctrl51)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </div>" & vbCrLf & vbCrLf & "                                            <center>" & vbCrLf & "                                                "))
            Dim __ctrl52 As Button = Me.__BuildControlbtnokgroup()
            __parser.AddParsedSubObject(__ctrl52)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
            Dim __ctrl53 As Button = Me.__BuildControlButton2()
            __parser.AddParsedSubObject(__ctrl53)
            ' The resource slice opens the range table row. The four range boxes and Save Range
            ' each get their own cell from the literals that follow.
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(200858, 499, True))
            Dim __ctrl54 As TextBox = Me.__BuildControlTXTRange1()
            __parser.AddParsedSubObject(__ctrl54)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    "))
            Dim __ctrl55 As TextBox = Me.__BuildControlTXTRange2()
            __parser.AddParsedSubObject(__ctrl55)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    "))
            Dim __ctrl56 As TextBox = Me.__BuildControlTXTRange3()
            __parser.AddParsedSubObject(__ctrl56)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    "))
            Dim __ctrl57 As TextBox = Me.__BuildControlTXTRange4()
            __parser.AddParsedSubObject(__ctrl57)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & vbCrLf & "                                <td>" & vbCrLf & "                                    "))
            Dim __ctrl58 As Button = Me.__BuildControlbtnrangeok()
            __parser.AddParsedSubObject(__ctrl58)
            ' ledgerContainer scrolls vertically at 58% of the viewport height and holds the
            ' report literal.
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                            </tr>" & vbCrLf & "                        </table>" & vbCrLf & "                        <div id=""ledgerContainer"" style=""overflow-y: auto; height: 58vh;"">" & vbCrLf & "                            "))
            Dim __ctrl59 As Literal = Me.__BuildControlLTRGRDRECEIVABLE()
            __parser.AddParsedSubObject(__ctrl59)
            ' popupOverlay is plain markup outside updPreview, so partial updates of the panel
            ' never replace it.
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </div>" & vbCrLf & "                    </div>" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & vbCrLf & "        </table>" & vbCrLf & vbCrLf & "    </div>" & vbCrLf & "    <div id=""popupOverlay"" class=""popup-overlay"">" & vbCrLf & "    </div>" & vbCrLf & "     "))
            Dim __ctrl60 As UpdatePanel = Me.__BuildControlupdPreview()
            __parser.AddParsedSubObject(__ctrl60)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "           " & vbCrLf))
        End Sub

        ''' <summary>
        ''' Builds the page itself. It sets the title and master page, runs culture setup, and
        ''' registers the two content builders keyed by the master's placeholder IDs. Those keys
        ''' must match ContentPlaceHolder IDs in the master page, or the page fails when the master
        ''' is applied.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Sub __BuildControlTree(ByVal __ctrl As receivable_aspx)
            __ctrl.Title = "UGHARANI MITRA-Receivable"
            ' The master page is set here, before PreInit ends; setting MasterPageFile after that
            ' point raises an exception.
            __ctrl.MasterPageFile = "~/SiteMasterPage.Master"
            ' Culture is initialised before any control is built, so later stages that parse or
            ' format culture-dependent values use it.
            Me.InitializeCulture()
            ' The builders are stored here, not run. The master page instantiates them into its
            ' placeholders later in the life cycle.
            Me.AddContentTemplate("head", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Me.AddContentTemplate("ContentPlaceHolder1", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            ' Whitespace outside the content regions is added as literal children of the page.
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        ''' <summary>
        ''' Entry point the framework calls before the page life cycle begins. The order of steps
        ''' matters: the resource pointer must be set before the control tree is built, because
        ''' resource-based literals read from it.
        ''' </summary>
        <DebuggerNonUserCode>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' Offset 0 marks the start of the shared resource. Every offset used in this class is
            ' measured from it.
            Me.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            ' Turns on request validation for form, query string and cookie values. Reading input
            ' that contains markup-like text then throws HttpRequestValidationException when the
            ' value is first accessed.
            Me.Request.ValidateInput()
        End Sub

        ''' <summary>
        ''' Returns a fixed number that identifies this page type. The page framework uses it in
        ''' view state checks, so it stays the same across requests and instances.
        ''' </summary>
        <DebuggerNonUserCode>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -1158290463
        End Function

        ''' <summary>
        ''' Asynchronous entry point, used because AsyncMode is on. It hands the whole request to
        ''' the page's async processing, which calls cb when finished.
        ''' </summary>
        <DebuggerNonUserCode>
        Public Overridable Function BeginProcessRequest(ByVal context As System.Web.HttpContext, ByVal cb As System.AsyncCallback, ByVal data As Object) As System.IAsyncResult Implements System.Web.IHttpAsyncHandler.BeginProcessRequest
            Return Me.AsyncPageBeginProcessRequest(context, cb, data)
        End Function

        ''' <summary>
        ''' Completes the request started by BeginProcessRequest. It must receive the IAsyncResult
        ''' that BeginProcessRequest returned.
        ''' </summary>
        <DebuggerNonUserCode>
        Public Overridable Sub EndProcessRequest(ByVal ar As System.IAsyncResult) Implements System.Web.IHttpAsyncHandler.EndProcessRequest
            Me.AsyncPageEndProcessRequest(ar)
        End Sub

        ''' <summary>
        ''' Synchronous entry point; it only forwards to the base page's request processing.
        ''' </summary>
        <DebuggerNonUserCode>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
