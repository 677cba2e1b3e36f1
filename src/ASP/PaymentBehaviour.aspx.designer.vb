Option Strict On
Option Explicit On

Imports CRMREPORT
Imports System.Web
Imports System.Web.Profile
Imports System.Web.SessionState
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace Global.ASP
Partial Public Class paymentbehaviour_aspx
    Inherits Global.CRMREPORT.PaymentBehaviour
    Implements IRequiresSessionState, IHttpHandler

    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/PaymentBehaviour.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            Dim dependencies(2) As String
            dependencies(0) = "~/PaymentBehaviour.aspx"
            dependencies(1) = "~/SiteMasterPage.Master"
            dependencies(2) = "~/PartyFilter.ascx"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    '''<summary>
    '''Profile property.
    '''</summary>
    Protected ReadOnly Property Profile() As DefaultProfile
        Get
            Return CType(Me.Context.Profile, DefaultProfile)
        End Get
    End Property

    '''<summary>
    '''Application Instance
    '''</summary>
    Protected ReadOnly Property ApplicationInstance() As global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, global_asax)
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        CType(__ctrl, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(216756, 317, True))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtFromDate() As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtFromDate = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtFromDate"
        ctrl.TextMode = TextBoxMode.Date
        ctrl.CssClass = "rp-input"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtToDate() As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtToDate = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtToDate"
        ctrl.TextMode = TextBoxMode.Date
        ctrl.CssClass = "rp-input"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtCreditDays() As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtCreditDays = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtCreditDays"
        ctrl.Text = "30"
        ctrl.CssClass = "rp-input small"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As ListItem
        Return New ListItem() With {.Value = "ALL", .Text = "All Grades"}
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As ListItem
        Return New ListItem() With {.Value = "A", .Text = "A - pays in time"}
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As ListItem
        Return New ListItem() With {.Value = "B", .Text = "B - a little late"}
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As ListItem
        Return New ListItem() With {.Value = "C", .Text = "C - late"}
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As ListItem
        Return New ListItem() With {.Value = "D", .Text = "D - very late"}
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As ListItemCollection)
        Dim allItem As ListItem = Me.__BuildControl__control3()
        __ctrl.Add(allItem)
        Dim gradeA As ListItem = Me.__BuildControl__control4()
        __ctrl.Add(gradeA)
        Dim gradeB As ListItem = Me.__BuildControl__control5()
        __ctrl.Add(gradeB)
        Dim gradeC As ListItem = Me.__BuildControl__control6()
        __ctrl.Add(gradeC)
        Dim gradeD As ListItem = Me.__BuildControl__control7()
        __ctrl.Add(gradeD)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControldrpGrade() As DropDownList
        Dim ctrl As DropDownList = New DropDownList()
        drpGrade = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "drpGrade"
        ctrl.CssClass = "rp-input"
        ctrl.AutoPostBack = True
        Me.__BuildControl__control2(ctrl.Items)
        RemoveHandler ctrl.SelectedIndexChanged, AddressOf MyBase.Filter_Changed
        AddHandler ctrl.SelectedIndexChanged, AddressOf MyBase.Filter_Changed
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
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

    <DebuggerNonUserCode()>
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

    <DebuggerNonUserCode()>
    Private Function __BuildControlpf() As partyfilter_ascx
        Dim ctrl As partyfilter_ascx = New partyfilter_ascx()
        pf = ctrl
        ctrl.InitializeAsUserControl(Me.Page)
        ctrl.ID = "pf"
        RemoveHandler ctrl.Changed, AddressOf MyBase.Filter_Changed
        AddHandler ctrl.Changed, AddressOf MyBase.Filter_Changed
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlltReport() As Literal
        Dim ctrl As Literal = New Literal()
        ltReport = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "ltReport"
        ctrl.Mode = LiteralMode.PassThrough
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        CType(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "    <div class=""rp-toolbar"">" & vbLf & "        <div class=""rp-field"">" & vbLf & "            Bills From" & vbLf & "            "))
        Dim container As Control = __ctrl
        Dim fromDate As TextBox = Me.__BuildControltxtFromDate()
        CType(container, IParserAccessor).AddParsedSubObject(fromDate)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "        </div>" & vbLf & "        <div class=""rp-field"">" & vbLf & "            Bills To" & vbLf & "            "))
        Dim toDate As TextBox = Me.__BuildControltxtToDate()
        CType(container, IParserAccessor).AddParsedSubObject(toDate)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "        </div>" & vbLf & "        <div class=""rp-field"">" & vbLf & "            Credit Days" & vbLf & "            "))
        Dim creditDays As TextBox = Me.__BuildControltxtCreditDays()
        CType(container, IParserAccessor).AddParsedSubObject(creditDays)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "        </div>" & vbLf & "        <div class=""rp-field"">" & vbLf & "            Grade" & vbLf & "            "))
        Dim grade As DropDownList = Me.__BuildControldrpGrade()
        CType(container, IParserAccessor).AddParsedSubObject(grade)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "        </div>" & vbLf & "        "))
        Dim showButton As Button = Me.__BuildControlbtnShow()
        CType(container, IParserAccessor).AddParsedSubObject(showButton)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "        "))
        Dim refreshButton As Button = Me.__BuildControlbtnRefresh()
        CType(container, IParserAccessor).AddParsedSubObject(refreshButton)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "        "))
        Dim excelButton As Button = Me.__BuildControlbtnExcel()
        CType(container, IParserAccessor).AddParsedSubObject(excelButton)
        CType(container, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(217073, 521, True))
        Dim partyFilter As partyfilter_ascx = Me.__BuildControlpf()
        CType(container, IParserAccessor).AddParsedSubObject(partyFilter)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & vbLf & "    <div class=""rp-scroll"">" & vbLf & "        <div id=""rpReport"">" & vbLf & "            "))
        Dim report As Literal = Me.__BuildControlltReport()
        CType(container, IParserAccessor).AddParsedSubObject(report)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "        </div>" & vbLf & "    </div>" & vbLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As paymentbehaviour_aspx)
        __ctrl.Title = "UGHARANI MITRA-Payment Behaviour"
        __ctrl.MasterPageFile = "~/SiteMasterPage.Master"
        __ctrl.EnableEventValidation = False
        Me.InitializeCulture()
        MyBase.AddContentTemplate("head", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        MyBase.AddContentTemplate("ContentPlaceHolder1", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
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
        Return 845289324
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
