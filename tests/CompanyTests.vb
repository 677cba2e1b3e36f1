Imports Xunit

Public Class CompanyTests
    <Fact>
    Public Sub OpeningACompanyShowsItAndItsYearInTheMaster()
        Dim companyNo = NewCompany("Alpha & Sons")
        Dim browser = OpenCompany(companyNo)
        Dim page = browser.Get("PriceList.aspx")
        Assert.Equal("Alpha & Sons", page.Text("lblCompanyName"))
        Assert.Equal(companyNo.ToString(), page.Text("lblcmpno"))
        Dim from = New Date(If(Today.Month >= 4, Today.Year, Today.Year - 1), 4, 1)
        Assert.Equal(from.ToString("dd-MM-yyyy") & " - " & from.AddYears(1).AddDays(-1).ToString("dd-MM-yyyy"), page.Text("lnkyear"))
    End Sub
End Class
