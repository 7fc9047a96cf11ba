Imports System.Data
Imports System.Data.OleDb
Imports System.Web.HttpContext
Imports System.Reflection.MethodBase
Imports System
Imports System.IO.Stream
Imports VB = Microsoft.VisualBasic
Imports System.Web.UI
Imports System.Web.UI.Page
Imports System.Net.Dns
Imports System.Web
Imports System.Web.HttpServerUtility
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.HtmlControls.HtmlTable
Imports System.Web.UI.HtmlControls.HtmlInputText
Imports System.Web.UI.HtmlControls.HtmlSelect
Imports System.Web.UI.HtmlControls.HtmlTextArea
Imports System.Math
Imports System.Web.UI.WebControls.WebControl

Partial Class PharmacyStore_StoreIssueNew
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Redraws the item list. The item named by hidSelItCode is replaced by one row per batch
    ''' checked in RptBatchData, each taking part of the quantity in hidCurValue. Every other item
    ''' keeps its single row, rebuilt from its posted hidden fields. The rebuilt table is bound to
    ''' RptItemDetails, the totals are recomputed and the table is kept in ViewState("TableData").
    ''' </summary>
    Protected Sub btnDrawTable_ServerClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDrawTable.ServerClick
        Try
            Dim ITd_expdate As DateTime
            Dim itd_docdt As DateTime
            Dim dr As DataRow
            Dim ItCode As String
            Dim TotAmount As Double
            ' HideQty holds what remains to draw before each batch and, once capped, what that
            ' batch gives. As an Integer it rounds fractions: 2.5 becomes 2 (rounding to even).
            Dim HideQty As Integer
            ' An Integer, so the running total is rounded at each addition: 0 + 1.5 is stored as
            ' 2.
            Dim TotIssueQty As Integer
            ' PrevQty totals what the batches taken so far give.
            Dim PrevQty As Integer
            Dim AltDupCnt As Integer
            ' Columns added without a type hold strings, so a Date or number put into a row is
            ' stored as text.
            Dim tableData As New DataTable
            ' Makes the Select filter below compare codes with case, so codes differing only in
            ' case count as different.
            tableData.CaseSensitive = True
            tableData.Columns.Add("ITD_EXPDATE")
            tableData.Columns.Add("ITC_BATCHNO")
            tableData.Columns.Add("ITN_MRP")
            tableData.Columns.Add("ITN_STRIP")
            tableData.Columns.Add("ITN_QTY")
            tableData.Columns.Add("SU_CODE")
            tableData.Columns.Add("ITC_DOCNO")
            tableData.Columns.Add("ITD_DOCDT")
            tableData.Columns.Add("ITC_DOCTYPE")
            tableData.Columns.Add("ITC_SLNO")
            tableData.Columns.Add("ITN_PRATE")
            tableData.Columns.Add("ITN_PACK")
            tableData.Columns.Add("TX_CODE")
            tableData.Columns.Add("ITC_PURTYPE")
            tableData.Columns.Add("ITC_MRPTYPE")
            tableData.Columns.Add("ITN_ORIGINALMRP")
            tableData.Columns.Add("IT_CODE")
            tableData.Columns.Add("SRN_QTY")
            tableData.Columns.Add("SRC_SLNO")
            tableData.Columns.Add("SR_NO")
            tableData.Columns.Add("SRD_DATE")
            tableData.Columns.Add("SRC_CANCEL")
            tableData.Columns.Add("SRN_SUPQTY")
            tableData.Columns.Add("SRN_ORDER")
            tableData.Columns.Add("SRN_CANQTY")
            tableData.Columns.Add("ISS_QTY")
            tableData.Columns.Add("ITC_DESC")
            tableData.Columns.Add("ITN_QOH")
            tableData.Columns.Add("RKC_DESC")
            tableData.Columns.Add("PQOH")
            tableData.Columns.Add("BALQTY")
            tableData.Columns.Add("PDN_BARCODE")
            tableData.Columns.Add("ITC_MANUBARCODE")
            tableData.Columns.Add("BatchAdded")
            tableData.Columns.Add("ITC_ALIAS")
            tableData.Columns.Add("ALTITEM")
            tableData.Columns.Add("ALTITEMQOH")
            tableData.Columns.Add("SMC_ISSITCODE")
            tableData.Columns.Add("SRC_UOMTYPE")
            tableData.Columns.Add("SRN_UOMQTY")
            tableData.Columns.Add("SRC_ISSUOMTYPE")
            tableData.Columns.Add("SRN_ISSUOMQTY")
            tableData.Columns.Add("MCC_BATCHRQD")
            tableData.Columns.Add("BELOWREORDER")
            ' The table comes from ViewState. When the page holds none, the next line throws and
            ' the catch shows the load error.
            Dim ItemTable As DataTable = CType(ViewState("ItemTable"), DataTable)
            ItemTable.CaseSensitive = True

            ItCode = hidSelItCode.Value
            HideQty = 0
            PrevQty = 0
            ' Rows are added in the repeater's order, so after rebinding the selected item's batch
            ' rows stand where its row was.
            For ItmCount = 0 To RptItemDetails.Items.Count - 1
                ' Matches on the trimmed code, and every row with that code is expanded. PrevQty
                ' is not reset between such rows.
                If CType(RptItemDetails.Items(ItmCount).FindControl("hidItCode"), HtmlInputHidden).Value.Trim = ItCode Then
                    For BatchCount = 0 To RptBatchData.Items.Count - 1
                        ' Unchecked batches add nothing.
                        If CType(RptBatchData.Items(BatchCount).FindControl("chkSelBatch"), HtmlInputCheckBox).Checked = True Then
                            If CType(RptItemDetails.Items(ItmCount).FindControl("hidaltitcode"), HtmlInputHidden).Value <> "" Then
                                ' Counts rows already in tableData that issue the same alternative
                                ' for another requested item. Because tableData holds only what
                                ' has been built so far, only items earlier in the list are found.
                                AltDupCnt = tableData.Select("SMC_ISSITCODE='" + CType(RptItemDetails.Items(ItmCount).FindControl("hidaltitcode"), HtmlInputHidden).Value + "' AND IT_CODE<>'" + CType(RptItemDetails.Items(ItmCount).FindControl("hidItCode"), HtmlInputHidden).Value + "'").Count
                                If AltDupCnt > 0 Then
                                    ' On a duplicate the method returns before rebinding. The
                                    ' posted rows and ViewState("TableData") stay as they were,
                                    ' and the alternative field is opened for correction.
                                    _genFun.RunScript(Me, "ShowError('Warning','Alternative Item Duplication');", False)
                                    CType(RptItemDetails.Items(ItmCount).FindControl("txtAlternativeItem"), HtmlInputText).Disabled = False
                                    CType(RptItemDetails.Items(ItmCount).FindControl("txtAlternativeItem"), HtmlInputText).Focus()
                                    _genFun.RunScript(Me, "pageHeight();SetQuantity('Y');", True)
                                    Exit Sub
                                End If
                            End If
                            dr = tableData.NewRow
                            ' A date that does not parse leaves the variable unchanged. It then
                            ' holds the previous batch's date or, for the first batch, the default
                            ' Date.
                            _genFun.ConvertToDate(CType(RptBatchData.Items(BatchCount).FindControl("hidExpDate"), HtmlInputHidden).Value, ITd_expdate, "dd/MM/yyyy")
                            _genFun.ConvertToDate(CType(RptBatchData.Items(BatchCount).FindControl("hidDocDate"), HtmlInputHidden).Value, itd_docdt, "dd/MM/yyyy")
                            ' The remainder to draw is the quantity in hidCurValue less what
                            ' earlier batches took. The strings convert implicitly, so non-numeric
                            ' text throws and ends in the catch.
                            HideQty = hidCurValue.Value - PrevQty

                            dr.Item("ITD_EXPDATE") = ITd_expdate
                            dr.Item("ITC_BATCHNO") = CType(RptBatchData.Items(BatchCount).FindControl("hidBatchNo"), HtmlInputHidden).Value()
                            dr.Item("ITN_MRP") = CType(RptBatchData.Items(BatchCount).FindControl("hidMrpRate"), HtmlInputHidden).Value()
                            dr.Item("ITN_STRIP") = CType(RptBatchData.Items(BatchCount).FindControl("hidStripQty"), HtmlInputHidden).Value()
                            dr.Item("ITN_QTY") = CType(RptBatchData.Items(BatchCount).FindControl("hidBatchQty"), HtmlInputHidden).Value()
                            dr.Item("SU_CODE") = CType(RptBatchData.Items(BatchCount).FindControl("hidSuCode"), HtmlInputHidden).Value()
                            dr.Item("ITC_DOCNO") = CType(RptBatchData.Items(BatchCount).FindControl("hidDocNo"), HtmlInputHidden).Value()
                            dr.Item("ITD_DOCDT") = itd_docdt
                            dr.Item("ITC_DOCTYPE") = CType(RptBatchData.Items(BatchCount).FindControl("hidDocType"), HtmlInputHidden).Value()
                            dr.Item("ITC_SLNO") = CType(RptBatchData.Items(BatchCount).FindControl("hidItcSlno"), HtmlInputHidden).Value()
                            dr.Item("ITN_PRATE") = CType(RptBatchData.Items(BatchCount).FindControl("hidPurRate"), HtmlInputHidden).Value()
                            dr.Item("ITN_PACK") = CType(RptBatchData.Items(BatchCount).FindControl("hidBoxQty"), HtmlInputHidden).Value()
                            dr.Item("TX_CODE") = CType(RptBatchData.Items(BatchCount).FindControl("hidTaxCode"), HtmlInputHidden).Value()
                            dr.Item("ITC_PURTYPE") = CType(RptBatchData.Items(BatchCount).FindControl("hidPurType"), HtmlInputHidden).Value()
                            dr.Item("ITC_MRPTYPE") = CType(RptBatchData.Items(BatchCount).FindControl("hidMrpType"), HtmlInputHidden).Value()
                            dr.Item("ITN_ORIGINALMRP") = Val(CType(RptBatchData.Items(BatchCount).FindControl("hidOriginalMrp"), HtmlInputHidden).Value())
                            dr.Item("IT_CODE") = CType(RptItemDetails.Items(ItmCount).FindControl("hidItCode"), HtmlInputHidden).Value.Trim
                            dr.Item("SRN_QTY") = CType(RptItemDetails.Items(ItmCount).FindControl("hidReqQty"), HtmlInputHidden).Value.Trim
                            dr.Item("SRC_SLNO") = CType(RptItemDetails.Items(ItmCount).FindControl("hidSrNo"), HtmlInputHidden).Value.Trim
                            dr.Item("SR_NO") = CType(RptItemDetails.Items(ItmCount).FindControl("hidSrNo"), HtmlInputHidden).Value.Trim
                            dr.Item("SRD_DATE") = ""
                            dr.Item("SRC_CANCEL") = ""
                            dr.Item("SRN_SUPQTY") = CType(RptItemDetails.Items(ItmCount).FindControl("hidprevqty"), HtmlInputHidden).Value.Trim
                            dr.Item("SRN_ORDER") = ""
                            dr.Item("SRN_CANQTY") = 0
                            ' Caps the remainder at the batch's quantity, so each row takes
                            ' min(remainder, batch). With 25 to issue and batches of 10 and 20
                            ' checked, the rows get 10 and 15 and PrevQty reaches 25.
                            If HideQty > 0 Then
                                If HideQty = CType(RptBatchData.Items(BatchCount).FindControl("hidBatchQty"), HtmlInputHidden).Value Then
                                    HideQty = CType(RptBatchData.Items(BatchCount).FindControl("hidBatchQty"), HtmlInputHidden).Value
                                ElseIf HideQty > CType(RptBatchData.Items(BatchCount).FindControl("hidBatchQty"), HtmlInputHidden).Value Then
                                    HideQty = CType(RptBatchData.Items(BatchCount).FindControl("hidBatchQty"), HtmlInputHidden).Value
                                End If
                                PrevQty = PrevQty + HideQty
                                dr.Item("ISS_QTY") = HideQty
                            ElseIf HideQty = 0 Then
                                _genFun.RunScript(Me, "ShowError('Warning','Quatity Already Met');", True)
                                _genFun.RunScript(Me, "pageHeight();SetQuantity('Y');", True)
                                Exit For
                            Else
                                If hidCurValue.Value <= CType(RptBatchData.Items(BatchCount).FindControl("hidBatchQty"), HtmlInputHidden).Value Then
                                    dr.Item("ISS_QTY") = CType(RptBatchData.Items(BatchCount).FindControl("hidBatchQty"), HtmlInputHidden).Value
                                    HideQty = hidCurValue.Value - CType(RptBatchData.Items(BatchCount).FindControl("hidBatchQty"), HtmlInputHidden).Value
                                Else
                                    _genFun.RunScript(Me, "ShowError('Warning','Quatity Already Met');", True)
                                    _genFun.RunScript(Me, "pageHeight();SetQuantity('Y');", True)
                                    Exit For
                                End If
                            End If
                            ' Item-level values come from the item's row; rack, barcodes and alias
                            ' come from the batch's row.
                            dr.Item("ITC_DESC") = CType(RptItemDetails.Items(ItmCount).FindControl("hiditcDesc"), HtmlInputHidden).Value.Trim
                            dr.Item("ITN_QOH") = CType(RptItemDetails.Items(ItmCount).FindControl("hidQoh"), HtmlInputHidden).Value.Trim
                            dr.Item("RKC_DESC") = CType(RptBatchData.Items(BatchCount).FindControl("hidRack"), HtmlInputHidden).Value
                            dr.Item("PQOH") = CType(RptItemDetails.Items(ItmCount).FindControl("hidPQoh"), HtmlInputHidden).Value.Trim
                            dr.Item("BALQTY") = CType(RptItemDetails.Items(ItmCount).FindControl("hidbalqty"), HtmlInputHidden).Value.Trim
                            dr.Item("PDN_BARCODE") = CType(RptBatchData.Items(BatchCount).FindControl("hidBarCode"), HtmlInputHidden).Value
                            dr.Item("ITC_MANUBARCODE") = CType(RptBatchData.Items(BatchCount).FindControl("hidManBarCode"), HtmlInputHidden).Value
                            ' Marks the row as drawn from a chosen batch.
                            dr.Item("BatchAdded") = "Y"
                            dr.Item("ITC_ALIAS") = CType(RptBatchData.Items(BatchCount).FindControl("hidAliasName"), HtmlInputHidden).Value
                            dr.Item("ALTITEM") = CType(RptItemDetails.Items(ItmCount).FindControl("txtAlternativeItem"), HtmlInputText).Value
                            dr.Item("ALTITEMQOH") = CType(RptItemDetails.Items(ItmCount).FindControl("hidaltqoh"), HtmlInputHidden).Value
                            dr.Item("SMC_ISSITCODE") = CType(RptItemDetails.Items(ItmCount).FindControl("hidaltitcode"), HtmlInputHidden).Value
                            dr.Item("SRC_UOMTYPE") = CType(RptItemDetails.Items(ItmCount).FindControl("hdnMedUnit"), HtmlInputHidden).Value
                            dr.Item("SRN_UOMQTY") = CType(RptItemDetails.Items(ItmCount).FindControl("hdnMedUnitQty"), HtmlInputHidden).Value
                            ' The drawn quantity is in numbers.
                            dr.Item("SRC_ISSUOMTYPE") = "N"
                            dr.Item("SRN_ISSUOMQTY") = dr.Item("ISS_QTY")
                            dr.Item("MCC_BATCHRQD") = CType(RptItemDetails.Items(ItmCount).FindControl("hiditembatchrqd"), HtmlInputHidden).Value
                            dr.Item("BELOWREORDER") = CType(RptItemDetails.Items(ItmCount).FindControl("hdnBelowReOrder"), HtmlInputHidden).Value

                            ' Reached only after the quantity checks pass, so a batch that hit a
                            ' warning adds no row.
                            tableData.Rows.Add(dr)
                        End If
                    Next
                Else
                    ' Every other item is copied through as posted, including rows drawn earlier,
                    ' so their batches and quantities survive the redraw.
                    dr = tableData.NewRow
                    ' Blank hidden fields become DBNull rather than "", so the bound rows hold no
                    ' value for a date, rate or quantity that was not set.
                    If CType(RptItemDetails.Items(ItmCount).FindControl("hidExpDate"), HtmlInputHidden).Value.Trim.Length <> 0 Then
                        _genFun.ConvertToDate(CType(RptItemDetails.Items(ItmCount).FindControl("hidExpDate"), HtmlInputHidden).Value, ITd_expdate, "dd/MM/yyyy")
                        dr.Item("ITD_EXPDATE") = ITd_expdate
                    Else
                        dr.Item("ITD_EXPDATE") = DBNull.Value
                    End If
                    dr.Item("ITC_BATCHNO") = CType(RptItemDetails.Items(ItmCount).FindControl("hidBatchNo"), HtmlInputHidden).Value.Trim
                    If CType(RptItemDetails.Items(ItmCount).FindControl("hidMrpRate"), HtmlInputHidden).Value.Trim.Length <> 0 Then
                        dr.Item("ITN_MRP") = CType(RptItemDetails.Items(ItmCount).FindControl("hidMrpRate"), HtmlInputHidden).Value.Trim
                    Else
                        dr.Item("ITN_MRP") = DBNull.Value
                    End If
                    If CType(RptItemDetails.Items(ItmCount).FindControl("hidStripQty"), HtmlInputHidden).Value.Trim.Length <> 0 Then
                        dr.Item("ITN_STRIP") = CType(RptItemDetails.Items(ItmCount).FindControl("hidStripQty"), HtmlInputHidden).Value.Trim
                    Else
                        dr.Item("ITN_STRIP") = DBNull.Value
                    End If
                    If CType(RptItemDetails.Items(ItmCount).FindControl("hidBatchQty"), HtmlInputHidden).Value.Trim.Length <> 0 Then
                        dr.Item("ITN_QTY") = CType(RptItemDetails.Items(ItmCount).FindControl("hidBatchQty"), HtmlInputHidden).Value.Trim
                    Else
                        dr.Item("ITN_QTY") = DBNull.Value
                    End If
                    dr.Item("SU_CODE") = CType(RptItemDetails.Items(ItmCount).FindControl("hidSuCode"), HtmlInputHidden).Value.Trim
                    dr.Item("ITC_DOCNO") = CType(RptItemDetails.Items(ItmCount).FindControl("hidDocNo"), HtmlInputHidden).Value.Trim
                    If CType(RptItemDetails.Items(ItmCount).FindControl("hidDocDate"), HtmlInputHidden).Value.Trim.Length <> 0 Then
                        _genFun.ConvertToDate(CType(RptItemDetails.Items(ItmCount).FindControl("hidDocDate"), HtmlInputHidden).Value, itd_docdt, "dd/MM/yyyy")
                        dr.Item("ITD_DOCDT") = itd_docdt
                    Else
                        dr.Item("ITD_DOCDT") = DBNull.Value
                    End If
                    dr.Item("ITC_DOCTYPE") = CType(RptItemDetails.Items(ItmCount).FindControl("hidDocType"), HtmlInputHidden).Value.Trim
                    dr.Item("ITC_SLNO") = CType(RptItemDetails.Items(ItmCount).FindControl("hidItcSlno"), HtmlInputHidden).Value.Trim
                    If CType(RptItemDetails.Items(ItmCount).FindControl("hidPurRate"), HtmlInputHidden).Value.Trim.Length <> 0 Then
                        dr.Item("ITN_PRATE") = CType(RptItemDetails.Items(ItmCount).FindControl("hidPurRate"), HtmlInputHidden).Value.Trim
                    Else
                        dr.Item("ITN_PRATE") = DBNull.Value
                    End If
                    dr.Item("ITN_PACK") = CType(RptItemDetails.Items(ItmCount).FindControl("hidBoxQty"), HtmlInputHidden).Value.Trim
                    dr.Item("TX_CODE") = CType(RptItemDetails.Items(ItmCount).FindControl("hidTaxCode"), HtmlInputHidden).Value.Trim
                    dr.Item("ITC_PURTYPE") = CType(RptItemDetails.Items(ItmCount).FindControl("hidPurType"), HtmlInputHidden).Value.Trim
                    dr.Item("ITC_MRPTYPE") = CType(RptItemDetails.Items(ItmCount).FindControl("hidMrpType"), HtmlInputHidden).Value.Trim
                    dr.Item("ITN_ORIGINALMRP") = CType(RptItemDetails.Items(ItmCount).FindControl("hidOriginalMrp"), HtmlInputHidden).Value.Trim
                    dr.Item("IT_CODE") = CType(RptItemDetails.Items(ItmCount).FindControl("hidItCode"), HtmlInputHidden).Value.Trim
                    dr.Item("SRN_QTY") = CType(RptItemDetails.Items(ItmCount).FindControl("hidReqQty"), HtmlInputHidden).Value.Trim
                    dr.Item("SRC_SLNO") = CType(RptItemDetails.Items(ItmCount).FindControl("hidSrNo"), HtmlInputHidden).Value.Trim
                    dr.Item("SR_NO") = CType(RptItemDetails.Items(ItmCount).FindControl("hidSrNo"), HtmlInputHidden).Value.Trim
                    dr.Item("SRD_DATE") = DBNull.Value
                    dr.Item("SRC_CANCEL") = DBNull.Value
                    dr.Item("SRN_SUPQTY") = CType(RptItemDetails.Items(ItmCount).FindControl("hidprevqty"), HtmlInputHidden).Value.Trim
                    dr.Item("SRN_ORDER") = DBNull.Value
                    dr.Item("SRN_CANQTY") = DBNull.Value
                    ' Takes the quantity from the text box, so edits the user made on other rows
                    ' are kept.
                    dr.Item("ISS_QTY") = CType(RptItemDetails.Items(ItmCount).FindControl("txtIssueQty"), HtmlInputText).Value.Trim
                    dr.Item("ITC_DESC") = CType(RptItemDetails.Items(ItmCount).FindControl("hiditcDesc"), HtmlInputHidden).Value.Trim
                    dr.Item("ITN_QOH") = CType(RptItemDetails.Items(ItmCount).FindControl("hidQoh"), HtmlInputHidden).Value.Trim
                    dr.Item("RKC_DESC") = CType(RptItemDetails.Items(ItmCount).FindControl("hidrakdesc"), HtmlInputHidden).Value.Trim
                    dr.Item("PQOH") = CType(RptItemDetails.Items(ItmCount).FindControl("hidPQoh"), HtmlInputHidden).Value.Trim
                    dr.Item("BALQTY") = CType(RptItemDetails.Items(ItmCount).FindControl("hidbalqty"), HtmlInputHidden).Value.Trim
                    dr.Item("PDN_BARCODE") = CType(RptItemDetails.Items(ItmCount).FindControl("hidBarCode"), HtmlInputHidden).Value.Trim
                    dr.Item("ITC_MANUBARCODE") = CType(RptItemDetails.Items(ItmCount).FindControl("hidManBarCode"), HtmlInputHidden).Value.Trim
                    dr.Item("BatchAdded") = CType(RptItemDetails.Items(ItmCount).FindControl("hidBatchAdded"), HtmlInputHidden).Value.Trim
                    dr.Item("ITC_ALIAS") = CType(RptItemDetails.Items(ItmCount).FindControl("hidAlias"), HtmlInputHidden).Value.Trim
                    dr.Item("ALTITEM") = CType(RptItemDetails.Items(ItmCount).FindControl("txtAlternativeItem"), HtmlInputText).Value
                    dr.Item("ALTITEMQOH") = CType(RptItemDetails.Items(ItmCount).FindControl("hidaltqoh"), HtmlInputHidden).Value
                    dr.Item("SMC_ISSITCODE") = CType(RptItemDetails.Items(ItmCount).FindControl("hidaltitcode"), HtmlInputHidden).Value
                    dr.Item("SRC_UOMTYPE") = CType(RptItemDetails.Items(ItmCount).FindControl("hdnMedUnit"), HtmlInputHidden).Value
                    dr.Item("SRN_UOMQTY") = CType(RptItemDetails.Items(ItmCount).FindControl("hdnMedUnitQty"), HtmlInputHidden).Value
                    ' Keeps the row's own issue unit, unlike drawn rows, which are set to numbers.
                    dr.Item("SRC_ISSUOMTYPE") = CType(RptItemDetails.Items(ItmCount).FindControl("hdnUnit"), HtmlInputHidden).Value
                    dr.Item("SRN_ISSUOMQTY") = CType(RptItemDetails.Items(ItmCount).FindControl("txtIssueQty"), HtmlInputText).Value
                    dr.Item("MCC_BATCHRQD") = CType(RptItemDetails.Items(ItmCount).FindControl("hiditembatchrqd"), HtmlInputHidden).Value
                    dr.Item("BELOWREORDER") = CType(RptItemDetails.Items(ItmCount).FindControl("hdnBelowReOrder"), HtmlInputHidden).Value
                    tableData.Rows.Add(dr)
                End If
            Next
            ' Binding replaces every repeater row with the rows built above.
            RptItemDetails.DataSource = tableData
            RptItemDetails.DataBind()
            ' The totals read the newly bound rows. Val takes the leading number of the text and
            ' gives 0 for blank, so "12abc" counts as 12.
            TotIssueQty = 0
            TotAmount = 0
            Dim itemRate As Double = 0
            For i = 0 To RptItemDetails.Items.Count - 1
                With RptItemDetails
                    itemRate = 0
                    TotIssueQty = TotIssueQty + Val(CType(.Items(i).FindControl("txtIssueQty"), HtmlInputText).Value)
                    ' AmountOn "M" prices at MRP and "P" at purchase rate; any other value leaves
                    ' the amount 0. itemRate is reset for each row, so a row without a rate adds
                    ' nothing.
                    Select Case AmountOn
                        Case "M"
                            If CType(.Items(i).FindControl("hidMrpRate"), HtmlInputHidden).Value.Trim.Length <> 0 Then

                                ' The rate converts implicitly from text, so a non-numeric rate
                                ' throws and ends in the catch.
                                itemRate = CType(.Items(i).FindControl("hidMrpRate"), HtmlInputHidden).Value.Trim
                            End If
                            TotAmount = TotAmount + (Val(CType(.Items(i).FindControl("txtIssueQty"), HtmlInputText).Value) * itemRate)
                        Case "P"
                            If CType(.Items(i).FindControl("hidPurRate"), HtmlInputHidden).Value.Trim.Length <> 0 Then
                                itemRate = CType(.Items(i).FindControl("hidPurRate"), HtmlInputHidden).Value.Trim
                            End If
                            TotAmount = TotAmount + (Val(CType(.Items(i).FindControl("txtIssueQty"), HtmlInputText).Value) * itemRate)
                    End Select
                End With
            Next
            ' NoDecimal and HonDecimal set the decimal places. The last argument turns off digit
            ' grouping, so 12345.5 with one place shows as 12345.5 rather than with a thousands
            ' separator.
            lbltotissue.InnerText = FormatNumber(TotIssueQty, NoDecimal, TriState.UseDefault, TriState.UseDefault, TriState.False)
            lblamount.InnerText = FormatNumber(TotAmount, HonDecimal, TriState.UseDefault, TriState.UseDefault, TriState.False)
            ' These scripts run after the page loads, in the order registered.
            _genFun.RunScript(Me, "DisableBatchTxt();", True)
            _genFun.RunScript(Me, "pageHeight();SetQuantity('Y');", True)
            ' Saved only when the redraw completes; the early return leaves the earlier table in
            ' place.
            ViewState("TableData") = tableData
        Catch ex As Exception
            ' Logs the method name and the request URL together with the exception.
            _genFun.AddToLogFile("Method : " & GetCurrentMethod().Name & " , " & "Exception: " & ex.Message & " Exception Path : " & Current.Request.RawUrl, ex, "", "")
            _genFun.RunScript(Me, "pageHeight();SetQuantity('Y');", True)
            _genFun.RunScript(Me, "ShowError('Error','Failed To Load Data');", True)
        End Try
    End Sub

End Class
