' Builds the login page's control tree in code and renders its form through a custom delegate. The
' form holds a script manager, username and password labels and boxes, a login button, a hidden
' terms-agreement field, a link to NEWUSER.aspx and a hidden error overlay with an OK button.
' __Renderform1 writes the surrounding markup and client script itself and reaches the form's
' children by position. The order used in __BuildControlform1 must therefore match the indexes it
' uses. The script receives the ClientIDs of txtUser, btnLogin and hdnTermsAgree so the browser
' can find those elements. Clicks go to btnLogin_Click and btnerrormsg_Click in
' CRMREPORT.WebForm1.
Imports CRMREPORT
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace Global.ASP
    ''' <summary>
    ''' Serves ~/LOGIN.aspx with its logic and control fields in CRMREPORT.WebForm1; session state
    ''' is available to the request.
    ''' </summary>
    Public Class login_aspx
        Inherits CRMREPORT.WebForm1
        Implements System.Web.SessionState.IRequiresSessionState, IHttpHandler

        ''' <summary>
        ''' Guards the one-time resource read and dependency setup shared by every instance of this
        ''' page type.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Must be set before FrameworkInitialize runs, since both the head and the render delegate
        ''' read literals from it.
        ''' </summary>
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/LOGIN.aspx"
            If Not __initialized Then
                __stringResource = MyBase.ReadStringResource()
                Dim dependencies(0) As String
                ' The .aspx file is the only dependency registered.
                dependencies(0) = "~/LOGIN.aspx"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
        End Sub

        Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
            Get
                ' Throws InvalidCastException if the configured profile is not a DefaultProfile.
                Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        Protected ReadOnly Property ApplicationInstance As global_asax
            Get
                ' Throws if the running application object is not a global_asax.
                Return CType(Me.Context.ApplicationInstance, global_asax)
            End Get
        End Property

        <DebuggerNonUserCode>
        Private Function __BuildControl__control3() As HtmlTitle
            Dim title As New HtmlTitle()
            CType(title, IParserAccessor).AddParsedSubObject(New LiteralControl("UGHARANI MITRA-Login"))
            Return title
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control4() As HtmlLink
            Dim link As New HtmlLink() With {.Href = "bootstrap.min.css"}
            ' HtmlLink has no rel property, so the attribute is set directly.
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            Return link
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control5() As HtmlMeta
            Return New HtmlMeta() With {.Name = "viewport", .Content = "width=device-width, initial-scale=1"}
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control6() As HtmlLink
            Dim link As New HtmlLink() With {.Href = "mobile.css?v=5"}
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            Return link
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control2() As HtmlHead
            Dim head As New HtmlHead("head")
            Dim title As HtmlTitle = __BuildControl__control3()
            CType(head, IParserAccessor).AddParsedSubObject(title)
            ' Unlike the form, the head uses LiteralControl children, so its text renders in the
            ' order added here.
            CType(head, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "    <!-- Bootstrap CSS -->" & vbLf & "    "))
            Dim styleLink As HtmlLink = __BuildControl__control4()
            CType(head, IParserAccessor).AddParsedSubObject(styleLink)
            ' A literal read from the string resource by offset and length, placed between the
            ' Bootstrap link and the viewport meta.
            CType(head, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(756894, 1112, True))
            Dim viewportMeta As HtmlMeta = __BuildControl__control5()
            CType(head, IParserAccessor).AddParsedSubObject(viewportMeta)
            Dim mobileLink As HtmlLink = __BuildControl__control6()
            CType(head, IParserAccessor).AddParsedSubObject(mobileLink)
            Return head
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlScriptManager1() As ScriptManager
            ' Added as the form's first child, so __Renderform1 renders it as Controls(0); a
            ' script manager has to sit inside a server form.
            Dim manager As New ScriptManager()
            ScriptManager1 = manager
            manager.ID = "ScriptManager1"
            Return manager
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControllblUser() As Label
            Dim userLabel As New Label()
            lblUser = userLabel
            userLabel.ApplyStyleSheetSkin(Me)
            userLabel.ID = "lblUser"
            userLabel.Text = "Username"
            userLabel.CssClass = "form-label"
            Return userLabel
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControltxtUser() As TextBox
            Dim userBox As New TextBox()
            ' Its ClientID is written into the client script, so renaming the ID changes the
            ' element the script looks up.
            txtUser = userBox
            userBox.ApplyStyleSheetSkin(Me)
            userBox.ID = "txtUser"
            userBox.CssClass = "form-control"
            CType(userBox, IAttributeAccessor).SetAttribute("placeholder", "Enter username")
            Return userBox
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControllblPass() As Label
            Dim passLabel As New Label()
            lblPass = passLabel
            passLabel.ApplyStyleSheetSkin(Me)
            passLabel.ID = "lblPass"
            passLabel.Text = "Password"
            passLabel.CssClass = "form-label"
            Return passLabel
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControltxtPass() As TextBox
            Dim passBox As New TextBox()
            txtPass = passBox
            passBox.ApplyStyleSheetSkin(Me)
            passBox.ID = "txtPass"
            passBox.CssClass = "form-control"
            ' Password mode renders a password input and does not send the entered value back to
            ' the browser after a postback.
            passBox.TextMode = TextBoxMode.Password
            CType(passBox, IAttributeAccessor).SetAttribute("placeholder", "Enter password")
            Return passBox
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlbtnLogin() As Button
            Dim loginButton As New Button()
            btnLogin = loginButton
            loginButton.ApplyStyleSheetSkin(Me)
            loginButton.ID = "btnLogin"
            loginButton.Text = "Login"
            loginButton.CssClass = "btn btn-login btn-block"
            ' The browser runs termsCheckBeforeLogin before submitting; a false result cancels the
            ' postback, so btnLogin_Click is not reached.
            loginButton.OnClientClick = "return termsCheckBeforeLogin();"
            RemoveHandler loginButton.Click, AddressOf MyBase.btnLogin_Click
            AddHandler loginButton.Click, AddressOf MyBase.btnLogin_Click
            Return loginButton
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlhdnTermsAgree() As HiddenField
            Dim hidden As New HiddenField()
            hdnTermsAgree = hidden
            hidden.ID = "hdnTermsAgree"
            ' Starts empty; the client script sets it to '1' when the terms are accepted, and the
            ' value is posted with the form.
            hidden.Value = ""
            Return hidden
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControllnknewregister() As LinkButton
            Dim registerLink As New LinkButton()
            lnknewregister = registerLink
            registerLink.ApplyStyleSheetSkin(Me)
            registerLink.ID = "lnknewregister"
            registerLink.Text = "New Register"
            ' This is a cross-page post: clicking submits the form to NEWUSER.aspx instead of back
            ' to this page.
            registerLink.PostBackUrl = "~/NEWUSER.aspx"
            Return registerLink
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControllblerrormsg() As Label
            Dim messageLabel As New Label()
            lblerrormsg = messageLabel
            messageLabel.ApplyStyleSheetSkin(Me)
            messageLabel.ID = "lblerrormsg"
            messageLabel.Text = ""
            ' display:block keeps the message on its own line above the OK button inside the
            ' overlay.
            CType(messageLabel, IAttributeAccessor).SetAttribute("Style", "font-weight:bold; display:block; margin-bottom:15px;")
            Return messageLabel
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlbtnerrormsg() As Button
            Dim okButton As New Button()
            btnerrormsg = okButton
            okButton.ApplyStyleSheetSkin(Me)
            okButton.ID = "btnerrormsg"
            okButton.Text = "OK"
            okButton.CssClass = "btn btn-primary"
            RemoveHandler okButton.Click, AddressOf MyBase.btnerrormsg_Click
            ' The remove/add pair leaves btnerrormsg_Click attached exactly once.
            AddHandler okButton.Click, AddressOf MyBase.btnerrormsg_Click
            Return okButton
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlerrormsg() As HtmlGenericControl
            ' A full-viewport overlay, hidden by its inline display:none; justify-content and
            ' align-items only center the inner box once display is switched to flex.
            Dim panel As New HtmlGenericControl("div")
            errormsg = panel
            panel.ID = "errormsg"
            CType(panel, IAttributeAccessor).SetAttribute("style", "display:none;" & vbLf & "     position:fixed; top:0; left:0; width:100%; height:100%;" & vbLf & "     background:rgba(0,0,0,0.6);justify-content:center; align-items:center; z-index:9999;")
            ' The white inner box holding the message label and OK button is opened and closed by
            ' literals around them, so these become the panel's own children.
            CType(panel, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "        <div style=""background:white; padding:25px; border-radius:10px; text-align:center; width:300px;"">" & vbLf & "            "))
            Dim parent As HtmlGenericControl = panel
            Dim messageLabel As Label = __BuildControllblerrormsg()
            CType(parent, IParserAccessor).AddParsedSubObject(messageLabel)
            CType(parent, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "            "))
            Dim okButton As Button = __BuildControlbtnerrormsg()
            CType(parent, IParserAccessor).AddParsedSubObject(okButton)
            CType(parent, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "        </div>" & vbLf & "    "))
            Return panel
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlform1() As HtmlForm
            Dim form As New HtmlForm()
            form1 = form
            form.ID = "form1"
            ' Each child is added with no literals between, giving fixed indexes: 0 script
            ' manager, 1 and 2 username label and box, 3 and 4 password label and box, 5 login
            ' button, 6 hidden field, 7 register link, 8 error overlay.
            Dim manager As ScriptManager = __BuildControlScriptManager1()
            CType(form, IParserAccessor).AddParsedSubObject(manager)
            Dim parent As HtmlForm = form
            Dim userLabel As Label = __BuildControllblUser()
            CType(parent, IParserAccessor).AddParsedSubObject(userLabel)
            Dim userBox As TextBox = __BuildControltxtUser()
            CType(parent, IParserAccessor).AddParsedSubObject(userBox)
            Dim passLabel As Label = __BuildControllblPass()
            CType(parent, IParserAccessor).AddParsedSubObject(passLabel)
            Dim passBox As TextBox = __BuildControltxtPass()
            CType(parent, IParserAccessor).AddParsedSubObject(passBox)
            Dim loginButton As Button = __BuildControlbtnLogin()
            CType(parent, IParserAccessor).AddParsedSubObject(loginButton)
            Dim hidden As HiddenField = __BuildControlhdnTermsAgree()
            CType(parent, IParserAccessor).AddParsedSubObject(hidden)
            Dim registerLink As LinkButton = __BuildControllnknewregister()
            CType(parent, IParserAccessor).AddParsedSubObject(registerLink)
            Dim panel As HtmlGenericControl = __BuildControlerrormsg()
            CType(parent, IParserAccessor).AddParsedSubObject(panel)
            ' The form still writes its own tag, but its children are rendered by __Renderform1
            ' instead of in collection order.
            form.SetRenderMethodDelegate(New RenderMethod(AddressOf __Renderform1))
            Return form
        End Function

        ''' <summary>
        ''' Writes the login card's markup around the form's children, picking each child by index.
        ''' Controls(5) is btnLogin and Controls(8) is the error overlay. Inserting a child before
        ''' the end shifts every later index, so the wrong control would render in each slot. After
        ''' the overlay it writes the page script, made of resource pieces and inline text with
        ''' ClientIDs spliced in between.
        ''' </summary>
        Private Sub __Renderform1(__w As HtmlTextWriter, parameterContainer As Control)
            __w.Write(vbLf & "    ")
            parameterContainer.Controls(0).RenderControl(__w)
            __w.Write(vbLf & "    <div class=""login-card"">" & vbLf & "        <h3>Login</h3>" & vbLf & "        <div class=""mb-3"">" & vbLf & "            ")
            parameterContainer.Controls(1).RenderControl(__w)
            __w.Write(vbLf & "            ")
            parameterContainer.Controls(2).RenderControl(__w)
            __w.Write(vbLf & "        </div>" & vbLf & "        <div class=""mb-3"">" & vbLf & "            ")
            parameterContainer.Controls(3).RenderControl(__w)
            __w.Write(vbLf & "            ")
            parameterContainer.Controls(4).RenderControl(__w)
            __w.Write(vbLf & "        </div>" & vbLf & "        <div class=""d-grid"">" & vbLf & "            ")
            parameterContainer.Controls(5).RenderControl(__w)
            __w.Write(vbLf & "            ")
            parameterContainer.Controls(6).RenderControl(__w)
            __w.Write(vbLf & "        </div>" & vbLf & "            <div>")
            ' The register link sits alone in a div after the d-grid block, outside the button
            ' group.
            parameterContainer.Controls(7).RenderControl(__w)
            __w.Write(" " & vbLf & "                " & vbLf & "            </div>" & vbLf & "    </div>" & vbLf & vbLf & "    ")
            parameterContainer.Controls(8).RenderControl(__w)
            ' Script text is read from the string resource by offset and length. The
            ' server-computed ClientIDs written between the pieces keep the browser lookups
            ' matched to the rendered element IDs.
            MyBase.WriteUTF8ResourceString(__w, 758006, 4973, True)
            __w.Write(txtUser.ClientID)
            MyBase.WriteUTF8ResourceString(__w, 762979, 621, True)
            __w.Write(btnLogin.ClientID)
            MyBase.WriteUTF8ResourceString(__w, 763600, 697, True)
            __w.Write(hdnTermsAgree.ClientID)
            ' Once the terms are agreed, this script sets the hidden field to '1', hides
            ' termsOverlay, sets termsOk and clicks btnLogin again, so the form posts with the
            ' agreement recorded.
            __w.Write("').value = '1';" & vbLf & "            document.getElementById('termsOverlay').style.display = 'none';" & vbLf & "            termsOk = true;" & vbLf & "            document.getElementById('")
            __w.Write(btnLogin.ClientID)
            __w.Write("').click();" & vbLf & "        }" & vbLf & vbLf & "        function termsDisagree() {" & vbLf & "            document.getElementById('")
            ' termsDisagree also looks up the hidden field by its ClientID; the rest of that
            ' function comes from the final resource piece.
            __w.Write(hdnTermsAgree.ClientID)
            MyBase.WriteUTF8ResourceString(__w, 764297, 256, True)
        End Sub

        <DebuggerNonUserCode>
        Private Sub __BuildControlTree(__ctrl As login_aspx)
            ' Culture is initialized before any control is created.
            Me.InitializeCulture()
            CType(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & vbLf & "<!DOCTYPE html>" & vbLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbLf))
            Dim page As login_aspx = __ctrl
            Dim head As HtmlHead = __BuildControl__control2()
            CType(page, IParserAccessor).AddParsedSubObject(head)
            CType(page, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "<body>" & vbLf))
            Dim form As HtmlForm = __BuildControlform1()
            CType(page, IParserAccessor).AddParsedSubObject(form)
            ' The page closes with a plain literal, unlike CompanyList, which ends with a
            ' resource-based block.
            CType(page, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & vbLf & "</body>" & vbLf & "</html>"))
        End Sub

        <DebuggerNonUserCode>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' The pointer must be set before the tree is built and before rendering, because both
            ' the head literal and __Renderform1 read from the resource.
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' Enables request validation for later reads of form, query string and cookie values,
            ' which includes the username and password fields.
            MyBase.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode>
        Public Overrides Function GetTypeHashCode() As Integer
            ' A fixed type identifier used by the page framework; its value has no meaning in this
            ' code.
            Return -2142595920
        End Function

        <DebuggerNonUserCode>
        Public Overrides Sub ProcessRequest(context As HttpContext)
            ' Hands the request to the base page pipeline unchanged.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
