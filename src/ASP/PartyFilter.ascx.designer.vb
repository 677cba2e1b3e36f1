Imports CRMREPORT
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace Global.ASP
    Public Class partyfilter_ascx
        Inherits Global.CRMREPORT.PartyFilter

        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/PartyFilter.ascx"
            If Not __initialized Then
                __stringResource = MyBase.ReadStringResource()
                __initialized = True
            End If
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

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkGroup() As CheckBoxList
            Dim ctrl As New CheckBoxList()
            Me.chkGroup = ctrl
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "chkGroup"
            ctrl.RepeatLayout = RepeatLayout.UnorderedList
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As Button
            Dim ctrl As New Button()
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.Text = "Ok"
            RemoveHandler ctrl.Click, AddressOf MyBase.Filter_Changed
            AddHandler ctrl.Click, AddressOf MyBase.Filter_Changed
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkCity() As CheckBoxList
            Dim ctrl As New CheckBoxList()
            Me.chkCity = ctrl
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "chkCity"
            ctrl.RepeatLayout = RepeatLayout.UnorderedList
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As Button
            Dim ctrl As New Button()
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.Text = "Ok"
            RemoveHandler ctrl.Click, AddressOf MyBase.Filter_Changed
            AddHandler ctrl.Click, AddressOf MyBase.Filter_Changed
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkArea() As CheckBoxList
            Dim ctrl As New CheckBoxList()
            Me.chkArea = ctrl
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "chkArea"
            ctrl.RepeatLayout = RepeatLayout.UnorderedList
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As Button
            Dim ctrl As New Button()
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.Text = "Ok"
            RemoveHandler ctrl.Click, AddressOf MyBase.Filter_Changed
            AddHandler ctrl.Click, AddressOf MyBase.Filter_Changed
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkState() As CheckBoxList
            Dim ctrl As New CheckBoxList()
            Me.chkState = ctrl
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "chkState"
            ctrl.RepeatLayout = RepeatLayout.UnorderedList
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As Button
            Dim ctrl As New Button()
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.Text = "Ok"
            RemoveHandler ctrl.Click, AddressOf MyBase.Filter_Changed
            AddHandler ctrl.Click, AddressOf MyBase.Filter_Changed
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkRefParty() As CheckBoxList
            Dim ctrl As New CheckBoxList()
            Me.chkRefParty = ctrl
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "chkRefParty"
            ctrl.RepeatLayout = RepeatLayout.UnorderedList
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As Button
            Dim ctrl As New Button()
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.Text = "Ok"
            RemoveHandler ctrl.Click, AddressOf MyBase.Filter_Changed
            AddHandler ctrl.Click, AddressOf MyBase.Filter_Changed
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlpnlRefParty() As Panel
            Dim panel As New Panel()
            Me.pnlRefParty = panel
            panel.ApplyStyleSheetSkin(Me.Page)
            panel.ID = "pnlRefParty"
            panel.CssClass = "mf-multi"
            CType(panel, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(712588, 420, True))
            Dim container As Panel = panel
            Dim list As CheckBoxList = Me.__BuildControlchkRefParty()
            CType(container, IParserAccessor).AddParsedSubObject(list)
            CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl("</div>" & vbLf & "            <div class=""mf-drop-foot"">" & vbLf & "                "))
            Dim okButton As Button = Me.__BuildControl__control6()
            CType(container, IParserAccessor).AddParsedSubObject(okButton)
            CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "                <button type=""button"" class=""grey"" onclick=""return mfCancel(this);"">Cancel</button>" & vbLf & "            </div>" & vbLf & "        </div>" & vbLf & "    "))
            Return panel
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkSalesman() As CheckBoxList
            Dim ctrl As New CheckBoxList()
            Me.chkSalesman = ctrl
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "chkSalesman"
            ctrl.RepeatLayout = RepeatLayout.UnorderedList
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As Button
            Dim ctrl As New Button()
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.Text = "Ok"
            RemoveHandler ctrl.Click, AddressOf MyBase.Filter_Changed
            AddHandler ctrl.Click, AddressOf MyBase.Filter_Changed
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlpnlSalesman() As Panel
            Dim panel As New Panel()
            Me.pnlSalesman = panel
            panel.ApplyStyleSheetSkin(Me.Page)
            panel.ID = "pnlSalesman"
            panel.CssClass = "mf-multi"
            CType(panel, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(713008, 418, True))
            Dim container As Panel = panel
            Dim list As CheckBoxList = Me.__BuildControlchkSalesman()
            CType(container, IParserAccessor).AddParsedSubObject(list)
            CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl("</div>" & vbLf & "            <div class=""mf-drop-foot"">" & vbLf & "                "))
            Dim okButton As Button = Me.__BuildControl__control7()
            CType(container, IParserAccessor).AddParsedSubObject(okButton)
            CType(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "                <button type=""button"" class=""grey"" onclick=""return mfCancel(this);"">Cancel</button>" & vbLf & "            </div>" & vbLf & "        </div>" & vbLf & "    "))
            Return panel
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnClearFilters() As LinkButton
            Dim ctrl As New LinkButton()
            Me.btnClearFilters = ctrl
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "btnClearFilters"
            ctrl.CssClass = "mf-clear"
            CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl("Clear filters"))
            RemoveHandler ctrl.Click, AddressOf MyBase.btnClearFilters_Click
            AddHandler ctrl.Click, AddressOf MyBase.btnClearFilters_Click
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As partyfilter_ascx)
            CType(__ctrl, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(713426, 465, True))
            Dim tree As partyfilter_ascx = __ctrl
            Dim groupList As CheckBoxList = Me.__BuildControlchkGroup()
            CType(tree, IParserAccessor).AddParsedSubObject(groupList)
            CType(tree, IParserAccessor).AddParsedSubObject(New LiteralControl("</div>" & vbLf & "            <div class=""mf-drop-foot"">" & vbLf & "                "))
            Dim groupOk As Button = Me.__BuildControl__control2()
            CType(tree, IParserAccessor).AddParsedSubObject(groupOk)
            CType(tree, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(713891, 582, True))
            Dim cityList As CheckBoxList = Me.__BuildControlchkCity()
            CType(tree, IParserAccessor).AddParsedSubObject(cityList)
            CType(tree, IParserAccessor).AddParsedSubObject(New LiteralControl("</div>" & vbLf & "            <div class=""mf-drop-foot"">" & vbLf & "                "))
            Dim cityOk As Button = Me.__BuildControl__control3()
            CType(tree, IParserAccessor).AddParsedSubObject(cityOk)
            CType(tree, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(714473, 582, True))
            Dim areaList As CheckBoxList = Me.__BuildControlchkArea()
            CType(tree, IParserAccessor).AddParsedSubObject(areaList)
            CType(tree, IParserAccessor).AddParsedSubObject(New LiteralControl("</div>" & vbLf & "            <div class=""mf-drop-foot"">" & vbLf & "                "))
            Dim areaOk As Button = Me.__BuildControl__control4()
            CType(tree, IParserAccessor).AddParsedSubObject(areaOk)
            CType(tree, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(715055, 584, True))
            Dim stateList As CheckBoxList = Me.__BuildControlchkState()
            CType(tree, IParserAccessor).AddParsedSubObject(stateList)
            CType(tree, IParserAccessor).AddParsedSubObject(New LiteralControl("</div>" & vbLf & "            <div class=""mf-drop-foot"">" & vbLf & "                "))
            Dim stateOk As Button = Me.__BuildControl__control5()
            CType(tree, IParserAccessor).AddParsedSubObject(stateOk)
            CType(tree, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "                <button type=""button"" class=""grey"" onclick=""return mfCancel(this);"">Cancel</button>" & vbLf & "            </div>" & vbLf & "        </div>" & vbLf & "    </div>" & vbLf & "    "))
            Dim refPartyPanel As Panel = Me.__BuildControlpnlRefParty()
            CType(tree, IParserAccessor).AddParsedSubObject(refPartyPanel)
            CType(tree, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "    "))
            Dim salesmanPanel As Panel = Me.__BuildControlpnlSalesman()
            CType(tree, IParserAccessor).AddParsedSubObject(salesmanPanel)
            CType(tree, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "    "))
            Dim clearButton As LinkButton = Me.__BuildControlbtnClearFilters()
            CType(tree, IParserAccessor).AddParsedSubObject(clearButton)
            CType(tree, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "</div>" & vbLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
        End Sub
    End Class
End Namespace
