Imports CRMREPORT
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace Global.ASP
Public Class stock_aspx
    Inherits CRMREPORT.Stock
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    Private Shared __initialized As Boolean

    Private Shared __stringResource As Object

    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/Stock.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            Dim dependencies As String() = New String(1) {}
            dependencies(0) = "~/Stock.aspx"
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

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        CType(__ctrl, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(49094, 10852, False))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnrefresh() As Button
        Dim ctrl As New Button()
        btnrefresh = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnrefresh"
        ctrl.Text = "Refresh"
        ctrl.CssClass = "btn btn-primary"
        RemoveHandler ctrl.Click, AddressOf MyBase.btnrefresh_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnrefresh_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnexcel() As Button
        Dim ctrl As New Button()
        btnexcel = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnexcel"
        ctrl.Text = "Excel"
        ctrl.CssClass = "btn btn-success"
        RemoveHandler ctrl.Click, AddressOf MyBase.btnexcel_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnexcel_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnpdf() As Button
        Dim ctrl As New Button()
        btnpdf = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnpdf"
        ctrl.Text = "PDF"
        ctrl.CssClass = "btn btn-warning"
        RemoveHandler ctrl.Click, AddressOf MyBase.btnpdf_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnpdf_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnPrintLedger() As Button
        Dim ctrl As New Button()
        btnPrintLedger = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnPrintLedger"
        ctrl.Text = "Print"
        ctrl.CssClass = "btn btn-danger"
        ctrl.OnClientClick = "printLedger(); return false;"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlltstock() As Literal
        Dim ctrl As New Literal()
        ltstock = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "ltstock"
        ctrl.Mode = LiteralMode.PassThrough
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        CType(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "    " & vbCrLf & "      <div class=""toolbar-buttons"">" & vbCrLf & "      " & vbCrLf & "      "))
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        Dim refreshButton As Button = __BuildControlbtnrefresh()
        parser.AddParsedSubObject(refreshButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "      "))
        Dim excelButton As Button = __BuildControlbtnexcel()
        parser.AddParsedSubObject(excelButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "      "))
        Dim pdfButton As Button = __BuildControlbtnpdf()
        parser.AddParsedSubObject(pdfButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "      "))
        Dim printButton As Button = __BuildControlbtnPrintLedger()
        parser.AddParsedSubObject(printButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "  </div>" & vbCrLf & "    <div style=""overflow-y: auto; height: 80vh;"">" & vbCrLf & "        <div id=""ledgerContainer"">" & vbCrLf & "    " & vbCrLf & "    "))
        Dim stockLiteral As Literal = __BuildControlltstock()
        parser.AddParsedSubObject(stockLiteral)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </div>" & vbCrLf & "        </div>" & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & "        " & vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As stock_aspx)
        __ctrl.Title = "ZENRORO DALTALIA-Stock"
        __ctrl.MasterPageFile = "~/SiteMasterPage.Master"
        __ctrl.EnableEventValidation = False
        Me.InitializeCulture()
        MyBase.AddContentTemplate("head", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        MyBase.AddContentTemplate("ContentPlaceHolder1", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
        CType(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf))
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
        Return -1872645655
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
