' Builds the server-control tree for the call conversion report page on top of the CallConversion
' base class. The constructor does shared setup once per process: it reads the string resource and
' lists the files that invalidate the page. FrameworkInitialize then attaches the master page and
' fills its two content placeholders. Each toolbar builder creates an input or button, stores it
' in the base-class field of the same name and wires its events to base-class handlers, so report
' behaviour lives in CallConversion. ltReport renders whatever text it is given inside the
' scrolling report area.
Imports CRMREPORT
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace Global.ASP

Partial Public Class callconversion_aspx
    Inherits CRMREPORT.CallConversion
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    Protected btnRefresh As System.Web.UI.WebControls.Button

    ''' <summary>
    ''' Shared flag guarding the one-time setup in the constructor; once set, later instances reuse
    ''' __stringResource and __fileDependencies instead of rebuilding them.
    ''' </summary>
    Private Shared __initialized As Boolean

    ''' <summary>
    ''' Holds the page's string resource; resource-based literals read slices of it by offset and
    ''' length once FrameworkInitialize points the page at it.
    ''' </summary>
    Private Shared __stringResource As Object

    ''' <summary>
    ''' Wrapped list of the page's file paths; a change to any of them invalidates the page.
    ''' </summary>
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        ' Set on every instance, outside the shared guard, because the path is a per-instance
        ' property.
        MyBase.AppRelativeVirtualPath = "~/CallConversion.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            ' Bound 2 gives three slots, 0 to 2: the page, its master page and the party filter
            ' user control.
            Dim dependencies(2) As String
            dependencies(0) = "~/CallConversion.aspx"
            dependencies(1) = "~/SiteMasterPage.Master"
            dependencies(2) = "~/PartyFilter.ascx"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            ' CType throws InvalidCastException if the context's profile is not a DefaultProfile.
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance() As global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, global_asax)
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        ' The head content is a single literal taken from the string resource: 317 characters
        ' starting at offset 22345.
        DirectCast(__ctrl, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(22345, 317, True))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtFromDate() As System.Web.UI.WebControls.TextBox
        Dim ctl As New System.Web.UI.WebControls.TextBox()
        ' The field is assigned before configuration so base-class code can reach this control
        ' through txtFromDate.
        txtFromDate = ctl
        ctl.TemplateControl = Me
        ' The skin is applied first, so the ID, TextMode and CssClass set afterwards win over any
        ' skin values.
        ctl.ApplyStyleSheetSkin(Me)
        ctl.ID = "txtFromDate"
        ' Date mode renders an HTML date input, whose submitted value uses the yyyy-mm-dd form.
        ctl.TextMode = TextBoxMode.Date
        ctl.CssClass = "rp-input"
        Return ctl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtToDate() As System.Web.UI.WebControls.TextBox
        Dim ctl As New System.Web.UI.WebControls.TextBox()
        txtToDate = ctl
        ctl.TemplateControl = Me
        ctl.ApplyStyleSheetSkin(Me)
        ctl.ID = "txtToDate"
        ctl.TextMode = TextBoxMode.Date
        ctl.CssClass = "rp-input"
        Return ctl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtWindow() As System.Web.UI.WebControls.TextBox
        Dim ctl As New System.Web.UI.WebControls.TextBox()
        txtWindow = ctl
        ctl.TemplateControl = Me
        ctl.ApplyStyleSheetSkin(Me)
        ctl.ID = "txtWindow"
        ' The window starts at 7 days; it is a plain text box, so the value arrives as free text.
        ctl.Text = "7"
        ctl.CssClass = "rp-input small"
        Return ctl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControldrpGroupBy() As System.Web.UI.WebControls.DropDownList
        Dim ctl As New System.Web.UI.WebControls.DropDownList()
        drpGroupBy = ctl
        ctl.TemplateControl = Me
        ctl.ApplyStyleSheetSkin(Me)
        ctl.ID = "drpGroupBy"
        ctl.CssClass = "rp-input"
        ' AutoPostBack posts the form as soon as the selection changes, raising
        ' SelectedIndexChanged on the server.
        ctl.AutoPostBack = True
        ' Removing the handler from a freshly created control removes nothing, so the pair leaves
        ' exactly one subscription to Filter_Changed.
        RemoveHandler ctl.SelectedIndexChanged, AddressOf MyBase.Filter_Changed
        AddHandler ctl.SelectedIndexChanged, AddressOf MyBase.Filter_Changed
        Return ctl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnShow() As System.Web.UI.WebControls.Button
        Dim ctl As New System.Web.UI.WebControls.Button()
        btnShow = ctl
        ctl.TemplateControl = Me
        ctl.ApplyStyleSheetSkin(Me)
        ctl.ID = "btnShow"
        ctl.Text = "Show"
        ctl.CssClass = "rp-btn"
        ' The Show button's clicks go to btnShow_Click in the base class.
        RemoveHandler ctl.Click, AddressOf MyBase.btnShow_Click
        AddHandler ctl.Click, AddressOf MyBase.btnShow_Click
        Return ctl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnExcel() As System.Web.UI.WebControls.Button
        Dim ctl As New System.Web.UI.WebControls.Button()
        btnExcel = ctl
        ctl.TemplateControl = Me
        ctl.ApplyStyleSheetSkin(Me)
        ctl.ID = "btnExcel"
        ctl.Text = "Excel"
        ctl.CssClass = "rp-btn green"
        ' The Excel button's clicks go to btnExcel_Click in the base class.
        RemoveHandler ctl.Click, AddressOf MyBase.btnExcel_Click
        AddHandler ctl.Click, AddressOf MyBase.btnExcel_Click
        Return ctl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlpf() As partyfilter_ascx
        Dim ctl As New partyfilter_ascx()
        pf = ctl
        ' Ties the user control to this page so it builds its own tree and takes part in the page
        ' life cycle; TemplateControl is not set for it.
        ctl.InitializeAsUserControl(Me.Page)
        ctl.ID = "pf"
        ' The party filter's Changed event goes to the same Filter_Changed handler as the group-by
        ' list, so both kinds of filter change take one path.
        RemoveHandler ctl.Changed, AddressOf MyBase.Filter_Changed
        AddHandler ctl.Changed, AddressOf MyBase.Filter_Changed
        Return ctl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlltReport() As System.Web.UI.WebControls.Literal
        Dim ctl As New System.Web.UI.WebControls.Literal()
        ltReport = ctl
        ctl.TemplateControl = Me
        ctl.ID = "ltReport"
        ' PassThrough writes the text out unencoded, so whatever is assigned must already be
        ' well-formed HTML.
        ctl.Mode = LiteralMode.PassThrough
        Return ctl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        ' Static markup literals and built controls are added in document order; the order of
        ' these AddParsedSubObject calls is the order they render.
        DirectCast(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "    <div class=""rp-toolbar"">" & vbLf & "        <div class=""rp-field"">" & vbLf & "            Calls From" & vbLf & "            "))
        Dim container As Control = __ctrl
        Dim fromDateBox As System.Web.UI.WebControls.TextBox = __BuildControltxtFromDate()
        DirectCast(container, IParserAccessor).AddParsedSubObject(fromDateBox)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "        </div>" & vbLf & "        <div class=""rp-field"">" & vbLf & "            Calls To" & vbLf & "            "))
        Dim toDateBox As System.Web.UI.WebControls.TextBox = __BuildControltxtToDate()
        DirectCast(container, IParserAccessor).AddParsedSubObject(toDateBox)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "        </div>" & vbLf & "        <div class=""rp-field"">" & vbLf & "            Paid Within (days)" & vbLf & "            "))
        Dim windowBox As System.Web.UI.WebControls.TextBox = __BuildControltxtWindow()
        DirectCast(container, IParserAccessor).AddParsedSubObject(windowBox)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "        </div>" & vbLf & "        <div class=""rp-field"">" & vbLf & "            Group By" & vbLf & "            "))
        Dim groupByList As System.Web.UI.WebControls.DropDownList = __BuildControldrpGroupBy()
        DirectCast(container, IParserAccessor).AddParsedSubObject(groupByList)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "        </div>" & vbLf & "        "))
        Dim showButton As System.Web.UI.WebControls.Button = __BuildControlbtnShow()
        DirectCast(container, IParserAccessor).AddParsedSubObject(showButton)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "        "))
        Dim refreshButton As System.Web.UI.WebControls.Button = __BuildControlbtnRefresh()
        DirectCast(container, IParserAccessor).AddParsedSubObject(refreshButton)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "        "))
        Dim excelButton As System.Web.UI.WebControls.Button = __BuildControlbtnExcel()
        DirectCast(container, IParserAccessor).AddParsedSubObject(excelButton)
        ' Markup between the Excel button and the party filter comes from the string resource: 529
        ' characters from offset 22662.
        DirectCast(container, IParserAccessor).AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(22662, 529, True))
        Dim partyFilter As partyfilter_ascx = __BuildControlpf()
        DirectCast(container, IParserAccessor).AddParsedSubObject(partyFilter)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & vbLf & "    <div class=""rp-scroll"">" & vbLf & "        <div id=""rpReport"">" & vbLf & "            "))
        Dim reportLiteral As System.Web.UI.WebControls.Literal = __BuildControlltReport()
        DirectCast(container, IParserAccessor).AddParsedSubObject(reportLiteral)
        DirectCast(container, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "        </div>" & vbLf & "    </div>" & vbLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As callconversion_aspx)
        __ctrl.Title = "NORTHWIND TRADERS-Call Conversion"
        __ctrl.MasterPageFile = "~/SiteMasterPage.Master"
        ' With event validation off, posted values and events are not checked against what the
        ' page rendered.
        __ctrl.EnableEventValidation = False
        Me.InitializeCulture()
        ' The keys "head" and "ContentPlaceHolder1" must match ContentPlaceHolder IDs in the
        ' master page for these templates to be placed.
        MyBase.AddContentTemplate("head", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("ContentPlaceHolder1", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
        ' Whitespace literals outside any content region.
        DirectCast(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & vbLf))
        DirectCast(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' The resource pointer is set before the tree is built, because the builders'
        ' resource-based literals read from it.
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
        ' Turns on request validation, which checks form, query string and cookie values when
        ' those collections are first read.
        MyBase.Request.ValidateInput()
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -926922535
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        ' Runs the standard page life cycle from the base class unchanged.
        MyBase.ProcessRequest(context)
    End Sub
End Class

End Namespace
