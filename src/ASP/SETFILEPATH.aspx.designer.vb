Option Strict On
Option Explicit On


Imports CRMREPORT
Namespace Global.ASP
Public Class setfilepath_aspx
    Inherits Global.CRMREPORT.SETFILEPATH
    Implements Global.System.Web.SessionState.IRequiresSessionState, Global.System.Web.IHttpHandler

    Private Shared __initialized As Boolean

    Private Shared __stringResource As Object

    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/SETFILEPATH.aspx"
        If Not setfilepath_aspx.__initialized Then
            setfilepath_aspx.__stringResource = MyBase.ReadStringResource()
            Dim dependencies(1) As String
            dependencies(0) = "~/SETFILEPATH.aspx"
            dependencies(1) = "~/admin.Master"
            setfilepath_aspx.__fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            setfilepath_aspx.__initialized = True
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
        CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtpath() As System.Web.UI.WebControls.TextBox
        Dim ctrl As New System.Web.UI.WebControls.TextBox()
        txtpath = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtpath"
        ctrl.CssClass = "form-control"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "Enter folder path")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnsavepath() As System.Web.UI.WebControls.Button
        Dim ctrl As New System.Web.UI.WebControls.Button()
        btnsavepath = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnsavepath"
        ctrl.Text = "Save Path"
        ctrl.CssClass = "btn btn-success"
        RemoveHandler ctrl.Click, AddressOf MyBase.btnsavepath_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnsavepath_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
        CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <div id=""SetPath"">" & vbCrLf & "        <h5>Set Folder Path</h5>" & vbCrLf & "        <div class=""mb-3"">" & vbCrLf & "            "))
        Dim parser As System.Web.UI.Control = __ctrl
        Dim pathBox As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtpath()
        CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(pathBox)
        CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        </div>" & vbCrLf & "        "))
        Dim saveButton As System.Web.UI.WebControls.Button = Me.__BuildControlbtnsavepath()
        CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(saveButton)
        CType(parser, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As setfilepath_aspx)
        __ctrl.Title = "UGHARANI MITRA-Set File Path"
        __ctrl.MasterPageFile = "~/admin.Master"
        Me.InitializeCulture()
        MyBase.AddContentTemplate("head", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        MyBase.AddContentTemplate("ContentPlaceHolder1", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
        CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        MyBase.SetStringResourcePointer(setfilepath_aspx.__stringResource, 0)
        Me.__BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(setfilepath_aspx.__fileDependencies)
        MyBase.Request.ValidateInput()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return 1365362975
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
