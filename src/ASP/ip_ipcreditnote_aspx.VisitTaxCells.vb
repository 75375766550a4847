Option Explicit On

Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
Partial Public Class ip_ipcreditnote_aspx
    Inherits Global.IP_IPCreditNote

    ''' <summary>
    ''' Builds the controls of one repeater row that shows a visit's copay and tax figures, and
    ''' fills them from that row's data item. Each build function creates a literal, a read-only
    ''' text input or a hidden input, sets its fixed attributes and ID, and attaches a DataBinding
    ''' handler. That handler later casts the control's binding container to RepeaterItem, reads one
    ''' named column from DataItem by late-bound indexing, and writes the result as a string. The
    ''' three literals, starting with the one built here, close the previous cell and open the next
    ''' one, and they insert the row's "display" column into that cell's inline display style.
    ''' Handlers run only when DataBind reaches the row; if a request does not bind, nothing here
    ''' assigns the values.
    ''' </summary>
    <DebuggerNonUserCode>
    Private Function __BuildControl__control132() As DataBoundLiteralControl
        ' Two static strings and one bound string, rendered in the order static 0, bound 0, static
        ' 1, so the bound value lands between the two fragments below.
        Dim ctrl As New DataBoundLiteralControl(2, 1)
        ctrl.TemplateControl = Me
        ' This fragment ends with "display: " and the next one begins with the closing quote, so
        ' the bound value completes the style, e.g. "none" renders display: none">.
        ctrl.SetStaticString(0, vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 6%; text-align: right; display: ")
        ctrl.SetStaticString(1, """>" & vbCrLf & "                                                    ")
        AddHandler ctrl.DataBinding, AddressOf __DataBind__control132
        Return ctrl
    End Function

    ''' <summary>
    ''' The late-bound dataItem("display") call needs Option Strict Off. It works on any item with a
    ''' default string indexer, such as a DataRowView. Convert.ToString turns Nothing or DBNull into
    ''' an empty string, which leaves the style as "display: " with the browser default.
    ''' </summary>
    Public Sub __DataBind__control132(sender As Object, e As EventArgs)
        Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        ' The CType throws InvalidCastException if this control is ever placed outside a
        ' RepeaterItem, for example directly on the page.
        Dim container As RepeaterItem = CType(literal.BindingContainer, RepeaterItem)
        Dim dataItem As Object = container.DataItem
        literal.SetDataBoundString(0, Convert.ToString(dataItem("display"), CultureInfo.CurrentCulture))
    End Sub

    <DebuggerNonUserCode>
    Private Function __BuildControl__control133() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        ctrl.TemplateControl = Me
        ' Attributes set through IAttributeAccessor go into the Attributes collection and are
        ' rendered verbatim, so readonly stops typing in the browser. The value still posts back
        ' with the form.
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        ' The same ID repeats in every row. The rows stay distinct because each RepeaterItem is a
        ' naming container that prefixes ClientID and UniqueID.
        ctrl.ID = "visittblCOPAY"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Dlbl rptlabel decimalPoint")
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control133
        Return ctrl
    End Function

    ''' <summary>
    ''' Fills the copay box. Because CurrentCulture is passed, a numeric column formats per the
    ''' request culture, e.g. 12.5 renders as "12,5" under a comma-decimal culture.
    ''' </summary>
    Public Sub __DataBinding__control133(sender As Object, e As EventArgs)
        Dim input As HtmlInputText = CType(sender, HtmlInputText)
        Dim container As RepeaterItem = CType(input.BindingContainer, RepeaterItem)
        Dim dataItem As Object = container.DataItem
        input.Value = Convert.ToString(dataItem("copay"), CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Hidden field carrying the row's copayperc value; it renders no visible markup.
    ''' </summary>
    <DebuggerNonUserCode>
    Private Function __BuildControl__control134() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidvisitcopayperc"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control134
        Return ctrl
    End Function

    ''' <summary>
    ''' Same binding pattern as the copay box, reading "copayperc"; a missing column name raises an
    ''' exception from the data item's indexer at bind time.
    ''' </summary>
    Public Sub __DataBinding__control134(sender As Object, e As EventArgs)
        Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(hidden.BindingContainer, RepeaterItem)
        Dim dataItem As Object = container.DataItem
        hidden.Value = Convert.ToString(dataItem("copayperc"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode>
    Private Function __BuildControl__control135() As DataBoundLiteralControl
        Dim ctrl As New DataBoundLiteralControl(2, 1)
        ctrl.TemplateControl = Me
        ' Same layout as the first literal, except the cell is left-aligned with padding and has
        ' class displayTax. Its visibility follows the same "display" column.
        ctrl.SetStaticString(0, vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 6%; text-align: left; padding-left: 8px; display: ")
        ctrl.SetStaticString(1, """ class=""displayTax"">" & vbCrLf & "                                                    ")
        AddHandler ctrl.DataBinding, AddressOf __DataBind__control135
        Return ctrl
    End Function

    ''' <summary>
    ''' Uses the same "display" column as the first literal, so a single value shows or hides every
    ''' cell that these literals open.
    ''' </summary>
    Public Sub __DataBind__control135(sender As Object, e As EventArgs)
        Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As RepeaterItem = CType(literal.BindingContainer, RepeaterItem)
        Dim dataItem As Object = container.DataItem
        literal.SetDataBoundString(0, Convert.ToString(dataItem("display"), CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Read-only, left-aligned text input that shows the tax description rather than a number.
    ''' </summary>
    <DebuggerNonUserCode>
    Private Function __BuildControl__control136() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-align: left")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.ID = "txtVisitTax"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", " rptlabel")
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control136
        Return ctrl
    End Function

    ''' <summary>
    ''' Text columns pass through Convert.ToString unchanged, so culture affects only numeric or
    ''' date values here.
    ''' </summary>
    Public Sub __DataBinding__control136(sender As Object, e As EventArgs)
        Dim input As HtmlInputText = CType(sender, HtmlInputText)
        Dim container As RepeaterItem = CType(input.BindingContainer, RepeaterItem)
        Dim dataItem As Object = container.DataItem
        input.Value = Convert.ToString(dataItem("taxdesc"), CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Hidden field holding the tax code that goes with the description shown beside it.
    ''' </summary>
    <DebuggerNonUserCode>
    Private Function __BuildControl__control137() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.ID = "hidVisitTaxCode"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", " rptlabel")
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control137
        Return ctrl
    End Function

    ''' <summary>
    ''' Writes "taxcode" into the hidden field; an empty string results when the column is DBNull.
    ''' </summary>
    Public Sub __DataBinding__control137(sender As Object, e As EventArgs)
        Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(hidden.BindingContainer, RepeaterItem)
        Dim dataItem As Object = container.DataItem
        hidden.Value = Convert.ToString(dataItem("taxcode"), CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Hidden field for the row's taxper value, carried in the same cell as the description.
    ''' </summary>
    <DebuggerNonUserCode>
    Private Function __BuildControl__control138() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.ID = "hidVisitTaxPer"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Dlbl rptlabel")
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control138
        Return ctrl
    End Function

    ''' <summary>
    ''' Like the other numeric fields, the value is stored in the current culture's format. Any code
    ''' that parses it must use the same culture.
    ''' </summary>
    Public Sub __DataBinding__control138(sender As Object, e As EventArgs)
        Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(hidden.BindingContainer, RepeaterItem)
        Dim dataItem As Object = container.DataItem
        hidden.Value = Convert.ToString(dataItem("taxper"), CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Hidden field for splitper, the last value in the description cell before the next literal
    ''' closes it.
    ''' </summary>
    <DebuggerNonUserCode>
    Private Function __BuildControl__control139() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.ID = "hidVisitSplitPer"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Dlbl rptlabel")
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control139
        Return ctrl
    End Function

    ''' <summary>
    ''' Reads "splitper"; the binding order among these handlers follows control-tree order, but
    ''' each writes only its own control.
    ''' </summary>
    Public Sub __DataBinding__control139(sender As Object, e As EventArgs)
        Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(hidden.BindingContainer, RepeaterItem)
        Dim dataItem As Object = container.DataItem
        hidden.Value = Convert.ToString(dataItem("splitper"), CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Third cell opener: right-aligned, class displayTax, visibility again taken from "display".
    ''' </summary>
    <DebuggerNonUserCode>
    Private Function __BuildControl__control140() As DataBoundLiteralControl
        Dim ctrl As New DataBoundLiteralControl(2, 1)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 6%; text-align: right; display: ")
        ctrl.SetStaticString(1, """ class=""displayTax"">" & vbCrLf & "                                                    ")
        AddHandler ctrl.DataBinding, AddressOf __DataBind__control140
        Return ctrl
    End Function

    ''' <summary>
    ''' Same binding as the other two literals, so all three opened cells share one visibility
    ''' setting per row.
    ''' </summary>
    Public Sub __DataBind__control140(sender As Object, e As EventArgs)
        Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As RepeaterItem = CType(literal.BindingContainer, RepeaterItem)
        Dim dataItem As Object = container.DataItem
        literal.SetDataBoundString(0, Convert.ToString(dataItem("display"), CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Read-only text input that shows the row's total tax; its class string keeps its leading
    ''' spaces as written.
    ''' </summary>
    <DebuggerNonUserCode>
    Private Function __BuildControl__control141() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.ID = "txtVisitTotTax"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "  rptlabel")
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control141
        Return ctrl
    End Function

    ''' <summary>
    ''' Fills the total-tax box from "tottax" using the request culture.
    ''' </summary>
    Public Sub __DataBinding__control141(sender As Object, e As EventArgs)
        Dim input As HtmlInputText = CType(sender, HtmlInputText)
        Dim container As RepeaterItem = CType(input.BindingContainer, RepeaterItem)
        Dim dataItem As Object = container.DataItem
        input.Value = Convert.ToString(dataItem("tottax"), CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Hidden field for tottaxch, one of the two companion values kept next to the visible total.
    ''' </summary>
    <DebuggerNonUserCode>
    Private Function __BuildControl__control142() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.ID = "hidVisitTotTaxCH"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Dlbl rptlabel")
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control142
        Return ctrl
    End Function

    ''' <summary>
    ''' Reads "tottaxch"; on postback the browser sends this value back under the row-prefixed
    ''' UniqueID.
    ''' </summary>
    Public Sub __DataBinding__control142(sender As Object, e As EventArgs)
        Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(hidden.BindingContainer, RepeaterItem)
        Dim dataItem As Object = container.DataItem
        hidden.Value = Convert.ToString(dataItem("tottaxch"), CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Hidden field for tottaxcr, paired with the tottaxch field above.
    ''' </summary>
    <DebuggerNonUserCode>
    Private Function __BuildControl__control143() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.ID = "hidVisitTotTaxCR"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Dlbl rptlabel")
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control143
        Return ctrl
    End Function

    ''' <summary>
    ''' Reads "tottaxcr" with the same null and culture handling as the other fields.
    ''' </summary>
    Public Sub __DataBinding__control143(sender As Object, e As EventArgs)
        Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(hidden.BindingContainer, RepeaterItem)
        Dim dataItem As Object = container.DataItem
        hidden.Value = Convert.ToString(dataItem("tottaxcr"), CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Hidden cgst field; it and the following cgstch and cgstcr fields follow the same trio
    ''' pattern as the total-tax fields.
    ''' </summary>
    <DebuggerNonUserCode>
    Private Function __BuildControl__control144() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.ID = "hidVisitCgst"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Dlbl rptlabel")
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control144
        Return ctrl
    End Function

    ''' <summary>
    ''' Writes "cgst" as a culture-formatted string; Nothing or DBNull gives an empty value.
    ''' </summary>
    Public Sub __DataBinding__control144(sender As Object, e As EventArgs)
        Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(hidden.BindingContainer, RepeaterItem)
        Dim dataItem As Object = container.DataItem
        hidden.Value = Convert.ToString(dataItem("cgst"), CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Hidden field for the cgstch companion of cgst.
    ''' </summary>
    <DebuggerNonUserCode>
    Private Function __BuildControl__control145() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.ID = "hidVisitCgstCH"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Dlbl rptlabel")
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control145
        Return ctrl
    End Function

    ''' <summary>
    ''' Reads "cgstch" from the same row item as every other handler in this set.
    ''' </summary>
    Public Sub __DataBinding__control145(sender As Object, e As EventArgs)
        Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(hidden.BindingContainer, RepeaterItem)
        Dim dataItem As Object = container.DataItem
        hidden.Value = Convert.ToString(dataItem("cgstch"), CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Hidden field for the cgstcr companion of cgst.
    ''' </summary>
    <DebuggerNonUserCode>
    Private Function __BuildControl__control146() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.ID = "hidVisitCgstCR"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Dlbl rptlabel")
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control146
        Return ctrl
    End Function

    ''' <summary>
    ''' Reads "cgstcr"; the cast to RepeaterItem has the same requirement as in the other handlers.
    ''' </summary>
    Public Sub __DataBinding__control146(sender As Object, e As EventArgs)
        Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(hidden.BindingContainer, RepeaterItem)
        Dim dataItem As Object = container.DataItem
        hidden.Value = Convert.ToString(dataItem("cgstcr"), CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Hidden sgst field, which opens a trio that mirrors the cgst fields.
    ''' </summary>
    <DebuggerNonUserCode>
    Private Function __BuildControl__control147() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.ID = "hidVisitSgst"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Dlbl rptlabel")
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control147
        Return ctrl
    End Function

    ''' <summary>
    ''' Writes "sgst" with the shared culture and null handling.
    ''' </summary>
    Public Sub __DataBinding__control147(sender As Object, e As EventArgs)
        Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(hidden.BindingContainer, RepeaterItem)
        Dim dataItem As Object = container.DataItem
        hidden.Value = Convert.ToString(dataItem("sgst"), CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Hidden field for the sgstch companion of sgst.
    ''' </summary>
    <DebuggerNonUserCode>
    Private Function __BuildControl__control148() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.ID = "hidVisitSgstCH"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Dlbl rptlabel")
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control148
        Return ctrl
    End Function

    ''' <summary>
    ''' Reads "sgstch" from the row's data item.
    ''' </summary>
    Public Sub __DataBinding__control148(sender As Object, e As EventArgs)
        Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(hidden.BindingContainer, RepeaterItem)
        Dim dataItem As Object = container.DataItem
        hidden.Value = Convert.ToString(dataItem("sgstch"), CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Hidden field for the sgstcr companion, the last control built in this set.
    ''' </summary>
    <DebuggerNonUserCode>
    Private Function __BuildControl__control149() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.ID = "hidVisitSgstCR"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Dlbl rptlabel")
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control149
        Return ctrl
    End Function

    ''' <summary>
    ''' Reads "sgstcr". Adding another column means adding both a build function and a handler in
    ''' this same pattern, and adding the new control to the row.
    ''' </summary>
    Public Sub __DataBinding__control149(sender As Object, e As EventArgs)
        Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(hidden.BindingContainer, RepeaterItem)
        Dim dataItem As Object = container.DataItem
        hidden.Value = Convert.ToString(dataItem("sgstcr"), CultureInfo.CurrentCulture)
    End Sub
End Class
End Namespace
