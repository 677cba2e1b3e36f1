Option Strict On
Option Explicit On

Imports CRMREPORT
Namespace Global.ASP
Public Class global_asax
    Inherits Global.CRMREPORT.Global

    Private Shared __initialized As Boolean

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        MyBase.New()
        If (Not Global.ASP.global_asax.__initialized) Then
            Global.ASP.global_asax.__initialized = True
        End If
    End Sub

    Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(MyBase.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

End Class
End Namespace
