Imports System.Web.UI
Imports Cylaza.Mediware.CAS.Domain
Imports CylazaFx40.Mediware.CAS.Domain
Imports System.Web.UI.WebControls
Imports System.Data.SqlClient

Partial Class PharmacyStore_StoreIssueNew
    Inherits System.Web.UI.Page

    '''<summary>
    '''ScriptManager1 control.
    '''</summary>
    Protected WithEvents ScriptManager1 As Global.System.Web.UI.ScriptManager

    '''<summary>
    '''divLoadMessage control.
    '''</summary>
    Protected WithEvents divLoadMessage As Global.System.Web.UI.UpdateProgress

    '''<summary>
    '''hidSrcslno control.
    '''</summary>
    Protected WithEvents hidSrcslno As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidOucStock control.
    '''</summary>
    Protected WithEvents hidOucStock As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidBatchSet control.
    '''</summary>
    Protected WithEvents hidBatchSet As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hdnQtyDecimal control.
    '''</summary>
    Protected WithEvents hdnQtyDecimal As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hdnApprovType control.
    '''</summary>
    Protected WithEvents hdnApprovType As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hdnselqty control.
    '''</summary>
    Protected WithEvents hdnselqty As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hdnstrval control.
    '''</summary>
    Protected WithEvents hdnstrval As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hdnSelItemQty control.
    '''</summary>
    Protected WithEvents hdnSelItemQty As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hdnChkQtyFlag control.
    '''</summary>
    Protected WithEvents hdnChkQtyFlag As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hdnissuomtype control.
    '''</summary>
    Protected WithEvents hdnissuomtype As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidbatchseldialog control.
    '''</summary>
    Protected WithEvents hidbatchseldialog As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hdnNewItemRights control.
    '''</summary>
    Protected WithEvents hdnNewItemRights As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hdnPageSekected control.
    '''</summary>
    Protected WithEvents hdnPageSekected As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hdnItCodes control.
    '''</summary>
    Protected WithEvents hdnItCodes As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hdnpage control.
    '''</summary>
    Protected WithEvents hdnpage As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hdnF8 control.
    '''</summary>
    Protected WithEvents hdnF8 As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''txtReqNo control.
    '''</summary>
    Protected WithEvents txtReqNo As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''tempIssueNo control.
    '''</summary>
    Protected WithEvents tempIssueNo As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''divIssueNo control.
    '''</summary>
    Protected WithEvents divIssueNo As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''hospname control.
    '''</summary>
    Protected WithEvents hospname As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''divHospitalView control.
    '''</summary>
    Protected WithEvents divHospitalView As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''ddlHospital control.
    '''</summary>
    Protected WithEvents ddlHospital As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''divHospital control.
    '''</summary>
    Protected WithEvents divHospital As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''txtIssuedBy control.
    '''</summary>
    Protected WithEvents txtIssuedBy As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtManIndentNo control.
    '''</summary>
    Protected WithEvents txtManIndentNo As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''Div_Request_Date control.
    '''</summary>
    Protected WithEvents Div_Request_Date As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''Div_Issue_Date control.
    '''</summary>
    Protected WithEvents Div_Issue_Date As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''divOutletView control.
    '''</summary>
    Protected WithEvents divOutletView As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''txtOutlet control.
    '''</summary>
    Protected WithEvents txtOutlet As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''hidOutlet control.
    '''</summary>
    Protected WithEvents hidOutlet As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidStockable control.
    '''</summary>
    Protected WithEvents hidStockable As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''lblouctype control.
    '''</summary>
    Protected WithEvents lblouctype As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''txtReceivedBy control.
    '''</summary>
    Protected WithEvents txtReceivedBy As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''divCancel control.
    '''</summary>
    Protected WithEvents divCancel As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''ddlPageNo control.
    '''</summary>
    Protected WithEvents ddlPageNo As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''DivItemList control.
    '''</summary>
    Protected WithEvents DivItemList As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''DivItemListHead control.
    '''</summary>
    Protected WithEvents DivItemListHead As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''divpendingAlert control.
    '''</summary>
    Protected WithEvents divpendingAlert As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''lbltotissue control.
    '''</summary>
    Protected WithEvents lbltotissue As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''lblamount control.
    '''</summary>
    Protected WithEvents lblamount As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''hidSicSlno control.
    '''</summary>
    Protected WithEvents hidSicSlno As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidsrslno control.
    '''</summary>
    Protected WithEvents hidsrslno As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''RptItemDetails control.
    '''</summary>
    Protected WithEvents RptItemDetails As Global.System.Web.UI.WebControls.Repeater

    '''<summary>
    '''RptItemDetailss control.
    '''</summary>
    Protected WithEvents RptItemDetailss As Global.System.Web.UI.WebControls.Repeater

    '''<summary>
    '''divItem control.
    '''</summary>
    Protected WithEvents divItem As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''lblQtyinPack control.
    '''</summary>
    Protected WithEvents lblQtyinPack As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''hidQtyinPack control.
    '''</summary>
    Protected WithEvents hidQtyinPack As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''lblQtyinBox control.
    '''</summary>
    Protected WithEvents lblQtyinBox As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''hidQtyinBox control.
    '''</summary>
    Protected WithEvents hidQtyinBox As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''lblPrevissQty control.
    '''</summary>
    Protected WithEvents lblPrevissQty As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''hidPrevissQty control.
    '''</summary>
    Protected WithEvents hidPrevissQty As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''lblBalQty control.
    '''</summary>
    Protected WithEvents lblBalQty As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''hidBalQty control.
    '''</summary>
    Protected WithEvents hidBalQty As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''RptBatchData control.
    '''</summary>
    Protected WithEvents RptBatchData As Global.System.Web.UI.WebControls.Repeater

    '''<summary>
    '''hidSelItCode control.
    '''</summary>
    Protected WithEvents hidSelItCode As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidSelAltItCode control.
    '''</summary>
    Protected WithEvents hidSelAltItCode As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidCurValue control.
    '''</summary>
    Protected WithEvents hidCurValue As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hdnSelBatchno control.
    '''</summary>
    Protected WithEvents hdnSelBatchno As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''btnPrint control.
    '''</summary>
    Protected WithEvents btnPrint As Global.System.Web.UI.HtmlControls.HtmlInputButton

    '''<summary>
    '''btnDelivery control.
    '''</summary>
    Protected WithEvents btnDelivery As Global.System.Web.UI.HtmlControls.HtmlInputButton

    '''<summary>
    '''btSave control.
    '''</summary>
    Protected WithEvents btSave As Global.System.Web.UI.HtmlControls.HtmlInputButton

    '''<summary>
    '''btSavenew control.
    '''</summary>
    Protected WithEvents btSavenew As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''btnSearch control.
    '''</summary>
    Protected WithEvents btnSearch As Global.System.Web.UI.HtmlControls.HtmlInputButton

    '''<summary>
    '''btnSetBatch control.
    '''</summary>
    Protected WithEvents btnSetBatch As Global.System.Web.UI.HtmlControls.HtmlInputButton

    '''<summary>
    '''btnDrawTable control.
    '''</summary>
    Protected WithEvents btnDrawTable As Global.System.Web.UI.HtmlControls.HtmlInputButton

    '''<summary>
    '''btnSelectBatch control.
    '''</summary>
    Protected WithEvents btnSelectBatch As Global.System.Web.UI.HtmlControls.HtmlInputButton

    '''<summary>
    '''lblCanctext control.
    '''</summary>
    Protected WithEvents lblCanctext As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''divremarks control.
    '''</summary>
    Protected WithEvents divremarks As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''hdnremark control.
    '''</summary>
    Protected WithEvents hdnremark As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hdnAmountType control.
    '''</summary>
    Protected WithEvents hdnAmountType As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''UpdatePanel1 control.
    '''</summary>
    Protected WithEvents UpdatePanel1 As Global.System.Web.UI.UpdatePanel

    '''<summary>
    '''divDeliveryChallan control.
    '''</summary>
    Protected WithEvents divDeliveryChallan As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''form1 control.
    '''</summary>
    Protected WithEvents form1 As Global.System.Web.UI.HtmlControls.HtmlForm

    ''' <summary>
    ''' A new page object is built for every request, including postbacks and partial UpdatePanel
    ''' postbacks, so this instance lives only for one request and holds no state between them.
    ''' </summary>
    Private _genFun As New GenFunction
    ''' <summary>
    ''' These numeric settings start at 0 on each request and are not kept in ViewState, so they
    ''' must be reassigned on every request, postbacks included, before anything reads them.
    ''' </summary>
    Public InveDecimal As Integer
    Public HonDecimal As Integer
    Public NoDecimal As Integer
    ''' <summary>
    ''' These string settings start as Nothing on each request until assigned. In VB, comparing
    ''' Nothing with = treats it as an empty string, but calling a member on it throws, so reads
    ''' before assignment must allow for Nothing.
    ''' </summary>
    Public AllowExcessQty As String
    Public StoreIssueFull As String
    Public AmountOn As String
    Public BatchSelection As String
    ''' <summary>
    ''' Defaults to False on every request; any True value from an earlier request is gone after a
    ''' postback unless it is set again.
    ''' </summary>
    Public NewItem As Boolean
    ''' <summary>
    ''' Fully qualified so the type always resolves to the Cylaza namespace, even though the
    ''' CylazaFx40 namespace with the same trailing path is imported alongside it.
    ''' </summary>
    Private _PharmacyStoreBLL As New Cylaza.Mediware.CAS.Domain.PharmacyStoreBLL

    ''' <summary>
    ''' Field initializers above run as part of construction, before this empty body. ASP.NET
    ''' creates the page through a parameterless constructor, so if another constructor is added,
    ''' this one must stay.
    ''' </summary>
    Public Sub New()
    End Sub

End Class
