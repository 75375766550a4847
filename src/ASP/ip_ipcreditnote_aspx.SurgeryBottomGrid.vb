Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
Partial Public Class ip_ipcreditnote_aspx
    Inherits Global.IP_IPCreditNote

    ''' <summary>
    ''' Runs when DataBind reaches the RepeaterItem that holds this hidden field, and copies that
    ''' row's "cgstch" value into it. The sender is the field itself. Its BindingContainer is the
    ''' RepeaterItem the item template was built into, and DataItem is that row's source object.
    ''' DataItem is typed Object, so the ("cgstch") lookup is a late-bound default-property call
    ''' resolved at run time. A row that has no member or column of that name fails at bind time.
    ''' </summary>
    Public Sub __DataBinding__control239(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        ' CType throws InvalidCastException if this field ever sits where its binding container is
        ' not a RepeaterItem, so this handler works only inside the repeater's item template.
        container = CType(target.BindingContainer, RepeaterItem)
        ' Convert.ToString returns an empty string for Nothing or DBNull. It formats numbers with
        ' the request thread's current culture, so a decimal 1234.5 is written as "1234,5" under a
        ' culture whose decimal separator is a comma. Anything that parses this value later sees
        ' that culture's format.
        target.Value = System.Convert.ToString(container.DataItem("cgstch"), CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds one row's copy of hidProcCgstCR and is called from the item-template builder once per
    ''' RepeaterItem. Unlike the total inputs further down, no page field keeps a reference to it,
    ''' so each row's copy is reached only through its own item.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control240() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        ' Every row gets this same ID. RepeaterItem is a naming container, so the rendered id and
        ' name get a per-row prefix and the rows' fields do not collide on the page or in the
        ' posted form.
        ctrl.ID = "hidProcCgstCR"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Dlbl rptlabel")
        ' Only the wiring happens here; the handler runs later, when DataBind reaches this item.
        ' If the repeater is not rebound on a request, Value holds whatever view state and the
        ' posted form restore rather than a fresh copy of the column.
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control240
        Return ctrl
    End Function

    ''' <summary>
    ''' Copies the row's "cgstcr" value into hidProcCgstCR through the same sender-to-RepeaterItem
    ''' chain as the other per-row binders. Nothing is converted beyond culture-formatted text.
    ''' </summary>
    Public Sub __DataBinding__control240(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        container = CType(target.BindingContainer, RepeaterItem)
        target.Value = System.Convert.ToString(container.DataItem("cgstcr"), CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the per-row hidProcSgst field. Apart from its ID and handler, it is set up
    ''' identically to the CGST fields above, and its value comes from the "sgst" column via the
    ''' next handler.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control241() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.ID = "hidProcSgst"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Dlbl rptlabel")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control241
        Return ctrl
    End Function

    ''' <summary>
    ''' Writes the row's "sgst" value; an empty string results when the column holds DBNull.
    ''' </summary>
    Public Sub __DataBinding__control241(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        container = CType(target.BindingContainer, RepeaterItem)
        target.Value = System.Convert.ToString(container.DataItem("sgst"), CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the per-row hidProcSgstCH field, which the handler that follows binds to the "sgstch"
    ''' column.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control242() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.ID = "hidProcSgstCH"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Dlbl rptlabel")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control242
        Return ctrl
    End Function

    Public Sub __DataBinding__control242(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        container = CType(target.BindingContainer, RepeaterItem)
        ' As with the other binders, a missing "sgstch" member surfaces here at bind time, not
        ' when the template is built.
        target.Value = System.Convert.ToString(container.DataItem("sgstch"), CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds hidProcSgstCR, the last of the eight hidden fields that the item template appends
    ''' inside the total-tax cell after txtproctottax.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control243() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.ID = "hidProcSgstCR"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Dlbl rptlabel")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control243
        Return ctrl
    End Function

    ''' <summary>
    ''' Fills hidProcSgstCR from "sgstcr". DataBinding fires on an item's children in tree order,
    ''' and this is the last data-bound control the item template adds, so this is the last per-row
    ''' binder to run for an item.
    ''' </summary>
    Public Sub __DataBinding__control243(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        container = CType(target.BindingContainer, RepeaterItem)
        target.Value = System.Convert.ToString(container.DataItem("sgstcr"), CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Item template: called once for each RepeaterItem the repeater creates, with that item as
    ''' __ctrl, both when binding to data and when rebuilding items from view state on postback. The
    ''' order of the AddParsedSubObject calls is the row's markup order. DataBoundLiteralControls
    ''' carry the fragments that close one table cell and open the next, and each input lands in
    ''' whichever cell the literal before it opened. For example, literal222 closes the rate cell
    ''' and opens a new one, so text223 (surgerybotdiscount) renders inside it; swapping those two
    ''' calls would move the discount box into the rate cell.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control197(ByVal __ctrl As Control)
        Dim literal198 As DataBoundLiteralControl = Me.__BuildControl__control198()
        ' IParserAccessor adds children the way parsed markup does, so each control is appended to
        ' the item's Controls collection in call order.
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(literal198)
        Dim text199 As HtmlInputText = Me.__BuildControl__control199()
        parser.AddParsedSubObject(text199)
        ' These plain LiteralControls carry only a line break and indentation between inputs in
        ' the same cell and hold no data. Whitespace between inline inputs still renders as a
        ' small gap.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        Dim hidden200 As HtmlInputHidden = Me.__BuildControl__control200()
        parser.AddParsedSubObject(hidden200)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        Dim hidden201 As HtmlInputHidden = Me.__BuildControl__control201()
        parser.AddParsedSubObject(hidden201)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        Dim hidden202 As HtmlInputHidden = Me.__BuildControl__control202()
        parser.AddParsedSubObject(hidden202)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        Dim hidden203 As HtmlInputHidden = Me.__BuildControl__control203()
        parser.AddParsedSubObject(hidden203)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        Dim hidden204 As HtmlInputHidden = Me.__BuildControl__control204()
        parser.AddParsedSubObject(hidden204)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        Dim image205 As HtmlImage = Me.__BuildControl__control205()
        parser.AddParsedSubObject(image205)
        Dim literal206 As DataBoundLiteralControl = Me.__BuildControl__control206()
        parser.AddParsedSubObject(literal206)
        Dim text207 As HtmlInputText = Me.__BuildControl__control207()
        parser.AddParsedSubObject(text207)
        Dim literal208 As DataBoundLiteralControl = Me.__BuildControl__control208()
        parser.AddParsedSubObject(literal208)
        Dim text209 As HtmlInputText = Me.__BuildControl__control209()
        parser.AddParsedSubObject(text209)
        Dim literal210 As DataBoundLiteralControl = Me.__BuildControl__control210()
        parser.AddParsedSubObject(literal210)
        Dim text211 As HtmlInputText = Me.__BuildControl__control211()
        parser.AddParsedSubObject(text211)
        Dim literal212 As DataBoundLiteralControl = Me.__BuildControl__control212()
        parser.AddParsedSubObject(literal212)
        Dim text213 As HtmlInputText = Me.__BuildControl__control213()
        parser.AddParsedSubObject(text213)
        Dim literal214 As DataBoundLiteralControl = Me.__BuildControl__control214()
        parser.AddParsedSubObject(literal214)
        Dim text215 As HtmlInputText = Me.__BuildControl__control215()
        parser.AddParsedSubObject(text215)
        Dim literal216 As DataBoundLiteralControl = Me.__BuildControl__control216()
        parser.AddParsedSubObject(literal216)
        Dim text217 As HtmlInputText = Me.__BuildControl__control217()
        parser.AddParsedSubObject(text217)
        Dim literal218 As DataBoundLiteralControl = Me.__BuildControl__control218()
        parser.AddParsedSubObject(literal218)
        Dim text219 As HtmlInputText = Me.__BuildControl__control219()
        parser.AddParsedSubObject(text219)
        ' From literal220 to text227 the calls alternate literal and input, giving the rate,
        ' discount, net-amount and copay cells. Each of these literals writes the row's "display"
        ' value into its cell's style.
        Dim literal220 As DataBoundLiteralControl = Me.__BuildControl__control220()
        parser.AddParsedSubObject(literal220)
        Dim text221 As HtmlInputText = Me.__BuildControl__control221()
        parser.AddParsedSubObject(text221)
        Dim literal222 As DataBoundLiteralControl = Me.__BuildControl__control222()
        parser.AddParsedSubObject(literal222)
        Dim text223 As HtmlInputText = Me.__BuildControl__control223()
        parser.AddParsedSubObject(text223)
        Dim literal224 As DataBoundLiteralControl = Me.__BuildControl__control224()
        parser.AddParsedSubObject(literal224)
        Dim text225 As HtmlInputText = Me.__BuildControl__control225()
        parser.AddParsedSubObject(text225)
        Dim literal226 As DataBoundLiteralControl = Me.__BuildControl__control226()
        parser.AddParsedSubObject(literal226)
        Dim text227 As HtmlInputText = Me.__BuildControl__control227()
        parser.AddParsedSubObject(text227)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        ' surgerybotcopayper has no cell literal in front of it, so it stays in the copay cell
        ' that literal226 opened, right after the copay box.
        Dim hidden228 As HtmlInputHidden = Me.__BuildControl__control228()
        parser.AddParsedSubObject(hidden228)
        ' literal229 opens the tax-description cell. The tax code, tax percentage and
        ' split-percentage hidden fields that follow stay in that cell with txtproctaxdesc.
        Dim literal229 As DataBoundLiteralControl = Me.__BuildControl__control229()
        parser.AddParsedSubObject(literal229)
        Dim text230 As HtmlInputText = Me.__BuildControl__control230()
        parser.AddParsedSubObject(text230)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        Dim hidden231 As HtmlInputHidden = Me.__BuildControl__control231()
        parser.AddParsedSubObject(hidden231)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        Dim hidden232 As HtmlInputHidden = Me.__BuildControl__control232()
        parser.AddParsedSubObject(hidden232)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        Dim hidden233 As HtmlInputHidden = Me.__BuildControl__control233()
        parser.AddParsedSubObject(hidden233)
        ' literal234 opens the total-tax cell. txtproctottax and all eight hidden tax fields after
        ' it render inside this cell until the final literal closes it.
        Dim literal234 As DataBoundLiteralControl = Me.__BuildControl__control234()
        parser.AddParsedSubObject(literal234)
        Dim text235 As HtmlInputText = Me.__BuildControl__control235()
        parser.AddParsedSubObject(text235)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        Dim hidden236 As HtmlInputHidden = Me.__BuildControl__control236()
        parser.AddParsedSubObject(hidden236)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        Dim hidden237 As HtmlInputHidden = Me.__BuildControl__control237()
        parser.AddParsedSubObject(hidden237)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        Dim hidden238 As HtmlInputHidden = Me.__BuildControl__control238()
        parser.AddParsedSubObject(hidden238)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        Dim hidden239 As HtmlInputHidden = Me.__BuildControl__control239()
        parser.AddParsedSubObject(hidden239)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        Dim hidden240 As HtmlInputHidden = Me.__BuildControl__control240()
        parser.AddParsedSubObject(hidden240)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        Dim hidden241 As HtmlInputHidden = Me.__BuildControl__control241()
        parser.AddParsedSubObject(hidden241)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        Dim hidden242 As HtmlInputHidden = Me.__BuildControl__control242()
        parser.AddParsedSubObject(hidden242)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        Dim hidden243 As HtmlInputHidden = Me.__BuildControl__control243()
        parser.AddParsedSubObject(hidden243)
        ' This last literal closes the row's cell and row, and also a body element, so every item
        ' emits it. The table itself is closed once, by the footer template.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                </td>" & vbCrLf & "                                            </tr>" & vbCrLf & "                                        </body>" & vbCrLf & "                                    "))
    End Sub

    ''' <summary>
    ''' Footer template: the repeater instantiates it once, after the items, and also when the data
    ''' source is empty, so the closing table tag is emitted even for zero rows.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control244(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </table>" & vbCrLf & "                                    "))
    End Sub

    ''' <summary>
    ''' Creates the surgery-bottom repeater and stores it in rptsurgBottom before attaching
    ''' templates, so page code using that field works with this exact instance. Each template is a
    ''' CompiledTemplateBuilder wrapped around a build method, and the repeater calls it per item.
    ''' No alternating template is set, so alternating items use the item template as well.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlrptsurgBottom() As Repeater
        Dim ctrl As Repeater = New Repeater()
        Me.rptsurgBottom = ctrl
        ctrl.TemplateControl = Me
        ctrl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control196))
        ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control197))
        ctrl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control244))
        ctrl.ID = "rptsurgBottom"
        Return ctrl
    End Function

    ''' <summary>
    ''' A page-level total box that belongs to no row. It has no DataBinding handler, so Value
    ''' starts at "0" and changes only when page code sets it or a postback carries a new value. The
    ''' readonly attribute plus an onkeypress handler that returns false keep users from typing into
    ''' it in the browser, but the value is still submitted with the form.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlsurgbtmTOTDSC() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        Me.surgbtmTOTDSC = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "surgbtmTOTDSC"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "")
        ctrl.Value = "0"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", " Dtxt")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return ctrl
    End Function

    ''' <summary>
    ''' Net-amount total, built like the discount total: it starts at "0", blocks typing on the
    ''' client and is exposed to page code through surgbtmTOTNETAMNT.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlsurgbtmTOTNETAMNT() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        Me.surgbtmTOTNETAMNT = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "surgbtmTOTNETAMNT"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "")
        ctrl.Value = "0"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", " Dtxt")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return ctrl
    End Function

    ''' <summary>
    ''' Copay total with the same setup: a single instance starting at "0" and reachable through
    ''' surgbtmTOTCOPAY.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlsurgbtmTOTCOPAY() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        Me.surgbtmTOTCOPAY = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "surgbtmTOTCOPAY"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "")
        ctrl.Value = "0"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", " Dtxt")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return ctrl
    End Function

    ''' <summary>
    ''' Tax total. It also carries the displayTax class used by the tax-description and total-tax
    ''' cells in each row, so anything that addresses that class reaches this box and those cells
    ''' alike.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControltxtsurgbtmTotTax() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        Me.txtsurgbtmTotTax = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtsurgbtmTotTax"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "")
        ctrl.Value = "0"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", " Dtxt displayTax")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return ctrl
    End Function

    ''' <summary>
    ''' Hidden companion of the tax total, held in hidsurgbtmTotTaxCH. It starts at "0", and no
    ''' binding handler changes it.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlhidsurgbtmTotTaxCH() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hidsurgbtmTotTaxCH = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidsurgbtmTotTaxCH"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "")
        ctrl.Value = "0"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", " Dtxt ")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return ctrl
    End Function

    ''' <summary>
    ''' Hidden companion with the CR suffix. It is set up like the CH one except for its title and
    ''' its extra txtreadonly class.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlhidsurgbtmTotTaxCR() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hidsurgbtmTotTaxCR = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidsurgbtmTotTaxCR"
        CType(ctrl, IAttributeAccessor).SetAttribute("title", "Total tax amount")
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "")
        ctrl.Value = "0"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "txtreadonly Dtxt ")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return ctrl
    End Function

    ''' <summary>
    ''' The page-level CGST and SGST hidden fields start here. Each starts at "0" and none has a
    ''' binding handler, so nothing in these builders carries the per-row hidProcCgst or hidProcSgst
    ''' values into them.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlhidProcCgstSum() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hidProcCgstSum = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidProcCgstSum"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "")
        ctrl.Value = "0"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", " Dtxt ")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return ctrl
    End Function

    ''' <summary>
    ''' hidProcCgstCHSum is held in a page field, so server code can read or write it after a
    ''' postback.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlhidProcCgstCHSum() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hidProcCgstCHSum = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidProcCgstCHSum"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "")
        ctrl.Value = "0"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", " Dtxt ")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return ctrl
    End Function

    ''' <summary>
    ''' hidProcCgstCRSum is built the same way and also starts at "0".
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlhidProcCgstCRSum() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hidProcCgstCRSum = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidProcCgstCRSum"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "")
        ctrl.Value = "0"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", " Dtxt ")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return ctrl
    End Function

    ''' <summary>
    ''' hidProcSgstSum is the SGST counterpart of hidProcCgstSum.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlhidProcSgstSum() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hidProcSgstSum = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidProcSgstSum"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "")
        ctrl.Value = "0"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", " Dtxt ")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return ctrl
    End Function

    ''' <summary>
    ''' hidProcSgstCHSum has the same setup as the other sum fields.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlhidProcSgstCHSum() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hidProcSgstCHSum = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidProcSgstCHSum"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "")
        ctrl.Value = "0"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", " Dtxt ")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return ctrl
    End Function
End Class
End Namespace
