Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
Partial Public Class ip_ipcreditnote_aspx
    Inherits Global.IP_IPCreditNote

    ''' <summary>
    ''' Builds the total-tax box, which the caller adds to its parent. Its "displayTax" class is
    ''' shared with txtMainTotTax and with the tax cell of each repeater row, so a single class
    ''' selector reaches all of them.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControltxtTotTax() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        ' The field is assigned before any attribute is set, so page code holding txtTotTax sees
        ' the same object that gets rendered. Each call to this builder replaces the field with a
        ' new control.
        txtTotTax = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtTotTax"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", " Total Tax")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-align: right; width: 90%;")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", " displayTax Dtxt")
        ctrl.Value = "0"
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        ' With readonly set and key presses cancelled, the user cannot edit the box, but readonly
        ' inputs are still posted with the form. It shows its "0" default until script or server
        ' code writes a value.
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return ctrl
    End Function

    ''' <summary>
    ''' Non-insured amount box, built like txtTotTax: read-only and starting at "0". It has the
    ''' plain " Dtxt" class and no tax class.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControltxtnoninsured() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtnoninsured = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtnoninsured"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Non-Insured")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-align: right; width: 90%;")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", " Dtxt")
        ctrl.Value = "0"
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return ctrl
    End Function

    ''' <summary>
    ''' Co-payment box, built the same way and stored in txtcopaymnt before its attributes are
    ''' applied.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControltxtcopaymnt() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtcopaymnt = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtcopaymnt"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Co-Payment")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-align: right; width: 90%;")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", " Dtxt")
        ctrl.Value = "0"
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return ctrl
    End Function

    ''' <summary>
    ''' Patient-payable box, built with the same read-only, zero-initialised pattern as the other
    ''' summary boxes.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControltxtpatpay() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtpatpay = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtpatpay"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Patient Payable ")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-align: right; width: 90%;")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", " Dtxt")
        ctrl.Value = "0"
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return ctrl
    End Function

    ''' <summary>
    ''' Credit amount box, built with the same pattern and stored in txtcramnt.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControltxtcramnt() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtcramnt = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtcramnt"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Credit Amount")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-align: right; width: 90%;")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", " Dtxt")
        ctrl.Value = "0"
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return ctrl
    End Function

    ''' <summary>
    ''' Cash box that appears only inside divTopup, which attaches it by calling this builder.
    ''' Calling the builder anywhere else would point txtTopupamt at a new element that is not the
    ''' one rendered in the div.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControltxtTopupamt() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtTopupamt = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtTopupamt"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Cash")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-align: right; width: 90%;")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", " Dtxt")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        ctrl.Value = "0"
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return ctrl
    End Function

    ''' <summary>
    ''' Card box for divTopup, attached by the same builder. Its placeholder "Card " matches
    ''' txtcard's, so only the IDs tell the two card boxes apart.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControltxtTopupCredit() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtTopupCredit = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtTopupCredit"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Card ")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-align: right; width: 90%")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", " Dtxt")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        ctrl.Value = "0"
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds divTopup and its children. AddParsedSubObject appends children, so they render in
    ''' call order: static markup from the page resource, the cash box, more resource markup, the
    ''' card box, then a literal that closes the cell, row and table the resource markup opened.
    ''' Reordering these calls would place the inputs in the wrong cells or unbalance the table.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControldivTopup() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        divTopup = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "smallbox  LGBorder")
        CType(ctrl, IAttributeAccessor).SetAttribute("align", "center")
        ctrl.ID = "divTopup"
        ' With Visible set to False, neither the div nor its two inputs are rendered until server
        ' code sets it to True. While hidden, the browser has no such fields to post, so server
        ' reads of them see only their "0" default.
        ctrl.Visible = False
        Dim topupAmount As HtmlInputText
        Dim topupCredit As HtmlInputText
        Dim parser As IParserAccessor = ctrl
        ' The two numbers are the offset and length of a block of static HTML in the page's string
        ' resource, and True marks that block as ASCII-only. The markup around the inputs lives in
        ' that resource, not in this method.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(247874, 546, True))
        topupAmount = __BuildControltxtTopupamt()
        parser.AddParsedSubObject(topupAmount)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(248420, 433, True))
        topupCredit = __BuildControltxtTopupCredit()
        parser.AddParsedSubObject(topupCredit)
        ' These hard-coded closing tags must stay balanced with the opening tags that come from
        ' the two resource blocks above.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                </td>" & vbCrLf & "                                            </tr>" & vbCrLf & "                                        </table>" & vbCrLf & "                                    "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Cash refund box, built the same way. It shares the "Cash" placeholder with txtTopupamt, so
    ''' use the IDs to tell the two apart.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControltxtcash() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtcash = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtcash"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Cash")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-align: right; width: 90%;")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", " Dtxt")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        ctrl.Value = "0"
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return ctrl
    End Function

    ''' <summary>
    ''' Cheque refund box, built with the same read-only, zero-initialised pattern.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControltxtchq() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtchq = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtchq"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Cheque")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-align: right; width: 90%;")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", " Dtxt")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        ctrl.Value = "0"
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return ctrl
    End Function

    ''' <summary>
    ''' Card refund box, built the same way. It shares the "Card " placeholder with txtTopupCredit.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControltxtcard() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtcard = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtcard"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Card ")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-align: right; width: 90%")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", " Dtxt")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        ctrl.Value = "0"
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return ctrl
    End Function

    ''' <summary>
    ''' Header template for rptcrdetails. It emits one static resource block, which must open the
    ''' table that the footer template later closes with "&lt;/table&gt;".
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control11(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(248853, 1924, True))
    End Sub

    ''' <summary>
    ''' Builds one repeater row as a single DataBoundLiteralControl with 15 static strings and 14
    ''' data-bound slots. Rendering interleaves them as static 0, bound 0, static 1, bound 1 … bound
    ''' 13, static 14, so bound slot i always lands just after static string i. For example, slot 0
    ''' (Slno) falls inside the crdetailstblSLNO label that static 0 opens and static 1 closes.
    ''' Adding a column means raising both counts and inserting matching strings.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control13() As DataBoundLiteralControl
        Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(15, 14)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                                                <body>" & vbCrLf & "                                                    <tr>" & vbCrLf & "                                                        <td style=""width: 5%;"">" & vbCrLf & "                                                            <label id=""crdetailstblSLNO"">" & vbCrLf & "                                                                ")
        ctrl.SetStaticString(1, "</label>" & vbCrLf & "                                                        </td>" & vbCrLf & "                                                        <td style=""width: 20%; white-space: normal;"">" & vbCrLf & "                                                            <label id=""crdetailstCATG"">" & vbCrLf & "                                                                ")
        ctrl.SetStaticString(2, "</label>" & vbCrLf & "                                                        </td>" & vbCrLf & "                                                        <td style=""width: 20%; text-align: right;"">" & vbCrLf & "                                                            <label id=""crdetailsGRAMT"" class=""Dlbl decimalPoint"">" & vbCrLf & "                                                                ")
        ctrl.SetStaticString(3, "</label>" & vbCrLf & "                                                        </td>" & vbCrLf & "                                                        <td style=""width: 20%; text-align: right;"">" & vbCrLf & "                                                            <label id=""crdetailsDSNT"" class=""Dlbl decimalPoint"">" & vbCrLf & "                                                                ")
        ctrl.SetStaticString(4, "</label>" & vbCrLf & "                                                        </td>" & vbCrLf & "                                                        <td style=""width: 20%; text-align: right;"">" & vbCrLf & "                                                            <label id=""crdetailsNETAMT"" class=""Dlbl decimalPoint"">" & vbCrLf & "                                                                ")
        ' Static 5 opens the tax cell with class displayTax. Slots 5 through 13 all land in this
        ' one cell, and only the first label, crdetailsTotTax, is visible.
        ctrl.SetStaticString(5, "</label>" & vbCrLf & "                                                        </td>" & vbCrLf & "                                                        <td style=""width: 15%; text-align: right;"" class=""displayTax"">" & vbCrLf & "                                                            <label id=""crdetailsTotTax"" class=""Dlbl"">" & vbCrLf & "                                                                ")
        ' From here on every label is styled display:none. The CR and CH tax splits and the CGST
        ' and SGST figures are present in the page markup but not shown.
        ctrl.SetStaticString(6, "</label>" & vbCrLf & "                                                            <label id=""crdetailsTotTaxCR"" style=""display: none"" class=""Dlbl"">" & vbCrLf & "                                                                ")
        ctrl.SetStaticString(7, "</label>" & vbCrLf & "                                                            <label id=""crdetailsTotTaxCH"" style=""display: none"" class=""Dlbl"">" & vbCrLf & "                                                                ")
        ctrl.SetStaticString(8, "</label>" & vbCrLf & "                                                            <label id=""crdetailsCgst"" style=""display: none"" class=""Dlbl"">" & vbCrLf & "                                                                ")
        ctrl.SetStaticString(9, "</label>" & vbCrLf & "                                                            <label id=""crdetailsCgstCH"" style=""display: none"" class=""Dlbl"">" & vbCrLf & "                                                                ")
        ctrl.SetStaticString(10, "</label>" & vbCrLf & "                                                            <label id=""crdetailsCgstCR"" style=""display: none"" class=""Dlbl"">" & vbCrLf & "                                                                ")
        ctrl.SetStaticString(11, "</label>" & vbCrLf & "                                                            <label id=""crdetailsSgst"" style=""display: none"" class=""Dlbl"">" & vbCrLf & "                                                                ")
        ctrl.SetStaticString(12, "</label>" & vbCrLf & "                                                            <label id=""crdetailsSgstCH"" style=""display: none"" class=""Dlbl"">" & vbCrLf & "                                                                ")
        ctrl.SetStaticString(13, "</label>" & vbCrLf & "                                                            <label id=""crdetailsSgstCR"" style=""display: none"" class=""Dlbl"">" & vbCrLf & "                                                                ")
        ' Static 14 closes the last label, the cell and the row. It is the only string after the
        ' final slot, which is why there is one more static string than there are bound slots.
        ctrl.SetStaticString(14, "</label>" & vbCrLf & "                                                        </td>" & vbCrLf & "                                                    </tr>" & vbCrLf & "                                                </body>" & vbCrLf & "                                            ")
        ' The slots are filled only when DataBinding fires, that is, when the repeater is
        ' data-bound. Until then they render empty.
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control13
        Return ctrl
    End Function

    ''' <summary>
    ''' Runs once for each row during binding. DataItem is typed Object, so DataItem("Slno") is a
    ''' late-bound default-property call. It works for records with a string-keyed indexer such as
    ''' DataRowView, and the source must supply all 14 column names used here.
    ''' </summary>
    Public Sub __DataBind__control13(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As RepeaterItem
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        ' The cast assumes this literal sits inside a Repeater item. Placed in any other binding
        ' container, the CType throws InvalidCastException.
        container = CType(target.BindingContainer, RepeaterItem)
        ' Slot numbers here must match the static-string layout, because slot n is written between
        ' static n and static n+1. Convert.ToString returns an empty string for Nothing and for
        ' DBNull, so a missing value renders as an empty label.
        target.SetDataBoundString(0, System.Convert.ToString(container.DataItem("Slno"), System.Globalization.CultureInfo.CurrentCulture))
        target.SetDataBoundString(1, System.Convert.ToString(container.DataItem("Category"), System.Globalization.CultureInfo.CurrentCulture))
        ' Amounts are formatted with the server's current culture, not the browser's. For example,
        ' 1234.5 becomes "1234.5" under en-US but "1234,5" under a culture that uses a comma as
        ' its decimal separator, which matters to any script that parses these labels.
        target.SetDataBoundString(2, System.Convert.ToString(container.DataItem("Grossamnt"), System.Globalization.CultureInfo.CurrentCulture))
        target.SetDataBoundString(3, System.Convert.ToString(container.DataItem("discount"), System.Globalization.CultureInfo.CurrentCulture))
        target.SetDataBoundString(4, System.Convert.ToString(container.DataItem("netamnt"), System.Globalization.CultureInfo.CurrentCulture))
        target.SetDataBoundString(5, System.Convert.ToString(container.DataItem("tottax"), System.Globalization.CultureInfo.CurrentCulture))
        ' Slots 6 and 7 feed the hidden CR and CH total-tax labels. Slots 8 to 13 feed CGST, CGST
        ' CH, CGST CR, SGST, SGST CH and SGST CR in that order, matching the label IDs in the
        ' static strings.
        target.SetDataBoundString(6, System.Convert.ToString(container.DataItem("tottaxcr"), System.Globalization.CultureInfo.CurrentCulture))
        target.SetDataBoundString(7, System.Convert.ToString(container.DataItem("tottaxch"), System.Globalization.CultureInfo.CurrentCulture))
        target.SetDataBoundString(8, System.Convert.ToString(container.DataItem("cgst"), System.Globalization.CultureInfo.CurrentCulture))
        target.SetDataBoundString(9, System.Convert.ToString(container.DataItem("cgstch"), System.Globalization.CultureInfo.CurrentCulture))
        target.SetDataBoundString(10, System.Convert.ToString(container.DataItem("cgstcr"), System.Globalization.CultureInfo.CurrentCulture))
        target.SetDataBoundString(11, System.Convert.ToString(container.DataItem("sgst"), System.Globalization.CultureInfo.CurrentCulture))
        target.SetDataBoundString(12, System.Convert.ToString(container.DataItem("sgstch"), System.Globalization.CultureInfo.CurrentCulture))
        target.SetDataBoundString(13, System.Convert.ToString(container.DataItem("sgstcr"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Item template builder, called by the repeater once per data row. Each row gets its own
    ''' DataBoundLiteralControl, and that control's DataBinding handler fills it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control12(ByVal __ctrl As Control)
        Dim literal As DataBoundLiteralControl = __BuildControl__control13()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(literal)
    End Sub

    ''' <summary>
    ''' Footer template, which only closes the table opened by the header's resource block.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control14(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                </table>" & vbCrLf & "                                            "))
    End Sub

    ''' <summary>
    ''' Builds rptcrdetails. Each template wraps a builder method in a CompiledTemplateBuilder,
    ''' which calls that method when the repeater instantiates the template: the header once, the
    ''' item once per data row and the footer once. On a first request the repeater emits nothing
    ''' until server code binds a data source.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlrptcrdetails() As Repeater
        Dim ctrl As Repeater = New Repeater()
        rptcrdetails = ctrl
        ctrl.TemplateControl = Me
        ctrl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control11))
        ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control12))
        ctrl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control14))
        ctrl.ID = "rptcrdetails"
        Return ctrl
    End Function

    ''' <summary>
    ''' Grand gross total box. Like the other grand totals it is read-only, starts at "0" and is
    ''' narrower (width 15%) than the refund boxes.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlMainTOTGROSS() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        MainTOTGROSS = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "MainTOTGROSS"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "")
        ctrl.Value = "0"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", " Dtxt")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 15%; text-align: right")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return ctrl
    End Function

    ''' <summary>
    ''' Grand discount total box, built with the same pattern.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlMainTOTDSC() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        MainTOTDSC = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "MainTOTDSC"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "")
        ctrl.Value = "0"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", " Dtxt")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 15%; text-align: right")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return ctrl
    End Function

    ''' <summary>
    ''' Grand net amount total box, built with the same pattern.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlMainTOTNETAMNT() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        MainTOTNETAMNT = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "MainTOTNETAMNT"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "")
        ctrl.Value = "0"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", " Dtxt")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 15%; text-align: right")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return ctrl
    End Function

    ''' <summary>
    ''' Grand tax total box. Its extra displayTax class groups it with txtTotTax and the tax cell of
    ''' each repeater row.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControltxtMainTotTax() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtMainTotTax = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtMainTotTax"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "")
        ctrl.Value = "0"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", " Dtxt displayTax")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 15%; text-align: right")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return ctrl
    End Function
End Class
End Namespace
