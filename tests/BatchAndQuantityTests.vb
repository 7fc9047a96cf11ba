''' <summary>
''' Checks how the Store Issue screen turns a requested quantity into batches, units and totals
''' through the batch list, the batch dialog, unit conversion and the balance check. Most tests seed
''' an item of strip 10 and pack 2 with an early batch of 30 and a later one of 200 against a
''' requisition of 50. A split of 50 is then expected as 30 from the early batch and 20 from the
''' later one. One test posts straight to the GetRateAndStock page method and inspects the HTML it
''' returns.
''' </summary>
<Collection("App")>
Public Class BatchAndQuantityTests

    Private ReadOnly app As App

    Public Sub New(app As App)
        Me.app = app
    End Sub

    ''' <summary>A store picking batches by hand, an item of strip 10 and pack 2 with an early batch of 30 and a later one of 200, and a requisition for 50.</summary>
    Private Sub OpenRequisition(store As String, Optional batchSelection As String = "Y", Optional excess As String = "N")
        AddStore(app, store, batchSelection:=batchSelection, excess:=excess)
        AddItem(app, store & "I", "Item " & store, 10, 2)
        AddBatch(app, store, store & "I", store & "-LATE", 500, 200, 3)
        AddBatch(app, store, store & "I", store & "-EARLY", 100, 30, 2)
        AddRequisition(app, store & "R", "000050", store, store & "I", 50)
        app.OpenPage("U4", "User Four", store, "?Req_No=000050")
    End Sub

    ''' <summary>
    ''' The box is cleared so the keys replace the old quantity instead of appending. The unit is
    ''' chosen before typing, and Enter, when asked for, goes with the digits.
    ''' </summary>
    Private Sub TypeQuantity(row As IWebElement, unit As String, quantity As String, Optional enter As Boolean = False)
        App.Field(row, "txtIssueQty").Clear()
        App.Field(row, "Sel_Unit").FindElement(By.CssSelector("option[value='" & unit & "']")).Click()
        App.Field(row, "txtIssueQty").SendKeys(quantity & If(enter, Keys.Enter, ""))
    End Sub

    <Fact>
    Public Sub BatchListReplacesTheRowWithPickedBatchesUpToTheBalance()
        OpenRequisition("B4")
        TypeQuantity(app.Rows()(0), "P", "")
        App.Field(app.Rows()(0), "txtbatchno").Click()
        app.WaitUntil(Function() app.Find("#divRateAndStock").Displayed)
        Dim listed = app.Driver.FindElements(By.CssSelector("#TblAutocomplte tr.trclass"))
        Assert.Equal(2, listed.Count)
        Assert.Contains("B4-EARLY", listed(0).Text)
        ' The fourth column gives each batch's stock in packs of 10, so 30 becomes 3 and 200
        ' becomes 20. The earlier-expiring batch is listed first.
        Assert.Equal({"3", "20"}, listed.Select(Function(r) r.FindElements(By.TagName("td"))(3).Text).ToArray())

        For Each box In app.Driver.FindElements(By.CssSelector("#TblAutocomplte .chkselect"))
            box.Click()
        Next
        app.Find("#btChoose").Click()
        app.WaitUntil(Function() app.Rows().Count = 2)

        Assert.Equal({"B4-EARLY", "B4-LATE"}, app.Rows().Select(Function(r) App.Value(r, "hidBatchNo")).ToArray())
        ' The balance of 50 splits into all 30 of the early batch and 20 of the late one, shown as
        ' 3 and 2 packs.
        Assert.Equal({"30", "20"}, app.Rows().Select(Function(r) App.Value(r, "hidNoQty")).ToArray())
        Assert.Equal({"3", "2"}, app.Rows().Select(Function(r) App.Value(r, "txtIssueQty")).ToArray())
        Assert.Equal("50", app.Find("#lbltotissue").Text)
        Assert.True(app.Find("#btSave").Enabled)
    End Sub

    <Fact>
    Public Sub BatchListWithoutAChosenBatchFillsEveryLineOfTheItem()
        AddStore(app, "T4", batchSelection:="Y")
        AddItem(app, "T4I", "Item T4", 10, 2)
        AddBatch(app, "T4", "T4I", "T4-LATE", 500, 200, 3)
        AddBatch(app, "T4", "T4I", "T4-EARLY", 100, 30, 2)
        AddRequisition(app, "T4R", "000053", "T4", "T4I", 50, "T4I", 30)
        app.OpenPage("U4", "User Four", "T4", "?Req_No=000053")
        ' The requisition has two lines of the same item, for 50 and 30, and the batch list is
        ' opened from the line whose balance is 50.
        App.Field(app.Rows().First(Function(r) App.Value(r, "hidbalqty") = "50"), "txtbatchno").Click()
        app.WaitUntil(Function() app.Find("#divRateAndStock").Displayed)
        For Each batch In {"T4-EARLY", "T4-LATE"}
            app.Driver.FindElements(By.CssSelector("#TblAutocomplte tr.trclass")).First(Function(r) r.Text.Contains(batch)).FindElement(By.CssSelector(".chkselect")).Click()
        Next
        app.Find("#btChoose").Click()
        app.WaitUntil(Function() app.Rows().All(Function(r) App.Value(r, "hidBatchNo") <> ""))

        ' The order is sorted. The 30 line takes all of it from T4-EARLY, and the 50 line takes 30
        ' from T4-EARLY and 20 from T4-LATE, so all three rows get a batch.
        Assert.Equal({"T4-EARLY|30|30", "T4-EARLY|30|50", "T4-LATE|20|50"}, app.Rows().Select(Function(r) App.Value(r, "hidBatchNo") & "|" & App.Value(r, "hidNoQty") & "|" & App.Value(r, "hidbalqty")).OrderBy(Function(t) t).ToArray())
    End Sub

    ''' <summary>The batch list of item N4I that the page method returns.</summary>
    Private Function RateAndStock() As String
        ' The post is synchronous, so the script can return the method's d.d string directly.
        Return CStr(app.Js("var r; $.ajax({ type: 'POST', url: 'StoreIssueNew.aspx/GetRateAndStock', async: false, contentType: 'application/json; charset=utf-8', dataType: 'json'," &
                     " data: JSON.stringify({ itemcode: 'N4I', altCode: '', Curval: '', reqqty: '5', hidSrcslno: 'N4R', sesCode: 'N4', approvetype: 'N', oucode: 'OUT', issunittype: 'N', batchselection: 'Y' })," &
                     " success: function (d) { r = d.d; } }); return r;"))
    End Function

    <Fact>
    Public Sub BatchListSaysNoDataFoundWithoutStock()
        AddStore(app, "N4", batchSelection:="Y")
        AddItem(app, "N4I", "Empty Item")
        AddRequisition(app, "N4R", "000051", "N4", "N4I", 5)
        app.OpenPage("U4", "User Four", "N4")

        Dim html As String = RateAndStock()
        Assert.Contains("No Data Found", html)
        Assert.DoesNotContain("chkselect", html)

        ' A batch with an empty number is added next to N4-1, yet exactly one checkbox appears, so
        ' only N4-1 is offered.
        AddBatch(app, "N4", "N4I", "", 50, 10, 1)
        AddBatch(app, "N4", "N4I", "N4-1", 100, 10, 1)
        html = RateAndStock()
        Assert.Contains("N4-1", html)
        Assert.Equal(1, html.Split("class='chkselect'").Length - 1)
    End Sub

    <Fact>
    Public Sub BatchDialogTicksBatchesToCoverTheQuantityAndDrawsThem()
        OpenRequisition("D5")
        TypeQuantity(app.Rows()(0), "N", "50", enter:=True)
        app.WaitUntil(Function() app.Find("#divBatchDialog").Displayed)
        Dim ticks = app.Driver.FindElements(By.CssSelector("#divBatchDialog .chkSelBatch"))
        Assert.Equal(2, ticks.Count)
        Assert.True(ticks.All(Function(t) t.Selected))
        ' The labels read 10 units per pack, 2 packs per box, nothing issued before and a balance
        ' of 50.
        Assert.Equal({"10", "2", "0", "50"}, {"#lblQtyinPack", "#lblQtyinBox", "#lblPrevissQty", "#lblBalQty"}.Select(Function(id) app.Find(id).Text).ToArray())

        app.ClickDialogButton("OK")
        app.WaitUntil(Function() app.Rows().Count = 2)

        Assert.Equal({"D5-EARLY", "D5-LATE"}, app.Rows().Select(Function(r) App.Value(r, "hidBatchNo")).ToArray())
        Assert.Equal({"30", "20"}, app.Rows().Select(Function(r) App.Value(r, "hidNoQty")).ToArray())
        Assert.Equal("50", app.Find("#lbltotissue").Text)
    End Sub

    <Fact>
    Public Sub DrawnTotalsPriceARowWithoutBatchAtNothing()
        AddStore(app, "R5", batchSelection:="Y")
        AddItem(app, "R5A", "Alpha R5")
        AddItem(app, "R5B", "Beta R5")
        AddBatch(app, "R5", "R5A", "R5-A", 100, 30, 2)
        AddBatch(app, "R5", "R5B", "R5-B", 100, 30, 3)
        AddRequisition(app, "R5R", "000054", "R5", "R5A", 10, "R5B", 10)
        app.OpenPage("U4", "User Four", "R5", "?Req_No=000054")
        TypeQuantity(app.Rows()(1), "N", "4")
        TypeQuantity(app.Rows()(0), "N", "10", enter:=True)
        app.WaitUntil(Function() app.Find("#divBatchDialog").Displayed)
        app.ClickDialogButton("OK")
        app.WaitUntil(Function() App.Value(app.Rows()(0), "hidBatchNo") = "R5-A")

        ' Row 0's 10 units of R5-A at an MRP of 2 give 20.00. Row 1's 4 units have no batch chosen
        ' and add nothing.
        Assert.Equal("20.00", app.Find("#lblamount").Text)
    End Sub

    <Fact>
    Public Sub QuantityInPacksAndBoxesCountsInNumbers()
        OpenRequisition("U6", batchSelection:="N")
        Dim row As IWebElement = app.Rows()(0)
        ' Each entry is a unit, a typed quantity and the expected count in numbers: 2 packs × 10 =
        ' 20, 1 box × 2 packs × 10 = 20, and 7 numbers = 7.
        For Each entry In {({"P", "2", "20"}), ({"B", "1", "20"}), ({"N", "7", "7"})}
            TypeQuantity(row, entry(0), entry(1))
            Assert.Equal(entry(2), App.Value(row, "hidNoQty"))
            Assert.Equal(entry(2), App.Value(row, "txtNoQty"))
            Assert.Equal(entry(0), App.Value(row, "hdnUnit"))
        Next
        Assert.Equal((7 + 20).ToString(), app.Find("#lbltotissue").Text)
    End Sub

    <Fact>
    Public Sub QuantityOverTheBalanceIsRefusedWithoutExcess()
        OpenRequisition("X6", batchSelection:="N")
        TypeQuantity(app.Rows()(0), "P", "6")
        ' Six packs are 60 numbers, more than the balance of 50. With excess off the entry is
        ' refused and the row goes back to 0.
        Assert.Equal("Issue Quantity is Greater than Balance Quantity", app.Message())
        Assert.Equal("0", App.Value(app.Rows()(0), "hidNoQty"))
        Assert.Equal("0", App.Value(app.Rows()(0), "txtIssueQty"))
    End Sub

End Class
