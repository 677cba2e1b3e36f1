''' <summary>
''' The site master (~/SiteMasterPage.Master): the open company, user and year, the menu, the change-year
''' popup and the About panel. Every content page goes through it: without a logged-in user and an
''' open company it sends the request to the login page.
''' </summary>
Public Class MasterPage
    Inherits System.Web.UI.MasterPage

    Protected WithEvents head As ContentPlaceHolder
    Protected WithEvents lblpath As Label
    Protected WithEvents FULPPATHWITHYEAR As Label
    Protected WithEvents TESTLABLE As Label
    Protected WithEvents lblyearno As Label
    Protected WithEvents lblcmpno As Label
    Protected WithEvents lbldbname As Label
    Protected WithEvents lblptype As Label
    Protected WithEvents imgLogo As Image
    Protected WithEvents lblCompanyName As LinkButton
    Protected WithEvents lblPcIp As Label
    Protected WithEvents hdffullpath As HiddenField
    Protected WithEvents lnkyear As LinkButton
    Protected WithEvents lblUserName As Label
    Protected WithEvents btnSettings As LinkButton
    Protected WithEvents btnLogout As LinkButton
    Protected WithEvents adasboard As HyperLink
    Protected WithEvents hyreceivable As HyperLink
    Protected WithEvents hyPayable As HyperLink
    Protected WithEvents hypnewledger As HyperLink
    Protected WithEvents hypgroupledger As HyperLink
    Protected WithEvents hycheckintegrity As HyperLink
    Protected WithEvents hypcollection As HyperLink
    Protected WithEvents hypanalysisreport As HyperLink
    Protected WithEvents hypOutstandingAnalysis As HyperLink
    Protected WithEvents hypStock As HyperLink
    Protected WithEvents hypinavtivparty As HyperLink
    Protected WithEvents hypprevious As HyperLink
    Protected WithEvents HYPACCOUNT As HyperLink
    Protected WithEvents Hypclamount As HyperLink
    Protected WithEvents hypproductgp As HyperLink
    Protected WithEvents hypproductanalysis As HyperLink
    Protected WithEvents hypnonmoving As HyperLink
    Protected WithEvents hypbuyingpattern As HyperLink
    Protected WithEvents hypperformance As HyperLink
    Protected WithEvents hypcallreport As HyperLink
    Protected WithEvents hypsalesbill As HyperLink
    Protected WithEvents hypinsights As HyperLink
    Protected WithEvents hypinspayment As HyperLink
    Protected WithEvents hypinsefficiency As HyperLink
    Protected WithEvents hypinsrisk As HyperLink
    Protected WithEvents hypinsgrowth As HyperLink
    Protected WithEvents hypinscrosssell As HyperLink
    Protected WithEvents hypinsabc As HyperLink
    Protected WithEvents hypinsstock As HyperLink
    Protected WithEvents hypinscalls As HyperLink
    Protected WithEvents hypinsfollowup As HyperLink
    Protected WithEvents hypinsmis As HyperLink
    Protected WithEvents phInsights As PlaceHolder
    Protected WithEvents hypusermangment As HyperLink
    Protected WithEvents hypcreate As HyperLink
    Protected WithEvents hypreminder As HyperLink
    Protected WithEvents hypwtemplate As HyperLink
    Protected WithEvents hyplinkwhatsapp As HyperLink
    Protected WithEvents hypcmpsetup As HyperLink
    Protected WithEvents hyppricelist As HyperLink
    Protected WithEvents dlyear As DataList
    Protected WithEvents btnClosePopupcy As Button
    Protected WithEvents btnupdatebal As Button
    Protected WithEvents changeyear1 As HtmlGenericControl
    Protected WithEvents ScriptManager1 As ScriptManager
    Protected WithEvents btnHidden As Button
    Protected WithEvents ModalPopupExtenderchangeyear As AjaxControlToolkit.ModalPopupExtender
    Protected WithEvents ContentPlaceHolder1 As ContentPlaceHolder
    Protected WithEvents btnUpdate As Button
    Protected WithEvents lblCustid As Label
    Protected WithEvents lblsft As Label
    Protected WithEvents lblsn As Label
    Protected WithEvents lblsv As Label
    Protected WithEvents lblsexpdate As Label
    Protected WithEvents lbllexpdate As Label
    Protected WithEvents lbldlname As Label
    Protected WithEvents lblppath As Label
    Protected WithEvents form1 As HtmlForm

    ' The Insights entries, in menu order, with their pages.
    Private ReadOnly Property InsightLinks As Dictionary(Of HyperLink, String)
        Get
            ' Each read builds a new dictionary over the same controls. Page_Load sets the URLs
            ' from it, and HideLinksWithoutRight then reads those URLs back.
            Return New Dictionary(Of HyperLink, String) From {
                {hypinspayment, "~/PaymentBehaviour.aspx"}, {hypinsefficiency, "~/SalesmanEfficiency.aspx"}, {hypinsrisk, "~/CreditRisk.aspx"},
                {hypinsgrowth, "~/PartyGrowth.aspx"}, {hypinscrosssell, "~/CrossSell.aspx"}, {hypinsabc, "~/AbcAnalysis.aspx"},
                {hypinsstock, "~/StockAgeing.aspx"}, {hypinscalls, "~/CallConversion.aspx"}, {hypinsfollowup, "~/FollowUpToday.aspx"},
                {hypinsmis, "~/DailyMis.aspx"}}
        End Get
    End Property

    ''' <summary>Runs before the content page loads, so no page reads a session that isn't there.</summary>
    Protected Sub Page_Init(sender As Object, e As EventArgs)
        ' Because endResponse is True, the request stops here and no content page code runs
        ' without LoginId and CompanyNo in session.
        If Session("LoginId") Is Nothing OrElse Session("CompanyNo") Is Nothing Then Response.Redirect("~/LOGIN.aspx", True)
    End Sub

    Protected Sub Page_Load(sender As Object, e As EventArgs)
        ' The Insights URLs must be set before HideLinksWithoutRight runs. That method skips links
        ' with an empty NavigateUrl, which would leave them visible.
        For Each link In InsightLinks
            link.Key.NavigateUrl = link.Value
        Next
        ' The whole Insights section is shown first. Single entries may still be hidden by role
        ' just after.
        phInsights.Visible = True
        HideLinksWithoutRight()
        ShowContext()
        ' The About labels are filled only on the first request. On postbacks they keep their text
        ' through view state.
        If Not IsPostBack Then ShowRegistration()
    End Sub

    ''' <summary>The company, user and year of this session, and the hidden context labels.</summary>
    Private Sub ShowContext()
        ' The data path is read on every request.
        Dim path = Convert.ToString(Db.Scalar("select value from site_settings where name = 'DataPath'"))
        lblCompanyName.Text = HttpUtility.HtmlEncode(Session("CompanyName"))
        lblUserName.Text = HttpUtility.HtmlEncode(Session("UserName"))
        ' The change-year link text shows the open year's span, start and end, as dd-MM-yyyy.
        lnkyear.Text = CDate(Session("YearFrom")).ToString("dd-MM-yyyy") & " - " & CDate(Session("YearTo")).ToString("dd-MM-yyyy")
        lblcmpno.Text = Session("CompanyNo").ToString()
        lblyearno.Text = Session("YearNo").ToString()
        lbldbname.Text = "crmreport"
        lblpath.Text = HttpUtility.HtmlEncode(path)
        ' The year folder is named after the calendar year of the open year's start date, not its
        ' end. The label gets the encoded form and the hidden field gets the raw path.
        FULPPATHWITHYEAR.Text = HttpUtility.HtmlEncode(IO.Path.Combine(path, CDate(Session("YearFrom")).Year.ToString()))
        hdffullpath.Value = IO.Path.Combine(path, CDate(Session("YearFrom")).Year.ToString())
        ' Like ShowRegistration, this reads only the registration row with the highest id.
        lblptype.Text = HttpUtility.HtmlEncode(Convert.ToString(Db.Scalar("select producttype from registration order by id desc limit 1")))
    End Sub

    ''' <summary>Hides the menu pages the user's role has no right to (no role: every page).</summary>
    Private Sub HideLinksWithoutRight()
        ' With no role in session, or a null role, nothing is hidden and every link stays visible.
        If Session("RoleId") Is Nothing OrElse Session("RoleId") Is DBNull.Value Then Return
        ' Page names are lowercased so the match below ignores case.
        Dim rights = Db.Table("select pagename from role_rights where roleid = @p0", CInt(Session("RoleId"))).Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0)).ToLower()).ToList()
        For Each link In {hyreceivable, hyPayable, hypnewledger, hypgroupledger, hycheckintegrity, hypcollection, hypOutstandingAnalysis, hypStock,
                          hypinavtivparty, hypprevious, HYPACCOUNT, Hypclamount, hypproductgp, hypproductanalysis, hypnonmoving, hypbuyingpattern,
                          hypperformance, hypcallreport, hypsalesbill, hypusermangment, hypcreate, hypreminder, hypwtemplate, hyplinkwhatsapp,
                          hypcmpsetup, hyppricelist}.Concat(InsightLinks.Keys)
            ' A link is matched by the file name of its URL. For example, "~/CreditRisk.aspx"
            ' becomes "creditrisk.aspx". Visibility is set both ways on every load. Null links and
            ' links without a URL are left as they are.
            If link IsNot Nothing AndAlso link.NavigateUrl <> "" Then link.Visible = rights.Contains(IO.Path.GetFileName(link.NavigateUrl).ToLower())
        Next
    End Sub

    ''' <summary>The About panel: the stored registration.</summary>
    Private Sub ShowRegistration()
        ' Only the newest registration row (highest id) is used. With none, the labels keep their
        ' markup text.
        Dim reg = Db.Table("select * from registration order by id desc limit 1")
        If reg.Rows.Count = 0 Then Return
        Dim row = reg.Rows(0)
        lblCustid.Text = HttpUtility.HtmlEncode(row("custid"))
        lblsft.Text = HttpUtility.HtmlEncode(row("software"))
        lblsn.Text = HttpUtility.HtmlEncode(row("serialno"))
        lblsv.Text = HttpUtility.HtmlEncode(row("version"))
        ' A null expiry date shows blank instead of failing the date conversion.
        lblsexpdate.Text = If(row("subexpdate") Is DBNull.Value, "", CDate(row("subexpdate")).ToString("dd-MM-yyyy"))
        lbllexpdate.Text = If(row("licexpdate") Is DBNull.Value, "", CDate(row("licexpdate")).ToString("dd-MM-yyyy"))
        lbldlname.Text = HttpUtility.HtmlEncode(row("dealername"))
        lblppath.Text = HttpUtility.HtmlEncode(row("folder"))
    End Sub

    Protected Sub lnkyear_Click(sender As Object, e As EventArgs)
        ' The popup lists only the open company's years, ordered by their start date.
        dlyear.DataSource = Db.Table("select field01, field02, field03 from years where companyno = @p0 order by field02", CInt(Session("CompanyNo")))
        dlyear.DataBind()
        ModalPopupExtenderchangeyear.Show()
    End Sub

    Protected Sub dlyear_ItemCommand(source As Object, e As DataListCommandEventArgs)
        If e.CommandName <> "SelectYear" Then Return
        ' The command argument is split on "|" and only its first part is used, as the year
        ' number. A non-numeric first part makes CInt throw.
        Dim yearNo = CInt(Convert.ToString(e.CommandArgument).Split("|"c)(0))
        ' Requiring the open company's number here means a year of another company is ignored, and
        ' the session stays unchanged.
        Dim year = Db.Table("select field01, field02, field03 from years where field01 = @p0 and companyno = @p1", yearNo, CInt(Session("CompanyNo")))
        If year.Rows.Count = 0 Then Return
        Session("YearNo") = yearNo
        Session("YearFrom") = CDate(year.Rows(0)("field02"))
        Session("YearTo") = CDate(year.Rows(0)("field03"))
        ' Redirecting to the same URL reloads the current page under the new session year. Passing
        ' False lets the response finish normally instead of ending it at once.
        Response.Redirect(Request.RawUrl, False)
    End Sub

    Protected Sub dlyear_SelectedIndexChanged(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>
    ''' Stores each party's balance at the end of the year before the open one as its previous-year
    ''' amount (the figure the Previous Year Amount page shows and the analysis pages read).
    ''' </summary>
    Protected Sub btnupdatebal_Click(sender As Object, e As EventArgs)
        ' Every account of the company is updated, not only debtors. The stored amount is opening
        ' plus the signed vouchers strictly before the open year's start (@p1), with the company
        ' as @p0.
        Db.Execute("update accounts a set prevyearamt = a.opening + coalesce((select sum(" & PartyLedger.SignedSql(True, True) & ") " &
                   "from vouchers v where v.partyid = a.field01 and v.field02 < @p1), 0) where a.companyno = @p0", CInt(Session("CompanyNo")), CDate(Session("YearFrom")))
        Ui.Alert(Page, "Previous year balances updated.")
    End Sub

    Protected Sub lblCompanyName_Click(sender As Object, e As EventArgs)
        Response.Redirect("~/CompanyList.aspx", False)
    End Sub

    Protected Sub btnLogout_Click(sender As Object, e As EventArgs)
        ' The session is abandoned before the redirect, so the next request meets Page_Init's
        ' login check.
        Session.Abandon()
        Response.Redirect("~/LOGIN.aspx", False)
    End Sub

    ''' <summary>Asks the licence server again about the stored key and shows its answer.</summary>
    Protected Sub btnUpdate_Click(sender As Object, e As EventArgs)
        Dim reg = Db.Table("select custid, licensekey from registration order by id desc limit 1")
        ' With no registration row, an empty key and an empty customer id are sent to
        ' License.Check.
        Dim key = If(reg.Rows.Count = 0, "", Convert.ToString(reg.Rows(0)("licensekey")))
        Dim refusal = License.Check(key, If(reg.Rows.Count = 0, "", Convert.ToString(reg.Rows(0)("custid"))))
        ' The If operator shows the returned refusal text when it is not Nothing. Otherwise it
        ' shows the success message.
        Ui.Alert(Page, If(refusal, "Licence updated."))
    End Sub
End Class
