Option Strict On
Option Explicit On

Imports CRMREPORT
Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace Global.ASP
Public Class previousyearamount_aspx
    Inherits CRMREPORT.Previousyearamount
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/Previousyearamount.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            Dim dependencies(1) As String
            dependencies(0) = "~/Previousyearamount.aspx"
            dependencies(1) = "~/SiteMasterPage.Master"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    Protected Overloads ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected Overloads ReadOnly Property ApplicationInstance() As global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, global_asax)
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        CType(__ctrl, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(203319, 1280, True))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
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
        target.SetDataBoundString(0, System.Convert.ToString(container.DataItemIndex + 1, CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control4(ByVal __ctrl As Control)
        Dim literal As DataBoundLiteralControl = __BuildControl__control5()
        CType(__ctrl, IParserAccessor).AddParsedSubObject(literal)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control4), Nothing)
        field.HeaderText = "No."
        field.HeaderStyle.Width = New Unit(50.0R, UnitType.Pixel)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As BoundField
        Dim field As New BoundField()
        field.DataField = "AccountName"
        field.HeaderText = "Party Name"
        field.HeaderStyle.Width = New Unit(150.0R, UnitType.Pixel)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As BoundField
        Dim field As New BoundField()
        field.DataField = "ppgroup"
        field.HeaderText = "Group Name"
        field.HeaderStyle.Width = New Unit(150.0R, UnitType.Pixel)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As TextBox
        Dim amountBox As New TextBox()
        amountBox.TemplateControl = Me
        amountBox.ApplyStyleSheetSkin(Me)
        amountBox.ID = "TXTBILLAMT"
        amountBox.CssClass = "billamt"
        CType(amountBox, IAttributeAccessor).SetAttribute("onfocus", "this.select();")
        CType(amountBox, IAttributeAccessor).SetAttribute("onkeydown", "allowOnlyNumbers(event, true, true)")
        AddHandler amountBox.DataBinding, AddressOf Me.__DataBinding__control10
        Return amountBox
    End Function

    Public Sub __DataBinding__control10(ByVal sender As Object, ByVal e As EventArgs)
        Dim amountBox As TextBox = CType(sender, TextBox)
        Dim container As IDataItemContainer = CType(amountBox.BindingContainer, IDataItemContainer)
        amountBox.Text = System.Convert.ToString(MyBase.Eval("Amount"), CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control9(ByVal __ctrl As Control)
        CType(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim parent As Control = __ctrl
        Dim amountBox As TextBox = __BuildControl__control10()
        CType(parent, IParserAccessor).AddParsedSubObject(amountBox)
        CType(parent, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control9), Nothing)
        field.HeaderText = "Enter Amount"
        field.HeaderStyle.Width = New Unit(110.0R, UnitType.Pixel)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As DataControlFieldCollection)
        Dim numberField As TemplateField = __BuildControl__control3()
        __ctrl.Add(numberField)
        Dim partyField As BoundField = __BuildControl__control6()
        __ctrl.Add(partyField)
        Dim groupField As BoundField = __BuildControl__control7()
        __ctrl.Add(groupField)
        Dim amountField As TemplateField = __BuildControl__control8()
        __ctrl.Add(amountField)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlgrdmaster() As GridView
        Dim grid As New GridView()
        grdmaster = grid
        grid.TemplateControl = Me
        grid.ApplyStyleSheetSkin(Me)
        grid.ID = "grdmaster"
        grid.AutoGenerateColumns = False
        grid.CssClass = "custom-grid"
        grid.HeaderStyle.CssClass = "grid-header"
        grid.RowStyle.CssClass = "grid-row"
        grid.AlternatingRowStyle.CssClass = "grid-alt-row"
        __BuildControl__control2(grid.Columns)
        Return grid
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnsaveall() As Button
        Dim saveButton As New Button()
        btnsaveall = saveButton
        saveButton.TemplateControl = Me
        saveButton.ApplyStyleSheetSkin(Me)
        saveButton.ID = "btnsaveall"
        saveButton.Text = "Save/Update Amount"
        RemoveHandler saveButton.Click, AddressOf MyBase.btnsaveall_Click
        AddHandler saveButton.Click, AddressOf MyBase.btnsaveall_Click
        Return saveButton
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        CType(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "    <div class=""integritygrid"">" & vbCrLf & "        <h2> Previous Year Amount For Analisys</h2>" & vbCrLf & "       " & vbCrLf & "        "))
        Dim parent As Control = __ctrl
        Dim grid As GridView = __BuildControlgrdmaster()
        CType(parent, IParserAccessor).AddParsedSubObject(grid)
        CType(parent, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "   "))
        Dim saveButton As Button = __BuildControlbtnsaveall()
        CType(parent, IParserAccessor).AddParsedSubObject(saveButton)
        CType(parent, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As previousyearamount_aspx)
        __ctrl.Title = "UGHARANI MITRA-Integrity"
        __ctrl.MasterPageFile = "~/SiteMasterPage.Master"
        Me.InitializeCulture()
        MyBase.AddContentTemplate("head", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        MyBase.AddContentTemplate("ContentPlaceHolder1", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
        CType(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
        MyBase.Request.ValidateInput()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -1157678899
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
