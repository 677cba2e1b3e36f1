Option Strict On
Option Explicit On

Imports CRMREPORT
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace Global.ASP
Public Class callreport_aspx
    Inherits CRMREPORT.callreport
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/callreport.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            Dim dependencies As String() = New String(1) {}
            dependencies(0) = "~/callreport.aspx"
            dependencies(1) = "~/SiteMasterPage.Master"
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

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(__ctrl As Control)
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderContent1))
    End Sub

    Private Sub __RenderContent1(__w As HtmlTextWriter, parameterContainer As Control)
        MyBase.WriteUTF8ResourceString(__w, 428158, 8675, True)
        __w.Write(hfActiveTab.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 436833, 1061, True)
        __w.Write(txtFromDate.ClientID)
        __w.Write("');" & vbLf & "            var toEl = document.getElementById('")
        __w.Write(txtToDate.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 437894, 4105, True)
        __w.Write(hfActiveTab.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 441999, 319, True)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhfActiveTab() As HiddenField
        Dim ctrl As HiddenField = New HiddenField()
        hfActiveTab = ctrl
        ctrl.TemplateControl = CType(Me, TemplateControl)
        ctrl.ID = "hfActiveTab"
        ctrl.Value = "detail"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtFromDate() As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtFromDate = ctrl
        ctrl.TemplateControl = CType(Me, TemplateControl)
        ctrl.ApplyStyleSheetSkin(CType(Me, Page))
        ctrl.ID = "txtFromDate"
        ctrl.CssClass = "cr-input"
        ctrl.TextMode = TextBoxMode.Date
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtToDate() As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtToDate = ctrl
        ctrl.TemplateControl = CType(Me, TemplateControl)
        ctrl.ApplyStyleSheetSkin(CType(Me, Page))
        ctrl.ID = "txtToDate"
        ctrl.CssClass = "cr-input"
        ctrl.TextMode = TextBoxMode.Date
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldrpParty() As DropDownList
        Dim ctrl As DropDownList = New DropDownList()
        drpParty = ctrl
        ctrl.TemplateControl = CType(Me, TemplateControl)
        ctrl.ApplyStyleSheetSkin(CType(Me, Page))
        ctrl.ID = "drpParty"
        ctrl.CssClass = "cr-input"
        ctrl.Width = New Unit(220.0R, UnitType.Pixel)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldrpRemarks() As DropDownList
        Dim ctrl As DropDownList = New DropDownList()
        drpRemarks = ctrl
        ctrl.TemplateControl = CType(Me, TemplateControl)
        ctrl.ApplyStyleSheetSkin(CType(Me, Page))
        ctrl.ID = "drpRemarks"
        ctrl.CssClass = "cr-input"
        ctrl.Width = New Unit(180.0R, UnitType.Pixel)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As ListItem
        Return New ListItem() With {.Value = "ALL", .Text = "All"}
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As ListItem
        Return New ListItem() With {.Value = "OVERDUE", .Text = "Overdue"}
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As ListItem
        Return New ListItem() With {.Value = "TODAY", .Text = "Due Today"}
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As ListItem
        Return New ListItem() With {.Value = "UPCOMING", .Text = "Upcoming"}
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(__ctrl As ListItemCollection)
        Dim allItem As ListItem = __BuildControl__control3()
        __ctrl.Add(allItem)
        Dim overdueItem As ListItem = __BuildControl__control4()
        __ctrl.Add(overdueItem)
        Dim todayItem As ListItem = __BuildControl__control5()
        __ctrl.Add(todayItem)
        Dim upcomingItem As ListItem = __BuildControl__control6()
        __ctrl.Add(upcomingItem)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldrpReminder() As DropDownList
        Dim ctrl As DropDownList = New DropDownList()
        drpReminder = ctrl
        ctrl.TemplateControl = CType(Me, TemplateControl)
        ctrl.ApplyStyleSheetSkin(CType(Me, Page))
        ctrl.ID = "drpReminder"
        ctrl.CssClass = "cr-input"
        ctrl.Width = New Unit(160.0R, UnitType.Pixel)
        __BuildControl__control2(ctrl.Items)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnShow() As Button
        Dim ctrl As Button = New Button()
        btnShow = ctrl
        ctrl.TemplateControl = CType(Me, TemplateControl)
        ctrl.ApplyStyleSheetSkin(CType(Me, Page))
        ctrl.ID = "btnShow"
        ctrl.CssClass = "cr-btn"
        ctrl.Text = "Show"
        RemoveHandler ctrl.Click, AddressOf MyBase.btnShow_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnShow_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnReset() As Button
        Dim ctrl As Button = New Button()
        btnReset = ctrl
        ctrl.TemplateControl = CType(Me, TemplateControl)
        ctrl.ApplyStyleSheetSkin(CType(Me, Page))
        ctrl.ID = "btnReset"
        ctrl.CssClass = "cr-btn cr-btn-grey"
        ctrl.Text = "Reset"
        RemoveHandler ctrl.Click, AddressOf MyBase.btnReset_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnReset_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnExport() As Button
        Dim ctrl As Button = New Button()
        btnExport = ctrl
        ctrl.TemplateControl = CType(Me, TemplateControl)
        ctrl.ApplyStyleSheetSkin(CType(Me, Page))
        ctrl.ID = "btnExport"
        ctrl.CssClass = "cr-btn cr-btn-green"
        ctrl.Text = "Export Excel"
        RemoveHandler ctrl.Click, AddressOf MyBase.btnExport_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnExport_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlltKpi() As Literal
        Dim ctrl As Literal = New Literal()
        ltKpi = ctrl
        ctrl.TemplateControl = CType(Me, TemplateControl)
        ctrl.ID = "ltKpi"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlltDetail() As Literal
        Dim ctrl As Literal = New Literal()
        ltDetail = ctrl
        ctrl.TemplateControl = CType(Me, TemplateControl)
        ctrl.ID = "ltDetail"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlltParty() As Literal
        Dim ctrl As Literal = New Literal()
        ltParty = ctrl
        ctrl.TemplateControl = CType(Me, TemplateControl)
        ctrl.ID = "ltParty"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlltRemark() As Literal
        Dim ctrl As Literal = New Literal()
        ltRemark = ctrl
        ctrl.TemplateControl = CType(Me, TemplateControl)
        ctrl.ID = "ltRemark"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlltDay() As Literal
        Dim ctrl As Literal = New Literal()
        ltDay = ctrl
        ctrl.TemplateControl = CType(Me, TemplateControl)
        ctrl.ID = "ltDay"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlltPromise() As Literal
        Dim ctrl As Literal = New Literal()
        ltPromise = ctrl
        ctrl.TemplateControl = CType(Me, TemplateControl)
        ctrl.ID = "ltPromise"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(__ctrl As Control)
        CType(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "    <div class=""main-container cr-wrapper"" style=""overflow-y: auto; height: 80vh;"">" & vbLf & vbLf & "        "))
        Dim container As Control = __ctrl
        Dim activeTab As HiddenField = __BuildControlhfActiveTab()
        CType(container, IParserAccessor).AddParsedSubObject(activeTab)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & vbLf & "        " & vbLf & "        <div class=""cr-filter no-print"">" & vbLf & "            <div class=""cr-field"">" & vbLf & "                <label>From Date</label>" & vbLf & "                "))
        Dim fromDate As TextBox = __BuildControltxtFromDate()
        CType(container, IParserAccessor).AddParsedSubObject(fromDate)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "            </div>" & vbLf & "            <div class=""cr-field"">" & vbLf & "                <label>To Date</label>" & vbLf & "                "))
        Dim toDate As TextBox = __BuildControltxtToDate()
        CType(container, IParserAccessor).AddParsedSubObject(toDate)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "            </div>" & vbLf & "            <div class=""cr-field"">" & vbLf & "                <label>Party</label>" & vbLf & "                "))
        Dim partyList As DropDownList = __BuildControldrpParty()
        CType(container, IParserAccessor).AddParsedSubObject(partyList)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "            </div>" & vbLf & "            <div class=""cr-field"">" & vbLf & "                <label>Remarks</label>" & vbLf & "                "))
        Dim remarksList As DropDownList = __BuildControldrpRemarks()
        CType(container, IParserAccessor).AddParsedSubObject(remarksList)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "            </div>" & vbLf & "            <div class=""cr-field"">" & vbLf & "                <label>Reminder Status</label>" & vbLf & "                "))
        Dim reminderList As DropDownList = __BuildControldrpReminder()
        CType(container, IParserAccessor).AddParsedSubObject(reminderList)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "            </div>" & vbLf & "            <div class=""cr-field"">" & vbLf & "                <label>&nbsp;</label>" & vbLf & "                "))
        Dim showButton As Button = __BuildControlbtnShow()
        CType(container, IParserAccessor).AddParsedSubObject(showButton)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "            </div>" & vbLf & "            <div class=""cr-field"">" & vbLf & "                <label>&nbsp;</label>" & vbLf & "                "))
        Dim resetButton As Button = __BuildControlbtnReset()
        CType(container, IParserAccessor).AddParsedSubObject(resetButton)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "            </div>" & vbLf & "            <div class=""cr-field"">" & vbLf & "                <label>&nbsp;</label>" & vbLf & "                "))
        Dim exportButton As Button = __BuildControlbtnExport()
        CType(container, IParserAccessor).AddParsedSubObject(exportButton)
        CType(container, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(442318, 474, True))
        Dim kpiLiteral As Literal = __BuildControlltKpi()
        CType(container, IParserAccessor).AddParsedSubObject(kpiLiteral)
        CType(container, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(442792, 641, True))
        Dim detailLiteral As Literal = __BuildControlltDetail()
        CType(container, IParserAccessor).AddParsedSubObject(detailLiteral)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "        </div>" & vbLf & "        <div class=""cr-pane"" data-pane=""party"">" & vbLf & "            "))
        Dim partyLiteral As Literal = __BuildControlltParty()
        CType(container, IParserAccessor).AddParsedSubObject(partyLiteral)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "        </div>" & vbLf & "        <div class=""cr-pane"" data-pane=""remark"">" & vbLf & "            "))
        Dim remarkLiteral As Literal = __BuildControlltRemark()
        CType(container, IParserAccessor).AddParsedSubObject(remarkLiteral)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "        </div>" & vbLf & "        <div class=""cr-pane"" data-pane=""day"">" & vbLf & "            "))
        Dim dayLiteral As Literal = __BuildControlltDay()
        CType(container, IParserAccessor).AddParsedSubObject(dayLiteral)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "        </div>" & vbLf & "        <div class=""cr-pane"" data-pane=""promise"">" & vbLf & "            "))
        Dim promiseLiteral As Literal = __BuildControlltPromise()
        CType(container, IParserAccessor).AddParsedSubObject(promiseLiteral)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "        </div>" & vbLf & vbLf & "    </div>" & vbLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(__ctrl As callreport_aspx)
        __ctrl.Title = "UGHARANI MITRA-Call Report"
        __ctrl.MasterPageFile = "~/SiteMasterPage.Master"
        Me.InitializeCulture()
        MyBase.AddContentTemplate("head", CType(New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)), ITemplate))
        MyBase.AddContentTemplate("ContentPlaceHolder1", CType(New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)), ITemplate))
        CType(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & vbLf))
        CType(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
        MyBase.Request.ValidateInput()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -1406845705
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(context As HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
