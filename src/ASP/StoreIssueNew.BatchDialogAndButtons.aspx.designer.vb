Option Strict On
Option Explicit On


Namespace ASP
Partial Public Class pharmacystore_storeissuenew_aspx
    Inherits Global.PharmacyStore_StoreIssueNew

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control150(ByVal __ctrl As Global.System.Web.UI.Control)
        Dim control151 As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
        Dim control160 As Global.System.Web.UI.DataBoundLiteralControl
        Dim control161, control162 As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim control163 As Global.System.Web.UI.DataBoundLiteralControl
        Dim control164, control165, control166, control167, control168, control169 As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim control152 As Global.System.Web.UI.DataBoundLiteralControl
        Dim control170, control171, control172, control173, control174, control175, control176, control177, control178, control179, control153, control180 As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim control154 As Global.System.Web.UI.DataBoundLiteralControl
        Dim control155 As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim control156 As Global.System.Web.UI.DataBoundLiteralControl
        Dim control157 As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim control158 As Global.System.Web.UI.DataBoundLiteralControl
        Dim control159 As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                <tr bgcolor=""#f4f4f4"">" & vbCrLf & "                                    <td style=""width: 5%;"">" & vbCrLf & "                                        "))
        control151 = __BuildControl__control151()
        parser.AddParsedSubObject(control151)
        control152 = __BuildControl__control152()
        parser.AddParsedSubObject(control152)
        control153 = __BuildControl__control153()
        parser.AddParsedSubObject(control153)
        control154 = __BuildControl__control154()
        parser.AddParsedSubObject(control154)
        control155 = __BuildControl__control155()
        parser.AddParsedSubObject(control155)
        control156 = __BuildControl__control156()
        parser.AddParsedSubObject(control156)
        control157 = __BuildControl__control157()
        parser.AddParsedSubObject(control157)
        control158 = __BuildControl__control158()
        parser.AddParsedSubObject(control158)
        control159 = __BuildControl__control159()
        parser.AddParsedSubObject(control159)
        control160 = __BuildControl__control160()
        parser.AddParsedSubObject(control160)
        control161 = __BuildControl__control161()
        parser.AddParsedSubObject(control161)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                        "))
        control162 = __BuildControl__control162()
        parser.AddParsedSubObject(control162)
        control163 = __BuildControl__control163()
        parser.AddParsedSubObject(control163)
        control164 = __BuildControl__control164()
        parser.AddParsedSubObject(control164)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                        "))
        control165 = __BuildControl__control165()
        parser.AddParsedSubObject(control165)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                        "))
        control166 = __BuildControl__control166()
        parser.AddParsedSubObject(control166)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                        "))
        control167 = __BuildControl__control167()
        parser.AddParsedSubObject(control167)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                        "))
        control168 = __BuildControl__control168()
        parser.AddParsedSubObject(control168)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                        "))
        control169 = __BuildControl__control169()
        parser.AddParsedSubObject(control169)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                        "))
        control170 = __BuildControl__control170()
        parser.AddParsedSubObject(control170)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                        "))
        control171 = __BuildControl__control171()
        parser.AddParsedSubObject(control171)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                        "))
        control172 = __BuildControl__control172()
        parser.AddParsedSubObject(control172)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                        "))
        control173 = __BuildControl__control173()
        parser.AddParsedSubObject(control173)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                        "))
        control174 = __BuildControl__control174()
        parser.AddParsedSubObject(control174)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                        "))
        control175 = __BuildControl__control175()
        parser.AddParsedSubObject(control175)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                        "))
        control176 = __BuildControl__control176()
        parser.AddParsedSubObject(control176)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                        "))
        control177 = __BuildControl__control177()
        parser.AddParsedSubObject(control177)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                        "))
        control178 = __BuildControl__control178()
        parser.AddParsedSubObject(control178)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                        "))
        control179 = __BuildControl__control179()
        parser.AddParsedSubObject(control179)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                        "))
        control180 = __BuildControl__control180()
        parser.AddParsedSubObject(control180)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                </tr>" & vbCrLf & "                            "))
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control181(ByVal __ctrl As Global.System.Web.UI.Control)
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                </table>" & vbCrLf & "                            "))
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRptBatchData() As Global.System.Web.UI.WebControls.Repeater
        Dim result As Global.System.Web.UI.WebControls.Repeater
        Dim ctrl As New Global.System.Web.UI.WebControls.Repeater()
        RptBatchData = ctrl
        ctrl.TemplateControl = Me
        ctrl.HeaderTemplate = New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf __BuildControl__control149))
        ctrl.ItemTemplate = New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf __BuildControl__control150))
        ctrl.FooterTemplate = New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf __BuildControl__control181))
        ctrl.ID = "RptBatchData"
        result = ctrl
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidSelItCode() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim result As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        hidSelItCode = ctrl
        ctrl.TemplateControl = Me
        DirectCast(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidSelItCode"
        result = ctrl
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidSelAltItCode() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim result As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        hidSelAltItCode = ctrl
        ctrl.TemplateControl = Me
        DirectCast(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidSelAltItCode"
        result = ctrl
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidCurValue() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim result As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        hidCurValue = ctrl
        ctrl.TemplateControl = Me
        DirectCast(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidCurValue"
        result = ctrl
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdnSelBatchno() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim result As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        hdnSelBatchno = ctrl
        ctrl.TemplateControl = Me
        DirectCast(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnSelBatchno"
        result = ctrl
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnPrint() As Global.System.Web.UI.HtmlControls.HtmlInputButton
        Dim result As Global.System.Web.UI.HtmlControls.HtmlInputButton
        Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlInputButton()
        btnPrint = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "btnPrint"
        DirectCast(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "button")
        DirectCast(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "NewButton")
        DirectCast(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("accesskey", "P")
        ctrl.Value = " Print [Alt+P]"
        DirectCast(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("tooltip", "Print")
        DirectCast(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 110px; height: 30px;")
        result = ctrl
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnDelivery() As Global.System.Web.UI.HtmlControls.HtmlInputButton
        Dim result As Global.System.Web.UI.HtmlControls.HtmlInputButton
        Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlInputButton()
        btnDelivery = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "btnDelivery"
        DirectCast(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "button")
        DirectCast(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "NewButton")
        DirectCast(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("accesskey", "d")
        ctrl.Value = "Delivery Challan [Alt+D]"
        DirectCast(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("tooltip", "Print Delivery Challan")
        DirectCast(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "height: 30px;")
        result = ctrl
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtSave() As Global.System.Web.UI.HtmlControls.HtmlInputButton
        Dim result As Global.System.Web.UI.HtmlControls.HtmlInputButton
        Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlInputButton()
        btSave = ctrl
        ctrl.TemplateControl = Me
        DirectCast(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "button")
        ctrl.ID = "btSave"
        ctrl.Value = "Save [Alt+S]"
        DirectCast(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "NewButton")
        DirectCast(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 110px; height: 30px;")
        ctrl.Disabled = True
        result = ctrl
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtSavenew() As Global.System.Web.UI.WebControls.Button
        Dim result As Global.System.Web.UI.WebControls.Button
        Dim ctrl As New Global.System.Web.UI.WebControls.Button()
        btSavenew = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btSavenew"
        ctrl.Text = "Save [Alt+S]"
        ctrl.CssClass = "NewButton"
        ctrl.UseSubmitBehavior = False
        DirectCast(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("Style", "width: 110px; height: 30px; display: none;")
        result = ctrl
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnSearch() As Global.System.Web.UI.HtmlControls.HtmlInputButton
        Dim result As Global.System.Web.UI.HtmlControls.HtmlInputButton
        Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlInputButton()
        btnSearch = ctrl
        ctrl.TemplateControl = Me
        DirectCast(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "button")
        ctrl.ID = "btnSearch"
        ctrl.Value = "Btndummy"
        DirectCast(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "display: none;")
        result = ctrl
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnSetBatch() As Global.System.Web.UI.HtmlControls.HtmlInputButton
        Dim result As Global.System.Web.UI.HtmlControls.HtmlInputButton
        Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlInputButton()
        btnSetBatch = ctrl
        ctrl.TemplateControl = Me
        DirectCast(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "button")
        ctrl.ID = "btnSetBatch"
        ctrl.Value = "Btndummy"
        DirectCast(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "display: none;")
        result = ctrl
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnDrawTable() As Global.System.Web.UI.HtmlControls.HtmlInputButton
        Dim result As Global.System.Web.UI.HtmlControls.HtmlInputButton
        Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlInputButton()
        btnDrawTable = ctrl
        ctrl.TemplateControl = Me
        DirectCast(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "button")
        ctrl.ID = "btnDrawTable"
        ctrl.Value = "Btndummy"
        DirectCast(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "display: none;")
        result = ctrl
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnSelectBatch() As Global.System.Web.UI.HtmlControls.HtmlInputButton
        Dim result As Global.System.Web.UI.HtmlControls.HtmlInputButton
        Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlInputButton()
        btnSelectBatch = ctrl
        ctrl.TemplateControl = Me
        DirectCast(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "button")
        ctrl.ID = "btnSelectBatch"
        ctrl.Value = "btnSelectBatch"
        DirectCast(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "display: none;")
        result = ctrl
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblCanctext() As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        Dim result As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlGenericControl("b")
        lblCanctext = ctrl
        ctrl.ID = "lblCanctext"
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("Reason for cancellation : "))
        result = ctrl
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldivremarks() As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        Dim result As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlGenericControl("div")
        divremarks = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "divremarks"
        DirectCast(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "divremarks")
        DirectCast(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "height: 112px; display: none;" & vbCrLf & "                line-height: 28px; border-style: ridge; background-color: White;" & vbCrLf & "                width: 500px; overflow: hidden;")
        Dim label As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                <div style=""color: Black; margin-left: 15px; margin-right: 10px;"">" & vbCrLf & "                    "))
        label = __BuildControllblCanctext()
        parser.AddParsedSubObject(label)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                    <input type=""text"" name=""txtremarks"" id=""txtremarks"" class=""Mandatory"" maxlength=""50""" & vbCrLf & "                        style=""width: 98%; margin-top: 5px; height: 22px; font-size: 14px;"" />" & vbCrLf & "                </div>" & vbCrLf & "            "))
        result = ctrl
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdnremark() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim result As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        hdnremark = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hdnremark"
        DirectCast(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.Value = ""
        result = ctrl
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdnAmountType() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim result As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        hdnAmountType = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hdnAmountType"
        DirectCast(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.Value = ""
        result = ctrl
        Return result
    End Function
End Class
End Namespace
