Imports System.Data
Imports System.Web
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports Cylaza.Sysatro.CAS.Domain
Imports Cylaza.Sysatro.CAS.Core
Partial Class PharmacyStore_StoreIssueNew
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Saves a new store issue against a request, cancels an issue that is already loaded, and
    ''' fills the batch dialog for one item with its batches and the quantity spread over them. The
    ''' save handler sends the click to the cancel branch whenever hidSicSlno holds an issue number.
    ''' Otherwise it runs ValidateControls, checks that the request was not cancelled, builds a
    ''' master DTO with one detail DTO per row that has a non-zero issue quantity, and hands it to
    ''' the business layer. The batch handler reads the request's batch table from
    ''' ViewState("Batchtable") and the chosen item from hidden fields. It then binds RptBatchData
    ''' and pre-ticks batches to cover the requested quantity. The outcomes shown, failures
    ''' included, queue the pageHeight();SetQuantity('Y'); script for the client.
    ''' </summary>
    Protected Sub btSavenew_Click(sender As Object, e As EventArgs) Handles btSavenew.Click
        Dim objStoreBl As New PharmacyStoreBLL()
        Try
            Dim arrListItems As List(Of StoreIssueDetailDTO)
            Dim objMasterDTO As StoreIssueMasterDto
            Dim sRetValue As Object
            Dim objItemsDto As StoreIssueDetailDTO
            Dim drItems As DataRow
            Dim dtItems As DataTable

            ' An empty hidSicSlno means no issue is loaded, so this is a new save. A filled one,
            ' set after a successful save or a load, takes the cancel branch below instead.
            If hidSicSlno.Value.Trim.Length = 0 Then
                If ValidateControls() Then
                    Dim SryNo As String
                    ' Only the exact value "Y" blocks the save. Any other return lets it continue.
                    SryNo = objStoreBl.checkIssuetoStoreRequestCancelled(hidSrcslno.Value)
                    If SryNo = "Y" Then
                        _genFun.RunScript(Me, "ShowError('Warning','Request has already been cancelled');", True)
                        _genFun.RunScript(Me, "pageHeight();SetQuantity('Y');", True)
                        Exit Sub
                    End If

                    objMasterDTO = New StoreIssueMasterDto
                    arrListItems = New List(Of StoreIssueDetailDTO)
                    With objMasterDTO
                        .MultiHospitalCode = Session.Item("HoCode")
                        .UserCode = Session("UserCode")
                        .SIC_RECVDBY = txtReceivedBy.Value
                        .SIC_MANINNO = If(IsDBNull(txtManIndentNo.Value), "", txtManIndentNo.Value)
                        .SIC_ISSUEDBY = txtIssuedBy.Value
                        _genFun.ConvertToDate(Div_Request_Date.InnerText, .SRD_DATE, "dd/MM/yyyy")
                        _genFun.ConvertToDate(Div_Issue_Date.InnerText, .SID_DATE, "dd/MM/yyyy")
                        .SR_NO = hidSrcslno.Value
                        .SIC_MARK = "N"
                        .OUC_STOCK = hidOucStock.Value
                        .ST_CODE = Session("StoreCounter").ToString()
                        ' CDbl throws on empty or non-numeric amount text. That lands in the
                        ' Catch, which shows the save-failure message.
                        .SIN_AMOUNT = CDbl(lblamount.InnerText)
                        .OU_CODE = hidOutlet.Value
                        ' For a central store the destination is the hospital selected in the
                        ' list. Otherwise DBNull.Value.ToString() gives an empty string.
                        If CBool(Me.ViewState("CentralHospital")) Then
                            .SIC_DESTMHCODE = Me.ddlHospital.SelectedValue
                        Else
                            .SIC_DESTMHCODE = DBNull.Value.ToString()
                        End If
                        dtItems = New DataTable
                        ' Case-sensitive, so the per-item filters below treat item codes that
                        ' differ only in case as separate items.
                        dtItems.CaseSensitive = True


                        ' dtItems holds one row per repeater line and is used only to total
                        ' quantities per item code for the excess-quantity check.
                        dtItems.Columns.Add("IT_CODE")
                        dtItems.Columns.Add("ITC_DESC")
                        dtItems.Columns.Add("SIN_QTY", Type.GetType("System.Decimal"))
                        dtItems.Columns.Add("SRN_QTY", Type.GetType("System.Decimal"))
                        dtItems.Columns.Add("PREVQTY", Type.GetType("System.Decimal"))
                        dtItems.Columns.Add("BALQTY", Type.GetType("System.Decimal"))
                        dtItems.Columns.Add("SRC_UOMTYPE")
                        dtItems.Columns.Add("SRN_UOMQTY", Type.GetType("System.Decimal"))
                        dtItems.Columns.Add("SRC_ISSUOMTYPE")
                        dtItems.Columns.Add("SRN_ISSUOMQTY", Type.GetType("System.Decimal"))

                        For i As Integer = 0 To RptItemDetails.Items.Count - 1
                            drItems = dtItems.NewRow()
                            drItems("IT_CODE") = CType(RptItemDetails.Items(i).FindControl("hidItCode"), HtmlInputHidden).Value
                            drItems("ITC_DESC") = CType(RptItemDetails.Items(i).FindControl("hidAlias"), HtmlInputHidden).Value
                            ' CDbl throws on an empty hidden quantity and ends the save in the
                            ' Catch. The issue quantity further down uses Val, where empty or
                            ' non-numeric text becomes 0.
                            drItems("SIN_QTY") = CDbl(CType(RptItemDetails.Items(i).FindControl("hidNoQty"), HtmlInputHidden).Value)
                            drItems("SRN_QTY") = CDbl(CType(RptItemDetails.Items(i).FindControl("hidReqQty"), HtmlInputHidden).Value)
                            drItems("PREVQTY") = CDbl(CType(RptItemDetails.Items(i).FindControl("hidprevqty"), HtmlInputHidden).Value)
                            drItems("BALQTY") = CDbl(CType(RptItemDetails.Items(i).FindControl("hidbalqty"), HtmlInputHidden).Value)
                            drItems("SRC_UOMTYPE") = CType(RptItemDetails.Items(i).FindControl("hdnUnit"), HtmlInputHidden).Value
                            drItems("SRN_UOMQTY") = Val(CType(RptItemDetails.Items(i).FindControl("txtIssueQty"), HtmlInputText).Value)
                            dtItems.Rows.Add(drItems)
                        Next

                        Dim strissueditemDesc As String = ""
                        Dim ReqIssueTotal As Object
                        Dim PrevTotal As Object
                        Dim FinalReqtotal As Object
                        For i As Integer = 0 To RptItemDetails.Items.Count - 1

                            ' A line whose issue quantity reads as 0 through Val, including blank
                            ' or non-numeric text, adds no detail line.
                            If Val(CType(RptItemDetails.Items(i).FindControl("txtIssueQty"), HtmlInputText).Value) <> 0 Then
                                ' Several repeater lines can share one item code, one per batch.
                                ' AVG gives one figure per item for the requested and previous
                                ' quantities, while SUM adds what is being issued across those
                                ' lines. Example: requested 100 with 30 issued before, and two
                                ' lines issuing 50 and 25, gives 75 > 100 − 30 = 70.
                                ReqIssueTotal = dtItems.Compute("AVG(SRN_QTY)", "IT_CODE = '" & CType(RptItemDetails.Items(i).FindControl("hidItCode"), HtmlInputHidden).Value & "'")
                                PrevTotal = dtItems.Compute("AVG(PREVQTY)", "IT_CODE = '" & CType(RptItemDetails.Items(i).FindControl("hidItCode"), HtmlInputHidden).Value & "'")
                                FinalReqtotal = dtItems.Compute("SUM(SIN_QTY)", "IT_CODE = '" & CType(RptItemDetails.Items(i).FindControl("hidItCode"), HtmlInputHidden).Value & "'")
                                strissueditemDesc = dtItems.[Select]("IT_CODE='" & CType(RptItemDetails.Items(i).FindControl("hidItCode"), HtmlInputHidden).Value & "'", "").FirstOrDefault()("ITC_DESC").ToString()
                                ' The limit is enforced only when AllowExcessQty is "N". The first
                                ' item over its balance stops the whole save before anything is
                                ' written.
                                If AllowExcessQty = "N" Then
                                    If CDbl(FinalReqtotal) > (CDbl(ReqIssueTotal) - CDbl(PrevTotal)) Then
                                        _genFun.RunScript(Me, "ShowError('Warning','Issuing Qty for the Item " & HttpUtility.JavaScriptStringEncode(strissueditemDesc) & " is Greater than Requested/Balance Qty');", False)
                                        _genFun.RunScript(Me, "pageHeight();SetQuantity('Y');", True)
                                        Exit Sub
                                    End If
                                End If

                                objItemsDto = New StoreIssueDetailDTO
                                With objItemsDto
                                    Dim altItcode As String
                                    altItcode = CType(RptItemDetails.Items(i).FindControl("hidaltitcode"), HtmlInputHidden).Value
                                    Dim rowItcode As String
                                    rowItcode = CType(RptItemDetails.Items(i).FindControl("hidItCode"), HtmlInputHidden).Value
                                    ' An alternative item may serve only one requested item. If an
                                    ' earlier detail line already issues this code under a
                                    ' different item code, the save stops and the alternative box
                                    ' is reopened for editing.
                                    If CType(RptItemDetails.Items(i).FindControl("hidaltitcode"), HtmlInputHidden).Value <> "" Then
                                        Dim SameItemCodeCount = arrListItems.Where(Function(p) p.SMC_ISSITCODE = altItcode AndAlso p.IT_CODE <> rowItcode).Count()
                                        If SameItemCodeCount > 0 Then
                                            _genFun.RunScript(Me, "ShowError('Warning','Alternative Item Duplication');", False)
                                            CType(RptItemDetails.Items(i).FindControl("txtAlternativeItem"), HtmlInputText).Disabled = False
                                            CType(RptItemDetails.Items(i).FindControl("txtAlternativeItem"), HtmlInputText).Focus()
                                            _genFun.RunScript(Me, "pageHeight();SetQuantity('Y');", True)
                                            Exit Sub
                                        End If
                                    End If

                                    .IT_CODE = CType(RptItemDetails.Items(i).FindControl("hidItCode"), HtmlInputHidden).Value
                                    .ITC_BATCHNO = CType(RptItemDetails.Items(i).FindControl("hidBatchNo"), HtmlInputHidden).Value
                                    .ITC_DOCNO = CType(RptItemDetails.Items(i).FindControl("hidDocNo"), HtmlInputHidden).Value
                                    .ITC_DOCTYPE = CType(RptItemDetails.Items(i).FindControl("hidDocType"), HtmlInputHidden).Value
                                    .ITC_MRPTYPE = CType(RptItemDetails.Items(i).FindControl("hidMrpType"), HtmlInputHidden).Value
                                    .ITC_PURTYPE = CType(RptItemDetails.Items(i).FindControl("hidPurType"), HtmlInputHidden).Value
                                    .ITC_SLNO = CType(RptItemDetails.Items(i).FindControl("hidItcSlno"), HtmlInputHidden).Value
                                    _genFun.ConvertToDate(CType(RptItemDetails.Items(i).FindControl("hidDocDate"), HtmlInputHidden).Value, .ITD_DOCDT, "dd/MM/yyyy")
                                    _genFun.ConvertToDate(CType(RptItemDetails.Items(i).FindControl("hidExpDate"), HtmlInputHidden).Value, .ITD_EXPDATE, "dd/MM/yyyy")
                                    .ITN_MRP = Val(CType(RptItemDetails.Items(i).FindControl("hidMrpRate"), HtmlInputHidden).Value)
                                    .ITN_ORIGINALMRP = Val(CType(RptItemDetails.Items(i).FindControl("hidOriginalMrp"), HtmlInputHidden).Value)
                                    .ITN_PACK = CType(RptItemDetails.Items(i).FindControl("hidBoxQty"), HtmlInputHidden).Value
                                    .ITN_PRATE = CType(RptItemDetails.Items(i).FindControl("hidPurRate"), HtmlInputHidden).Value
                                    .ITN_STRIP = CType(RptItemDetails.Items(i).FindControl("hidStripQty"), HtmlInputHidden).Value
                                    .PDN_BARCODE = CType(RptItemDetails.Items(i).FindControl("hidBarCode"), HtmlInputHidden).Value
                                    .SIC_ITCSLNO = CType(RptItemDetails.Items(i).FindControl("hidItcSlno"), HtmlInputHidden).Value
                                    ' SIN_ORDER follows the repeater position, so skipped
                                    ' zero-quantity lines leave gaps in the numbering.
                                    .SIN_ORDER = i + 1
                                    .SIN_QTY = CDbl(CType(RptItemDetails.Items(i).FindControl("hidNoQty"), HtmlInputHidden).Value)
                                    .SU_CODE = CType(RptItemDetails.Items(i).FindControl("hidSuCode"), HtmlInputHidden).Value
                                    .TX_CODE = CType(RptItemDetails.Items(i).FindControl("hidTaxCode"), HtmlInputHidden).Value
                                    ' SMN_QTY and SIN_QTY take the same hidNoQty value. SIN_UOMQTY
                                    ' below uses CDbl where the zero test used Val, so text such
                                    ' as "5x" passes that test but throws here.
                                    .SMN_QTY = CDbl(CType(RptItemDetails.Items(i).FindControl("hidNoQty"), HtmlInputHidden).Value)
                                    .SRC_SLNO = CType(RptItemDetails.Items(i).FindControl("hidSrNo"), HtmlInputHidden).Value
                                    .SIC_UOMTYPE = CType(RptItemDetails.Items(i).FindControl("hdnUnit"), HtmlInputHidden).Value
                                    .SIN_UOMQTY = CDbl(CType(RptItemDetails.Items(i).FindControl("txtIssueQty"), HtmlInputText).Value)
                                    ' With the alternative box ticked, the alternative code is the
                                    ' item issued. Otherwise the requested item itself is issued.
                                    If CType(RptItemDetails.Items(i).FindControl("chkAlternativeItem"), HtmlInputCheckBox).Checked Then
                                        .SMC_ISSITCODE = CType(RptItemDetails.Items(i).FindControl("hidaltitcode"), HtmlInputHidden).Value
                                    Else
                                        .SMC_ISSITCODE = CType(RptItemDetails.Items(i).FindControl("hidItCode"), HtmlInputHidden).Value
                                    End If
                                    .UserCode = Session("UserCode")
                                    .MultiHospitalCode = Session.Item("HoCode")
                                    If CBool(Me.ViewState("CentralHospital")) Then
                                        .SIC_DESTMHCODE = Me.ddlHospital.SelectedValue
                                    Else
                                        .SIC_DESTMHCODE = DBNull.Value.ToString()
                                    End If
                                End With
                                arrListItems.Add(objItemsDto)
                            Else
                                ' A zero quantity stops the save only when the repeater has
                                ' exactly one line. With more lines, zero lines are dropped, and
                                ' if all are zero the save goes on with an empty detail list.
                                If RptItemDetails.Items.Count = 1 Then
                                    _genFun.RunScript(Me, "ShowError('Warning','Issue quantity must be greater than 0');", False)
                                    _genFun.RunScript(Me, "pageHeight();SetQuantity('Y');", True)
                                    Exit Sub
                                End If
                            End If
                        Next
                        .SIC_DETL = arrListItems
                    End With
                    sRetValue = objStoreBl.SavIssuetoStoreFromRequest(objMasterDTO)
                    ' The return type decides the message. A string that is exactly 10 characters
                    ' after trimming is taken as the new issue number. Any other string is shown
                    ' as an error and passed to setRowIndicationForItem. A Boolean is shown as
                    ' error text, and any other type gives a generic save error.
                    If Not (TypeOf (sRetValue) Is Boolean) Then
                        If TypeOf (sRetValue) Is String Then
                            If sRetValue.ToString().Trim().Length = 10 Then
                                ' Storing the number turns the next click of this button into a
                                ' cancel. It also makes Page_Load hide Save for users without
                                ' delete rights.
                                Me.hidSicSlno.Value = sRetValue.ToString().Trim()
                                _genFun.RunScript(Me, "ShowError('Info','Data Saved Successfully');", False)
                                _genFun.RunScript(Me, "pageHeight();SetQuantity('Y');", True)
                                Call LoadRepeater(sRetValue.Trim())
                            Else
                                _genFun.RunScript(Me, "ShowError('Error','" & HttpUtility.JavaScriptStringEncode(sRetValue.ToString()) & "');", False)
                                _genFun.RunScript(Me, "pageHeight();SetQuantity('Y');setRowIndicationForItem('" & HttpUtility.JavaScriptStringEncode(sRetValue.ToString()) & "');", True)
                            End If
                        Else
                            _genFun.RunScript(Me, "ShowError('Error','Error on Save');", False)
                            _genFun.RunScript(Me, "pageHeight();SetQuantity('Y');", True)
                        End If
                    Else
                        _genFun.RunScript(Me, "ShowError('Error','" & sRetValue.ToString() & "');", False)
                        _genFun.RunScript(Me, "pageHeight();SetQuantity('Y');", True)
                    End If

                End If
            Else
                Dim RemarksValue As String
                ' Single quotes in the remark are doubled before it is passed on.
                RemarksValue = hdnremark.Value.Replace("'", "''")
                sRetValue = objStoreBl.CancelIssuetoStore(hidSicSlno.Value, Session("StoreCounter"), hidsrslno.Value, RemarksValue)
                ' Only a Boolean True counts as a successful cancel, after which the issue is
                ' reloaded. A non-Boolean return is shown as the error text.
                If TypeOf (sRetValue) Is Boolean Then
                    If CBool(sRetValue) Then
                        _genFun.RunScript(Me, "ShowError('Info','Data Deleted Successfully');", False)
                        _genFun.RunScript(Me, "pageHeight();SetQuantity('Y');", True)
                        Call LoadRepeater(hidSicSlno.Value)
                    Else
                        _genFun.RunScript(Me, "ShowError('Error','Error on Deletion');", False)
                        _genFun.RunScript(Me, "pageHeight();SetQuantity('Y');", True)
                    End If
                Else
                    _genFun.RunScript(Me, "ShowError('Error','" & HttpUtility.JavaScriptStringEncode(Convert.ToString(sRetValue)) & "');", False)
                    _genFun.RunScript(Me, "pageHeight();SetQuantity('Y');", True)
                End If
            End If
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            _genFun.RunScript(Me, "pageHeight();SetQuantity('Y');", True)
            _genFun.RunScript(Me, "ShowError('Error','Failed To Save Store Issue');", False)
        End Try
    End Sub

#Region "User Defined Methods"
    ''' <summary>
    ''' Returns True when the form may be saved. Issued By is required while no issue is loaded.
    ''' Received By is required only when the ViewState mandatory table has a STOREISSUE /
    ''' SIC_RECVDBY row. Each failure warns, focuses the field and returns False, and an exception
    ''' is logged and also returns False.
    ''' </summary>
    Private Function ValidateControls() As Boolean
        Try
            If hidSicSlno.Value.Trim.Length = 0 Then
                If txtIssuedBy.Value.Trim.Length = 0 Then
                    _genFun.RunScript(Me, "ShowError('Warning','Please Enter Issued By Name');", False)
                    _genFun.RunScript(Me, "pageHeight();SetQuantity('Y');", True)
                    ' Save is re-enabled both by client script and on the server control, so the
                    ' user can retry after entering the name.
                    _genFun.RunScript(Me, "$('#btSave').prop('disabled',false);", True)
                    Me.txtIssuedBy.Focus()
                    btSave.Disabled = False
                    Return False
                End If

            End If

            Dim blnFlag As Boolean = False
            If txtReceivedBy.Value.Trim.Length <= 0 Then
                ' With no Mandatory table in ViewState, Received By is optional.
                If Not IsNothing(Me.ViewState("Mandatory")) Then
                    Dim dtable As DataTable = CType(Me.ViewState("Mandatory"), DataTable)
                    If dtable.Select("[MDC_SCREEN]='STOREISSUE' AND [MDC_FIELD]='SIC_RECVDBY'").Count > 0 Then
                        _genFun.RunScript(Me, "ShowError('Warning','Please Enter Received By Name');", True)
                        _genFun.RunScript(Me, "pageHeight();SetQuantity('Y');", True)
                        LoadMandatoryFields()
                        txtReceivedBy.Focus()
                        blnFlag = False
                        Return blnFlag
                    End If
                End If
            End If
            Return True
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            _genFun.RunScript(Me, "pageHeight();SetQuantity('Y');", True)
            Return False
        End Try
    End Function
#End Region

    ''' <summary>
    ''' Lists the batches for the selected item in RptBatchData, or for its alternative when one is
    ''' set. It works out each batch's whole-unit quantity in the issue unit, then pre-ticks batches
    ''' in order until the quantity in hdnSelItemQty is covered.
    ''' </summary>
    Protected Sub btnSetBatch_ServerClick(sender As Object, e As EventArgs) Handles btnSetBatch.ServerClick
        Try
            Dim dtBatchdetails As DataTable
            Dim ItCode As String
            Dim altitCode As String
            Dim UomType As String
            Dim dblUomQty As Double
            Dim intCalcUomQty As Integer
            Dim BoxQty As Integer
            Dim BatchQty As Integer
            ' ViewState("Batchtable") has to hold the request's batch table. If it is missing,
            ' setting CaseSensitive throws and the Catch only logs, so no dialog opens.
            dtBatchdetails = CType(Me.ViewState("Batchtable"), DataTable)
            dtBatchdetails.CaseSensitive = True

            ItCode = hidSelItCode.Value
            altitCode = hidSelAltItCode.Value
            ' Alternative batches are fetched from the business layer on each click, while the
            ' requested item's batches are filtered from the stored table. Clone keeps the columns
            ' with no rows when nothing matches, so the column add and the row count below still
            ' work.
            If altitCode <> "" Then
                dtBatchdetails = New PharmacyStoreBLL().GetAlterItemsBatches(hidSrcslno.Value, Session("StoreCounter").ToString().Trim(), hdnApprovType.Value, hidOutlet.Value, ItCode, altitCode)
            Else
                Dim dr As DataRow()
                dr = dtBatchdetails.Select("IT_CODE='" & ItCode & "'")
                If dr.Count > 0 Then
                    dtBatchdetails = dr.CopyToDataTable()
                Else
                    dtBatchdetails = dtBatchdetails.Clone()
                End If

            End If

            UomType = hdnissuomtype.Value
            ' Columns.Add with only a name creates a String column, so the whole-unit quantities
            ' are stored as text.
            dtBatchdetails.Columns.Add("ITNUOMQTY")

            For Each row As DataRow In dtBatchdetails.Rows
                Dim itnstripVal As Integer
                itnstripVal = CInt(row("ITN_STRIP"))
                ' CInt rounds the stock to a whole number before conversion. Example: ITN_QTY
                ' 125.6 with pack 2 and strip 10 gives BatchQty 126 and BoxQty 20. That yields 6.3
                ' truncated to 6 for "B", 12.6 to 12 for "P", and 126 for "N". A zero pack or
                ' strip yields Infinity or NaN, which CInt then cannot convert.
                BoxQty = CInt(row("ITN_PACK") * row("ITN_STRIP"))
                BatchQty = CInt(FormatNumber(row("ITN_QTY"), 0))

                If UomType = "B" Then
                    dblUomQty = BatchQty / BoxQty
                ElseIf UomType = "P" Then
                    dblUomQty = BatchQty / itnstripVal

                ElseIf UomType = "N" Then
                    dblUomQty = BatchQty

                End If
                intCalcUomQty = CInt(Math.Truncate(dblUomQty))
                row("ITNUOMQTY") = intCalcUomQty

            Next

            ' With no batch rows the dialog is not opened and no script is queued.
            If dtBatchdetails.Rows.Count > 0 Then

                RptBatchData.DataSource = dtBatchdetails
                RptBatchData.DataBind()

                Dim vRemainingQty As Double
                Dim totalissueuomqty As Double
                Dim dblLocIssueQty As Double
                Dim locitemqty As Double
                Dim selBatchQty As Double

                ' First pass: batches are ticked in order while quantity remains, each ticked
                ' batch reducing it by its hiduomtypeqty, and batches reading 0 are skipped.
                ' Example: a need of 15 with batches 6, 0, 8 and 5 ticks 6 (9 left), skips 0,
                ' ticks 8 (1 left), ticks 5, then stops.
                vRemainingQty = Val(hdnSelItemQty.Value)
                dblLocIssueQty = vRemainingQty
                For intBatch = 0 To RptBatchData.Items.Count - 1
                    locitemqty = Val(CType(RptBatchData.Items(intBatch).FindControl("hiduomtypeqty"), HtmlInputHidden).Value)
                    If vRemainingQty > 0 And locitemqty > 0 Then
                        CType(RptBatchData.Items(intBatch).FindControl("chkSelBatch"), HtmlInputCheckBox).Checked = True
                        vRemainingQty = vRemainingQty - locitemqty
                    End If
                Next
                totalissueuomqty = 0
                vRemainingQty = dblLocIssueQty
                ' Second pass: the requested quantity is split across the ticked batches. Each
                ' batch takes its full quantity until the last one, which gets only what remains.
                ' In the example the set quantities are 6, 8 and 1, and the ticked total is 19.
                For intBatch = 0 To RptBatchData.Items.Count - 1
                    If CType(RptBatchData.Items(intBatch).FindControl("chkSelBatch"), HtmlInputCheckBox).Checked Then
                        selBatchQty = Val(CType(RptBatchData.Items(intBatch).FindControl("hiduomtypeqty"), HtmlInputHidden).Value)
                        totalissueuomqty = Val(totalissueuomqty + selBatchQty)
                        If vRemainingQty > 0 Then
                            If vRemainingQty > selBatchQty Then
                                CType(RptBatchData.Items(intBatch).FindControl("hidbatchsetqty"), HtmlInputHidden).Value = selBatchQty
                                vRemainingQty = vRemainingQty - selBatchQty
                            ElseIf vRemainingQty < selBatchQty Then
                                CType(RptBatchData.Items(intBatch).FindControl("hidbatchsetqty"), HtmlInputHidden).Value = vRemainingQty
                                vRemainingQty = 0
                            ElseIf vRemainingQty = selBatchQty Then
                                CType(RptBatchData.Items(intBatch).FindControl("hidbatchsetqty"), HtmlInputHidden).Value = vRemainingQty
                                vRemainingQty = 0
                            End If
                        End If
                    End If
                Next
                Dim vchkQtyFlag As Double
                ' The flag is positive when the ticked batches exceed the request and negative
                ' when stock falls short. In the example it is 19 − 15 = 4.
                vchkQtyFlag = Val(totalissueuomqty - dblLocIssueQty)
                hdnChkQtyFlag.Value = vchkQtyFlag

                _genFun.RunScript(Me, "SetDialog();", True)
                _genFun.RunScript(Me, "pageHeight();SetQuantity('Y');", True)
            End If

        Catch ex As Exception
            ' The failure is only logged and the page is resized; no error message is queued for
            ' the user.
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            _genFun.RunScript(Me, "pageHeight();SetQuantity('Y');", True)
        End Try
    End Sub

End Class
