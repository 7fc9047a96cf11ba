Namespace ASP

    Partial Public Class pharmacystore_storeissuenew_aspx
        Inherits Global.PharmacyStore_StoreIssueNew

        '''<summary>
        '''__BuildControl__control140 builder method.
        '''</summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub __BuildControl__control140(ByVal __ctrl As System.Web.UI.Control)

            Dim __ctrl1 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control141()
            Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim __ctrl3 As System.Web.UI.DataBoundLiteralControl
            Dim __ctrl4 As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim __ctrl5 As System.Web.UI.DataBoundLiteralControl
            Dim __ctrl6 As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim __ctrl7 As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(__ctrl1)

            __ctrl2 = Me.__BuildControl__control142()
            __parser.AddParsedSubObject(__ctrl2)

            __ctrl3 = Me.__BuildControl__control143()
            __parser.AddParsedSubObject(__ctrl3)

            __ctrl4 = Me.__BuildControl__control144()
            __parser.AddParsedSubObject(__ctrl4)

            __ctrl5 = Me.__BuildControl__control145()
            __parser.AddParsedSubObject(__ctrl5)

            __ctrl6 = Me.__BuildControl__control146()
            __parser.AddParsedSubObject(__ctrl6)

            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        "))

            __ctrl7 = Me.__BuildControl__control147()
            __parser.AddParsedSubObject(__ctrl7)

            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 2%;"">" & vbCrLf & "                                    </td>" & vbCrLf & "                                </tr>" & vbCrLf & "                            "))
        End Sub

        '''<summary>
        '''__BuildControl__control148 builder method.
        '''</summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub __BuildControl__control148(ByVal __ctrl As System.Web.UI.Control)

            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                </table>" & vbCrLf & "                            "))
        End Sub

        '''<summary>
        '''__BuildControlRptItemDetailss builder method.
        '''</summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControlRptItemDetailss() As System.Web.UI.WebControls.Repeater

            Dim __ctrl As System.Web.UI.WebControls.Repeater
            __ctrl = New System.Web.UI.WebControls.Repeater
            Me.RptItemDetailss = __ctrl
            __ctrl.HeaderTemplate = New System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControl__control139)
            __ctrl.ItemTemplate = New System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControl__control140)
            __ctrl.FooterTemplate = New System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControl__control148)
            __ctrl.ID = "RptItemDetailss"
            __ctrl.Visible = False
            Return __ctrl
        End Function

        '''<summary>
        '''__BuildControldivItem builder method.
        '''</summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControldivItem() As System.Web.UI.HtmlControls.HtmlGenericControl

            Dim __ctrl As System.Web.UI.HtmlControls.HtmlGenericControl
            __ctrl = New System.Web.UI.HtmlControls.HtmlGenericControl("div")
            Me.divItem = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "divItem"
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "bedshift_popup_lft LGBorder ")
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 100%; box-sizing: border-box;" & vbCrLf & "                        float: left; margin-top: 3px; height: 373px; overflow: auto;")

            Dim __ctrl2 As System.Web.UI.WebControls.Repeater
            Dim __ctrl3 As System.Web.UI.WebControls.Repeater
            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))

            __ctrl2 = Me.__BuildControlRptItemDetails()
            __parser.AddParsedSubObject(__ctrl2)

            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        <div style='display: none;' class=""LGBorder LGShadow tablestyle "" id=""divRateAndStock"">" & vbCrLf & "                        </div>" & vbCrLf & "                        "))

            __ctrl3 = Me.__BuildControlRptItemDetailss()
            __parser.AddParsedSubObject(__ctrl3)

            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Return __ctrl
        End Function

        '''<summary>
        '''__BuildControllblQtyinPack builder method.
        '''</summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControllblQtyinPack() As System.Web.UI.HtmlControls.HtmlGenericControl

            Dim __ctrl As System.Web.UI.HtmlControls.HtmlGenericControl
            __ctrl = New System.Web.UI.HtmlControls.HtmlGenericControl("label")
            Me.lblQtyinPack = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "lblQtyinPack"
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "RedBoxValue FS14 MR0")
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "border-radius: 5px;" & vbCrLf & "                                        margin-left: 8px !important; margin-top: -3px !important;")

            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        0"))
            Return __ctrl
        End Function

        '''<summary>
        '''__BuildControlhidQtyinPack builder method.
        '''</summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControlhidQtyinPack() As System.Web.UI.HtmlControls.HtmlInputHidden

            Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
            __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden()
            Me.hidQtyinPack = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hidQtyinPack"
            Return __ctrl
        End Function

        '''<summary>
        '''__BuildControllblQtyinBox builder method.
        '''</summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControllblQtyinBox() As System.Web.UI.HtmlControls.HtmlGenericControl

            Dim __ctrl As System.Web.UI.HtmlControls.HtmlGenericControl
            __ctrl = New System.Web.UI.HtmlControls.HtmlGenericControl("label")
            Me.lblQtyinBox = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "lblQtyinBox"
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "RedBoxValue FS14 MR0")
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "border-radius: 5px;" & vbCrLf & "                                        margin-left: 8px !important; margin-top: -3px !important;")

            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        0"))
            Return __ctrl
        End Function

        '''<summary>
        '''__BuildControlhidQtyinBox builder method.
        '''</summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControlhidQtyinBox() As System.Web.UI.HtmlControls.HtmlInputHidden

            Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
            __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden()
            Me.hidQtyinBox = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hidQtyinBox"
            Return __ctrl
        End Function

        '''<summary>
        '''__BuildControllblPrevissQty builder method.
        '''</summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControllblPrevissQty() As System.Web.UI.HtmlControls.HtmlGenericControl

            Dim __ctrl As System.Web.UI.HtmlControls.HtmlGenericControl
            __ctrl = New System.Web.UI.HtmlControls.HtmlGenericControl("label")
            Me.lblPrevissQty = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "lblPrevissQty"
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "RedBoxValue FS14 MR0")
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "border-radius: 5px;" & vbCrLf & "                                        margin-left: 8px !important; margin-top: -3px !important;")

            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        0"))
            Return __ctrl
        End Function

        '''<summary>
        '''__BuildControlhidPrevissQty builder method.
        '''</summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControlhidPrevissQty() As System.Web.UI.HtmlControls.HtmlInputHidden

            Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
            __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden()
            Me.hidPrevissQty = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hidPrevissQty"
            Return __ctrl
        End Function

        '''<summary>
        '''__BuildControllblBalQty builder method.
        '''</summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControllblBalQty() As System.Web.UI.HtmlControls.HtmlGenericControl

            Dim __ctrl As System.Web.UI.HtmlControls.HtmlGenericControl
            __ctrl = New System.Web.UI.HtmlControls.HtmlGenericControl("label")
            Me.lblBalQty = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "lblBalQty"
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "RedBoxValue FS14 MR0")
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "border-radius: 5px;" & vbCrLf & "                                        margin-left: 8px !important; margin-top: -3px !important;")

            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        0"))
            Return __ctrl
        End Function

        '''<summary>
        '''__BuildControlhidBalQty builder method.
        '''</summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControlhidBalQty() As System.Web.UI.HtmlControls.HtmlInputHidden

            Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
            __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden()
            Me.hidBalQty = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hidBalQty"
            Return __ctrl
        End Function

        '''<summary>
        '''__BuildControl__control149 builder method.
        '''</summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub __BuildControl__control149(ByVal __ctrl As System.Web.UI.Control)

            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(94865, 1738, True))
        End Sub

        '''<summary>
        '''__BuildControl__control151 builder method.
        '''</summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control151() As System.Web.UI.HtmlControls.HtmlInputCheckBox

            Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputCheckBox
            __ctrl = New System.Web.UI.HtmlControls.HtmlInputCheckBox()
            __ctrl.TemplateControl = Me
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "checkbox")
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "chkSelBatch")
            __ctrl.ID = "chkSelBatch"
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onclick", "CheckQuantity(this);")
            Return __ctrl
        End Function

        '''<summary>
        '''__BuildControl__control152 builder method.
        '''</summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control152() As System.Web.UI.DataBoundLiteralControl

            Dim __ctrl As System.Web.UI.DataBoundLiteralControl
            __ctrl = New System.Web.UI.DataBoundLiteralControl(2, 1)
            __ctrl.TemplateControl = Me
            __ctrl.SetStaticString(0, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td class=""ClsDescr"" style=""width: 25%;"">" & vbCrLf & "                                        ")
            __ctrl.SetStaticString(1, vbCrLf & "                                        ")
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control152
            Return __ctrl
        End Function

        Public Sub __DataBind__control152(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
            Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
            target.SetDataBoundString(0, System.Convert.ToString(IIf(Not IsDBNull(Container.DataItem("MCC_BATCHRQD")), IIf(Container.DataItem("MCC_BATCHRQD") = "N", "", Container.DataItem("ITC_BATCHNO")), ""), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        '''<summary>
        '''__BuildControl__control153 builder method.
        '''</summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control153() As System.Web.UI.HtmlControls.HtmlInputHidden

            Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
            __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden()
            __ctrl.TemplateControl = Me
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hidBatchNo"
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control153
            Return __ctrl
        End Function

        Public Sub __DataBinding__control153(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim dataBindingExpressionBuilderTarget As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
            Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(dataBindingExpressionBuilderTarget.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
            dataBindingExpressionBuilderTarget.Value = System.Convert.ToString(Container.DataItem("ITC_BATCHNO"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        '''<summary>
        '''__BuildControl__control154 builder method.
        '''</summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control154() As System.Web.UI.DataBoundLiteralControl

            Dim __ctrl As System.Web.UI.DataBoundLiteralControl
            __ctrl = New System.Web.UI.DataBoundLiteralControl(2, 1)
            __ctrl.TemplateControl = Me
            __ctrl.SetStaticString(0, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 15%;"">" & vbCrLf & "                                        ")
            __ctrl.SetStaticString(1, vbCrLf & "                                        ")
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control154
            Return __ctrl
        End Function

        Public Sub __DataBind__control154(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
            Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
            target.SetDataBoundString(0, System.Convert.ToString(If(Not IsDBNull(Container.DataItem("ITD_EXPDATE")), If(Container.DataItem("MCC_BATCHRQD") = "N", "", New GenFunction().GetDateString(CDate(Container.DataItem("ITD_EXPDATE")), "dd/MM/yyyy")), ""), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        '''<summary>
        '''__BuildControl__control155 builder method.
        '''</summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control155() As System.Web.UI.HtmlControls.HtmlInputHidden

            Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
            __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden()
            __ctrl.TemplateControl = Me
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hidExpDate"
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control155
            Return __ctrl
        End Function

        Public Sub __DataBinding__control155(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim dataBindingExpressionBuilderTarget As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
            Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(dataBindingExpressionBuilderTarget.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
            dataBindingExpressionBuilderTarget.Value = System.Convert.ToString(If(Not IsDBNull(Container.DataItem("ITD_EXPDATE")), New GenFunction().GetDateString(CDate(Container.DataItem("ITD_EXPDATE")), "dd/MM/yyyy"), ""), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        '''<summary>
        '''__BuildControl__control156 builder method.
        '''</summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control156() As System.Web.UI.DataBoundLiteralControl

            Dim __ctrl As System.Web.UI.DataBoundLiteralControl
            __ctrl = New System.Web.UI.DataBoundLiteralControl(2, 1)
            __ctrl.TemplateControl = Me
            __ctrl.SetStaticString(0, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 15%; text-align: right;"">" & vbCrLf & "                                        ")
            __ctrl.SetStaticString(1, vbCrLf & "                                        ")
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control156
            Return __ctrl
        End Function

        Public Sub __DataBind__control156(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
            Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
            target.SetDataBoundString(0, System.Convert.ToString(If(Not IsDBNull(Container.DataItem("ITNUOMQTY")), FormatNumber(CDbl(Container.DataItem("ITNUOMQTY")), NoDecimal, TriState.UseDefault, TriState.UseDefault, TriState.False), ""), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        '''<summary>
        '''__BuildControl__control157 builder method.
        '''</summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control157() As System.Web.UI.HtmlControls.HtmlInputHidden

            Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
            __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden()
            __ctrl.TemplateControl = Me
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hiduomtypeqty"
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control157
            Return __ctrl
        End Function

        Public Sub __DataBinding__control157(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim dataBindingExpressionBuilderTarget As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
            Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(dataBindingExpressionBuilderTarget.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
            dataBindingExpressionBuilderTarget.Value = System.Convert.ToString(If(Not IsDBNull(Container.DataItem("ITNUOMQTY")), FormatNumber(CDbl(Container.DataItem("ITNUOMQTY")), NoDecimal, TriState.UseDefault, TriState.UseDefault, TriState.False), ""), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        '''<summary>
        '''__BuildControl__control158 builder method.
        '''</summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control158() As System.Web.UI.DataBoundLiteralControl

            Dim __ctrl As System.Web.UI.DataBoundLiteralControl
            __ctrl = New System.Web.UI.DataBoundLiteralControl(2, 1)
            __ctrl.TemplateControl = Me
            __ctrl.SetStaticString(0, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 15%; text-align: right;"">" & vbCrLf & "                                        ")
            __ctrl.SetStaticString(1, vbCrLf & "                                        ")
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control158
            Return __ctrl
        End Function

        Public Sub __DataBind__control158(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
            Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
            target.SetDataBoundString(0, System.Convert.ToString(If(Not IsDBNull(Container.DataItem("ITN_QTY")), FormatNumber(CDbl(Container.DataItem("ITN_QTY")), NoDecimal, TriState.UseDefault, TriState.UseDefault, TriState.False), ""), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        '''<summary>
        '''__BuildControl__control159 builder method.
        '''</summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control159() As System.Web.UI.HtmlControls.HtmlInputHidden

            Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
            __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden()
            __ctrl.TemplateControl = Me
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hidBatchQty"
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control159
            Return __ctrl
        End Function

        Public Sub __DataBinding__control159(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim dataBindingExpressionBuilderTarget As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
            Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(dataBindingExpressionBuilderTarget.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
            dataBindingExpressionBuilderTarget.Value = System.Convert.ToString(If(Not IsDBNull(Container.DataItem("ITN_QTY")), Container.DataItem("ITN_QTY"), "0"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        '''<summary>
        '''__BuildControl__control160 builder method.
        '''</summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control160() As System.Web.UI.DataBoundLiteralControl

            Dim __ctrl As System.Web.UI.DataBoundLiteralControl
            __ctrl = New System.Web.UI.DataBoundLiteralControl(2, 1)
            __ctrl.TemplateControl = Me
            __ctrl.SetStaticString(0, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 15%; text-align: right;"">" & vbCrLf & "                                        ")
            __ctrl.SetStaticString(1, vbCrLf & "                                        ")
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control160
            Return __ctrl
        End Function

        Public Sub __DataBind__control160(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
            Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
            target.SetDataBoundString(0, System.Convert.ToString(If(Not IsDBNull(Container.DataItem("ITN_MRP")), FormatNumber(CDbl(Container.DataItem("ITN_MRP")), InveDecimal, TriState.UseDefault, TriState.UseDefault, TriState.False), ""), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        '''<summary>
        '''__BuildControl__control161 builder method.
        '''</summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control161() As System.Web.UI.HtmlControls.HtmlInputHidden

            Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
            __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden()
            __ctrl.TemplateControl = Me
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hidMrpRate"
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control161
            Return __ctrl
        End Function

    End Class

End Namespace
