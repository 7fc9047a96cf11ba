Option Explicit On

Namespace ASP
Partial Public Class pharmacystore_storeissuenew_aspx
    Inherits Global.PharmacyStore_StoreIssueNew

    '''<summary>
    '''__BuildControl__control58 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control58(sender As Object, e As EventArgs)

        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(If(Not IsDBNull(container.DataItem("ITN_QTY")), container.DataItem("ITN_QTY"), "0"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control59 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control59() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden
        target = New System.Web.UI.HtmlControls.HtmlInputHidden
        target.TemplateControl = Me
        target.Attributes("type") = "hidden"
        target.Attributes("class") = "hidBatchQty"
        target.ID = "hidBatchQty"
        AddHandler target.DataBinding, AddressOf Me.__DataBinding__control59
        Return target
    End Function

    '''<summary>
    '''__BuildControl__control59 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control59(sender As Object, e As EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden
        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(If(Not IsDBNull(container.DataItem("ITN_QTY")), container.DataItem("ITN_QTY"), ""), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control60 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control60() As System.Web.UI.HtmlControls.HtmlInputText
        Dim target As System.Web.UI.HtmlControls.HtmlInputText
        target = New System.Web.UI.HtmlControls.HtmlInputText
        target.TemplateControl = Me
        target.Attributes("type") = "text"
        target.ID = "txtitnmrp"
        target.Attributes("readonly") = ""
        target.Attributes("class") = "input_allocate4 clsentrkey"
        target.Disabled = True
        target.Attributes("style") = "width: 90%; text-align: right; background-color: transparent;" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            color: black;"
        AddHandler target.DataBinding, AddressOf Me.__DataBinding__control60
        Return target
    End Function

    '''<summary>
    '''__BuildControl__control60 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control60(sender As Object, e As EventArgs)

        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(If(hdnAmountType.Value <> "M", If(Not IsDBNull(container.DataItem("ITN_PRATE")), FormatNumber(CDbl(container.DataItem("ITN_PRATE")), InveDecimal, , , TriState.False), ""), If(Not IsDBNull(container.DataItem("ITN_MRP")), FormatNumber(CDbl(container.DataItem("ITN_MRP")), InveDecimal, , , TriState.False), "")), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control61 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control61() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden
        target = New System.Web.UI.HtmlControls.HtmlInputHidden
        target.TemplateControl = Me
        target.Attributes("type") = "hidden"
        target.ID = "hidMrpRate"
        AddHandler target.DataBinding, AddressOf Me.__DataBinding__control61
        Return target
    End Function

    '''<summary>
    '''__BuildControl__control61 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control61(sender As Object, e As EventArgs)

        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(If(Not IsDBNull(container.DataItem("ITN_MRP")), FormatNumber(CDbl(container.DataItem("ITN_MRP")), InveDecimal, , , TriState.False), ""), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control62 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control62() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden
        target = New System.Web.UI.HtmlControls.HtmlInputHidden
        target.TemplateControl = Me
        target.Attributes("type") = "hidden"
        target.ID = "hidPurRate"
        AddHandler target.DataBinding, AddressOf Me.__DataBinding__control62
        Return target
    End Function

    '''<summary>
    '''__BuildControl__control62 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control62(sender As Object, e As EventArgs)

        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(If(Not IsDBNull(container.DataItem("ITN_PRATE")), FormatNumber(CDbl(container.DataItem("ITN_PRATE")), InveDecimal, , , TriState.False), ""), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control63 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control63() As System.Web.UI.HtmlControls.HtmlInputText
        Dim target As System.Web.UI.HtmlControls.HtmlInputText
        target = New System.Web.UI.HtmlControls.HtmlInputText
        target.TemplateControl = Me
        target.Attributes("type") = "text"
        target.ID = "txtrksdesc"
        target.Attributes("readonly") = ""
        target.Attributes("class") = "input_allocate4 clsentrkey"
        target.Disabled = True
        target.Attributes("style") = "width: 70%; background-color: transparent; color: black;"
        AddHandler target.DataBinding, AddressOf Me.__DataBinding__control63
        Return target
    End Function

    '''<summary>
    '''__BuildControl__control63 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control63(sender As Object, e As EventArgs)

        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Attributes("title") = Convert.ToString(container.DataItem("RKC_DESC"), System.Globalization.CultureInfo.CurrentCulture)
        target.Value = Convert.ToString(container.DataItem("RKC_DESC"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control64 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control64() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden
        target = New System.Web.UI.HtmlControls.HtmlInputHidden
        target.TemplateControl = Me
        target.Attributes("type") = "hidden"
        target.ID = "hidStripQty"
        AddHandler target.DataBinding, AddressOf Me.__DataBinding__control64
        Return target
    End Function

    '''<summary>
    '''__BuildControl__control64 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control64(sender As Object, e As EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden
        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("ITN_STRIP"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control65 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control65() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden
        target = New System.Web.UI.HtmlControls.HtmlInputHidden
        target.TemplateControl = Me
        target.Attributes("type") = "hidden"
        target.ID = "hidSuCode"
        AddHandler target.DataBinding, AddressOf Me.__DataBinding__control65
        Return target
    End Function

    '''<summary>
    '''__BuildControl__control65 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control65(sender As Object, e As EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden
        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("SU_CODE"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control66 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control66() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden
        target = New System.Web.UI.HtmlControls.HtmlInputHidden
        target.TemplateControl = Me
        target.Attributes("type") = "hidden"
        target.ID = "hidDocNo"
        AddHandler target.DataBinding, AddressOf Me.__DataBinding__control66
        Return target
    End Function

    '''<summary>
    '''__BuildControl__control66 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control66(sender As Object, e As EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden
        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("ITC_DOCNO"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control67 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control67() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden
        target = New System.Web.UI.HtmlControls.HtmlInputHidden
        target.TemplateControl = Me
        target.Attributes("type") = "hidden"
        target.ID = "hidDocDate"
        AddHandler target.DataBinding, AddressOf Me.__DataBinding__control67
        Return target
    End Function

    '''<summary>
    '''__BuildControl__control67 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control67(sender As Object, e As EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden
        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(If(Not IsDBNull(container.DataItem("ITD_DOCDT")), New GenFunction().GetDateString(CDate(container.DataItem("ITD_DOCDT")), "dd/MM/yyyy"), ""), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control68 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control68() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden
        target = New System.Web.UI.HtmlControls.HtmlInputHidden
        target.TemplateControl = Me
        target.Attributes("type") = "hidden"
        target.ID = "hidDocType"
        AddHandler target.DataBinding, AddressOf Me.__DataBinding__control68
        Return target
    End Function

    '''<summary>
    '''__BuildControl__control68 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control68(sender As Object, e As EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden
        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("ITC_DOCTYPE"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control69 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control69() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden
        target = New System.Web.UI.HtmlControls.HtmlInputHidden
        target.TemplateControl = Me
        target.Attributes("type") = "hidden"
        target.ID = "hidItcSlno"
        AddHandler target.DataBinding, AddressOf Me.__DataBinding__control69
        Return target
    End Function

    '''<summary>
    '''__BuildControl__control69 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control69(sender As Object, e As EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden
        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("ITC_SLNO"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control70 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control70() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden
        target = New System.Web.UI.HtmlControls.HtmlInputHidden
        target.TemplateControl = Me
        target.Attributes("type") = "hidden"
        target.ID = "hidPurType"
        AddHandler target.DataBinding, AddressOf Me.__DataBinding__control70
        Return target
    End Function

    '''<summary>
    '''__BuildControl__control70 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control70(sender As Object, e As EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden
        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("ITC_PURTYPE"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control71 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control71() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden
        target = New System.Web.UI.HtmlControls.HtmlInputHidden
        target.TemplateControl = Me
        target.Attributes("type") = "hidden"
        target.ID = "hidMrpType"
        AddHandler target.DataBinding, AddressOf Me.__DataBinding__control71
        Return target
    End Function

    '''<summary>
    '''__BuildControl__control71 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control71(sender As Object, e As EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden
        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("ITC_MRPTYPE"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control72 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control72() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden
        target = New System.Web.UI.HtmlControls.HtmlInputHidden
        target.TemplateControl = Me
        target.Attributes("type") = "hidden"
        target.ID = "hidOriginalMrp"
        AddHandler target.DataBinding, AddressOf Me.__DataBinding__control72
        Return target
    End Function

    '''<summary>
    '''__BuildControl__control72 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control72(sender As Object, e As EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden
        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("ITN_ORIGINALMRP"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control73 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control73() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden
        target = New System.Web.UI.HtmlControls.HtmlInputHidden
        target.TemplateControl = Me
        target.Attributes("type") = "hidden"
        target.ID = "hidTaxCode"
        AddHandler target.DataBinding, AddressOf Me.__DataBinding__control73
        Return target
    End Function

    '''<summary>
    '''__BuildControl__control73 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control73(sender As Object, e As EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden
        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("TX_CODE"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control74 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control74() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden
        target = New System.Web.UI.HtmlControls.HtmlInputHidden
        target.TemplateControl = Me
        target.Attributes("type") = "hidden"
        target.ID = "hidBoxQty"
        AddHandler target.DataBinding, AddressOf Me.__DataBinding__control74
        Return target
    End Function

    '''<summary>
    '''__BuildControl__control74 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control74(sender As Object, e As EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden
        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("ITN_PACK"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control75 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control75() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden
        target = New System.Web.UI.HtmlControls.HtmlInputHidden
        target.TemplateControl = Me
        target.Attributes("type") = "hidden"
        target.ID = "hidBarCode"
        AddHandler target.DataBinding, AddressOf Me.__DataBinding__control75
        Return target

    End Function

End Class
End Namespace
