Imports Microsoft.VisualBasic
Imports CylazaFx40.Sysatro.CAS
Imports System
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports System.Web.HttpContext
Imports CylazaFx40.Sysatro.CAS.Domain
Imports CylazaFx40.Sysatro.CAS.Core.Pharmacy
Imports CylazaFx40.Sysatro.CAS.Core.Pharmacy.Issue

Namespace ASP
Partial Public Class pharmacystore_storeissuenew_aspx
    Inherits Global.PharmacyStore_StoreIssueNew

    ''' <summary>
    ''' Builds the hidden field that carries the row's balance quantity for the page's scripts.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control24() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidbalqty"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control24
        Return ctrl
    End Function

    Public Sub __DataBinding__control24(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        ' CDbl throws on a DBNull BALQTY, so every bound row must carry a numeric balance. Digit
        ' grouping is off, so 12345 renders as "12345" rather than "12,345" and a script can read
        ' it back as a number.
        target.Value = Convert.ToString(FormatNumber(CDbl(container.DataItem("BALQTY")), NoDecimal, TriState.UseDefault, TriState.UseDefault, TriState.False), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control25() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidqtypack"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control25
        Return ctrl
    End Function

    Public Sub __DataBinding__control25(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        ' Written raw, with no rounding or grouping. Convert.ToString turns a DBNull ITN_STRIP
        ' into an empty string instead of throwing.
        target.Value = Convert.ToString(container.DataItem("ITN_STRIP"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control26() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidqtybox"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control26
        Return ctrl
    End Function

    Public Sub __DataBinding__control26(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        ' Same raw, null-tolerant conversion as the pack field, here for ITN_PACK.
        target.Value = Convert.ToString(container.DataItem("ITN_PACK"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control27() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidQoh"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control27
        Return ctrl
    End Function

    Public Sub __DataBinding__control27(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        ' Must match the visible stock cell bound below, which uses the same formatting of
        ' ITN_QOH. A change to one should be made to both.
        target.Value = Convert.ToString(FormatNumber(CDbl(container.DataItem("ITN_QOH")), NoDecimal, TriState.UseDefault, TriState.UseDefault, TriState.False), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control28() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidPQoh"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control28
        Return ctrl
    End Function

    Public Sub __DataBinding__control28(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        ' Mirrors the second visible cell below. A DBNull PQOH throws here, as with the other CDbl
        ' fields.
        target.Value = Convert.ToString(FormatNumber(CDbl(container.DataItem("PQOH")), NoDecimal, TriState.UseDefault, TriState.UseDefault, TriState.False), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control29() As DataBoundLiteralControl
        ' The output is static 0, bound 0, static 1, bound 1, static 2. The first static string
        ' closes the cell holding the hidden fields above, so those fields must stay before this
        ' control.
        Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(3, 2)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 4%; text-align: right;"">" & vbCrLf & "                                        ")
        ctrl.SetStaticString(1, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 4%; text-align: right; padding-right: 5px;"">" & vbCrLf & "                                        ")
        ctrl.SetStaticString(2, vbCrLf & "                                    </td>" & vbCrLf & "                                    ")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control29
        Return ctrl
    End Function

    Public Sub __DataBind__control29(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        ' Index 0 fills the first right-aligned cell with stock on hand, and index 1 fills the
        ' padded cell with PQOH. Swapping the indexes swaps the columns.
        target.SetDataBoundString(0, Convert.ToString(FormatNumber(CDbl(container.DataItem("ITN_QOH")), NoDecimal, TriState.UseDefault, TriState.UseDefault, TriState.False), System.Globalization.CultureInfo.CurrentCulture))
        target.SetDataBoundString(1, Convert.ToString(FormatNumber(CDbl(container.DataItem("PQOH")), NoDecimal, TriState.UseDefault, TriState.UseDefault, TriState.False), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Ticking the box runs the page's EnableAlternativeItem script on the row.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control31() As HtmlInputCheckBox
        Dim ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "clsentrkey")
        ctrl.ID = "chkAlternativeItem"
        CType(ctrl, IAttributeAccessor).SetAttribute("onclick", "EnableAlternativeItem(this);")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "vertical-align: inherit;" & vbCrLf & "                                            padding: 8px 8px 5px 5px;")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control31
        Return ctrl
    End Function

    Public Sub __DataBinding__control31(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputCheckBox = CType(sender, HtmlInputCheckBox)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        ' Renders the text "True" or "False". It is true when the item has stock on hand or
        ' already has an issue item code.
        CType(target, IAttributeAccessor).SetAttribute("disabledRR", Convert.ToString(container.DataItem("ITN_QOH") > 0 OrElse container.DataItem("SMC_ISSITCODE") <> "", System.Globalization.CultureInfo.CurrentCulture))
        ' Pre-ticked exactly when SMC_ISSITCODE is non-empty, the same value bound into
        ' hidaltitcode below.
        target.Checked = container.DataItem("SMC_ISSITCODE") <> ""
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control32() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtAlternativeItem"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "txtaltItem")
        ' Starts disabled, and browsers do not post disabled inputs. Its text is therefore not
        ' submitted while it stays disabled.
        ctrl.Disabled = True
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 65%;")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control32
        Return ctrl
    End Function

    Public Sub __DataBinding__control32(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputText = CType(sender, HtmlInputText)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("ALTITEM"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control33() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidaltqoh"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control33
        Return ctrl
    End Function

    ''' <summary>
    ''' Like the other CDbl conversions, this throws if the row has no ALTITEMQOH value.
    ''' </summary>
    Public Sub __DataBinding__control33(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(FormatNumber(CDbl(container.DataItem("ALTITEMQOH")), NoDecimal, TriState.UseDefault, TriState.UseDefault, TriState.False), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control34() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ' Inside a repeater the rendered id gets a per-row prefix. The class stays the same on
        ' every row, so it is the stable handle across rows.
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "hidaltitcode")
        ctrl.ID = "hidaltitcode"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control34
        Return ctrl
    End Function

    Public Sub __DataBinding__control34(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("SMC_ISSITCODE"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' No binding is attached to this field or to the two that follow. The row data never sets
    ''' their values, so they start empty on each bind.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control35() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidaltpackqty"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control36() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidaltstripqty"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control37() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidaltbatchrqd"
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the alternative-item cell. Children are added in render order: checkbox, text box,
    ''' then the five hidden fields, each separated by whitespace.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control30() As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "ClsDescr")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 8%;")
        ctrl.ID = "tdalternative"
        Dim alternativeCheck As HtmlInputCheckBox
        Dim alternativeText As HtmlInputText
        Dim altQohHidden, altItCodeHidden, altPackQtyHidden, altStripQtyHidden, altBatchRqdHidden As HtmlInputHidden
        Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        alternativeCheck = __BuildControl__control31()
        parser.AddParsedSubObject(alternativeCheck)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        alternativeText = __BuildControl__control32()
        parser.AddParsedSubObject(alternativeText)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        altQohHidden = __BuildControl__control33()
        parser.AddParsedSubObject(altQohHidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        altItCodeHidden = __BuildControl__control34()
        parser.AddParsedSubObject(altItCodeHidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        altPackQtyHidden = __BuildControl__control35()
        parser.AddParsedSubObject(altPackQtyHidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        altStripQtyHidden = __BuildControl__control36()
        parser.AddParsedSubObject(altStripQtyHidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        altBatchRqdHidden = __BuildControl__control37()
        parser.AddParsedSubObject(altBatchRqdHidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control38() As DataBoundLiteralControl
        ' Output is static 0, then bound 0, then static 1. The cell it opens is left unclosed, so
        ' the hidden unit field that follows renders inside it. The next literal closes that cell.
        Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                                    <td style=""width: 4%; text-align: left;"">" & vbCrLf & "                                        ")
        ctrl.SetStaticString(1, vbCrLf & "                                        ")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control38
        Return ctrl
    End Function

    Public Sub __DataBind__control38(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        ' The outer If short-circuits, so a DBNull SRC_UOMTYPE never reaches the comparisons. The
        ' inner IIf calls would evaluate every branch. The codes map B to Box, S to Pack and N to
        ' No., and any other code shows nothing.
        target.SetDataBoundString(0, Convert.ToString(If(IsDBNull(container.DataItem("SRC_UOMTYPE")), "", IIf(container.DataItem("SRC_UOMTYPE") = "B", "Box", IIf(container.DataItem("SRC_UOMTYPE") = "S", "Pack", IIf(container.DataItem("SRC_UOMTYPE") = "N", "No.", "")))), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control39() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnMedUnit"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control39
        Return ctrl
    End Function

    Public Sub __DataBinding__control39(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        ' Holds the raw unit code, such as B, S or N, rather than the label shown in the cell.
        ' DBNull becomes an empty string.
        target.Value = Convert.ToString(container.DataItem("SRC_UOMTYPE"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control40() As DataBoundLiteralControl
        Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
        ctrl.TemplateControl = Me
        ' Closes the unit cell opened above and opens the right-aligned cell for the unit
        ' quantity.
        ctrl.SetStaticString(0, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 4%; text-align: right;"">" & vbCrLf & "                                        ")
        ctrl.SetStaticString(1, vbCrLf & "                                        ")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control40
        Return ctrl
    End Function

    Public Sub __DataBind__control40(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        ' The visible unit quantity. A DBNull SRN_UOMQTY throws at CDbl.
        target.SetDataBoundString(0, Convert.ToString(FormatNumber(CDbl(container.DataItem("SRN_UOMQTY")), NoDecimal, TriState.UseDefault, TriState.UseDefault, TriState.False), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control41() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnMedUnitQty"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control41
        Return ctrl
    End Function

    Public Sub __DataBinding__control41(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        ' Same value and formatting as the visible unit quantity, kept for scripts. The two must
        ' stay in step.
        target.Value = Convert.ToString(FormatNumber(CDbl(container.DataItem("SRN_UOMQTY")), NoDecimal, TriState.UseDefault, TriState.UseDefault, TriState.False), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control42() As DataBoundLiteralControl
        ' Closes the unit-quantity cell, so hdnMedUnitQty must render before this literal to stay
        ' in that cell.
        Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 6%; text-align: right;"">" & vbCrLf & "                                        ")
        ctrl.SetStaticString(1, vbCrLf & "                                        ")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control42
        Return ctrl
    End Function

End Class
End Namespace
