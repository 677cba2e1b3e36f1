Imports System.Globalization

''' <summary>
''' The call log a report row opens (Collection, Mobile Collection, Reminder; Inactive Party): the party's
''' calls, the remarks list, Add Remarks and Save. The lost script that opened the call panel is replaced by
''' a __doPostBack link (Link) whose argument, the party id, the page reads back with Opened.
''' Calls are the rows of `calls` that Call Report, Follow Up Today and Call Conversion read.
''' </summary>
Public NotInheritable Class CallLog

    ''' <summary>A link posting the party id back to the page, aimed at a control that raises no event (e.g. the report's literal).</summary>
    Public Shared Function Link(target As Control, partyId As Integer, text As String) As String
        Return "<a href=""javascript:" & HttpUtility.HtmlAttributeEncode(target.Page.ClientScript.GetPostBackEventReference(target, partyId.ToString())) & """>" & HttpUtility.HtmlEncode(text) & "</a>"
    End Function

    ''' <summary>The party id a Link of this target posted back; Nothing when the request came from elsewhere.</summary>
    Public Shared Function Opened(target As Control) As Integer?
        Dim request = target.Page.Request
        Dim id As Integer
        If request.Form("__EVENTTARGET") = target.UniqueID AndAlso Integer.TryParse(request.Form("__EVENTARGUMENT"), id) Then Return id
        Return Nothing
    End Function

    ''' <summary>The party's calls, latest first (CALLDATE, REMINDERDATE, REMARKS, EXTRA_REMARKS, PROMISEBILL, PROMISEFREIGHT); the last few, or all with 0.</summary>
    Public Shared Function Calls(companyNo As Integer, partyId As Integer, Optional last As Integer = 0) As DataTable
        Return Db.Table("select calldate as ""CALLDATE"", reminderdate as ""REMINDERDATE"", remarks as ""REMARKS"", extra_remarks as ""EXTRA_REMARKS"", promisebill as ""PROMISEBILL"", " &
                        "promisefreight as ""PROMISEFREIGHT"" from calls where companyno = @p0 and partyid = @p1 order by calldate desc, id desc" & If(last > 0, " limit " & last, ""), companyNo, partyId)
    End Function

    ''' <summary>The company's remarks list (sqlremid, REMARKS).</summary>
    Public Shared Function Remarks(companyNo As Integer) As DataTable
        Return Db.Table("select sqlremid, remarks as ""REMARKS"" from remarks where companyno = @p0 order by remarks", companyNo)
    End Function

    ''' <summary>Add Remarks: the typed remark joins the list; Nothing, or why not.</summary>
    Public Shared Function AddRemark(companyNo As Integer, text As String) As String
        If text.Trim() = "" Then Return "Please enter a remark."
        Db.Execute("insert into remarks (companyno, remarks) values (@p0, @p1)", companyNo, text.Trim())
        Return Nothing
    End Function

    ''' <summary>
    ''' Save: a call of the company's party dated today, its reminder the given number of days later, with the
    ''' promised amounts (blank: 0) and the remarks. Nothing, or why nothing was stored.
    ''' </summary>
    Public Shared Function Save(companyNo As Integer, partyId As String, days As String, promiseBill As String, promiseFreight As String, remark As String, otherRemark As String, userName As String) As String
        Dim party, after As Integer
        Dim bill, freight As Decimal
        If Not Integer.TryParse(partyId, party) Then Return "Please select a party."
        If Not Integer.TryParse(days.Trim(), NumberStyles.None, CultureInfo.InvariantCulture, after) Then Return "Please enter the reminder days as a number."
        Decimal.TryParse(promiseBill, NumberStyles.Number, CultureInfo.InvariantCulture, bill)
        Decimal.TryParse(promiseFreight, NumberStyles.Number, CultureInfo.InvariantCulture, freight)
        Dim stored = Db.Execute("insert into calls (companyno, partyid, calldate, reminderdate, remarks, extra_remarks, promisebill, promisefreight, username) " &
                                "select @p0, field01, @p2, @p3, @p4, @p5, @p6, @p7, @p8 from accounts where field01 = @p1 and companyno = @p0",
                                companyNo, party, Today, Today.AddDays(after), remark.Trim(), otherRemark.Trim(), bill, freight, userName)
        Return If(stored = 0, "Please select a party.", Nothing)
    End Function
End Class
