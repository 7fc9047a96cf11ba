' Prepares the store-issue entry page on each request. Hospital settings decide whether the
' hospital selector is shown, and store and inventory parameters for the session's store counter
' are loaded into page fields and hidden inputs. The user's menu rights then decide whether
' new-item entry is allowed and whether the Save, Print and Delivery buttons stay visible. On
' first load, query-string values can pre-load a requisition or an existing issue; on postback,
' labels are refilled from hidden inputs. Any exception is logged and a client script still runs,
' and `SelectSlNo` shows the store's issue number.
Imports Cylaza.Sysatro.CAS.Core
Imports Cylaza.Sysatro.CAS.Domain


Partial Public Class PharmacyStore_StoreIssueNew
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            _genFun.CheckSession()
            Dim settingsBLL = New Cylaza.Mediware.CAS.Domain.SettingsBLL()
            Dim hospitalSettings As HospitalSettingsDto = settingsBLL.GetHospitalSettings
            If Not IsNothing(hospitalSettings) Then
                ' Stores the central-store flag in ViewState so that later postbacks can read it
                ' without fetching the settings again.
                ViewState("CentralHospital") = hospitalSettings.CentralStore
                If hospitalSettings.CentralStore = True Then
                    hospname.Visible = True
                    divHospital.Visible = True
                    If Not IsPostBack Then
                        ' The hospital list is filled only on first load; on postbacks the
                        ' dropdown keeps its items through its own state.
                        LoadHospital()
                    End If
                Else
                    hospname.Visible = False
                    divHospital.Visible = False
                End If
            Else
                ' Missing settings are treated the same as a hospital that is not a central store.
                hospname.Visible = False
                divHospital.Visible = False
            End If
            ' Buttons are reset to their defaults on every request. The rights checks below only
            ' ever set Visible to False, so they can hide these buttons but never show one.
            ddlHospital.Enabled = False

            txtOutlet.Disabled = True

            btnPrint.Visible = False
            btnDelivery.Visible = False
            btSave.Visible = True

            ' This reads row 0 without checking the row count. An empty table throws here, and the
            ' Catch below then logs it and skips the rest of the setup.
            Dim dt As DataTable = _PharmacyStoreBLL.GetInventorySettingsForHospital()
            InveDecimal = dt.Rows(0)("HON_INVENTORYDECIMAL")
            HonDecimal = dt.Rows(0)("HON_DECIMAL")
            ' Each of the four store parameters is read from row 0 of a separate `GetStoreParams`
            ' call for the same counter.
            AllowExcessQty = _PharmacyStoreBLL.GetStoreParams(Session("StoreCounter")).Rows(0)("PSC_EXCESSQTY")
            StoreIssueFull = _PharmacyStoreBLL.GetStoreParams(Session("StoreCounter")).Rows(0)("PSC_STREQFULL")
            AmountOn = _PharmacyStoreBLL.GetStoreParams(Session("StoreCounter")).Rows(0)("PSC_SIAMT")
            BatchSelection = _PharmacyStoreBLL.GetStoreParams(Session("StoreCounter")).Rows(0)("PSC_BATCHSELECTION")
            hdnAmountType.Value = AmountOn
            Dim LoginName As String = _PharmacyStoreBLL.LoadCommonParameters(Session("StoreCounter"), Session("HoCode")).IssueByLoginUser
            ' The "Y" flag defaults the Issued By field to the logged-in user name.
            If LoginName = "Y" Then
                txtIssuedBy.Value = Session("UserName")
            End If
            LoadMandatoryFields()
            Dim BLL = New Cylaza.Mediware.CAS.Domain.MenuBLL
            Dim dtUsers As DataTable = BLL.GetUserMenuData(Session("HoCode"), Session("UserCode"), Session("UserName"), "PS", "S", "")
            If dtUsers.Rows.Count > 0 Then
                ' A right exists when a menu row matches this exact ID string, including its
                ' embedded spaces.
                Dim RightsCount As Integer = dtUsers.Select("[CMENU_UNIQUEID]='ADD_ NEWITEM _STOREISSUE'").Count
                If RightsCount > 0 Then
                    NewItem = True
                Else
                    NewItem = False
                End If
                ' The hidden field receives the match count, for example "0" when the right is
                ' absent, not a Boolean.
                hdnNewItemRights.Value = dtUsers.Select("[CMENU_UNIQUEID]='ADD_ NEWITEM _STOREISSUE'").Count()
            End If
            SelectSlNo()
            ' On postback, the labels are rebuilt from the hidden inputs that carry the same
            ' quantities.
            If IsPostBack Then
                lblPrevissQty.InnerText = hidPrevissQty.Value
                lblBalQty.InnerText = hidBalQty.Value
                lblQtyinPack.InnerText = hidQtyinPack.Value
                lblQtyinBox.InnerText = hidQtyinBox.Value

            Else
                If Not IsNothing(Request("Req_No")) Then
                    txtReqNo.Value = Request("Req_No")
                    ' Copies the requisition number into the search box and runs the search
                    ' handler as if it had been clicked.
                    btnSearch_ServerClick(sender, e)

                End If
                If Not IsNothing(Request("SlNo")) Then
                    If Request("SlNo").Trim.Length > 0 Then
                        ' A non-blank SlNo value loads that existing issue into the repeater.
                        LoadRepeater(Request("SlNo").Trim)

                    End If

                End If
                txtIssuedBy.Focus()

            End If
            If Not IsNothing(dtUsers) Then
                If (dtUsers.Rows.Count > 0) Then
                    Dim DeleteCount As Integer = dtUsers.Select("[CMENU_UNIQUEID]='ALLOW_STOREISSUE_DELETE'").Count
                    If DeleteCount = 0 Then

                        ' Without the delete right, Save is hidden once an existing issue is
                        ' loaded, which is shown by `hidSicSlno` having a value.
                        If hidSicSlno.Value.Trim.Length > 0 Then
                            btSave.Visible = False
                        End If
                    End If
                    Dim PrintCount As Integer = dtUsers.Select("[CMENU_UNIQUEID]='ALLOW_STOREISSUE_PRINT'").Count
                    If PrintCount = 0 Then
                        btnPrint.Visible = False
                    End If
                    Dim DCCount As Integer = dtUsers.Select("[CMENU_UNIQUEID]='ALLOW_STOREISSUE_PRINTDELIVERYCHELLAN'").Count
                    If DCCount = 0 Then
                        btnDelivery.Visible = False
                    End If
                Else
                    ' An empty rights table hides Print and Delivery but leaves Save visible.
                    btnPrint.Visible = False
                    btnDelivery.Visible = False

                End If
            End If
            Dim BLLParam = New Cylaza.Mediware.CAS.Domain.PharmacyStoreBLL
            Dim dtps As DataTable = BLLParam.GetStoreParams(Session("StoreCounter"))

            If Not IsNothing(dtps) And dtps.Rows.Count > 0 Then
                hdnQtyDecimal.Value = dtps.Rows(0)("PSN_GRNQTYDECIMAL")
                ' `Val` turns the stored decimal-count setting into a number for quantity
                ' formatting.
                NoDecimal = Val(dtps.Rows(0)("PSN_GRNQTYDECIMAL"))
            End If
            _genFun.RunScript(Me, "pageHeight();", True)
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , " & "Exception: " & ex.Message & " " & "Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
            ' Even after a failure, the page-height script runs together with `SetQuantity('Y')`.
            _genFun.RunScript(Me, "pageHeight();SetQuantity('Y');", True)
        End Try

    End Sub

    ''' <summary>
    ''' Gets the next issue number for the session's store counter and shows it in `tempIssueNo`,
    ''' keeping `divIssueNo` hidden. A failure is only logged, and the label keeps its previous
    ''' text.
    ''' </summary>
    Private Sub SelectSlNo()
        Dim tempSiNo As Object
        Dim Store As Object
        Try
            Store = Session("StoreCounter").ToString()
            Dim BLLStoreIssue = New Cylaza.Mediware.CAS.Domain.PharmacyStoreBLL
            tempSiNo = BLLStoreIssue.SelectSlNo(Store)
            tempIssueNo.InnerText() = tempSiNo.ToString
            divIssueNo.Visible = False
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , " & "Exception: " & ex.Message & " " & "Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub
End Class
