Option Explicit On

Imports System.Web
Imports System.Web.Security
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.WebControls.WebControl

Namespace ASP
Partial Public Class pharmacystore_storeissuenew_aspx
    Inherits Global.PharmacyStore_StoreIssueNew

    Public Sub __DataBinding__control161(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        target.Value = Convert.ToString(If(Not IsDBNull(container.DataItem("ITN_MRP")), container.DataItem("ITN_MRP"), ""), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control162() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl.TemplateControl = Me

        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidPurRate"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control162

        Return ctrl

    End Function
    Public Sub __DataBinding__control162(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        target.Value = Convert.ToString(If(Not IsDBNull(container.DataItem("ITN_PRATE")), container.DataItem("ITN_PRATE"), ""), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control163() As System.Web.UI.DataBoundLiteralControl

        Dim ctrl As System.Web.UI.DataBoundLiteralControl

        ctrl = New System.Web.UI.DataBoundLiteralControl(2, 1)

        ctrl.TemplateControl = Me

        ctrl.SetStaticString(0, "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    <td style=""width: 10%;"" class=""ClsDescr"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        ")
        ctrl.SetStaticString(1, "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        ")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control163

        Return ctrl

    End Function
    Public Sub __DataBind__control163(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl

        target = CType(sender, System.Web.UI.DataBoundLiteralControl)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        target.SetDataBoundString(0, Convert.ToString(container.DataItem("RKC_DESC"), System.Globalization.CultureInfo.CurrentCulture))

    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control164() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl.TemplateControl = Me

        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidStripQty"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control164

        Return ctrl

    End Function
    Public Sub __DataBinding__control164(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        target.Value = Convert.ToString(container.DataItem("ITN_STRIP"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control165() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl.TemplateControl = Me

        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidSuCode"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control165

        Return ctrl

    End Function
    Public Sub __DataBinding__control165(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        target.Value = Convert.ToString(container.DataItem("SU_CODE"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control166() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl.TemplateControl = Me

        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidDocNo"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control166

        Return ctrl

    End Function
    Public Sub __DataBinding__control166(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        target.Value = Convert.ToString(container.DataItem("ITC_DOCNO"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control167() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl.TemplateControl = Me

        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidDocDate"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control167

        Return ctrl

    End Function
    Public Sub __DataBinding__control167(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        target.Value = Convert.ToString(If(Not IsDBNull(container.DataItem("ITD_DOCDT")), New GenFunction().GetDateString(CDate(container.DataItem("ITD_DOCDT")), "dd/MM/yyyy"), ""), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control168() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl.TemplateControl = Me

        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidDocType"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control168

        Return ctrl

    End Function
    Public Sub __DataBinding__control168(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        target.Value = Convert.ToString(container.DataItem("ITC_DOCTYPE"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control169() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl.TemplateControl = Me

        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidItcSlno"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control169

        Return ctrl

    End Function
    Public Sub __DataBinding__control169(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        target.Value = Convert.ToString(container.DataItem("ITC_SLNO"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control170() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl.TemplateControl = Me

        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidPurType"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control170

        Return ctrl

    End Function
    Public Sub __DataBinding__control170(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        target.Value = Convert.ToString(container.DataItem("ITC_PURTYPE"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control171() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl.TemplateControl = Me

        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidMrpType"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control171

        Return ctrl

    End Function
    Public Sub __DataBinding__control171(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        target.Value = Convert.ToString(container.DataItem("ITC_MRPTYPE"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control172() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl.TemplateControl = Me

        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidOriginalMrp"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control172

        Return ctrl

    End Function
    Public Sub __DataBinding__control172(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        target.Value = Convert.ToString(container.DataItem("ITN_ORIGINALMRP"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control173() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl.TemplateControl = Me

        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidTaxCode"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control173

        Return ctrl

    End Function
    Public Sub __DataBinding__control173(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        target.Value = Convert.ToString(container.DataItem("TX_CODE"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control174() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl.TemplateControl = Me

        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidBoxQty"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control174

        Return ctrl

    End Function
    Public Sub __DataBinding__control174(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        target.Value = Convert.ToString(container.DataItem("ITN_PACK"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control175() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl.TemplateControl = Me

        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidBarCode"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control175

        Return ctrl

    End Function
    Public Sub __DataBinding__control175(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        target.Value = Convert.ToString(container.DataItem("PDN_BARCODE"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control176() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl.TemplateControl = Me

        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidManBarCode"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control176

        Return ctrl

    End Function
    Public Sub __DataBinding__control176(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        target.Value = Convert.ToString(container.DataItem("ITC_MANUBARCODE"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control177() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl.TemplateControl = Me

        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidItCode"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control177

        Return ctrl

    End Function
    Public Sub __DataBinding__control177(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        target.Value = Convert.ToString(container.DataItem("IT_CODE"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control178() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl.TemplateControl = Me

        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidRack"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control178

        Return ctrl

    End Function
    Public Sub __DataBinding__control178(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        target.Value = Convert.ToString(container.DataItem("RKC_DESC"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control179() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl.TemplateControl = Me

        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidAliasName"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control179

        Return ctrl

    End Function
    Public Sub __DataBinding__control179(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        target.Value = Convert.ToString(container.DataItem("ITC_ALIAS"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control180() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl.TemplateControl = Me

        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidbatchsetqty"
        ctrl.Value = "0"

        Return ctrl

    End Function

End Class
End Namespace
