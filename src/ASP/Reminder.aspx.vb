' Builds the whole control tree of the Reminder page at run time and connects every server event
' to handlers inherited from Reminder. The constructor loads a shared string resource and a file
' dependency list once per application domain. FrameworkInitialize then points the page at that
' resource, builds the tree, registers the dependencies and turns on request validation, in that
' order. __BuildControlTree attaches two content templates. The head template writes style and
' script text from resource slices, with control client IDs spliced in. The main template appends
' toolbar filters, eight popup checkbox lists, a receivables literal, a call history grid and a
' call entry form, and two data-bound literals fill grid rows and remark rows from named data
' fields during binding.
Imports CRMREPORT
Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Namespace Global.ASP
    ''' <summary>
    ''' Page class for Reminder.aspx. It builds the control tree at run time and leaves all
    ''' behaviour to the Reminder base class, which is why every handler attached below is on
    ''' MyBase. IRequiresSessionState gives those handlers read and write access to session state.
    ''' </summary>
    Public Class reminder_aspx
        Inherits Reminder
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        ''' <summary>
        ''' These shared fields serve every request for this page. The first instance built in the
        ''' application domain fills them, and all later instances reuse them.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Holds the object returned by ReadStringResource. Every offset and length passed to
        ''' WriteUTF8ResourceString and CreateResourceBasedLiteralControl indexes into this one
        ''' resource, so those numbers only have meaning against it.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Holds the wrapped dependency list built from the page path and the master path.
        ''' FrameworkInitialize attaches this same list to each instance, so all requests for the
        ''' page share one list.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            ' The Reminder constructor runs before anything here. The control fields assigned
            ' later in this class belong to the base class and stay Nothing until
            ' FrameworkInitialize builds the tree.
            MyBase.New()
            ' Relative paths resolved by this page and its controls are taken from this virtual
            ' path.
            Me.AppRelativeVirtualPath = "~/Reminder.aspx"
            ' Only the first instance reads the resource and builds the dependency list. The flag
            ' is set last, after both shared fields hold their values.
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                ' An upper bound of 1 gives two slots: index 0 for the page and index 1 for its
                ' master.
                Dim dependencies(1) As String
                ' Both paths are app-relative and start with ~/, so they resolve against the
                ' application root whatever folder the site runs under.
                dependencies(0) = "~/Reminder.aspx"
                dependencies(1) = "~/SiteMasterPage.Master"
                ' Listing the master page ties this page to edits of either file, not just
                ' Reminder.aspx.
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
        End Sub

        ''' <summary>
        ''' CType throws InvalidCastException when the configured profile is not a DefaultProfile. A
        ''' missing profile comes back as Nothing.
        ''' </summary>
        Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
            Get
                Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        ''' <summary>
        ''' CType throws InvalidCastException when the running application object is not a
        ''' global_asax.
        ''' </summary>
        Protected ReadOnly Property ApplicationInstance() As global_asax
            Get
                ' Context.ApplicationInstance is the HttpApplication object serving the current
                ' request. The cast gives typed access to members of global_asax.
                Return CType(Me.Context.ApplicationInstance, global_asax)
            End Get
        End Property

        ''' <summary>
        ''' This is the template method for the "head" placeholder, registered in
        ''' __BuildControlTree. It adds no child controls. The container's whole output comes from
        ''' the render delegate set below, which runs when the container renders.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            ' The head content renders through __RenderContent1 rather than through child
            ' controls. That lets it splice rendered client IDs into the script text as the text
            ' is written.
            __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__RenderContent1))
        End Sub

        ''' <summary>
        ''' Writes the head block. Style and script text come from the string resource, and client
        ''' IDs of server controls are inserted where the script needs them. The resource slices run
        ''' back to back: each start is the previous start plus its length. For example, 507943 +
        ''' 6865 = 514808, and 514808 + 2709 = 517517.
        ''' </summary>
        Private Sub __RenderContent1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            ' Offsets in this method rise in one chain: 518299 + 486 = 518785, 518785 + 2869 =
            ' 521654, and 521654 + 5044 = 526698, the start of the first filter block. Each start
            ' is where the previous slice ended.
            Me.WriteUTF8ResourceString(__w, 507943, 6865, False)
            ' Client IDs are written at render time because controls inside a content placeholder
            ' can render with a prefixed id. Script that used the plain server ID would find no
            ' element.
            __w.Write(hdnSelectedRows.ClientID)
            Me.WriteUTF8ResourceString(__w, 514808, 2709, False)
            ' From here the writes alternate between client IDs and short quoted literals. Each
            ' literal closes the string around the ID just written and opens the next one, so the
            ' quote characters have to stay paired or the script block stops parsing.
            __w.Write(txtrefparty.ClientID)
            ' The argument order matches setupDropdown(txtId, dropdownDivId, checkboxListId,
            ' selectAllId). The second argument is a plain HTML id written as a literal, so it has
            ' to equal the id of the matching dropdown div in the body markup.
            __w.Write(""", ""chkDropdownrefparty"", """)
            ' The third argument is the CheckBoxList's client ID. With the default table layout,
            ' the list renders as a table element that carries this ID.
            __w.Write(chkrefparty.ClientID)
            __w.Write(""", """)
            ' The fourth argument is the Select All box's client ID. A CheckBox gives its input
            ' element this ID and renders its label next to it.
            __w.Write(selectallrefparty.ClientID)
            ' Each setupDropdown call binds one textbox to its popup list. The same four-argument
            ' pattern repeats for salesman, party, city, area, state, column and group.
            __w.Write(""");" & vbCrLf & "            setupDropdown(""")
            ' The salesman call follows the same pattern: textbox ID, literal div id, list ID,
            ' Select All ID, then the literal that ends this call and opens the next.
            __w.Write(txtsalesman.ClientID)
            __w.Write(""", ""chkDropdownsalesman"", """)
            __w.Write(chksalesman.ClientID)
            __w.Write(""", """)
            __w.Write(selectallsalesman.ClientID)
            __w.Write(""");" & vbCrLf & "            setupDropdown(""")
            ' The party box keeps its upper-case ID. ClientID is built from the ID as written, so
            ' the script receives TXTPARTY with that case, and the browser matches element IDs
            ' with case.
            __w.Write(TXTPARTY.ClientID)
            __w.Write(""", ""chkdropparty"", """)
            __w.Write(chkparty.ClientID)
            __w.Write(""", """)
            __w.Write(selectallparty.ClientID)
            __w.Write(""");" & vbCrLf & "            setupDropdown(""")
            __w.Write(txtcity.ClientID)
            __w.Write(""", ""chkdropcity"", """)
            __w.Write(chkcity.ClientID)
            __w.Write(""", """)
            ' For city, area, state, column and group, the fourth slot gets a box whose ID starts
            ' with chkall instead of selectall. The position of the argument is what places it in
            ' the call.
            __w.Write(chkallcity.ClientID)
            __w.Write(""");" & vbCrLf & "            setupDropdown(""")
            __w.Write(txtarea.ClientID)
            __w.Write(""", ""chkdroparea"", """)
            __w.Write(chkarea.ClientID)
            __w.Write(""", """)
            __w.Write(chkallarea.ClientID)
            __w.Write(""");" & vbCrLf & "            setupDropdown(""")
            __w.Write(txtstate.ClientID)
            __w.Write(""", ""chkdropstate"", """)
            __w.Write(chkstate.ClientID)
            __w.Write(""", """)
            __w.Write(chkallstate.ClientID)
            __w.Write(""");" & vbCrLf & "            setupDropdown(""")
            __w.Write(txtcol.ClientID)
            __w.Write(""", ""chkdropcol"", """)
            __w.Write(chkcol.ClientID)
            __w.Write(""", """)
            __w.Write(chkallcol.ClientID)
            __w.Write(""");" & vbCrLf & "            setupDropdown(""")
            __w.Write(txtgroup.ClientID)
            __w.Write(""", ""chkdrpgroup"", """)
            __w.Write(chkgroup.ClientID)
            __w.Write(""", """)
            __w.Write(chkallgroup.ClientID)
            ' The remarks call breaks the four-control pattern. Its third argument is the
            ' repeater's client ID, and the rest of the call comes from the slice that follows
            ' rather than from explicit writes.
            __w.Write(""");" & vbCrLf & "            setupDropdown(""")
            __w.Write(txtremarks.ClientID)
            __w.Write(""", ""drpremarks"", """)
            __w.Write(rptArea.ClientID)
            Me.WriteUTF8ResourceString(__w, 517517, 782, False)
            ' txtremarks' client ID is written three times in the head, each time between slices,
            ' so every piece of head script that names the remarks box gets the same rendered ID.
            __w.Write(txtremarks.ClientID)
            Me.WriteUTF8ResourceString(__w, 518299, 486, True)
            ' btnadd's client ID is spliced in once between two slices, so the head script can
            ' name the Add Remarks button by the ID it renders with.
            __w.Write(btnadd.ClientID)
            Me.WriteUTF8ResourceString(__w, 518785, 2869, True)
            __w.Write(txtremarks.ClientID)
            Me.WriteUTF8ResourceString(__w, 521654, 5044, False)
            ' Seven filter blocks follow, one each for party, salesman, ref. party, group, area,
            ' city and state, in that order. Each writes the box's client ID, then the list's
            ' client ID after a # selector, and ends with a slice of 385 to 516 characters. The
            ' column box has no block here; its filter is inline in its own onkeyup attribute.
            __w.Write(TXTPARTY.ClientID)
            ' Each filter function lowercases both the textbox value and each label's text. It
            ' hides the label's parent element when the label text does not contain the typed
            ' value.
            __w.Write(""");" & vbCrLf & "            const filter = input.value.toLowerCase();" & vbCrLf & "            const list = document.querySelectorAll(""#")
            ' The selector text is # followed by the list's rendered ID, so the query is rooted at
            ' that list's element. The remainder of the selector comes from the next slice.
            __w.Write(chkparty.ClientID)
            Me.WriteUTF8ResourceString(__w, 526698, 451, True)
            __w.Write(txtsalesman.ClientID)
            __w.Write(""");" & vbCrLf & "            const filter = input.value.toLowerCase();" & vbCrLf & "            const list = document.querySelectorAll(""#")
            __w.Write(chksalesman.ClientID)
            Me.WriteUTF8ResourceString(__w, 527149, 451, True)
            __w.Write(txtrefparty.ClientID)
            __w.Write(""");" & vbCrLf & "            const filter = input.value.toLowerCase();" & vbCrLf & "            const list = document.querySelectorAll(""#")
            __w.Write(chkrefparty.ClientID)
            Me.WriteUTF8ResourceString(__w, 527600, 453, True)
            __w.Write(txtgroup.ClientID)
            ' The group and area blocks carry different indentation and an extra blank line in
            ' their literals. That is whitespace inside the script and changes nothing about how
            ' it runs.
            __w.Write(""");" & vbCrLf & "                       const filter = input.value.toLowerCase();" & vbCrLf & vbCrLf & "                       const list = document.querySelectorAll(""#")
            __w.Write(chkgroup.ClientID)
            Me.WriteUTF8ResourceString(__w, 528053, 456, True)
            __w.Write(txtarea.ClientID)
            __w.Write(""");" & vbCrLf & "               const filter = input.value.toLowerCase();" & vbCrLf & vbCrLf & "               const list = document.querySelectorAll(""#")
            __w.Write(chkarea.ClientID)
            Me.WriteUTF8ResourceString(__w, 528509, 516, True)
            __w.Write(txtcity.ClientID)
            __w.Write(""");" & vbCrLf & "            const filter = input.value.toLowerCase();" & vbCrLf & "            const list = document.querySelectorAll(""#")
            __w.Write(chkcity.ClientID)
            Me.WriteUTF8ResourceString(__w, 529025, 453, True)
            __w.Write(txtstate.ClientID)
            __w.Write(""");" & vbCrLf & "            const filter = input.value.toLowerCase();" & vbCrLf & "            const list = document.querySelectorAll(""#")
            __w.Write(chkstate.ClientID)
            ' The head output ends at 529478 + 385 = 529863. That is exactly the start of the
            ' first slice used in the remarks panel template, so the head and body slices form one
            ' unbroken run of the resource.
            Me.WriteUTF8ResourceString(__w, 529478, 385, True)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As ListItem
            ' The server reads the value "onlypending" on postback; "Receivable" is only the
            ' visible text. Selected makes this the choice on first load.
            Return New ListItem() With {.Value = "onlypending", .Selected = True, .Text = "Receivable"}
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As ListItemCollection)
            ' Only one item is added here, so on first render the format list holds the Receivable
            ' choice alone.
            Dim item As ListItem = Me.__BuildControl__control3()
            __ctrl.Add(item)
        End Sub

        ''' <summary>
        ''' Every control builder in this class follows the same steps. It creates the control,
        ''' stores it in the inherited field, sets TemplateControl to this page, applies the theme
        ''' skin, sets the ID and other properties, attaches handlers, and returns the control to a
        ''' caller that adds it to its parent.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControldrprecformatename() As DropDownList
            Dim __ctrl As New DropDownList()
            ' The page field is assigned before any property is set, so the base class sees the
            ' same instance that goes into the tree.
            Me.drprecformatename = __ctrl
            __ctrl.TemplateControl = Me
            ' Skin properties go on first. The explicit settings on the following lines are
            ' applied afterwards and so override the theme.
            __ctrl.ApplyStyleSheetSkin(Me)
            ' The ID is set after the skin is applied. Skins are chosen by control type and
            ' SkinID, not by ID, so this order does not change which skin applies.
            __ctrl.ID = "drprecformatename"
            ' AutoPostBack makes a format change submit the form at once, raising
            ' SelectedIndexChanged on that request.
            __ctrl.AutoPostBack = True
            __ctrl.CssClass = "input"
            Me.__BuildControl__control2(__ctrl.Items)
            ' Removing before adding keeps exactly one subscription. RemoveHandler on a handler
            ' that is not attached does nothing.
            RemoveHandler __ctrl.SelectedIndexChanged, AddressOf MyBase.drprecformatename_SelectedIndexChanged
            ' AddressOf MyBase binds to the Reminder implementation even if this class declared a
            ' member with the same name. Every handler pair below follows the same remove-then-add
            ' form.
            AddHandler __ctrl.SelectedIndexChanged, AddressOf MyBase.drprecformatename_SelectedIndexChanged
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtDate() As TextBox
            Dim __ctrl As New TextBox()
            Me.txtDate = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "txtDate"
            __ctrl.CssClass = "input"
            ' Posts back on the browser change event. For a typed date that event fires when the
            ' box loses focus.
            __ctrl.AutoPostBack = True
            RemoveHandler __ctrl.TextChanged, AddressOf MyBase.txtDate_TextChanged
            ' TextChanged is raised on the postback only when the posted text differs from the
            ' text the box held before the request.
            AddHandler __ctrl.TextChanged, AddressOf MyBase.txtDate_TextChanged
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlcal1() As AjaxControlToolkit.CalendarExtender
            ' The calendar extender renders no visible control of its own. On the client it
            ' attaches a date picker to its target box and writes the picked date into that box.
            Dim __ctrl As New AjaxControlToolkit.CalendarExtender()
            Me.cal1 = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "cal1"
            ' The extender finds its target by server ID within the same naming container, so this
            ' string must stay equal to txtDate's ID.
            CType(__ctrl, ExtenderControl).TargetControlID = "txtDate"
            ' Picked dates are written day first with slashes. Server-side parsing of txtDate has
            ' to expect that order, not month first.
            __ctrl.Format = "dd/MM/yyyy"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkfreight() As CheckBox
            Dim __ctrl As New CheckBox()
            Me.chkfreight = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "chkfreight"
            ' All three filter boxes start checked. Each change posts back at once through its own
            ' CheckedChanged handler.
            __ctrl.Checked = True
            __ctrl.AutoPostBack = True
            __ctrl.Text = "Freight"
            RemoveHandler __ctrl.CheckedChanged, AddressOf MyBase.chkfreight_CheckedChanged
            ' CheckedChanged is raised only when the posted state differs from the previous state.
            ' A postback that leaves the box unchanged does not call this handler.
            AddHandler __ctrl.CheckedChanged, AddressOf MyBase.chkfreight_CheckedChanged
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkbill() As CheckBox
            Dim __ctrl As New CheckBox()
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

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkoverdue() As CheckBox
            Dim __ctrl As New CheckBox()
            Me.chkoverdue = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "chkoverdue"
            __ctrl.Checked = True
            __ctrl.AutoPostBack = True
            ' Text sets the label rendered beside the box. The posted value only shows whether the
            ' box was checked; the label text is not sent.
            __ctrl.Text = "Over Due"
            RemoveHandler __ctrl.CheckedChanged, AddressOf MyBase.chkoverdue_CheckedChanged
            AddHandler __ctrl.CheckedChanged, AddressOf MyBase.chkoverdue_CheckedChanged
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnrefresh() As Button
            Dim __ctrl As New Button()
            Me.btnrefresh = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnrefresh"
            __ctrl.Text = "Refresh"
            __ctrl.CssClass = "btn btn-primary"
            RemoveHandler __ctrl.Click, AddressOf MyBase.btnrefresh_Click
            ' Refresh, Excel and PDF each raise their own base class Click handler. None of them
            ' sits inside the remarks UpdatePanel, so each click posts and reloads the whole page.
            AddHandler __ctrl.Click, AddressOf MyBase.btnrefresh_Click
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnexcel() As Button
            Dim __ctrl As New Button()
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

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnpdf() As Button
            Dim __ctrl As New Button()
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

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnPrintLedger() As Button
            Dim __ctrl As New Button()
            Me.btnPrintLedger = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnPrintLedger"
            __ctrl.Text = "Print"
            __ctrl.CssClass = "btn btn-danger"
            ' Returning false cancels the button's submit. Print therefore runs only in the
            ' browser and raises no server event.
            __ctrl.OnClientClick = "printLedger(); return false;"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtrefparty() As TextBox
            Dim __ctrl As New TextBox()
            Me.txtrefparty = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "txtrefparty"
            __ctrl.CssClass = "dropdown-textbox"
            ' HTML attribute names are case insensitive, so Placeholder written with a capital P
            ' works as the placeholder attribute.
            CType(__ctrl, IAttributeAccessor).SetAttribute("Placeholder", "Select Ref. Party")
            ' Runs the client-side filter on every key release, with no postback.
            CType(__ctrl, IAttributeAccessor).SetAttribute("onkeyup", "filterref()")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlselectallrefparty() As CheckBox
            ' Select All works only in the browser: setupDropdown checks or clears every box in
            ' the list on this box's change event. It has no AutoPostBack.
            Dim __ctrl As New CheckBox()
            Me.selectallrefparty = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Text = "--Select All--"
            __ctrl.ID = "selectallrefparty"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkrefparty() As CheckBoxList
            Dim __ctrl As New CheckBoxList()
            ' The list has no items at build time, so anything it shows has to be added at run
            ' time. With view state on, added items are kept across postbacks.
            Me.chkrefparty = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "chkrefparty"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnrefpokk() As Button
            Dim __ctrl As New Button()
            Me.btnrefpokk = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnrefpokk"
            __ctrl.Text = "Ok"
            __ctrl.Width = New Unit(100.0, UnitType.Pixel)
            RemoveHandler __ctrl.Click, AddressOf MyBase.btnrefpokk_Click
            ' Each Ok button raises its own base class Click handler on a full postback. The ticks
            ' of every list on the page are posted along with that request.
            AddHandler __ctrl.Click, AddressOf MyBase.btnrefpokk_Click
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnrefpcancel() As Button
            Dim __ctrl As New Button()
            Me.btnrefpcancel = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnrefpcancel"
            __ctrl.Text = "Cancel"
            __ctrl.Width = New Unit(100.0, UnitType.Pixel)
            ' No Click handler is attached. A Button still submits the form by default, so a click
            ' posts back and runs the page life cycle without raising a Click handler from this
            ' class.
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtsalesman() As TextBox
            Dim __ctrl As New TextBox()
            Me.txtsalesman = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "txtsalesman"
            __ctrl.CssClass = "dropdown-textbox"
            CType(__ctrl, IAttributeAccessor).SetAttribute("Placeholder", "Select SalesMan")
            CType(__ctrl, IAttributeAccessor).SetAttribute("onkeyup", "filtersal()")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlselectallsalesman() As CheckBox
            Dim __ctrl As New CheckBox()
            Me.selectallsalesman = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Text = "--Select All--"
            __ctrl.ID = "selectallsalesman"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchksalesman() As CheckBoxList
            Dim __ctrl As New CheckBoxList()
            Me.chksalesman = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "chksalesman"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnsalok() As Button
            Dim __ctrl As New Button()
            Me.btnsalok = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnsalok"
            __ctrl.Text = "Ok"
            ' The Ok and Cancel buttons are 100 pixels wide for the ref. party, salesman, party
            ' and group lists, 70 for city and area, and 90 for state and column.
            __ctrl.Width = New Unit(100.0, UnitType.Pixel)
            RemoveHandler __ctrl.Click, AddressOf MyBase.btnsalok_Click
            AddHandler __ctrl.Click, AddressOf MyBase.btnsalok_Click
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnsalcancel() As Button
            Dim __ctrl As New Button()
            Me.btnsalcancel = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnsalcancel"
            __ctrl.Text = "Cancel"
            __ctrl.Width = New Unit(100.0, UnitType.Pixel)
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlTXTPARTY() As TextBox
            Dim __ctrl As New TextBox()
            Me.TXTPARTY = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "TXTPARTY"
            __ctrl.CssClass = "dropdown-textbox"
            CType(__ctrl, IAttributeAccessor).SetAttribute("Placeholder", "Select Party")
            ' The party box calls filterParty with a capital P, unlike the all-lowercase filter
            ' names of the other boxes. Each name has to match the function the head script
            ' defines.
            CType(__ctrl, IAttributeAccessor).SetAttribute("onkeyup", "filterParty()")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlselectallparty() As CheckBox
            Dim __ctrl As New CheckBox()
            Me.selectallparty = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Text = "--Select All--"
            __ctrl.ID = "selectallparty"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkparty() As CheckBoxList
            Dim __ctrl As New CheckBoxList()
            Me.chkparty = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "chkparty"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnpartyok() As Button
            Dim __ctrl As New Button()
            Me.btnpartyok = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnpartyok"
            __ctrl.Text = "Ok"
            __ctrl.Width = New Unit(100.0, UnitType.Pixel)
            RemoveHandler __ctrl.Click, AddressOf MyBase.btnpartyok_Click
            AddHandler __ctrl.Click, AddressOf MyBase.btnpartyok_Click
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnpartycancel() As Button
            Dim __ctrl As New Button()
            Me.btnpartycancel = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnpartycancel"
            __ctrl.Text = "Cancel"
            __ctrl.Width = New Unit(100.0, UnitType.Pixel)
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtcity() As TextBox
            Dim __ctrl As New TextBox()
            Me.txtcity = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "txtcity"
            __ctrl.CssClass = "dropdown-textbox"
            CType(__ctrl, IAttributeAccessor).SetAttribute("Placeholder", "Select city")
            CType(__ctrl, IAttributeAccessor).SetAttribute("onkeyup", "filtercity()")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkallcity() As CheckBox
            Dim __ctrl As New CheckBox()
            Me.chkallcity = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Text = "--Select All--"
            __ctrl.ID = "chkallcity"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkcity() As CheckBoxList
            Dim __ctrl As New CheckBoxList()
            Me.chkcity = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "chkcity"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnokcity() As Button
            Dim __ctrl As New Button()
            Me.btnokcity = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnokcity"
            __ctrl.Text = "Ok"
            ' City and area use 70-pixel Ok and Cancel buttons, narrower than the 100 pixels used
            ' by the party lists.
            __ctrl.Width = New Unit(70.0, UnitType.Pixel)
            RemoveHandler __ctrl.Click, AddressOf MyBase.btnokcity_Click
            AddHandler __ctrl.Click, AddressOf MyBase.btnokcity_Click
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtncanclecity() As Button
            Dim __ctrl As New Button()
            Me.btncanclecity = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btncanclecity"
            __ctrl.Text = "Cancel"
            __ctrl.Width = New Unit(70.0, UnitType.Pixel)
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtarea() As TextBox
            Dim __ctrl As New TextBox()
            Me.txtarea = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "txtarea"
            __ctrl.CssClass = "dropdown-textbox"
            CType(__ctrl, IAttributeAccessor).SetAttribute("Placeholder", "Select area")
            CType(__ctrl, IAttributeAccessor).SetAttribute("onkeyup", "filterarea()")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkallarea() As CheckBox
            Dim __ctrl As New CheckBox()
            Me.chkallarea = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Text = "--Select All--"
            __ctrl.ID = "chkallarea"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkarea() As CheckBoxList
            Dim __ctrl As New CheckBoxList()
            Me.chkarea = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "chkarea"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlBtnokarea() As Button
            Dim __ctrl As New Button()
            Me.Btnokarea = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "Btnokarea"
            __ctrl.Text = "Ok"
            __ctrl.Width = New Unit(70.0, UnitType.Pixel)
            RemoveHandler __ctrl.Click, AddressOf MyBase.Btnokarea_Click
            AddHandler __ctrl.Click, AddressOf MyBase.Btnokarea_Click
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlBtncancelarea() As Button
            Dim __ctrl As New Button()
            Me.Btncancelarea = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "Btncancelarea"
            __ctrl.Text = "Cancel"
            __ctrl.Width = New Unit(70.0, UnitType.Pixel)
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtstate() As TextBox
            Dim __ctrl As New TextBox()
            Me.txtstate = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "txtstate"
            __ctrl.CssClass = "dropdown-textbox"
            CType(__ctrl, IAttributeAccessor).SetAttribute("Placeholder", "Select State")
            CType(__ctrl, IAttributeAccessor).SetAttribute("onkeyup", "filterstate()")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkallstate() As CheckBox
            Dim __ctrl As New CheckBox()
            Me.chkallstate = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Text = "--Select All--"
            __ctrl.ID = "chkallstate"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkstate() As CheckBoxList
            Dim __ctrl As New CheckBoxList()
            Me.chkstate = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "chkstate"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnokstate() As Button
            Dim __ctrl As New Button()
            Me.btnokstate = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnokstate"
            __ctrl.Text = "Ok"
            __ctrl.Width = New Unit(90.0, UnitType.Pixel)
            RemoveHandler __ctrl.Click, AddressOf MyBase.btnokstate_Click
            AddHandler __ctrl.Click, AddressOf MyBase.btnokstate_Click
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlBtncanclestate() As Button
            Dim __ctrl As New Button()
            Me.Btncanclestate = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "Btncanclestate"
            __ctrl.Text = "Cancel"
            __ctrl.Width = New Unit(90.0, UnitType.Pixel)
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtcol() As TextBox
            Dim __ctrl As New TextBox()
            Me.txtcol = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "txtcol"
            __ctrl.CssClass = "dropdown-textbox"
            CType(__ctrl, IAttributeAccessor).SetAttribute("Placeholder", "Select Column")
            ' The column filter is inline. It lowercases the typed text and, for each label under
            ' #chkdropcol's table, shows or hides the label's parent. Typing "mob" keeps
            ' MobileNumber and MobileNumber2 and hides CityName and AreaName, because indexOf
            ' returns -1 for them. An empty box matches every label, since indexOf of an empty
            ' string is 0. The selector uses the literal div id, not a ClientID, so no rendered
            ' prefix affects it.
            CType(__ctrl, IAttributeAccessor).SetAttribute("onkeyup", "var f=this.value.toLowerCase();document.querySelectorAll('#chkdropcol table label').forEach(function(l){l.parentElement.style.display=l.textContent.toLowerCase().indexOf(f)>-1?'':'none';});")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkallcol() As CheckBox
            Dim __ctrl As New CheckBox()
            Me.chkallcol = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Text = "--Select All--"
            __ctrl.ID = "chkallcol"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As ListItem
            ' Only Text is set here. ListItem.Value falls back to Text, so the server reads these
            ' column names as both label and value.
            Return New ListItem() With {.Text = "CityName"}
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As ListItem
            Return New ListItem() With {.Text = "AreaName"}
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As ListItem
            Return New ListItem() With {.Text = "MobileNumber"}
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As ListItem
            Return New ListItem() With {.Text = "MobileNumber2"}
        End Function

        ''' <summary>
        ''' Items are added in this order and render in it: city, area, first mobile, second mobile.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control4(ByVal __ctrl As ListItemCollection)
            Dim cityItem As ListItem = Me.__BuildControl__control5()
            __ctrl.Add(cityItem)
            Dim areaItem As ListItem = Me.__BuildControl__control6()
            __ctrl.Add(areaItem)
            Dim mobileItem As ListItem = Me.__BuildControl__control7()
            __ctrl.Add(mobileItem)
            Dim mobile2Item As ListItem = Me.__BuildControl__control8()
            ' The fourth item goes in last, so MobileNumber2 renders at the bottom of the column
            ' list, below MobileNumber.
            __ctrl.Add(mobile2Item)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkcol() As CheckBoxList
            Dim __ctrl As New CheckBoxList()
            Me.chkcol = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "chkcol"
            ' These items exist from construction, so the column list is filled before any data
            ' binding. The other checkbox lists on the page start empty.
            Me.__BuildControl__control4(__ctrl.Items)
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnokcol() As Button
            Dim __ctrl As New Button()
            Me.btnokcol = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnokcol"
            __ctrl.Text = "Ok"
            __ctrl.Width = New Unit(90.0, UnitType.Pixel)
            RemoveHandler __ctrl.Click, AddressOf MyBase.btnokcol_Click
            AddHandler __ctrl.Click, AddressOf MyBase.btnokcol_Click
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtncanclecol() As Button
            Dim __ctrl As New Button()
            Me.btncanclecol = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btncanclecol"
            __ctrl.Text = "Cancel"
            __ctrl.Width = New Unit(90.0, UnitType.Pixel)
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtgroup() As TextBox
            Dim __ctrl As New TextBox()
            Me.txtgroup = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "txtgroup"
            __ctrl.CssClass = "dropdown-textbox"
            CType(__ctrl, IAttributeAccessor).SetAttribute("Placeholder", "Select GROUP")
            CType(__ctrl, IAttributeAccessor).SetAttribute("onkeyup", "filtergroup()")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkallgroup() As CheckBox
            Dim __ctrl As New CheckBox()
            Me.chkallgroup = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Text = "--Select All--"
            __ctrl.ID = "chkallgroup"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkgroup() As CheckBoxList
            Dim __ctrl As New CheckBoxList()
            Me.chkgroup = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "chkgroup"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnokgroup() As Button
            Dim __ctrl As New Button()
            Me.btnokgroup = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnokgroup"
            __ctrl.Text = "Ok"
            __ctrl.Width = New Unit(100.0, UnitType.Pixel)
            RemoveHandler __ctrl.Click, AddressOf MyBase.btnokgroup_Click
            AddHandler __ctrl.Click, AddressOf MyBase.btnokgroup_Click
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlButton2() As Button
            Dim __ctrl As New Button()
            Me.Button2 = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            ' The group list's Cancel button has the ID Button2 rather than a name following the
            ' other lists. Code that looks it up has to use Button2.
            __ctrl.ID = "Button2"
            __ctrl.Text = "Cancel"
            __ctrl.Width = New Unit(100.0, UnitType.Pixel)
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldrpselectformate() As DropDownList
            Dim __ctrl As New DropDownList()
            Me.drpselectformate = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            ' drpselectformate gets no items, no AutoPostBack and no handler here. Its selected
            ' value travels with whatever postback another control starts.
            __ctrl.ID = "drpselectformate"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnSelectedRows() As HiddenField
            Dim __ctrl As New HiddenField()
            ' A HiddenField renders a hidden input. Its value goes back with every postback, and
            ' no ValueChanged handler is attached here.
            Me.hdnSelectedRows = __ctrl
            __ctrl.TemplateControl = Me
            ' The head script receives this field's client ID. Renaming the ID means the script
            ' text must change with it.
            __ctrl.ID = "hdnSelectedRows"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLTRGRDRECEIVABLE() As Literal
            Dim __ctrl As New Literal()
            Me.LTRGRDRECEIVABLE = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "LTRGRDRECEIVABLE"
            ' Transform mode passes Text through without HTML encoding. Whatever the code-behind
            ' assigns is emitted as markup and must already be well formed.
            __ctrl.Mode = LiteralMode.Transform
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnshowhistory() As Button
            Dim __ctrl As New Button()
            Me.btnshowhistory = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnshowhistory"
            ' Button text renders as the input's value attribute, so the scroll emoji and the
            ' words appear together on the button face.
            __ctrl.Text = "📜 More History"
            ' Line breaks inside the style value are treated by browsers as whitespace between
            ' declarations.
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "background:#1e88e5;" & vbCrLf & "               color:white;" & vbCrLf & "               border:none;" & vbCrLf & "               padding:6px 14px;" & vbCrLf & "               border-radius:6px;" & vbCrLf & "               cursor:pointer;" & vbCrLf & "               font-size:13px;")
            RemoveHandler __ctrl.Click, AddressOf MyBase.btnshowhistory_Click
            AddHandler __ctrl.Click, AddressOf MyBase.btnshowhistory_Click
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control9(ByVal __ctrl As Control)
            ' The empty-data template is one static literal. It needs no binding and shows the
            ' same message whenever the bound source has no rows.
            CType(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                            <div style=""padding: 25px; text-align: center; color: #999; font-size: 15px;"">" & vbCrLf & "                                No Call History Found" & vbCrLf & vbCrLf & "               " & vbCrLf & "                            </div>" & vbCrLf & vbCrLf & "                        "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As DataBoundLiteralControl
            ' Five static strings surround four bound values and are written alternately: static
            ' 0, value 0, static 1, and so on to value 3, static 4. SetDataBoundString indexes
            ' therefore run from 0 to 3.
            Dim __ctrl As New DataBoundLiteralControl(5, 4) With {.TemplateControl = Me}
            ' Static piece 0 opens the row card and ends right after the calendar emoji of the
            ' call date caption, so bound value 0, the call date, lands there.
            __ctrl.SetStaticString(0, vbCrLf & vbCrLf & "                                    <div style=""padding: 12px 15px; border-bottom: 1px solid #eef2f7; transition: 0.3s; font-family: Arial;"">" & vbCrLf & vbCrLf & "                                        <!-- TOP ROW -->" & vbCrLf & "                                        <div style=""display: flex; justify-content: space-between; align-items: center; margin-bottom: 6px;"">" & vbCrLf & vbCrLf & "                                            <span style=""color: #1e88e5; font-weight: bold; font-size: 14px;"">Call Date 📅 ")
            ' Piece 1 closes the call date span and opens the reminder span, so bound value 1 is
            ' the reminder date.
            __ctrl.SetStaticString(1, vbCrLf & vbCrLf & "                                </span>" & vbCrLf & "                                          " & vbCrLf & "                                            <span style=""color: #1e88e5; font-weight: bold; font-size: 14px;"">Reminder :" & vbCrLf & "                                   " & vbCrLf & "                                               📅 ")
            ' Piece 2 closes the top row and opens the centred remark div, which receives bound
            ' value 2.
            __ctrl.SetStaticString(2, vbCrLf & vbCrLf & "                                </span>" & vbCrLf & "                                       " & vbCrLf & "                                        </div>" & vbCrLf & vbCrLf & "                                        <!-- REMARK -->" & vbCrLf & "                                        <div style=""color: #333; font-size: 15px; font-weight: 600; margin-bottom: 5px;text-align:center"">" & vbCrLf & "                                            " & vbCrLf & "                                            ")
            ' Piece 3 closes the remark div and opens the extra remark div for bound value 3.
            ' Piece 4 then closes that div and the card.
            __ctrl.SetStaticString(3, vbCrLf & "                                        </div>" & vbCrLf & vbCrLf & "                                        <!-- EXTRA REMARK -->" & vbCrLf & "                                        <div style=""color: #666; font-size: 13px; line-height: 1.4;"">" & vbCrLf & vbCrLf & "                                            ")
            __ctrl.SetStaticString(4, vbCrLf & "                                        </div>" & vbCrLf & vbCrLf & "                                    </div>" & vbCrLf & vbCrLf & "                                ")
            ' Each grid row builds its own literal from the template, so this handler is attached
            ' once per row and runs once per row when the grid binds.
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control13
            Return __ctrl
        End Function

        Public Sub __DataBind__control13(ByVal sender As Object, ByVal e As System.EventArgs)
            ' The sender is the literal of the row being bound. Me.Eval reads from the data item
            ' the page is binding at that moment, which is the current grid row.
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
            ' CALLDATE must hold a date on every row, because Convert.ToDateTime throws on DBNull
            ' or on text it cannot parse. The display format uses dashes (dd-MM-yyyy), unlike the
            ' dd/MM/yyyy of the toolbar picker.
            target.SetDataBoundString(0, Convert.ToString(Convert.ToDateTime(Me.Eval("CALLDATE")).ToString("dd-MM-yyyy"), CultureInfo.CurrentCulture))
            ' REMINDERDATE follows the same rule. One row without a reminder date stops the whole
            ' grid from binding.
            target.SetDataBoundString(1, Convert.ToString(Convert.ToDateTime(Me.Eval("REMINDERDATE")).ToString("dd-MM-yyyy"), CultureInfo.CurrentCulture))
            ' Remarks are HTML encoded, so text with '<' or '&' shows literally. The dates above
            ' need no encoding because their format yields only digits and dashes.
            target.SetDataBoundString(2, System.Web.HttpUtility.HtmlEncode(Convert.ToString(Me.Eval("REMARKS"), CultureInfo.CurrentCulture)))
            ' Convert.ToString returns an empty string for DBNull, so a missing extra remark
            ' leaves the lower div empty rather than stopping the bind, unlike the two date
            ' fields. A remark such as a<b renders as a&lt;b.
            target.SetDataBoundString(3, System.Web.HttpUtility.HtmlEncode(Convert.ToString(Me.Eval("EXTRA_REMARKS"), CultureInfo.CurrentCulture)))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control12(ByVal __ctrl As Control)
            Dim literal As DataBoundLiteralControl = Me.__BuildControl__control13()
            ' Each row's template instance receives exactly one child, the data-bound literal, and
            ' all of the card markup lives inside it.
            CType(__ctrl, IParserAccessor).AddParsedSubObject(literal)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As TemplateField
            ' A bindable template builder, so Eval inside the item template reads each row's data
            ' item.
            Return New TemplateField() With {.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control12), Nothing)}
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control10(ByVal __ctrl As DataControlFieldCollection)
            Dim field As TemplateField = Me.__BuildControl__control11()
            __ctrl.Add(field)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlgrdcall() As GridView
            Dim __ctrl As New GridView()
            Me.grdcall = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            ' Shown in place of rows when the bound source has none. With the header hidden, it is
            ' then the only content of the grid.
            __ctrl.EmptyDataTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control9))
            __ctrl.ID = "grdcall"
            ' With AutoGenerateColumns off, the single template field below is the whole row
            ' layout. Source columns other than the four it reads are ignored.
            __ctrl.AutoGenerateColumns = False
            ' The grid fills 100 percent of its enclosing div. That div's 180-pixel maximum height
            ' and vertical scroll come from the literal written just before the grid.
            __ctrl.Width = New Unit(100.0, UnitType.Percentage)
            ' With no grid lines and no border, the only separators between rows are the bottom
            ' borders drawn inside each card.
            __ctrl.GridLines = GridLines.None
            ' No header row is rendered; each data row is a self-contained card carrying its own
            ' captions.
            __ctrl.ShowHeader = False
            __ctrl.BorderStyle = BorderStyle.None
            ' The template field is added after the grid settings and is the grid's only column.
            Me.__BuildControl__control10(__ctrl.Columns)
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblName() As Label
            Dim __ctrl As New Label()
            ' No text is set on the name, mobile and bill amount labels here, so each renders as
            ' an empty span until Text is assigned.
            Me.lblName = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "lblName"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblmobile() As Label
            Dim __ctrl As New Label()
            Me.lblmobile = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "lblmobile"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblbillamount() As Label
            Dim __ctrl As New Label()
            Me.lblbillamount = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "lblbillamount"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As HtmlTableCell
            ' The "td" argument makes this cell render as a td element. Its caption is a fixed
            ' literal followed by whitespace.
            Dim __ctrl As New HtmlTableCell("td")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "padding: 8px; font-weight: bold; color: #444;")
            CType(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl("Freight Amount" & vbCrLf & "                        "))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblfamounr() As Label
            Dim __ctrl As New Label()
            Me.lblfamounr = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "lblfamounr"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As HtmlTableCell
            Dim __ctrl As New HtmlTableCell("td")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "padding: 8px; color: #d35400; font-weight: bold;")
            ' The rupee sign is fixed text in front of the label, so the label should hold the
            ' number alone.
            CType(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl("₹" & vbCrLf & "                            "))
            ' The amount label sits between the rupee sign literal and a trailing whitespace
            ' literal, so its number renders right after the sign.
            Dim amountLabel As Label = Me.__BuildControllblfamounr()
            CType(__ctrl, IParserAccessor).AddParsedSubObject(amountLabel)
            CType(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control14(ByVal __ctrl As HtmlTableCellCollection)
            Dim captionCell As HtmlTableCell = Me.__BuildControl__control15()
            __ctrl.Add(captionCell)
            Dim valueCell As HtmlTableCell = Me.__BuildControl__control16()
            __ctrl.Add(valueCell)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlfreighttr() As HtmlTableRow
            Dim __ctrl As New HtmlTableRow()
            ' As a server control, the row can be shown or hidden as one unit, caption and amount
            ' together.
            Me.freighttr = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "background: #f7f7f7;")
            __ctrl.ID = "freighttr"
            ' The caption cell is added first, then the amount cell holding lblfamounr, so the
            ' caption renders on the left.
            Me.__BuildControl__control14(__ctrl.Cells)
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtreminderdate() As TextBox
            Dim __ctrl As New TextBox()
            Me.txtreminderdate = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "txtreminderdate"
            ' Takes a count of days, as the placeholder says, not a date.
            CType(__ctrl, IAttributeAccessor).SetAttribute("placeholder", "Enter Days")
            ' Style is set as a raw attribute and written as given. It applies together with
            ' CssClass input below, and the inline declarations win where the two overlap.
            CType(__ctrl, IAttributeAccessor).SetAttribute("Style", "width: 100%; padding: 10px 12px; border: 1px solid #ccc; border-radius: 6px; font-size: 14px; outline: none; box-sizing: border-box; background: #fff; transition: 0.3s;")
            __ctrl.CssClass = "input"
            ' onlyNumbers rejects key codes above 31 that fall outside 48-57 ('0' to '9'). So '.'
            ' (46) and '-' (45) never reach the box, and only whole day counts can be typed.
            ' Control keys such as backspace (8) still pass.
            CType(__ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return onlyNumbers(event)")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtPromiseBill() As TextBox
            Dim __ctrl As New TextBox()
            Me.txtPromiseBill = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "txtPromiseBill"
            ' Renders as type=number. The step and min below are checked only by the browser; the
            ' server still receives plain text that it has to parse.
            __ctrl.TextMode = TextBoxMode.Number
            ' Step 0.01 allows two decimal places: the browser accepts 1250.75 and flags 1250.755.
            CType(__ctrl, IAttributeAccessor).SetAttribute("step", "0.01")
            ' With min 0 and step 0.01, the browser treats 0, 0.01, 0.02 and so on as valid steps
            ' and flags any negative number.
            CType(__ctrl, IAttributeAccessor).SetAttribute("min", "0")
            CType(__ctrl, IAttributeAccessor).SetAttribute("placeholder", "Bill amount promised")
            ' autocomplete off asks the browser not to offer earlier entries for this box.
            CType(__ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(__ctrl, IAttributeAccessor).SetAttribute("Style", "width: 100%; padding: 10px 12px; border: 1px solid #ccc; border-radius: 6px; font-size: 14px; box-sizing: border-box;")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control18() As HtmlTableCell
            Dim __ctrl As New HtmlTableCell("td")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "padding: 10px; font-weight: bold; color: #444;")
            ' The caption literal has no surrounding whitespace, so the cell holds the caption
            ' text alone.
            CType(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl("Promise Freight Amt"))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtPromiseFreight() As TextBox
            Dim __ctrl As New TextBox()
            Me.txtPromiseFreight = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "txtPromiseFreight"
            ' The freight field gets the same browser-only limits as the bill field: two decimals,
            ' no negatives.
            __ctrl.TextMode = TextBoxMode.Number
            CType(__ctrl, IAttributeAccessor).SetAttribute("step", "0.01")
            CType(__ctrl, IAttributeAccessor).SetAttribute("min", "0")
            CType(__ctrl, IAttributeAccessor).SetAttribute("placeholder", "Freight amount promised")
            CType(__ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(__ctrl, IAttributeAccessor).SetAttribute("Style", "width: 100%; padding: 10px 12px; border: 1px solid #ccc; border-radius: 6px; font-size: 14px; box-sizing: border-box;")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control19() As HtmlTableCell
            Dim __ctrl As New HtmlTableCell("td")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "padding: 10px;")
            CType(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            ' The promise freight box is wrapped in whitespace literals inside its cell, in the
            ' same way as the freight amount label.
            Dim promiseFreightBox As TextBox = Me.__BuildControltxtPromiseFreight()
            CType(__ctrl, IParserAccessor).AddParsedSubObject(promiseFreightBox)
            CType(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control17(ByVal __ctrl As HtmlTableCellCollection)
            Dim captionCell As HtmlTableCell = Me.__BuildControl__control18()
            __ctrl.Add(captionCell)
            Dim valueCell As HtmlTableCell = Me.__BuildControl__control19()
            __ctrl.Add(valueCell)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlpromisefreighttr() As HtmlTableRow
            Dim __ctrl As New HtmlTableRow()
            ' This server row, like freighttr, lets the promise freight caption and its box be
            ' hidden or shown together through one control.
            Me.promisefreighttr = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "promisefreighttr"
            Me.__BuildControl__control17(__ctrl.Cells)
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtremarks() As TextBox
            Dim __ctrl As New TextBox()
            Me.txtremarks = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "txtremarks"
            __ctrl.CssClass = "dropdown-textbox"
            CType(__ctrl, IAttributeAccessor).SetAttribute("Placeholder", "Select Remarks")
            ' filterremarks receives the event object, unlike the other filter functions, which
            ' take no argument.
            CType(__ctrl, IAttributeAccessor).SetAttribute("onkeyup", "filterremarks(event)")
            ' Clicking selects the current text, so typing replaces the chosen remark instead of
            ' adding to it.
            CType(__ctrl, IAttributeAccessor).SetAttribute("onclick", "this.select();")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control22() As DataBoundLiteralControl
            ' Three static pieces surround two bound values. The sqlremid goes inside the
            ' selectItem('...') call, and the remark text goes inside the cell.
            Dim __ctrl As New DataBoundLiteralControl(3, 2) With {.TemplateControl = Me}
            ' With sqlremid 17 and the remark Paid soon, the three pieces and two values render as
            ' a tr with onclick="selectItem('17')" around a 220-pixel cell holding Paid soon.
            __ctrl.SetStaticString(0, vbCrLf & "                                                            <tr onclick=""selectItem('")
            ' Piece 1 closes the onclick attribute and the tr tag, then opens the cell that
            ' receives the encoded remark text.
            __ctrl.SetStaticString(1, "')"">" & vbCrLf & "                                                                <td style=""width: 220px;"">" & vbCrLf & "                                                                    ")
            __ctrl.SetStaticString(2, vbCrLf & "                                                                </td>" & vbCrLf & "                                                            </tr>" & vbCrLf & "                                                        ")
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control22
            Return __ctrl
        End Function

        Public Sub __DataBind__control22(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' sqlremid is written into a quoted script argument without encoding. It has to be
            ' free of apostrophes and double quotes, or the onclick attribute breaks.
            target.SetDataBoundString(0, Convert.ToString(Me.Eval("sqlremid"), CultureInfo.CurrentCulture))
            ' Remark text is HTML encoded before it goes into the cell.
            target.SetDataBoundString(1, System.Web.HttpUtility.HtmlEncode(Convert.ToString(Me.Eval("REMARKS"), CultureInfo.CurrentCulture)))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control21(ByVal __ctrl As Control)
            Dim literal As DataBoundLiteralControl = Me.__BuildControl__control22()
            CType(__ctrl, IParserAccessor).AddParsedSubObject(literal)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlrptArea() As Repeater
            Dim __ctrl As New Repeater()
            ' The repeater sits inside the UpdatePanel template, so its rows re-render with the
            ' panel on an asynchronous postback.
            Me.rptArea = __ctrl
            __ctrl.TemplateControl = Me
            ' Each data item renders one table row through the template. The repeater adds no
            ' wrapper markup of its own.
            __ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control21))
            __ctrl.ID = "rptArea"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnadd() As Button
            Dim __ctrl As New Button()
            Me.btnadd = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnadd"
            __ctrl.Text = "Add Remarks"
            ' The handler name differs from the button ID: btnadd raises btnaddremrks_Click.
            RemoveHandler __ctrl.Click, AddressOf MyBase.btnaddremrks_Click
            AddHandler __ctrl.Click, AddressOf MyBase.btnaddremrks_Click
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control20(ByVal __ctrl As Control)
            ' The outer div is positioned relative and is 220 pixels wide, the same width as each
            ' remark cell, so absolutely positioned content inside it is placed against this div.
            CType(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                                    <div style=""position: relative; display: inline-block; width: 220px;"">" & vbCrLf & "                                        "))
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            Dim remarksBox As TextBox = Me.__BuildControltxtremarks()
            __parser.AddParsedSubObject(remarksBox)
            ' The markup around the repeater comes from the string resource. The repeater must
            ' stay between these two slices to land inside the popup container.
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(529863, 411, True))
            Dim remarksRepeater As Repeater = Me.__BuildControlrptArea()
            __parser.AddParsedSubObject(remarksRepeater)
            ' This 337-character slice sits between the repeater and btnadd. The chain runs 529863
            ' + 411 = 530274 and 530274 + 337 = 530611, the first slice of the main placeholder.
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(530274, 337, True))
            Dim addButton As Button = Me.__BuildControlbtnadd()
            __parser.AddParsedSubObject(addButton)
            ' The closing literal ends three nested divs opened in the slices and markup above.
            ' Its div count has to match them or the remarks popup encloses the wrong content.
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & vbCrLf & "                                            </div>" & vbCrLf & "                                        </div>" & vbCrLf & vbCrLf & "                                    </div>" & vbCrLf & vbCrLf & "                                "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlupdateremarks() As UpdatePanel
            Dim __ctrl As New UpdatePanel()
            Me.updateremarks = __ctrl
            __ctrl.TemplateControl = Me
            ' The panel's template holds the remarks box, the repeater and btnadd. A postback from
            ' btnadd is asynchronous by default and re-renders only this panel.
            __ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control20))
            ' The panel sets no triggers of its own, so only controls inside its template cause
            ' partial updates. The toolbar buttons and Save, which sit outside it, post the whole
            ' page.
            __ctrl.ID = "updateremarks"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtOtherRemark() As TextBox
            Dim __ctrl As New TextBox()
            Me.txtOtherRemark = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "txtOtherRemark"
            __ctrl.TextMode = TextBoxMode.MultiLine
            ' MultiLine with Rows = 1 renders a one-row textarea. Because the style disables
            ' resizing, it keeps that height.
            __ctrl.Rows = 1
            CType(__ctrl, IAttributeAccessor).SetAttribute("placeholder", "Enter Other Remark...")
            CType(__ctrl, IAttributeAccessor).SetAttribute("Style", "width: 100%; padding: 10px; border-radius: 6px; border: 1px solid #ccc; resize: none;")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnSaveCall() As Button
            Dim __ctrl As New Button()
            Me.btnSaveCall = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnSaveCall"
            __ctrl.Text = "Save"
            ' btnSaveCall sits outside the remarks UpdatePanel, so saving posts the whole page.
            ' The remarks box inside the panel still sends its text, because the panel's fields
            ' belong to the same form.
            CType(__ctrl, IAttributeAccessor).SetAttribute("Style", "background: #28a745; color: white; border: none; padding: 10px 18px; border-radius: 6px; cursor: pointer; margin-left: 10px; font-size: 14px;")
            RemoveHandler __ctrl.Click, AddressOf MyBase.btnSaveCall_Click
            AddHandler __ctrl.Click, AddressOf MyBase.btnSaveCall_Click
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlltproduct() As Literal
            Dim __ctrl As New Literal()
            Me.ltproduct = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "ltproduct"
            ' As with LTRGRDRECEIVABLE, Transform mode emits the assigned text without encoding.
            __ctrl.Mode = LiteralMode.Transform
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnAccountId() As HiddenField
            Dim __ctrl As New HiddenField()
            Me.hdnAccountId = __ctrl
            __ctrl.TemplateControl = Me
            ' The five hidden fields render at the end of the placeholder. Their values go to the
            ' browser and come back on every postback, and script on the page can change them in
            ' between.
            __ctrl.ID = "hdnAccountId"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnName() As HiddenField
            Dim __ctrl As New HiddenField()
            Me.hdnName = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "hdnName"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnBillAmount() As HiddenField
            Dim __ctrl As New HiddenField()
            Me.hdnBillAmount = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "hdnBillAmount"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnFAmount() As HiddenField
            Dim __ctrl As New HiddenField()
            Me.hdnFAmount = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "hdnFAmount"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnMobile() As HiddenField
            Dim __ctrl As New HiddenField()
            Me.hdnMobile = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "hdnMobile"
            Return __ctrl
        End Function

        ''' <summary>
        ''' Builds the main placeholder in this order: the toolbar with filters and exports, the
        ''' popup filter lists, the receivables literal, the call history grid and the call entry
        ''' form.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As Control)
            ' Children are appended in render order. Moving any call moves that control's position
            ' in the markup relative to the resource slices around it.
            CType(__ctrl, IParserAccessor).AddParsedSubObject(Me.CreateResourceBasedLiteralControl(530611, 339, True))
            ' __parser is the same container viewed through IParserAccessor. Each
            ' AddParsedSubObject appends one child, literal or control, after the ones already
            ' added.
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            Dim recFormatList As DropDownList = Me.__BuildControldrprecformatename()
            __parser.AddParsedSubObject(recFormatList)
            ' Short fixed markup between controls is written as inline LiteralControl text. Longer
            ' pieces come from the resource through CreateResourceBasedLiteralControl.
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </div>" & vbCrLf & "                        <!-- Date -->" & vbCrLf & "                        <div class=""toolbar-group"">" & vbCrLf & "                            <label>Date</label>" & vbCrLf & "                            "))
            Dim dateBox As TextBox = Me.__BuildControltxtDate()
            __parser.AddParsedSubObject(dateBox)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Dim calendar As AjaxControlToolkit.CalendarExtender = Me.__BuildControlcal1()
            __parser.AddParsedSubObject(calendar)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </div>" & vbCrLf & "                        <div class=""toolbar-buttons"">" & vbCrLf & "                            "))
            Dim freightCheck As CheckBox = Me.__BuildControlchkfreight()
            __parser.AddParsedSubObject(freightCheck)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Dim billCheck As CheckBox = Me.__BuildControlchkbill()
            __parser.AddParsedSubObject(billCheck)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Dim overdueCheck As CheckBox = Me.__BuildControlchkoverdue()
            __parser.AddParsedSubObject(overdueCheck)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </div>" & vbCrLf & "                        <!-- Buttons -->" & vbCrLf & "                        <div class=""toolbar-buttons"">" & vbCrLf & "                            "))
            Dim refreshButton As Button = Me.__BuildControlbtnrefresh()
            __parser.AddParsedSubObject(refreshButton)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Dim excelButton As Button = Me.__BuildControlbtnexcel()
            __parser.AddParsedSubObject(excelButton)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Dim pdfButton As Button = Me.__BuildControlbtnpdf()
            __parser.AddParsedSubObject(pdfButton)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Dim printButton As Button = Me.__BuildControlbtnPrintLedger()
            __parser.AddParsedSubObject(printButton)
            ' The main placeholder starts at 530611 with 339 characters, so this slice begins at
            ' 530611 + 339 = 530950 and runs 272 characters into the first popup list.
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(530950, 272, True))
            Dim refPartyBox As TextBox = Me.__BuildControltxtrefparty()
            __parser.AddParsedSubObject(refPartyBox)
            ' The div id here is the literal second argument passed to setupDropdown for this list
            ' in the head script. The same holds for each popup list below.
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        <span class=""dropdown-arrow"">&#9662;</span>" & vbCrLf & "                        <div id=""chkDropdownrefparty"" class=""dropdown-contentparty"">" & vbCrLf & "                            "))
            Dim refPartyAll As CheckBox = Me.__BuildControlselectallrefparty()
            __parser.AddParsedSubObject(refPartyAll)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            <div style=""height: 180px; overflow: auto;"">" & vbCrLf & "                                "))
            Dim refPartyList As CheckBoxList = Me.__BuildControlchkrefparty()
            __parser.AddParsedSubObject(refPartyList)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </div>" & vbCrLf & "                            <center>" & vbCrLf & "                                "))
            Dim refPartyOk As Button = Me.__BuildControlbtnrefpokk()
            __parser.AddParsedSubObject(refPartyOk)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Dim refPartyCancel As Button = Me.__BuildControlbtnrefpcancel()
            __parser.AddParsedSubObject(refPartyCancel)
            ' 530950 + 272 = 531222. The next five blocks each open with a 262-character slice:
            ' 531222, 531484, 531746, 532008 and 532270.
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(531222, 262, True))
            Dim salesmanBox As TextBox = Me.__BuildControltxtsalesman()
            __parser.AddParsedSubObject(salesmanBox)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        <span class=""dropdown-arrow"">&#9662;</span>" & vbCrLf & "                        <div id=""chkDropdownsalesman"" class=""dropdown-contentparty"">" & vbCrLf & "                            "))
            Dim salesmanAll As CheckBox = Me.__BuildControlselectallsalesman()
            __parser.AddParsedSubObject(salesmanAll)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            <div style=""height: 180px; overflow: auto;"">" & vbCrLf & "                                "))
            Dim salesmanList As CheckBoxList = Me.__BuildControlchksalesman()
            __parser.AddParsedSubObject(salesmanList)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </div>" & vbCrLf & "                            <center>" & vbCrLf & "                                "))
            Dim salesmanOk As Button = Me.__BuildControlbtnsalok()
            __parser.AddParsedSubObject(salesmanOk)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Dim salesmanCancel As Button = Me.__BuildControlbtnsalcancel()
            __parser.AddParsedSubObject(salesmanCancel)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(531484, 262, True))
            Dim partyBox As TextBox = Me.__BuildControlTXTPARTY()
            __parser.AddParsedSubObject(partyBox)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        <span class=""dropdown-arrow"">&#9662;</span>" & vbCrLf & "                        <div id=""chkdropparty"" class=""dropdown-contentparty"">" & vbCrLf & "                            "))
            Dim partyAll As CheckBox = Me.__BuildControlselectallparty()
            __parser.AddParsedSubObject(partyAll)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            <div style=""height: 180px; overflow: auto;"">" & vbCrLf & "                                "))
            Dim partyList As CheckBoxList = Me.__BuildControlchkparty()
            __parser.AddParsedSubObject(partyList)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </div>" & vbCrLf & "                            <center>" & vbCrLf & "                                "))
            Dim partyOk As Button = Me.__BuildControlbtnpartyok()
            __parser.AddParsedSubObject(partyOk)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Dim partyCancel As Button = Me.__BuildControlbtnpartycancel()
            __parser.AddParsedSubObject(partyCancel)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(531746, 262, True))
            Dim cityBox As TextBox = Me.__BuildControltxtcity()
            __parser.AddParsedSubObject(cityBox)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        <span class=""dropdown-arrow"">&#9662;</span>" & vbCrLf & "                        <div id=""chkdropcity"" class=""dropdown-contentparty"">" & vbCrLf & "                            "))
            Dim cityAll As CheckBox = Me.__BuildControlchkallcity()
            __parser.AddParsedSubObject(cityAll)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            <div style=""height: 180px; overflow: auto;"">" & vbCrLf & "                                "))
            Dim cityList As CheckBoxList = Me.__BuildControlchkcity()
            __parser.AddParsedSubObject(cityList)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </div>" & vbCrLf & "                            <center>" & vbCrLf & "                                "))
            Dim cityOk As Button = Me.__BuildControlbtnokcity()
            __parser.AddParsedSubObject(cityOk)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Dim cityCancel As Button = Me.__BuildControlbtncanclecity()
            __parser.AddParsedSubObject(cityCancel)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(532008, 262, True))
            Dim areaBox As TextBox = Me.__BuildControltxtarea()
            __parser.AddParsedSubObject(areaBox)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        <span class=""dropdown-arrow"">&#9662;</span>" & vbCrLf & "                        <div id=""chkdroparea"" class=""dropdown-contentparty"">" & vbCrLf & "                            "))
            Dim areaAll As CheckBox = Me.__BuildControlchkallarea()
            __parser.AddParsedSubObject(areaAll)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            <div style=""height: 180px; overflow: auto;"">" & vbCrLf & "                                "))
            Dim areaList As CheckBoxList = Me.__BuildControlchkarea()
            __parser.AddParsedSubObject(areaList)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </div>" & vbCrLf & "                            <center>" & vbCrLf & "                                "))
            Dim areaOk As Button = Me.__BuildControlBtnokarea()
            __parser.AddParsedSubObject(areaOk)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Dim areaCancel As Button = Me.__BuildControlBtncancelarea()
            __parser.AddParsedSubObject(areaCancel)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(532270, 262, True))
            Dim stateBox As TextBox = Me.__BuildControltxtstate()
            __parser.AddParsedSubObject(stateBox)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        <span class=""dropdown-arrow"">&#9662;</span>" & vbCrLf & "                        <div id=""chkdropstate"" class=""dropdown-contentparty"">" & vbCrLf & "                            "))
            Dim stateAll As CheckBox = Me.__BuildControlchkallstate()
            __parser.AddParsedSubObject(stateAll)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            <div style=""height: 180px; overflow: auto;"">" & vbCrLf & "                                "))
            Dim stateList As CheckBoxList = Me.__BuildControlchkstate()
            __parser.AddParsedSubObject(stateList)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </div>" & vbCrLf & "                            <center>" & vbCrLf & "                                "))
            Dim stateOk As Button = Me.__BuildControlbtnokstate()
            __parser.AddParsedSubObject(stateOk)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Dim stateCancel As Button = Me.__BuildControlBtncanclestate()
            __parser.AddParsedSubObject(stateCancel)
            ' The slice before the column block is longer, 518 characters, and the one before the
            ' group block is 374: 532532 + 518 = 533050, and 533050 + 374 = 533424.
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(532532, 518, True))
            Dim columnBox As TextBox = Me.__BuildControltxtcol()
            __parser.AddParsedSubObject(columnBox)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        <span class=""dropdown-arrow"">&#9662;</span>" & vbCrLf & "                                        <div id=""chkdropcol"" class=""dropdown-contentparty"">" & vbCrLf & "                                            "))
            Dim columnAll As CheckBox = Me.__BuildControlchkallcol()
            __parser.AddParsedSubObject(columnAll)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            <div style=""height: 180px; overflow: auto;"">" & vbCrLf & "                                                "))
            Dim columnList As CheckBoxList = Me.__BuildControlchkcol()
            __parser.AddParsedSubObject(columnList)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </div>" & vbCrLf & "                                            <center>" & vbCrLf & "                                                "))
            Dim columnOk As Button = Me.__BuildControlbtnokcol()
            __parser.AddParsedSubObject(columnOk)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
            Dim columnCancel As Button = Me.__BuildControlbtncanclecol()
            __parser.AddParsedSubObject(columnCancel)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(533050, 374, True))
            Dim groupBox As TextBox = Me.__BuildControltxtgroup()
            __parser.AddParsedSubObject(groupBox)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        <span class=""dropdown-arrow"">&#9662;</span>" & vbCrLf & "                                        <div id=""chkdrpgroup"" class=""dropdown-contentparty"">" & vbCrLf & "                                            "))
            Dim groupAll As CheckBox = Me.__BuildControlchkallgroup()
            __parser.AddParsedSubObject(groupAll)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            <div style=""height: 180px; overflow: auto;"">" & vbCrLf & "                                                "))
            Dim groupList As CheckBoxList = Me.__BuildControlchkgroup()
            __parser.AddParsedSubObject(groupList)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </div>" & vbCrLf & "                                            <center>" & vbCrLf & "                                                "))
            Dim groupOk As Button = Me.__BuildControlbtnokgroup()
            __parser.AddParsedSubObject(groupOk)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
            Dim groupCancel As Button = Me.__BuildControlButton2()
            __parser.AddParsedSubObject(groupCancel)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(533424, 331, True))
            Dim formatList As DropDownList = Me.__BuildControldrpselectformate()
            __parser.AddParsedSubObject(formatList)
            ' The format list closes its cell, and this literal opens a cell spanning three
            ' columns, which holds the selected-rows hidden field.
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td colspan=""3"">" & vbCrLf & vbCrLf & "                                    "))
            Dim selectedRowsField As HiddenField = Me.__BuildControlhdnSelectedRows()
            __parser.AddParsedSubObject(selectedRowsField)
            ' 533424 + 331 = 533755, so this slice starts right where the one before the format
            ' list ended and leads to the receivables literal.
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(533755, 296, True))
            Dim receivableLiteral As Literal = Me.__BuildControlLTRGRDRECEIVABLE()
            __parser.AddParsedSubObject(receivableLiteral)
            ' At 1298 characters, this slice between the receivables literal and the history
            ' button is the longest used in this method.
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(534051, 1298, False))
            Dim historyButton As Button = Me.__BuildControlbtnshowhistory()
            __parser.AddParsedSubObject(historyButton)
            ' This literal opens the scrolling container for the grid, 180 pixels high at most
            ' with vertical scroll, so a long call history scrolls inside its card.
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "</div>" & vbCrLf & "                <div style=""max-height: 180px; overflow-y: auto; border: 1px solid #dbe7f5; border-top: none; border-radius: 0 0 10px 10px; background: white;"">" & vbCrLf & vbCrLf & "                    "))
            Dim callGrid As GridView = Me.__BuildControlgrdcall()
            __parser.AddParsedSubObject(callGrid)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(535349, 570, True))
            Dim nameLabel As Label = Me.__BuildControllblName()
            __parser.AddParsedSubObject(nameLabel)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(535919, 370, True))
            Dim mobileLabel As Label = Me.__BuildControllblmobile()
            __parser.AddParsedSubObject(mobileLabel)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(536289, 330, False))
            Dim billAmountLabel As Label = Me.__BuildControllblbillamount()
            __parser.AddParsedSubObject(billAmountLabel)
            ' This literal closes the cell and row holding lblbillamount, so freighttr is added as
            ' the next row of the same table.
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    "))
            Dim freightRow As HtmlTableRow = Me.__BuildControlfreighttr()
            __parser.AddParsedSubObject(freightRow)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(536619, 371, True))
            Dim reminderDateBox As TextBox = Me.__BuildControltxtreminderdate()
            __parser.AddParsedSubObject(reminderDateBox)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(536990, 331, True))
            Dim promiseBillBox As TextBox = Me.__BuildControltxtPromiseBill()
            __parser.AddParsedSubObject(promiseBillBox)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    "))
            ' The promise freight row follows the closing of the promise bill row, so the two
            ' promise inputs sit on consecutive rows.
            Dim promiseFreightRow As HtmlTableRow = Me.__BuildControlpromisefreighttr()
            __parser.AddParsedSubObject(promiseFreightRow)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(537321, 346, True))
            ' The remarks UpdatePanel is placed inside the form table between two slices. Only
            ' what is inside it is replaced on a partial update.
            Dim remarksPanel As UpdatePanel = Me.__BuildControlupdateremarks()
            __parser.AddParsedSubObject(remarksPanel)
            ' This literal closes the form table and opens the other-remark block. The REMARKS and
            ' OTHER REMARK comments reach the browser as HTML comments.
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                </table>" & vbCrLf & "                <!-- REMARKS -->" & vbCrLf & "                " & vbCrLf & "                <!-- OTHER REMARK -->" & vbCrLf & "                <div style=""margin-top: 15px;"">" & vbCrLf & "                    "))
            Dim otherRemarkBox As TextBox = Me.__BuildControltxtOtherRemark()
            __parser.AddParsedSubObject(otherRemarkBox)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(537667, 475, True))
            Dim saveCallButton As Button = Me.__BuildControlbtnSaveCall()
            __parser.AddParsedSubObject(saveCallButton)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(538142, 949, True))
            Dim productLiteral As Literal = Me.__BuildControlltproduct()
            __parser.AddParsedSubObject(productLiteral)
            ' 539091 + 533 = 539624 is where the last resource slice of the page ends. The hidden
            ' fields after it are separated only by inline whitespace literals.
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(539091, 533, True))
            Dim accountIdField As HiddenField = Me.__BuildControlhdnAccountId()
            __parser.AddParsedSubObject(accountIdField)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim nameField As HiddenField = Me.__BuildControlhdnName()
            __parser.AddParsedSubObject(nameField)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim billAmountField As HiddenField = Me.__BuildControlhdnBillAmount()
            __parser.AddParsedSubObject(billAmountField)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim freightAmountField As HiddenField = Me.__BuildControlhdnFAmount()
            __parser.AddParsedSubObject(freightAmountField)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim mobileField As HiddenField = Me.__BuildControlhdnMobile()
            __parser.AddParsedSubObject(mobileField)
            ' A final line break closes the placeholder content after the last hidden field.
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As reminder_aspx)
            ' The title is stored on the page and written into the title element once the page
            ' header exists.
            __ctrl.Title = "UGHARANI MITRA-Reminder"
            ' MasterPageFile can only be set up to PreInit. FrameworkInitialize runs before that
            ' point, so setting it here is in time.
            __ctrl.MasterPageFile = "~/SiteMasterPage.Master"
            ' Called here so the culture is in place before any control below is created or bound.
            Me.InitializeCulture()
            ' The placeholder names "head" and "ContentPlaceHolder1" must exist in
            ' SiteMasterPage.Master. A name the master does not define makes the page fail when it
            ' loads.
            Me.AddContentTemplate("head", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            ' Each template builds only into its own named placeholder, so the order of these two
            ' calls does not set render order; the master's layout does.
            Me.AddContentTemplate("ContentPlaceHolder1", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
            ' Outside the two content templates a content page may hold only whitespace. These two
            ' line breaks are whitespace.
            CType(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf))
            ' The second line break is also whitespace, so it satisfies the same content-page rule
            ' as the first.
            CType(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' Base initialization runs before anything of this page is added.
            MyBase.FrameworkInitialize()
            ' This must run before the tree is built. Every CreateResourceBasedLiteralControl and
            ' WriteUTF8ResourceString call below reads its slice of text through this pointer.
            Me.SetStringResourcePointer(__stringResource, 0)
            ' The tree is built on the instance passed in, which is this page itself, so its Title
            ' and MasterPageFile are set on this request's page.
            Me.__BuildControlTree(Me)
            ' The constructor always runs before FrameworkInitialize, so __fileDependencies
            ' already holds the list by this point.
            Me.AddWrappedFileDependencies(__fileDependencies)
            ' Turns on request validation for posted form, query string and cookie values. Reading
            ' a field that holds markup-like text, such as a remark containing "<b", then throws
            ' instead of returning the text.
            Me.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' The value is a fixed constant, the same for every instance of this page class.
            Return 959376757
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            ' Forwards to the Page pipeline; this class adds nothing of its own to request
            ' processing.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
