' Handles the batch-selection postback of a store issue page. It rebuilds the repeater's lines as
' a DataTable, replaces the line that matches the chosen item and batch with one row per batch
' entry posted in a hidden field, then rebinds the repeater and recalculates the issue and amount
' totals. Data flows from hidden inputs, through the DataTable, into RptItemDetails, and the table
' is also kept in ViewState under "TableData". Every repeater control is read before DataBind,
' because binding replaces the items being read. Page changes rerun the search handler, and
' EscapeFilterValue protects the quoted literals in DataTable.Select filters.
Imports Microsoft.VisualBasic
Imports System.Web.Security
Imports System
Imports System.Data
Imports System.Text.RegularExpressions
Imports System.Math
Imports System.Web
Imports Cylaza.Mediware.CAS.DAL
Imports Cylaza.Mediware.CAS.Domain
Imports Cylaza.Mediware.CAS.Core
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports System.Data.SqlClient


Partial Class PharmacyStore_StoreIssueNew
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Walks every repeater item once. A matching line (same item code as hidSelItCode, and same
    ''' batch as hdnSelBatchno) is expanded from hdnstrval into batch rows. Every other line is
    ''' copied as one row from its hidden fields. An alternative-item clash shows a warning and
    ''' leaves before anything is rebound, so the repeater and ViewState keep their previous state.
    ''' Any conversion or index error falls through to the Catch block, which logs it and reports a
    ''' load failure.
    ''' </summary>
    Protected Sub btnSelectBatch_ServerClick(sender As Object, e As EventArgs) Handles btnSelectBatch.ServerClick
        Try
            Dim objrow As DataRow
            Dim expdate As Date
            Dim i, i1 As Integer
            Dim vRate As Double
            Dim vCount As Integer
            Dim vIssTotal As Decimal
            Dim docdt As Date
            Dim vITcode As String
            Dim vBatchNO As String
            Dim vBatchSelected As Boolean
            Dim strval As String
            Dim batchEntries As String()
            Dim vSelBatch As String
            Dim batchEntry As String
            Dim batchFields() As String
            Dim vExpDt, vBatch, vMrp, vStrip, vQty, vSuCode, vDocNo, vDocDt, vDocType, vSlNo, vPRate As String
            Dim vPack, vTaxCode, vPurType, vMrpType, vOriginalMrp, vItem, vRackDesc, vBarCode, vManuBarCode, vAlias, vIssueQty As String

            ' Columns are added without a type, so each one is a String column, and the dates and
            ' numbers assigned below are stored as text. The column names must match what the
            ' repeater template binds to.
            Dim tableData As New DataTable
            ' Makes string comparisons in the Select filter below case-sensitive, so alternative
            ' codes that differ only in letter case do not count as duplicates.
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
            ' "BatchAdded" is set to "Y" for rows built from posted batch entries; copied lines
            ' keep the value from their own hidden field.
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
            ' The item code and batch number chosen on the client identify which line gets
            ' expanded.
            vITcode = hidSelItCode.Value
            vIssTotal = 0
            vBatchSelected = False
            Dim l_Index As Integer = 0
            ' hdnstrval holds the batch entries, separated by "|", and each entry's fields are
            ' separated by ",#@,".
            strval = hdnstrval.Value
            batchEntries = strval.Split(CChar("|"))
            vSelBatch = hdnSelBatchno.Value
            vBatchNO = ""
            ' Each item's batch number is read fresh, so the match test below only compares the
            ' current line.
            For i = 0 To RptItemDetails.Items.Count - 1
                vBatchNO = CType(RptItemDetails.Items(i).FindControl("hidBatchNo"), HtmlInputHidden).Value.Trim()

                ' With no batch selected, the line's own batch number is ignored, so any line with
                ' the chosen item code matches. For example, if the selected batch is "" and the
                ' line's batch is "B12", the comparison is "" = "" and the line is expanded.
                If (vSelBatch.Trim = "") Then
                    vBatchNO = ""
                End If

                ' A matched line is never copied itself; only the rows built from batch entries
                ' stand in for it. The Else branch copies all other lines unchanged.
                If CType(RptItemDetails.Items(i).FindControl("hidItCode"), HtmlInputHidden).Value.Trim() = vITcode And vBatchNO.Trim() = vSelBatch.Trim() Then
                    ' l_Index starts at this line's position and goes up by one for each batch row
                    ' added. Because every earlier line added exactly one row unless it also
                    ' matched, the final value points at the rebound item just after the new batch
                    ' rows. The focus step at the end uses it.
                    l_Index = i
                    vIssTotal = 0
                    vBatchSelected = False
                    ' The loop stops one short of the last split element, so whatever follows the
                    ' final "|" is never read. If hdnstrval has no "|", the loop runs zero times
                    ' and the matched line yields no row at all.
                    For i1 = 0 To batchEntries.Length - 2
                        l_Index = l_Index + 1
                        batchEntry = batchEntries(i1)
                        ' Regex.Split treats ",#@," as a pattern, but none of its characters are
                        ' special, so it splits on that literal text. Each entry must have at
                        ' least 22 fields, or the indexing below throws and the Catch block
                        ' reports it.
                        batchFields = Regex.Split(batchEntry, ",#@,")
                        ' The duplicate check runs only when the line has an alternative item
                        ' code.
                        If CType(RptItemDetails.Items(i).FindControl("hidaltitcode"), HtmlInputHidden).Value <> "" Then
                            ' Rows already in tableData come only from earlier lines and earlier
                            ' batches of this line. Those batches share IT_CODE and are excluded,
                            ' so only another item issuing the same alternative counts.
                            vCount = tableData.Select("SMC_ISSITCODE='" & EscapeFilterValue(CType(RptItemDetails.Items(i).FindControl("hidaltitcode"), HtmlInputHidden).Value) & "' AND IT_CODE<>'" & EscapeFilterValue(CType(RptItemDetails.Items(i).FindControl("hidItCode"), HtmlInputHidden).Value) & "'").Count()
                            ' Any match aborts the whole postback before DataBind, so no batch
                            ' rows are applied. The alternative item box is re-enabled and focused
                            ' so the user can change it.
                            If vCount > 0 Then
                                _genFun.RunScript(Me, "ShowError('Warning','Alternative Item Duplication');", False)
                                CType(RptItemDetails.Items(i).FindControl("txtAlternativeItem"), HtmlInputText).Disabled = False
                                CType(RptItemDetails.Items(i).FindControl("txtAlternativeItem"), HtmlInputText).Focus()
                                _genFun.RunScript(Me, "pageHeight();SetQuantity('Y');", True)
                                Exit Sub
                            End If
                        End If


                        ' Field positions 0 to 21 are fixed by the client that builds hdnstrval;
                        ' reordering either side breaks the mapping.
                        objrow = tableData.NewRow()
                        vExpDt = batchFields(0).Trim()
                        vBatch = batchFields(1).Trim()
                        vMrp = batchFields(2).Trim()
                        vStrip = batchFields(3).Trim()
                        vQty = batchFields(4).Trim()
                        vSuCode = batchFields(5).Trim()
                        vDocNo = batchFields(6).Trim()
                        vDocDt = batchFields(7).Trim()
                        vDocType = batchFields(8).Trim()
                        vSlNo = batchFields(9).Trim()
                        vPRate = batchFields(10).Trim()
                        vPack = batchFields(11).Trim()
                        vTaxCode = batchFields(12).Trim()
                        vPurType = batchFields(13).Trim()
                        vMrpType = batchFields(14).Trim()
                        vOriginalMrp = batchFields(15).Trim()
                        vItem = batchFields(16).Trim()
                        vRackDesc = batchFields(17).Trim()
                        vBarCode = batchFields(18).Trim()
                        vManuBarCode = batchFields(19).Trim()
                        vAlias = batchFields(20).Trim()
                        vIssueQty = batchFields(21).Trim()

                        ' Both dates are parsed with the fixed "dd/MM/yyyy" format.
                        _genFun.ConvertToDate(vExpDt, expdate, "dd/MM/yyyy")
                        _genFun.ConvertToDate(vDocDt, docdt, "dd/MM/yyyy")
                        Dim vBalQty As String
                        ' The line's balance quantity is the target that the running total of
                        ' batch quantities is compared against.
                        vBalQty = CType(RptItemDetails.Items(i).FindControl("hidbalqty"), HtmlInputHidden).Value.Trim()
                        Dim vUnit As String
                        vUnit = CType(RptItemDetails.Items(i).FindControl("hdnUnit"), HtmlInputHidden).Value.Trim()
                        ' The issue quantity is converted to base units by the line's unit code.
                        ' For "B" it is multiplied by pack times strip: 2 × (10 × 5) = 100. For
                        ' "P" it is multiplied by strip only: 2 × 5 = 10. For "N" it is used as
                        ' is. Any other code leaves 0. The string operands are converted
                        ' implicitly, and the result is rounded into an Integer.
                        Dim vBaseQty As Integer = 0
                        If vUnit = "B" Then
                            vBaseQty = vIssueQty * (vPack * vStrip)
                        ElseIf vUnit = "P" Then
                            vBaseQty = vIssueQty * (vStrip)
                        ElseIf vUnit = "N" Then
                            vBaseQty = vIssueQty
                        End If

                        ' The running total includes the current entry before it is checked, so
                        ' the entry that first reaches the balance is still added.
                        vIssTotal = vIssTotal + vBaseQty
                        ' Once an earlier entry made the total equal the balance, this entry and
                        ' all later ones are dropped, and the step for this entry is taken back
                        ' from l_Index. Example with balance 30 and issue quantities 10, 20, 5:
                        ' the rows for 10 and 20 are added, and the 5 is skipped.
                        If vBatchSelected Then
                            l_Index = l_Index - 1
                            Exit For
                        End If
                        ' Compares a Decimal with the balance string by implicit conversion, so an
                        ' empty or non-numeric balance throws, and the Catch block reports it. A
                        ' total that goes past the balance without equalling it never sets the
                        ' flag, so every entry is kept.
                        If vIssTotal = vBalQty Then
                            vBatchSelected = True
                        Else
                            vBatchSelected = False
                        End If

                        ' Batch rows take batch data from the posted entry and line data (codes,
                        ' request quantities, stock figures) from the matched repeater item's
                        ' hidden fields.
                        objrow("ITD_EXPDATE") = expdate 'Date
                        objrow("ITC_BATCHNO") = vBatch 'String
                        objrow("ITN_MRP") = vMrp
                        objrow("ITN_STRIP") = vStrip
                        objrow("ITN_QTY") = vQty
                        objrow("SU_CODE") = vSuCode
                        objrow("ITC_DOCNO") = vDocNo
                        objrow("ITD_DOCDT") = docdt
                        objrow("ITC_DOCTYPE") = vDocType
                        objrow("ITC_SLNO") = vSlNo
                        objrow("ITN_PRATE") = vPRate
                        objrow("ITN_PACK") = vPack
                        objrow("TX_CODE") = vTaxCode
                        objrow("ITC_PURTYPE") = vPurType
                        objrow("ITC_MRPTYPE") = vMrpType
                        objrow("ITN_ORIGINALMRP") = vOriginalMrp
                        objrow("IT_CODE") = CType(RptItemDetails.Items(i).FindControl("hidItCode"), HtmlInputHidden).Value.Trim()
                        objrow("SRN_QTY") = CType(RptItemDetails.Items(i).FindControl("hidReqQty"), HtmlInputHidden).Value.Trim()
                        objrow("SRC_SLNO") = CType(RptItemDetails.Items(i).FindControl("hidSrNo"), HtmlInputHidden).Value.Trim()
                        objrow("SR_NO") = CType(RptItemDetails.Items(i).FindControl("hidSrNo"), HtmlInputHidden).Value.Trim()
                        ' Request date, cancel flag and order are set to empty strings here,
                        ' whereas the copy branch uses DBNull for the same columns.
                        objrow("SRD_DATE") = ""
                        objrow("SRC_CANCEL") = ""
                        objrow("SRN_SUPQTY") = CType(RptItemDetails.Items(i).FindControl("hidprevqty"), HtmlInputHidden).Value.Trim()
                        objrow("SRN_ORDER") = ""
                        objrow("SRN_CANQTY") = 0
                        ' ISS_QTY holds the base-unit quantity, while SRN_ISSUOMQTY keeps the
                        ' quantity as entered in the chosen unit.
                        objrow("ISS_QTY") = vBaseQty
                        objrow("ITC_DESC") = CType(RptItemDetails.Items(i).FindControl("hiditcDesc"), HtmlInputHidden).Value.Trim()
                        objrow("ITN_QOH") = CType(RptItemDetails.Items(i).FindControl("hidQoh"), HtmlInputHidden).Value.Trim()
                        objrow("RKC_DESC") = vRackDesc
                        objrow("PQOH") = CType(RptItemDetails.Items(i).FindControl("hidPQoh"), HtmlInputHidden).Value.Trim
                        objrow("BALQTY") = vBalQty
                        objrow("PDN_BARCODE") = vBarCode
                        objrow("ITC_MANUBARCODE") = vManuBarCode
                        objrow("BatchAdded") = "Y"
                        objrow("ITC_ALIAS") = vAlias
                        objrow("ALTITEM") = CType(RptItemDetails.Items(i).FindControl("txtAlternativeItem"), HtmlInputText).Value
                        objrow("ALTITEMQOH") = CType(RptItemDetails.Items(i).FindControl("hidaltqoh"), HtmlInputHidden).Value
                        objrow("SMC_ISSITCODE") = CType(RptItemDetails.Items(i).FindControl("hidaltitcode"), HtmlInputHidden).Value
                        objrow("SRC_UOMTYPE") = CType(RptItemDetails.Items(i).FindControl("hdnMedUnit"), HtmlInputHidden).Value
                        objrow("SRN_UOMQTY") = CType(RptItemDetails.Items(i).FindControl("hdnMedUnitQty"), HtmlInputHidden).Value
                        objrow("SRC_ISSUOMTYPE") = CType(RptItemDetails.Items(i).FindControl("hdnUnit"), HtmlInputHidden).Value
                        objrow("SRN_ISSUOMQTY") = vIssueQty
                        ' The batch-required flag of the alternative item wins when it is present;
                        ' otherwise the item's own flag is used. The copy branch applies the same
                        ' rule.
                        If CType(RptItemDetails.Items(i).FindControl("hidaltbatchrqd"), HtmlInputHidden).Value <> "" Then
                            objrow("MCC_BATCHRQD") = CType(RptItemDetails.Items(i).FindControl("hidaltbatchrqd"), HtmlInputHidden).Value
                        Else
                            objrow("MCC_BATCHRQD") = CType(RptItemDetails.Items(i).FindControl("hiditembatchrqd"), HtmlInputHidden).Value
                        End If
                        objrow("BELOWREORDER") = CType(RptItemDetails.Items(i).FindControl("hdnBelowreOrder"), HtmlInputHidden).Value
                        tableData.Rows.Add(objrow)
                    Next

                Else

                    ' Copies a line unchanged from its hidden fields. Blank dates and blank
                    ' numeric values become DBNull so the rebound row shows them as empty.
                    objrow = tableData.NewRow()

                    ' Only a non-blank expiry date is parsed; a blank one is stored as DBNull
                    ' instead of being converted.
                    If CType(RptItemDetails.Items(i).FindControl("hidExpDate"), HtmlInputHidden).Value.Trim().Length <> 0 Then
                        _genFun.ConvertToDate(CType(RptItemDetails.Items(i).FindControl("hidExpDate"), HtmlInputHidden).Value, expdate, "dd/MM/yyyy")
                        objrow("ITD_EXPDATE") = expdate 'Date
                    Else
                        objrow("ITD_EXPDATE") = DBNull.Value
                    End If
                    objrow("ITC_BATCHNO") = CType(RptItemDetails.Items(i).FindControl("hidBatchNo"), HtmlInputHidden).Value.Trim() 'String
                    If CType(RptItemDetails.Items(i).FindControl("hidMrpRate"), HtmlInputHidden).Value.Trim().Length <> 0 Then
                        objrow("ITN_MRP") = CType(RptItemDetails.Items(i).FindControl("hidMrpRate"), HtmlInputHidden).Value.Trim()
                    Else
                        objrow("ITN_MRP") = DBNull.Value
                    End If

                    If CType(RptItemDetails.Items(i).FindControl("hidStripQty"), HtmlInputHidden).Value.Trim().Length <> 0 Then
                        objrow("ITN_STRIP") = CType(RptItemDetails.Items(i).FindControl("hidStripQty"), HtmlInputHidden).Value.Trim()
                    Else
                        objrow("ITN_STRIP") = DBNull.Value
                    End If
                    If CType(RptItemDetails.Items(i).FindControl("hidBatchQty"), HtmlInputHidden).Value.Trim().Length <> 0 Then
                        objrow("ITN_QTY") = CType(RptItemDetails.Items(i).FindControl("hidBatchQty"), HtmlInputHidden).Value.Trim()
                    Else
                        objrow("ITN_QTY") = DBNull.Value
                    End If
                    objrow("SU_CODE") = CType(RptItemDetails.Items(i).FindControl("hidSuCode"), HtmlInputHidden).Value.Trim()
                    objrow("ITC_DOCNO") = CType(RptItemDetails.Items(i).FindControl("hidDocNo"), HtmlInputHidden).Value.Trim()


                    If CType(RptItemDetails.Items(i).FindControl("hidDocDate"), HtmlInputHidden).Value.Trim().Length <> 0 Then
                        _genFun.ConvertToDate(CType(RptItemDetails.Items(i).FindControl("hidDocDate"), HtmlInputHidden).Value, docdt, "dd/MM/yyyy")
                        objrow("ITD_DOCDT") = docdt
                    Else
                        objrow("ITD_DOCDT") = DBNull.Value
                    End If
                    objrow("ITC_DOCTYPE") = CType(RptItemDetails.Items(i).FindControl("hidDocType"), HtmlInputHidden).Value.Trim()
                    objrow("ITC_SLNO") = CType(RptItemDetails.Items(i).FindControl("hidItcSlno"), HtmlInputHidden).Value.Trim()

                    If CType(RptItemDetails.Items(i).FindControl("hidPurRate"), HtmlInputHidden).Value.Trim().Length <> 0 Then
                        objrow("ITN_PRATE") = CType(RptItemDetails.Items(i).FindControl("hidPurRate"), HtmlInputHidden).Value.Trim()
                    Else
                        objrow("ITN_PRATE") = DBNull.Value
                    End If


                    ' Pack, tax code and the type fields are copied as trimmed text, even when
                    ' blank.
                    objrow("ITN_PACK") = CType(RptItemDetails.Items(i).FindControl("hidBoxQty"), HtmlInputHidden).Value.Trim()
                    objrow("TX_CODE") = CType(RptItemDetails.Items(i).FindControl("hidTaxCode"), HtmlInputHidden).Value.Trim()

                    objrow("ITC_PURTYPE") = CType(RptItemDetails.Items(i).FindControl("hidPurType"), HtmlInputHidden).Value.Trim()
                    objrow("ITC_MRPTYPE") = CType(RptItemDetails.Items(i).FindControl("hidMrpType"), HtmlInputHidden).Value.Trim()
                    objrow("ITN_ORIGINALMRP") = CType(RptItemDetails.Items(i).FindControl("hidOriginalMrp"), HtmlInputHidden).Value.Trim()

                    objrow("IT_CODE") = CType(RptItemDetails.Items(i).FindControl("hidItCode"), HtmlInputHidden).Value.Trim()
                    objrow("SRN_QTY") = CType(RptItemDetails.Items(i).FindControl("hidReqQty"), HtmlInputHidden).Value.Trim()
                    objrow("SRC_SLNO") = CType(RptItemDetails.Items(i).FindControl("hidSrNo"), HtmlInputHidden).Value.Trim()
                    objrow("SR_NO") = CType(RptItemDetails.Items(i).FindControl("hidSrNo"), HtmlInputHidden).Value.Trim()
                    objrow("SRD_DATE") = DBNull.Value
                    objrow("SRC_CANCEL") = DBNull.Value
                    objrow("SRN_SUPQTY") = CType(RptItemDetails.Items(i).FindControl("hidprevqty"), HtmlInputHidden).Value.Trim()
                    objrow("SRN_ORDER") = DBNull.Value
                    objrow("SRN_CANQTY") = DBNull.Value
                    ' For copied lines the issued quantity comes straight from hidNoQty without
                    ' any unit conversion.
                    objrow("ISS_QTY") = CType(RptItemDetails.Items(i).FindControl("hidNoQty"), HtmlInputHidden).Value.Trim()

                    objrow("ITC_DESC") = CType(RptItemDetails.Items(i).FindControl("hiditcDesc"), HtmlInputHidden).Value.Trim()
                    objrow("ITN_QOH") = CType(RptItemDetails.Items(i).FindControl("hidQoh"), HtmlInputHidden).Value.Trim()
                    objrow("RKC_DESC") = CType(RptItemDetails.Items(i).FindControl("hidrakdesc"), HtmlInputHidden).Value.Trim()
                    objrow("PQOH") = CType(RptItemDetails.Items(i).FindControl("hidPQoh"), HtmlInputHidden).Value.Trim()
                    objrow("BALQTY") = CType(RptItemDetails.Items(i).FindControl("hidbalqty"), HtmlInputHidden).Value.Trim()
                    objrow("PDN_BARCODE") = CType(RptItemDetails.Items(i).FindControl("hidBarCode"), HtmlInputHidden).Value.Trim()
                    objrow("ITC_MANUBARCODE") = CType(RptItemDetails.Items(i).FindControl("hidManBarCode"), HtmlInputHidden).Value.Trim()
                    objrow("BatchAdded") = CType(RptItemDetails.Items(i).FindControl("hidBatchAdded"), HtmlInputHidden).Value.Trim()
                    objrow("ITC_ALIAS") = CType(RptItemDetails.Items(i).FindControl("hidAlias"), HtmlInputHidden).Value.Trim()
                    objrow("ALTITEM") = CType(RptItemDetails.Items(i).FindControl("txtAlternativeItem"), HtmlInputText).Value
                    objrow("ALTITEMQOH") = CType(RptItemDetails.Items(i).FindControl("hidaltqoh"), HtmlInputHidden).Value
                    objrow("SMC_ISSITCODE") = CType(RptItemDetails.Items(i).FindControl("hidaltitcode"), HtmlInputHidden).Value
                    objrow("SRC_UOMTYPE") = CType(RptItemDetails.Items(i).FindControl("hdnMedUnit"), HtmlInputHidden).Value
                    objrow("SRN_UOMQTY") = CType(RptItemDetails.Items(i).FindControl("hdnMedUnitQty"), HtmlInputHidden).Value
                    objrow("SRC_ISSUOMTYPE") = CType(RptItemDetails.Items(i).FindControl("hdnUnit"), HtmlInputHidden).Value
                    ' The entered issue quantity is read from the visible text box, not from a
                    ' hidden field.
                    objrow("SRN_ISSUOMQTY") = CType(RptItemDetails.Items(i).FindControl("txtIssueQty"), HtmlInputText).Value
                    If CType(RptItemDetails.Items(i).FindControl("hidaltbatchrqd"), HtmlInputHidden).Value <> "" Then
                        objrow("MCC_BATCHRQD") = CType(RptItemDetails.Items(i).FindControl("hidaltbatchrqd"), HtmlInputHidden).Value
                    Else
                        objrow("MCC_BATCHRQD") = CType(RptItemDetails.Items(i).FindControl("hiditembatchrqd"), HtmlInputHidden).Value
                    End If
                    objrow("BELOWREORDER") = CType(RptItemDetails.Items(i).FindControl("hdnBelowReOrder"), HtmlInputHidden).Value
                    tableData.Rows.Add(objrow)
                End If
            Next


            ' Binding recreates every repeater item from tableData, so from here on
            ' RptItemDetails.Items reflects the new rows, including the expanded batches.
            RptItemDetails.DataSource = tableData
            RptItemDetails.DataBind()


            ' Totals are recomputed over all rebound items rather than adjusted, so earlier totals
            ' cannot drift.
            Dim tot_Issue As Integer = 0
            Dim tot_Amount As Double = 0
            For i = 0 To RptItemDetails.Items.Count - 1
                vRate = 0
                ' Val reads the leading number and returns 0 for blank or non-numeric text, so a
                ' bad quantity adds nothing instead of throwing. For example, Val("12abc") is 12.
                tot_Issue = tot_Issue + Val(CType(RptItemDetails.Items(i).FindControl("txtNoQty"), HtmlInputText).Value)

                ' AmountOn chooses the rate: "M" uses the MRP, "P" uses the purchase rate. Any
                ' other value leaves the amount total at 0. A blank rate keeps vRate at 0, so that
                ' line adds no amount.
                Select Case AmountOn
                    Case "M"
                        If CType(RptItemDetails.Items(i).FindControl("hidMrpRate"), HtmlInputHidden).Value.Trim().Length <> 0 Then
                            vRate = CType(RptItemDetails.Items(i).FindControl("hidMrpRate"), HtmlInputHidden).Value.Trim()
                        End If
                        tot_Amount = tot_Amount + Val(CType(RptItemDetails.Items(i).FindControl("txtNoQty"), HtmlInputText).Value) * vRate
                    Case "P"
                        If CType(RptItemDetails.Items(i).FindControl("hidPurRate"), HtmlInputHidden).Value.Trim().Length <> 0 Then
                            vRate = CType(RptItemDetails.Items(i).FindControl("hidPurRate"), HtmlInputHidden).Value.Trim()
                        End If
                        tot_Amount = tot_Amount + Val(CType(RptItemDetails.Items(i).FindControl("txtNoQty"), HtmlInputText).Value) * vRate
                End Select
                ' The unit dropdown is restored from hdnUnit after binding. "N", "P" and "B" map
                ' to option indexes 0, 1 and 2, so the option order in the template must match.
                ' Other codes leave the dropdown's bound default.
                Dim unitType As String = CType(RptItemDetails.Items(i).FindControl("hdnUnit"), HtmlInputHidden).Value
                If unitType = "N" Then
                    CType(RptItemDetails.Items(i).FindControl("Sel_Unit"), HtmlSelect).SelectedIndex = 0
                ElseIf unitType = "P" Then
                    CType(RptItemDetails.Items(i).FindControl("Sel_Unit"), HtmlSelect).SelectedIndex = 1
                ElseIf unitType = "B" Then
                    CType(RptItemDetails.Items(i).FindControl("Sel_Unit"), HtmlSelect).SelectedIndex = 2
                End If
            Next

            ' The issue total uses NoDecimal places and the amount uses HonDecimal places, both
            ' without a leading zero option override.
            lbltotissue.InnerText = FormatNumber(tot_Issue, NoDecimal, , , TriState.False)
            lblamount.InnerText = FormatNumber(tot_Amount, HonDecimal, , , TriState.False)
            ' These client scripts run after the rebind. They disable the batch inputs, resize the
            ' page, reapply quantities and enable the save button.
            _genFun.RunScript(Me, "DisableBatchTxt();", True)
            _genFun.RunScript(Me, "pageHeight();SetQuantity('Y');$('#btSave').removeAttr('disabled');", True)

            ' Stores the rebuilt table, batch rows included, in ViewState so it survives later
            ' postbacks.
            ViewState("TableData") = tableData
            ' Focus moves to the first enabled issue box after the new batch rows. If none of
            ' those items is enabled, nothing is focused. If l_Index is past the last item, the
            ' save button gets focus instead.
            If l_Index < RptItemDetails.Items.Count Then
                For i = l_Index To RptItemDetails.Items.Count - 1
                    ' The check compares the "Disabled" attribute with the exact text "disabled";
                    ' other spellings are treated as enabled.
                    If CType(RptItemDetails.Items(i).FindControl("txtIssueQty"), HtmlInputText).Attributes("Disabled") = "disabled" Then
                        Continue For
                    End If
                    CType(RptItemDetails.Items(i).FindControl("txtIssueQty"), HtmlInputText).Focus()
                    Exit For
                Next
            Else
                btSave.Focus()
            End If

        Catch Ex As Exception
            ' The log entry records the method name, the message and the request URL, and the
            ' client is then told that loading failed.
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , " & "Exception: " & Ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl(), Ex, "", "")
            _genFun.RunScript(Me, "pageHeight();SetQuantity('Y');", True)
            _genFun.RunScript(Me, "ShowError('Error','Failed To Load Data');", True)
        End Try
    End Sub

    ''' <summary>
    ''' Paging reuses the search handler with the same sender and arguments, after setting
    ''' hdnPageSekected to "Y" so the search runs with that flag set.
    ''' </summary>
    Protected Sub ddlPageNo_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles ddlPageNo.SelectedIndexChanged
        hdnPageSekected.Value = "Y"
        btnSearch_ServerClick(sender, e)
    End Sub

    ''' <summary>
    ''' Makes a value safe inside a single-quoted DataTable.Select literal by doubling each quote,
    ''' so "O'Neil" becomes "O''Neil". Nothing returns an empty string, so the filter compares
    ''' against ''.
    ''' </summary>
    Private Shared Function EscapeFilterValue(ByVal value As String) As String
        If value Is Nothing Then
            Return String.Empty
        End If
        Return value.Replace("'", "''")
    End Function

End Class
