Option Strict On
Option Explicit On

Imports CRMREPORT
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace Global.ASP
Partial Public Class creditrisk_aspx
    Inherits Global.CRMREPORT.CreditRisk
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    '''<summary>
    '''btnRefresh control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected btnRefresh As Global.System.Web.UI.WebControls.Button

    Private Shared __initialized As Boolean

    Private Shared __stringResource As Object

    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/CreditRisk.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            Dim dependencies(2) As String
            dependencies(0) = "~/CreditRisk.aspx"
            dependencies(1) = "~/SiteMasterPage.Master"
            dependencies(2) = "~/PartyFilter.ascx"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    '''<summary>
    '''Profile property.
    '''</summary>
    '''<remarks>
    '''Auto-generated property.
    '''</remarks>
    Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    '''<summary>
    '''ApplicationInstance property.
    '''</summary>
    '''<remarks>
    '''Auto-generated property.
    '''</remarks>
    Protected ReadOnly Property ApplicationInstance() As global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, global_asax)
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        CType(__ctrl, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(23191, 436, True))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtAsOn() As TextBox
        Dim asOnBox As New TextBox()
        txtAsOn = asOnBox
        asOnBox.TemplateControl = Me
        asOnBox.ApplyStyleSheetSkin(Me)
        asOnBox.ID = "txtAsOn"
        asOnBox.TextMode = TextBoxMode.Date
        asOnBox.CssClass = "rp-input"
        Return asOnBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtLimit() As TextBox
        Dim limitBox As New TextBox()
        txtLimit = limitBox
        limitBox.TemplateControl = Me
        limitBox.ApplyStyleSheetSkin(Me)
        limitBox.ID = "txtLimit"
        limitBox.Text = "100000"
        limitBox.CssClass = "rp-input"
        Return limitBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtOverdueDays() As TextBox
        Dim overdueBox As New TextBox()
        txtOverdueDays = overdueBox
        overdueBox.TemplateControl = Me
        overdueBox.ApplyStyleSheetSkin(Me)
        overdueBox.ID = "txtOverdueDays"
        overdueBox.Text = "60"
        overdueBox.CssClass = "rp-input small"
        Return overdueBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtBuyingDays() As TextBox
        Dim buyingBox As New TextBox()
        txtBuyingDays = buyingBox
        buyingBox.TemplateControl = Me
        buyingBox.ApplyStyleSheetSkin(Me)
        buyingBox.ID = "txtBuyingDays"
        buyingBox.Text = "30"
        buyingBox.CssClass = "rp-input small"
        Return buyingBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As ListItem
        Return New ListItem() With {.Value = "RISK", .Text = "High + Medium risk"}
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As ListItem
        Return New ListItem() With {.Value = "HIGH", .Text = "High risk only"}
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As ListItem
        Return New ListItem() With {.Value = "ALL", .Text = "All parties with outstanding"}
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As ListItemCollection)
        Dim riskItem As ListItem = __BuildControl__control3()
        __ctrl.Add(riskItem)
        Dim highItem As ListItem = __BuildControl__control4()
        __ctrl.Add(highItem)
        Dim allItem As ListItem = __BuildControl__control5()
        __ctrl.Add(allItem)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControldrpRisk() As DropDownList
        Dim riskList As New DropDownList()
        drpRisk = riskList
        riskList.TemplateControl = Me
        riskList.ApplyStyleSheetSkin(Me)
        riskList.ID = "drpRisk"
        riskList.CssClass = "rp-input"
        riskList.AutoPostBack = True
        __BuildControl__control2(riskList.Items)
        RemoveHandler riskList.SelectedIndexChanged, AddressOf MyBase.Filter_Changed
        AddHandler riskList.SelectedIndexChanged, AddressOf MyBase.Filter_Changed
        Return riskList
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnShow() As Button
        Dim showButton As New Button()
        btnShow = showButton
        showButton.TemplateControl = Me
        showButton.ApplyStyleSheetSkin(Me)
        showButton.ID = "btnShow"
        showButton.Text = "Show"
        showButton.CssClass = "rp-btn"
        RemoveHandler showButton.Click, AddressOf MyBase.btnShow_Click
        AddHandler showButton.Click, AddressOf MyBase.btnShow_Click
        Return showButton
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnExcel() As Button
        Dim excelButton As New Button()
        btnExcel = excelButton
        excelButton.TemplateControl = Me
        excelButton.ApplyStyleSheetSkin(Me)
        excelButton.ID = "btnExcel"
        excelButton.Text = "Excel"
        excelButton.CssClass = "rp-btn green"
        RemoveHandler excelButton.Click, AddressOf MyBase.btnExcel_Click
        AddHandler excelButton.Click, AddressOf MyBase.btnExcel_Click
        Return excelButton
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnsendwhatsapp() As Button
        Dim sendButton As New Button()
        btnsendwhatsapp = sendButton
        sendButton.TemplateControl = Me
        sendButton.ApplyStyleSheetSkin(Me)
        sendButton.ID = "btnsendwhatsapp"
        sendButton.Text = "Send WhatsApp"
        sendButton.CssClass = "rp-btn green"
        sendButton.Enabled = False
        sendButton.OnClientClick = "return waOpen();"
        Return sendButton
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlpf() As partyfilter_ascx
        Dim partyFilter As New partyfilter_ascx()
        pf = partyFilter
        partyFilter.InitializeAsUserControl(Me.Page)
        partyFilter.ID = "pf"
        RemoveHandler partyFilter.Changed, AddressOf MyBase.Filter_Changed
        AddHandler partyFilter.Changed, AddressOf MyBase.Filter_Changed
        Return partyFilter
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlltReport() As Literal
        Dim reportLiteral As New Literal()
        ltReport = reportLiteral
        reportLiteral.TemplateControl = Me
        reportLiteral.ID = "ltReport"
        reportLiteral.Mode = LiteralMode.PassThrough
        Return reportLiteral
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControldrpselectformate() As DropDownList
        Dim formatList As New DropDownList()
        drpselectformate = formatList
        formatList.TemplateControl = Me
        formatList.ApplyStyleSheetSkin(Me)
        formatList.ID = "drpselectformate"
        formatList.CssClass = "wa-select"
        Return formatList
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As ListItem
        Return New ListItem() With {.Value = "", .Text = "Select Mobile Option"}
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As ListItem
        Return New ListItem() With {.Value = "1", .Text = "Mobile No1"}
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As ListItem
        Return New ListItem() With {.Value = "2", .Text = "Mobile No2"}
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As ListItem
        Return New ListItem() With {.Value = "3", .Text = "Both"}
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control7(ByVal __ctrl As ListItemCollection)
        Dim selectItem As ListItem = __BuildControl__control8()
        __ctrl.Add(selectItem)
        Dim mobile1Item As ListItem = __BuildControl__control9()
        __ctrl.Add(mobile1Item)
        Dim mobile2Item As ListItem = __BuildControl__control10()
        __ctrl.Add(mobile2Item)
        Dim bothItem As ListItem = __BuildControl__control11()
        __ctrl.Add(bothItem)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControldrpmobile() As DropDownList
        Dim mobileList As New DropDownList()
        drpmobile = mobileList
        mobileList.TemplateControl = Me
        mobileList.ApplyStyleSheetSkin(Me)
        mobileList.ID = "drpmobile"
        mobileList.CssClass = "wa-select"
        mobileList.ClientIDMode = ClientIDMode.Static
        __BuildControl__control7(mobileList.Items)
        Return mobileList
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnPreview() As Button
        Dim previewButton As New Button()
        btnPreview = previewButton
        previewButton.TemplateControl = Me
        previewButton.ApplyStyleSheetSkin(Me)
        previewButton.ID = "btnPreview"
        previewButton.Text = "Preview Message"
        previewButton.CssClass = "wa-preview-btn"
        previewButton.Enabled = False
        previewButton.OnClientClick = "return waPreviewCheck();"
        RemoveHandler previewButton.Click, AddressOf MyBase.btnPreview_Click
        AddHandler previewButton.Click, AddressOf MyBase.btnPreview_Click
        Return previewButton
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnwhatsapp() As Button
        Dim whatsAppButton As New Button()
        btnwhatsapp = whatsAppButton
        whatsAppButton.TemplateControl = Me
        whatsAppButton.ApplyStyleSheetSkin(Me)
        whatsAppButton.ID = "btnwhatsapp"
        whatsAppButton.Text = "Send WhatsApp"
        whatsAppButton.CssClass = "wa-send-btn"
        whatsAppButton.Enabled = False
        whatsAppButton.OnClientClick = "return waSendCheck();"
        RemoveHandler whatsAppButton.Click, AddressOf MyBase.btnwhatsapp_Click
        AddHandler whatsAppButton.Click, AddressOf MyBase.btnwhatsapp_Click
        Return whatsAppButton
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnSelectedIds() As HiddenField
        Dim selectedIdsField As New HiddenField()
        hdnSelectedIds = selectedIdsField
        selectedIdsField.TemplateControl = Me
        selectedIdsField.ID = "hdnSelectedIds"
        selectedIdsField.ClientIDMode = ClientIDMode.Static
        Return selectedIdsField
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlltrPreview() As Literal
        Dim previewLiteral As New Literal()
        ltrPreview = previewLiteral
        previewLiteral.TemplateControl = Me
        previewLiteral.ID = "ltrPreview"
        Return previewLiteral
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control6(ByVal __ctrl As Control)
        CType(__ctrl, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(23627, 313, True))
        Dim container As Control = __ctrl
        Dim formatList As DropDownList = __BuildControldrpselectformate()
        CType(container, IParserAccessor).AddParsedSubObject(formatList)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "                    "))
        Dim mobileList As DropDownList = __BuildControldrpmobile()
        CType(container, IParserAccessor).AddParsedSubObject(mobileList)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "                    "))
        Dim previewButton As Button = __BuildControlbtnPreview()
        CType(container, IParserAccessor).AddParsedSubObject(previewButton)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "                    "))
        Dim whatsAppButton As Button = __BuildControlbtnwhatsapp()
        CType(container, IParserAccessor).AddParsedSubObject(whatsAppButton)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "                    "))
        Dim selectedIdsField As HiddenField = __BuildControlhdnSelectedIds()
        CType(container, IParserAccessor).AddParsedSubObject(selectedIdsField)
        CType(container, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(23940, 807, True))
        Dim previewLiteral As Literal = __BuildControlltrPreview()
        CType(container, IParserAccessor).AddParsedSubObject(previewLiteral)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "                </div>" & vbLf & "            </div>" & vbLf & "        "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlupdWhatsApp() As UpdatePanel
        Dim panel As New UpdatePanel()
        updWhatsApp = panel
        panel.TemplateControl = Me
        panel.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control6))
        panel.ID = "updWhatsApp"
        panel.UpdateMode = UpdatePanelUpdateMode.Conditional
        Return panel
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        CType(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "    <div class=""rp-toolbar"">" & vbLf & "        <div class=""rp-field"">" & vbLf & "            As On" & vbLf & "            "))
        Dim container As Control = __ctrl
        Dim asOnBox As TextBox = __BuildControltxtAsOn()
        CType(container, IParserAccessor).AddParsedSubObject(asOnBox)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "        </div>" & vbLf & "        <div class=""rp-field"">" & vbLf & "            Credit Limit (Rs)" & vbLf & "            "))
        Dim limitBox As TextBox = __BuildControltxtLimit()
        CType(container, IParserAccessor).AddParsedSubObject(limitBox)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "        </div>" & vbLf & "        <div class=""rp-field"">" & vbLf & "            Overdue After (days)" & vbLf & "            "))
        Dim overdueBox As TextBox = __BuildControltxtOverdueDays()
        CType(container, IParserAccessor).AddParsedSubObject(overdueBox)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "        </div>" & vbLf & "        <div class=""rp-field"">" & vbLf & "            Still Buying (last days)" & vbLf & "            "))
        Dim buyingBox As TextBox = __BuildControltxtBuyingDays()
        CType(container, IParserAccessor).AddParsedSubObject(buyingBox)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "        </div>" & vbLf & "        <div class=""rp-field"">" & vbLf & "            Show" & vbLf & "            "))
        Dim riskList As DropDownList = __BuildControldrpRisk()
        CType(container, IParserAccessor).AddParsedSubObject(riskList)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "        </div>" & vbLf & "        "))
        Dim showButton As Button = __BuildControlbtnShow()
        CType(container, IParserAccessor).AddParsedSubObject(showButton)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "        "))
        Dim refreshButton As Button = __BuildControlbtnRefresh()
        CType(container, IParserAccessor).AddParsedSubObject(refreshButton)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "        "))
        Dim excelButton As Button = __BuildControlbtnExcel()
        CType(container, IParserAccessor).AddParsedSubObject(excelButton)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "        <button type=""button"" class=""rp-btn grey"" onclick=""return rpPrint('Credit Risk Alert');"">Print</button>" & vbLf & "        "))
        Dim sendButton As Button = __BuildControlbtnsendwhatsapp()
        CType(container, IParserAccessor).AddParsedSubObject(sendButton)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "        <div class=""rp-field"">" & vbLf & "            Search" & vbLf & "            <input type=""text"" class=""rp-input"" placeholder=""Party / city..."" onkeyup=""rpSearch(this);"" />" & vbLf & "        </div>" & vbLf & "    </div>" & vbLf & "    "))
        Dim partyFilter As partyfilter_ascx = __BuildControlpf()
        CType(container, IParserAccessor).AddParsedSubObject(partyFilter)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & vbLf & "    <div class=""rp-scroll"">" & vbLf & "        <div id=""rpReport"">" & vbLf & "            "))
        Dim reportLiteral As Literal = __BuildControlltReport()
        CType(container, IParserAccessor).AddParsedSubObject(reportLiteral)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "        </div>" & vbLf & "    </div>" & vbLf & vbLf & "    " & vbLf & "    <div id=""waOverlay"" class=""wa-overlay""></div>" & vbLf & "    " & vbLf & "    <div id=""waSending"" class=""wa-sending"">" & vbLf & "        <div class=""wa-sending-box""><div class=""wa-spinner""></div><div id=""waSendingText""></div></div>" & vbLf & "    </div>" & vbLf & vbLf & "    "))
        Dim whatsAppPanel As UpdatePanel = __BuildControlupdWhatsApp()
        CType(container, IParserAccessor).AddParsedSubObject(whatsAppPanel)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As creditrisk_aspx)
        __ctrl.Title = "UGHARANI MITRA-Credit Risk"
        __ctrl.MasterPageFile = "~/SiteMasterPage.Master"
        __ctrl.EnableEventValidation = False
        Me.InitializeCulture()
        MyBase.AddContentTemplate("head", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("ContentPlaceHolder1", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
        CType(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & vbLf))
        CType(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        MyBase.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
        MyBase.Request.ValidateInput()
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return 1976313734
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
