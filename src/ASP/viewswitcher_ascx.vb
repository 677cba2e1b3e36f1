' Renders a view-switcher block for a user control whose tree is only a render delegate. The
' delegate writes a div showing the current view and a link to the alternate view, taking all
' three values from CRMREPORT.ViewSwitcher.
Imports CRMREPORT
Imports System.Web
Imports System.Web.UI

Namespace Global.ASP
    Public Class viewswitcher_ascx
        Inherits CRMREPORT.ViewSwitcher

        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object

        <DebuggerNonUserCode>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/ViewSwitcher.ascx"
            ' Only the string resource is loaded once here; this control registers no file
            ' dependencies.
            If Not __initialized Then
                __stringResource = MyBase.ReadStringResource()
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
        Private Sub __BuildControlTree(__ctrl As viewswitcher_ascx)
            ' No child controls are created; all output comes from the render delegate.
            __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __Render__control1))
        End Sub

        ''' <summary>
        ''' Each base value is HTML-encoded before writing, so quotes or ampersands in SwitchUrl
        ''' cannot end the href attribute early. Example: CurrentView "Mobile" and AlternateView
        ''' "Desktop" produce "Mobile view | Switch to Desktop" as the visible text.
        ''' </summary>
        Private Sub __Render__control1(__w As HtmlTextWriter, parameterContainer As Control)
            __w.Write(vbCrLf & "<div id=""viewSwitcher"">" & vbCrLf & "    ")
            __w.Write(HttpUtility.HtmlEncode(MyBase.CurrentView))
            __w.Write(" view | <a href=""")
            __w.Write(HttpUtility.HtmlEncode(MyBase.SwitchUrl))
            __w.Write(""" data-ajax=""false"">Switch to ")
            __w.Write(HttpUtility.HtmlEncode(MyBase.AlternateView))
            __w.Write("</a>" & vbCrLf & "</div>")
        End Sub

        <DebuggerNonUserCode>
        Protected Overrides Sub FrameworkInitialize()
            ' The resource pointer is set before the tree is built, matching the page classes.
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
        End Sub
    End Class
End Namespace
