Option Explicit On

Namespace ASP
Partial Public Class ip_ipcreditnote_aspx
    Inherits Global.IP_IPCreditNote

    ''' <summary>
    ''' Copies the current row's "sgstcr" value into a hidden input, so the figure is posted back
    ''' with the form without being shown. It runs only when DataBind reaches this control inside a
    ''' repeater item, after that item's DataItem has been set.
    ''' </summary>
    Public Sub __DataBinding__control194(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        ' The cast assumes this handler is attached only to an HtmlInputHidden. Wiring it to any
        ' other control type throws InvalidCastException at bind time.
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        ' BindingContainer is the RepeaterItem that owns this row, and that item holds the row's
        ' data object. If the control were bound outside a repeater item, this cast would fail.
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' DataItem is indexed late-bound by column name, so a missing "sgstcr" column fails at run
        ' time rather than at build time. Convert.ToString turns Nothing and DBNull into an empty
        ' string, so an absent value posts back as "" rather than "0". Formatting follows the
        ' current culture: a decimal 12.5 renders as "12.5" under a culture using a point and as
        ' "12,5" under one using a comma, and any code that parses this field must expect that.
        target.Value = System.Convert.ToString(Container.DataItem("sgstcr"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Fills one item container of the top surgery repeater. The repeater calls this once per data
    ''' row, so each row gets its own fresh set of child controls. Children are appended through
    ''' IParserAccessor in the exact order they render, mixing whitespace literals with inputs and
    ''' bound literals. The local declarations list the controls in a different order, and only the
    ''' append order below decides the output.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control152(ByVal __ctrl As System.Web.UI.Control)
        ' This literal is created at its declaration and appended before anything else, so its
        ' output comes first in every row.
        Dim control153 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control153()
        Dim control162 As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim control163 As System.Web.UI.DataBoundLiteralControl
        Dim control164 As System.Web.UI.HtmlControls.HtmlInputText
        Dim control165 As System.Web.UI.DataBoundLiteralControl
        Dim control166 As System.Web.UI.HtmlControls.HtmlInputText
        Dim control167 As System.Web.UI.DataBoundLiteralControl
        Dim control168 As System.Web.UI.HtmlControls.HtmlInputText
        Dim control169 As System.Web.UI.DataBoundLiteralControl
        Dim control170 As System.Web.UI.HtmlControls.HtmlInputText
        Dim control171 As System.Web.UI.DataBoundLiteralControl
        Dim control154 As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim control172 As System.Web.UI.HtmlControls.HtmlInputText
        Dim control173 As System.Web.UI.DataBoundLiteralControl
        Dim control174 As System.Web.UI.HtmlControls.HtmlInputText
        Dim control175 As System.Web.UI.DataBoundLiteralControl
        Dim control176 As System.Web.UI.HtmlControls.HtmlInputText
        Dim control177 As System.Web.UI.DataBoundLiteralControl
        Dim control178 As System.Web.UI.HtmlControls.HtmlInputText
        Dim control179 As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim control180 As System.Web.UI.DataBoundLiteralControl
        Dim control181 As System.Web.UI.HtmlControls.HtmlInputText
        Dim control155, control182, control183, control184 As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim control185 As System.Web.UI.DataBoundLiteralControl
        Dim control186 As System.Web.UI.HtmlControls.HtmlInputText
        Dim control187, control188, control189, control190, control191, control156, control192, control193, control194, control157, control158, control159 As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim control160 As System.Web.UI.DataBoundLiteralControl
        Dim control161 As System.Web.UI.HtmlControls.HtmlInputText
        ' AddParsedSubObject adds each child to the container's Controls collection. Moving a call
        ' moves that control's output within the row's HTML.
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(control153)
        ' Each builder call returns a new control instance, so no control object is shared between
        ' rows.
        control154 = Me.__BuildControl__control154()
        __parser.AddParsedSubObject(control154)
        ' These literals hold only a line break and indentation. They shape the page source but
        ' add no controls that code reads.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        control155 = Me.__BuildControl__control155()
        __parser.AddParsedSubObject(control155)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        control156 = Me.__BuildControl__control156()
        __parser.AddParsedSubObject(control156)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        control157 = Me.__BuildControl__control157()
        __parser.AddParsedSubObject(control157)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        control158 = Me.__BuildControl__control158()
        __parser.AddParsedSubObject(control158)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        control159 = Me.__BuildControl__control159()
        __parser.AddParsedSubObject(control159)
        ' From here, literal controls and input controls follow each other with no whitespace
        ' literals between them, so their outputs are concatenated directly. Swapping any two
        ' changes the row markup at that point.
        control160 = Me.__BuildControl__control160()
        __parser.AddParsedSubObject(control160)
        control161 = Me.__BuildControl__control161()
        __parser.AddParsedSubObject(control161)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        control162 = Me.__BuildControl__control162()
        __parser.AddParsedSubObject(control162)
        control163 = Me.__BuildControl__control163()
        __parser.AddParsedSubObject(control163)
        control164 = Me.__BuildControl__control164()
        __parser.AddParsedSubObject(control164)
        control165 = Me.__BuildControl__control165()
        __parser.AddParsedSubObject(control165)
        control166 = Me.__BuildControl__control166()
        __parser.AddParsedSubObject(control166)
        control167 = Me.__BuildControl__control167()
        __parser.AddParsedSubObject(control167)
        control168 = Me.__BuildControl__control168()
        __parser.AddParsedSubObject(control168)
        control169 = Me.__BuildControl__control169()
        __parser.AddParsedSubObject(control169)
        control170 = Me.__BuildControl__control170()
        __parser.AddParsedSubObject(control170)
        control171 = Me.__BuildControl__control171()
        __parser.AddParsedSubObject(control171)
        control172 = Me.__BuildControl__control172()
        __parser.AddParsedSubObject(control172)
        control173 = Me.__BuildControl__control173()
        __parser.AddParsedSubObject(control173)
        control174 = Me.__BuildControl__control174()
        __parser.AddParsedSubObject(control174)
        control175 = Me.__BuildControl__control175()
        __parser.AddParsedSubObject(control175)
        control176 = Me.__BuildControl__control176()
        __parser.AddParsedSubObject(control176)
        control177 = Me.__BuildControl__control177()
        __parser.AddParsedSubObject(control177)
        control178 = Me.__BuildControl__control178()
        __parser.AddParsedSubObject(control178)
        ' The whitespace literals resume here, between the groups of inputs that follow.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        control179 = Me.__BuildControl__control179()
        __parser.AddParsedSubObject(control179)
        control180 = Me.__BuildControl__control180()
        __parser.AddParsedSubObject(control180)
        control181 = Me.__BuildControl__control181()
        __parser.AddParsedSubObject(control181)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        control182 = Me.__BuildControl__control182()
        __parser.AddParsedSubObject(control182)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        control183 = Me.__BuildControl__control183()
        __parser.AddParsedSubObject(control183)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        control184 = Me.__BuildControl__control184()
        __parser.AddParsedSubObject(control184)
        control185 = Me.__BuildControl__control185()
        __parser.AddParsedSubObject(control185)
        control186 = Me.__BuildControl__control186()
        __parser.AddParsedSubObject(control186)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        control187 = Me.__BuildControl__control187()
        __parser.AddParsedSubObject(control187)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        control188 = Me.__BuildControl__control188()
        __parser.AddParsedSubObject(control188)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        control189 = Me.__BuildControl__control189()
        __parser.AddParsedSubObject(control189)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        control190 = Me.__BuildControl__control190()
        __parser.AddParsedSubObject(control190)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        control191 = Me.__BuildControl__control191()
        __parser.AddParsedSubObject(control191)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        control192 = Me.__BuildControl__control192()
        __parser.AddParsedSubObject(control192)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        control193 = Me.__BuildControl__control193()
        __parser.AddParsedSubObject(control193)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        ' This hidden input is the last control added before the closing markup of the row.
        control194 = Me.__BuildControl__control194()
        __parser.AddParsedSubObject(control194)
        ' The closing literal ends the cell, row and body tags for this item, so each repeated
        ' item emits its own complete block.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                </td>" & vbCrLf & "                                            </tr>" & vbCrLf & "                                        </body>" & vbCrLf & "                                    "))
    End Sub

    ''' <summary>
    ''' Body of the footer template: after every item has rendered, the repeater emits this single
    ''' literal, which closes the table.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control195(ByVal __ctrl As System.Web.UI.Control)
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        ' Nothing here is data-bound, so the footer outputs the same text whatever rows the data
        ' source held, including none.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        </table>" & vbCrLf & "                                    "))
    End Sub

    ''' <summary>
    ''' Creates the top surgery repeater and attaches its header, item and footer builders. This
    ''' happens while the page builds its control tree, before any data binding, so the templates
    ''' only describe what each part will contain once the repeater is bound.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlrptsurgTop() As Global.System.Web.UI.WebControls.Repeater
        Dim ctrl As Global.System.Web.UI.WebControls.Repeater
        ctrl = New Global.System.Web.UI.WebControls.Repeater()
        ' Storing the instance in the page field first lets page code reach it as rptsurgTop, for
        ' example to set its DataSource and call DataBind.
        Me.rptsurgTop = ctrl
        ' Setting TemplateControl makes this page the owner used when the templates are
        ' instantiated.
        ctrl.TemplateControl = Me
        ' CompiledTemplateBuilder wraps a method as an ITemplate. The repeater calls that method
        ' with each container it creates: once for the header, once per data row for the item, and
        ' once for the footer.
        ctrl.HeaderTemplate = New Global.System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControl__control151)
        ctrl.ItemTemplate = New Global.System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControl__control152)
        ctrl.FooterTemplate = New Global.System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControl__control195)
        ' This is the server-side ID. Because a Repeater is a naming container, IDs inside its
        ' items get this ID and the item index prefixed when rendered.
        ctrl.ID = "rptsurgTop"
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the surgtopTOTDSC total box and stores it in the page field of that name, so server
    ''' code can read or set the total after postback.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlsurgtopTOTDSC() As Global.System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText
        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputText()
        Me.surgtopTOTDSC = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "surgtopTOTDSC"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "")
        ' "0" is only the starting value. HtmlInputText loads posted form data, so on postback the
        ' value the browser sent replaces it, and a total written by client script survives the
        ' round trip.
        ctrl.Value = "0"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", " Dtxt decimalPoint")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "off")
        ' With readonly the user cannot edit the box, but the browser still submits it with the
        ' form. A disabled input would be left out of the post.
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        ' Returning false from keypress cancels typed characters, as a second block on manual
        ' entry in addition to readonly.
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the surgtopTOTNETAMNT total box the same way: page field set first, starting at "0",
    ''' read-only, right-aligned, and blocking keypresses. Only the order in which its attributes
    ''' are set differs, and that order does not affect behaviour.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlsurgtopTOTNETAMNT() As Global.System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText
        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputText()
        Me.surgtopTOTNETAMNT = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "surgtopTOTNETAMNT"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "")
        ' Postback replaces this starting value with whatever the browser submitted for the field.
        ctrl.Value = "0"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", " Dtxt decimalPoint")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the surgtopTOTCOPAY box with the same settings as the other top totals, so it is
    ''' posted back but cannot be typed into.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlsurgtopTOTCOPAY() As Global.System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText
        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputText()
        Me.surgtopTOTCOPAY = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "surgtopTOTCOPAY"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "")
        ctrl.Value = "0"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", " Dtxt decimalPoint")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds txtSurgeryTotTaxSum like the totals above, except its class list carries displayTax
    ''' instead of decimalPoint. Any script or style selecting on those class names therefore treats
    ''' it apart from the money totals.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControltxtSurgeryTotTaxSum() As Global.System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText
        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputText()
        Me.txtSurgeryTotTaxSum = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtSurgeryTotTaxSum"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "")
        ctrl.Value = "0"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", " Dtxt displayTax")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the hidden hidSurgeryTotTaxCHSum field. A hidden input is never displayed, but its
    ''' Value is submitted with the form and loaded back on the server, starting from "0".
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlhidSurgeryTotTaxCHSum() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        Me.hidSurgeryTotTaxCHSum = ctrl
        ctrl.TemplateControl = Me
        ' The type attribute is set to hidden to match the control class, so the rendered tag
        ' stays a hidden input.
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidSurgeryTotTaxCHSum"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "")
        ' If nothing on the client changes it, "0" is what comes back on postback.
        ctrl.Value = "0"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", " Dtxt ")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds hidSurgeryTotTaxCRSum with the same settings as hidSurgeryTotTaxCHSum; only the
    ''' field, ID and page member differ.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlhidSurgeryTotTaxCRSum() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        Me.hidSurgeryTotTaxCRSum = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidSurgeryTotTaxCRSum"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "")
        ctrl.Value = "0"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", " Dtxt ")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the hidden hidSurgeryCgstSum field and stores it in its page member, posted back with
    ''' a starting value of "0".
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlhidSurgeryCgstSum() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        Me.hidSurgeryCgstSum = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidSurgeryCgstSum"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "")
        ctrl.Value = "0"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", " Dtxt ")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds hidSurgeryCgstCHSum with the same hidden-field settings as its neighbours.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlhidSurgeryCgstCHSum() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        Me.hidSurgeryCgstCHSum = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidSurgeryCgstCHSum"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "")
        ctrl.Value = "0"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", " Dtxt ")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds hidSurgeryCgstCRSum with the same hidden-field settings as its neighbours.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlhidSurgeryCgstCRSum() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        Me.hidSurgeryCgstCRSum = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidSurgeryCgstCRSum"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "")
        ctrl.Value = "0"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", " Dtxt ")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the hidden hidSurgerySgstSum field, again exposed through the page member of the same
    ''' name.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlhidSurgerySgstSum() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        Me.hidSurgerySgstSum = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidSurgerySgstSum"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "")
        ctrl.Value = "0"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", " Dtxt ")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds hidSurgerySgstCHSum with the same hidden-field settings as its neighbours.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlhidSurgerySgstCHSum() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        Me.hidSurgerySgstCHSum = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidSurgerySgstCHSum"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "")
        ctrl.Value = "0"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", " Dtxt ")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds hidSurgerySgstCRSum, the last of the hidden sum fields, with the same settings.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlhidSurgerySgstCRSum() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        Me.hidSurgerySgstCRSum = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidSurgerySgstCRSum"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "")
        ctrl.Value = "0"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", " Dtxt ")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return ctrl
    End Function

    ''' <summary>
    ''' Adds one static literal to the container it is given, with no data-bound parts.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control196(ByVal __ctrl As System.Web.UI.Control)
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        ' CreateResourceBasedLiteralControl reads the literal's text from the page's embedded
        ' resource data by offset and length, instead of holding it as an inline string. These
        ' arguments must stay matched to that resource data.
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(265343, 3773, True))
    End Sub

    ''' <summary>
    ''' Builds a literal that mixes four fixed strings with three per-row values. At render time it
    ''' outputs static 0, bound 0, static 1, bound 1, static 2, bound 2, then static 3.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control198() As Global.System.Web.UI.DataBoundLiteralControl
        Dim ctrl As Global.System.Web.UI.DataBoundLiteralControl
        ' The arguments are the counts of static and data-bound strings. They must match the
        ' SetStaticString indices 0 to 3 and the SetDataBoundString indices 0 to 2 used for this
        ' control.
        ctrl = New Global.System.Web.UI.DataBoundLiteralControl(4, 3)
        ctrl.TemplateControl = Me
        ' Static string 0 opens the body, row and first cell, then stops inside the style
        ' attribute of the serial-number input. The first bound value is therefore appended
        ' straight after "text-align: left; ".
        ctrl.SetStaticString(0, vbCrLf & "                                        <body>" & vbCrLf & "                                            <tr>" & vbCrLf & "                                                <td style=""width: 3%;"">" & vbCrLf & "                                                    <input type=""text"" readonly=""readonly"" id=""surgeryBotSlno"" class=""rptlabel"" style=""text-align: left; ")
        ' Closes the style attribute and opens a single-quoted value attribute for the second
        ' bound value.
        ctrl.SetStaticString(1, """ value='")
        ' Closes the serial-number input and its cell, starts the next cell and stops inside its
        ' single-quoted colspan attribute.
        ctrl.SetStaticString(2, "' />" & vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 16%;"" colspan='")
        ' Closes the cell tag after the colspan value, and the markup continues with the controls
        ' appended after this literal.
        ctrl.SetStaticString(3, "'>" & vbCrLf & "                                                    ")
        ' The three bound slots are filled only when DataBinding fires. If the control renders
        ' without being bound, they are empty.
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control198
        Return ctrl
    End Function

    ''' <summary>
    ''' Fills the three slots from the current row. For example, HStyle "color:red;", Slno 2 and
    ''' cspan 3 render as style="text-align: left; color:red;", value='2' and colspan='3'.
    ''' </summary>
    Public Sub __DataBind__control198(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' HStyle is appended to the fixed left alignment, so row-specific style rules come after
        ' it in the same attribute.
        target.SetDataBoundString(0, System.Convert.ToString(Container.DataItem("HStyle"), System.Globalization.CultureInfo.CurrentCulture))
        ' Slno becomes the read-only serial-number text. A Nothing or DBNull value shows as an
        ' empty box.
        target.SetDataBoundString(1, System.Convert.ToString(Container.DataItem("Slno"), System.Globalization.CultureInfo.CurrentCulture))
        ' cspan sets how many columns the second cell spans. An empty value leaves colspan='' for
        ' the browser to handle.
        target.SetDataBoundString(2, System.Convert.ToString(Container.DataItem("cspan"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Builds the per-row procedures text input. It runs once per repeater item, so each row gets
    ''' its own instance.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control199() As Global.System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText
        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputText()
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        ' Every row uses the same server ID. Because the repeater item is a naming container, the
        ' rendered IDs still differ per row.
        ctrl.ID = "surgerybutPROC"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "rptlabel")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align: left;")
        ' The value and tooltip are set only when this control's DataBinding fires inside a
        ' repeater item.
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control199
        Return ctrl
    End Function

    ''' <summary>
    ''' Writes the row's "Procedures" text into both the title and the value. The title lets the
    ''' browser show the full text on hover when the box is too narrow for all of it.
    ''' </summary>
    Public Sub __DataBinding__control199(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' Each Convert call reads DataItem separately. Nothing or DBNull yields an empty string,
        ' so the tooltip is then empty too.
        CType(target, System.Web.UI.IAttributeAccessor).SetAttribute("title", System.Convert.ToString(Container.DataItem("Procedures"), System.Globalization.CultureInfo.CurrentCulture))
        ' Postback later replaces this value with whatever the browser submitted for this row's
        ' input.
        target.Value = System.Convert.ToString(Container.DataItem("Procedures"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds a hidden per-row input carrying the row's "PDCode", so each row's code is submitted
    ''' with the form without being shown.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control200() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ' The ID repeats in every item, and the repeater's naming container makes each rendered
        ' name distinct. Postback data therefore maps back to the right row as long as items are
        ' rebuilt in the same order.
        ctrl.ID = "surgerybotPDCODE"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control200
        Return ctrl
    End Function

    ''' <summary>
    ''' Same binding pattern as the other row handlers: the sender must be an HtmlInputHidden and
    ''' its binding container a RepeaterItem, or the casts throw.
    ''' </summary>
    Public Sub __DataBinding__control200(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' A row whose PDCode is Nothing or DBNull gets an empty string, not a missing field, so
        ' the hidden input is always submitted.
        target.Value = System.Convert.ToString(Container.DataItem("PDCode"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

End Class
End Namespace
