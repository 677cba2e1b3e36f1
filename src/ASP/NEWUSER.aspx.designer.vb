Option Strict On
Option Explicit On


Imports CRMREPORT
Namespace Global.ASP
Public Class newuser_aspx
    Inherits CRMREPORT.NEWUSER
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    Private Shared __initialized As Boolean

    Private Shared __stringResource As Object

    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/NEWUSER.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            Dim dependencies(0) As String
            dependencies(0) = "~/NEWUSER.aspx"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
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
    Protected Shadows ReadOnly Property ApplicationInstance() As global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, global_asax)
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As System.Web.UI.HtmlControls.HtmlTitle
        Return New System.Web.UI.HtmlControls.HtmlTitle()
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As System.Web.UI.HtmlControls.HtmlMeta
        Return New System.Web.UI.HtmlControls.HtmlMeta() With {.Name = "viewport", .Content = "width=device-width, initial-scale=1"}
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As System.Web.UI.HtmlControls.HtmlLink
        Dim link As System.Web.UI.HtmlControls.HtmlLink = New System.Web.UI.HtmlControls.HtmlLink() With {.Href = "mobile.css?v=5"}
        CType(link, System.Web.UI.IAttributeAccessor).SetAttribute("rel", "stylesheet")
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control2() As System.Web.UI.HtmlControls.HtmlHead
        Dim head As System.Web.UI.HtmlControls.HtmlHead = New System.Web.UI.HtmlControls.HtmlHead("head")
        CType(head, System.Web.UI.IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(715639, 4237, True))
        Dim title As System.Web.UI.HtmlControls.HtmlTitle = __BuildControl__control3()
        CType(head, System.Web.UI.IParserAccessor).AddParsedSubObject(title)
        Dim meta As System.Web.UI.HtmlControls.HtmlMeta = __BuildControl__control4()
        CType(head, System.Web.UI.IParserAccessor).AddParsedSubObject(meta)
        Dim link As System.Web.UI.HtmlControls.HtmlLink = __BuildControl__control5()
        CType(head, System.Web.UI.IParserAccessor).AddParsedSubObject(link)
        Return head
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Text = "Select", .Value = "Select"}
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Text = "Demo", .Value = "Demo"}
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Text = "License", .Value = "License"}
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control6(__ctrl As System.Web.UI.WebControls.ListItemCollection)
        Dim item1 As System.Web.UI.WebControls.ListItem = __BuildControl__control7()
        __ctrl.Add(item1)
        Dim item2 As System.Web.UI.WebControls.ListItem = __BuildControl__control8()
        __ctrl.Add(item2)
        Dim item3 As System.Web.UI.WebControls.ListItem = __BuildControl__control9()
        __ctrl.Add(item3)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlDrplicense() As System.Web.UI.WebControls.DropDownList
        Dim ctrl As System.Web.UI.WebControls.DropDownList = New System.Web.UI.WebControls.DropDownList()
        Drplicense = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Drplicense"
        ctrl.CssClass = "dropdown"
        ctrl.AutoPostBack = True
        __BuildControl__control6(ctrl.Items)
        RemoveHandler ctrl.SelectedIndexChanged, AddressOf MyBase.Drplicense_SelectedIndexChanged
        AddHandler ctrl.SelectedIndexChanged, AddressOf MyBase.Drplicense_SelectedIndexChanged
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtfolder() As System.Web.UI.WebControls.TextBox
        Dim ctrl As System.Web.UI.WebControls.TextBox = New System.Web.UI.WebControls.TextBox()
        txtfolder = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtfolder"
        ctrl.CssClass = "textbox"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblCustomerID() As System.Web.UI.WebControls.Label
        Dim ctrl As System.Web.UI.WebControls.Label = New System.Web.UI.WebControls.Label()
        lblCustomerID = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblCustomerID"
        ctrl.Text = "Customer ID"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtcustid() As System.Web.UI.WebControls.TextBox
        Dim ctrl As System.Web.UI.WebControls.TextBox = New System.Web.UI.WebControls.TextBox()
        txtcustid = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtcustid"
        ctrl.CssClass = "textbox"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtname() As System.Web.UI.WebControls.TextBox
        Dim ctrl As System.Web.UI.WebControls.TextBox = New System.Web.UI.WebControls.TextBox()
        txtname = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtname"
        ctrl.CssClass = "textbox"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtcity() As System.Web.UI.WebControls.TextBox
        Dim ctrl As System.Web.UI.WebControls.TextBox = New System.Web.UI.WebControls.TextBox()
        txtcity = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtcity"
        ctrl.CssClass = "textbox"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Text = "-- Select State --", .Value = "Select"}
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Text = "Andhra Pradesh", .Value = "37"}
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Text = "Arunachal Pradesh", .Value = "12"}
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control14() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Text = "Assam", .Value = "18"}
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Text = "Bihar", .Value = "10"}
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control16() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Text = "Chhattisgarh", .Value = "22"}
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control17() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Text = "Goa", .Value = "30"}
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control18() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Text = "Gujarat", .Value = "24"}
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control19() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Text = "Haryana", .Value = "06"}
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control20() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Text = "Himachal Pradesh", .Value = "02"}
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control21() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Text = "Jharkhand", .Value = "20"}
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control22() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Text = "Karnataka", .Value = "29"}
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control23() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Text = "Kerala", .Value = "32"}
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control24() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Text = "Madhya Pradesh", .Value = "23"}
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control25() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Text = "Maharashtra", .Value = "27"}
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control26() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Text = "Manipur", .Value = "14"}
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control27() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Text = "Meghalaya", .Value = "17"}
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control28() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Text = "Mizoram", .Value = "15"}
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control29() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Text = "Nagaland", .Value = "13"}
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control30() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Text = "Odisha", .Value = "21"}
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control31() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Text = "Punjab", .Value = "03"}
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control32() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Text = "Rajasthan", .Value = "08"}
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control33() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Text = "Sikkim", .Value = "11"}
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control34() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Text = "Tamil Nadu", .Value = "33"}
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control35() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Text = "Telangana", .Value = "36"}
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control36() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Text = "Tripura", .Value = "16"}
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control37() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Text = "Uttar Pradesh", .Value = "09"}
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control38() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Text = "Uttarakhand", .Value = "05"}
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control39() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Text = "West Bengal", .Value = "19"}
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control40() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Text = "Andaman and Nicobar Islands", .Value = "35"}
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control41() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Text = "Chandigarh", .Value = "04"}
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control42() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Text = "Dadra and Nagar Haveli and Daman and Diu", .Value = "26"}
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control43() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Text = "Delhi", .Value = "07"}
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control44() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Text = "Jammu and Kashmir", .Value = "01"}
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control45() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Text = "Ladakh", .Value = "38"}
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control46() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Text = "Lakshadweep", .Value = "31"}
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control47() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Text = "Puducherry", .Value = "34"}
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control10(__ctrl As System.Web.UI.WebControls.ListItemCollection)
        Dim item1 As System.Web.UI.WebControls.ListItem = __BuildControl__control11()
        __ctrl.Add(item1)
        Dim item2 As System.Web.UI.WebControls.ListItem = __BuildControl__control12()
        __ctrl.Add(item2)
        Dim item3 As System.Web.UI.WebControls.ListItem = __BuildControl__control13()
        __ctrl.Add(item3)
        Dim item4 As System.Web.UI.WebControls.ListItem = __BuildControl__control14()
        __ctrl.Add(item4)
        Dim item5 As System.Web.UI.WebControls.ListItem = __BuildControl__control15()
        __ctrl.Add(item5)
        Dim item6 As System.Web.UI.WebControls.ListItem = __BuildControl__control16()
        __ctrl.Add(item6)
        Dim item7 As System.Web.UI.WebControls.ListItem = __BuildControl__control17()
        __ctrl.Add(item7)
        Dim item8 As System.Web.UI.WebControls.ListItem = __BuildControl__control18()
        __ctrl.Add(item8)
        Dim item9 As System.Web.UI.WebControls.ListItem = __BuildControl__control19()
        __ctrl.Add(item9)
        Dim item10 As System.Web.UI.WebControls.ListItem = __BuildControl__control20()
        __ctrl.Add(item10)
        Dim item11 As System.Web.UI.WebControls.ListItem = __BuildControl__control21()
        __ctrl.Add(item11)
        Dim item12 As System.Web.UI.WebControls.ListItem = __BuildControl__control22()
        __ctrl.Add(item12)
        Dim item13 As System.Web.UI.WebControls.ListItem = __BuildControl__control23()
        __ctrl.Add(item13)
        Dim item14 As System.Web.UI.WebControls.ListItem = __BuildControl__control24()
        __ctrl.Add(item14)
        Dim item15 As System.Web.UI.WebControls.ListItem = __BuildControl__control25()
        __ctrl.Add(item15)
        Dim item16 As System.Web.UI.WebControls.ListItem = __BuildControl__control26()
        __ctrl.Add(item16)
        Dim item17 As System.Web.UI.WebControls.ListItem = __BuildControl__control27()
        __ctrl.Add(item17)
        Dim item18 As System.Web.UI.WebControls.ListItem = __BuildControl__control28()
        __ctrl.Add(item18)
        Dim item19 As System.Web.UI.WebControls.ListItem = __BuildControl__control29()
        __ctrl.Add(item19)
        Dim item20 As System.Web.UI.WebControls.ListItem = __BuildControl__control30()
        __ctrl.Add(item20)
        Dim item21 As System.Web.UI.WebControls.ListItem = __BuildControl__control31()
        __ctrl.Add(item21)
        Dim item22 As System.Web.UI.WebControls.ListItem = __BuildControl__control32()
        __ctrl.Add(item22)
        Dim item23 As System.Web.UI.WebControls.ListItem = __BuildControl__control33()
        __ctrl.Add(item23)
        Dim item24 As System.Web.UI.WebControls.ListItem = __BuildControl__control34()
        __ctrl.Add(item24)
        Dim item25 As System.Web.UI.WebControls.ListItem = __BuildControl__control35()
        __ctrl.Add(item25)
        Dim item26 As System.Web.UI.WebControls.ListItem = __BuildControl__control36()
        __ctrl.Add(item26)
        Dim item27 As System.Web.UI.WebControls.ListItem = __BuildControl__control37()
        __ctrl.Add(item27)
        Dim item28 As System.Web.UI.WebControls.ListItem = __BuildControl__control38()
        __ctrl.Add(item28)
        Dim item29 As System.Web.UI.WebControls.ListItem = __BuildControl__control39()
        __ctrl.Add(item29)
        Dim item30 As System.Web.UI.WebControls.ListItem = __BuildControl__control40()
        __ctrl.Add(item30)
        Dim item31 As System.Web.UI.WebControls.ListItem = __BuildControl__control41()
        __ctrl.Add(item31)
        Dim item32 As System.Web.UI.WebControls.ListItem = __BuildControl__control42()
        __ctrl.Add(item32)
        Dim item33 As System.Web.UI.WebControls.ListItem = __BuildControl__control43()
        __ctrl.Add(item33)
        Dim item34 As System.Web.UI.WebControls.ListItem = __BuildControl__control44()
        __ctrl.Add(item34)
        Dim item35 As System.Web.UI.WebControls.ListItem = __BuildControl__control45()
        __ctrl.Add(item35)
        Dim item36 As System.Web.UI.WebControls.ListItem = __BuildControl__control46()
        __ctrl.Add(item36)
        Dim item37 As System.Web.UI.WebControls.ListItem = __BuildControl__control47()
        __ctrl.Add(item37)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldrpstate() As System.Web.UI.WebControls.DropDownList
        Dim ctrl As System.Web.UI.WebControls.DropDownList = New System.Web.UI.WebControls.DropDownList()
        drpstate = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "drpstate"
        ctrl.CssClass = "dropdown"
        __BuildControl__control10(ctrl.Items)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtmobileno() As System.Web.UI.WebControls.TextBox
        Dim ctrl As System.Web.UI.WebControls.TextBox = New System.Web.UI.WebControls.TextBox()
        txtmobileno = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtmobileno"
        ctrl.CssClass = "textbox"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return event.charCode >= 48 && event.charCode <= 57")
        ctrl.MaxLength = 10
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtemailid() As System.Web.UI.WebControls.TextBox
        Dim ctrl As System.Web.UI.WebControls.TextBox = New System.Web.UI.WebControls.TextBox()
        txtemailid = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtemailid"
        ctrl.CssClass = "textbox"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlrevEmail() As System.Web.UI.WebControls.RegularExpressionValidator
        Dim ctrl As System.Web.UI.WebControls.RegularExpressionValidator = New System.Web.UI.WebControls.RegularExpressionValidator()
        revEmail = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "revEmail"
        ctrl.ControlToValidate = "txtemailid"
        ctrl.ValidationExpression = "^[A-Za-z0-9._%+-]+@[A-Za-z0-9.-]+\.[A-Za-z]{2,}$"
        ctrl.ErrorMessage = "Enter a valid email address"
        ctrl.ForeColor = System.Drawing.Color.Red
        ctrl.Display = System.Web.UI.WebControls.ValidatorDisplay.Dynamic
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control49() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Text = "Select", .Value = "Select"}
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control50() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Text = "Ughrani Mitra", .Value = "A1"}
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control51() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Text = "Ughrani Mitra Pro", .Value = "A2"}
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control52() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Text = "Ughrani Mitra Max", .Value = "A3"}
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control53() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Text = "Vepari Mitra", .Value = "B1"}
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control54() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Text = "Vepari Mitra Pro", .Value = "B2"}
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control55() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Text = "Vepari Mitra Max", .Value = "B3"}
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control56() As System.Web.UI.WebControls.ListItem
        Return New System.Web.UI.WebControls.ListItem() With {.Text = "Price List", .Value = "PL"}
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control48(__ctrl As System.Web.UI.WebControls.ListItemCollection)
        Dim item1 As System.Web.UI.WebControls.ListItem = __BuildControl__control49()
        __ctrl.Add(item1)
        Dim item2 As System.Web.UI.WebControls.ListItem = __BuildControl__control50()
        __ctrl.Add(item2)
        Dim item3 As System.Web.UI.WebControls.ListItem = __BuildControl__control51()
        __ctrl.Add(item3)
        Dim item4 As System.Web.UI.WebControls.ListItem = __BuildControl__control52()
        __ctrl.Add(item4)
        Dim item5 As System.Web.UI.WebControls.ListItem = __BuildControl__control53()
        __ctrl.Add(item5)
        Dim item6 As System.Web.UI.WebControls.ListItem = __BuildControl__control54()
        __ctrl.Add(item6)
        Dim item7 As System.Web.UI.WebControls.ListItem = __BuildControl__control55()
        __ctrl.Add(item7)
        Dim item8 As System.Web.UI.WebControls.ListItem = __BuildControl__control56()
        __ctrl.Add(item8)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldrpproduct() As System.Web.UI.WebControls.DropDownList
        Dim ctrl As System.Web.UI.WebControls.DropDownList = New System.Web.UI.WebControls.DropDownList()
        drpproduct = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "drpproduct"
        ctrl.CssClass = "dropdown"
        __BuildControl__control48(ctrl.Items)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllbllkey() As System.Web.UI.WebControls.Label
        Dim ctrl As System.Web.UI.WebControls.Label = New System.Web.UI.WebControls.Label()
        lbllkey = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbllkey"
        ctrl.Text = "License Key"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlspankey() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim ctrl As System.Web.UI.HtmlControls.HtmlGenericControl = New System.Web.UI.HtmlControls.HtmlGenericControl("span")
        spankey = ctrl
        ctrl.ID = "spankey"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "required")
        CType(ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl("*"))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtlicensekey() As System.Web.UI.WebControls.TextBox
        Dim ctrl As System.Web.UI.WebControls.TextBox = New System.Web.UI.WebControls.TextBox()
        txtlicensekey = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtlicensekey"
        ctrl.CssClass = "textbox"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblusername() As System.Web.UI.WebControls.Label
        Dim ctrl As System.Web.UI.WebControls.Label = New System.Web.UI.WebControls.Label()
        lblusername = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblusername"
        ctrl.Text = "User Name"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtuserName() As System.Web.UI.WebControls.TextBox
        Dim ctrl As System.Web.UI.WebControls.TextBox = New System.Web.UI.WebControls.TextBox()
        txtuserName = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtuserName"
        ctrl.CssClass = "textbox"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabel1() As System.Web.UI.WebControls.Label
        Dim ctrl As System.Web.UI.WebControls.Label = New System.Web.UI.WebControls.Label()
        Label1 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Label1"
        ctrl.Text = "Password"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtpassword() As System.Web.UI.WebControls.TextBox
        Dim ctrl As System.Web.UI.WebControls.TextBox = New System.Web.UI.WebControls.TextBox()
        txtpassword = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtpassword"
        ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.Password
        ctrl.CssClass = "textbox"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "new-password")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblconfirmpassword() As System.Web.UI.WebControls.Label
        Dim ctrl As System.Web.UI.WebControls.Label = New System.Web.UI.WebControls.Label()
        lblconfirmpassword = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblconfirmpassword"
        ctrl.Text = "Confirm Password"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtconfirmpassword() As System.Web.UI.WebControls.TextBox
        Dim ctrl As System.Web.UI.WebControls.TextBox = New System.Web.UI.WebControls.TextBox()
        txtconfirmpassword = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtconfirmpassword"
        ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.Password
        ctrl.CssClass = "textbox"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "new-password")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnsave() As System.Web.UI.WebControls.Button
        Dim ctrl As System.Web.UI.WebControls.Button = New System.Web.UI.WebControls.Button()
        btnsave = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnsave"
        ctrl.Text = "Save"
        ctrl.CssClass = "save-btn"
        RemoveHandler ctrl.Click, AddressOf MyBase.btnsave_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnsave_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnclose() As System.Web.UI.WebControls.Button
        Dim ctrl As System.Web.UI.WebControls.Button = New System.Web.UI.WebControls.Button()
        btnclose = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnclose"
        ctrl.Text = "Close"
        ctrl.CssClass = "close-btn"
        RemoveHandler ctrl.Click, AddressOf MyBase.btnclose_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnclose_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdnenteredkey() As System.Web.UI.WebControls.HiddenField
        Dim ctrl As System.Web.UI.WebControls.HiddenField = New System.Web.UI.WebControls.HiddenField()
        hdnenteredkey = ctrl
        ctrl.ID = "hdnenteredkey"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlform1() As System.Web.UI.HtmlControls.HtmlForm
        Dim form As System.Web.UI.HtmlControls.HtmlForm = New System.Web.UI.HtmlControls.HtmlForm()
        form1 = form
        form.ID = "form1"
        Dim ctlDrplicense As System.Web.UI.WebControls.DropDownList = __BuildControlDrplicense()
        CType(form, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlDrplicense)
        Dim container As System.Web.UI.HtmlControls.HtmlForm = form
        Dim ctlTxtfolder As System.Web.UI.WebControls.TextBox = __BuildControltxtfolder()
        CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlTxtfolder)
        Dim ctlLblCustomerID As System.Web.UI.WebControls.Label = __BuildControllblCustomerID()
        CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlLblCustomerID)
        Dim ctlTxtcustid As System.Web.UI.WebControls.TextBox = __BuildControltxtcustid()
        CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlTxtcustid)
        Dim ctlTxtname As System.Web.UI.WebControls.TextBox = __BuildControltxtname()
        CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlTxtname)
        Dim ctlTxtcity As System.Web.UI.WebControls.TextBox = __BuildControltxtcity()
        CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlTxtcity)
        Dim ctlDrpstate As System.Web.UI.WebControls.DropDownList = __BuildControldrpstate()
        CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlDrpstate)
        Dim ctlTxtmobileno As System.Web.UI.WebControls.TextBox = __BuildControltxtmobileno()
        CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlTxtmobileno)
        Dim ctlTxtemailid As System.Web.UI.WebControls.TextBox = __BuildControltxtemailid()
        CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlTxtemailid)
        Dim ctlRevEmail As System.Web.UI.WebControls.RegularExpressionValidator = __BuildControlrevEmail()
        CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlRevEmail)
        Dim ctlDrpproduct As System.Web.UI.WebControls.DropDownList = __BuildControldrpproduct()
        CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlDrpproduct)
        Dim ctlLbllkey As System.Web.UI.WebControls.Label = __BuildControllbllkey()
        CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlLbllkey)
        Dim ctlSpankey As System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControlspankey()
        CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlSpankey)
        Dim ctlTxtlicensekey As System.Web.UI.WebControls.TextBox = __BuildControltxtlicensekey()
        CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlTxtlicensekey)
        Dim ctlLblusername As System.Web.UI.WebControls.Label = __BuildControllblusername()
        CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlLblusername)
        Dim ctlTxtuserName As System.Web.UI.WebControls.TextBox = __BuildControltxtuserName()
        CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlTxtuserName)
        Dim ctlLabel1 As System.Web.UI.WebControls.Label = __BuildControlLabel1()
        CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlLabel1)
        Dim ctlTxtpassword As System.Web.UI.WebControls.TextBox = __BuildControltxtpassword()
        CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlTxtpassword)
        Dim ctlLblconfirmpassword As System.Web.UI.WebControls.Label = __BuildControllblconfirmpassword()
        CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlLblconfirmpassword)
        Dim ctlTxtconfirmpassword As System.Web.UI.WebControls.TextBox = __BuildControltxtconfirmpassword()
        CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlTxtconfirmpassword)
        Dim ctlBtnsave As System.Web.UI.WebControls.Button = __BuildControlbtnsave()
        CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlBtnsave)
        Dim ctlBtnclose As System.Web.UI.WebControls.Button = __BuildControlbtnclose()
        CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlBtnclose)
        Dim ctlHdnenteredkey As System.Web.UI.WebControls.HiddenField = __BuildControlhdnenteredkey()
        CType(container, System.Web.UI.IParserAccessor).AddParsedSubObject(ctlHdnenteredkey)
        form.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf __Renderform1))
        Return form
    End Function

    Private Sub __Renderform1(__w As System.Web.UI.HtmlTextWriter, parameterContainer As System.Web.UI.Control)
        MyBase.WriteUTF8ResourceString(__w, 719876, 307, True)
        parameterContainer.Controls(0).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 720183, 388, True)
        parameterContainer.Controls(1).RenderControl(__w)
        __w.Write(vbLf & "                    </td>" & vbLf & "                </tr>" & vbLf & vbLf & "                <tr>" & vbLf & "                    <td class=""label"">" & vbLf & "                        ")
        parameterContainer.Controls(2).RenderControl(__w)
        __w.Write(" <span class=""required"">*</span>" & vbLf & "                    </td>" & vbLf & "                    <td>" & vbLf & "                        ")
        parameterContainer.Controls(3).RenderControl(__w)
        __w.Write(vbLf & vbLf & "                    </td>" & vbLf & "                </tr>" & vbLf & vbLf & "                <tr>" & vbLf & "                    <td class=""label"">Name<span class=""required"">*</span></td>" & vbLf & "                    <td>" & vbLf & "                        ")
        parameterContainer.Controls(4).RenderControl(__w)
        __w.Write(vbLf & "                    </td>" & vbLf & "                </tr>" & vbLf & "                " & vbLf & "                <tr>" & vbLf & "                    <td class=""label"">City<span class=""required"">*</span></td>" & vbLf & "                    <td>" & vbLf & "                        ")
        parameterContainer.Controls(5).RenderControl(__w)
        __w.Write(vbLf & "                    </td>" & vbLf & "                </tr>" & vbLf & "                " & vbLf & "                <tr>" & vbLf & "                    <td class=""label"">State<span class=""required"">*</span></td>" & vbLf & "                    <td>" & vbLf & "                      ")
        parameterContainer.Controls(6).RenderControl(__w)
        __w.Write(vbLf & "                    </td>" & vbLf & "                </tr>" & vbLf & "                <tr>" & vbLf & "                    <td class=""label"">Mobile No.<span class=""required"">*</span></td>" & vbLf & "                    <td>" & vbLf & "                        ")
        parameterContainer.Controls(7).RenderControl(__w)
        __w.Write(vbLf & "                        " & vbLf & "                    </td>" & vbLf & "                </tr>" & vbLf & vbLf & "                <tr>" & vbLf & "                    <td class=""label"">Email ID</td>" & vbLf & "                    <td>" & vbLf & "                        ")
        parameterContainer.Controls(8).RenderControl(__w)
        __w.Write(vbLf & "                        ")
        parameterContainer.Controls(9).RenderControl(__w)
        __w.Write(vbLf & "                    </td>" & vbLf & "                </tr>" & vbLf & vbLf & "                <tr>" & vbLf & "                    <td class=""label"">Product Type <span class=""required"">*</span></td>" & vbLf & "                    <td>" & vbLf & "                        ")
        parameterContainer.Controls(10).RenderControl(__w)
        __w.Write(vbLf & "                    </td>" & vbLf & "                </tr>" & vbLf & vbLf & "                <tr>" & vbLf & "                    <td class=""label"">" & vbLf & "                        ")
        parameterContainer.Controls(11).RenderControl(__w)
        parameterContainer.Controls(12).RenderControl(__w)
        __w.Write(vbLf & "                    </td>" & vbLf & "                    <td>" & vbLf & "                        ")
        parameterContainer.Controls(13).RenderControl(__w)
        __w.Write(vbLf & "                    </td>" & vbLf & "                </tr>" & vbLf & "                <tr>" & vbLf & "                    <td class=""label"">" & vbLf & "                        ")
        parameterContainer.Controls(14).RenderControl(__w)
        __w.Write("<span class=""required"">*</span>" & vbLf & "                    </td>" & vbLf & "                    <td>" & vbLf & "                        ")
        parameterContainer.Controls(15).RenderControl(__w)
        __w.Write(vbLf & "                    </td>" & vbLf & "                </tr>" & vbLf & "                <tr>" & vbLf & "                    <td class=""label"">" & vbLf & "                        ")
        parameterContainer.Controls(16).RenderControl(__w)
        __w.Write("<span class=""required"">*</span>" & vbLf & "                    </td>" & vbLf & "                    <td>" & vbLf & "                        ")
        parameterContainer.Controls(17).RenderControl(__w)
        __w.Write(vbLf & "                    </td>" & vbLf & "                </tr>" & vbLf & "                <tr>" & vbLf & "                    <td class=""label"">" & vbLf & "                        ")
        parameterContainer.Controls(18).RenderControl(__w)
        __w.Write("<span class=""required"">*</span>" & vbLf & "                    </td>" & vbLf & "                    <td>" & vbLf & "                        ")
        parameterContainer.Controls(19).RenderControl(__w)
        __w.Write(vbLf & "                    </td>" & vbLf & "                </tr>" & vbLf & "                <tr>" & vbLf & "                    <td  style=""text-align: center; padding-top: 20px;"">" & vbLf & "                        ")
        parameterContainer.Controls(20).RenderControl(__w)
        __w.Write(vbLf & "                    </td>" & vbLf & "                                         <td colspan=""2"" style=""text-align: center; padding-top: 20px;"">" & vbLf & "                         ")
        parameterContainer.Controls(21).RenderControl(__w)
        __w.Write(vbLf & "                     </td>" & vbLf & "                </tr>" & vbLf & "            </table>" & vbLf & "            " & vbLf & "            ")
        parameterContainer.Controls(22).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 720571, 430, True)
        __w.Write(hdnenteredkey.ClientID)
        __w.Write("', '")
        __w.Write(btnsave.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 721001, 260, True)
        __w.Write(hdnenteredkey.ClientID)
        __w.Write("', '")
        __w.Write(btnsave.ClientID)
        __w.Write("')"">Ok</button>" & vbLf & "                    <button type=""button"" class=""close-btn"" onclick=""closeKeyPopup()"">Cancel</button>" & vbLf & "                </div>" & vbLf & "            </div>" & vbLf & "        </div>" & vbLf & "    ")
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(__ctrl As newuser_aspx)
        Me.InitializeCulture()
        CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbLf & vbLf & "<!DOCTYPE html>" & vbLf & vbLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbLf))
        Dim page As newuser_aspx = __ctrl
        Dim head As System.Web.UI.HtmlControls.HtmlHead = __BuildControl__control2()
        CType(page, System.Web.UI.IParserAccessor).AddParsedSubObject(head)
        CType(page, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbLf & "<body>" & vbLf & "    "))
        Dim form As System.Web.UI.HtmlControls.HtmlForm = __BuildControlform1()
        CType(page, System.Web.UI.IParserAccessor).AddParsedSubObject(form)
        CType(page, System.Web.UI.IParserAccessor).AddParsedSubObject(New System.Web.UI.LiteralControl(vbLf & "</body>" & vbLf & "</html>" & vbLf))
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
        Return 812559645
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
