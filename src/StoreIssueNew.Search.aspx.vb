' Loads a store requisition by its number, checks whether it can still be issued, and fills the
' item repeater and a checkbox item picker for it. Query-string values and hidden fields supply
' the options: page size, request serial, chosen item codes and whether the page list was picked
' by the user. The requisition row fills the header fields, and an ordered chain of status checks
' either shows a warning or goes on to load items. The BatchSelection value then picks between
' binding batch rows directly ("N") and building one placeholder row per distinct item that is
' kept in ViewState ("Y").
Imports System.Data
Imports System.Math
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports Microsoft.VisualBasic
Imports Cylaza.Mediware.CAS.Domain
Imports Cylaza.Mediware.CAS.Core
Imports Cylaza.Mediware.CAS.Domain.GenDomains
Imports System.Web.UI.WebControls.ListItem

Partial Class PharmacyStore_StoreIssueNew
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Handles the search button. Everything runs inside one Try so that any failure ends in a
    ''' logged error and a generic message instead of a broken page. The item-code filter and
    ''' page-selection flag are cleared only when the whole body succeeds.
    ''' </summary>
    Protected Sub btnSearch_ServerClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearch.ServerClick
        Try

            ' An "N" in hdnF8 forces the plain batch path for this search. Any other value leaves
            ' BatchSelection as it already was.
            If hdnF8.Value = "N" Then
                BatchSelection = "N"
            End If

            Dim PSBLL As New PharmacyStoreBLL
            Dim gen As New GenFunction
            Dim maxitems As Integer = 0
            ' Val returns 0 when no page is selected or the text is not numeric, so the search
            ' then falls back to the first page.
            Dim PageNo As Integer = Val(ddlPageNo.SelectedValue)
            If PageNo = 0 Then PageNo = 1
            Dim srslno As String = ""
            Dim dt_Reqno As DataTable
            ' Pads the typed number with leading zeros to six characters before the lookup, e.g.
            ' "123" becomes "000123". Values already six or more characters long are left as they
            ' are.
            txtReqNo.Value = txtReqNo.Value.PadLeft(6, "0")

            ' Clears the repeater first, so a search that ends in a warning or an invalid number
            ' shows no rows left over from the previous search.
            RptItemDetails.DataSource = Nothing
            RptItemDetails.DataBind()
            ' The page size comes from the query string. When it is absent it stays 0, and every
            ' paging check below also requires maxitems > 0, so a size of 0 turns paging off and
            ' all rows are shown.
            If Len(Request("MaxItems")) > 0 Then
                maxitems = Val(Request("MaxItems"))   'No of items to be shown in repeater
            End If

            ' The request serial is optional and is passed as an empty string when the query
            ' string does not carry it.
            If Not IsNothing(Request("rqslno")) Then
                srslno = Request("rqslno")
            End If
            ' Only the first returned row is read. An empty result falls through to the "Invalid
            ' Requisition Number" branch at the end.
            dt_Reqno = PSBLL.getstorereqno(txtReqNo.Value.Trim, Session("StoreCounter").ToString.Trim, srslno.Trim)
            If dt_Reqno.Rows.Count > 0 Then
                txtOutlet.Value = dt_Reqno.Rows(0).Item("OUC_DESC").ToString
                divOutletView.InnerHtml = Server.HtmlEncode(dt_Reqno.Rows(0).Item("OUC_DESC").ToString)
                hidOutlet.Value = dt_Reqno.Rows(0).Item("OU_CODE").ToString
                ' Both dates are shown as dd/MM/yyyy. The request date comes from the requisition,
                ' and the issue date is always today's date on the server.
                Div_Request_Date.InnerText = gen.GetDateString(dt_Reqno.Rows(0).Item("SRD_DATE"), "dd/MM/yyyy")
                Div_Issue_Date.InnerText = gen.GetDateString(Date.Now.Date, "dd/MM/yyyy")
                hidSrcslno.Value = dt_Reqno.Rows(0).Item("SRC_SLNO").ToString 'Request No  
                ' A stored hospital code is applied to the dropdown only when ViewState marks a
                ' central hospital; otherwise the dropdown is left as it was. When the code is
                ' null, the session's HoCode is selected instead.
                If Not IsDBNull(dt_Reqno.Rows(0).Item("SRC_MHCODE")) Then
                    If ViewState("CentralHospital") Then
                        ddlHospital.SelectedValue = dt_Reqno.Rows(0).Item("SRC_MHCODE").ToString
                        divHospitalView.InnerHtml = Server.HtmlEncode(ddlHospital.SelectedItem.ToString)
                    End If
                Else
                    ddlHospital.SelectedValue = Session("HoCode").ToString
                End If

                Dim reqcount As Integer
                Dim dept As DataTable
                ' reqcount is used both as a status check and as the total in the "Showing items x
                ' of y" messages. dept supplies the PSC_STREQFULL flag that decides how "already
                ' issued" is detected.
                reqcount = PSBLL.getreqcount(hidSrcslno.Value)
                dept = PSBLL.Getstoreno(Session("StoreCounter"))

                ' The checks run in order and only the first match applies: cancelled, then
                ' issued-in-full by either rule, then a request addressed to the pharmacy, then a
                ' zero count. Every warning also runs pageHeight and SetQuantity('Y') on the
                ' client.
                If dt_Reqno.Rows(0).Item("SRC_CANCEL") = "Y" Then
                    gen.RunScript(Me, "ShowError('Warning','Request Cancelled');", False)
                    gen.RunScript(Me, "pageHeight();SetQuantity('Y');", True)
                ElseIf dept.Rows(0).Item("PSC_STREQFULL") = "N" And reqcount = 0 Then
                    gen.RunScript(Me, "ShowError('Warning','Request Already Issued');", False)
                    gen.RunScript(Me, "pageHeight();SetQuantity('Y');", True)
                ElseIf dept.Rows(0).Item("PSC_STREQFULL") = "Y" And dt_Reqno.Rows(0).Item("SRC_CLOSE") = "Y" Then
                    gen.RunScript(Me, "ShowError('Warning','Request Already Issued');", False)
                    gen.RunScript(Me, "pageHeight();SetQuantity('Y');", True)
                ElseIf dt_Reqno.Rows(0).Item("SRC_REQTO") = "P" Then
                    gen.RunScript(Me, "ShowError('Warning','Request to Pharmacy');", False)
                    gen.RunScript(Me, "pageHeight();SetQuantity('Y');", True)
                ElseIf reqcount = 0 Then
                    gen.RunScript(Me, "ShowError('Warning','Request Already Issued');", False)
                    gen.RunScript(Me, "pageHeight();SetQuantity('Y');", True)
                Else
                    Dim pending_appr As String
                    ' The approval value is stored in a hidden field for the client and is also
                    ' passed into the batch query on both loading paths.
                    pending_appr = PSBLL.getreqapprv(dt_Reqno.Rows(0).Item("OU_CODE").ToString, Session("StoreCounter"))
                    hidOucStock.Value = dt_Reqno.Rows(0).Item("OUC_STOCK").ToString
                    hdnApprovType.Value = pending_appr
                    divpendingAlert.InnerHtml = ""

                    ' Only "N" and "Y" load items. Any other BatchSelection value leaves the
                    ' repeater empty from the earlier clear, but the save checks have already
                    ' passed.
                    Select Case BatchSelection
                        Case "N"

                            Dim dt_ItemDet As DataTable
                            Dim str As New System.Text.StringBuilder
                            ' On this path the BatchSelection value ("N") is passed as the last
                            ' query argument, while the "Y" path passes an empty string.
                            dt_ItemDet = PSBLL.GetRequestItemsBatches(hidSrcslno.Value, Session("StoreCounter").ToString.Trim, pending_appr, hidOutlet.Value, "", BatchSelection)
                            ' Turns on case-sensitive matching so that the IT_CODE filters below
                            ' match codes exactly as stored.
                            dt_ItemDet.CaseSensitive = True
                            If dt_ItemDet.Rows.Count > 0 Then
                                str.AppendLine("<table style='width:100%;' id='tblItemList' class='CommonTable dataTable' cellspacing='0' cellpadding='0'>")
                                str.AppendLine("<thead>")
                                str.AppendLine("<th style='width:100%;'>Item Description</th>")
                                str.AppendLine("</thead>")
                                ' The picker uses distinct (ITC_DESC, IT_CODE) pairs, so an item
                                ' with several batch rows appears only once in the checkbox list.
                                Dim collist1 As String() = New String(1) {}

                                collist1(0) = "ITC_DESC"
                                collist1(1) = "IT_CODE"
                                Dim dtfilter1 As DataView
                                Dim dt_filtered1 As DataTable
                                dtfilter1 = New DataView(dt_ItemDet)
                                dt_filtered1 = dtfilter1.ToTable(True, collist1)
                                Dim row As DataRow
                                ' Rows are sorted by description. Each checkbox carries the
                                ' HTML-encoded item code both in its id (prefixed "chk") and in
                                ' data-code, and its label is tied to it through the same id.
                                For Each row In dt_filtered1.Select("", "ITC_DESC")
                                    str.AppendLine("<tr>")
                                    str.AppendLine("<td style='width:100%;'><input type='checkbox' class='chkItem' id='chk" & Server.HtmlEncode(Convert.ToString(row("It_Code"))) & "' style='margin-right:4px;' data-code='" & Server.HtmlEncode(Convert.ToString(row("It_Code"))) & "'/>")
                                    str.AppendLine("<label for='chk" & Server.HtmlEncode(Convert.ToString(row("It_Code"))) & "'>" & Server.HtmlEncode(Convert.ToString(row("ITC_DESC"))) & "</label></td>")
                                    str.AppendLine("</tr>")
                                Next
                                str.AppendLine("</table>")
                                str.AppendLine("<div id='divItemFooter'>")
                                str.AppendLine("<input type='button' id='btnItemOk' class='NewButton' style='width:80px;margin-top: 2px;' value='OK'>")
                                str.AppendLine("<input type='button' id='btnItemClose' class='NewButton' style='width:80px;' value='Cancel'>")
                                str.AppendLine("</div>")

                                ' DivItemList is replaced only when rows exist. When the query
                                ' returns nothing, the previous picker markup stays.
                                DivItemList.InnerHtml = str.ToString
                            End If
                            ' reqcount is always above zero here, so this branch is chosen only by
                            ' whether the batch query returned rows.
                            If reqcount > 0 And dt_ItemDet.Rows.Count > 0 Then
                                If hdnItCodes.Value <> "" Then
                                    ' hdnItCodes holds comma-separated codes that are turned into
                                    ' an IN list, e.g. "A1,B2" becomes IT_CODE in ('A1','B2'). A
                                    ' picked item set takes precedence over paging, and the count
                                    ' shown is of matching batch rows, not of distinct items.
                                    RptItemDetails.DataSource = dt_ItemDet.Select("IT_CODE in ('" & hdnItCodes.Value.Replace(",", "','") & "')", "ITC_DESC")
                                    RptItemDetails.DataBind()
                                    divpendingAlert.InnerHtml = "Showing items " & dt_ItemDet.Select("IT_CODE in ('" & hdnItCodes.Value.Replace(",", "','") & "')", "ITC_DESC").Count & " of " & reqcount
                                    If reqcount > maxitems And maxitems > 0 Then
                                        gen.RunScript(Me, "$('#divPageNo').show();", True)
                                    End If
                                Else
                                    ' The page window covers rows whose RowSLno is in (lowRange,
                                    ' lowRange + maxitems]. For example, with 20 per page and page
                                    ' 3, lowRange is 40 and rows 41 to 60 are shown.
                                    Dim lowRange, pageCount As Integer
                                    lowRange = maxitems * (Val(PageNo) - 1)

                                    If reqcount > maxitems And maxitems > 0 Then
                                        hdnpage.Value = "Y"
                                        gen.RunScript(Me, "$('#divPageNo').show();", True)
                                        If hdnPageSekected.Value <> "Y" Then
                                            ' Ceiling rounds up, so 45 requested items at 20 per
                                            ' page give 3 pages. The dropdown is rebuilt only when
                                            ' the user did not pick a page, which keeps their
                                            ' chosen page selected.
                                            pageCount = Ceiling(reqcount / maxitems)
                                            ddlPageNo.Items.Clear()
                                            For Page As Integer = 1 To pageCount
                                                ddlPageNo.Items.Insert(Page - 1, New System.Web.UI.WebControls.ListItem(Page, Page))
                                            Next
                                        End If

                                        ' When the window holds no rows, dt_ItemDet keeps every
                                        ' row and the whole result is bound below.
                                        If dt_ItemDet.Select("RowSLno<=" & lowRange + maxitems & " and RowSLno>" & lowRange & "", "").Length > 0 Then
                                            dt_ItemDet = dt_ItemDet.Select("RowSLno<=" & lowRange + maxitems & " and RowSLno>" & lowRange & "", "ITC_DESC").CopyToDataTable
                                            ' Counts the window rows that carry a request serial
                                            ' and shows that count against the requisition's item
                                            ' total.
                                            divpendingAlert.InnerHtml = "Showing items " & dt_ItemDet.Select("SRC_SLNO is not null", "").Length & " of " & reqcount
                                        End If
                                    End If
                                    RptItemDetails.DataSource = dt_ItemDet.Select("", "ITC_DESC")
                                    RptItemDetails.DataBind()
                                End If
                                ' Enables the save button whenever batch rows were found, whether
                                ' they were filtered by item codes or paged.
                                gen.RunScript(Me, "$('#btSave').removeAttr('disabled');", True)
                            Else
                                ' No batch rows: warns and binds the empty table, so the repeater
                                ' shows no items and the totals below come out as zero.
                                gen.RunScript(Me, "ShowError('Warning','No Batch Found');", False)
                                gen.RunScript(Me, "pageHeight();SetQuantity('Y');", True)
                                RptItemDetails.DataSource = dt_ItemDet
                                RptItemDetails.DataBind()
                            End If
                            ' Totals are read back from the controls of the just-bound repeater
                            ' items, so they reflect exactly the rows shown and not the full query
                            ' result.
                            Dim qty As Integer = 0
                            Dim amt As Double = 0.0

                            For i As Integer = 0 To RptItemDetails.Items.Count - 1
                                With RptItemDetails
                                    Dim qoh As Integer = 0
                                    Dim pack As Integer = 0
                                    Dim stockqty As Integer = 0
                                    qoh = FormatNumber(CDbl(CType(.Items(i).FindControl("hidQoh"), HtmlInputHidden).Value), NoDecimal, TriState.UseDefault, TriState.UseDefault, TriState.False)
                                    pack = FormatNumber(CDbl(CType(.Items(i).FindControl("hidReqQty"), HtmlInputHidden).Value), NoDecimal, TriState.UseDefault, TriState.UseDefault, TriState.False)
                                    stockqty = FormatNumber(CDbl(CType(.Items(i).FindControl("hdnMedUnitQty"), HtmlInputHidden).Value), NoDecimal, TriState.UseDefault, TriState.UseDefault, TriState.False)
                                    ' Each row's unit selector is reset to its first option and
                                    ' hdnUnit is set to "N", so rows always start in the default
                                    ' unit after a search.
                                    CType(.Items(i).FindControl("Sel_Unit"), HtmlSelect).SelectedIndex = 0
                                    CType(.Items(i).FindControl("hdnUnit"), HtmlInputHidden).Value = "N"
                                    qty = qty + Val(CType(.Items(i).FindControl("txtNoQty"), HtmlInputText).Value)
                                    ' AmountOn picks the rate: "M" uses hidMrpRate and "P" uses
                                    ' hidPurRate. For example, 5 units at a rate of 12.5 add 62.5.
                                    ' Any other value leaves the amount at zero.
                                    Select Case AmountOn
                                        Case "M"
                                            amt = amt + (Val(CType(.Items(i).FindControl("txtNoQty"), HtmlInputText).Value) * CType(.Items(i).FindControl("hidMrpRate"), HtmlInputHidden).Value)
                                        Case "P"
                                            amt = amt + (Val(CType(.Items(i).FindControl("txtNoQty"), HtmlInputText).Value) * CType(.Items(i).FindControl("hidPurRate"), HtmlInputHidden).Value)
                                    End Select
                                End With
                            Next
                            ' Quantity is shown with the NoDecimal setting and amount with
                            ' HonDecimal, both without digit grouping.
                            lbltotissue.InnerText = FormatNumber(qty, NoDecimal, TriState.UseDefault, TriState.UseDefault, TriState.False)
                            lblamount.InnerText = FormatNumber(amt, HonDecimal, TriState.UseDefault, TriState.UseDefault, TriState.False)
                            ' The box and pack labels come from the first row of dt_ItemDet only.
                            ' That row is the first of the page window when paging narrowed the
                            ' table; otherwise it is the first of the full result.
                            If dt_ItemDet.Rows.Count > 0 Then
                                lblQtyinBox.InnerText = FormatNumber(CDbl(dt_ItemDet.Rows(0).Item("ITN_PACK")), NoDecimal, TriState.UseDefault, TriState.UseDefault, TriState.False)
                                lblQtyinPack.InnerText = FormatNumber(CDbl(dt_ItemDet.Rows(0).Item("ITN_STRIP")), NoDecimal, TriState.UseDefault, TriState.UseDefault, TriState.False)
                            End If

                        ' Loads every batch row, builds the same picker, narrows the rows by
                        ' chosen items or by page, and then binds one placeholder row per distinct
                        ' item with its batch fields left empty.
                        Case "Y"
                            Dim tblAlert As New System.Text.StringBuilder
                            Dim dt_ItemBat As New DataTable
                            Dim uiList As DataTable
                            Dim uiCount As Double
                            Dim lowRange, pageCount As Integer


                            ' Unlike the "N" path, this call passes an empty string as the last
                            ' argument.
                            dt_ItemBat = PSBLL.GetRequestItemsBatches(hidSrcslno.Value, Session("StoreCounter").ToString.Trim, pending_appr, hidOutlet.Value, "", "")
                            dt_ItemBat.CaseSensitive = True

                            ' These fifteen item-level columns define what counts as one item.
                            ' uiCount is the number of distinct item rows in the full result and
                            ' serves as the total in the paged "Showing items" message.
                            Dim collist(14) As String
                            collist(0) = "ITC_DESC"
                            collist(1) = "ITN_QOH"
                            collist(2) = "PQOH"
                            collist(3) = "SRN_QTY"
                            collist(4) = "ISS_QTY"
                            collist(5) = "IT_CODE"
                            collist(6) = "SRN_SUPQTY"
                            collist(7) = "BALQTY"
                            collist(8) = "ITN_STRIP"
                            collist(9) = "ITN_PACK"
                            collist(10) = "ITC_ALIAS"
                            collist(11) = "SRC_UOMTYPE"
                            collist(12) = "SRN_UOMQTY"
                            collist(13) = "MCC_BATCHRQD"
                            collist(14) = "ROWSLNO"
                            Dim dtfilter As DataView
                            dtfilter = New DataView(dt_ItemBat)
                            uiList = dtfilter.ToTable(True, collist)
                            uiCount = uiList.Rows.Count

                            ' Builds the same distinct, description-sorted checkbox picker as the
                            ' "N" path, from the full batch result.
                            If dt_ItemBat.Rows.Count > 0 Then
                                tblAlert.AppendLine("<table style='width:100%;' id='tblItemList' class='CommonTable dataTable' cellspacing='0' cellpadding='0'>")
                                tblAlert.AppendLine("<thead>")
                                tblAlert.AppendLine("<th style='width:100%;'>Item Description</th>")
                                tblAlert.AppendLine("</thead>")
                                Dim collist1(1) As String
                                collist1(0) = "ITC_DESC"
                                collist1(1) = "IT_CODE"
                                Dim dtfilter1 As DataView
                                Dim dt_filtered1 As DataTable
                                dtfilter1 = New DataView(dt_ItemBat)
                                dt_filtered1 = dtfilter1.ToTable(True, collist1)
                                Dim row As DataRow
                                For Each row In dt_filtered1.Select("", "ITC_DESC")
                                    tblAlert.AppendLine("<tr>")
                                    tblAlert.AppendLine("<td style='width:100%;'><input type='checkbox' class='chkItem' id='chk" & Server.HtmlEncode(Convert.ToString(row("It_Code"))) & "' style='margin-right:4px;' data-code='" & Server.HtmlEncode(Convert.ToString(row("It_Code"))) & "'/>")
                                    tblAlert.AppendLine("<label for='chk" & Server.HtmlEncode(Convert.ToString(row("It_Code"))) & "'>" & Server.HtmlEncode(Convert.ToString(row("ITC_DESC"))) & "</label></td>")
                                    tblAlert.AppendLine("</tr>")
                                Next
                                tblAlert.AppendLine("</table>")
                                tblAlert.AppendLine("<div id='divItemFooter'>")
                                tblAlert.AppendLine("<input type='button' id='btnItemOk' class='NewButton' style='width:80px;margin-top: 2px;' value='OK'>")
                                tblAlert.AppendLine("<input type='button' id='btnItemClose' class='NewButton' style='width:80px;' value='Cancel'>")
                                tblAlert.AppendLine("</div>")

                                DivItemList.InnerHtml = tblAlert.ToString
                            End If
                            ' With chosen codes, the table is narrowed and stored only when at
                            ' least one code matches. If none match, dt_ItemBat stays full and
                            ' ViewState("Batchtable") is not written on this search.
                            If hdnItCodes.Value <> "" Then
                                If dt_ItemBat.Select("IT_CODE in ('" & hdnItCodes.Value.Replace(",", "','") & "')", "ITC_DESC").Length > 0 Then
                                    dt_ItemBat = dt_ItemBat.Select("IT_CODE in ('" & hdnItCodes.Value.Replace(",", "','") & "')", "ITC_DESC").CopyToDataTable
                                    divpendingAlert.InnerHtml = "Showing items " & dt_ItemBat.Select("IT_CODE in ('" & hdnItCodes.Value.Replace(",", "','") & "')", "ITC_DESC").Count & " of " & reqcount
                                    ViewState("Batchtable") = dt_ItemBat
                                End If
                                If reqcount > maxitems And maxitems > 0 Then
                                    gen.RunScript(Me, "$('#divPageNo').show();", True)
                                End If
                            Else
                                ' Paging uses the same window and page-count arithmetic as the "N"
                                ' path. The dropdown is again rebuilt only when the user did not
                                ' pick a page.
                                If reqcount > maxitems And maxitems > 0 Then
                                    hdnpage.Value = "Y"
                                    gen.RunScript(Me, "$('#divPageNo').show();", True)
                                    lowRange = maxitems * (Val(PageNo) - 1)
                                    pageCount = Ceiling(reqcount / maxitems)

                                    If hdnPageSekected.Value <> "Y" Then
                                        ddlPageNo.Items.Clear()
                                        For Page As Integer = 1 To pageCount
                                            ddlPageNo.Items.Insert(Page - 1, New System.Web.UI.WebControls.ListItem(Page, Page))
                                        Next
                                    End If
                                    ' A non-empty window narrows dt_ItemBat to that page, sorted
                                    ' by description. An empty window keeps the full table, and
                                    ' either way that table is stored as Batchtable.
                                    If dt_ItemBat.Select("RowSLno<=" & lowRange + maxitems & " and RowSLno>" & lowRange & "", "").Length > 0 Then
                                        dt_ItemBat = dt_ItemBat.Select("RowSLno<=" & lowRange + maxitems & " and RowSLno>" & lowRange & "", "ITC_DESC").CopyToDataTable

                                        Dim collist2(14) As String
                                        collist2(0) = "ITC_DESC"
                                        collist2(1) = "ITN_QOH"
                                        collist2(2) = "PQOH"
                                        collist2(3) = "SRN_QTY"
                                        collist2(4) = "ISS_QTY"
                                        collist2(5) = "IT_CODE"
                                        collist2(6) = "SRN_SUPQTY"
                                        collist2(7) = "BALQTY"
                                        collist2(8) = "ITN_STRIP"
                                        collist2(9) = "ITN_PACK"
                                        collist2(10) = "ITC_ALIAS"
                                        collist2(11) = "SRC_UOMTYPE"
                                        collist2(12) = "SRN_UOMQTY"
                                        collist2(13) = "MCC_BATCHRQD"
                                        collist2(14) = "ROWSLNO"
                                        Dim dt_BatchList As DataTable
                                        Dim dtfilter2 As DataView
                                        dtfilter2 = New DataView(dt_ItemBat)
                                        ' Reduces the page's batch rows to distinct items so the
                                        ' message counts items, e.g. "Showing items 20 of 45",
                                        ' against uiCount rather than against reqcount.
                                        dt_BatchList = dtfilter2.ToTable(True, collist2)

                                        divpendingAlert.InnerHtml = "Showing items " & dt_BatchList.Rows.Count & " of " & uiCount
                                        ViewState("Batchtable") = dt_ItemBat
                                    Else
                                        ViewState("Batchtable") = dt_ItemBat
                                    End If
                                Else
                                    ' Without paging the full batch table is stored as Batchtable.
                                    ViewState("Batchtable") = dt_ItemBat
                                End If
                            End If
                            ' Every column is added with only a name, so each holds text. The
                            ' table holds one placeholder row per item that has no batch chosen
                            ' yet.
                            Dim dtDD As New DataTable
                            Dim dt_ItemUnique As DataTable
                            dtDD.CaseSensitive = True     'To have case sensitive in DataTable 
                            dtDD.Columns.Add("ITD_EXPDATE")
                            dtDD.Columns.Add("ITC_BATCHNO")
                            dtDD.Columns.Add("ITN_MRP")
                            dtDD.Columns.Add("ITN_STRIP")
                            dtDD.Columns.Add("ITN_QTY")
                            dtDD.Columns.Add("SU_CODE")
                            dtDD.Columns.Add("ITC_DOCNO")
                            dtDD.Columns.Add("ITD_DOCDT")
                            dtDD.Columns.Add("ITC_DOCTYPE")
                            dtDD.Columns.Add("ITC_SLNO")
                            dtDD.Columns.Add("ITN_PRATE")
                            dtDD.Columns.Add("ITN_PACK")
                            dtDD.Columns.Add("TX_CODE")
                            dtDD.Columns.Add("ITC_PURTYPE")
                            dtDD.Columns.Add("ITC_MRPTYPE")
                            dtDD.Columns.Add("ITN_ORIGINALMRP")
                            dtDD.Columns.Add("IT_CODE")
                            dtDD.Columns.Add("SRN_QTY")
                            dtDD.Columns.Add("SRC_SLNO")
                            dtDD.Columns.Add("SR_NO")
                            dtDD.Columns.Add("SRD_DATE")
                            dtDD.Columns.Add("SRC_CANCEL")
                            dtDD.Columns.Add("SRN_SUPQTY")
                            dtDD.Columns.Add("SRN_ORDER")
                            dtDD.Columns.Add("SRN_CANQTY")
                            dtDD.Columns.Add("ISS_QTY")
                            dtDD.Columns.Add("ITC_DESC")
                            dtDD.Columns.Add("ITN_QOH")
                            dtDD.Columns.Add("RKC_DESC")
                            dtDD.Columns.Add("PQOH")
                            dtDD.Columns.Add("BALQTY")
                            dtDD.Columns.Add("PDN_BARCODE")
                            dtDD.Columns.Add("ITC_MANUBARCODE")
                            dtDD.Columns.Add("BatchAdded")
                            dtDD.Columns.Add("ITC_ALIAS")
                            dtDD.Columns.Add("ALTITEM")
                            dtDD.Columns.Add("ALTITEMQOH")
                            dtDD.Columns.Add("SMC_ISSITCODE")
                            dtDD.Columns.Add("SRC_UOMTYPE")
                            dtDD.Columns.Add("SRN_UOMQTY")
                            dtDD.Columns.Add("SRC_ISSUOMTYPE")
                            dtDD.Columns.Add("SRN_ISSUOMQTY")
                            dtDD.Columns.Add("MCC_BATCHRQD")
                            dtDD.Columns.Add("ROWSLNO")
                            dtDD.Columns.Add("BELOWREORDER")

                            ' Adds BELOWREORDER and SRN_ORDER to the distinct key. An item whose
                            ' batch rows differ in any of these seventeen columns yields more than
                            ' one placeholder row.
                            Dim collist3(16) As String
                            collist3(0) = "ITC_DESC"
                            collist3(1) = "ITN_QOH"
                            collist3(2) = "PQOH"
                            collist3(3) = "SRN_QTY"
                            collist3(4) = "ISS_QTY"
                            collist3(5) = "IT_CODE"
                            collist3(6) = "SRN_SUPQTY"
                            collist3(7) = "BALQTY"
                            collist3(8) = "ITN_STRIP"
                            collist3(9) = "ITN_PACK"
                            collist3(10) = "ITC_ALIAS"
                            collist3(11) = "SRC_UOMTYPE"
                            collist3(12) = "SRN_UOMQTY"
                            collist3(13) = "MCC_BATCHRQD"
                            collist3(14) = "ROWSLNO"
                            collist3(15) = "BELOWREORDER"
                            collist3(16) = "SRN_ORDER"

                            Dim dtfilter3 As DataView
                            dtfilter3 = New DataView(dt_ItemBat)
                            dt_ItemUnique = dtfilter3.ToTable(True, collist3)


                            ' ItemTable holds the distinct item rows built from the possibly
                            ' narrowed dt_ItemBat, stored before the placeholders are made from
                            ' them.
                            ViewState("ItemTable") = dt_ItemUnique

                            ' Each placeholder copies the item-level values, takes the request
                            ' serial from the hidden field, marks BatchAdded as "N", and sets
                            ' ALTITEM and SMC_ISSITCODE to empty and ALTITEMQOH to 0. Batch, rate
                            ' and document fields are left null.
                            For Each dr As DataRow In dt_ItemUnique.Rows
                                Dim drr As DataRow = dtDD.NewRow
                                drr.Item("ITD_EXPDATE") = DBNull.Value
                                drr.Item("ITC_BATCHNO") = DBNull.Value
                                drr.Item("ITN_MRP") = DBNull.Value
                                drr.Item("ITN_STRIP") = dr.Item("ITN_STRIP")
                                drr.Item("ITN_QTY") = DBNull.Value
                                drr.Item("SU_CODE") = DBNull.Value
                                drr.Item("ITC_DOCNO") = DBNull.Value
                                drr.Item("ITD_DOCDT") = DBNull.Value
                                drr.Item("ITC_DOCTYPE") = DBNull.Value
                                drr.Item("ITC_SLNO") = DBNull.Value
                                drr.Item("ITN_PRATE") = DBNull.Value
                                drr.Item("ITN_PACK") = dr.Item("ITN_PACK")
                                drr.Item("TX_CODE") = DBNull.Value
                                drr.Item("ITC_PURTYPE") = DBNull.Value
                                drr.Item("ITC_MRPTYPE") = DBNull.Value
                                drr.Item("ITN_ORIGINALMRP") = DBNull.Value
                                drr.Item("IT_CODE") = dr.Item("IT_CODE")
                                drr.Item("SRN_QTY") = dr.Item("SRN_QTY")
                                drr.Item("SRC_SLNO") = hidSrcslno.Value
                                drr.Item("SR_NO") = DBNull.Value
                                drr.Item("SRD_DATE") = DBNull.Value
                                drr.Item("SRC_CANCEL") = DBNull.Value
                                drr.Item("SRN_SUPQTY") = dr.Item("SRN_SUPQTY")
                                drr.Item("SRN_ORDER") = DBNull.Value
                                drr.Item("SRN_CANQTY") = DBNull.Value
                                drr.Item("ISS_QTY") = dr.Item("ISS_QTY")
                                drr.Item("ITC_DESC") = dr.Item("ITC_DESC")
                                drr.Item("ITN_QOH") = dr.Item("ITN_QOH")
                                drr.Item("RKC_DESC") = DBNull.Value
                                drr.Item("PQOH") = dr.Item("PQOH")
                                drr.Item("BALQTY") = dr.Item("BALQTY")
                                drr.Item("PDN_BARCODE") = DBNull.Value
                                drr.Item("ITC_MANUBARCODE") = DBNull.Value
                                drr.Item("BatchAdded") = "N"
                                drr.Item("ITC_ALIAS") = dr.Item("ITC_ALIAS")
                                drr.Item("ALTITEM") = ""
                                drr.Item("ALTITEMQOH") = 0
                                drr.Item("SMC_ISSITCODE") = ""
                                drr.Item("SRC_UOMTYPE") = dr.Item("SRC_UOMTYPE")
                                drr.Item("SRN_UOMQTY") = dr.Item("SRN_UOMQTY")
                                drr.Item("SRC_ISSUOMTYPE") = DBNull.Value
                                drr.Item("SRN_ISSUOMQTY") = DBNull.Value
                                drr.Item("MCC_BATCHRQD") = dr.Item("MCC_BATCHRQD")
                                drr.Item("BELOWREORDER") = dr.Item("BELOWREORDER")
                                dtDD.Rows.Add(drr)
                            Next
                            ' Binds the placeholders sorted by description, and ItemBatchData
                            ' keeps the same unsorted table in ViewState.
                            RptItemDetails.DataSource = dtDD.Select("", "ITC_DESC")
                            RptItemDetails.DataBind()

                            ViewState("ItemBatchData") = dtDD

                    End Select

                End If
                ' Focus moves to Issued By for any requisition that was found, including one that
                ' only produced a warning.
                txtIssuedBy.Focus()
            Else
                ' No row matched the number, store counter and serial, so the page warns and
                ' returns focus to the number box.
                gen.RunScript(Me, "ShowError('Warning','Invalid Requisition Number');", False)
                txtReqNo.Focus()
                gen.RunScript(Me, "pageHeight();SetQuantity('Y');", True)
            End If
            ' Clears the user's page pick and item filter after every completed search, so the
            ' next search rebuilds the page list and shows every item.
            hdnPageSekected.Value = "N"
            hdnItCodes.Value = ""
        Catch ex As Exception
            ' On an exception the hidden page and item selections are not reset, and the page gets
            ' its height and quantity script and an error message.
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , " & "Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
            ' Uses _genFun because gen was declared inside the Try block and is not in scope in
            ' the Catch.
            _genFun.RunScript(Me, "pageHeight();SetQuantity('Y');", True)
            _genFun.RunScript(Me, "ShowError('Error','Failed To Load Data');", True)
        End Try

    End Sub


End Class
