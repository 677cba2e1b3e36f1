Option Strict On
Option Explicit On

Imports CRMREPORT
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace Global.ASP
Public Class inactiveparty_aspx
    Inherits Global.CRMREPORT.Inactiveparty
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpAsyncHandler, System.Web.IHttpHandler

    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/Inactiveparty.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            Dim dependencies(1) As String
            dependencies(0) = "~/Inactiveparty.aspx"
            dependencies(1) = "~/SiteMasterPage.Master"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
        MyBase.AsyncMode = True
    End Sub

    '''<summary>
    '''Profile property.
    '''</summary>
    '''<remarks>
    '''Auto-generated property.
    '''</remarks>
    Protected Shadows ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    '''<summary>
    '''ApplicationInstance property.
    '''</summary>
    '''<remarks>
    '''Auto-generated property.
    '''</remarks>
    Protected Shadows ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, Global.ASP.global_asax)
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal container As Control)
        container.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__RenderContent1))
    End Sub

    Private Sub __RenderContent1(ByVal writer As HtmlTextWriter, ByVal parameterContainer As Control)
        MyBase.WriteUTF8ResourceString(writer, 381873, 13912, False)
        writer.Write(Me.txtsalesman.ClientID)
        writer.Write(""");" & vbCrLf & "            const filter = input.value.toLowerCase();" & vbCrLf & vbCrLf & "            const list = document.querySelectorAll(""#")
        writer.Write(Me.chksalesman.ClientID)
        MyBase.WriteUTF8ResourceString(writer, 395785, 501, True)
        writer.Write(Me.txtrefparty.ClientID)
        writer.Write(""");" & vbCrLf & "    const filter = input.value.toLowerCase();" & vbCrLf & vbCrLf & "    const list = document.querySelectorAll(""#")
        writer.Write(Me.chkrefparty.ClientID)
        MyBase.WriteUTF8ResourceString(writer, 396286, 456, True)
        writer.Write(Me.txtcity.ClientID)
        writer.Write(""");" & vbCrLf & "    const filter = input.value.toLowerCase();" & vbCrLf & vbCrLf & "    const list = document.querySelectorAll(""#")
        writer.Write(Me.chkcity.ClientID)
        MyBase.WriteUTF8ResourceString(writer, 396742, 457, True)
        writer.Write(Me.txtstate.ClientID)
        writer.Write(""");" & vbCrLf & "    const filter = input.value.toLowerCase();" & vbCrLf & vbCrLf & "            const list = document.querySelectorAll(""#")
        writer.Write(Me.chkstate.ClientID)
        MyBase.WriteUTF8ResourceString(writer, 397199, 469, True)
        writer.Write(Me.txtgroup.ClientID)
        writer.Write(""");" & vbCrLf & "                 const filter = input.value.toLowerCase();" & vbCrLf & vbCrLf & "                 const list = document.querySelectorAll(""#")
        writer.Write(Me.chkgroup.ClientID)
        MyBase.WriteUTF8ResourceString(writer, 397668, 500, True)
        writer.Write(Me.txtarea.ClientID)
        writer.Write(""");" & vbCrLf & "     const filter = input.value.toLowerCase();" & vbCrLf & vbCrLf & "     const list = document.querySelectorAll(""#")
        writer.Write(Me.chkarea.ClientID)
        MyBase.WriteUTF8ResourceString(writer, 398168, 474, True)
        writer.Write(Me.txtpartysearch.ClientID)
        MyBase.WriteUTF8ResourceString(writer, 398642, 886, True)
        writer.Write(Me.txtdays.ClientID)
        MyBase.WriteUTF8ResourceString(writer, 399528, 3076, False)
        writer.Write(Me.txtrefparty.ClientID)
        writer.Write(""", ""chkDropdownrefparty"", """)
        writer.Write(Me.chkrefparty.ClientID)
        writer.Write(""", """)
        writer.Write(Me.selectallrefparty.ClientID)
        writer.Write(""");" & vbCrLf & "                setupDropdown(""")
        writer.Write(Me.txtsalesman.ClientID)
        writer.Write(""", ""chkDropdownsalesman"", """)
        writer.Write(Me.chksalesman.ClientID)
        writer.Write(""", """)
        writer.Write(Me.selectallsalesman.ClientID)
        writer.Write(""");" & vbCrLf & "               " & vbCrLf & "                setupDropdown(""")
        writer.Write(Me.txtcity.ClientID)
        writer.Write(""", ""chkdropcity"", """)
        writer.Write(Me.chkcity.ClientID)
        writer.Write(""", """)
        writer.Write(Me.chkallcity.ClientID)
        writer.Write(""");" & vbCrLf & "    setupDropdown(""")
        writer.Write(Me.txtarea.ClientID)
        writer.Write(""", ""chkdroparea"", """)
        writer.Write(Me.chkarea.ClientID)
        writer.Write(""", """)
        writer.Write(Me.chkallarea.ClientID)
        writer.Write(""");" & vbCrLf & "    setupDropdown(""")
        writer.Write(Me.txtstate.ClientID)
        writer.Write(""", ""chkdropstate"", """)
        writer.Write(Me.chkstate.ClientID)
        writer.Write(""", """)
        writer.Write(Me.chkallstate.ClientID)
        writer.Write(""");" & vbCrLf & "                setupDropdown(""")
        writer.Write(Me.txtgroup.ClientID)
        writer.Write(""", ""chkdrpgroup"", """)
        writer.Write(Me.chkgroup.ClientID)
        writer.Write(""", """)
        writer.Write(Me.chkallgroup.ClientID)
        MyBase.WriteUTF8ResourceString(writer, 402604, 2370, False)
        writer.Write(Me.hdnLedgerRowValue.ClientID)
        MyBase.WriteUTF8ResourceString(writer, 404974, 2916, True)
        writer.Write(Me.hdnPopupSelected.ClientID)
        MyBase.WriteUTF8ResourceString(writer, 407890, 309, True)
        writer.Write(Me.hdnSelectedRows.ClientID)
        MyBase.WriteUTF8ResourceString(writer, 408199, 7152, True)
        writer.Write(Me.hdnSelectedRows.ClientID)
        MyBase.WriteUTF8ResourceString(writer, 415351, 2768, False)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnrefresh() As Button
        Dim ctrl As New Button()
        Me.btnrefresh = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnrefresh"
        ctrl.Text = "Refresh"
        ctrl.CssClass = "btn btn-primary"
        RemoveHandler ctrl.Click, AddressOf Me.btnrefresh_Click
        AddHandler ctrl.Click, AddressOf Me.btnrefresh_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnexcel() As Button
        Dim ctrl As New Button()
        Me.btnexcel = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnexcel"
        ctrl.Text = "Excel"
        ctrl.CssClass = "btn btn-success"
        RemoveHandler ctrl.Click, AddressOf Me.btnexcel_Click
        AddHandler ctrl.Click, AddressOf Me.btnexcel_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnpdf() As Button
        Dim ctrl As New Button()
        Me.btnpdf = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnpdf"
        ctrl.Text = "PDF"
        ctrl.CssClass = "btn btn-warning"
        RemoveHandler ctrl.Click, AddressOf Me.btnpdf_Click
        AddHandler ctrl.Click, AddressOf Me.btnpdf_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnPrintLedger() As Button
        Dim ctrl As New Button()
        Me.btnPrintLedger = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnPrintLedger"
        ctrl.Text = "Print"
        ctrl.CssClass = "btn btn-danger"
        ctrl.OnClientClick = "printLedger(); return false;"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnsendwhatsapp() As Button
        Dim ctrl As New Button()
        Me.btnsendwhatsapp = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnsendwhatsapp"
        ctrl.Enabled = False
        ctrl.Text = "Send WhatsApp"
        ctrl.CssClass = "btn btn-primary"
        ctrl.OnClientClick = "openrmPopup(); return false;"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtrefparty() As TextBox
        Dim ctrl As New TextBox()
        Me.txtrefparty = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtrefparty"
        ctrl.CssClass = "dropdown-textbox"
        CType(ctrl, IAttributeAccessor).SetAttribute("Placeholder", "Select Ref. Party")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeyup", "filterref()")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlselectallrefparty() As CheckBox
        Dim ctrl As New CheckBox()
        Me.selectallrefparty = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = "--Select All--"
        ctrl.ID = "selectallrefparty"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkrefparty() As CheckBoxList
        Dim ctrl As New CheckBoxList()
        Me.chkrefparty = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "chkrefparty"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlButton2() As Button
        Dim ctrl As New Button()
        Me.Button2 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Button2"
        ctrl.Text = "Ok"
        ctrl.Width = New Unit(100.0, UnitType.Pixel)
        RemoveHandler ctrl.Click, AddressOf Me.Button2_Click
        AddHandler ctrl.Click, AddressOf Me.Button2_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnrefpcancel() As Button
        Dim ctrl As New Button()
        Me.btnrefpcancel = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnrefpcancel"
        ctrl.Text = "Cancel"
        ctrl.Width = New Unit(100.0, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtsalesman() As TextBox
        Dim ctrl As New TextBox()
        Me.txtsalesman = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtsalesman"
        ctrl.CssClass = "dropdown-textbox"
        CType(ctrl, IAttributeAccessor).SetAttribute("Placeholder", "Select SalesMan")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeyup", "filtersal()")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlselectallsalesman() As CheckBox
        Dim ctrl As New CheckBox()
        Me.selectallsalesman = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = "--Select All--"
        ctrl.ID = "selectallsalesman"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchksalesman() As CheckBoxList
        Dim ctrl As New CheckBoxList()
        Me.chksalesman = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "chksalesman"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnsalok() As Button
        Dim ctrl As New Button()
        Me.btnsalok = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnsalok"
        ctrl.Text = "Ok"
        ctrl.Width = New Unit(100.0, UnitType.Pixel)
        RemoveHandler ctrl.Click, AddressOf Me.btnsalok_Click
        AddHandler ctrl.Click, AddressOf Me.btnsalok_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnsalcancel() As Button
        Dim ctrl As New Button()
        Me.btnsalcancel = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnsalcancel"
        ctrl.Text = "Cancel"
        ctrl.Width = New Unit(100.0, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnLedgerRowValue() As HiddenField
        Dim ctrl As New HiddenField()
        Me.hdnLedgerRowValue = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hdnLedgerRowValue"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtcity() As TextBox
        Dim ctrl As New TextBox()
        Me.txtcity = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtcity"
        ctrl.CssClass = "dropdown-textbox"
        CType(ctrl, IAttributeAccessor).SetAttribute("Placeholder", "Select city")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeyup", "filtercity()")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkallcity() As CheckBox
        Dim ctrl As New CheckBox()
        Me.chkallcity = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = "--Select All--"
        ctrl.ID = "chkallcity"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkcity() As CheckBoxList
        Dim ctrl As New CheckBoxList()
        Me.chkcity = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "chkcity"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnokcity() As Button
        Dim ctrl As New Button()
        Me.btnokcity = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnokcity"
        ctrl.Text = "Ok"
        ctrl.Width = New Unit(70.0, UnitType.Pixel)
        RemoveHandler ctrl.Click, AddressOf Me.btnokcity_Click
        AddHandler ctrl.Click, AddressOf Me.btnokcity_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtncanclecity() As Button
        Dim ctrl As New Button()
        Me.btncanclecity = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btncanclecity"
        ctrl.Text = "Cancel"
        ctrl.Width = New Unit(70.0, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtarea() As TextBox
        Dim ctrl As New TextBox()
        Me.txtarea = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtarea"
        ctrl.CssClass = "dropdown-textbox"
        CType(ctrl, IAttributeAccessor).SetAttribute("Placeholder", "Select area")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeyup", "filterarea()")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkallarea() As CheckBox
        Dim ctrl As New CheckBox()
        Me.chkallarea = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = "--Select All--"
        ctrl.ID = "chkallarea"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkarea() As CheckBoxList
        Dim ctrl As New CheckBoxList()
        Me.chkarea = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "chkarea"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlBtnokarea() As Button
        Dim ctrl As New Button()
        Me.Btnokarea = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Btnokarea"
        ctrl.Text = "Ok"
        ctrl.Width = New Unit(70.0, UnitType.Pixel)
        RemoveHandler ctrl.Click, AddressOf Me.Btnokarea_Click
        AddHandler ctrl.Click, AddressOf Me.Btnokarea_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlBtncancelarea() As Button
        Dim ctrl As New Button()
        Me.Btncancelarea = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Btncancelarea"
        ctrl.Text = "Cancel"
        ctrl.Width = New Unit(70.0, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtstate() As TextBox
        Dim ctrl As New TextBox()
        Me.txtstate = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtstate"
        ctrl.CssClass = "dropdown-textbox"
        CType(ctrl, IAttributeAccessor).SetAttribute("Placeholder", "Select State")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeyup", "filterstate()")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkallstate() As CheckBox
        Dim ctrl As New CheckBox()
        Me.chkallstate = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = "--Select All--"
        ctrl.ID = "chkallstate"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkstate() As CheckBoxList
        Dim ctrl As New CheckBoxList()
        Me.chkstate = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "chkstate"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnokstate() As Button
        Dim ctrl As New Button()
        Me.btnokstate = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnokstate"
        ctrl.Text = "Ok"
        ctrl.Width = New Unit(90.0, UnitType.Pixel)
        RemoveHandler ctrl.Click, AddressOf Me.btnokstate_Click
        AddHandler ctrl.Click, AddressOf Me.btnokstate_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlBtncanclestate() As Button
        Dim ctrl As New Button()
        Me.Btncanclestate = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Btncanclestate"
        ctrl.Text = "Cancel"
        ctrl.Width = New Unit(90.0, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtgroup() As TextBox
        Dim ctrl As New TextBox()
        Me.txtgroup = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtgroup"
        ctrl.CssClass = "dropdown-textbox"
        CType(ctrl, IAttributeAccessor).SetAttribute("Placeholder", "Select GROUP")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeyup", "filtergroup()")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkallgroup() As CheckBox
        Dim ctrl As New CheckBox()
        Me.chkallgroup = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = "--Select All--"
        ctrl.ID = "chkallgroup"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkgroup() As CheckBoxList
        Dim ctrl As New CheckBoxList()
        Me.chkgroup = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "chkgroup"
        RemoveHandler ctrl.DataBound, AddressOf Me.chkgroup_DataBound
        AddHandler ctrl.DataBound, AddressOf Me.chkgroup_DataBound
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnokgroup() As Button
        Dim ctrl As New Button()
        Me.btnokgroup = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnokgroup"
        ctrl.Text = "Ok"
        ctrl.Width = New Unit(100.0, UnitType.Pixel)
        RemoveHandler ctrl.Click, AddressOf Me.btnokgroup_Click
        AddHandler ctrl.Click, AddressOf Me.btnokgroup_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlButton3() As Button
        Dim ctrl As New Button()
        Me.Button3 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Button3"
        ctrl.Text = "Cancel"
        ctrl.Width = New Unit(100.0, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtpartysearch() As TextBox
        Dim ctrl As New TextBox()
        Me.txtpartysearch = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtpartysearch"
        ctrl.CssClass = "dropdown-textbox party-search"
        CType(ctrl, IAttributeAccessor).SetAttribute("Placeholder", "Search Party")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeyup", "filterParty()")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As ListItem
        Return New ListItem() With {.Value = "1", .Text = "Avg Bill Days"}
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As ListItem
        Return New ListItem() With {.Value = "2", .Text = " In Active Days"}
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal items As ListItemCollection)
        Dim avgBillDaysItem As ListItem = Me.__BuildControl__control3()
        items.Add(avgBillDaysItem)
        Dim inactiveDaysItem As ListItem = Me.__BuildControl__control4()
        items.Add(inactiveDaysItem)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControldrpoptionin() As DropDownList
        Dim ctrl As New DropDownList()
        Me.drpoptionin = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "drpoptionin"
        Me.__BuildControl__control2(ctrl.Items)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtdays() As TextBox
        Dim ctrl As New TextBox()
        Me.txtdays = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtdays"
        ctrl.Text = "10"
        ctrl.MaxLength = 4
        ctrl.CssClass = "days-input"
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return isNumberKey(event)")
        CType(ctrl, IAttributeAccessor).SetAttribute("oninput", "this.value = this.value.replace(/[^0-9]/g, '')")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtngetrecord() As Button
        Dim ctrl As New Button()
        Me.btngetrecord = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btngetrecord"
        ctrl.Text = "Search"
        ctrl.CssClass = "btn btn-primary"
        ctrl.OnClientClick = "return validateDays();"
        RemoveHandler ctrl.Click, AddressOf Me.btngetrecord_Click
        AddHandler ctrl.Click, AddressOf Me.btngetrecord_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlltinactiveparty() As Literal
        Dim ctrl As New Literal()
        Me.ltinactiveparty = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "ltinactiveparty"
        ctrl.Mode = LiteralMode.PassThrough
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControldrpselectformate() As DropDownList
        Dim ctrl As New DropDownList()
        Me.drpselectformate = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "drpselectformate"
        ctrl.CssClass = "mobile-dropdown"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnSelectedRows() As HiddenField
        Dim ctrl As New HiddenField()
        Me.hdnSelectedRows = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hdnSelectedRows"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBox1() As TextBox
        Dim ctrl As New TextBox()
        Me.TextBox1 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "TextBox1"
        ctrl.Visible = False
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBox2() As TextBox
        Dim ctrl As New TextBox()
        Me.TextBox2 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "TextBox2"
        ctrl.Visible = False
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As ListItem
        Return New ListItem() With {.Value = "", .Text = "📱 Select Mobile Option"}
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As ListItem
        Return New ListItem() With {.Value = "1", .Text = "Mobile No1"}
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As ListItem
        Return New ListItem() With {.Value = "2", .Text = "Mobile No2"}
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As ListItem
        Return New ListItem() With {.Value = "3", .Text = "Both"}
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control6(ByVal items As ListItemCollection)
        Dim selectItem As ListItem = Me.__BuildControl__control7()
        items.Add(selectItem)
        Dim mobile1Item As ListItem = Me.__BuildControl__control8()
        items.Add(mobile1Item)
        Dim mobile2Item As ListItem = Me.__BuildControl__control9()
        items.Add(mobile2Item)
        Dim bothItem As ListItem = Me.__BuildControl__control10()
        items.Add(bothItem)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControldrpmobile() As DropDownList
        Dim ctrl As New DropDownList()
        Me.drpmobile = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "drpmobile"
        ctrl.CssClass = "mobile-dropdown"
        Me.__BuildControl__control6(ctrl.Items)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnPreview() As Button
        Dim ctrl As New Button()
        Me.btnPreview = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnPreview"
        ctrl.Enabled = False
        ctrl.Text = "👁 Preview Message"
        ctrl.CssClass = "preview-btn"
        ctrl.OnClientClick = "return GetSelectedRows();"
        RemoveHandler ctrl.Click, AddressOf Me.btnPreview_Click
        AddHandler ctrl.Click, AddressOf Me.btnPreview_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnwhatsapp() As Button
        Dim ctrl As New Button()
        Me.btnwhatsapp = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnwhatsapp"
        ctrl.Text = "📲 Send WhatsApp"
        ctrl.CssClass = "send-btn"
        ctrl.OnClientClick = "return savePopupSelection();"
        RemoveHandler ctrl.Click, AddressOf Me.btnwhatsapp_Click
        AddHandler ctrl.Click, AddressOf Me.btnwhatsapp_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnPopupSelected() As HiddenField
        Dim ctrl As New HiddenField()
        Me.hdnPopupSelected = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hdnPopupSelected"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlltrPreview() As Literal
        Dim ctrl As New Literal()
        Me.ltrPreview = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "ltrPreview"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control5(ByVal container As Control)
        CType(container, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(418119, 330, False))
        Dim drpselectformateControl As DropDownList = Me.__BuildControldrpselectformate()
        CType(container, IParserAccessor).AddParsedSubObject(drpselectformateControl)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "            " & vbCrLf & "            "))
        Dim hdnSelectedRowsControl As HiddenField = Me.__BuildControlhdnSelectedRows()
        CType(container, IParserAccessor).AddParsedSubObject(hdnSelectedRowsControl)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "            "))
        Dim textBox1Control As TextBox = Me.__BuildControlTextBox1()
        CType(container, IParserAccessor).AddParsedSubObject(textBox1Control)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "            "))
        Dim textBox2Control As TextBox = Me.__BuildControlTextBox2()
        CType(container, IParserAccessor).AddParsedSubObject(textBox2Control)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        Dim drpmobileControl As DropDownList = Me.__BuildControldrpmobile()
        CType(container, IParserAccessor).AddParsedSubObject(drpmobileControl)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        Dim btnPreviewControl As Button = Me.__BuildControlbtnPreview()
        CType(container, IParserAccessor).AddParsedSubObject(btnPreviewControl)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "            "))
        Dim btnwhatsappControl As Button = Me.__BuildControlbtnwhatsapp()
        CType(container, IParserAccessor).AddParsedSubObject(btnwhatsappControl)
        CType(container, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(418449, 536, True))
        Dim hdnPopupSelectedControl As HiddenField = Me.__BuildControlhdnPopupSelected()
        CType(container, IParserAccessor).AddParsedSubObject(hdnPopupSelectedControl)
        CType(container, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(418985, 333, False))
        Dim ltrPreviewControl As Literal = Me.__BuildControlltrPreview()
        CType(container, IParserAccessor).AddParsedSubObject(ltrPreviewControl)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & vbCrLf & "    </div>" & vbCrLf & "                    " & vbCrLf & "       " & vbCrLf & "            "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlupdPreview() As UpdatePanel
        Dim ctrl As New UpdatePanel()
        Me.updPreview = ctrl
        ctrl.TemplateControl = Me
        ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control5))
        ctrl.ID = "updPreview"
        ctrl.UpdateMode = UpdatePanelUpdateMode.Conditional
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnCallHistory() As Button
        Dim ctrl As New Button()
        Me.btnCallHistory = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnCallHistory"
        ctrl.Text = "More History"
        ctrl.CssClass = "call-btn"
        RemoveHandler ctrl.Click, AddressOf Me.btnCallHistory_Click
        AddHandler ctrl.Click, AddressOf Me.btnCallHistory_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control11(ByVal container As Control)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                            <div style=""padding: 25px; text-align: center; color: #999; font-size: 15px;"">No Call History Found</div>" & vbCrLf & "                        "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As DataBoundLiteralControl
        Dim literal As New DataBoundLiteralControl(5, 4) With {.TemplateControl = Me}
        literal.SetStaticString(0, vbCrLf & "                                    <div class=""call-last-item"">" & vbCrLf & "                                        <div class=""call-last-dates"">" & vbCrLf & "                                            <span>Call Date &#128197; ")
        literal.SetStaticString(1, "</span>" & vbCrLf & "                                            <span>Reminder &#128197; ")
        literal.SetStaticString(2, "</span>" & vbCrLf & "                                        </div>" & vbCrLf & "                                        <div style=""color: #333; font-size: 15px; font-weight: 600; margin-bottom: 5px; text-align: center;"">")
        literal.SetStaticString(3, "</div>" & vbCrLf & "                                        <div style=""color: #666; font-size: 13px; line-height: 1.4;"">")
        literal.SetStaticString(4, "</div>" & vbCrLf & "                                    </div>" & vbCrLf & "                                ")
        AddHandler literal.DataBinding, AddressOf Me.__DataBind__control15
        Return literal
    End Function

    Public Sub __DataBind__control15(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
        target.SetDataBoundString(0, System.Convert.ToString(MyBase.CallDate(MyBase.Eval("CALLDATE")), System.Globalization.CultureInfo.CurrentCulture))
        target.SetDataBoundString(1, System.Convert.ToString(MyBase.CallDate(MyBase.Eval("REMINDERDATE")), System.Globalization.CultureInfo.CurrentCulture))
        target.SetDataBoundString(2, System.Web.HttpUtility.HtmlEncode(MyBase.Eval("REMARKS")))
        target.SetDataBoundString(3, System.Web.HttpUtility.HtmlEncode(MyBase.Eval("EXTRA_REMARKS")))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control14(ByVal container As Control)
        Dim literal As DataBoundLiteralControl = Me.__BuildControl__control15()
        CType(container, IParserAccessor).AddParsedSubObject(literal)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As TemplateField
        Return New TemplateField() With {.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control14), Nothing)}
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control12(ByVal columns As DataControlFieldCollection)
        Dim field As TemplateField = Me.__BuildControl__control13()
        columns.Add(field)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlgrdLastCall() As GridView
        Dim ctrl As New GridView()
        Me.grdLastCall = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.EmptyDataTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control11))
        ctrl.ID = "grdLastCall"
        ctrl.AutoGenerateColumns = False
        ctrl.Width = New Unit(100.0, UnitType.Percentage)
        ctrl.GridLines = GridLines.None
        ctrl.ShowHeader = False
        ctrl.BorderStyle = BorderStyle.None
        Me.__BuildControl__control12(ctrl.Columns)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblCallName() As Label
        Dim ctrl As New Label()
        Me.lblCallName = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblCallName"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblCallMobile() As Label
        Dim ctrl As New Label()
        Me.lblCallMobile = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblCallMobile"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblCallClosing() As Label
        Dim ctrl As New Label()
        Me.lblCallClosing = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblCallClosing"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtCallReminderDays() As TextBox
        Dim ctrl As New TextBox()
        Me.txtCallReminderDays = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtCallReminderDays"
        ctrl.CssClass = "call-input"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Enter Days")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return callOnlyNumbers(event)")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeydown", "if(event.key==='Enter'){event.preventDefault();}")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtCallPromise() As TextBox
        Dim ctrl As New TextBox()
        Me.txtCallPromise = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtCallPromise"
        ctrl.CssClass = "call-input"
        ctrl.TextMode = TextBoxMode.Number
        CType(ctrl, IAttributeAccessor).SetAttribute("step", "0.01")
        CType(ctrl, IAttributeAccessor).SetAttribute("min", "0")
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Amount promised")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeydown", "if(event.key==='Enter'){event.preventDefault();}")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtCallRemarks() As TextBox
        Dim ctrl As New TextBox()
        Me.txtCallRemarks = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtCallRemarks"
        ctrl.CssClass = "dropdown-textbox"
        CType(ctrl, IAttributeAccessor).SetAttribute("Placeholder", "Select Remarks")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeyup", "filterCallRemarks(event)")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeydown", "if(event.key==='Enter'){event.preventDefault();}")
        CType(ctrl, IAttributeAccessor).SetAttribute("onclick", "this.select(); openCallRemarks(event);")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control18() As DataBoundLiteralControl
        Dim literal As New DataBoundLiteralControl(2, 1) With {.TemplateControl = Me}
        literal.SetStaticString(0, vbCrLf & "                                                            <tr onclick=""selectCallRemark(this)""><td>")
        literal.SetStaticString(1, "</td></tr>" & vbCrLf & "                                                        ")
        AddHandler literal.DataBinding, AddressOf Me.__DataBind__control18
        Return literal
    End Function

    Public Sub __DataBind__control18(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.SetDataBoundString(0, System.Web.HttpUtility.HtmlEncode(MyBase.Eval("REMARKS")))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control17(ByVal container As Control)
        Dim literal As DataBoundLiteralControl = Me.__BuildControl__control18()
        CType(container, IParserAccessor).AddParsedSubObject(literal)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlrptCallRemarks() As Repeater
        Dim ctrl As New Repeater()
        Me.rptCallRemarks = ctrl
        ctrl.TemplateControl = Me
        ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control17))
        ctrl.ID = "rptCallRemarks"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnAddCallRemark() As Button
        Dim ctrl As New Button()
        Me.btnAddCallRemark = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnAddCallRemark"
        ctrl.Text = "Add Remarks"
        RemoveHandler ctrl.Click, AddressOf Me.btnAddCallRemark_Click
        AddHandler ctrl.Click, AddressOf Me.btnAddCallRemark_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control16(ByVal container As Control)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                                    <div style=""position: relative; width: 100%;"">" & vbCrLf & "                                        "))
        Dim txtCallRemarksControl As TextBox = Me.__BuildControltxtCallRemarks()
        CType(container, IParserAccessor).AddParsedSubObject(txtCallRemarksControl)
        CType(container, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(419318, 408, True))
        Dim rptCallRemarksControl As Repeater = Me.__BuildControlrptCallRemarks()
        CType(container, IParserAccessor).AddParsedSubObject(rptCallRemarksControl)
        CType(container, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(419726, 287, True))
        Dim btnAddCallRemarkControl As Button = Me.__BuildControlbtnAddCallRemark()
        CType(container, IParserAccessor).AddParsedSubObject(btnAddCallRemarkControl)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </div>" & vbCrLf & "                                        </div>" & vbCrLf & "                                    </div>" & vbCrLf & "                                "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlupdCallRemarks() As UpdatePanel
        Dim ctrl As New UpdatePanel()
        Me.updCallRemarks = ctrl
        ctrl.TemplateControl = Me
        ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control16))
        ctrl.ID = "updCallRemarks"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtCallOtherRemark() As TextBox
        Dim ctrl As New TextBox()
        Me.txtCallOtherRemark = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtCallOtherRemark"
        ctrl.TextMode = TextBoxMode.MultiLine
        ctrl.Rows = 1
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Enter Other Remark...")
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "width: 100%; padding: 10px; border-radius: 6px; border: 1px solid #ccc; resize: none; box-sizing: border-box;")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnSaveCall() As Button
        Dim ctrl As New Button()
        Me.btnSaveCall = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnSaveCall"
        ctrl.Text = "Save"
        ctrl.CssClass = "call-save"
        RemoveHandler ctrl.Click, AddressOf Me.btnSaveCall_Click
        AddHandler ctrl.Click, AddressOf Me.btnSaveCall_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlltCallHistory() As Literal
        Dim ctrl As New Literal()
        Me.ltCallHistory = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "ltCallHistory"
        ctrl.Mode = LiteralMode.PassThrough
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnCallAccountId() As HiddenField
        Dim ctrl As New HiddenField()
        Me.hdnCallAccountId = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hdnCallAccountId"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnCallName() As HiddenField
        Dim ctrl As New HiddenField()
        Me.hdnCallName = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hdnCallName"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnCallMobile() As HiddenField
        Dim ctrl As New HiddenField()
        Me.hdnCallMobile = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hdnCallMobile"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnCallClosing() As HiddenField
        Dim ctrl As New HiddenField()
        Me.hdnCallClosing = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hdnCallClosing"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal container As Control)
        Dim btnrefreshControl As Button = Me.__BuildControlbtnrefresh()
        CType(container, IParserAccessor).AddParsedSubObject(btnrefreshControl)
        Dim btnexcelControl As Button = Me.__BuildControlbtnexcel()
        CType(container, IParserAccessor).AddParsedSubObject(btnexcelControl)
        Dim btnpdfControl As Button = Me.__BuildControlbtnpdf()
        CType(container, IParserAccessor).AddParsedSubObject(btnpdfControl)
        Dim btnPrintLedgerControl As Button = Me.__BuildControlbtnPrintLedger()
        CType(container, IParserAccessor).AddParsedSubObject(btnPrintLedgerControl)
        Dim btnsendwhatsappControl As Button = Me.__BuildControlbtnsendwhatsapp()
        CType(container, IParserAccessor).AddParsedSubObject(btnsendwhatsappControl)
        Dim txtrefpartyControl As TextBox = Me.__BuildControltxtrefparty()
        CType(container, IParserAccessor).AddParsedSubObject(txtrefpartyControl)
        Dim selectallrefpartyControl As CheckBox = Me.__BuildControlselectallrefparty()
        CType(container, IParserAccessor).AddParsedSubObject(selectallrefpartyControl)
        Dim chkrefpartyControl As CheckBoxList = Me.__BuildControlchkrefparty()
        CType(container, IParserAccessor).AddParsedSubObject(chkrefpartyControl)
        Dim button2Control As Button = Me.__BuildControlButton2()
        CType(container, IParserAccessor).AddParsedSubObject(button2Control)
        Dim btnrefpcancelControl As Button = Me.__BuildControlbtnrefpcancel()
        CType(container, IParserAccessor).AddParsedSubObject(btnrefpcancelControl)
        Dim txtsalesmanControl As TextBox = Me.__BuildControltxtsalesman()
        CType(container, IParserAccessor).AddParsedSubObject(txtsalesmanControl)
        Dim selectallsalesmanControl As CheckBox = Me.__BuildControlselectallsalesman()
        CType(container, IParserAccessor).AddParsedSubObject(selectallsalesmanControl)
        Dim chksalesmanControl As CheckBoxList = Me.__BuildControlchksalesman()
        CType(container, IParserAccessor).AddParsedSubObject(chksalesmanControl)
        Dim btnsalokControl As Button = Me.__BuildControlbtnsalok()
        CType(container, IParserAccessor).AddParsedSubObject(btnsalokControl)
        Dim btnsalcancelControl As Button = Me.__BuildControlbtnsalcancel()
        CType(container, IParserAccessor).AddParsedSubObject(btnsalcancelControl)
        Dim hdnLedgerRowValueControl As HiddenField = Me.__BuildControlhdnLedgerRowValue()
        CType(container, IParserAccessor).AddParsedSubObject(hdnLedgerRowValueControl)
        Dim txtcityControl As TextBox = Me.__BuildControltxtcity()
        CType(container, IParserAccessor).AddParsedSubObject(txtcityControl)
        Dim chkallcityControl As CheckBox = Me.__BuildControlchkallcity()
        CType(container, IParserAccessor).AddParsedSubObject(chkallcityControl)
        Dim chkcityControl As CheckBoxList = Me.__BuildControlchkcity()
        CType(container, IParserAccessor).AddParsedSubObject(chkcityControl)
        Dim btnokcityControl As Button = Me.__BuildControlbtnokcity()
        CType(container, IParserAccessor).AddParsedSubObject(btnokcityControl)
        Dim btncanclecityControl As Button = Me.__BuildControlbtncanclecity()
        CType(container, IParserAccessor).AddParsedSubObject(btncanclecityControl)
        Dim txtareaControl As TextBox = Me.__BuildControltxtarea()
        CType(container, IParserAccessor).AddParsedSubObject(txtareaControl)
        Dim chkallareaControl As CheckBox = Me.__BuildControlchkallarea()
        CType(container, IParserAccessor).AddParsedSubObject(chkallareaControl)
        Dim chkareaControl As CheckBoxList = Me.__BuildControlchkarea()
        CType(container, IParserAccessor).AddParsedSubObject(chkareaControl)
        Dim btnokareaControl As Button = Me.__BuildControlBtnokarea()
        CType(container, IParserAccessor).AddParsedSubObject(btnokareaControl)
        Dim btncancelareaControl As Button = Me.__BuildControlBtncancelarea()
        CType(container, IParserAccessor).AddParsedSubObject(btncancelareaControl)
        Dim txtstateControl As TextBox = Me.__BuildControltxtstate()
        CType(container, IParserAccessor).AddParsedSubObject(txtstateControl)
        Dim chkallstateControl As CheckBox = Me.__BuildControlchkallstate()
        CType(container, IParserAccessor).AddParsedSubObject(chkallstateControl)
        Dim chkstateControl As CheckBoxList = Me.__BuildControlchkstate()
        CType(container, IParserAccessor).AddParsedSubObject(chkstateControl)
        Dim btnokstateControl As Button = Me.__BuildControlbtnokstate()
        CType(container, IParserAccessor).AddParsedSubObject(btnokstateControl)
        Dim btncanclestateControl As Button = Me.__BuildControlBtncanclestate()
        CType(container, IParserAccessor).AddParsedSubObject(btncanclestateControl)
        Dim txtgroupControl As TextBox = Me.__BuildControltxtgroup()
        CType(container, IParserAccessor).AddParsedSubObject(txtgroupControl)
        Dim chkallgroupControl As CheckBox = Me.__BuildControlchkallgroup()
        CType(container, IParserAccessor).AddParsedSubObject(chkallgroupControl)
        Dim chkgroupControl As CheckBoxList = Me.__BuildControlchkgroup()
        CType(container, IParserAccessor).AddParsedSubObject(chkgroupControl)
        Dim btnokgroupControl As Button = Me.__BuildControlbtnokgroup()
        CType(container, IParserAccessor).AddParsedSubObject(btnokgroupControl)
        Dim button3Control As Button = Me.__BuildControlButton3()
        CType(container, IParserAccessor).AddParsedSubObject(button3Control)
        Dim txtpartysearchControl As TextBox = Me.__BuildControltxtpartysearch()
        CType(container, IParserAccessor).AddParsedSubObject(txtpartysearchControl)
        Dim drpoptioninControl As DropDownList = Me.__BuildControldrpoptionin()
        CType(container, IParserAccessor).AddParsedSubObject(drpoptioninControl)
        Dim txtdaysControl As TextBox = Me.__BuildControltxtdays()
        CType(container, IParserAccessor).AddParsedSubObject(txtdaysControl)
        Dim btngetrecordControl As Button = Me.__BuildControlbtngetrecord()
        CType(container, IParserAccessor).AddParsedSubObject(btngetrecordControl)
        Dim ltinactivepartyControl As Literal = Me.__BuildControlltinactiveparty()
        CType(container, IParserAccessor).AddParsedSubObject(ltinactivepartyControl)
        Dim updPreviewControl As UpdatePanel = Me.__BuildControlupdPreview()
        CType(container, IParserAccessor).AddParsedSubObject(updPreviewControl)
        Dim btnCallHistoryControl As Button = Me.__BuildControlbtnCallHistory()
        CType(container, IParserAccessor).AddParsedSubObject(btnCallHistoryControl)
        Dim grdLastCallControl As GridView = Me.__BuildControlgrdLastCall()
        CType(container, IParserAccessor).AddParsedSubObject(grdLastCallControl)
        Dim lblCallNameControl As Label = Me.__BuildControllblCallName()
        CType(container, IParserAccessor).AddParsedSubObject(lblCallNameControl)
        Dim lblCallMobileControl As Label = Me.__BuildControllblCallMobile()
        CType(container, IParserAccessor).AddParsedSubObject(lblCallMobileControl)
        Dim lblCallClosingControl As Label = Me.__BuildControllblCallClosing()
        CType(container, IParserAccessor).AddParsedSubObject(lblCallClosingControl)
        Dim txtCallReminderDaysControl As TextBox = Me.__BuildControltxtCallReminderDays()
        CType(container, IParserAccessor).AddParsedSubObject(txtCallReminderDaysControl)
        Dim txtCallPromiseControl As TextBox = Me.__BuildControltxtCallPromise()
        CType(container, IParserAccessor).AddParsedSubObject(txtCallPromiseControl)
        Dim updCallRemarksControl As UpdatePanel = Me.__BuildControlupdCallRemarks()
        CType(container, IParserAccessor).AddParsedSubObject(updCallRemarksControl)
        Dim txtCallOtherRemarkControl As TextBox = Me.__BuildControltxtCallOtherRemark()
        CType(container, IParserAccessor).AddParsedSubObject(txtCallOtherRemarkControl)
        Dim btnSaveCallControl As Button = Me.__BuildControlbtnSaveCall()
        CType(container, IParserAccessor).AddParsedSubObject(btnSaveCallControl)
        Dim ltCallHistoryControl As Literal = Me.__BuildControlltCallHistory()
        CType(container, IParserAccessor).AddParsedSubObject(ltCallHistoryControl)
        Dim hdnCallAccountIdControl As HiddenField = Me.__BuildControlhdnCallAccountId()
        CType(container, IParserAccessor).AddParsedSubObject(hdnCallAccountIdControl)
        Dim hdnCallNameControl As HiddenField = Me.__BuildControlhdnCallName()
        CType(container, IParserAccessor).AddParsedSubObject(hdnCallNameControl)
        Dim hdnCallMobileControl As HiddenField = Me.__BuildControlhdnCallMobile()
        CType(container, IParserAccessor).AddParsedSubObject(hdnCallMobileControl)
        Dim hdnCallClosingControl As HiddenField = Me.__BuildControlhdnCallClosing()
        CType(container, IParserAccessor).AddParsedSubObject(hdnCallClosingControl)
        container.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__RenderContent2))
    End Sub

    Private Sub __RenderContent2(ByVal writer As HtmlTextWriter, ByVal parameterContainer As Control)
        writer.Write(vbCrLf & "      " & vbCrLf & "      <div class=""toolbar-buttons"">" & vbCrLf & "      " & vbCrLf & "      ")
        parameterContainer.Controls(0).RenderControl(writer)
        writer.Write(vbCrLf & vbCrLf & "      ")
        parameterContainer.Controls(1).RenderControl(writer)
        writer.Write(vbCrLf & vbCrLf & "      ")
        parameterContainer.Controls(2).RenderControl(writer)
        writer.Write(vbCrLf & vbCrLf & "      ")
        parameterContainer.Controls(3).RenderControl(writer)
        writer.Write(vbCrLf & "            ")
        parameterContainer.Controls(4).RenderControl(writer)
        writer.Write(vbCrLf & "  </div>" & vbCrLf & "  <div class=""filter-row"">" & vbCrLf & "    <div style=""position: relative; display: inline-block; width: 220px;"">" & vbCrLf & "    ")
        parameterContainer.Controls(5).RenderControl(writer)
        writer.Write(vbCrLf & vbCrLf & "    <span class=""dropdown-arrow"">&#9662;</span>" & vbCrLf & vbCrLf & "    <div id=""chkDropdownrefparty"" class=""dropdown-contentparty"">" & vbCrLf & "        ")
        parameterContainer.Controls(6).RenderControl(writer)
        writer.Write(vbCrLf & vbCrLf & "        <div style=""height: 180px; overflow: auto;"">" & vbCrLf & "            ")
        parameterContainer.Controls(7).RenderControl(writer)
        writer.Write(vbCrLf & "        </div>" & vbCrLf & vbCrLf & "        <center>" & vbCrLf & "            ")
        parameterContainer.Controls(8).RenderControl(writer)
        writer.Write(vbCrLf & "            ")
        parameterContainer.Controls(9).RenderControl(writer)
        writer.Write(vbCrLf & "        </center>" & vbCrLf & "    </div>" & vbCrLf & "</div>" & vbCrLf & "<div style=""position: relative; display: inline-block; width: 200px;"">" & vbCrLf & "    ")
        parameterContainer.Controls(10).RenderControl(writer)
        writer.Write(vbCrLf & vbCrLf & "    <span class=""dropdown-arrow"">&#9662;</span>" & vbCrLf & vbCrLf & "    <div id=""chkDropdownsalesman"" class=""dropdown-contentparty"">" & vbCrLf & "        ")
        parameterContainer.Controls(11).RenderControl(writer)
        writer.Write(vbCrLf & vbCrLf & "        <div style=""height: 180px; overflow: auto;"">" & vbCrLf & "            ")
        parameterContainer.Controls(12).RenderControl(writer)
        writer.Write(vbCrLf & "        </div>" & vbCrLf & vbCrLf & "        <center>" & vbCrLf & "            ")
        parameterContainer.Controls(13).RenderControl(writer)
        writer.Write(vbCrLf & "            ")
        parameterContainer.Controls(14).RenderControl(writer)
        writer.Write(vbCrLf & "        </center>" & vbCrLf & "    </div>" & vbCrLf & "</div>" & vbCrLf & "    ")
        parameterContainer.Controls(15).RenderControl(writer)
        writer.Write(vbCrLf & "<div style=""position: relative; display: inline-block; width: 160px;"">" & vbCrLf & "    ")
        parameterContainer.Controls(16).RenderControl(writer)
        writer.Write(vbCrLf & vbCrLf & "    <span class=""dropdown-arrow"">&#9662;</span>" & vbCrLf & vbCrLf & "    <div id=""chkdropcity"" class=""dropdown-contentparty"">" & vbCrLf & "        ")
        parameterContainer.Controls(17).RenderControl(writer)
        writer.Write(vbCrLf & vbCrLf & "        <div style=""height: 180px; overflow: auto;"">" & vbCrLf & "            ")
        parameterContainer.Controls(18).RenderControl(writer)
        writer.Write(vbCrLf & "        </div>" & vbCrLf & vbCrLf & "        <center>" & vbCrLf & "            ")
        parameterContainer.Controls(19).RenderControl(writer)
        writer.Write(vbCrLf & "            ")
        parameterContainer.Controls(20).RenderControl(writer)
        writer.Write(vbCrLf & "        </center>" & vbCrLf & "    </div>" & vbCrLf & "</div>" & vbCrLf & "<div style=""position: relative; display: inline-block; width: 160px;"">" & vbCrLf & "    ")
        parameterContainer.Controls(21).RenderControl(writer)
        writer.Write(vbCrLf & vbCrLf & "    <span class=""dropdown-arrow"">&#9662;</span>" & vbCrLf & vbCrLf & "    <div id=""chkdroparea"" class=""dropdown-contentparty"">" & vbCrLf & "        ")
        parameterContainer.Controls(22).RenderControl(writer)
        writer.Write(vbCrLf & vbCrLf & "        <div style=""height: 180px; overflow: auto;"">" & vbCrLf & "            ")
        parameterContainer.Controls(23).RenderControl(writer)
        writer.Write(vbCrLf & "        </div>" & vbCrLf & vbCrLf & "        <center>" & vbCrLf & "            ")
        parameterContainer.Controls(24).RenderControl(writer)
        writer.Write(vbCrLf & "            ")
        parameterContainer.Controls(25).RenderControl(writer)
        writer.Write(vbCrLf & "        </center>" & vbCrLf & "    </div>" & vbCrLf & "</div>" & vbCrLf & "<div style=""position: relative; display: inline-block; width: 200px;"">" & vbCrLf & "    ")
        parameterContainer.Controls(26).RenderControl(writer)
        writer.Write(vbCrLf & vbCrLf & "    <span class=""dropdown-arrow"">&#9662;</span>" & vbCrLf & vbCrLf & "    <div id=""chkdropstate"" class=""dropdown-contentparty"">" & vbCrLf & "        ")
        parameterContainer.Controls(27).RenderControl(writer)
        writer.Write(vbCrLf & vbCrLf & "        <div style=""height: 180px; overflow: auto;"">" & vbCrLf & "            ")
        parameterContainer.Controls(28).RenderControl(writer)
        writer.Write(vbCrLf & "        </div>" & vbCrLf & vbCrLf & "        <center>" & vbCrLf & "            ")
        parameterContainer.Controls(29).RenderControl(writer)
        writer.Write(vbCrLf & "            ")
        parameterContainer.Controls(30).RenderControl(writer)
        writer.Write(vbCrLf & "        </center>" & vbCrLf & "    </div>" & vbCrLf & "</div>" & vbCrLf & "    <div style=""position: relative; display: inline-block; width: 220px;"">" & vbCrLf & "    ")
        parameterContainer.Controls(31).RenderControl(writer)
        writer.Write(vbCrLf & "    <span class=""dropdown-arrow"">&#9662;</span>" & vbCrLf & "    <div id=""chkdrpgroup"" class=""dropdown-contentparty"">" & vbCrLf & "        ")
        parameterContainer.Controls(32).RenderControl(writer)
        writer.Write(vbCrLf & "        <div style=""height: 180px; overflow: auto;"">" & vbCrLf & "            ")
        parameterContainer.Controls(33).RenderControl(writer)
        writer.Write(vbCrLf & "        </div>" & vbCrLf & "        <center>" & vbCrLf & "            ")
        parameterContainer.Controls(34).RenderControl(writer)
        writer.Write(vbCrLf & "            ")
        parameterContainer.Controls(35).RenderControl(writer)
        writer.Write(vbCrLf & "        </center>" & vbCrLf & "    </div>" & vbCrLf & "</div>" & vbCrLf & "  </div>" & vbCrLf & "  <div class=""filter-row"">" & vbCrLf & "    ")
        parameterContainer.Controls(36).RenderControl(writer)
        writer.Write(vbCrLf & vbCrLf & "      ")
        parameterContainer.Controls(37).RenderControl(writer)
        writer.Write("   " & vbCrLf & "    " & vbCrLf & "        ")
        parameterContainer.Controls(38).RenderControl(writer)
        writer.Write(vbCrLf & vbCrLf & vbCrLf & "      " & vbCrLf & vbCrLf & "    ")
        parameterContainer.Controls(39).RenderControl(writer)
        writer.Write(vbCrLf & "  </div>" & vbCrLf & "    <div id=""ledgerlist"" style=""overflow-y: auto;height: 60vh;"">" & vbCrLf & "    ")
        parameterContainer.Controls(40).RenderControl(writer)
        writer.Write(vbCrLf & "         <div id=""popupOverlay"" class=""popup-overlay"">" & vbCrLf & "        </div>" & vbCrLf & "             ")
        parameterContainer.Controls(41).RenderControl(writer)
        MyBase.WriteUTF8ResourceString(writer, 420013, 4175, True)
        parameterContainer.Controls(42).RenderControl(writer)
        writer.Write(vbCrLf & "                </div>" & vbCrLf & "                <div class=""call-last-body"">" & vbCrLf & "                    ")
        parameterContainer.Controls(43).RenderControl(writer)
        MyBase.WriteUTF8ResourceString(writer, 424188, 304, True)
        parameterContainer.Controls(44).RenderControl(writer)
        writer.Write("</td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td>Mobile No</td>" & vbCrLf & "                        <td style=""color: #0f766e; font-weight: 600;"">")
        parameterContainer.Controls(45).RenderControl(writer)
        writer.Write("</td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td>Closing Bal.</td>" & vbCrLf & "                        <td style=""color: #28a745; font-weight: bold;"">&#8377; ")
        parameterContainer.Controls(46).RenderControl(writer)
        writer.Write("</td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td>Reminder Days</td>" & vbCrLf & "                        <td>" & vbCrLf & "                            ")
        parameterContainer.Controls(47).RenderControl(writer)
        writer.Write(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    " & vbCrLf & "                    <tr>" & vbCrLf & "                        <td>Promise Amount</td>" & vbCrLf & "                        <td>" & vbCrLf & "                            ")
        parameterContainer.Controls(48).RenderControl(writer)
        writer.Write(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td>Select Remarks</td>" & vbCrLf & "                        <td>" & vbCrLf & "                            ")
        parameterContainer.Controls(49).RenderControl(writer)
        writer.Write(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                </table>" & vbCrLf & vbCrLf & "                <div style=""margin-top: 15px;"">" & vbCrLf & "                    ")
        parameterContainer.Controls(50).RenderControl(writer)
        writer.Write(vbCrLf & "                </div>" & vbCrLf & "            </div>" & vbCrLf & vbCrLf & "            <div class=""call-foot"">" & vbCrLf & "                <button type=""button"" class=""call-close"" onclick=""closeCallPopup()"">Close</button>" & vbCrLf & "                ")
        parameterContainer.Controls(51).RenderControl(writer)
        MyBase.WriteUTF8ResourceString(writer, 424492, 267, True)
        parameterContainer.Controls(52).RenderControl(writer)
        writer.Write(vbCrLf & "            </div>" & vbCrLf & "            <div class=""call-foot"">" & vbCrLf & "                <button type=""button"" class=""call-close"" onclick=""closeCallHistory()"">Close</button>" & vbCrLf & "            </div>" & vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & vbCrLf & "    ")
        parameterContainer.Controls(53).RenderControl(writer)
        writer.Write(vbCrLf & "    ")
        parameterContainer.Controls(54).RenderControl(writer)
        writer.Write(vbCrLf & "    ")
        parameterContainer.Controls(55).RenderControl(writer)
        writer.Write(vbCrLf & "    ")
        parameterContainer.Controls(56).RenderControl(writer)
        MyBase.WriteUTF8ResourceString(writer, 424759, 800, True)
        writer.Write(Me.txtCallRemarks.ClientID)
        MyBase.WriteUTF8ResourceString(writer, 425559, 453, True)
        writer.Write(Me.txtCallRemarks.ClientID)
        MyBase.WriteUTF8ResourceString(writer, 426012, 471, True)
        writer.Write(Me.btnAddCallRemark.ClientID)
        MyBase.WriteUTF8ResourceString(writer, 426483, 1675, True)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal ctrl As inactiveparty_aspx)
        ctrl.Title = "UGHARANI MITRA-Inactive Party"
        ctrl.MasterPageFile = "~/SiteMasterPage.Master"
        ctrl.EnableEventValidation = False
        Me.InitializeCulture()
        MyBase.AddContentTemplate("head", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        MyBase.AddContentTemplate("ContentPlaceHolder1", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf))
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
        Return -988009567
    End Function

    <DebuggerNonUserCode()>
    Public Overridable Function BeginProcessRequest(ByVal context As System.Web.HttpContext, ByVal cb As System.AsyncCallback, ByVal data As Object) As System.IAsyncResult Implements System.Web.IHttpAsyncHandler.BeginProcessRequest
        Return MyBase.AsyncPageBeginProcessRequest(context, cb, data)
    End Function

    <DebuggerNonUserCode()>
    Public Overridable Sub EndProcessRequest(ByVal ar As System.IAsyncResult) Implements System.Web.IHttpAsyncHandler.EndProcessRequest
        MyBase.AsyncPageEndProcessRequest(ar)
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
