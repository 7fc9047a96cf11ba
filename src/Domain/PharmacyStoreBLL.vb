Imports MySqlConnector

Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>The store's own parameters that are not read as a table.</summary>
    Public Class CommonParametersDto
        ''' <summary>
        ''' Holds the store's PSC_ISSUEBYLOGINUSER value as text. LoadCommonParameters puts "N" here
        ''' when the store and hospital pair has no row.
        ''' </summary>
        Public Property IssueByLoginUser As String
    End Class

    ''' <summary>
    ''' The pharmacy store's issues against outlet requisitions: settings, requisition lookups,
    ''' the batches to issue from, saving and cancelling an issue.
    ''' </summary>
    Public Class PharmacyStoreBLL

        ''' <summary>The issue number the store's next issue gets: shown before saving, given on saving.</summary>
        Private Const NextIssueNoSql As String = "SELECT COALESCE(MAX(SI_NO), 0) + 1 FROM STORE_ISSUE WHERE ST_CODE=@p0"

        ''' <summary>
        ''' Filters on the store code alone, so an unknown store gives an empty table rather than an
        ''' error.
        ''' </summary>
        Private Const StoreParamsSql As String = "SELECT PSC_EXCESSQTY, PSC_STREQFULL, PSC_SIAMT, PSC_BATCHSELECTION, PSN_GRNQTYDECIMAL FROM STORE_COUNTER WHERE ST_CODE=@p0"

        ''' <summary>
        ''' One row per requested item with a balance and per store batch of the item that stands
        ''' in its row (the alternative item when altItemCode is given); an item without stock has
        ''' one row with an empty batch. ROWSLNO numbers the items 1, 2, ... by description.
        ''' </summary>
        Private Const BatchRowsSql As String =
            "SELECT d.IT_CODE, i.ITC_DESC, b.ITC_DESC AS ITC_ALIAS, d.SRC_SLNO, h.SR_NO, d.SRN_QTY, d.SRN_SUPQTY, d.SRN_CANQTY, d.SRN_ORDER," &
            " d.SRN_QTY - d.SRN_SUPQTY - d.SRN_CANQTY AS BALQTY, CAST(0 AS DECIMAL(14,3)) AS ISS_QTY," &
            " COALESCE(q.QOH, 0) AS ITN_QOH," &
            " COALESCE((SELECT o.OSN_QTY FROM OUTLET_STOCK o WHERE o.OU_CODE=h.OU_CODE AND o.IT_CODE=d.IT_CODE), 0) AS PQOH," &
            " b.ITN_STRIP, b.ITN_PACK, d.SRC_UOMTYPE, d.SRN_UOMQTY, 'N' AS SRC_ISSUOMTYPE, CAST(0 AS DECIMAL(14,3)) AS SRN_ISSUOMQTY, b.MCC_BATCHRQD," &
            " CAST(0 AS SIGNED) AS ROWSLNO, IF(COALESCE(q.QOH, 0) < b.ITN_REORDER, 'Y', 'N') AS BELOWREORDER," &
            " COALESCE(s.ITC_BATCHNO, '') AS ITC_BATCHNO, s.ITD_EXPDATE, CAST(COALESCE(s.ITN_QTY, 0) AS DOUBLE) AS ITN_QTY, COALESCE(s.ITN_MRP, 0) AS ITN_MRP," &
            " COALESCE(s.ITN_PRATE, 0) AS ITN_PRATE, COALESCE(s.ITN_ORIGINALMRP, 0) AS ITN_ORIGINALMRP, COALESCE(s.SU_CODE, '') AS SU_CODE," &
            " COALESCE(s.ITC_DOCNO, '') AS ITC_DOCNO, s.ITD_DOCDT, COALESCE(s.ITC_DOCTYPE, '') AS ITC_DOCTYPE, COALESCE(CAST(s.ITC_SLNO AS CHAR), '') AS ITC_SLNO," &
            " COALESCE(s.TX_CODE, '') AS TX_CODE, COALESCE(s.ITC_PURTYPE, '') AS ITC_PURTYPE, COALESCE(s.ITC_MRPTYPE, '') AS ITC_MRPTYPE," &
            " COALESCE(s.RKC_DESC, '') AS RKC_DESC, COALESCE(s.PDN_BARCODE, '') AS PDN_BARCODE, COALESCE(s.ITC_MANUBARCODE, '') AS ITC_MANUBARCODE," &
            " IF(s.ITC_SLNO IS NULL, 'N', 'Y') AS BatchAdded, IF(@p4 = '', '', b.ITC_DESC) AS ALTITEM," &
            " IF(@p4 = '', CAST(0 AS DECIMAL(14,3)), COALESCE(q.QOH, 0)) AS ALTITEMQOH," &
            " IF(@p4 = '', '', b.IT_CODE) AS SMC_ISSITCODE, h.SRD_DATE, h.SRC_CANCEL" &
            " FROM STORE_REQ h JOIN STORE_REQ_DETL d ON d.SRC_SLNO = h.SRC_SLNO JOIN ITEM i ON i.IT_CODE = d.IT_CODE" &
            " JOIN ITEM b ON b.IT_CODE = IF(@p4 = '', d.IT_CODE, @p4)" &
            " LEFT JOIN (SELECT IT_CODE, SUM(ITN_QTY) AS QOH FROM STORE_STOCK WHERE ST_CODE = @p1 GROUP BY IT_CODE) q ON q.IT_CODE = b.IT_CODE" &
            " LEFT JOIN STORE_STOCK s ON s.ST_CODE = @p1 AND s.IT_CODE = b.IT_CODE AND s.ITN_QTY > 0" &
            " WHERE h.SRC_SLNO = @p0 AND d.SRN_QTY - d.SRN_SUPQTY - d.SRN_CANQTY > 0 AND (@p2 <> 'Y' OR d.SRN_APPROVED = 'Y') AND (@p3 = '' OR d.IT_CODE = @p3)" &
            " ORDER BY i.ITC_DESC, d.IT_CODE, s.ITD_EXPDATE IS NULL, s.ITD_EXPDATE, s.ITC_SLNO"

        ''' <summary>
        ''' Takes the hospital code from the session's "HoCode", so it needs a current request whose
        ''' session has passed CheckSession.
        ''' </summary>
        Public Function GetInventorySettingsForHospital() As DataTable
            Return Db.Query("SELECT HON_INVENTORYDECIMAL, HON_DECIMAL FROM HOSPITAL WHERE MH_CODE=@p0", HttpContext.Current.Session("HoCode"))
        End Function

        Public Function GetStoreParams(ByVal storeCounter As String) As DataTable
            Return Db.Query(StoreParamsSql, storeCounter)
        End Function

        ''' <summary>
        ''' Gives exactly the table GetStoreParams gives; there is no separate query.
        ''' </summary>
        Public Function Getstoreno(ByVal storeCounter As String) As DataTable
            Return GetStoreParams(storeCounter)
        End Function

        ''' <summary>
        ''' Matches the store and the hospital together. When no row matches, the flag defaults to
        ''' "N".
        ''' </summary>
        Public Function LoadCommonParameters(ByVal storeCounter As String, ByVal hoCode As String) As CommonParametersDto
            Dim dt As DataTable = Db.Query("SELECT PSC_ISSUEBYLOGINUSER FROM STORE_COUNTER WHERE ST_CODE=@p0 AND MH_CODE=@p1", storeCounter, hoCode)
            Return New CommonParametersDto With {.IssueByLoginUser = If(dt.Rows.Count > 0, dt.Rows(0)(0).ToString(), "N")}
        End Function

        ''' <summary>The issue number that the store's next saved issue gets.</summary>
        Public Function SelectSlNo(ByVal storeCounter As String) As Long
            ' COALESCE gives 1 for a store with no issues, and a highest SI_NO of 41 gives 42.
            ' This read takes no lock, so the number shown can differ from the one saved if
            ' another issue is saved meanwhile. SavIssuetoStoreFromRequest computes it again under
            ' a row lock.
            Return CLng(Db.Query(NextIssueNoSql, storeCounter).Rows(0)(0))
        End Function

        ''' <summary>The requisition raised on the store with the number; reqSerial, when given, narrows it.</summary>
        Public Function getstorereqno(ByVal reqNo As String, ByVal storeCounter As String, ByVal reqSerial As String) As DataTable
            ' An empty reqSerial switches the serial filter off through (@p2 = '' OR ...). Nothing
            ' is bound as NULL, which makes both parts of the test unknown, so no row matches;
            ' pass "" to mean no filter.
            Return Db.Query("SELECT o.OUC_DESC, h.OU_CODE, o.OUC_STOCK, h.SRD_DATE, h.SRC_SLNO, h.SRC_MHCODE, h.SRC_CANCEL, h.SRC_CLOSE, h.SRC_REQTO" &
                            " FROM STORE_REQ h JOIN OUTLET o ON o.OU_CODE = h.OU_CODE WHERE h.SR_NO=@p0 AND h.ST_CODE=@p1 AND (@p2 = '' OR h.SRC_SLNO=@p2)",
                            reqNo, storeCounter, reqSerial)
        End Function

        ''' <summary>How many of the requisition's items still have a balance to issue.</summary>
        Public Function getreqcount(ByVal requestSerial As String) As Integer
            ' The balance is requested minus supplied minus cancelled. A line with 10 requested, 6
            ' supplied and 4 cancelled has 0 and is not counted.
            Return CInt(Db.Query("SELECT COUNT(*) FROM STORE_REQ_DETL WHERE SRC_SLNO=@p0 AND SRN_QTY - SRN_SUPQTY - SRN_CANQTY > 0", requestSerial).Rows(0)(0))
        End Function

        ''' <summary>The outlet's approval rule: Y issues only the approved lines of its requisitions.</summary>
        Public Function getreqapprv(ByVal outletCode As String, ByVal storeCounter As String) As String
            ' Only the outlet code selects the row. An unknown outlet gives "N", and with "N" the
            ' batch query takes every line, approved or not.
            Dim dt As DataTable = Db.Query("SELECT OUC_APPROVAL FROM OUTLET WHERE OU_CODE=@p0", outletCode)
            Return If(dt.Rows.Count > 0, dt.Rows(0)(0).ToString(), "N")
        End Function

        ''' <summary>
        ''' The requested items and their store batches (only itemCode's when given). With batch
        ''' selection N, the rows are the batches the store proposes for each balance, earliest
        ''' expiry first, with ISS_QTY the quantity proposed from each; items without stock drop out.
        ''' </summary>
        Public Function GetRequestItemsBatches(ByVal requestSerial As String, ByVal storeCounter As String, ByVal approval As String, ByVal outletCode As String, ByVal itemCode As String, ByVal batchSelection As String) As DataTable
            ' Builds the rows for the requested items themselves; the empty alternative code keeps
            ' each row on its own item.
            Dim dt As DataTable = BatchRows(requestSerial, storeCounter, approval, itemCode, "")
            ' Allocates each item's balance across its batches in the query's order: earliest
            ' expiry first, undated batches last. With a balance of 25 and batches of 10, 20 and
            ' 5, ISS_QTY becomes 10 and 15, and the third row is removed.
            If batchSelection = "N" Then
                Dim remaining As Decimal = 0
                Dim lastItem As String = Nothing
                ' Select() returns an array of the rows, so rows can be removed from the table
                ' inside the loop without disturbing the enumeration.
                For Each row As DataRow In dt.Select()
                    ' The query orders by description, then code, so each item's rows are
                    ' adjacent. The first row of each item resets the remainder to that item's
                    ' full balance.
                    If CStr(row("IT_CODE")) <> lastItem Then
                        lastItem = CStr(row("IT_CODE"))
                        remaining = CDec(row("BALQTY"))
                    End If
                    Dim proposed As Decimal = Math.Min(remaining, CDec(row("ITN_QTY")))
                    ' Removes the placeholder row of an item without stock (its batch number is
                    ' empty) and any batch left over once the balance is met.
                    If CStr(row("ITC_BATCHNO")) = "" OrElse proposed <= 0 Then
                        dt.Rows.Remove(row)
                    Else
                        row("ISS_QTY") = proposed
                        ' The proposal is in numbers, matching the 'N' unit type the query sets,
                        ' so the unit quantity equals the issue quantity.
                        row("SRN_ISSUOMQTY") = proposed
                        remaining -= proposed
                    End If
                Next
            End If
            Return dt
        End Function

        ''' <summary>The batches of the alternative item, standing in the requested item's row.</summary>
        Public Function GetAlterItemsBatches(ByVal requestSerial As String, ByVal storeCounter As String, ByVal approval As String, ByVal outletCode As String, ByVal itemCode As String, ByVal altItemCode As String) As DataTable
            ' Passes altItemCode as @p4. The item columns, stock and batches then come from the
            ' alternative, while the requisition columns stay the requested item's, and ALTITEM,
            ' ALTITEMQOH and SMC_ISSITCODE are filled.
            Return BatchRows(requestSerial, storeCounter, approval, itemCode, altItemCode)
        End Function

        Private Function BatchRows(ByVal requestSerial As String, ByVal storeCounter As String, ByVal approval As String, ByVal itemCode As String, ByVal altItemCode As String) As DataTable
            ' Nothing codes become "", which the query reads as no item filter and no alternative.
            Dim dt As DataTable = Db.Query(BatchRowsSql, requestSerial, storeCounter, approval, If(itemCode, ""), If(altItemCode, ""))
            Dim itemNo As Long = 0
            Dim lastItem As String = Nothing
            ' Numbers items, not rows: an item with two batches followed by one with a single
            ' batch gives ROWSLNO 1, 1, 2. The count relies on the ORDER BY keeping each item's
            ' rows adjacent.
            For Each row As DataRow In dt.Rows
                If CStr(row("IT_CODE")) <> lastItem Then
                    lastItem = CStr(row("IT_CODE"))
                    itemNo += 1
                End If
                row("ROWSLNO") = itemNo
            Next
            Return dt
        End Function

        Public Function checkIssuetoStoreRequestCancelled(ByVal requestSerial As String) As String
            Dim dt As DataTable = Db.Query("SELECT SRC_CANCEL FROM STORE_REQ WHERE SRC_SLNO=@p0", requestSerial)
            ' An unknown requisition gives "N", the same answer as one that is not cancelled.
            Return If(dt.Rows.Count > 0, dt.Rows(0)(0).ToString(), "N")
        End Function

        ''' <summary>
        ''' Stores the issue and its lines in one transaction: each line's quantity is taken from
        ''' its batch and added to the requisition's supplied quantity, and the requisition closes
        ''' when nothing is left. Returns the issue's 10-character serial, a message naming the
        ''' item whose batch cannot give the quantity, or False on failure.
        ''' </summary>
        Public Function SavIssuetoStoreFromRequest(ByVal master As StoreIssueMasterDto) As Object
            ' The connection and transaction belong to this call. Every statement below runs in
            ' the one transaction, and nothing persists until the commit.
            Using con As MySqlConnection = Db.Open()
                Using tx As MySqlTransaction = con.BeginTransaction()
                    Try
                        ' Locks the store's counter row until commit or rollback. Two saves for
                        ' the same store therefore run one after the other and cannot both take
                        ' the same MAX(SI_NO) + 1.
                        Db.Command(con, tx, "SELECT ST_CODE FROM STORE_COUNTER WHERE ST_CODE=@p0 FOR UPDATE", master.ST_CODE).ExecuteScalar()
                        Dim siNo As Long = CLng(Db.Command(con, tx, NextIssueNoSql, master.ST_CODE).ExecuteScalar())
                        ' SR_NO carries the requisition serial into SRC_SLNO. NULLIF stores an
                        ' empty destination hospital as NULL.
                        Dim insert As MySqlCommand = Db.Command(con, tx,
                            "INSERT INTO STORE_ISSUE (SI_NO, ST_CODE, SRC_SLNO, OU_CODE, MH_CODE, SID_DATE, SIC_ISSUEDBY, SIC_RECVDBY, SIC_MANINNO, SIN_AMOUNT, SIC_DESTMHCODE, SIC_USERCODE, SIC_MARK)" &
                            " VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, NULLIF(@p10, ''), @p11, @p12)",
                            siNo, master.ST_CODE, master.SR_NO, master.OU_CODE, master.MultiHospitalCode, master.SID_DATE, master.SIC_ISSUEDBY, master.SIC_RECVDBY,
                            master.SIC_MANINNO, master.SIN_AMOUNT, master.SIC_DESTMHCODE, master.UserCode, master.SIC_MARK)
                        insert.ExecuteNonQuery()
                        ' The serial is "SI" followed by the generated id padded to eight digits:
                        ' id 1234 gives "SI00001234". Ids above 99999999 give a longer serial.
                        Dim serial As String = "SI" & insert.LastInsertedId.ToString("D8")
                        ' Writes the serial into the row the insert created, found by the
                        ' generated SIC_ID. The detail rows below refer to the issue by this
                        ' serial.
                        Db.Command(con, tx, "UPDATE STORE_ISSUE SET SIC_SLNO=@p0 WHERE SIC_ID=@p1", serial, insert.LastInsertedId).ExecuteNonQuery()
                        For Each line As StoreIssueDetailDTO In master.SIC_DETL
                            ' A line with an alternative takes stock of the alternative; otherwise
                            ' it takes stock of the requested item.
                            Dim issuedItem As String = If(String.IsNullOrEmpty(line.SMC_ISSITCODE), line.IT_CODE, line.SMC_ISSITCODE)
                            ' The ITN_QTY >= @p0 guard makes the decrement all or nothing. With 8
                            ' in the batch and 10 to issue, no row changes and taken is 0. A batch
                            ' serial that does not belong to this store and item also gives 0.
                            Dim taken As Integer = Db.Command(con, tx, "UPDATE STORE_STOCK SET ITN_QTY = ITN_QTY - @p0 WHERE ITC_SLNO=@p1 AND ST_CODE=@p2 AND IT_CODE=@p3 AND ITN_QTY >= @p0",
                                                              line.SIN_QTY, line.ITC_SLNO, master.ST_CODE, issuedItem).ExecuteNonQuery()
                            If taken = 0 Then
                                Dim name As Object = Db.Command(con, tx, "SELECT ITC_DESC FROM ITEM WHERE IT_CODE=@p0", issuedItem).ExecuteScalar()
                                ' Rolling back undoes the header and every earlier line, so a
                                ' failed line leaves no partial issue. The reply is a String, like
                                ' the serial, so callers must tell the two apart by content.
                                tx.Rollback()
                                Return "Insufficient batch stock for the Item " & Convert.ToString(name)
                            End If
                            ' Copies the batch number, expiry, MRP and purchase rate from the
                            ' stock row, not from the line's own fields.
                            Db.Command(con, tx, "INSERT INTO STORE_ISSUE_DETL (SIC_SLNO, SIN_ORDER, IT_CODE, SMC_ISSITCODE, ITC_SLNO, ITC_BATCHNO, ITD_EXPDATE, ITN_MRP, ITN_PRATE, SIN_QTY, SIC_UOMTYPE, SIN_UOMQTY)" &
                                       " SELECT @p0, @p1, @p2, @p3, ITC_SLNO, ITC_BATCHNO, ITD_EXPDATE, ITN_MRP, ITN_PRATE, @p4, @p5, @p6 FROM STORE_STOCK WHERE ITC_SLNO=@p7",
                                       serial, line.SIN_ORDER, line.IT_CODE, issuedItem, line.SIN_QTY, line.SIC_UOMTYPE, line.SIN_UOMQTY, line.ITC_SLNO).ExecuteNonQuery()
                            ' Adds to the requested item's requisition line, so a quantity issued
                            ' as an alternative still counts against the item that was asked for.
                            Db.Command(con, tx, "UPDATE STORE_REQ_DETL SET SRN_SUPQTY = SRN_SUPQTY + @p0 WHERE SRC_SLNO=@p1 AND IT_CODE=@p2", line.SIN_QTY, master.SR_NO, line.IT_CODE).ExecuteNonQuery()
                        Next
                        ' Closes the requisition ('Y') only when no line has a balance left; a
                        ' part issue leaves it 'N'.
                        Db.Command(con, tx, "UPDATE STORE_REQ SET SRC_CLOSE = IF(EXISTS(SELECT 1 FROM STORE_REQ_DETL d WHERE d.SRC_SLNO=@p0 AND d.SRN_QTY - d.SRN_SUPQTY - d.SRN_CANQTY > 0), 'N', 'Y') WHERE SRC_SLNO=@p0",
                                   master.SR_NO).ExecuteNonQuery()
                        tx.Commit()
                        Return serial
                    Catch ex As Exception
                        ' Any exception rolls back, is logged and yields Boolean False. The return
                        ' is therefore a String serial, a String message or False.
                        tx.Rollback()
                        Call New GenFunction().AddToLogFile("Method : SavIssuetoStoreFromRequest , Exception: " & ex.Message, ex, "", "")
                        Return False
                    End Try
                End Using
            End Using
        End Function

        ''' <summary>
        ''' Marks the issue cancelled with the reason and gives its quantities back to the batches
        ''' and to the requisition's balance, which opens again. Returns True, False on failure, or
        ''' a message when the issue is not there to cancel.
        ''' </summary>
        Public Function CancelIssuetoStore(ByVal issueSerial As String, ByVal storeCounter As String, ByVal requestSerial As String, ByVal remarks As String) As Object
            ' Runs the cancel as one transaction on its own connection, so a failure in any step
            ' leaves nothing changed.
            Using con As MySqlConnection = Db.Open()
                Using tx As MySqlTransaction = con.BeginTransaction()
                    Try
                        ' The SIC_CANCEL='N' condition means a second cancel, or a serial from
                        ' another store, changes no row and returns the message. Quantities are
                        ' therefore never given back twice.
                        If Db.Command(con, tx, "UPDATE STORE_ISSUE SET SIC_CANCEL='Y', SIC_CANREMARKS=@p0 WHERE SIC_SLNO=@p1 AND ST_CODE=@p2 AND SIC_CANCEL='N'",
                                      remarks, issueSerial, storeCounter).ExecuteNonQuery() = 0 Then
                            tx.Rollback()
                            Return "Issue Not Found or Already Cancelled"
                        End If
                        ' Sums per batch, so a batch used on two lines of 4 and 6 gets 10 back in
                        ' one update.
                        Db.Command(con, tx, "UPDATE STORE_STOCK s JOIN (SELECT ITC_SLNO, SUM(SIN_QTY) AS QTY FROM STORE_ISSUE_DETL WHERE SIC_SLNO=@p0 GROUP BY ITC_SLNO) d" &
                                   " ON d.ITC_SLNO = s.ITC_SLNO SET s.ITN_QTY = s.ITN_QTY + d.QTY", issueSerial).ExecuteNonQuery()
                        ' Groups by the requested item, undoing what the save added to SRN_SUPQTY
                        ' on each requisition line. requestSerial must be the issue's own
                        ' requisition, since the update matches lines by it and the item code.
                        Db.Command(con, tx, "UPDATE STORE_REQ_DETL r JOIN (SELECT IT_CODE, SUM(SIN_QTY) AS QTY FROM STORE_ISSUE_DETL WHERE SIC_SLNO=@p0 GROUP BY IT_CODE) d" &
                                   " ON d.IT_CODE = r.IT_CODE SET r.SRN_SUPQTY = r.SRN_SUPQTY - d.QTY WHERE r.SRC_SLNO=@p1", issueSerial, requestSerial).ExecuteNonQuery()
                        ' Reopens the requisition without checking its balances.
                        Db.Command(con, tx, "UPDATE STORE_REQ SET SRC_CLOSE='N' WHERE SRC_SLNO=@p0", requestSerial).ExecuteNonQuery()
                        tx.Commit()
                        Return True
                    Catch ex As Exception
                        tx.Rollback()
                        Call New GenFunction().AddToLogFile("Method : CancelIssuetoStore , Exception: " & ex.Message, ex, "", "")
                        Return False
                    End Try
                End Using
            End Using
        End Function

        ''' <summary>The saved issue: one row per issued line, with the header columns on each.</summary>
        Public Function GetStoreIssueDetailsFromRequest(ByVal issueSerial As String, ByVal storeCounter As String) As DataTable
            ' The inner joins to both item rows leave out any line whose issued item code has no
            ' ITEM row. The save always fills SMC_ISSITCODE, using the requested code when there
            ' is no alternative. Qoh is the store's current stock of the issued item, not the
            ' stock at issue time. SR_NO returns the requisition serial and ReqNo its number.
            Return Db.Query("SELECT m.SI_NO, m.SIC_ISSUEDBY, m.SIC_RECVDBY, m.SIN_AMOUNT, o.OUC_DESC, m.SID_DATE, m.SIC_MANINNO, h.SRD_DATE, m.OU_CODE," &
                            " m.SRC_SLNO AS SR_NO, h.SR_NO AS ReqNo, m.SIC_CANCEL, m.SIC_DESTMHCODE, d.IT_CODE AS REQITCODE, ri.ITC_DESC AS REQITEM," &
                            " d.SMC_ISSITCODE AS ISSITCODE, ii.ITC_DESC AS ISSITEM, d.ITC_BATCHNO, d.ITD_EXPDATE, d.ITN_MRP, d.ITN_PRATE," &
                            " COALESCE((SELECT SUM(q.ITN_QTY) FROM STORE_STOCK q WHERE q.ST_CODE = m.ST_CODE AND q.IT_CODE = d.SMC_ISSITCODE), 0) AS Qoh," &
                            " d.SIC_UOMTYPE, d.SIN_QTY, d.SIN_UOMQTY" &
                            " FROM STORE_ISSUE m JOIN STORE_ISSUE_DETL d ON d.SIC_SLNO = m.SIC_SLNO JOIN STORE_REQ h ON h.SRC_SLNO = m.SRC_SLNO" &
                            " JOIN OUTLET o ON o.OU_CODE = m.OU_CODE JOIN ITEM ri ON ri.IT_CODE = d.IT_CODE JOIN ITEM ii ON ii.IT_CODE = d.SMC_ISSITCODE" &
                            " WHERE m.SIC_SLNO=@p0 AND m.ST_CODE=@p1 ORDER BY d.SIN_ORDER", issueSerial, storeCounter)
        End Function

    End Class

End Namespace
