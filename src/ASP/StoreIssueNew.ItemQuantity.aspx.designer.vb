Namespace ASP
Partial Public Class pharmacystore_storeissuenew_aspx
    Inherits Global.PharmacyStore_StoreIssueNew

    Public Sub __DataBind__control42(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender,System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, System.Convert.ToString(FormatNumber(CDbl(Container.DataItem("SRN_QTY")),NoDecimal,,,False), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    '''<summary>
    '''__BuildControl__control43 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control43() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        
        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.TemplateControl = Me
        __ctrl.Attributes.Add("type", "hidden")
        __ctrl.ID = "hidReqQty"
        
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBinding__control43)
        
        Return __ctrl
        
    End Function
    
    Public Sub __DataBinding__control43(ByVal sender As Object, ByVal e As System.EventArgs)
        
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender,System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        target.Value = System.Convert.ToString(FormatNumber(CDbl(Container.DataItem("SRN_QTY")),NoDecimal,,,False), System.Globalization.CultureInfo.CurrentCulture)
        
    End Sub
    
    '''<summary>
    '''__BuildControl__control44 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control44() As System.Web.UI.DataBoundLiteralControl
        Dim __ctrl As System.Web.UI.DataBoundLiteralControl
        
        __ctrl = New System.Web.UI.DataBoundLiteralControl(2, 1)
        
        __ctrl.TemplateControl = Me
        __ctrl.SetStaticString(0, Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    <td style=""width: 4" & _
                "%; text-align: right;"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        ")
        __ctrl.SetStaticString(1, Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    <td style=""width: 7" & _
                "%; text-align: left; padding-left: 5px;"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        ")
        
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBind__control44)
        
        Return __ctrl
        
    End Function
    
    Public Sub __DataBind__control44(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender,System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, System.Convert.ToString(FormatNumber(CDbl(Container.DataItem("BALQTY")),NoDecimal,,,False), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    '''<summary>
    '''__BuildControl__control46 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control46() As System.Web.UI.WebControls.ListItem
        Dim __ctrl As System.Web.UI.WebControls.ListItem
        
        __ctrl = New System.Web.UI.WebControls.ListItem
        __ctrl.Value = "N"
        __ctrl.Text = "No."
        
        Return __ctrl
        
    End Function
    
    '''<summary>
    '''__BuildControl__control47 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control47() As System.Web.UI.WebControls.ListItem
        Dim __ctrl As System.Web.UI.WebControls.ListItem
        
        __ctrl = New System.Web.UI.WebControls.ListItem
        __ctrl.Value = "P"
        __ctrl.Text = "Pack"
        
        Return __ctrl
        
    End Function
    
    '''<summary>
    '''__BuildControl__control48 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control48() As System.Web.UI.WebControls.ListItem
        Dim __ctrl As System.Web.UI.WebControls.ListItem
        
        __ctrl = New System.Web.UI.WebControls.ListItem
        __ctrl.Value = "B"
        __ctrl.Text = "Box"
        
        Return __ctrl
        
    End Function
    
    '''<summary>
    '''__BuildControl__control45 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control45() As System.Web.UI.HtmlControls.HtmlSelect
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlSelect
        
        __ctrl = New System.Web.UI.HtmlControls.HtmlSelect
        __ctrl.TemplateControl = Me
        __ctrl.ID = "Sel_Unit"
        __ctrl.Attributes.Add("class", "jumpFocusToNext input_allocate  Mandatory Sel_Unit")
        __ctrl.Attributes.Add("style", "width: 98%; height: 22px; font-size: 12px;")
        
        Dim __parser As System.Web.UI.IParserAccessor
        __parser = __ctrl
        
        Dim __listitem1 As System.Web.UI.WebControls.ListItem
        __listitem1 = Me.__BuildControl__control46
        __parser.AddParsedSubObject(__listitem1)
        
        Dim __listitem2 As System.Web.UI.WebControls.ListItem
        __listitem2 = Me.__BuildControl__control47
        __parser.AddParsedSubObject(__listitem2)
        
        Dim __listitem3 As System.Web.UI.WebControls.ListItem
        __listitem3 = Me.__BuildControl__control48
        __parser.AddParsedSubObject(__listitem3)
        
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBinding__control45)
        
        Return __ctrl
        
    End Function
    
    Public Sub __DataBinding__control45(ByVal sender As Object, ByVal e As System.EventArgs)
        
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlSelect = CType(sender,System.Web.UI.HtmlControls.HtmlSelect)
        Container = CType(target.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        target.Disabled = CBool(((Not (Container.DataItem("ITN_QOH") > 0)) AndAlso (Container.DataItem("SMC_ISSITCODE") = "")))
        ' Mono's HtmlSelect clears its options when it is data-bound; binding them back keeps No., Pack, Box.
        target.DataSource = New System.Collections.ArrayList(target.Items) : target.DataTextField = "Text" : target.DataValueField = "Value"
        
    End Sub
    
    '''<summary>
    '''__BuildControl__control49 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control49() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        
        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.TemplateControl = Me
        __ctrl.Attributes.Add("type", "hidden")
        __ctrl.Attributes.Add("class", "hdnUnit")
        __ctrl.ID = "hdnUnit"
        
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBinding__control49)
        
        Return __ctrl
        
    End Function
    
    Public Sub __DataBinding__control49(ByVal sender As Object, ByVal e As System.EventArgs)
        
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender,System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        target.Value = System.Convert.ToString(Container.DataItem("SRC_ISSUOMTYPE"), System.Globalization.CultureInfo.CurrentCulture)
        
    End Sub
    
    '''<summary>
    '''__BuildControl__control50 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control50() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText
        
        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText
        __ctrl.TemplateControl = Me
        __ctrl.Attributes.Add("type", "text")
        __ctrl.ID = "txtIssueQty"
        __ctrl.Attributes.Add("class", "txtIssueQty")
        __ctrl.Attributes.Add("style", "width: 80%; text-align: right;")
        __ctrl.Attributes.Add("onkeypress", "return validateFloatKeyPress(this,event,$('#hdnQtyDecimal').val())")
        __ctrl.Attributes.Add("onclick", "SetQuantity(this);")
        __ctrl.Attributes.Add("onfocus", "this.select()")
        
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBinding__control50)
        
        Return __ctrl
        
    End Function
    
    Public Sub __DataBinding__control50(ByVal sender As Object, ByVal e As System.EventArgs)
        
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText = CType(sender,System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(target.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        target.Value = System.Convert.ToString(If((IsDBNull(Container.DataItem("SRN_ISSUOMQTY")) = False), FormatNumber(Val(Container.DataItem("SRN_ISSUOMQTY").ToString), NoDecimal, , , False), "0"), System.Globalization.CultureInfo.CurrentCulture)
        target.Disabled = CBool(((Not (Container.DataItem("ITN_QOH") > 0)) AndAlso (Container.DataItem("SMC_ISSITCODE") = "")))
        
    End Sub
    
    '''<summary>
    '''__BuildControl__control51 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control51() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        
        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.TemplateControl = Me
        __ctrl.Attributes.Add("type", "hidden")
        __ctrl.ID = "hidIssueQty"
        
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBinding__control51)
        
        Return __ctrl
        
    End Function
    
    Public Sub __DataBinding__control51(ByVal sender As Object, ByVal e As System.EventArgs)
        
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender,System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        target.Value = System.Convert.ToString(If((IsDBNull(Container.DataItem("SRN_ISSUOMQTY")) = False), FormatNumber(Val(Container.DataItem("SRN_ISSUOMQTY").ToString), NoDecimal, , , False), "0"), System.Globalization.CultureInfo.CurrentCulture)
        
    End Sub
    
    '''<summary>
    '''__BuildControl__control52 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control52() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText
        
        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText
        __ctrl.TemplateControl = Me
        __ctrl.Attributes.Add("type", "text")
        __ctrl.ID = "txtNoQty"
        __ctrl.Attributes.Add("readonly", "readonly")
        __ctrl.Disabled = true
        __ctrl.Attributes.Add("class", "txtNoQty")
        __ctrl.Attributes.Add("style", "width: 86%;")
        
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBinding__control52)
        
        Return __ctrl
        
    End Function
    
    Public Sub __DataBinding__control52(ByVal sender As Object, ByVal e As System.EventArgs)
        
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText = CType(sender,System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(target.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        target.Value = System.Convert.ToString(If((IsDBNull(Container.DataItem("ISS_QTY")) = False), FormatNumber(CDbl(Container.DataItem("ISS_QTY")), NoDecimal, , , False), "0"), System.Globalization.CultureInfo.CurrentCulture)
        
    End Sub
    
    '''<summary>
    '''__BuildControl__control53 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control53() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        
        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.TemplateControl = Me
        __ctrl.Attributes.Add("type", "hidden")
        __ctrl.Attributes.Add("class", "hidNoQty")
        __ctrl.ID = "hidNoQty"
        
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBinding__control53)
        
        Return __ctrl
        
    End Function
    
    Public Sub __DataBinding__control53(ByVal sender As Object, ByVal e As System.EventArgs)
        
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender,System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        target.Value = System.Convert.ToString(If((IsDBNull(Container.DataItem("ISS_QTY")) = False), FormatNumber(CDbl(Container.DataItem("ISS_QTY")), NoDecimal, , , False), "0"), System.Globalization.CultureInfo.CurrentCulture)
        
    End Sub
    
    '''<summary>
    '''__BuildControl__control54 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control54() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText
        
        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText
        __ctrl.TemplateControl = Me
        __ctrl.Attributes.Add("type", "text")
        __ctrl.ID = "txtbatchno"
        __ctrl.Attributes.Add("readonly", "readonly")
        __ctrl.Attributes.Add("class", " clsentrkey txtbatchno")
        __ctrl.Attributes.Add("style", "width: 83%; cursor: text;")
        __ctrl.Attributes.Add("autofill", "off")
        
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBinding__control54)
        
        Return __ctrl
        
    End Function
    
    Public Sub __DataBinding__control54(ByVal sender As Object, ByVal e As System.EventArgs)
        
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText = CType(sender,System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(target.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        target.Disabled = CBool(((Not (Container.DataItem("ITN_QOH") > 0)) AndAlso (Container.DataItem("SMC_ISSITCODE") = "")))
        target.Value = System.Convert.ToString(IIf((IsDBNull(Container.DataItem("MCC_BATCHRQD")) = False), (IIf((Container.DataItem("MCC_BATCHRQD") = "N"), (""), (Container.DataItem("ITC_BATCHNO")))), ("")), System.Globalization.CultureInfo.CurrentCulture)
        
    End Sub
    
    '''<summary>
    '''__BuildControl__control55 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control55() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        
        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.TemplateControl = Me
        __ctrl.Attributes.Add("type", "hidden")
        __ctrl.ID = "hidBatchNo"
        
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBinding__control55)
        
        Return __ctrl
        
    End Function
    
    Public Sub __DataBinding__control55(ByVal sender As Object, ByVal e As System.EventArgs)
        
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender,System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        target.Value = System.Convert.ToString(Container.DataItem("ITC_BATCHNO"), System.Globalization.CultureInfo.CurrentCulture)
        
    End Sub
    
    '''<summary>
    '''__BuildControl__control56 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control56() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText
        
        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText
        __ctrl.TemplateControl = Me
        __ctrl.Attributes.Add("type", "text")
        __ctrl.ID = "txtexpdate"
        __ctrl.Disabled = true
        __ctrl.Attributes.Add("readonly", "")
        __ctrl.Attributes.Add("class", "input_allocate4 clsentrkey")
        __ctrl.Attributes.Add("style", "width: 100%; background-color: transparent; color: black;")
        __ctrl.Attributes.Add("autofill", "off")
        
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBinding__control56)
        
        Return __ctrl
        
    End Function
    
    Public Sub __DataBinding__control56(ByVal sender As Object, ByVal e As System.EventArgs)
        
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText = CType(sender,System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(target.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        target.Value = System.Convert.ToString(If((IsDBNull(Container.DataItem("ITD_EXPDATE")) = False), IIf((Container.DataItem("MCC_BATCHRQD") = "N"), (""), (New GenFunction().GetDateString(CDate(Container.DataItem("ITD_EXPDATE")), "dd/MM/yyyy"))), ""), System.Globalization.CultureInfo.CurrentCulture)
        
    End Sub
    
    '''<summary>
    '''__BuildControl__control57 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control57() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        
        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.TemplateControl = Me
        __ctrl.Attributes.Add("type", "hidden")
        __ctrl.ID = "hidExpDate"
        
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBinding__control57)
        
        Return __ctrl
        
    End Function
    
    Public Sub __DataBinding__control57(ByVal sender As Object, ByVal e As System.EventArgs)
        
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender,System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer,System.Web.UI.WebControls.RepeaterItem)
        target.Value = System.Convert.ToString(If((IsDBNull(Container.DataItem("ITD_EXPDATE")) = False), New GenFunction().GetDateString(CDate(Container.DataItem("ITD_EXPDATE")), "dd/MM/yyyy"), ""), System.Globalization.CultureInfo.CurrentCulture)
        
    End Sub
    
    '''<summary>
    '''__BuildControl__control58 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control58() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText
        
        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText
        __ctrl.TemplateControl = Me
        __ctrl.Attributes.Add("type", "text")
        __ctrl.ID = "txtitnqty"
        __ctrl.Attributes.Add("readonly", "")
        __ctrl.Attributes.Add("class", "input_allocate4 clsentrkey txtitnqty")
        __ctrl.Disabled = true
        __ctrl.Attributes.Add("style", "width: 100%; text-align: right; background-color: transparent;"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                            color: black;")
        __ctrl.Attributes.Add("autofill", "off")
        
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBinding__control58)
        
        Return __ctrl
        
    End Function
End Class
End Namespace
