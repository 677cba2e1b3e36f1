Option Strict On
Option Explicit On

Imports CRMREPORT
Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace Global.ASP
Public Class integrity_aspx
    Inherits Global.CRMREPORT.integrity
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/integrity.aspx"
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            Dim dependencies(1) As String
            dependencies(0) = "~/integrity.aspx"
            dependencies(1) = "~/SiteMasterPage.Master"
            __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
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
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        CType(__ctrl, IParserAccessor).AddParsedSubObject(Me.CreateResourceBasedLiteralControl(0, 2847, True))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlLBLOPENINGDIFF() As Label
        Dim lbl As New Label()
        Me.LBLOPENINGDIFF = lbl
        lbl.TemplateControl = Me
        lbl.ApplyStyleSheetSkin(Me)
        lbl.ID = "LBLOPENINGDIFF"
        Return lbl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As DataBoundLiteralControl
        Dim literal As New DataBoundLiteralControl(2, 1)
        literal.TemplateControl = Me
        literal.SetStaticString(0, vbCrLf & "                        ")
        literal.SetStaticString(1, vbCrLf & "                    ")
        AddHandler literal.DataBinding, AddressOf Me.__DataBind__control5
        Return literal
    End Function

    Public Sub __DataBind__control5(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
        target.SetDataBoundString(0, Convert.ToString(container.DataItemIndex + 1, CultureInfo.CurrentCulture))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control4(ByVal __ctrl As Control)
        Dim literal As DataBoundLiteralControl = Me.__BuildControl__control5()
        CType(__ctrl, IParserAccessor).AddParsedSubObject(literal)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control4), Nothing)
        field.HeaderText = "No."
        field.HeaderStyle.Width = New Unit(50.0R, UnitType.Pixel)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As BoundField
        Dim field As New BoundField()
        field.DataField = "AccountName"
        field.HeaderText = "Party Name"
        field.HeaderStyle.Width = New Unit(150.0R, UnitType.Pixel)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As TextBox
        Dim txt As New TextBox()
        txt.TemplateControl = Me
        txt.ApplyStyleSheetSkin(Me)
        txt.ID = "TXTTOTAL"
        txt.CssClass = "total"
        txt.ReadOnly = True
        AddHandler txt.DataBinding, AddressOf Me.__DataBinding__control9
        Return txt
    End Function

    Public Sub __DataBinding__control9(ByVal sender As Object, ByVal e As EventArgs)
        Dim txt As TextBox = CType(sender, TextBox)
        Dim container As IDataItemContainer = CType(txt.BindingContainer, IDataItemContainer)
        txt.Text = Convert.ToString(Me.Eval("opening", "{0:f2}"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control8(ByVal __ctrl As Control)
        CType(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim parent As Control = __ctrl
        Dim txt As TextBox = Me.__BuildControl__control9()
        CType(parent, IParserAccessor).AddParsedSubObject(txt)
        CType(parent, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control8), Nothing)
        field.HeaderText = "Total Opening"
        field.HeaderStyle.Width = New Unit(120.0R, UnitType.Pixel)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As BoundField
        Dim field As New BoundField()
        field.DataField = "uopamt"
        field.HeaderText = "Bill"
        field.HeaderStyle.Width = New Unit(100.0R, UnitType.Pixel)
        field.DataFormatString = "{0:N2}"
        field.HtmlEncode = False
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As BoundField
        Dim field As New BoundField()
        field.DataField = "Ufreight"
        field.HeaderText = "Freight"
        field.HeaderStyle.Width = New Unit(100.0R, UnitType.Pixel)
        field.DataFormatString = "{0:N2}"
        field.HtmlEncode = False
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As BoundField
        Dim field As New BoundField()
        field.DataField = "Diffrence"
        field.HeaderText = "Diff"
        field.HeaderStyle.Width = New Unit(110.0R, UnitType.Pixel)
        field.DataFormatString = "{0:N2}"
        field.HtmlEncode = False
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As TextBox
        Dim txt As New TextBox()
        txt.TemplateControl = Me
        txt.ApplyStyleSheetSkin(Me)
        txt.ID = "TXTBILLAMT"
        txt.Text = "0.00"
        txt.CssClass = "billamt"
        CType(txt, IAttributeAccessor).SetAttribute("onkeyup", "calculate(this)")
        CType(txt, IAttributeAccessor).SetAttribute("onfocus", "this.select();")
        CType(txt, IAttributeAccessor).SetAttribute("onkeydown", "allowOnlyNumbers(event, true, true)")
        Return txt
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control14(ByVal __ctrl As Control)
        CType(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim parent As Control = __ctrl
        Dim txt As TextBox = Me.__BuildControl__control15()
        CType(parent, IParserAccessor).AddParsedSubObject(txt)
        CType(parent, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control14), Nothing)
        field.HeaderText = "Edit Bill"
        field.HeaderStyle.Width = New Unit(110.0R, UnitType.Pixel)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control18() As TextBox
        Dim txt As New TextBox()
        txt.TemplateControl = Me
        txt.ApplyStyleSheetSkin(Me)
        txt.ID = "TXTFAMOUNT"
        txt.Text = "0.00"
        txt.CssClass = "famount"
        Return txt
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control17(ByVal __ctrl As Control)
        CType(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim parent As Control = __ctrl
        Dim txt As TextBox = Me.__BuildControl__control18()
        CType(parent, IParserAccessor).AddParsedSubObject(txt)
        CType(parent, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control16() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control17), Nothing)
        field.HeaderText = "Edit Freight"
        field.HeaderStyle.Width = New Unit(120.0R, UnitType.Pixel)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control21() As Button
        Dim btn As New Button()
        btn.TemplateControl = Me
        btn.ApplyStyleSheetSkin(Me)
        btn.ID = "BTNUPDATE"
        btn.CssClass = "btn-update"
        btn.CommandName = "Updateopening"
        btn.OnClientClick = "return validateBeforemstUpdate(this);"
        btn.Text = "Update"
        AddHandler btn.DataBinding, AddressOf Me.__DataBinding__control21
        Return btn
    End Function

    Public Sub __DataBinding__control21(ByVal sender As Object, ByVal e As EventArgs)
        Dim btn As Button = CType(sender, Button)
        Dim container As IDataItemContainer = CType(btn.BindingContainer, IDataItemContainer)
        btn.CommandArgument = Convert.ToString(String.Concat(Me.Eval("Field01"), CObj(";"), CObj(container.DataItemIndex)), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control20(ByVal __ctrl As Control)
        CType(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim parent As Control = __ctrl
        Dim btn As Button = Me.__BuildControl__control21()
        CType(parent, IParserAccessor).AddParsedSubObject(btn)
        CType(parent, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control19() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control20), Nothing)
        field.HeaderText = "Action"
        field.HeaderStyle.Width = New Unit(100.0R, UnitType.Pixel)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As DataControlFieldCollection)
        Dim column1 As TemplateField = Me.__BuildControl__control3()
        __ctrl.Add(column1)
        Dim column2 As BoundField = Me.__BuildControl__control6()
        __ctrl.Add(column2)
        Dim column3 As TemplateField = Me.__BuildControl__control7()
        __ctrl.Add(column3)
        Dim column4 As BoundField = Me.__BuildControl__control10()
        __ctrl.Add(column4)
        Dim column5 As BoundField = Me.__BuildControl__control11()
        __ctrl.Add(column5)
        Dim column6 As BoundField = Me.__BuildControl__control12()
        __ctrl.Add(column6)
        Dim column7 As TemplateField = Me.__BuildControl__control13()
        __ctrl.Add(column7)
        Dim column8 As TemplateField = Me.__BuildControl__control16()
        __ctrl.Add(column8)
        Dim column9 As TemplateField = Me.__BuildControl__control19()
        __ctrl.Add(column9)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlgrdmaster() As GridView
        Dim grid As New GridView()
        Me.grdmaster = grid
        grid.TemplateControl = Me
        grid.ApplyStyleSheetSkin(Me)
        grid.ID = "grdmaster"
        grid.AutoGenerateColumns = False
        grid.CssClass = "custom-grid"
        grid.HeaderStyle.CssClass = "grid-header"
        grid.RowStyle.CssClass = "grid-row"
        grid.AlternatingRowStyle.CssClass = "grid-alt-row"
        Me.__BuildControl__control2(grid.Columns)
        RemoveHandler grid.RowCommand, AddressOf Me.grdmaster_RowCommand
        AddHandler grid.RowCommand, AddressOf Me.grdmaster_RowCommand
        Return grid
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control25() As DataBoundLiteralControl
        Dim literal As New DataBoundLiteralControl(2, 1)
        literal.TemplateControl = Me
        literal.SetStaticString(0, vbCrLf & "                        ")
        literal.SetStaticString(1, vbCrLf & "                    ")
        AddHandler literal.DataBinding, AddressOf Me.__DataBind__control25
        Return literal
    End Function

    Public Sub __DataBind__control25(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
        target.SetDataBoundString(0, Convert.ToString(container.DataItemIndex + 1, CultureInfo.CurrentCulture))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control24(ByVal __ctrl As Control)
        Dim literal As DataBoundLiteralControl = Me.__BuildControl__control25()
        CType(__ctrl, IParserAccessor).AddParsedSubObject(literal)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control23() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control24), Nothing)
        field.HeaderText = "No."
        field.HeaderStyle.Width = New Unit(50.0R, UnitType.Pixel)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control26() As BoundField
        Dim field As New BoundField()
        field.DataField = "field98"
        field.HeaderText = "Vou. Type"
        field.HeaderStyle.Width = New Unit(50.0R, UnitType.Pixel)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control27() As BoundField
        Dim field As New BoundField()
        field.DataField = "field02"
        field.HeaderText = "Date"
        field.HeaderStyle.Width = New Unit(100.0R, UnitType.Pixel)
        field.DataFormatString = "{0:dd-MM-yyyy}"
        field.HtmlEncode = False
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control28() As BoundField
        Dim field As New BoundField()
        field.DataField = "field12"
        field.HeaderText = "Bill No"
        field.HeaderStyle.Width = New Unit(80.0R, UnitType.Pixel)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control29() As BoundField
        Dim field As New BoundField()
        field.DataField = "AccountName"
        field.HeaderText = "Party Name"
        field.HeaderStyle.Width = New Unit(150.0R, UnitType.Pixel)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control32() As TextBox
        Dim txt As New TextBox()
        txt.TemplateControl = Me
        txt.ApplyStyleSheetSkin(Me)
        txt.ID = "TXTTOTAL"
        txt.CssClass = "total"
        txt.ReadOnly = True
        AddHandler txt.DataBinding, AddressOf Me.__DataBinding__control32
        Return txt
    End Function

    Public Sub __DataBinding__control32(ByVal sender As Object, ByVal e As EventArgs)
        Dim txt As TextBox = CType(sender, TextBox)
        Dim container As IDataItemContainer = CType(txt.BindingContainer, IDataItemContainer)
        txt.Text = Convert.ToString(Me.Eval("field06", "{0:f2}"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control31(ByVal __ctrl As Control)
        CType(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim parent As Control = __ctrl
        Dim txt As TextBox = Me.__BuildControl__control32()
        CType(parent, IParserAccessor).AddParsedSubObject(txt)
        CType(parent, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control30() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control31), Nothing)
        field.HeaderText = "Total Vou. Amount"
        field.HeaderStyle.Width = New Unit(120.0R, UnitType.Pixel)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control33() As BoundField
        Dim field As New BoundField()
        field.DataField = "ubillamt"
        field.HeaderText = "Bill"
        field.HeaderStyle.Width = New Unit(100.0R, UnitType.Pixel)
        field.DataFormatString = "{0:N2}"
        field.HtmlEncode = False
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control34() As BoundField
        Dim field As New BoundField()
        field.DataField = "USFREAMT"
        field.HeaderText = "Freight"
        field.HeaderStyle.Width = New Unit(100.0R, UnitType.Pixel)
        field.DataFormatString = "{0:N2}"
        field.HtmlEncode = False
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control35() As BoundField
        Dim field As New BoundField()
        field.DataField = "Diffrence"
        field.HeaderText = "Diff"
        field.HeaderStyle.Width = New Unit(110.0R, UnitType.Pixel)
        field.DataFormatString = "{0:N2}"
        field.HtmlEncode = False
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control38() As TextBox
        Dim txt As New TextBox()
        txt.TemplateControl = Me
        txt.ApplyStyleSheetSkin(Me)
        txt.ID = "TXTBILLAMT"
        txt.Text = "0"
        txt.CssClass = "billamt"
        CType(txt, IAttributeAccessor).SetAttribute("onkeyup", "calculate(this)")
        Return txt
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control37(ByVal __ctrl As Control)
        CType(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim parent As Control = __ctrl
        Dim txt As TextBox = Me.__BuildControl__control38()
        CType(parent, IParserAccessor).AddParsedSubObject(txt)
        CType(parent, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control36() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control37), Nothing)
        field.HeaderText = "Edit Bill"
        field.HeaderStyle.Width = New Unit(110.0R, UnitType.Pixel)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control41() As TextBox
        Dim txt As New TextBox()
        txt.TemplateControl = Me
        txt.ApplyStyleSheetSkin(Me)
        txt.ID = "TXTFAMOUNT"
        txt.Text = "0"
        txt.CssClass = "famount"
        Return txt
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control40(ByVal __ctrl As Control)
        CType(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim parent As Control = __ctrl
        Dim txt As TextBox = Me.__BuildControl__control41()
        CType(parent, IParserAccessor).AddParsedSubObject(txt)
        CType(parent, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control39() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control40), Nothing)
        field.HeaderText = "Edit Freight"
        field.HeaderStyle.Width = New Unit(120.0R, UnitType.Pixel)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control44() As Button
        Dim btn As New Button()
        btn.TemplateControl = Me
        btn.ApplyStyleSheetSkin(Me)
        btn.ID = "BTNUPDATE"
        btn.CssClass = "btn-update"
        btn.CommandName = "UpdateRow"
        btn.OnClientClick = "return validateBeforeUpdate(this);"
        btn.Text = "Update"
        AddHandler btn.DataBinding, AddressOf Me.__DataBinding__control44
        Return btn
    End Function

    Public Sub __DataBinding__control44(ByVal sender As Object, ByVal e As EventArgs)
        Dim btn As Button = CType(sender, Button)
        Dim container As IDataItemContainer = CType(btn.BindingContainer, IDataItemContainer)
        btn.CommandArgument = Convert.ToString(String.Concat(Me.Eval("Field01"), CObj(";"), CObj(container.DataItemIndex)), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control43(ByVal __ctrl As Control)
        CType(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim parent As Control = __ctrl
        Dim btn As Button = Me.__BuildControl__control44()
        CType(parent, IParserAccessor).AddParsedSubObject(btn)
        CType(parent, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control42() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control43), Nothing)
        field.HeaderText = "Action"
        field.HeaderStyle.Width = New Unit(100.0R, UnitType.Pixel)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control22(ByVal __ctrl As DataControlFieldCollection)
        Dim column1 As TemplateField = Me.__BuildControl__control23()
        __ctrl.Add(column1)
        Dim column2 As BoundField = Me.__BuildControl__control26()
        __ctrl.Add(column2)
        Dim column3 As BoundField = Me.__BuildControl__control27()
        __ctrl.Add(column3)
        Dim column4 As BoundField = Me.__BuildControl__control28()
        __ctrl.Add(column4)
        Dim column5 As BoundField = Me.__BuildControl__control29()
        __ctrl.Add(column5)
        Dim column6 As TemplateField = Me.__BuildControl__control30()
        __ctrl.Add(column6)
        Dim column7 As BoundField = Me.__BuildControl__control33()
        __ctrl.Add(column7)
        Dim column8 As BoundField = Me.__BuildControl__control34()
        __ctrl.Add(column8)
        Dim column9 As BoundField = Me.__BuildControl__control35()
        __ctrl.Add(column9)
        Dim column10 As TemplateField = Me.__BuildControl__control36()
        __ctrl.Add(column10)
        Dim column11 As TemplateField = Me.__BuildControl__control39()
        __ctrl.Add(column11)
        Dim column12 As TemplateField = Me.__BuildControl__control42()
        __ctrl.Add(column12)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlrecord() As GridView
        Dim grid As New GridView()
        Me.record = grid
        grid.TemplateControl = Me
        grid.ApplyStyleSheetSkin(Me)
        grid.ID = "record"
        grid.AutoGenerateColumns = False
        grid.CssClass = "custom-grid"
        grid.HeaderStyle.CssClass = "grid-header"
        grid.RowStyle.CssClass = "grid-row"
        grid.AlternatingRowStyle.CssClass = "grid-alt-row"
        Me.__BuildControl__control22(grid.Columns)
        RemoveHandler grid.RowCommand, AddressOf Me.record_RowCommand
        AddHandler grid.RowCommand, AddressOf Me.record_RowCommand
        Return grid
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLBLTRANSACTIONDIFF() As Label
        Dim lbl As New Label()
        Me.LBLTRANSACTIONDIFF = lbl
        lbl.TemplateControl = Me
        lbl.ApplyStyleSheetSkin(Me)
        lbl.ID = "LBLTRANSACTIONDIFF"
        Return lbl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        CType(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "    <div class=""integritygrid"">" & vbCrLf & "        <h2> Opening Diffrence (- Amount For Db. + For Credit)</h2>" & vbCrLf & "        "))
        Dim parent As Control = __ctrl
        Dim openingLabel As Label = Me.__BuildControlLBLOPENINGDIFF()
        CType(parent, IParserAccessor).AddParsedSubObject(openingLabel)
        CType(parent, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        Dim masterGrid As GridView = Me.__BuildControlgrdmaster()
        CType(parent, IParserAccessor).AddParsedSubObject(masterGrid)
        CType(parent, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    <div class=""integritygrid"">" & vbCrLf & "        <h2> Voucher Entry Diffrence ( only + )</h2>" & vbCrLf & "        "))
        Dim recordGrid As GridView = Me.__BuildControlrecord()
        CType(parent, IParserAccessor).AddParsedSubObject(recordGrid)
        CType(parent, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        Dim transactionLabel As Label = Me.__BuildControlLBLTRANSACTIONDIFF()
        CType(parent, IParserAccessor).AddParsedSubObject(transactionLabel)
        CType(parent, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As integrity_aspx)
        __ctrl.Title = "SAMPLE TRADERS-Integrity"
        __ctrl.MasterPageFile = "~/SiteMasterPage.Master"
        Me.InitializeCulture()
        Me.AddContentTemplate("head", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        Me.AddContentTemplate("ContentPlaceHolder1", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
        CType(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
        Me.AddWrappedFileDependencies(__fileDependencies)
        Me.Request.ValidateInput()
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return 1919176577
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub

End Class
End Namespace
