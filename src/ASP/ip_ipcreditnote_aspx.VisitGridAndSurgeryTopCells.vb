' Builds part of the page's control tree. It creates a Repeater whose header, item and footer
' templates add markup, inputs and data-bound literals in a fixed order. It also builds read-only
' text boxes and hidden inputs that start at "0" and hold visit totals, and the first cells of a
' repeated surgery row whose literal and hidden inputs fill from each item's columns during data
' binding. Each builder creates one control, stores it in the matching page field when there is
' one, sets TemplateControl to the page, and applies its id and attributes before returning it.
' Template methods run once per repeated item, while the binding handlers run only when DataBind
' reaches their RepeaterItem, and they read named columns from its DataItem.
Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
    Partial Public Class ip_ipcreditnote_aspx
        Inherits Global.IP_IPCreditNote

        ''' <summary>
        ''' Item template for rptvisit, run once per data item with the new RepeaterItem as __ctrl,
        ''' filling it with that item's row. The Dim list is in a different order from the build
        ''' calls; only the sequence of AddParsedSubObject calls decides what is rendered and where.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control104(ByVal __ctrl As Control)
            ' literal105 is built here at declaration and is the first child added, so its markup
            ' comes before every input of the row.
            Dim literal105 As DataBoundLiteralControl = Me.__BuildControl__control105()
            Dim literal114 As DataBoundLiteralControl
            Dim text115 As HtmlInputText
            Dim literal116 As DataBoundLiteralControl
            Dim text117 As HtmlInputText
            Dim literal118 As DataBoundLiteralControl
            Dim text119 As HtmlInputText
            Dim literal120 As DataBoundLiteralControl
            Dim text121 As HtmlInputText
            Dim literal122 As DataBoundLiteralControl
            Dim text123 As HtmlInputText
            Dim hidden106 As HtmlInputHidden
            Dim literal124 As DataBoundLiteralControl
            Dim text125 As HtmlInputText
            Dim literal126 As DataBoundLiteralControl
            Dim text127 As HtmlInputText
            Dim literal128 As DataBoundLiteralControl
            Dim text129 As HtmlInputText
            Dim literal130 As DataBoundLiteralControl
            Dim text131 As HtmlInputText
            Dim literal132 As DataBoundLiteralControl
            Dim text133 As HtmlInputText
            Dim literal107 As DataBoundLiteralControl
            Dim hidden134 As HtmlInputHidden
            Dim literal135 As DataBoundLiteralControl
            Dim text136 As HtmlInputText
            Dim hidden137, hidden138, hidden139 As HtmlInputHidden
            Dim literal140 As DataBoundLiteralControl
            Dim text141 As HtmlInputText
            Dim hidden142, hidden143, hidden108, hidden144, hidden145, hidden146, hidden147, hidden148, hidden149, hidden109, hidden110, hidden111, hidden112 As HtmlInputHidden
            Dim image113 As HtmlImage
            ' Each AddParsedSubObject appends to __ctrl's Controls collection in call order, and
            ' that order is the render order, so moving a build-and-add pair moves that control
            ' within the row's HTML.
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal105)
            hidden106 = Me.__BuildControl__control106()
            parser.AddParsedSubObject(hidden106)
            literal107 = Me.__BuildControl__control107()
            parser.AddParsedSubObject(literal107)
            hidden108 = Me.__BuildControl__control108()
            parser.AddParsedSubObject(hidden108)
            ' These LiteralControls hold only a line break and indentation, with no binding; they
            ' keep the rendered markup laid out and add nothing per item.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            hidden109 = Me.__BuildControl__control109()
            parser.AddParsedSubObject(hidden109)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            hidden110 = Me.__BuildControl__control110()
            parser.AddParsedSubObject(hidden110)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            hidden111 = Me.__BuildControl__control111()
            parser.AddParsedSubObject(hidden111)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            hidden112 = Me.__BuildControl__control112()
            parser.AddParsedSubObject(hidden112)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            ' The image comes after the group of hidden inputs and before the alternating literal
            ' and text-input pairs.
            image113 = Me.__BuildControl__control113()
            parser.AddParsedSubObject(image113)
            ' From here on, a literal and a text input alternate in pairs. Keeping each literal
            ' directly before its input keeps that input at its place in the rendered row.
            literal114 = Me.__BuildControl__control114()
            parser.AddParsedSubObject(literal114)
            text115 = Me.__BuildControl__control115()
            parser.AddParsedSubObject(text115)
            literal116 = Me.__BuildControl__control116()
            parser.AddParsedSubObject(literal116)
            text117 = Me.__BuildControl__control117()
            parser.AddParsedSubObject(text117)
            literal118 = Me.__BuildControl__control118()
            parser.AddParsedSubObject(literal118)
            text119 = Me.__BuildControl__control119()
            parser.AddParsedSubObject(text119)
            literal120 = Me.__BuildControl__control120()
            parser.AddParsedSubObject(literal120)
            text121 = Me.__BuildControl__control121()
            parser.AddParsedSubObject(text121)
            literal122 = Me.__BuildControl__control122()
            parser.AddParsedSubObject(literal122)
            text123 = Me.__BuildControl__control123()
            parser.AddParsedSubObject(text123)
            literal124 = Me.__BuildControl__control124()
            parser.AddParsedSubObject(literal124)
            text125 = Me.__BuildControl__control125()
            parser.AddParsedSubObject(text125)
            literal126 = Me.__BuildControl__control126()
            parser.AddParsedSubObject(literal126)
            text127 = Me.__BuildControl__control127()
            parser.AddParsedSubObject(text127)
            literal128 = Me.__BuildControl__control128()
            parser.AddParsedSubObject(literal128)
            text129 = Me.__BuildControl__control129()
            parser.AddParsedSubObject(text129)
            literal130 = Me.__BuildControl__control130()
            parser.AddParsedSubObject(literal130)
            text131 = Me.__BuildControl__control131()
            parser.AddParsedSubObject(text131)
            literal132 = Me.__BuildControl__control132()
            parser.AddParsedSubObject(literal132)
            text133 = Me.__BuildControl__control133()
            parser.AddParsedSubObject(text133)
            ' A hidden input is placed between the pair ending with text133 and the pair starting
            ' with literal135, so it renders between those two inputs.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            hidden134 = Me.__BuildControl__control134()
            parser.AddParsedSubObject(hidden134)
            literal135 = Me.__BuildControl__control135()
            parser.AddParsedSubObject(literal135)
            text136 = Me.__BuildControl__control136()
            parser.AddParsedSubObject(text136)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            hidden137 = Me.__BuildControl__control137()
            parser.AddParsedSubObject(hidden137)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            hidden138 = Me.__BuildControl__control138()
            parser.AddParsedSubObject(hidden138)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            hidden139 = Me.__BuildControl__control139()
            parser.AddParsedSubObject(hidden139)
            ' literal140 and text141 form the last literal/input pair; after it only hidden inputs
            ' follow.
            literal140 = Me.__BuildControl__control140()
            parser.AddParsedSubObject(literal140)
            text141 = Me.__BuildControl__control141()
            parser.AddParsedSubObject(text141)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            ' Eight hidden inputs follow, each separated by whitespace; they render no visible
            ' content, and only their values are posted.
            hidden142 = Me.__BuildControl__control142()
            parser.AddParsedSubObject(hidden142)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            hidden143 = Me.__BuildControl__control143()
            parser.AddParsedSubObject(hidden143)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            hidden144 = Me.__BuildControl__control144()
            parser.AddParsedSubObject(hidden144)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            hidden145 = Me.__BuildControl__control145()
            parser.AddParsedSubObject(hidden145)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            hidden146 = Me.__BuildControl__control146()
            parser.AddParsedSubObject(hidden146)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            hidden147 = Me.__BuildControl__control147()
            parser.AddParsedSubObject(hidden147)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            hidden148 = Me.__BuildControl__control148()
            parser.AddParsedSubObject(hidden148)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            hidden149 = Me.__BuildControl__control149()
            parser.AddParsedSubObject(hidden149)
            ' Closing literal for the item: it ends the cell, the row and the body markup. The
            ' matching opening tags must come from an earlier literal of the same item, so both
            ' must change together to keep each item a complete row.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                </td>" & vbCrLf & "                                            </tr>" & vbCrLf & "                                        </body>" & vbCrLf & "                                    "))
        End Sub

        ''' <summary>
        ''' Footer template, added once after all items. It emits only the closing table tag, so the
        ''' table must be opened before the items render for the output to be well formed.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control150(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </table>" & vbCrLf & "                                    "))
        End Sub

        ''' <summary>
        ''' Creates rptvisit and wires its three templates. Each CompiledTemplateBuilder calls its
        ''' method with the container to fill: the header once, the item once per data item, and the
        ''' footer once after the items.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlrptvisit() As Repeater
            Dim ctrl As Repeater = New Repeater()
            ' The page field is assigned before the templates are set, so page code that reads
            ' rptvisit gets this same instance.
            Me.rptvisit = ctrl
            ctrl.TemplateControl = Me
            ctrl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control103))
            ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control104))
            ctrl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control150))
            ' Repeater and RepeaterItem are naming containers, so this id and the item's own id
            ' become part of the unique ids of the controls inside each item. This keeps the
            ' repeated inner ids distinct.
            ctrl.ID = "rptvisit"
            Return ctrl
        End Function

        ''' <summary>
        ''' Read-only total box. It starts at "0", is right-aligned at 7% width, and cannot be typed
        ''' into; it is stored in visitTOTDSC so server code can read or set it.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlvisitTOTDSC() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            Me.visitTOTDSC = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "visitTOTDSC"
            CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "")
            ' Value is set at build time, so before any other code changes it, the server reads
            ' the string "0", not an empty string.
            ctrl.Value = "0"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", " Dtxt decimalPoint")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            ' Besides readonly, onkeypress returning false cancels key-press events in the
            ' browser, so typing is blocked by two separate attributes.
            CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
            Return ctrl
        End Function

        ''' <summary>
        ''' Built the same way as visitTOTDSC, with its own id and page field. Only the attribute
        ''' order differs, which changes the order inside the rendered tag but not the behaviour.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlvisitTOTNETAMNT() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            Me.visitTOTNETAMNT = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "visitTOTNETAMNT"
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
        ''' Same read-only "0"-initialised total box as the two above, stored in visitTOTCOPAY.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlvisitTOTCOPAY() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            Me.visitTOTCOPAY = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "visitTOTCOPAY"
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
        ''' Same shape as the totals above, but its classes are Dtxt and displayTax instead of
        ''' decimalPoint. Script or styles that select on decimalPoint do not reach this box.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControltxtVisitTotTaxSum() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            Me.txtVisitTotTaxSum = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtVisitTotTaxSum"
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
        ''' Hidden input starting at "0". Because its type is hidden, the style, placeholder,
        ''' readonly and onkeypress attributes have no visible effect; only Value is posted back and
        ''' kept in hidVisitTotTaxCHSum.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlhidVisitTotTaxCHSum() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hidVisitTotTaxCHSum = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidVisitTotTaxCHSum"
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
        ''' Same setup as hidVisitTotTaxCHSum, with its own id and page field.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlhidVisitTotTaxCRSum() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hidVisitTotTaxCRSum = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidVisitTotTaxCRSum"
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
        ''' Hidden input starting at "0", stored in hidVisitCgstSum, with the same attributes as the
        ''' tax-sum hiddens above.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlhidVisitCgstSum() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hidVisitCgstSum = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidVisitCgstSum"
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
        ''' Same pattern with its own id and page field; starts at "0" until page code or a postback
        ''' changes it.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlhidVisitCgstCHSum() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hidVisitCgstCHSum = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidVisitCgstCHSum"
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
        ''' Same pattern again, with id and field hidVisitCgstCRSum.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlhidVisitCgstCRSum() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hidVisitCgstCRSum = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidVisitCgstCRSum"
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
        ''' Hidden input starting at "0", stored in hidVisitSgstSum; its setup mirrors the Cgst
        ''' group above.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlhidVisitSgstSum() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hidVisitSgstSum = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidVisitSgstSum"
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
        ''' Same pattern as hidVisitSgstSum, with its own id and page field.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlhidVisitSgstCHSum() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hidVisitSgstCHSum = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidVisitSgstCHSum"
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
        ''' Last of the hidden sum inputs; same setup, with id and field hidVisitSgstCRSum.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlhidVisitSgstCRSum() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hidVisitSgstCRSum = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidVisitSgstCRSum"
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
        ''' Template body made of a single literal whose markup is taken from the page's resources
        ''' rather than written here, so changing that markup means changing the resource, not this
        ''' method.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control151(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            ' The text rendered is the view text kept under this offset; the length is not read.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(262025, 3318, True))
        End Sub

        ''' <summary>
        ''' Opening of a surgery row. It has five static parts and four bound slots, and rendering
        ''' interleaves them: static 0, bound 0, static 1, bound 1, and so on, ending with static 4.
        ''' This places HStyle inside surgerySlno's style attribute, Slno in its value, cspan in the
        ''' cell's colspan and Doctor in surgeryDOC's value.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control153() As DataBoundLiteralControl
            ' The constructor's counts must match the indices used: static 0 to 4 and bound 0 to
            ' 3. Adding a slot means raising both the count and the index range.
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(5, 4)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                        <body>" & vbCrLf & "                                            <tr>" & vbCrLf & "                                                <td style=""width: 3%;"">" & vbCrLf & "                                                    <input type=""text"" readonly=""readonly"" id=""surgerySlno"" class=""rptlabel"" style=""text-align: left; ")
            ctrl.SetStaticString(1, """ value='")
            ctrl.SetStaticString(2, "' />" & vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 13%; text-align: left;"" colspan='")
            ctrl.SetStaticString(3, "'>" & vbCrLf & "                                                    <input type=""text"" readonly=""readonly"" id=""surgeryDOC"" class=""rptlabel"" value='")
            ctrl.SetStaticString(4, "' style=""text-align: left;"" />" & vbCrLf & "                                                    ")
            ' The bound strings are filled only when DataBinding fires; before DataBind the bound
            ' slots hold no text.
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control153
            Return ctrl
        End Function

        ''' <summary>
        ''' Runs on the literal's DataBinding. BindingContainer is the RepeaterItem, so DataItem is
        ''' the current row. The CType fails with an exception if this literal is placed outside a
        ''' RepeaterItem, and DataItem must accept a column name through its default indexer.
        ''' </summary>
        Public Sub __DataBind__control153(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' Convert.ToString turns DBNull into an empty string, so a null HStyle leaves the
            ' style attribute with only its static text.
            target.SetDataBoundString(0, System.Convert.ToString(container.DataItem("HStyle"), CultureInfo.CurrentCulture))
            ' HtmlEncode escapes characters such as <, & and quotes before the text enters the
            ' value attribute. For example, Slno 12 renders as value='12'.
            target.SetDataBoundString(1, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(container.DataItem("Slno"), CultureInfo.CurrentCulture)))
            ' cspan becomes the cell's colspan text. For example, a value of 3 renders
            ' colspan='3', widening the doctor cell across three columns.
            target.SetDataBoundString(2, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(container.DataItem("cspan"), CultureInfo.CurrentCulture)))
            ' Doctor goes into surgeryDOC's value after encoding, so a name containing an
            ' apostrophe cannot end the single-quoted attribute early.
            target.SetDataBoundString(3, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(container.DataItem("Doctor"), CultureInfo.CurrentCulture)))
        End Sub

        ''' <summary>
        ''' Hidden surgeryDOCODE input with no starting value; its Value stays empty until binding
        ''' sets it.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control154() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ' Every item reuses this id; the RepeaterItem naming container keeps the rendered ids
            ' distinct between rows.
            ctrl.ID = "surgeryDOCODE"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control154
            Return ctrl
        End Function

        ''' <summary>
        ''' Copies the row's docode column into the hidden value. Convert.ToString with
        ''' CurrentCulture formats numeric codes by the server's culture, and DBNull gives an empty
        ''' string.
        ''' </summary>
        Public Sub __DataBinding__control154(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = System.Convert.ToString(container.DataItem("docode"), CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Hidden surgeryslno input, filled at binding time from the same Slno column as the
        ''' visible surgerySlno literal.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control155() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "surgeryslno"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control155
            Return ctrl
        End Function

        Public Sub __DataBinding__control155(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' Because both read Slno from the same DataItem, the posted value and the number shown
            ' in the row always match for a given item.
            target.Value = System.Convert.ToString(container.DataItem("Slno"), CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Hidden surgerysrcode input, filled at binding time by __DataBinding__control156 in the
        ''' same way as the two hidden inputs above.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control156() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "surgerysrcode"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control156
            Return ctrl
        End Function

    End Class
End Namespace
