' Lays out the Daily MIS page on top of the CRMREPORT.DailyMis base, inside the site master page.
' The head loads a stylesheet and a script. The main placeholder holds a toolbar and, below it, a
' pass-through literal that receives the report HTML. The toolbar has previous-day and next-day
' buttons, a date box, an overdue-days box, a refresh button and a browser-only Print button. The
' server buttons post back to click handlers on the base class. FrameworkInitialize builds the
' tree after pointing the page at the shared string resource, and the first instance caches that
' resource and the file dependencies.
Imports CRMREPORT
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace Global.ASP
Public Class dailymis_aspx
    Inherits CRMREPORT.DailyMis
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' Shared across instances; only the first constructor run loads the string resource and the
    ''' dependency list.
    ''' </summary>
    Private Shared __initialized As Boolean

    Private Shared __stringResource As Object

    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/DailyMis.aspx"
        If Not dailymis_aspx.__initialized Then
            dailymis_aspx.__stringResource = Me.ReadStringResource()
            Dim dependencies(1) As String
            dependencies(0) = "~/DailyMis.aspx"
            dependencies(1) = "~/SiteMasterPage.Master"
            dailymis_aspx.__fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            dailymis_aspx.__initialized = True
        End If
    End Sub

    '''<summary>
    '''Profile property.
    '''</summary>
    Protected Shadows ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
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
        ' The version query strings make browsers fetch the files again whenever the number
        ' changes.
        CType(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "    <link rel=""stylesheet"" href=""insights.css?v=3"" />" & vbLf & "    <script type=""text/javascript"" src=""insights.js?v=1""></script>" & vbLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnPrevDay() As Button
        Dim btn As New Button()
        Me.btnPrevDay = btn
        btn.TemplateControl = Me
        btn.ApplyStyleSheetSkin(Me)
        btn.ID = "btnPrevDay"
        btn.Text = "Previous Day"
        btn.CssClass = "rp-btn grey"
        ' Removing then adding attaches the click handler exactly once; btnNextDay and btnShow
        ' follow the same pattern.
        RemoveHandler btn.Click, AddressOf Me.btnPrevDay_Click
        AddHandler btn.Click, AddressOf Me.btnPrevDay_Click
        Return btn
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtDate() As TextBox
        Dim txt As New TextBox()
        Me.txtDate = txt
        txt.TemplateControl = Me
        txt.ApplyStyleSheetSkin(Me)
        txt.ID = "txtDate"
        ' Date mode renders an HTML date input, which posts its value as yyyy-MM-dd whatever
        ' display format the browser uses.
        txt.TextMode = TextBoxMode.Date
        txt.CssClass = "rp-input"
        Return txt
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnNextDay() As Button
        Dim btn As New Button()
        Me.btnNextDay = btn
        btn.TemplateControl = Me
        btn.ApplyStyleSheetSkin(Me)
        btn.ID = "btnNextDay"
        btn.Text = "Next Day"
        btn.CssClass = "rp-btn grey"
        RemoveHandler btn.Click, AddressOf Me.btnNextDay_Click
        AddHandler btn.Click, AddressOf Me.btnNextDay_Click
        Return btn
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtOverdueDays() As TextBox
        Dim txt As New TextBox()
        Me.txtOverdueDays = txt
        txt.TemplateControl = Me
        txt.ApplyStyleSheetSkin(Me)
        txt.ID = "txtOverdueDays"
        ' The box starts at 60 days on a fresh load; after a postback, the posted value replaces
        ' it.
        txt.Text = "60"
        txt.CssClass = "rp-input small"
        Return txt
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnShow() As Button
        Dim btn As New Button()
        Me.btnShow = btn
        btn.TemplateControl = Me
        btn.ApplyStyleSheetSkin(Me)
        btn.ID = "btnShow"
        btn.Text = "Show / Refresh"
        btn.CssClass = "rp-btn"
        RemoveHandler btn.Click, AddressOf Me.btnShow_Click
        AddHandler btn.Click, AddressOf Me.btnShow_Click
        Return btn
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlltReport() As Literal
        Dim lit As New Literal()
        Me.ltReport = lit
        lit.TemplateControl = Me
        lit.ID = "ltReport"
        ' PassThrough writes Text without encoding, so whatever HTML the server puts in ltReport
        ' renders as markup inside the rpReport div.
        lit.Mode = LiteralMode.PassThrough
        Return lit
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        CType(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "    <div class=""rp-toolbar"">" & vbLf & "        "))
        Dim parent As Control = __ctrl
        Dim prevDay As Button = Me.__BuildControlbtnPrevDay()
        CType(parent, IParserAccessor).AddParsedSubObject(prevDay)
        CType(parent, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "        <div class=""rp-field"">" & vbLf & "            Date" & vbLf & "            "))
        Dim dateBox As TextBox = Me.__BuildControltxtDate()
        CType(parent, IParserAccessor).AddParsedSubObject(dateBox)
        CType(parent, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "        </div>" & vbLf & "        "))
        Dim nextDay As Button = Me.__BuildControlbtnNextDay()
        CType(parent, IParserAccessor).AddParsedSubObject(nextDay)
        CType(parent, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "        <div class=""rp-field"">" & vbLf & "            Overdue After (days)" & vbLf & "            "))
        Dim overdueBox As TextBox = Me.__BuildControltxtOverdueDays()
        CType(parent, IParserAccessor).AddParsedSubObject(overdueBox)
        CType(parent, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "        </div>" & vbLf & "        "))
        Dim show As Button = Me.__BuildControlbtnShow()
        CType(parent, IParserAccessor).AddParsedSubObject(show)
        ' The Print button is plain HTML of type button, so it never posts back; its click returns
        ' the result of rpPrint, called with the title Daily MIS.
        CType(parent, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "        <button type=""button"" class=""rp-btn grey"" onclick=""return rpPrint('Daily MIS');"">Print</button>" & vbLf & "    </div>" & vbLf & vbLf & "    <div class=""rp-scroll"">" & vbLf & "        <div id=""rpReport"">" & vbLf & "            "))
        Dim report As Literal = Me.__BuildControlltReport()
        CType(parent, IParserAccessor).AddParsedSubObject(report)
        CType(parent, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & "        </div>" & vbLf & "    </div>" & vbLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As dailymis_aspx)
        __ctrl.Title = "ZENRORO DALTALIA-Daily MIS"
        __ctrl.MasterPageFile = "~/SiteMasterPage.Master"
        ' Event validation is off, so posted values and event targets are not checked against what
        ' the page rendered.
        __ctrl.EnableEventValidation = False
        Me.InitializeCulture()
        Me.AddContentTemplate("head", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        Me.AddContentTemplate("ContentPlaceHolder1", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
        CType(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf & vbLf))
        ' The content templates are registered before these page-level literals; the master page
        ' decides where the templates render.
        CType(__ctrl, IParserAccessor).AddParsedSubObject(New LiteralControl(vbLf))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' Must run before the tree is built and rendered, so that resource-backed markup reads
        ' from the cached string resource.
        Me.SetStringResourcePointer(dailymis_aspx.__stringResource, 0)
        Me.__BuildControlTree(Me)
        Me.AddWrappedFileDependencies(dailymis_aspx.__fileDependencies)
        ' Request validation is on here too, so markup-like form input throws
        ' HttpRequestValidationException when read.
        Me.Request.ValidateInput()
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return 756628651
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
