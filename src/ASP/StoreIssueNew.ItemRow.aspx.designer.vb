Option Explicit On

Imports System


Namespace ASP
Partial Public Class pharmacystore_storeissuenew_aspx
    Inherits Global.PharmacyStore_StoreIssueNew

    Public Sub __DataBinding__control75(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim dataBindingExpressionBuilderTarget As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        dataBindingExpressionBuilderTarget = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(dataBindingExpressionBuilderTarget.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        dataBindingExpressionBuilderTarget.Value = System.Convert.ToString(Container.DataItem("PDN_BARCODE"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control76 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control76() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.TemplateControl = Me
        __ctrl.Attributes("type") = "hidden"
        __ctrl.ID = "hidManBarCode"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control76
        Return __ctrl

    End Function

    Public Sub __DataBinding__control76(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim dataBindingExpressionBuilderTarget As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        dataBindingExpressionBuilderTarget = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(dataBindingExpressionBuilderTarget.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        dataBindingExpressionBuilderTarget.Value = System.Convert.ToString(Container.DataItem("ITC_MANUBARCODE"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control77 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control77() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.TemplateControl = Me
        __ctrl.Attributes("type") = "hidden"
        __ctrl.ID = "hidItCode"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control77
        Return __ctrl

    End Function

    Public Sub __DataBinding__control77(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim dataBindingExpressionBuilderTarget As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        dataBindingExpressionBuilderTarget = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(dataBindingExpressionBuilderTarget.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        dataBindingExpressionBuilderTarget.Value = System.Convert.ToString(Container.DataItem("IT_CODE"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control78 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control78() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.TemplateControl = Me
        __ctrl.Attributes("type") = "hidden"
        __ctrl.ID = "hiditcDesc"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control78
        Return __ctrl

    End Function

    Public Sub __DataBinding__control78(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim dataBindingExpressionBuilderTarget As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        dataBindingExpressionBuilderTarget = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(dataBindingExpressionBuilderTarget.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        dataBindingExpressionBuilderTarget.Value = System.Convert.ToString(Container.DataItem("ITC_DESC"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control79 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control79() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.TemplateControl = Me
        __ctrl.Attributes("type") = "hidden"
        __ctrl.ID = "hidrakdesc"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control79
        Return __ctrl

    End Function

    Public Sub __DataBinding__control79(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim dataBindingExpressionBuilderTarget As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        dataBindingExpressionBuilderTarget = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(dataBindingExpressionBuilderTarget.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        dataBindingExpressionBuilderTarget.Value = System.Convert.ToString(Container.DataItem("RKC_DESC"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control80 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control80() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.TemplateControl = Me
        __ctrl.Attributes("type") = "hidden"
        __ctrl.ID = "hidBatchAdded"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control80
        Return __ctrl

    End Function

    Public Sub __DataBinding__control80(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim dataBindingExpressionBuilderTarget As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        dataBindingExpressionBuilderTarget = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(dataBindingExpressionBuilderTarget.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        dataBindingExpressionBuilderTarget.Value = System.Convert.ToString(Container.DataItem("BatchAdded"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control81 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control81() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.TemplateControl = Me
        __ctrl.Attributes("type") = "hidden"
        __ctrl.ID = "hidSrNo"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control81
        Return __ctrl

    End Function

    Public Sub __DataBinding__control81(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim dataBindingExpressionBuilderTarget As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        dataBindingExpressionBuilderTarget = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(dataBindingExpressionBuilderTarget.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        dataBindingExpressionBuilderTarget.Value = System.Convert.ToString(Container.DataItem("SRC_SLNO"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control82 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control82() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.TemplateControl = Me
        __ctrl.Attributes("type") = "hidden"
        __ctrl.ID = "hiditembatchrqd"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control82
        Return __ctrl

    End Function

    Public Sub __DataBinding__control82(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim dataBindingExpressionBuilderTarget As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        dataBindingExpressionBuilderTarget = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(dataBindingExpressionBuilderTarget.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        dataBindingExpressionBuilderTarget.Value = System.Convert.ToString(Container.DataItem("MCC_BATCHRQD"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control83 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control83() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.TemplateControl = Me
        __ctrl.Attributes("type") = "hidden"
        __ctrl.ID = "hdnBelowReOrder"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control83
        Return __ctrl

    End Function

    Public Sub __DataBinding__control83(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim dataBindingExpressionBuilderTarget As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        dataBindingExpressionBuilderTarget = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(dataBindingExpressionBuilderTarget.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        dataBindingExpressionBuilderTarget.Value = System.Convert.ToString(Container.DataItem("BELOWREORDER"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control85 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control85() As System.Web.UI.WebControls.ImageButton
        Dim __ctrl As New System.Web.UI.WebControls.ImageButton
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "imgBtnDel"
        __ctrl.ImageUrl = "../Img/Clear.png"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "margin-top: 1px;" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            margin-left: 3px;")
        __ctrl.CommandName = "DeleteRow"
        __ctrl.CssClass = "NewButton"
        __ctrl.ToolTip = "Delete Item"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control85
        Return __ctrl

    End Function

    Public Sub __DataBinding__control85(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim dataBindingExpressionBuilderTarget As System.Web.UI.WebControls.ImageButton
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        dataBindingExpressionBuilderTarget = CType(sender, System.Web.UI.WebControls.ImageButton)
        Container = CType(dataBindingExpressionBuilderTarget.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        dataBindingExpressionBuilderTarget.CommandArgument = System.Convert.ToString(Container.ItemIndex + 1, System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control84 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control84() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        __ctrl.TemplateControl = Me
        __ctrl.Attributes("style") = "width: 0%;"
        __ctrl.ID = "tdbtnItDelete"
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl,System.Web.UI.IParserAccessor)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
        
        Dim __ctrl1 As System.Web.UI.WebControls.ImageButton = Me.__BuildControl__control85
        __parser.AddParsedSubObject(__ctrl1)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    "))
        
        Return __ctrl
        
    End Function

    '''<summary>
    '''__BuildControl__control17 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control17(ByVal __ctrl As System.Web.UI.Control)
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl,System.Web.UI.IParserAccessor)
        
        Dim __ctrl1 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control18
        __parser.AddParsedSubObject(__ctrl1)
        
        Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control19
        __parser.AddParsedSubObject(__ctrl2)
        
        Dim __ctrl3 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control20
        __parser.AddParsedSubObject(__ctrl3)
        
        Dim __ctrl4 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control21
        __parser.AddParsedSubObject(__ctrl4)
        
        Dim __ctrl5 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control22
        __parser.AddParsedSubObject(__ctrl5)
        
        Dim __ctrl6 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control23
        __parser.AddParsedSubObject(__ctrl6)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
        
        Dim __ctrl7 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control24
        __parser.AddParsedSubObject(__ctrl7)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
        
        Dim __ctrl8 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control25
        __parser.AddParsedSubObject(__ctrl8)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
        
        Dim __ctrl9 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control26
        __parser.AddParsedSubObject(__ctrl9)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
        
        Dim __ctrl10 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control27
        __parser.AddParsedSubObject(__ctrl10)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
        
        Dim __ctrl11 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control28
        __parser.AddParsedSubObject(__ctrl11)
        
        Dim __ctrl12 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control29
        __parser.AddParsedSubObject(__ctrl12)
        
        Dim __ctrl13 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control30
        __parser.AddParsedSubObject(__ctrl13)
        
        Dim __ctrl14 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control38
        __parser.AddParsedSubObject(__ctrl14)
        
        Dim __ctrl15 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control39
        __parser.AddParsedSubObject(__ctrl15)
        
        Dim __ctrl16 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control40
        __parser.AddParsedSubObject(__ctrl16)
        
        Dim __ctrl17 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control41
        __parser.AddParsedSubObject(__ctrl17)
        
        Dim __ctrl18 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control42
        __parser.AddParsedSubObject(__ctrl18)
        
        Dim __ctrl19 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control43
        __parser.AddParsedSubObject(__ctrl19)
        
        Dim __ctrl20 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control44
        __parser.AddParsedSubObject(__ctrl20)
        
        Dim __ctrl21 As System.Web.UI.HtmlControls.HtmlSelect = Me.__BuildControl__control45
        __parser.AddParsedSubObject(__ctrl21)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
        
        Dim __ctrl22 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control49
        __parser.AddParsedSubObject(__ctrl22)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    <td style=""width: 4%" & _ 
                "; text-align: right;"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
        
        Dim __ctrl23 As System.Web.UI.HtmlControls.HtmlInputText = Me.__BuildControl__control50
        __parser.AddParsedSubObject(__ctrl23)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
        
        Dim __ctrl24 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control51
        __parser.AddParsedSubObject(__ctrl24)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    <td style=""width: 6%" & _ 
                "; text-align: right;"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
        
        Dim __ctrl25 As System.Web.UI.HtmlControls.HtmlInputText = Me.__BuildControl__control52
        __parser.AddParsedSubObject(__ctrl25)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
        
        Dim __ctrl26 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control53
        __parser.AddParsedSubObject(__ctrl26)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    <td class=""ClsDes" & _ 
                "cr"" style=""width: 5%; padding-left: 5px;"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
        
        Dim __ctrl27 As System.Web.UI.HtmlControls.HtmlInputText = Me.__BuildControl__control54
        __parser.AddParsedSubObject(__ctrl27)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
        
        Dim __ctrl28 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control55
        __parser.AddParsedSubObject(__ctrl28)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    <td style=""width: 7%;"">" & _ 
                Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
        
        Dim __ctrl29 As System.Web.UI.HtmlControls.HtmlInputText = Me.__BuildControl__control56
        __parser.AddParsedSubObject(__ctrl29)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
        
        Dim __ctrl30 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control57
        __parser.AddParsedSubObject(__ctrl30)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    <td style=""width: 5%" & _ 
                "; text-align: right;"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
        
        Dim __ctrl31 As System.Web.UI.HtmlControls.HtmlInputText = Me.__BuildControl__control58
        __parser.AddParsedSubObject(__ctrl31)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
        
        Dim __ctrl32 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control59
        __parser.AddParsedSubObject(__ctrl32)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    <td style=""width: 8%" & _ 
                "; text-align: right; padding-right: 4px;"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
        
        Dim __ctrl33 As System.Web.UI.HtmlControls.HtmlInputText = Me.__BuildControl__control60
        __parser.AddParsedSubObject(__ctrl33)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
        
        Dim __ctrl34 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control61
        __parser.AddParsedSubObject(__ctrl34)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
        
        Dim __ctrl35 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control62
        __parser.AddParsedSubObject(__ctrl35)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    <td class=""ClsDes" & _ 
                "cr"" style=""width: 5%;"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
        
        Dim __ctrl36 As System.Web.UI.HtmlControls.HtmlInputText = Me.__BuildControl__control63
        __parser.AddParsedSubObject(__ctrl36)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
        
        Dim __ctrl37 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control64
        __parser.AddParsedSubObject(__ctrl37)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
        
        Dim __ctrl38 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control65
        __parser.AddParsedSubObject(__ctrl38)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
        
        Dim __ctrl39 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control66
        __parser.AddParsedSubObject(__ctrl39)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
        
        Dim __ctrl40 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control67
        __parser.AddParsedSubObject(__ctrl40)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
        
        Dim __ctrl41 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control68
        __parser.AddParsedSubObject(__ctrl41)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
        
        Dim __ctrl42 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control69
        __parser.AddParsedSubObject(__ctrl42)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
        
        Dim __ctrl43 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control70
        __parser.AddParsedSubObject(__ctrl43)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
        
        Dim __ctrl44 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control71
        __parser.AddParsedSubObject(__ctrl44)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
        
        Dim __ctrl45 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control72
        __parser.AddParsedSubObject(__ctrl45)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
        
        Dim __ctrl46 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control73
        __parser.AddParsedSubObject(__ctrl46)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
        
        Dim __ctrl47 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control74
        __parser.AddParsedSubObject(__ctrl47)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
        
        Dim __ctrl48 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control75
        __parser.AddParsedSubObject(__ctrl48)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
        
        Dim __ctrl49 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control76
        __parser.AddParsedSubObject(__ctrl49)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
        
        Dim __ctrl50 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control77
        __parser.AddParsedSubObject(__ctrl50)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
        
        Dim __ctrl51 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control78
        __parser.AddParsedSubObject(__ctrl51)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
        
        Dim __ctrl52 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control79
        __parser.AddParsedSubObject(__ctrl52)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
        
        Dim __ctrl53 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control80
        __parser.AddParsedSubObject(__ctrl53)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
        
        Dim __ctrl54 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control81
        __parser.AddParsedSubObject(__ctrl54)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
        
        Dim __ctrl55 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control82
        __parser.AddParsedSubObject(__ctrl55)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
        
        Dim __ctrl56 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control83
        __parser.AddParsedSubObject(__ctrl56)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    "))
        
        Dim __ctrl57 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control84
        __parser.AddParsedSubObject(__ctrl57)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                </tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            "))
        
    End Sub
    
    '''<summary>
    '''__BuildControl__control89 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control89() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        __ctrl.Attributes("style") = "width: 1%;"
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl,System.Web.UI.IParserAccessor)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    "))
        
        Return __ctrl
        
    End Function
    
    '''<summary>
    '''__BuildControl__control90 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control90() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        __ctrl.Attributes("style") = "width: 2%;"
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl,System.Web.UI.IParserAccessor)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    "))
        
        Return __ctrl
        
    End Function
    
    '''<summary>
    '''__BuildControl__control92 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control92() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlInputText
        __ctrl.Attributes("type") = "text"
        __ctrl.ID = "txtFooterItemDesc"
        __ctrl.Attributes("style") = "width: 97%;"
        __ctrl.Attributes("class") = "Mandatory"
        __ctrl.Attributes("autocomplete") = "off"
        Return __ctrl
        
    End Function
    
    '''<summary>
    '''__BuildControl__control93 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control93() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.Attributes("type") = "hidden"
        __ctrl.ID = "hidFooterItemCode"
        Return __ctrl
        
    End Function
    
    '''<summary>
    '''__BuildControl__control91 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control91() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        __ctrl.Attributes("style") = "width: 8%;"
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl,System.Web.UI.IParserAccessor)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
        
        Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlInputText = Me.__BuildControl__control92
        __parser.AddParsedSubObject(__ctrl1)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
        
        Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control93
        __parser.AddParsedSubObject(__ctrl2)
        
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    "))
        
        Return __ctrl
        
    End Function
    
    '''<summary>
    '''__BuildControl__control95 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control95() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlInputText
        __ctrl.Attributes("type") = "text"
        __ctrl.ID = "txtFooterBatchName"
        __ctrl.Attributes("style") = "width: 97%;"
        __ctrl.Attributes("class") = "Mandatory"
        __ctrl.Attributes("autocomplete") = "off"
        __ctrl.Attributes("tabindex") = "0"
        Return __ctrl
        
    End Function
    
End Class
End Namespace
