' Builds the classification-wise opening page on top of the CRMREPORT.CLASSFICATIONWISEOPENING
' base. The page has head markup that embeds the hidden rates field's client ID. The master page's
' ContentPlaceHolder1 holds a literal, the hidden field, a six-column grid and an Update button.
' FrameworkInitialize points the page at the shared string resource, builds the control tree
' (registering content templates that the master page instantiates) and turns on request
' validation. Grid cells are filled row by row through DataBinding handlers that read the row
' index, rate and amount, while RowDataBound and the Update click go to handlers on the base
' class. The first instance caches the string resource and file dependencies in shared fields that
' every later instance reuses.
Imports CRMREPORT
Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace Global.ASP
Public Class classficationwiseopening_aspx
    Inherits CRMREPORT.CLASSFICATIONWISEOPENING
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' Set by the first constructor run, so later instances skip reading the string resource and
    ''' rebuilding the dependency list.
    ''' </summary>
    Private Shared __initialized As Boolean

    ''' <summary>
    ''' Holds the page's static markup text; FrameworkInitialize hands it to the page, and the head
    ''' renderer writes chunks of it.
    ''' </summary>
    Private Shared __stringResource As Object

    ''' <summary>
    ''' Wrapped list of the page file and the master page, registered on each instance so changes to
    ''' either file are tracked as dependencies.
    ''' </summary>
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/CLASSFICATIONWISEOPENING.aspx"
        If Not classficationwiseopening_aspx.__initialized Then
            classficationwiseopening_aspx.__stringResource = Me.ReadStringResource()
            ' In VB, dependencies(1) declares two slots (indexes 0 and 1), one per file.
            Dim dependencies(1) As String
            dependencies(0) = "~/CLASSFICATIONWISEOPENING.aspx"
            dependencies(1) = "~/SiteMasterPage.Master"
            classficationwiseopening_aspx.__fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            classficationwiseopening_aspx.__initialized = True
        End If
    End Sub

    '''<summary>
    '''Profile property.
    '''</summary>
    Protected Shadows ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            ' Casts the context profile; if the configured profile is not a DefaultProfile, the
            ' cast throws InvalidCastException.
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    '''<summary>
    '''ApplicationInstance property.
    '''</summary>
    Protected Shadows ReadOnly Property ApplicationInstance() As global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, global_asax)
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        ' The head content gets a render delegate instead of child controls, so its markup is
        ' written only at render time, when hfRates.ClientID has its final value.
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__RenderContent1))
    End Sub

    Private Sub __RenderContent1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        ' Writes a stored markup chunk, then the hidden field's client ID, then the next chunk, so
        ' the head markup names hfRates by the ID it renders with inside the master page's naming
        ' containers.
        Me.WriteUTF8ResourceString(__w, 590205, 2408, True)
        __w.Write(Me.hfRates.ClientID)
        Me.WriteUTF8ResourceString(__w, 592613, 612, True)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlLiteralproductopening() As Literal
        Dim lit As New Literal()
        ' Assigning the field lets the base class reach the literal directly; its Text starts
        ' empty.
        Me.Literalproductopening = lit
        lit.TemplateControl = Me
        lit.ID = "Literalproductopening"
        Return lit
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhfRates() As HiddenField
        Dim hidden As New HiddenField()
        Me.hfRates = hidden
        hidden.TemplateControl = Me
        hidden.ID = "hfRates"
        Return hidden
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As DataBoundLiteralControl
        ' Two static strings and one bound string render in the order static 0, bound 0, static 1,
        ' so the row number sits between the two whitespace runs.
        Dim boundLiteral As New DataBoundLiteralControl(2, 1)
        boundLiteral.TemplateControl = Me
        boundLiteral.SetStaticString(0, vbCrLf & "                ")
        boundLiteral.SetStaticString(1, vbCrLf & "            ")
        AddHandler boundLiteral.DataBinding, AddressOf Me.__DataBind__control5
        Return boundLiteral
    End Function

    Public Sub __DataBind__control5(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
        ' DataItemIndex is zero-based, so the first row shows 1 and the tenth shows 10; the cast
        ' requires the binding container to be a data item container such as a GridView row.
        target.SetDataBoundString(0, System.Convert.ToString(container.DataItemIndex + 1, CultureInfo.CurrentCulture))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control4(ByVal __ctrl As Control)
        Dim boundLiteral As DataBoundLiteralControl = Me.__BuildControl__control5()
        CType(__ctrl, IParserAccessor).AddParsedSubObject(boundLiteral)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As TemplateField
        Dim field As New TemplateField()
        ' The template builder calls __BuildControl__control4 for each data row, giving each row
        ' its own number literal.
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control4), Nothing)
        field.HeaderText = "No."
        field.HeaderStyle.Width = New Unit(50.0, UnitType.Pixel)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As BoundField
        Dim field As New BoundField()
        field.DataField = "productname"
        field.HeaderText = "ProductName"
        field.HeaderStyle.Width = New Unit(150.0, UnitType.Pixel)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As BoundField
        Dim field As New BoundField()
        field.DataField = "clname"
        field.HeaderText = "Classification"
        field.HeaderStyle.Width = New Unit(150.0, UnitType.Pixel)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As BoundField
        Dim field As New BoundField()
        field.DataField = "qty"
        field.HeaderText = "QTY"
        field.HeaderStyle.Width = New Unit(150.0, UnitType.Pixel)
        ' The qtycell class tags the quantity cells for styling or client script, in the same way
        ' billamt and amount tag the rate and amount boxes.
        field.ItemStyle.CssClass = "qtycell"
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As TextBox
        Dim txt As New TextBox()
        txt.TemplateControl = Me
        txt.ApplyStyleSheetSkin(Me)
        txt.ID = "txtrate"
        ' On every input the browser strips everything but digits and dots, so '12a.5' becomes
        ' '12.5'; it then calls the client function calculateAmount with this box.
        CType(txt, IAttributeAccessor).SetAttribute("oninput", "this.value = this.value.replace(/[^0-9.]/g, '');calculateAmount(this);")
        txt.CssClass = "billamt"
        ' Selecting the text on focus lets a typed rate replace the old one at once.
        CType(txt, IAttributeAccessor).SetAttribute("onfocus", "this.select();")
        AddHandler txt.DataBinding, AddressOf Me.__DataBinding__control11
        Return txt
    End Function

    Public Sub __DataBinding__control11(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As TextBox = CType(sender, TextBox)
        Dim container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
        ' Me.Eval reads the rate column of the row currently being bound; Convert.ToString turns
        ' Nothing or DBNull into an empty box.
        target.Text = System.Convert.ToString(Me.Eval("rate"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control10(ByVal __ctrl As Control)
        CType(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        Dim parent As Control = __ctrl
        Dim rateBox As TextBox = Me.__BuildControl__control11()
        CType(parent, IParserAccessor).AddParsedSubObject(rateBox)
        CType(parent, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control10), Nothing)
        field.HeaderText = "Rate"
        field.HeaderStyle.Width = New Unit(110.0, UnitType.Pixel)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control14() As TextBox
        Dim txt As New TextBox()
        txt.TemplateControl = Me
        txt.ApplyStyleSheetSkin(Me)
        txt.ID = "TXTAMOUNT"
        txt.CssClass = "amount"
        ' With ReadOnly set, the server ignores posted changes to this box, so a value changed in
        ' the browser does not reach Text on postback; the box shows the bound amount.
        txt.ReadOnly = True
        AddHandler txt.DataBinding, AddressOf Me.__DataBinding__control14
        Return txt
    End Function

    Public Sub __DataBinding__control14(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As TextBox = CType(sender, TextBox)
        Dim container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
        ' Same binding pattern as the rate box, reading the amount column instead.
        target.Text = System.Convert.ToString(Me.Eval("amount"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control13(ByVal __ctrl As Control)
        CType(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim parent As Control = __ctrl
        Dim amountBox As TextBox = Me.__BuildControl__control14()
        CType(parent, IParserAccessor).AddParsedSubObject(amountBox)
        CType(parent, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "             " & vbCrLf & vbCrLf & "                    " & vbCrLf & "                "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control16() As Label
        Dim lbl As New Label()
        lbl.TemplateControl = Me
        lbl.ApplyStyleSheetSkin(Me)
        lbl.ID = "lblTotal"
        ' Starts at 0.00 and appears once, in the footer row, which exists because the grid sets
        ' ShowFooter.
        lbl.Text = "0.00"
        lbl.Font.Bold = True
        Return lbl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control15(ByVal __ctrl As Control)
        CType(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "                       " & vbCrLf & "           "))
        Dim parent As Control = __ctrl
        Dim totalLabel As Label = Me.__BuildControl__control16()
        CType(parent, IParserAccessor).AddParsedSubObject(totalLabel)
        CType(parent, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "       "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control13), Nothing)
        ' Only the Amount column has a footer template, so the footer row holds the total label
        ' under Amount and blank cells elsewhere.
        field.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control15))
        field.HeaderText = "Amount"
        field.HeaderStyle.Width = New Unit(120.0, UnitType.Pixel)
        field.FooterStyle.HorizontalAlign = HorizontalAlign.Center
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As DataControlFieldCollection)
        ' The add order fixes the column indexes: No. 0, ProductName 1, Classification 2, QTY 3,
        ' Rate 4, Amount 5; any code that addresses row cells by index depends on this order.
        Dim numberField As TemplateField = Me.__BuildControl__control3()
        __ctrl.Add(numberField)
        Dim productField As BoundField = Me.__BuildControl__control6()
        __ctrl.Add(productField)
        Dim classificationField As BoundField = Me.__BuildControl__control7()
        __ctrl.Add(classificationField)
        Dim qtyField As BoundField = Me.__BuildControl__control8()
        __ctrl.Add(qtyField)
        Dim rateField As TemplateField = Me.__BuildControl__control9()
        __ctrl.Add(rateField)
        Dim amountField As TemplateField = Me.__BuildControl__control12()
        __ctrl.Add(amountField)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlgrdmaster() As GridView
        Dim grid As New GridView()
        Me.grdmaster = grid
        grid.TemplateControl = Me
        grid.ApplyStyleSheetSkin(Me)
        grid.ID = "grdmaster"
        ' With auto-generation off, only the six declared columns render, whatever other columns
        ' the data source returns.
        grid.AutoGenerateColumns = False
        grid.CssClass = "custom-grid"
        grid.HeaderStyle.CssClass = "grid-header"
        grid.RowStyle.CssClass = "grid-row"
        ' Each bound row keeps productid and classificationid in DataKeys; the data source must
        ' supply both columns or binding fails.
        grid.DataKeyNames = New String() {"productid", "classificationid"}
        grid.AlternatingRowStyle.CssClass = "grid-alt-row"
        grid.ShowFooter = True
        Me.__BuildControl__control2(grid.Columns)
        ' Removing before adding keeps the handler from being attached twice.
        RemoveHandler grid.RowDataBound, AddressOf Me.grdmaster_RowDataBound
        AddHandler grid.RowDataBound, AddressOf Me.grdmaster_RowDataBound
        Return grid
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnSave() As Button
        Dim btn As New Button()
        Me.btnSave = btn
        btn.TemplateControl = Me
        btn.ApplyStyleSheetSkin(Me)
        btn.ID = "btnSave"
        btn.Text = "Update"
        ' prepareData runs in the browser before the form posts; the server then raises
        ' btnSave_Click.
        btn.OnClientClick = "prepareData();"
        RemoveHandler btn.Click, AddressOf Me.btnSave_Click
        AddHandler btn.Click, AddressOf Me.btnSave_Click
        Return btn
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        ' Opens the scrolling container and the grid wrapper, which the last literal closes; the
        ' order of the AddParsedSubObject calls is the render order.
        CType(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "    <div id=""ledgerContainer"" style=""overflow-y: auto; height: 58vh;"">" & vbCrLf & vbCrLf & "     <div class=""integritygrid"">" & vbCrLf & "     <h2> Previous Year Amount For Analisys</h2>" & vbCrLf & "         "))
        Dim parent As Control = __ctrl
        Dim productOpening As Literal = Me.__BuildControlLiteralproductopening()
        CType(parent, IParserAccessor).AddParsedSubObject(productOpening)
        CType(parent, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "         "))
        Dim rates As HiddenField = Me.__BuildControlhfRates()
        CType(parent, IParserAccessor).AddParsedSubObject(rates)
        CType(parent, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "         "))
        Dim grid As GridView = Me.__BuildControlgrdmaster()
        CType(parent, IParserAccessor).AddParsedSubObject(grid)
        CType(parent, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & " "))
        Dim save As Button = Me.__BuildControlbtnSave()
        CType(parent, IParserAccessor).AddParsedSubObject(save)
        CType(parent, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & " </div>" & vbCrLf & "        </div>" & vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As classficationwiseopening_aspx)
        __ctrl.Title = ""
        __ctrl.MasterPageFile = "~/SiteMasterPage.Master"
        ' InitializeCulture runs before any data binding, so the CurrentCulture formatting in the
        ' row handlers uses the page's culture.
        Me.InitializeCulture()
        ' Content templates are keyed by placeholder ID, so the master page needs head and
        ' ContentPlaceHolder1 placeholders for this content to appear.
        Me.AddContentTemplate("head", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        Me.AddContentTemplate("ContentPlaceHolder1", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
        CType(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf))
        CType(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' Must run before rendering, because the head render delegate writes its chunks from this
        ' resource.
        Me.SetStringResourcePointer(classficationwiseopening_aspx.__stringResource, 0)
        Me.__BuildControlTree(Me)
        Me.AddWrappedFileDependencies(classficationwiseopening_aspx.__fileDependencies)
        ' Request validation is on, so reading form or query values that contain markup-like input
        ' throws HttpRequestValidationException.
        Me.Request.ValidateInput()
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -465821666
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
