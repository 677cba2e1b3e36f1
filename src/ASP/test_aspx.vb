' Assembles the control tree for the ~/test.aspx page on top of the test page class, and serves it
' as an HTTP handler that needs session state. The first constructor call loads the page's string
' resource and wrapped file dependency list into shared fields, and later instances reuse them.
' FrameworkInitialize then uses those shared values and builds the tree: static markup literals
' around a head with an empty title and a form holding Button1. The builder methods also assign
' the base class's Button1 and form1 fields and hook the button's Click event to Button1_Click.
Imports CRMREPORT
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace Global.ASP
    Public Class test_aspx
        Inherits Global.CRMREPORT.test
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        ''' <summary>
        ''' Shared by every instance of the page; filled once by the first constructor call, with
        ''' this flag marking that the load has been done.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/test.aspx"
            If Not test_aspx.__initialized Then
                test_aspx.__stringResource = MyBase.ReadStringResource()
                ' One-element array, because the page's own markup file is its only dependency.
                Dim dependencies As String() = New String(0) {}
                dependencies(0) = "~/test.aspx"
                test_aspx.__fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                test_aspx.__initialized = True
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

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As HtmlTitle
            Return New HtmlTitle()
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As HtmlHead
            Dim head As New HtmlHead("head")
            Dim title As HtmlTitle = Me.__BuildControl__control3()
            DirectCast(head, IParserAccessor).AddParsedSubObject(title)
            Return head
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlButton1() As Button
            Dim buttonControl As New Button()
            Me.Button1 = buttonControl
            ' The skin is applied before ID and Text are set, so these explicit values override
            ' any values from the skin.
            buttonControl.ApplyStyleSheetSkin(Me)
            buttonControl.ID = "Button1"
            buttonControl.Text = "Button"
            ' Removing the handler first keeps it attached only once, even if this builder runs
            ' again for the same button.
            RemoveHandler buttonControl.Click, AddressOf MyBase.Button1_Click
            AddHandler buttonControl.Click, AddressOf MyBase.Button1_Click
            Return buttonControl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlform1() As HtmlForm
            Dim formControl As New HtmlForm()
            Me.form1 = formControl
            formControl.ID = "form1"
            ' Literals and the button are appended in source order, which is the order in which
            ' they render inside the form.
            DirectCast(formControl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "        <div>" & vbCrLf & "            "))
            Dim container As HtmlForm = formControl
            Dim buttonControl As Button = Me.__BuildControlButton1()
            DirectCast(container, IParserAccessor).AddParsedSubObject(buttonControl)
            DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "    "))
            Return formControl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(__ctrl As test_aspx)
            ' Culture is set before any child control is created, so every control built below
            ' sees the page's culture.
            Me.InitializeCulture()
            DirectCast(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html>" & vbCrLf & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
            Dim container As test_aspx = __ctrl
            Dim head As HtmlHead = Me.__BuildControl__control2()
            DirectCast(container, IParserAccessor).AddParsedSubObject(head)
            DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    "))
            Dim formControl As HtmlForm = Me.__BuildControlform1()
            DirectCast(container, IParserAccessor).AddParsedSubObject(formControl)
            DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' Points the page at the shared resource loaded in the constructor, which must already
            ' have run for this value to be set.
            MyBase.SetStringResourcePointer(test_aspx.__stringResource, 0)
            Me.__BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(test_aspx.__fileDependencies)
            ' Turns on request validation, so later reads of the request's input collections are
            ' checked.
            MyBase.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 2049381004
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(context As System.Web.HttpContext)
            ' Adds no behavior of its own and hands the whole request to the base page pipeline.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
