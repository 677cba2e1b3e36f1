' Builds the control tree and the head script for a collection page that runs inside a master
' page, and sends each postback-capable control to an event handler in the inherited base class.
' The constructor loads a shared string resource and a file dependency list once for the type.
' FrameworkInitialize points the page at that resource, calls __BuildControlTree to register two
' content templates, and then turns on request validation. The head template renders script whose
' setupDropdown and filter calls include the client IDs of controls built by the body template.
' The body template lays out a toolbar, eight checkbox-list filter dropdowns, a receivable
' literal, a call history grid, a call-entry form with an UpdatePanel of remarks, and hidden
' fields, and assigns each control to its base-class field as it is created.
Imports CRMREPORT
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Namespace Global.ASP
''' <summary>
''' Concrete page type for ~/collection.aspx. The base class CRMREPORT.collection declares the
''' control fields (txtrefparty, chkparty, grdcall and so on) and the event handlers that this class
''' wires up. IRequiresSessionState gives requests read and write access to session state.
''' IHttpHandler lets the runtime call ProcessRequest directly.
''' </summary>
Public Class collection_aspx
    Inherits CRMREPORT.collection
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' Shared by every instance of the page type. It is set to True only after the resource and the
    ''' dependencies have been stored, so each later constructor skips the loading block.
    ''' </summary>
    Private Shared __initialized As Boolean
    ''' <summary>
    ''' Backing store for the page's static text. The markup fragments are read from it by offset
    ''' and length in WriteUTF8ResourceString and CreateResourceBasedLiteralControl, so it must be
    ''' loaded before FrameworkInitialize runs.
    ''' </summary>
    Private Shared __stringResource As Object
    ''' <summary>
    ''' Wrapped list of the files this page depends on. AddWrappedFileDependencies attaches it to
    ''' each instance, so a change to the page or its master invalidates the compiled page.
    ''' </summary>
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        ' The app-relative path is set on every instance, before the once-only block, because each
        ' page object needs its own virtual path for URL resolution.
        MyBase.AppRelativeVirtualPath = "~/collection.aspx"
        ' Only the first instance pays for reading the resource and building the dependency list.
        ' Later instances reuse the shared fields, which stay in place for the life of the loaded
        ' type.
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            ' In VB the bound given to New String(1) is the upper index, so this array has two
            ' slots, 0 and 1, matching the two paths assigned below.
            Dim dependencies As String() = New String(1) {}
            dependencies(0) = "~/collection.aspx"
            dependencies(1) = "~/SiteMasterPage.Master"
            ' Both the page and its master page are listed, so an edit to either file is picked up
            ' as a dependency change.
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    ''' <summary>
    ''' Strongly typed access to the current request's profile. The cast is needed because
    ''' Context.Profile is declared as the base profile type.
    ''' </summary>
    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    ''' <summary>
    ''' Casts the running application object to the application class. A reference-type CType throws
    ''' InvalidCastException if the runtime application object is of any other type.
    ''' </summary>
    Protected ReadOnly Property ApplicationInstance() As global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, global_asax)
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        ' Replaces normal child rendering of the head content control with a delegate. The control
        ' therefore renders through __RenderContent1, which can mix static resource text with
        ' client IDs that are known only at render time.
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderContent1))
    End Sub

    ''' <summary>
    ''' Writes the head markup as an alternating sequence of resource slices and literal script
    ''' text, inserting each control's ClientID where the script needs an element id. It runs during
    ''' rendering, after the body controls exist, so every ClientID reference below resolves to a
    ''' built control.
    ''' </summary>
    Private Sub __RenderContent1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        ' Writes the resource slice that starts at offset 315210 and runs for 9012 bytes. The text
        ' written after it opens the first setupDropdown call, whose first argument is the
        ' reference-party textbox's client id.
        MyBase.WriteUTF8ResourceString(__w, 315210, 9012, False)
        ' ClientID is used instead of the server ID because controls inside the content
        ' placeholder can get a container-prefixed id in the rendered HTML, and the script looks
        ' elements up by the rendered id.
        __w.Write(txtrefparty.ClientID)
        ' The middle argument is a fixed HTML id, not a ClientID. It must match the plain div id
        ' written in the body markup (chkDropdownrefparty), because that div is a literal and
        ' never gets a prefix.
        __w.Write(""", ""chkDropdownrefparty"", """)
        __w.Write(chkrefparty.ClientID)
        __w.Write(""", """)
        __w.Write(selectallrefparty.ClientID)
        ' Each setupDropdown call takes four values in the same order: textbox id, dropdown div
        ' id, checkbox list id and select-all checkbox id. The closing text of each call opens the
        ' next one, so the calls form one continuous script block.
        __w.Write(""");" & vbCrLf & "            setupDropdown(""")
        __w.Write(txtsalesman.ClientID)
        __w.Write(""", ""chkDropdownsalesman"", """)
        __w.Write(chksalesman.ClientID)
        __w.Write(""", """)
        __w.Write(selectallsalesman.ClientID)
        __w.Write(""");" & vbCrLf & "            setupDropdown(""")
        __w.Write(TXTPARTY.ClientID)
        __w.Write(""", ""chkdropparty"", """)
        __w.Write(chkparty.ClientID)
        __w.Write(""", """)
        __w.Write(selectallparty.ClientID)
        ' The city, area, state, column and group calls pass the chkall* checkboxes as their
        ' select-all control. The reference-party, salesman and party calls pass the selectall*
        ' ones.
        __w.Write(""");" & vbCrLf & "            setupDropdown(""")
        __w.Write(txtcity.ClientID)
        __w.Write(""", ""chkdropcity"", """)
        __w.Write(chkcity.ClientID)
        __w.Write(""", """)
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
        __w.Write(""");" & vbCrLf & "            setupDropdown(""")
        __w.Write(txtremarks.ClientID)
        ' The remarks call passes rptArea's client id where the other calls pass a checkbox list,
        ' because the remark choices are repeater rows, not list items.
        __w.Write(""", ""drpremarks"", """)
        __w.Write(rptArea.ClientID)
        ' Resource slices such as this one carry the rest of the remarks-related script.
        ' txtremarks and btnadd are written between slices wherever that script needs their
        ' rendered ids.
        MyBase.WriteUTF8ResourceString(__w, 324222, 782, False)
        __w.Write(txtremarks.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 325004, 486, True)
        __w.Write(btnadd.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 325490, 2869, True)
        __w.Write(txtremarks.ClientID)
        ' The text after this slice starts the party filter. It reads the party textbox,
        ' lowercases its value and selects elements under the party checkbox list by its client
        ' id. The same pattern repeats for salesman, reference party, area, group, city and state.
        MyBase.WriteUTF8ResourceString(__w, 328359, 5044, False)
        __w.Write(TXTPARTY.ClientID)
        ' Lowercasing the typed text, together with the comparison text held in the following
        ' resource slice, is what makes the match ignore case.
        __w.Write(""");" & vbCrLf & "            const filter = input.value.toLowerCase();" & vbCrLf & "            const list = document.querySelectorAll(""#")
        __w.Write(chkparty.ClientID)
        ' Each filter block ends in a resource slice of about 450 bytes that finishes the matching
        ' logic for that list before the next textbox id is written.
        MyBase.WriteUTF8ResourceString(__w, 333403, 451, True)
        __w.Write(txtsalesman.ClientID)
        __w.Write(""");" & vbCrLf & "            const filter = input.value.toLowerCase();" & vbCrLf & "            const list = document.querySelectorAll(""#")
        __w.Write(chksalesman.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 333854, 451, True)
        __w.Write(txtrefparty.ClientID)
        __w.Write(""");" & vbCrLf & "            const filter = input.value.toLowerCase();" & vbCrLf & "            const list = document.querySelectorAll(""#")
        __w.Write(chkrefparty.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 334305, 452, True)
        __w.Write(txtarea.ClientID)
        __w.Write(""");" & vbCrLf & "            const filter = input.value.toLowerCase();" & vbCrLf & vbCrLf & "            const list = document.querySelectorAll(""#")
        __w.Write(chkarea.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 334757, 457, True)
        __w.Write(txtgroup.ClientID)
        __w.Write(""");" & vbCrLf & "    const filter = input.value.toLowerCase();" & vbCrLf & vbCrLf & "    const list = document.querySelectorAll(""#")
        __w.Write(chkgroup.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 335214, 417, True)
        __w.Write(txtcity.ClientID)
        __w.Write(""");" & vbCrLf & "            const filter = input.value.toLowerCase();" & vbCrLf & "            const list = document.querySelectorAll(""#")
        __w.Write(chkcity.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 335631, 453, True)
        __w.Write(txtstate.ClientID)
        __w.Write(""");" & vbCrLf & "            const filter = input.value.toLowerCase();" & vbCrLf & "            const list = document.querySelectorAll(""#")
        __w.Write(chkstate.ClientID)
        ' The last slice, 4868 bytes long, closes the head script and markup. Nothing after it
        ' depends on a ClientID.
        MyBase.WriteUTF8ResourceString(__w, 336084, 4868, True)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As ListItem
        ' This is the only entry in the format dropdown. Its value "onlypending" is what the
        ' base-class handler sees as SelectedValue, while users see the text "Receivable". It
        ' starts selected, so SelectedIndex is 0 on first load.
        Return New ListItem() With {.Value = "onlypending", .Selected = True, .Text = "Receivable"}
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As ListItemCollection)
        Dim item As ListItem = __BuildControl__control3()
        __ctrl.Add(item)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControldrprecformatename() As DropDownList
        Dim ctrl As DropDownList = New DropDownList()
        drprecformatename = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "drprecformatename"
        ' AutoPostBack makes the browser submit the form as soon as the selection changes, so
        ' drprecformatename_SelectedIndexChanged runs on that same round trip. With a single item,
        ' though, the selection can only change if the base class adds more items.
        ctrl.AutoPostBack = True
        ctrl.CssClass = "input"
        __BuildControl__control2(ctrl.Items)
        ' On a freshly created control the RemoveHandler does nothing. The pair guarantees exactly
        ' one subscription, so the handler runs once per change event.
        RemoveHandler ctrl.SelectedIndexChanged, AddressOf MyBase.drprecformatename_SelectedIndexChanged
        AddHandler ctrl.SelectedIndexChanged, AddressOf MyBase.drprecformatename_SelectedIndexChanged
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtDate() As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtDate = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtDate"
        ctrl.CssClass = "input"
        ' With AutoPostBack set, leaving the date box after editing it posts back and raises
        ' txtDate_TextChanged. A date picked in the calendar also lands in this box.
        ctrl.AutoPostBack = True
        RemoveHandler ctrl.TextChanged, AddressOf MyBase.txtDate_TextChanged
        AddHandler ctrl.TextChanged, AddressOf MyBase.txtDate_TextChanged
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlcal1() As AjaxControlToolkit.CalendarExtender
        Dim calendar As AjaxControlToolkit.CalendarExtender = New AjaxControlToolkit.CalendarExtender()
        cal1 = calendar
        calendar.TemplateControl = Me
        calendar.ApplyStyleSheetSkin(Me)
        calendar.ID = "cal1"
        ' The target is given by server ID, "txtDate", not ClientID. The extender resolves it
        ' within its naming container, so both controls must stay in the same container for the
        ' link to hold.
        CType(calendar, ExtenderControl).TargetControlID = "txtDate"
        ' Dates are written into the textbox as two-digit day, two-digit month and four-digit
        ' year, separated by slashes. Any server parsing of txtDate has to read day-first, not
        ' month-first.
        calendar.Format = "dd/MM/yyyy"
        Return calendar
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkfreight() As CheckBox
        Dim ctrl As CheckBox = New CheckBox()
        chkfreight = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "chkfreight"
        ' Freight, Bill and Over Due all start checked, so on first load all three categories are
        ' included. Unchecking one posts back at once because AutoPostBack is set.
        ctrl.Checked = True
        ctrl.AutoPostBack = True
        ctrl.Text = "Freight"
        RemoveHandler ctrl.CheckedChanged, AddressOf MyBase.chkfreight_CheckedChanged
        AddHandler ctrl.CheckedChanged, AddressOf MyBase.chkfreight_CheckedChanged
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkbill() As CheckBox
        Dim ctrl As CheckBox = New CheckBox()
        chkbill = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "chkbill"
        ctrl.Checked = True
        ctrl.AutoPostBack = True
        ctrl.Text = "Bill"
        RemoveHandler ctrl.CheckedChanged, AddressOf MyBase.chkbill_CheckedChanged
        AddHandler ctrl.CheckedChanged, AddressOf MyBase.chkbill_CheckedChanged
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkoverdue() As CheckBox
        Dim ctrl As CheckBox = New CheckBox()
        chkoverdue = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "chkoverdue"
        ctrl.Checked = True
        ctrl.AutoPostBack = True
        ctrl.Text = "Over Due"
        RemoveHandler ctrl.CheckedChanged, AddressOf MyBase.chkoverdue_CheckedChanged
        AddHandler ctrl.CheckedChanged, AddressOf MyBase.chkoverdue_CheckedChanged
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnrefresh() As Button
        Dim ctrl As Button = New Button()
        btnrefresh = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnrefresh"
        ctrl.Text = "Refresh"
        ctrl.CssClass = "btn btn-primary"
        ' Refresh, Excel and PDF are ordinary submit buttons. Each posts back and runs its own
        ' base-class Click handler.
        RemoveHandler ctrl.Click, AddressOf MyBase.btnrefresh_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnrefresh_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnexcel() As Button
        Dim ctrl As Button = New Button()
        btnexcel = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnexcel"
        ctrl.Text = "Excel"
        ctrl.CssClass = "btn btn-success"
        RemoveHandler ctrl.Click, AddressOf MyBase.btnexcel_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnexcel_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnpdf() As Button
        Dim ctrl As Button = New Button()
        btnpdf = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnpdf"
        ctrl.Text = "PDF"
        ctrl.CssClass = "btn btn-warning"
        RemoveHandler ctrl.Click, AddressOf MyBase.btnpdf_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnpdf_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnPrintLedger() As Button
        Dim ctrl As Button = New Button()
        btnPrintLedger = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnPrintLedger"
        ctrl.Text = "Print"
        ctrl.CssClass = "btn btn-danger"
        ' Returning false from the client click cancels the form submit. Print therefore never
        ' reaches the server, and no Click handler is wired for it.
        ctrl.OnClientClick = "printLedger(); return false;"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtrefparty() As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtrefparty = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtrefparty"
        ctrl.CssClass = "dropdown-textbox"
        ' Attributes set through IAttributeAccessor are written to the HTML as-is. Placeholder
        ' shows hint text, and onkeyup calls a filter function from the head script on each key
        ' release.
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("Placeholder", "Select Ref. Party")
        ' The filter runs only on key release. Text placed in the box by script or paste without a
        ' key event does not refilter the list.
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("onkeyup", "filterref()")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlselectallrefparty() As CheckBox
        Dim ctrl As CheckBox = New CheckBox()
        ' The select-all box has neither AutoPostBack nor a server handler. Its only wiring in
        ' this class is its ClientID, passed to setupDropdown in the head script.
        selectallrefparty = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = "--Select All--"
        ctrl.ID = "selectallrefparty"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkrefparty() As CheckBoxList
        ' The reference-party list has no items here, so every option has to be added to the
        ' base-class field before rendering.
        Dim ctrl As CheckBoxList = New CheckBoxList()
        chkrefparty = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "chkrefparty"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnrefpokk() As Button
        Dim ctrl As Button = New Button()
        btnrefpokk = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnrefpokk"
        ctrl.Text = "Ok"
        ' Ok buttons post back to their handlers. Their pixel width is set directly on the
        ' control, so it renders as an inline width style.
        ctrl.Width = New Unit(100.0R, UnitType.Pixel)
        RemoveHandler ctrl.Click, AddressOf MyBase.btnrefpokk_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnrefpokk_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnrefpcancel() As Button
        ' Cancel has no server Click handler attached in this class, so a click only posts back
        ' the form unless script intercepts it.
        Dim ctrl As Button = New Button()
        btnrefpcancel = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnrefpcancel"
        ctrl.Text = "Cancel"
        ctrl.Width = New Unit(100.0R, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtsalesman() As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtsalesman = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtsalesman"
        ctrl.CssClass = "dropdown-textbox"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("Placeholder", "Select SalesMan")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("onkeyup", "filtersal()")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlselectallsalesman() As CheckBox
        Dim ctrl As CheckBox = New CheckBox()
        selectallsalesman = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = "--Select All--"
        ctrl.ID = "selectallsalesman"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchksalesman() As CheckBoxList
        Dim ctrl As CheckBoxList = New CheckBoxList()
        chksalesman = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "chksalesman"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnsalok() As Button
        Dim ctrl As Button = New Button()
        btnsalok = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnsalok"
        ctrl.Text = "Ok"
        ctrl.Width = New Unit(100.0R, UnitType.Pixel)
        RemoveHandler ctrl.Click, AddressOf MyBase.btnsalok_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnsalok_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnsalcancel() As Button
        Dim ctrl As Button = New Button()
        btnsalcancel = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnsalcancel"
        ctrl.Text = "Cancel"
        ctrl.Width = New Unit(100.0R, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTXTPARTY() As TextBox
        Dim ctrl As TextBox = New TextBox()
        TXTPARTY = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "TXTPARTY"
        ctrl.CssClass = "dropdown-textbox"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("Placeholder", "Select Party")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("onkeyup", "filterParty()")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlselectallparty() As CheckBox
        Dim ctrl As CheckBox = New CheckBox()
        selectallparty = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = "--Select All--"
        ctrl.ID = "selectallparty"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkparty() As CheckBoxList
        Dim ctrl As CheckBoxList = New CheckBoxList()
        chkparty = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "chkparty"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnpartyok() As Button
        Dim ctrl As Button = New Button()
        btnpartyok = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnpartyok"
        ctrl.Text = "Ok"
        ctrl.Width = New Unit(100.0R, UnitType.Pixel)
        RemoveHandler ctrl.Click, AddressOf MyBase.btnpartyok_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnpartyok_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnpartycancel() As Button
        Dim ctrl As Button = New Button()
        btnpartycancel = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnpartycancel"
        ctrl.Text = "Cancel"
        ctrl.Width = New Unit(100.0R, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtcity() As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtcity = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtcity"
        ctrl.CssClass = "dropdown-textbox"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("Placeholder", "Select city")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("onkeyup", "filtercity()")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkallcity() As CheckBox
        Dim ctrl As CheckBox = New CheckBox()
        chkallcity = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = "--Select All--"
        ctrl.ID = "chkallcity"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkcity() As CheckBoxList
        Dim ctrl As CheckBoxList = New CheckBoxList()
        chkcity = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "chkcity"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnokcity() As Button
        Dim ctrl As Button = New Button()
        btnokcity = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnokcity"
        ctrl.Text = "Ok"
        ctrl.Width = New Unit(70.0R, UnitType.Pixel)
        RemoveHandler ctrl.Click, AddressOf MyBase.btnokcity_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnokcity_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtncanclecity() As Button
        Dim ctrl As Button = New Button()
        btncanclecity = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btncanclecity"
        ctrl.Text = "Cancel"
        ctrl.Width = New Unit(70.0R, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtarea() As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtarea = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtarea"
        ctrl.CssClass = "dropdown-textbox"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("Placeholder", "Select area")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("onkeyup", "filterarea()")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkallarea() As CheckBox
        Dim ctrl As CheckBox = New CheckBox()
        chkallarea = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = "--Select All--"
        ctrl.ID = "chkallarea"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkarea() As CheckBoxList
        Dim ctrl As CheckBoxList = New CheckBoxList()
        chkarea = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "chkarea"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlBtnokarea() As Button
        Dim ctrl As Button = New Button()
        Btnokarea = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Btnokarea"
        ctrl.Text = "Ok"
        ctrl.Width = New Unit(70.0R, UnitType.Pixel)
        RemoveHandler ctrl.Click, AddressOf MyBase.Btnokarea_Click
        AddHandler ctrl.Click, AddressOf MyBase.Btnokarea_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlBtncancelarea() As Button
        Dim ctrl As Button = New Button()
        Btncancelarea = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Btncancelarea"
        ctrl.Text = "Cancel"
        ctrl.Width = New Unit(70.0R, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtstate() As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtstate = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtstate"
        ctrl.CssClass = "dropdown-textbox"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("Placeholder", "Select State")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("onkeyup", "filterstate()")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkallstate() As CheckBox
        Dim ctrl As CheckBox = New CheckBox()
        chkallstate = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = "--Select All--"
        ctrl.ID = "chkallstate"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkstate() As CheckBoxList
        Dim ctrl As CheckBoxList = New CheckBoxList()
        chkstate = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "chkstate"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnokstate() As Button
        Dim ctrl As Button = New Button()
        btnokstate = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnokstate"
        ctrl.Text = "Ok"
        ctrl.Width = New Unit(90.0R, UnitType.Pixel)
        RemoveHandler ctrl.Click, AddressOf MyBase.btnokstate_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnokstate_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlBtncanclestate() As Button
        Dim ctrl As Button = New Button()
        Btncanclestate = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Btncanclestate"
        ctrl.Text = "Cancel"
        ctrl.Width = New Unit(90.0R, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtcol() As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtcol = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtcol"
        ctrl.CssClass = "dropdown-textbox"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("Placeholder", "Select Column")
        ' The column dropdown filters inline instead of through a named function. It lowercases
        ' the typed text and hides every row under #chkdropcol whose text does not contain it. For
        ' example, typing "mob" keeps MobileNumber and MobileNumber2 and hides CityName and
        ' AreaName. An empty box matches every row, since indexOf("") is 0, so all rows reappear
        ' when the text is cleared.
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("onkeyup", "var f = this.value.toLowerCase(); document.querySelectorAll('#chkdropcol tr').forEach(function (r) { r.style.display = r.textContent.toLowerCase().indexOf(f) > -1 ? '' : 'none'; });")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkallcol() As CheckBox
        Dim ctrl As CheckBox = New CheckBox()
        chkallcol = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = "--Select All--"
        ctrl.ID = "chkallcol"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As ListItem
        ' Only Text is set. A ListItem with no Value returns its Text as the Value, so code
        ' reading the selected values gets column names such as "CityName".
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
    ''' Adds the four fixed column choices in display order: CityName, AreaName, MobileNumber,
    ''' MobileNumber2. These are the only checkbox lists filled here, and they keep these items
    ''' across postbacks through view state.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control4(ByVal __ctrl As ListItemCollection)
        Dim cityItem As ListItem = __BuildControl__control5()
        __ctrl.Add(cityItem)
        Dim areaItem As ListItem = __BuildControl__control6()
        __ctrl.Add(areaItem)
        Dim mobileItem As ListItem = __BuildControl__control7()
        __ctrl.Add(mobileItem)
        Dim mobile2Item As ListItem = __BuildControl__control8()
        __ctrl.Add(mobile2Item)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkcol() As CheckBoxList
        Dim ctrl As CheckBoxList = New CheckBoxList()
        chkcol = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "chkcol"
        __BuildControl__control4(ctrl.Items)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnokcol() As Button
        Dim ctrl As Button = New Button()
        btnokcol = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnokcol"
        ctrl.Text = "Ok"
        ctrl.Width = New Unit(90.0R, UnitType.Pixel)
        RemoveHandler ctrl.Click, AddressOf MyBase.btnokcol_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnokcol_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtncanclecol() As Button
        Dim ctrl As Button = New Button()
        btncanclecol = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btncanclecol"
        ctrl.Text = "Cancel"
        ctrl.Width = New Unit(90.0R, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtgroup() As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtgroup = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtgroup"
        ctrl.CssClass = "dropdown-textbox"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("Placeholder", "Select GROUP")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("onkeyup", "filtergroup()")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkallgroup() As CheckBox
        Dim ctrl As CheckBox = New CheckBox()
        chkallgroup = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = "--Select All--"
        ctrl.ID = "chkallgroup"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkgroup() As CheckBoxList
        Dim ctrl As CheckBoxList = New CheckBoxList()
        chkgroup = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "chkgroup"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnokgroup() As Button
        Dim ctrl As Button = New Button()
        btnokgroup = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnokgroup"
        ctrl.Text = "Ok"
        ctrl.Width = New Unit(100.0R, UnitType.Pixel)
        RemoveHandler ctrl.Click, AddressOf MyBase.btnokgroup_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnokgroup_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlButton2() As Button
        Dim ctrl As Button = New Button()
        Button2 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Button2"
        ctrl.Text = "Cancel"
        ctrl.Width = New Unit(100.0R, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLTRGRDRECEIVABLE() As Literal
        Dim ctrl As Literal = New Literal()
        LTRGRDRECEIVABLE = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "LTRGRDRECEIVABLE"
        ' In Transform mode the assigned text is written as markup without HTML encoding. Whatever
        ' the base class puts in LTRGRDRECEIVABLE.Text must already be valid, encoded HTML.
        ctrl.Mode = LiteralMode.Transform
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnshowhistory() As Button
        Dim ctrl As Button = New Button()
        btnshowhistory = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnshowhistory"
        ' The button's caption and inline style are set here. Its Click handler loads more call
        ' history in the base class.
        ctrl.Text = "📜 More History"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("style", "background:#1e88e5;" & vbCrLf & "               color:white;" & vbCrLf & "               border:none;" & vbCrLf & "               padding:6px 14px;" & vbCrLf & "               border-radius:6px;" & vbCrLf & "               cursor:pointer;" & vbCrLf & "               font-size:13px;")
        RemoveHandler ctrl.Click, AddressOf MyBase.btnshowhistory_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnshowhistory_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control9(ByVal __ctrl As Control)
        ' Content of the grid's empty-data template. It is shown instead of rows when the grid is
        ' bound to a source with no records.
        DirectCast(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                            <div style=""padding: 25px; text-align: center; color: #999; font-size: 15px;"">" & vbCrLf & "                                No Call History Found" & vbCrLf & vbCrLf & "               " & vbCrLf & "                            </div>" & vbCrLf & vbCrLf & "                        "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As DataBoundLiteralControl
        ' The two numbers are the count of static strings (5) and the count of data-bound slots
        ' (4). At render time they interleave as static0, bound0, static1, bound1 and so on,
        ' ending with static4. The output therefore reads call date, reminder date, remark, then
        ' extra remark, each wrapped in its styled span or div.
        Dim literal As DataBoundLiteralControl = New DataBoundLiteralControl(5, 4) With {.TemplateControl = Me}
        literal.SetStaticString(0, vbCrLf & vbCrLf & "                                    <div style=""padding: 12px 15px; border-bottom: 1px solid #eef2f7; transition: 0.3s; font-family: Arial;"">" & vbCrLf & vbCrLf & "                                        <!-- TOP ROW -->" & vbCrLf & "                                        <div style=""display: flex; justify-content: space-between; align-items: center; margin-bottom: 6px;"">" & vbCrLf & vbCrLf & "                                            <span style=""color: #1e88e5; font-weight: bold; font-size: 14px;"">Call Date 📅 ")
        literal.SetStaticString(1, vbCrLf & vbCrLf & "                                </span>" & vbCrLf & "                                          " & vbCrLf & "                                            <span style=""color: #1e88e5; font-weight: bold; font-size: 14px;"">Reminder :" & vbCrLf & "                                   " & vbCrLf & "                                               📅 ")
        literal.SetStaticString(2, vbCrLf & vbCrLf & "                                </span>" & vbCrLf & "                                       " & vbCrLf & "                                        </div>" & vbCrLf & vbCrLf & "                                        <!-- REMARK -->" & vbCrLf & "                                        <div style=""color: #333; font-size: 15px; font-weight: 600; margin-bottom: 5px;text-align:center"">" & vbCrLf & "                                            " & vbCrLf & "                                            ")
        literal.SetStaticString(3, vbCrLf & "                                        </div>" & vbCrLf & vbCrLf & "                                        <!-- EXTRA REMARK -->" & vbCrLf & "                                        <div style=""color: #666; font-size: 13px; line-height: 1.4;"">" & vbCrLf & vbCrLf & "                                            ")
        literal.SetStaticString(4, vbCrLf & "                                        </div>" & vbCrLf & vbCrLf & "                                    </div>" & vbCrLf & vbCrLf & "                                ")
        AddHandler literal.DataBinding, AddressOf __DataBind__control13
        Return literal
    End Function

    Public Sub __DataBind__control13(ByVal sender As Object, ByVal e As EventArgs)
        Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim dataItemContainer As IDataItemContainer = CType(literal.BindingContainer, IDataItemContainer)
        ' Eval reads CALLDATE from the current row during data binding, converts it to a DateTime
        ' and formats it day-month-year with hyphens, so day 7 of month 3 gives "07-03-" followed
        ' by the year. A Nothing value converts to DateTime.MinValue. A DBNull or non-date value
        ' makes Convert.ToDateTime throw.
        literal.SetDataBoundString(0, Convert.ToString(Convert.ToDateTime(MyBase.Eval("CALLDATE")).ToString("dd-MM-yyyy"), System.Globalization.CultureInfo.CurrentCulture))
        literal.SetDataBoundString(1, Convert.ToString(Convert.ToDateTime(MyBase.Eval("REMINDERDATE")).ToString("dd-MM-yyyy"), System.Globalization.CultureInfo.CurrentCulture))
        ' Remarks are HTML-encoded before insertion, so text such as "<b>" appears literally
        ' instead of changing the card's markup. The date slots are not encoded because their
        ' fixed format produces only digits and hyphens.
        literal.SetDataBoundString(2, HttpUtility.HtmlEncode(Convert.ToString(MyBase.Eval("REMARKS"), System.Globalization.CultureInfo.CurrentCulture)))
        literal.SetDataBoundString(3, HttpUtility.HtmlEncode(Convert.ToString(MyBase.Eval("EXTRA_REMARKS"), System.Globalization.CultureInfo.CurrentCulture)))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control12(ByVal __ctrl As Control)
        Dim literal As DataBoundLiteralControl = __BuildControl__control13()
        DirectCast(__ctrl, IParserAccessor).AddParsedSubObject(literal)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As TemplateField
        ' The grid has a single template column. Passing Nothing as the extract-values method
        ' means the template supports one-way Eval display only, with no two-way Bind.
        Return New TemplateField() With {.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control12), Nothing)}
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control10(ByVal __ctrl As DataControlFieldCollection)
        Dim field As TemplateField = __BuildControl__control11()
        __ctrl.Add(field)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlgrdcall() As GridView
        Dim ctrl As GridView = New GridView()
        grdcall = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ' The empty template is built lazily by the template builder each time the grid needs it,
        ' from __BuildControl__control9.
        ctrl.EmptyDataTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control9))
        ctrl.ID = "grdcall"
        ' AutoGenerateColumns is False, so only the template column added below appears, whatever
        ' other columns the data source has. ShowHeader False and GridLines None leave just the
        ' stacked history cards.
        ctrl.AutoGenerateColumns = False
        ctrl.Width = New Unit(100.0R, UnitType.Percentage)
        ctrl.GridLines = GridLines.None
        ctrl.ShowHeader = False
        ctrl.BorderStyle = BorderStyle.None
        __BuildControl__control10(ctrl.Columns)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblName() As Label
        Dim ctrl As Label = New Label()
        lblName = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblName"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblmobile() As HyperLink
        Dim ctrl As HyperLink = New HyperLink()
        lblmobile = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblmobile"
        ' The mobile number is a HyperLink, so setting its NavigateUrl from the base class makes
        ' it clickable. Without a NavigateUrl it renders as plain styled text.
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("style", "color: #0f766e; text-decoration: none;")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblbillamount() As Label
        Dim ctrl As Label = New Label()
        lblbillamount = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblbillamount"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        DirectCast(cell, IAttributeAccessor).SetAttribute("style", "padding: 8px; font-weight: bold; color: #444;")
        DirectCast(cell, IParserAccessor).AddParsedSubObject(New LiteralControl("Freight Amount" & vbCrLf & "                        "))
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblfamounr() As Label
        Dim ctrl As Label = New Label()
        lblfamounr = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblfamounr"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control16() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        DirectCast(cell, IAttributeAccessor).SetAttribute("style", "padding: 8px; color: #d35400; font-weight: bold;")
        ' The rupee sign is static text placed before lblfamounr, so the label itself should hold
        ' only the number.
        DirectCast(cell, IParserAccessor).AddParsedSubObject(New LiteralControl("₹" & vbCrLf & "                            "))
        Dim amountLabel As Label = __BuildControllblfamounr()
        DirectCast(cell, IParserAccessor).AddParsedSubObject(amountLabel)
        DirectCast(cell, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control14(ByVal __ctrl As HtmlTableCellCollection)
        Dim captionCell As HtmlTableCell = __BuildControl__control15()
        __ctrl.Add(captionCell)
        Dim valueCell As HtmlTableCell = __BuildControl__control16()
        __ctrl.Add(valueCell)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlfreighttr() As HtmlTableRow
        Dim row As HtmlTableRow = New HtmlTableRow()
        ' The freight row is an HtmlTableRow with an ID and a base-class field, so the base class
        ' can show, hide or restyle the whole row, label included.
        freighttr = row
        row.TemplateControl = Me
        DirectCast(row, IAttributeAccessor).SetAttribute("style", "background: #f7f7f7;")
        row.ID = "freighttr"
        __BuildControl__control14(row.Cells)
        Return row
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtreminderdate() As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtreminderdate = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtreminderdate"
        ' The placeholder asks for a number of days, even though the field is named as a reminder
        ' date. Server code must treat the text as a count, not a date.
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Enter Days")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("Style", "width: 100%; padding: 10px 12px; border: 1px solid #ccc; border-radius: 6px; font-size: 14px; outline: none; box-sizing: border-box; background: #fff; transition: 0.3s;")
        ctrl.CssClass = "input"
        ' Returning the function's result from onkeypress lets a false result block the typed
        ' character. Only keys that onlyNumbers approves reach the box, but pasted text is not
        ' checked by this handler.
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return onlyNumbers(event)")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtPromiseBill() As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtPromiseBill = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtPromiseBill"
        ' TextMode Number renders an input of type number. The browser then offers numeric entry
        ' and applies the step and min attributes below.
        ctrl.TextMode = TextBoxMode.Number
        ' With step 0.01 and min 0, the browser's native validation accepts amounts such as 125.50
        ' but flags 125.505 and any negative value. The server still receives whatever text is
        ' submitted.
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("step", "0.01")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("min", "0")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Bill amount promised")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("Style", "width: 100%; padding: 10px 12px; border: 1px solid #ccc; border-radius: 6px; font-size: 14px; box-sizing: border-box;")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control18() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        DirectCast(cell, IAttributeAccessor).SetAttribute("style", "padding: 10px; font-weight: bold; color: #444;")
        DirectCast(cell, IParserAccessor).AddParsedSubObject(New LiteralControl("Promise Freight Amt"))
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtPromiseFreight() As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtPromiseFreight = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtPromiseFreight"
        ctrl.TextMode = TextBoxMode.Number
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("step", "0.01")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("min", "0")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Freight amount promised")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("Style", "width: 100%; padding: 10px 12px; border: 1px solid #ccc; border-radius: 6px; font-size: 14px; box-sizing: border-box;")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control19() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        DirectCast(cell, IAttributeAccessor).SetAttribute("style", "padding: 10px;")
        DirectCast(cell, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        Dim freightBox As TextBox = __BuildControltxtPromiseFreight()
        DirectCast(cell, IParserAccessor).AddParsedSubObject(freightBox)
        DirectCast(cell, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control17(ByVal __ctrl As HtmlTableCellCollection)
        Dim captionCell As HtmlTableCell = __BuildControl__control18()
        __ctrl.Add(captionCell)
        Dim valueCell As HtmlTableCell = __BuildControl__control19()
        __ctrl.Add(valueCell)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlpromisefreighttr() As HtmlTableRow
        Dim row As HtmlTableRow = New HtmlTableRow()
        promisefreighttr = row
        row.TemplateControl = Me
        row.ID = "promisefreighttr"
        __BuildControl__control17(row.Cells)
        Return row
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtremarks() As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtremarks = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtremarks"
        ctrl.CssClass = "dropdown-textbox"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("Placeholder", "Select Remarks")
        ' The key event object is passed to filterremarks, so the script can react to specific
        ' keys as well as filter the remark rows.
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("onkeyup", "filterremarks(event)")
        ' Clicking the box selects its whole contents, so typing replaces the previous remark
        ' instead of appending to it.
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("onclick", "this.select();")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control22() As DataBoundLiteralControl
        ' Three static strings and two bound slots render a table row whose onclick calls
        ' selectItem with the remark id, and whose single cell shows the remark text.
        Dim literal As DataBoundLiteralControl = New DataBoundLiteralControl(3, 2) With {.TemplateControl = Me}
        literal.SetStaticString(0, vbCrLf & "                                                            <tr onclick=""selectItem('")
        literal.SetStaticString(1, "')"">" & vbCrLf & "                                                                <td style=""width: 220px;"">" & vbCrLf & "                                                                    ")
        literal.SetStaticString(2, vbCrLf & "                                                                </td>" & vbCrLf & "                                                            </tr>" & vbCrLf & "                                                        ")
        AddHandler literal.DataBinding, AddressOf __DataBind__control22
        Return literal
    End Function

    Public Sub __DataBind__control22(ByVal sender As Object, ByVal e As EventArgs)
        Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim repeaterItem As RepeaterItem = CType(literal.BindingContainer, RepeaterItem)
        ' The remark id is first escaped as a JavaScript string, so an apostrophe becomes \' and
        ' cannot end the quoted literal inside selectItem('...'). It is then attribute-encoded so
        ' quotes and ampersands cannot end the onclick attribute. The browser undoes the attribute
        ' layer first, so the script gets back the original id. Reversing the two encodings would
        ' break that.
        literal.SetDataBoundString(0, HttpUtility.HtmlAttributeEncode(HttpUtility.JavaScriptStringEncode(Convert.ToString(MyBase.Eval("sqlremid"), System.Globalization.CultureInfo.CurrentCulture))))
        ' The visible remark text needs only HTML encoding because it sits in element content, not
        ' in a script string.
        literal.SetDataBoundString(1, HttpUtility.HtmlEncode(Convert.ToString(MyBase.Eval("REMARKS"), System.Globalization.CultureInfo.CurrentCulture)))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control21(ByVal __ctrl As Control)
        Dim literal As DataBoundLiteralControl = __BuildControl__control22()
        DirectCast(__ctrl, IParserAccessor).AddParsedSubObject(literal)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlrptArea() As Repeater
        Dim ctrl As Repeater = New Repeater()
        rptArea = ctrl
        ctrl.TemplateControl = Me
        ' Each data item bound to rptArea produces one clickable row from
        ' __BuildControl__control21. The repeater has no header, footer or empty template, so
        ' binding it to no data renders nothing.
        ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control21))
        ctrl.ID = "rptArea"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnadd() As Button
        Dim ctrl As Button = New Button()
        btnadd = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnadd"
        ctrl.Text = "Add Remarks"
        ' btnadd sits inside the updateremarks panel. With the UpdatePanel defaults, its click
        ' posts back asynchronously, runs btnaddremrks_Click, and re-renders only the panel
        ' contents.
        RemoveHandler ctrl.Click, AddressOf MyBase.btnaddremrks_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnaddremrks_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control20(ByVal __ctrl As Control)
        DirectCast(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                                    <div style=""position: relative; display: inline-block; width: 220px;"">" & vbCrLf & "                                        "))
        Dim container As Control = __ctrl
        Dim remarksBox As TextBox = __BuildControltxtremarks()
        DirectCast(container, IParserAccessor).AddParsedSubObject(remarksBox)
        ' Resource literals between the textbox, repeater and button supply the wrapper markup
        ' around the remark list. The order of these AddParsedSubObject calls is the order of the
        ' rendered HTML.
        DirectCast(container, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(340952, 411, True))
        Dim remarksRepeater As Repeater = __BuildControlrptArea()
        DirectCast(container, IParserAccessor).AddParsedSubObject(remarksRepeater)
        DirectCast(container, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(341363, 337, True))
        Dim addButton As Button = __BuildControlbtnadd()
        DirectCast(container, IParserAccessor).AddParsedSubObject(addButton)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & vbCrLf & "                                            </div>" & vbCrLf & "                                        </div>" & vbCrLf & vbCrLf & "                                    </div>" & vbCrLf & vbCrLf & "                                "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlupdateremarks() As UpdatePanel
        Dim panel As UpdatePanel = New UpdatePanel()
        updateremarks = panel
        panel.TemplateControl = Me
        ' The panel's content (remarks textbox, repeater and add button) is built from
        ' __BuildControl__control20 when the panel instantiates its template. Those controls are
        ' therefore children of the panel, and their fields are assigned at that point.
        panel.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control20))
        panel.ID = "updateremarks"
        Return panel
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtOtherRemark() As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtOtherRemark = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtOtherRemark"
        ' MultiLine mode renders a textarea. Rows 1 with the inline resize:none keeps it to a
        ' single visible line that the user cannot drag larger.
        ctrl.TextMode = TextBoxMode.MultiLine
        ctrl.Rows = 1
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Enter Other Remark...")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("Style", "width: 100%; padding: 10px; border-radius: 6px; border: 1px solid #ccc; resize: none;")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnSaveCall() As Button
        Dim ctrl As Button = New Button()
        btnSaveCall = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnSaveCall"
        ctrl.Text = "Save"
        ' The Save button's look comes from the inline style attribute only. Its Click handler in
        ' the base class performs the save of the call entry.
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("Style", "background: #28a745; color: white; border: none; padding: 10px 18px; border-radius: 6px; cursor: pointer; margin-left: 10px; font-size: 14px;")
        RemoveHandler ctrl.Click, AddressOf MyBase.btnSaveCall_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnSaveCall_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlltproduct() As Literal
        Dim ctrl As Literal = New Literal()
        ltproduct = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "ltproduct"
        ' As with the receivable literal, Transform mode writes ltproduct's text without encoding,
        ' so the base class must assign ready markup.
        ctrl.Mode = LiteralMode.Transform
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnAccountId() As HiddenField
        ' Hidden fields round-trip values through the form. Script on the page or the base class
        ' can set them, and their Value is available on the next postback.
        Dim ctrl As HiddenField = New HiddenField()
        hdnAccountId = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hdnAccountId"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnName() As HiddenField
        Dim ctrl As HiddenField = New HiddenField()
        hdnName = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hdnName"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnBillAmount() As HiddenField
        Dim ctrl As HiddenField = New HiddenField()
        hdnBillAmount = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hdnBillAmount"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnFAmount() As HiddenField
        Dim ctrl As HiddenField = New HiddenField()
        hdnFAmount = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hdnFAmount"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnMobile() As HiddenField
        Dim ctrl As HiddenField = New HiddenField()
        hdnMobile = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hdnMobile"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlHDNBILLPENDING() As HiddenField
        Dim ctrl As HiddenField = New HiddenField()
        HDNBILLPENDING = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "HDNBILLPENDING"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlHDNFREIGHTPENDING() As HiddenField
        Dim ctrl As HiddenField = New HiddenField()
        HDNFREIGHTPENDING = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "HDNFREIGHTPENDING"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        ' The body template starts with a resource slice holding the opening toolbar markup.
        ' Everything after it alternates between a built control and the literal or resource
        ' markup that follows it in the page.
        DirectCast(__ctrl, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(341700, 339, True))
        Dim container As Control = __ctrl
        ' Each builder both returns the control and stores it in its base-class field. Adding it
        ' as a parsed sub-object then makes it a child of the content container, so it takes part
        ' in view state and events.
        Dim drprecformatenameCtrl As DropDownList = __BuildControldrprecformatename()
        DirectCast(container, IParserAccessor).AddParsedSubObject(drprecformatenameCtrl)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                        </div>" & vbCrLf & "                        <!-- Date -->" & vbCrLf & "                        <div class=""toolbar-group"">" & vbCrLf & "                            <label>Date</label>" & vbCrLf & "                            "))
        Dim txtDateCtrl As TextBox = __BuildControltxtDate()
        DirectCast(container, IParserAccessor).AddParsedSubObject(txtDateCtrl)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        Dim cal1Ctrl As AjaxControlToolkit.CalendarExtender = __BuildControlcal1()
        DirectCast(container, IParserAccessor).AddParsedSubObject(cal1Ctrl)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                        </div>" & vbCrLf & "                        <div class=""toolbar-buttons"">" & vbCrLf & "                            "))
        Dim chkfreightCtrl As CheckBox = __BuildControlchkfreight()
        DirectCast(container, IParserAccessor).AddParsedSubObject(chkfreightCtrl)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        Dim chkbillCtrl As CheckBox = __BuildControlchkbill()
        DirectCast(container, IParserAccessor).AddParsedSubObject(chkbillCtrl)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        Dim chkoverdueCtrl As CheckBox = __BuildControlchkoverdue()
        DirectCast(container, IParserAccessor).AddParsedSubObject(chkoverdueCtrl)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                        </div>" & vbCrLf & "                        <!-- Buttons -->" & vbCrLf & "                        <div class=""toolbar-buttons"">" & vbCrLf & "                            "))
        Dim btnrefreshCtrl As Button = __BuildControlbtnrefresh()
        DirectCast(container, IParserAccessor).AddParsedSubObject(btnrefreshCtrl)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        Dim btnexcelCtrl As Button = __BuildControlbtnexcel()
        DirectCast(container, IParserAccessor).AddParsedSubObject(btnexcelCtrl)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        Dim btnpdfCtrl As Button = __BuildControlbtnpdf()
        DirectCast(container, IParserAccessor).AddParsedSubObject(btnpdfCtrl)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        Dim btnPrintLedgerCtrl As Button = __BuildControlbtnPrintLedger()
        DirectCast(container, IParserAccessor).AddParsedSubObject(btnPrintLedgerCtrl)
        ' Resource slices of 262 to 518 bytes sit before each dropdown textbox and hold that
        ' dropdown's wrapper markup. The literal after each textbox writes the arrow and opens the
        ' div whose fixed id the head script passes to setupDropdown.
        DirectCast(container, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(342039, 272, True))
        Dim txtrefpartyCtrl As TextBox = __BuildControltxtrefparty()
        DirectCast(container, IParserAccessor).AddParsedSubObject(txtrefpartyCtrl)
        ' The div id here must match the string literal in __RenderContent1's matching
        ' setupDropdown call. Renaming it in one place and not the other leaves that dropdown
        ' unwired on the client.
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                        <span class=""dropdown-arrow"">&#9662;</span>" & vbCrLf & "                        <div id=""chkDropdownrefparty"" class=""dropdown-contentparty"">" & vbCrLf & "                            "))
        Dim selectallrefpartyCtrl As CheckBox = __BuildControlselectallrefparty()
        DirectCast(container, IParserAccessor).AddParsedSubObject(selectallrefpartyCtrl)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                            <div style=""height: 180px; overflow: auto;"">" & vbCrLf & "                                "))
        Dim chkrefpartyCtrl As CheckBoxList = __BuildControlchkrefparty()
        DirectCast(container, IParserAccessor).AddParsedSubObject(chkrefpartyCtrl)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                            </div>" & vbCrLf & "                            <center>" & vbCrLf & "                                "))
        Dim btnrefpokkCtrl As Button = __BuildControlbtnrefpokk()
        DirectCast(container, IParserAccessor).AddParsedSubObject(btnrefpokkCtrl)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        Dim btnrefpcancelCtrl As Button = __BuildControlbtnrefpcancel()
        DirectCast(container, IParserAccessor).AddParsedSubObject(btnrefpcancelCtrl)
        DirectCast(container, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(342311, 262, True))
        Dim txtsalesmanCtrl As TextBox = __BuildControltxtsalesman()
        DirectCast(container, IParserAccessor).AddParsedSubObject(txtsalesmanCtrl)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                        <span class=""dropdown-arrow"">&#9662;</span>" & vbCrLf & "                        <div id=""chkDropdownsalesman"" class=""dropdown-contentparty"">" & vbCrLf & "                            "))
        Dim selectallsalesmanCtrl As CheckBox = __BuildControlselectallsalesman()
        DirectCast(container, IParserAccessor).AddParsedSubObject(selectallsalesmanCtrl)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                            <div style=""height: 180px; overflow: auto;"">" & vbCrLf & "                                "))
        Dim chksalesmanCtrl As CheckBoxList = __BuildControlchksalesman()
        DirectCast(container, IParserAccessor).AddParsedSubObject(chksalesmanCtrl)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                            </div>" & vbCrLf & "                            <center>" & vbCrLf & "                                "))
        Dim btnsalokCtrl As Button = __BuildControlbtnsalok()
        DirectCast(container, IParserAccessor).AddParsedSubObject(btnsalokCtrl)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        Dim btnsalcancelCtrl As Button = __BuildControlbtnsalcancel()
        DirectCast(container, IParserAccessor).AddParsedSubObject(btnsalcancelCtrl)
        DirectCast(container, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(342573, 262, True))
        Dim txtpartyCtrl As TextBox = __BuildControlTXTPARTY()
        DirectCast(container, IParserAccessor).AddParsedSubObject(txtpartyCtrl)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                        <span class=""dropdown-arrow"">&#9662;</span>" & vbCrLf & "                        <div id=""chkdropparty"" class=""dropdown-contentparty"">" & vbCrLf & "                            "))
        Dim selectallpartyCtrl As CheckBox = __BuildControlselectallparty()
        DirectCast(container, IParserAccessor).AddParsedSubObject(selectallpartyCtrl)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                            <div style=""height: 180px; overflow: auto;"">" & vbCrLf & "                                "))
        Dim chkpartyCtrl As CheckBoxList = __BuildControlchkparty()
        DirectCast(container, IParserAccessor).AddParsedSubObject(chkpartyCtrl)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                            </div>" & vbCrLf & "                            <center>" & vbCrLf & "                                "))
        Dim btnpartyokCtrl As Button = __BuildControlbtnpartyok()
        DirectCast(container, IParserAccessor).AddParsedSubObject(btnpartyokCtrl)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        Dim btnpartycancelCtrl As Button = __BuildControlbtnpartycancel()
        DirectCast(container, IParserAccessor).AddParsedSubObject(btnpartycancelCtrl)
        DirectCast(container, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(342835, 262, True))
        Dim txtcityCtrl As TextBox = __BuildControltxtcity()
        DirectCast(container, IParserAccessor).AddParsedSubObject(txtcityCtrl)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                        <span class=""dropdown-arrow"">&#9662;</span>" & vbCrLf & "                        <div id=""chkdropcity"" class=""dropdown-contentparty"">" & vbCrLf & "                            "))
        Dim chkallcityCtrl As CheckBox = __BuildControlchkallcity()
        DirectCast(container, IParserAccessor).AddParsedSubObject(chkallcityCtrl)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                            <div style=""height: 180px; overflow: auto;"">" & vbCrLf & "                                "))
        Dim chkcityCtrl As CheckBoxList = __BuildControlchkcity()
        DirectCast(container, IParserAccessor).AddParsedSubObject(chkcityCtrl)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                            </div>" & vbCrLf & "                            <center>" & vbCrLf & "                                "))
        Dim btnokcityCtrl As Button = __BuildControlbtnokcity()
        DirectCast(container, IParserAccessor).AddParsedSubObject(btnokcityCtrl)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        Dim btncanclecityCtrl As Button = __BuildControlbtncanclecity()
        DirectCast(container, IParserAccessor).AddParsedSubObject(btncanclecityCtrl)
        DirectCast(container, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(343097, 262, True))
        Dim txtareaCtrl As TextBox = __BuildControltxtarea()
        DirectCast(container, IParserAccessor).AddParsedSubObject(txtareaCtrl)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                        <span class=""dropdown-arrow"">&#9662;</span>" & vbCrLf & "                        <div id=""chkdroparea"" class=""dropdown-contentparty"">" & vbCrLf & "                            "))
        Dim chkallareaCtrl As CheckBox = __BuildControlchkallarea()
        DirectCast(container, IParserAccessor).AddParsedSubObject(chkallareaCtrl)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                            <div style=""height: 180px; overflow: auto;"">" & vbCrLf & "                                "))
        Dim chkareaCtrl As CheckBoxList = __BuildControlchkarea()
        DirectCast(container, IParserAccessor).AddParsedSubObject(chkareaCtrl)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                            </div>" & vbCrLf & "                            <center>" & vbCrLf & "                                "))
        Dim btnokareaCtrl As Button = __BuildControlBtnokarea()
        DirectCast(container, IParserAccessor).AddParsedSubObject(btnokareaCtrl)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        Dim btncancelareaCtrl As Button = __BuildControlBtncancelarea()
        DirectCast(container, IParserAccessor).AddParsedSubObject(btncancelareaCtrl)
        DirectCast(container, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(343359, 262, True))
        Dim txtstateCtrl As TextBox = __BuildControltxtstate()
        DirectCast(container, IParserAccessor).AddParsedSubObject(txtstateCtrl)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                        <span class=""dropdown-arrow"">&#9662;</span>" & vbCrLf & "                        <div id=""chkdropstate"" class=""dropdown-contentparty"">" & vbCrLf & "                            "))
        Dim chkallstateCtrl As CheckBox = __BuildControlchkallstate()
        DirectCast(container, IParserAccessor).AddParsedSubObject(chkallstateCtrl)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                            <div style=""height: 180px; overflow: auto;"">" & vbCrLf & "                                "))
        Dim chkstateCtrl As CheckBoxList = __BuildControlchkstate()
        DirectCast(container, IParserAccessor).AddParsedSubObject(chkstateCtrl)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                            </div>" & vbCrLf & "                            <center>" & vbCrLf & "                                "))
        Dim btnokstateCtrl As Button = __BuildControlbtnokstate()
        DirectCast(container, IParserAccessor).AddParsedSubObject(btnokstateCtrl)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        Dim btncanclestateCtrl As Button = __BuildControlBtncanclestate()
        DirectCast(container, IParserAccessor).AddParsedSubObject(btncanclestateCtrl)
        ' The column dropdown follows the same textbox, select-all, list and Ok/Cancel sequence,
        ' but its list comes pre-filled and its textbox filters inline against #chkdropcol.
        DirectCast(container, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(343621, 518, True))
        Dim txtcolCtrl As TextBox = __BuildControltxtcol()
        DirectCast(container, IParserAccessor).AddParsedSubObject(txtcolCtrl)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                                        <span class=""dropdown-arrow"">&#9662;</span>" & vbCrLf & "                                        <div id=""chkdropcol"" class=""dropdown-contentparty"">" & vbCrLf & "                                            "))
        Dim chkallcolCtrl As CheckBox = __BuildControlchkallcol()
        DirectCast(container, IParserAccessor).AddParsedSubObject(chkallcolCtrl)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                                            <div style=""height: 180px; overflow: auto;"">" & vbCrLf & "                                                "))
        Dim chkcolCtrl As CheckBoxList = __BuildControlchkcol()
        DirectCast(container, IParserAccessor).AddParsedSubObject(chkcolCtrl)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </div>" & vbCrLf & "                                            <center>" & vbCrLf & "                                                "))
        Dim btnokcolCtrl As Button = __BuildControlbtnokcol()
        DirectCast(container, IParserAccessor).AddParsedSubObject(btnokcolCtrl)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
        Dim btncanclecolCtrl As Button = __BuildControlbtncanclecol()
        DirectCast(container, IParserAccessor).AddParsedSubObject(btncanclecolCtrl)
        DirectCast(container, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(344139, 374, True))
        Dim txtgroupCtrl As TextBox = __BuildControltxtgroup()
        DirectCast(container, IParserAccessor).AddParsedSubObject(txtgroupCtrl)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                                        <span class=""dropdown-arrow"">&#9662;</span>" & vbCrLf & "                                        <div id=""chkdrpgroup"" class=""dropdown-contentparty"">" & vbCrLf & "                                            "))
        Dim chkallgroupCtrl As CheckBox = __BuildControlchkallgroup()
        DirectCast(container, IParserAccessor).AddParsedSubObject(chkallgroupCtrl)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                                            <div style=""height: 180px; overflow: auto;"">" & vbCrLf & "                                                "))
        Dim chkgroupCtrl As CheckBoxList = __BuildControlchkgroup()
        DirectCast(container, IParserAccessor).AddParsedSubObject(chkgroupCtrl)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </div>" & vbCrLf & "                                            <center>" & vbCrLf & "                                                "))
        Dim btnokgroupCtrl As Button = __BuildControlbtnokgroup()
        DirectCast(container, IParserAccessor).AddParsedSubObject(btnokgroupCtrl)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
        Dim button2Ctrl As Button = __BuildControlButton2()
        DirectCast(container, IParserAccessor).AddParsedSubObject(button2Ctrl)
        DirectCast(container, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(344513, 436, True))
        Dim ltrgrdreceivableCtrl As Literal = __BuildControlLTRGRDRECEIVABLE()
        DirectCast(container, IParserAccessor).AddParsedSubObject(ltrgrdreceivableCtrl)
        ' This slice follows the receivable literal and leads into the history header that holds
        ' the More History button. It uses False as its last argument, where most other slices
        ' here use True.
        DirectCast(container, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(344949, 1298, False))
        Dim btnshowhistoryCtrl As Button = __BuildControlbtnshowhistory()
        DirectCast(container, IParserAccessor).AddParsedSubObject(btnshowhistoryCtrl)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "</div>" & vbCrLf & "                <div style=""max-height: 180px; overflow-y: auto; border: 1px solid #dbe7f5; border-top: none; border-radius: 0 0 10px 10px; background: white;"">" & vbCrLf & vbCrLf & "                    "))
        Dim grdcallCtrl As GridView = __BuildControlgrdcall()
        DirectCast(container, IParserAccessor).AddParsedSubObject(grdcallCtrl)
        DirectCast(container, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(346247, 570, True))
        Dim lblNameCtrl As Label = __BuildControllblName()
        DirectCast(container, IParserAccessor).AddParsedSubObject(lblNameCtrl)
        DirectCast(container, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(346817, 370, True))
        Dim lblmobileCtrl As HyperLink = __BuildControllblmobile()
        DirectCast(container, IParserAccessor).AddParsedSubObject(lblmobileCtrl)
        DirectCast(container, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(347187, 360, False))
        Dim lblbillamountCtrl As Label = __BuildControllblbillamount()
        DirectCast(container, IParserAccessor).AddParsedSubObject(lblbillamountCtrl)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    "))
        Dim freighttrCtrl As HtmlTableRow = __BuildControlfreighttr()
        DirectCast(container, IParserAccessor).AddParsedSubObject(freighttrCtrl)
        DirectCast(container, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(347547, 371, True))
        Dim txtreminderdateCtrl As TextBox = __BuildControltxtreminderdate()
        DirectCast(container, IParserAccessor).AddParsedSubObject(txtreminderdateCtrl)
        DirectCast(container, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(347918, 331, True))
        Dim txtPromiseBillCtrl As TextBox = __BuildControltxtPromiseBill()
        DirectCast(container, IParserAccessor).AddParsedSubObject(txtPromiseBillCtrl)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    "))
        Dim promisefreighttrCtrl As HtmlTableRow = __BuildControlpromisefreighttr()
        DirectCast(container, IParserAccessor).AddParsedSubObject(promisefreighttrCtrl)
        DirectCast(container, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(348249, 346, True))
        ' The remarks UpdatePanel is placed inside the call-entry table, after the promise rows.
        ' Only its contents refresh on an asynchronous postback, and the rest of the form keeps
        ' its state in the browser.
        Dim updateremarksCtrl As UpdatePanel = __BuildControlupdateremarks()
        DirectCast(container, IParserAccessor).AddParsedSubObject(updateremarksCtrl)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                </table>" & vbCrLf & "                <!-- REMARKS -->" & vbCrLf & "                " & vbCrLf & "                <!-- OTHER REMARK -->" & vbCrLf & "                <div style=""margin-top: 15px;"">" & vbCrLf & "                    "))
        Dim txtOtherRemarkCtrl As TextBox = __BuildControltxtOtherRemark()
        DirectCast(container, IParserAccessor).AddParsedSubObject(txtOtherRemarkCtrl)
        DirectCast(container, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(348595, 475, True))
        Dim btnSaveCallCtrl As Button = __BuildControlbtnSaveCall()
        DirectCast(container, IParserAccessor).AddParsedSubObject(btnSaveCallCtrl)
        DirectCast(container, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(349070, 949, True))
        Dim ltproductCtrl As Literal = __BuildControlltproduct()
        DirectCast(container, IParserAccessor).AddParsedSubObject(ltproductCtrl)
        DirectCast(container, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(350019, 533, True))
        Dim hdnAccountIdCtrl As HiddenField = __BuildControlhdnAccountId()
        DirectCast(container, IParserAccessor).AddParsedSubObject(hdnAccountIdCtrl)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        Dim hdnNameCtrl As HiddenField = __BuildControlhdnName()
        DirectCast(container, IParserAccessor).AddParsedSubObject(hdnNameCtrl)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        Dim hdnBillAmountCtrl As HiddenField = __BuildControlhdnBillAmount()
        DirectCast(container, IParserAccessor).AddParsedSubObject(hdnBillAmountCtrl)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        Dim hdnFAmountCtrl As HiddenField = __BuildControlhdnFAmount()
        DirectCast(container, IParserAccessor).AddParsedSubObject(hdnFAmountCtrl)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        Dim hdnMobileCtrl As HiddenField = __BuildControlhdnMobile()
        DirectCast(container, IParserAccessor).AddParsedSubObject(hdnMobileCtrl)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        ' The hidden fields are added last, after the product literal, each separated by a newline
        ' literal.
        Dim hdnBillPendingCtrl As HiddenField = __BuildControlHDNBILLPENDING()
        DirectCast(container, IParserAccessor).AddParsedSubObject(hdnBillPendingCtrl)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        Dim hdnFreightPendingCtrl As HiddenField = __BuildControlHDNFREIGHTPENDING()
        DirectCast(container, IParserAccessor).AddParsedSubObject(hdnFreightPendingCtrl)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As collection_aspx)
        ' The title and master page file are set on the page object before any content is
        ' attached, so the master is known when the content templates are matched.
        __ctrl.Title = "UGHARANI MITRA-Collection"
        __ctrl.MasterPageFile = "~/SiteMasterPage.Master"
        ' Culture is set up at this point so it takes effect before controls are created and any
        ' culture-sensitive values are read or formatted.
        Me.InitializeCulture()
        ' Content templates are keyed by placeholder ID. "head" and "ContentPlaceHolder1" must
        ' match ContentPlaceHolder IDs in the master page, or the page fails when the master is
        ' applied.
        MyBase.AddContentTemplate("head", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("ContentPlaceHolder1", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
        DirectCast(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf))
        DirectCast(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        ' The base initialization runs first so the page is ready to accept a string resource and
        ' child controls.
        MyBase.FrameworkInitialize()
        ' The resource pointer has to be in place before __BuildControlTree, because the
        ' resource-based literals and the head renderer read their text from it by offset.
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        ' The shared dependency list is attached to this instance so the runtime can track changes
        ' to the page and the master file.
        MyBase.AddWrappedFileDependencies(__fileDependencies)
        ' ValidateInput turns on request validation. Form, query string and cookie values are then
        ' checked when they are first read, and potentially dangerous markup raises an exception
        ' instead of reaching the handlers.
        MyBase.Request.ValidateInput()
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        ' This fixed value identifies the page type to the view-state machinery. It has to stay
        ' the same between rendering a page and receiving its postback, or the posted view state
        ' is rejected.
        Return 631431452
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
        ' Delegates to the base page, which runs the full page lifecycle: initialization, load,
        ' postback events, rendering and unload.
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
