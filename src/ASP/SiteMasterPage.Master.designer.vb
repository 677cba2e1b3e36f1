Option Strict On
Option Explicit On


Imports CRMREPORT
Namespace Global.ASP
Partial Public Class sitemasterpage_master
    Inherits CRMREPORT.MasterPage

    Protected Overloads ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected Overloads ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, Global.ASP.global_asax)
        End Get
    End Property

    Private __Template_head As Global.System.Web.UI.ITemplate

    <Global.System.Web.UI.TemplateContainer(GetType(CRMREPORT.MasterPage)), Global.System.Web.UI.TemplateInstance(Global.System.Web.UI.TemplateInstance.Single)> _
    Public Overridable Property Template_head() As Global.System.Web.UI.ITemplate
        Get
            Return Me.__Template_head
        End Get
        Set(ByVal value As Global.System.Web.UI.ITemplate)
            Me.__Template_head = value
        End Set
    End Property

    Private __Template_ContentPlaceHolder1 As Global.System.Web.UI.ITemplate

    <Global.System.Web.UI.TemplateContainer(GetType(CRMREPORT.MasterPage)), Global.System.Web.UI.TemplateInstance(Global.System.Web.UI.TemplateInstance.Single)> _
    Public Overridable Property Template_ContentPlaceHolder1() As Global.System.Web.UI.ITemplate
        Get
            Return Me.__Template_ContentPlaceHolder1
        End Get
        Set(ByVal value As Global.System.Web.UI.ITemplate)
            Me.__Template_ContentPlaceHolder1 = value
        End Set
    End Property

End Class
End Namespace
