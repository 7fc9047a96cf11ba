' Shows an already-saved store issue and controls how much of the page can still be edited.
' LoadRepeater fetches the issue's detail rows and binds them to the read-only repeater. It then
' takes header values from the first distinct header row and writes them into labels and disabled
' inputs. It also selects the destination in the hospital list that LoadHospital fills.
' LoadMandatoryFields caches the module's mandatory-field table in ViewState, and validateData
' reads that cache to decide whether an empty Received-by field blocks the save.
#Region "Namespace"
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls
Imports Cylaza.Mediware.CAS.Core
Imports Cylaza.Mediware.CAS.Domain
#End Region
Partial Public Class PharmacyStore_StoreIssueNew
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Switches the page into view mode for the issue Slno. The number is kept in hidSicSlno so
    ''' later postbacks know which issue is shown. The entry repeater is hidden and the save button
    ''' is relabelled as Delete.
    ''' </summary>
    Private Sub LoadRepeater(ByVal Slno As String)
        Try
            hdnpage.Value = ""
            _genFun.RunScript(Me, "$('#divPageNo,#divItems').hide();", True)
            hidSicSlno.Value = Slno
            RptItemDetails.Visible = False
            btSave.Value = "Delete [Alt+L]"
            btnPrint.Visible = True
            btnDelivery.Visible = True
            RptItemDetailss.Visible = True
            Dim _dt As DataTable
            Dim _bll As New PharmacyStoreBLL
            _dt = _bll.GetStoreIssueDetailsFromRequest(hidSicSlno.Value, Session("StoreCounter"))
            ' Select with an empty filter returns every row as a DataRow array ordered by REQITEM.
            RptItemDetailss.DataSource = _dt.Select("", "REQITEM")
            RptItemDetailss.DataBind()
            Dim _dv As DataView = New DataView(_dt)
            Dim _uniquevalues As Boolean = True
            Dim _columnsarray() As String = {"SI_NO", "SIC_ISSUEDBY", "SIC_RECVDBY", "SIN_AMOUNT", "OUC_DESC", "SID_DATE", "SIC_MANINNO", "SRD_DATE", "OU_CODE", "SR_NO", "ReqNo", "SIC_CANCEL", "SIC_DESTMHCODE"}
            ' With distinct set to True, ToTable collapses the item rows to unique combinations of
            ' the header columns, and only Rows(0) is read. If the lookup returns no rows, Rows(0)
            ' throws and the Catch block logs the error. In that case controls already set keep
            ' their values.
            Dim _dtHeader As DataTable = _dv.ToTable(_uniquevalues, _columnsarray)
            Div_Issue_Date.InnerText = If(IsDBNull(_dtHeader.Rows(0)("SID_DATE")) = False, New GenFunction().GetDateString(CDate(_dtHeader.Rows(0)("SID_DATE")), "dd/MM/yyyy"), "")
            Div_Request_Date.InnerText = If(IsDBNull(_dtHeader.Rows(0)("SRD_DATE")) = False, New GenFunction().GetDateString(CDate(_dtHeader.Rows(0)("SRD_DATE")), "dd/MM/yyyy"), "")
            txtIssuedBy.Value = If(IsDBNull(_dtHeader.Rows(0)("SIC_ISSUEDBY")) = False, _dtHeader.Rows(0)("SIC_ISSUEDBY"), "")
            txtManIndentNo.Value = If(IsDBNull(_dtHeader.Rows(0)("SIC_MANINNO")) = False, _dtHeader.Rows(0)("SIC_MANINNO"), "")
            txtReceivedBy.Value = If(IsDBNull(_dtHeader.Rows(0)("SIC_RECVDBY")) = False, _dtHeader.Rows(0)("SIC_RECVDBY"), "")
            txtReqNo.Value = If(IsDBNull(_dtHeader.Rows(0)("ReqNo")) = False, _dtHeader.Rows(0)("ReqNo"), "")
            txtOutlet.Value = If(IsDBNull(_dtHeader.Rows(0)("OUC_DESC")) = False, _dtHeader.Rows(0)("OUC_DESC"), "")
            divOutletView.InnerHtml = If(IsDBNull(_dtHeader.Rows(0)("OUC_DESC")) = False, _dtHeader.Rows(0)("OUC_DESC"), "")
            hidOutlet.Value = If(IsDBNull(_dtHeader.Rows(0)("OU_CODE")) = False, _dtHeader.Rows(0)("OU_CODE"), "")
            hidsrslno.Value = If(IsDBNull(_dtHeader.Rows(0)("SR_NO")) = False, _dtHeader.Rows(0)("SR_NO"), "")
            ' SIN_AMOUNT has no DBNull check, unlike the fields above it, so a null amount ends up
            ' in the Catch block. The last FormatNumber argument turns off digit grouping, so
            ' 1234.5 with HonDecimal at 2 shows as 1234.50.
            lblamount.InnerText = FormatNumber(CDbl(_dtHeader.Rows(0)("SIN_AMOUNT")), HonDecimal, , , TriState.False)
            ' The sum runs over every detail row, not the distinct header table. For example, two
            ' items issued as 10 and 5 show 15.
            lbltotissue.InnerText = FormatNumber(_dt.Compute("SUM(SIN_QTY)", ""), NoDecimal, , , TriState.False)
            divIssueNo.Visible = True
            divIssueNo.InnerHtml = _dtHeader.Rows(0)("SI_NO")
            tempIssueNo.Visible = False
            ' A cancelled issue stays visible with its cancel marker, but delete, print and
            ' delivery are disabled. Any other value re-enables them, because these controls may
            ' still hold state from an earlier load.
            If _dtHeader.Rows(0)("SIC_CANCEL") = "Y" Then
                divCancel.Visible = True
                btSave.Disabled = True
                btnPrint.Disabled = True
                btnDelivery.Disabled = True
            Else
                divCancel.Visible = False
                btSave.Disabled = False
                btnPrint.Disabled = False
                btnDelivery.Disabled = False
            End If
            ' The value must match an MH_Code bound by LoadHospital, and DBNull falls back to an
            ' empty string.
            ddlHospital.SelectedValue = If(IsDBNull(_dtHeader.Rows(0)("SIC_DESTMHCODE")) = False, _dtHeader.Rows(0)("SIC_DESTMHCODE"), "")
            txtIssuedBy.Disabled = True
            txtManIndentNo.Disabled = True
            txtReceivedBy.Disabled = True
            txtReqNo.Disabled = True
            txtOutlet.Disabled = True
            tempIssueNo.Visible = False
        Catch ex As Exception
            ' Logs the method name and request URL. It then re-registers pageHeight and
            ' SetQuantity so the client-side layout is still rebuilt after the failure.
            _genFun.AddToLogFile("Method : " + Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
            _genFun.RunScript(Me, "pageHeight();SetQuantity('Y');", True)

        End Try
    End Sub
    ''' <summary>
    ''' Binds hospital names as text and MH_Code as value, using an empty Criteria. LoadRepeater
    ''' later selects SIC_DESTMHCODE against these values.
    ''' </summary>
    Sub LoadHospital()
        Try
            Dim _hosp As New MultiHospitalBLL
            Dim _hospcriteria As New Criteria
            ddlHospital.DataSource = _hosp.RetrieveAsDt(_hospcriteria)
            ddlHospital.DataTextField = "MultiHospitalName"
            ddlHospital.DataValueField = "MH_Code"
            ddlHospital.DataBind()
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " + Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
            _genFun.RunScript(Me, "pageHeight();SetQuantity('Y');", True)

        End Try
    End Sub

    ''' <summary>
    ''' Returns True when an error was found, so callers must treat True as "do not save". It blocks
    ''' only when Received-by is blank and the cached table has a STOREISSUE / SIC_RECVDBY row. If
    ''' ViewState holds no table, nothing blocks, and an exception also returns False.
    ''' </summary>
    Public Function validateData() As Boolean
        Dim objGen As New GenFunction()
        Try
            Dim ErrorFound As Boolean = False
            If txtReceivedBy.Value.Trim.Length <= 0 Then
                If Not IsNothing(ViewState("Mandatory")) Then
                    Dim dt As DataTable = CType(ViewState("Mandatory"), DataTable)
                    If dt.Select("[MDC_SCREEN]='STOREISSUE' AND [MDC_FIELD]='SIC_RECVDBY'").Count > 0 Then
                        objGen.RunScript(Me, "ShowError('Warning','Received by cannot be blank');", True)
                        _genFun.RunScript(Me, "pageHeight();SetQuantity('Y');", True)
                        ' Reloads the mandatory settings so the field's Mandatory styling is
                        ' re-registered in the response that carries the warning.
                        LoadMandatoryFields()
                        txtReceivedBy.Focus()
                        ErrorFound = True
                        Return ErrorFound
                    End If
                End If
            End If
            Return ErrorFound
        Catch ex As Exception
            objGen.RunScript(Me, "ShowError('Warning','Something went wrong');", True)
            _genFun.RunScript(Me, "pageHeight();SetQuantity('Y');", True)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Reads the "PS" module's mandatory-field rows and keeps them in ViewState only when there are
    ''' any. With an empty result it clears the cache, which makes validateData skip the Received-by
    ''' check. The Mandatory class is applied both by client script and as a server-side attribute.
    ''' </summary>
    Private Sub LoadMandatoryFields()
        Dim objGen As New GenFunction()
        Try
            Dim objBll As New SettingsBLL
            Dim dt As DataTable = objBll.GetMandatoryFieldsForModule("PS")
            If dt.Rows.Count > 0 Then
                ViewState("Mandatory") = dt
                If dt.Select("[MDC_SCREEN]='STOREISSUE' AND [MDC_FIELD]='SIC_RECVDBY'").Count > 0 Then
                    objGen.RunScript(Me, "$('#txtReceivedBy').addClass('Mandatory');", True)
                    objGen.RunScript(Me, "pageHeight();SetQuantity('Y');", True)
                    txtReceivedBy.Attributes.Add("class", "Mandatory")
                Else
                    objGen.RunScript(Me, "$('#txtReceivedBy').removeClass('Mandatory');", True)
                    objGen.RunScript(Me, "pageHeight();", True)
                    txtReceivedBy.Attributes.Remove("Mandatory")
                End If
            Else
                ViewState("Mandatory") = Nothing
                objGen.RunScript(Me, "$('#txtReceivedBy').removeClass('Mandatory');", True)
                objGen.RunScript(Me, "pageHeight();", True)
            End If
        Catch ex As Exception
            objGen.RunScript(Me, "ShowError('Error','Failed to load mandatory fields !');", True)
            objGen.AddToLogFile("Method : " + Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
            objGen.RunScript(Me, "pageHeight();SetQuantity('Y');", True)
        End Try
    End Sub


    ''' <summary>
    ''' NewItem is forced to False on every bound item, so each "NewItem = False" branch always
    ''' runs. These branches hide the header button cell, each row's delete cell and the footer
    ''' entry row.
    ''' </summary>
    Protected Sub RptItemDetails_ItemDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.RepeaterItemEventArgs) Handles RptItemDetails.ItemDataBound
        NewItem = False
        If e.Item.ItemType = ListItemType.Header Then
            If NewItem = False Then
                Dim z As HtmlTableCell = CType(e.Item.FindControl("tdbtnItheader"), HtmlTableCell)
                z.Visible = False
            End If
        End If
        If e.Item.ItemType = ListItemType.AlternatingItem Or e.Item.ItemType = ListItemType.Item Then
            If NewItem = False Then
                Dim c As HtmlTableCell = CType(e.Item.FindControl("tdbtnItDelete"), HtmlTableCell)
                c.Visible = False
            End If
        End If
        If e.Item.ItemType = ListItemType.Footer Then
            If NewItem = False Then
                Dim lst As HtmlTableRow = CType(e.Item.FindControl("lstrow"), HtmlTableRow)
                lst.Visible = False
            End If
        End If


        ' Val gives 0 for an empty or non-numeric hidden value, so the alternative-item column
        ' appears only when hdnNewItemRights holds a positive number. The header cell and each
        ' row's cell are shown together.
        If Val(hdnNewItemRights.Value) > 0 Then

            If e.Item.ItemType = ListItemType.Header Then
                If NewItem = False Then
                    Dim t As HtmlTableCell = CType(e.Item.FindControl("thalternative"), HtmlTableCell)
                    t.Visible = True
                End If

            End If

            If e.Item.ItemType = ListItemType.AlternatingItem Or e.Item.ItemType = ListItemType.Item Then
                If NewItem = False Then
                    Dim td As HtmlTableCell = CType(e.Item.FindControl("tdalternative"), HtmlTableCell)
                    td.Visible = True
                End If
            End If

        End If
    End Sub
End Class
