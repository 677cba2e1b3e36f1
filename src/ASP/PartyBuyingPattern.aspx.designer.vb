Option Strict On
Option Explicit On

Imports CRMREPORT
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace Global.ASP
Public Class partybuyingpattern_aspx
    Inherits CRMREPORT.PartyBuyingPattern
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/PartyBuyingPattern.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            Dim dependencies(1) As String
            dependencies(0) = "~/PartyBuyingPattern.aspx"
            dependencies(1) = "~/SiteMasterPage.Master"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    '''<summary>
    '''Profile property.
    '''</summary>
    Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    '''<summary>
    '''ApplicationInstance property.
    '''</summary>
    Protected Shadows ReadOnly Property ApplicationInstance() As global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, global_asax)
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        DirectCast(__ctrl, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(24747, 6204, True))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtAsOn() As TextBox
        Dim textBox As New TextBox()
        txtAsOn = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtAsOn"
        textBox.TextMode = TextBoxMode.Date
        textBox.CssClass = "bp-input"
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As ListItem
        Return New ListItem() With {.Value = "3", .Text = "3 Months"}
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As ListItem
        Return New ListItem() With {.Value = "6", .Text = "6 Months"}
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As ListItem
        Return New ListItem() With {.Value = "12", .Text = "12 Months", .Selected = True}
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As ListItem
        Return New ListItem() With {.Value = "24", .Text = "24 Months"}
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As ListItemCollection)
        Dim item1 As ListItem = __BuildControl__control3()
        __ctrl.Add(item1)
        Dim item2 As ListItem = __BuildControl__control4()
        __ctrl.Add(item2)
        Dim item3 As ListItem = __BuildControl__control5()
        __ctrl.Add(item3)
        Dim item4 As ListItem = __BuildControl__control6()
        __ctrl.Add(item4)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControldrpMonths() As DropDownList
        Dim dropDown As New DropDownList()
        drpMonths = dropDown
        dropDown.TemplateControl = Me
        dropDown.ApplyStyleSheetSkin(Me)
        dropDown.ID = "drpMonths"
        dropDown.CssClass = "bp-input"
        __BuildControl__control2(dropDown.Items)
        Return dropDown
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As ListItem
        Return New ListItem() With {.Value = "LATE", .Text = "Due + Stopped", .Selected = True}
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As ListItem
        Return New ListItem() With {.Value = "Due", .Text = "Due"}
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As ListItem
        Return New ListItem() With {.Value = "Stopped", .Text = "Stopped"}
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As ListItem
        Return New ListItem() With {.Value = "Regular", .Text = "Regular"}
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As ListItem
        Return New ListItem() With {.Value = "One Time", .Text = "One Time"}
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As ListItem
        Return New ListItem() With {.Value = "ALL", .Text = "All"}
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control7(ByVal __ctrl As ListItemCollection)
        Dim item1 As ListItem = __BuildControl__control8()
        __ctrl.Add(item1)
        Dim item2 As ListItem = __BuildControl__control9()
        __ctrl.Add(item2)
        Dim item3 As ListItem = __BuildControl__control10()
        __ctrl.Add(item3)
        Dim item4 As ListItem = __BuildControl__control11()
        __ctrl.Add(item4)
        Dim item5 As ListItem = __BuildControl__control12()
        __ctrl.Add(item5)
        Dim item6 As ListItem = __BuildControl__control13()
        __ctrl.Add(item6)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControldrpStatus() As DropDownList
        Dim dropDown As New DropDownList()
        drpStatus = dropDown
        dropDown.TemplateControl = Me
        dropDown.ApplyStyleSheetSkin(Me)
        dropDown.ID = "drpStatus"
        dropDown.CssClass = "bp-input"
        __BuildControl__control7(dropDown.Items)
        Return dropDown
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtSearch() As TextBox
        Dim textBox As New TextBox()
        txtSearch = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtSearch"
        textBox.CssClass = "bp-input"
        DirectCast(textBox, IAttributeAccessor).SetAttribute("placeholder", "Search...")
        DirectCast(textBox, IAttributeAccessor).SetAttribute("autocomplete", "off")
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnShow() As Button
        Dim button As New Button()
        btnShow = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnShow"
        button.Text = "Show"
        button.CssClass = "bp-btn"
        RemoveHandler button.Click, AddressOf MyBase.btnShow_Click
        AddHandler button.Click, AddressOf MyBase.btnShow_Click
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnExcel() As Button
        Dim button As New Button()
        btnExcel = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnExcel"
        button.Text = "Excel"
        button.CssClass = "bp-btn green"
        RemoveHandler button.Click, AddressOf MyBase.btnExcel_Click
        AddHandler button.Click, AddressOf MyBase.btnExcel_Click
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkGroup() As CheckBoxList
        Dim checkList As New CheckBoxList()
        chkGroup = checkList
        checkList.TemplateControl = Me
        checkList.ApplyStyleSheetSkin(Me)
        checkList.ID = "chkGroup"
        checkList.RepeatLayout = RepeatLayout.UnorderedList
        Return checkList
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control14() As Button
        Dim button As New Button() With {.TemplateControl = Me}
        button.ApplyStyleSheetSkin(Me)
        button.Text = "Ok"
        RemoveHandler button.Click, AddressOf MyBase.Filter_Changed
        AddHandler button.Click, AddressOf MyBase.Filter_Changed
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkCity() As CheckBoxList
        Dim checkList As New CheckBoxList()
        chkCity = checkList
        checkList.TemplateControl = Me
        checkList.ApplyStyleSheetSkin(Me)
        checkList.ID = "chkCity"
        checkList.RepeatLayout = RepeatLayout.UnorderedList
        Return checkList
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As Button
        Dim button As New Button() With {.TemplateControl = Me}
        button.ApplyStyleSheetSkin(Me)
        button.Text = "Ok"
        RemoveHandler button.Click, AddressOf MyBase.Filter_Changed
        AddHandler button.Click, AddressOf MyBase.Filter_Changed
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkArea() As CheckBoxList
        Dim checkList As New CheckBoxList()
        chkArea = checkList
        checkList.TemplateControl = Me
        checkList.ApplyStyleSheetSkin(Me)
        checkList.ID = "chkArea"
        checkList.RepeatLayout = RepeatLayout.UnorderedList
        Return checkList
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control16() As Button
        Dim button As New Button() With {.TemplateControl = Me}
        button.ApplyStyleSheetSkin(Me)
        button.Text = "Ok"
        RemoveHandler button.Click, AddressOf MyBase.Filter_Changed
        AddHandler button.Click, AddressOf MyBase.Filter_Changed
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkState() As CheckBoxList
        Dim checkList As New CheckBoxList()
        chkState = checkList
        checkList.TemplateControl = Me
        checkList.ApplyStyleSheetSkin(Me)
        checkList.ID = "chkState"
        checkList.RepeatLayout = RepeatLayout.UnorderedList
        Return checkList
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control17() As Button
        Dim button As New Button() With {.TemplateControl = Me}
        button.ApplyStyleSheetSkin(Me)
        button.Text = "Ok"
        RemoveHandler button.Click, AddressOf MyBase.Filter_Changed
        AddHandler button.Click, AddressOf MyBase.Filter_Changed
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkRefParty() As CheckBoxList
        Dim checkList As New CheckBoxList()
        chkRefParty = checkList
        checkList.ApplyStyleSheetSkin(Me)
        checkList.ID = "chkRefParty"
        checkList.RepeatLayout = RepeatLayout.UnorderedList
        Return checkList
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control18() As Button
        Dim button As New Button()
        button.ApplyStyleSheetSkin(Me)
        button.Text = "Ok"
        RemoveHandler button.Click, AddressOf MyBase.Filter_Changed
        AddHandler button.Click, AddressOf MyBase.Filter_Changed
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlpnlRefParty() As Panel
        Dim panel As New Panel()
        pnlRefParty = panel
        panel.TemplateControl = Me
        panel.ApplyStyleSheetSkin(Me)
        panel.ID = "pnlRefParty"
        panel.CssClass = "mf-multi"
        DirectCast(panel, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(30951, 440, True))
        Dim container As Panel = panel
        Dim checkList As CheckBoxList = __BuildControlchkRefParty()
        DirectCast(container, IParserAccessor).AddParsedSubObject(checkList)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl("</div>" & vbLf & "                <div class=""mf-drop-foot"">" & vbLf & "                    "))
        Dim okButton As Button = __BuildControl__control18()
        DirectCast(container, IParserAccessor).AddParsedSubObject(okButton)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "                    <button type=""button"" class=""grey"" onclick=""return mfCancel(this);"">Cancel</button>" & vbLf & "                </div>" & vbLf & "            </div>" & vbLf & "        "))
        Return panel
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkSalesman() As CheckBoxList
        Dim checkList As New CheckBoxList()
        chkSalesman = checkList
        checkList.ApplyStyleSheetSkin(Me)
        checkList.ID = "chkSalesman"
        checkList.RepeatLayout = RepeatLayout.UnorderedList
        Return checkList
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control19() As Button
        Dim button As New Button()
        button.ApplyStyleSheetSkin(Me)
        button.Text = "Ok"
        RemoveHandler button.Click, AddressOf MyBase.Filter_Changed
        AddHandler button.Click, AddressOf MyBase.Filter_Changed
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlpnlSalesman() As Panel
        Dim panel As New Panel()
        pnlSalesman = panel
        panel.TemplateControl = Me
        panel.ApplyStyleSheetSkin(Me)
        panel.ID = "pnlSalesman"
        panel.CssClass = "mf-multi"
        DirectCast(panel, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(31391, 438, True))
        Dim container As Panel = panel
        Dim checkList As CheckBoxList = __BuildControlchkSalesman()
        DirectCast(container, IParserAccessor).AddParsedSubObject(checkList)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl("</div>" & vbLf & "                <div class=""mf-drop-foot"">" & vbLf & "                    "))
        Dim okButton As Button = __BuildControl__control19()
        DirectCast(container, IParserAccessor).AddParsedSubObject(okButton)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "                    <button type=""button"" class=""grey"" onclick=""return mfCancel(this);"">Cancel</button>" & vbLf & "                </div>" & vbLf & "            </div>" & vbLf & "        "))
        Return panel
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnClearFilters() As LinkButton
        Dim linkButton As New LinkButton()
        btnClearFilters = linkButton
        linkButton.TemplateControl = Me
        linkButton.ApplyStyleSheetSkin(Me)
        linkButton.ID = "btnClearFilters"
        linkButton.CssClass = "mf-clear"
        DirectCast(linkButton, IParserAccessor).AddParsedSubObject(New LiteralControl("Clear filters"))
        RemoveHandler linkButton.Click, AddressOf MyBase.btnClearFilters_Click
        AddHandler linkButton.Click, AddressOf MyBase.btnClearFilters_Click
        Return linkButton
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlltReport() As Literal
        Dim literal As New Literal()
        ltReport = literal
        literal.TemplateControl = Me
        literal.ID = "ltReport"
        literal.Mode = LiteralMode.PassThrough
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        DirectCast(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "    <div class=""bp-toolbar"">" & vbLf & "        <div class=""bp-field"">" & vbLf & "            As On" & vbLf & "            "))
        Dim container As Control = __ctrl
        Dim asOnBox As TextBox = __BuildControltxtAsOn()
        DirectCast(container, IParserAccessor).AddParsedSubObject(asOnBox)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "        </div>" & vbLf & "        <div class=""bp-field"">" & vbLf & "            Look Back" & vbLf & "            "))
        Dim monthsList As DropDownList = __BuildControldrpMonths()
        DirectCast(container, IParserAccessor).AddParsedSubObject(monthsList)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "        </div>" & vbLf & "        <div class=""bp-field"">" & vbLf & "            Status" & vbLf & "            "))
        Dim statusList As DropDownList = __BuildControldrpStatus()
        DirectCast(container, IParserAccessor).AddParsedSubObject(statusList)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "        </div>" & vbLf & "        <div class=""bp-field"">" & vbLf & "            Party / Product / City" & vbLf & "            "))
        Dim searchBox As TextBox = __BuildControltxtSearch()
        DirectCast(container, IParserAccessor).AddParsedSubObject(searchBox)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "        </div>" & vbLf & "        "))
        Dim showButton As Button = __BuildControlbtnShow()
        DirectCast(container, IParserAccessor).AddParsedSubObject(showButton)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "        "))
        Dim excelButton As Button = __BuildControlbtnExcel()
        DirectCast(container, IParserAccessor).AddParsedSubObject(excelButton)
        DirectCast(container, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(31829, 811, True))
        Dim groupList As CheckBoxList = __BuildControlchkGroup()
        DirectCast(container, IParserAccessor).AddParsedSubObject(groupList)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl("</div>" & vbLf & "                <div class=""mf-drop-foot"">" & vbLf & "                    "))
        Dim groupOkButton As Button = __BuildControl__control14()
        DirectCast(container, IParserAccessor).AddParsedSubObject(groupOkButton)
        DirectCast(container, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(32640, 622, True))
        Dim cityList As CheckBoxList = __BuildControlchkCity()
        DirectCast(container, IParserAccessor).AddParsedSubObject(cityList)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl("</div>" & vbLf & "                <div class=""mf-drop-foot"">" & vbLf & "                    "))
        Dim cityOkButton As Button = __BuildControl__control15()
        DirectCast(container, IParserAccessor).AddParsedSubObject(cityOkButton)
        DirectCast(container, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(33262, 622, True))
        Dim areaList As CheckBoxList = __BuildControlchkArea()
        DirectCast(container, IParserAccessor).AddParsedSubObject(areaList)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl("</div>" & vbLf & "                <div class=""mf-drop-foot"">" & vbLf & "                    "))
        Dim areaOkButton As Button = __BuildControl__control16()
        DirectCast(container, IParserAccessor).AddParsedSubObject(areaOkButton)
        DirectCast(container, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(33884, 624, True))
        Dim stateList As CheckBoxList = __BuildControlchkState()
        DirectCast(container, IParserAccessor).AddParsedSubObject(stateList)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl("</div>" & vbLf & "                <div class=""mf-drop-foot"">" & vbLf & "                    "))
        Dim stateOkButton As Button = __BuildControl__control17()
        DirectCast(container, IParserAccessor).AddParsedSubObject(stateOkButton)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "                    <button type=""button"" class=""grey"" onclick=""return mfCancel(this);"">Cancel</button>" & vbLf & "                </div>" & vbLf & "            </div>" & vbLf & "        </div>" & vbLf & "        "))
        Dim refPartyPanel As Panel = __BuildControlpnlRefParty()
        DirectCast(container, IParserAccessor).AddParsedSubObject(refPartyPanel)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "        "))
        Dim salesmanPanel As Panel = __BuildControlpnlSalesman()
        DirectCast(container, IParserAccessor).AddParsedSubObject(salesmanPanel)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "        "))
        Dim clearButton As LinkButton = __BuildControlbtnClearFilters()
        DirectCast(container, IParserAccessor).AddParsedSubObject(clearButton)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "    </div>" & vbLf & vbLf & "    <div style=""overflow-y: auto; height: 72vh;"">" & vbLf & "        <div id=""bpReport"">" & vbLf & "            "))
        Dim reportLiteral As Literal = __BuildControlltReport()
        DirectCast(container, IParserAccessor).AddParsedSubObject(reportLiteral)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "        </div>" & vbLf & "    </div>" & vbLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As partybuyingpattern_aspx)
        __ctrl.Title = "ZENRORO MITRA-Buying Pattern"
        __ctrl.MasterPageFile = "~/SiteMasterPage.Master"
        __ctrl.EnableEventValidation = False
        Me.InitializeCulture()
        MyBase.AddContentTemplate("head", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("ContentPlaceHolder1", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
        DirectCast(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & vbLf))
        DirectCast(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
        MyBase.Request.ValidateInput()
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -1409889573
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
