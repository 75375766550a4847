' Builds the room-rent repeater for the credit-note page and the read-only total fields that go
' with it. The repeater takes three templates: __BuildControl__control15 for the header,
' __BuildControl__control16 for each row and __BuildControl__control51 for the footer. The row
' template fills each table row by alternating literal HTML with input controls that come from one
' builder function each. Hidden inputs control47 to control50 copy the columns "cgstcr", "sgst",
' "sgstch" and "sgstcr" from the row's data item when the row is data-bound. Each total-field
' builder stores its control in a page field, starts it at "0" and blocks typing in it.
Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP

    Partial Public Class ip_ipcreditnote_aspx
        Inherits Global.IP_IPCreditNote

        ''' <summary>
        ''' Creates one per-row hidden input for the "cgstcr" column; the item template calls it
        ''' once for every repeater row.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControl__control47() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ' Linking the control to this page as its TemplateControl lets it resolve paths and
            ' resources the way a control declared in markup would.
            ctrl.TemplateControl = Me
            ' Setting type through IAttributeAccessor only writes the rendered attribute;
            ' HtmlInputHidden already renders as a hidden input, so this has no effect on the
            ' control's type.
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            ' This ID is the same in every row. The RepeaterItem is a naming container, so each
            ' rendered name and client ID still gets a per-row prefix, and client script has to
            ' search inside the row rather than look up a single element by ID.
            ctrl.ID = "hidRoomCgstCR"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Dlbl rptlabel")
            ' The value is filled only when DataBinding fires for this control, which happens when
            ' the repeater is bound; on a postback without rebinding, the value comes from view
            ' state or posted data instead.
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control47
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Runs during row binding. BindingContainer must be a RepeaterItem, so using this handler
        ''' for a control outside a repeater row throws InvalidCastException. DataItem is read with
        ''' a late-bound default indexer, so the row object must expose a string indexer with a
        ''' "cgstcr" entry, such as a DataRowView.
        ''' </summary>
        Public Sub __DataBinding__control47(sender As Object, e As EventArgs)
            Dim item As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            item = CType(target.BindingContainer, RepeaterItem)
            Dim dataItem As Object = item.DataItem
            ' Convert.ToString with the current culture turns DBNull or Nothing into an empty
            ' string and formats numbers by locale; for example, 12.5 becomes "12,5" under a
            ' comma-decimal culture, and client script reading the field would have to handle
            ' that.
            target.Value = Convert.ToString(dataItem("cgstcr"), CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Same pattern as control47, for the per-row "sgst" column stored in hidden input
        ''' hidRoomSgst.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControl__control48() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            ctrl.ID = "hidRoomSgst"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Dlbl rptlabel")
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control48
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Reads "sgst" from the bound row's data item; a missing column makes the late-bound
        ''' indexer throw during DataBind.
        ''' </summary>
        Public Sub __DataBinding__control48(sender As Object, e As EventArgs)
            Dim item As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            item = CType(target.BindingContainer, RepeaterItem)
            Dim dataItem As Object = item.DataItem
            target.Value = Convert.ToString(dataItem("sgst"), CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Same pattern as control47, for the per-row "sgstch" column stored in hidden input
        ''' hidRoomSgstCH.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControl__control49() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            ctrl.ID = "hidRoomSgstCH"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Dlbl rptlabel")
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control49
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Reads "sgstch" from the current RepeaterItem's data item and writes it as
        ''' culture-formatted text, with an empty string for null values.
        ''' </summary>
        Public Sub __DataBinding__control49(sender As Object, e As EventArgs)
            Dim item As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            item = CType(target.BindingContainer, RepeaterItem)
            Dim dataItem As Object = item.DataItem
            target.Value = Convert.ToString(dataItem("sgstch"), CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Same pattern as control47, for the per-row "sgstcr" column stored in hidden input
        ''' hidRoomSgstCR.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControl__control50() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            ctrl.ID = "hidRoomSgstCR"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Dlbl rptlabel")
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control50
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Reads "sgstcr" from the bound row's data item, following the same casting and null rules
        ''' as the other per-row hidden-input handlers.
        ''' </summary>
        Public Sub __DataBinding__control50(sender As Object, e As EventArgs)
            Dim item As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            item = CType(target.BindingContainer, RepeaterItem)
            Dim dataItem As Object = item.DataItem
            target.Value = Convert.ToString(dataItem("sgstcr"), CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Item template body. The repeater calls it once for each data item and passes in the new
        ''' RepeaterItem as __ctrl. Children are appended in order, and that order is the render
        ''' order, so each literal fragment must stay next to the control it wraps or the table
        ''' cells will not match their columns.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Sub __BuildControl__control16(__ctrl As Control)
            ' Local references exist only to pass each new control to AddParsedSubObject; the page
            ' keeps no fields for these per-row controls, so code looks them up per item by ID.
            Dim control17, control26, control27, control28, control29, control30, control31, control32, control33, control34, control35, control18 As HtmlInputText
            Dim control36 As HtmlInputHidden
            Dim control37 As HtmlInputText
            Dim control38, control39, control40 As HtmlInputHidden
            Dim control41 As HtmlInputText
            Dim control42, control43, control44, control45, control19, control46, control47, control48, control49, control50, control20, control21, control22, control23 As HtmlInputHidden
            Dim control24 As HtmlImage
            Dim control25 As HtmlInputText
            ' IParserAccessor.AddParsedSubObject adds each object as a child of the RepeaterItem,
            ' in the same way the page parser adds declared controls.
            Dim parser As IParserAccessor = __ctrl
            ' Starts the row markup: the literal opens the row and its first narrow cell, and
            ' control17 is placed inside that cell.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        <body>" & vbCrLf & "                                            <tr>" & vbCrLf & "                                                <td style=""width: 3%;"">" & vbCrLf & "                                                    "))
            control17 = __BuildControl__control17()
            parser.AddParsedSubObject(control17)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                </td>" & vbCrLf & "                                                <td align=""left"" style=""width: 18%;"">" & vbCrLf & "                                                    "))
            ' The second cell holds one visible text input and then several hidden inputs plus an
            ' image, all kept in the same cell so their values travel with the row.
            control18 = __BuildControl__control18()
            parser.AddParsedSubObject(control18)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            control19 = __BuildControl__control19()
            parser.AddParsedSubObject(control19)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            control20 = __BuildControl__control20()
            parser.AddParsedSubObject(control20)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            control21 = __BuildControl__control21()
            parser.AddParsedSubObject(control21)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            control22 = __BuildControl__control22()
            parser.AddParsedSubObject(control22)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            control23 = __BuildControl__control23()
            parser.AddParsedSubObject(control23)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            control24 = __BuildControl__control24()
            parser.AddParsedSubObject(control24)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 6%; text-align: left"">" & vbCrLf & "                                                    "))
            ' From here on, each visible column gets exactly one text input, and each literal
            ' closes the previous cell and opens the next with its width and alignment.
            control25 = __BuildControl__control25()
            parser.AddParsedSubObject(control25)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 5%; text-align: right"">" & vbCrLf & "                                                    " & vbCrLf & "                                                    "))
            control26 = __BuildControl__control26()
            parser.AddParsedSubObject(control26)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 6%; text-align: right"">" & vbCrLf & "                                                    "))
            control27 = __BuildControl__control27()
            parser.AddParsedSubObject(control27)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 6%; text-align: right"">" & vbCrLf & "                                                    "))
            control28 = __BuildControl__control28()
            parser.AddParsedSubObject(control28)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 6%; text-align: right"">" & vbCrLf & "                                                    "))
            control29 = __BuildControl__control29()
            parser.AddParsedSubObject(control29)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 6%; text-align: right"">" & vbCrLf & "                                                    "))
            control30 = __BuildControl__control30()
            parser.AddParsedSubObject(control30)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 5%; text-align: right"">" & vbCrLf & "                                                    "))
            control31 = __BuildControl__control31()
            parser.AddParsedSubObject(control31)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 6%; text-align: right"">" & vbCrLf & "                                                    "))
            control32 = __BuildControl__control32()
            parser.AddParsedSubObject(control32)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 6%; text-align: right"">" & vbCrLf & "                                                    "))
            control33 = __BuildControl__control33()
            parser.AddParsedSubObject(control33)
            ' This cell alone allows normal white-space wrapping, so long values can wrap instead
            ' of widening the column.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 6%; text-align: right; white-space: normal;"">" & vbCrLf & "                                                    "))
            control34 = __BuildControl__control34()
            parser.AddParsedSubObject(control34)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 6%; text-align: right"">" & vbCrLf & "                                                    "))
            control35 = __BuildControl__control35()
            parser.AddParsedSubObject(control35)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            ' A hidden input shares the cell with control35, so a value carried with that column's
            ' display posts back with the row.
            control36 = __BuildControl__control36()
            parser.AddParsedSubObject(control36)
            ' Cells with class "displayTax" hold the tax columns, so client script or CSS can show
            ' or hide them as a group without touching the other cells.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 6%; text-align: left; padding-left: 8px;"" class=""displayTax"">" & vbCrLf & "                                                    "))
            control37 = __BuildControl__control37()
            parser.AddParsedSubObject(control37)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            control38 = __BuildControl__control38()
            parser.AddParsedSubObject(control38)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            control39 = __BuildControl__control39()
            parser.AddParsedSubObject(control39)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            control40 = __BuildControl__control40()
            parser.AddParsedSubObject(control40)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 6%; text-align: right"" class=""displayTax"">" & vbCrLf & "                                                    "))
            ' The last tax cell holds one visible input followed by the per-row hidden tax fields,
            ' including the four bound from "cgstcr", "sgst", "sgstch" and "sgstcr" further down.
            control41 = __BuildControl__control41()
            parser.AddParsedSubObject(control41)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            control42 = __BuildControl__control42()
            parser.AddParsedSubObject(control42)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            control43 = __BuildControl__control43()
            parser.AddParsedSubObject(control43)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            control44 = __BuildControl__control44()
            parser.AddParsedSubObject(control44)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            control45 = __BuildControl__control45()
            parser.AddParsedSubObject(control45)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            control46 = __BuildControl__control46()
            parser.AddParsedSubObject(control46)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            ' control47 to control50 are the hidden inputs whose DataBinding handlers are defined
            ' above; each one gets its value only when its row is data-bound.
            control47 = __BuildControl__control47()
            parser.AddParsedSubObject(control47)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            control48 = __BuildControl__control48()
            parser.AddParsedSubObject(control48)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            control49 = __BuildControl__control49()
            parser.AddParsedSubObject(control49)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            control50 = __BuildControl__control50()
            parser.AddParsedSubObject(control50)
            ' Closes the last cell and the row opened by the first literal; a new control added
            ' after this point would render outside the row.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                </td>" & vbCrLf & "                                            </tr>" & vbCrLf & "                                        </body>" & vbCrLf & "                                    "))
        End Sub

        ''' <summary>
        ''' Footer template body. It adds only the literal that closes the table element, so the
        ''' header template built by __BuildControl__control15 must open that table for the markup
        ''' to be balanced.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Sub __BuildControl__control51(__ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </table>" & vbCrLf & "                                    "))
        End Sub

        ''' <summary>
        ''' Creates the room-rent repeater and stores it in the page field rptroomrent, so page code
        ''' can bind data to it and walk its items.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlrptroomrent() As Repeater
            Dim result As Repeater
            Dim ctrl As New Repeater()
            ' The field is assigned before the templates and ID are set, so it refers to the same
            ' instance that is configured and returned.
            rptroomrent = ctrl
            ctrl.TemplateControl = Me
            ' CompiledTemplateBuilder wraps each build method as an ITemplate; the repeater calls
            ' the header method once, the item method once per data item and the footer method
            ' once, each time into a new container.
            ctrl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control15))
            ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control16))
            ctrl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control51))
            ' Page code and client script find the repeater by the ID "rptroomrent", and rows'
            ' control IDs get a prefix based on it.
            ctrl.ID = "rptroomrent"
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Creates the visible read-only total field roomrentTOTDSC and stores it in the page field
        ''' of the same name. It starts at "0" so that reading or summing it gives a number before
        ''' any value is set.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlroomrentTOTDSC() As HtmlInputText
            Dim result As HtmlInputText
            Dim ctrl As New HtmlInputText()
            roomrentTOTDSC = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "roomrentTOTDSC"
            CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "")
            ' The initial value "0" applies only when the control is first created; later values
            ' come from posted data or code that sets Value.
            ctrl.Value = "0"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", " Dtxt decimalPoint")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            ' The readonly attribute together with onkeypress returning false stops keyboard
            ' entry, so the value changes only through script or server code.
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Creates the visible read-only total field roomrentTOTNETAMNT with the same defaults as
        ''' roomrentTOTDSC: value "0", classes "Dtxt decimalPoint" and no typing.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlroomrentTOTNETAMNT() As HtmlInputText
            Dim result As HtmlInputText
            Dim ctrl As New HtmlInputText()
            roomrentTOTNETAMNT = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "roomrentTOTNETAMNT"
            CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "")
            ctrl.Value = "0"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", " Dtxt decimalPoint")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right")
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Creates the visible read-only total field roomrentTOTCOPAY, stored in the page field of
        ''' the same name and starting at "0".
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlroomrentTOTCOPAY() As HtmlInputText
            Dim result As HtmlInputText
            Dim ctrl As New HtmlInputText()
            roomrentTOTCOPAY = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "roomrentTOTCOPAY"
            CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "")
            ctrl.Value = "0"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", " Dtxt decimalPoint")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right")
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Creates the visible tax-total field txtRoomTotTaxSum. Its "displayTax" class puts it in
        ''' the same show-or-hide group as the per-row tax cells, unlike the other visible totals,
        ''' which use "decimalPoint".
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControltxtRoomTotTaxSum() As HtmlInputText
            Dim result As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtRoomTotTaxSum = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtRoomTotTaxSum"
            CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "")
            ctrl.Value = "0"
            ' The class list differs from the other visible totals, so anything that targets
            ' "decimalPoint" elements does not include this field.
            CType(ctrl, IAttributeAccessor).SetAttribute("class", " Dtxt displayTax")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right")
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Creates the hidden total hidRoomTotTaxCHSum, stored in the page field of the same name
        ''' with value "0". Because it is hidden, the placeholder, style and keypress attributes
        ''' have no visible effect; the field only carries a value that posts back with the form.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlhidRoomTotTaxCHSum() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            hidRoomTotTaxCHSum = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidRoomTotTaxCHSum"
            CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "")
            ctrl.Value = "0"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", " Dtxt ")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right")
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Creates the hidden total hidRoomTotTaxCRSum, stored in the page field of the same name
        ''' with default "0"; its value posts back with the form and can be read on the server
        ''' through that field.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlhidRoomTotTaxCRSum() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            hidRoomTotTaxCRSum = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidRoomTotTaxCRSum"
            CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "")
            ctrl.Value = "0"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", " Dtxt ")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right")
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Creates the hidden total hidRoomTotCgst with value "0"; it sits alongside the per-row
        ''' hidden tax fields and is read or written through the page field hidRoomTotCgst.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlhidRoomTotCgst() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            hidRoomTotCgst = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidRoomTotCgst"
            CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "")
            ctrl.Value = "0"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", " Dtxt ")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right")
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Creates the hidden total hidRoomTotCgstCH, stored in the page field of the same name; it
        ''' starts at "0" on each new page instance until script or server code sets it.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlhidRoomTotCgstCH() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            hidRoomTotCgstCH = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidRoomTotCgstCH"
            CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "")
            ctrl.Value = "0"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", " Dtxt ")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right")
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Creates the hidden total hidRoomTotCgstCR, whose name pairs with the per-row "cgstcr"
        ''' inputs; it starts at "0" and is exposed through the page field hidRoomTotCgstCR.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlhidRoomTotCgstCR() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            hidRoomTotCgstCR = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidRoomTotCgstCR"
            CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "")
            ctrl.Value = "0"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", " Dtxt ")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right")
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Creates the hidden total hidRoomTotSgst, whose name pairs with the per-row "sgst"
        ''' inputs; it starts at "0" and carries no rendered text.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlhidRoomTotSgst() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            hidRoomTotSgst = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidRoomTotSgst"
            CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "")
            ctrl.Value = "0"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", " Dtxt ")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right")
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Creates the hidden total hidRoomTotSgstCH, whose name pairs with the per-row "sgstch"
        ''' inputs; it is assigned to its page field before configuration, like the other total
        ''' builders.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlhidRoomTotSgstCH() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            hidRoomTotSgstCH = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidRoomTotSgstCH"
            CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "")
            ctrl.Value = "0"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", " Dtxt ")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right")
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
            result = ctrl
            Return result
        End Function

    End Class

End Namespace
