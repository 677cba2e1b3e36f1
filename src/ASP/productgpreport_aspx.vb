' Serves the product group report page as an ASP.NET page built on CRMREPORT.Productgpreport and
' placed inside SiteMasterPage.Master. The first constructor reads a string resource and a file
' dependency list into shared fields, and every later instance reuses them. FrameworkInitialize
' builds the control tree, which registers two content templates: "head", whose script text embeds
' the client IDs of the dropdown and search controls, and "ContentPlaceHolder1", which holds the
' date range toolbar, the export and print buttons, two checkbox dropdown filters, a search box
' and a literal for report output. Each builder stores its new control in an inherited field so
' that the base class's event handlers and data code can reach it.
Imports CRMREPORT
Namespace Global.ASP
    ''' <summary>
    ''' The event handlers wired here, such as txtfromdate_TextChanged and btnrefresh_Click, and the
    ''' control fields are not declared in this class, so they come from the base class;
    ''' IRequiresSessionState makes read/write session state available to that code.
    ''' </summary>
    Public Class productgpreport_aspx
        Inherits CRMREPORT.Productgpreport
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        ''' <summary>
        ''' Shared across all instances; this flag makes the resource and dependency loading in the
        ''' constructor run only on the first construction.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Holds the page's string resource; FrameworkInitialize points each instance at it, and
        ''' the head renderer slices it by offset and length.
        ''' </summary>
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/Productgpreport.aspx"
            If Not __initialized Then
                __stringResource = MyBase.ReadStringResource()
                ' In VB an upper bound of 1 gives two elements, indexes 0 and 1, one for the page
                ' file and one for its master page.
                Dim dependencies(1) As String
                dependencies(0) = "~/Productgpreport.aspx"
                dependencies(1) = "~/SiteMasterPage.Master"
                ' Wrapping both paths ties the cached page to both files, so a change to either
                ' one invalidates it.
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
        End Sub

        ''' <summary>
        ''' CType throws if the configured profile object is not a DefaultProfile.
        ''' </summary>
        Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
            Get
                Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        ''' <summary>
        ''' CType throws if the running application instance is not global_asax.
        ''' </summary>
        Protected ReadOnly Property ApplicationInstance() As global_asax
            Get
                Return CType(Me.Context.ApplicationInstance, global_asax)
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            __ctrl.SetRenderMethodDelegate(AddressOf __RenderContent1)
        End Sub

        ''' <summary>
        ''' Writes the head markup by alternating fixed resource text with control ClientIDs.
        ''' ClientID depends on the naming containers of the master and content placeholders, so it
        ''' is read at render time, not hard-coded. The written text produces script calls of the
        ''' form setupDropdown(textbox id, "divpgroup" or "divcategory", checkbox list id,
        ''' select-all id) for the group and the category filters.
        ''' </summary>
        Private Sub __RenderContent1(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
            ' Writes a slice of the shared resource given by offset and length. The slices are
            ' contiguous: 2847 + 11577 = 14424, where the next slice starts, and 14424 + 710 =
            ' 15134, where the last one starts. Changing any offset or length without rebuilding
            ' the resource cuts or duplicates script text.
            MyBase.WriteUTF8ResourceString(__w, 2847, 11577, False)
            __w.Write(txtpgroup.ClientID)
            ' A doubled quote in a VB literal writes one quote, so this writes `", "divpgroup",
            ' "`. It closes the quoted textbox ID, adds the div ID and opens the quote for the
            ' list ID.
            __w.Write(""", ""divpgroup"", """)
            __w.Write(chkpgroup.ClientID)
            __w.Write(""", """)
            __w.Write(chkpgroupall.ClientID)
            ' Closes the group call and starts the category call on a new line with the same
            ' argument order.
            __w.Write(""");" & vbCrLf & "            setupDropdown(""")
            __w.Write(txtcategory.ClientID)
            __w.Write(""", ""divcategory"", """)
            __w.Write(chkcategory.ClientID)
            __w.Write(""", """)
            __w.Write(chkcategoryall.ClientID)
            ' The search box ID is placed between two resource slices, so the client script can
            ' find the box even though ASP.NET prefixes its ID.
            MyBase.WriteUTF8ResourceString(__w, 14424, 710, False)
            __w.Write(TXTSEARCHPARTYNAME.ClientID)
            MyBase.WriteUTF8ResourceString(__w, 15134, 7211, False)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtfromdate() As System.Web.UI.WebControls.TextBox
            Dim textBox As New System.Web.UI.WebControls.TextBox()
            txtfromdate = textBox
            textBox.TemplateControl = Me
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtfromdate"
            textBox.CssClass = "input"
            textBox.AutoPostBack = True
            RemoveHandler textBox.TextChanged, AddressOf Me.txtfromdate_TextChanged
            AddHandler textBox.TextChanged, AddressOf Me.txtfromdate_TextChanged
            Return textBox
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlcal1() As AjaxControlToolkit.CalendarExtender
            Dim calendar As New AjaxControlToolkit.CalendarExtender()
            cal1 = calendar
            calendar.TemplateControl = Me
            calendar.ApplyStyleSheetSkin(Me)
            calendar.ID = "cal1"
            calendar.TargetControlID = "txtfromdate"
            calendar.Format = "dd/MM/yyyy"
            Return calendar
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxttodate() As System.Web.UI.WebControls.TextBox
            Dim textBox As New System.Web.UI.WebControls.TextBox()
            txttodate = textBox
            textBox.TemplateControl = Me
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txttodate"
            textBox.CssClass = "input"
            textBox.AutoPostBack = True
            RemoveHandler textBox.TextChanged, AddressOf Me.txttodate_TextChanged
            AddHandler textBox.TextChanged, AddressOf Me.txttodate_TextChanged
            Return textBox
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlCalendarExtender1() As AjaxControlToolkit.CalendarExtender
            Dim calendar As New AjaxControlToolkit.CalendarExtender()
            CalendarExtender1 = calendar
            calendar.TemplateControl = Me
            calendar.ApplyStyleSheetSkin(Me)
            calendar.ID = "CalendarExtender1"
            calendar.TargetControlID = "txttodate"
            calendar.Format = "dd/MM/yyyy"
            Return calendar
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnrefresh() As System.Web.UI.WebControls.Button
            Dim button As New System.Web.UI.WebControls.Button()
            btnrefresh = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnrefresh"
            button.Text = "Refresh"
            button.CssClass = "btn btn-primary"
            RemoveHandler button.Click, AddressOf Me.btnrefresh_Click
            AddHandler button.Click, AddressOf Me.btnrefresh_Click
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnexcel() As System.Web.UI.WebControls.Button
            Dim button As New System.Web.UI.WebControls.Button()
            btnexcel = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnexcel"
            button.Text = "Excel"
            button.CssClass = "btn btn-success"
            RemoveHandler button.Click, AddressOf Me.btnexcel_Click
            AddHandler button.Click, AddressOf Me.btnexcel_Click
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnpdf() As System.Web.UI.WebControls.Button
            Dim button As New System.Web.UI.WebControls.Button()
            btnpdf = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnpdf"
            button.Text = "PDF"
            button.CssClass = "btn btn-warning"
            RemoveHandler button.Click, AddressOf Me.btnpdf_Click
            AddHandler button.Click, AddressOf Me.btnpdf_Click
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlButton1() As System.Web.UI.WebControls.Button
            Dim button As New System.Web.UI.WebControls.Button()
            Button1 = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "Button1"
            button.Text = "Print"
            button.CssClass = "btn btn-primary"
            button.OnClientClick = "printList(); return false;"
            button.Visible = True
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtpgroup() As System.Web.UI.WebControls.TextBox
            Dim textBox As New System.Web.UI.WebControls.TextBox()
            txtpgroup = textBox
            textBox.TemplateControl = Me
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtpgroup"
            textBox.CssClass = "dropdown-textbox"
            ' IAttributeAccessor.SetAttribute adds raw HTML attributes that TextBox has no
            ' property for; they render exactly as given.
            CType(textBox, System.Web.UI.IAttributeAccessor).SetAttribute("Placeholder", "Select Product Group")
            CType(textBox, System.Web.UI.IAttributeAccessor).SetAttribute("onkeyup", "filterref()")
            Return textBox
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlchkpgroupall() As System.Web.UI.WebControls.CheckBox
            Dim checkBox As New System.Web.UI.WebControls.CheckBox()
            chkpgroupall = checkBox
            checkBox.TemplateControl = Me
            checkBox.ApplyStyleSheetSkin(Me)
            checkBox.Text = "--Select All--"
            checkBox.ID = "chkpgroupall"
            Return checkBox
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlchkpgroup() As System.Web.UI.WebControls.CheckBoxList
            Dim checkBoxList As New System.Web.UI.WebControls.CheckBoxList()
            chkpgroup = checkBoxList
            checkBoxList.TemplateControl = Me
            checkBoxList.ApplyStyleSheetSkin(Me)
            checkBoxList.ID = "chkpgroup"
            Return checkBoxList
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtngroupok() As System.Web.UI.WebControls.Button
            Dim button As New System.Web.UI.WebControls.Button()
            btngroupok = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btngroupok"
            button.Text = "Ok"
            button.Width = New System.Web.UI.WebControls.Unit(100.0R, System.Web.UI.WebControls.UnitType.Pixel)
            RemoveHandler button.Click, AddressOf Me.btngroupok_Click
            AddHandler button.Click, AddressOf Me.btngroupok_Click
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlButton4() As System.Web.UI.WebControls.Button
            Dim button As New System.Web.UI.WebControls.Button()
            Button4 = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "Button4"
            button.Text = "Cancel"
            button.Width = New System.Web.UI.WebControls.Unit(100.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtcategory() As System.Web.UI.WebControls.TextBox
            Dim textBox As New System.Web.UI.WebControls.TextBox()
            txtcategory = textBox
            textBox.TemplateControl = Me
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtcategory"
            textBox.CssClass = "dropdown-textbox"
            CType(textBox, System.Web.UI.IAttributeAccessor).SetAttribute("Placeholder", "Select Product Category")
            CType(textBox, System.Web.UI.IAttributeAccessor).SetAttribute("onkeyup", "filterref()")
            Return textBox
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlchkcategoryall() As System.Web.UI.WebControls.CheckBox
            Dim checkBox As New System.Web.UI.WebControls.CheckBox()
            chkcategoryall = checkBox
            checkBox.TemplateControl = Me
            checkBox.ApplyStyleSheetSkin(Me)
            checkBox.Text = "--Select All--"
            checkBox.ID = "chkcategoryall"
            Return checkBox
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlchkcategory() As System.Web.UI.WebControls.CheckBoxList
            Dim checkBoxList As New System.Web.UI.WebControls.CheckBoxList()
            chkcategory = checkBoxList
            checkBoxList.TemplateControl = Me
            checkBoxList.ApplyStyleSheetSkin(Me)
            checkBoxList.ID = "chkcategory"
            Return checkBoxList
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtncategoryok() As System.Web.UI.WebControls.Button
            Dim button As New System.Web.UI.WebControls.Button()
            btncategoryok = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btncategoryok"
            button.Text = "Ok"
            button.Width = New System.Web.UI.WebControls.Unit(100.0R, System.Web.UI.WebControls.UnitType.Pixel)
            RemoveHandler button.Click, AddressOf Me.btngroupok_Click
            AddHandler button.Click, AddressOf Me.btngroupok_Click
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlButton6() As System.Web.UI.WebControls.Button
            Dim button As New System.Web.UI.WebControls.Button()
            Button6 = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "Button6"
            button.Text = "Cancel"
            button.Width = New System.Web.UI.WebControls.Unit(100.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTXTSEARCHPARTYNAME() As System.Web.UI.WebControls.TextBox
            Dim textBox As New System.Web.UI.WebControls.TextBox()
            TXTSEARCHPARTYNAME = textBox
            textBox.TemplateControl = Me
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "TXTSEARCHPARTYNAME"
            CType(textBox, System.Web.UI.IAttributeAccessor).SetAttribute("onkeyup", "SEARCHPARTY()")
            CType(textBox, System.Web.UI.IAttributeAccessor).SetAttribute("Placeholder", "Search Record..")
            Return textBox
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlltstock() As System.Web.UI.WebControls.Literal
            Dim literal As New System.Web.UI.WebControls.Literal()
            ltstock = literal
            literal.TemplateControl = Me
            literal.ID = "ltstock"
            literal.Mode = System.Web.UI.WebControls.LiteralMode.PassThrough
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
            CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "   <div class=""toolbar"">" & vbCrLf & vbCrLf & "    <!-- Date Range -->" & vbCrLf & "    <div class=""toolbar-group"">" & vbCrLf & "        <label>From Date</label>" & vbCrLf & "        "))
            Dim parser As System.Web.UI.Control = __ctrl
            Dim fromDateBox As System.Web.UI.WebControls.TextBox = __BuildControltxtfromdate()
            CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(fromDateBox)
            CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "        "))
            ' Each extender is added right after its target box in the same container, where its
            ' TargetControlID is looked up.
            Dim fromCalendar As AjaxControlToolkit.CalendarExtender = __BuildControlcal1()
            CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(fromCalendar)
            CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf & vbCrLf & "    <div class=""toolbar-group"">" & vbCrLf & "        <label>To Date</label>" & vbCrLf & "        "))
            Dim toDateBox As System.Web.UI.WebControls.TextBox = __BuildControltxttodate()
            CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(toDateBox)
            CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "        "))
            Dim toCalendar As AjaxControlToolkit.CalendarExtender = __BuildControlCalendarExtender1()
            CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(toCalendar)
            CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    " & vbCrLf & "    <!-- Buttons -->" & vbCrLf & "    <div class=""toolbar-buttons"">" & vbCrLf & "        "))
            Dim refreshButton As System.Web.UI.WebControls.Button = __BuildControlbtnrefresh()
            CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(refreshButton)
            CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "        "))
            Dim excelButton As System.Web.UI.WebControls.Button = __BuildControlbtnexcel()
            CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(excelButton)
            CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "        "))
            Dim pdfButton As System.Web.UI.WebControls.Button = __BuildControlbtnpdf()
            CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(pdfButton)
            CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "     " & vbCrLf & vbCrLf & "        "))
            Dim printButton As System.Web.UI.WebControls.Button = __BuildControlButton1()
            CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(printButton)
            ' Closes the toolbar and opens ledger-list, which holds the two 220-pixel dropdown
            ' filters, the search box and the output area.
            CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "    </div>" & vbCrLf & vbCrLf & "</div>" & vbCrLf & "   <div class=""ledger-list"">" & vbCrLf & "      " & vbCrLf & "           <div style=""position: relative; display: inline-block; width: 220px;"">" & vbCrLf & "    "))
            Dim groupBox As System.Web.UI.WebControls.TextBox = __BuildControltxtpgroup()
            CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(groupBox)
            ' The div ID divpgroup is the same string the head script passes to setupDropdown. The
            ' two must change together.
            CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "    <span class=""dropdown-arrow"">&#9662;</span>" & vbCrLf & vbCrLf & "    <div id=""divpgroup"" class=""dropdown-contentparty"">" & vbCrLf & "        "))
            Dim groupAllCheck As System.Web.UI.WebControls.CheckBox = __BuildControlchkpgroupall()
            CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(groupAllCheck)
            ' The checkbox list sits in a 180-pixel box that scrolls when it has many items.
            CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "        <div style=""height: 180px; overflow: auto;"">" & vbCrLf & "            "))
            Dim groupList As System.Web.UI.WebControls.CheckBoxList = __BuildControlchkpgroup()
            CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(groupList)
            CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        </div>" & vbCrLf & vbCrLf & "        <center>" & vbCrLf & "            "))
            Dim groupOkButton As System.Web.UI.WebControls.Button = __BuildControlbtngroupok()
            CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(groupOkButton)
            CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            "))
            Dim groupCancelButton As System.Web.UI.WebControls.Button = __BuildControlButton4()
            CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(groupCancelButton)
            CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        </center>" & vbCrLf & "    </div>" & vbCrLf & "</div>" & vbCrLf & "       " & vbCrLf & "           <div style=""position: relative; display: inline-block; width: 220px;"">" & vbCrLf & "    "))
            Dim categoryBox As System.Web.UI.WebControls.TextBox = __BuildControltxtcategory()
            CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(categoryBox)
            ' divcategory must likewise match the head script's category setupDropdown call.
            CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "    <span class=""dropdown-arrow"">&#9662;</span>" & vbCrLf & vbCrLf & "    <div id=""divcategory"" class=""dropdown-contentparty"">" & vbCrLf & "        "))
            Dim categoryAllCheck As System.Web.UI.WebControls.CheckBox = __BuildControlchkcategoryall()
            CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(categoryAllCheck)
            CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "        <div style=""height: 180px; overflow: auto;"">" & vbCrLf & "            "))
            Dim categoryList As System.Web.UI.WebControls.CheckBoxList = __BuildControlchkcategory()
            CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(categoryList)
            CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        </div>" & vbCrLf & vbCrLf & "        <center>" & vbCrLf & "            "))
            Dim categoryOkButton As System.Web.UI.WebControls.Button = __BuildControlbtncategoryok()
            CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(categoryOkButton)
            CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            "))
            Dim categoryCancelButton As System.Web.UI.WebControls.Button = __BuildControlButton6()
            CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(categoryCancelButton)
            CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        </center>" & vbCrLf & "    </div>" & vbCrLf & "</div>" & vbCrLf & "    " & vbCrLf & "     "))
            Dim searchBox As System.Web.UI.WebControls.TextBox = __BuildControlTXTSEARCHPARTYNAME()
            CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(searchBox)
            ' The report output sits in ledgerContainer, which scrolls at 58vh inside an outer
            ' 80vh scrolling div.
            CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <div style=""overflow-y: auto; height: 80vh;"">" & vbCrLf & vbCrLf & "<div id=""ledgerContainer"" style=""overflow-y: auto; height: 58vh;"">" & vbCrLf))
            Dim stockLiteral As System.Web.UI.WebControls.Literal = __BuildControlltstock()
            CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(stockLiteral)
            CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "       " & vbCrLf & vbCrLf & "    </div>" & vbCrLf & vbCrLf & vbCrLf & vbCrLf & "       " & vbCrLf & "    </div>" & vbCrLf & vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As productgpreport_aspx)
            __ctrl.Title = ""
            __ctrl.MasterPageFile = "~/SiteMasterPage.Master"
            Me.InitializeCulture()
            ' CompiledTemplateBuilder delays the build or render delegate until the master page
            ' instantiates that placeholder.
            MyBase.AddContentTemplate("head", New System.Web.UI.CompiledTemplateBuilder(AddressOf __BuildControlContent1))
            MyBase.AddContentTemplate("ContentPlaceHolder1", New System.Web.UI.CompiledTemplateBuilder(AddressOf __BuildControlContent2))
            ' These newlines sit outside the Content blocks and are added directly to the page.
            CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' Points this instance at the shared resource, starting at offset 0, which is where
            ' the WriteUTF8ResourceString offsets are counted from.
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            MyBase.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -936321570
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
