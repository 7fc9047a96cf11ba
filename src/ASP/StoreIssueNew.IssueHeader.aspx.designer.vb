Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
    Partial Public Class pharmacystore_storeissuenew_aspx
        Inherits Global.PharmacyStore_StoreIssueNew

        <DebuggerNonUserCode()>
        Private Function __BuildControldivHospital() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            divHospital = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "divHospital"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 100%;")
            Dim child As DropDownList
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            child = __BuildControlddlHospital()
            parser.AddParsedSubObject(child)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtIssuedBy() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            txtIssuedBy = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.MaxLength = 30
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory FocusNxt")
            ctrl.ID = "txtIssuedBy"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 93%;")
            CType(ctrl, IAttributeAccessor).SetAttribute("onfocus", "this.select();")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtManIndentNo() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            txtManIndentNo = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtManIndentNo"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "FocusNxt")
            ctrl.MaxLength = 15
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 93%")
            CType(ctrl, IAttributeAccessor).SetAttribute("onfocus", "this.select();")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlDiv_Request_Date() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Div_Request_Date = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "Div_Request_Date"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%; border: none;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2")
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlDiv_Issue_Date() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Div_Issue_Date = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "Div_Issue_Date"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 100%; border: none;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2")
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldivOutletView() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            divOutletView = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "divOutletView"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 100%; border: none; display: none;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2")
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtOutlet() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            txtOutlet = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 94%; min-width: 61px;")
            ctrl.ID = "txtOutlet"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory FocusNxt")
            CType(ctrl, IAttributeAccessor).SetAttribute("onfocus", "this.select();")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidOutlet() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            hidOutlet = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 40%;")
            ctrl.ID = "hidOutlet"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidStockable() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            hidStockable = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 40%;")
            ctrl.ID = "hidStockable"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblouctype() As Label
            Dim ctrl As Label = New Label()
            lblouctype = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblouctype"
            ctrl.Font.Bold = True
            ctrl.ForeColor = System.Drawing.Color.FromArgb(211, 71, 27)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtReceivedBy() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            txtReceivedBy = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.MaxLength = 30
            ctrl.ID = "txtReceivedBy"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "FocusNxt")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 93%;")
            CType(ctrl, IAttributeAccessor).SetAttribute("onfocus", "this.select();")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldivCancel() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            divCancel = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Legend LGBorder Cancelled")
            ctrl.ID = "divCancel"
            ctrl.Visible = False
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "float: left; padding-top: 1px; padding-bottom: 1px;")
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        <b>Cancelled</b>" & vbCrLf & "                                    "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlddlPageNo() As DropDownList
            Dim ctrl As DropDownList = New DropDownList()
            ddlPageNo = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "ddlPageNo"
            ctrl.CssClass = "FocusNxt"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "width: 50px;")
            ctrl.AutoPostBack = True
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlDivItemList() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            DivItemList = ctrl
            ctrl.ID = "DivItemList"
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlDivItemListHead() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            DivItemListHead = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "DivItemListHead"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "display: none; position: absolute;" & vbCrLf & "                        background: white; z-index: 100; border: 1px solid #dad6d6; box-sizing: border-box;" & vbCrLf & "                        overflow-y: auto; height: calc(100vh - 200px); box-shadow: 3px 2px 16px 0px #9c9797;width: 250px;")
            Dim child As HtmlGenericControl
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(87913, 402, True))
            child = __BuildControlDivItemList()
            parser.AddParsedSubObject(child)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldivpendingAlert() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            divpendingAlert = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "divpendingAlert"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 200px; float: left;margin-top: 15px;color: #de0b0b;font-weight: bold;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllbltotissue() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("label")
            lbltotissue = ctrl
            ctrl.ID = "lbltotissue"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "lblRefundSumaryHdr RedBoxValue")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "border-radius: 5px;" & vbCrLf & "                                                overflow: hidden; margin-top: -5px; margin-left: 5px;")
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                0"))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "border: none;")
            Dim child As HtmlGenericControl
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            child = __BuildControllbltotissue()
            parser.AddParsedSubObject(child)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblamount() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("label")
            lblamount = ctrl
            ctrl.ID = "lblamount"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "lblRefundSumaryHdr RedBoxValue")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "border-radius: 5px;" & vbCrLf & "                                                overflow: hidden; margin-top: -5px; margin-left: 5px;")
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                0"))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "border: none;")
            Dim child As HtmlGenericControl
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            child = __BuildControllblamount()
            parser.AddParsedSubObject(child)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidSicSlno() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            hidSicSlno = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidSicSlno"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidsrslno() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            hidsrslno = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidsrslno"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As HtmlTableCell
            Dim ctrl As HtmlTableCell = New HtmlTableCell("th")
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 8%; text-align: center;")
            ctrl.ID = "thalternative"
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                <b>Alternative" & vbCrLf & "                                                    <br />" & vbCrLf & "                                                    Item</b>" & vbCrLf & "                                            "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As HtmlTableCell
            Dim ctrl As HtmlTableCell = New HtmlTableCell("th")
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 0%;")
            ctrl.ID = "tdbtnItheader"
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control14(ByVal __ctrl As Control)
            Dim altHeader As HtmlTableCell, buttonHeader As HtmlTableCell
            Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(88315, 1294, True))
            altHeader = __BuildControl__control15()
            parser.AddParsedSubObject(altHeader)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(89609, 2728, True))
            buttonHeader = __BuildControl__control16()
            parser.AddParsedSubObject(buttonHeader)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </tr>" & vbCrLf & "                                    </thead>" & vbCrLf & "                            "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control18() As DataBoundLiteralControl
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                <tr class=""repeater-row"">" & vbCrLf & "                                    <td style=""width: 2%;"">" & vbCrLf & "                                        ")
            ctrl.SetStaticString(1, vbCrLf & "                                        ")
            AddHandler ctrl.DataBinding, AddressOf __DataBind__control18
            Return ctrl
        End Function

        Public Sub __DataBind__control18(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(Container.ItemIndex + 1, System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control19() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "repeateritemscheck")
            ctrl.ID = "hidSlno"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control19
            Return ctrl
        End Function

        Public Sub __DataBinding__control19(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.ItemIndex + 1, System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control20() As DataBoundLiteralControl
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td class=""ClsDescr"" style=""width: 5%;"">" & vbCrLf & "                                        ")
            ctrl.SetStaticString(1, vbCrLf & "                                        ")
            AddHandler ctrl.DataBinding, AddressOf __DataBind__control20
            Return ctrl
        End Function

        Public Sub __DataBind__control20(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(Container.DataItem("ITC_ALIAS"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control21() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidAlias"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control21
            Return ctrl
        End Function

        Public Sub __DataBinding__control21(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("ITC_ALIAS"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control22() As DataBoundLiteralControl
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(4, 3)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 12%; white-space: initial;"" ")
            ctrl.SetStaticString(1, ">" & vbCrLf & "                                        ")
            ctrl.SetStaticString(2, " ")
            ctrl.SetStaticString(3, vbCrLf & "                                        ")
            AddHandler ctrl.DataBinding, AddressOf __DataBind__control22
            Return ctrl
        End Function

        Public Sub __DataBind__control22(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(IIf(Container.DataItem("BELOWREORDER").ToString() = "Y", "class='ClsReorder'", ""), System.Globalization.CultureInfo.CurrentCulture))
            target.SetDataBoundString(1, Convert.ToString(Container.DataItem("ITC_DESC"), System.Globalization.CultureInfo.CurrentCulture))
            target.SetDataBoundString(2, Convert.ToString(IIf(Container.DataItem("BELOWREORDER").ToString() = "Y", "<span style='border-left:thick solid #cc00cc;float:right;width: 0px;background-color:#cc00cc; !important;height:12px !important;'></span>", ""), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control23() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidprevqty"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control23
            Return ctrl
        End Function

        Public Sub __DataBinding__control23(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(FormatNumber(CDbl(Container.DataItem("SRN_SUPQTY")), NoDecimal, TriState.UseDefault, TriState.UseDefault, TriState.False), System.Globalization.CultureInfo.CurrentCulture)
        End Sub
    End Class
End Namespace
