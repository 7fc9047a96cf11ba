Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
Partial Public Class pharmacystore_storeissuenew_aspx
    Inherits Global.PharmacyStore_StoreIssueNew
    Implements Global.System.Web.SessionState.IRequiresSessionState

    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        Me.AppRelativeVirtualPath = "~/PharmacyStore/StoreIssueNew.aspx"
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            Dim dependencies(1) As String
            dependencies(0) = "~/PharmacyStore/StoreIssueNew.aspx"
            dependencies(1) = "~/PharmacyStore/StoreIssueNew.aspx.vb"
            __fileDependencies = GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return False
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As HtmlTitle
        Dim ctrl As New HtmlTitle()
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As HtmlLink
        Dim ctrl As New HtmlLink()
        ctrl.Href = "../css/EMRStyle.css"
        CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As HtmlLink
        Dim ctrl As New HtmlLink()
        ctrl.Href = "../css/EMRPatientRecord.css"
        CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As HtmlLink
        Dim ctrl As New HtmlLink()
        ctrl.Href = "../css/NSStyle.css"
        CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As HtmlLink
        Dim ctrl As New HtmlLink()
        ctrl.Href = "css/CommonStyles.css"
        CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As HtmlLink
        Dim ctrl As New HtmlLink()
        ctrl.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
        CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As HtmlLink
        Dim ctrl As New HtmlLink()
        ctrl.Href = "../CSS/Store.css"
        CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control2() As HtmlHead
        Dim ctrl As New HtmlHead("head")
        Dim title As HtmlTitle = __BuildControl__control3()
        Dim link1, link2, link3, link4, link5, link6 As HtmlLink
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(title)
        link1 = __BuildControl__control4()
        parser.AddParsedSubObject(link1)
        link2 = __BuildControl__control5()
        parser.AddParsedSubObject(link2)
        link3 = __BuildControl__control6()
        parser.AddParsedSubObject(link3)
        link4 = __BuildControl__control7()
        parser.AddParsedSubObject(link4)
        link5 = __BuildControl__control8()
        parser.AddParsedSubObject(link5)
        link6 = __BuildControl__control9()
        parser.AddParsedSubObject(link6)
        ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __Render__control2))
        Return ctrl
    End Function

    Private Sub __Render__control2(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        parameterContainer.Controls(0).RenderControl(__w)
        parameterContainer.Controls(1).RenderControl(__w)
        parameterContainer.Controls(2).RenderControl(__w)
        parameterContainer.Controls(3).RenderControl(__w)
        parameterContainer.Controls(4).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 0, 349, True)
        parameterContainer.Controls(5).RenderControl(__w)
        parameterContainer.Controls(6).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 349, 3425, True)
        __w.Write(NoDecimal)
        __w.Write("'));" & vbCrLf & "                        $('#hidPrevissQty').val(prevQty.toFixed('")
        __w.Write(NoDecimal)
        __w.Write("'));" & vbCrLf & "                    }" & vbCrLf & vbCrLf & "                    if (!isNaN(BalQty)) {" & vbCrLf & "                        $('#lblBalQty').html(BalQty.toFixed('")
        __w.Write(NoDecimal)
        __w.Write("'));" & vbCrLf & "                        $('#hidBalQty').val(BalQty.toFixed('")
        __w.Write(NoDecimal)
        __w.Write("'));" & vbCrLf & "                    }" & vbCrLf & vbCrLf & "                    if (!isNaN(packQty)) {" & vbCrLf & "                        $('#lblQtyinPack').html(packQty.toFixed('")
        __w.Write(NoDecimal)
        __w.Write("'));" & vbCrLf & "                        $('#hidQtyinPack').val(packQty.toFixed('")
        __w.Write(NoDecimal)
        __w.Write("'));" & vbCrLf & "                    }" & vbCrLf & "                    if (!isNaN(boxQty)) {" & vbCrLf & "                        $('#lblQtyinBox').html(boxQty.toFixed('")
        __w.Write(NoDecimal)
        __w.Write("'));" & vbCrLf & "                        $('#hidQtyinBox').val(boxQty.toFixed('")
        __w.Write(NoDecimal)
        Me.WriteUTF8ResourceString(__w, 3774, 1114, True)
        __w.Write(NoDecimal)
        __w.Write("'));" & vbCrLf & "                        $('#hidPrevissQty').val(prevQty.toFixed('")
        __w.Write(NoDecimal)
        __w.Write("'));" & vbCrLf & "                    }" & vbCrLf & vbCrLf & "                    if (!isNaN(BalQty)) {" & vbCrLf & "                        $('#lblBalQty').html(BalQty.toFixed('")
        __w.Write(NoDecimal)
        __w.Write("'));" & vbCrLf & "                        $('#hidBalQty').val(BalQty.toFixed('")
        __w.Write(NoDecimal)
        __w.Write("'));" & vbCrLf & "                    }" & vbCrLf & vbCrLf & "                    if (!isNaN(packQty)) {" & vbCrLf & "                        $('#lblQtyinPack').html(packQty.toFixed('")
        __w.Write(NoDecimal)
        __w.Write("'));" & vbCrLf & "                        $('#hidQtyinPack').val(packQty.toFixed('")
        __w.Write(NoDecimal)
        __w.Write("'));" & vbCrLf & "                    }" & vbCrLf & "                    if (!isNaN(boxQty)) {" & vbCrLf & "                        $('#lblQtyinBox').html(boxQty.toFixed('")
        __w.Write(NoDecimal)
        __w.Write("'));" & vbCrLf & "                        $('#hidQtyinBox').val(boxQty.toFixed('")
        __w.Write(NoDecimal)
        Me.WriteUTF8ResourceString(__w, 4888, 27415, False)
        __w.Write(Global.System.Web.HttpUtility.JavaScriptStringEncode(Request("Paefrom")))
        Me.WriteUTF8ResourceString(__w, 32303, 3711, True)
        __w.Write(Session("StoreCounter"))
        Me.WriteUTF8ResourceString(__w, 36014, 6141, True)
        __w.Write(BatchSelection)
        __w.Write("' == 'N') {" & vbCrLf & "                            RequestUrl = ""PharmacyStoreAjaxRequest.aspx?ReqType=PS_GetAltMedicineSingleBatchDetails&Word="" + escape(sCurWord.toUpperCase()) + ""&stcode="" + '")
        __w.Write(Session("StoreCounter"))
        Me.WriteUTF8ResourceString(__w, 42155, 264, True)
        __w.Write(Session("StoreCounter"))
        Me.WriteUTF8ResourceString(__w, 42419, 9378, True)
        __w.Write(NoDecimal)
        __w.Write("'));" & vbCrLf & "                                $('#hidPrevissQty').val(prevQty.toFixed('")
        __w.Write(NoDecimal)
        __w.Write("'));" & vbCrLf & "                            }" & vbCrLf & vbCrLf & "                            if (!isNaN(BalQty)) {" & vbCrLf & "                                $('#lblBalQty').html(BalQty.toFixed('")
        __w.Write(NoDecimal)
        __w.Write("'));" & vbCrLf & "                                $('#hidBalQty').val(BalQty.toFixed('")
        __w.Write(NoDecimal)
        __w.Write("'));" & vbCrLf & "                            }" & vbCrLf & vbCrLf & "                            if (!isNaN(packQty)) {" & vbCrLf & "                                $('#lblQtyinPack').html(packQty.toFixed('")
        __w.Write(NoDecimal)
        __w.Write("'));" & vbCrLf & "                                $('#hidQtyinPack').val(packQty.toFixed('")
        __w.Write(NoDecimal)
        __w.Write("'));" & vbCrLf & "                            }" & vbCrLf & "                            if (!isNaN(boxQty)) {" & vbCrLf & "                                $('#lblQtyinBox').html(boxQty.toFixed('")
        __w.Write(NoDecimal)
        __w.Write("'));" & vbCrLf & "                                $('#hidQtyinBox').val(boxQty.toFixed('")
        __w.Write(NoDecimal)
        Me.WriteUTF8ResourceString(__w, 51797, 1375, True)
        __w.Write(NoDecimal)
        __w.Write("'));" & vbCrLf & "                                $('#hidPrevissQty').val(prevQty.toFixed('")
        __w.Write(NoDecimal)
        __w.Write("'));" & vbCrLf & "                            }" & vbCrLf & vbCrLf & "                            if (!isNaN(BalQty)) {" & vbCrLf & "                                $('#lblBalQty').html(BalQty.toFixed('")
        __w.Write(NoDecimal)
        __w.Write("'));" & vbCrLf & "                                $('#hidBalQty').val(BalQty.toFixed('")
        __w.Write(NoDecimal)
        __w.Write("'));" & vbCrLf & "                            }" & vbCrLf & vbCrLf & "                            if (!isNaN(packQty)) {" & vbCrLf & "                                $('#lblQtyinPack').html(packQty.toFixed('")
        __w.Write(NoDecimal)
        __w.Write("'));" & vbCrLf & "                                $('#hidQtyinPack').val(packQty.toFixed('")
        __w.Write(NoDecimal)
        __w.Write("'));" & vbCrLf & "                            }" & vbCrLf & "                            if (!isNaN(boxQty)) {" & vbCrLf & "                                $('#lblQtyinBox').html(boxQty.toFixed('")
        __w.Write(NoDecimal)
        __w.Write("'));" & vbCrLf & "                                $('#hidQtyinBox').val(boxQty.toFixed('")
        __w.Write(NoDecimal)
        Me.WriteUTF8ResourceString(__w, 53172, 6643, True)
        __w.Write(BatchSelection)
        Me.WriteUTF8ResourceString(__w, 59815, 944, True)
        __w.Write(NoDecimal)
        __w.Write("');" & vbCrLf & vbCrLf & "                    }" & vbCrLf & "                    else {" & vbCrLf & "                        var QoH = $(txt).closest('tr').find('input[type=hidden][id*=hidQoh]').val();" & vbCrLf & "                    }" & vbCrLf & vbCrLf & "                    var IsExcess = '")
        __w.Write(AllowExcessQty)
        Me.WriteUTF8ResourceString(__w, 60759, 3021, True)
        __w.Write(NoDecimal)
        __w.Write("');" & vbCrLf & "                    }" & vbCrLf & "                    else {" & vbCrLf & "                        var QoH = $(txt).parent().parent().find('input[type=hidden][id*=hidQoh]').val();" & vbCrLf & "                    }" & vbCrLf & "                    var IsExcess = '")
        __w.Write(AllowExcessQty)
        Me.WriteUTF8ResourceString(__w, 63780, 3263, True)
        __w.Write(NoDecimal)
        __w.Write("'));" & vbCrLf & "                if ('")
        __w.Write(BatchSelection)
        Me.WriteUTF8ResourceString(__w, 67043, 1996, True)
        __w.Write(NoDecimal)
        __w.Write("'));" & vbCrLf & "                    $('#hidPrevissQty').val(prevQty.toFixed('")
        __w.Write(NoDecimal)
        __w.Write("'));" & vbCrLf & "                }" & vbCrLf & vbCrLf & "                if (!isNaN(BalQty)) {" & vbCrLf & "                    $('#lblBalQty').html(BalQty.toFixed('")
        __w.Write(NoDecimal)
        __w.Write("'));" & vbCrLf & "                    $('#hidBalQty').val(BalQty.toFixed('")
        __w.Write(NoDecimal)
        __w.Write("'));" & vbCrLf & "                }" & vbCrLf & vbCrLf & "                if (!isNaN(packQty)) {" & vbCrLf & "                    $('#lblQtyinPack').html(packQty.toFixed('")
        __w.Write(NoDecimal)
        __w.Write("'));" & vbCrLf & "                    $('#hidQtyinPack').val(packQty.toFixed('")
        __w.Write(NoDecimal)
        __w.Write("'));" & vbCrLf & "                }" & vbCrLf & "                if (!isNaN(boxQty)) {" & vbCrLf & "                    $('#lblQtyinBox').html(boxQty.toFixed('")
        __w.Write(NoDecimal)
        __w.Write("'));" & vbCrLf & "                    $('#hidQtyinBox').val(boxQty.toFixed('")
        __w.Write(NoDecimal)
        Me.WriteUTF8ResourceString(__w, 69039, 1853, True)
        __w.Write(BatchSelection)
        Me.WriteUTF8ResourceString(__w, 70892, 17021, True)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlScriptManager1() As ScriptManager
        Dim ctrl As New ScriptManager()
        ScriptManager1 = ctrl
        ctrl.ID = "ScriptManager1"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control10(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <div class=""divLoadStatus"" style=""top: 4px"">" & vbCrLf & "                Working...Please Wait..." & vbCrLf & "            </div>" & vbCrLf & "        "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControldivLoadMessage() As UpdateProgress
        Dim ctrl As New UpdateProgress()
        divLoadMessage = ctrl
        ctrl.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control10))
        ctrl.ID = "divLoadMessage"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidSrcslno() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hidSrcslno = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidSrcslno"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidOucStock() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hidOucStock = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidOucStock"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidBatchSet() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hidBatchSet = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidBatchSet"
        ctrl.Value = "N"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnQtyDecimal() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hdnQtyDecimal = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnQtyDecimal"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnApprovType() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hdnApprovType = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnApprovType"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnselqty() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hdnselqty = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnselqty"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnstrval() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hdnstrval = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnstrval"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnSelItemQty() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hdnSelItemQty = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnSelItemQty"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnChkQtyFlag() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hdnChkQtyFlag = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnChkQtyFlag"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnissuomtype() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hdnissuomtype = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnissuomtype"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidbatchseldialog() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hidbatchseldialog = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidbatchseldialog"
        ctrl.Value = "N"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnNewItemRights() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hdnNewItemRights = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnNewItemRights"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnPageSekected() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hdnPageSekected = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnPageSekected"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnItCodes() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hdnItCodes = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnItCodes"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnpage() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hdnpage = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnpage"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnF8() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hdnF8 = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnF8"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtReqNo() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtReqNo = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 86%;")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory")
        ctrl.ID = "txtReqNo"
        CType(ctrl, IAttributeAccessor).SetAttribute("onfocus", "this.select()")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltempIssueNo() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("div")
        tempIssueNo = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "tempIssueNo"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "border: none;")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControldivIssueNo() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("div")
        divIssueNo = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "divIssueNo"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "border: none;")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhospname() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("div")
        hospname = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-align: left")
        ctrl.ID = "hospname"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        Hospital" & vbCrLf & "                                    "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControldivHospitalView() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("div")
        divHospitalView = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "divHospitalView"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "border: none; width: 100%;" & vbCrLf & "                                        display: none;")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlddlHospital() As DropDownList
        Dim ctrl As New DropDownList()
        ddlHospital = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ddlHospital"
        ctrl.CssClass = "FocusNxt"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "width: 100%;")
        Return ctrl
    End Function
End Class
End Namespace
