' Builds the control tree for an outstanding-analysis report page and renders the client script
' that drives it. The body has a date-range toolbar with calendar pickers and Excel, PDF and Print
' buttons. Below it sit eight checkbox dropdown filters, each a textbox, a select-all box, a
' checkbox list and OK/Cancel buttons, followed by a search box and literals that receive the
' report table and a ledger popup. The constructor loads shared string resources and file
' dependencies once per type. FrameworkInitialize then builds the tree, registering two content
' templates that the master page instantiates later: one builds the body controls and one renders
' head script stitched together with their ClientIDs. Server events are wired to handlers the
' inherited code-behind class supplies.
Imports CRMREPORT
Imports System.Web
Imports System.Web.Profile
Imports System.Web.SessionState
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace Global.ASP
    ''' <summary>
    ''' Page handler class that layers this page's markup over the inherited
    ''' CRMREPORT.Outstandinganalysis code-behind, which must declare every control field and event
    ''' handler assigned here; implementing IRequiresSessionState gives each request read/write
    ''' session access.
    ''' </summary>
    Public Class outstandinganalysis_aspx
        Inherits Global.CRMREPORT.Outstandinganalysis
        Implements IRequiresSessionState, IHttpHandler

        ''' <summary>
        ''' Shared across every instance of the page; the first constructor sets it so the resource
        ''' read and dependency list below happen once per application domain instead of once per
        ''' request.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Holds the page's string resource as returned by ReadStringResource; FrameworkInitialize
        ''' hands it to SetStringResourcePointer so WriteUTF8ResourceString and
        ''' CreateResourceBasedLiteralControl can copy stored markup and script out of it.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Wrapped list of the files the page depends on (the .aspx file and its master page),
        ''' attached to each instance in FrameworkInitialize so a change to either file invalidates
        ''' the compiled page.
        ''' </summary>
        Private Shared __fileDependencies As Object

        ''' <summary>
        ''' Sets the page's virtual path on every instance, but loads the shared resource and
        ''' dependency data only on the first construction.
        ''' </summary>
        <DebuggerNonUserCode()>
        Public Sub New()
            ' Needed on every instance because relative paths such as the master page file and the
            ' dependency entries resolve against this path.
            MyBase.AppRelativeVirtualPath = "~/Outstandinganalysis.aspx"
            ' One-time setup guard; later instances reuse the shared values, so anything put here
            ' never runs again for the lifetime of the type.
            If Not outstandinganalysis_aspx.__initialized Then
                outstandinganalysis_aspx.__stringResource = Me.ReadStringResource()
                ' In VB the bound is the upper index, so dependencies(1) creates two slots,
                ' indexes 0 and 1, exactly the two paths filled below.
                Dim dependencies(1) As String
                dependencies(0) = "~/Outstandinganalysis.aspx"
                dependencies(1) = "~/SiteMasterPage.Master"
                outstandinganalysis_aspx.__fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                ' Set last, so the flag only turns true after both shared fields have been
                ' assigned.
                outstandinganalysis_aspx.__initialized = True
            End If
        End Sub

        ''' <summary>
        ''' Typed view of the request's profile; CType throws InvalidCastException if
        ''' Context.Profile is some type other than DefaultProfile, and returns Nothing if the
        ''' context has no profile.
        ''' </summary>
        Protected ReadOnly Property Profile() As DefaultProfile
            Get
                Return CType(Me.Context.Profile, DefaultProfile)
            End Get
        End Property

        ''' <summary>
        ''' Typed view of the running application object, cast to the global_asax class; it fails
        ''' with InvalidCastException if the application instance is not of that type.
        ''' </summary>
        Protected ReadOnly Property ApplicationInstance() As global_asax
            Get
                Return CType(Me.Context.ApplicationInstance, global_asax)
            End Get
        End Property

        ''' <summary>
        ''' The head placeholder gets no child controls; instead a render delegate is attached so
        ''' __RenderContent1 writes its markup directly into the output when the placeholder
        ''' renders.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__RenderContent1))
        End Sub

        ''' <summary>
        ''' Writes the head script by alternating stored text chunks with the ClientIDs of body
        ''' controls. ClientID is read here at render time, after the master page has placed the
        ''' controls inside its naming containers, so the script receives the real rendered element
        ''' ids. The order of writes is load-bearing: most literal pieces end inside an open
        ''' JavaScript string, the next Write puts an id there, and the following piece starts with
        ''' a closing quote. Reordering, adding or dropping one Write breaks the script syntax.
        ''' </summary>
        Private Sub __RenderContent1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            ' Opening block of stored script text from the string resource; it leads straight into
            ' the party filter, whose textbox id follows.
            Me.WriteUTF8ResourceString(__w, 350552, 9597, False)
            ' The text written next begins with a closing quote and `);`, so this ClientID lands
            ' inside a quoted argument, which the script then reads with toLowerCase as the filter
            ' text.
            __w.Write(TXTPARTY.ClientID)
            ' After the filter line, the script opens a querySelectorAll selector with "#", so the
            ' next ClientID becomes an id selector for the checkbox list whose items get filtered.
            __w.Write(""");" & vbCrLf & "            const filter = input.value.toLowerCase();" & vbCrLf & vbCrLf & "            const list = document.querySelectorAll(""#")
            __w.Write(chkparty.ClientID)
            ' Remaining party-filter script, then the start of the salesman filter; the same
            ' textbox-id, filter, list-id pattern repeats for salesman, ref party, group, area,
            ' city and state below.
            Me.WriteUTF8ResourceString(__w, 360149, 464, True)
            ' Salesman textbox id; paired with chksalesman two lines later, giving a filter that
            ' lower-cases the typed text and searches the salesman checkbox list.
            __w.Write(txtsalesman.ClientID)
            __w.Write(""");" & vbCrLf & "    const filter = input.value.toLowerCase();" & vbCrLf & vbCrLf & "    const list = document.querySelectorAll(""#")
            __w.Write(chksalesman.ClientID)
            Me.WriteUTF8ResourceString(__w, 360613, 457, True)
            ' Ref-party filter: its textbox id here, and its list id at the next ClientID write.
            __w.Write(txtrefparty.ClientID)
            __w.Write(""");" & vbCrLf & "    const filter = input.value.toLowerCase();" & vbCrLf & vbCrLf & "    const list = document.querySelectorAll(""#")
            __w.Write(chkrefparty.ClientID)
            Me.WriteUTF8ResourceString(__w, 361070, 457, True)
            ' Group filter pair, txtgroup with chkgroup.
            __w.Write(txtgroup.ClientID)
            __w.Write(""");" & vbCrLf & "             const filter = input.value.toLowerCase();" & vbCrLf & vbCrLf & "             const list = document.querySelectorAll(""#")
            __w.Write(chkgroup.ClientID)
            Me.WriteUTF8ResourceString(__w, 361527, 464, True)
            ' Area filter pair, txtarea with chkarea.
            __w.Write(txtarea.ClientID)
            __w.Write(""");" & vbCrLf & "              const filter = input.value.toLowerCase();" & vbCrLf & vbCrLf & "              const list = document.querySelectorAll(""#")
            __w.Write(chkarea.ClientID)
            Me.WriteUTF8ResourceString(__w, 361991, 474, True)
            ' City filter pair, txtcity with chkcity.
            __w.Write(txtcity.ClientID)
            __w.Write(""");" & vbCrLf & "    const filter = input.value.toLowerCase();" & vbCrLf & vbCrLf & "    const list = document.querySelectorAll(""#")
            __w.Write(chkcity.ClientID)
            Me.WriteUTF8ResourceString(__w, 362465, 457, True)
            ' State filter pair, txtstate with chkstate; the stored chunk after the state list id
            ' carries on into the dropdown setup calls.
            __w.Write(txtstate.ClientID)
            __w.Write(""");" & vbCrLf & "    const filter = input.value.toLowerCase();" & vbCrLf & vbCrLf & "    const list = document.querySelectorAll(""#")
            __w.Write(chkstate.ClientID)
            Me.WriteUTF8ResourceString(__w, 362922, 3450, False)
            ' From here the script makes eight setupDropdown calls, one per filter. Each takes
            ' four arguments in this order: the textbox ClientID, a fixed dropdown div id, the
            ' checkbox list ClientID, and the select-all checkbox ClientID. The div ids are plain
            ' strings, not ClientIDs, because __BuildControlContent2 writes those divs as literal
            ' HTML; "chkDropdownrefparty" here must match the id in that markup letter for letter.
            __w.Write(txtrefparty.ClientID)
            __w.Write(""", ""chkDropdownrefparty"", """)
            __w.Write(chkrefparty.ClientID)
            __w.Write(""", """)
            __w.Write(selectallrefparty.ClientID)
            ' Each `");` followed by `setupDropdown("` closes one call and opens the next, so the
            ' first argument of the next call is the ClientID written right after.
            __w.Write(""");" & vbCrLf & "            setupDropdown(""")
            ' Salesman dropdown, paired with the literal div id "chkDropdownsalesman".
            __w.Write(txtsalesman.ClientID)
            __w.Write(""", ""chkDropdownsalesman"", """)
            __w.Write(chksalesman.ClientID)
            __w.Write(""", """)
            __w.Write(selectallsalesman.ClientID)
            __w.Write(""");" & vbCrLf & "            setupDropdown(""")
            ' Party dropdown; its div id is "chkdropparty", the same string written in the body
            ' markup.
            __w.Write(TXTPARTY.ClientID)
            __w.Write(""", ""chkdropparty"", """)
            __w.Write(chkparty.ClientID)
            __w.Write(""", """)
            __w.Write(selectallparty.ClientID)
            __w.Write(""");" & vbCrLf & "            setupDropdown(""")
            ' City dropdown; the select-all box for city, area, state, column and group is named
            ' chkall..., unlike the selectall... names used for ref party, salesman and party.
            __w.Write(txtcity.ClientID)
            __w.Write(""", ""chkdropcity"", """)
            __w.Write(chkcity.ClientID)
            __w.Write(""", """)
            __w.Write(chkallcity.ClientID)
            __w.Write(""");" & vbCrLf & "            setupDropdown(""")
            ' Area dropdown, div id "chkdroparea".
            __w.Write(txtarea.ClientID)
            __w.Write(""", ""chkdroparea"", """)
            __w.Write(chkarea.ClientID)
            __w.Write(""", """)
            __w.Write(chkallarea.ClientID)
            __w.Write(""");" & vbCrLf & "            setupDropdown(""")
            ' State dropdown, div id "chkdropstate".
            __w.Write(txtstate.ClientID)
            __w.Write(""", ""chkdropstate"", """)
            __w.Write(chkstate.ClientID)
            __w.Write(""", """)
            __w.Write(chkallstate.ClientID)
            __w.Write(""");" & vbCrLf & "            setupDropdown(""")
            ' Column dropdown; it gets setupDropdown but no filter function above, because txtcol
            ' filters through its own inline onkeyup handler.
            __w.Write(txtcol.ClientID)
            __w.Write(""", ""chkdropcol"", """)
            __w.Write(chkcolomnlist.ClientID)
            __w.Write(""", """)
            __w.Write(chkallcol.ClientID)
            __w.Write(""");" & vbCrLf & "            setupDropdown(""")
            ' Group dropdown; its div id is spelled "chkdrpgroup", which is what the body markup
            ' uses.
            __w.Write(txtgroup.ClientID)
            __w.Write(""", ""chkdrpgroup"", """)
            __w.Write(chkgroup.ClientID)
            __w.Write(""", """)
            __w.Write(chkallgroup.ClientID)
            ' Closes the last setupDropdown call and the surrounding script, then leads into the
            ' text where the search box id is needed.
            Me.WriteUTF8ResourceString(__w, 366372, 697, False)
            ' Search box ClientID, embedded in the script that TXTSEARCHPARTYNAME's onkeyup
            ' (SEARCHPARTY) relies on.
            __w.Write(TXTSEARCHPARTYNAME.ClientID)
            Me.WriteUTF8ResourceString(__w, 367069, 8987, False)
        End Sub

        ''' <summary>
        ''' Every __BuildControl... factory below follows one pattern: create the control, store it
        ''' in the inherited field so code-behind can reach it, set TemplateControl so it resolves
        ''' paths and events against this page, apply any theme skin, then set the ID and
        ''' properties. Skin application happens before explicit properties, so values set here
        ''' override the skin.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControltxtfromdate() As TextBox
            Dim ctrl As TextBox = New TextBox()
            Me.txtfromdate = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtfromdate"
            ctrl.CssClass = "input"
            ' AutoPostBack makes the browser submit the form when the text changes and the box
            ' loses focus, which raises TextChanged on the server.
            ctrl.AutoPostBack = True
            ' Removing before adding guarantees exactly one subscription even if this builder runs
            ' more than once for the same instance; RemoveHandler on a handler that is not
            ' attached does nothing.
            RemoveHandler ctrl.TextChanged, AddressOf Me.txtfromdate_TextChanged
            AddHandler ctrl.TextChanged, AddressOf Me.txtfromdate_TextChanged
            Return ctrl
        End Function

        ''' <summary>
        ''' Date-picker popup for the From Date box.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlcal1() As AjaxControlToolkit.CalendarExtender
            Dim ctrl As AjaxControlToolkit.CalendarExtender = New AjaxControlToolkit.CalendarExtender()
            Me.cal1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "cal1"
            ' Targets the server ID "txtfromdate", not the ClientID; the extender resolves it
            ' within the same naming container, so renaming the textbox ID at its builder requires
            ' changing this string too.
            ctrl.TargetControlID = "txtfromdate"
            ' Day-first format: day 5 of month 3 is written as 05/03 followed by the four-digit
            ' year, so any server-side parsing of txtfromdate must also read the day first.
            ctrl.Format = "dd/MM/yyyy"
            Return ctrl
        End Function

        ''' <summary>
        ''' To Date textbox; like txtfromdate, it posts back on change and raises
        ''' txttodate_TextChanged.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControltxttodate() As TextBox
            Dim ctrl As TextBox = New TextBox()
            Me.txttodate = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txttodate"
            ctrl.CssClass = "input"
            ctrl.AutoPostBack = True
            RemoveHandler ctrl.TextChanged, AddressOf Me.txttodate_TextChanged
            AddHandler ctrl.TextChanged, AddressOf Me.txttodate_TextChanged
            Return ctrl
        End Function

        ''' <summary>
        ''' Date-picker popup for the To Date box, with the same day-first format as cal1, so both
        ''' ends of the range parse the same way.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlCalendarExtender1() As AjaxControlToolkit.CalendarExtender
            Dim ctrl As AjaxControlToolkit.CalendarExtender = New AjaxControlToolkit.CalendarExtender()
            Me.CalendarExtender1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "CalendarExtender1"
            ctrl.TargetControlID = "txttodate"
            ctrl.Format = "dd/MM/yyyy"
            Return ctrl
        End Function

        ''' <summary>
        ''' Excel export button; clicking it posts back and runs btnexcel_Click.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnexcel() As Button
            Dim ctrl As Button = New Button()
            Me.btnexcel = ctrl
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
        ''' PDF export button; clicking it posts back and runs btnpdf_Click.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnpdf() As Button
            Dim ctrl As Button = New Button()
            Me.btnpdf = ctrl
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
        ''' Print button handled entirely in the browser, so it has no server click handler.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlButton1() As Button
            Dim ctrl As Button = New Button()
            Me.Button1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Button1"
            ctrl.Text = "Print"
            ctrl.CssClass = "btn btn-primary"
            ' The trailing "return false" cancels the form submit after printList runs, so
            ' clicking Print never causes a postback.
            ctrl.OnClientClick = "printList(); return false;"
            ctrl.Visible = True
            Return ctrl
        End Function

        ''' <summary>
        ''' Visible, typeable face of the ref-party dropdown. Both values go through
        ''' IAttributeAccessor and are emitted as raw HTML attributes.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControltxtrefparty() As TextBox
            Dim ctrl As TextBox = New TextBox()
            Me.txtrefparty = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtrefparty"
            ctrl.CssClass = "dropdown-textbox"
            CType(ctrl, IAttributeAccessor).SetAttribute("Placeholder", "Select Ref. Party")
            ' The name filterref must match a function defined in the head script; a mismatch
            ' leaves typing with no effect and only shows as a browser script error.
            CType(ctrl, IAttributeAccessor).SetAttribute("onkeyup", "filterref()")
            Return ctrl
        End Function

        ''' <summary>
        ''' Select-all box shown at the top of the ref-party dropdown; its ClientID is the fourth
        ''' argument of that dropdown's setupDropdown call.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlselectallrefparty() As CheckBox
            Dim ctrl As CheckBox = New CheckBox()
            Me.selectallrefparty = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.Text = "--Select All--"
            ctrl.ID = "selectallrefparty"
            Return ctrl
        End Function

        ''' <summary>
        ''' Ref-party choices; no items are declared here, so the list renders empty until
        ''' code-behind fills it.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlchkrefparty() As CheckBoxList
            Dim ctrl As CheckBoxList = New CheckBoxList()
            Me.chkrefparty = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkrefparty"
            Return ctrl
        End Function

        ''' <summary>
        ''' OK button of the ref-party dropdown; it posts back to Button2_Click, where the ticked
        ''' ref parties can be read from chkrefparty.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlButton2() As Button
            Dim ctrl As Button = New Button()
            Me.Button2 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Button2"
            ctrl.Text = "Ok"
            ctrl.Width = New Unit(100.0R, UnitType.Pixel)
            RemoveHandler ctrl.Click, AddressOf Me.Button2_Click
            AddHandler ctrl.Click, AddressOf Me.Button2_Click
            Return ctrl
        End Function

        ''' <summary>
        ''' Cancel for the ref-party dropdown; it has no server handler, so unless client script
        ''' intercepts the click it only submits the form.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnrefpcancel() As Button
            Dim ctrl As Button = New Button()
            Me.btnrefpcancel = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnrefpcancel"
            ctrl.Text = "Cancel"
            ctrl.Width = New Unit(100.0R, UnitType.Pixel)
            Return ctrl
        End Function

        ''' <summary>
        ''' Salesman dropdown textbox; typing calls the head-script function filtersal.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControltxtsalesman() As TextBox
            Dim ctrl As TextBox = New TextBox()
            Me.txtsalesman = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtsalesman"
            ctrl.CssClass = "dropdown-textbox"
            CType(ctrl, IAttributeAccessor).SetAttribute("Placeholder", "Select SalesMan")
            CType(ctrl, IAttributeAccessor).SetAttribute("onkeyup", "filtersal()")
            Return ctrl
        End Function

        ''' <summary>
        ''' Select-all box for the salesman dropdown, passed as the fourth setupDropdown argument.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlselectallsalesman() As CheckBox
            Dim ctrl As CheckBox = New CheckBox()
            Me.selectallsalesman = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.Text = "--Select All--"
            ctrl.ID = "selectallsalesman"
            Return ctrl
        End Function

        ''' <summary>
        ''' Salesman checkbox list, empty in the markup.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlchksalesman() As CheckBoxList
            Dim ctrl As CheckBoxList = New CheckBoxList()
            Me.chksalesman = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chksalesman"
            Return ctrl
        End Function

        ''' <summary>
        ''' Salesman OK posts back to btnsalok_Click.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnsalok() As Button
            Dim ctrl As Button = New Button()
            Me.btnsalok = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnsalok"
            ctrl.Text = "Ok"
            ctrl.Width = New Unit(100.0R, UnitType.Pixel)
            RemoveHandler ctrl.Click, AddressOf Me.btnsalok_Click
            AddHandler ctrl.Click, AddressOf Me.btnsalok_Click
            Return ctrl
        End Function

        ''' <summary>
        ''' Salesman Cancel, with no server handler attached.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnsalcancel() As Button
            Dim ctrl As Button = New Button()
            Me.btnsalcancel = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnsalcancel"
            ctrl.Text = "Cancel"
            ctrl.Width = New Unit(100.0R, UnitType.Pixel)
            Return ctrl
        End Function

        ''' <summary>
        ''' Party dropdown textbox; its keystrokes call filterParty, whose casing must match the
        ''' script exactly because JavaScript names are case-sensitive.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlTXTPARTY() As TextBox
            Dim ctrl As TextBox = New TextBox()
            Me.TXTPARTY = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "TXTPARTY"
            ctrl.CssClass = "dropdown-textbox"
            CType(ctrl, IAttributeAccessor).SetAttribute("Placeholder", "Select Party")
            CType(ctrl, IAttributeAccessor).SetAttribute("onkeyup", "filterParty()")
            Return ctrl
        End Function

        ''' <summary>
        ''' Select-all box for the party dropdown.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlselectallparty() As CheckBox
            Dim ctrl As CheckBox = New CheckBox()
            Me.selectallparty = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.Text = "--Select All--"
            ctrl.ID = "selectallparty"
            Return ctrl
        End Function

        ''' <summary>
        ''' Party checkbox list, empty in the markup.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlchkparty() As CheckBoxList
            Dim ctrl As CheckBoxList = New CheckBoxList()
            Me.chkparty = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkparty"
            Return ctrl
        End Function

        ''' <summary>
        ''' Party OK posts back to btnpartyok_Click.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnpartyok() As Button
            Dim ctrl As Button = New Button()
            Me.btnpartyok = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnpartyok"
            ctrl.Text = "Ok"
            ctrl.Width = New Unit(100.0R, UnitType.Pixel)
            RemoveHandler ctrl.Click, AddressOf Me.btnpartyok_Click
            AddHandler ctrl.Click, AddressOf Me.btnpartyok_Click
            Return ctrl
        End Function

        ''' <summary>
        ''' Party Cancel, with no server handler attached.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnpartycancel() As Button
            Dim ctrl As Button = New Button()
            Me.btnpartycancel = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnpartycancel"
            ctrl.Text = "Cancel"
            ctrl.Width = New Unit(100.0R, UnitType.Pixel)
            Return ctrl
        End Function

        ''' <summary>
        ''' City dropdown textbox, filtered by filtercity.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControltxtcity() As TextBox
            Dim ctrl As TextBox = New TextBox()
            Me.txtcity = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtcity"
            ctrl.CssClass = "dropdown-textbox"
            CType(ctrl, IAttributeAccessor).SetAttribute("Placeholder", "Select city")
            CType(ctrl, IAttributeAccessor).SetAttribute("onkeyup", "filtercity()")
            Return ctrl
        End Function

        ''' <summary>
        ''' Select-all box for the city dropdown.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlchkallcity() As CheckBox
            Dim ctrl As CheckBox = New CheckBox()
            Me.chkallcity = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.Text = "--Select All--"
            ctrl.ID = "chkallcity"
            Return ctrl
        End Function

        ''' <summary>
        ''' City checkbox list, empty in the markup.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlchkcity() As CheckBoxList
            Dim ctrl As CheckBoxList = New CheckBoxList()
            Me.chkcity = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkcity"
            Return ctrl
        End Function

        ''' <summary>
        ''' City OK is 70 px wide to fit the 160 px city wrapper, and posts back to btnokcity_Click.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnokcity() As Button
            Dim ctrl As Button = New Button()
            Me.btnokcity = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnokcity"
            ctrl.Text = "Ok"
            ctrl.Width = New Unit(70.0R, UnitType.Pixel)
            RemoveHandler ctrl.Click, AddressOf Me.btnokcity_Click
            AddHandler ctrl.Click, AddressOf Me.btnokcity_Click
            Return ctrl
        End Function

        ''' <summary>
        ''' City Cancel, also 70 px, with no server handler.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlbtncanclecity() As Button
            Dim ctrl As Button = New Button()
            Me.btncanclecity = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btncanclecity"
            ctrl.Text = "Cancel"
            ctrl.Width = New Unit(70.0R, UnitType.Pixel)
            Return ctrl
        End Function

        ''' <summary>
        ''' Area dropdown textbox, filtered by filterarea.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControltxtarea() As TextBox
            Dim ctrl As TextBox = New TextBox()
            Me.txtarea = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtarea"
            ctrl.CssClass = "dropdown-textbox"
            CType(ctrl, IAttributeAccessor).SetAttribute("Placeholder", "Select area")
            CType(ctrl, IAttributeAccessor).SetAttribute("onkeyup", "filterarea()")
            Return ctrl
        End Function

        ''' <summary>
        ''' Select-all box for the area dropdown.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlchkallarea() As CheckBox
            Dim ctrl As CheckBox = New CheckBox()
            Me.chkallarea = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.Text = "--Select All--"
            ctrl.ID = "chkallarea"
            Return ctrl
        End Function

        ''' <summary>
        ''' Area checkbox list, empty in the markup.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlchkarea() As CheckBoxList
            Dim ctrl As CheckBoxList = New CheckBoxList()
            Me.chkarea = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkarea"
            Return ctrl
        End Function

        ''' <summary>
        ''' Area OK posts back to Btnokarea_Click; 70 px to fit the 160 px wrapper.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlBtnokarea() As Button
            Dim ctrl As Button = New Button()
            Me.Btnokarea = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Btnokarea"
            ctrl.Text = "Ok"
            ctrl.Width = New Unit(70.0R, UnitType.Pixel)
            RemoveHandler ctrl.Click, AddressOf Me.Btnokarea_Click
            AddHandler ctrl.Click, AddressOf Me.Btnokarea_Click
            Return ctrl
        End Function

        ''' <summary>
        ''' Area Cancel, with no server handler.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlBtncancelarea() As Button
            Dim ctrl As Button = New Button()
            Me.Btncancelarea = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Btncancelarea"
            ctrl.Text = "Cancel"
            ctrl.Width = New Unit(70.0R, UnitType.Pixel)
            Return ctrl
        End Function

        ''' <summary>
        ''' State dropdown textbox, filtered by filterstate.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControltxtstate() As TextBox
            Dim ctrl As TextBox = New TextBox()
            Me.txtstate = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtstate"
            ctrl.CssClass = "dropdown-textbox"
            CType(ctrl, IAttributeAccessor).SetAttribute("Placeholder", "Select State")
            CType(ctrl, IAttributeAccessor).SetAttribute("onkeyup", "filterstate()")
            Return ctrl
        End Function

        ''' <summary>
        ''' Select-all box for the state dropdown.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlchkallstate() As CheckBox
            Dim ctrl As CheckBox = New CheckBox()
            Me.chkallstate = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.Text = "--Select All--"
            ctrl.ID = "chkallstate"
            Return ctrl
        End Function

        ''' <summary>
        ''' State checkbox list, empty in the markup.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlchkstate() As CheckBoxList
            Dim ctrl As CheckBoxList = New CheckBoxList()
            Me.chkstate = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkstate"
            Return ctrl
        End Function

        ''' <summary>
        ''' State OK posts back to btnokstate_Click; its buttons are 90 px wide.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnokstate() As Button
            Dim ctrl As Button = New Button()
            Me.btnokstate = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnokstate"
            ctrl.Text = "Ok"
            ctrl.Width = New Unit(90.0R, UnitType.Pixel)
            RemoveHandler ctrl.Click, AddressOf Me.btnokstate_Click
            AddHandler ctrl.Click, AddressOf Me.btnokstate_Click
            Return ctrl
        End Function

        ''' <summary>
        ''' State Cancel, with no server handler.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlBtncanclestate() As Button
            Dim ctrl As Button = New Button()
            Me.Btncanclestate = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Btncanclestate"
            ctrl.Text = "Cancel"
            ctrl.Width = New Unit(90.0R, UnitType.Pixel)
            Return ctrl
        End Function

        ''' <summary>
        ''' Column-chooser textbox; unlike the other dropdowns, its filter is written inline instead
        ''' of calling a head-script function.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControltxtcol() As TextBox
            Dim ctrl As TextBox = New TextBox()
            Me.txtcol = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtcol"
            ctrl.CssClass = "dropdown-textbox"
            CType(ctrl, IAttributeAccessor).SetAttribute("Placeholder", "Select Column")
            ' A CheckBoxList renders as a table by default, one row per item, so this hides every
            ' row under the literal div #chkdropcol whose text does not contain the typed text,
            ' ignoring case. Typing "mob" keeps MobileNumber and MobileNumber2 and hides the other
            ' five rows; clearing the box sets display back to '' and shows them all. Switching
            ' the list to a non-table RepeatLayout would leave no tr rows, and the filter would
            ' stop matching anything.
            CType(ctrl, IAttributeAccessor).SetAttribute("onkeyup", "var f=this.value.toLowerCase();document.querySelectorAll('#chkdropcol tr').forEach(function(r){r.style.display=r.textContent.toLowerCase().indexOf(f)>-1?'':'none';});")
            Return ctrl
        End Function

        ''' <summary>
        ''' Select-all box for the column chooser.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlchkallcol() As CheckBox
            Dim ctrl As CheckBox = New CheckBox()
            Me.chkallcol = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.Text = "--Select All--"
            ctrl.ID = "chkallcol"
            Return ctrl
        End Function

        ''' <summary>
        ''' Column items set only Text; ListItem.Value falls back to Text when no value is set, so
        ''' code reading the selected values sees these exact strings, such as "CITYNAME".
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As ListItem
            Return New ListItem() With {.Text = "CITYNAME"}
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As ListItem
            Return New ListItem() With {.Text = "MobileNumber"}
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As ListItem
            Return New ListItem() With {.Text = "OPENING"}
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As ListItem
            Return New ListItem() With {.Text = "CLOSING"}
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As ListItem
            Return New ListItem() With {.Text = "RefParty"}
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As ListItem
            Return New ListItem() With {.Text = "SalesMan"}
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As ListItem
            Return New ListItem() With {.Text = "MobileNumber2"}
        End Function

        ''' <summary>
        ''' Adds the seven column items in display order: CITYNAME, MobileNumber, OPENING, CLOSING,
        ''' RefParty, SalesMan, MobileNumber2. Code that maps items by index depends on this order.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As ListItemCollection)
            Dim cityItem As ListItem = Me.__BuildControl__control3()
            __ctrl.Add(cityItem)
            Dim mobileItem As ListItem = Me.__BuildControl__control4()
            __ctrl.Add(mobileItem)
            Dim openingItem As ListItem = Me.__BuildControl__control5()
            __ctrl.Add(openingItem)
            Dim closingItem As ListItem = Me.__BuildControl__control6()
            __ctrl.Add(closingItem)
            Dim refPartyItem As ListItem = Me.__BuildControl__control7()
            __ctrl.Add(refPartyItem)
            Dim salesmanItem As ListItem = Me.__BuildControl__control8()
            __ctrl.Add(salesmanItem)
            Dim mobile2Item As ListItem = Me.__BuildControl__control9()
            __ctrl.Add(mobile2Item)
        End Sub

        ''' <summary>
        ''' The only checkbox list here with items declared in markup; they are added before the
        ''' list joins the tree, so they exist on the first request too.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlchkcolomnlist() As CheckBoxList
            Dim ctrl As CheckBoxList = New CheckBoxList()
            Me.chkcolomnlist = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkcolomnlist"
            Me.__BuildControl__control2(ctrl.Items)
            Return ctrl
        End Function

        ''' <summary>
        ''' Column OK posts back to btnokcol_Click.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnokcol() As Button
            Dim ctrl As Button = New Button()
            Me.btnokcol = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnokcol"
            ctrl.Text = "Ok"
            ctrl.Width = New Unit(90.0R, UnitType.Pixel)
            RemoveHandler ctrl.Click, AddressOf Me.btnokcol_Click
            AddHandler ctrl.Click, AddressOf Me.btnokcol_Click
            Return ctrl
        End Function

        ''' <summary>
        ''' Column Cancel, with no server handler.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlbtncanclecol() As Button
            Dim ctrl As Button = New Button()
            Me.btncanclecol = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btncanclecol"
            ctrl.Text = "Cancel"
            ctrl.Width = New Unit(90.0R, UnitType.Pixel)
            Return ctrl
        End Function

        ''' <summary>
        ''' Group dropdown textbox, filtered by filtergroup.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControltxtgroup() As TextBox
            Dim ctrl As TextBox = New TextBox()
            Me.txtgroup = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtgroup"
            ctrl.CssClass = "dropdown-textbox"
            CType(ctrl, IAttributeAccessor).SetAttribute("Placeholder", "Select GROUP")
            CType(ctrl, IAttributeAccessor).SetAttribute("onkeyup", "filtergroup()")
            Return ctrl
        End Function

        ''' <summary>
        ''' Select-all box for the group dropdown.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlchkallgroup() As CheckBox
            Dim ctrl As CheckBox = New CheckBox()
            Me.chkallgroup = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.Text = "--Select All--"
            ctrl.ID = "chkallgroup"
            Return ctrl
        End Function

        ''' <summary>
        ''' Group checkbox list; unlike the others, it subscribes to DataBound, so
        ''' chkgroup_DataBound runs after code-behind binds data to it.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlchkgroup() As CheckBoxList
            Dim ctrl As CheckBoxList = New CheckBoxList()
            Me.chkgroup = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkgroup"
            RemoveHandler ctrl.DataBound, AddressOf Me.chkgroup_DataBound
            AddHandler ctrl.DataBound, AddressOf Me.chkgroup_DataBound
            Return ctrl
        End Function

        ''' <summary>
        ''' Group OK posts back to btnokgroup_Click.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnokgroup() As Button
            Dim ctrl As Button = New Button()
            Me.btnokgroup = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnokgroup"
            ctrl.Text = "Ok"
            ctrl.Width = New Unit(100.0R, UnitType.Pixel)
            RemoveHandler ctrl.Click, AddressOf Me.btnokgroup_Click
            AddHandler ctrl.Click, AddressOf Me.btnokgroup_Click
            Return ctrl
        End Function

        ''' <summary>
        ''' Group Cancel, with no server handler.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlButton3() As Button
            Dim ctrl As Button = New Button()
            Me.Button3 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Button3"
            ctrl.Text = "Cancel"
            ctrl.Width = New Unit(100.0R, UnitType.Pixel)
            Return ctrl
        End Function

        ''' <summary>
        ''' Free-text search box over the report; each keystroke calls SEARCHPARTY, which locates
        ''' this box through the ClientID written into the head script. It has no AutoPostBack, so
        ''' it never posts back.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlTXTSEARCHPARTYNAME() As TextBox
            Dim ctrl As TextBox = New TextBox()
            Me.TXTSEARCHPARTYNAME = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "TXTSEARCHPARTYNAME"
            CType(ctrl, IAttributeAccessor).SetAttribute("onkeyup", "SEARCHPARTY()")
            CType(ctrl, IAttributeAccessor).SetAttribute("Placeholder", "Search Record..")
            Return ctrl
        End Function

        ''' <summary>
        ''' PassThrough mode writes Text without HTML encoding, so code-behind can put a complete
        ''' HTML table here; any text it inserts reaches the page as markup.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlltTable() As Literal
            Dim ctrl As Literal = New Literal()
            Me.ltTable = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "ltTable"
            ctrl.Mode = LiteralMode.PassThrough
            Return ctrl
        End Function

        ''' <summary>
        ''' Close button of the ledger popup; it posts back to btnCloseLedger_Click.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnCloseLedger() As Button
            Dim ctrl As Button = New Button()
            Me.btnCloseLedger = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnCloseLedger"
            ctrl.CssClass = "close-btn"
            ctrl.Text = "✖"
            RemoveHandler ctrl.Click, AddressOf Me.btnCloseLedger_Click
            AddHandler ctrl.Click, AddressOf Me.btnCloseLedger_Click
            Return ctrl
        End Function

        ''' <summary>
        ''' Ledger heading label placed after "Ledger :", left blank in the markup for code-behind
        ''' to fill.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControllblpartyname() As Label
            Dim ctrl As Label = New Label()
            Me.lblpartyname = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblpartyname"
            Return ctrl
        End Function

        ''' <summary>
        ''' Label placed after "Ref Party :" in the same ledger heading.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControllblrefparty() As Label
            Dim ctrl As Label = New Label()
            Me.lblrefparty = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblrefparty"
            Return ctrl
        End Function

        ''' <summary>
        ''' Label placed under the ledger heading, before the ledger data, left blank for
        ''' code-behind.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControllblrange() As Label
            Dim ctrl As Label = New Label()
            Me.lblrange = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblrange"
            Return ctrl
        End Function

        ''' <summary>
        ''' Ledger body; PassThrough, so HTML assigned by code-behind is rendered as-is.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlledgerData() As Literal
            Dim ctrl As Literal = New Literal()
            Me.ledgerData = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "ledgerData"
            ctrl.Mode = LiteralMode.PassThrough
            Return ctrl
        End Function

        ''' <summary>
        ''' Server-side h2 popup heading with inline styling; its only child is a newline, so its
        ''' visible text comes from code-behind.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlpopupTitle() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("h2")
            Me.popupTitle = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "popupTitle"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", vbCrLf & "    margin:0;" & vbCrLf & "    font-size:22px;" & vbCrLf & "    font-weight:600;")
            CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf))
            Return ctrl
        End Function

        ''' <summary>
        ''' Product content literal; in Transform mode, markup the requesting browser supports is
        ''' kept, which for ordinary HTML browsers means output is unchanged.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlltproduct() As Literal
            Dim ctrl As Literal = New Literal()
            Me.ltproduct = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "ltproduct"
            ctrl.Mode = LiteralMode.Transform
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the main placeholder content. The order of AddParsedSubObject calls is the render
        ''' order, and the LiteralControl strings between controls carry the surrounding HTML. Each
        ''' opening tag in one literal is closed in a later one, so moving a control means moving
        ''' its matching markup with it.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As Control)
            ' Starts the toolbar and its From Date group.
            CType(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & vbCrLf & "<div class=""toolbar"">" & vbCrLf & vbCrLf & "    <!-- Date Range -->" & vbCrLf & "    <div class=""toolbar-group"">" & vbCrLf & "        <label>From Date</label>" & vbCrLf & "        "))
            ' Kept in a local so every child below goes into the same placeholder container.
            Dim parentControl As Control = __ctrl
            Dim fromDateBox As TextBox = Me.__BuildControltxtfromdate()
            CType(parentControl, IParserAccessor).AddParsedSubObject(fromDateBox)
            CType(parentControl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "        "))
            ' The calendar extender is placed after the textbox it targets, inside the same
            ' container, so its TargetControlID can resolve.
            Dim fromDateCalendar As AjaxControlToolkit.CalendarExtender = Me.__BuildControlcal1()
            CType(parentControl, IParserAccessor).AddParsedSubObject(fromDateCalendar)
            ' Closes the From Date group and opens the To Date group.
            CType(parentControl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf & vbCrLf & "    <div class=""toolbar-group"">" & vbCrLf & "        <label>To Date</label>" & vbCrLf & "        "))
            Dim toDateBox As TextBox = Me.__BuildControltxttodate()
            CType(parentControl, IParserAccessor).AddParsedSubObject(toDateBox)
            CType(parentControl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "        "))
            Dim toDateCalendar As AjaxControlToolkit.CalendarExtender = Me.__BuildControlCalendarExtender1()
            CType(parentControl, IParserAccessor).AddParsedSubObject(toDateCalendar)
            ' Closes the date groups and opens the toolbar's button row.
            CType(parentControl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    " & vbCrLf & "    <!-- Buttons -->" & vbCrLf & "    <div class=""toolbar-buttons"">" & vbCrLf & vbCrLf & vbCrLf & "        "))
            Dim excelButton As Button = Me.__BuildControlbtnexcel()
            CType(parentControl, IParserAccessor).AddParsedSubObject(excelButton)
            CType(parentControl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "        "))
            Dim pdfButton As Button = Me.__BuildControlbtnpdf()
            CType(parentControl, IParserAccessor).AddParsedSubObject(pdfButton)
            CType(parentControl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "     " & vbCrLf & vbCrLf & "        "))
            ' Print comes after Excel and PDF in the row; it acts only in the browser.
            Dim printButton As Button = Me.__BuildControlButton1()
            CType(parentControl, IParserAccessor).AddParsedSubObject(printButton)
            ' Closes the toolbar and opens the filter area. Each dropdown uses the same shape: a
            ' relatively positioned inline-block wrapper, the textbox, an arrow glyph, a div with
            ' a literal id and class dropdown-contentparty, the select-all box, a 180 px scrolling
            ' box holding the list, and centred OK/Cancel buttons.
            CType(parentControl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "    </div>" & vbCrLf & vbCrLf & "</div>" & vbCrLf & vbCrLf & vbCrLf & "<div class=""ledger-list"">" & vbCrLf & "    <div style=""position: relative; display: inline-block; width: 220px;"">" & vbCrLf & "        "))
            Dim refPartyBox As TextBox = Me.__BuildControltxtrefparty()
            CType(parentControl, IParserAccessor).AddParsedSubObject(refPartyBox)
            ' Writes the div id chkDropdownrefparty, the fixed second argument of that dropdown's
            ' setupDropdown call in the head script.
            CType(parentControl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "        <span class=""dropdown-arrow"">&#9662;</span>" & vbCrLf & vbCrLf & "        <div id=""chkDropdownrefparty"" class=""dropdown-contentparty"">" & vbCrLf & "            "))
            Dim refPartyAll As CheckBox = Me.__BuildControlselectallrefparty()
            CType(parentControl, IParserAccessor).AddParsedSubObject(refPartyAll)
            ' The 180 px height with overflow:auto keeps long lists scrolling inside the dropdown
            ' instead of stretching the page.
            CType(parentControl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "            <div style=""height: 180px; overflow: auto;"">" & vbCrLf & "                "))
            Dim refPartyList As CheckBoxList = Me.__BuildControlchkrefparty()
            CType(parentControl, IParserAccessor).AddParsedSubObject(refPartyList)
            CType(parentControl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "            </div>" & vbCrLf & vbCrLf & "            <center>" & vbCrLf & "                "))
            Dim refPartyOk As Button = Me.__BuildControlButton2()
            CType(parentControl, IParserAccessor).AddParsedSubObject(refPartyOk)
            CType(parentControl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            Dim refPartyCancel As Button = Me.__BuildControlbtnrefpcancel()
            CType(parentControl, IParserAccessor).AddParsedSubObject(refPartyCancel)
            ' Closes the ref-party block and opens the 200 px salesman wrapper.
            CType(parentControl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "            </center>" & vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & "    <div style=""position: relative; display: inline-block; width: 200px;"">" & vbCrLf & "        "))
            ' Salesman block, with div id chkDropdownsalesman.
            Dim salesmanBox As TextBox = Me.__BuildControltxtsalesman()
            CType(parentControl, IParserAccessor).AddParsedSubObject(salesmanBox)
            CType(parentControl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "        <span class=""dropdown-arrow"">&#9662;</span>" & vbCrLf & vbCrLf & "        <div id=""chkDropdownsalesman"" class=""dropdown-contentparty"">" & vbCrLf & "            "))
            Dim salesmanAll As CheckBox = Me.__BuildControlselectallsalesman()
            CType(parentControl, IParserAccessor).AddParsedSubObject(salesmanAll)
            CType(parentControl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "            <div style=""height: 180px; overflow: auto;"">" & vbCrLf & "                "))
            Dim salesmanList As CheckBoxList = Me.__BuildControlchksalesman()
            CType(parentControl, IParserAccessor).AddParsedSubObject(salesmanList)
            CType(parentControl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "            </div>" & vbCrLf & vbCrLf & "            <center>" & vbCrLf & "                "))
            Dim salesmanOk As Button = Me.__BuildControlbtnsalok()
            CType(parentControl, IParserAccessor).AddParsedSubObject(salesmanOk)
            CType(parentControl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            Dim salesmanCancel As Button = Me.__BuildControlbtnsalcancel()
            CType(parentControl, IParserAccessor).AddParsedSubObject(salesmanCancel)
            CType(parentControl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "            </center>" & vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & "    <div style=""position: relative; display: inline-block; width: 220px;"">" & vbCrLf & "        "))
            ' Party block in a 220 px wrapper, with div id chkdropparty.
            Dim partyBox As TextBox = Me.__BuildControlTXTPARTY()
            CType(parentControl, IParserAccessor).AddParsedSubObject(partyBox)
            CType(parentControl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "        <span class=""dropdown-arrow"">&#9662;</span>" & vbCrLf & vbCrLf & "        <div id=""chkdropparty"" class=""dropdown-contentparty"">" & vbCrLf & "            "))
            Dim partyAll As CheckBox = Me.__BuildControlselectallparty()
            CType(parentControl, IParserAccessor).AddParsedSubObject(partyAll)
            CType(parentControl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "            <div style=""height: 180px; overflow: auto;"">" & vbCrLf & "                "))
            Dim partyList As CheckBoxList = Me.__BuildControlchkparty()
            CType(parentControl, IParserAccessor).AddParsedSubObject(partyList)
            CType(parentControl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "            </div>" & vbCrLf & vbCrLf & "            <center>" & vbCrLf & "                "))
            Dim partyOk As Button = Me.__BuildControlbtnpartyok()
            CType(parentControl, IParserAccessor).AddParsedSubObject(partyOk)
            CType(parentControl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            Dim partyCancel As Button = Me.__BuildControlbtnpartycancel()
            CType(parentControl, IParserAccessor).AddParsedSubObject(partyCancel)
            CType(parentControl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "            </center>" & vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & "    <div style=""position: relative; display: inline-block; width: 160px;"">" & vbCrLf & "        "))
            ' City block in a 160 px wrapper, with div id chkdropcity.
            Dim cityBox As TextBox = Me.__BuildControltxtcity()
            CType(parentControl, IParserAccessor).AddParsedSubObject(cityBox)
            CType(parentControl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "        <span class=""dropdown-arrow"">&#9662;</span>" & vbCrLf & vbCrLf & "        <div id=""chkdropcity"" class=""dropdown-contentparty"">" & vbCrLf & "            "))
            Dim cityAll As CheckBox = Me.__BuildControlchkallcity()
            CType(parentControl, IParserAccessor).AddParsedSubObject(cityAll)
            CType(parentControl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "            <div style=""height: 180px; overflow: auto;"">" & vbCrLf & "                "))
            Dim cityList As CheckBoxList = Me.__BuildControlchkcity()
            CType(parentControl, IParserAccessor).AddParsedSubObject(cityList)
            CType(parentControl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "            </div>" & vbCrLf & vbCrLf & "            <center>" & vbCrLf & "                "))
            Dim cityOk As Button = Me.__BuildControlbtnokcity()
            CType(parentControl, IParserAccessor).AddParsedSubObject(cityOk)
            CType(parentControl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            Dim cityCancel As Button = Me.__BuildControlbtncanclecity()
            CType(parentControl, IParserAccessor).AddParsedSubObject(cityCancel)
            CType(parentControl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "            </center>" & vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & "    <div style=""position: relative; display: inline-block; width: 160px;"">" & vbCrLf & "        "))
            ' Area block in a 160 px wrapper, with div id chkdroparea.
            Dim areaBox As TextBox = Me.__BuildControltxtarea()
            CType(parentControl, IParserAccessor).AddParsedSubObject(areaBox)
            CType(parentControl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "        <span class=""dropdown-arrow"">&#9662;</span>" & vbCrLf & vbCrLf & "        <div id=""chkdroparea"" class=""dropdown-contentparty"">" & vbCrLf & "            "))
            Dim areaAll As CheckBox = Me.__BuildControlchkallarea()
            CType(parentControl, IParserAccessor).AddParsedSubObject(areaAll)
            CType(parentControl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "            <div style=""height: 180px; overflow: auto;"">" & vbCrLf & "                "))
            Dim areaList As CheckBoxList = Me.__BuildControlchkarea()
            CType(parentControl, IParserAccessor).AddParsedSubObject(areaList)
            CType(parentControl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "            </div>" & vbCrLf & vbCrLf & "            <center>" & vbCrLf & "                "))
            Dim areaOk As Button = Me.__BuildControlBtnokarea()
            CType(parentControl, IParserAccessor).AddParsedSubObject(areaOk)
            CType(parentControl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            Dim areaCancel As Button = Me.__BuildControlBtncancelarea()
            CType(parentControl, IParserAccessor).AddParsedSubObject(areaCancel)
            CType(parentControl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "            </center>" & vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & "    <div style=""position: relative; display: inline-block; width: 200px;"">" & vbCrLf & "        "))
            ' State block in a 200 px wrapper, with div id chkdropstate.
            Dim stateBox As TextBox = Me.__BuildControltxtstate()
            CType(parentControl, IParserAccessor).AddParsedSubObject(stateBox)
            CType(parentControl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "        <span class=""dropdown-arrow"">&#9662;</span>" & vbCrLf & vbCrLf & "        <div id=""chkdropstate"" class=""dropdown-contentparty"">" & vbCrLf & "            "))
            Dim stateAll As CheckBox = Me.__BuildControlchkallstate()
            CType(parentControl, IParserAccessor).AddParsedSubObject(stateAll)
            CType(parentControl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "            <div style=""height: 180px; overflow: auto;"">" & vbCrLf & "                "))
            Dim stateList As CheckBoxList = Me.__BuildControlchkstate()
            CType(parentControl, IParserAccessor).AddParsedSubObject(stateList)
            CType(parentControl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "            </div>" & vbCrLf & vbCrLf & "            <center>" & vbCrLf & "                "))
            Dim stateOk As Button = Me.__BuildControlbtnokstate()
            CType(parentControl, IParserAccessor).AddParsedSubObject(stateOk)
            CType(parentControl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            Dim stateCancel As Button = Me.__BuildControlBtncanclestate()
            CType(parentControl, IParserAccessor).AddParsedSubObject(stateCancel)
            CType(parentControl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "            </center>" & vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & vbCrLf & "    <div style=""position: relative; display: inline-block; width: 200px;"">" & vbCrLf & "        "))
            ' Column-chooser block; its div id chkdropcol is also the selector txtcol's inline
            ' filter searches, so this id serves both the setup call and that filter.
            Dim columnBox As TextBox = Me.__BuildControltxtcol()
            CType(parentControl, IParserAccessor).AddParsedSubObject(columnBox)
            CType(parentControl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "        <span class=""dropdown-arrow"">&#9662;</span>" & vbCrLf & vbCrLf & "        <div id=""chkdropcol"" class=""dropdown-contentparty"">" & vbCrLf & "            "))
            Dim columnAll As CheckBox = Me.__BuildControlchkallcol()
            CType(parentControl, IParserAccessor).AddParsedSubObject(columnAll)
            CType(parentControl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "            <div style=""height: 180px; overflow: auto;"">" & vbCrLf & "                "))
            ' The column list arrives already holding its seven items.
            Dim columnList As CheckBoxList = Me.__BuildControlchkcolomnlist()
            CType(parentControl, IParserAccessor).AddParsedSubObject(columnList)
            CType(parentControl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "            </div>" & vbCrLf & "            <center>" & vbCrLf & "                "))
            Dim columnOk As Button = Me.__BuildControlbtnokcol()
            CType(parentControl, IParserAccessor).AddParsedSubObject(columnOk)
            CType(parentControl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            Dim columnCancel As Button = Me.__BuildControlbtncanclecol()
            CType(parentControl, IParserAccessor).AddParsedSubObject(columnCancel)
            ' Closes the column block and opens the group wrapper.
            CType(parentControl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "            </center>" & vbCrLf & vbCrLf & "        </div>" & vbCrLf & vbCrLf & vbCrLf & "    </div>" & vbCrLf & "     <div style=""position: relative; display: inline-block; width: 220px;"">" & vbCrLf & "     "))
            ' Group block, with div id chkdrpgroup.
            Dim groupBox As TextBox = Me.__BuildControltxtgroup()
            CType(parentControl, IParserAccessor).AddParsedSubObject(groupBox)
            CType(parentControl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "     <span class=""dropdown-arrow"">&#9662;</span>" & vbCrLf & "     <div id=""chkdrpgroup"" class=""dropdown-contentparty"">" & vbCrLf & "         "))
            Dim groupAll As CheckBox = Me.__BuildControlchkallgroup()
            CType(parentControl, IParserAccessor).AddParsedSubObject(groupAll)
            CType(parentControl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "         <div style=""height: 180px; overflow: auto;"">" & vbCrLf & "             "))
            Dim groupList As CheckBoxList = Me.__BuildControlchkgroup()
            CType(parentControl, IParserAccessor).AddParsedSubObject(groupList)
            CType(parentControl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "         </div>" & vbCrLf & "         <center>" & vbCrLf & "             "))
            Dim groupOk As Button = Me.__BuildControlbtnokgroup()
            CType(parentControl, IParserAccessor).AddParsedSubObject(groupOk)
            CType(parentControl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "             "))
            Dim groupCancel As Button = Me.__BuildControlButton3()
            CType(parentControl, IParserAccessor).AddParsedSubObject(groupCancel)
            ' Closes the group block; the search box sits after all eight dropdowns.
            CType(parentControl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "         </center>" & vbCrLf & "     </div>" & vbCrLf & " </div>" & vbCrLf & "    "))
            Dim searchBox As TextBox = Me.__BuildControlTXTSEARCHPARTYNAME()
            CType(parentControl, IParserAccessor).AddParsedSubObject(searchBox)
            ' Opens the scrolling results area, capped at 60% of the viewport height, that holds
            ' the report table.
            CType(parentControl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "    <div id=""ledgerlist"" style=""overflow-y: auto;height: 60vh;"">" & vbCrLf & "        "))
            ' The report table literal sits inside the ledgerlist div.
            Dim tableLiteral As Literal = Me.__BuildControlltTable()
            CType(parentControl, IParserAccessor).AddParsedSubObject(tableLiteral)
            ' Stored markup from the string resource sits between the report table and the ledger
            ' close button, so the button renders inside whatever that stored markup opens.
            CType(parentControl, IParserAccessor).AddParsedSubObject(Me.CreateResourceBasedLiteralControl(376056, 4342, False))
            Dim closeLedgerButton As Button = Me.__BuildControlbtnCloseLedger()
            CType(parentControl, IParserAccessor).AddParsedSubObject(closeLedgerButton)
            ' Opens ledgerContainer and its heading; the two labels that follow fill the "Ledger
            ' :" and "Ref Party :" slots.
            CType(parentControl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "        <div id=""ledgerContainer"">" & vbCrLf & "            <h3>" & vbCrLf & "                Ledger :" & vbCrLf & "                "))
            Dim partyNameLabel As Label = Me.__BuildControllblpartyname()
            CType(parentControl, IParserAccessor).AddParsedSubObject(partyNameLabel)
            CType(parentControl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                <br/>" & vbCrLf & "                Ref Party :" & vbCrLf & vbCrLf & "                "))
            Dim refPartyLabel As Label = Me.__BuildControllblrefparty()
            CType(parentControl, IParserAccessor).AddParsedSubObject(refPartyLabel)
            CType(parentControl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "            </h3>" & vbCrLf & "            "))
            ' Range label sits just below the ledger heading.
            Dim rangeLabel As Label = Me.__BuildControllblrange()
            CType(parentControl, IParserAccessor).AddParsedSubObject(rangeLabel)
            CType(parentControl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            ' Ledger body literal, followed by more stored markup that leads into the popup title.
            Dim ledgerLiteral As Literal = Me.__BuildControlledgerData()
            CType(parentControl, IParserAccessor).AddParsedSubObject(ledgerLiteral)
            CType(parentControl, IParserAccessor).AddParsedSubObject(Me.CreateResourceBasedLiteralControl(380398, 838, True))
            ' Popup heading h2, placed between two stored markup chunks.
            Dim titleControl As HtmlGenericControl = Me.__BuildControlpopupTitle()
            CType(parentControl, IParserAccessor).AddParsedSubObject(titleControl)
            CType(parentControl, IParserAccessor).AddParsedSubObject(Me.CreateResourceBasedLiteralControl(381236, 637, False))
            ' Product literal; the final literal then closes the open divs in reverse order of
            ' opening.
            Dim productLiteral As Literal = Me.__BuildControlltproduct()
            CType(parentControl, IParserAccessor).AddParsedSubObject(productLiteral)
            CType(parentControl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "        </div>" & vbCrLf & vbCrLf & "       " & vbCrLf & vbCrLf & "    </div>" & vbCrLf & "</div>" & vbCrLf & "        " & vbCrLf))
        End Sub

        ''' <summary>
        ''' Applies page-level settings and registers the two content templates; the controls inside
        ''' them are not built yet.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As outstandinganalysis_aspx)
            ' Browser title text shown for this page.
            __ctrl.Title = "UGHARANI MITRA-Outstanding Analysis (Old)"
            ' Must be set before PreInit finishes; assigning it here, during FrameworkInitialize,
            ' is early enough for the master page to load.
            __ctrl.MasterPageFile = "~/SiteMasterPage.Master"
            ' With event validation off, the framework does not check posted values against the
            ' items registered at render time, so values such as checkbox items changed by client
            ' script are accepted on postback.
            __ctrl.EnableEventValidation = False
            ' Gives an override the chance to set the request culture before any control is
            ' created, which affects how dates and numbers are formatted and parsed.
            Me.InitializeCulture()
            ' "head" and "ContentPlaceHolder1" must match ContentPlaceHolder IDs in the master
            ' page; the master instantiates each template into the placeholder of the same name,
            ' calling __BuildControlContent1 and __BuildControlContent2.
            Me.AddContentTemplate("head", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Me.AddContentTemplate("ContentPlaceHolder1", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
            CType(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        ''' <summary>
        ''' Page setup entry point. The base call comes first; the string resource pointer must be
        ''' set before the tree is built, because the body template's
        ''' CreateResourceBasedLiteralControl calls and the head render delegate read from it.
        ''' </summary>
        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(outstandinganalysis_aspx.__stringResource, 0)
            Me.__BuildControlTree(Me)
            ' Ties this instance to the .aspx and master-page dependencies gathered once in the
            ' constructor.
            Me.AddWrappedFileDependencies(outstandinganalysis_aspx.__fileDependencies)
            ' Turns on request validation, so reading form, query-string or cookie values that
            ' contain markup-like input raises HttpRequestValidationException at the point of
            ' access.
            Me.Request.ValidateInput()
        End Sub

        ''' <summary>
        ''' Returns a fixed per-type hash the page framework uses to identify this page type; it
        ''' must stay stable so state produced by one request can be matched on the next.
        ''' </summary>
        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -2003179809
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
