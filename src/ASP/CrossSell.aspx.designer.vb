Imports CRMREPORT
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace Global.ASP
    Partial Public Class crosssell_aspx
        Inherits Global.CRMREPORT.CrossSell
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        '''<summary>
        '''btnRefresh control.
        '''</summary>
        Protected btnRefresh As Button

        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/CrossSell.aspx"
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                Dim dependencies(2) As String
                dependencies(0) = "~/CrossSell.aspx"
                dependencies(1) = "~/SiteMasterPage.Master"
                dependencies(2) = "~/PartyFilter.ascx"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
        End Sub

        Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
            Get
                Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        Protected ReadOnly Property ApplicationInstance() As global_asax
            Get
                Return CType(Me.Context.ApplicationInstance, global_asax)
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            CType(__ctrl, IParserAccessor).AddParsedSubObject(Me.CreateResourceBasedLiteralControl(59946, 323, True))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtAsOn() As TextBox
            Dim textBox As New TextBox()
            Me.txtAsOn = textBox
            textBox.TemplateControl = Me
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtAsOn"
            textBox.TextMode = TextBoxMode.Date
            textBox.CssClass = "rp-input"
            Return textBox
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtMonths() As TextBox
            Dim textBox As New TextBox()
            Me.txtMonths = textBox
            textBox.TemplateControl = Me
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtMonths"
            textBox.Text = "12"
            textBox.CssClass = "rp-input small"
            Return textBox
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtRecentDays() As TextBox
            Dim textBox As New TextBox()
            Me.txtRecentDays = textBox
            textBox.TemplateControl = Me
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtRecentDays"
            textBox.Text = "90"
            textBox.CssClass = "rp-input small"
            Return textBox
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldrpPeer() As DropDownList
            Dim dropDown As New DropDownList()
            Me.drpPeer = dropDown
            dropDown.TemplateControl = Me
            dropDown.ApplyStyleSheetSkin(Me)
            dropDown.ID = "drpPeer"
            dropDown.CssClass = "rp-input"
            dropDown.AutoPostBack = True
            RemoveHandler dropDown.SelectedIndexChanged, AddressOf MyBase.Filter_Changed
            AddHandler dropDown.SelectedIndexChanged, AddressOf MyBase.Filter_Changed
            Return dropDown
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtMinPeer() As TextBox
            Dim textBox As New TextBox()
            Me.txtMinPeer = textBox
            textBox.TemplateControl = Me
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtMinPeer"
            textBox.Text = "20"
            textBox.CssClass = "rp-input small"
            Return textBox
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As ListItem
            Dim item As New ListItem()
            item.Value = "MISSING"
            item.Text = "Parties with missing products"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As ListItem
            Dim item As New ListItem()
            item.Value = "LAPSED"
            item.Text = "Parties with lapsed products"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As ListItem
            Dim item As New ListItem()
            item.Value = "ANY"
            item.Text = "Either"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As ListItem
            Dim item As New ListItem()
            item.Value = "ALL"
            item.Text = "All buying parties"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As ListItemCollection)
            Dim missingItem As ListItem = Me.__BuildControl__control3()
            __ctrl.Add(missingItem)
            Dim lapsedItem As ListItem = Me.__BuildControl__control4()
            __ctrl.Add(lapsedItem)
            Dim anyItem As ListItem = Me.__BuildControl__control5()
            __ctrl.Add(anyItem)
            Dim allItem As ListItem = Me.__BuildControl__control6()
            __ctrl.Add(allItem)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldrpShow() As DropDownList
            Dim dropDown As New DropDownList()
            Me.drpShow = dropDown
            dropDown.TemplateControl = Me
            dropDown.ApplyStyleSheetSkin(Me)
            dropDown.ID = "drpShow"
            dropDown.CssClass = "rp-input"
            dropDown.AutoPostBack = True
            Me.__BuildControl__control2(dropDown.Items)
            RemoveHandler dropDown.SelectedIndexChanged, AddressOf MyBase.Filter_Changed
            AddHandler dropDown.SelectedIndexChanged, AddressOf MyBase.Filter_Changed
            Return dropDown
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnShow() As Button
            Dim button As New Button()
            Me.btnShow = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnShow"
            button.Text = "Show"
            button.CssClass = "rp-btn"
            RemoveHandler button.Click, AddressOf MyBase.btnShow_Click
            AddHandler button.Click, AddressOf MyBase.btnShow_Click
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnExcel() As Button
            Dim button As New Button()
            Me.btnExcel = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnExcel"
            button.Text = "Excel"
            button.CssClass = "rp-btn green"
            RemoveHandler button.Click, AddressOf MyBase.btnExcel_Click
            AddHandler button.Click, AddressOf MyBase.btnExcel_Click
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlpf() As partyfilter_ascx
            Dim filter As New partyfilter_ascx()
            Me.pf = filter
            CType(filter, UserControl).InitializeAsUserControl(Me.Page)
            CType(filter, Control).ID = "pf"
            RemoveHandler filter.Changed, AddressOf MyBase.Filter_Changed
            AddHandler filter.Changed, AddressOf MyBase.Filter_Changed
            Return filter
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlltReport() As Literal
            Dim literal As New Literal()
            Me.ltReport = literal
            literal.TemplateControl = Me
            literal.ID = "ltReport"
            literal.Mode = LiteralMode.PassThrough
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As Control)
            CType(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "    <div class=""rp-toolbar"">" & vbCrLf & "        <div class=""rp-field"">" & vbCrLf & "            As On" & vbCrLf & "            "))
            Dim container As Control = __ctrl
            Dim asOnBox As TextBox = Me.__BuildControltxtAsOn()
            CType(container, IParserAccessor).AddParsedSubObject(asOnBox)
            CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "        <div class=""rp-field"">" & vbCrLf & "            Look Back (months)" & vbCrLf & "            "))
            Dim monthsBox As TextBox = Me.__BuildControltxtMonths()
            CType(container, IParserAccessor).AddParsedSubObject(monthsBox)
            CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "        <div class=""rp-field"">" & vbCrLf & "            Lapsed After (days)" & vbCrLf & "            "))
            Dim recentDaysBox As TextBox = Me.__BuildControltxtRecentDays()
            CType(container, IParserAccessor).AddParsedSubObject(recentDaysBox)
            CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "        <div class=""rp-field"">" & vbCrLf & "            Peers" & vbCrLf & "            "))
            Dim peerList As DropDownList = Me.__BuildControldrpPeer()
            CType(container, IParserAccessor).AddParsedSubObject(peerList)
            CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "        <div class=""rp-field"">" & vbCrLf & "            Min Peers Buying %" & vbCrLf & "            "))
            Dim minPeerBox As TextBox = Me.__BuildControltxtMinPeer()
            CType(container, IParserAccessor).AddParsedSubObject(minPeerBox)
            CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "        <div class=""rp-field"">" & vbCrLf & "            Show" & vbCrLf & "            "))
            Dim showList As DropDownList = Me.__BuildControldrpShow()
            CType(container, IParserAccessor).AddParsedSubObject(showList)
            CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "        "))
            Dim showButton As Button = Me.__BuildControlbtnShow()
            CType(container, IParserAccessor).AddParsedSubObject(showButton)
            CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            Dim refreshButton As Button = Me.__BuildControlbtnRefresh()
            CType(container, IParserAccessor).AddParsedSubObject(refreshButton)
            CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            Dim excelButton As Button = Me.__BuildControlbtnExcel()
            CType(container, IParserAccessor).AddParsedSubObject(excelButton)
            CType(container, IParserAccessor).AddParsedSubObject(Me.CreateResourceBasedLiteralControl(60269, 539, True))
            Dim partyFilter As partyfilter_ascx = Me.__BuildControlpf()
            CType(container, IParserAccessor).AddParsedSubObject(partyFilter)
            CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "    <div class=""rp-scroll"">" & vbCrLf & "        <div id=""rpReport"">" & vbCrLf & "            "))
            Dim reportLiteral As Literal = Me.__BuildControlltReport()
            CType(container, IParserAccessor).AddParsedSubObject(reportLiteral)
            CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As crosssell_aspx)
            __ctrl.Title = "UGHARANI MITRA-Cross Sell"
            __ctrl.MasterPageFile = "~/SiteMasterPage.Master"
            __ctrl.EnableEventValidation = False
            Me.InitializeCulture()
            Me.AddContentTemplate("head", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Me.AddContentTemplate("ContentPlaceHolder1", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
            CType(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
            CType(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            Me.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -1457861531
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
