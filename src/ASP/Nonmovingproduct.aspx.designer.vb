Imports CRMREPORT
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace Global.ASP
Public Class nonmovingproduct_aspx
    Inherits Global.CRMREPORT.Nonmovingproduct
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    Private Shared __initialized As Boolean

    Private Shared __stringResource As Object

    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/Nonmovingproduct.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            Dim dependencies(1) As String
            dependencies(0) = "~/Nonmovingproduct.aspx"
            dependencies(1) = "~/SiteMasterPage.Master"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    '''<summary>
    '''Profile property.
    '''</summary>
    Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    '''<summary>
    '''ApplicationInstance property.
    '''</summary>
    Protected ReadOnly Property ApplicationInstance As global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, global_asax)
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__RenderContent1))
    End Sub

    Private Sub __RenderContent1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        MyBase.WriteUTF8ResourceString(__w, 60808, 2549, True)
        __w.Write(txtpgroup.ClientID)
        __w.Write(""");" & vbCrLf & "            const filter = input.value.toLowerCase();" & vbCrLf & "            const list = document.querySelectorAll(""#")
        __w.Write(chkpgroup.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 63357, 337, True)
        __w.Write(txtcategory.ClientID)
        __w.Write(""");" & vbCrLf & "            const filter = input.value.toLowerCase();" & vbCrLf & "            const list = document.querySelectorAll(""#")
        __w.Write(chkcategory.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 63694, 334, True)
        __w.Write(txtproductsearch.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 64028, 1606, True)
        __w.Write(txtdays.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 65634, 5799, True)
        __w.Write(txtpgroup.ClientID)
        __w.Write(""", ""divpgroup"", """)
        __w.Write(chkpgroup.ClientID)
        __w.Write(""", """)
        __w.Write(chkpgroupall.ClientID)
        __w.Write(""");" & vbCrLf & "            setupDropdown(""")
        __w.Write(txtcategory.ClientID)
        __w.Write(""", ""divcategory"", """)
        __w.Write(chkcategory.ClientID)
        __w.Write(""", """)
        __w.Write(chkcategoryall.ClientID)
        __w.Write(""");" & vbCrLf & vbCrLf & "            document.addEventListener(""click"", function () {" & vbCrLf & "                document.querySelectorAll("".dropdown-contentparty"").forEach(d => d.style.display = ""none"");" & vbCrLf & "            });" & vbCrLf & "        });" & vbCrLf & "    </script>" & vbCrLf)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtdays() As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtdays = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtdays"
        ctrl.Text = "30"
        ctrl.MaxLength = 4
        ctrl.CssClass = "input days-input"
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return isNumberKey(event)")
        CType(ctrl, IAttributeAccessor).SetAttribute("oninput", "this.value = this.value.replace(/[^0-9]/g, '')")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtproductsearch() As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtproductsearch = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtproductsearch"
        ctrl.CssClass = "input product-search"
        CType(ctrl, IAttributeAccessor).SetAttribute("Placeholder", "Search Product...")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeyup", "filterProduct()")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtngetrecord() As Button
        Dim ctrl As Button = New Button()
        btngetrecord = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btngetrecord"
        ctrl.Text = "Search"
        ctrl.CssClass = "btn btn-primary"
        ctrl.OnClientClick = "return validateDays();"
        RemoveHandler ctrl.Click, AddressOf MyBase.btngetrecord_Click
        AddHandler ctrl.Click, AddressOf MyBase.btngetrecord_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnrefresh() As Button
        Dim ctrl As Button = New Button()
        btnrefresh = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnrefresh"
        ctrl.Text = "Refresh"
        ctrl.CssClass = "btn btn-primary"
        RemoveHandler ctrl.Click, AddressOf MyBase.btnrefresh_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnrefresh_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnexcel() As Button
        Dim ctrl As Button = New Button()
        btnexcel = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnexcel"
        ctrl.Text = "Excel"
        ctrl.CssClass = "btn btn-success"
        RemoveHandler ctrl.Click, AddressOf MyBase.btnexcel_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnexcel_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnpdf() As Button
        Dim ctrl As Button = New Button()
        btnpdf = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnpdf"
        ctrl.Text = "PDF"
        ctrl.CssClass = "btn btn-warning"
        RemoveHandler ctrl.Click, AddressOf MyBase.btnpdf_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnpdf_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnPrintLedger() As Button
        Dim ctrl As Button = New Button()
        btnPrintLedger = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnPrintLedger"
        ctrl.Text = "Print"
        ctrl.CssClass = "btn btn-danger"
        ctrl.OnClientClick = "printReport(); return false;"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtpgroup() As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtpgroup = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtpgroup"
        ctrl.CssClass = "dropdown-textbox"
        CType(ctrl, IAttributeAccessor).SetAttribute("Placeholder", "Select Product Group")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeyup", "filterpgroup()")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkpgroupall() As CheckBox
        Dim ctrl As CheckBox = New CheckBox()
        chkpgroupall = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = "--Select All--"
        ctrl.ID = "chkpgroupall"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkpgroup() As CheckBoxList
        Dim ctrl As CheckBoxList = New CheckBoxList()
        chkpgroup = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "chkpgroup"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtngroupok() As Button
        Dim ctrl As Button = New Button()
        btngroupok = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btngroupok"
        ctrl.Text = "Ok"
        ctrl.Width = New Unit(100.0R, UnitType.Pixel)
        RemoveHandler ctrl.Click, AddressOf MyBase.btngroupok_Click
        AddHandler ctrl.Click, AddressOf MyBase.btngroupok_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtngroupcancel() As Button
        Dim ctrl As Button = New Button()
        btngroupcancel = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btngroupcancel"
        ctrl.Text = "Cancel"
        ctrl.Width = New Unit(100.0R, UnitType.Pixel)
        ctrl.OnClientClick = "return false;"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtcategory() As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtcategory = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtcategory"
        ctrl.CssClass = "dropdown-textbox"
        CType(ctrl, IAttributeAccessor).SetAttribute("Placeholder", "Select Product Category")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeyup", "filtercategory()")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkcategoryall() As CheckBox
        Dim ctrl As CheckBox = New CheckBox()
        chkcategoryall = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = "--Select All--"
        ctrl.ID = "chkcategoryall"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkcategory() As CheckBoxList
        Dim ctrl As CheckBoxList = New CheckBoxList()
        chkcategory = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "chkcategory"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtncategoryok() As Button
        Dim ctrl As Button = New Button()
        btncategoryok = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btncategoryok"
        ctrl.Text = "Ok"
        ctrl.Width = New Unit(100.0R, UnitType.Pixel)
        RemoveHandler ctrl.Click, AddressOf MyBase.btngroupok_Click
        AddHandler ctrl.Click, AddressOf MyBase.btngroupok_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtncategorycancel() As Button
        Dim ctrl As Button = New Button()
        btncategorycancel = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btncategorycancel"
        ctrl.Text = "Cancel"
        ctrl.Width = New Unit(100.0R, UnitType.Pixel)
        ctrl.OnClientClick = "return false;"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlltnonmoving() As Literal
        Dim ctrl As Literal = New Literal()
        ltnonmoving = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "ltnonmoving"
        ctrl.Mode = LiteralMode.PassThrough
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        CType(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "    " & vbCrLf & "    <div class=""toolbar"">" & vbCrLf & "        <div class=""toolbar-group"">" & vbCrLf & "            <label>Non Moving Days</label>" & vbCrLf & "            "))
        Dim container As Control = __ctrl
        Dim daysBox As TextBox = Me.__BuildControltxtdays()
        CType(container, IParserAccessor).AddParsedSubObject(daysBox)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "        <div class=""toolbar-group"">" & vbCrLf & "            <label>Search Product</label>" & vbCrLf & "            "))
        Dim productSearchBox As TextBox = Me.__BuildControltxtproductsearch()
        CType(container, IParserAccessor).AddParsedSubObject(productSearchBox)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "        <div class=""toolbar-buttons"">" & vbCrLf & "            "))
        Dim getRecordButton As Button = Me.__BuildControlbtngetrecord()
        CType(container, IParserAccessor).AddParsedSubObject(getRecordButton)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "        <div class=""toolbar-buttons"">" & vbCrLf & "            "))
        Dim refreshButton As Button = Me.__BuildControlbtnrefresh()
        CType(container, IParserAccessor).AddParsedSubObject(refreshButton)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "            "))
        Dim excelButton As Button = Me.__BuildControlbtnexcel()
        CType(container, IParserAccessor).AddParsedSubObject(excelButton)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "            "))
        Dim pdfButton As Button = Me.__BuildControlbtnpdf()
        CType(container, IParserAccessor).AddParsedSubObject(pdfButton)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "            "))
        Dim printButton As Button = Me.__BuildControlbtnPrintLedger()
        CType(container, IParserAccessor).AddParsedSubObject(printButton)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & vbCrLf & "    <div class=""filter-row"">" & vbCrLf & "        " & vbCrLf & "        <div style=""position: relative; display: inline-block; width: 220px;"">" & vbCrLf & "            "))
        Dim groupBox As TextBox = Me.__BuildControltxtpgroup()
        CType(container, IParserAccessor).AddParsedSubObject(groupBox)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "            <span class=""dropdown-arrow"">&#9662;</span>" & vbCrLf & "            <div id=""divpgroup"" class=""dropdown-contentparty"">" & vbCrLf & "                "))
        Dim groupAllCheck As CheckBox = Me.__BuildControlchkpgroupall()
        CType(container, IParserAccessor).AddParsedSubObject(groupAllCheck)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                <div style=""height: 180px; overflow: auto;"">" & vbCrLf & "                    "))
        Dim groupList As CheckBoxList = Me.__BuildControlchkpgroup()
        CType(container, IParserAccessor).AddParsedSubObject(groupList)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                </div>" & vbCrLf & "                <center>" & vbCrLf & "                    "))
        Dim groupOkButton As Button = Me.__BuildControlbtngroupok()
        CType(container, IParserAccessor).AddParsedSubObject(groupOkButton)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim groupCancelButton As Button = Me.__BuildControlbtngroupcancel()
        CType(container, IParserAccessor).AddParsedSubObject(groupCancelButton)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                </center>" & vbCrLf & "            </div>" & vbCrLf & "        </div>" & vbCrLf & vbCrLf & "        " & vbCrLf & "        <div style=""position: relative; display: inline-block; width: 220px;"">" & vbCrLf & "            "))
        Dim categoryBox As TextBox = Me.__BuildControltxtcategory()
        CType(container, IParserAccessor).AddParsedSubObject(categoryBox)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "            <span class=""dropdown-arrow"">&#9662;</span>" & vbCrLf & "            <div id=""divcategory"" class=""dropdown-contentparty"">" & vbCrLf & "                "))
        Dim categoryAllCheck As CheckBox = Me.__BuildControlchkcategoryall()
        CType(container, IParserAccessor).AddParsedSubObject(categoryAllCheck)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                <div style=""height: 180px; overflow: auto;"">" & vbCrLf & "                    "))
        Dim categoryList As CheckBoxList = Me.__BuildControlchkcategory()
        CType(container, IParserAccessor).AddParsedSubObject(categoryList)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                </div>" & vbCrLf & "                <center>" & vbCrLf & "                    "))
        Dim categoryOkButton As Button = Me.__BuildControlbtncategoryok()
        CType(container, IParserAccessor).AddParsedSubObject(categoryOkButton)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim categoryCancelButton As Button = Me.__BuildControlbtncategorycancel()
        CType(container, IParserAccessor).AddParsedSubObject(categoryCancelButton)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                </center>" & vbCrLf & "            </div>" & vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & vbCrLf & "    <div style=""overflow-y: auto; height: 75vh;"">" & vbCrLf & "        <div id=""reportContainer"">" & vbCrLf & "            "))
        Dim nonMovingLiteral As Literal = Me.__BuildControlltnonmoving()
        CType(container, IParserAccessor).AddParsedSubObject(nonMovingLiteral)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As nonmovingproduct_aspx)
        __ctrl.Title = "ZENRORO DALTALIA-Non Moving Product"
        __ctrl.MasterPageFile = "~/SiteMasterPage.Master"
        __ctrl.EnableEventValidation = False
        Me.InitializeCulture()
        MyBase.AddContentTemplate("head", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        MyBase.AddContentTemplate("ContentPlaceHolder1", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
        CType(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
        CType(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        MyBase.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
        MyBase.Request.ValidateInput()
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return 1217827478
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
