' Builds the control tree for the outstanding-analysis page on top of its base page class. The
' page has a date-range toolbar with Show, Refresh and Excel buttons, seven check-box filter
' lists, a buying-status list, a dues-only checkbox, a report area and a popup. The constructor
' fills three shared fields on first use. FrameworkInitialize then points the page at that string
' resource, builds the tree and attaches the file dependencies, in that order. Each builder stores
' its control in the matching inherited field before configuring it, so base-class handlers work
' on the same instances that render. Seven Ok buttons, the status list and the dues checkbox all
' raise Filter_Changed, while Show, Refresh, Excel and Clear filters each have their own handler.
Imports CRMREPORT
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace Global.ASP
    Public Class newoutstandinganalysis_aspx
        Inherits Global.CRMREPORT.NewOutstandingAnalysis
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        ''' <summary>
        ''' Set by the first constructor to run and shared by every instance afterwards, so later
        ''' instances skip reading the string resource and dependency list again.
        ''' </summary>
        Private Shared __initialized As Boolean

        ''' <summary>
        ''' Holds the string resource read by the first constructor. FrameworkInitialize passes it
        ''' to SetStringResourcePointer so that each CreateResourceBasedLiteralControl call in the
        ''' builders can take its markup from it.
        ''' </summary>
        Private Shared __stringResource As Object

        ''' <summary>
        ''' Wrapped form of the two-entry dependency list, built once and attached to each instance
        ''' in FrameworkInitialize.
        ''' </summary>
        Private Shared __fileDependencies As Object

        ''' <summary>
        ''' Sets the virtual path on every instance, but does the shared one-time setup only while
        ''' the __initialized flag is still False.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/NewOutstandingAnalysis.aspx"
            If Not newoutstandinganalysis_aspx.__initialized Then
                newoutstandinganalysis_aspx.__stringResource = Me.ReadStringResource()
                ' Upper bound 1 gives two slots: the page itself and its master page, so a change
                ' to either file is tracked as a dependency of this page.
                Dim dependencies(1) As String
                dependencies(0) = "~/NewOutstandingAnalysis.aspx"
                dependencies(1) = "~/SiteMasterPage.Master"
                newoutstandinganalysis_aspx.__fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                ' The flag is raised only after both shared values are stored, so a constructor
                ' that sees it True finds them already filled.
                newoutstandinganalysis_aspx.__initialized = True
            End If
        End Sub

        ''' <summary>
        ''' Typed view of Context.Profile; CType throws InvalidCastException if the profile object
        ''' is not a DefaultProfile.
        ''' </summary>
        Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
            Get
                Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        ''' <summary>
        ''' Typed view of the running application object; the cast fails the same way if the
        ''' instance is not global_asax.
        ''' </summary>
        Protected ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
            Get
                Return CType(Me.Context.ApplicationInstance, Global.ASP.global_asax)
            End Get
        End Property

        ''' <summary>
        ''' Fills the "head" placeholder with one block of markup taken from the page's string
        ''' resource and added as a single literal.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            CType(__ctrl, IParserAccessor).AddParsedSubObject(Me.CreateResourceBasedLiteralControl(539624, 13864, False))
        End Sub

        ''' <summary>
        ''' Creates the from-date box and assigns it to the inherited txtFromDate field before
        ''' configuring it, so base-class code reading that field sees this exact control.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControltxtFromDate() As TextBox
            Dim ctrl As TextBox = New TextBox()
            Me.txtFromDate = ctrl
            ctrl.TemplateControl = Me
            ' The skin is applied before the explicit settings below, so the ID, TextMode and
            ' CssClass set here override any theme values.
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtFromDate"
            ' Renders as an HTML date input; browsers post its value as yyyy-MM-dd, or as an empty
            ' string when no date is picked.
            ctrl.TextMode = TextBoxMode.Date
            ctrl.CssClass = "oa-input"
            Return ctrl
        End Function

        ''' <summary>
        ''' Same setup as the from-date box, stored in txtToDate.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControltxtToDate() As TextBox
            Dim ctrl As TextBox = New TextBox()
            Me.txtToDate = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtToDate"
            ctrl.TextMode = TextBoxMode.Date
            ctrl.CssClass = "oa-input"
            Return ctrl
        End Function

        ''' <summary>
        ''' The Show button posts back and runs btnShow_Click.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlbtnShow() As Button
            Dim ctrl As Button = New Button()
            Me.btnShow = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnShow"
            ctrl.Text = "Show"
            ctrl.CssClass = "oa-btn"
            ' Removing the handler before adding it keeps exactly one Click subscription to
            ' btnShow_Click, even if this builder ran twice on the same instance.
            RemoveHandler ctrl.Click, AddressOf Me.btnShow_Click
            AddHandler ctrl.Click, AddressOf Me.btnShow_Click
            Return ctrl
        End Function

        ''' <summary>
        ''' The Refresh button has its own handler, btnRefresh_Click, and is kept separate from
        ''' Show.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlbtnRefresh() As Button
            Dim ctrl As Button = New Button()
            Me.btnRefresh = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnRefresh"
            ctrl.Text = "Refresh"
            ctrl.CssClass = "oa-btn grey"
            ' Rendered as the button's title attribute, shown on hover.
            ctrl.ToolTip = "Read the books again"
            RemoveHandler ctrl.Click, AddressOf Me.btnRefresh_Click
            AddHandler ctrl.Click, AddressOf Me.btnRefresh_Click
            Return ctrl
        End Function

        ''' <summary>
        ''' The Excel button posts back into btnExcel_Click.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlbtnExcel() As Button
            Dim ctrl As Button = New Button()
            Me.btnExcel = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnExcel"
            ctrl.Text = "Excel"
            ctrl.CssClass = "oa-btn green"
            RemoveHandler ctrl.Click, AddressOf Me.btnExcel_Click
            AddHandler ctrl.Click, AddressOf Me.btnExcel_Click
            Return ctrl
        End Function

        ''' <summary>
        ''' UnorderedList layout renders each item as a list entry holding its own checkbox and
        ''' label, instead of a table.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlchkRefParty() As CheckBoxList
            Dim ctrl As CheckBoxList = New CheckBoxList()
            Me.chkRefParty = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkRefParty"
            ctrl.RepeatLayout = RepeatLayout.UnorderedList
            Return ctrl
        End Function

        ''' <summary>
        ''' This Ok button gets no ID, so ASP.NET assigns one automatically. A click posts back into
        ''' Filter_Changed, the handler it shares with the other Ok buttons, the status list and the
        ''' dues checkbox.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control2() As Button
            Dim ctrl As Button = New Button()
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.Text = "Ok"
            ctrl.CssClass = "oa-btn"
            RemoveHandler ctrl.Click, AddressOf Me.Filter_Changed
            AddHandler ctrl.Click, AddressOf Me.Filter_Changed
            Return ctrl
        End Function

        ''' <summary>
        ''' Children are added in render order: opening markup from the string resource, the check
        ''' list, a footer with the server-side Ok button, then a client-only Cancel button.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlpnlRefParty() As Panel
            Dim ctrl As Panel = New Panel()
            Me.pnlRefParty = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "pnlRefParty"
            ctrl.CssClass = "mf-multi"
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(553488, 454, True))
            Dim list As CheckBoxList = Me.__BuildControlchkRefParty()
            parser.AddParsedSubObject(list)
            ' The leading </div> closes an element opened by the resource markup before the list,
            ' so the two pieces must stay balanced if either is edited.
            parser.AddParsedSubObject(New LiteralControl("</div>" & vbCrLf & "                <div class=""mf-drop-foot"">" & vbCrLf & "                    "))
            Dim okButton As Button = Me.__BuildControl__control2()
            parser.AddParsedSubObject(okButton)
            ' Cancel is a plain type="button" element that runs mfCancel in the browser; it has no
            ' server control behind it and does not submit the form.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <button type=""button"" class=""oa-btn grey"" onclick=""return mfCancel(this);"">Cancel</button>" & vbCrLf & "                </div>" & vbCrLf & "            </div>" & vbCrLf & "        "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlchkSalesman() As CheckBoxList
            Dim ctrl As CheckBoxList = New CheckBoxList()
            Me.chkSalesman = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkSalesman"
            ctrl.RepeatLayout = RepeatLayout.UnorderedList
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control3() As Button
            Dim ctrl As Button = New Button()
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.Text = "Ok"
            ctrl.CssClass = "oa-btn"
            RemoveHandler ctrl.Click, AddressOf Me.Filter_Changed
            AddHandler ctrl.Click, AddressOf Me.Filter_Changed
            Return ctrl
        End Function

        ''' <summary>
        ''' Same layout as pnlRefParty, but wraps the salesman list and its own Ok button.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlpnlSalesman() As Panel
            Dim ctrl As Panel = New Panel()
            Me.pnlSalesman = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "pnlSalesman"
            ctrl.CssClass = "mf-multi"
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(553942, 452, True))
            Dim list As CheckBoxList = Me.__BuildControlchkSalesman()
            parser.AddParsedSubObject(list)
            parser.AddParsedSubObject(New LiteralControl("</div>" & vbCrLf & "                <div class=""mf-drop-foot"">" & vbCrLf & "                    "))
            Dim okButton As Button = Me.__BuildControl__control3()
            parser.AddParsedSubObject(okButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <button type=""button"" class=""oa-btn grey"" onclick=""return mfCancel(this);"">Cancel</button>" & vbCrLf & "                </div>" & vbCrLf & "            </div>" & vbCrLf & "        "))
            Return ctrl
        End Function

        ''' <summary>
        ''' The party, city, area, state and group lists have no server Panel around them; their
        ''' surrounding markup is literal text added directly in __BuildControlContent2.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlchkParty() As CheckBoxList
            Dim ctrl As CheckBoxList = New CheckBoxList()
            Me.chkParty = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkParty"
            ctrl.RepeatLayout = RepeatLayout.UnorderedList
            Return ctrl
        End Function

        ''' <summary>
        ''' Ok button for the party list, with the same automatic ID and Filter_Changed hookup as
        ''' the others.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control4() As Button
            Dim ctrl As Button = New Button()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.Text = "Ok"
            ctrl.CssClass = "oa-btn"
            RemoveHandler ctrl.Click, AddressOf Me.Filter_Changed
            AddHandler ctrl.Click, AddressOf Me.Filter_Changed
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlchkCity() As CheckBoxList
            Dim ctrl As CheckBoxList = New CheckBoxList()
            Me.chkCity = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkCity"
            ctrl.RepeatLayout = RepeatLayout.UnorderedList
            Return ctrl
        End Function

        ''' <summary>
        ''' Ok button for the city list.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control5() As Button
            Dim ctrl As Button = New Button()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.Text = "Ok"
            ctrl.CssClass = "oa-btn"
            RemoveHandler ctrl.Click, AddressOf Me.Filter_Changed
            AddHandler ctrl.Click, AddressOf Me.Filter_Changed
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlchkArea() As CheckBoxList
            Dim ctrl As CheckBoxList = New CheckBoxList()
            Me.chkArea = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkArea"
            ctrl.RepeatLayout = RepeatLayout.UnorderedList
            Return ctrl
        End Function

        ''' <summary>
        ''' Ok button for the area list.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control6() As Button
            Dim ctrl As Button = New Button()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.Text = "Ok"
            ctrl.CssClass = "oa-btn"
            RemoveHandler ctrl.Click, AddressOf Me.Filter_Changed
            AddHandler ctrl.Click, AddressOf Me.Filter_Changed
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlchkState() As CheckBoxList
            Dim ctrl As CheckBoxList = New CheckBoxList()
            Me.chkState = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkState"
            ctrl.RepeatLayout = RepeatLayout.UnorderedList
            Return ctrl
        End Function

        ''' <summary>
        ''' Ok button for the state list.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control7() As Button
            Dim ctrl As Button = New Button()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.Text = "Ok"
            ctrl.CssClass = "oa-btn"
            RemoveHandler ctrl.Click, AddressOf Me.Filter_Changed
            AddHandler ctrl.Click, AddressOf Me.Filter_Changed
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlchkGroup() As CheckBoxList
            Dim ctrl As CheckBoxList = New CheckBoxList()
            Me.chkGroup = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkGroup"
            ctrl.RepeatLayout = RepeatLayout.UnorderedList
            Return ctrl
        End Function

        ''' <summary>
        ''' Ok button for the group list, the last of the seven Ok buttons.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control8() As Button
            Dim ctrl As Button = New Button()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.Text = "Ok"
            ctrl.CssClass = "oa-btn"
            RemoveHandler ctrl.Click, AddressOf Me.Filter_Changed
            AddHandler ctrl.Click, AddressOf Me.Filter_Changed
            Return ctrl
        End Function

        ''' <summary>
        ''' The empty Value means that picking "All Status" makes SelectedValue an empty string. For
        ''' every other item, Value equals Text.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control10() As ListItem
            Return New ListItem() With {.Value = "", .Text = "All Status"}
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control11() As ListItem
            Return New ListItem() With {.Value = "Dues + Not Buying", .Text = "Dues + Not Buying"}
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control12() As ListItem
            Return New ListItem() With {.Value = "Dues + Buying", .Text = "Dues + Buying"}
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control13() As ListItem
            Return New ListItem() With {.Value = "Dues + No Pattern", .Text = "Dues + No Pattern"}
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control14() As ListItem
            Return New ListItem() With {.Value = "Clear + Not Buying", .Text = "Clear + Not Buying"}
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control15() As ListItem
            Return New ListItem() With {.Value = "Regular", .Text = "Regular"}
        End Function

        ''' <summary>
        ''' Adds the six items in display order, so SelectedIndex 0 is "All Status" and
        ''' SelectedIndex 5 is "Regular". Reordering these calls changes which index maps to which
        ''' status.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control9(ByVal __ctrl As ListItemCollection)
            Dim allStatus As ListItem = Me.__BuildControl__control10()
            __ctrl.Add(allStatus)
            Dim duesNotBuying As ListItem = Me.__BuildControl__control11()
            __ctrl.Add(duesNotBuying)
            Dim duesBuying As ListItem = Me.__BuildControl__control12()
            __ctrl.Add(duesBuying)
            Dim duesNoPattern As ListItem = Me.__BuildControl__control13()
            __ctrl.Add(duesNoPattern)
            Dim clearNotBuying As ListItem = Me.__BuildControl__control14()
            __ctrl.Add(clearNotBuying)
            Dim regular As ListItem = Me.__BuildControl__control15()
            __ctrl.Add(regular)
        End Sub

        ''' <summary>
        ''' With AutoPostBack on, changing the status submits the form at once and raises
        ''' SelectedIndexChanged into Filter_Changed, with no Ok click needed. For example, choosing
        ''' "Dues + Buying" posts SelectedIndex 2 and SelectedValue "Dues + Buying".
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControldrpStatus() As DropDownList
            Dim ctrl As DropDownList = New DropDownList()
            Me.drpStatus = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "drpStatus"
            ctrl.CssClass = "oa-input"
            ctrl.AutoPostBack = True
            ' The items are added while the tree is built on every request, so a posted-back
            ' selection is matched against these same six values.
            Me.__BuildControl__control9(ctrl.Items)
            RemoveHandler ctrl.SelectedIndexChanged, AddressOf Me.Filter_Changed
            AddHandler ctrl.SelectedIndexChanged, AddressOf Me.Filter_Changed
            Return ctrl
        End Function

        ''' <summary>
        ''' Ticking or unticking posts back at once and raises CheckedChanged into Filter_Changed.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlchkOnlyDues() As CheckBox
            Dim ctrl As CheckBox = New CheckBox()
            Me.chkOnlyDues = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkOnlyDues"
            ctrl.AutoPostBack = True
            RemoveHandler ctrl.CheckedChanged, AddressOf Me.Filter_Changed
            AddHandler ctrl.CheckedChanged, AddressOf Me.Filter_Changed
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlbtnClearFilters() As LinkButton
            Dim ctrl As LinkButton = New LinkButton()
            Me.btnClearFilters = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnClearFilters"
            ctrl.CssClass = "mf-clear"
            ' A LinkButton with a lone literal child turns that literal into its Text, so the link
            ' reads "Clear filters". A click posts back into btnClearFilters_Click.
            CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl("Clear filters"))
            RemoveHandler ctrl.Click, AddressOf Me.btnClearFilters_Click
            AddHandler ctrl.Click, AddressOf Me.btnClearFilters_Click
            Return ctrl
        End Function

        ''' <summary>
        ''' Holds the report body rendered inside the element with id oaReport.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlltReport() As Literal
            Dim ctrl As Literal = New Literal()
            Me.ltReport = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "ltReport"
            ' PassThrough writes Text without encoding, so whatever the base class assigns is
            ' emitted as raw HTML.
            ctrl.Mode = LiteralMode.PassThrough
            ' With view state off, the report text is not carried across postbacks. It renders
            ' empty unless it is assigned again during the same request.
            ctrl.EnableViewState = False
            Return ctrl
        End Function

        ''' <summary>
        ''' The popup title uses the default Mode, unlike the two PassThrough literals for the
        ''' report and popup body. It also has no view state, so it must be set on each request that
        ''' shows it.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlltPopupTitle() As Literal
            Dim ctrl As Literal = New Literal()
            Me.ltPopupTitle = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "ltPopupTitle"
            ctrl.EnableViewState = False
            Return ctrl
        End Function

        ''' <summary>
        ''' Popup body: written unencoded and without view state, following the same rules as
        ''' ltReport.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlltPopup() As Literal
            Dim ctrl As Literal = New Literal()
            Me.ltPopup = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "ltPopup"
            ctrl.Mode = LiteralMode.PassThrough
            ctrl.EnableViewState = False
            Return ctrl
        End Function

        ''' <summary>
        ''' Fills "ContentPlaceHolder1". Each AddParsedSubObject call appends in render order, so
        ''' moving a call moves that element on the page.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlContent2(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            ' The toolbar opens with the from-date field; its label text sits in the literal, not
            ' in the TextBox.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div class=""oa-toolbar"">" & vbCrLf & "        <div class=""oa-field"">" & vbCrLf & "            From Date" & vbCrLf & "            "))
            Dim fromDate As TextBox = Me.__BuildControltxtFromDate()
            parser.AddParsedSubObject(fromDate)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "        <div class=""oa-field"">" & vbCrLf & "            To Date" & vbCrLf & "            "))
            Dim toDate As TextBox = Me.__BuildControltxtToDate()
            parser.AddParsedSubObject(toDate)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "        "))
            Dim showButton As Button = Me.__BuildControlbtnShow()
            parser.AddParsedSubObject(showButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            Dim refreshButton As Button = Me.__BuildControlbtnRefresh()
            parser.AddParsedSubObject(refreshButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            Dim excelButton As Button = Me.__BuildControlbtnExcel()
            parser.AddParsedSubObject(excelButton)
            ' The markup between the Excel button and the ref-party panel comes from the string
            ' resource, not from an inline literal.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(554394, 610, True))
            Dim refPartyPanel As Panel = Me.__BuildControlpnlRefParty()
            parser.AddParsedSubObject(refPartyPanel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            Dim salesmanPanel As Panel = Me.__BuildControlpnlSalesman()
            parser.AddParsedSubObject(salesmanPanel)
            ' Markup from the string resource sits between the salesman panel and the party list.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(555004, 478, True))
            Dim partyList As CheckBoxList = Me.__BuildControlchkParty()
            parser.AddParsedSubObject(partyList)
            parser.AddParsedSubObject(New LiteralControl("</div>" & vbCrLf & "                <div class=""mf-drop-foot"">" & vbCrLf & "                    "))
            Dim partyOk As Button = Me.__BuildControl__control4()
            parser.AddParsedSubObject(partyOk)
            ' Markup from the string resource sits between each inline Ok button and the next
            ' list. The same pattern repeats for city, area, state and group.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(555482, 648, True))
            Dim cityList As CheckBoxList = Me.__BuildControlchkCity()
            parser.AddParsedSubObject(cityList)
            parser.AddParsedSubObject(New LiteralControl("</div>" & vbCrLf & "                <div class=""mf-drop-foot"">" & vbCrLf & "                    "))
            Dim cityOk As Button = Me.__BuildControl__control5()
            parser.AddParsedSubObject(cityOk)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(556130, 648, True))
            Dim areaList As CheckBoxList = Me.__BuildControlchkArea()
            parser.AddParsedSubObject(areaList)
            parser.AddParsedSubObject(New LiteralControl("</div>" & vbCrLf & "                <div class=""mf-drop-foot"">" & vbCrLf & "                    "))
            Dim areaOk As Button = Me.__BuildControl__control6()
            parser.AddParsedSubObject(areaOk)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(556778, 650, True))
            Dim stateList As CheckBoxList = Me.__BuildControlchkState()
            parser.AddParsedSubObject(stateList)
            parser.AddParsedSubObject(New LiteralControl("</div>" & vbCrLf & "                <div class=""mf-drop-foot"">" & vbCrLf & "                    "))
            Dim stateOk As Button = Me.__BuildControl__control7()
            parser.AddParsedSubObject(stateOk)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(557428, 650, True))
            Dim groupList As CheckBoxList = Me.__BuildControlchkGroup()
            parser.AddParsedSubObject(groupList)
            parser.AddParsedSubObject(New LiteralControl("</div>" & vbCrLf & "                <div class=""mf-drop-foot"">" & vbCrLf & "                    "))
            Dim groupOk As Button = Me.__BuildControl__control8()
            parser.AddParsedSubObject(groupOk)
            ' After the group list's Cancel button, this literal closes the filter markup and
            ' opens the Buying Status field that holds drpStatus.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <button type=""button"" class=""oa-btn grey"" onclick=""return mfCancel(this);"">Cancel</button>" & vbCrLf & "                </div>" & vbCrLf & "            </div>" & vbCrLf & "        </div>" & vbCrLf & "        <div class=""oa-field"">" & vbCrLf & "            Buying Status" & vbCrLf & "            "))
            Dim statusList As DropDownList = Me.__BuildControldrpStatus()
            parser.AddParsedSubObject(statusList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "        <label class=""oa-check"">" & vbCrLf & "            "))
            Dim onlyDues As CheckBox = Me.__BuildControlchkOnlyDues()
            parser.AddParsedSubObject(onlyDues)
            ' The search box is plain HTML without runat="server", so its text never reaches the
            ' server. oaSearch runs in the browser on each keyup.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            Only parties with dues" & vbCrLf & "        </label>" & vbCrLf & "        <div class=""oa-field"">" & vbCrLf & "            Search" & vbCrLf & "            <input type=""text"" class=""oa-input"" placeholder=""Party / city / mobile..."" onkeyup=""oaSearch(this);"" />" & vbCrLf & "        </div>" & vbCrLf & "        "))
            Dim clearFilters As LinkButton = Me.__BuildControlbtnClearFilters()
            parser.AddParsedSubObject(clearFilters)
            ' The report is placed in a scrolling container 68vh tall, so long reports scroll
            ' inside the page instead of stretching it.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf & vbCrLf & "    <div style=""overflow: auto; height: 68vh;"">" & vbCrLf & "        <div id=""oaReport"">" & vbCrLf & "            "))
            Dim report As Literal = Me.__BuildControlltReport()
            parser.AddParsedSubObject(report)
            ' The backdrop's onclick closes the popup only when the click lands on the backdrop
            ' itself. Clicks inside .oa-modal bubble up with a different event.target and are
            ' ignored.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & vbCrLf & "    " & vbCrLf & "    <div id=""oaModal"" class=""oa-modal-bg"" onclick=""if (event.target === this) oaClosePopup();"">" & vbCrLf & "        <div class=""oa-modal"">" & vbCrLf & "            <div class=""oa-modal-head"">" & vbCrLf & "                <span>"))
            Dim popupTitle As Literal = Me.__BuildControlltPopupTitle()
            parser.AddParsedSubObject(popupTitle)
            parser.AddParsedSubObject(New LiteralControl("</span>" & vbCrLf & "                <button type=""button"" onclick=""return oaClosePopup();"">&#10006;</button>" & vbCrLf & "            </div>" & vbCrLf & "            <div class=""oa-modal-body"">" & vbCrLf & "                "))
            Dim popup As Literal = Me.__BuildControlltPopup()
            parser.AddParsedSubObject(popup)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </div>" & vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf))
        End Sub

        ''' <summary>
        ''' Sets page-level properties, then registers the two content templates. The placeholder
        ''' names "head" and "ContentPlaceHolder1" must match ContentPlaceHolder IDs in the master
        ''' page.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlTree(ByVal __ctrl As newoutstandinganalysis_aspx)
            __ctrl.Title = "UGHARANI MITRA-Outstanding Analysis"
            ' With a master page set, the master's layout supplies the page structure, and this
            ' page contributes only through the content templates below.
            __ctrl.MasterPageFile = "~/SiteMasterPage.Master"
            __ctrl.EnableEventValidation = False
            ' InitializeCulture runs before the templates are registered, so any culture set there
            ' is in place before the content is built.
            Me.InitializeCulture()
            ' Only a delegate is registered here. __BuildControlContent1 and
            ' __BuildControlContent2 run later, when the master page instantiates its
            ' placeholders.
            Me.AddContentTemplate("head", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Me.AddContentTemplate("ContentPlaceHolder1", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
            Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            ' Only whitespace literals are added at page level; all visible content comes through
            ' the two templates.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        ''' <summary>
        ''' The order matters. The resource pointer must be set before __BuildControlTree, because
        ''' the content builders call CreateResourceBasedLiteralControl. The dependencies and
        ''' request validation follow the build.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' Points this instance at the shared string resource, starting at offset 0, so every
            ' resource-based literal reads its markup from the same block.
            Me.SetStringResourcePointer(newoutstandinganalysis_aspx.__stringResource, 0)
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(newoutstandinganalysis_aspx.__fileDependencies)
            ' Turns on request validation, so form, query-string and cookie values are checked
            ' when first read later in the life cycle. Input that looks like markup raises
            ' HttpRequestValidationException at that point.
            Me.Request.ValidateInput()
        End Sub

        ''' <summary>
        ''' Returns a fixed constant, so every instance of this page type reports the same hash.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Overrides Function GetTypeHashCode() As Integer
            Return -116933937
        End Function

        ''' <summary>
        ''' Passes the request straight to the base implementation, which runs the full page life
        ''' cycle, including FrameworkInitialize above and the base-class event handlers.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
