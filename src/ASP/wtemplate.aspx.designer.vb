Option Strict On
Option Explicit On


Imports CRMREPORT
Namespace Global.ASP
Public Class wtemplate_aspx
    Inherits CRMREPORT.wtemplate
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/wtemplate.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            Dim dependencies(1) As String
            dependencies(0) = "~/wtemplate.aspx"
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
    Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
        __ctrl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf __RenderContent1))
    End Sub

    Private Sub __RenderContent1(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
        MyBase.WriteUTF8ResourceString(__w, 36221, 9748, True)
        __w.Write(txtmessage.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 45969, 473, True)
        __w.Write(txtMessage1.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 46442, 1037, True)
        __w.Write(txtTemplateName1.ClientID)
        __w.Write("').value = templateName;" & vbCrLf & "            document.getElementById('")
        __w.Write(txtMessage1.ClientID)
        __w.Write("').value = messageText;" & vbCrLf & "            document.getElementById(""")
        __w.Write(hdtempid.ClientID)
        __w.Write(""").value = tempid;" & vbCrLf & "            document.getElementById(""")
        __w.Write(hdpageid.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 47479, 295, True)
        __w.Write(btnloadvar.UniqueID)
        MyBase.WriteUTF8ResourceString(__w, 47774, 641, True)
        __w.Write(hdDeleteTemplateId.ClientID)
        __w.Write("').value = templateId;" & vbCrLf & "        __doPostBack('")
        __w.Write(btnDeleteTemplate.UniqueID)
        __w.Write("', '');" & vbCrLf & "            }" & vbCrLf & "        }" & vbCrLf & vbCrLf & "    </script>" & vbCrLf)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtncreate() As System.Web.UI.WebControls.Button
        Dim ctrl As New System.Web.UI.WebControls.Button()
        btncreate = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btncreate"
        ctrl.Text = "CREATE New"
        ctrl.CssClass = "btn-BTNCREATROLL"
        ctrl.OnClientClick = "newtemp(); return false;"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnview() As System.Web.UI.WebControls.Button
        Dim ctrl As New System.Web.UI.WebControls.Button()
        btnview = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnview"
        ctrl.Text = "View Template"
        ctrl.CssClass = "btn-BTNCREATuser"
        ctrl.OnClientClick = "viewtemp(); return false;"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlawhatsapp() As System.Web.UI.HtmlControls.HtmlAnchor
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlAnchor()
        awhatsapp = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "awhatsapp"
        ctrl.HRef = "https://app.example/download/WhatsAppSender.exe"
        DirectCast(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "BTNDOWNLOAD")
        DirectCast(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("download", "")
        DirectCast(ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "   Download Whatsappexe" & vbCrLf))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Value = "S", .Text = "-Select-"}
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Value = "RM", .Text = "Reminder"}
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Value = "RD", .Text = "Receivable Default"}
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Value = "R", .Text = "Receivable"}
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Value = "RF", .Text = "ReCeivable Fifo"}
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Value = "RA", .Text = "Receivable Day Wise"}
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Value = "AL", .Text = "Ledger"}
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Value = "IP", .Text = "In Active Party"}
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Value = "CR", .Text = "Credit Risk"}
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Value = "FU", .Text = "Follow Up Today"}
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As System.Web.UI.WebControls.ListItemCollection)
        Dim selectItem As System.Web.UI.WebControls.ListItem = __BuildControl__control3()
        __ctrl.Add(selectItem)
        Dim reminderItem As System.Web.UI.WebControls.ListItem = __BuildControl__control4()
        __ctrl.Add(reminderItem)
        Dim receivableDefaultItem As System.Web.UI.WebControls.ListItem = __BuildControl__control5()
        __ctrl.Add(receivableDefaultItem)
        Dim receivableItem As System.Web.UI.WebControls.ListItem = __BuildControl__control6()
        __ctrl.Add(receivableItem)
        Dim receivableFifoItem As System.Web.UI.WebControls.ListItem = __BuildControl__control7()
        __ctrl.Add(receivableFifoItem)
        Dim receivableDayWiseItem As System.Web.UI.WebControls.ListItem = __BuildControl__control8()
        __ctrl.Add(receivableDayWiseItem)
        Dim ledgerItem As System.Web.UI.WebControls.ListItem = __BuildControl__control9()
        __ctrl.Add(ledgerItem)
        Dim inactivePartyItem As System.Web.UI.WebControls.ListItem = __BuildControl__control10()
        __ctrl.Add(inactivePartyItem)
        Dim creditRiskItem As System.Web.UI.WebControls.ListItem = __BuildControl__control11()
        __ctrl.Add(creditRiskItem)
        Dim followUpItem As System.Web.UI.WebControls.ListItem = __BuildControl__control12()
        __ctrl.Add(followUpItem)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControldrpselectpage() As System.Web.UI.WebControls.DropDownList
        Dim ctrl As New System.Web.UI.WebControls.DropDownList()
        drpselectpage = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "drpselectpage"
        ctrl.AutoPostBack = True
        __BuildControl__control2(ctrl.Items)
        RemoveHandler ctrl.SelectedIndexChanged, AddressOf MyBase.drpselectpage_SelectedIndexChanged
        AddHandler ctrl.SelectedIndexChanged, AddressOf MyBase.drpselectpage_SelectedIndexChanged
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtformatename() As System.Web.UI.WebControls.TextBox
        Dim ctrl As New System.Web.UI.WebControls.TextBox()
        txtformatename = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtformatename"
        ctrl.CssClass = "form-control"
        DirectCast(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "Enter Template Name")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlltspanvalue() As System.Web.UI.WebControls.Literal
        Dim ctrl As New System.Web.UI.WebControls.Literal()
        ltspanvalue = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "ltspanvalue"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtmessage() As System.Web.UI.WebControls.TextBox
        Dim ctrl As New System.Web.UI.WebControls.TextBox()
        txtmessage = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtmessage"
        ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine
        ctrl.Rows = 6
        ctrl.CssClass = "form-control"
        DirectCast(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "Type WhatsApp Message Here...")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnsavetemplate() As System.Web.UI.WebControls.Button
        Dim ctrl As New System.Web.UI.WebControls.Button()
        btnsavetemplate = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnsavetemplate"
        ctrl.Text = "💾 Save Template"
        ctrl.CssClass = "btn-save"
        RemoveHandler ctrl.Click, AddressOf MyBase.btnsavetemplate_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnsavetemplate_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlltuser() As System.Web.UI.WebControls.Literal
        Dim ctrl As New System.Web.UI.WebControls.Literal()
        ltuser = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "ltuser"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtTemplateName1() As System.Web.UI.WebControls.TextBox
        Dim ctrl As New System.Web.UI.WebControls.TextBox()
        txtTemplateName1 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtTemplateName1"
        ctrl.CssClass = "form-control"
        DirectCast(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "Enter Template Name")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlltledit() As System.Web.UI.WebControls.Literal
        Dim ctrl As New System.Web.UI.WebControls.Literal()
        ltledit = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "ltledit"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtMessage1() As System.Web.UI.WebControls.TextBox
        Dim ctrl As New System.Web.UI.WebControls.TextBox()
        txtMessage1 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtMessage1"
        ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine
        ctrl.Rows = 8
        ctrl.CssClass = "form-control"
        DirectCast(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "Type WhatsApp Message Here...")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnupdate() As System.Web.UI.WebControls.Button
        Dim ctrl As New System.Web.UI.WebControls.Button()
        btnupdate = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnupdate"
        ctrl.Text = "Save"
        ctrl.CssClass = "btn-save"
        RemoveHandler ctrl.Click, AddressOf MyBase.btnupdate_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnupdate_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnClose() As System.Web.UI.WebControls.Button
        Dim ctrl As New System.Web.UI.WebControls.Button()
        btnClose = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnClose"
        ctrl.Text = "Close"
        ctrl.CssClass = "btn-close1"
        ctrl.OnClientClick = "closePopup(); return false;"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdtempid() As System.Web.UI.WebControls.HiddenField
        Dim ctrl As New System.Web.UI.WebControls.HiddenField()
        hdtempid = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hdtempid"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdpageid() As System.Web.UI.WebControls.HiddenField
        Dim ctrl As New System.Web.UI.WebControls.HiddenField()
        hdpageid = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hdpageid"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnloadvar() As System.Web.UI.WebControls.Button
        Dim ctrl As New System.Web.UI.WebControls.Button()
        btnloadvar = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnloadvar"
        ctrl.Text = ""
        DirectCast(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "display: none;")
        RemoveHandler ctrl.Click, AddressOf MyBase.btnloadvar_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnloadvar_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdDeleteTemplateId() As System.Web.UI.WebControls.HiddenField
        Dim ctrl As New System.Web.UI.WebControls.HiddenField()
        hdDeleteTemplateId = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hdDeleteTemplateId"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnDeleteTemplate() As System.Web.UI.WebControls.Button
        Dim ctrl As New System.Web.UI.WebControls.Button()
        btnDeleteTemplate = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnDeleteTemplate"
        DirectCast(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "display:none;")
        RemoveHandler ctrl.Click, AddressOf MyBase.btnDeleteTemplate_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnDeleteTemplate_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
        DirectCast(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <div class=""main-container""  style=""overflow-y: auto; height: 80vh;"">" & vbCrLf & vbCrLf & "        <!-- TOP BUTTONS -->" & vbCrLf & vbCrLf & "        <div class=""button-area"">" & vbCrLf & vbCrLf & "            "))
        Dim container As System.Web.UI.Control = __ctrl
        Dim createButton As System.Web.UI.WebControls.Button = __BuildControlbtncreate()
        DirectCast(container, System.Web.UI.IParserAccessor).AddParsedSubObject(createButton)
        DirectCast(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "            "))
        Dim viewButton As System.Web.UI.WebControls.Button = __BuildControlbtnview()
        DirectCast(container, System.Web.UI.IParserAccessor).AddParsedSubObject(viewButton)
        DirectCast(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "           " & vbCrLf & vbCrLf & "            "))
        Dim whatsappAnchor As System.Web.UI.HtmlControls.HtmlAnchor = __BuildControlawhatsapp()
        DirectCast(container, System.Web.UI.IParserAccessor).AddParsedSubObject(whatsappAnchor)
        DirectCast(container, System.Web.UI.IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(48415, 359, True))
        Dim pageList As System.Web.UI.WebControls.DropDownList = __BuildControldrpselectpage()
        DirectCast(container, System.Web.UI.IParserAccessor).AddParsedSubObject(pageList)
        DirectCast(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "    <label>Template Name</label>" & vbCrLf & vbCrLf & "    "))
        Dim formatNameBox As System.Web.UI.WebControls.TextBox = __BuildControltxtformatename()
        DirectCast(container, System.Web.UI.IParserAccessor).AddParsedSubObject(formatNameBox)
        DirectCast(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "</div>" & vbCrLf & "                <div class=""form-row"">" & vbCrLf & vbCrLf & "                    <label class=""form-label"">Available Variables</label>" & vbCrLf & vbCrLf & "                    <div class=""variable-box"">" & vbCrLf & "                        "))
        Dim spanValueLiteral As System.Web.UI.WebControls.Literal = __BuildControlltspanvalue()
        DirectCast(container, System.Web.UI.IParserAccessor).AddParsedSubObject(spanValueLiteral)
        DirectCast(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                       " & vbCrLf & "                    </div>" & vbCrLf & vbCrLf & "                </div>" & vbCrLf & vbCrLf & "                <div class=""form-row"">" & vbCrLf & "                    <label class=""form-label"">Message</label>" & vbCrLf & vbCrLf & "                    "))
        Dim messageBox As System.Web.UI.WebControls.TextBox = __BuildControltxtmessage()
        DirectCast(container, System.Web.UI.IParserAccessor).AddParsedSubObject(messageBox)
        DirectCast(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </div>" & vbCrLf & vbCrLf & "                <div class=""form-row"">" & vbCrLf & "                    "))
        Dim saveTemplateButton As System.Web.UI.WebControls.Button = __BuildControlbtnsavetemplate()
        DirectCast(container, System.Web.UI.IParserAccessor).AddParsedSubObject(saveTemplateButton)
        DirectCast(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </div>" & vbCrLf & vbCrLf & "            </div>" & vbCrLf & "        </div>" & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & "        <!-- CREATE USER -->" & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & "        <div id=""divviewtemp"" class=""box1"" style=""display: none;"">" & vbCrLf & vbCrLf & "            <h3>Template List</h3>" & vbCrLf & vbCrLf & "            "))
        Dim userLiteral As System.Web.UI.WebControls.Literal = __BuildControlltuser()
        DirectCast(container, System.Web.UI.IParserAccessor).AddParsedSubObject(userLiteral)
        DirectCast(container, System.Web.UI.IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(48774, 320, True))
        Dim templateNameBox As System.Web.UI.WebControls.TextBox = __BuildControltxtTemplateName1()
        DirectCast(container, System.Web.UI.IParserAccessor).AddParsedSubObject(templateNameBox)
        DirectCast(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            </div>" & vbCrLf & vbCrLf & "            <div class=""form-row"">" & vbCrLf & vbCrLf & "                <label class=""form-label"">Available Variables</label>" & vbCrLf & vbCrLf & "                <div class=""variable-box"">" & vbCrLf & vbCrLf & "                     "))
        Dim editLiteral As System.Web.UI.WebControls.Literal = __BuildControlltledit()
        DirectCast(container, System.Web.UI.IParserAccessor).AddParsedSubObject(editLiteral)
        DirectCast(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </div>" & vbCrLf & vbCrLf & "            </div>" & vbCrLf & vbCrLf & "            <div class=""form-row"">" & vbCrLf & "                <label class=""form-label"">Message</label>" & vbCrLf & vbCrLf & "                "))
        Dim editMessageBox As System.Web.UI.WebControls.TextBox = __BuildControltxtMessage1()
        DirectCast(container, System.Web.UI.IParserAccessor).AddParsedSubObject(editMessageBox)
        DirectCast(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            </div>" & vbCrLf & "            <div class=""popup-footer"">" & vbCrLf & "                "))
        Dim updateButton As System.Web.UI.WebControls.Button = __BuildControlbtnupdate()
        DirectCast(container, System.Web.UI.IParserAccessor).AddParsedSubObject(updateButton)
        DirectCast(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                "))
        Dim closeButton As System.Web.UI.WebControls.Button = __BuildControlbtnClose()
        DirectCast(container, System.Web.UI.IParserAccessor).AddParsedSubObject(closeButton)
        DirectCast(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            </div>" & vbCrLf & vbCrLf & vbCrLf & "        </div>" & vbCrLf & "        "))
        Dim tempIdField As System.Web.UI.WebControls.HiddenField = __BuildControlhdtempid()
        DirectCast(container, System.Web.UI.IParserAccessor).AddParsedSubObject(tempIdField)
        DirectCast(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        "))
        Dim pageIdField As System.Web.UI.WebControls.HiddenField = __BuildControlhdpageid()
        DirectCast(container, System.Web.UI.IParserAccessor).AddParsedSubObject(pageIdField)
        DirectCast(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "        "))
        Dim loadVarButton As System.Web.UI.WebControls.Button = __BuildControlbtnloadvar()
        DirectCast(container, System.Web.UI.IParserAccessor).AddParsedSubObject(loadVarButton)
        DirectCast(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & vbCrLf & "    </div>" & vbCrLf & "    "))
        Dim deleteIdField As System.Web.UI.WebControls.HiddenField = __BuildControlhdDeleteTemplateId()
        DirectCast(container, System.Web.UI.IParserAccessor).AddParsedSubObject(deleteIdField)
        DirectCast(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        Dim deleteButton As System.Web.UI.WebControls.Button = __BuildControlbtnDeleteTemplate()
        DirectCast(container, System.Web.UI.IParserAccessor).AddParsedSubObject(deleteButton)
        DirectCast(container, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    " & vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As wtemplate_aspx)
        __ctrl.Title = "UGHARANI MITRA-WhatsApp Template"
        __ctrl.MasterPageFile = "~/SiteMasterPage.Master"
        Me.InitializeCulture()
        MyBase.AddContentTemplate("head", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("ContentPlaceHolder1", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent2)))
        DirectCast(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        DirectCast(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
        MyBase.Request.ValidateInput()
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -1727755266
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
