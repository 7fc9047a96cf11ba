' Builds an HTML fragment, for a page-script call, that lists the stock batches of one item so the
' user can tick batches to issue. It first reads the hospital's rate decimals and the store
' counter's quantity decimals (the counter comes from session). It then loads batches, either for
' an alternate item or for the requested item filtered by exact code. Each batch becomes a table
' row with a checkbox, visible columns and hidden inputs that carry the batch's details to client
' script. If anything fails while building the fragment, the error is logged and an empty string
' is returned.
Imports System.Text
Imports System.Web.UI.WebControls
Imports System.Web.UI
Imports System.Web
Imports Cylaza.Sysatro.CAS.Domain
Imports Cylaza.Sysatro.CAS.Core

Partial Class PharmacyStore_StoreIssueNew
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Marked as a WebMethod and Shared, so page script can call it without a page instance and
    ''' gets back markup as a string.
    ''' </summary>
    <System.Web.Services.WebMethod()> _
    Public Shared Function GetRateAndStock(ByVal itemcode As String, ByVal altCode As String, ByVal Curval As String, ByVal reqqty As String, ByVal hidSrcslno As String, ByVal sesCode As String, ByVal approvetype As String, ByVal oucode As String, ByVal issunittype As String, ByVal batchselection As String) As String
        Dim sbstock As New StringBuilder
        Dim objgen As New GenFunction
        Dim intDec As Integer
        Dim dtDec As DataTable
        Dim intdecval As Integer
        Dim intQtyDec As Integer
        ' The settings are read before the Try, so a failure here is not handled by the logging
        ' below.
        dtDec = New PharmacyStoreBLL().GetInventorySettingsForHospital()
        ' intDec sets how many decimals the selling, purchase and original rates are formatted
        ' with.
        intDec = dtDec.Rows(0)("HON_INVENTORYDECIMAL")

        intdecval = dtDec.Rows(0)("HON_DECIMAL")
        ' The store counter is taken from the current session, so the call needs a session that
        ' holds one.
        Dim dtStoreParams As DataTable = New PharmacyStoreBLL().GetStoreParams(HttpContext.Current.Session("StoreCounter"))
        If Not IsNothing(dtStoreParams) And dtStoreParams.Rows.Count > 0 Then
            ' If the store has no parameter row, intQtyDec stays 0 and quantities are formatted
            ' with no decimals.
            intQtyDec = Val(dtStoreParams.Rows(0)("PSN_GRNQTYDECIMAL"))
        End If
        Try
            Dim ItemBoxQty As Integer
            Dim itemrow As DataRow
            Dim itemArray As DataRow()
            Dim dtBatches As DataTable
            Dim ItemAvlQty As Double
            Dim ItemStrip As Integer
            Dim currentQty As Double

            ' The wrapper scrolls vertically once the table grows beyond 122px.
            sbstock.AppendLine("<div style='overflow-y:auto;max-height:122px;'>")
            sbstock.AppendLine("<table  cellspacing='0' border='1px' style='border-top:none;width:100%;border: none;' id='TblAutocomplte'>")
            ' The header has seven columns, which is why the No Data Found rows use colspan 7.
            sbstock.AppendLine("<tr style='cursor: default;'><td style='text-align:center'><b>Select</b></td><td style='text-align:left'><b>Batch#</b></td><td style='text-align:left'><b>Exp. Date</b></td><td style='text-align:right'><b>Qty</b></td><td style='text-align:right'><b>Qty(No.)</b></td><td style='text-align:right'><b>Selling Rate</b></td><td style='text-align:left'><b>Rack</b></td></tr>")

            ' With an alternate code, the batches are used as returned, with no filter on item
            ' code.
            If altCode <> "" Then
                dtBatches = New PharmacyStoreBLL().GetAlterItemsBatches(hidSrcslno, sesCode.ToString().Trim(), approvetype, oucode, itemcode, altCode)
            Else
                Dim dtbatch As DataTable = New PharmacyStoreBLL().GetRequestItemsBatches(hidSrcslno, sesCode.ToString().Trim(), approvetype, oucode, itemcode, "")
                ' Setting CaseSensitive makes the Select below match IT_CODE exactly, including
                ' letter case.
                dtbatch.CaseSensitive = True
                ' Quotes are doubled so an apostrophe in the code cannot break the filter
                ' expression: O'B becomes IT_CODE='O''B'.
                itemArray = dtbatch.Select("IT_CODE='" & Replace(itemcode, "'", "''") & "'")
                ' With no matching rows, dtBatches stays Nothing and the single No Data Found row
                ' below is rendered.
                If itemArray.Count > 0 Then
                    ' CopyToDataTable needs at least one row, which the count check guarantees.
                    dtBatches = itemArray.CopyToDataTable()

                End If
            End If
            If dtBatches IsNot Nothing AndAlso dtBatches.Rows.Count > 0 Then
                Dim i As Integer = 1
                For Each itemrow In dtBatches.Rows
                    ItemStrip = itemrow.Item("ITN_STRIP")
                    ' ItemBoxQty is the number of units in a box, so pack 10 and strip 15 give
                    ' 150.
                    ItemBoxQty = itemrow.Item("ITN_PACK") * itemrow.Item("ITN_STRIP")
                    ' FormatNumber rounds the quantity to intQtyDec places with grouping turned
                    ' off, so the string converts back to a Double without thousands separators.
                    ItemAvlQty = FormatNumber(itemrow.Item("ITN_QTY"), intQtyDec, TriState.UseDefault, TriState.UseDefault, TriState.False)
                    ' A row with a blank batch number gives a No Data Found row and is not
                    ' selectable.
                    If itemrow.Item("ITC_BATCHNO") = "" Then
                        sbstock.AppendLine("<tr class= 'trclass' style='cursor: default;'>")
                        sbstock.AppendLine("<td colspan='7' style='text-align:center;font-weight: bold;'>No Data Found</td>")
                        sbstock.AppendLine("</td>")
                        sbstock.AppendLine("</tr>")

                    Else
                        sbstock.AppendLine("<tr class= 'trclass'>")
                        sbstock.AppendLine("<td style='text-align:center'><input type='checkbox' class='chkselect' id='chkselect_" & i & "'/></td>")
                        ' i advances only on rows that are rendered, so it numbers the
                        ' selectable rows.
                        If itemrow("MCC_BATCHRQD") = "N" Then
                            sbstock.AppendLine("<td style='text-align:left'></td>")
                            sbstock.AppendLine("<td style='text-align:left'></td>")
                        Else
                            sbstock.AppendLine("<td style='text-align:left'>" & HttpUtility.HtmlEncode(Convert.ToString(itemrow.Item("ITC_BATCHNO"))) & "</td>")
                            sbstock.AppendLine("<td style='text-align:left'>" & If(Not IsDBNull(itemrow.Item("ITD_EXPDATE")), New GenFunction().GetDateString(itemrow.Item("ITD_EXPDATE"), "dd/MM/yyyy"), "") & "</td>")
                        End If
                        ' The available quantity is shown in the issue unit. For 300 units with
                        ' pack 10 and strip 15, "B" gives 300/150 = 2 boxes, "P" gives 300/15 = 20
                        ' strips and "N" gives 300 units.
                        If issunittype = "B" Then
                            currentQty = ItemAvlQty / ItemBoxQty
                        ElseIf issunittype = "P" Then
                            currentQty = ItemAvlQty / ItemStrip
                        ElseIf issunittype = "N" Then
                            currentQty = ItemAvlQty
                        End If
                        ' currentQty is written unformatted, so an uneven division such as 100/15
                        ' shows all of its decimals.
                        sbstock.AppendLine("<td style='text-align:right;'>" & currentQty & "</td>")
                        ' Qty(No.) always shows the raw unit count, whatever the issue unit type
                        ' is.
                        sbstock.AppendLine("<td style='text-align:right;'>" & FormatNumber(itemrow.Item("ITN_QTY"), intQtyDec, TriState.UseDefault, TriState.UseDefault, TriState.False) & "</td>")
                        sbstock.AppendLine("<td style='text-align:right;'>" & FormatNumber(itemrow.Item("ITN_MRP"), intDec, TriState.UseDefault, TriState.UseDefault, TriState.False) & "</td>")
                        sbstock.AppendLine("<td>")
                        sbstock.AppendLine("" & HttpUtility.HtmlEncode(Convert.ToString(itemrow.Item("RKC_DESC"))) & "")
                        ' The hidden inputs hold each batch's details for client script. Text
                        ' values are HTML-encoded, and rates are formatted with the rate decimals.
                        sbstock.AppendLine("<input type='hidden' id='hidBatchNo' value='" & HttpUtility.HtmlEncode(Convert.ToString(itemrow.Item("ITC_BATCHNO"))) & "'/>")
                        sbstock.AppendLine("<input type='hidden' id='hidExpDate' value='" & If(Not IsDBNull(itemrow.Item("ITD_EXPDATE")), New GenFunction().GetDateString(itemrow.Item("ITD_EXPDATE"), "dd/MM/yyyy"), "") & "'/>")
                        ' hidBatchQty holds the raw unit quantity without rounding, unlike the
                        ' visible Qty(No.) cell.
                        sbstock.AppendLine("<input type='hidden' id='hidBatchQty' value='" & itemrow.Item("ITN_QTY") & "'/>")
                        sbstock.AppendLine("<input type='hidden' id='hidMrpRate' value='" & FormatNumber(itemrow.Item("ITN_MRP"), intDec, TriState.UseDefault, TriState.UseDefault, TriState.False) & "'/>")
                        sbstock.AppendLine("<input type='hidden' id='hidPurRate' value='" & FormatNumber(itemrow.Item("ITN_PRATE"), intDec, TriState.UseDefault, TriState.UseDefault, TriState.False) & "'/>")
                        sbstock.AppendLine("<input type='hidden' id='hidStripQty' value='" & itemrow.Item("ITN_STRIP") & "'/>")
                        sbstock.AppendLine("<input type='hidden' id='hidSuCode' value='" & HttpUtility.HtmlEncode(Convert.ToString(itemrow.Item("SU_CODE"))) & "'/>")
                        sbstock.AppendLine("<input type='hidden' id='hidDocNo' value='" & HttpUtility.HtmlEncode(Convert.ToString(itemrow.Item("ITC_DOCNO"))) & "'/>")
                        sbstock.AppendLine("<input type='hidden' id='hidDocDate' value='" & If(Not IsDBNull(itemrow.Item("ITD_DOCDT")), New GenFunction().GetDateString(itemrow.Item("ITD_DOCDT"), "dd/MM/yyyy"), "") & "'/>")
                        sbstock.AppendLine("<input type='hidden' id='hidDocType' value='" & HttpUtility.HtmlEncode(Convert.ToString(itemrow.Item("ITC_DOCTYPE"))) & "'/>")
                        sbstock.AppendLine("<input type='hidden' id='hidItcSlno' value='" & HttpUtility.HtmlEncode(Convert.ToString(itemrow.Item("ITC_SLNO"))) & "'/>")
                        sbstock.AppendLine("<input type='hidden' id='hidPurType' value='" & HttpUtility.HtmlEncode(Convert.ToString(itemrow.Item("ITC_PURTYPE"))) & "'/>")
                        sbstock.AppendLine("<input type='hidden' id='hidMrpType' value='" & HttpUtility.HtmlEncode(Convert.ToString(itemrow.Item("ITC_MRPTYPE"))) & "'/>")
                        ' Val turns the original MRP into a number before it is formatted.
                        sbstock.AppendLine("<input type='hidden' id='hidOriginalMrp' value='" & FormatNumber(Val(itemrow.Item("ITN_ORIGINALMRP")), intDec, TriState.UseDefault, TriState.UseDefault, TriState.False) & "'/>")
                        sbstock.AppendLine("<input type='hidden' id='hidTaxCode' value='" & HttpUtility.HtmlEncode(Convert.ToString(itemrow.Item("TX_CODE"))) & "'/>")
                        sbstock.AppendLine("<input type='hidden' id='hidBoxQty' value='" & itemrow.Item("ITN_PACK") & "'/>")
                        sbstock.AppendLine("<input type='hidden' id='hidBarCode' value='" & HttpUtility.HtmlEncode(Convert.ToString(itemrow.Item("PDN_BARCODE"))) & "'/>")
                        sbstock.AppendLine("<input type='hidden' id='hidManBarCode' value='" & HttpUtility.HtmlEncode(Convert.ToString(itemrow.Item("ITC_MANUBARCODE"))) & "'/>")
                        sbstock.AppendLine("<input type='hidden' id='hidItCode' value='" & HttpUtility.HtmlEncode(Convert.ToString(itemrow.Item("IT_CODE"))) & "'/>")
                        sbstock.AppendLine("<input type='hidden' id='hidRack' value='" & HttpUtility.HtmlEncode(Convert.ToString(itemrow.Item("RKC_DESC"))) & "'/>")
                        sbstock.AppendLine("<input type='hidden' id='hidAliasName' value='" & HttpUtility.HtmlEncode(Convert.ToString(itemrow.Item("ITC_ALIAS"))) & "'/>")
                        ' Both of these hidden inputs hold the quantity in the chosen issue unit,
                        ' not in units.
                        sbstock.AppendLine("<input type='hidden' id='hiduomtypeqty' value='" & currentQty & "'/>")
                        sbstock.AppendLine("<input type='hidden' id='hidbatchsetqty' value='" & currentQty & "'/>")
                        sbstock.AppendLine("")
                        sbstock.AppendLine("</td>")
                        sbstock.AppendLine("</tr>")
                        ' The counter moves only after a selectable row, so checkbox ids run
                        ' chkselect_1, chkselect_2 and so on with no gaps.
                        i = i + 1
                    End If
                Next

            Else
                ' This row appears when there are no batches at all, either because the alternate
                ' lookup returned nothing or because no row matched the item code.
                sbstock.AppendLine("<tr class= 'trclass' style='cursor: default;'>")
                sbstock.AppendLine("<td colspan='7' style='text-align:center;font-weight: bold;'>No Data Found</td>")
                sbstock.AppendLine("</td>")
                sbstock.AppendLine("</tr>")
            End If

            sbstock.AppendLine("</table>")
            sbstock.AppendLine("</div>")
            ' The footer adds the Choose and Close buttons, which client script is expected to
            ' wire up by their ids.
            sbstock.AppendLine("<div style='background-color: #f1f1f1;width:100%;height:28px;word-spacing: 10px;text-align:right'><input name='btChoose' type='button' id='btChoose' value='Choose' class='NewButton' style='width: 70px; height: 25px; margin-top: 0px;margin-right: 10px;'/><input name='btdictClose' type='button' id='btdictClose' value='Close' class='NewButton' style='width: 70px; height: 25px; margin-top: 2px;margin-right: 2px;'/></div>")
            Return sbstock.ToString()
        Catch ex As Exception
            ' The log entry records the method name, the exception message and the raw request
            ' URL.
            objgen.AddToLogFile("Method : " + Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, "", "")
            ' Returning an empty string tells the caller that no list could be built.
            Return ""
        End Try
    End Function

End Class
