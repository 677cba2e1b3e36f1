' Stand-in for the AJAX Control Toolkit's two extenders, which no registry here serves.
' Only the members the pages use. There is no client script: the calendar leaves its box for a
' date typed in its Format, and the modal popup is shown or hidden on the server.
Imports System.Collections.Generic
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace AjaxControlToolkit

    Public MustInherit Class ToolkitExtender
        Inherits ExtenderControl

        Protected Overrides Function GetScriptDescriptors(targetControl As Control) As IEnumerable(Of ScriptDescriptor)
            Return New ScriptDescriptor() {}
        End Function

        Protected Overrides Function GetScriptReferences() As IEnumerable(Of ScriptReference)
            Return New ScriptReference() {}
        End Function

        ' No client script is registered, so no ScriptManager is needed.
        Protected Overrides Sub OnPreRender(e As EventArgs)
        End Sub

        Protected Overrides Sub Render(writer As HtmlTextWriter)
        End Sub

        Protected Function FindSibling(id As String) As Control
            If String.IsNullOrEmpty(id) Then Return Nothing
            Dim container As Control = NamingContainer
            Do While container IsNot Nothing
                Dim found = container.FindControl(id)
                If found IsNot Nothing Then Return found
                container = container.NamingContainer
            Loop
            Return Nothing
        End Function
    End Class

    ''' <summary>A box for a date: the user types it in <see cref="Format"/>.</summary>
    Public Class CalendarExtender
        Inherits ToolkitExtender

        Public Property Format As String = "d"

        Protected Overrides Sub OnLoad(e As EventArgs)
            MyBase.OnLoad(e)
            Dim box = TryCast(FindSibling(TargetControlID), TextBox)
            If box IsNot Nothing AndAlso String.IsNullOrEmpty(box.Attributes("placeholder")) Then box.Attributes("placeholder") = Format
        End Sub
    End Class

    ''' <summary>Keeps its popup hidden until Show() is called in the request.</summary>
    Public Class ModalPopupExtender
        Inherits ToolkitExtender

        Private shown As Boolean

        Public Property PopupControlID As String
        Public Property BackgroundCssClass As String
        Public Property DropShadow As Boolean
        Public Property CancelControlID As String

        Public Sub Show()
            shown = True
        End Sub

        Public Sub Hide()
            shown = False
        End Sub

        Protected Overrides Sub OnPreRender(e As EventArgs)
            Dim popup = FindSibling(PopupControlID)
            If TypeOf popup Is WebControl Then
                SetDisplay(DirectCast(popup, WebControl).Style)
            ElseIf TypeOf popup Is HtmlControl Then
                SetDisplay(DirectCast(popup, HtmlControl).Style)
            End If
        End Sub

        ' Under Mono, assigning a style the control already has keeps the old value: remove it first.
        Private Sub SetDisplay(style As CssStyleCollection)
            style.Remove("display")
            style.Add("display", If(shown, "block", "none"))
        End Sub
    End Class
End Namespace
