Imports CRMREPORT
Imports System.Web
Imports System.Web.SessionState
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace Global.ASP

    Public Class refpartyperformance_aspx
        Inherits CRMREPORT.RefPartyPerformance
        Implements IRequiresSessionState, IHttpHandler

        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/RefPartyPerformance.aspx"
            If Not __initialized Then
                __stringResource = MyBase.ReadStringResource()
                Dim dependencies(1) As String
                dependencies(0) = "~/RefPartyPerformance.aspx"
                dependencies(1) = "~/SiteMasterPage.Master"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
        End Sub

        Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
            Get
                Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        Protected ReadOnly Property ApplicationInstance As global_asax
            Get
                Return CType(Me.Context.ApplicationInstance, global_asax)
            End Get
        End Property

        <DebuggerNonUserCode>
        Private Sub __BuildControlContent1(container As Control)
            DirectCast(container, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(443433, 6084, True))
        End Sub

        <DebuggerNonUserCode>
        Private Function __BuildControltxtFromDate() As TextBox
            Dim ctrl As New TextBox()
            txtFromDate = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtFromDate"
            ctrl.TextMode = TextBoxMode.Date
            ctrl.CssClass = "rp-input"
            Return ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControltxtToDate() As TextBox
            Dim ctrl As New TextBox()
            txtToDate = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtToDate"
            ctrl.TextMode = TextBoxMode.Date
            ctrl.CssClass = "rp-input"
            Return ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControldrpGroupBy() As DropDownList
            Dim ctrl As New DropDownList()
            drpGroupBy = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "drpGroupBy"
            ctrl.CssClass = "rp-input"
            Return ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlbtnShow() As Button
            Dim ctrl As New Button()
            btnShow = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnShow"
            ctrl.Text = "Show"
            ctrl.CssClass = "rp-btn"
            RemoveHandler ctrl.Click, AddressOf MyBase.btnShow_Click
            AddHandler ctrl.Click, AddressOf MyBase.btnShow_Click
            Return ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlbtnExcel() As Button
            Dim ctrl As New Button()
            btnExcel = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnExcel"
            ctrl.Text = "Excel"
            ctrl.CssClass = "rp-btn green"
            RemoveHandler ctrl.Click, AddressOf MyBase.btnExcel_Click
            AddHandler ctrl.Click, AddressOf MyBase.btnExcel_Click
            Return ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlchkGroup() As CheckBoxList
            Dim ctrl As New CheckBoxList()
            chkGroup = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkGroup"
            ctrl.RepeatLayout = RepeatLayout.UnorderedList
            Return ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control2() As Button
            Dim ctrl As New Button() With {.TemplateControl = Me}
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.Text = "Ok"
            RemoveHandler ctrl.Click, AddressOf MyBase.Filter_Changed
            AddHandler ctrl.Click, AddressOf MyBase.Filter_Changed
            Return ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlchkCity() As CheckBoxList
            Dim ctrl As New CheckBoxList()
            chkCity = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkCity"
            ctrl.RepeatLayout = RepeatLayout.UnorderedList
            Return ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control3() As Button
            Dim ctrl As New Button() With {.TemplateControl = Me}
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.Text = "Ok"
            RemoveHandler ctrl.Click, AddressOf MyBase.Filter_Changed
            AddHandler ctrl.Click, AddressOf MyBase.Filter_Changed
            Return ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlchkArea() As CheckBoxList
            Dim ctrl As New CheckBoxList()
            chkArea = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkArea"
            ctrl.RepeatLayout = RepeatLayout.UnorderedList
            Return ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control4() As Button
            Dim ctrl As New Button() With {.TemplateControl = Me}
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.Text = "Ok"
            RemoveHandler ctrl.Click, AddressOf MyBase.Filter_Changed
            AddHandler ctrl.Click, AddressOf MyBase.Filter_Changed
            Return ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlchkState() As CheckBoxList
            Dim ctrl As New CheckBoxList()
            chkState = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkState"
            ctrl.RepeatLayout = RepeatLayout.UnorderedList
            Return ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control5() As Button
            Dim ctrl As New Button() With {.TemplateControl = Me}
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.Text = "Ok"
            RemoveHandler ctrl.Click, AddressOf MyBase.Filter_Changed
            AddHandler ctrl.Click, AddressOf MyBase.Filter_Changed
            Return ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlchkRefParty() As CheckBoxList
            Dim ctrl As New CheckBoxList()
            chkRefParty = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkRefParty"
            ctrl.RepeatLayout = RepeatLayout.UnorderedList
            Return ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control6() As Button
            Dim ctrl As New Button()
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.Text = "Ok"
            RemoveHandler ctrl.Click, AddressOf MyBase.Filter_Changed
            AddHandler ctrl.Click, AddressOf MyBase.Filter_Changed
            Return ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlpnlRefParty() As Panel
            Dim ctrl As New Panel()
            pnlRefParty = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "pnlRefParty"
            ctrl.CssClass = "mf-multi"
            DirectCast(ctrl, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(449517, 440, True))
            Dim refPartyList As CheckBoxList = __BuildControlchkRefParty()
            DirectCast(ctrl, IParserAccessor).AddParsedSubObject(refPartyList)
            DirectCast(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl("</div>" & vbLf & "                <div class=""mf-drop-foot"">" & vbLf & "                    "))
            Dim okButton As Button = __BuildControl__control6()
            DirectCast(ctrl, IParserAccessor).AddParsedSubObject(okButton)
            DirectCast(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "                    <button type=""button"" class=""grey"" onclick=""return mfCancel(this);"">Cancel</button>" & vbLf & "                </div>" & vbLf & "            </div>" & vbLf & "        "))
            Return ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlchkSalesman() As CheckBoxList
            Dim ctrl As New CheckBoxList()
            chkSalesman = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkSalesman"
            ctrl.RepeatLayout = RepeatLayout.UnorderedList
            Return ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control7() As Button
            Dim ctrl As New Button()
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.Text = "Ok"
            RemoveHandler ctrl.Click, AddressOf MyBase.Filter_Changed
            AddHandler ctrl.Click, AddressOf MyBase.Filter_Changed
            Return ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlpnlSalesman() As Panel
            Dim ctrl As New Panel()
            pnlSalesman = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "pnlSalesman"
            ctrl.CssClass = "mf-multi"
            DirectCast(ctrl, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(449957, 438, True))
            Dim salesmanList As CheckBoxList = __BuildControlchkSalesman()
            DirectCast(ctrl, IParserAccessor).AddParsedSubObject(salesmanList)
            DirectCast(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl("</div>" & vbLf & "                <div class=""mf-drop-foot"">" & vbLf & "                    "))
            Dim okButton As Button = __BuildControl__control7()
            DirectCast(ctrl, IParserAccessor).AddParsedSubObject(okButton)
            DirectCast(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "                    <button type=""button"" class=""grey"" onclick=""return mfCancel(this);"">Cancel</button>" & vbLf & "                </div>" & vbLf & "            </div>" & vbLf & "        "))
            Return ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlbtnClearFilters() As LinkButton
            Dim ctrl As New LinkButton()
            btnClearFilters = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnClearFilters"
            ctrl.CssClass = "mf-clear"
            DirectCast(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl("Clear filters"))
            RemoveHandler ctrl.Click, AddressOf MyBase.btnClearFilters_Click
            AddHandler ctrl.Click, AddressOf MyBase.btnClearFilters_Click
            Return ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlltReport() As Literal
            Dim ctrl As New Literal()
            ltReport = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "ltReport"
            ctrl.Mode = LiteralMode.PassThrough
            Return ctrl
        End Function

        <DebuggerNonUserCode>
        Private Sub __BuildControlContent2(container As Control)
            DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "    <div class=""rp-toolbar"">" & vbLf & "        <div class=""rp-field"">" & vbLf & "            From Date" & vbLf & "            "))
            Dim target As Control = container
            Dim fromDateBox As TextBox = __BuildControltxtFromDate()
            DirectCast(target, IParserAccessor).AddParsedSubObject(fromDateBox)
            DirectCast(target, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "        </div>" & vbLf & "        <div class=""rp-field"">" & vbLf & "            To Date" & vbLf & "            "))
            Dim toDateBox As TextBox = __BuildControltxtToDate()
            DirectCast(target, IParserAccessor).AddParsedSubObject(toDateBox)
            DirectCast(target, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "        </div>" & vbLf & "        <div class=""rp-field"">" & vbLf & "            Group By" & vbLf & "            "))
            Dim groupByList As DropDownList = __BuildControldrpGroupBy()
            DirectCast(target, IParserAccessor).AddParsedSubObject(groupByList)
            DirectCast(target, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "        </div>" & vbLf & "        "))
            Dim showButton As Button = __BuildControlbtnShow()
            DirectCast(target, IParserAccessor).AddParsedSubObject(showButton)
            DirectCast(target, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "        "))
            Dim excelButton As Button = __BuildControlbtnExcel()
            DirectCast(target, IParserAccessor).AddParsedSubObject(excelButton)
            DirectCast(target, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(450395, 983, True))
            Dim groupList As CheckBoxList = __BuildControlchkGroup()
            DirectCast(target, IParserAccessor).AddParsedSubObject(groupList)
            DirectCast(target, IParserAccessor).AddParsedSubObject(New LiteralControl("</div>" & vbLf & "                <div class=""mf-drop-foot"">" & vbLf & "                    "))
            Dim groupOkButton As Button = __BuildControl__control2()
            DirectCast(target, IParserAccessor).AddParsedSubObject(groupOkButton)
            DirectCast(target, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(451378, 622, True))
            Dim cityList As CheckBoxList = __BuildControlchkCity()
            DirectCast(target, IParserAccessor).AddParsedSubObject(cityList)
            DirectCast(target, IParserAccessor).AddParsedSubObject(New LiteralControl("</div>" & vbLf & "                <div class=""mf-drop-foot"">" & vbLf & "                    "))
            Dim cityOkButton As Button = __BuildControl__control3()
            DirectCast(target, IParserAccessor).AddParsedSubObject(cityOkButton)
            DirectCast(target, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(452000, 622, True))
            Dim areaList As CheckBoxList = __BuildControlchkArea()
            DirectCast(target, IParserAccessor).AddParsedSubObject(areaList)
            DirectCast(target, IParserAccessor).AddParsedSubObject(New LiteralControl("</div>" & vbLf & "                <div class=""mf-drop-foot"">" & vbLf & "                    "))
            Dim areaOkButton As Button = __BuildControl__control4()
            DirectCast(target, IParserAccessor).AddParsedSubObject(areaOkButton)
            DirectCast(target, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(452622, 624, True))
            Dim stateList As CheckBoxList = __BuildControlchkState()
            DirectCast(target, IParserAccessor).AddParsedSubObject(stateList)
            DirectCast(target, IParserAccessor).AddParsedSubObject(New LiteralControl("</div>" & vbLf & "                <div class=""mf-drop-foot"">" & vbLf & "                    "))
            Dim stateOkButton As Button = __BuildControl__control5()
            DirectCast(target, IParserAccessor).AddParsedSubObject(stateOkButton)
            DirectCast(target, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "                    <button type=""button"" class=""grey"" onclick=""return mfCancel(this);"">Cancel</button>" & vbLf & "                </div>" & vbLf & "            </div>" & vbLf & "        </div>" & vbLf & "        "))
            Dim refPartyPanel As Panel = __BuildControlpnlRefParty()
            DirectCast(target, IParserAccessor).AddParsedSubObject(refPartyPanel)
            DirectCast(target, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "        "))
            Dim salesmanPanel As Panel = __BuildControlpnlSalesman()
            DirectCast(target, IParserAccessor).AddParsedSubObject(salesmanPanel)
            DirectCast(target, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "        "))
            Dim clearFiltersButton As LinkButton = __BuildControlbtnClearFilters()
            DirectCast(target, IParserAccessor).AddParsedSubObject(clearFiltersButton)
            DirectCast(target, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "    </div>" & vbLf & vbLf & "    <div style=""overflow-y: auto; height: 72vh;"">" & vbLf & "        <div id=""rpReport"">" & vbLf & "            "))
            Dim reportLiteral As Literal = __BuildControlltReport()
            DirectCast(target, IParserAccessor).AddParsedSubObject(reportLiteral)
            DirectCast(target, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "        </div>" & vbLf & "    </div>" & vbLf))
        End Sub

        <DebuggerNonUserCode>
        Private Sub __BuildControlTree(page As refpartyperformance_aspx)
            page.Title = "UGHARANI MITRA-Performance"
            page.MasterPageFile = "~/SiteMasterPage.Master"
            page.EnableEventValidation = False
            Me.InitializeCulture()
            MyBase.AddContentTemplate("head", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("ContentPlaceHolder1", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
            DirectCast(page, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & vbLf))
            DirectCast(page, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf))
        End Sub

        <DebuggerNonUserCode>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            MyBase.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -537306042
        End Function

        <DebuggerNonUserCode>
        Public Overrides Sub ProcessRequest(context As HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
