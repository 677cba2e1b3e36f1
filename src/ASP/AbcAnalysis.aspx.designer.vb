Imports CRMREPORT
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace Global.ASP
Partial Public Class abcanalysis_aspx
    Inherits CRMREPORT.AbcAnalysis
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    '''<summary>
    '''btnRefresh control.
    '''</summary>
    Protected btnRefresh As Global.System.Web.UI.WebControls.Button

    Private Shared __initialized As Boolean

    Private Shared __stringResource As Object

    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/AbcAnalysis.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            Dim dependencies As String() = New String(2) {}
            dependencies(0) = "~/AbcAnalysis.aspx"
            dependencies(1) = "~/SiteMasterPage.Master"
            dependencies(2) = "~/PartyFilter.ascx"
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
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        CType(__ctrl, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(34508, 317, True))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtFromDate() As TextBox
        Dim ctrl As New TextBox()
        txtFromDate = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtFromDate"
        ctrl.TextMode = TextBoxMode.[Date]
        ctrl.CssClass = "rp-input"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtToDate() As TextBox
        Dim ctrl As New TextBox()
        txtToDate = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtToDate"
        ctrl.TextMode = TextBoxMode.[Date]
        ctrl.CssClass = "rp-input"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As ListItem
        Return New ListItem() With {.Value = "PARTY", .Text = "Parties"}
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As ListItem
        Return New ListItem() With {.Value = "PRODUCT", .Text = "Products"}
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As ListItemCollection)
        Dim firstItem As ListItem = __BuildControl__control3()
        __ctrl.Add(firstItem)
        Dim secondItem As ListItem = __BuildControl__control4()
        __ctrl.Add(secondItem)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControldrpAnalyse() As DropDownList
        Dim ctrl As New DropDownList()
        drpAnalyse = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "drpAnalyse"
        ctrl.CssClass = "rp-input"
        ctrl.AutoPostBack = True
        __BuildControl__control2(ctrl.Items)
        RemoveHandler ctrl.SelectedIndexChanged, AddressOf MyBase.Filter_Changed
        AddHandler ctrl.SelectedIndexChanged, AddressOf MyBase.Filter_Changed
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As ListItem
        Return New ListItem() With {.Value = "AMOUNT", .Text = "Sales Amount"}
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As ListItem
        Return New ListItem() With {.Value = "QTY", .Text = "Quantity (products)"}
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control5(ByVal __ctrl As ListItemCollection)
        Dim firstItem As ListItem = __BuildControl__control6()
        __ctrl.Add(firstItem)
        Dim secondItem As ListItem = __BuildControl__control7()
        __ctrl.Add(secondItem)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControldrpMeasure() As DropDownList
        Dim ctrl As New DropDownList()
        drpMeasure = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "drpMeasure"
        ctrl.CssClass = "rp-input"
        ctrl.AutoPostBack = True
        __BuildControl__control5(ctrl.Items)
        RemoveHandler ctrl.SelectedIndexChanged, AddressOf MyBase.Filter_Changed
        AddHandler ctrl.SelectedIndexChanged, AddressOf MyBase.Filter_Changed
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtA() As TextBox
        Dim ctrl As New TextBox()
        txtA = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtA"
        ctrl.Text = "70"
        ctrl.CssClass = "rp-input small"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtB() As TextBox
        Dim ctrl As New TextBox()
        txtB = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtB"
        ctrl.Text = "90"
        ctrl.CssClass = "rp-input small"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnShow() As Button
        Dim ctrl As New Button()
        btnShow = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnShow"
        ctrl.Text = "Show"
        ctrl.CssClass = "rp-btn"
        RemoveHandler ctrl.Click, AddressOf MyBase.btnShow_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnShow_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnExcel() As Button
        Dim ctrl As New Button()
        btnExcel = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnExcel"
        ctrl.Text = "Excel"
        ctrl.CssClass = "rp-btn green"
        RemoveHandler ctrl.Click, AddressOf MyBase.btnExcel_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnExcel_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkPGroup() As CheckBoxList
        Dim ctrl As New CheckBoxList()
        chkPGroup = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "chkPGroup"
        ctrl.RepeatLayout = RepeatLayout.UnorderedList
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As Button
        Dim ctrl As New Button()
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = "Ok"
        RemoveHandler ctrl.Click, AddressOf MyBase.Filter_Changed
        AddHandler ctrl.Click, AddressOf MyBase.Filter_Changed
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkPCategory() As CheckBoxList
        Dim ctrl As New CheckBoxList()
        chkPCategory = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "chkPCategory"
        ctrl.RepeatLayout = RepeatLayout.UnorderedList
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As Button
        Dim ctrl As New Button()
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Text = "Ok"
        RemoveHandler ctrl.Click, AddressOf MyBase.Filter_Changed
        AddHandler ctrl.Click, AddressOf MyBase.Filter_Changed
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnClearProduct() As LinkButton
        Dim ctrl As New LinkButton()
        btnClearProduct = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnClearProduct"
        ctrl.CssClass = "mf-clear"
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl("Clear product filters"))
        RemoveHandler ctrl.Click, AddressOf MyBase.btnClearProduct_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnClearProduct_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlpnlProduct() As Panel
        Dim ctrl As New Panel()
        pnlProduct = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "pnlProduct"
        ctrl.CssClass = "rp-toolbar"
        CType(ctrl, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(34825, 471, True))
        Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
        Dim groupList As CheckBoxList = __BuildControlchkPGroup()
        parser.AddParsedSubObject(groupList)
        parser.AddParsedSubObject(New LiteralControl("</div>" & vbLf & "                <div class=""mf-drop-foot"">" & vbLf & "                    "))
        Dim groupOk As Button = __BuildControl__control8()
        parser.AddParsedSubObject(groupOk)
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(35296, 638, True))
        Dim categoryList As CheckBoxList = __BuildControlchkPCategory()
        parser.AddParsedSubObject(categoryList)
        parser.AddParsedSubObject(New LiteralControl("</div>" & vbLf & "                <div class=""mf-drop-foot"">" & vbLf & "                    "))
        Dim categoryOk As Button = __BuildControl__control9()
        parser.AddParsedSubObject(categoryOk)
        parser.AddParsedSubObject(New LiteralControl(vbLf & "                    <button type=""button"" class=""grey"" onclick=""return mfCancel(this);"">Cancel</button>" & vbLf & "                </div>" & vbLf & "            </div>" & vbLf & "        </div>" & vbLf & "        "))
        Dim clearButton As LinkButton = __BuildControlbtnClearProduct()
        parser.AddParsedSubObject(clearButton)
        parser.AddParsedSubObject(New LiteralControl(vbLf & "    "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlpf() As partyfilter_ascx
        Dim ctrl As New partyfilter_ascx()
        pf = ctrl
        ctrl.InitializeAsUserControl(Me.Page)
        ctrl.ID = "pf"
        RemoveHandler ctrl.Changed, AddressOf MyBase.Filter_Changed
        AddHandler ctrl.Changed, AddressOf MyBase.Filter_Changed
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlltReport() As Literal
        Dim ctrl As New Literal()
        ltReport = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "ltReport"
        ctrl.Mode = LiteralMode.PassThrough
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        CType(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "    <div class=""rp-toolbar"">" & vbLf & "        <div class=""rp-field"">" & vbLf & "            From Date" & vbLf & "            "))
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        Dim fromDate As TextBox = __BuildControltxtFromDate()
        parser.AddParsedSubObject(fromDate)
        parser.AddParsedSubObject(New LiteralControl(vbLf & "        </div>" & vbLf & "        <div class=""rp-field"">" & vbLf & "            To Date" & vbLf & "            "))
        Dim toDate As TextBox = __BuildControltxtToDate()
        parser.AddParsedSubObject(toDate)
        parser.AddParsedSubObject(New LiteralControl(vbLf & "        </div>" & vbLf & "        <div class=""rp-field"">" & vbLf & "            Analyse" & vbLf & "            "))
        Dim analyseList As DropDownList = __BuildControldrpAnalyse()
        parser.AddParsedSubObject(analyseList)
        parser.AddParsedSubObject(New LiteralControl(vbLf & "        </div>" & vbLf & "        <div class=""rp-field"">" & vbLf & "            Measure" & vbLf & "            "))
        Dim measureList As DropDownList = __BuildControldrpMeasure()
        parser.AddParsedSubObject(measureList)
        parser.AddParsedSubObject(New LiteralControl(vbLf & "        </div>" & vbLf & "        <div class=""rp-field"">" & vbLf & "            A up to %" & vbLf & "            "))
        Dim aLimit As TextBox = __BuildControltxtA()
        parser.AddParsedSubObject(aLimit)
        parser.AddParsedSubObject(New LiteralControl(vbLf & "        </div>" & vbLf & "        <div class=""rp-field"">" & vbLf & "            B up to %" & vbLf & "            "))
        Dim bLimit As TextBox = __BuildControltxtB()
        parser.AddParsedSubObject(bLimit)
        parser.AddParsedSubObject(New LiteralControl(vbLf & "        </div>" & vbLf & "        "))
        Dim showButton As Button = __BuildControlbtnShow()
        parser.AddParsedSubObject(showButton)
        parser.AddParsedSubObject(New LiteralControl(vbLf & "        "))
        Dim refreshButton As Button = __BuildControlbtnRefresh()
        parser.AddParsedSubObject(refreshButton)
        parser.AddParsedSubObject(New LiteralControl(vbLf & "        "))
        Dim excelButton As Button = __BuildControlbtnExcel()
        parser.AddParsedSubObject(excelButton)
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(35934, 287, True))
        Dim productPanel As Panel = __BuildControlpnlProduct()
        parser.AddParsedSubObject(productPanel)
        parser.AddParsedSubObject(New LiteralControl(vbLf & "    "))
        Dim partyFilter As partyfilter_ascx = __BuildControlpf()
        parser.AddParsedSubObject(partyFilter)
        parser.AddParsedSubObject(New LiteralControl(vbLf & vbLf & "    <div class=""rp-scroll"">" & vbLf & "        <div id=""rpReport"">" & vbLf & "            "))
        Dim report As Literal = __BuildControlltReport()
        parser.AddParsedSubObject(report)
        parser.AddParsedSubObject(New LiteralControl(vbLf & "        </div>" & vbLf & "    </div>" & vbLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As abcanalysis_aspx)
        __ctrl.Title = "ZENRORO DALTALIA-ABC Analysis"
        __ctrl.MasterPageFile = "~/SiteMasterPage.Master"
        __ctrl.EnableEventValidation = False
        Me.InitializeCulture()
        MyBase.AddContentTemplate("head", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        MyBase.AddContentTemplate("ContentPlaceHolder1", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
        CType(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & vbLf))
        CType(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf))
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
        Return -1116118573
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
