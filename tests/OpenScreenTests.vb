''' <summary>
''' UI tests for the page's first load: the next issue number, who is filled in as issuer, that the
''' receiver field is mandatory, and, in the second test, the hospital list for a central store. The
''' first test also shows that the page sends a visitor without cookies to the sign-in page.
''' </summary>
<Collection("App")>
Public Class OpenScreenTests

    Private ReadOnly app As App

    Public Sub New(app As App)
        Me.app = app
    End Sub

    <Fact>
    Public Sub OpenShowsNextIssueNumberIssuerAndMandatoryReceiver()
        app.Execute("INSERT INTO STORE_COUNTER (ST_CODE, ST_DESC, MH_CODE, PSC_ISSUEBYLOGINUSER) VALUES ('J1', 'Job one store', 'H1', 'Y')")
        ' An existing issue numbered 41 for store J1 makes the page offer 42 next.
        app.Execute("INSERT INTO STORE_ISSUE (SIC_SLNO, SI_NO, ST_CODE, SRC_SLNO, OU_CODE, SID_DATE, SIC_ISSUEDBY) VALUES ('SIJ1000041', 41, 'J1', 'R', 'O', CURDATE(), 'x')")

        app.OpenPage("J1USER", "Joan Issuer", "J1")

        Assert.Equal("42", app.Find("#tempIssueNo").Text)
        Assert.Equal("Joan Issuer", app.Find("#txtIssuedBy").GetAttribute("value"))
        Assert.Contains("Mandatory", app.Find("#txtReceivedBy").GetAttribute("class"))

        app.Driver.Manage().Cookies.DeleteAllCookies()
        ' Without the session cookies the page redirects to sign-in.
        app.Driver.Navigate().GoToUrl(App.PageUrl)
        Assert.Contains("/SignIn.aspx", app.Driver.Url)
    End Sub

    <Fact>
    Public Sub CentralStoreListsHospitalsAndIssuerIsLeftToTheUserWhenSettingsSayNo()
        app.Execute("INSERT INTO HOSPITAL (MH_CODE, MH_NAME, MH_CENTRALSTORE) VALUES ('HC', 'Central Hospital', 'Y')")
        ' issueByLogin "N" leaves the issuer field blank for the user to fill.
        AddStore(app, "J1C", issueByLogin:="N", hospital:="HC")

        app.OpenPage("J1C", "Carl Central", "J1C", hospital:="HC")

        Assert.True(app.Find("#hospname").Displayed)
        Assert.Equal({"Central Hospital", "Main Hospital"}, app.Driver.FindElements(By.CssSelector("#ddlHospital option")).Select(Function(o) o.Text).ToArray())
        Assert.Equal("", app.Find("#txtIssuedBy").GetAttribute("value"))
        ' No issues exist yet for J1C, so numbering starts at 1.
        Assert.Equal("1", app.Find("#tempIssueNo").Text)
    End Sub

End Class
