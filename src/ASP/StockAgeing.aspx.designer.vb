Option Strict On
Option Explicit On

Imports CRMREPORT
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace Global.ASP
Partial Public Class stockageing_aspx
    Inherits Global.CRMREPORT.StockAgeing
    Implements Global.System.Web.SessionState.IRequiresSessionState, Global.System.Web.IHttpHandler

    '''<summary>
    '''btnRefresh control.
    '''</summary>
    Protected btnRefresh As Global.System.Web.UI.WebControls.Button

    Private Shared __initialized As Boolean

    Private Shared __stringResource As Object

    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/StockAgeing.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            Dim dependencies(1) As String
            dependencies(0) = "~/StockAgeing.aspx"
            dependencies(1) = "~/SiteMasterPage.Master"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    '''<summary>
    '''Profile property.
    '''</summary>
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

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        CType(__ctrl, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(668907, 317, True))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtAsOn() As TextBox
        Dim asOnBox As New TextBox()
        txtAsOn = asOnBox
        asOnBox.TemplateControl = Me
        asOnBox.ApplyStyleSheetSkin(Me)
        asOnBox.ID = "txtAsOn"
        asOnBox.TextMode = TextBoxMode.Date
        asOnBox.CssClass = "rp-input"
        Return asOnBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtMonths() As TextBox
        Dim monthsBox As New TextBox()
        txtMonths = monthsBox
        monthsBox.TemplateControl = Me
        monthsBox.ApplyStyleSheetSkin(Me)
        monthsBox.ID = "txtMonths"
        monthsBox.Text = "3"
        monthsBox.CssClass = "rp-input small"
        Return monthsBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtCoverDays() As TextBox
        Dim coverDaysBox As New TextBox()
        txtCoverDays = coverDaysBox
        coverDaysBox.TemplateControl = Me
        coverDaysBox.ApplyStyleSheetSkin(Me)
        coverDaysBox.ID = "txtCoverDays"
        coverDaysBox.Text = "30"
        coverDaysBox.CssClass = "rp-input small"
        Return coverDaysBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As ListItem
        Return New ListItem() With {.Value = "ALL", .Text = "All"}
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As ListItem
        Return New ListItem() With {.Value = "Reorder", .Text = "Reorder"}
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As ListItem
        Return New ListItem() With {.Value = "Dead", .Text = "Dead stock"}
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As ListItem
        Return New ListItem() With {.Value = "Overstock", .Text = "Overstock"}
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As ListItem
        Return New ListItem() With {.Value = "OK", .Text = "OK"}
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As ListItemCollection)
        Dim allItem As ListItem = __BuildControl__control3()
        __ctrl.Add(allItem)
        Dim reorderItem As ListItem = __BuildControl__control4()
        __ctrl.Add(reorderItem)
        Dim deadItem As ListItem = __BuildControl__control5()
        __ctrl.Add(deadItem)
        Dim overstockItem As ListItem = __BuildControl__control6()
        __ctrl.Add(overstockItem)
        Dim okItem As ListItem = __BuildControl__control7()
        __ctrl.Add(okItem)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControldrpStatus() As DropDownList
        Dim statusList As New DropDownList()
        drpStatus = statusList
        statusList.TemplateControl = Me
        statusList.ApplyStyleSheetSkin(Me)
        statusList.ID = "drpStatus"
        statusList.CssClass = "rp-input"
        statusList.AutoPostBack = True
        __BuildControl__control2(statusList.Items)
        RemoveHandler statusList.SelectedIndexChanged, AddressOf MyBase.Filter_Changed
        AddHandler statusList.SelectedIndexChanged, AddressOf MyBase.Filter_Changed
        Return statusList
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnShow() As Button
        Dim showButton As New Button()
        btnShow = showButton
        showButton.TemplateControl = Me
        showButton.ApplyStyleSheetSkin(Me)
        showButton.ID = "btnShow"
        showButton.Text = "Show"
        showButton.CssClass = "rp-btn"
        RemoveHandler showButton.Click, AddressOf MyBase.btnShow_Click
        AddHandler showButton.Click, AddressOf MyBase.btnShow_Click
        Return showButton
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnExcel() As Button
        Dim excelButton As New Button()
        btnExcel = excelButton
        excelButton.TemplateControl = Me
        excelButton.ApplyStyleSheetSkin(Me)
        excelButton.ID = "btnExcel"
        excelButton.Text = "Excel"
        excelButton.CssClass = "rp-btn green"
        RemoveHandler excelButton.Click, AddressOf MyBase.btnExcel_Click
        AddHandler excelButton.Click, AddressOf MyBase.btnExcel_Click
        Return excelButton
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkPGroup() As CheckBoxList
        Dim groupList As New CheckBoxList()
        chkPGroup = groupList
        groupList.TemplateControl = Me
        groupList.ApplyStyleSheetSkin(Me)
        groupList.ID = "chkPGroup"
        groupList.RepeatLayout = RepeatLayout.UnorderedList
        Return groupList
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As Button
        Dim groupOkButton As New Button() With {.TemplateControl = Me}
        groupOkButton.ApplyStyleSheetSkin(Me)
        groupOkButton.Text = "Ok"
        RemoveHandler groupOkButton.Click, AddressOf MyBase.Filter_Changed
        AddHandler groupOkButton.Click, AddressOf MyBase.Filter_Changed
        Return groupOkButton
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkPCategory() As CheckBoxList
        Dim categoryList As New CheckBoxList()
        chkPCategory = categoryList
        categoryList.TemplateControl = Me
        categoryList.ApplyStyleSheetSkin(Me)
        categoryList.ID = "chkPCategory"
        categoryList.RepeatLayout = RepeatLayout.UnorderedList
        Return categoryList
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As Button
        Dim categoryOkButton As New Button() With {.TemplateControl = Me}
        categoryOkButton.ApplyStyleSheetSkin(Me)
        categoryOkButton.Text = "Ok"
        RemoveHandler categoryOkButton.Click, AddressOf MyBase.Filter_Changed
        AddHandler categoryOkButton.Click, AddressOf MyBase.Filter_Changed
        Return categoryOkButton
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnClearProduct() As LinkButton
        Dim clearLink As New LinkButton()
        btnClearProduct = clearLink
        clearLink.TemplateControl = Me
        clearLink.ApplyStyleSheetSkin(Me)
        clearLink.ID = "btnClearProduct"
        clearLink.CssClass = "mf-clear"
        CType(clearLink, IParserAccessor).AddParsedSubObject(New LiteralControl("Clear filters"))
        RemoveHandler clearLink.Click, AddressOf MyBase.btnClearProduct_Click
        AddHandler clearLink.Click, AddressOf MyBase.btnClearProduct_Click
        Return clearLink
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlltReport() As Literal
        Dim reportLiteral As New Literal()
        ltReport = reportLiteral
        reportLiteral.TemplateControl = Me
        reportLiteral.ID = "ltReport"
        reportLiteral.Mode = LiteralMode.PassThrough
        Return reportLiteral
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        CType(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "    <div class=""rp-toolbar"">" & vbLf & "        <div class=""rp-field"">" & vbLf & "            As On" & vbLf & "            "))
        Dim container As Control = __ctrl
        Dim asOnBox As TextBox = __BuildControltxtAsOn()
        CType(container, IParserAccessor).AddParsedSubObject(asOnBox)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "        </div>" & vbLf & "        <div class=""rp-field"">" & vbLf & "            Sales History (months)" & vbLf & "            "))
        Dim monthsBox As TextBox = __BuildControltxtMonths()
        CType(container, IParserAccessor).AddParsedSubObject(monthsBox)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "        </div>" & vbLf & "        <div class=""rp-field"">" & vbLf & "            Cover (days)" & vbLf & "            "))
        Dim coverDaysBox As TextBox = __BuildControltxtCoverDays()
        CType(container, IParserAccessor).AddParsedSubObject(coverDaysBox)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "        </div>" & vbLf & "        <div class=""rp-field"">" & vbLf & "            Status" & vbLf & "            "))
        Dim statusList As DropDownList = __BuildControldrpStatus()
        CType(container, IParserAccessor).AddParsedSubObject(statusList)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "        </div>" & vbLf & "        "))
        Dim showButton As Button = __BuildControlbtnShow()
        CType(container, IParserAccessor).AddParsedSubObject(showButton)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "        "))
        Dim refreshButton As Button = __BuildControlbtnRefresh()
        CType(container, IParserAccessor).AddParsedSubObject(refreshButton)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "        "))
        Dim excelButton As Button = __BuildControlbtnExcel()
        CType(container, IParserAccessor).AddParsedSubObject(excelButton)
        CType(container, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(669224, 805, True))
        Dim groupList As CheckBoxList = __BuildControlchkPGroup()
        CType(container, IParserAccessor).AddParsedSubObject(groupList)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl("</div>" & vbLf & "                <div class=""mf-drop-foot"">" & vbLf & "                    "))
        Dim groupOkButton As Button = __BuildControl__control8()
        CType(container, IParserAccessor).AddParsedSubObject(groupOkButton)
        CType(container, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(670029, 638, True))
        Dim categoryList As CheckBoxList = __BuildControlchkPCategory()
        CType(container, IParserAccessor).AddParsedSubObject(categoryList)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl("</div>" & vbLf & "                <div class=""mf-drop-foot"">" & vbLf & "                    "))
        Dim categoryOkButton As Button = __BuildControl__control9()
        CType(container, IParserAccessor).AddParsedSubObject(categoryOkButton)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "                    <button type=""button"" class=""grey"" onclick=""return mfCancel(this);"">Cancel</button>" & vbLf & "                </div>" & vbLf & "            </div>" & vbLf & "        </div>" & vbLf & "        "))
        Dim clearLink As LinkButton = __BuildControlbtnClearProduct()
        CType(container, IParserAccessor).AddParsedSubObject(clearLink)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "    </div>" & vbLf & vbLf & "    <div class=""rp-scroll"">" & vbLf & "        <div id=""rpReport"">" & vbLf & "            "))
        Dim reportLiteral As Literal = __BuildControlltReport()
        CType(container, IParserAccessor).AddParsedSubObject(reportLiteral)
        CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "        </div>" & vbLf & "    </div>" & vbLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As stockageing_aspx)
        __ctrl.Title = "ZENRORO MITRA-Stock Ageing"
        __ctrl.MasterPageFile = "~/SiteMasterPage.Master"
        __ctrl.EnableEventValidation = False
        Me.InitializeCulture()
        MyBase.AddContentTemplate("head", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("ContentPlaceHolder1", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
        CType(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & vbLf))
        CType(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf))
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
        Return -1857077201
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As Global.System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
