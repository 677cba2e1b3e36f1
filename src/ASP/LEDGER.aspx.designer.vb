Option Strict On
Option Explicit On

Imports CRMREPORT
Namespace Global.ASP
Public Class ledger_aspx
    Inherits Global.CRMREPORT.LEDGER
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpAsyncHandler, System.Web.IHttpHandler

    Private Shared __initialized As Boolean

    Private Shared __stringResource As Object

    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/LEDGER.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            Dim dependencies As String() = New String(1) {}
            dependencies(0) = "~/LEDGER.aspx"
            dependencies(1) = "~/SiteMasterPage.Master"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
        MyBase.AsyncMode = True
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

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
        __ctrl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf Me.__RenderContent1))
    End Sub

    Private Sub __RenderContent1(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
        MyBase.WriteUTF8ResourceString(__w, 453246, 16950, False)
        __w.Write(TXTPARTY.ClientID)
        __w.Write(""");" & vbCrLf & "            const filter = input.value.toLowerCase();" & vbCrLf & vbCrLf & "            const list = document.querySelectorAll(""#")
        __w.Write(chkparty.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 470196, 457, True)
        __w.Write(txtsalesman.ClientID)
        __w.Write(""");" & vbCrLf & "            const filter = input.value.toLowerCase();" & vbCrLf & vbCrLf & "            const list = document.querySelectorAll(""#")
        __w.Write(chksalesman.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 470653, 457, True)
        __w.Write(txtrefparty.ClientID)
        __w.Write(""");" & vbCrLf & "            const filter = input.value.toLowerCase();" & vbCrLf & vbCrLf & "            const list = document.querySelectorAll(""#")
        __w.Write(chkrefparty.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 471110, 456, True)
        __w.Write(txtcity.ClientID)
        __w.Write(""");" & vbCrLf & "            const filter = input.value.toLowerCase();" & vbCrLf & vbCrLf & "            const list = document.querySelectorAll(""#")
        __w.Write(chkcity.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 471566, 457, True)
        __w.Write(txtstate.ClientID)
        __w.Write(""");" & vbCrLf & "            const filter = input.value.toLowerCase();" & vbCrLf & vbCrLf & "            const list = document.querySelectorAll(""#")
        __w.Write(chkstate.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 472023, 456, True)
        __w.Write(txtarea.ClientID)
        __w.Write(""");" & vbCrLf & "            const filter = input.value.toLowerCase();" & vbCrLf & vbCrLf & "            const list = document.querySelectorAll(""#")
        __w.Write(chkarea.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 472479, 457, True)
        __w.Write(txtgroup.ClientID)
        __w.Write(""");" & vbCrLf & "             const filter = input.value.toLowerCase();" & vbCrLf & vbCrLf & "             const list = document.querySelectorAll(""#")
        __w.Write(chkgroup.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 472936, 4726, False)
        __w.Write(txtrefparty.ClientID)
        __w.Write(""", ""chkDropdownrefparty"", """)
        __w.Write(chkrefparty.ClientID)
        __w.Write(""", """)
        __w.Write(selectallrefparty.ClientID)
        __w.Write(""");" & vbCrLf & "            setupDropdown(""")
        __w.Write(txtsalesman.ClientID)
        __w.Write(""", ""chkDropdownsalesman"", """)
        __w.Write(chksalesman.ClientID)
        __w.Write(""", """)
        __w.Write(selectallsalesman.ClientID)
        __w.Write(""");" & vbCrLf & "            setupDropdown(""")
        __w.Write(TXTPARTY.ClientID)
        __w.Write(""", ""chkdropparty"", """)
        __w.Write(chkparty.ClientID)
        __w.Write(""", """)
        __w.Write(selectallparty.ClientID)
        __w.Write(""");" & vbCrLf & "            setupDropdown(""")
        __w.Write(txtcity.ClientID)
        __w.Write(""", ""chkdropcity"", """)
        __w.Write(chkcity.ClientID)
        __w.Write(""", """)
        __w.Write(chkallcity.ClientID)
        __w.Write(""");" & vbCrLf & "            setupDropdown(""")
        __w.Write(txtarea.ClientID)
        __w.Write(""", ""chkdroparea"", """)
        __w.Write(chkarea.ClientID)
        __w.Write(""", """)
        __w.Write(chkallarea.ClientID)
        __w.Write(""");" & vbCrLf & "            setupDropdown(""")
        __w.Write(txtstate.ClientID)
        __w.Write(""", ""chkdropstate"", """)
        __w.Write(chkstate.ClientID)
        __w.Write(""", """)
        __w.Write(chkallstate.ClientID)
        __w.Write(""");" & vbCrLf & "            setupDropdown(""")
        __w.Write(txtcol.ClientID)
        __w.Write(""", ""chkdropcol"", """)
        __w.Write(chkcolomnlist.ClientID)
        __w.Write(""", """)
        __w.Write(chkallcol.ClientID)
        __w.Write(""");" & vbCrLf & "            setupDropdown(""")
        __w.Write(txtgroup.ClientID)
        __w.Write(""", ""chkdrpgroup"", """)
        __w.Write(chkgroup.ClientID)
        __w.Write(""", """)
        __w.Write(chkallgroup.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 477662, 743, False)
        __w.Write(TXTSEARCHPARTYNAME.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 478405, 4114, False)
        __w.Write(hdnLedgerRowValue.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 482519, 3677, True)
        __w.Write(hdnPopupSelectedpdf.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 486196, 273, True)
        __w.Write(hdnSelectedRowspdf.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 486469, 954, True)
        __w.Write(hdnPopupSelected.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 487423, 273, True)
        __w.Write(hdnSelectedRows.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 487696, 7382, True)
        __w.Write(hdnSelectedRows.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 495078, 10174, False)
        __w.Write(hdnLedgerRowValue.ClientID)
        __w.Write("');" & vbCrLf & "            const chk = row.querySelector("".row-checkbox"");" & vbCrLf & vbCrLf & "            if (hid) hid.value = chk ? chk.value : """";" & vbCrLf & vbCrLf & "            __doPostBack(""")
        __w.Write(showledger.UniqueID)
        __w.Write(""", rowId);" & vbCrLf & "        }" & vbCrLf & vbCrLf & "    </script>" & vbCrLf & vbCrLf)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtfromdate() As System.Web.UI.WebControls.TextBox
        Dim ctrl As System.Web.UI.WebControls.TextBox = New System.Web.UI.WebControls.TextBox()
        Me.txtfromdate = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtfromdate"
        ctrl.CssClass = "input"
        ctrl.AutoPostBack = True
        RemoveHandler ctrl.TextChanged, AddressOf MyBase.txtfromdate_TextChanged
        AddHandler ctrl.TextChanged, AddressOf MyBase.txtfromdate_TextChanged
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlcal1() As Global.AjaxControlToolkit.CalendarExtender
        Dim ctrl As Global.AjaxControlToolkit.CalendarExtender = New Global.AjaxControlToolkit.CalendarExtender()
        Me.cal1 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "cal1"
        ctrl.TargetControlID = "txtfromdate"
        ctrl.Format = "dd/MM/yyyy"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxttodate() As System.Web.UI.WebControls.TextBox
        Dim ctrl As System.Web.UI.WebControls.TextBox = New System.Web.UI.WebControls.TextBox()
        Me.txttodate = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txttodate"
        ctrl.CssClass = "input"
        ctrl.AutoPostBack = True
        RemoveHandler ctrl.TextChanged, AddressOf MyBase.txttodate_TextChanged
        AddHandler ctrl.TextChanged, AddressOf MyBase.txttodate_TextChanged
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCalendarExtender1() As Global.AjaxControlToolkit.CalendarExtender
        Dim ctrl As Global.AjaxControlToolkit.CalendarExtender = New Global.AjaxControlToolkit.CalendarExtender()
        Me.CalendarExtender1 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "CalendarExtender1"
        ctrl.TargetControlID = "txttodate"
        ctrl.Format = "dd/MM/yyyy"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkdetail() As System.Web.UI.WebControls.CheckBox
        Dim ctrl As System.Web.UI.WebControls.CheckBox = New System.Web.UI.WebControls.CheckBox()
        Me.chkdetail = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "chkdetail"
        ctrl.Text = "Detail Both"
        ctrl.AutoPostBack = True
        RemoveHandler ctrl.CheckedChanged, AddressOf MyBase.chkdetail_CheckedChanged
        AddHandler ctrl.CheckedChanged, AddressOf MyBase.chkdetail_CheckedChanged
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkfreight() As System.Web.UI.WebControls.CheckBox
        Dim ctrl As System.Web.UI.WebControls.CheckBox = New System.Web.UI.WebControls.CheckBox()
        Me.chkfreight = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "chkfreight"
        ctrl.Text = "Freight Only"
        ctrl.AutoPostBack = True
        RemoveHandler ctrl.CheckedChanged, AddressOf MyBase.chkdetail_CheckedChanged
        AddHandler ctrl.CheckedChanged, AddressOf MyBase.chkdetail_CheckedChanged
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkpdetail() As System.Web.UI.WebControls.CheckBox
        Dim ctrl As System.Web.UI.WebControls.CheckBox = New System.Web.UI.WebControls.CheckBox()
        Me.chkpdetail = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "chkpdetail"
        ctrl.AutoPostBack = True
        RemoveHandler ctrl.CheckedChanged, AddressOf MyBase.chkpdetail_CheckedChanged
        AddHandler ctrl.CheckedChanged, AddressOf MyBase.chkpdetail_CheckedChanged
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkexp() As System.Web.UI.WebControls.CheckBox
        Dim ctrl As System.Web.UI.WebControls.CheckBox = New System.Web.UI.WebControls.CheckBox()
        Me.chkexp = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "chkexp"
        ctrl.AutoPostBack = True
        RemoveHandler ctrl.CheckedChanged, AddressOf MyBase.chkexp_CheckedChanged
        AddHandler ctrl.CheckedChanged, AddressOf MyBase.chkexp_CheckedChanged
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkviewsummary() As System.Web.UI.WebControls.CheckBox
        Dim ctrl As System.Web.UI.WebControls.CheckBox = New System.Web.UI.WebControls.CheckBox()
        Me.chkviewsummary = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "chkviewsummary"
        ctrl.AutoPostBack = True
        RemoveHandler ctrl.CheckedChanged, AddressOf MyBase.chkviewsummary_CheckedChanged
        AddHandler ctrl.CheckedChanged, AddressOf MyBase.chkviewsummary_CheckedChanged
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnsendwhatsapp() As System.Web.UI.WebControls.Button
        Dim ctrl As System.Web.UI.WebControls.Button = New System.Web.UI.WebControls.Button()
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

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnexcel() As System.Web.UI.WebControls.Button
        Dim ctrl As System.Web.UI.WebControls.Button = New System.Web.UI.WebControls.Button()
        Me.btnexcel = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnexcel"
        ctrl.Text = "Excel"
        ctrl.CssClass = "btn btn-success"
        RemoveHandler ctrl.Click, AddressOf MyBase.btnexcel_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnexcel_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnPrintLedger() As System.Web.UI.WebControls.Button
        Dim ctrl As System.Web.UI.WebControls.Button = New System.Web.UI.WebControls.Button()
        Me.btnPrintLedger = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnPrintLedger"
        ctrl.Text = "Print Ledger"
        ctrl.CssClass = "btn btn-primary"
        ctrl.OnClientClick = "printLedger(); return false;"
        ctrl.Visible = False
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlButton1() As System.Web.UI.WebControls.Button
        Dim ctrl As System.Web.UI.WebControls.Button = New System.Web.UI.WebControls.Button()
        Me.Button1 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Button1"
        ctrl.Text = "Print"
        ctrl.CssClass = "btn btn-primary"
        ctrl.OnClientClick = "printList(); return false;"
        ctrl.Visible = True
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnmultiledger() As System.Web.UI.WebControls.Button
        Dim ctrl As System.Web.UI.WebControls.Button = New System.Web.UI.WebControls.Button()
        Me.btnmultiledger = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnmultiledger"
        ctrl.Text = "Multi PDF"
        ctrl.CssClass = "btn btn-warning"
        ctrl.OnClientClick = "openrmPopupformultipdf();return false;"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtrefparty() As System.Web.UI.WebControls.TextBox
        Dim ctrl As System.Web.UI.WebControls.TextBox = New System.Web.UI.WebControls.TextBox()
        Me.txtrefparty = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtrefparty"
        ctrl.CssClass = "dropdown-textbox"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Placeholder", "Select Ref. Party")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onkeyup", "filterref()")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onkeydown", "return disableEnter(event);")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlselectallrefparty() As System.Web.UI.WebControls.CheckBox
        Dim ctrl As System.Web.UI.WebControls.CheckBox = New System.Web.UI.WebControls.CheckBox()
        Me.selectallrefparty = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = "--Select All--"
        ctrl.ID = "selectallrefparty"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkrefparty() As System.Web.UI.WebControls.CheckBoxList
        Dim ctrl As System.Web.UI.WebControls.CheckBoxList = New System.Web.UI.WebControls.CheckBoxList()
        Me.chkrefparty = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "chkrefparty"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlButton2() As System.Web.UI.WebControls.Button
        Dim ctrl As System.Web.UI.WebControls.Button = New System.Web.UI.WebControls.Button()
        Me.Button2 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Button2"
        ctrl.Text = "Ok"
        ctrl.Width = New System.Web.UI.WebControls.Unit(100.0R, System.Web.UI.WebControls.UnitType.Pixel)
        RemoveHandler ctrl.Click, AddressOf MyBase.Button2_Click
        AddHandler ctrl.Click, AddressOf MyBase.Button2_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnrefpcancel() As System.Web.UI.WebControls.Button
        Dim ctrl As System.Web.UI.WebControls.Button = New System.Web.UI.WebControls.Button()
        Me.btnrefpcancel = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnrefpcancel"
        ctrl.Text = "Cancel"
        ctrl.Width = New System.Web.UI.WebControls.Unit(100.0R, System.Web.UI.WebControls.UnitType.Pixel)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtsalesman() As System.Web.UI.WebControls.TextBox
        Dim ctrl As System.Web.UI.WebControls.TextBox = New System.Web.UI.WebControls.TextBox()
        Me.txtsalesman = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtsalesman"
        ctrl.CssClass = "dropdown-textbox"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Placeholder", "Select SalesMan")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onkeyup", "filtersal()")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlselectallsalesman() As System.Web.UI.WebControls.CheckBox
        Dim ctrl As System.Web.UI.WebControls.CheckBox = New System.Web.UI.WebControls.CheckBox()
        Me.selectallsalesman = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = "--Select All--"
        ctrl.ID = "selectallsalesman"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchksalesman() As System.Web.UI.WebControls.CheckBoxList
        Dim ctrl As System.Web.UI.WebControls.CheckBoxList = New System.Web.UI.WebControls.CheckBoxList()
        Me.chksalesman = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "chksalesman"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnsalok() As System.Web.UI.WebControls.Button
        Dim ctrl As System.Web.UI.WebControls.Button = New System.Web.UI.WebControls.Button()
        Me.btnsalok = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnsalok"
        ctrl.Text = "Ok"
        ctrl.Width = New System.Web.UI.WebControls.Unit(100.0R, System.Web.UI.WebControls.UnitType.Pixel)
        RemoveHandler ctrl.Click, AddressOf MyBase.btnsalok_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnsalok_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnsalcancel() As System.Web.UI.WebControls.Button
        Dim ctrl As System.Web.UI.WebControls.Button = New System.Web.UI.WebControls.Button()
        Me.btnsalcancel = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnsalcancel"
        ctrl.Text = "Cancel"
        ctrl.Width = New System.Web.UI.WebControls.Unit(100.0R, System.Web.UI.WebControls.UnitType.Pixel)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTXTPARTY() As System.Web.UI.WebControls.TextBox
        Dim ctrl As System.Web.UI.WebControls.TextBox = New System.Web.UI.WebControls.TextBox()
        Me.TXTPARTY = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "TXTPARTY"
        ctrl.CssClass = "dropdown-textbox"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Placeholder", "Select Party")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onkeyup", "filterParty()")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlselectallparty() As System.Web.UI.WebControls.CheckBox
        Dim ctrl As System.Web.UI.WebControls.CheckBox = New System.Web.UI.WebControls.CheckBox()
        Me.selectallparty = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = "--Select All--"
        ctrl.ID = "selectallparty"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkparty() As System.Web.UI.WebControls.CheckBoxList
        Dim ctrl As System.Web.UI.WebControls.CheckBoxList = New System.Web.UI.WebControls.CheckBoxList()
        Me.chkparty = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "chkparty"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnpartyok() As System.Web.UI.WebControls.Button
        Dim ctrl As System.Web.UI.WebControls.Button = New System.Web.UI.WebControls.Button()
        Me.btnpartyok = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnpartyok"
        ctrl.Text = "Ok"
        ctrl.Width = New System.Web.UI.WebControls.Unit(100.0R, System.Web.UI.WebControls.UnitType.Pixel)
        RemoveHandler ctrl.Click, AddressOf MyBase.btnpartyok_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnpartyok_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnpartycancel() As System.Web.UI.WebControls.Button
        Dim ctrl As System.Web.UI.WebControls.Button = New System.Web.UI.WebControls.Button()
        Me.btnpartycancel = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnpartycancel"
        ctrl.Text = "Cancel"
        ctrl.Width = New System.Web.UI.WebControls.Unit(100.0R, System.Web.UI.WebControls.UnitType.Pixel)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtcity() As System.Web.UI.WebControls.TextBox
        Dim ctrl As System.Web.UI.WebControls.TextBox = New System.Web.UI.WebControls.TextBox()
        Me.txtcity = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtcity"
        ctrl.CssClass = "dropdown-textbox"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Placeholder", "Select city")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onkeyup", "filtercity()")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkallcity() As System.Web.UI.WebControls.CheckBox
        Dim ctrl As System.Web.UI.WebControls.CheckBox = New System.Web.UI.WebControls.CheckBox()
        Me.chkallcity = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = "--Select All--"
        ctrl.ID = "chkallcity"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkcity() As System.Web.UI.WebControls.CheckBoxList
        Dim ctrl As System.Web.UI.WebControls.CheckBoxList = New System.Web.UI.WebControls.CheckBoxList()
        Me.chkcity = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "chkcity"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnokcity() As System.Web.UI.WebControls.Button
        Dim ctrl As System.Web.UI.WebControls.Button = New System.Web.UI.WebControls.Button()
        Me.btnokcity = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnokcity"
        ctrl.Text = "Ok"
        ctrl.Width = New System.Web.UI.WebControls.Unit(70.0R, System.Web.UI.WebControls.UnitType.Pixel)
        RemoveHandler ctrl.Click, AddressOf MyBase.btnokcity_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnokcity_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtncanclecity() As System.Web.UI.WebControls.Button
        Dim ctrl As System.Web.UI.WebControls.Button = New System.Web.UI.WebControls.Button()
        Me.btncanclecity = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btncanclecity"
        ctrl.Text = "Cancel"
        ctrl.Width = New System.Web.UI.WebControls.Unit(70.0R, System.Web.UI.WebControls.UnitType.Pixel)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtarea() As System.Web.UI.WebControls.TextBox
        Dim ctrl As System.Web.UI.WebControls.TextBox = New System.Web.UI.WebControls.TextBox()
        Me.txtarea = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtarea"
        ctrl.CssClass = "dropdown-textbox"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Placeholder", "Select area")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onkeyup", "filterarea()")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkallarea() As System.Web.UI.WebControls.CheckBox
        Dim ctrl As System.Web.UI.WebControls.CheckBox = New System.Web.UI.WebControls.CheckBox()
        Me.chkallarea = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = "--Select All--"
        ctrl.ID = "chkallarea"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkarea() As System.Web.UI.WebControls.CheckBoxList
        Dim ctrl As System.Web.UI.WebControls.CheckBoxList = New System.Web.UI.WebControls.CheckBoxList()
        Me.chkarea = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "chkarea"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlBtnokarea() As System.Web.UI.WebControls.Button
        Dim ctrl As System.Web.UI.WebControls.Button = New System.Web.UI.WebControls.Button()
        Me.Btnokarea = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Btnokarea"
        ctrl.Text = "Ok"
        ctrl.Width = New System.Web.UI.WebControls.Unit(70.0R, System.Web.UI.WebControls.UnitType.Pixel)
        RemoveHandler ctrl.Click, AddressOf MyBase.Btnokarea_Click
        AddHandler ctrl.Click, AddressOf MyBase.Btnokarea_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlBtncancelarea() As System.Web.UI.WebControls.Button
        Dim ctrl As System.Web.UI.WebControls.Button = New System.Web.UI.WebControls.Button()
        Me.Btncancelarea = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Btncancelarea"
        ctrl.Text = "Cancel"
        ctrl.Width = New System.Web.UI.WebControls.Unit(70.0R, System.Web.UI.WebControls.UnitType.Pixel)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtstate() As System.Web.UI.WebControls.TextBox
        Dim ctrl As System.Web.UI.WebControls.TextBox = New System.Web.UI.WebControls.TextBox()
        Me.txtstate = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtstate"
        ctrl.CssClass = "dropdown-textbox"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Placeholder", "Select State")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onkeyup", "filterstate()")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkallstate() As System.Web.UI.WebControls.CheckBox
        Dim ctrl As System.Web.UI.WebControls.CheckBox = New System.Web.UI.WebControls.CheckBox()
        Me.chkallstate = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = "--Select All--"
        ctrl.ID = "chkallstate"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkstate() As System.Web.UI.WebControls.CheckBoxList
        Dim ctrl As System.Web.UI.WebControls.CheckBoxList = New System.Web.UI.WebControls.CheckBoxList()
        Me.chkstate = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "chkstate"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnokstate() As System.Web.UI.WebControls.Button
        Dim ctrl As System.Web.UI.WebControls.Button = New System.Web.UI.WebControls.Button()
        Me.btnokstate = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnokstate"
        ctrl.Text = "Ok"
        ctrl.Width = New System.Web.UI.WebControls.Unit(90.0R, System.Web.UI.WebControls.UnitType.Pixel)
        RemoveHandler ctrl.Click, AddressOf MyBase.btnokstate_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnokstate_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlBtncanclestate() As System.Web.UI.WebControls.Button
        Dim ctrl As System.Web.UI.WebControls.Button = New System.Web.UI.WebControls.Button()
        Me.Btncanclestate = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Btncanclestate"
        ctrl.Text = "Cancel"
        ctrl.Width = New System.Web.UI.WebControls.Unit(90.0R, System.Web.UI.WebControls.UnitType.Pixel)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtcol() As System.Web.UI.WebControls.TextBox
        Dim ctrl As System.Web.UI.WebControls.TextBox = New System.Web.UI.WebControls.TextBox()
        Me.txtcol = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtcol"
        ctrl.CssClass = "dropdown-textbox"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Placeholder", "Select Column")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onkeyup", "var f=this.value.toLowerCase();document.querySelectorAll('#chkdropcol tr').forEach(function(r){r.style.display=r.textContent.toLowerCase().indexOf(f)>-1?'':'none';});")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkallcol() As System.Web.UI.WebControls.CheckBox
        Dim ctrl As System.Web.UI.WebControls.CheckBox = New System.Web.UI.WebControls.CheckBox()
        Me.chkallcol = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = "--Select All--"
        ctrl.ID = "chkallcol"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Text = "CITYNAME"}
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Text = "MobileNumber"}
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Text = "OPENING"}
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Text = "CLOSING"}
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Text = "RefParty"}
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Text = "SalesMan"}
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Text = "MobileNumber2"}
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As System.Web.UI.WebControls.ListItemCollection)
        Dim cityItem As System.Web.UI.WebControls.ListItem = Me.__BuildControl__control3()
        __ctrl.Add(cityItem)
        Dim mobileItem As System.Web.UI.WebControls.ListItem = Me.__BuildControl__control4()
        __ctrl.Add(mobileItem)
        Dim openingItem As System.Web.UI.WebControls.ListItem = Me.__BuildControl__control5()
        __ctrl.Add(openingItem)
        Dim closingItem As System.Web.UI.WebControls.ListItem = Me.__BuildControl__control6()
        __ctrl.Add(closingItem)
        Dim refPartyItem As System.Web.UI.WebControls.ListItem = Me.__BuildControl__control7()
        __ctrl.Add(refPartyItem)
        Dim salesManItem As System.Web.UI.WebControls.ListItem = Me.__BuildControl__control8()
        __ctrl.Add(salesManItem)
        Dim mobile2Item As System.Web.UI.WebControls.ListItem = Me.__BuildControl__control9()
        __ctrl.Add(mobile2Item)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkcolomnlist() As System.Web.UI.WebControls.CheckBoxList
        Dim ctrl As System.Web.UI.WebControls.CheckBoxList = New System.Web.UI.WebControls.CheckBoxList()
        Me.chkcolomnlist = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "chkcolomnlist"
        Me.__BuildControl__control2(ctrl.Items)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnokcol() As System.Web.UI.WebControls.Button
        Dim ctrl As System.Web.UI.WebControls.Button = New System.Web.UI.WebControls.Button()
        Me.btnokcol = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnokcol"
        ctrl.Text = "Ok"
        ctrl.Width = New System.Web.UI.WebControls.Unit(90.0R, System.Web.UI.WebControls.UnitType.Pixel)
        RemoveHandler ctrl.Click, AddressOf MyBase.btnokcol_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnokcol_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtncanclecol() As System.Web.UI.WebControls.Button
        Dim ctrl As System.Web.UI.WebControls.Button = New System.Web.UI.WebControls.Button()
        Me.btncanclecol = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btncanclecol"
        ctrl.Text = "Cancel"
        ctrl.Width = New System.Web.UI.WebControls.Unit(90.0R, System.Web.UI.WebControls.UnitType.Pixel)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtgroup() As System.Web.UI.WebControls.TextBox
        Dim ctrl As System.Web.UI.WebControls.TextBox = New System.Web.UI.WebControls.TextBox()
        Me.txtgroup = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtgroup"
        ctrl.CssClass = "dropdown-textbox"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Placeholder", "Select GROUP")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onkeyup", "filtergroup()")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkallgroup() As System.Web.UI.WebControls.CheckBox
        Dim ctrl As System.Web.UI.WebControls.CheckBox = New System.Web.UI.WebControls.CheckBox()
        Me.chkallgroup = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = "--Select All--"
        ctrl.ID = "chkallgroup"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkgroup() As System.Web.UI.WebControls.CheckBoxList
        Dim ctrl As System.Web.UI.WebControls.CheckBoxList = New System.Web.UI.WebControls.CheckBoxList()
        Me.chkgroup = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "chkgroup"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnokgroup() As System.Web.UI.WebControls.Button
        Dim ctrl As System.Web.UI.WebControls.Button = New System.Web.UI.WebControls.Button()
        Me.btnokgroup = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnokgroup"
        ctrl.Text = "Ok"
        ctrl.Width = New System.Web.UI.WebControls.Unit(100.0R, System.Web.UI.WebControls.UnitType.Pixel)
        RemoveHandler ctrl.Click, AddressOf MyBase.btnokgroup_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnokgroup_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlButton3() As System.Web.UI.WebControls.Button
        Dim ctrl As System.Web.UI.WebControls.Button = New System.Web.UI.WebControls.Button()
        Me.Button3 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Button3"
        ctrl.Text = "Cancel"
        ctrl.Width = New System.Web.UI.WebControls.Unit(100.0R, System.Web.UI.WebControls.UnitType.Pixel)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTXTSEARCHPARTYNAME() As System.Web.UI.WebControls.TextBox
        Dim ctrl As System.Web.UI.WebControls.TextBox = New System.Web.UI.WebControls.TextBox()
        Me.TXTSEARCHPARTYNAME = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "TXTSEARCHPARTYNAME"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onkeyup", "SEARCHPARTY()")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Placeholder", "Search Record..")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlltTable() As System.Web.UI.WebControls.Literal
        Dim ctrl As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
        Me.ltTable = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "ltTable"
        ctrl.Mode = System.Web.UI.WebControls.LiteralMode.PassThrough
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlshowledger() As System.Web.UI.WebControls.Button
        Dim ctrl As System.Web.UI.WebControls.Button = New System.Web.UI.WebControls.Button()
        Me.showledger = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "showledger"
        ctrl.Text = "ShowLedger"
        ctrl.CssClass = "hidebutton"
        RemoveHandler ctrl.Click, AddressOf MyBase.showledger_Click
        AddHandler ctrl.Click, AddressOf MyBase.showledger_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdnLedgerRowValue() As System.Web.UI.WebControls.HiddenField
        Dim ctrl As System.Web.UI.WebControls.HiddenField = New System.Web.UI.WebControls.HiddenField()
        Me.hdnLedgerRowValue = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hdnLedgerRowValue"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnCloseLedger() As System.Web.UI.WebControls.Button
        Dim ctrl As System.Web.UI.WebControls.Button = New System.Web.UI.WebControls.Button()
        Me.btnCloseLedger = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnCloseLedger"
        ctrl.CssClass = "close-btn1"
        ctrl.Text = "✖"
        RemoveHandler ctrl.Click, AddressOf MyBase.btnCloseLedger_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnCloseLedger_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblpartyname() As System.Web.UI.WebControls.Label
        Dim ctrl As System.Web.UI.WebControls.Label = New System.Web.UI.WebControls.Label()
        Me.lblpartyname = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblpartyname"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblrefparty() As System.Web.UI.WebControls.Label
        Dim ctrl As System.Web.UI.WebControls.Label = New System.Web.UI.WebControls.Label()
        Me.lblrefparty = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblrefparty"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblrange() As System.Web.UI.WebControls.Label
        Dim ctrl As System.Web.UI.WebControls.Label = New System.Web.UI.WebControls.Label()
        Me.lblrange = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblrange"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlledgerData() As System.Web.UI.WebControls.Literal
        Dim ctrl As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
        Me.ledgerData = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "ledgerData"
        ctrl.Mode = System.Web.UI.WebControls.LiteralMode.PassThrough
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Value = "portrait", .Text = "Portrait"}
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Value = "landscape", .Text = "Landscape"}
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control11(ByVal __ctrl As System.Web.UI.WebControls.ListItemCollection)
        Dim portraitItem As System.Web.UI.WebControls.ListItem = Me.__BuildControl__control12()
        __ctrl.Add(portraitItem)
        Dim landscapeItem As System.Web.UI.WebControls.ListItem = Me.__BuildControl__control13()
        __ctrl.Add(landscapeItem)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldrppageoriantationw() As System.Web.UI.WebControls.DropDownList
        Dim ctrl As System.Web.UI.WebControls.DropDownList = New System.Web.UI.WebControls.DropDownList()
        Me.drppageoriantationw = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "drppageoriantationw"
        ctrl.CssClass = "mobile-dropdown"
        Me.__BuildControl__control11(ctrl.Items)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldrpselectformate() As System.Web.UI.WebControls.DropDownList
        Dim ctrl As System.Web.UI.WebControls.DropDownList = New System.Web.UI.WebControls.DropDownList()
        Me.drpselectformate = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "drpselectformate"
        ctrl.CssClass = "mobile-dropdown"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdnSelectedRows() As System.Web.UI.WebControls.HiddenField
        Dim ctrl As System.Web.UI.WebControls.HiddenField = New System.Web.UI.WebControls.HiddenField()
        Me.hdnSelectedRows = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hdnSelectedRows"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBox1() As System.Web.UI.WebControls.TextBox
        Dim ctrl As System.Web.UI.WebControls.TextBox = New System.Web.UI.WebControls.TextBox()
        Me.TextBox1 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "TextBox1"
        ctrl.Visible = False
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBox2() As System.Web.UI.WebControls.TextBox
        Dim ctrl As System.Web.UI.WebControls.TextBox = New System.Web.UI.WebControls.TextBox()
        Me.TextBox2 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "TextBox2"
        ctrl.Visible = False
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Value = "", .Text = "📱 Select Mobile Option"}
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control16() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Value = "1", .Text = "Mobile No1"}
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control17() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Value = "2", .Text = "Mobile No2"}
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control18() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Value = "3", .Text = "Both"}
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control14(ByVal __ctrl As System.Web.UI.WebControls.ListItemCollection)
        Dim selectItem As System.Web.UI.WebControls.ListItem = Me.__BuildControl__control15()
        __ctrl.Add(selectItem)
        Dim mobile1Item As System.Web.UI.WebControls.ListItem = Me.__BuildControl__control16()
        __ctrl.Add(mobile1Item)
        Dim mobile2Item As System.Web.UI.WebControls.ListItem = Me.__BuildControl__control17()
        __ctrl.Add(mobile2Item)
        Dim bothItem As System.Web.UI.WebControls.ListItem = Me.__BuildControl__control18()
        __ctrl.Add(bothItem)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldrpmobile() As System.Web.UI.WebControls.DropDownList
        Dim ctrl As System.Web.UI.WebControls.DropDownList = New System.Web.UI.WebControls.DropDownList()
        Me.drpmobile = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "drpmobile"
        ctrl.CssClass = "mobile-dropdown"
        Me.__BuildControl__control14(ctrl.Items)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnPreview() As System.Web.UI.WebControls.Button
        Dim ctrl As System.Web.UI.WebControls.Button = New System.Web.UI.WebControls.Button()
        Me.btnPreview = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnPreview"
        ctrl.Enabled = False
        ctrl.Text = "👁 Preview Message"
        ctrl.CssClass = "preview-btn"
        ctrl.OnClientClick = "return GetSelectedRows();"
        RemoveHandler ctrl.Click, AddressOf MyBase.btnPreview_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnPreview_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnwhatsapp() As System.Web.UI.WebControls.Button
        Dim ctrl As System.Web.UI.WebControls.Button = New System.Web.UI.WebControls.Button()
        Me.btnwhatsapp = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnwhatsapp"
        ctrl.Text = "📲 Send WhatsApp"
        ctrl.CssClass = "send-btn"
        ctrl.OnClientClick = "return savePopupSelection();"
        RemoveHandler ctrl.Click, AddressOf MyBase.btnwhatsapp_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnwhatsapp_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdnPopupSelected() As System.Web.UI.WebControls.HiddenField
        Dim ctrl As System.Web.UI.WebControls.HiddenField = New System.Web.UI.WebControls.HiddenField()
        Me.hdnPopupSelected = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hdnPopupSelected"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdnSelectedRowspdf() As System.Web.UI.WebControls.HiddenField
        Dim ctrl As System.Web.UI.WebControls.HiddenField = New System.Web.UI.WebControls.HiddenField()
        Me.hdnSelectedRowspdf = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hdnSelectedRowspdf"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control20() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Value = "portrait", .Text = "Portrait"}
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control21() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Value = "landscape", .Text = "Landscape"}
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control19(ByVal __ctrl As System.Web.UI.WebControls.ListItemCollection)
        Dim portraitItem As System.Web.UI.WebControls.ListItem = Me.__BuildControl__control20()
        __ctrl.Add(portraitItem)
        Dim landscapeItem As System.Web.UI.WebControls.ListItem = Me.__BuildControl__control21()
        __ctrl.Add(landscapeItem)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldrppageoriantation() As System.Web.UI.WebControls.DropDownList
        Dim ctrl As System.Web.UI.WebControls.DropDownList = New System.Web.UI.WebControls.DropDownList()
        Me.drppageoriantation = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "drppageoriantation"
        ctrl.CssClass = "mobile-dropdown"
        Me.__BuildControl__control19(ctrl.Items)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtngeneratepdf() As System.Web.UI.WebControls.Button
        Dim ctrl As System.Web.UI.WebControls.Button = New System.Web.UI.WebControls.Button()
        Me.btngeneratepdf = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btngeneratepdf"
        ctrl.Text = "📲 Generate Pdf"
        ctrl.CssClass = "send-btn"
        ctrl.OnClientClick = "return savePopupSelectionpdf();"
        RemoveHandler ctrl.Click, AddressOf MyBase.btngeneratepdf_Click
        AddHandler ctrl.Click, AddressOf MyBase.btngeneratepdf_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdnPopupSelectedpdf() As System.Web.UI.WebControls.HiddenField
        Dim ctrl As System.Web.UI.WebControls.HiddenField = New System.Web.UI.WebControls.HiddenField()
        Me.hdnPopupSelectedpdf = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hdnPopupSelectedpdf"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlltrPreview() As System.Web.UI.WebControls.Literal
        Dim ctrl As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
        Me.ltrPreview = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "ltrPreview"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control10(ByVal __ctrl As System.Web.UI.Control)
        CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(505252, 418, False))
        Dim parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        Dim orientationwList As System.Web.UI.WebControls.DropDownList = Me.__BuildControldrppageoriantationw()
        parser.AddParsedSubObject(orientationwList)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim formatList As System.Web.UI.WebControls.DropDownList = Me.__BuildControldrpselectformate()
        parser.AddParsedSubObject(formatList)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                    "))
        Dim selectedRowsField As System.Web.UI.WebControls.HiddenField = Me.__BuildControlhdnSelectedRows()
        parser.AddParsedSubObject(selectedRowsField)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                    "))
        Dim hiddenTextBox1 As System.Web.UI.WebControls.TextBox = Me.__BuildControlTextBox1()
        parser.AddParsedSubObject(hiddenTextBox1)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                    "))
        Dim hiddenTextBox2 As System.Web.UI.WebControls.TextBox = Me.__BuildControlTextBox2()
        parser.AddParsedSubObject(hiddenTextBox2)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim mobileList As System.Web.UI.WebControls.DropDownList = Me.__BuildControldrpmobile()
        parser.AddParsedSubObject(mobileList)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim previewButton As System.Web.UI.WebControls.Button = Me.__BuildControlbtnPreview()
        parser.AddParsedSubObject(previewButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                    "))
        Dim whatsappButton As System.Web.UI.WebControls.Button = Me.__BuildControlbtnwhatsapp()
        parser.AddParsedSubObject(whatsappButton)
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(505670, 687, True))
        Dim popupSelectedField As System.Web.UI.WebControls.HiddenField = Me.__BuildControlhdnPopupSelected()
        parser.AddParsedSubObject(popupSelectedField)
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(506357, 464, False))
        Dim selectedRowsPdfField As System.Web.UI.WebControls.HiddenField = Me.__BuildControlhdnSelectedRowspdf()
        parser.AddParsedSubObject(selectedRowsPdfField)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                       "))
        Dim orientationList As System.Web.UI.WebControls.DropDownList = Me.__BuildControldrppageoriantation()
        parser.AddParsedSubObject(orientationList)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & vbCrLf & vbCrLf & "                    "))
        Dim generatePdfButton As System.Web.UI.WebControls.Button = Me.__BuildControlbtngeneratepdf()
        parser.AddParsedSubObject(generatePdfButton)
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(506821, 722, True))
        Dim popupSelectedPdfField As System.Web.UI.WebControls.HiddenField = Me.__BuildControlhdnPopupSelectedpdf()
        parser.AddParsedSubObject(popupSelectedPdfField)
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(507543, 400, False))
        Dim previewLiteral As System.Web.UI.WebControls.Literal = Me.__BuildControlltrPreview()
        parser.AddParsedSubObject(previewLiteral)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </div>" & vbCrLf & vbCrLf & "            </div>" & vbCrLf & vbCrLf & "            " & vbCrLf & "        "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlupdPreview() As System.Web.UI.UpdatePanel
        Dim ctrl As System.Web.UI.UpdatePanel = New System.Web.UI.UpdatePanel()
        Me.updPreview = ctrl
        ctrl.TemplateControl = Me
        ctrl.ContentTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control10))
        ctrl.ID = "updPreview"
        ctrl.UpdateMode = System.Web.UI.UpdatePanelUpdateMode.Conditional
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
        CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & vbCrLf & "    <div class=""toolbar"">" & vbCrLf & vbCrLf & "        <!-- Date Range -->" & vbCrLf & "        <div class=""toolbar-group"">" & vbCrLf & "            <label>From Date</label>" & vbCrLf & "            "))
        Dim parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        Dim fromDateBox As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtfromdate()
        parser.AddParsedSubObject(fromDateBox)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "            "))
        Dim fromCalendar As Global.AjaxControlToolkit.CalendarExtender = Me.__BuildControlcal1()
        parser.AddParsedSubObject(fromCalendar)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        </div>" & vbCrLf & vbCrLf & "        <div class=""toolbar-group"">" & vbCrLf & "            <label>To Date</label>" & vbCrLf & "            "))
        Dim toDateBox As System.Web.UI.WebControls.TextBox = Me.__BuildControltxttodate()
        parser.AddParsedSubObject(toDateBox)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "            "))
        Dim toCalendar As Global.AjaxControlToolkit.CalendarExtender = Me.__BuildControlCalendarExtender1()
        parser.AddParsedSubObject(toCalendar)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        </div>" & vbCrLf & "        <label class=""toggle-item"">" & vbCrLf & "            " & vbCrLf & "            "))
        Dim detailCheck As System.Web.UI.WebControls.CheckBox = Me.__BuildControlchkdetail()
        parser.AddParsedSubObject(detailCheck)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "             "))
        Dim freightCheck As System.Web.UI.WebControls.CheckBox = Me.__BuildControlchkfreight()
        parser.AddParsedSubObject(freightCheck)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            " & vbCrLf & "        </label>" & vbCrLf & vbCrLf & "        <label class=""toggle-item"">" & vbCrLf & "            "))
        Dim productDetailCheck As System.Web.UI.WebControls.CheckBox = Me.__BuildControlchkpdetail()
        parser.AddParsedSubObject(productDetailCheck)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            <span>Product Detail</span>" & vbCrLf & "        </label>" & vbCrLf & vbCrLf & "        <label class=""toggle-item"">" & vbCrLf & "            "))
        Dim expenseCheck As System.Web.UI.WebControls.CheckBox = Me.__BuildControlchkexp()
        parser.AddParsedSubObject(expenseCheck)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            <span>Tax / Expense</span>" & vbCrLf & "        </label>" & vbCrLf & vbCrLf & "        <label class=""toggle-item"">" & vbCrLf & "            "))
        Dim summaryCheck As System.Web.UI.WebControls.CheckBox = Me.__BuildControlchkviewsummary()
        parser.AddParsedSubObject(summaryCheck)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            <span>Summary</span>" & vbCrLf & "        </label>" & vbCrLf & "        <!-- Buttons -->" & vbCrLf & "        <div class=""toolbar-buttons"">" & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & "            "))
        Dim sendWhatsappButton As System.Web.UI.WebControls.Button = Me.__BuildControlbtnsendwhatsapp()
        parser.AddParsedSubObject(sendWhatsappButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "            "))
        Dim excelButton As System.Web.UI.WebControls.Button = Me.__BuildControlbtnexcel()
        parser.AddParsedSubObject(excelButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "            " & vbCrLf & vbCrLf & "            "))
        Dim printLedgerButton As System.Web.UI.WebControls.Button = Me.__BuildControlbtnPrintLedger()
        parser.AddParsedSubObject(printLedgerButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "            "))
        Dim printButton As System.Web.UI.WebControls.Button = Me.__BuildControlButton1()
        parser.AddParsedSubObject(printButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            "))
        Dim multiLedgerButton As System.Web.UI.WebControls.Button = Me.__BuildControlbtnmultiledger()
        parser.AddParsedSubObject(multiLedgerButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        </div>" & vbCrLf & vbCrLf & "    </div>" & vbCrLf & vbCrLf & vbCrLf & "    <div class=""ledger-list"">" & vbCrLf & "        <div style=""position: relative; display: inline-block; width: 220px;"">" & vbCrLf & "            "))
        Dim refPartyBox As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtrefparty()
        parser.AddParsedSubObject(refPartyBox)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "            <span class=""dropdown-arrow"">&#9662;</span>" & vbCrLf & vbCrLf & "            <div id=""chkDropdownrefparty"" class=""dropdown-contentparty"">" & vbCrLf & "                "))
        Dim refPartyAllCheck As System.Web.UI.WebControls.CheckBox = Me.__BuildControlselectallrefparty()
        parser.AddParsedSubObject(refPartyAllCheck)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                <div style=""height: 180px; overflow: auto;"">" & vbCrLf & "                    "))
        Dim refPartyList As System.Web.UI.WebControls.CheckBoxList = Me.__BuildControlchkrefparty()
        parser.AddParsedSubObject(refPartyList)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </div>" & vbCrLf & vbCrLf & "                <center>" & vbCrLf & "                    "))
        Dim refPartyOkButton As System.Web.UI.WebControls.Button = Me.__BuildControlButton2()
        parser.AddParsedSubObject(refPartyOkButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim refPartyCancelButton As System.Web.UI.WebControls.Button = Me.__BuildControlbtnrefpcancel()
        parser.AddParsedSubObject(refPartyCancelButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </center>" & vbCrLf & "            </div>" & vbCrLf & "        </div>" & vbCrLf & "        <div style=""position: relative; display: inline-block; width: 200px;"">" & vbCrLf & "            "))
        Dim salesmanBox As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtsalesman()
        parser.AddParsedSubObject(salesmanBox)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "            <span class=""dropdown-arrow"">&#9662;</span>" & vbCrLf & vbCrLf & "            <div id=""chkDropdownsalesman"" class=""dropdown-contentparty"">" & vbCrLf & "                "))
        Dim salesmanAllCheck As System.Web.UI.WebControls.CheckBox = Me.__BuildControlselectallsalesman()
        parser.AddParsedSubObject(salesmanAllCheck)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                <div style=""height: 180px; overflow: auto;"">" & vbCrLf & "                    "))
        Dim salesmanList As System.Web.UI.WebControls.CheckBoxList = Me.__BuildControlchksalesman()
        parser.AddParsedSubObject(salesmanList)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </div>" & vbCrLf & vbCrLf & "                <center>" & vbCrLf & "                    "))
        Dim salesmanOkButton As System.Web.UI.WebControls.Button = Me.__BuildControlbtnsalok()
        parser.AddParsedSubObject(salesmanOkButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim salesmanCancelButton As System.Web.UI.WebControls.Button = Me.__BuildControlbtnsalcancel()
        parser.AddParsedSubObject(salesmanCancelButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </center>" & vbCrLf & "            </div>" & vbCrLf & "        </div>" & vbCrLf & "        <div style=""position: relative; display: inline-block; width: 220px;"">" & vbCrLf & "            "))
        Dim partyBox As System.Web.UI.WebControls.TextBox = Me.__BuildControlTXTPARTY()
        parser.AddParsedSubObject(partyBox)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "            <span class=""dropdown-arrow"">&#9662;</span>" & vbCrLf & vbCrLf & "            <div id=""chkdropparty"" class=""dropdown-contentparty"">" & vbCrLf & "                "))
        Dim partyAllCheck As System.Web.UI.WebControls.CheckBox = Me.__BuildControlselectallparty()
        parser.AddParsedSubObject(partyAllCheck)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                <div style=""height: 180px; overflow: auto;"">" & vbCrLf & "                    "))
        Dim partyList As System.Web.UI.WebControls.CheckBoxList = Me.__BuildControlchkparty()
        parser.AddParsedSubObject(partyList)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </div>" & vbCrLf & vbCrLf & "                <center>" & vbCrLf & "                    "))
        Dim partyOkButton As System.Web.UI.WebControls.Button = Me.__BuildControlbtnpartyok()
        parser.AddParsedSubObject(partyOkButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim partyCancelButton As System.Web.UI.WebControls.Button = Me.__BuildControlbtnpartycancel()
        parser.AddParsedSubObject(partyCancelButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </center>" & vbCrLf & "            </div>" & vbCrLf & "        </div>" & vbCrLf & "        <div style=""position: relative; display: inline-block; width: 160px;"">" & vbCrLf & "            "))
        Dim cityBox As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtcity()
        parser.AddParsedSubObject(cityBox)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "            <span class=""dropdown-arrow"">&#9662;</span>" & vbCrLf & vbCrLf & "            <div id=""chkdropcity"" class=""dropdown-contentparty"">" & vbCrLf & "                "))
        Dim cityAllCheck As System.Web.UI.WebControls.CheckBox = Me.__BuildControlchkallcity()
        parser.AddParsedSubObject(cityAllCheck)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                <div style=""height: 180px; overflow: auto;"">" & vbCrLf & "                    "))
        Dim cityList As System.Web.UI.WebControls.CheckBoxList = Me.__BuildControlchkcity()
        parser.AddParsedSubObject(cityList)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </div>" & vbCrLf & vbCrLf & "                <center>" & vbCrLf & "                    "))
        Dim cityOkButton As System.Web.UI.WebControls.Button = Me.__BuildControlbtnokcity()
        parser.AddParsedSubObject(cityOkButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim cityCancelButton As System.Web.UI.WebControls.Button = Me.__BuildControlbtncanclecity()
        parser.AddParsedSubObject(cityCancelButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </center>" & vbCrLf & "            </div>" & vbCrLf & "        </div>" & vbCrLf & "        <div style=""position: relative; display: inline-block; width: 160px;"">" & vbCrLf & "            "))
        Dim areaBox As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtarea()
        parser.AddParsedSubObject(areaBox)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "            <span class=""dropdown-arrow"">&#9662;</span>" & vbCrLf & vbCrLf & "            <div id=""chkdroparea"" class=""dropdown-contentparty"">" & vbCrLf & "                "))
        Dim areaAllCheck As System.Web.UI.WebControls.CheckBox = Me.__BuildControlchkallarea()
        parser.AddParsedSubObject(areaAllCheck)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                <div style=""height: 180px; overflow: auto;"">" & vbCrLf & "                    "))
        Dim areaList As System.Web.UI.WebControls.CheckBoxList = Me.__BuildControlchkarea()
        parser.AddParsedSubObject(areaList)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </div>" & vbCrLf & vbCrLf & "                <center>" & vbCrLf & "                    "))
        Dim areaOkButton As System.Web.UI.WebControls.Button = Me.__BuildControlBtnokarea()
        parser.AddParsedSubObject(areaOkButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim areaCancelButton As System.Web.UI.WebControls.Button = Me.__BuildControlBtncancelarea()
        parser.AddParsedSubObject(areaCancelButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </center>" & vbCrLf & "            </div>" & vbCrLf & "        </div>" & vbCrLf & "        <div style=""position: relative; display: inline-block; width: 200px;"">" & vbCrLf & "            "))
        Dim stateBox As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtstate()
        parser.AddParsedSubObject(stateBox)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "            <span class=""dropdown-arrow"">&#9662;</span>" & vbCrLf & vbCrLf & "            <div id=""chkdropstate"" class=""dropdown-contentparty"">" & vbCrLf & "                "))
        Dim stateAllCheck As System.Web.UI.WebControls.CheckBox = Me.__BuildControlchkallstate()
        parser.AddParsedSubObject(stateAllCheck)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                <div style=""height: 180px; overflow: auto;"">" & vbCrLf & "                    "))
        Dim stateList As System.Web.UI.WebControls.CheckBoxList = Me.__BuildControlchkstate()
        parser.AddParsedSubObject(stateList)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </div>" & vbCrLf & vbCrLf & "                <center>" & vbCrLf & "                    "))
        Dim stateOkButton As System.Web.UI.WebControls.Button = Me.__BuildControlbtnokstate()
        parser.AddParsedSubObject(stateOkButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim stateCancelButton As System.Web.UI.WebControls.Button = Me.__BuildControlBtncanclestate()
        parser.AddParsedSubObject(stateCancelButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </center>" & vbCrLf & "            </div>" & vbCrLf & "        </div>" & vbCrLf & vbCrLf & "        <div style=""position: relative; display: inline-block; width: 200px;"">" & vbCrLf & "            "))
        Dim columnBox As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtcol()
        parser.AddParsedSubObject(columnBox)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "            <span class=""dropdown-arrow"">&#9662;</span>" & vbCrLf & vbCrLf & "            <div id=""chkdropcol"" class=""dropdown-contentparty"">" & vbCrLf & "                "))
        Dim columnAllCheck As System.Web.UI.WebControls.CheckBox = Me.__BuildControlchkallcol()
        parser.AddParsedSubObject(columnAllCheck)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                <div style=""height: 180px; overflow: auto;"">" & vbCrLf & "                    "))
        Dim columnList As System.Web.UI.WebControls.CheckBoxList = Me.__BuildControlchkcolomnlist()
        parser.AddParsedSubObject(columnList)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                </div>" & vbCrLf & "                <center>" & vbCrLf & "                    "))
        Dim columnOkButton As System.Web.UI.WebControls.Button = Me.__BuildControlbtnokcol()
        parser.AddParsedSubObject(columnOkButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim columnCancelButton As System.Web.UI.WebControls.Button = Me.__BuildControlbtncanclecol()
        parser.AddParsedSubObject(columnCancelButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </center>" & vbCrLf & vbCrLf & "            </div>" & vbCrLf & vbCrLf & vbCrLf & "        </div>" & vbCrLf & "          " & vbCrLf & "      <div style=""position: relative; display: inline-block; width: 220px;"">" & vbCrLf & "          "))
        Dim groupTextBox As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtgroup()
        parser.AddParsedSubObject(groupTextBox)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "          <span class=""dropdown-arrow"">&#9662;</span>" & vbCrLf & vbCrLf & "          <div id=""chkdrpgroup"" class=""dropdown-contentparty"">" & vbCrLf & "              "))
        Dim groupAllCheck As System.Web.UI.WebControls.CheckBox = Me.__BuildControlchkallgroup()
        parser.AddParsedSubObject(groupAllCheck)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "              <div style=""height: 180px; overflow: auto;"">" & vbCrLf & "                  "))
        Dim groupList As System.Web.UI.WebControls.CheckBoxList = Me.__BuildControlchkgroup()
        parser.AddParsedSubObject(groupList)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "              </div>" & vbCrLf & vbCrLf & "              <center>" & vbCrLf & "                  "))
        Dim groupOkButton As System.Web.UI.WebControls.Button = Me.__BuildControlbtnokgroup()
        parser.AddParsedSubObject(groupOkButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                  "))
        Dim groupCancelButton As System.Web.UI.WebControls.Button = Me.__BuildControlButton3()
        parser.AddParsedSubObject(groupCancelButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "              </center>" & vbCrLf & "          </div>" & vbCrLf & "      </div>" & vbCrLf & "  " & vbCrLf & "        "))
        Dim searchBox As System.Web.UI.WebControls.TextBox = Me.__BuildControlTXTSEARCHPARTYNAME()
        parser.AddParsedSubObject(searchBox)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        <div id=""ledgerlist"" style=""overflow-y: auto; height: 60vh;"">" & vbCrLf & "            "))
        Dim tableLiteral As System.Web.UI.WebControls.Literal = Me.__BuildControlltTable()
        parser.AddParsedSubObject(tableLiteral)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        </div>" & vbCrLf & vbCrLf & "        "))
        Dim showLedgerButton As System.Web.UI.WebControls.Button = Me.__BuildControlshowledger()
        parser.AddParsedSubObject(showLedgerButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        "))
        Dim ledgerRowField As System.Web.UI.WebControls.HiddenField = Me.__BuildControlhdnLedgerRowValue()
        parser.AddParsedSubObject(ledgerRowField)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & "    <div id=""LEDGER"" class=""ledger-popup"">" & vbCrLf & "        <div class=""ledger-popup-content"">" & vbCrLf & "            "))
        Dim closeLedgerButton As System.Web.UI.WebControls.Button = Me.__BuildControlbtnCloseLedger()
        parser.AddParsedSubObject(closeLedgerButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            <div id=""ledgerContainer"">" & vbCrLf & "                <h3>Ledger :" & vbCrLf & "                            "))
        Dim partyNameLabel As System.Web.UI.WebControls.Label = Me.__BuildControllblpartyname()
        parser.AddParsedSubObject(partyNameLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    <br />" & vbCrLf & "                    Ref Party :" & vbCrLf & vbCrLf & "                            "))
        Dim refPartyLabel As System.Web.UI.WebControls.Label = Me.__BuildControllblrefparty()
        parser.AddParsedSubObject(refPartyLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </h3>" & vbCrLf & "                "))
        Dim rangeLabel As System.Web.UI.WebControls.Label = Me.__BuildControllblrange()
        parser.AddParsedSubObject(rangeLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
        Dim ledgerDataLiteral As System.Web.UI.WebControls.Literal = Me.__BuildControlledgerData()
        parser.AddParsedSubObject(ledgerDataLiteral)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            </div>" & vbCrLf & vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & "    <div id=""popupOverlay"" class=""popup-overlay"">" & vbCrLf & "    </div>" & vbCrLf & "    "))
        Dim previewPanel As System.Web.UI.UpdatePanel = Me.__BuildControlupdPreview()
        parser.AddParsedSubObject(previewPanel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As ledger_aspx)
        __ctrl.Title = "UGHARANI MITRA-Ledger"
        __ctrl.MasterPageFile = "~/SiteMasterPage.Master"
        __ctrl.EnableEventValidation = False
        Me.InitializeCulture()
        MyBase.AddContentTemplate("head", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        MyBase.AddContentTemplate("ContentPlaceHolder1", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
        CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        MyBase.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
        MyBase.Request.ValidateInput()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return 240572270
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overridable Function BeginProcessRequest(ByVal context As System.Web.HttpContext, ByVal cb As System.AsyncCallback, ByVal data As Object) As System.IAsyncResult Implements System.Web.IHttpAsyncHandler.BeginProcessRequest
        Return MyBase.AsyncPageBeginProcessRequest(context, cb, data)
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overridable Sub EndProcessRequest(ByVal ar As System.IAsyncResult) Implements System.Web.IHttpAsyncHandler.EndProcessRequest
        MyBase.AsyncPageEndProcessRequest(ar)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
