''' <summary>
''' UI tests for finding a requisition on the issue page, each run against the shared "App" fixture.
''' Each test seeds its own store, items, batches and requisition through the helper calls, opens
''' the page as a user of that store, and checks what the page shows. The tests reach the
''' requisition either by typing its number through Search or by passing Req_No or SlNo in the query
''' string. Store codes, requisition numbers and batch numbers differ per test so rows left by one
''' test do not match another's queries.
''' </summary>
<Collection("App")>
Public Class FindRequisitionTests

    Private ReadOnly app As App

    Public Sub New(app As App)
        Me.app = app
    End Sub

    ''' <summary>
    ''' Types a requisition number into the search box and returns only once the page has rewritten
    ''' the box with the number zero-padded to six digits, e.g. "12" becomes "000012". Callers can
    ''' then read the result straight away.
    ''' </summary>
    Private Sub Search(number As String)
        ' Empties and hides the message area first, so a message left from an earlier search
        ' cannot pass a later check on app.Message().
        app.Js("$('#divMessage').hide().text('')")
        Dim box As IWebElement = app.Find("#txtReqNo")
        box.Clear()
        box.SendKeys(number & Keys.Enter)
        ' Reads the box again rather than reusing the element, because the page may replace the
        ' input while loading the result.
        app.WaitUntil(Function() app.Find("#txtReqNo").GetAttribute("value") = number.PadLeft(6, "0"c))
    End Sub

    <Fact>
    Public Sub ShortNumberFindsRequisitionWithProposedBatchesAndTotals()
        AddStore(app, "J2")
        AddItem(app, "J2A", "Alpha Tab")
        AddItem(app, "J2B", "Beta Cap", 10, 2)
        AddBatch(app, "J2", "J2A", "A-LATE", 400, 300, 2.5D)
        AddBatch(app, "J2", "J2A", "A-EARLY", 100, 40, 2.4D)
        AddBatch(app, "J2", "J2B", "B-ONE", 200, 500, 5)
        AddRequisition(app, "J2R1", "000012", "J2", "J2A", 100, "J2B", 20)
        app.OpenPage("U2", "User Two", "J2")

        ' Only "12" is typed; the page must pad it to match requisition 000012.
        Search("12")

        Assert.Equal("Test Ward", app.Find("#txtOutlet").GetAttribute("value"))
        Assert.Equal(Date.Today.AddDays(-2).ToString("dd/MM/yyyy"), app.Find("#Div_Request_Date").Text)
        Assert.Equal(Date.Today.ToString("dd/MM/yyyy"), app.Find("#Div_Issue_Date").Text)
        Dim found = app.Rows()
        Assert.Equal(3, found.Count)
        ' The proposal fills A-EARLY's 40 first and takes the remaining 60 of the 100 requested
        ' from A-LATE, so A-EARLY sorts ahead despite being added second.
        Assert.Equal({"A-EARLY", "A-LATE", "B-ONE"}, found.Select(Function(r) App.Value(r, "hidBatchNo")).ToArray())
        Assert.Equal({"40", "60", "20"}, found.Select(Function(r) App.Value(r, "hidNoQty")).ToArray())
        ' hidbalqty is the requisition's balance per item, so both J2A batch rows repeat 100.
        Assert.Equal({"100", "100", "20"}, found.Select(Function(r) App.Value(r, "hidbalqty")).ToArray())
        ' hidQoh is the item's stock summed over all its batches: 300 + 40 = 340 for J2A, 500 for
        ' J2B.
        Assert.Equal({"340", "340", "500"}, found.Select(Function(r) App.Value(r, "hidQoh")).ToArray())
        ' 40 + 60 + 20 = 120 units proposed in total.
        Assert.Equal("120", app.Find("#lbltotissue").Text)
        ' Amount uses each batch's last AddBatch argument: 40 × 2.4 + 60 × 2.5 + 20 × 5 = 96 + 150
        ' + 100 = 346.00.
        Assert.Equal("346.00", app.Find("#lblamount").Text)
        Assert.True(app.Find("#btSave").Enabled)

        ' Focusing the third row's quantity box loads that item's detail labels: pack and box
        ' sizes from AddItem (10, 2), nothing issued yet, balance 20.
        found(2).FindElement(By.CssSelector("[id*=_txtIssueQty_]")).Click()
        Assert.Equal({"10", "2", "0", "20"}, {"#lblQtyinPack", "#lblQtyinBox", "#lblPrevissQty", "#lblBalQty"}.Select(Function(id) app.Find(id).Text).ToArray())
    End Sub

    <Fact>
    Public Sub AmountIsAtPurchaseRateWhenTheStoreSaysSo()
        ' amountOn "P" makes the store price issues at the batch's rate argument instead of its
        ' last positional value.
        AddStore(app, "A2", amountOn:="P")
        AddItem(app, "A2A", "Rate Item")
        AddBatch(app, "A2", "A2A", "A2-1", 100, 50, 9, rate:=1.5D)
        AddRequisition(app, "A2R1", "000026", "A2", "A2A", 10)
        app.OpenPage("U2", "User Two", "A2", "?Req_No=000026")

        Assert.Equal("10", app.Find("#lbltotissue").Text)
        ' 10 × 1.5 = 15.00; the positional 9 would have given 90.00.
        Assert.Equal("15.00", app.Find("#lblamount").Text)
    End Sub

    <Fact>
    Public Sub SearchWarnsInsteadOfListing()
        AddStore(app, "W2")
        AddItem(app, "W2A", "Warn Item")
        AddBatch(app, "W2", "W2A", "W-1", 100, 50, 1)
        AddItem(app, "W2N", "No Stock Item")
        AddRequisition(app, "W2R1", "000021", "W2", "W2A", 5)
        AddRequisition(app, "W2R2", "000022", "W2", "W2A", 5)
        AddRequisition(app, "W2R3", "000023", "W2", "W2A", 5)
        AddRequisition(app, "W2R4", "000024", "W2", "W2N", 5)
        ' Each update puts one requisition into a different refusal state: W2R1 cancelled, W2R2
        ' addressed to "P", W2R3 fully supplied. W2R4 asks for an item that has no batch.
        app.Execute("UPDATE STORE_REQ SET SRC_CANCEL = 'Y' WHERE SRC_SLNO = 'W2R1'")
        app.Execute("UPDATE STORE_REQ SET SRC_REQTO = 'P' WHERE SRC_SLNO = 'W2R2'")
        app.Execute("UPDATE STORE_REQ_DETL SET SRN_SUPQTY = SRN_QTY WHERE SRC_SLNO = 'W2R3'")
        app.OpenPage("U2", "User Two", "W2")

        ' Each pair is a typed number and its expected message; 999999 matches no requisition at
        ' all.
        For Each expected In {({"999999", "Invalid Requisition Number"}), ({"21", "Request Cancelled"}), ({"22", "Request to Pharmacy"}),
                              ({"23", "Request Already Issued"}), ({"24", "No Batch Found"})}
            Search(expected(0))
            Assert.Equal(expected(1), app.Message())
            ' Each refusal must also leave the grid empty, so rows from an earlier search cannot
            ' linger.
            Assert.Empty(app.Rows())
        Next
    End Sub

    <Fact>
    Public Sub StorePickingBatchesByHandListsOneRowPerItemWithoutBatch()
        ' batchSelection "Y" stops the page proposing batches, so the user picks them.
        AddStore(app, "Y2", batchSelection:="Y")
        AddItem(app, "Y2A", "Yankee Tab")
        AddItem(app, "Y2B", "Zulu Tab")
        AddBatch(app, "Y2", "Y2A", "Y-1", 100, 30, 1)
        AddBatch(app, "Y2", "Y2A", "Y-2", 200, 30, 1)
        AddRequisition(app, "Y2R1", "000025", "Y2", "Y2A", 10, "Y2B", 4)
        app.OpenPage("U2", "User Two", "Y2", "?Req_No=000025")

        Dim found = app.Rows()
        Assert.Equal({"Y2A", "Y2B"}, found.Select(Function(r) App.Value(r, "hidItCode")).ToArray())
        ' Rows carry no batch number because none is proposed.
        Assert.Equal({"", ""}, found.Select(Function(r) App.Value(r, "hidBatchNo")).ToArray())
        ' Y2A's two batches of 30 add up to 60; Y2B has no batch, so 0.
        Assert.Equal({"60", "0"}, found.Select(Function(r) App.Value(r, "hidQoh")).ToArray())
        ' With nothing proposed Save stays disabled.
        Assert.False(app.Find("#btSave").Enabled)
    End Sub

    <Fact>
    Public Sub LongRequisitionPagesAndNarrowsToPickedItems()
        AddStore(app, "P3")
        For Each code In {"P3A", "P3B", "P3C"}
            AddItem(app, code, "Item " & code)
            AddBatch(app, "P3", code, "B-" & code, 100, 50, 1)
        Next
        AddRequisition(app, "P3R1", "000031", "P3", "P3A", 5, "P3B", 5, "P3C", 5)
        ' MaxItems=2 limits each page to two of the three items.
        app.OpenPage("U3", "User Three", "P3", "?Req_No=000031&MaxItems=2")

        Assert.True(app.Find("#divPageNo").Displayed)
        ' The alert counts the rows on the current page against the requisition's item total.
        Assert.Equal("Showing items 2 of 3", app.Find("#divpendingAlert").Text)
        Assert.Equal({"P3A", "P3B"}, app.Rows().Select(Function(r) App.Value(r, "hidItCode")).ToArray())

        Assert.Equal({"1", "2"}, app.Driver.FindElements(By.CssSelector("#ddlPageNo option")).Select(Function(o) o.Text).ToArray())
        ' Choosing page 2 reloads the grid with the one remaining item.
        app.Find("#ddlPageNo option[value='2']").Click()
        app.WaitUntil(Function() app.Rows().Count = 1)
        Assert.Equal("P3C", App.Value(app.Rows()(0), "hidItCode"))
        Assert.Equal("Showing items 1 of 3", app.Find("#divpendingAlert").Text)

        ' The item list narrows the grid to the ticked items; the alert total still reads 3.
        app.Find("#btnItemList").Click()
        app.Find("#chkP3B").Click()
        app.Find("#btnItemOk").Click()
        app.WaitUntil(Function() app.Rows().Count = 1 AndAlso App.Value(app.Rows()(0), "hidItCode") = "P3B")
        Assert.Equal("Showing items 1 of 3", app.Find("#divpendingAlert").Text)
    End Sub

    <Fact>
    Public Sub SavedIssueOpensReadOnlyAndShowsWhenCancelled()
        AddStore(app, "V8")
        AddItem(app, "V8A", "Victor Tab")
        AddItem(app, "V8B", "Whiskey Tab")
        AddRequisition(app, "V8R1", "000081", "V8", "V8A", 10)
        ' Stock row 9801 is of V8B, and the issue detail below issues it against requested item
        ' V8A, so the saved line must show both names.
        app.Execute("INSERT INTO STORE_STOCK (ITC_SLNO, ST_CODE, IT_CODE, ITC_BATCHNO, ITN_QTY, ITN_MRP) VALUES (9801, 'V8', 'V8B', 'VB-1', 20, 2)")
        ' SIN_AMOUNT 16 matches the detail's 8 units × MRP 2.
        app.Execute("INSERT INTO STORE_ISSUE (SIC_SLNO, SI_NO, ST_CODE, SRC_SLNO, OU_CODE, SID_DATE, SIC_ISSUEDBY, SIC_RECVDBY, SIN_AMOUNT) VALUES ('SIV8000001', 7, 'V8', 'V8R1', 'OUT', CURDATE(), 'Ivan', 'Rita', 16)")
        app.Execute("INSERT INTO STORE_ISSUE_DETL (SIC_SLNO, SIN_ORDER, IT_CODE, SMC_ISSITCODE, ITC_SLNO, ITC_BATCHNO, ITN_MRP, ITN_PRATE, SIN_QTY, SIN_UOMQTY) VALUES ('SIV8000001', 1, 'V8A', 'V8B', 9801, 'VB-1', 2, 1, 8, 8)")
        GrantRights(app, "U8", "ALLOW_STOREISSUE_DELETE", "ALLOW_STOREISSUE_PRINT", "ALLOW_STOREISSUE_PRINTDELIVERYCHELLAN")
        app.OpenPage("U8", "User Eight", "V8", "?SlNo=SIV8000001")

        Assert.Equal("7", app.Find("#divIssueNo").Text)
        Assert.Equal("000081", app.Find("#txtReqNo").GetAttribute("value"))
        Assert.Equal("Test Ward", app.Find("#txtOutlet").GetAttribute("value"))
        Assert.Equal("Ivan", app.Find("#txtIssuedBy").GetAttribute("value"))
        Assert.Equal("Rita", app.Find("#txtReceivedBy").GetAttribute("value"))
        Dim line As IWebElement = app.Find("#tblIssuedItems tbody tr")
        Assert.Contains("Victor Tab", line.Text)
        Assert.Contains("Whiskey Tab", line.Text)
        Assert.Contains("VB-1", line.Text)
        Assert.Equal("8", app.Find("#lbltotissue").Text)
        Assert.Equal("16.00", app.Find("#lblamount").Text)
        ' An opened saved issue turns Save into Delete, enabled here because U8 holds the delete
        ' right.
        Assert.Equal("Delete [Alt+L]", app.Find("#btSave").GetAttribute("value"))
        Assert.True(app.Find("#btSave").Enabled)
        ' divCancel is not rendered at all for a live issue, so the test counts elements instead
        ' of checking visibility.
        Assert.Empty(app.Driver.FindElements(By.Id("divCancel")))

        ' Cancelling in the database and then refreshing shows the page re-reads the state on
        ' every load.
        app.Execute("UPDATE STORE_ISSUE SET SIC_CANCEL = 'Y' WHERE SIC_SLNO = 'SIV8000001'")
        app.Driver.Navigate().Refresh()
        app.WaitUntil(Function() app.Driver.FindElements(By.Id("divCancel")).Count = 1)
        Assert.True(app.Find("#divCancel").Displayed)
        Assert.False(app.Find("#btSave").Enabled)
        Assert.False(app.Find("#btnPrint").Enabled)
        Assert.False(app.Find("#btnDelivery").Enabled)
    End Sub

End Class
