' Builds the control tree and head script for the mobile collection page, whose event handlers and
' data logic sit in the CRMREPORT.MobileCollection base class. On each request FrameworkInitialize
' points the page at its shared string resource, and __BuildControlTree then attaches two content
' templates to the master page: __BuildControlContent1 writes script into the head placeholder,
' and __BuildControlContent2 builds the filter toolbar, the checkbox-list dropdowns, the call
' history grid, the follow-up entry table and the hidden fields into ContentPlaceHolder1. Each
' __BuildControl function creates one control, stores it in the base class field of the same name,
' sets its properties and wires its server event to a base class handler, so the base class
' reaches every control through those fields. The head script finds controls by ClientID and finds
' dropdown containers by plain div ids written in __BuildControlContent2, so control IDs, div ids
' and the script must stay in step.
Imports CRMREPORT
Imports System.Globalization
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace Global.ASP
    ''' <summary>
    ''' Page class served for ~/MobileCollection.aspx. The IRequiresSessionState marker gives
    ''' request handling read-write access to session state, and IHttpHandler lets the runtime hand
    ''' the request straight to ProcessRequest.
    ''' </summary>
    Public Class mobilecollection_aspx
        Inherits CRMREPORT.MobileCollection
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        ''' <summary>
        ''' True once the two Shared fields below hold values. Because all three fields are Shared,
        ''' the setup in the constructor runs for the first instance only, and every later request
        ''' reuses the same resource handle and dependency list.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Handle to the page's string resource. FrameworkInitialize passes it to the base page,
        ''' and after that WriteUTF8ResourceString and CreateResourceBasedLiteralControl read static
        ''' markup blocks out of it by position and length.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Wrapped list of the two files the page depends on, the page itself and its master page.
        ''' It is built once in the constructor and registered again with the framework on every
        ''' request.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            ' Sets the app-relative path the page reports, which the framework uses to resolve
            ' relative paths such as the master page file and theme resources against the page's
            ' own folder.
            Me.AppRelativeVirtualPath = "~/MobileCollection.aspx"
            ' Checked without any lock, so more than one early request may run the block. Each run
            ' stores the same kind of values, and the flag is set only after both fields are
            ' filled.
            If Not __initialized Then
                __stringResource = MyBase.ReadStringResource()
                ' In VB, Dim dependencies(1) gives the upper bound, not the length, so the array
                ' has two slots, index 0 and index 1, which matches the two paths stored below.
                Dim dependencies(1) As String
                dependencies(0) = "~/MobileCollection.aspx"
                dependencies(1) = "~/SiteMasterPage.Master"
                ' Converted once into the wrapped form that AddWrappedFileDependencies takes in
                ' FrameworkInitialize, so later requests skip the conversion.
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                ' Set last, after both shared fields have values, so no later instance can skip
                ' this block while either field is still unset.
                __initialized = True
            End If
        End Sub

        ''' <summary>
        ''' Shadows the base Profile with a typed view of the request's profile. CType throws
        ''' InvalidCastException if the profile configured for the application is not a
        ''' DefaultProfile.
        ''' </summary>
        Protected Shadows ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
            Get
                Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
            End Get
        End Property

        ''' <summary>
        ''' Typed access to the running application object as global_asax, so page code can use
        ''' members declared there without casting each time. The cast throws if the application
        ''' object is of another type.
        ''' </summary>
        Protected Shadows ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
            Get
                Return CType(Me.Context.ApplicationInstance, Global.ASP.global_asax)
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__RenderContent1))
        End Sub

        ''' <summary>
        ''' Writes the head markup and script by alternating blocks read from the string resource
        ''' with literal script text and the ClientID of controls built in __BuildControlContent2.
        ''' ClientID is needed because controls inside the master page's content placeholder render
        ''' with a container prefix in their HTML id, so the server ID alone would not match in the
        ''' browser. This runs at render time, after __BuildControlContent2 has assigned every field
        ''' it reads. If a control were dropped from that method, its field would stay Nothing and
        ''' the .ClientID call here would throw.
        ''' </summary>
        Private Sub __RenderContent1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            MyBase.WriteUTF8ResourceString(__w, 117908, 9012, False)
            ' Each setupDropdown call written here takes four quoted arguments in this order: the
            ' search text box's client id, the id of the plain div that holds the dropdown, the
            ' checkbox list's client id and the select-all checkbox's client id. For the ref party
            ' dropdown these are txtrefparty, chkDropdownrefparty, chkrefparty and
            ' selectallrefparty.
            __w.Write(txtrefparty.ClientID)
            ' This literal div id must equal the id written into the markup for the same dropdown
            ' in __BuildControlContent2. Renaming one without the other leaves the script unable
            ' to find its div.
            __w.Write(""", ""chkDropdownrefparty"", """)
            __w.Write(chkrefparty.ClientID)
            __w.Write(""", """)
            __w.Write(selectallrefparty.ClientID)
            ' Each fragment closes one call with a closing quote, parenthesis and semicolon, then
            ' opens the next setupDropdown call with an opening quote, so every ClientID written
            ' between them lands inside a quoted string.
            __w.Write(""");" & vbCrLf & "            setupDropdown(""")
            __w.Write(txtsalesman.ClientID)
            __w.Write(""", ""chkDropdownsalesman"", """)
            __w.Write(chksalesman.ClientID)
            __w.Write(""", """)
            __w.Write(selectallsalesman.ClientID)
            ' Salesman dropdown: its div id is chkDropdownsalesman, the same prefix as the ref
            ' party div, while the dropdowns that follow use the shorter chkdrop prefix.
            __w.Write(""");" & vbCrLf & "            setupDropdown(""")
            __w.Write(TXTPARTY.ClientID)
            __w.Write(""", ""chkdropparty"", """)
            __w.Write(chkparty.ClientID)
            __w.Write(""", """)
            __w.Write(selectallparty.ClientID)
            ' Party dropdown. Element ids are case-sensitive in the browser, so chkdropparty must
            ' match the markup's div id exactly, letter for letter.
            __w.Write(""");" & vbCrLf & "            setupDropdown(""")
            __w.Write(txtcity.ClientID)
            __w.Write(""", ""chkdropcity"", """)
            __w.Write(chkcity.ClientID)
            __w.Write(""", """)
            __w.Write(chkallcity.ClientID)
            ' City, area, state and column dropdowns take their select-all box from chkall-named
            ' fields instead of selectall-named ones; the argument order stays the same.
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
            ' Column dropdown. Its checkbox list is the only one here given fixed items (four
            ' column names) when it is built.
            __w.Write(""");" & vbCrLf & "            setupDropdown(""")
            __w.Write(txtcol.ClientID)
            __w.Write(""", ""chkdropcol"", """)
            __w.Write(chkcol.ClientID)
            __w.Write(""", """)
            __w.Write(chkallcol.ClientID)
            ' Group dropdown. Its div id is spelled chkdrpgroup, with drp, in both this script and
            ' the markup.
            __w.Write(""");" & vbCrLf & "            setupDropdown(""")
            __w.Write(txtgroup.ClientID)
            __w.Write(""", ""chkdrpgroup"", """)
            __w.Write(chkgroup.ClientID)
            __w.Write(""", """)
            __w.Write(chkallgroup.ClientID)
            ' Remarks call. Its second argument is drpremarks, and its third is the client id of
            ' the remarks repeater rather than a checkbox list. The rest of this call comes from
            ' the next resource block.
            __w.Write(""");" & vbCrLf & "            setupDropdown(""")
            __w.Write(txtremarks.ClientID)
            __w.Write(""", ""drpremarks"", """)
            __w.Write(rptArea.ClientID)
            ' From here on, resource blocks alternate with the client ids of txtremarks and
            ' btnadd, which the script in those blocks uses to reach the remarks box and the Add
            ' Remarks button.
            MyBase.WriteUTF8ResourceString(__w, 126920, 782, False)
            __w.Write(txtremarks.ClientID)
            MyBase.WriteUTF8ResourceString(__w, 127702, 486, True)
            __w.Write(btnadd.ClientID)
            MyBase.WriteUTF8ResourceString(__w, 128188, 2869, True)
            __w.Write(txtremarks.ClientID)
            ' Each filter block that follows starts from a search box found by client id,
            ' lowercases its text so matching ignores case, and queries elements inside the
            ' matching checkbox list by that list's client id. The rest of each function comes
            ' from the resource block after it. The blocks run in this order: party, salesman, ref
            ' party, area, group, city, state.
            MyBase.WriteUTF8ResourceString(__w, 131057, 5044, False)
            __w.Write(TXTPARTY.ClientID)
            ' The literal ends with an opening quote and a hash, so the ClientID written next
            ' becomes an id selector inside the querySelectorAll string.
            __w.Write(""");" & vbCrLf & "            const filter = input.value.toLowerCase();" & vbCrLf & "            const list = document.querySelectorAll(""#")
            __w.Write(chkparty.ClientID)
            MyBase.WriteUTF8ResourceString(__w, 136101, 451, True)
            __w.Write(txtsalesman.ClientID)
            __w.Write(""");" & vbCrLf & "            const filter = input.value.toLowerCase();" & vbCrLf & "            const list = document.querySelectorAll(""#")
            __w.Write(chksalesman.ClientID)
            MyBase.WriteUTF8ResourceString(__w, 136552, 451, True)
            __w.Write(txtrefparty.ClientID)
            __w.Write(""");" & vbCrLf & "            const filter = input.value.toLowerCase();" & vbCrLf & "            const list = document.querySelectorAll(""#")
            __w.Write(chkrefparty.ClientID)
            MyBase.WriteUTF8ResourceString(__w, 137003, 452, True)
            __w.Write(txtarea.ClientID)
            ' Same shape as the party block. Only the blank lines and indentation inside the
            ' literal differ, which has no effect on the script.
            __w.Write(""");" & vbCrLf & "            const filter = input.value.toLowerCase();" & vbCrLf & vbCrLf & "            const list = document.querySelectorAll(""#")
            __w.Write(chkarea.ClientID)
            MyBase.WriteUTF8ResourceString(__w, 137455, 457, True)
            __w.Write(txtgroup.ClientID)
            ' The group block's literal is indented less than the others; like the area block
            ' above, the difference is whitespace only.
            __w.Write(""");" & vbCrLf & "    const filter = input.value.toLowerCase();" & vbCrLf & vbCrLf & "    const list = document.querySelectorAll(""#")
            __w.Write(chkgroup.ClientID)
            MyBase.WriteUTF8ResourceString(__w, 137912, 417, True)
            __w.Write(txtcity.ClientID)
            __w.Write(""");" & vbCrLf & "            const filter = input.value.toLowerCase();" & vbCrLf & "            const list = document.querySelectorAll(""#")
            __w.Write(chkcity.ClientID)
            MyBase.WriteUTF8ResourceString(__w, 138329, 453, True)
            __w.Write(txtstate.ClientID)
            __w.Write(""");" & vbCrLf & "            const filter = input.value.toLowerCase();" & vbCrLf & "            const list = document.querySelectorAll(""#")
            __w.Write(chkstate.ClientID)
            ' Last resource block, which closes the head content. No further server value is
            ' written after it.
            MyBase.WriteUTF8ResourceString(__w, 138782, 8306, False)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As ListItem
            ' The only preset option: it posts the value onlypending, shows the text Receivable
            ' and is selected by default, so the first request starts on it.
            Return New ListItem() With {.Value = "onlypending", .Selected = True, .Text = "Receivable"}
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As ListItemCollection)
            Dim item As ListItem = Me.__BuildControl__control3()
            __ctrl.Add(item)
        End Sub

        ''' <summary>
        ''' Creates the drprecformatename dropdown. Like every builder here, it stores the new
        ''' control in the base class field before configuring it, so base class code sees this
        ''' exact instance. It sets TemplateControl so relative paths resolve against this page, and
        ''' it applies the stylesheet skin first so the property values set after it take precedence
        ''' over the theme.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControldrprecformatename() As DropDownList
            Dim lst As New DropDownList()
            drprecformatename = lst
            lst.TemplateControl = Me
            lst.ApplyStyleSheetSkin(Me)
            lst.ID = "drprecformatename"
            ' AutoPostBack makes a change of selection submit the form at once, and
            ' SelectedIndexChanged is then raised on the server during that postback.
            lst.AutoPostBack = True
            lst.CssClass = "input"
            Me.__BuildControl__control2(lst.Items)
            ' Removing the handler before adding it keeps exactly one subscription of the base
            ' class handler on this instance. Every wired event in this class uses the same
            ' pairing.
            RemoveHandler lst.SelectedIndexChanged, AddressOf MyBase.drprecformatename_SelectedIndexChanged
            AddHandler lst.SelectedIndexChanged, AddressOf MyBase.drprecformatename_SelectedIndexChanged
            Return lst
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtDate() As TextBox
            Dim box As New TextBox()
            txtDate = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtDate"
            box.CssClass = "input"
            box.AutoPostBack = True
            RemoveHandler box.TextChanged, AddressOf MyBase.txtDate_TextChanged
            AddHandler box.TextChanged, AddressOf MyBase.txtDate_TextChanged
            Return box
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlcal1() As AjaxControlToolkit.CalendarExtender
            Dim calendar As New AjaxControlToolkit.CalendarExtender()
            cal1 = calendar
            DirectCast(calendar, Control).TemplateControl = Me
            DirectCast(calendar, Control).ApplyStyleSheetSkin(Me)
            DirectCast(calendar, Control).ID = "cal1"
            ' TargetControlID holds a server ID looked up from the extender's naming container, so
            ' it names txtDate's ID rather than its ClientID. That is why cal1 is added to the
            ' same container right after txtDate in __BuildControlContent2.
            DirectCast(calendar, ExtenderControl).TargetControlID = "txtDate"
            ' A date picked in the popup is written into txtDate as two-digit day, two-digit month
            ' and four-digit year separated by slashes, so day 5 of month 3 becomes 05/03 followed
            ' by the year. Any code that parses txtDate must use the same day-first pattern.
            calendar.Format = "dd/MM/yyyy"
            Return calendar
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkfreight() As CheckBox
            Dim chk As New CheckBox()
            chkfreight = chk
            chk.TemplateControl = Me
            chk.ApplyStyleSheetSkin(Me)
            chk.ID = "chkfreight"
            ' Checked=True only sets the state for the first render. On a postback, the state
            ' posted by the browser replaces it before CheckedChanged is decided.
            chk.Checked = True
            chk.AutoPostBack = True
            chk.Text = "Freight"
            RemoveHandler chk.CheckedChanged, AddressOf MyBase.chkfreight_CheckedChanged
            AddHandler chk.CheckedChanged, AddressOf MyBase.chkfreight_CheckedChanged
            Return chk
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkbill() As CheckBox
            Dim chk As New CheckBox()
            chkbill = chk
            chk.TemplateControl = Me
            chk.ApplyStyleSheetSkin(Me)
            chk.ID = "chkbill"
            chk.Checked = True
            chk.AutoPostBack = True
            chk.Text = "Bill"
            RemoveHandler chk.CheckedChanged, AddressOf MyBase.chkbill_CheckedChanged
            AddHandler chk.CheckedChanged, AddressOf MyBase.chkbill_CheckedChanged
            Return chk
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkoverdue() As CheckBox
            Dim chk As New CheckBox()
            chkoverdue = chk
            chk.TemplateControl = Me
            chk.ApplyStyleSheetSkin(Me)
            chk.ID = "chkoverdue"
            chk.Checked = True
            chk.AutoPostBack = True
            chk.Text = "Over Due"
            RemoveHandler chk.CheckedChanged, AddressOf MyBase.chkoverdue_CheckedChanged
            AddHandler chk.CheckedChanged, AddressOf MyBase.chkoverdue_CheckedChanged
            Return chk
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnrefresh() As Button
            Dim btn As New Button()
            btnrefresh = btn
            btn.TemplateControl = Me
            btn.ApplyStyleSheetSkin(Me)
            btn.ID = "btnrefresh"
            btn.Text = "Refresh"
            btn.CssClass = "btn btn-primary"
            RemoveHandler btn.Click, AddressOf MyBase.btnrefresh_Click
            AddHandler btn.Click, AddressOf MyBase.btnrefresh_Click
            Return btn
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnexcel() As Button
            Dim btn As New Button()
            btnexcel = btn
            btn.TemplateControl = Me
            btn.ApplyStyleSheetSkin(Me)
            btn.ID = "btnexcel"
            btn.Text = "Excel"
            btn.CssClass = "btn btn-success"
            RemoveHandler btn.Click, AddressOf MyBase.btnexcel_Click
            AddHandler btn.Click, AddressOf MyBase.btnexcel_Click
            Return btn
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnpdf() As Button
            Dim btn As New Button()
            btnpdf = btn
            btn.TemplateControl = Me
            btn.ApplyStyleSheetSkin(Me)
            btn.ID = "btnpdf"
            btn.Text = "PDF"
            btn.CssClass = "btn btn-warning"
            RemoveHandler btn.Click, AddressOf MyBase.btnpdf_Click
            AddHandler btn.Click, AddressOf MyBase.btnpdf_Click
            Return btn
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnPrintLedger() As Button
            Dim btn As New Button()
            btnPrintLedger = btn
            btn.TemplateControl = Me
            btn.ApplyStyleSheetSkin(Me)
            btn.ID = "btnPrintLedger"
            btn.Text = "Print"
            btn.CssClass = "btn btn-danger"
            btn.OnClientClick = "printLedger(); return false;"
            Return btn
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtrefparty() As TextBox
            Dim box As New TextBox()
            txtrefparty = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtrefparty"
            box.CssClass = "dropdown-textbox"
            ' IAttributeAccessor writes attributes that TextBox has no property for, and renders
            ' them as given. Placeholder therefore becomes the HTML placeholder attribute, since
            ' attribute names are not case-sensitive in HTML.
            CType(box, IAttributeAccessor).SetAttribute("Placeholder", "Select Ref. Party")
            CType(box, IAttributeAccessor).SetAttribute("onkeyup", "filterref()")
            Return box
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlselectallrefparty() As CheckBox
            Dim chk As New CheckBox()
            selectallrefparty = chk
            chk.TemplateControl = Me
            chk.ApplyStyleSheetSkin(Me)
            chk.Text = "--Select All--"
            chk.ID = "selectallrefparty"
            Return chk
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkrefparty() As CheckBoxList
            Dim chkList As New CheckBoxList()
            chkrefparty = chkList
            chkList.TemplateControl = Me
            chkList.ApplyStyleSheetSkin(Me)
            chkList.ID = "chkrefparty"
            Return chkList
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnrefpokk() As Button
            Dim btn As New Button()
            btnrefpokk = btn
            btn.TemplateControl = Me
            btn.ApplyStyleSheetSkin(Me)
            btn.ID = "btnrefpokk"
            btn.Text = "Ok"
            btn.Width = New Unit(100.0, UnitType.Pixel)
            RemoveHandler btn.Click, AddressOf MyBase.btnrefpokk_Click
            AddHandler btn.Click, AddressOf MyBase.btnrefpokk_Click
            Return btn
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnrefpcancel() As Button
            Dim btn As New Button()
            btnrefpcancel = btn
            btn.TemplateControl = Me
            btn.ApplyStyleSheetSkin(Me)
            btn.ID = "btnrefpcancel"
            btn.Text = "Cancel"
            btn.Width = New Unit(100.0, UnitType.Pixel)
            Return btn
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtsalesman() As TextBox
            Dim box As New TextBox()
            txtsalesman = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtsalesman"
            box.CssClass = "dropdown-textbox"
            CType(box, IAttributeAccessor).SetAttribute("Placeholder", "Select SalesMan")
            CType(box, IAttributeAccessor).SetAttribute("onkeyup", "filtersal()")
            Return box
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlselectallsalesman() As CheckBox
            Dim chk As New CheckBox()
            selectallsalesman = chk
            chk.TemplateControl = Me
            chk.ApplyStyleSheetSkin(Me)
            chk.Text = "--Select All--"
            chk.ID = "selectallsalesman"
            Return chk
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchksalesman() As CheckBoxList
            Dim chkList As New CheckBoxList()
            chksalesman = chkList
            chkList.TemplateControl = Me
            chkList.ApplyStyleSheetSkin(Me)
            chkList.ID = "chksalesman"
            Return chkList
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnsalok() As Button
            Dim btn As New Button()
            btnsalok = btn
            btn.TemplateControl = Me
            btn.ApplyStyleSheetSkin(Me)
            btn.ID = "btnsalok"
            btn.Text = "Ok"
            btn.Width = New Unit(100.0, UnitType.Pixel)
            RemoveHandler btn.Click, AddressOf MyBase.btnsalok_Click
            AddHandler btn.Click, AddressOf MyBase.btnsalok_Click
            Return btn
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnsalcancel() As Button
            Dim btn As New Button()
            btnsalcancel = btn
            btn.TemplateControl = Me
            btn.ApplyStyleSheetSkin(Me)
            btn.ID = "btnsalcancel"
            btn.Text = "Cancel"
            btn.Width = New Unit(100.0, UnitType.Pixel)
            Return btn
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlTXTPARTY() As TextBox
            Dim box As New TextBox()
            TXTPARTY = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "TXTPARTY"
            box.CssClass = "dropdown-textbox"
            CType(box, IAttributeAccessor).SetAttribute("Placeholder", "Select Party")
            CType(box, IAttributeAccessor).SetAttribute("onkeyup", "filterParty()")
            Return box
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlselectallparty() As CheckBox
            Dim chk As New CheckBox()
            selectallparty = chk
            chk.TemplateControl = Me
            chk.ApplyStyleSheetSkin(Me)
            chk.Text = "--Select All--"
            chk.ID = "selectallparty"
            Return chk
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkparty() As CheckBoxList
            Dim chkList As New CheckBoxList()
            chkparty = chkList
            chkList.TemplateControl = Me
            chkList.ApplyStyleSheetSkin(Me)
            chkList.ID = "chkparty"
            Return chkList
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnpartyok() As Button
            Dim btn As New Button()
            btnpartyok = btn
            btn.TemplateControl = Me
            btn.ApplyStyleSheetSkin(Me)
            btn.ID = "btnpartyok"
            btn.Text = "Ok"
            btn.Width = New Unit(100.0, UnitType.Pixel)
            RemoveHandler btn.Click, AddressOf MyBase.btnpartyok_Click
            AddHandler btn.Click, AddressOf MyBase.btnpartyok_Click
            Return btn
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnpartycancel() As Button
            Dim btn As New Button()
            btnpartycancel = btn
            btn.TemplateControl = Me
            btn.ApplyStyleSheetSkin(Me)
            btn.ID = "btnpartycancel"
            btn.Text = "Cancel"
            btn.Width = New Unit(100.0, UnitType.Pixel)
            Return btn
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtcity() As TextBox
            Dim box As New TextBox()
            txtcity = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtcity"
            box.CssClass = "dropdown-textbox"
            CType(box, IAttributeAccessor).SetAttribute("Placeholder", "Select city")
            CType(box, IAttributeAccessor).SetAttribute("onkeyup", "filtercity()")
            Return box
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkallcity() As CheckBox
            Dim chk As New CheckBox()
            chkallcity = chk
            chk.TemplateControl = Me
            chk.ApplyStyleSheetSkin(Me)
            chk.Text = "--Select All--"
            chk.ID = "chkallcity"
            Return chk
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkcity() As CheckBoxList
            Dim chkList As New CheckBoxList()
            chkcity = chkList
            chkList.TemplateControl = Me
            chkList.ApplyStyleSheetSkin(Me)
            chkList.ID = "chkcity"
            Return chkList
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnokcity() As Button
            Dim btn As New Button()
            btnokcity = btn
            btn.TemplateControl = Me
            btn.ApplyStyleSheetSkin(Me)
            btn.ID = "btnokcity"
            btn.Text = "Ok"
            btn.Width = New Unit(70.0, UnitType.Pixel)
            RemoveHandler btn.Click, AddressOf MyBase.btnokcity_Click
            AddHandler btn.Click, AddressOf MyBase.btnokcity_Click
            Return btn
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtncanclecity() As Button
            Dim btn As New Button()
            btncanclecity = btn
            btn.TemplateControl = Me
            btn.ApplyStyleSheetSkin(Me)
            btn.ID = "btncanclecity"
            btn.Text = "Cancel"
            btn.Width = New Unit(70.0, UnitType.Pixel)
            Return btn
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtarea() As TextBox
            Dim box As New TextBox()
            txtarea = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtarea"
            box.CssClass = "dropdown-textbox"
            CType(box, IAttributeAccessor).SetAttribute("Placeholder", "Select area")
            CType(box, IAttributeAccessor).SetAttribute("onkeyup", "filterarea()")
            Return box
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkallarea() As CheckBox
            Dim chk As New CheckBox()
            chkallarea = chk
            chk.TemplateControl = Me
            chk.ApplyStyleSheetSkin(Me)
            chk.Text = "--Select All--"
            chk.ID = "chkallarea"
            Return chk
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkarea() As CheckBoxList
            Dim chkList As New CheckBoxList()
            chkarea = chkList
            chkList.TemplateControl = Me
            chkList.ApplyStyleSheetSkin(Me)
            chkList.ID = "chkarea"
            Return chkList
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlBtnokarea() As Button
            Dim btn As New Button()
            Btnokarea = btn
            btn.TemplateControl = Me
            btn.ApplyStyleSheetSkin(Me)
            btn.ID = "Btnokarea"
            btn.Text = "Ok"
            btn.Width = New Unit(70.0, UnitType.Pixel)
            RemoveHandler btn.Click, AddressOf MyBase.Btnokarea_Click
            AddHandler btn.Click, AddressOf MyBase.Btnokarea_Click
            Return btn
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlBtncancelarea() As Button
            Dim btn As New Button()
            Btncancelarea = btn
            btn.TemplateControl = Me
            btn.ApplyStyleSheetSkin(Me)
            btn.ID = "Btncancelarea"
            btn.Text = "Cancel"
            btn.Width = New Unit(70.0, UnitType.Pixel)
            Return btn
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtstate() As TextBox
            Dim box As New TextBox()
            txtstate = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtstate"
            box.CssClass = "dropdown-textbox"
            CType(box, IAttributeAccessor).SetAttribute("Placeholder", "Select State")
            CType(box, IAttributeAccessor).SetAttribute("onkeyup", "filterstate()")
            Return box
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkallstate() As CheckBox
            Dim chk As New CheckBox()
            chkallstate = chk
            chk.TemplateControl = Me
            chk.ApplyStyleSheetSkin(Me)
            chk.Text = "--Select All--"
            chk.ID = "chkallstate"
            Return chk
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkstate() As CheckBoxList
            Dim chkList As New CheckBoxList()
            chkstate = chkList
            chkList.TemplateControl = Me
            chkList.ApplyStyleSheetSkin(Me)
            chkList.ID = "chkstate"
            Return chkList
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnokstate() As Button
            Dim btn As New Button()
            btnokstate = btn
            btn.TemplateControl = Me
            btn.ApplyStyleSheetSkin(Me)
            btn.ID = "btnokstate"
            btn.Text = "Ok"
            btn.Width = New Unit(90.0, UnitType.Pixel)
            RemoveHandler btn.Click, AddressOf MyBase.btnokstate_Click
            AddHandler btn.Click, AddressOf MyBase.btnokstate_Click
            Return btn
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlBtncanclestate() As Button
            Dim btn As New Button()
            Btncanclestate = btn
            btn.TemplateControl = Me
            btn.ApplyStyleSheetSkin(Me)
            btn.ID = "Btncanclestate"
            btn.Text = "Cancel"
            btn.Width = New Unit(90.0, UnitType.Pixel)
            Return btn
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtcol() As TextBox
            Dim box As New TextBox()
            txtcol = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtcol"
            box.CssClass = "dropdown-textbox"
            CType(box, IAttributeAccessor).SetAttribute("Placeholder", "Select Column")
            ' The inline script hides each td under the div chkdropcol whose text does not contain
            ' the typed text, ignoring case. Typing mob leaves MobileNumber and MobileNumber2
            ' visible and hides CityName and AreaName. An empty box matches every cell, because
            ' indexOf of an empty string is 0.
            CType(box, IAttributeAccessor).SetAttribute("onkeyup", "var f = this.value.toLowerCase(); document.querySelectorAll('#chkdropcol td').forEach(function (td) { td.style.display = td.textContent.toLowerCase().indexOf(f) > -1 ? '' : 'none'; });")
            Return box
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkallcol() As CheckBox
            Dim chk As New CheckBox()
            chkallcol = chk
            chk.TemplateControl = Me
            chk.ApplyStyleSheetSkin(Me)
            chk.Text = "--Select All--"
            chk.ID = "chkallcol"
            Return chk
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As ListItem
            ' Only Text is set. ListItem.Value falls back to Text when no value was given, so this
            ' item posts back and compares as CityName; the same holds for the three items below.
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

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control4(ByVal __ctrl As ListItemCollection)
            Dim cityItem As ListItem = Me.__BuildControl__control5()
            __ctrl.Add(cityItem)
            Dim areaItem As ListItem = Me.__BuildControl__control6()
            __ctrl.Add(areaItem)
            Dim mobileItem As ListItem = Me.__BuildControl__control7()
            __ctrl.Add(mobileItem)
            Dim mobile2Item As ListItem = Me.__BuildControl__control8()
            __ctrl.Add(mobile2Item)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkcol() As CheckBoxList
            Dim chkList As New CheckBoxList()
            chkcol = chkList
            chkList.TemplateControl = Me
            chkList.ApplyStyleSheetSkin(Me)
            chkList.ID = "chkcol"
            Me.__BuildControl__control4(chkList.Items)
            Return chkList
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnokcol() As Button
            Dim btn As New Button()
            btnokcol = btn
            btn.TemplateControl = Me
            btn.ApplyStyleSheetSkin(Me)
            btn.ID = "btnokcol"
            btn.Text = "Ok"
            btn.Width = New Unit(90.0, UnitType.Pixel)
            RemoveHandler btn.Click, AddressOf MyBase.btnokcol_Click
            AddHandler btn.Click, AddressOf MyBase.btnokcol_Click
            Return btn
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtncanclecol() As Button
            Dim btn As New Button()
            btncanclecol = btn
            btn.TemplateControl = Me
            btn.ApplyStyleSheetSkin(Me)
            btn.ID = "btncanclecol"
            btn.Text = "Cancel"
            btn.Width = New Unit(90.0, UnitType.Pixel)
            Return btn
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtgroup() As TextBox
            Dim box As New TextBox()
            txtgroup = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtgroup"
            box.CssClass = "dropdown-textbox"
            CType(box, IAttributeAccessor).SetAttribute("Placeholder", "Select GROUP")
            CType(box, IAttributeAccessor).SetAttribute("onkeyup", "filtergroup()")
            Return box
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkallgroup() As CheckBox
            Dim chk As New CheckBox()
            chkallgroup = chk
            chk.TemplateControl = Me
            chk.ApplyStyleSheetSkin(Me)
            chk.Text = "--Select All--"
            chk.ID = "chkallgroup"
            Return chk
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkgroup() As CheckBoxList
            Dim chkList As New CheckBoxList()
            chkgroup = chkList
            chkList.TemplateControl = Me
            chkList.ApplyStyleSheetSkin(Me)
            chkList.ID = "chkgroup"
            Return chkList
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnokgroup() As Button
            Dim btn As New Button()
            btnokgroup = btn
            btn.TemplateControl = Me
            btn.ApplyStyleSheetSkin(Me)
            btn.ID = "btnokgroup"
            btn.Text = "Ok"
            btn.Width = New Unit(100.0, UnitType.Pixel)
            RemoveHandler btn.Click, AddressOf MyBase.btnokgroup_Click
            AddHandler btn.Click, AddressOf MyBase.btnokgroup_Click
            Return btn
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlButton2() As Button
            Dim btn As New Button()
            Button2 = btn
            btn.TemplateControl = Me
            btn.ApplyStyleSheetSkin(Me)
            btn.ID = "Button2"
            btn.Text = "Cancel"
            btn.Width = New Unit(100.0, UnitType.Pixel)
            Return btn
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLTRGRDRECEIVABLE() As Literal
            Dim lit As New Literal()
            LTRGRDRECEIVABLE = lit
            lit.TemplateControl = Me
            lit.ID = "LTRGRDRECEIVABLE"
            lit.Mode = LiteralMode.Transform
            Return lit
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnshowhistory() As Button
            Dim btn As New Button()
            btnshowhistory = btn
            btn.TemplateControl = Me
            btn.ApplyStyleSheetSkin(Me)
            btn.ID = "btnshowhistory"
            btn.Text = "📜 More History"
            ' A raw style attribute is used instead of Button style properties. The line breaks
            ' inside the string are only whitespace between CSS declarations.
            CType(btn, IAttributeAccessor).SetAttribute("style", "background:#1e88e5;" & vbCrLf & "               color:white;" & vbCrLf & "               border:none;" & vbCrLf & "               padding:6px 14px;" & vbCrLf & "               border-radius:6px;" & vbCrLf & "               cursor:pointer;" & vbCrLf & "               font-size:13px;")
            RemoveHandler btn.Click, AddressOf MyBase.btnshowhistory_Click
            AddHandler btn.Click, AddressOf MyBase.btnshowhistory_Click
            Return btn
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control9(ByVal __ctrl As Control)
            CType(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                            <div style=""padding: 25px; text-align: center; color: #999; font-size: 15px;"">" & vbCrLf & "                                No Call History Found" & vbCrLf & vbCrLf & "               " & vbCrLf & "                            </div>" & vbCrLf & vbCrLf & "                        "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As DataBoundLiteralControl
            Dim lit As New DataBoundLiteralControl(5, 4) With {.TemplateControl = Me}
            lit.SetStaticString(0, vbCrLf & vbCrLf & "                                    <div style=""padding: 12px 15px; border-bottom: 1px solid #eef2f7; transition: 0.3s; font-family: Arial;"">" & vbCrLf & vbCrLf & "                                        <!-- TOP ROW -->" & vbCrLf & "                                        <div style=""display: flex; justify-content: space-between; align-items: center; margin-bottom: 6px;"">" & vbCrLf & vbCrLf & "                                            <span style=""color: #1e88e5; font-weight: bold; font-size: 14px;"">Call Date 📅 ")
            lit.SetStaticString(1, vbCrLf & vbCrLf & "                                </span>" & vbCrLf & "                                          " & vbCrLf & "                                            <span style=""color: #1e88e5; font-weight: bold; font-size: 14px;"">Reminder :" & vbCrLf & "                                   " & vbCrLf & "                                               📅 ")
            lit.SetStaticString(2, vbCrLf & vbCrLf & "                                </span>" & vbCrLf & "                                       " & vbCrLf & "                                        </div>" & vbCrLf & vbCrLf & "                                        <!-- REMARK -->" & vbCrLf & "                                        <div style=""color: #333; font-size: 15px; font-weight: 600; margin-bottom: 5px;text-align:center"">" & vbCrLf & "                                            " & vbCrLf & "                                            ")
            lit.SetStaticString(3, vbCrLf & "                                        </div>" & vbCrLf & vbCrLf & "                                        <!-- EXTRA REMARK -->" & vbCrLf & "                                        <div style=""color: #666; font-size: 13px; line-height: 1.4;"">" & vbCrLf & vbCrLf & "                                            ")
            lit.SetStaticString(4, vbCrLf & "                                        </div>" & vbCrLf & vbCrLf & "                                    </div>" & vbCrLf & vbCrLf & "                                ")
            AddHandler lit.DataBinding, AddressOf Me.__DataBind__control13
            Return lit
        End Function

        ''' <summary>
        ''' Fills the four bound slots of one history row. It runs once for each row during the
        ''' grid's DataBind, and Eval reads each column from that row's data item.
        ''' </summary>
        Public Sub __DataBind__control13(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
            ' Each row is expected to hold a date value in CALLDATE and REMINDERDATE, because the
            ' value is converted to a DateTime before formatting. The dd-MM-yyyy pattern uses
            ' dashes, so day 5 of month 3 shows as 05-03 followed by the year, unlike the slash
            ' pattern cal1 writes into txtDate.
            target.SetDataBoundString(0, Convert.ToString(Convert.ToDateTime(MyBase.Eval("CALLDATE")).ToString("dd-MM-yyyy"), CultureInfo.CurrentCulture))
            target.SetDataBoundString(1, Convert.ToString(Convert.ToDateTime(MyBase.Eval("REMINDERDATE")).ToString("dd-MM-yyyy"), CultureInfo.CurrentCulture))
            ' Remarks are HTML-encoded before they enter the markup, so a remark containing <b>
            ' shows the literal text &lt;b&gt; instead of starting bold text.
            target.SetDataBoundString(2, HttpUtility.HtmlEncode(Convert.ToString(MyBase.Eval("REMARKS"), CultureInfo.CurrentCulture)))
            target.SetDataBoundString(3, HttpUtility.HtmlEncode(Convert.ToString(MyBase.Eval("EXTRA_REMARKS"), CultureInfo.CurrentCulture)))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control12(ByVal __ctrl As Control)
            ' Adds the history row template's single literal as the only child of each grid cell.
            Dim lit As DataBoundLiteralControl = Me.__BuildControl__control13()
            CType(__ctrl, IParserAccessor).AddParsedSubObject(lit)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As TemplateField
            ' Wraps __BuildControl__control12 as the item template. The Nothing argument means no
            ' two-way binding values are extracted back out of the template.
            Return New TemplateField() With {.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control12), Nothing)}
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control10(ByVal __ctrl As DataControlFieldCollection)
            Dim field As TemplateField = Me.__BuildControl__control11()
            __ctrl.Add(field)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlgrdcall() As GridView
            Dim grid As New GridView()
            grdcall = grid
            grid.TemplateControl = Me
            grid.ApplyStyleSheetSkin(Me)
            grid.EmptyDataTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control9))
            grid.ID = "grdcall"
            ' With AutoGenerateColumns off, only the template column is shown. Otherwise GridView
            ' would add one more column for each field in the data source.
            grid.AutoGenerateColumns = False
            ' A width of 100 percent makes the grid fill the scrolling div it is placed in.
            grid.Width = New Unit(100.0, UnitType.Percentage)
            grid.GridLines = GridLines.None
            grid.ShowHeader = False
            grid.BorderStyle = BorderStyle.None
            Me.__BuildControl__control10(grid.Columns)
            Return grid
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblName() As Label
            Dim lbl As New Label()
            lblName = lbl
            lbl.TemplateControl = Me
            lbl.ApplyStyleSheetSkin(Me)
            lbl.ID = "lblName"
            Return lbl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblmobile() As Label
            Dim lbl As New Label()
            lblmobile = lbl
            lbl.TemplateControl = Me
            lbl.ApplyStyleSheetSkin(Me)
            lbl.ID = "lblmobile"
            lbl.Width = New Unit(90.0, UnitType.Pixel)
            Return lbl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblmobileLink() As HyperLink
            ' Link shown next to the mobile label; its inner content comes from a resource block.
            ' NavigateUrl is not set here, so any link target has to be set through the
            ' lblmobileLink field at run time.
            Dim link As New HyperLink()
            lblmobileLink = link
            link.TemplateControl = Me
            link.ApplyStyleSheetSkin(Me)
            link.ID = "lblmobileLink"
            CType(link, IAttributeAccessor).SetAttribute("style", "color: #0f766e; text-decoration: none; display: inline-flex; " & vbCrLf & "                                                align-items: center; gap: 6px;")
            CType(link, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(147088, 629, True))
            Return link
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblbillamount() As Label
            Dim lbl As New Label()
            lblbillamount = lbl
            lbl.TemplateControl = Me
            lbl.ApplyStyleSheetSkin(Me)
            lbl.ID = "lblbillamount"
            Return lbl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "padding: 8px; font-weight: bold; color: #444;")
            CType(cell, IParserAccessor).AddParsedSubObject(New LiteralControl("Freight Amount" & vbCrLf & "                        "))
            Return cell
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblfamounr() As Label
            Dim lbl As New Label()
            lblfamounr = lbl
            lbl.ApplyStyleSheetSkin(Me)
            lbl.ID = "lblfamounr"
            Return lbl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "padding: 8px; color: #d35400; font-weight: bold;")
            CType(cell, IParserAccessor).AddParsedSubObject(New LiteralControl("₹" & vbCrLf & "                            "))
            Dim lbl As Label = Me.__BuildControllblfamounr()
            CType(cell, IParserAccessor).AddParsedSubObject(lbl)
            CType(cell, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Return cell
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control14(ByVal __ctrl As HtmlTableCellCollection)
            Dim firstCell As HtmlTableCell = Me.__BuildControl__control15()
            __ctrl.Add(firstCell)
            Dim secondCell As HtmlTableCell = Me.__BuildControl__control16()
            __ctrl.Add(secondCell)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlfreighttr() As HtmlTableRow
            Dim row As New HtmlTableRow()
            freighttr = row
            row.TemplateControl = Me
            CType(row, IAttributeAccessor).SetAttribute("style", "background: #f7f7f7;")
            row.ID = "freighttr"
            Me.__BuildControl__control14(row.Cells)
            Return row
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtreminderdate() As TextBox
            Dim box As New TextBox()
            txtreminderdate = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtreminderdate"
            CType(box, IAttributeAccessor).SetAttribute("placeholder", "Enter Days")
            CType(box, IAttributeAccessor).SetAttribute("Style", "width: 100%; padding: 10px 12px; border: 1px solid #ccc; border-radius: 6px; font-size: 14px; outline: none; box-sizing: border-box; background: #fff; transition: 0.3s;")
            box.CssClass = "input"
            ' When an onkeypress handler returns false, the key is not inserted, so onlyNumbers
            ' decides which keys reach the box. Text pasted into the box does not go through
            ' keypress.
            CType(box, IAttributeAccessor).SetAttribute("onkeypress", "return onlyNumbers(event)")
            Return box
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtPromiseBill() As TextBox
            Dim box As New TextBox()
            txtPromiseBill = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtPromiseBill"
            box.TextMode = TextBoxMode.Number
            ' Step 0.01 and min 0 apply only to browser validation: 250.5 passes, while 250.555
            ' and -1 are flagged. The server still receives whatever text is posted.
            CType(box, IAttributeAccessor).SetAttribute("step", "0.01")
            CType(box, IAttributeAccessor).SetAttribute("min", "0")
            CType(box, IAttributeAccessor).SetAttribute("placeholder", "Bill amount promised")
            CType(box, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(box, IAttributeAccessor).SetAttribute("Style", "width: 100%; padding: 10px 12px; border: 1px solid #ccc; border-radius: 6px; font-size: 14px; box-sizing: border-box;")
            Return box
        End Function

        ''' <summary>
        ''' Caption cell for the promised freight row.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control18() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "padding: 10px; font-weight: bold; color: #444;")
            CType(cell, IParserAccessor).AddParsedSubObject(New LiteralControl("Promise Freight Amt"))
            Return cell
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtPromiseFreight() As TextBox
            Dim box As New TextBox()
            txtPromiseFreight = box
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtPromiseFreight"
            box.TextMode = TextBoxMode.Number
            CType(box, IAttributeAccessor).SetAttribute("step", "0.01")
            CType(box, IAttributeAccessor).SetAttribute("min", "0")
            CType(box, IAttributeAccessor).SetAttribute("placeholder", "Freight amount promised")
            CType(box, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(box, IAttributeAccessor).SetAttribute("Style", "width: 100%; padding: 10px 12px; border: 1px solid #ccc; border-radius: 6px; font-size: 14px; box-sizing: border-box;")
            Return box
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control19() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "padding: 10px;")
            CType(cell, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Dim box As TextBox = Me.__BuildControltxtPromiseFreight()
            CType(cell, IParserAccessor).AddParsedSubObject(box)
            CType(cell, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Return cell
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control17(ByVal __ctrl As HtmlTableCellCollection)
            Dim firstCell As HtmlTableCell = Me.__BuildControl__control18()
            __ctrl.Add(firstCell)
            Dim secondCell As HtmlTableCell = Me.__BuildControl__control19()
            __ctrl.Add(secondCell)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlpromisefreighttr() As HtmlTableRow
            Dim row As New HtmlTableRow()
            promisefreighttr = row
            row.TemplateControl = Me
            row.ID = "promisefreighttr"
            Me.__BuildControl__control17(row.Cells)
            Return row
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtremarks() As TextBox
            Dim box As New TextBox()
            txtremarks = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtremarks"
            box.CssClass = "dropdown-textbox"
            CType(box, IAttributeAccessor).SetAttribute("Placeholder", "Select Remarks")
            ' filterremarks receives the key event itself, so the handler can tell which key was
            ' released and not just read the text.
            CType(box, IAttributeAccessor).SetAttribute("onkeyup", "filterremarks(event)")
            ' Clicking the box selects all of its text, so typing replaces the previous remark
            ' instead of adding to it.
            CType(box, IAttributeAccessor).SetAttribute("onclick", "this.select();")
            Return box
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control22() As DataBoundLiteralControl
            Dim lit As New DataBoundLiteralControl(3, 2) With {.TemplateControl = Me}
            lit.SetStaticString(0, vbCrLf & "                                                            <tr onclick=""selectItem('")
            lit.SetStaticString(1, "')"">" & vbCrLf & "                                                                <td style=""width: 220px;"">" & vbCrLf & "                                                                    ")
            lit.SetStaticString(2, vbCrLf & "                                                                </td>" & vbCrLf & "                                                            </tr>" & vbCrLf & "                                                        ")
            AddHandler lit.DataBinding, AddressOf Me.__DataBind__control22
            Return lit
        End Function

        ''' <summary>
        ''' Binds one remark row from the current repeater item: sqlremid goes into the onclick
        ''' call, and REMARKS goes into the cell text.
        ''' </summary>
        Public Sub __DataBind__control22(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' The id is encoded twice, in this order: JavaScriptStringEncode escapes quotes and
            ' backslashes so the value stays inside the single-quoted script string, and
            ' HtmlAttributeEncode then escapes it for the double-quoted onclick attribute. The
            ' browser removes the HTML layer before it runs the script, so the inner encoding has
            ' to be the script one.
            target.SetDataBoundString(0, HttpUtility.HtmlAttributeEncode(HttpUtility.JavaScriptStringEncode(Convert.ToString(MyBase.Eval("sqlremid"), CultureInfo.CurrentCulture))))
            ' The remark text is HTML-encoded for the cell, in the same way as the remark text in
            ' the history rows.
            target.SetDataBoundString(1, HttpUtility.HtmlEncode(Convert.ToString(MyBase.Eval("REMARKS"), CultureInfo.CurrentCulture)))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control21(ByVal __ctrl As Control)
            ' Adds the remark row's single literal as the content of each repeater item.
            Dim lit As DataBoundLiteralControl = Me.__BuildControl__control22()
            CType(__ctrl, IParserAccessor).AddParsedSubObject(lit)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlrptArea() As Repeater
            Dim rpt As New Repeater()
            rptArea = rpt
            rpt.TemplateControl = Me
            rpt.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control21))
            rpt.ID = "rptArea"
            Return rpt
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnadd() As Button
            Dim btn As New Button()
            btnadd = btn
            btn.TemplateControl = Me
            btn.ApplyStyleSheetSkin(Me)
            btn.ID = "btnadd"
            btn.Text = "Add Remarks"
            RemoveHandler btn.Click, AddressOf MyBase.btnaddremrks_Click
            AddHandler btn.Click, AddressOf MyBase.btnaddremrks_Click
            Return btn
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control20(ByVal __ctrl As Control)
            CType(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                                    <div style=""position: relative; display: inline-block; width: 220px;"">" & vbCrLf & "                                        "))
            Dim container As Control = __ctrl
            Dim remarksBox As TextBox = Me.__BuildControltxtremarks()
            CType(container, IParserAccessor).AddParsedSubObject(remarksBox)
            CType(container, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(147717, 411, True))
            Dim remarksRepeater As Repeater = Me.__BuildControlrptArea()
            CType(container, IParserAccessor).AddParsedSubObject(remarksRepeater)
            CType(container, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(148128, 337, True))
            Dim addButton As Button = Me.__BuildControlbtnadd()
            CType(container, IParserAccessor).AddParsedSubObject(addButton)
            CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & vbCrLf & "                                            </div>" & vbCrLf & "                                        </div>" & vbCrLf & vbCrLf & "                                    </div>" & vbCrLf & vbCrLf & "                                "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlupdateremarks() As UpdatePanel
            Dim panel As New UpdatePanel()
            updateremarks = panel
            panel.TemplateControl = Me
            panel.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control20))
            panel.ID = "updateremarks"
            Return panel
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtOtherRemark() As TextBox
            Dim box As New TextBox()
            txtOtherRemark = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtOtherRemark"
            box.TextMode = TextBoxMode.MultiLine
            box.Rows = 1
            CType(box, IAttributeAccessor).SetAttribute("placeholder", "Enter Other Remark...")
            CType(box, IAttributeAccessor).SetAttribute("Style", "width: 100%; padding: 10px; border-radius: 6px; border: 1px solid #ccc; resize: none;")
            Return box
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnSaveCall() As Button
            Dim btn As New Button()
            btnSaveCall = btn
            btn.TemplateControl = Me
            btn.ApplyStyleSheetSkin(Me)
            btn.ID = "btnSaveCall"
            btn.Text = "Save"
            CType(btn, IAttributeAccessor).SetAttribute("Style", "background: #28a745; color: white; border: none; padding: 10px 18px; border-radius: 6px; cursor: pointer; margin-left: 10px; font-size: 14px;")
            RemoveHandler btn.Click, AddressOf MyBase.btnSaveCall_Click
            AddHandler btn.Click, AddressOf MyBase.btnSaveCall_Click
            Return btn
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlltproduct() As Literal
            Dim lit As New Literal()
            ltproduct = lit
            lit.TemplateControl = Me
            lit.ID = "ltproduct"
            lit.Mode = LiteralMode.Transform
            Return lit
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnAccountId() As HiddenField
            Dim hdn As New HiddenField()
            hdnAccountId = hdn
            hdn.TemplateControl = Me
            hdn.ID = "hdnAccountId"
            Return hdn
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnName() As HiddenField
            Dim hdn As New HiddenField()
            hdnName = hdn
            hdn.TemplateControl = Me
            hdn.ID = "hdnName"
            Return hdn
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnBillAmount() As HiddenField
            Dim hdn As New HiddenField()
            hdnBillAmount = hdn
            hdn.TemplateControl = Me
            hdn.ID = "hdnBillAmount"
            Return hdn
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnFAmount() As HiddenField
            Dim hdn As New HiddenField()
            hdnFAmount = hdn
            hdn.TemplateControl = Me
            hdn.ID = "hdnFAmount"
            Return hdn
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnMobile() As HiddenField
            Dim hdn As New HiddenField()
            hdnMobile = hdn
            hdn.TemplateControl = Me
            hdn.ID = "hdnMobile"
            Return hdn
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlHDNBILLPENDING() As HiddenField
            Dim hdn As New HiddenField()
            HDNBILLPENDING = hdn
            hdn.TemplateControl = Me
            hdn.ID = "HDNBILLPENDING"
            Return hdn
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlHDNFREIGHTPENDING() As HiddenField
            Dim hdn As New HiddenField()
            HDNFREIGHTPENDING = hdn
            hdn.TemplateControl = Me
            hdn.ID = "HDNFREIGHTPENDING"
            Return hdn
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As Control)
            CType(__ctrl, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(148465, 339, True))
            Dim container As Control = __ctrl
            Dim drprecformatenameCtl As DropDownList = Me.__BuildControldrprecformatename()
            CType(container, IParserAccessor).AddParsedSubObject(drprecformatenameCtl)
            CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                        </div>" & vbCrLf & "                        <!-- Date -->" & vbCrLf & "                        <div class=""toolbar-group"">" & vbCrLf & "                            <label>Date</label>" & vbCrLf & "                            "))
            Dim txtDateCtl As TextBox = Me.__BuildControltxtDate()
            CType(container, IParserAccessor).AddParsedSubObject(txtDateCtl)
            CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            ' cal1 is added to the same container as txtDate, which its TargetControlID lookup
            ' needs.
            Dim cal1Ctl As AjaxControlToolkit.CalendarExtender = Me.__BuildControlcal1()
            CType(container, IParserAccessor).AddParsedSubObject(cal1Ctl)
            CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                        </div>" & vbCrLf & "                        <div class=""toolbar-buttons"">" & vbCrLf & "                            "))
            Dim chkfreightCtl As CheckBox = Me.__BuildControlchkfreight()
            CType(container, IParserAccessor).AddParsedSubObject(chkfreightCtl)
            CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Dim chkbillCtl As CheckBox = Me.__BuildControlchkbill()
            CType(container, IParserAccessor).AddParsedSubObject(chkbillCtl)
            CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Dim chkoverdueCtl As CheckBox = Me.__BuildControlchkoverdue()
            CType(container, IParserAccessor).AddParsedSubObject(chkoverdueCtl)
            CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                        </div>" & vbCrLf & "                        <!-- Buttons -->" & vbCrLf & "                        <div class=""toolbar-buttons"">" & vbCrLf & "                            "))
            Dim btnrefreshCtl As Button = Me.__BuildControlbtnrefresh()
            CType(container, IParserAccessor).AddParsedSubObject(btnrefreshCtl)
            CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Dim btnexcelCtl As Button = Me.__BuildControlbtnexcel()
            CType(container, IParserAccessor).AddParsedSubObject(btnexcelCtl)
            CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Dim btnpdfCtl As Button = Me.__BuildControlbtnpdf()
            CType(container, IParserAccessor).AddParsedSubObject(btnpdfCtl)
            CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Dim btnPrintLedgerCtl As Button = Me.__BuildControlbtnPrintLedger()
            CType(container, IParserAccessor).AddParsedSubObject(btnPrintLedgerCtl)
            ' This resource block opens the ref party dropdown section that the text box below
            ' starts.
            CType(container, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(148804, 272, True))
            Dim txtrefpartyCtl As TextBox = Me.__BuildControltxtrefparty()
            CType(container, IParserAccessor).AddParsedSubObject(txtrefpartyCtl)
            ' The static id chkDropdownrefparty here is the div the head script passes as the
            ' second setupDropdown argument for ref party, and the dropdown-arrow span is the
            ' character U+25BE written as an entity.
            CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                        <span class=""dropdown-arrow"">&#9662;</span>" & vbCrLf & "                        <div id=""chkDropdownrefparty"" class=""dropdown-contentparty"">" & vbCrLf & "                            "))
            Dim selectallrefpartyCtl As CheckBox = Me.__BuildControlselectallrefparty()
            CType(container, IParserAccessor).AddParsedSubObject(selectallrefpartyCtl)
            CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                            <div style=""height: 180px; overflow: auto;"">" & vbCrLf & "                                "))
            Dim chkrefpartyCtl As CheckBoxList = Me.__BuildControlchkrefparty()
            CType(container, IParserAccessor).AddParsedSubObject(chkrefpartyCtl)
            CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                            </div>" & vbCrLf & "                            <center>" & vbCrLf & "                                "))
            Dim btnrefpokkCtl As Button = Me.__BuildControlbtnrefpokk()
            CType(container, IParserAccessor).AddParsedSubObject(btnrefpokkCtl)
            CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Dim btnrefpcancelCtl As Button = Me.__BuildControlbtnrefpcancel()
            CType(container, IParserAccessor).AddParsedSubObject(btnrefpcancelCtl)
            CType(container, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(149076, 262, True))
            Dim txtsalesmanCtl As TextBox = Me.__BuildControltxtsalesman()
            CType(container, IParserAccessor).AddParsedSubObject(txtsalesmanCtl)
            ' The same dropdown layout repeats for salesman, with the div id chkDropdownsalesman.
            CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                        <span class=""dropdown-arrow"">&#9662;</span>" & vbCrLf & "                        <div id=""chkDropdownsalesman"" class=""dropdown-contentparty"">" & vbCrLf & "                            "))
            Dim selectallsalesmanCtl As CheckBox = Me.__BuildControlselectallsalesman()
            CType(container, IParserAccessor).AddParsedSubObject(selectallsalesmanCtl)
            CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                            <div style=""height: 180px; overflow: auto;"">" & vbCrLf & "                                "))
            Dim chksalesmanCtl As CheckBoxList = Me.__BuildControlchksalesman()
            CType(container, IParserAccessor).AddParsedSubObject(chksalesmanCtl)
            CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                            </div>" & vbCrLf & "                            <center>" & vbCrLf & "                                "))
            Dim btnsalokCtl As Button = Me.__BuildControlbtnsalok()
            CType(container, IParserAccessor).AddParsedSubObject(btnsalokCtl)
            CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Dim btnsalcancelCtl As Button = Me.__BuildControlbtnsalcancel()
            CType(container, IParserAccessor).AddParsedSubObject(btnsalcancelCtl)
            CType(container, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(149338, 262, True))
            Dim TXTPARTYCtl As TextBox = Me.__BuildControlTXTPARTY()
            CType(container, IParserAccessor).AddParsedSubObject(TXTPARTYCtl)
            ' Party dropdown div chkdropparty. The select-all box, the scrolling list and the Ok
            ' and Cancel buttons follow in the same order as for ref party.
            CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                        <span class=""dropdown-arrow"">&#9662;</span>" & vbCrLf & "                        <div id=""chkdropparty"" class=""dropdown-contentparty"">" & vbCrLf & "                            "))
            Dim selectallpartyCtl As CheckBox = Me.__BuildControlselectallparty()
            CType(container, IParserAccessor).AddParsedSubObject(selectallpartyCtl)
            CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                            <div style=""height: 180px; overflow: auto;"">" & vbCrLf & "                                "))
            Dim chkpartyCtl As CheckBoxList = Me.__BuildControlchkparty()
            CType(container, IParserAccessor).AddParsedSubObject(chkpartyCtl)
            CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                            </div>" & vbCrLf & "                            <center>" & vbCrLf & "                                "))
            Dim btnpartyokCtl As Button = Me.__BuildControlbtnpartyok()
            CType(container, IParserAccessor).AddParsedSubObject(btnpartyokCtl)
            CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Dim btnpartycancelCtl As Button = Me.__BuildControlbtnpartycancel()
            CType(container, IParserAccessor).AddParsedSubObject(btnpartycancelCtl)
            CType(container, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(149600, 262, True))
            Dim txtcityCtl As TextBox = Me.__BuildControltxtcity()
            CType(container, IParserAccessor).AddParsedSubObject(txtcityCtl)
            ' City dropdown div chkdropcity.
            CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                        <span class=""dropdown-arrow"">&#9662;</span>" & vbCrLf & "                        <div id=""chkdropcity"" class=""dropdown-contentparty"">" & vbCrLf & "                            "))
            Dim chkallcityCtl As CheckBox = Me.__BuildControlchkallcity()
            CType(container, IParserAccessor).AddParsedSubObject(chkallcityCtl)
            CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                            <div style=""height: 180px; overflow: auto;"">" & vbCrLf & "                                "))
            Dim chkcityCtl As CheckBoxList = Me.__BuildControlchkcity()
            CType(container, IParserAccessor).AddParsedSubObject(chkcityCtl)
            CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                            </div>" & vbCrLf & "                            <center>" & vbCrLf & "                                "))
            Dim btnokcityCtl As Button = Me.__BuildControlbtnokcity()
            CType(container, IParserAccessor).AddParsedSubObject(btnokcityCtl)
            CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Dim btncanclecityCtl As Button = Me.__BuildControlbtncanclecity()
            CType(container, IParserAccessor).AddParsedSubObject(btncanclecityCtl)
            CType(container, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(149862, 262, True))
            Dim txtareaCtl As TextBox = Me.__BuildControltxtarea()
            CType(container, IParserAccessor).AddParsedSubObject(txtareaCtl)
            ' Area dropdown div chkdroparea.
            CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                        <span class=""dropdown-arrow"">&#9662;</span>" & vbCrLf & "                        <div id=""chkdroparea"" class=""dropdown-contentparty"">" & vbCrLf & "                            "))
            Dim chkallareaCtl As CheckBox = Me.__BuildControlchkallarea()
            CType(container, IParserAccessor).AddParsedSubObject(chkallareaCtl)
            CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                            <div style=""height: 180px; overflow: auto;"">" & vbCrLf & "                                "))
            Dim chkareaCtl As CheckBoxList = Me.__BuildControlchkarea()
            CType(container, IParserAccessor).AddParsedSubObject(chkareaCtl)
            CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                            </div>" & vbCrLf & "                            <center>" & vbCrLf & "                                "))
            Dim BtnokareaCtl As Button = Me.__BuildControlBtnokarea()
            CType(container, IParserAccessor).AddParsedSubObject(BtnokareaCtl)
            CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Dim BtncancelareaCtl As Button = Me.__BuildControlBtncancelarea()
            CType(container, IParserAccessor).AddParsedSubObject(BtncancelareaCtl)
            CType(container, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(150124, 262, True))
            Dim txtstateCtl As TextBox = Me.__BuildControltxtstate()
            CType(container, IParserAccessor).AddParsedSubObject(txtstateCtl)
            ' State dropdown div chkdropstate.
            CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                        <span class=""dropdown-arrow"">&#9662;</span>" & vbCrLf & "                        <div id=""chkdropstate"" class=""dropdown-contentparty"">" & vbCrLf & "                            "))
            Dim chkallstateCtl As CheckBox = Me.__BuildControlchkallstate()
            CType(container, IParserAccessor).AddParsedSubObject(chkallstateCtl)
            CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                            <div style=""height: 180px; overflow: auto;"">" & vbCrLf & "                                "))
            Dim chkstateCtl As CheckBoxList = Me.__BuildControlchkstate()
            CType(container, IParserAccessor).AddParsedSubObject(chkstateCtl)
            CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                            </div>" & vbCrLf & "                            <center>" & vbCrLf & "                                "))
            Dim btnokstateCtl As Button = Me.__BuildControlbtnokstate()
            CType(container, IParserAccessor).AddParsedSubObject(btnokstateCtl)
            CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Dim BtncanclestateCtl As Button = Me.__BuildControlBtncanclestate()
            CType(container, IParserAccessor).AddParsedSubObject(BtncanclestateCtl)
            CType(container, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(150386, 518, True))
            Dim txtcolCtl As TextBox = Me.__BuildControltxtcol()
            CType(container, IParserAccessor).AddParsedSubObject(txtcolCtl)
            ' Column dropdown div chkdropcol. This is also the fixed id that txtcol's inline
            ' filter script selects.
            CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                                        <span class=""dropdown-arrow"">&#9662;</span>" & vbCrLf & "                                        <div id=""chkdropcol"" class=""dropdown-contentparty"">" & vbCrLf & "                                            "))
            Dim chkallcolCtl As CheckBox = Me.__BuildControlchkallcol()
            CType(container, IParserAccessor).AddParsedSubObject(chkallcolCtl)
            CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                                            <div style=""height: 180px; overflow: auto;"">" & vbCrLf & "                                                "))
            Dim chkcolCtl As CheckBoxList = Me.__BuildControlchkcol()
            CType(container, IParserAccessor).AddParsedSubObject(chkcolCtl)
            CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </div>" & vbCrLf & "                                            <center>" & vbCrLf & "                                                "))
            Dim btnokcolCtl As Button = Me.__BuildControlbtnokcol()
            CType(container, IParserAccessor).AddParsedSubObject(btnokcolCtl)
            CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
            Dim btncanclecolCtl As Button = Me.__BuildControlbtncanclecol()
            CType(container, IParserAccessor).AddParsedSubObject(btncanclecolCtl)
            CType(container, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(150904, 374, True))
            Dim txtgroupCtl As TextBox = Me.__BuildControltxtgroup()
            CType(container, IParserAccessor).AddParsedSubObject(txtgroupCtl)
            ' Group dropdown div chkdrpgroup.
            CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                                        <span class=""dropdown-arrow"">&#9662;</span>" & vbCrLf & "                                        <div id=""chkdrpgroup"" class=""dropdown-contentparty"">" & vbCrLf & "                                            "))
            Dim chkallgroupCtl As CheckBox = Me.__BuildControlchkallgroup()
            CType(container, IParserAccessor).AddParsedSubObject(chkallgroupCtl)
            CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                                            <div style=""height: 180px; overflow: auto;"">" & vbCrLf & "                                                "))
            Dim chkgroupCtl As CheckBoxList = Me.__BuildControlchkgroup()
            CType(container, IParserAccessor).AddParsedSubObject(chkgroupCtl)
            CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </div>" & vbCrLf & "                                            <center>" & vbCrLf & "                                                "))
            Dim btnokgroupCtl As Button = Me.__BuildControlbtnokgroup()
            CType(container, IParserAccessor).AddParsedSubObject(btnokgroupCtl)
            CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
            Dim Button2Ctl As Button = Me.__BuildControlButton2()
            CType(container, IParserAccessor).AddParsedSubObject(Button2Ctl)
            CType(container, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(151278, 436, True))
            Dim LTRGRDRECEIVABLECtl As Literal = Me.__BuildControlLTRGRDRECEIVABLE()
            CType(container, IParserAccessor).AddParsedSubObject(LTRGRDRECEIVABLECtl)
            CType(container, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(151714, 1298, False))
            Dim btnshowhistoryCtl As Button = Me.__BuildControlbtnshowhistory()
            CType(container, IParserAccessor).AddParsedSubObject(btnshowhistoryCtl)
            ' Closes the history header and opens a div that scrolls after 180 px, so a long call
            ' history does not push the entry form further down.
            CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "</div>" & vbCrLf & "                <div style=""max-height: 180px; overflow-y: auto; border: 1px solid #dbe7f5; border-top: none; border-radius: 0 0 10px 10px; background: white;"">" & vbCrLf & vbCrLf & "                    "))
            Dim grdcallCtl As GridView = Me.__BuildControlgrdcall()
            CType(container, IParserAccessor).AddParsedSubObject(grdcallCtl)
            CType(container, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(153012, 570, True))
            Dim lblNameCtl As Label = Me.__BuildControllblName()
            CType(container, IParserAccessor).AddParsedSubObject(lblNameCtl)
            CType(container, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(153582, 400, True))
            Dim lblmobileCtl As Label = Me.__BuildControllblmobile()
            CType(container, IParserAccessor).AddParsedSubObject(lblmobileCtl)
            CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Dim lblmobileLinkCtl As HyperLink = Me.__BuildControllblmobileLink()
            CType(container, IParserAccessor).AddParsedSubObject(lblmobileLinkCtl)
            CType(container, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(153982, 330, False))
            Dim lblbillamountCtl As Label = Me.__BuildControllblbillamount()
            CType(container, IParserAccessor).AddParsedSubObject(lblbillamountCtl)
            ' Closes the bill amount row; the freight row that follows is a server control, so it
            ' can be handled as a unit.
            CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    "))
            Dim freighttrCtl As HtmlTableRow = Me.__BuildControlfreighttr()
            CType(container, IParserAccessor).AddParsedSubObject(freighttrCtl)
            CType(container, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(154312, 371, True))
            Dim txtreminderdateCtl As TextBox = Me.__BuildControltxtreminderdate()
            CType(container, IParserAccessor).AddParsedSubObject(txtreminderdateCtl)
            CType(container, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(154683, 331, True))
            Dim txtPromiseBillCtl As TextBox = Me.__BuildControltxtPromiseBill()
            CType(container, IParserAccessor).AddParsedSubObject(txtPromiseBillCtl)
            CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    "))
            Dim promisefreighttrCtl As HtmlTableRow = Me.__BuildControlpromisefreighttr()
            CType(container, IParserAccessor).AddParsedSubObject(promisefreighttrCtl)
            CType(container, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(155014, 346, True))
            Dim updateremarksCtl As UpdatePanel = Me.__BuildControlupdateremarks()
            CType(container, IParserAccessor).AddParsedSubObject(updateremarksCtl)
            ' Closes the details table and opens the container for the other remark box.
            CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                </table>" & vbCrLf & "                <!-- REMARKS -->" & vbCrLf & "                " & vbCrLf & "                <!-- OTHER REMARK -->" & vbCrLf & "                <div style=""margin-top: 15px;"">" & vbCrLf & "                    "))
            Dim txtOtherRemarkCtl As TextBox = Me.__BuildControltxtOtherRemark()
            CType(container, IParserAccessor).AddParsedSubObject(txtOtherRemarkCtl)
            CType(container, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(155360, 475, True))
            Dim btnSaveCallCtl As Button = Me.__BuildControlbtnSaveCall()
            CType(container, IParserAccessor).AddParsedSubObject(btnSaveCallCtl)
            CType(container, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(155835, 949, True))
            Dim ltproductCtl As Literal = Me.__BuildControlltproduct()
            CType(container, IParserAccessor).AddParsedSubObject(ltproductCtl)
            CType(container, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(156784, 533, True))
            Dim hdnAccountIdCtl As HiddenField = Me.__BuildControlhdnAccountId()
            CType(container, IParserAccessor).AddParsedSubObject(hdnAccountIdCtl)
            CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim hdnNameCtl As HiddenField = Me.__BuildControlhdnName()
            CType(container, IParserAccessor).AddParsedSubObject(hdnNameCtl)
            CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim hdnBillAmountCtl As HiddenField = Me.__BuildControlhdnBillAmount()
            CType(container, IParserAccessor).AddParsedSubObject(hdnBillAmountCtl)
            CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim hdnFAmountCtl As HiddenField = Me.__BuildControlhdnFAmount()
            CType(container, IParserAccessor).AddParsedSubObject(hdnFAmountCtl)
            CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim hdnMobileCtl As HiddenField = Me.__BuildControlhdnMobile()
            CType(container, IParserAccessor).AddParsedSubObject(hdnMobileCtl)
            CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim HDNBILLPENDINGCtl As HiddenField = Me.__BuildControlHDNBILLPENDING()
            CType(container, IParserAccessor).AddParsedSubObject(HDNBILLPENDINGCtl)
            CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim HDNFREIGHTPENDINGCtl As HiddenField = Me.__BuildControlHDNFREIGHTPENDING()
            CType(container, IParserAccessor).AddParsedSubObject(HDNFREIGHTPENDINGCtl)
            ' Trailing line break after the last hidden field, closing the content.
            CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As mobilecollection_aspx)
            __ctrl.Title = "UGHARANI MITRA-Collection"
            __ctrl.MasterPageFile = "~/SiteMasterPage.Master"
            ' Applies culture settings while the tree is being built, before any content template
            ' runs, so later formatting with CurrentCulture, such as in the binding methods, uses
            ' it.
            Me.InitializeCulture()
            ' The names head and ContentPlaceHolder1 must match ContentPlaceHolder IDs in
            ' SiteMasterPage.Master. A name with no matching placeholder is rejected when the
            ' master page is applied.
            MyBase.AddContentTemplate("head", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            MyBase.AddContentTemplate("ContentPlaceHolder1", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
            ' Top-level whitespace between the content blocks; with a master page, only the
            ' content templates contribute visible output.
            CType(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf))
            CType(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' Turns on request validation, so form, query string and cookie values with
            ' markup-like content are rejected with an exception the first time they are read,
            ' instead of reaching the handlers.
            MyBase.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -1086898940
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
