Imports System.IO
Imports MySqlConnector
Imports OpenQA.Selenium.Chrome

''' <summary>
''' Starts the application as the README does (scripts/start.sh), clears the rows earlier runs
''' left, and drives the page in headless Chromium. Shared by every test.
''' </summary>
Public Class App
    Implements IDisposable

    Public Const BaseUrl As String = "http://127.0.0.1:8080/"
    Public Const PageUrl As String = BaseUrl & "PharmacyStore/StoreIssueNew.aspx"
    ''' <summary>
    ''' Each helper query opens a fresh connection with this string.
    ''' </summary>
    Private Const ConnectionString As String = "Server=127.0.0.1;Port=3307;Database=storeissue;User ID=storeissue;Password=storeissue;SslMode=None"
    Public ReadOnly Root As String
    Public ReadOnly Driver As ChromeDriver

    Public Sub New()
        Root = AppContext.BaseDirectory
        ' The folder holding scripts/start.sh is taken as the root and is later the working
        ' directory for both scripts.
        Do Until File.Exists(Path.Combine(Root, "scripts", "start.sh"))
            ' TrimEnd drops the trailing separator BaseDirectory ends with; without it
            ' GetDirectoryName would return the same folder and the loop would never climb.
            Root = Path.GetDirectoryName(Root.TrimEnd("/"c))
        Loop
        RunScript("start.sh")
        Execute("DELETE FROM STORE_ISSUE_DETL; DELETE FROM STORE_ISSUE; DELETE FROM STORE_REQ_DETL; DELETE FROM STORE_REQ; DELETE FROM STORE_STOCK;" &
                " DELETE FROM OUTLET_STOCK; DELETE FROM OUTLET; DELETE FROM ITEM; DELETE FROM USER_MENU; DELETE FROM STORE_COUNTER WHERE ST_CODE <> 'ST1'; DELETE FROM HOSPITAL WHERE MH_CODE <> 'H1'")
        Dim service As ChromeDriverService = ChromeDriverService.CreateDefaultService("/usr/bin", "chromedriver")
        Dim options As New ChromeOptions With {.BinaryLocation = "/usr/bin/chromium"}
        ' A new temporary profile directory is used for each fixture, so no cookies or cache from
        ' another browser run carry over.
        options.AddArguments("--headless", "--no-sandbox", "--disable-gpu", "--disable-quic", "--no-first-run", "--disable-background-networking",
                             "--disable-component-update", "--disable-sync", "--window-size=1600,1000",
                             "--user-data-dir=" & Directory.CreateTempSubdirectory("chromium").FullName)
        Driver = New ChromeDriver(service, options)
    End Sub

    Private Sub RunScript(name As String)
        ' Output is read to the end before WaitForExit, so a full output pipe cannot stall the
        ' script. A non-zero exit throws so the fixture fails at once.
        Dim info As New ProcessStartInfo("bash", Path.Combine(Root, "scripts", name)) With {.WorkingDirectory = Root, .RedirectStandardOutput = True}
        Using process As Process = Process.Start(info)
            process.StandardOutput.ReadToEnd()
            process.WaitForExit()
            If process.ExitCode <> 0 Then Throw New InvalidOperationException(name & " failed with exit code " & process.ExitCode)
        End Using
    End Sub

    Public Function Execute(sql As String, ParamArray values() As Object) As Integer
        Return CInt(Run(sql, values, Function(cmd) cmd.ExecuteNonQuery()))
    End Function

    Public Function Scalar(sql As String, ParamArray values() As Object) As Object
        Return Run(sql, values, Function(cmd) cmd.ExecuteScalar())
    End Function

    Private Function Run(sql As String, values() As Object, action As Func(Of MySqlCommand, Object)) As Object
        Using con As New MySqlConnection(ConnectionString)
            con.Open()
            Dim cmd As New MySqlCommand(sql, con)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            Return action(cmd)
        End Using
    End Function

    ''' <summary>Signs in through the stand-in and opens the page with the query given.</summary>
    Public Sub OpenPage(user As String, userName As String, store As String, Optional query As String = "", Optional hospital As String = "H1")
        Driver.Manage().Cookies.DeleteAllCookies()
        Driver.Navigate().GoToUrl(BaseUrl & "SignIn.aspx?UserCode=" & user & "&UserName=" & Uri.EscapeDataString(userName) & "&HoCode=" & hospital & "&StoreCounter=" & store &
                                  "&ReturnUrl=" & Uri.EscapeDataString("/PharmacyStore/StoreIssueNew.aspx" & query))
        ' The page counts as ready once loading completes, the ASP.NET AJAX Sys object exists and
        ' the page script defines SetQuantity.
        WaitUntil(Function() Js("return document.readyState == 'complete' && typeof Sys != 'undefined' && typeof SetQuantity == 'function'"))
    End Sub

    Public Function Js(script As String, ParamArray args() As Object) As Object
        Return Driver.ExecuteScript(script, args)
    End Function

    Public Function Find(css As String) As IWebElement
        Return Driver.FindElement(By.CssSelector(css))
    End Function

    ''' <summary>The item rows of the screen.</summary>
    Public Function Rows() As IReadOnlyList(Of IWebElement)
        Return Driver.FindElements(By.CssSelector("#divItem tr.repeater-row"))
    End Function

    ''' <summary>A control of an item row by its server id.</summary>
    Public Shared Function Field(row As IWebElement, id As String) As IWebElement
        ' Repeater controls carry their server id between underscores in the client id, so the
        ' match finds the control inside the given row.
        Return row.FindElement(By.CssSelector("[id*=_" & id & "_]"))
    End Function

    Public Shared Function Value(row As IWebElement, id As String) As String
        Return Field(row, id).GetAttribute("value")
    End Function

    ''' <summary>Waits until the condition holds and no partial post-back is running.</summary>
    Public Sub WaitUntil(condition As Func(Of Boolean), Optional seconds As Integer = 20)
        Dim deadline As Date = Date.Now.AddSeconds(seconds)
        Do
            Try
                ' The condition is tried only while no partial post-back is running, so it does
                ' not read a row an update panel is replacing. WebDriverExceptions, stale elements
                ' among them, are swallowed and the check is polled again every 100 ms.
                If CBool(Js("return typeof Sys == 'undefined' || !Sys.WebForms || !Sys.WebForms.PageRequestManager.getInstance().get_isInAsyncPostBack()")) AndAlso condition() Then Return
            Catch ex As WebDriverException
            End Try
            ' By default a condition that never holds fails the test after 20 seconds.
            If Date.Now > deadline Then Throw New TimeoutException("condition not met in " & seconds & " s")
            Threading.Thread.Sleep(100)
        Loop
    End Sub

    ''' <summary>Clicks the button with the text in the open dialog's button pane.</summary>
    Public Sub ClickDialogButton(text As String)
        ' First throws if the pane has no button with that exact text.
        Driver.FindElements(By.CssSelector(".ui-dialog-buttonpane button")).First(Function(b) b.Text = text).Click()
    End Sub

    ''' <summary>The message the page's ShowError shows, once one shows.</summary>
    Public Function Message() As String
        ' Returns only once the message box is displayed, so calling it when no message comes
        ' times out.
        WaitUntil(Function() Find("#divMessage").Displayed)
        Return Find("#divMessage").Text
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Driver.Quit()
        RunScript("stop.sh")
    End Sub

End Class

''' <summary>
''' The collection fixture gives every class marked Collection("App") one shared App instance, and
''' xUnit runs those classes one after another.
''' </summary>
<CollectionDefinition("App")>
Public Class AppCollection
    Implements ICollectionFixture(Of App)
End Class

''' <summary>Rows the tests put into the store database.</summary>
Public Module TestData

    Public Sub AddStore(app As App, code As String, Optional batchSelection As String = "N", Optional excess As String = "N", Optional amountOn As String = "M", Optional issueByLogin As String = "Y", Optional hospital As String = "H1")
        ' The code is also used as the description. The hospital is bound as @p5 to match the
        ' column order.
        app.Execute("INSERT INTO STORE_COUNTER (ST_CODE, ST_DESC, MH_CODE, PSC_BATCHSELECTION, PSC_EXCESSQTY, PSC_SIAMT, PSC_ISSUEBYLOGINUSER) VALUES (@p0, @p0, @p5, @p1, @p2, @p3, @p4)",
                    code, batchSelection, excess, amountOn, issueByLogin, hospital)
    End Sub

    Public Sub AddItem(app As App, code As String, description As String, Optional strip As Integer = 10, Optional pack As Integer = 5)
        app.Execute("INSERT INTO ITEM (IT_CODE, ITC_DESC, ITN_STRIP, ITN_PACK) VALUES (@p0, @p1, @p2, @p3)", code, description, strip, pack)
    End Sub

    Public Sub AddBatch(app As App, store As String, item As String, batchNo As String, expiresInDays As Integer, qty As Decimal, mrp As Decimal, Optional rate As Decimal = 1)
        ' Expiry is counted in days from today, so fewer days means a batch that expires earlier.
        app.Execute("INSERT INTO STORE_STOCK (ST_CODE, IT_CODE, ITC_BATCHNO, ITD_EXPDATE, ITN_QTY, ITN_MRP, ITN_PRATE) VALUES (@p0, @p1, @p2, DATE_ADD(CURDATE(), INTERVAL @p3 DAY), @p4, @p5, @p6)",
                    store, item, batchNo, expiresInDays, qty, mrp, rate)
    End Sub

    ''' <summary>A requisition of the outlet OUT (created once) on the store; lines are item code and quantity pairs.</summary>
    Public Sub AddRequisition(app As App, serial As String, number As String, store As String, ParamArray lines() As Object)
        ' INSERT IGNORE lets every requisition call this without failing once the outlet exists.
        app.Execute("INSERT IGNORE INTO OUTLET (OU_CODE, OUC_DESC) VALUES ('OUT', 'Test Ward')")
        app.Execute("INSERT INTO STORE_REQ (SRC_SLNO, SR_NO, ST_CODE, OU_CODE, SRD_DATE) VALUES (@p0, @p1, @p2, 'OUT', DATE_SUB(CURDATE(), INTERVAL 2 DAY))", serial, number, store)
        ' Lines come in item and quantity pairs numbered 1, 2, and so on. For example, ("A", 5,
        ' "B", 5) gives order 1 for A and order 2 for B, and each quantity fills both SRN_QTY and
        ' SRN_UOMQTY.
        For i As Integer = 0 To lines.Length - 1 Step 2
            app.Execute("INSERT INTO STORE_REQ_DETL (SRC_SLNO, SRN_ORDER, IT_CODE, SRN_QTY, SRN_UOMQTY) VALUES (@p0, @p1, @p2, @p3, @p3)", serial, i \ 2 + 1, lines(i), lines(i + 1))
        Next
    End Sub

    Public Sub GrantRights(app As App, user As String, ParamArray rights() As String)
        For Each right As String In rights
            ' Rights are stored under hospital H1 and module PS, whatever hospital the user signs
            ' in with.
            app.Execute("INSERT INTO USER_MENU (MH_CODE, USER_CODE, MODULE_CODE, CMENU_UNIQUEID) VALUES ('H1', @p0, 'PS', @p1)", user, right)
        Next
    End Sub

End Module
