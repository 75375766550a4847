Namespace ASP
Partial Public Class ip_ipcreditnote_aspx
    Inherits Global.IP_IPCreditNote

    ''' <summary>
    ''' Fills the read-only text box of one repeater row with that row's "taxdesc" value. The
    ''' handler runs when DataBind reaches this control, so the value is read again from the current
    ''' data item on every bind.
    ''' </summary>
    Public Sub __DataBinding__control283(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText

        ' The sender is the control whose DataBinding event fired. The cast throws
        ' InvalidCastException if this handler is ever attached to a control of another type.
        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        ' BindingContainer is the nearest naming container that holds the data item, here the
        ' RepeaterItem that owns this row. A control placed outside a repeater item would make
        ' this cast fail.
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        ' DataItem is an Object, so the "taxdesc" lookup is resolved late through the item's
        ' default indexer. Convert.ToString turns Nothing or DBNull into an empty string and
        ' formats numbers with the current culture, so 12.5 becomes "12,5" where the decimal
        ' separator is a comma.
        target.Value = Convert.ToString(container.DataItem("taxdesc"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Creates the hidden input "hidLBTaxcode" for one repeater row. DebuggerNonUserCode makes the
    ''' debugger step over this builder, so breakpoints for the value belong in the DataBinding
    ''' handler below.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control284() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        ' Setting TemplateControl ties the new control to this page, so relative paths inside it
        ' resolve against the page.
        ctrl.TemplateControl = Me
        ' Attributes set through IAttributeAccessor go into the control's attribute collection and
        ' are rendered with it. The "type" written here matches what HtmlInputHidden renders
        ' anyway.
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ' readonly is only an HTML attribute, so the browser blocks typing, but the value is still
        ' posted back with the form.
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        ' The ID only has to be unique inside one RepeaterItem, because each item is a naming
        ' container. The rendered client id gets the repeater and item prefixes, so every row can
        ' reuse "hidLBTaxcode" without clashing.
        ctrl.ID = "hidLBTaxcode"
        ' The class string keeps its leading spaces as given. Browsers split class lists on
        ' whitespace, so it matches a "rptlabel" rule exactly as if written without them.
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "  rptlabel")
        ' Hooking DataBinding defers filling the value until the repeater binds this row. Without
        ' it the hidden field would render with no value.
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control284

        Return ctrl
    End Function

    ''' <summary>
    ''' Copies the row's "taxcode" into the hidden input, so the code is sent back with the form on
    ''' postback without being shown.
    ''' </summary>
    Public Sub __DataBinding__control284(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        ' A DBNull "taxcode" yields an empty value rather than an exception from Convert.ToString.
        ' A column absent from the data item is reported by the item's own indexer, not by this
        ' conversion.
        target.Value = Convert.ToString(container.DataItem("taxcode"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds "hidLBTaxper". It differs from the tax code field only in its added "Dlbl" class and
    ''' in the column its handler binds.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control285() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.ID = "hidLBTaxper"
        ' Two classes, "Dlbl" and "rptlabel", are applied. The leading space does not change the
        ' class list.
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", " Dlbl rptlabel")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control285

        Return ctrl
    End Function

    ''' <summary>
    ''' Binds "taxper" into the hidden field as text. Anything that reads the value back has to
    ''' parse it with the same culture that formatted it here.
    ''' </summary>
    Public Sub __DataBinding__control285(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        ' Under a culture with a comma decimal separator, a stored 18.00 is written as "18,00".
        ' Under an invariant-style culture the same value is written as "18.00".
        target.Value = Convert.ToString(container.DataItem("taxper"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds "hidLBSplitPer" with the same hidden, read-only setup as the two fields before it;
    ''' only the ID and the bound column change.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control286() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.ID = "hidLBSplitPer"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", " Dlbl rptlabel")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control286

        Return ctrl
    End Function

    ''' <summary>
    ''' Fills "hidLBSplitPer" from the row's "splitper" column.
    ''' </summary>
    Public Sub __DataBinding__control286(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        ' Uses the same culture-sensitive conversion as the other handlers, so every field of a
        ' row is written in one number format. A change to the format provider here should be made
        ' in all of them.
        target.Value = Convert.ToString(container.DataItem("splitper"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds a literal made of two fixed pieces with one bound slot between them. It renders
    ''' static string 0, then bound string 0, then static string 1.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control287() As System.Web.UI.DataBoundLiteralControl
        Dim ctrl As System.Web.UI.DataBoundLiteralControl

        ' The arguments (2, 1) size the static and data-bound string arrays. Indexes passed to
        ' SetStaticString and SetDataBoundString must stay below 2 and 1 respectively.
        ctrl = New System.Web.UI.DataBoundLiteralControl(2, 1)

        ctrl.TemplateControl = Me
        ' The first static piece closes the previous cell and stops mid-attribute, right after
        ' "display: ". The bound value therefore becomes the CSS display value of the new cell.
        ctrl.SetStaticString(0, vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 6%; text-align: right; display: ")
        ' The second piece closes the style attribute and the opening td tag, giving the cell the
        ' class "displayTax".
        ctrl.SetStaticString(1, """ class=""displayTax"">" & vbCrLf & "                                                    ")
        ' Without this handler the bound slot is never set and nothing is rendered between the two
        ' fixed pieces, leaving "display: " with no value.
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control287

        Return ctrl
    End Function

    ''' <summary>
    ''' Fills the single bound slot from the row's "display" column. A value of "none" gives the
    ''' style "width: 6%; text-align: right; display: none" and hides the cell. An empty value
    ''' leaves the cell at its default display.
    ''' </summary>
    Public Sub __DataBind__control287(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl

        target = CType(sender, System.Web.UI.DataBoundLiteralControl)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        ' Index 0 is the only bound slot, matching the second constructor argument.
        target.SetDataBoundString(0, Convert.ToString(container.DataItem("display"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Builds "txtLBTottax". Unlike the hidden fields around it, this is a text input, and it sits
    ''' inside the "displayTax" cell opened by the literal built just before it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control288() As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputText

        ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        ctrl.TemplateControl = Me
        ' Setting "type" to "text" matches what HtmlInputText renders by default. The readonly
        ' attribute below keeps users from typing into it.
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.ID = "txtLBTottax"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "  rptlabel")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control288

        Return ctrl
    End Function

    ''' <summary>
    ''' Shows the row's "tottax" value in the read-only text box.
    ''' </summary>
    Public Sub __DataBinding__control288(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        ' Formatted with CurrentCulture like the hidden fields, so the shown total and its hidden
        ' companions use one number format.
        target.Value = Convert.ToString(container.DataItem("tottax"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds "hidLBTotTaxCH", a hidden, read-only field for the row.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control289() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.ID = "hidLBTotTaxCH"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", " Dlbl rptlabel")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control289

        Return ctrl
    End Function

    ''' <summary>
    ''' Copies the row's "tottaxch" column into the hidden field as culture-formatted text.
    ''' </summary>
    Public Sub __DataBinding__control289(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        target.Value = Convert.ToString(container.DataItem("tottaxch"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds "hidLBTotTaxCR". It differs from the CH field above only in ID and bound column.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control290() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.ID = "hidLBTotTaxCR"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", " Dlbl rptlabel")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control290

        Return ctrl
    End Function

    ''' <summary>
    ''' Copies "tottaxcr" into the hidden field. An empty string appears when the column holds
    ''' DBNull.
    ''' </summary>
    Public Sub __DataBinding__control290(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        target.Value = Convert.ToString(container.DataItem("tottaxcr"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds "hidLBCgst". Its class string has no leading space, unlike the earlier fields, which
    ''' changes nothing in how the classes match.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control291() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.ID = "hidLBCgst"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "Dlbl rptlabel")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control291

        Return ctrl
    End Function

    ''' <summary>
    ''' Copies the row's "cgst" column into "hidLBCgst".
    ''' </summary>
    Public Sub __DataBinding__control291(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        target.Value = Convert.ToString(container.DataItem("cgst"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds "hidLBCgstCH" with the same hidden, read-only pattern and the "Dlbl rptlabel"
    ''' classes.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control292() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.ID = "hidLBCgstCH"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "Dlbl rptlabel")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control292

        Return ctrl
    End Function

    ''' <summary>
    ''' Copies the row's "cgstch" column into "hidLBCgstCH".
    ''' </summary>
    Public Sub __DataBinding__control292(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        target.Value = Convert.ToString(container.DataItem("cgstch"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds "hidLBCgstCR", the last of the three fields that share the "Cgst" prefix.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control293() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.ID = "hidLBCgstCR"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "Dlbl rptlabel")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control293

        Return ctrl
    End Function

    ''' <summary>
    ''' Copies the row's "cgstcr" column into "hidLBCgstCR".
    ''' </summary>
    Public Sub __DataBinding__control293(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        target.Value = Convert.ToString(container.DataItem("cgstcr"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds "hidLBSgst", the first of three fields that follow the same layout as the "Cgst"
    ''' fields.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control294() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.ID = "hidLBSgst"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "Dlbl rptlabel")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control294

        Return ctrl
    End Function

    ''' <summary>
    ''' Copies the row's "sgst" column into "hidLBSgst".
    ''' </summary>
    Public Sub __DataBinding__control294(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        target.Value = Convert.ToString(container.DataItem("sgst"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds "hidLBSgstCH", a hidden, read-only field with the same classes as its neighbours.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control295() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.ID = "hidLBSgstCH"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "Dlbl rptlabel")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control295

        Return ctrl
    End Function

    ''' <summary>
    ''' Copies the row's "sgstch" column into "hidLBSgstCH".
    ''' </summary>
    Public Sub __DataBinding__control295(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        target.Value = Convert.ToString(container.DataItem("sgstch"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds "hidLBSgstCR", the last hidden field added to the row.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control296() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.ID = "hidLBSgstCR"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "Dlbl rptlabel")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control296

        Return ctrl
    End Function

    ''' <summary>
    ''' Copies the row's "sgstcr" column into "hidLBSgstCR". A DBNull value renders as an empty
    ''' string.
    ''' </summary>
    Public Sub __DataBinding__control296(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        target.Value = Convert.ToString(container.DataItem("sgstcr"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Assembles one repeater item's contents. Each builder creates a control and
    ''' AddParsedSubObject appends it to the passed container, so the call order here is the
    ''' rendered HTML order. The literal from __BuildControl__control287 carries a closing and an
    ''' opening td, so moving a control across it changes which cell that control lands in.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control246(ByVal __ctrl As System.Web.UI.Control)

        ' The first child is a DataBoundLiteralControl, so the item begins with markup that can
        ' contain bound values rather than a fixed string.
        Dim __ctrl1 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control247()
        ' The container is used through IParserAccessor. For an ordinary Control,
        ' AddParsedSubObject adds the object to its Controls collection, in call order.
        Dim __parser As System.Web.UI.IParserAccessor = __ctrl

        __parser.AddParsedSubObject(__ctrl1)
        Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control248()
        __parser.AddParsedSubObject(__ctrl2)
        ' A whitespace literal placed between two inputs. Removing it only changes the layout of
        ' the rendered source.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        Dim __ctrl3 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control249()
        __parser.AddParsedSubObject(__ctrl3)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        Dim __ctrl4 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control250()
        __parser.AddParsedSubObject(__ctrl4)
        Dim __ctrl5 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control251()
        __parser.AddParsedSubObject(__ctrl5)
        Dim __ctrl6 As System.Web.UI.HtmlControls.HtmlInputText = Me.__BuildControl__control252()
        __parser.AddParsedSubObject(__ctrl6)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        Dim __ctrl7 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control253()
        __parser.AddParsedSubObject(__ctrl7)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        Dim __ctrl8 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control254()
        __parser.AddParsedSubObject(__ctrl8)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        Dim __ctrl9 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control255()
        __parser.AddParsedSubObject(__ctrl9)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        Dim __ctrl10 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control256()
        __parser.AddParsedSubObject(__ctrl10)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        ' The only HtmlImage in the item sits between the leading hidden fields and the run of
        ' bound literals and text inputs that follows.
        Dim __ctrl11 As System.Web.UI.HtmlControls.HtmlImage = Me.__BuildControl__control257()
        __parser.AddParsedSubObject(__ctrl11)
        ' From here on, builders alternate a bound literal and a text input with no whitespace
        ' literals between them, so each text input directly follows its literal.
        Dim __ctrl12 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control258()
        __parser.AddParsedSubObject(__ctrl12)
        Dim __ctrl13 As System.Web.UI.HtmlControls.HtmlInputText = Me.__BuildControl__control259()
        __parser.AddParsedSubObject(__ctrl13)
        Dim __ctrl14 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control260()
        __parser.AddParsedSubObject(__ctrl14)
        Dim __ctrl15 As System.Web.UI.HtmlControls.HtmlInputText = Me.__BuildControl__control261()
        __parser.AddParsedSubObject(__ctrl15)
        Dim __ctrl16 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control262()
        __parser.AddParsedSubObject(__ctrl16)
        Dim __ctrl17 As System.Web.UI.HtmlControls.HtmlInputText = Me.__BuildControl__control263()
        __parser.AddParsedSubObject(__ctrl17)
        Dim __ctrl18 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control264()
        __parser.AddParsedSubObject(__ctrl18)
        Dim __ctrl19 As System.Web.UI.HtmlControls.HtmlInputText = Me.__BuildControl__control265()
        __parser.AddParsedSubObject(__ctrl19)
        Dim __ctrl20 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control266()
        __parser.AddParsedSubObject(__ctrl20)
        Dim __ctrl21 As System.Web.UI.HtmlControls.HtmlInputText = Me.__BuildControl__control267()
        __parser.AddParsedSubObject(__ctrl21)
        Dim __ctrl22 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control268()
        __parser.AddParsedSubObject(__ctrl22)
        Dim __ctrl23 As System.Web.UI.HtmlControls.HtmlInputText = Me.__BuildControl__control269()
        __parser.AddParsedSubObject(__ctrl23)
        Dim __ctrl24 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control270()
        __parser.AddParsedSubObject(__ctrl24)
        Dim __ctrl25 As System.Web.UI.HtmlControls.HtmlInputText = Me.__BuildControl__control271()
        __parser.AddParsedSubObject(__ctrl25)
        Dim __ctrl26 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control272()
        __parser.AddParsedSubObject(__ctrl26)
        Dim __ctrl27 As System.Web.UI.HtmlControls.HtmlInputText = Me.__BuildControl__control273()
        __parser.AddParsedSubObject(__ctrl27)
        Dim __ctrl28 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control274()
        __parser.AddParsedSubObject(__ctrl28)
        Dim __ctrl29 As System.Web.UI.HtmlControls.HtmlInputText = Me.__BuildControl__control275()
        __parser.AddParsedSubObject(__ctrl29)
        Dim __ctrl30 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control276()
        __parser.AddParsedSubObject(__ctrl30)
        Dim __ctrl31 As System.Web.UI.HtmlControls.HtmlInputText = Me.__BuildControl__control277()
        __parser.AddParsedSubObject(__ctrl31)
        Dim __ctrl32 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control278()
        __parser.AddParsedSubObject(__ctrl32)
        Dim __ctrl33 As System.Web.UI.HtmlControls.HtmlInputText = Me.__BuildControl__control279()
        __parser.AddParsedSubObject(__ctrl33)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        Dim __ctrl34 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control280()
        __parser.AddParsedSubObject(__ctrl34)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        Dim __ctrl35 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control281()
        __parser.AddParsedSubObject(__ctrl35)
        Dim __ctrl36 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control282()
        __parser.AddParsedSubObject(__ctrl36)
        ' This text input is the one whose DataBinding handler fills it from "taxdesc".
        Dim __ctrl37 As System.Web.UI.HtmlControls.HtmlInputText = Me.__BuildControl__control283()
        __parser.AddParsedSubObject(__ctrl37)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        ' Three hidden fields follow, filled from "taxcode", "taxper" and "splitper" in that
        ' order.
        Dim __ctrl38 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control284()
        __parser.AddParsedSubObject(__ctrl38)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        Dim __ctrl39 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control285()
        __parser.AddParsedSubObject(__ctrl39)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        Dim __ctrl40 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control286()
        __parser.AddParsedSubObject(__ctrl40)
        ' This literal closes the current td and opens the "displayTax" cell, whose display style
        ' comes from the row's "display" value. Every control added after it, up to the closing
        ' literal, sits inside that cell.
        Dim __ctrl41 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control287()
        __parser.AddParsedSubObject(__ctrl41)
        ' "txtLBTottax" comes first in the new cell, before its hidden companions.
        Dim __ctrl42 As System.Web.UI.HtmlControls.HtmlInputText = Me.__BuildControl__control288()
        __parser.AddParsedSubObject(__ctrl42)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        ' Eight hidden fields follow, bound in order to tottaxch, tottaxcr, cgst, cgstch, cgstcr,
        ' sgst, sgstch and sgstcr.
        Dim __ctrl43 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control289()
        __parser.AddParsedSubObject(__ctrl43)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        Dim __ctrl44 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control290()
        __parser.AddParsedSubObject(__ctrl44)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        Dim __ctrl45 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control291()
        __parser.AddParsedSubObject(__ctrl45)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        Dim __ctrl46 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control292()
        __parser.AddParsedSubObject(__ctrl46)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        Dim __ctrl47 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control293()
        __parser.AddParsedSubObject(__ctrl47)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        Dim __ctrl48 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control294()
        __parser.AddParsedSubObject(__ctrl48)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        Dim __ctrl49 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control295()
        __parser.AddParsedSubObject(__ctrl49)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        Dim __ctrl50 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control296()
        __parser.AddParsedSubObject(__ctrl50)
        ' The final literal ends the cell, the row and the body element. Its end tags must balance
        ' the opening tags emitted earlier in this item.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                </td>" & vbCrLf & "                                            </tr>" & vbCrLf & "                                        </body>" & vbCrLf & "                                    "))
    End Sub

    ''' <summary>
    ''' Fills another container with a single literal that closes the table. It holds no data-bound
    ''' controls, so binding leaves its content unchanged.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control297(ByVal __ctrl As System.Web.UI.Control)

        Dim __parser As System.Web.UI.IParserAccessor = __ctrl

        ' Only the table end tag and surrounding whitespace are emitted; the matching opening tag
        ' is not produced by this method.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        </table>" & vbCrLf & "                                    "))
    End Sub

End Class
End Namespace
