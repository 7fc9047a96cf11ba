Option Explicit On

Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
Partial Public Class pharmacystore_storeissuenew_aspx
    Inherits Global.PharmacyStore_StoreIssueNew

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control116() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("style", "width: 4%; padding-top: 8px; padding-left: 4px; white-space: nowrap;")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Dim imageButton1 As ImageButton = __BuildControl__control117()
        parser.AddParsedSubObject(imageButton1)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Dim imageButton2 As ImageButton = __BuildControl__control118()
        parser.AddParsedSubObject(imageButton2)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Dim hidden1 As HtmlInputHidden = __BuildControl__control119()
        parser.AddParsedSubObject(hidden1)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Dim hidden2 As HtmlInputHidden = __BuildControl__control120()
        parser.AddParsedSubObject(hidden2)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Dim hidden3 As HtmlInputHidden = __BuildControl__control121()
        parser.AddParsedSubObject(hidden3)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Dim hidden4 As HtmlInputHidden = __BuildControl__control122()
        parser.AddParsedSubObject(hidden4)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Dim hidden5 As HtmlInputHidden = __BuildControl__control123()
        parser.AddParsedSubObject(hidden5)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Dim hidden6 As HtmlInputHidden = __BuildControl__control124()
        parser.AddParsedSubObject(hidden6)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Dim hidden7 As HtmlInputHidden = __BuildControl__control125()
        parser.AddParsedSubObject(hidden7)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Dim hidden8 As HtmlInputHidden = __BuildControl__control126()
        parser.AddParsedSubObject(hidden8)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Dim hidden9 As HtmlInputHidden = __BuildControl__control127()
        parser.AddParsedSubObject(hidden9)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Dim hidden10 As HtmlInputHidden = __BuildControl__control128()
        parser.AddParsedSubObject(hidden10)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Dim hidden11 As HtmlInputHidden = __BuildControl__control129()
        parser.AddParsedSubObject(hidden11)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Dim hidden12 As HtmlInputHidden = __BuildControl__control130()
        parser.AddParsedSubObject(hidden12)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Dim hidden13 As HtmlInputHidden = __BuildControl__control131()
        parser.AddParsedSubObject(hidden13)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Dim hidden14 As HtmlInputHidden = __BuildControl__control132()
        parser.AddParsedSubObject(hidden14)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Dim hidden15 As HtmlInputHidden = __BuildControl__control133()
        parser.AddParsedSubObject(hidden15)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Dim hidden16 As HtmlInputHidden = __BuildControl__control134()
        parser.AddParsedSubObject(hidden16)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Dim hidden17 As HtmlInputHidden = __BuildControl__control135()
        parser.AddParsedSubObject(hidden17)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Dim hidden18 As HtmlInputHidden = __BuildControl__control136()
        parser.AddParsedSubObject(hidden18)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Dim hidden19 As HtmlInputHidden = __BuildControl__control137()
        parser.AddParsedSubObject(hidden19)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Dim hidden20 As HtmlInputHidden = __BuildControl__control138()
        parser.AddParsedSubObject(hidden20)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        Return cell
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control88(ByVal cells As HtmlTableCellCollection)
        Dim cell1 As HtmlTableCell = __BuildControl__control89()
        cells.Add(cell1)
        Dim cell2 As HtmlTableCell = __BuildControl__control90()
        cells.Add(cell2)
        Dim cell3 As HtmlTableCell = __BuildControl__control91()
        cells.Add(cell3)
        Dim cell4 As HtmlTableCell = __BuildControl__control94()
        cells.Add(cell4)
        Dim cell5 As HtmlTableCell = __BuildControl__control97()
        cells.Add(cell5)
        Dim cell6 As HtmlTableCell = __BuildControl__control99()
        cells.Add(cell6)
        Dim cell7 As HtmlTableCell = __BuildControl__control102()
        cells.Add(cell7)
        Dim cell8 As HtmlTableCell = __BuildControl__control104()
        cells.Add(cell8)
        Dim cell9 As HtmlTableCell = __BuildControl__control106()
        cells.Add(cell9)
        Dim cell10 As HtmlTableCell = __BuildControl__control108()
        cells.Add(cell10)
        Dim cell11 As HtmlTableCell = __BuildControl__control110()
        cells.Add(cell11)
        Dim cell12 As HtmlTableCell = __BuildControl__control112()
        cells.Add(cell12)
        Dim cell13 As HtmlTableCell = __BuildControl__control114()
        cells.Add(cell13)
        Dim cell14 As HtmlTableCell = __BuildControl__control116()
        cells.Add(cell14)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control87() As HtmlTableRow
        Dim row As New HtmlTableRow()
        row.TemplateControl = Me
        row.BgColor = "#f0efef"
        row.ID = "lstrow"
        __BuildControl__control88(row.Cells)
        Return row
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control86(ByVal container As Control)
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        Dim row As HtmlTableRow = __BuildControl__control87()
        parser.AddParsedSubObject(row)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </table>" & vbCrLf & "                            "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRptItemDetails() As Repeater
        Dim repeater As New Repeater()
        RptItemDetails = repeater
        repeater.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control14))
        repeater.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control17))
        repeater.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control86))
        repeater.ID = "RptItemDetails"
        repeater.Visible = True
        Return repeater
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control139(ByVal container As Control)
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(92337, 2528, True))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control141() As DataBoundLiteralControl
        Dim literal As New DataBoundLiteralControl(5, 4)
        literal.TemplateControl = Me
        literal.SetStaticString(0, vbCrLf & "                                <tr bgcolor=""#f4f4f4"">" & vbCrLf & "                                    <td class=""ClsDescr"" style=""width: 2%;"">" & vbCrLf & "                                        ")
        literal.SetStaticString(1, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td class=""ClsDescr"" style=""width: 20%; white-space: initial;"">" & vbCrLf & "                                        ")
        literal.SetStaticString(2, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td class=""ClsDescr"" style=""width: 15%; white-space: initial;"">" & vbCrLf & "                                        ")
        literal.SetStaticString(3, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td class=""ClsDescr"" style=""width: 8%;"">" & vbCrLf & "                                        ")
        literal.SetStaticString(4, vbCrLf & "                                        ")
        AddHandler literal.DataBinding, AddressOf __DataBind__control141
        Return literal
    End Function

    Public Sub __DataBind__control141(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.SetDataBoundString(0, Convert.ToString(Container.ItemIndex + 1, CultureInfo.CurrentCulture))
        target.SetDataBoundString(1, Convert.ToString(Container.DataItem("REQITEM"), CultureInfo.CurrentCulture))
        target.SetDataBoundString(2, Convert.ToString(If(Not (If(Not IsDBNull(Container.DataItem("REQITCODE")), Container.DataItem("REQITCODE"), "") = If(Not IsDBNull(Container.DataItem("ISSITCODE")), Container.DataItem("ISSITCODE"), "")), Container.DataItem("ISSITEM"), ""), CultureInfo.CurrentCulture))
        target.SetDataBoundString(3, Convert.ToString(Container.DataItem("ITC_BATCHNO"), CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control142() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidden.TemplateControl = Me
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidBatchNo"
        AddHandler hidden.DataBinding, AddressOf __DataBinding__control142
        Return hidden
    End Function

    Public Sub __DataBinding__control142(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(Container.DataItem("ITC_BATCHNO"), CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control143() As DataBoundLiteralControl
        Dim literal As New DataBoundLiteralControl(2, 1)
        literal.TemplateControl = Me
        literal.SetStaticString(0, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 8%;"">" & vbCrLf & "                                        ")
        literal.SetStaticString(1, vbCrLf & "                                        ")
        AddHandler literal.DataBinding, AddressOf __DataBind__control143
        Return literal
    End Function

    Public Sub __DataBind__control143(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.SetDataBoundString(0, Convert.ToString(If(Not IsDBNull(Container.DataItem("ITD_EXPDATE")), (New GenFunction()).GetDateString(CDate(Container.DataItem("ITD_EXPDATE")), "dd/MM/yyyy"), ""), CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control144() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidden.TemplateControl = Me
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidExpDate"
        AddHandler hidden.DataBinding, AddressOf __DataBinding__control144
        Return hidden
    End Function

    Public Sub __DataBinding__control144(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(If(Not IsDBNull(Container.DataItem("ITD_EXPDATE")), (New GenFunction()).GetDateString(CDate(Container.DataItem("ITD_EXPDATE")), "dd/MM/yyyy"), ""), CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control145() As DataBoundLiteralControl
        Dim literal As New DataBoundLiteralControl(6, 5)
        literal.TemplateControl = Me
        literal.SetStaticString(0, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 8%; text-align: right;"">" & vbCrLf & "                                        ")
        literal.SetStaticString(1, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 8%; padding-left: 5px;"">" & vbCrLf & "                                        ")
        literal.SetStaticString(2, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 8%; text-align: right; padding-right: 5px;"">" & vbCrLf & "                                        ")
        literal.SetStaticString(3, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 13%; text-align: right; padding-right: 5px;"">" & vbCrLf & "                                        ")
        literal.SetStaticString(4, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 8%; text-align: right;"">" & vbCrLf & "                                        ")
        literal.SetStaticString(5, vbCrLf & "                                        ")
        AddHandler literal.DataBinding, AddressOf __DataBind__control145
        Return literal
    End Function

    Public Sub __DataBind__control145(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.SetDataBoundString(0, Convert.ToString(FormatNumber(CDbl(If(IsDBNull(Container.DataItem("Qoh")), 0, Container.DataItem("Qoh"))), NoDecimal, TriState.UseDefault, TriState.UseDefault, TriState.False), CultureInfo.CurrentCulture))
        target.SetDataBoundString(1, Convert.ToString(If(IsDBNull(Container.DataItem("SIC_UOMTYPE")), "", If(Container.DataItem("SIC_UOMTYPE") = "B", "Box", If(Container.DataItem("SIC_UOMTYPE") = "S", "Pack", If(Container.DataItem("SIC_UOMTYPE") = "N", "No.", "")))), CultureInfo.CurrentCulture))
        target.SetDataBoundString(2, Convert.ToString(FormatNumber(CDbl(Container.DataItem("SIN_UOMQTY")), NoDecimal, TriState.UseDefault, TriState.UseDefault, TriState.False), CultureInfo.CurrentCulture))
        target.SetDataBoundString(3, Convert.ToString(FormatNumber(CDbl(Container.DataItem("SIN_QTY")), NoDecimal, TriState.UseDefault, TriState.UseDefault, TriState.False), CultureInfo.CurrentCulture))
        target.SetDataBoundString(4, Convert.ToString(If(Not IsDBNull(Container.DataItem("ITN_MRP")), FormatNumber(CDbl(Container.DataItem("ITN_MRP")), InveDecimal, TriState.UseDefault, TriState.UseDefault, TriState.False), ""), CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control146() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidden.TemplateControl = Me
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidMrpRate"
        AddHandler hidden.DataBinding, AddressOf __DataBinding__control146
        Return hidden
    End Function

    Public Sub __DataBinding__control146(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(If(Not IsDBNull(Container.DataItem("ITN_MRP")), Container.DataItem("ITN_MRP"), ""), CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control147() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidden.TemplateControl = Me
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidPurRate"
        AddHandler hidden.DataBinding, AddressOf __DataBinding__control147
        Return hidden
    End Function

    Public Sub __DataBinding__control147(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(If(Not IsDBNull(Container.DataItem("ITN_PRATE")), Container.DataItem("ITN_PRATE"), ""), CultureInfo.CurrentCulture)
    End Sub
End Class
End Namespace
