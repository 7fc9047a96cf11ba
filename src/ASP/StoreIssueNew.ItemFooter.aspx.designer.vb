Imports System.Web
Imports System.Web.Caching
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
Partial Public Class pharmacystore_storeissuenew_aspx
    Inherits Global.PharmacyStore_StoreIssueNew

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control96() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden

        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidFooterBatchCode"

        Return ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control94() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")

        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 15%;")

        Dim textCtrl As System.Web.UI.HtmlControls.HtmlInputText
        Dim hiddenCtrl As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __parser As System.Web.UI.IParserAccessor = ctrl

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(ChrW(13) & ChrW(10) & "                                        "))

        textCtrl = Me.__BuildControl__control95()
        __parser.AddParsedSubObject(textCtrl)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(ChrW(13) & ChrW(10) & "                                        "))

        hiddenCtrl = Me.__BuildControl__control96()
        __parser.AddParsedSubObject(hiddenCtrl)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(ChrW(13) & ChrW(10) & "                                    "))

        Return ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control98() As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputText

        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtFooterQty"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return numOnly(event);")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 86%; text-align: right;")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "Mandatory")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onblur", "SetDecimal(this);")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onfocus", "CheckDecimalPlaces();")

        Return ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control97() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")

        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 5%;")

        Dim textCtrl As System.Web.UI.HtmlControls.HtmlInputText
        Dim __parser As System.Web.UI.IParserAccessor = ctrl

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(ChrW(13) & ChrW(10) & "                                        "))

        textCtrl = Me.__BuildControl__control98()
        __parser.AddParsedSubObject(textCtrl)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(ChrW(13) & ChrW(10) & "                                    "))

        Return ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control100() As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputText

        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtFooterExpDate"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 95%;")
        ctrl.Disabled = True

        Return ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control101() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden

        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidFooterExpDate"

        Return ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control99() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")

        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 12%;")

        Dim textCtrl As System.Web.UI.HtmlControls.HtmlInputText
        Dim hiddenCtrl As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __parser As System.Web.UI.IParserAccessor = ctrl

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(ChrW(13) & ChrW(10) & "                                        "))

        textCtrl = Me.__BuildControl__control100()
        __parser.AddParsedSubObject(textCtrl)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(ChrW(13) & ChrW(10) & "                                        "))

        hiddenCtrl = Me.__BuildControl__control101()
        __parser.AddParsedSubObject(hiddenCtrl)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(ChrW(13) & ChrW(10) & "                                    "))

        Return ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control103() As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputText

        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtFooterBatchQty"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 89%; text-align: right;")
        ctrl.Disabled = True

        Return ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control102() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")

        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 5%;")

        Dim textCtrl As System.Web.UI.HtmlControls.HtmlInputText
        Dim __parser As System.Web.UI.IParserAccessor = ctrl

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(ChrW(13) & ChrW(10) & "                                        "))

        textCtrl = Me.__BuildControl__control103()
        __parser.AddParsedSubObject(textCtrl)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(ChrW(13) & ChrW(10) & "                                    "))

        Return ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control105() As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputText

        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtFooterMrpRate"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 87%; text-align: right;")
        ctrl.Disabled = True

        Return ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control104() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")

        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 5%;")

        Dim textCtrl As System.Web.UI.HtmlControls.HtmlInputText
        Dim __parser As System.Web.UI.IParserAccessor = ctrl

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(ChrW(13) & ChrW(10) & "                                        "))

        textCtrl = Me.__BuildControl__control105()
        __parser.AddParsedSubObject(textCtrl)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(ChrW(13) & ChrW(10) & "                                    "))

        Return ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control107() As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputText

        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtFooterBalRate"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 87%; text-align: right;")
        ctrl.Disabled = True

        Return ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control106() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")

        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 5%;")

        Dim textCtrl As System.Web.UI.HtmlControls.HtmlInputText
        Dim __parser As System.Web.UI.IParserAccessor = ctrl

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(ChrW(13) & ChrW(10) & "                                        "))

        textCtrl = Me.__BuildControl__control107()
        __parser.AddParsedSubObject(textCtrl)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(ChrW(13) & ChrW(10) & "                                    "))

        Return ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control109() As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputText

        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtFooterPurRate"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 89%; text-align: right;")
        ctrl.Disabled = True

        Return ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control108() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")

        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 5%;")

        Dim textCtrl As System.Web.UI.HtmlControls.HtmlInputText
        Dim __parser As System.Web.UI.IParserAccessor = ctrl

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(ChrW(13) & ChrW(10) & "                                        "))

        textCtrl = Me.__BuildControl__control109()
        __parser.AddParsedSubObject(textCtrl)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(ChrW(13) & ChrW(10) & "                                    "))

        Return ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control111() As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputText

        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtFooterOrigMrp"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 89%; text-align: right;")
        ctrl.Disabled = True

        Return ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control110() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")

        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 5%;")

        Dim textCtrl As System.Web.UI.HtmlControls.HtmlInputText
        Dim __parser As System.Web.UI.IParserAccessor = ctrl

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(ChrW(13) & ChrW(10) & "                                        "))

        textCtrl = Me.__BuildControl__control111()
        __parser.AddParsedSubObject(textCtrl)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(ChrW(13) & ChrW(10) & "                                    "))

        Return ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control113() As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputText

        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtfooterRack"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 86%;")
        ctrl.Disabled = True

        Return ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control112() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")

        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 5%;")

        Dim textCtrl As System.Web.UI.HtmlControls.HtmlInputText
        Dim __parser As System.Web.UI.IParserAccessor = ctrl

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(ChrW(13) & ChrW(10) & "                                        "))

        textCtrl = Me.__BuildControl__control113()
        __parser.AddParsedSubObject(textCtrl)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(ChrW(13) & ChrW(10) & "                                    "))

        Return ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control115() As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputText

        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "Text1"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 86%;")
        ctrl.Disabled = True

        Return ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control114() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")

        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 5%;")

        Dim textCtrl As System.Web.UI.HtmlControls.HtmlInputText
        Dim __parser As System.Web.UI.IParserAccessor = ctrl

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(ChrW(13) & ChrW(10) & "                                        "))

        textCtrl = Me.__BuildControl__control115()
        __parser.AddParsedSubObject(textCtrl)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(ChrW(13) & ChrW(10) & "                                    "))

        Return ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control117() As System.Web.UI.WebControls.ImageButton
        Dim ctrl As New System.Web.UI.WebControls.ImageButton

        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ImageUrl = "../Img/OK.png"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "padding: 1px")
        ctrl.CommandName = "AddRow"
        ctrl.CssClass = "NewButton"
        ctrl.ID = "imgAdd"
        ctrl.ToolTip = "Add Item"

        Return ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control118() As System.Web.UI.WebControls.ImageButton
        Dim ctrl As New System.Web.UI.WebControls.ImageButton

        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ImageUrl = "../Img/Clear.png"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "padding: 1px")
        ctrl.CommandName = "ClearTxt"
        ctrl.CssClass = "NewButton"
        ctrl.ID = "imgbtnclear"
        ctrl.ToolTip = "Clear"

        Return ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control119() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden

        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidfootersucode"

        Return ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control120() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden

        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidfooterbatchqty"

        Return ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control121() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden

        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidfooterdoctype"

        Return ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control122() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden

        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidfooterdocno"

        Return ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control123() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden

        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidfooterdocdt"

        Return ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control124() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden

        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidfooteritcslno"

        Return ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control125() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden

        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidfooterprate"

        Return ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control126() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden

        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidfooterpurtype"

        Return ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control127() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden

        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidfootermrptype"

        Return ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control128() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden

        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidfootermrprate"

        Return ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control129() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden

        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidfooteritnstrip"

        Return ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control130() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden

        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidfooteritnbox"

        Return ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control131() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden

        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidfootertxcode"

        Return ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control132() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden

        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidfooterorigmrp"

        Return ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control133() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden

        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidfooterbarcode"

        Return ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control134() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden

        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidfooterPQoh"

        Return ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control135() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden

        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidfooterstockable"

        Return ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control136() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden

        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidfooterbatchrqd"

        Return ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control137() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden

        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidfootsalper"

        Return ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control138() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden

        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidfootitemslno"

        Return ctrl

    End Function

End Class
End Namespace
