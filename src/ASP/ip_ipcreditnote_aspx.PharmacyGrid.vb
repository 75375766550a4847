Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
Partial Public Class ip_ipcreditnote_aspx
    Inherits Global.IP_IPCreditNote

    ''' <summary>
    ''' Builds the pharmacy repeater and the page-level inputs that hold its totals. The repeater
    ''' builder stores the new Repeater in the rptpharmacy field and attaches header, item and
    ''' footer templates. The item template builder assembles each row by appending literals, inputs
    ''' and hidden fields in a fixed order. Each per-row hidden field shown here gets its value
    ''' later, when its DataBinding handler reads a named field such as "cgstch" from the row's
    ''' DataItem. The total fields outside the repeater start at "0" and block typing, so they are
    ''' only filled by code.
    ''' </summary>
    Public Sub __DataBinding__control347(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Container = CType(target.BindingContainer, RepeaterItem)
        ' The field is looked up by name at run time, so every data row must expose "cgstch", or
        ' DataBind fails on the first row without it. Convert.ToString turns DBNull or Nothing
        ' into an empty string. Numbers use the request culture, so 4.5 becomes "4.5" under an
        ' invariant-style culture but "4,5" under one that uses a comma separator.
        target.Value = System.Convert.ToString(Container.DataItem("cgstch"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Each call makes a new input. The item template builder calls this once per repeater item, so
    ''' every row owns its own instance and none is shared between rows.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control348() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        ' The same ID is reused in every row. The enclosing RepeaterItem is the naming container,
        ' so the rendered client ID also carries the repeater and item identity, and script has to
        ' find the field relative to its row.
        ctrl.ID = "hidPharmCgstCR"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Dlbl rptlabel")
        ' The handler is attached before the control is returned, so it fires when the item is
        ' data-bound. If it were missing, the field would render with an empty value.
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control348
        Return ctrl
    End Function

    Public Sub __DataBinding__control348(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Container = CType(target.BindingContainer, RepeaterItem)
        ' Reads "cgstcr" with the same late-bound lookup, null-to-empty conversion and
        ' current-culture formatting as the "cgstch" handler above.
        target.Value = System.Convert.ToString(Container.DataItem("cgstcr"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control349() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        ' Same pattern as hidPharmCgstCR: a new hidden input per row, tagged with the "Dlbl
        ' rptlabel" classes and bound to "sgst".
        ctrl.ID = "hidPharmSgst"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Dlbl rptlabel")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control349
        Return ctrl
    End Function

    Public Sub __DataBinding__control349(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Container = CType(target.BindingContainer, RepeaterItem)
        ' An empty result means the row's "sgst" was DBNull or Nothing. A row that lacks the
        ' column altogether throws during binding instead.
        target.Value = System.Convert.ToString(Container.DataItem("sgst"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control350() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        ' This ID starts with "hidpharm" in lower case, unlike its siblings. DOM ID lookups are
        ' case-sensitive, so script and server code must use this exact spelling.
        ctrl.ID = "hidpharmSgstCH"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Dlbl rptlabel")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control350
        Return ctrl
    End Function

    Public Sub __DataBinding__control350(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Container = CType(target.BindingContainer, RepeaterItem)
        ' Binds "sgstch" from the same row, using the same conversion rules as the other tax
        ' fields in this file.
        target.Value = System.Convert.ToString(Container.DataItem("sgstch"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control351() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        ' The last of the per-row hidden tax fields. It follows the same builder pattern as the
        ' four before it.
        ctrl.ID = "hidPharmSgstCR"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Dlbl rptlabel")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control351
        Return ctrl
    End Function

    Public Sub __DataBinding__control351(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Container = CType(target.BindingContainer, RepeaterItem)
        ' Binds "sgstcr". The row must carry all five fields this file reads ("cgstch", "cgstcr",
        ' "sgst", "sgstch", "sgstcr"), or binding stops at the first one that is missing.
        target.Value = System.Convert.ToString(Container.DataItem("sgstcr"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Item template builder. The repeater calls it once for each data row and passes the new item
    ''' as __ctrl. AddParsedSubObject appends each child to the item, so the order of the calls
    ''' below is exactly the order the markup renders in. Moving a call moves that input into a
    ''' different table cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control299(ByVal __ctrl As Control)
        ' The parser accessor is taken from the item itself, so every child added below belongs to
        ' this row's naming container and binds against this row's DataItem.
        Dim literal300 As DataBoundLiteralControl = Me.__BuildControl__control300()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(literal300)
        Dim hidden301 As HtmlInputHidden = Me.__BuildControl__control301()
        parser.AddParsedSubObject(hidden301)
        Dim literal302 As DataBoundLiteralControl = Me.__BuildControl__control302()
        parser.AddParsedSubObject(literal302)
        Dim text303 As HtmlInputText = Me.__BuildControl__control303()
        parser.AddParsedSubObject(text303)
        ' Whitespace-only literals like this affect only the formatting of the emitted HTML, not
        ' layout or binding.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        Dim hidden304 As HtmlInputHidden = Me.__BuildControl__control304()
        parser.AddParsedSubObject(hidden304)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        Dim hidden305 As HtmlInputHidden = Me.__BuildControl__control305()
        parser.AddParsedSubObject(hidden305)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        Dim hidden306 As HtmlInputHidden = Me.__BuildControl__control306()
        parser.AddParsedSubObject(hidden306)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        Dim hidden307 As HtmlInputHidden = Me.__BuildControl__control307()
        parser.AddParsedSubObject(hidden307)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        ' The image sits between the hidden fields and the first data-bound literal that follows,
        ' so it renders inside whichever cell is open at that point.
        Dim image308 As HtmlImage = Me.__BuildControl__control308()
        parser.AddParsedSubObject(image308)
        ' From here the builders alternate between a data-bound literal and an input. As
        ' control329 shows, each literal closes the previous cell and opens a new one whose style
        ' takes the row's "display" value. Each literal therefore has to stay between the two
        ' inputs it separates.
        Dim literal309 As DataBoundLiteralControl = Me.__BuildControl__control309()
        parser.AddParsedSubObject(literal309)
        Dim text310 As HtmlInputText = Me.__BuildControl__control310()
        parser.AddParsedSubObject(text310)
        Dim literal311 As DataBoundLiteralControl = Me.__BuildControl__control311()
        parser.AddParsedSubObject(literal311)
        Dim text312 As HtmlInputText = Me.__BuildControl__control312()
        parser.AddParsedSubObject(text312)
        Dim literal313 As DataBoundLiteralControl = Me.__BuildControl__control313()
        parser.AddParsedSubObject(literal313)
        Dim text314 As HtmlInputText = Me.__BuildControl__control314()
        parser.AddParsedSubObject(text314)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        Dim hidden315 As HtmlInputHidden = Me.__BuildControl__control315()
        parser.AddParsedSubObject(hidden315)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        Dim hidden316 As HtmlInputHidden = Me.__BuildControl__control316()
        parser.AddParsedSubObject(hidden316)
        ' The literal and input pairs resume after two hidden fields, which means those hidden
        ' fields render inside the cell the previous literal opened.
        Dim literal317 As DataBoundLiteralControl = Me.__BuildControl__control317()
        parser.AddParsedSubObject(literal317)
        Dim text318 As HtmlInputText = Me.__BuildControl__control318()
        parser.AddParsedSubObject(text318)
        Dim literal319 As DataBoundLiteralControl = Me.__BuildControl__control319()
        parser.AddParsedSubObject(literal319)
        Dim text320 As HtmlInputText = Me.__BuildControl__control320()
        parser.AddParsedSubObject(text320)
        Dim literal321 As DataBoundLiteralControl = Me.__BuildControl__control321()
        parser.AddParsedSubObject(literal321)
        Dim text322 As HtmlInputText = Me.__BuildControl__control322()
        parser.AddParsedSubObject(text322)
        Dim literal323 As DataBoundLiteralControl = Me.__BuildControl__control323()
        parser.AddParsedSubObject(literal323)
        Dim text324 As HtmlInputText = Me.__BuildControl__control324()
        parser.AddParsedSubObject(text324)
        Dim literal325 As DataBoundLiteralControl = Me.__BuildControl__control325()
        parser.AddParsedSubObject(literal325)
        Dim text326 As HtmlInputText = Me.__BuildControl__control326()
        parser.AddParsedSubObject(text326)
        Dim literal327 As DataBoundLiteralControl = Me.__BuildControl__control327()
        parser.AddParsedSubObject(literal327)
        Dim text328 As HtmlInputText = Me.__BuildControl__control328()
        parser.AddParsedSubObject(text328)
        Dim literal329 As DataBoundLiteralControl = Me.__BuildControl__control329()
        parser.AddParsedSubObject(literal329)
        Dim text330 As HtmlInputText = Me.__BuildControl__control330()
        parser.AddParsedSubObject(text330)
        Dim literal331 As DataBoundLiteralControl = Me.__BuildControl__control331()
        parser.AddParsedSubObject(literal331)
        Dim text332 As HtmlInputText = Me.__BuildControl__control332()
        parser.AddParsedSubObject(text332)
        ' The hidden co-pay percentage and the item document fields (controls 333 to 336) follow
        ' the co-pay input and share its cell.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        Dim hidden333 As HtmlInputHidden = Me.__BuildControl__control333()
        parser.AddParsedSubObject(hidden333)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        Dim hidden334 As HtmlInputHidden = Me.__BuildControl__control334()
        parser.AddParsedSubObject(hidden334)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        Dim hidden335 As HtmlInputHidden = Me.__BuildControl__control335()
        parser.AddParsedSubObject(hidden335)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        Dim hidden336 As HtmlInputHidden = Me.__BuildControl__control336()
        parser.AddParsedSubObject(hidden336)
        ' control337 opens the left-aligned cell with the displayTax class that holds the tax
        ' description input and the hidden tax code, rate and split fields after it.
        Dim literal337 As DataBoundLiteralControl = Me.__BuildControl__control337()
        parser.AddParsedSubObject(literal337)
        Dim text338 As HtmlInputText = Me.__BuildControl__control338()
        parser.AddParsedSubObject(text338)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        Dim hidden339 As HtmlInputHidden = Me.__BuildControl__control339()
        parser.AddParsedSubObject(hidden339)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        Dim hidden340 As HtmlInputHidden = Me.__BuildControl__control340()
        parser.AddParsedSubObject(hidden340)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        Dim hidden341 As HtmlInputHidden = Me.__BuildControl__control341()
        parser.AddParsedSubObject(hidden341)
        ' control342 opens the right-aligned displayTax cell for the total tax input. All the
        ' hidden tax amount fields that follow render inside it.
        Dim literal342 As DataBoundLiteralControl = Me.__BuildControl__control342()
        parser.AddParsedSubObject(literal342)
        Dim text343 As HtmlInputText = Me.__BuildControl__control343()
        parser.AddParsedSubObject(text343)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        Dim hidden344 As HtmlInputHidden = Me.__BuildControl__control344()
        parser.AddParsedSubObject(hidden344)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        Dim hidden345 As HtmlInputHidden = Me.__BuildControl__control345()
        parser.AddParsedSubObject(hidden345)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        Dim hidden346 As HtmlInputHidden = Me.__BuildControl__control346()
        parser.AddParsedSubObject(hidden346)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        ' The last five hidden fields are the ones built in this file. Each is appended once per
        ' row in the same fixed order.
        Dim hidden347 As HtmlInputHidden = Me.__BuildControl__control347()
        parser.AddParsedSubObject(hidden347)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        Dim hidden348 As HtmlInputHidden = Me.__BuildControl__control348()
        parser.AddParsedSubObject(hidden348)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        Dim hidden349 As HtmlInputHidden = Me.__BuildControl__control349()
        parser.AddParsedSubObject(hidden349)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        Dim hidden350 As HtmlInputHidden = Me.__BuildControl__control350()
        parser.AddParsedSubObject(hidden350)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        Dim hidden351 As HtmlInputHidden = Me.__BuildControl__control351()
        parser.AddParsedSubObject(hidden351)
        ' This closing literal ends the last cell, then the row, then a body element, as fixed
        ' text. The row's markup is complete only after it renders, so any child added after it
        ' would fall outside the row.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                </td>" & vbCrLf & "                                            </tr>" & vbCrLf & "                                        </body>" & vbCrLf & "                                    "))
    End Sub

    ''' <summary>
    ''' Footer template builder. It runs once per repeater instance and writes only a closing table
    ''' tag, so the table ends after the last item.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control352(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </table>" & vbCrLf & "                                    "))
    End Sub

    ''' <summary>
    ''' Creates the pharmacy repeater. Its templates are held as delegates, so no row content exists
    ''' until the repeater is data-bound or rebuilt on postback.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlrptpharmacy() As Repeater
        Dim ctrl As New Repeater()
        ' The page field is set to this instance before anything else. Page code that uses
        ' rptpharmacy then works on the same repeater that renders.
        Me.rptpharmacy = ctrl
        ctrl.TemplateControl = Me
        ' The header and footer templates are each instantiated once per repeater. The item
        ' template is instantiated once per data row, so an empty data source produces only the
        ' header and the footer.
        ctrl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control298))
        ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control299))
        ctrl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control352))
        ctrl.ID = "rptpharmacy"
        Return ctrl
    End Function

    ''' <summary>
    ''' Page-level discount total. Its value starts at "0" and it blocks typing, so only code can
    ''' fill it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlpharmTOTDSC() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        Me.pharmTOTDSC = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "pharmTOTDSC"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "")
        ' Setting the value to "0" up front means an unfilled total posts back as "0" rather than
        ' an empty string.
        ctrl.Value = "0"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", " Dtxt decimalPoint")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        ' Readonly already blocks editing. Returning false from onkeypress also cancels any key
        ' the browser still delivers, so the user cannot type into the field.
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return ctrl
    End Function

    ''' <summary>
    ''' Net amount total. It has the same "0" default, the same readonly and keypress guards, and
    ''' the same width and right alignment as the discount total.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlpharmTOTNETAMNT() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        Me.pharmTOTNETAMNT = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "pharmTOTNETAMNT"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "")
        ctrl.Value = "0"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", " Dtxt decimalPoint")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return ctrl
    End Function

    ''' <summary>
    ''' Co-pay total. It follows the same pattern as the discount and net totals, including the
    ''' decimalPoint class.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlpharmTOTCOPAY() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        Me.pharmTOTCOPAY = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "pharmTOTCOPAY"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "")
        ctrl.Value = "0"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", " Dtxt decimalPoint")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return ctrl
    End Function

    ''' <summary>
    ''' Visible tax total. It carries the displayTax class that the per-row tax cells use, so any
    ''' script that selects elements by that class also picks up this field.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtxPharmTotTaxSum() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        Me.txtxPharmTotTaxSum = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtxPharmTotTaxSum"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "")
        ctrl.Value = "0"
        ' This field uses displayTax instead of decimalPoint, so it does not get whatever handling
        ' the decimalPoint class receives.
        CType(ctrl, IAttributeAccessor).SetAttribute("class", " Dtxt displayTax")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return ctrl
    End Function

    ''' <summary>
    ''' Hidden total paired with the per-row "tottaxch" fields. The style, placeholder and
    ''' autocomplete attributes are still written out, but a hidden input shows none of them.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidPharmTotTaxCHSum() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        Me.hidPharmTotTaxCHSum = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidPharmTotTaxCHSum"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "")
        ' The "0" default means that server code reading this total gets a number even if no rows
        ' were ever summed.
        ctrl.Value = "0"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", " Dtxt ")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return ctrl
    End Function

    ''' <summary>
    ''' Hidden total paired with the per-row "tottaxcr" fields. It is built the same way as the CH
    ''' total above.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidPharmTotTaxCRSum() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        Me.hidPharmTotTaxCRSum = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidPharmTotTaxCRSum"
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
    ''' Hidden CGST total. It starts at "0" and is stored in the hidPharmCgstSum field so that page
    ''' code can read it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidPharmCgstSum() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        Me.hidPharmCgstSum = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidPharmCgstSum"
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
    ''' Hidden total matching the per-row hidPharmCgstCH fields. Like every total here, it is
    ''' assigned to its page field before its attributes are set.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidPharmCgstCHSum() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        Me.hidPharmCgstCHSum = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidPharmCgstCHSum"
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
    ''' Hidden total matching the per-row hidPharmCgstCR fields built earlier in this file.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidPharmCgstCRSum() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        Me.hidPharmCgstCRSum = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidPharmCgstCRSum"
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
    ''' Hidden SGST total. Like the other totals, it keeps "0" unless code overwrites it before the
    ''' form posts.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidPharmSgstSum() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        Me.hidPharmSgstSum = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidPharmSgstSum"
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
