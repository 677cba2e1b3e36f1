Option Strict On
Option Explicit On


Imports CRMREPORT
Namespace Global.ASP
Public Class admin_master
    Inherits Global.System.Web.UI.MasterPage

    Protected WithEvents head As Global.System.Web.UI.WebControls.ContentPlaceHolder

    Private __Template_head As Global.System.Web.UI.ITemplate

    Protected WithEvents lnksetpath As Global.System.Web.UI.HtmlControls.HtmlAnchor

    Protected WithEvents lnkcreateuser As Global.System.Web.UI.HtmlControls.HtmlAnchor

    Protected WithEvents lnkupdatekey As Global.System.Web.UI.HtmlControls.HtmlAnchor

    Protected WithEvents lnklogout As Global.System.Web.UI.HtmlControls.HtmlAnchor

    Protected WithEvents ContentPlaceHolder1 As Global.System.Web.UI.WebControls.ContentPlaceHolder

    Private __Template_ContentPlaceHolder1 As Global.System.Web.UI.ITemplate

    Protected WithEvents form1 As Global.System.Web.UI.HtmlControls.HtmlForm

    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/admin.Master"
        If Not Global.ASP.admin_master.__initialized Then
            Global.ASP.admin_master.__stringResource = Me.ReadStringResource()
            Global.ASP.admin_master.__initialized = True
        End If
        Me.ContentPlaceHolders.Add("head")
        Me.ContentPlaceHolders.Add("contentplaceholder1")
    End Sub

    Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return False
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, Global.ASP.global_asax)
        End Get
    End Property

    <Global.System.Web.UI.TemplateContainerAttribute(GetType(Global.System.Web.UI.MasterPage)), _
     Global.System.Web.UI.TemplateInstanceAttribute(Global.System.Web.UI.TemplateInstance.Single)> _
    Public Overridable Property Template_head() As Global.System.Web.UI.ITemplate
        Get
            Return Me.__Template_head
        End Get
        Set(ByVal value As Global.System.Web.UI.ITemplate)
            Me.__Template_head = value
        End Set
    End Property

    <Global.System.Web.UI.TemplateContainerAttribute(GetType(Global.System.Web.UI.MasterPage)), _
     Global.System.Web.UI.TemplateInstanceAttribute(Global.System.Web.UI.TemplateInstance.Single)> _
    Public Overridable Property Template_ContentPlaceHolder1() As Global.System.Web.UI.ITemplate
        Get
            Return Me.__Template_ContentPlaceHolder1
        End Get
        Set(ByVal value As Global.System.Web.UI.ITemplate)
            Me.__Template_ContentPlaceHolder1 = value
        End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlhead() As Global.System.Web.UI.WebControls.ContentPlaceHolder
        Dim __ctrl As Global.System.Web.UI.WebControls.ContentPlaceHolder
        __ctrl = New Global.System.Web.UI.WebControls.ContentPlaceHolder()
        Me.head = __ctrl
        __ctrl.ID = "head"
        If (Not (Me.ContentTemplates) Is Nothing) Then
            Me.__Template_head = CType(Me.ContentTemplates("head"), Global.System.Web.UI.ITemplate)
        End If
        If (Not (Me.__Template_head) Is Nothing) Then
            Me.InstantiateInContentPlaceHolder(__ctrl, Me.__Template_head)
        End If
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControllnksetpath() As Global.System.Web.UI.HtmlControls.HtmlAnchor
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlAnchor
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlAnchor()
        Me.lnksetpath = __ctrl
        __ctrl.ID = "lnksetpath"
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "nav-link")
        __ctrl.HRef = "SETFILEPATH.aspx"
        Dim parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("Set Path"))
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControllnkcreateuser() As Global.System.Web.UI.HtmlControls.HtmlAnchor
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlAnchor
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlAnchor()
        Me.lnkcreateuser = __ctrl
        __ctrl.ID = "lnkcreateuser"
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "nav-link")
        __ctrl.HRef = "CREATEUSER.aspx"
        Dim parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("Create User"))
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControllnkupdatekey() As Global.System.Web.UI.HtmlControls.HtmlAnchor
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlAnchor
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlAnchor()
        Me.lnkupdatekey = __ctrl
        __ctrl.ID = "lnkupdatekey"
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "nav-link")
        __ctrl.HRef = "SUBKEY.aspx"
        Dim parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("Key"))
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControllnklogout() As Global.System.Web.UI.HtmlControls.HtmlAnchor
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlAnchor
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlAnchor()
        Me.lnklogout = __ctrl
        __ctrl.ID = "lnklogout"
        __ctrl.HRef = "LOGIN.aspx"
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "btn logout-btn")
        Dim parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("Logout"))
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlContentPlaceHolder1() As Global.System.Web.UI.WebControls.ContentPlaceHolder
        Dim __ctrl As Global.System.Web.UI.WebControls.ContentPlaceHolder
        __ctrl = New Global.System.Web.UI.WebControls.ContentPlaceHolder()
        Me.ContentPlaceHolder1 = __ctrl
        __ctrl.ID = "ContentPlaceHolder1"
        If (Not (Me.ContentTemplates) Is Nothing) Then
            Me.__Template_ContentPlaceHolder1 = CType(Me.ContentTemplates("ContentPlaceHolder1"), Global.System.Web.UI.ITemplate)
        End If
        If (Not (Me.__Template_ContentPlaceHolder1) Is Nothing) Then
            Me.InstantiateInContentPlaceHolder(__ctrl, Me.__Template_ContentPlaceHolder1)
        End If
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlform1() As Global.System.Web.UI.HtmlControls.HtmlForm
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlForm
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlForm()
        Me.form1 = __ctrl
        __ctrl.ID = "form1"
        Dim parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
        Dim icb As Global.System.Web.UI.Control = Me.__BuildControllnksetpath()
        parser.AddParsedSubObject(icb)
        Dim icc As Global.System.Web.UI.Control = Me.__BuildControllnkcreateuser()
        parser.AddParsedSubObject(icc)
        Dim icd As Global.System.Web.UI.Control = Me.__BuildControllnkupdatekey()
        parser.AddParsedSubObject(icd)
        Dim ice As Global.System.Web.UI.Control = Me.__BuildControllnklogout()
        parser.AddParsedSubObject(ice)
        Dim icf As Global.System.Web.UI.Control = Me.__BuildControlContentPlaceHolder1()
        parser.AddParsedSubObject(icf)
        __ctrl.SetRenderMethodDelegate(New Global.System.Web.UI.RenderMethod(AddressOf Me.__Renderform1))
        Return __ctrl
    End Function

    Private Sub __Renderform1(ByVal __w As Global.System.Web.UI.HtmlTextWriter, ByVal parameterContainer As Global.System.Web.UI.Control)
        Me.WriteUTF8ResourceString(__w, 262597, 519, False)
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write("
                </li>
                <li class=""nav-item"">
                    ")
        parameterContainer.Controls(1).RenderControl(__w)
        __w.Write("
                </li>
                <li class=""nav-item"">
                    ")
        parameterContainer.Controls(2).RenderControl(__w)
        __w.Write("
                </li>
            </ul>

            ")
        parameterContainer.Controls(3).RenderControl(__w)
        __w.Write("
        </div>
    </nav>

    <!-- ✅ Main Page Content -->
    <div class=""main-content"">
        ")
        parameterContainer.Controls(4).RenderControl(__w)
        __w.Write("
    </div>

    <!-- ✅ Footer -->
    <footer>
        © ")
        __w.Write(System.DateTime.Now.Year)
        __w.Write(" CRMREPORT Admin Panel. All Rights Reserved.
    </footer>
")
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControlTree(ByVal __ctrl As Global.ASP.admin_master)
        Dim parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
        Dim ic As Global.System.Web.UI.Control = Me.CreateResourceBasedLiteralControl(263116, 1697, True)
        parser.AddParsedSubObject(ic)
        Dim ich As Global.System.Web.UI.Control = Me.__BuildControlhead()
        parser.AddParsedSubObject(ich)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("
</head>

<body>
"))
        Dim ici As Global.System.Web.UI.Control = Me.__BuildControlform1()
        parser.AddParsedSubObject(ici)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("

<script src=""bootstrap.bundle.min.js""></script>"))
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(Global.ASP.admin_master.__stringResource, 0)
        Me.__BuildControlTree(Me)
    End Sub

End Class
End Namespace
