' Builds the whole server-side control tree of the site's master page: the head with its styles
' and viewport script pieces, and one server form holding the header, the navigation menus, the
' year-selection popup and the two content placeholders. FrameworkInitialize points the base class
' at a shared string resource and then calls __BuildControlTree, which calls the head and form
' builders; each of those calls one small builder per control and appends the results in markup
' order with AddParsedSubObject. Every builder stores its control in the matching field before
' returning, so code in the base class can reach the controls by field. Static markup between
' controls is either an inline LiteralControl or a slice of the string resource.
Imports CRMREPORT
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace Global.ASP

Public Partial Class sitemasterpage_master
    Inherits CRMREPORT.MasterPage

    ''' <summary>
    ''' Shared across every instance of this class in the application domain. It is set once, so the
    ''' string resource is read only by the first constructor call.
    ''' </summary>
    Private Shared __initialized As Boolean
    ''' <summary>
    ''' Holds the string resource read by the first constructor call. FrameworkInitialize hands it
    ''' to SetStringResourcePointer, and every CreateResourceBasedLiteralControl call reads from it,
    ''' so it must be filled before any control tree is built.
    ''' </summary>
    Private Shared __stringResource As Object

    ''' <summary>
    ''' Sets the virtual path, loads the shared string resource on first use, and registers the two
    ''' placeholder names that content pages can fill. The path is set before ReadStringResource is
    ''' called, and the resource is read before FrameworkInitialize runs, so the builders always
    ''' find it loaded.
    ''' </summary>
    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/SiteMasterPage.Master"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            __initialized = True
        End If
        ' The names are registered in lower case. Content pages supply templates for them through
        ' the base class's ContentTemplates, which the placeholder builders read later.
        MyBase.ContentPlaceHolders.Add("head")
        MyBase.ContentPlaceHolders.Add("contentplaceholder1")
    End Sub

    ''' <summary>
    ''' Creates the charset meta tag for the head.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As HtmlMeta
        Dim ctrl As New HtmlMeta()
        ' HtmlMeta has no charset property, so the attribute is written through IAttributeAccessor
        ' and renders verbatim on the tag.
        CType(ctrl, IAttributeAccessor).SetAttribute("charset", "utf-8")
        Return ctrl
    End Function

    ''' <summary>
    ''' Creates the server-side title element, so the page's Title can be set from code; it starts
    ''' with no text.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As HtmlTitle
        Return New HtmlTitle()
    End Function

    ''' <summary>
    ''' Creates the "head" placeholder and fills it with the content page's template when one was
    ''' supplied. If there is no template the placeholder stays empty, because no default content is
    ''' added here.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhead() As ContentPlaceHolder
        Dim ctrl As New ContentPlaceHolder()
        Me.head = ctrl
        ctrl.ID = "head"
        ' ContentTemplates is Nothing when no content page supplies templates. The check avoids
        ' indexing a null collection, and it leaves the template field Nothing.
        If MyBase.ContentTemplates IsNot Nothing Then
            Me.__Template_head = CType(MyBase.ContentTemplates("head"), ITemplate)
        End If
        ' A missing "head" key also leaves the field Nothing, so instantiation is skipped in
        ' either case. Otherwise the content page's controls are created as children of this
        ' placeholder.
        If Me.__Template_head IsNot Nothing Then
            MyBase.InstantiateInContentPlaceHolder(ctrl, Me.__Template_head)
        End If
        Return ctrl
    End Function

    ''' <summary>
    ''' Creates the stylesheet link for the Bootstrap stylesheet. The next two builders repeat this
    ''' pattern for the popup styles and the theme styles; only the Href differs.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As HtmlLink
        Dim ctrl As New HtmlLink() With {.Href = "bootstrap.min.css"}
        ' HtmlLink has no Rel property, so rel="stylesheet" is set as a raw attribute; without it
        ' the browser would not apply the file as CSS.
        CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As HtmlLink
        Dim ctrl As New HtmlLink() With {.Href = "POPUP.CSS"}
        CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As HtmlLink
        Dim ctrl As New HtmlLink() With {.Href = "nl-theme.css"}
        CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        Return ctrl
    End Function

    ''' <summary>
    ''' Creates the viewport meta tag, which makes mobile browsers lay the page out at the device
    ''' width with no initial zoom.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As HtmlMeta
        Return New HtmlMeta() With {.Name = "viewport", .Content = "width=device-width, initial-scale=1"}
    End Function

    ''' <summary>
    ''' Creates the mobile stylesheet link. The "?v=" query gives a new URL whenever its number
    ''' changes, so a browser cannot reuse a cached copy of the old file.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As HtmlLink
        Dim ctrl As New HtmlLink() With {.Href = "mobile.css?v=5"}
        CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        Return ctrl
    End Function

    ''' <summary>
    ''' Assembles the head in document order: charset, title, "head" placeholder, Bootstrap and
    ''' popup links, theme link, a resource slice, viewport meta and mobile link. Order matters for
    ''' CSS, because later stylesheets override earlier rules of equal specificity, so the theme
    ''' sheet wins over Bootstrap and the popup styles.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control2() As HtmlHead
        Dim headCtrl As New HtmlHead("head")
        Dim charsetMeta As HtmlMeta = Me.__BuildControl__control3()
        ' AddParsedSubObject appends children in call order, and that order is the render order of
        ' the head's contents.
        CType(headCtrl, IParserAccessor).AddParsedSubObject(charsetMeta)
        Dim titleCtrl As HtmlTitle = Me.__BuildControl__control4()
        CType(headCtrl, IParserAccessor).AddParsedSubObject(titleCtrl)
        Dim headPlaceHolder As ContentPlaceHolder = Me.__BuildControlhead()
        CType(headCtrl, IParserAccessor).AddParsedSubObject(headPlaceHolder)
        ' The HTML comments inside these literals are sent to the browser as plain markup; the
        ' server does not act on them.
        CType(headCtrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "    <!-- Bootstrap CSS -->" & vbLf & "    "))
        Dim bootstrapLink As HtmlLink = Me.__BuildControl__control5()
        CType(headCtrl, IParserAccessor).AddParsedSubObject(bootstrapLink)
        Dim popupLink As HtmlLink = Me.__BuildControl__control6()
        CType(headCtrl, IParserAccessor).AddParsedSubObject(popupLink)
        CType(headCtrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "    <!-- NewLedger's toolbar / filter look for every page (style only, scoped to .nl-theme) -->" & vbLf & "    "))
        Dim themeLink As HtmlLink = Me.__BuildControl__control7()
        CType(headCtrl, IParserAccessor).AddParsedSubObject(themeLink)
        ' Static head markup is taken from the shared string resource instead of being stored
        ' inline. This depends on SetStringResourcePointer having run in FrameworkInitialize
        ' first.
        CType(headCtrl, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(721261, 20656, False))
        Dim viewportMeta As HtmlMeta = Me.__BuildControl__control8()
        CType(headCtrl, IParserAccessor).AddParsedSubObject(viewportMeta)
        ' This text and the literal at 108 are pieces of JavaScript string concatenation. The
        ' viewport meta and mobile link therefore render inside a quoted script string, and the
        ' script block closes in the literal at 108.
        CType(headCtrl, IParserAccessor).AddParsedSubObject(New LiteralControl("' +" & vbLf & "                           '"))
        Dim mobileLink As HtmlLink = Me.__BuildControl__control9()
        CType(headCtrl, IParserAccessor).AddParsedSubObject(mobileLink)
        ' Inside a script string, "<\/script>" is written with an escaped slash so that the HTML
        ' parser does not end the enclosing script element at that point. The closing brace and
        ' </script> that follow end the block.
        CType(headCtrl, IParserAccessor).AddParsedSubObject(New LiteralControl("' +" & vbLf & "                           '<script src=""mobile.js?v=6""><\/script>');" & vbLf & "        }" & vbLf & "    </script>" & vbLf))
        Return headCtrl
    End Function

    ''' <summary>
    ''' Creates an empty label for a path value. Its text comes only from whatever is assigned
    ''' before render. The labels built next for FULPPATHWITHYEAR, yearno, cmpno, dbname and ptype
    ''' follow the same pattern.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControllblpath() As Label
        Dim ctrl As New Label()
        Me.lblpath = ctrl
        ' The page's StyleSheetTheme skin is applied before any property is set here, so explicit
        ' values such as ID or Text override the skin. Calling it after the assignments would let
        ' the skin overwrite them.
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "lblpath"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlFULPPATHWITHYEAR() As Label
        Dim ctrl As New Label()
        Me.FULPPATHWITHYEAR = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "FULPPATHWITHYEAR"
        Return ctrl
    End Function

    ''' <summary>
    ''' The only label in this group that starts with fixed text; it renders "TEST" unless its Text
    ''' is replaced before render.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlTESTLABLE() As Label
        Dim ctrl As New Label()
        Me.TESTLABLE = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "TESTLABLE"
        ctrl.Text = "TEST"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblyearno() As Label
        Dim ctrl As New Label()
        Me.lblyearno = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "lblyearno"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblcmpno() As Label
        Dim ctrl As New Label()
        Me.lblcmpno = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "lblcmpno"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllbldbname() As Label
        Dim ctrl As New Label()
        Me.lbldbname = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "lbldbname"
        Return ctrl
    End Function

    ''' <summary>
    ''' Text is set to the empty string explicitly, so the label renders no text by default, even if
    ''' a skin supplies some.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControllblptype() As Label
        Dim ctrl As New Label()
        Me.lblptype = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "lblptype"
        ctrl.Text = ""
        Return ctrl
    End Function

    ''' <summary>
    ''' Creates the header logo image from an application-root path. The size is fixed at 180 by 130
    ''' pixels and is rendered as width and height on the img tag, whatever the file's real size.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlimgLogo() As Image
        Dim ctrl As New Image()
        Me.imgLogo = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "imgLogo"
        ctrl.ImageUrl = "~/images/evbetorlogo.png"
        ctrl.Width = New Unit(180.0R, UnitType.Pixel)
        ctrl.Height = New Unit(130.0R, UnitType.Pixel)
        Return ctrl
    End Function

    ''' <summary>
    ''' Creates the company name as a LinkButton, so clicking it posts back and runs the base
    ''' class's lblCompanyName_Click. It renders "Your Company" until its Text is replaced.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControllblCompanyName() As LinkButton
        Dim ctrl As New LinkButton()
        Me.lblCompanyName = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "lblCompanyName"
        ctrl.Text = "Your Company"
        ' Removing the handler before adding it means the handler is never attached twice to the
        ' same control, so a click runs lblCompanyName_Click exactly once. Every later
        ' RemoveHandler/AddHandler pair in this file relies on the same guard.
        RemoveHandler ctrl.Click, AddressOf MyBase.lblCompanyName_Click
        AddHandler ctrl.Click, AddressOf MyBase.lblCompanyName_Click
        Return ctrl
    End Function

    ''' <summary>
    ''' Creates the label beside the company name that shows the PC's IPv4 address, as its tooltip
    ''' says. The inline style sets its spacing, size and grey colour.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControllblPcIp() As Label
        Dim ctrl As New Label()
        Me.lblPcIp = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "lblPcIp"
        ctrl.ToolTip = "IPv4 address of this PC"
        ' The style string is set as a raw attribute, so it applies on top of any skin that was
        ' applied just above.
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "margin-left: 12px; font-size: 13px; color: #555;")
        Return ctrl
    End Function

    ''' <summary>
    ''' Hidden field for the full path. Its value goes to the browser and comes back on each
    ''' postback, so it survives round trips without view state on a visible control.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhdffullpath() As HiddenField
        Dim ctrl As New HiddenField()
        Me.hdffullpath = ctrl
        ctrl.ID = "hdffullpath"
        Return ctrl
    End Function

    ''' <summary>
    ''' Creates the "Year" link in the header; clicking it posts back and runs the base class's
    ''' lnkyear_Click.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControllnkyear() As LinkButton
        Dim ctrl As New LinkButton()
        Me.lnkyear = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "lnkyear"
        ctrl.Text = "Year"
        RemoveHandler ctrl.Click, AddressOf MyBase.lnkyear_Click
        AddHandler ctrl.Click, AddressOf MyBase.lnkyear_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblUserName() As Label
        Dim ctrl As New Label()
        Me.lblUserName = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "lblUserName"
        ctrl.Text = "Admin"
        Return ctrl
    End Function

    ''' <summary>
    ''' Creates the "About Us" entry in the user drop-down menu. It never posts back to the server.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnSettings() As LinkButton
        Dim ctrl As New LinkButton()
        Me.btnSettings = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "btnSettings"
        ctrl.CssClass = "dropdown-link"
        ' The client script calls openAboutPopup and then returns false. Returning false cancels
        ' the LinkButton's postback, which is why no server Click handler is attached.
        ctrl.OnClientClick = "openAboutPopup(); return false;"
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "            About Us" & vbLf & "        "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Creates the Logout entry in the user drop-down; its click posts back and runs the base
    ''' class's btnLogout_Click. Both CSS classes are rendered, so the link gets the shared
    ''' drop-down styling plus its own logout styling.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnLogout() As LinkButton
        Dim ctrl As New LinkButton()
        Me.btnLogout = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "btnLogout"
        ctrl.CssClass = "dropdown-link logout-link"
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "            Logout" & vbLf & "        "))
        RemoveHandler ctrl.Click, AddressOf MyBase.btnLogout_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnLogout_Click
        Return ctrl
    End Function

    ''' <summary>
    ''' Creates the Dashboard item of the top menu. Like the other top-level items, it is white and
    ''' bold, with its caption added as a literal child.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControladasboard() As HyperLink
        Dim ctrl As New HyperLink()
        Me.adasboard = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ForeColor = System.Drawing.Color.White
        ctrl.Font.Bold = True
        ' There is no "~/", so this URL is used as a relative path rather than being resolved from
        ' the application root. The "~/" URLs on the other menu items are always resolved against
        ' the application root.
        ctrl.NavigateUrl = "Dashboard.aspx"
        ctrl.ID = "adasboard"
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl("Dashboard"))
        Return ctrl
    End Function

    ''' <summary>
    ''' Creates the Receivable menu item. The builders for Payable, Acc. Ledger, Group Ledger, Vou.
    ''' Cheking and Collection that follow differ only in ID, caption and target page.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhyreceivable() As HyperLink
        Dim ctrl As New HyperLink()
        Me.hyreceivable = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ForeColor = System.Drawing.Color.White
        ctrl.Font.Bold = True
        ctrl.NavigateUrl = "~/RECEIVABLE.aspx"
        ctrl.ID = "hyreceivable"
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl("Receivable"))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhyPayable() As HyperLink
        Dim ctrl As New HyperLink()
        Me.hyPayable = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ForeColor = System.Drawing.Color.White
        ctrl.Font.Bold = True
        ctrl.NavigateUrl = "~/Payable.aspx"
        ctrl.ID = "hyPayable"
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl("Payable"))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhypnewledger() As HyperLink
        Dim ctrl As New HyperLink()
        Me.hypnewledger = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ForeColor = System.Drawing.Color.White
        ctrl.Font.Bold = True
        ctrl.NavigateUrl = "~/NewLedger.aspx"
        ctrl.ID = "hypnewledger"
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl("Acc. Ledger"))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhypgroupledger() As HyperLink
        Dim ctrl As New HyperLink()
        Me.hypgroupledger = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ForeColor = System.Drawing.Color.White
        ctrl.Font.Bold = True
        ctrl.NavigateUrl = "~/GroupLedger.aspx"
        ctrl.ID = "hypgroupledger"
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl("Group Ledger"))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhycheckintegrity() As HyperLink
        Dim ctrl As New HyperLink()
        Me.hycheckintegrity = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ForeColor = System.Drawing.Color.White
        ctrl.Font.Bold = True
        ctrl.NavigateUrl = "~/integrity.aspx"
        ctrl.ID = "hycheckintegrity"
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl("Vou. Cheking"))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhypcollection() As HyperLink
        Dim ctrl As New HyperLink()
        Me.hypcollection = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ForeColor = System.Drawing.Color.White
        ctrl.Font.Bold = True
        ctrl.NavigateUrl = "~/collection.aspx"
        ctrl.ID = "hypcollection"
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl("Collection"))
        Return ctrl
    End Function

    ''' <summary>
    ''' Creates the "Report ▼" heading of the report submenu. It has no NavigateUrl, so it renders
    ''' as an anchor without an href and opens no page itself.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhypanalysisreport() As HyperLink
        Dim ctrl As New HyperLink()
        Me.hypanalysisreport = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ForeColor = System.Drawing.Color.White
        ctrl.Font.Bold = True
        ctrl.ID = "hypanalysisreport"
        ' The caption is a literal child, so it includes the trailing newline and indentation from
        ' the markup.
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl("Report ▼" & vbLf & "                                                    "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Creates the first link inside the report submenu. The submenu links that follow, from Stock
    ''' Report through Sales Bill, share this pattern: Text set as a property, black so they stand
    ''' out against the submenu, and a "~/" target page.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhypOutstandingAnalysis() As HyperLink
        Dim ctrl As New HyperLink()
        Me.hypOutstandingAnalysis = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.NavigateUrl = "~/NewOutstandingAnalysis.aspx"
        ctrl.Text = "Outstanding Analysis"
        ' Black here, while the top-level items are white. This gives the two menu levels their
        ' different colours.
        ctrl.ForeColor = System.Drawing.Color.Black
        ctrl.ID = "hypOutstandingAnalysis"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhypStock() As HyperLink
        Dim ctrl As New HyperLink()
        Me.hypStock = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.NavigateUrl = "~/Stock.aspx"
        ctrl.Text = "Stock Report"
        ctrl.ForeColor = System.Drawing.Color.Black
        ctrl.ID = "hypStock"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhypinavtivparty() As HyperLink
        Dim ctrl As New HyperLink()
        Me.hypinavtivparty = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.NavigateUrl = "~/Inactiveparty.aspx"
        ctrl.Text = "In Active Party"
        ctrl.ForeColor = System.Drawing.Color.Black
        ctrl.ID = "hypinavtivparty"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhypprevious() As HyperLink
        Dim ctrl As New HyperLink()
        Me.hypprevious = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.NavigateUrl = "~/Previousyearamount.aspx"
        ctrl.Text = "Previous Year Amount"
        ctrl.ForeColor = System.Drawing.Color.Black
        ctrl.ID = "hypprevious"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlHYPACCOUNT() As HyperLink
        Dim ctrl As New HyperLink()
        Me.HYPACCOUNT = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.NavigateUrl = "~/AccountAnalysis.aspx"
        ctrl.Text = "Account Analysis"
        ctrl.ForeColor = System.Drawing.Color.Black
        ctrl.ID = "HYPACCOUNT"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlHypclamount() As HyperLink
        Dim ctrl As New HyperLink()
        Me.Hypclamount = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.NavigateUrl = "~/CLASSFICATIONWISEOPENING.aspx"
        ctrl.Text = "Product Opening Rate"
        ctrl.ForeColor = System.Drawing.Color.Black
        ctrl.ID = "Hypclamount"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhypproductgp() As HyperLink
        Dim ctrl As New HyperLink()
        Me.hypproductgp = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.NavigateUrl = "~/Productgpreport.aspx"
        ctrl.Text = "Product GP Report"
        ctrl.ForeColor = System.Drawing.Color.Black
        ctrl.ID = "hypproductgp"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhypproductanalysis() As HyperLink
        Dim ctrl As New HyperLink()
        Me.hypproductanalysis = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.NavigateUrl = "~/ProductAnalysis.aspx"
        ctrl.Text = "Product Analysis"
        ctrl.ForeColor = System.Drawing.Color.Black
        ctrl.ID = "hypproductanalysis"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhypnonmoving() As HyperLink
        Dim ctrl As New HyperLink()
        Me.hypnonmoving = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.NavigateUrl = "~/Nonmovingproduct.aspx"
        ctrl.Text = "Non Moving Product"
        ctrl.ForeColor = System.Drawing.Color.Black
        ctrl.ID = "hypnonmoving"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhypbuyingpattern() As HyperLink
        Dim ctrl As New HyperLink()
        Me.hypbuyingpattern = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.NavigateUrl = "~/PartyBuyingPattern.aspx"
        ctrl.Text = "Party Buying Pattern"
        ctrl.ForeColor = System.Drawing.Color.Black
        ctrl.ID = "hypbuyingpattern"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhypperformance() As HyperLink
        Dim ctrl As New HyperLink()
        Me.hypperformance = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.NavigateUrl = "~/RefPartyPerformance.aspx"
        ctrl.Text = "Ref Party / Salesman Performance"
        ctrl.ForeColor = System.Drawing.Color.Black
        ctrl.ID = "hypperformance"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhypcallreport() As HyperLink
        Dim ctrl As New HyperLink()
        Me.hypcallreport = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.NavigateUrl = "~/callreport.aspx"
        ctrl.Text = "Call Report"
        ctrl.ForeColor = System.Drawing.Color.Black
        ctrl.ID = "hypcallreport"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhypsalesbill() As HyperLink
        Dim ctrl As New HyperLink()
        Me.hypsalesbill = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.NavigateUrl = "~/salesinvoice.aspx"
        ctrl.Text = "Sales Bill"
        ctrl.ForeColor = System.Drawing.Color.Black
        ctrl.ID = "hypsalesbill"
        Return ctrl
    End Function

    ''' <summary>
    ''' Creates the "Insights ▼" heading, which is styled like the other top-level headings and has
    ''' no target of its own.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhypinsights() As HyperLink
        Dim ctrl As New HyperLink()
        Me.hypinsights = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ForeColor = System.Drawing.Color.White
        ctrl.Font.Bold = True
        ctrl.ID = "hypinsights"
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl("Insights ▼" & vbLf & "                                                    "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Creates the first entry of the Insights submenu. The following builders through Daily MIS
    ''' set only the caption, colour and ID.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhypinspayment() As HyperLink
        Dim ctrl As New HyperLink()
        Me.hypinspayment = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.Text = "Payment Behaviour"
        ctrl.ForeColor = System.Drawing.Color.Black
        ctrl.ID = "hypinspayment"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhypinsefficiency() As HyperLink
        Dim ctrl As New HyperLink()
        Me.hypinsefficiency = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.Text = "Collection Efficiency"
        ctrl.ForeColor = System.Drawing.Color.Black
        ctrl.ID = "hypinsefficiency"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhypinsrisk() As HyperLink
        Dim ctrl As New HyperLink()
        Me.hypinsrisk = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.Text = "Credit Risk Alert"
        ctrl.ForeColor = System.Drawing.Color.Black
        ctrl.ID = "hypinsrisk"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhypinsgrowth() As HyperLink
        Dim ctrl As New HyperLink()
        Me.hypinsgrowth = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.Text = "Party Growth"
        ctrl.ForeColor = System.Drawing.Color.Black
        ctrl.ID = "hypinsgrowth"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhypinscrosssell() As HyperLink
        Dim ctrl As New HyperLink()
        Me.hypinscrosssell = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.Text = "Cross Sell / Missing Products"
        ctrl.ForeColor = System.Drawing.Color.Black
        ctrl.ID = "hypinscrosssell"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhypinsabc() As HyperLink
        Dim ctrl As New HyperLink()
        Me.hypinsabc = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.Text = "ABC Analysis"
        ctrl.ForeColor = System.Drawing.Color.Black
        ctrl.ID = "hypinsabc"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhypinsstock() As HyperLink
        Dim ctrl As New HyperLink()
        Me.hypinsstock = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.Text = "Stock Ageing & Reorder"
        ctrl.ForeColor = System.Drawing.Color.Black
        ctrl.ID = "hypinsstock"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhypinscalls() As HyperLink
        Dim ctrl As New HyperLink()
        Me.hypinscalls = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.Text = "Call to Collection"
        ctrl.ForeColor = System.Drawing.Color.Black
        ctrl.ID = "hypinscalls"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhypinsfollowup() As HyperLink
        Dim ctrl As New HyperLink()
        Me.hypinsfollowup = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.Text = "Follow Up Today"
        ctrl.ForeColor = System.Drawing.Color.Black
        ctrl.ID = "hypinsfollowup"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhypinsmis() As HyperLink
        Dim ctrl As New HyperLink()
        Me.hypinsmis = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.Text = "Daily MIS"
        ctrl.ForeColor = System.Drawing.Color.Black
        ctrl.ID = "hypinsmis"
        Return ctrl
    End Function

    ''' <summary>
    ''' Wraps the entire Insights menu item, with its heading and ten submenu links, in one
    ''' placeholder. The whole item can then be shown or hidden by a single Visible switch.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlphInsights() As PlaceHolder
        Dim ctrl As New PlaceHolder()
        Me.phInsights = ctrl
        ctrl.ID = "phInsights"
        ' A PlaceHolder that is not visible renders none of its children. The Insights menu is
        ' therefore absent from the HTML unless Visible is set to True before render.
        ctrl.Visible = False
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "                                                <li class=""menu-item"" style=""position: relative;"">" & vbLf & "                                                    "))
        Dim insightsLink As HyperLink = Me.__BuildControlhypinsights()
        CType(ctrl, IParserAccessor).AddParsedSubObject(insightsLink)
        ' The submenu markup is split into literals between the links. Each literal closes the
        ' previous <li> and opens the next, so adding or removing a link means editing the literal
        ' on each side of it.
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & vbLf & "                                                    <ul class=""submenu"">" & vbLf & "                                                        <li>"))
        Dim paymentLink As HyperLink = Me.__BuildControlhypinspayment()
        CType(ctrl, IParserAccessor).AddParsedSubObject(paymentLink)
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl("</li>" & vbLf & "                                                        <li>"))
        Dim efficiencyLink As HyperLink = Me.__BuildControlhypinsefficiency()
        CType(ctrl, IParserAccessor).AddParsedSubObject(efficiencyLink)
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl("</li>" & vbLf & "                                                        <li>"))
        Dim riskLink As HyperLink = Me.__BuildControlhypinsrisk()
        CType(ctrl, IParserAccessor).AddParsedSubObject(riskLink)
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl("</li>" & vbLf & "                                                        <li>"))
        Dim growthLink As HyperLink = Me.__BuildControlhypinsgrowth()
        CType(ctrl, IParserAccessor).AddParsedSubObject(growthLink)
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl("</li>" & vbLf & "                                                        <li>"))
        Dim crossSellLink As HyperLink = Me.__BuildControlhypinscrosssell()
        CType(ctrl, IParserAccessor).AddParsedSubObject(crossSellLink)
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl("</li>" & vbLf & "                                                        <li>"))
        Dim abcLink As HyperLink = Me.__BuildControlhypinsabc()
        CType(ctrl, IParserAccessor).AddParsedSubObject(abcLink)
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl("</li>" & vbLf & "                                                        <li>"))
        Dim stockLink As HyperLink = Me.__BuildControlhypinsstock()
        CType(ctrl, IParserAccessor).AddParsedSubObject(stockLink)
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl("</li>" & vbLf & "                                                        <li>"))
        Dim callsLink As HyperLink = Me.__BuildControlhypinscalls()
        CType(ctrl, IParserAccessor).AddParsedSubObject(callsLink)
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl("</li>" & vbLf & "                                                        <li>"))
        Dim followupLink As HyperLink = Me.__BuildControlhypinsfollowup()
        CType(ctrl, IParserAccessor).AddParsedSubObject(followupLink)
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl("</li>" & vbLf & "                                                        <li>"))
        Dim misLink As HyperLink = Me.__BuildControlhypinsmis()
        CType(ctrl, IParserAccessor).AddParsedSubObject(misLink)
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl("</li>" & vbLf & "                                                    </ul>" & vbLf & "                                                </li>" & vbLf & "                                                "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Creates the "Other ▼" heading of the second submenu. That submenu uses the class "submenu1",
    ''' not "submenu", so its styling is separate from the report and insights menus.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhypusermangment() As HyperLink
        Dim ctrl As New HyperLink()
        Me.hypusermangment = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ForeColor = System.Drawing.Color.White
        ctrl.Font.Bold = True
        ctrl.ID = "hypusermangment"
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "   Other ▼" & vbLf & "                                                    "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Creates the User Managment link in the "Other" submenu. The Reminder, template, Link
    ''' WhatsApp, Company Setup and Price List builders below follow the same pattern.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhypcreate() As HyperLink
        Dim ctrl As New HyperLink()
        Me.hypcreate = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.NavigateUrl = "~/USER.aspx"
        ctrl.Text = "User Managment"
        ctrl.ForeColor = System.Drawing.Color.Black
        ctrl.ID = "hypcreate"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhypreminder() As HyperLink
        Dim ctrl As New HyperLink()
        Me.hypreminder = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.NavigateUrl = "~/Reminder.aspx"
        ctrl.Text = "Reminder"
        ctrl.ForeColor = System.Drawing.Color.Black
        ctrl.ID = "hypreminder"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhypwtemplate() As HyperLink
        Dim ctrl As New HyperLink()
        Me.hypwtemplate = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.NavigateUrl = "~/wtemplate.aspx"
        ctrl.Text = "WHATSAPP TEMPLATE"
        ctrl.ForeColor = System.Drawing.Color.Black
        ctrl.ID = "hypwtemplate"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhyplinkwhatsapp() As HyperLink
        Dim ctrl As New HyperLink()
        Me.hyplinkwhatsapp = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.NavigateUrl = "~/LinkWhatsApp.aspx"
        ctrl.Text = "Link WhatsApp"
        ctrl.ForeColor = System.Drawing.Color.Black
        ctrl.ID = "hyplinkwhatsapp"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhypcmpsetup() As HyperLink
        Dim ctrl As New HyperLink()
        Me.hypcmpsetup = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.NavigateUrl = "~/companysetup.aspx"
        ctrl.Text = "Company Setup"
        ctrl.ForeColor = System.Drawing.Color.Black
        ctrl.ID = "hypcmpsetup"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhyppricelist() As HyperLink
        Dim ctrl As New HyperLink()
        Me.hyppricelist = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.NavigateUrl = "~/PriceList.aspx"
        ctrl.Text = "Price List"
        ctrl.ForeColor = System.Drawing.Color.Black
        ctrl.ID = "hyppricelist"
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the visible text of each year row. It holds two static slots and two data-bound
    ''' slots, and they render interleaved as static 0, bound 0, static 1, bound 1.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As DataBoundLiteralControl
        ' The constructor arguments are the static and data-bound slot counts. Static slot 0 is
        ' never set, so the text starts straight with the first date.
        Dim ctrl As New DataBoundLiteralControl(2, 2)
        ' Static slot 1 puts " - " between the two dates. The result is "start - end", each date
        ' in dd-MM-yyyy form.
        ctrl.SetStaticString(1, " - ")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control12
        Return ctrl
    End Function

    ''' <summary>
    ''' Fills the two date slots while the DataList binds an item. The Container variable is
    ''' assigned but not read; Eval is resolved against the data item currently being bound.
    ''' </summary>
    Public Sub __DataBind__control12(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim Container As DataListItem = CType(target.BindingContainer, DataListItem)
        ' The "{0:dd-MM-yyyy}" format gives day-month-year with a four-digit year and dash
        ' separators. Because the pattern uses dashes and not "/", the separator does not change
        ' with the current culture.
        target.SetDataBoundString(0, Convert.ToString(Me.Eval("field02", "{0:dd-MM-yyyy}"), Globalization.CultureInfo.CurrentCulture))
        target.SetDataBoundString(1, Convert.ToString(Me.Eval("field03", "{0:dd-MM-yyyy}"), Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Builds the per-row year button. Every DataList item gets its own instance with ID
    ''' "lnkyear1"; each item is a naming container, so the rendered client IDs still differ.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As LinkButton
        ' TemplateControl is set to the master page because the button is created inside an item
        ' template rather than by this class's own tree builders.
        Dim ctrl As New LinkButton() With {.TemplateControl = Me}
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "lnkyear1"
        ' Clicking the button bubbles this command to the DataList, which raises ItemCommand.
        ' DataList changes SelectedIndex and raises SelectedIndexChanged only for the command name
        ' "Select", so "SelectYear" does not fire SelectedIndexChanged.
        ctrl.CommandName = "SelectYear"
        ' The CSS class is only rendered as the class attribute. Any special Enter-key behaviour
        ' depends on page script that targets it.
        ctrl.CssClass = "no-enter"
        Dim yearText As DataBoundLiteralControl = Me.__BuildControl__control12()
        CType(ctrl, IParserAccessor).AddParsedSubObject(yearText)
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control11
        Return ctrl
    End Function

    ''' <summary>
    ''' Sets the button's CommandArgument while the row binds, so that ItemCommand receives the
    ''' selected year's key and its date range.
    ''' </summary>
    Public Sub __DataBinding__control11(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As LinkButton = CType(sender, LinkButton)
        Dim Container As DataListItem = CType(target.BindingContainer, DataListItem)
        ' The argument is field01, then "|", then the two formatted dates joined by " - ". For a
        ' row whose field01 is 3, it starts "3|" followed by the start date, " - " and the end
        ' date, so splitting on the first "|" separates the key from the range text.
        target.CommandArgument = Convert.ToString(String.Concat(New Object() {Me.Eval("field01"), "|", Me.Eval("field02", "{0:dd-MM-yyyy}"), " - ", Me.Eval("field03", "{0:dd-MM-yyyy}")}), Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' This is the item-template body and runs once for each DataList item. It wraps each year
    ''' button in a div with padding and a bottom border.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control10(ByVal __ctrl As Control)
        CType(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "                            <div style=""padding: 5px; border-bottom: 1px solid;"">" & vbLf & "                                "))
        Dim yearButton As LinkButton = Me.__BuildControl__control11()
        CType(__ctrl, IParserAccessor).AddParsedSubObject(yearButton)
        CType(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & vbLf & "                            </div>" & vbLf & "                        "))
    End Sub

    ''' <summary>
    ''' Creates the year list. Its items are produced from the template only when the list is
    ''' data-bound, so it renders no rows until a data source is bound.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControldlyear() As DataList
        Dim ctrl As New DataList()
        Me.dlyear = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ' CompiledTemplateBuilder calls __BuildControl__control10 with each new item as the
        ' container. Every row therefore gets fresh controls rather than sharing them.
        ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control10))
        ctrl.ID = "dlyear"
        ' SelectedIndexChanged and ItemCommand both go to base-class handlers. As noted at the
        ' command name, the year buttons raise only ItemCommand.
        RemoveHandler ctrl.SelectedIndexChanged, AddressOf MyBase.dlyear_SelectedIndexChanged
        AddHandler ctrl.SelectedIndexChanged, AddressOf MyBase.dlyear_SelectedIndexChanged
        RemoveHandler ctrl.ItemCommand, AddressOf MyBase.dlyear_ItemCommand
        AddHandler ctrl.ItemCommand, AddressOf MyBase.dlyear_ItemCommand
        Return ctrl
    End Function

    ''' <summary>
    ''' Creates the popup's close button. It has no server handler, because the modal extender uses
    ''' it as its cancel control and hides the popup on the client.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnClosePopupcy() As Button
        Dim ctrl As New Button()
        Me.btnClosePopupcy = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "btnClosePopupcy"
        ctrl.Text = "close"
        Return ctrl
    End Function

    ''' <summary>
    ''' Creates the "Update Balance" button in the year popup; clicking it posts back and runs the
    ''' base class's btnupdatebal_Click.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnupdatebal() As Button
        Dim ctrl As New Button()
        Me.btnupdatebal = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "btnupdatebal"
        ctrl.Text = "Update Balance"
        RemoveHandler ctrl.Click, AddressOf MyBase.btnupdatebal_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnupdatebal_Click
        Return ctrl
    End Function

    ''' <summary>
    ''' Creates the year-selection popup panel as a plain div holding the year list, the close
    ''' button and the Update Balance button.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlchangeyear1() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("div")
        Me.changeyear1 = ctrl
        ctrl.ID = "changeyear1"
        ' The panel starts with display:none, so it is hidden until the modal extender shows it.
        ' The fixed 230 by 400 pixel box gives the list a constant area.
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "display: none; background-color: #E9E9E9; width: 230px; height: 400px; border: 1px solid #999; padding: 10px;")
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "                    "))
        Dim yearList As DataList = Me.__BuildControldlyear()
        CType(ctrl, IParserAccessor).AddParsedSubObject(yearList)
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "                    "))
        Dim closeButton As Button = Me.__BuildControlbtnClosePopupcy()
        CType(ctrl, IParserAccessor).AddParsedSubObject(closeButton)
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "                    "))
        Dim updateBalanceButton As Button = Me.__BuildControlbtnupdatebal()
        CType(ctrl, IParserAccessor).AddParsedSubObject(updateBalanceButton)
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "                "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Creates the ScriptManager. The AjaxControlToolkit modal extender below needs one on the
    ''' page, and a ScriptManager must sit inside a server form, which is why it is built as a child
    ''' of form1.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlScriptManager1() As ScriptManager
        Dim ctrl As New ScriptManager()
        Me.ScriptManager1 = ctrl
        ctrl.ID = "ScriptManager1"
        Return ctrl
    End Function

    ''' <summary>
    ''' Creates the button that the modal extender is attached to. It is hidden with display:none,
    ''' so users can never click it, and the popup can only be opened some other way.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnHidden() As Button
        Dim ctrl As New Button()
        Me.btnHidden = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "btnHidden"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "display: none")
        Return ctrl
    End Function

    ''' <summary>
    ''' Turns changeyear1 into a modal popup, with a background overlay styled by POPUPCLASS and a
    ''' drop shadow. The three ID strings must match the IDs given to the hidden button, the panel
    ''' and the close button; renaming any of those controls without updating the strings here
    ''' breaks the popup.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlModalPopupExtenderchangeyear() As AjaxControlToolkit.ModalPopupExtender
        Dim ctrl As New AjaxControlToolkit.ModalPopupExtender()
        Me.ModalPopupExtenderchangeyear = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "ModalPopupExtenderchangeyear"
        ' The target is the hidden button, so the popup opens only if that button is clicked or
        ' the extender is shown from script or server code.
        ctrl.TargetControlID = "btnHidden"
        ctrl.PopupControlID = "changeyear1"
        ctrl.BackgroundCssClass = "POPUPCLASS"
        ctrl.DropShadow = True
        ' Clicking the close button hides the popup on the client. No postback happens, because
        ' the extender handles the click in the browser.
        ctrl.CancelControlID = "btnClosePopupcy"
        Return ctrl
    End Function

    ''' <summary>
    ''' Creates the main content placeholder and fills it from the content page's
    ''' "ContentPlaceHolder1" template in the same way as the head placeholder. If no template is
    ''' supplied, it renders nothing.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlContentPlaceHolder1() As ContentPlaceHolder
        Dim ctrl As New ContentPlaceHolder()
        Me.ContentPlaceHolder1 = ctrl
        ctrl.ID = "ContentPlaceHolder1"
        ' A null ContentTemplates or a missing key leaves the template field Nothing, so the
        ' content page controls are not instantiated.
        If MyBase.ContentTemplates IsNot Nothing Then
            Me.__Template_ContentPlaceHolder1 = CType(MyBase.ContentTemplates("ContentPlaceHolder1"), ITemplate)
        End If
        If Me.__Template_ContentPlaceHolder1 IsNot Nothing Then
            MyBase.InstantiateInContentPlaceHolder(ctrl, Me.__Template_ContentPlaceHolder1)
        End If
        Return ctrl
    End Function

    ''' <summary>
    ''' Creates the "Update" button rendered after the main content; clicking it posts back and runs
    ''' the base class's btnUpdate_Click.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnUpdate() As Button
        Dim ctrl As New Button()
        Me.btnUpdate = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "btnUpdate"
        ctrl.Text = "Update"
        ctrl.CssClass = "update-btn"
        RemoveHandler ctrl.Click, AddressOf MyBase.btnUpdate_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnUpdate_Click
        Return ctrl
    End Function

    ''' <summary>
    ''' Creates the label for the customer ID card. The software type, name, version, softlock
    ''' expiry, license expiry, dealer and path labels below are identical empty labels that show
    ''' whatever Text is assigned before render.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControllblCustid() As Label
        Dim ctrl As New Label()
        Me.lblCustid = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "lblCustid"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblsft() As Label
        Dim ctrl As New Label()
        Me.lblsft = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "lblsft"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblsn() As Label
        Dim ctrl As New Label()
        Me.lblsn = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "lblsn"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblsv() As Label
        Dim ctrl As New Label()
        Me.lblsv = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "lblsv"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblsexpdate() As Label
        Dim ctrl As New Label()
        Me.lblsexpdate = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "lblsexpdate"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllbllexpdate() As Label
        Dim ctrl As New Label()
        Me.lbllexpdate = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "lbllexpdate"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllbldlname() As Label
        Dim ctrl As New Label()
        Me.lbldlname = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "lbldlname"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblppath() As Label
        Dim ctrl As New Label()
        Me.lblppath = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "lblppath"
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the server form that holds everything in the body: hidden info labels, the header
    ''' with logo, company, year and user menu, the navigation menus, the year popup and its modal
    ''' parts, the main content, and the info cards. Controls and literals are appended strictly in
    ''' the order they appear in the markup.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlform1() As HtmlForm
        Dim ctrl As New HtmlForm()
        Me.form1 = ctrl
        ctrl.ID = "form1"
        ' An empty DefaultButton means no button is tied to the Enter key for this form, so no
        ' default-button script is written.
        ctrl.DefaultButton = ""
        ' Static form markup stored in the shared string resource is inserted between controls
        ' here and at the other CreateResourceBasedLiteralControl calls. Their arguments select a
        ' slice of that resource, so they must stay paired with it.
        CType(ctrl, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(741917, 327, True))
        Dim lblpathCtrl As Label = Me.__BuildControllblpath()
        CType(ctrl, IParserAccessor).AddParsedSubObject(lblpathCtrl)
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "                        fullpath" & vbLf & "                    "))
        Dim fullPathWithYearCtrl As Label = Me.__BuildControlFULPPATHWITHYEAR()
        CType(ctrl, IParserAccessor).AddParsedSubObject(fullPathWithYearCtrl)
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "                        "))
        Dim testLabelCtrl As Label = Me.__BuildControlTESTLABLE()
        CType(ctrl, IParserAccessor).AddParsedSubObject(testLabelCtrl)
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "                        yearno" & vbLf & "                    "))
        Dim lblyearnoCtrl As Label = Me.__BuildControllblyearno()
        CType(ctrl, IParserAccessor).AddParsedSubObject(lblyearnoCtrl)
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "                        "))
        Dim lblcmpnoCtrl As Label = Me.__BuildControllblcmpno()
        CType(ctrl, IParserAccessor).AddParsedSubObject(lblcmpnoCtrl)
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "                        dbname" & vbLf & "                    "))
        Dim lbldbnameCtrl As Label = Me.__BuildControllbldbname()
        CType(ctrl, IParserAccessor).AddParsedSubObject(lbldbnameCtrl)
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "                        "))
        Dim lblptypeCtrl As Label = Me.__BuildControllblptype()
        CType(ctrl, IParserAccessor).AddParsedSubObject(lblptypeCtrl)
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "                    </div>" & vbLf & "                    <div>" & vbLf & "                        <table style=""width: 100%"">" & vbLf & "                            <tr>" & vbLf & "                                <td rowspan=""2"">" & vbLf & "                                    "))
        Dim imgLogoCtrl As Image = Me.__BuildControlimgLogo()
        CType(ctrl, IParserAccessor).AddParsedSubObject(imgLogoCtrl)
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "                                </td>" & vbLf & "                                <td style=""width: 60%"">" & vbLf & "                                    <strong>Company:</strong>" & vbLf & "                                    "))
        Dim companyNameCtrl As LinkButton = Me.__BuildControllblCompanyName()
        CType(ctrl, IParserAccessor).AddParsedSubObject(companyNameCtrl)
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "                                    "))
        Dim pcIpCtrl As Label = Me.__BuildControllblPcIp()
        CType(ctrl, IParserAccessor).AddParsedSubObject(pcIpCtrl)
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "                                </td>" & vbLf & "                                <td style=""width: 25%"">" & vbLf & "                                    "))
        Dim fullPathFieldCtrl As HiddenField = Me.__BuildControlhdffullpath()
        CType(ctrl, IParserAccessor).AddParsedSubObject(fullPathFieldCtrl)
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "                                    Year :" & vbLf & "                                " & vbLf & "                                    "))
        Dim lnkyearCtrl As LinkButton = Me.__BuildControllnkyear()
        CType(ctrl, IParserAccessor).AddParsedSubObject(lnkyearCtrl)
        CType(ctrl, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(742244, 341, False))
        Dim userNameCtrl As Label = Me.__BuildControllblUserName()
        CType(ctrl, IParserAccessor).AddParsedSubObject(userNameCtrl)
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "        ▼" & vbLf & "    </a>" & vbLf & vbLf & "    <div id=""userDropdownMenu"" class=""user-dropdown-content"">" & vbLf & vbLf & "        "))
        Dim settingsCtrl As LinkButton = Me.__BuildControlbtnSettings()
        CType(ctrl, IParserAccessor).AddParsedSubObject(settingsCtrl)
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & vbLf & "        <hr />" & vbLf & vbLf & "        "))
        Dim logoutCtrl As LinkButton = Me.__BuildControlbtnLogout()
        CType(ctrl, IParserAccessor).AddParsedSubObject(logoutCtrl)
        CType(ctrl, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(742585, 796, True))
        Dim dashboardCtrl As HyperLink = Me.__BuildControladasboard()
        CType(ctrl, IParserAccessor).AddParsedSubObject(dashboardCtrl)
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & vbLf & "                                                </li>" & vbLf & "                                                <li>" & vbLf & "                                                    "))
        Dim receivableCtrl As HyperLink = Me.__BuildControlhyreceivable()
        CType(ctrl, IParserAccessor).AddParsedSubObject(receivableCtrl)
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & vbLf & "                                                </li>" & vbLf & "                                                <li>" & vbLf & "                                                    "))
        Dim payableCtrl As HyperLink = Me.__BuildControlhyPayable()
        CType(ctrl, IParserAccessor).AddParsedSubObject(payableCtrl)
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & vbLf & "                                                </li>" & vbLf & "                                                " & vbLf & "                                                <li>" & vbLf & "                                                    "))
        Dim newLedgerCtrl As HyperLink = Me.__BuildControlhypnewledger()
        CType(ctrl, IParserAccessor).AddParsedSubObject(newLedgerCtrl)
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "                                                </li>" & vbLf & "                                                <li>" & vbLf & "                                                    "))
        Dim groupLedgerCtrl As HyperLink = Me.__BuildControlhypgroupledger()
        CType(ctrl, IParserAccessor).AddParsedSubObject(groupLedgerCtrl)
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "                                                </li>" & vbLf & vbLf & "                                                <li>" & vbLf & "                                                    "))
        Dim checkIntegrityCtrl As HyperLink = Me.__BuildControlhycheckintegrity()
        CType(ctrl, IParserAccessor).AddParsedSubObject(checkIntegrityCtrl)
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & vbLf & "                                                </li>" & vbLf & "                                                <li>" & vbLf & "                                                    "))
        Dim collectionCtrl As HyperLink = Me.__BuildControlhypcollection()
        CType(ctrl, IParserAccessor).AddParsedSubObject(collectionCtrl)
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "                                                </li>" & vbLf & "                                                <li class=""menu-item"" style=""position: relative;"">" & vbLf & "                                                    "))
        Dim analysisReportCtrl As HyperLink = Me.__BuildControlhypanalysisreport()
        CType(ctrl, IParserAccessor).AddParsedSubObject(analysisReportCtrl)
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & vbLf & "                                                    <ul class=""submenu"">" & vbLf & "                                                        <li>" & vbLf & "                                                            "))
        Dim outstandingCtrl As HyperLink = Me.__BuildControlhypOutstandingAnalysis()
        CType(ctrl, IParserAccessor).AddParsedSubObject(outstandingCtrl)
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "                                                        </li>" & vbLf & "                                                        <li>" & vbLf & "                                                            "))
        Dim stockCtrl As HyperLink = Me.__BuildControlhypStock()
        CType(ctrl, IParserAccessor).AddParsedSubObject(stockCtrl)
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "                                                        </li>" & vbLf & "                                                     " & vbLf & vbLf & vbLf & "                                                        <li>" & vbLf & "                                                            "))
        Dim inactivePartyCtrl As HyperLink = Me.__BuildControlhypinavtivparty()
        CType(ctrl, IParserAccessor).AddParsedSubObject(inactivePartyCtrl)
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "                                                        </li>" & vbLf & "                                                         <li>" & vbLf & "                                                             "))
        Dim previousCtrl As HyperLink = Me.__BuildControlhypprevious()
        CType(ctrl, IParserAccessor).AddParsedSubObject(previousCtrl)
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "                                                         </li>" & vbLf & "                                                          <li>" & vbLf & "                                                                  "))
        Dim accountCtrl As HyperLink = Me.__BuildControlHYPACCOUNT()
        CType(ctrl, IParserAccessor).AddParsedSubObject(accountCtrl)
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "                                                              </li>" & vbLf & "                                                          <li>" & vbLf & "                                                              "))
        Dim classOpeningCtrl As HyperLink = Me.__BuildControlHypclamount()
        CType(ctrl, IParserAccessor).AddParsedSubObject(classOpeningCtrl)
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "                                                          </li>" & vbLf & "                                                         <li>" & vbLf & "                                                                 "))
        Dim productGpCtrl As HyperLink = Me.__BuildControlhypproductgp()
        CType(ctrl, IParserAccessor).AddParsedSubObject(productGpCtrl)
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "                                                             </li>" & vbLf & "                                                         <li>" & vbLf & "                                                                 "))
        Dim productAnalysisCtrl As HyperLink = Me.__BuildControlhypproductanalysis()
        CType(ctrl, IParserAccessor).AddParsedSubObject(productAnalysisCtrl)
        CType(ctrl, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(743381, 287, True))
        Dim nonMovingCtrl As HyperLink = Me.__BuildControlhypnonmoving()
        CType(ctrl, IParserAccessor).AddParsedSubObject(nonMovingCtrl)
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "                                                                           </li>" & vbLf & "                                                            <li>" & vbLf & "                                                                "))
        Dim buyingPatternCtrl As HyperLink = Me.__BuildControlhypbuyingpattern()
        CType(ctrl, IParserAccessor).AddParsedSubObject(buyingPatternCtrl)
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "                                                            </li>" & vbLf & "                                                            <li>" & vbLf & "                                                                "))
        Dim performanceCtrl As HyperLink = Me.__BuildControlhypperformance()
        CType(ctrl, IParserAccessor).AddParsedSubObject(performanceCtrl)
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "                                                            </li>" & vbLf & vbLf & "                                                            <li>" & vbLf & "                                                            "))
        Dim callReportCtrl As HyperLink = Me.__BuildControlhypcallreport()
        CType(ctrl, IParserAccessor).AddParsedSubObject(callReportCtrl)
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "                                                        </li>" & vbLf & "                                                            <li>" & vbLf & "    "))
        Dim salesBillCtrl As HyperLink = Me.__BuildControlhypsalesbill()
        CType(ctrl, IParserAccessor).AddParsedSubObject(salesBillCtrl)
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "</li>" & vbLf & "     " & vbLf & "                                                    </ul>" & vbLf & "                                                </li>" & vbLf & "                                                "))
        ' The Insights placeholder sits between the report menu and the "Other" menu. When it is
        ' hidden, the two neighbouring list items render with nothing between them.
        Dim insightsCtrl As PlaceHolder = Me.__BuildControlphInsights()
        CType(ctrl, IParserAccessor).AddParsedSubObject(insightsCtrl)
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "                                                <li class=""menu-item"" style=""position: relative;"">" & vbLf & "                                                    "))
        Dim userManagementCtrl As HyperLink = Me.__BuildControlhypusermangment()
        CType(ctrl, IParserAccessor).AddParsedSubObject(userManagementCtrl)
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & vbLf & "                                                    <ul class=""submenu1"">" & vbLf & "                                                        <li>" & vbLf & "                                                            "))
        Dim createUserCtrl As HyperLink = Me.__BuildControlhypcreate()
        CType(ctrl, IParserAccessor).AddParsedSubObject(createUserCtrl)
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "                                                        </li>" & vbLf & "                                                        <li>" & vbLf & "                                                            "))
        Dim reminderCtrl As HyperLink = Me.__BuildControlhypreminder()
        CType(ctrl, IParserAccessor).AddParsedSubObject(reminderCtrl)
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "                                                        </li>" & vbLf & "                                                        <li>" & vbLf & "                                                            "))
        Dim whatsappTemplateCtrl As HyperLink = Me.__BuildControlhypwtemplate()
        CType(ctrl, IParserAccessor).AddParsedSubObject(whatsappTemplateCtrl)
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "                                                        </li>" & vbLf & "                                                        <li>" & vbLf & "                                                            "))
        Dim linkWhatsappCtrl As HyperLink = Me.__BuildControlhyplinkwhatsapp()
        CType(ctrl, IParserAccessor).AddParsedSubObject(linkWhatsappCtrl)
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "                                                        </li>" & vbLf & "                                                        <li>" & vbLf & "                                                            "))
        Dim companySetupCtrl As HyperLink = Me.__BuildControlhypcmpsetup()
        CType(ctrl, IParserAccessor).AddParsedSubObject(companySetupCtrl)
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "                                                        </li>" & vbLf & "                                                          <li>" & vbLf & "                                                          "))
        Dim priceListCtrl As HyperLink = Me.__BuildControlhyppricelist()
        CType(ctrl, IParserAccessor).AddParsedSubObject(priceListCtrl)
        ' The resource slice here closes the menu markup before the year popup panel is added.
        CType(ctrl, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(743668, 540, True))
        Dim changeYearCtrl As HtmlGenericControl = Me.__BuildControlchangeyear1()
        CType(ctrl, IParserAccessor).AddParsedSubObject(changeYearCtrl)
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "                "))
        ' The ScriptManager is added after the year popup but before the modal extender. It
        ' therefore precedes the extender in the form, as the toolkit's extenders require.
        Dim scriptManagerCtrl As ScriptManager = Me.__BuildControlScriptManager1()
        CType(ctrl, IParserAccessor).AddParsedSubObject(scriptManagerCtrl)
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & vbLf & "                "))
        Dim hiddenButtonCtrl As Button = Me.__BuildControlbtnHidden()
        CType(ctrl, IParserAccessor).AddParsedSubObject(hiddenButtonCtrl)
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "                "))
        ' The extender is added after all three controls it references by ID, so it finds them in
        ' the same naming container when it resolves those IDs.
        Dim popupExtenderCtrl As AjaxControlToolkit.ModalPopupExtender = Me.__BuildControlModalPopupExtenderchangeyear()
        CType(ctrl, IParserAccessor).AddParsedSubObject(popupExtenderCtrl)
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "                <!-- Main Content -->" & vbLf & "                <div class=""container-fluid nl-theme"">" & vbLf & "                    "))
        ' The content page's main controls render inside the div with "container-fluid nl-theme",
        ' so the theme stylesheet's rules scoped to .nl-theme apply to them.
        Dim mainPlaceHolderCtrl As ContentPlaceHolder = Me.__BuildControlContentPlaceHolder1()
        CType(ctrl, IParserAccessor).AddParsedSubObject(mainPlaceHolderCtrl)
        CType(ctrl, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(744208, 332, True))
        Dim updateCtrl As Button = Me.__BuildControlbtnUpdate()
        CType(ctrl, IParserAccessor).AddParsedSubObject(updateCtrl)
        CType(ctrl, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(744540, 358, False))
        Dim custIdCtrl As Label = Me.__BuildControllblCustid()
        CType(ctrl, IParserAccessor).AddParsedSubObject(custIdCtrl)
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "                </span>" & vbLf & "            </div>" & vbLf & vbLf & "            <div class=""info-card"">" & vbLf & "                <span class=""title"">Software Type</span>" & vbLf & "                <span class=""value"">" & vbLf & "                    "))
        Dim softwareTypeCtrl As Label = Me.__BuildControllblsft()
        CType(ctrl, IParserAccessor).AddParsedSubObject(softwareTypeCtrl)
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "                </span>" & vbLf & "            </div>" & vbLf & "              <div class=""info-card"">" & vbLf & "                  <span class=""title"">Software Name</span>" & vbLf & "                  <span class=""value"">" & vbLf & "                      "))
        Dim softwareNameCtrl As Label = Me.__BuildControllblsn()
        CType(ctrl, IParserAccessor).AddParsedSubObject(softwareNameCtrl)
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "                  </span>" & vbLf & "              </div>" & vbLf & vbLf & "            <div class=""info-card"">" & vbLf & "                <span class=""title"">Software Version</span>" & vbLf & "                <span class=""value"">" & vbLf & "                    "))
        Dim softwareVersionCtrl As Label = Me.__BuildControllblsv()
        CType(ctrl, IParserAccessor).AddParsedSubObject(softwareVersionCtrl)
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "                </span>" & vbLf & "            </div>" & vbLf & vbLf & "            <div class=""info-card"">" & vbLf & "                <span class=""title"">Softlock Expiry</span>" & vbLf & "                <span class=""value"">" & vbLf & "                    "))
        Dim softlockExpiryCtrl As Label = Me.__BuildControllblsexpdate()
        CType(ctrl, IParserAccessor).AddParsedSubObject(softlockExpiryCtrl)
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "                </span>" & vbLf & "            </div>" & vbLf & vbLf & "            <div class=""info-card"">" & vbLf & "                <span class=""title"">License Expiry</span>" & vbLf & "                <span class=""value"">" & vbLf & "                    "))
        Dim licenseExpiryCtrl As Label = Me.__BuildControllbllexpdate()
        CType(ctrl, IParserAccessor).AddParsedSubObject(licenseExpiryCtrl)
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "                </span>" & vbLf & "            </div>" & vbLf & "             <div class=""info-card"">" & vbLf & "                 Dealer Info <br />" & vbLf & "                  "))
        Dim dealerNameCtrl As Label = Me.__BuildControllbldlname()
        CType(ctrl, IParserAccessor).AddParsedSubObject(dealerNameCtrl)
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "               " & vbLf & "             </div>" & vbLf & "             <div class=""info-card"">" & vbLf & "                Path <br />" & vbLf & "                  "))
        Dim programPathCtrl As Label = Me.__BuildControllblppath()
        CType(ctrl, IParserAccessor).AddParsedSubObject(programPathCtrl)
        CType(ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "   " & vbLf & "             </div>" & vbLf & "        </div>" & vbLf & vbLf & "    </div>" & vbLf & "</div>" & vbLf & "        <script type=""text/javascript"">" & vbLf & vbLf & "</script>" & vbLf & "    "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the top level of the page: the doctype and html opening, the head, a resource slice,
    ''' the form and a final resource slice. The head and form builders build everything under them.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As sitemasterpage_master)
        ' The doctype and html tag are plain literals, so they render before any server control.
        CType(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & vbLf & "<!DOCTYPE html>" & vbLf & "<html lang=""en"">" & vbLf))
        Dim headCtrl As HtmlHead = Me.__BuildControl__control2()
        CType(__ctrl, IParserAccessor).AddParsedSubObject(headCtrl)
        ' The markup between the head and the form comes from the shared string resource, as does
        ' the closing markup after the form.
        CType(__ctrl, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(744898, 716, True))
        Dim formCtrl As HtmlForm = Me.__BuildControlform1()
        CType(__ctrl, IParserAccessor).AddParsedSubObject(formCtrl)
        CType(__ctrl, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(745614, 4003, True))
    End Sub

    ''' <summary>
    ''' Builds this page's control tree. The base setup runs first, then the string resource is
    ''' attached, and only then are the controls built.
    ''' </summary>
    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' The resource pointer is set before __BuildControlTree because every
        ' CreateResourceBasedLiteralControl call reads from it. The resource was loaded by the
        ' first constructor call.
        MyBase.SetStringResourcePointer(__stringResource, 0)
        ' The master page passes itself as the root, so the head, the form and the literals become
        ' its direct children.
        Me.__BuildControlTree(Me)
    End Sub

End Class
End Namespace
