Option Strict On
Option Explicit On


Imports CRMREPORT
Namespace Global.ASP
Partial Public Class salesmanefficiency_aspx
    Inherits Global.CRMREPORT.SalesmanEfficiency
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
        MyBase.AppRelativeVirtualPath = "~/SalesmanEfficiency.aspx"
        If Not salesmanefficiency_aspx.__initialized Then
            salesmanefficiency_aspx.__stringResource = MyBase.ReadStringResource()
            Dim dependencies(2) As String
            dependencies(0) = "~/SalesmanEfficiency.aspx"
            dependencies(1) = "~/SiteMasterPage.Master"
            dependencies(2) = "~/PartyFilter.ascx"
            salesmanefficiency_aspx.__fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            salesmanefficiency_aspx.__initialized = True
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
        CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(201357, 317, True))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtFromDate() As System.Web.UI.WebControls.TextBox
        Dim ctrl As New System.Web.UI.WebControls.TextBox()
        txtFromDate = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtFromDate"
        ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.Date
        ctrl.CssClass = "rp-input"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtToDate() As System.Web.UI.WebControls.TextBox
        Dim ctrl As New System.Web.UI.WebControls.TextBox()
        txtToDate = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtToDate"
        ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.Date
        ctrl.CssClass = "rp-input"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldrpGroupBy() As System.Web.UI.WebControls.DropDownList
        Dim ctrl As New System.Web.UI.WebControls.DropDownList()
        drpGroupBy = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "drpGroupBy"
        ctrl.CssClass = "rp-input"
        ctrl.AutoPostBack = True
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
        CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbLf & "    <div class=""rp-toolbar"">" & vbLf & "        <div class=""rp-field"">" & vbLf & "            From Date" & vbLf & "            "))
        Dim parser As System.Web.UI.Control = __ctrl
        Dim fromDateBox As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtFromDate()
        CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(fromDateBox)
        CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbLf & "        </div>" & vbLf & "        <div class=""rp-field"">" & vbLf & "            To Date" & vbLf & "            "))
        Dim toDateBox As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtToDate()
        CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(toDateBox)
        CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbLf & "        </div>" & vbLf & "        <div class=""rp-field"">" & vbLf & "            Group By" & vbLf & "            "))
        Dim groupByList As System.Web.UI.WebControls.DropDownList = Me.__BuildControldrpGroupBy()
        CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(groupByList)
        CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbLf & "        </div>" & vbLf & "        "))
        Dim showButton As System.Web.UI.WebControls.Button = Me.__BuildControlbtnShow()
        CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(showButton)
        CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbLf & "        "))
        Dim refreshButton As System.Web.UI.WebControls.Button = Me.__BuildControlbtnRefresh()
        CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(refreshButton)
        CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbLf & "        "))
        Dim excelButton As System.Web.UI.WebControls.Button = Me.__BuildControlbtnExcel()
        CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(excelButton)
        CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(201674, 519, True))
        Dim filter As partyfilter_ascx = Me.__BuildControlpf()
        CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(filter)
        CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbLf & vbLf & "    <div class=""rp-scroll"">" & vbLf & "        <div id=""rpReport"">" & vbLf & "            "))
        Dim report As System.Web.UI.WebControls.Literal = Me.__BuildControlltReport()
        CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(report)
        CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbLf & "        </div>" & vbLf & "    </div>" & vbLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As salesmanefficiency_aspx)
        __ctrl.Title = "UGHARANI MITRA-Collection Efficiency"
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
        MyBase.SetStringResourcePointer(salesmanefficiency_aspx.__stringResource, 0)
        Me.__BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(salesmanefficiency_aspx.__fileDependencies)
        MyBase.Request.ValidateInput()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return 768460345
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
