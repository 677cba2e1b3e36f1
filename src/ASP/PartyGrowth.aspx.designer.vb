Option Strict On
Option Explicit On


Imports CRMREPORT
Namespace Global.ASP
Partial Public Class partygrowth_aspx
    Inherits Global.CRMREPORT.PartyGrowth
    Implements Global.System.Web.SessionState.IRequiresSessionState, Global.System.Web.IHttpHandler

    '''<summary>
    '''btnRefresh control.
    '''</summary>
    Protected btnRefresh As Global.System.Web.UI.WebControls.Button

    Private Shared __initialized As Boolean

    Private Shared __stringResource As Object

    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/PartyGrowth.aspx"
        If Not partygrowth_aspx.__initialized Then
            partygrowth_aspx.__stringResource = MyBase.ReadStringResource()
            Dim dependencies(2) As String
            dependencies(0) = "~/PartyGrowth.aspx"
            dependencies(1) = "~/SiteMasterPage.Master"
            dependencies(2) = "~/PartyFilter.ascx"
            partygrowth_aspx.__fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            partygrowth_aspx.__initialized = True
        End If
    End Sub

    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            Return DirectCast(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance() As global_asax
        Get
            Return DirectCast(Me.Context.ApplicationInstance, global_asax)
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
        CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(72931, 317, True))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtMonth() As System.Web.UI.WebControls.TextBox
        Dim ctrl As New System.Web.UI.WebControls.TextBox()
        txtMonth = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtMonth"
        ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.Month
        ctrl.CssClass = "rp-input"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtThreshold() As System.Web.UI.WebControls.TextBox
        Dim ctrl As New System.Web.UI.WebControls.TextBox()
        txtThreshold = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtThreshold"
        ctrl.Text = "10"
        ctrl.CssClass = "rp-input small"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Value = "ALL", .Text = "All"}
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Value = "Growing", .Text = "Growing"}
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Value = "New", .Text = "New"}
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Value = "Steady", .Text = "Steady"}
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Value = "Declining", .Text = "Declining"}
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Value = "Lost", .Text = "Lost"}
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As System.Web.UI.WebControls.ListItemCollection)
        Dim itemAll As System.Web.UI.WebControls.ListItem = Me.__BuildControl__control3()
        __ctrl.Add(itemAll)
        Dim itemGrowing As System.Web.UI.WebControls.ListItem = Me.__BuildControl__control4()
        __ctrl.Add(itemGrowing)
        Dim itemNew As System.Web.UI.WebControls.ListItem = Me.__BuildControl__control5()
        __ctrl.Add(itemNew)
        Dim itemSteady As System.Web.UI.WebControls.ListItem = Me.__BuildControl__control6()
        __ctrl.Add(itemSteady)
        Dim itemDeclining As System.Web.UI.WebControls.ListItem = Me.__BuildControl__control7()
        __ctrl.Add(itemDeclining)
        Dim itemLost As System.Web.UI.WebControls.ListItem = Me.__BuildControl__control8()
        __ctrl.Add(itemLost)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldrpStatus() As System.Web.UI.WebControls.DropDownList
        Dim ctrl As New System.Web.UI.WebControls.DropDownList()
        drpStatus = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "drpStatus"
        ctrl.CssClass = "rp-input"
        ctrl.AutoPostBack = True
        Me.__BuildControl__control2(ctrl.Items)
        RemoveHandler ctrl.SelectedIndexChanged, AddressOf MyBase.Filter_Changed
        AddHandler ctrl.SelectedIndexChanged, AddressOf MyBase.Filter_Changed
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnShow() As System.Web.UI.WebControls.Button
        Dim ctrl As New System.Web.UI.WebControls.Button()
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

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnExcel() As System.Web.UI.WebControls.Button
        Dim ctrl As New System.Web.UI.WebControls.Button()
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

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlpf() As partyfilter_ascx
        Dim ctrl As New partyfilter_ascx()
        pf = ctrl
        CType(ctrl, System.Web.UI.UserControl).InitializeAsUserControl(Me.Page)
        CType(ctrl, System.Web.UI.Control).ID = "pf"
        RemoveHandler ctrl.Changed, AddressOf MyBase.Filter_Changed
        AddHandler ctrl.Changed, AddressOf MyBase.Filter_Changed
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlltReport() As System.Web.UI.WebControls.Literal
        Dim ctrl As New System.Web.UI.WebControls.Literal()
        ltReport = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "ltReport"
        ctrl.Mode = System.Web.UI.WebControls.LiteralMode.PassThrough
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
        CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbLf & "    <div class=""rp-toolbar"">" & vbLf & "        <div class=""rp-field"">" & vbLf & "            Month" & vbLf & "            "))
        Dim parser As System.Web.UI.Control = __ctrl
        Dim monthBox As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtMonth()
        CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(monthBox)
        CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbLf & "        </div>" & vbLf & "        <div class=""rp-field"">" & vbLf & "            Growth %" & vbLf & "            "))
        Dim thresholdBox As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtThreshold()
        CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(thresholdBox)
        CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbLf & "        </div>" & vbLf & "        <div class=""rp-field"">" & vbLf & "            Status" & vbLf & "            "))
        Dim statusList As System.Web.UI.WebControls.DropDownList = Me.__BuildControldrpStatus()
        CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(statusList)
        CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbLf & "        </div>" & vbLf & "        "))
        Dim showButton As System.Web.UI.WebControls.Button = Me.__BuildControlbtnShow()
        CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(showButton)
        CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbLf & "        "))
        Dim refreshButton As System.Web.UI.WebControls.Button = Me.__BuildControlbtnRefresh()
        CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(refreshButton)
        CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbLf & "        "))
        Dim excelButton As System.Web.UI.WebControls.Button = Me.__BuildControlbtnExcel()
        CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(excelButton)
        CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(73248, 295, True))
        Dim filter As partyfilter_ascx = Me.__BuildControlpf()
        CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(filter)
        CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbLf & vbLf & "    <div class=""rp-scroll"">" & vbLf & "        <div id=""rpReport"">" & vbLf & "            "))
        Dim report As System.Web.UI.WebControls.Literal = Me.__BuildControlltReport()
        CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(report)
        CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbLf & "        </div>" & vbLf & "    </div>" & vbLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As partygrowth_aspx)
        __ctrl.Title = "UGHARANI MITRA-Party Growth"
        __ctrl.MasterPageFile = "~/SiteMasterPage.Master"
        __ctrl.EnableEventValidation = False
        Me.InitializeCulture()
        MyBase.AddContentTemplate("head", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        MyBase.AddContentTemplate("ContentPlaceHolder1", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
        CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbLf & vbLf))
        CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        MyBase.SetStringResourcePointer(partygrowth_aspx.__stringResource, 0)
        Me.__BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(partygrowth_aspx.__fileDependencies)
        MyBase.Request.ValidateInput()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -182762445
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
