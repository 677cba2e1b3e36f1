Option Strict On
Option Explicit On

Imports CRMREPORT
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace Global.ASP
Partial Public Class followuptoday_aspx
    Inherits Global.CRMREPORT.FollowUpToday
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    '''<summary>
    '''btnRefresh control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''</remarks>
    Protected btnRefresh As Global.System.Web.UI.WebControls.Button

    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode>
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/FollowUpToday.aspx"
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            Dim dependencies(2) As String
            dependencies(0) = "~/FollowUpToday.aspx"
            dependencies(1) = "~/SiteMasterPage.Master"
            dependencies(2) = "~/PartyFilter.ascx"
            __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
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
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        CType(__ctrl, IParserAccessor).AddParsedSubObject(Me.CreateResourceBasedLiteralControl(558078, 619, True))
    End Sub

    <DebuggerNonUserCode>
    Private Function __BuildControltxtAsOn() As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtAsOn = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtAsOn"
        ctrl.TextMode = TextBoxMode.Date
        ctrl.CssClass = "rp-input"
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControltxtOverdueDays() As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtOverdueDays = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtOverdueDays"
        ctrl.Text = "60"
        ctrl.CssClass = "rp-input small"
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControltxtInactiveDays() As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtInactiveDays = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtInactiveDays"
        ctrl.Text = "60"
        ctrl.CssClass = "rp-input small"
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control3() As ListItem
        Return New ListItem() With {.Value = "Promise", .Text = "Promise due / broken"}
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control4() As ListItem
        Return New ListItem() With {.Value = "Reminder", .Text = "Call reminder"}
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control5() As ListItem
        Return New ListItem() With {.Value = "Overdue", .Text = "Overdue bills"}
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control6() As ListItem
        Return New ListItem() With {.Value = "Inactive", .Text = "Inactive"}
    End Function

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control2(ByVal __ctrl As ListItemCollection)
        Dim promiseItem As ListItem = __BuildControl__control3()
        __ctrl.Add(promiseItem)
        Dim reminderItem As ListItem = __BuildControl__control4()
        __ctrl.Add(reminderItem)
        Dim overdueItem As ListItem = __BuildControl__control5()
        __ctrl.Add(overdueItem)
        Dim inactiveItem As ListItem = __BuildControl__control6()
        __ctrl.Add(inactiveItem)
    End Sub

    <DebuggerNonUserCode>
    Private Function __BuildControlchkReasons() As CheckBoxList
        Dim ctrl As CheckBoxList = New CheckBoxList()
        chkReasons = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "chkReasons"
        ctrl.RepeatLayout = RepeatLayout.UnorderedList
        ctrl.AutoPostBack = True
        __BuildControl__control2(ctrl.Items)
        RemoveHandler ctrl.SelectedIndexChanged, AddressOf MyBase.Filter_Changed
        AddHandler ctrl.SelectedIndexChanged, AddressOf MyBase.Filter_Changed
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlbtnShow() As Button
        Dim ctrl As Button = New Button()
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
        Dim ctrl As Button = New Button()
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
    Private Function __BuildControlbtnsendwhatsapp() As Button
        Dim ctrl As Button = New Button()
        btnsendwhatsapp = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnsendwhatsapp"
        ctrl.Text = "Send WhatsApp"
        ctrl.CssClass = "rp-btn green"
        ctrl.Enabled = False
        ctrl.OnClientClick = "return waOpen();"
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlpf() As partyfilter_ascx
        Dim ctrl As partyfilter_ascx = New partyfilter_ascx()
        pf = ctrl
        ctrl.InitializeAsUserControl(Me.Page)
        ctrl.ID = "pf"
        RemoveHandler ctrl.Changed, AddressOf MyBase.Filter_Changed
        AddHandler ctrl.Changed, AddressOf MyBase.Filter_Changed
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlltReport() As Literal
        Dim ctrl As Literal = New Literal()
        ltReport = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "ltReport"
        ctrl.Mode = LiteralMode.PassThrough
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControldrpselectformate() As DropDownList
        Dim ctrl As DropDownList = New DropDownList()
        drpselectformate = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "drpselectformate"
        ctrl.CssClass = "wa-select"
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control9() As ListItem
        Return New ListItem() With {.Value = "", .Text = "Select Mobile Option"}
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control10() As ListItem
        Return New ListItem() With {.Value = "1", .Text = "Mobile No1"}
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control11() As ListItem
        Return New ListItem() With {.Value = "2", .Text = "Mobile No2"}
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control12() As ListItem
        Return New ListItem() With {.Value = "3", .Text = "Both"}
    End Function

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control8(ByVal __ctrl As ListItemCollection)
        Dim selectItem As ListItem = __BuildControl__control9()
        __ctrl.Add(selectItem)
        Dim mobile1Item As ListItem = __BuildControl__control10()
        __ctrl.Add(mobile1Item)
        Dim mobile2Item As ListItem = __BuildControl__control11()
        __ctrl.Add(mobile2Item)
        Dim bothItem As ListItem = __BuildControl__control12()
        __ctrl.Add(bothItem)
    End Sub

    <DebuggerNonUserCode>
    Private Function __BuildControldrpmobile() As DropDownList
        Dim ctrl As DropDownList = New DropDownList()
        drpmobile = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "drpmobile"
        ctrl.CssClass = "wa-select"
        ctrl.ClientIDMode = ClientIDMode.Static
        __BuildControl__control8(ctrl.Items)
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlbtnPreview() As Button
        Dim ctrl As Button = New Button()
        btnPreview = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnPreview"
        ctrl.Text = "Preview Message"
        ctrl.CssClass = "wa-preview-btn"
        ctrl.Enabled = False
        ctrl.OnClientClick = "return waPreviewCheck();"
        RemoveHandler ctrl.Click, AddressOf MyBase.btnPreview_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnPreview_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlbtnwhatsapp() As Button
        Dim ctrl As Button = New Button()
        btnwhatsapp = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnwhatsapp"
        ctrl.Text = "Send WhatsApp"
        ctrl.CssClass = "wa-send-btn"
        ctrl.Enabled = False
        ctrl.OnClientClick = "return waSendCheck();"
        RemoveHandler ctrl.Click, AddressOf MyBase.btnwhatsapp_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnwhatsapp_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlhdnSelectedIds() As HiddenField
        Dim ctrl As HiddenField = New HiddenField()
        hdnSelectedIds = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hdnSelectedIds"
        ctrl.ClientIDMode = ClientIDMode.Static
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlltrPreview() As Literal
        Dim ctrl As Literal = New Literal()
        ltrPreview = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "ltrPreview"
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control7(ByVal __ctrl As Control)
        CType(__ctrl, IParserAccessor).AddParsedSubObject(Me.CreateResourceBasedLiteralControl(558697, 313, True))
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        Dim formatList As DropDownList = __BuildControldrpselectformate()
        parser.AddParsedSubObject(formatList)
        parser.AddParsedSubObject(New LiteralControl(vbLf & "                    "))
        Dim mobileList As DropDownList = __BuildControldrpmobile()
        parser.AddParsedSubObject(mobileList)
        parser.AddParsedSubObject(New LiteralControl(vbLf & "                    "))
        Dim previewButton As Button = __BuildControlbtnPreview()
        parser.AddParsedSubObject(previewButton)
        parser.AddParsedSubObject(New LiteralControl(vbLf & "                    "))
        Dim whatsappButton As Button = __BuildControlbtnwhatsapp()
        parser.AddParsedSubObject(whatsappButton)
        parser.AddParsedSubObject(New LiteralControl(vbLf & "                    "))
        Dim selectedIds As HiddenField = __BuildControlhdnSelectedIds()
        parser.AddParsedSubObject(selectedIds)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(559010, 807, True))
        Dim previewLiteral As Literal = __BuildControlltrPreview()
        parser.AddParsedSubObject(previewLiteral)
        parser.AddParsedSubObject(New LiteralControl(vbLf & "                </div>" & vbLf & "            </div>" & vbLf & "        "))
    End Sub

    <DebuggerNonUserCode>
    Private Function __BuildControlupdWhatsApp() As UpdatePanel
        Dim ctrl As UpdatePanel = New UpdatePanel()
        updWhatsApp = ctrl
        ctrl.TemplateControl = Me
        ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control7))
        ctrl.ID = "updWhatsApp"
        ctrl.UpdateMode = UpdatePanelUpdateMode.Conditional
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        CType(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "    <div class=""rp-toolbar"">" & vbLf & "        <div class=""rp-field"">" & vbLf & "            As On" & vbLf & "            "))
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        Dim asOnBox As TextBox = __BuildControltxtAsOn()
        parser.AddParsedSubObject(asOnBox)
        parser.AddParsedSubObject(New LiteralControl(vbLf & "        </div>" & vbLf & "        <div class=""rp-field"">" & vbLf & "            Overdue After (days)" & vbLf & "            "))
        Dim overdueBox As TextBox = __BuildControltxtOverdueDays()
        parser.AddParsedSubObject(overdueBox)
        parser.AddParsedSubObject(New LiteralControl(vbLf & "        </div>" & vbLf & "        <div class=""rp-field"">" & vbLf & "            Inactive After (days)" & vbLf & "            "))
        Dim inactiveBox As TextBox = __BuildControltxtInactiveDays()
        parser.AddParsedSubObject(inactiveBox)
        parser.AddParsedSubObject(New LiteralControl(vbLf & "        </div>" & vbLf & "        <div class=""rp-field fu-reasons"">" & vbLf & "            Reasons" & vbLf & "            "))
        Dim reasonsList As CheckBoxList = __BuildControlchkReasons()
        parser.AddParsedSubObject(reasonsList)
        parser.AddParsedSubObject(New LiteralControl(vbLf & "        </div>" & vbLf & "        "))
        Dim showButton As Button = __BuildControlbtnShow()
        parser.AddParsedSubObject(showButton)
        parser.AddParsedSubObject(New LiteralControl(vbLf & "        "))
        Dim refreshButton As Button = __BuildControlbtnRefresh()
        parser.AddParsedSubObject(refreshButton)
        parser.AddParsedSubObject(New LiteralControl(vbLf & "        "))
        Dim excelButton As Button = __BuildControlbtnExcel()
        parser.AddParsedSubObject(excelButton)
        parser.AddParsedSubObject(New LiteralControl(vbLf & "        <button type=""button"" class=""rp-btn grey"" onclick=""return rpPrint('Follow Up Due Today');"">Print</button>" & vbLf & "        "))
        Dim sendWhatsappButton As Button = __BuildControlbtnsendwhatsapp()
        parser.AddParsedSubObject(sendWhatsappButton)
        parser.AddParsedSubObject(New LiteralControl(vbLf & "        <div class=""rp-field"">" & vbLf & "            Search" & vbLf & "            <input type=""text"" class=""rp-input"" placeholder=""Party / city..."" onkeyup=""rpSearch(this);"" />" & vbLf & "        </div>" & vbLf & "    </div>" & vbLf & "    "))
        Dim partyFilter As partyfilter_ascx = __BuildControlpf()
        parser.AddParsedSubObject(partyFilter)
        parser.AddParsedSubObject(New LiteralControl(vbLf & vbLf & "    <div class=""rp-scroll"">" & vbLf & "        <div id=""rpReport"">" & vbLf & "            "))
        Dim reportLiteral As Literal = __BuildControlltReport()
        parser.AddParsedSubObject(reportLiteral)
        parser.AddParsedSubObject(New LiteralControl(vbLf & "        </div>" & vbLf & "    </div>" & vbLf & vbLf & "    " & vbLf & "    <div id=""waOverlay"" class=""wa-overlay""></div>" & vbLf & "    " & vbLf & "    <div id=""waSending"" class=""wa-sending"">" & vbLf & "        <div class=""wa-sending-box""><div class=""wa-spinner""></div><div id=""waSendingText""></div></div>" & vbLf & "    </div>" & vbLf & vbLf & "    "))
        Dim whatsappPanel As UpdatePanel = __BuildControlupdWhatsApp()
        parser.AddParsedSubObject(whatsappPanel)
        parser.AddParsedSubObject(New LiteralControl(vbLf))
    End Sub

    <DebuggerNonUserCode>
    Private Sub __BuildControlTree(ByVal __ctrl As followuptoday_aspx)
        __ctrl.Title = "UGHARANI MITRA-Follow Up Today"
        __ctrl.MasterPageFile = "~/SiteMasterPage.Master"
        __ctrl.EnableEventValidation = False
        Me.InitializeCulture()
        Me.AddContentTemplate("head", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        Me.AddContentTemplate("ContentPlaceHolder1", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
        CType(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & vbLf))
        CType(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf))
    End Sub

    <DebuggerNonUserCode>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        Me.AddWrappedFileDependencies(__fileDependencies)
        Me.Request.ValidateInput()
    End Sub

    <DebuggerNonUserCode>
    Public Overrides Function GetTypeHashCode() As Integer
        Return 845432886
    End Function

    <DebuggerNonUserCode>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
