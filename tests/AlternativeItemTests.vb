''' <summary>
''' Drives the Store Issue screen through its alternative-item path, where a requisition line is
''' served by a different item found by a typed search. Each test seeds its own store, items,
''' batches, requisition and menu right through the shared App fixture, then signs in with OpenPage.
''' It then uses PickAlternative to swap the item before saving. The first test follows one
''' alternative through batch choice, saving and the issued-items list. The second puts the same
''' alternative on two rows and expects the save to be refused with nothing written.
''' </summary>
<Collection("App")>
Public Class AlternativeItemTests

    Private ReadOnly app As App

    Public Sub New(app As App)
        Me.app = app
    End Sub

    ''' <summary>
    ''' Ticks the row's alternative box, types a search word and waits for suggestions. The word
    ''' must match exactly one item, whose text must start with the expected description, so that
    ''' single entry can be clicked.
    ''' </summary>
    Private Sub PickAlternative(rowIndex As Integer, word As String, expected As String)
        App.Field(app.Rows()(rowIndex), "chkAlternativeItem").Click()
        App.Field(app.Rows()(rowIndex), "txtAlternativeItem").SendKeys(word)
        app.WaitUntil(Function() app.Driver.FindElements(By.CssSelector("#divAltItemList .altItem")).Count > 0)
        Dim listed = app.Driver.FindElements(By.CssSelector("#divAltItemList .altItem"))
        Assert.Equal(1, listed.Count)
        Assert.StartsWith(expected, listed(0).Text)
        listed(0).Click()
    End Sub

    <Fact>
    Public Sub AlternativeIsSearchedPickedGivenBatchesAndSavedAsTheIssuedItem()
        AddStore(app, "A10", batchSelection:="Y")
        AddItem(app, "A10R", "Cetirizine 10mg Tab")
        AddItem(app, "A10C", "Cetirizine 5mg Syrup", 1, 1)
        AddBatch(app, "A10", "A10R", "R-1", 100, 5, 1)
        AddBatch(app, "A10", "A10C", "C-1", 300, 100, 4)
        AddRequisition(app, "A10Q", "000100", "A10", "A10R", 20)
        GrantRights(app, "U10", "ADD_ NEWITEM _STOREISSUE")
        app.OpenPage("U10", "User Ten", "A10", "?Req_No=000100")

        PickAlternative(0, "cetir", "Cetirizine 5mg Syrup")
        Assert.Equal("A10C", App.Field(app.Rows()(0), "hidaltitcode").GetAttribute("value"))
        ' hidaltqoh holds 100, the stock of C-1, the only batch of A10C in store A10.
        Assert.Equal("100", App.Field(app.Rows()(0), "hidaltqoh").GetAttribute("value"))

        App.Field(app.Rows()(0), "txtbatchno").Click()
        app.WaitUntil(Function() app.Find("#divRateAndStock").Displayed)
        Assert.Contains("C-1", app.Find("#TblAutocomplte").Text)
        app.Find("#TblAutocomplte .chkselect").Click()
        app.Find("#btChoose").Click()
        app.WaitUntil(Function() App.Field(app.Rows()(0), "hidBatchNo").GetAttribute("value") = "C-1")
        ' The whole requisition quantity of 20 is taken from C-1, which holds 100.
        Assert.Equal("20", App.Field(app.Rows()(0), "hidNoQty").GetAttribute("value"))

        app.Find("#txtReceivedBy").SendKeys("Nurse")
        app.Find("#btSave").Click()
        Assert.Equal("Data Saved Successfully", app.Message())
        ' The saved detail line keeps the requested item in IT_CODE and the alternative in
        ' SMC_ISSITCODE. The query finds one row because only this test seeds store A10.
        Assert.Equal({"A10R", "A10C"}, {"IT_CODE", "SMC_ISSITCODE"}.Select(Function(c) CStr(app.Scalar("SELECT " & c & " FROM STORE_ISSUE_DETL d JOIN STORE_ISSUE m ON m.SIC_SLNO = d.SIC_SLNO WHERE m.ST_CODE = 'A10'"))).ToArray())
        ' The 20 are drawn from the alternative's batch (100 - 20 = 80), while the requested
        ' item's batch R-1 keeps its 5.
        Assert.Equal(80D, CDec(app.Scalar("SELECT ITN_QTY FROM STORE_STOCK WHERE ITC_BATCHNO = 'C-1'")))
        Assert.Equal(5D, CDec(app.Scalar("SELECT ITN_QTY FROM STORE_STOCK WHERE ITC_BATCHNO = 'R-1'")))
        app.WaitUntil(Function() app.Driver.FindElements(By.CssSelector("#tblIssuedItems tbody tr")).Count = 1)
        Dim line As String = app.Find("#tblIssuedItems tbody tr").Text
        Assert.Contains("Cetirizine 10mg Tab", line)
        Assert.Contains("Cetirizine 5mg Syrup", line)
    End Sub

    <Fact>
    Public Sub SameAlternativeOnTwoRowsIsRefused()
        AddStore(app, "U10D")
        AddItem(app, "DUPA", "Dup Alpha")
        AddItem(app, "DUPB", "Dup Beta")
        AddItem(app, "DUPC", "Xeno Common", 1, 1)
        AddBatch(app, "U10D", "DUPA", "DA-1", 100, 50, 1)
        AddBatch(app, "U10D", "DUPB", "DB-1", 100, 50, 1)
        AddBatch(app, "U10D", "DUPC", "DC-1", 100, 50, 1)
        AddRequisition(app, "U10Q", "000101", "U10D", "DUPA", 5, "DUPB", 5)
        GrantRights(app, "U10X", "ADD_ NEWITEM _STOREISSUE")
        app.OpenPage("U10X", "User Dup", "U10D", "?Req_No=000101")

        PickAlternative(0, "xeno", "Xeno Common (DC-1)")
        PickAlternative(1, "xeno", "Xeno Common (DC-1)")
        ' The store keeps batch selection at its default N, and picking the alternative filled the
        ' row's batch DC-1 without any batch dialog.
        Assert.Equal("DC-1", App.Field(app.Rows()(1), "hidBatchNo").GetAttribute("value"))
        app.Find("#txtReceivedBy").SendKeys("Nurse")
        app.Find("#btSave").Click()
        Assert.Equal("Alternative Item Duplication", app.Message())
        ' The refusal comes before anything is written, so the store has no issue header.
        Assert.Equal(0L, CLng(app.Scalar("SELECT COUNT(*) FROM STORE_ISSUE WHERE ST_CODE = 'U10D'")))
    End Sub

End Class
