' Builds and renders the server control tree of a party ledger page. The page has a toolbar with a
' date range, view options and actions, a filterable party list, a single-party ledger view, and a
' partial-postback panel of WhatsApp and PDF dialogs. FrameworkInitialize drives everything: it
' points the page at the shared string resource, then __BuildControlTree registers two content
' templates for the master page. Those templates call one builder per control; most builders store
' the new control in the inherited field of the same name, apply the theme skin, set properties
' and attach handlers from NewLedger. __RenderContent2 then writes both subtrees by child index
' and emits a script block that receives client IDs.
Imports CRMREPORT
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace Global.ASP

    Public Class newledger_aspx
        Inherits Global.CRMREPORT.NewLedger
        Implements System.Web.SessionState.IRequiresSessionState, IHttpHandler

        ''' <summary>
        ''' Set by the first instance's constructor so the resource and dependency reads below run
        ''' once per application domain, not once per request.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Holds the page's string resource; every CreateResourceBasedLiteralControl and
        ''' WriteUTF8ResourceString call reads slices of it, so it must be set before the tree is
        ''' built.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Wrapped list of the page and master files, filled once and then added to every instance
        ''' in FrameworkInitialize.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            ' Set on every instance, before the one-time block, so path resolution works even when
            ' the shared fields are already filled.
            MyBase.AppRelativeVirtualPath = "~/NewLedger.aspx"
            ' The check and the assignment at the end are not locked, so two first requests racing
            ' here can both run the block; each run stores equivalent values.
            If Not __initialized Then
                __stringResource = MyBase.ReadStringResource()
                ' A VB bound of 1 gives two slots, indexes 0 and 1, one for the page file and one
                ' for its master.
                Dim dependencies(1) As String
                dependencies(0) = "~/NewLedger.aspx"
                dependencies(1) = "~/SiteMasterPage.Master"
                ' Registering both files means a change to either the page markup or the master
                ' makes ASP.NET discard this page type and load it again.
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
        End Sub

        ''' <summary>
        ''' Typed view of the request's profile; CType throws InvalidCastException if the profile
        ''' object is not a DefaultProfile.
        ''' </summary>
        Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
            Get
                Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        ''' <summary>
        ''' Typed view of the running application object; CType throws if the application instance
        ''' is not of type global_asax.
        ''' </summary>
        Protected ReadOnly Property ApplicationInstance() As global_asax
            Get
                Return CType(Me.Context.ApplicationInstance, global_asax)
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            ' Fills the master's "head" placeholder with a single static literal taken from the
            ' string resource; no server controls are created there.
            CType(__ctrl, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(73543, 18283, True))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtfromdate() As TextBox
            Dim ctrl As New TextBox()
            Me.txtfromdate = ctrl
            ' The skin is applied first, so every property set after this line overrides the
            ' skin's value for that property.
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtfromdate"
            ctrl.CssClass = "nl-input"
            ' AutoPostBack makes an edit to the start date post the form at once, raising
            ' TextChanged on the server instead of waiting for another button.
            ctrl.AutoPostBack = True
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            ' On a freshly created box there is nothing to detach; the Remove and Add pair leaves
            ' exactly one subscription of txtfromdate_TextChanged.
            RemoveHandler ctrl.TextChanged, AddressOf Me.txtfromdate_TextChanged
            AddHandler ctrl.TextChanged, AddressOf Me.txtfromdate_TextChanged
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlcalFrom() As AjaxControlToolkit.CalendarExtender
            Dim ctrl As New AjaxControlToolkit.CalendarExtender()
            Me.calFrom = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "calFrom"
            ' TargetControlID is resolved by the server ID "txtfromdate" within the same naming
            ' container, so renaming the text box requires changing this string too.
            ctrl.TargetControlID = "txtfromdate"
            ' The picker writes day first, then month, then a four-digit year, with two digits
            ' each for day and month; any server-side date parsing of txtfromdate must accept that
            ' order.
            ctrl.Format = "dd/MM/yyyy"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxttodate() As TextBox
            Dim ctrl As New TextBox()
            Me.txttodate = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txttodate"
            ctrl.CssClass = "nl-input"
            ' Mirrors the start-date box: changing the end date posts back at once to
            ' txttodate_TextChanged.
            ctrl.AutoPostBack = True
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            RemoveHandler ctrl.TextChanged, AddressOf Me.txttodate_TextChanged
            AddHandler ctrl.TextChanged, AddressOf Me.txttodate_TextChanged
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlcalTo() As AjaxControlToolkit.CalendarExtender
            Dim ctrl As New AjaxControlToolkit.CalendarExtender()
            Me.calTo = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "calTo"
            ' Bound to the end-date box by its server ID, with the same day-first format as
            ' calFrom.
            ctrl.TargetControlID = "txttodate"
            ctrl.Format = "dd/MM/yyyy"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As ListItem
            ' Index 0 of the amount view list and the only item marked Selected, so "net" is the
            ' value on first load.
            Return New ListItem() With {.Value = "net", .Selected = True, .Text = "Net"}
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As ListItem
            Return New ListItem() With {.Value = "both", .Text = "Bill + Freight"}
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As ListItem
            Return New ListItem() With {.Value = "freight", .Text = "Freight only"}
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As ListItemCollection)
            ' Items are added in display order Net, Bill + Freight, Freight only; their values
            ' "net", "both" and "freight" are what SelectedValue returns on the server.
            Dim netItem As ListItem = Me.__BuildControl__control3()
            __ctrl.Add(netItem)
            Dim bothItem As ListItem = Me.__BuildControl__control4()
            __ctrl.Add(bothItem)
            Dim freightItem As ListItem = Me.__BuildControl__control5()
            __ctrl.Add(freightItem)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlrblAmountView() As RadioButtonList
            Dim ctrl As New RadioButtonList()
            Me.rblAmountView = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "rblAmountView"
            ctrl.CssClass = "nl-seg"
            ' Flow layout with horizontal direction renders the radio buttons inline in spans
            ' rather than in a table.
            ctrl.RepeatLayout = RepeatLayout.Flow
            ctrl.RepeatDirection = RepeatDirection.Horizontal
            ctrl.AutoPostBack = True
            Me.__BuildControl__control2(ctrl.Items)
            ' The radio list and the three option check boxes below all share ViewOption_Changed,
            ' so that handler must read every option's current state, not just the control that
            ' raised the event.
            RemoveHandler ctrl.SelectedIndexChanged, AddressOf Me.ViewOption_Changed
            AddHandler ctrl.SelectedIndexChanged, AddressOf Me.ViewOption_Changed
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkProducts() As CheckBox
            Dim ctrl As New CheckBox()
            Me.chkProducts = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkProducts"
            ctrl.CssClass = "nl-chip"
            ctrl.Text = "Products"
            ' Each tick or untick posts back immediately and lands in ViewOption_Changed alongside
            ' the amount view list.
            ctrl.AutoPostBack = True
            RemoveHandler ctrl.CheckedChanged, AddressOf Me.ViewOption_Changed
            AddHandler ctrl.CheckedChanged, AddressOf Me.ViewOption_Changed
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkExpenses() As CheckBox
            Dim ctrl As New CheckBox()
            Me.chkExpenses = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkExpenses"
            ctrl.CssClass = "nl-chip"
            ctrl.Text = "Tax / Expense"
            ctrl.AutoPostBack = True
            RemoveHandler ctrl.CheckedChanged, AddressOf Me.ViewOption_Changed
            AddHandler ctrl.CheckedChanged, AddressOf Me.ViewOption_Changed
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkSummary() As CheckBox
            Dim ctrl As New CheckBox()
            Me.chkSummary = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkSummary"
            ctrl.CssClass = "nl-chip"
            ctrl.Text = "Summary"
            ctrl.AutoPostBack = True
            RemoveHandler ctrl.CheckedChanged, AddressOf Me.ViewOption_Changed
            AddHandler ctrl.CheckedChanged, AddressOf Me.ViewOption_Changed
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnOpenWhatsApp() As Button
            Dim ctrl As New Button()
            Me.btnOpenWhatsApp = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnOpenWhatsApp"
            ctrl.Text = "WhatsApp"
            ctrl.CssClass = "nl-btn nl-btn-wa"
            ' The button starts disabled; when enabled, its click runs NL.openWhatsApp and the
            ' trailing "return false" cancels the postback, which is why no server Click handler
            ' is attached.
            ctrl.Enabled = False
            ctrl.OnClientClick = "NL.openWhatsApp(); return false;"
            ctrl.ToolTip = "Send a reminder with the ledger PDF"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnMultiPdf() As Button
            Dim ctrl As New Button()
            Me.btnMultiPdf = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnMultiPdf"
            ctrl.Text = "Multi PDF"
            ctrl.CssClass = "nl-btn nl-btn-ghost"
            ' Client-only like the WhatsApp button: NL.openPdf runs and "return false" stops the
            ' form submit, so the server never sees this click.
            ctrl.OnClientClick = "NL.openPdf(); return false;"
            ctrl.ToolTip = "Save ledger PDFs of the ticked parties"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnExcel() As Button
            Dim ctrl As New Button()
            Me.btnExcel = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnExcel"
            ctrl.Text = "Excel"
            ctrl.CssClass = "nl-btn nl-btn-ghost"
            ' A normal submit button with no OnClientClick, so it posts the whole form to
            ' btnExcel_Click; it sits in nlRoot, outside the updPopups panel.
            RemoveHandler ctrl.Click, AddressOf Me.btnExcel_Click
            AddHandler ctrl.Click, AddressOf Me.btnExcel_Click
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnRefresh() As Button
            Dim ctrl As New Button()
            Me.btnRefresh = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnRefresh"
            ctrl.Text = "Refresh"
            ctrl.CssClass = "nl-btn nl-btn-ghost"
            ' Posts back to btnRefresh_Click; the tooltip is the only text telling the user what
            ' the refresh does.
            ctrl.ToolTip = "Read the balances again from the books"
            RemoveHandler ctrl.Click, AddressOf Me.btnRefresh_Click
            AddHandler ctrl.Click, AddressOf Me.btnRefresh_Click
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllitMessage() As Literal
            Dim ctrl As New Literal()
            Me.litMessage = ctrl
            ctrl.ID = "litMessage"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlpnlMessage() As Panel
            Dim ctrl As New Panel()
            Me.pnlMessage = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "pnlMessage"
            ctrl.CssClass = "nl-alert"
            ' Hidden by default and with view state off, a message shown on one request reverts to
            ' hidden on the next postback unless the server makes it visible again.
            ctrl.Visible = False
            ctrl.EnableViewState = False
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            ' The whitespace literals around litMessage keep the rendered markup indented; they
            ' have no effect on behaviour.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            Dim messageLiteral As Literal = Me.__BuildControllitMessage()
            parser.AddParsedSubObject(messageLiteral)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkrefparty() As CheckBoxList
            Dim ctrl As New CheckBoxList()
            Me.chkrefparty = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkrefparty"
            ' UnorderedList layout renders the options as ul and li elements; no items are added
            ' here, so the list is empty in markup.
            ctrl.RepeatLayout = RepeatLayout.UnorderedList
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnApplyRefParty() As Button
            Dim ctrl As New Button()
            Me.btnApplyRefParty = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnApplyRefParty"
            ctrl.Text = "Apply"
            ctrl.CssClass = "nl-btn nl-btn-primary"
            ' This and the other filter Apply buttons share FilterApply_Click, so the handler
            ' reads every filter list rather than only the one whose button was pressed.
            RemoveHandler ctrl.Click, AddressOf Me.FilterApply_Click
            AddHandler ctrl.Click, AddressOf Me.FilterApply_Click
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlphRefParty() As PlaceHolder
            ' The placeholder wraps the whole reference-party filter block, markup included, so
            ' setting its Visible to False removes the opening markup, the list and the Apply
            ' button together.
            Dim ctrl As New PlaceHolder()
            Me.phRefParty = ctrl
            ctrl.ID = "phRefParty"
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(91826, 500, True))
            Dim refPartyList As CheckBoxList = Me.__BuildControlchkrefparty()
            parser.AddParsedSubObject(refPartyList)
            ' Closes the list container and opens the footer; the Cancel control is a plain HTML
            ' button of type "button" carrying data-filter-cancel, so it never posts back.
            parser.AddParsedSubObject(New LiteralControl("</div>" & vbCrLf & "                            <div class=""nl-filter-foot"">" & vbCrLf & "                                <button type=""button"" class=""nl-btn nl-btn-ghost"" data-filter-cancel>Cancel</button>" & vbCrLf & "                                "))
            Dim applyButton As Button = Me.__BuildControlbtnApplyRefParty()
            parser.AddParsedSubObject(applyButton)
            ' Closes the footer and the two enclosing divs opened by the resource literal above;
            ' the open and close markup must stay balanced across these literals.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </div>" & vbCrLf & "                        </div>" & vbCrLf & "                    </div>" & vbCrLf & "                "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchksalesman() As CheckBoxList
            Dim ctrl As New CheckBoxList()
            Me.chksalesman = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chksalesman"
            ctrl.RepeatLayout = RepeatLayout.UnorderedList
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnApplySalesman() As Button
            Dim ctrl As New Button()
            Me.btnApplySalesman = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnApplySalesman"
            ctrl.Text = "Apply"
            ctrl.CssClass = "nl-btn nl-btn-primary"
            ' Same shared handler as the other Apply buttons.
            RemoveHandler ctrl.Click, AddressOf Me.FilterApply_Click
            AddHandler ctrl.Click, AddressOf Me.FilterApply_Click
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlphSalesman() As PlaceHolder
            ' Wraps the salesman filter so it can be hidden as a single unit, like phRefParty.
            Dim ctrl As New PlaceHolder()
            Me.phSalesman = ctrl
            ctrl.ID = "phSalesman"
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(92326, 496, True))
            Dim salesmanList As CheckBoxList = Me.__BuildControlchksalesman()
            parser.AddParsedSubObject(salesmanList)
            parser.AddParsedSubObject(New LiteralControl("</div>" & vbCrLf & "                            <div class=""nl-filter-foot"">" & vbCrLf & "                                <button type=""button"" class=""nl-btn nl-btn-ghost"" data-filter-cancel>Cancel</button>" & vbCrLf & "                                "))
            Dim applyButton As Button = Me.__BuildControlbtnApplySalesman()
            parser.AddParsedSubObject(applyButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </div>" & vbCrLf & "                        </div>" & vbCrLf & "                    </div>" & vbCrLf & "                "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkparty() As CheckBoxList
            Dim ctrl As New CheckBoxList()
            Me.chkparty = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkparty"
            ' Unlike the reference-party and salesman filters, the party, city, area, state and
            ' group lists sit directly in nlRoot with no placeholder, so they cannot be hidden as
            ' one unit.
            ctrl.RepeatLayout = RepeatLayout.UnorderedList
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnApplyParty() As Button
            Dim ctrl As New Button()
            Me.btnApplyParty = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnApplyParty"
            ctrl.Text = "Apply"
            ctrl.CssClass = "nl-btn nl-btn-primary"
            ' Same shared FilterApply_Click handler as the other filter buttons.
            RemoveHandler ctrl.Click, AddressOf Me.FilterApply_Click
            AddHandler ctrl.Click, AddressOf Me.FilterApply_Click
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkcity() As CheckBoxList
            Dim ctrl As New CheckBoxList()
            Me.chkcity = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkcity"
            ctrl.RepeatLayout = RepeatLayout.UnorderedList
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnApplyCity() As Button
            Dim ctrl As New Button()
            Me.btnApplyCity = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnApplyCity"
            ctrl.Text = "Apply"
            ctrl.CssClass = "nl-btn nl-btn-primary"
            RemoveHandler ctrl.Click, AddressOf Me.FilterApply_Click
            AddHandler ctrl.Click, AddressOf Me.FilterApply_Click
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkarea() As CheckBoxList
            Dim ctrl As New CheckBoxList()
            Me.chkarea = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkarea"
            ctrl.RepeatLayout = RepeatLayout.UnorderedList
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnApplyArea() As Button
            Dim ctrl As New Button()
            Me.btnApplyArea = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnApplyArea"
            ctrl.Text = "Apply"
            ctrl.CssClass = "nl-btn nl-btn-primary"
            RemoveHandler ctrl.Click, AddressOf Me.FilterApply_Click
            AddHandler ctrl.Click, AddressOf Me.FilterApply_Click
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkstate() As CheckBoxList
            Dim ctrl As New CheckBoxList()
            Me.chkstate = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkstate"
            ctrl.RepeatLayout = RepeatLayout.UnorderedList
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnApplyState() As Button
            Dim ctrl As New Button()
            Me.btnApplyState = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnApplyState"
            ctrl.Text = "Apply"
            ctrl.CssClass = "nl-btn nl-btn-primary"
            RemoveHandler ctrl.Click, AddressOf Me.FilterApply_Click
            AddHandler ctrl.Click, AddressOf Me.FilterApply_Click
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkgroup() As CheckBoxList
            Dim ctrl As New CheckBoxList()
            Me.chkgroup = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkgroup"
            ctrl.RepeatLayout = RepeatLayout.UnorderedList
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnApplyGroup() As Button
            Dim ctrl As New Button()
            Me.btnApplyGroup = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnApplyGroup"
            ctrl.Text = "Apply"
            ctrl.CssClass = "nl-btn nl-btn-primary"
            RemoveHandler ctrl.Click, AddressOf Me.FilterApply_Click
            AddHandler ctrl.Click, AddressOf Me.FilterApply_Click
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkcolumns() As CheckBoxList
            Dim ctrl As New CheckBoxList()
            Me.chkcolumns = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkcolumns"
            ' The column chooser uses the same list layout as the filters but saves through its
            ' own handler instead of FilterApply_Click.
            ctrl.RepeatLayout = RepeatLayout.UnorderedList
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnSaveColumns() As Button
            Dim ctrl As New Button()
            Me.btnSaveColumns = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnSaveColumns"
            ctrl.Text = "Save"
            ctrl.CssClass = "nl-btn nl-btn-primary"
            ' Posts back to btnSaveColumns_Click, not to the shared filter handler.
            RemoveHandler ctrl.Click, AddressOf Me.btnSaveColumns_Click
            AddHandler ctrl.Click, AddressOf Me.btnSaveColumns_Click
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnClearFilters() As LinkButton
            Dim ctrl As New LinkButton()
            Me.btnClearFilters = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnClearFilters"
            ctrl.CssClass = "nl-btn nl-btn-link"
            ' A LinkButton takes its visible text from its parsed child content, here a literal,
            ' rather than from a Text property.
            CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl("Clear filters"))
            ' Clicking posts back to btnClearFilters_Click.
            RemoveHandler ctrl.Click, AddressOf Me.btnClearFilters_Click
            AddHandler ctrl.Click, AddressOf Me.btnClearFilters_Click
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtSearch() As TextBox
            Dim ctrl As New TextBox()
            Me.txtSearch = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtSearch"
            ctrl.CssClass = "nl-input"
            ' The placeholder and key handler are plain HTML attributes; there is no AutoPostBack,
            ' so typing only runs NL.search in the browser and never posts back.
            CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Search parties...")
            CType(ctrl, IAttributeAccessor).SetAttribute("onkeyup", "NL.search()")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllitPartyCount() As Literal
            Dim ctrl As New Literal()
            Me.litPartyCount = ctrl
            ctrl.ID = "litPartyCount"
            ' With view state off, the count must be set again on every request or it renders
            ' empty after a postback.
            ctrl.EnableViewState = False
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllitPartyTable() As Literal
            Dim ctrl As New Literal()
            Me.litPartyTable = ctrl
            ctrl.ID = "litPartyTable"
            ' PassThrough writes Text into the response unencoded, so the table markup is emitted
            ' exactly as the server builds it.
            ctrl.Mode = LiteralMode.PassThrough
            ' With view state off, the table is not carried across postbacks and must be rebuilt
            ' on every request that shows the list.
            ctrl.EnableViewState = False
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnOpenLedger() As Button
            Dim ctrl As New Button()
            Me.btnOpenLedger = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnOpenLedger"
            ' Has no text and only a hiding class; the script block later receives this button's
            ' UniqueID, the name it posts under, so client script can submit the form as if it
            ' were clicked.
            ctrl.CssClass = "nl-hidden"
            ' The click reaches btnOpenLedger_Click, which can read hdnLedgerRowValue, filled on
            ' the client before the submit.
            RemoveHandler ctrl.Click, AddressOf Me.btnOpenLedger_Click
            AddHandler ctrl.Click, AddressOf Me.btnOpenLedger_Click
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnLedgerRowValue() As HiddenField
            Dim ctrl As New HiddenField()
            Me.hdnLedgerRowValue = ctrl
            ' Its ClientID is handed to the script as ledgerRow, so client code knows which
            ' element holds the chosen row value.
            ctrl.ID = "hdnLedgerRowValue"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnCloseLedger() As Button
            Dim ctrl As New Button()
            Me.btnCloseLedger = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnCloseLedger"
            ctrl.Text = "Back to list"
            ctrl.CssClass = "nl-btn nl-btn-ghost nl-btn-back"
            ' Posts back to btnCloseLedger_Click; the script also receives this button's ClientID
            ' as closeLedger.
            RemoveHandler ctrl.Click, AddressOf Me.btnCloseLedger_Click
            AddHandler ctrl.Click, AddressOf Me.btnCloseLedger_Click
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblPartyName() As Label
            Dim ctrl As New Label()
            Me.lblPartyName = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblPartyName"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblRefParty() As Label
            Dim ctrl As New Label()
            Me.lblRefParty = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblRefParty"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlphRefPartyHead() As PlaceHolder
            Dim ctrl As New PlaceHolder()
            ' Wraps the reference-party heading so the whole "Ref. Party" span, label included,
            ' disappears when the placeholder is hidden.
            Me.phRefPartyHead = ctrl
            ctrl.ID = "phRefPartyHead"
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            ' The heading span opens here and closes in the literal after lblRefParty, so the
            ' label's text sits inside the bold caption's span.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            <span class=""nl-meta""><b>Ref. Party</b>"))
            Dim refPartyLabel As Label = Me.__BuildControllblRefParty()
            parser.AddParsedSubObject(refPartyLabel)
            parser.AddParsedSubObject(New LiteralControl("</span>" & vbCrLf & "                        "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblRange() As Label
            Dim ctrl As New Label()
            Me.lblRange = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblRange"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllitLedger() As Literal
            Dim ctrl As New Literal()
            Me.litLedger = ctrl
            ctrl.ID = "litLedger"
            ' Same rules as litPartyTable: raw output, and the ledger must be rebuilt on every
            ' request that shows it.
            ctrl.Mode = LiteralMode.PassThrough
            ctrl.EnableViewState = False
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlnlRoot() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            Me.nlRoot = ctrl
            ' Tying the div to the page as its template owner is needed because it is created
            ' inside a content template builder rather than added directly to the page's own tree.
            ctrl.TemplateControl = Me
            ctrl.ID = "nlRoot"
            ' The root starts with the list class; the list section and the ledger section are
            ' both built inside it.
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "nl nl--list")
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            ' Controls are added in the order they appear in the rendered markup, with literals
            ' carrying the HTML between them; reordering these pairs changes the page layout.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "        <!-- ================= toolbar ================= -->" & vbCrLf & "        <div class=""nl-card nl-toolbar"">" & vbCrLf & "            <label class=""nl-field"">" & vbCrLf & "                <span>From</span>" & vbCrLf & "                "))
            Dim fromDateBox As TextBox = Me.__BuildControltxtfromdate()
            parser.AddParsedSubObject(fromDateBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            Dim fromCalendar As AjaxControlToolkit.CalendarExtender = Me.__BuildControlcalFrom()
            parser.AddParsedSubObject(fromCalendar)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </label>" & vbCrLf & "            <label class=""nl-field"">" & vbCrLf & "                <span>To</span>" & vbCrLf & "                "))
            Dim toDateBox As TextBox = Me.__BuildControltxttodate()
            parser.AddParsedSubObject(toDateBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            Dim toCalendar As AjaxControlToolkit.CalendarExtender = Me.__BuildControlcalTo()
            parser.AddParsedSubObject(toCalendar)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </label>" & vbCrLf & vbCrLf & "            <div class=""nl-options"">" & vbCrLf & "                <span class=""nl-group-label"">Show</span>" & vbCrLf & "                <div class=""nl-options-row"">" & vbCrLf & "                    "))
            Dim amountViewList As RadioButtonList = Me.__BuildControlrblAmountView()
            parser.AddParsedSubObject(amountViewList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim productsCheck As CheckBox = Me.__BuildControlchkProducts()
            parser.AddParsedSubObject(productsCheck)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim expensesCheck As CheckBox = Me.__BuildControlchkExpenses()
            parser.AddParsedSubObject(expensesCheck)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim summaryCheck As CheckBox = Me.__BuildControlchkSummary()
            parser.AddParsedSubObject(summaryCheck)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </div>" & vbCrLf & "            </div>" & vbCrLf & vbCrLf & "            <div class=""nl-actions"">" & vbCrLf & "                "))
            Dim openWhatsAppButton As Button = Me.__BuildControlbtnOpenWhatsApp()
            parser.AddParsedSubObject(openWhatsAppButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            Dim multiPdfButton As Button = Me.__BuildControlbtnMultiPdf()
            parser.AddParsedSubObject(multiPdfButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <button type=""button"" class=""nl-btn nl-btn-ghost"" onclick=""NL.print()"" title=""Ctrl+P"">Print</button>" & vbCrLf & "                "))
            Dim excelButton As Button = Me.__BuildControlbtnExcel()
            parser.AddParsedSubObject(excelButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            Dim refreshButton As Button = Me.__BuildControlbtnRefresh()
            parser.AddParsedSubObject(refreshButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </div>" & vbCrLf & "        </div>" & vbCrLf & vbCrLf & "        "))
            Dim messagePanel As Panel = Me.__BuildControlpnlMessage()
            parser.AddParsedSubObject(messagePanel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "        <!-- ================= party list ================= -->" & vbCrLf & "        <section class=""nl-list-view"">" & vbCrLf & "            <div class=""nl-card nl-filterbar"">" & vbCrLf & vbCrLf & "                "))
            Dim refPartyHolder As PlaceHolder = Me.__BuildControlphRefParty()
            parser.AddParsedSubObject(refPartyHolder)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                "))
            Dim salesmanHolder As PlaceHolder = Me.__BuildControlphSalesman()
            parser.AddParsedSubObject(salesmanHolder)
            ' The opening markup of the party filter comes from the string resource; the closing
            ' markup after chkparty is an inline literal, so the two halves must stay balanced.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(92822, 468, True))
            Dim partyList As CheckBoxList = Me.__BuildControlchkparty()
            parser.AddParsedSubObject(partyList)
            parser.AddParsedSubObject(New LiteralControl("</div>" & vbCrLf & "                        <div class=""nl-filter-foot"">" & vbCrLf & "                            <button type=""button"" class=""nl-btn nl-btn-ghost"" data-filter-cancel>Cancel</button>" & vbCrLf & "                            "))
            Dim applyPartyButton As Button = Me.__BuildControlbtnApplyParty()
            parser.AddParsedSubObject(applyPartyButton)
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(93290, 550, True))
            Dim cityList As CheckBoxList = Me.__BuildControlchkcity()
            parser.AddParsedSubObject(cityList)
            parser.AddParsedSubObject(New LiteralControl("</div>" & vbCrLf & "                        <div class=""nl-filter-foot"">" & vbCrLf & "                            <button type=""button"" class=""nl-btn nl-btn-ghost"" data-filter-cancel>Cancel</button>" & vbCrLf & "                            "))
            Dim applyCityButton As Button = Me.__BuildControlbtnApplyCity()
            parser.AddParsedSubObject(applyCityButton)
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(93840, 550, True))
            Dim areaList As CheckBoxList = Me.__BuildControlchkarea()
            parser.AddParsedSubObject(areaList)
            parser.AddParsedSubObject(New LiteralControl("</div>" & vbCrLf & "                        <div class=""nl-filter-foot"">" & vbCrLf & "                            <button type=""button"" class=""nl-btn nl-btn-ghost"" data-filter-cancel>Cancel</button>" & vbCrLf & "                            "))
            Dim applyAreaButton As Button = Me.__BuildControlbtnApplyArea()
            parser.AddParsedSubObject(applyAreaButton)
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(94390, 552, True))
            Dim stateList As CheckBoxList = Me.__BuildControlchkstate()
            parser.AddParsedSubObject(stateList)
            parser.AddParsedSubObject(New LiteralControl("</div>" & vbCrLf & "                        <div class=""nl-filter-foot"">" & vbCrLf & "                            <button type=""button"" class=""nl-btn nl-btn-ghost"" data-filter-cancel>Cancel</button>" & vbCrLf & "                            "))
            Dim applyStateButton As Button = Me.__BuildControlbtnApplyState()
            parser.AddParsedSubObject(applyStateButton)
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(94942, 552, True))
            Dim groupList As CheckBoxList = Me.__BuildControlchkgroup()
            parser.AddParsedSubObject(groupList)
            parser.AddParsedSubObject(New LiteralControl("</div>" & vbCrLf & "                        <div class=""nl-filter-foot"">" & vbCrLf & "                            <button type=""button"" class=""nl-btn nl-btn-ghost"" data-filter-cancel>Cancel</button>" & vbCrLf & "                            "))
            Dim applyGroupButton As Button = Me.__BuildControlbtnApplyGroup()
            parser.AddParsedSubObject(applyGroupButton)
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(95494, 431, True))
            Dim columnsList As CheckBoxList = Me.__BuildControlchkcolumns()
            parser.AddParsedSubObject(columnsList)
            parser.AddParsedSubObject(New LiteralControl("</div>" & vbCrLf & "                        <div class=""nl-filter-foot"">" & vbCrLf & "                            <button type=""button"" class=""nl-btn nl-btn-ghost"" data-filter-cancel>Cancel</button>" & vbCrLf & "                            "))
            Dim saveColumnsButton As Button = Me.__BuildControlbtnSaveColumns()
            parser.AddParsedSubObject(saveColumnsButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </div>" & vbCrLf & "                    </div>" & vbCrLf & "                </div>" & vbCrLf & vbCrLf & "                "))
            Dim clearFiltersButton As LinkButton = Me.__BuildControlbtnClearFilters()
            parser.AddParsedSubObject(clearFiltersButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                <div class=""nl-search"">" & vbCrLf & "                    "))
            Dim searchBox As TextBox = Me.__BuildControltxtSearch()
            parser.AddParsedSubObject(searchBox)
            ' The count is written into a bold element with the fixed id nlCount, which client
            ' script can update after NL.search hides rows.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <span class=""nl-count""><b id=""nlCount"">"))
            Dim partyCountLiteral As Literal = Me.__BuildControllitPartyCount()
            parser.AddParsedSubObject(partyCountLiteral)
            ' The table wrapper has the fixed id nlListPrint, outside ASP.NET's ID scheme, so its
            ' client id does not change with the naming container.
            parser.AddParsedSubObject(New LiteralControl("</b> parties</span>" & vbCrLf & "                </div>" & vbCrLf & "            </div>" & vbCrLf & vbCrLf & "            <div class=""nl-table-wrap"" id=""nlListPrint"">" & vbCrLf & "                "))
            Dim partyTableLiteral As Literal = Me.__BuildControllitPartyTable()
            parser.AddParsedSubObject(partyTableLiteral)
            ' The markup between the party table and the hidden open-ledger button comes from the
            ' string resource.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(95925, 334, True))
            Dim openLedgerButton As Button = Me.__BuildControlbtnOpenLedger()
            parser.AddParsedSubObject(openLedgerButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            Dim ledgerRowField As HiddenField = Me.__BuildControlhdnLedgerRowValue()
            parser.AddParsedSubObject(ledgerRowField)
            ' The ledger view is a separate section after the list view, and both render on every
            ' request.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </section>" & vbCrLf & vbCrLf & "        <!-- ================= one party's ledger ================= -->" & vbCrLf & "        <section class=""nl-ledger-view"">" & vbCrLf & "            <div class=""nl-card nl-ledger-head"">" & vbCrLf & "                "))
            Dim closeLedgerButton As Button = Me.__BuildControlbtnCloseLedger()
            parser.AddParsedSubObject(closeLedgerButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <div class=""nl-ledger-title"" id=""nlLedgerTitle"">" & vbCrLf & "                    <h2>"))
            Dim partyNameLabel As Label = Me.__BuildControllblPartyName()
            parser.AddParsedSubObject(partyNameLabel)
            parser.AddParsedSubObject(New LiteralControl("</h2>" & vbCrLf & "                    <div class=""nl-ledger-meta"">" & vbCrLf & "                        "))
            Dim refPartyHeadHolder As PlaceHolder = Me.__BuildControlphRefPartyHead()
            parser.AddParsedSubObject(refPartyHeadHolder)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        <span class=""nl-meta""><b>Period</b>"))
            Dim rangeLabel As Label = Me.__BuildControllblRange()
            parser.AddParsedSubObject(rangeLabel)
            ' Markup from the resource closes the period span and heading and opens the ledger
            ' body before litLedger is added.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(96259, 269, True))
            Dim ledgerLiteral As Literal = Me.__BuildControllitLedger()
            parser.AddParsedSubObject(ledgerLiteral)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </div>" & vbCrLf & "        </section>" & vbCrLf & "    "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldrpTemplate() As DropDownList
            Dim ctrl As New DropDownList()
            Me.drpTemplate = ctrl
            ' The dialog controls are built inside the update panel's template, so each is tied to
            ' this page as its template owner.
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "drpTemplate"
            ' No items are added to the template list here, so it renders empty until it is filled
            ' elsewhere.
            ctrl.CssClass = "nl-select"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As ListItem
            ' The prompt has an empty value, so a SelectedValue of "" means no mobile option was
            ' chosen; "1", "2" and "3" map to Mobile 1, Mobile 2 and Both.
            Return New ListItem() With {.Value = "", .Text = "Select mobile option"}
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As ListItem
            Return New ListItem() With {.Value = "1", .Text = "Mobile 1"}
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As ListItem
            Return New ListItem() With {.Value = "2", .Text = "Mobile 2"}
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As ListItem
            Return New ListItem() With {.Value = "3", .Text = "Both"}
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control7(ByVal __ctrl As ListItemCollection)
            Dim emptyItem As ListItem = Me.__BuildControl__control8()
            __ctrl.Add(emptyItem)
            Dim mobile1Item As ListItem = Me.__BuildControl__control9()
            __ctrl.Add(mobile1Item)
            Dim mobile2Item As ListItem = Me.__BuildControl__control10()
            __ctrl.Add(mobile2Item)
            Dim bothItem As ListItem = Me.__BuildControl__control11()
            __ctrl.Add(bothItem)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControldrpMobile() As DropDownList
            Dim ctrl As New DropDownList()
            Me.drpMobile = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "drpMobile"
            ctrl.CssClass = "nl-select"
            ' Fills the list in display order, with the empty prompt at index 0, which is also the
            ' default selection when none is marked.
            Me.__BuildControl__control7(ctrl.Items)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As ListItem
            Return New ListItem() With {.Value = "portrait", .Text = "Portrait"}
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As ListItem
            Return New ListItem() With {.Value = "landscape", .Text = "Landscape"}
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control12(ByVal __ctrl As ListItemCollection)
            ' Portrait comes first and nothing is marked Selected, so index 0, "portrait", is the
            ' default.
            Dim portraitItem As ListItem = Me.__BuildControl__control13()
            __ctrl.Add(portraitItem)
            Dim landscapeItem As ListItem = Me.__BuildControl__control14()
            __ctrl.Add(landscapeItem)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControldrpOrientationWa() As DropDownList
            Dim ctrl As New DropDownList()
            Me.drpOrientationWa = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "drpOrientationWa"
            ctrl.CssClass = "nl-select"
            ' The WhatsApp dialog gets its own orientation list, separate from the PDF dialog's.
            Me.__BuildControl__control12(ctrl.Items)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnPreview() As Button
            Dim ctrl As New Button()
            Me.btnPreview = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnPreview"
            ctrl.Text = "Preview"
            ctrl.CssClass = "nl-btn nl-btn-ghost"
            ' Starts disabled; when enabled, NL.beforePreview runs first and a false result
            ' cancels the postback, otherwise btnPreview_Click runs.
            ctrl.Enabled = False
            ctrl.OnClientClick = "return NL.beforePreview();"
            RemoveHandler ctrl.Click, AddressOf Me.btnPreview_Click
            AddHandler ctrl.Click, AddressOf Me.btnPreview_Click
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnSendWhatsApp() As Button
            Dim ctrl As New Button()
            Me.btnSendWhatsApp = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnSendWhatsApp"
            ctrl.Text = "Send WhatsApp"
            ctrl.CssClass = "nl-btn nl-btn-wa"
            ' The argument "wa" tells the shared client check which dialog is sending; a false
            ' return stops the submit before btnSendWhatsApp_Click runs.
            ctrl.OnClientClick = "return NL.beforeSend('wa');"
            RemoveHandler ctrl.Click, AddressOf Me.btnSendWhatsApp_Click
            AddHandler ctrl.Click, AddressOf Me.btnSendWhatsApp_Click
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnSelectedRows() As HiddenField
            Dim ctrl As New HiddenField()
            Me.hdnSelectedRows = ctrl
            ' Its ClientID becomes the rows entry in the script, so client code can write the
            ' WhatsApp dialog's selected rows here before posting.
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnSelectedRows"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As ListItem
            Return New ListItem() With {.Value = "portrait", .Text = "Portrait"}
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control17() As ListItem
            Return New ListItem() With {.Value = "landscape", .Text = "Landscape"}
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control15(ByVal __ctrl As ListItemCollection)
            ' These items are separate instances from the WhatsApp orientation items, so a
            ' Selected flag set in one list does not change the other.
            Dim portraitItem As ListItem = Me.__BuildControl__control16()
            __ctrl.Add(portraitItem)
            Dim landscapeItem As ListItem = Me.__BuildControl__control17()
            __ctrl.Add(landscapeItem)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControldrpOrientationPdf() As DropDownList
            Dim ctrl As New DropDownList()
            Me.drpOrientationPdf = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "drpOrientationPdf"
            ctrl.CssClass = "nl-select"
            Me.__BuildControl__control15(ctrl.Items)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnGeneratePdf() As Button
            Dim ctrl As New Button()
            Me.btnGeneratePdf = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnGeneratePdf"
            ctrl.Text = "Generate PDF"
            ctrl.CssClass = "nl-btn nl-btn-primary"
            ' Same client check as the send button, called with "pdf", and a false return keeps
            ' btnGeneratePdf_Click from running.
            ctrl.OnClientClick = "return NL.beforeSend('pdf');"
            RemoveHandler ctrl.Click, AddressOf Me.btnGeneratePdf_Click
            AddHandler ctrl.Click, AddressOf Me.btnGeneratePdf_Click
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnSelectedRowsPdf() As HiddenField
            Dim ctrl As New HiddenField()
            Me.hdnSelectedRowsPdf = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnSelectedRowsPdf"
            ' Its ClientID becomes the rowsPdf entry in the script, giving the PDF dialog its own
            ' selection store apart from hdnSelectedRows.
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllitPreview() As Literal
            Dim ctrl As New Literal()
            Me.litPreview = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "litPreview"
            ' Unlike litLedger and litPartyTable, view state stays on here, so preview text set on
            ' one postback is still rendered on the next.
            ctrl.Mode = LiteralMode.PassThrough
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control6(ByVal __ctrl As Control)
            ' Builds the content of the dialog panel: the WhatsApp dialog controls, then the PDF
            ' dialog controls, then the preview area, with resource and inline literals supplying
            ' the markup between them.
            Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(96528, 449, True))
            Dim templateList As DropDownList = Me.__BuildControldrpTemplate()
            parser.AddParsedSubObject(templateList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </label>" & vbCrLf & "                        <label>Send to" & vbCrLf & "                            "))
            Dim mobileList As DropDownList = Me.__BuildControldrpMobile()
            parser.AddParsedSubObject(mobileList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </label>" & vbCrLf & "                        <label>PDF page" & vbCrLf & "                            "))
            Dim orientationWaList As DropDownList = Me.__BuildControldrpOrientationWa()
            parser.AddParsedSubObject(orientationWaList)
            ' The markup between the WhatsApp orientation list and the Preview button comes from
            ' the string resource.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(96977, 685, True))
            Dim previewButton As Button = Me.__BuildControlbtnPreview()
            parser.AddParsedSubObject(previewButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim sendWhatsAppButton As Button = Me.__BuildControlbtnSendWhatsApp()
            parser.AddParsedSubObject(sendWhatsAppButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </div>" & vbCrLf & "                    "))
            Dim selectedRowsField As HiddenField = Me.__BuildControlhdnSelectedRows()
            parser.AddParsedSubObject(selectedRowsField)
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(97662, 489, True))
            Dim orientationPdfList As DropDownList = Me.__BuildControldrpOrientationPdf()
            parser.AddParsedSubObject(orientationPdfList)
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(98151, 685, True))
            Dim generatePdfButton As Button = Me.__BuildControlbtnGeneratePdf()
            parser.AddParsedSubObject(generatePdfButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </div>" & vbCrLf & "                    "))
            Dim selectedRowsPdfField As HiddenField = Me.__BuildControlhdnSelectedRowsPdf()
            parser.AddParsedSubObject(selectedRowsPdfField)
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(98836, 497, True))
            Dim previewLiteral As Literal = Me.__BuildControllitPreview()
            parser.AddParsedSubObject(previewLiteral)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </div>" & vbCrLf & "                </div>" & vbCrLf & "            </div>" & vbCrLf & vbCrLf & "        "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlupdPopups() As UpdatePanel
            Dim ctrl As New UpdatePanel()
            Me.updPopups = ctrl
            ctrl.TemplateControl = Me
            ' The template builder runs __BuildControl__control6 to create the panel's children,
            ' so the dialog fields above are filled only once that template has been instantiated.
            ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control6))
            ctrl.ID = "updPopups"
            ' In Conditional mode the panel refreshes only on postbacks from its own controls,
            ' registered triggers, or an explicit Update call, not on every asynchronous postback.
            ctrl.UpdateMode = UpdatePanelUpdateMode.Conditional
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As Control)
            ' nlRoot must be added before updPopups: __RenderContent2 renders Controls(0) and
            ' Controls(1) by position, so any control inserted between them would shift which one
            ' is written where.
            Dim rootControl As HtmlGenericControl = Me.__BuildControlnlRoot()
            Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            parser.AddParsedSubObject(rootControl)
            Dim popupsPanel As UpdatePanel = Me.__BuildControlupdPopups()
            parser.AddParsedSubObject(popupsPanel)
            ' Replaces the container's normal child rendering with __RenderContent2, which also
            ' emits the script after the two subtrees.
            __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__RenderContent2))
        End Sub

        Private Sub __RenderContent2(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            ' Worked example of the index rule: Controls(0) is nlRoot and Controls(1) is
            ' updPopups, matching the order they were added.
            __w.Write(vbCrLf & vbCrLf & "    ")
            parameterContainer.Controls(0).RenderControl(__w)
            __w.Write(vbCrLf & vbCrLf & "    <!-- ================= dialogs (partial postbacks) ================= -->" & vbCrLf & "    ")
            parameterContainer.Controls(1).RenderControl(__w)
            ' The script opens an NL object with an ids map; each entry is filled with a
            ' server-generated ID, so the client never hard-codes IDs that depend on the master
            ' page's naming.
            __w.Write(vbCrLf & vbCrLf & "    <script type=""text/javascript"">" & vbCrLf & "        var NL = (function () {" & vbCrLf & "            var ids = {" & vbCrLf & "                search: '")
            __w.Write(Me.txtSearch.ClientID)
            __w.Write("'," & vbCrLf & "                ledgerRow: '")
            __w.Write(Me.hdnLedgerRowValue.ClientID)
            __w.Write("'," & vbCrLf & "                rows: '")
            __w.Write(Me.hdnSelectedRows.ClientID)
            __w.Write("'," & vbCrLf & "                rowsPdf: '")
            __w.Write(Me.hdnSelectedRowsPdf.ClientID)
            __w.Write("'," & vbCrLf & "                openLedger: '")
            ' This is the only entry that uses UniqueID, the form name a postback event target
            ' uses; the others use ClientID, which matches element id attributes.
            __w.Write(Me.btnOpenLedger.UniqueID)
            __w.Write("'," & vbCrLf & "                closeLedger: '")
            __w.Write(Me.btnCloseLedger.ClientID)
            ' The rest of the script, including the closing of the ids map and the NL functions,
            ' is written from the string resource.
            MyBase.WriteUTF8ResourceString(__w, 99333, 18575, True)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As newledger_aspx)
            ' Title and master are set before the content templates are registered, and the master
            ' must define placeholders named "head" and "ContentPlaceHolder1".
            __ctrl.Title = "UGHARANI MITRA-Ledger"
            __ctrl.MasterPageFile = "~/SiteMasterPage.Master"
            ' With event validation off, posted values and postback targets are not checked
            ' against what the page rendered, so client script may post list values or event
            ' targets the server did not render.
            __ctrl.EnableEventValidation = False
            ' Culture is set up before any content is built, so controls created afterwards format
            ' values under the chosen culture.
            Me.InitializeCulture()
            ' The keys must match the ContentPlaceHolder IDs in the master; a content template
            ' whose key has no matching placeholder is rejected when the master is applied.
            MyBase.AddContentTemplate("head", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            MyBase.AddContentTemplate("ContentPlaceHolder1", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
            Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            ' Only whitespace is added at page level, since a page with a master may hold nothing
            ' but Content blocks outside its placeholders.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' The base setup runs first, then the resource pointer, which must be in place before
            ' __BuildControlTree because the builders read literals from it.
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
            ' Adds the page and master dependencies gathered once by the constructor to this
            ' instance.
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' Turns on request validation, so form, query string and cookie values are checked for
            ' markup-like input when they are first read, and a failing value throws on access.
            MyBase.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' ASP.NET uses this fixed value when it checks posted view state against the page
            ' type, so it must stay stable for posted view state to load.
            Return 1222489254
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
            ' The IHttpHandler entry point; it passes the request straight to the base page's
            ' processing, which runs the page life cycle.
            MyBase.ProcessRequest(context)
        End Sub

    End Class

End Namespace
