''' <summary>
''' UI tests for saving, deleting and printing an issue, checked both on the page and directly in
''' the database. Most tests open the same seeded requisition through OpenRequisition, which
''' proposes 40 from the early batch and 60 from the late one. Save fills the receiver, clicks Save
''' and leaves the outcome to app.Message(). Stock reads a batch's remaining quantity, so each test
''' can prove what a save or delete did to stock. Each test uses its own store code, and the stock
''' and issue queries filter by that code.
''' </summary>
<Collection("App")>
Public Class SaveDeletePrintTests

    Private ReadOnly app As App

    Public Sub New(app As App)
        Me.app = app
    End Sub

    ''' <summary>A store that proposes batches, an item with batches of 40 (early) and 300, a requisition for 100 of it, opened.</summary>
    Private Sub OpenRequisition(store As String, user As String, Optional issueByLogin As String = "Y")
        AddStore(app, store, issueByLogin:=issueByLogin)
        AddItem(app, store & "I", "Item " & store)
        AddBatch(app, store, store & "I", store & "-LATE", 400, 300, 2.5D)
        AddBatch(app, store, store & "I", store & "-EARLY", 100, 40, 2.4D)
        AddRequisition(app, store & "R", "000070", store, store & "I", 100)
        ' Paefrom carries an escaped return URL that the Close button later navigates to.
        app.OpenPage(user, "User " & user, store, "?Req_No=000070&Paefrom=" & Uri.EscapeDataString("/SignIn.aspx?back=1"))
    End Sub

    Private Sub Save(Optional receivedBy As String = "Ward Nurse")
        ' Clears any old message so the next app.Message() reflects only this save.
        app.Js("$('#divMessage').hide().text('')")
        app.Find("#txtReceivedBy").Clear()
        app.Find("#txtReceivedBy").SendKeys(receivedBy)
        ' Waits for Save to become enabled, since the page may still be loading the requisition.
        app.WaitUntil(Function() app.Find("#btSave").Enabled)
        app.Find("#btSave").Click()
    End Sub

    Private Function Stock(store As String, batch As String) As Decimal
        Return CDec(app.Scalar("SELECT ITN_QTY FROM STORE_STOCK WHERE ST_CODE = @p0 AND ITC_BATCHNO = @p1", store, batch))
    End Function

    <Fact>
    Public Sub SaveStoresTheIssueTakesStockAndShowsIt()
        OpenRequisition("S7", "U7")
        Dim number As String = app.Find("#tempIssueNo").Text
        Save()

        Assert.Equal("Data Saved Successfully", app.Message())
        app.WaitUntil(Function() app.Find("#btSave").GetAttribute("value") = "Delete [Alt+L]")
        Assert.Equal(number, app.Find("#divIssueNo").Text)
        Assert.Equal(2, app.Driver.FindElements(By.CssSelector("#tblIssuedItems tbody tr")).Count)
        ' Early batch 40 − 40 = 0, late batch 300 − 60 = 240.
        Assert.Equal(0D, Stock("S7", "S7-EARLY"))
        Assert.Equal(240D, Stock("S7", "S7-LATE"))
        Assert.Equal(100D, CDec(app.Scalar("SELECT SRN_SUPQTY FROM STORE_REQ_DETL WHERE SRC_SLNO = 'S7R'")))
        Assert.Equal("Y", CStr(app.Scalar("SELECT SRC_CLOSE FROM STORE_REQ WHERE SRC_SLNO = 'S7R'")))
        Assert.Equal(number, app.Scalar("SELECT SI_NO FROM STORE_ISSUE WHERE ST_CODE = 'S7'").ToString())
        ' 40 × 2.4 + 60 × 2.5 = 96 + 150 = 246.
        Assert.Equal(246D, CDec(app.Scalar("SELECT SIN_AMOUNT FROM STORE_ISSUE WHERE ST_CODE = 'S7'")))
    End Sub

    <Fact>
    Public Sub DeleteCancelsTheIssueWithTheReasonAndGivesBackStockAndBalance()
        OpenRequisition("D9", "U9")
        GrantRights(app, "U9", "ALLOW_STOREISSUE_DELETE")
        Save()
        app.WaitUntil(Function() app.Find("#btSave").GetAttribute("value") = "Delete [Alt+L]")
        ' Clears the save message so the delete message is read fresh.
        app.Js("$('#divMessage').hide().text('')")

        ' After saving, the same button deletes; it asks for a reason in a dialog first.
        app.Find("#btSave").Click()
        app.WaitUntil(Function() app.Find("#txtremarks").Displayed)
        app.Find("#txtremarks").SendKeys("Wrong ward")
        app.ClickDialogButton("OK")

        Assert.Equal("Data Deleted Successfully", app.Message())
        app.WaitUntil(Function() app.Driver.FindElements(By.Id("divCancel")).Count = 1)
        Assert.Equal({"Y", "Wrong ward"}, {"SIC_CANCEL", "SIC_CANREMARKS"}.Select(Function(c) CStr(app.Scalar("SELECT " & c & " FROM STORE_ISSUE WHERE ST_CODE = 'D9'"))).ToArray())
        ' Deleting returns the issued 40 and 60 to their batches and zeroes the supplied quantity,
        ' reopening the requisition.
        Assert.Equal(40D, Stock("D9", "D9-EARLY"))
        Assert.Equal(300D, Stock("D9", "D9-LATE"))
        Assert.Equal(0D, CDec(app.Scalar("SELECT SRN_SUPQTY FROM STORE_REQ_DETL WHERE SRC_SLNO = 'D9R'")))
        Assert.Equal("N", CStr(app.Scalar("SELECT SRC_CLOSE FROM STORE_REQ WHERE SRC_SLNO = 'D9R'")))
    End Sub

    <Fact>
    Public Sub SaveChecksStopWithTheirMessages()
        ' issueByLogin "N" lets the issuer field be cleared, so its check can be reached. Each
        ' check is run in turn with the fields before it already valid.
        OpenRequisition("C7", "U7C", issueByLogin:="N")
        Dim issuedBy As IWebElement = app.Find("#txtIssuedBy")
        issuedBy.Clear()
        Save()
        Assert.Equal("Please Enter Issued By Name", app.Message())
        issuedBy = app.Find("#txtIssuedBy")
        issuedBy.SendKeys("Issuer")

        Save("")
        Assert.Equal("Please Enter Received By Name", app.Message())

        ' The cancel flag is set only after the page loaded, so the refusal comes from the
        ' save-time check, then reset for the next checks.
        app.Execute("UPDATE STORE_REQ SET SRC_CANCEL = 'Y' WHERE SRC_SLNO = 'C7R'")
        Save()
        Assert.Equal("Request has already been cancelled", app.Message())
        app.Execute("UPDATE STORE_REQ SET SRC_CANCEL = 'N' WHERE SRC_SLNO = 'C7R'")

        Dim late As IWebElement = App.Field(app.Rows()(1), "txtIssueQty")
        late.Clear()
        ' 40 on the early row + 70 = 110, over the 100 requested.
        late.SendKeys("70")
        Save()
        Assert.Equal("Issuing Qty for the Item Item C7 is Greater than Requested/Balance Qty", app.Message())

        late = App.Field(app.Rows()(1), "txtIssueQty")
        late.Clear()
        late.SendKeys("60")
        ' Stock drops to 10 under the 40 proposed, so the save-time stock check fails and marks
        ' row 0.
        app.Execute("UPDATE STORE_STOCK SET ITN_QTY = 10 WHERE ITC_BATCHNO = 'C7-EARLY'")
        Save()
        Assert.Equal("Insufficient batch stock for the Item Item C7", app.Message())
        Assert.Contains("rowError", app.Rows()(0).GetAttribute("class"))
        ' The refused save writes no issue and leaves the late batch untouched.
        Assert.Equal(0L, CLng(app.Scalar("SELECT COUNT(*) FROM STORE_ISSUE WHERE ST_CODE = 'C7'")))
        Assert.Equal(300D, Stock("C7", "C7-LATE"))
    End Sub

    <Fact>
    Public Sub SaveLeavesOutARowWithAnEmptyQuantity()
        OpenRequisition("E7", "U7E")
        ' Clearing the late row's quantity leaves it out, so only the early 40 is issued.
        App.Field(app.Rows()(1), "txtIssueQty").Clear()
        Save()
        Assert.Equal("Data Saved Successfully", app.Message())
        Assert.Equal(0D, Stock("E7", "E7-EARLY"))
        Assert.Equal(300D, Stock("E7", "E7-LATE"))
    End Sub

    <Fact>
    Public Sub SingleRowWithoutQuantityIsRefused()
        AddStore(app, "Z7")
        AddItem(app, "Z7I", "Item Z7")
        AddBatch(app, "Z7", "Z7I", "Z7-1", 100, 50, 1)
        AddRequisition(app, "Z7R", "000071", "Z7", "Z7I", 10)
        app.OpenPage("U7Z", "User Z", "Z7", "?Req_No=000071")
        App.Field(app.Rows()(0), "txtIssueQty").Clear()
        ' A single row set to 0 leaves nothing to issue, so the save is refused.
        App.Field(app.Rows()(0), "txtIssueQty").SendKeys("0")
        Save()
        Assert.Equal("Issue quantity must be greater than 0", app.Message())
    End Sub

    <Fact>
    Public Sub RightsGiveDeletePrintAndChallanAndCloseGoesBack()
        OpenRequisition("R11", "U11")
        Save()
        app.WaitUntil(Function() app.Find("#btSave").GetAttribute("value") = "Delete [Alt+L]")
        Dim serial As String = CStr(app.Scalar("SELECT SIC_SLNO FROM STORE_ISSUE WHERE ST_CODE = 'R11'"))
        Dim query As String = "?SlNo=" & serial & "&Paefrom=" & Uri.EscapeDataString("/SignIn.aspx?back=1")

        GrantRights(app, "U11", "ALLOW_STOREISSUE_PRINT")
        app.OpenPage("U11", "User U11", "R11", query)
        ' With only the print right, Delete and delivery are not rendered at all.
        Assert.Empty(app.Driver.FindElements(By.Id("btSave")))
        Assert.True(app.Find("#btnPrint").Enabled)
        Assert.Empty(app.Driver.FindElements(By.Id("btnDelivery")))

        GrantRights(app, "U11", "ALLOW_STOREISSUE_PRINTDELIVERYCHELLAN", "ALLOW_STOREISSUE_DELETE")
        app.OpenPage("U11", "User U11", "R11", query)
        Assert.True(app.Find("#btSave").Enabled)
        ' Replaces window.print with a counter so the test can see print calls without a real
        ' print dialog.
        app.Js("window.printed = 0; window.print = function () { window.printed++; };")
        app.Find("#btnPrint").Click()
        Assert.Equal(1L, CLng(app.Js("return window.printed")))
        app.Find("#btnDelivery").Click()
        app.WaitUntil(Function() app.Find("#divDeliveryChallan").Displayed)
        ' Delivery first shows its dialog; printing happens only on Yes.
        Assert.Equal(1L, CLng(app.Js("return window.printed")))
        app.ClickDialogButton("Yes")
        Assert.Equal(2L, CLng(app.Js("return window.printed")))

        ' Close navigates to the Paefrom URL given in the query.
        app.Find("#CloseButton").Click()
        app.WaitUntil(Function() app.Driver.Url.Contains("back=1"))
    End Sub

End Class
