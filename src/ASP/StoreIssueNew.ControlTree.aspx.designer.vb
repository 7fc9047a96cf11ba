Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
Partial Public Class pharmacystore_storeissuenew_aspx
    Inherits Global.PharmacyStore_StoreIssueNew

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control11(ByVal __ctrl As Control)
        Dim ctlHidSrcslno, ctlHdnIssUomType, ctlHidBatchSelDialog, ctlHdnNewItemRights, ctlHdnPageSekected, ctlHdnItCodes, ctlHdnPage, ctlHdnF8 As HtmlInputHidden
        Dim ctlTxtReqNo As HtmlInputText
        Dim ctlTempIssueNo, ctlDivIssueNo As HtmlGenericControl
        Dim ctlHidOucStock As HtmlInputHidden
        Dim ctlHospName, ctlDivHospitalView, ctlDivHospital As HtmlGenericControl
        Dim ctlTxtIssuedBy, ctlTxtManIndentNo As HtmlInputText
        Dim ctlDivRequestDate, ctlDivIssueDate, ctlDivOutletView As HtmlGenericControl
        Dim ctlTxtOutlet As HtmlInputText
        Dim ctlHidOutlet, ctlHidBatchSet, ctlHidStockable As HtmlInputHidden
        Dim ctlLblOucType As Label
        Dim ctlTxtReceivedBy As HtmlInputText
        Dim ctlDivCancel As HtmlGenericControl
        Dim ctlDdlPageNo As DropDownList
        Dim ctlDivItemListHead, ctlDivPendingAlert, ctlControl12, ctlControl13 As HtmlGenericControl
        Dim ctlHidSicSlno, ctlHdnQtyDecimal, ctlHidSrSlno As HtmlInputHidden
        Dim ctlDivItem, ctlLblQtyInPack As HtmlGenericControl
        Dim ctlHidQtyInPack As HtmlInputHidden
        Dim ctlLblQtyInBox As HtmlGenericControl
        Dim ctlHidQtyInBox As HtmlInputHidden
        Dim ctlLblPrevIssQty As HtmlGenericControl
        Dim ctlHidPrevIssQty As HtmlInputHidden
        Dim ctlLblBalQty As HtmlGenericControl
        Dim ctlHidBalQty, ctlHdnApprovType As HtmlInputHidden
        Dim ctlRptBatchData As Repeater
        Dim ctlHidSelItCode, ctlHidSelAltItCode, ctlHidCurValue, ctlHdnSelBatchNo As HtmlInputHidden
        Dim ctlBtnPrint, ctlBtnDelivery, ctlBtSave As HtmlInputButton
        Dim ctlBtSaveNew As Button
        Dim ctlBtnSearch As HtmlInputButton
        Dim ctlHdnSelQty As HtmlInputHidden
        Dim ctlBtnSetBatch, ctlBtnDrawTable, ctlBtnSelectBatch As HtmlInputButton
        Dim ctlDivRemarks As HtmlGenericControl
        Dim ctlHdnRemark, ctlHdnAmountType, ctlHdnStrVal, ctlHdnSelItemQty, ctlHdnChkQtyFlag As HtmlInputHidden
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(96603, 708, True))
        ctlHidSrcslno = __BuildControlhidSrcslno()
        parser.AddParsedSubObject(ctlHidSrcslno)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        ctlHidOucStock = __BuildControlhidOucStock()
        parser.AddParsedSubObject(ctlHidOucStock)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        ctlHidBatchSet = __BuildControlhidBatchSet()
        parser.AddParsedSubObject(ctlHidBatchSet)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        ctlHdnQtyDecimal = __BuildControlhdnQtyDecimal()
        parser.AddParsedSubObject(ctlHdnQtyDecimal)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        ctlHdnApprovType = __BuildControlhdnApprovType()
        parser.AddParsedSubObject(ctlHdnApprovType)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        ctlHdnSelQty = __BuildControlhdnselqty()
        parser.AddParsedSubObject(ctlHdnSelQty)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        ctlHdnStrVal = __BuildControlhdnstrval()
        parser.AddParsedSubObject(ctlHdnStrVal)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        ctlHdnSelItemQty = __BuildControlhdnSelItemQty()
        parser.AddParsedSubObject(ctlHdnSelItemQty)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        ctlHdnChkQtyFlag = __BuildControlhdnChkQtyFlag()
        parser.AddParsedSubObject(ctlHdnChkQtyFlag)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        ctlHdnIssUomType = __BuildControlhdnissuomtype()
        parser.AddParsedSubObject(ctlHdnIssUomType)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        ctlHidBatchSelDialog = __BuildControlhidbatchseldialog()
        parser.AddParsedSubObject(ctlHidBatchSelDialog)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        ctlHdnNewItemRights = __BuildControlhdnNewItemRights()
        parser.AddParsedSubObject(ctlHdnNewItemRights)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        ctlHdnPageSekected = __BuildControlhdnPageSekected()
        parser.AddParsedSubObject(ctlHdnPageSekected)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        ctlHdnItCodes = __BuildControlhdnItCodes()
        parser.AddParsedSubObject(ctlHdnItCodes)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        ctlHdnPage = __BuildControlhdnpage()
        parser.AddParsedSubObject(ctlHdnPage)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        ctlHdnF8 = __BuildControlhdnF8()
        parser.AddParsedSubObject(ctlHdnF8)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(97311, 712, True))
        ctlTxtReqNo = __BuildControltxtReqNo()
        parser.AddParsedSubObject(ctlTxtReqNo)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(98023, 275, True))
        ctlTempIssueNo = __BuildControltempIssueNo()
        parser.AddParsedSubObject(ctlTempIssueNo)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        ctlDivIssueNo = __BuildControldivIssueNo()
        parser.AddParsedSubObject(ctlDivIssueNo)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td style=""width: 8%;"">" & vbCrLf & "                                    "))
        ctlHospName = __BuildControlhospname()
        parser.AddParsedSubObject(ctlHospName)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td style=""width: 14%;"">" & vbCrLf & "                                    "))
        ctlDivHospitalView = __BuildControldivHospitalView()
        parser.AddParsedSubObject(ctlDivHospitalView)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        ctlDivHospital = __BuildControldivHospital()
        parser.AddParsedSubObject(ctlDivHospital)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(98298, 278, True))
        ctlTxtIssuedBy = __BuildControltxtIssuedBy()
        parser.AddParsedSubObject(ctlTxtIssuedBy)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(98576, 284, True))
        ctlTxtManIndentNo = __BuildControltxtManIndentNo()
        parser.AddParsedSubObject(ctlTxtManIndentNo)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(98860, 311, True))
        ctlDivRequestDate = __BuildControlDiv_Request_Date()
        parser.AddParsedSubObject(ctlDivRequestDate)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    Issue Date" & vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    "))
        ctlDivIssueDate = __BuildControlDiv_Issue_Date()
        parser.AddParsedSubObject(ctlDivIssueDate)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    Outlet" & vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    "))
        ctlDivOutletView = __BuildControldivOutletView()
        parser.AddParsedSubObject(ctlDivOutletView)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        ctlTxtOutlet = __BuildControltxtOutlet()
        parser.AddParsedSubObject(ctlTxtOutlet)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        ctlHidOutlet = __BuildControlhidOutlet()
        parser.AddParsedSubObject(ctlHidOutlet)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        ctlHidStockable = __BuildControlhidStockable()
        parser.AddParsedSubObject(ctlHidStockable)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        ctlLblOucType = __BuildControllblouctype()
        parser.AddParsedSubObject(ctlLblOucType)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    Received By" & vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    "))
        ctlTxtReceivedBy = __BuildControltxtReceivedBy()
        parser.AddParsedSubObject(ctlTxtReceivedBy)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    "))
        ctlDivCancel = __BuildControldivCancel()
        parser.AddParsedSubObject(ctlDivCancel)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(99171, 424, True))
        ctlDdlPageNo = __BuildControlddlPageNo()
        parser.AddParsedSubObject(ctlDdlPageNo)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(99595, 388, True))
        ctlDivItemListHead = __BuildControlDivItemListHead()
        parser.AddParsedSubObject(ctlDivItemListHead)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        ctlDivPendingAlert = __BuildControldivpendingAlert()
        parser.AddParsedSubObject(ctlDivPendingAlert)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(99983, 1105, True))
        ctlControl12 = __BuildControl__control12()
        parser.AddParsedSubObject(ctlControl12)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(101088, 381, True))
        ctlControl13 = __BuildControl__control13()
        parser.AddParsedSubObject(ctlControl13)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                </tr>" & vbCrLf & "                            </table>" & vbCrLf & "                        </div>" & vbCrLf & "                    </div>" & vbCrLf & "                    "))
        ctlHidSicSlno = __BuildControlhidSicSlno()
        parser.AddParsedSubObject(ctlHidSicSlno)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        ctlHidSrSlno = __BuildControlhidsrslno()
        parser.AddParsedSubObject(ctlHidSrSlno)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        ctlDivItem = __BuildControldivItem()
        parser.AddParsedSubObject(ctlDivItem)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(101469, 454, True))
        ctlLblQtyInPack = __BuildControllblQtyinPack()
        parser.AddParsedSubObject(ctlLblQtyInPack)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        ctlHidQtyInPack = __BuildControlhidQtyinPack()
        parser.AddParsedSubObject(ctlHidQtyInPack)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    Qty in Box" & vbCrLf & "                                    "))
        ctlLblQtyInBox = __BuildControllblQtyinBox()
        parser.AddParsedSubObject(ctlLblQtyInBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        ctlHidQtyInBox = __BuildControlhidQtyinBox()
        parser.AddParsedSubObject(ctlHidQtyInBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    Prev. Issue Qty" & vbCrLf & "                                    "))
        ctlLblPrevIssQty = __BuildControllblPrevissQty()
        parser.AddParsedSubObject(ctlLblPrevIssQty)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        ctlHidPrevIssQty = __BuildControlhidPrevissQty()
        parser.AddParsedSubObject(ctlHidPrevIssQty)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    Balance Qty" & vbCrLf & "                                    "))
        ctlLblBalQty = __BuildControllblBalQty()
        parser.AddParsedSubObject(ctlLblBalQty)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        ctlHidBalQty = __BuildControlhidBalQty()
        parser.AddParsedSubObject(ctlHidBalQty)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                            </tr>" & vbCrLf & "                        </table>" & vbCrLf & "                    </div>" & vbCrLf & "                    <div style=""display: none;"" id=""divBatchDialog"">" & vbCrLf & "                        "))
        ctlRptBatchData = __BuildControlRptBatchData()
        parser.AddParsedSubObject(ctlRptBatchData)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </div>" & vbCrLf & "                    "))
        ctlHidSelItCode = __BuildControlhidSelItCode()
        parser.AddParsedSubObject(ctlHidSelItCode)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        ctlHidSelAltItCode = __BuildControlhidSelAltItCode()
        parser.AddParsedSubObject(ctlHidSelAltItCode)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        ctlHidCurValue = __BuildControlhidCurValue()
        parser.AddParsedSubObject(ctlHidCurValue)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        ctlHdnSelBatchNo = __BuildControlhdnSelBatchno()
        parser.AddParsedSubObject(ctlHdnSelBatchNo)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(101923, 995, True))
        ctlBtnPrint = __BuildControlbtnPrint()
        parser.AddParsedSubObject(ctlBtnPrint)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        ctlBtnDelivery = __BuildControlbtnDelivery()
        parser.AddParsedSubObject(ctlBtnDelivery)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        ctlBtSave = __BuildControlbtSave()
        parser.AddParsedSubObject(ctlBtSave)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        ctlBtSaveNew = __BuildControlbtSavenew()
        parser.AddParsedSubObject(ctlBtSaveNew)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <input name=""CloseButton"" type=""button"" class=""NewButton"" id=""CloseButton"" value="" Close [Alt+O] """ & vbCrLf & "                    style=""width: 110px; height: 30px;"" accesskey=""O"" />" & vbCrLf & "                "))
        ctlBtnSearch = __BuildControlbtnSearch()
        parser.AddParsedSubObject(ctlBtnSearch)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        ctlBtnSetBatch = __BuildControlbtnSetBatch()
        parser.AddParsedSubObject(ctlBtnSetBatch)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        ctlBtnDrawTable = __BuildControlbtnDrawTable()
        parser.AddParsedSubObject(ctlBtnDrawTable)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        ctlBtnSelectBatch = __BuildControlbtnSelectBatch()
        parser.AddParsedSubObject(ctlBtnSelectBatch)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(102918, 284, True))
        ctlDivRemarks = __BuildControldivremarks()
        parser.AddParsedSubObject(ctlDivRemarks)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        ctlHdnRemark = __BuildControlhdnremark()
        parser.AddParsedSubObject(ctlHdnRemark)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        ctlHdnAmountType = __BuildControlhdnAmountType()
        parser.AddParsedSubObject(ctlHdnAmountType)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlUpdatePanel1() As UpdatePanel
        Dim ctrl As New UpdatePanel()
        UpdatePanel1 = ctrl
        ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control11))
        ctrl.ID = "UpdatePanel1"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldivDeliveryChallan() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("div")
        divDeliveryChallan = ctrl
        ctrl.ID = "divDeliveryChallan"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("title", "Confirmation")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("style", "width: 300px;" & vbCrLf & "        text-align: left; padding-top: 3%; padding-bottom: 2%; font-size: 12px; font-weight: bold;" & vbCrLf & "        display: none;")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(103202, 807, True))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlform1() As HtmlForm
        Dim ctrl As New HtmlForm()
        form1 = ctrl
        ctrl.ID = "form1"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        Dim ctlScriptManager As ScriptManager
        Dim ctlLoadMessage As UpdateProgress
        Dim ctlUpdatePanel As UpdatePanel
        Dim ctlDeliveryChallan As HtmlGenericControl
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        ctlScriptManager = __BuildControlScriptManager1()
        parser.AddParsedSubObject(ctlScriptManager)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        ctlLoadMessage = __BuildControldivLoadMessage()
        parser.AddParsedSubObject(ctlLoadMessage)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div id=""divMessage"" class=""divNormalMessage"" style=""display: none"">" & vbCrLf & "    </div>" & vbCrLf & "    "))
        ctlUpdatePanel = __BuildControlUpdatePanel1()
        parser.AddParsedSubObject(ctlUpdatePanel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        ctlDeliveryChallan = __BuildControldivDeliveryChallan()
        parser.AddParsedSubObject(ctlDeliveryChallan)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As pharmacystore_storeissuenew_aspx)
        InitializeCulture()
        Dim ctlHead As HtmlHead
        Dim ctlForm As HtmlForm
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
        ctlHead = __BuildControl__control2()
        parser.AddParsedSubObject(ctlHead)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    "))
        ctlForm = __BuildControlform1()
        parser.AddParsedSubObject(ctlForm)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        AddWrappedFileDependencies(__fileDependencies)
        Request.ValidateInput()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return 496046055
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
