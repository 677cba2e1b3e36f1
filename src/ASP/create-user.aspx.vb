' Builds the Create User admin page on top of the CREATEUSER code-behind class, inside the
' admin.Master layout. The constructor loads the page's string resource and file dependencies once
' into shared fields. FrameworkInitialize then sets the resource pointer, builds the control tree
' and turns on request validation. The tree fills two master-page content regions: a markup-only
' "head" region, and a form of three text boxes, a save button and a message label. Each control
' is stored in its inherited field so the code-behind, including btnSave_Click, can read and
' update it.
Imports CRMREPORT
Namespace Global.ASP
Public Class createuser_aspx
    Inherits Global.CRMREPORT.CREATEUSER
    Implements Global.System.Web.SessionState.IRequiresSessionState, Global.System.Web.IHttpHandler

    ''' <summary>
    ''' These shared fields are filled once by the first instance's constructor and reused by every
    ''' later instance. They hold the markup resource and the file dependencies, so later requests
    ''' skip that work.
    ''' </summary>
    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <Global.System.Diagnostics.DebuggerNonUserCode>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/CREATEUSER.aspx"
        ' The guard means ReadStringResource and GetWrappedFileDependencies run only while
        ' __initialized is still False. After that, new instances reuse the cached objects.
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            Dim dependencies(1) As String
            dependencies(0) = "~/CREATEUSER.aspx"
            dependencies(1) = "~/admin.Master"
            ' Both the .aspx and the master page are listed, so the page is tied to changes in
            ' either file.
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, Global.ASP.global_asax)
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCode>
    Private Sub __BuildControlContent1(ByVal __ctrl As Global.System.Web.UI.Control)
        ' The head region holds only static markup, taken from a slice of the shared string
        ' resource rather than from an inline string.
        CType(__ctrl, Global.System.Web.UI.IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(71433, 1233, True))
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControltxtuserName() As Global.System.Web.UI.WebControls.TextBox
        Dim textBox As New Global.System.Web.UI.WebControls.TextBox()
        ' The new box is stored in the inherited txtuserName field before it is configured.
        ' Base-class code can then reach it by that field, and any code that uses the field
        ' depends on this builder having run.
        txtuserName = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtuserName"
        textBox.CssClass = "form-control"
        CType(textBox, Global.System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "Enter username")
        Return textBox
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControltxtpassword() As Global.System.Web.UI.WebControls.TextBox
        Dim textBox As New Global.System.Web.UI.WebControls.TextBox()
        txtpassword = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtpassword"
        textBox.CssClass = "form-control"
        ' With Password mode the box renders as a masked input, and its Text is not written back
        ' into the page after a postback.
        textBox.TextMode = Global.System.Web.UI.WebControls.TextBoxMode.Password
        CType(textBox, Global.System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "Enter password")
        Return textBox
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControltxtkey() As Global.System.Web.UI.WebControls.TextBox
        Dim textBox As New Global.System.Web.UI.WebControls.TextBox()
        txtkey = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtkey"
        textBox.CssClass = "form-control"
        CType(textBox, Global.System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "Enter software key")
        Return textBox
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControlbtnSave() As Global.System.Web.UI.WebControls.Button
        Dim button As New Global.System.Web.UI.WebControls.Button()
        btnSave = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnSave"
        button.Text = "💾 Save User Details"
        button.CssClass = "btn btn-save"
        ' The handler is removed before it is added, so this button never has btnSave_Click
        ' attached twice and a click runs the save logic once.
        RemoveHandler button.Click, AddressOf MyBase.btnSave_Click
        AddHandler button.Click, AddressOf MyBase.btnSave_Click
        Return button
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControllblMessage() As Global.System.Web.UI.WebControls.Label
        Dim label As New Global.System.Web.UI.WebControls.Label()
        lblMessage = label
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "lblMessage"
        label.CssClass = "message-label"
        Return label
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode>
    Private Sub __BuildControlContent2(ByVal __ctrl As Global.System.Web.UI.Control)
        ' The order of AddParsedSubObject calls is the render order. Each literal closes the
        ' previous field's div and opens the next labelled group, so moving a control means moving
        ' its surrounding literals with it.
        CType(__ctrl, Global.System.Web.UI.IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(72666, 265, False))
        Dim container As Global.System.Web.UI.Control = __ctrl
        Dim userNameBox As Global.System.Web.UI.WebControls.TextBox = __BuildControltxtuserName()
        CType(container, Global.System.Web.UI.IParserAccessor).AddParsedSubObject(userNameBox)
        ' The label's for value must match the ID set in __BuildControltxtpassword for the label
        ' to point at the box.
        CType(container, Global.System.Web.UI.IParserAccessor).AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "        </div>" & vbCrLf & vbCrLf & "        <div class=""mb-3"">" & vbCrLf & "            <label for=""txtpassword"" class=""form-label"">Password</label>" & vbCrLf & "            "))
        Dim passwordBox As Global.System.Web.UI.WebControls.TextBox = __BuildControltxtpassword()
        CType(container, Global.System.Web.UI.IParserAccessor).AddParsedSubObject(passwordBox)
        CType(container, Global.System.Web.UI.IParserAccessor).AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "        </div>" & vbCrLf & vbCrLf & "        <div class=""mb-3"">" & vbCrLf & "            <label for=""txtkey"" class=""form-label"">Software Key</label>" & vbCrLf & "            "))
        Dim keyBox As Global.System.Web.UI.WebControls.TextBox = __BuildControltxtkey()
        CType(container, Global.System.Web.UI.IParserAccessor).AddParsedSubObject(keyBox)
        CType(container, Global.System.Web.UI.IParserAccessor).AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "        </div>" & vbCrLf & vbCrLf & "        "))
        Dim saveButton As Global.System.Web.UI.WebControls.Button = __BuildControlbtnSave()
        CType(container, Global.System.Web.UI.IParserAccessor).AddParsedSubObject(saveButton)
        CType(container, Global.System.Web.UI.IParserAccessor).AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "        "))
        Dim messageLabel As Global.System.Web.UI.WebControls.Label = __BuildControllblMessage()
        CType(container, Global.System.Web.UI.IParserAccessor).AddParsedSubObject(messageLabel)
        CType(container, Global.System.Web.UI.IParserAccessor).AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf & "        </div>" & vbCrLf))
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode>
    Private Sub __BuildControlTree(ByVal __ctrl As createuser_aspx)
        __ctrl.Title = "Create User"
        ' The master page is set here because this runs before PreInit, the last point where
        ' MasterPageFile may change.
        __ctrl.MasterPageFile = "~/admin.Master"
        Me.InitializeCulture()
        ' The "head" and "ContentPlaceHolder1" keys must match placeholder IDs in admin.Master; an
        ' unmatched key fails when the page is assembled.
        MyBase.AddContentTemplate("head", New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("ContentPlaceHolder1", New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent2)))
        CType(__ctrl, Global.System.Web.UI.IParserAccessor).AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' The resource pointer must be set before __BuildControlTree, because the content builders
        ' read their literal markup through it.
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
        ' Request validation makes later reads of form, query or cookie values throw on
        ' markup-like input, such as angle-bracket text typed into a box, before btnSave_Click
        ' sees it.
        MyBase.Request.ValidateInput()
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode>
    Public Overrides Function GetTypeHashCode() As Integer
        ' A fixed constant, so every instance of this page reports the same type identity to the
        ' framework.
        Return 2144673736
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode>
    Public Overrides Sub ProcessRequest(ByVal context As Global.System.Web.HttpContext)
        ' Request handling is passed straight to the base page, which runs the whole page
        ' lifecycle, including the click event.
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
