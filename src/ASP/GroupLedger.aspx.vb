' Builds the control tree and markup for a group ledger report page, and passes every server event
' to handlers on the base GroupLedger class. The constructor loads the page's shared string
' resource and file dependencies once for all instances. FrameworkInitialize then points the page
' at that resource, builds the tree, adds the dependencies and turns on request validation. The
' tree puts one resource literal into the "head" region and nineteen controls into
' "ContentPlaceHolder1", and __RenderContent2 writes HTML around each of those controls by its
' position in the container. The filter controls post back as soon as they change, the export and
' ledger buttons post back on click, and the two print buttons act only in the browser.
Imports CRMREPORT
Namespace Global.ASP
    ''' <summary>
    ''' IRequiresSessionState gives each request read-write session state. The fields filled below
    ''' (drpgroupledger, chkdetail and the rest) are not declared here, so they come from the base
    ''' class, whose handlers read the same instances.
    ''' </summary>
    Public Class groupledger_aspx
        Inherits Global.CRMREPORT.GroupLedger
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        ''' <summary>
        ''' Becomes True once the first constructor has filled the two shared fields below, so later
        ''' instances skip that work.
        ''' </summary>
        Private Shared __initialized As Boolean

        ''' <summary>
        ''' One string resource shared by every instance of the page. The head literal and the
        ''' script block in __RenderContent2 read from it after FrameworkInitialize sets the
        ''' pointer.
        ''' </summary>
        Private Shared __stringResource As Object

        ''' <summary>
        ''' Wrapped dependency list for the page file and its master page, built once and attached
        ''' to each instance in FrameworkInitialize.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/GroupLedger.aspx"
            ' Only the first instance runs this block; after it, each new instance reuses the
            ' shared resource and dependency list.
            If Not __initialized Then
                __stringResource = MyBase.ReadStringResource()
                ' An upper bound of 1 gives two slots, so both the page and its master page become
                ' dependencies of the page.
                Dim dependencies(1) As String
                dependencies(0) = "~/GroupLedger.aspx"
                dependencies(1) = "~/SiteMasterPage.Master"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                ' Set last, so the flag is True only after both shared fields hold values.
                __initialized = True
            End If
        End Sub

        ''' <summary>
        ''' Typed view of the current request's profile. CType throws if the configured profile is
        ''' not a DefaultProfile.
        ''' </summary>
        Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
            Get
                Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        ''' <summary>
        ''' Casts the running application object to global_asax so page code can reach its members
        ''' without a cast of its own.
        ''' </summary>
        Protected ReadOnly Property ApplicationInstance As Global.ASP.global_asax
            Get
                Return CType(Me.Context.ApplicationInstance, Global.ASP.global_asax)
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            ' Fills the "head" region with a single literal read from the page string resource.
            ' This depends on SetStringResourcePointer having run first in FrameworkInitialize.
            CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(571492, 14000, False))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As System.Web.UI.WebControls.ListItem
            ' Placeholder entry. While it is selected, SelectedValue returns "blank" rather than
            ' an empty string.
            Return New System.Web.UI.WebControls.ListItem() With {.Text = "-- Select Group Type --", .Value = "blank"}
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As System.Web.UI.WebControls.ListItem
            ' The value "Refparty" differs in casing from the shown text "RefParty". Code that
            ' compares SelectedValue must use the value's casing, not the text's.
            Return New System.Web.UI.WebControls.ListItem() With {.Text = "RefParty", .Value = "Refparty"}
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As System.Web.UI.WebControls.ListItem
            Return New System.Web.UI.WebControls.ListItem() With {.Text = "Salesman", .Value = "Salesman"}
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As System.Web.UI.WebControls.ListItemCollection)
            ' Entries are added in display order, so index 0 is the placeholder, 1 is RefParty and
            ' 2 is Salesman.
            Dim blankItem As System.Web.UI.WebControls.ListItem = __BuildControl__control3()
            __ctrl.Add(blankItem)
            Dim refPartyItem As System.Web.UI.WebControls.ListItem = __BuildControl__control4()
            __ctrl.Add(refPartyItem)
            Dim salesmanItem As System.Web.UI.WebControls.ListItem = __BuildControl__control5()
            __ctrl.Add(salesmanItem)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldrpgroupledger() As System.Web.UI.WebControls.DropDownList
            Dim ctrl As New System.Web.UI.WebControls.DropDownList()
            ' The field is assigned before the control is configured, so the base class and this
            ' builder hold the same instance.
            Me.drpgroupledger = ctrl
            ctrl.TemplateControl = Me
            ' The skin is applied before the properties below are set, so any value set afterwards
            ' overrides the skin's value.
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "drpgroupledger"
            ' Each change of selection submits the form at once and raises SelectedIndexChanged on
            ' the server, where the base handler runs.
            ctrl.AutoPostBack = True
            ' Written out as-is as the style attribute of the rendered select element.
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "padding: 10px 15px; font-size: 16px; border: 2px solid #007bff; border-radius: 8px; background: #f8f9fa; color: #333; min-width: 220px; cursor: pointer; outline: none; box-shadow: 0 2px 6px rgba(0,0,0,0.15);")
            __BuildControl__control2(ctrl.Items)
            ' Removing first keeps the handler attached exactly once. On this new control the
            ' removal finds nothing to remove.
            RemoveHandler ctrl.SelectedIndexChanged, AddressOf MyBase.drpgroupledger_SelectedIndexChanged
            AddHandler ctrl.SelectedIndexChanged, AddressOf MyBase.drpgroupledger_SelectedIndexChanged
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlchkdetail() As System.Web.UI.WebControls.CheckBox
            Dim ctrl As New System.Web.UI.WebControls.CheckBox()
            Me.chkdetail = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkdetail"
            ctrl.Text = "Detail"
            ' Toggling the box posts back at once and raises CheckedChanged, which the base class
            ' handles.
            ctrl.AutoPostBack = True
            RemoveHandler ctrl.CheckedChanged, AddressOf MyBase.chkdetail_CheckedChanged
            AddHandler ctrl.CheckedChanged, AddressOf MyBase.chkdetail_CheckedChanged
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlchkpdetail() As System.Web.UI.WebControls.CheckBox
            ' This box has no Text of its own. Its caption "Product Detail" comes from the span
            ' written after it in __RenderContent2, and the next two boxes get "Tax / Expense" and
            ' "Summary" the same way.
            Dim ctrl As New System.Web.UI.WebControls.CheckBox()
            Me.chkpdetail = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkpdetail"
            ctrl.AutoPostBack = True
            RemoveHandler ctrl.CheckedChanged, AddressOf MyBase.chkpdetail_CheckedChanged
            AddHandler ctrl.CheckedChanged, AddressOf MyBase.chkpdetail_CheckedChanged
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlchkexp() As System.Web.UI.WebControls.CheckBox
            Dim ctrl As New System.Web.UI.WebControls.CheckBox()
            Me.chkexp = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkexp"
            ctrl.AutoPostBack = True
            RemoveHandler ctrl.CheckedChanged, AddressOf MyBase.chkexp_CheckedChanged
            AddHandler ctrl.CheckedChanged, AddressOf MyBase.chkexp_CheckedChanged
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlchkviewsummary() As System.Web.UI.WebControls.CheckBox
            Dim ctrl As New System.Web.UI.WebControls.CheckBox()
            Me.chkviewsummary = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkviewsummary"
            ctrl.AutoPostBack = True
            RemoveHandler ctrl.CheckedChanged, AddressOf MyBase.chkviewsummary_CheckedChanged
            AddHandler ctrl.CheckedChanged, AddressOf MyBase.chkviewsummary_CheckedChanged
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtfromdate() As System.Web.UI.WebControls.TextBox
            Dim ctrl As New System.Web.UI.WebControls.TextBox()
            Me.txtfromdate = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtfromdate"
            ctrl.CssClass = "input"
            ' When the text has changed, TextChanged is raised on the postback that AutoPostBack
            ' triggers, and the base txtfromdate_TextChanged runs.
            ctrl.AutoPostBack = True
            RemoveHandler ctrl.TextChanged, AddressOf MyBase.txtfromdate_TextChanged
            AddHandler ctrl.TextChanged, AddressOf MyBase.txtfromdate_TextChanged
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlcal1() As Global.AjaxControlToolkit.CalendarExtender
            Dim ctrl As New Global.AjaxControlToolkit.CalendarExtender()
            Me.cal1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "cal1"
            ' TargetControlID must equal the ID set on the from-date box. Renaming either one
            ' breaks the link between the calendar and the box.
            CType(ctrl, System.Web.UI.ExtenderControl).TargetControlID = "txtfromdate"
            ' A picked date is written into the box as a two-digit day, a two-digit month and a
            ' four-digit year, separated by slashes.
            ctrl.Format = "dd/MM/yyyy"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxttodate() As System.Web.UI.WebControls.TextBox
            Dim ctrl As New System.Web.UI.WebControls.TextBox()
            Me.txttodate = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txttodate"
            ctrl.CssClass = "input"
            ctrl.AutoPostBack = True
            RemoveHandler ctrl.TextChanged, AddressOf MyBase.txttodate_TextChanged
            AddHandler ctrl.TextChanged, AddressOf MyBase.txttodate_TextChanged
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlCalendarExtender1() As Global.AjaxControlToolkit.CalendarExtender
            Dim ctrl As New Global.AjaxControlToolkit.CalendarExtender()
            Me.CalendarExtender1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "CalendarExtender1"
            ' Bound to txttodate by ID, with the same day/month/year pattern as the from-date
            ' calendar.
            CType(ctrl, System.Web.UI.ExtenderControl).TargetControlID = "txttodate"
            ctrl.Format = "dd/MM/yyyy"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnexcel() As System.Web.UI.WebControls.Button
            Dim ctrl As New System.Web.UI.WebControls.Button()
            Me.btnexcel = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnexcel"
            ctrl.Text = "Excel"
            ctrl.CssClass = "btn btn-success"
            ' A plain submit button: clicking it posts back and runs the base btnexcel_Click.
            ' btnpdf below follows the same pattern.
            RemoveHandler ctrl.Click, AddressOf MyBase.btnexcel_Click
            AddHandler ctrl.Click, AddressOf MyBase.btnexcel_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnpdf() As System.Web.UI.WebControls.Button
            Dim ctrl As New System.Web.UI.WebControls.Button()
            Me.btnpdf = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnpdf"
            ctrl.Text = "PDF"
            ctrl.CssClass = "btn btn-warning"
            RemoveHandler ctrl.Click, AddressOf MyBase.btnpdf_Click
            AddHandler ctrl.Click, AddressOf MyBase.btnpdf_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnPrintLedger() As System.Web.UI.WebControls.Button
            Dim ctrl As New System.Web.UI.WebControls.Button()
            Me.btnPrintLedger = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnPrintLedger"
            ctrl.Text = "Print Ledger"
            ctrl.CssClass = "btn btn-primary"
            ' "return false" cancels the browser's form submit, so a click only calls printLedger
            ' in page script. No server Click handler is attached to this button.
            ctrl.OnClientClick = "printLedger(); return false;"
            ' An invisible control renders no markup at all, so slot 11 in __RenderContent2 writes
            ' nothing until Visible is set to True.
            ctrl.Visible = False
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlButton1() As System.Web.UI.WebControls.Button
            Dim ctrl As New System.Web.UI.WebControls.Button()
            Me.Button1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Button1"
            ctrl.Text = "Print"
            ctrl.CssClass = "btn btn-primary"
            ' Same client-only pattern, calling printList, but this button starts visible.
            ctrl.OnClientClick = "printList(); return false;"
            ctrl.Visible = True
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlltTable() As System.Web.UI.WebControls.Literal
            Dim ctrl As New System.Web.UI.WebControls.Literal()
            Me.ltTable = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "ltTable"
            ' PassThrough writes Text without encoding, so HTML set on it appears as markup inside
            ' the scrollable ledgerlist div.
            ctrl.Mode = System.Web.UI.WebControls.LiteralMode.PassThrough
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlshowledger() As System.Web.UI.WebControls.Button
            Dim ctrl As New System.Web.UI.WebControls.Button()
            Me.showledger = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "showledger"
            ctrl.Text = "ShowLedger"
            ' Rendered with the hidebutton class. The script written in __RenderContent2 refers to
            ' this button by its UniqueID, and its postback runs the base showledger_Click.
            ctrl.CssClass = "hidebutton"
            RemoveHandler ctrl.Click, AddressOf MyBase.showledger_Click
            AddHandler ctrl.Click, AddressOf MyBase.showledger_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnCloseLedger() As System.Web.UI.WebControls.Button
            Dim ctrl As New System.Web.UI.WebControls.Button()
            Me.btnCloseLedger = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnCloseLedger"
            ctrl.CssClass = "close-btn1"
            ' The caption is a single cross character. Clicking posts back to
            ' btnCloseLedger_Click, and the button is rendered as the first element of the LEDGER
            ' popup.
            ctrl.Text = "✖"
            RemoveHandler ctrl.Click, AddressOf MyBase.btnCloseLedger_Click
            AddHandler ctrl.Click, AddressOf MyBase.btnCloseLedger_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblpartyname() As System.Web.UI.WebControls.Label
            Dim ctrl As New System.Web.UI.WebControls.Label()
            ' Rendered inside the popup heading, right after the words "Ledger :".
            Me.lblpartyname = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblpartyname"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblrange() As System.Web.UI.WebControls.Label
            Dim ctrl As New System.Web.UI.WebControls.Label()
            ' Rendered under the popup heading and above ledgerData.
            Me.lblrange = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblrange"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlledgerData() As System.Web.UI.WebControls.Literal
            Dim ctrl As New System.Web.UI.WebControls.Literal()
            Me.ledgerData = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "ledgerData"
            ' Also PassThrough, so its Text is written unencoded inside ledgerContainer, after
            ' lblrange.
            ctrl.Mode = System.Web.UI.WebControls.LiteralMode.PassThrough
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
            ' Order matters. __RenderContent2 fetches these controls by index 0 to 18 in exactly
            ' this sequence, so adding, removing or moving one entry shifts every later index and
            ' puts the wrong control into each slot.
            Dim groupLedgerList As System.Web.UI.WebControls.DropDownList = __BuildControldrpgroupledger()
            CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(groupLedgerList)
            Dim detailCheck As System.Web.UI.WebControls.CheckBox = __BuildControlchkdetail()
            CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(detailCheck)
            Dim productDetailCheck As System.Web.UI.WebControls.CheckBox = __BuildControlchkpdetail()
            CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(productDetailCheck)
            Dim expenseCheck As System.Web.UI.WebControls.CheckBox = __BuildControlchkexp()
            CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(expenseCheck)
            Dim summaryCheck As System.Web.UI.WebControls.CheckBox = __BuildControlchkviewsummary()
            CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(summaryCheck)
            Dim fromDateBox As System.Web.UI.WebControls.TextBox = __BuildControltxtfromdate()
            CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(fromDateBox)
            Dim fromCalendar As Global.AjaxControlToolkit.CalendarExtender = __BuildControlcal1()
            CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(fromCalendar)
            Dim toDateBox As System.Web.UI.WebControls.TextBox = __BuildControltxttodate()
            CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(toDateBox)
            Dim toCalendar As Global.AjaxControlToolkit.CalendarExtender = __BuildControlCalendarExtender1()
            CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(toCalendar)
            Dim excelButton As System.Web.UI.WebControls.Button = __BuildControlbtnexcel()
            CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(excelButton)
            Dim pdfButton As System.Web.UI.WebControls.Button = __BuildControlbtnpdf()
            CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(pdfButton)
            Dim printLedgerButton As System.Web.UI.WebControls.Button = __BuildControlbtnPrintLedger()
            CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(printLedgerButton)
            Dim printButton As System.Web.UI.WebControls.Button = __BuildControlButton1()
            CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(printButton)
            Dim tableLiteral As System.Web.UI.WebControls.Literal = __BuildControlltTable()
            CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(tableLiteral)
            Dim showLedgerButton As System.Web.UI.WebControls.Button = __BuildControlshowledger()
            CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(showLedgerButton)
            Dim closeLedgerButton As System.Web.UI.WebControls.Button = __BuildControlbtnCloseLedger()
            CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(closeLedgerButton)
            Dim partyNameLabel As System.Web.UI.WebControls.Label = __BuildControllblpartyname()
            CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(partyNameLabel)
            Dim rangeLabel As System.Web.UI.WebControls.Label = __BuildControllblrange()
            CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(rangeLabel)
            Dim ledgerLiteral As System.Web.UI.WebControls.Literal = __BuildControlledgerData()
            CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(ledgerLiteral)
            ' Replaces the container's default rendering with __RenderContent2. That method writes
            ' the surrounding HTML itself and renders a child only where it asks for it by index.
            __ctrl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf __RenderContent2))
        End Sub

        ''' <summary>
        ''' Writes, in order, a toggle bar with the drop-down and four labelled check boxes, a
        ''' toolbar with two date groups and four buttons, the ledger list, a script block, and the
        ''' LEDGER popup. parameterContainer is the control that __BuildControlContent2 filled.
        ''' </summary>
        Private Sub __RenderContent2(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
            __w.Write(vbCrLf & "    " & vbCrLf & "    <div class=""toggle-bar"">" & vbCrLf & "        <label style=""font-size: 18px; font-weight: bold; color: #333; margin-right: 12px;"">" & vbCrLf & "            Select Group Type :" & vbCrLf & "        </label>" & vbCrLf & vbCrLf & "        ")
            ' Index 0 is drpgroupledger, placed after the "Select Group Type :" label. Indices 1
            ' to 4 are the check boxes, each wrapped in a toggle-item label.
            parameterContainer.Controls(0).RenderControl(__w)
            __w.Write(vbCrLf & vbCrLf & vbCrLf & "        <label class=""toggle-item"">" & vbCrLf & "            ")
            parameterContainer.Controls(1).RenderControl(__w)
            __w.Write(vbCrLf & "            " & vbCrLf & "        </label>" & vbCrLf & vbCrLf & "        <label class=""toggle-item"">" & vbCrLf & "            ")
            parameterContainer.Controls(2).RenderControl(__w)
            __w.Write(vbCrLf & "            <span>Product Detail</span>" & vbCrLf & "        </label>" & vbCrLf & vbCrLf & "        <label class=""toggle-item"">" & vbCrLf & "            ")
            parameterContainer.Controls(3).RenderControl(__w)
            __w.Write(vbCrLf & "            <span>Tax / Expense</span>" & vbCrLf & "        </label>" & vbCrLf & vbCrLf & "        <label class=""toggle-item"">" & vbCrLf & "            ")
            parameterContainer.Controls(4).RenderControl(__w)
            __w.Write(vbCrLf & "            <span>Summary</span>" & vbCrLf & "        </label>" & vbCrLf & vbCrLf & "    </div>" & vbCrLf & vbCrLf & vbCrLf & "    " & vbCrLf & vbCrLf & vbCrLf & "    <div class=""toolbar"">" & vbCrLf & vbCrLf & "        <!-- Date Range -->" & vbCrLf & "        <div class=""toolbar-group"">" & vbCrLf & "            <label>From Date</label>" & vbCrLf & "            ")
            ' Indices 5 and 6 are the from-date box and its calendar. Indices 7 and 8 are the
            ' to-date pair, and each pair gets its own toolbar group.
            parameterContainer.Controls(5).RenderControl(__w)
            __w.Write(vbCrLf & vbCrLf & "            ")
            parameterContainer.Controls(6).RenderControl(__w)
            __w.Write(vbCrLf & "        </div>" & vbCrLf & vbCrLf & "        <div class=""toolbar-group"">" & vbCrLf & "            <label>To Date</label>" & vbCrLf & "            ")
            parameterContainer.Controls(7).RenderControl(__w)
            __w.Write(vbCrLf & vbCrLf & "            ")
            parameterContainer.Controls(8).RenderControl(__w)
            __w.Write(vbCrLf & "        </div>" & vbCrLf & vbCrLf & "        <!-- Buttons -->" & vbCrLf & "        <div class=""toolbar-buttons"">" & vbCrLf & vbCrLf & vbCrLf & "            ")
            ' Indices 9 to 12 are the Excel, PDF, Print Ledger and Print buttons, in that order,
            ' inside toolbar-buttons.
            parameterContainer.Controls(9).RenderControl(__w)
            __w.Write(vbCrLf & vbCrLf & "            ")
            parameterContainer.Controls(10).RenderControl(__w)
            __w.Write(vbCrLf & vbCrLf & vbCrLf & "            ")
            parameterContainer.Controls(11).RenderControl(__w)
            __w.Write(vbCrLf & vbCrLf & "            ")
            parameterContainer.Controls(12).RenderControl(__w)
            __w.Write(vbCrLf & vbCrLf & "        </div>" & vbCrLf & vbCrLf & "    </div>" & vbCrLf & vbCrLf & vbCrLf & "    <div class=""ledger-list"">" & vbCrLf & "        " & vbCrLf & vbCrLf & "        " & vbCrLf & vbCrLf & vbCrLf & "        <div id=""ledgerlist"" style=""overflow-y: auto; max-height: 60vh;"">" & vbCrLf & "            ")
            ' Index 13 is ltTable, inside a div whose height is capped at 60% of the viewport and
            ' which scrolls vertically beyond that.
            parameterContainer.Controls(13).RenderControl(__w)
            __w.Write(vbCrLf & "        </div>" & vbCrLf & vbCrLf & "        ")
            ' Index 14 is the showledger button, written just before the script block that refers
            ' to it.
            parameterContainer.Controls(14).RenderControl(__w)
            ' Writes a block from the string resource, then the showledger UniqueID. The next
            ' write begins with a closing quote and ", rowId", so the ID ends up as a quoted
            ' script argument that matches the name the server uses for postbacks.
            MyBase.WriteUTF8ResourceString(__w, 585492, 4713, False)
            __w.Write(Me.showledger.UniqueID)
            __w.Write(""", rowId);" & vbCrLf & "        }" & vbCrLf & vbCrLf & vbCrLf & vbCrLf & "    </script>" & vbCrLf & vbCrLf & "    <div id=""LEDGER"" class=""ledger-popup"">" & vbCrLf & "        <div class=""ledger-popup-content"">" & vbCrLf & "            ")
            ' Index 15 is btnCloseLedger, placed at the top of the popup content.
            parameterContainer.Controls(15).RenderControl(__w)
            __w.Write(vbCrLf & "            <div id=""ledgerContainer"">" & vbCrLf & "                <h3>" & vbCrLf & "                    Ledger :" & vbCrLf & "                    ")
            ' Index 16 is lblpartyname inside the h3. Indices 17 and 18 (lblrange and ledgerData)
            ' follow it in ledgerContainer.
            parameterContainer.Controls(16).RenderControl(__w)
            __w.Write(vbCrLf & vbCrLf & vbCrLf & "                </h3>" & vbCrLf & "                ")
            parameterContainer.Controls(17).RenderControl(__w)
            __w.Write(vbCrLf & "                ")
            parameterContainer.Controls(18).RenderControl(__w)
            __w.Write(vbCrLf & "            </div>" & vbCrLf & "            " & vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & vbCrLf)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As groupledger_aspx)
            __ctrl.Title = "Contoso Credit-Group Ledger"
            ' The master page must be set no later than PreInit. Assigning it while the tree is
            ' built meets that.
            __ctrl.MasterPageFile = "~/SiteMasterPage.Master"
            __ctrl.EnableEventValidation = False
            ' The culture hook runs during tree building, before either content template is
            ' registered.
            Me.InitializeCulture()
            ' The keys "head" and "ContentPlaceHolder1" are matched against placeholder IDs in the
            ' master page, and a key with no matching placeholder raises an error when the master
            ' is applied.
            MyBase.AddContentTemplate("head", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("ContentPlaceHolder1", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent2)))
            ' A line break is the only direct child of the page. Everything visible comes from the
            ' two content templates.
            CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' The pointer must be set before __BuildControlTree and before rendering, because the
            ' head literal and the script block both read from this resource.
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            ' Attaches the page and master dependencies that the first constructor built.
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' Turns on validation of Form, QueryString and Cookies. Each collection is checked
            ' when it is first read, and a value that fails raises HttpRequestValidationException
            ' at that point.
            MyBase.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' Returns a fixed value, so every instance of this page type reports the same hash.
            Return 157890596
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            ' The base class runs the whole page lifecycle: tree building through
            ' FrameworkInitialize, postback events handled in GroupLedger, and rendering through
            ' __RenderContent2.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
