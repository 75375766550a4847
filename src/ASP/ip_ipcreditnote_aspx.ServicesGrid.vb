' Builds the services repeater on the credit note page: the repeater itself, its item and footer
' templates, the per-row controls the item template creates, and two page-level read-only total
' fields. Each time the repeater creates an item, the item template builder instantiates a fresh
' set of inputs and literal fragments in a fixed order and attaches a DataBinding handler to each
' bound control. When the repeater is data-bound, each handler reads one named field from the
' current row's DataItem, formats it with the current culture, and writes it into the control's
' value or markup. The order of the AddParsedSubObject calls is the rendered HTML order, so the
' literal fragments and inputs together form one table row per data item.
Imports System.Web.UI

Namespace ASP
Partial Class ip_ipcreditnote_aspx
    Inherits Global.IP_IPCreditNote

    ''' <summary>
    ''' DataBinding handler for the hidden input built by control90; it runs once per repeater row
    ''' when the repeater binds, and copies that row's taxper field into the input's value.
    ''' </summary>
    Public Sub __DataBinding__control90(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim dataBindingExpressionBuilderTarget As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        dataBindingExpressionBuilderTarget = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        ' The cast only succeeds while the control sits inside a repeater template, because
        ' BindingContainer is then the RepeaterItem that owns the row; moving the control outside
        ' the repeater makes this cast throw during binding.
        Container = CType(dataBindingExpressionBuilderTarget.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' DataItem is read late-bound by field name, so a misspelled or absent field shows up as a
        ' runtime error during DataBind, not at build time; CurrentCulture decides number
        ' formatting, e.g. a decimal 18.5 renders as 18,5 under a culture with a comma decimal
        ' separator.
        dataBindingExpressionBuilderTarget.Value = Global.System.Convert.ToString(Container.DataItem("taxper"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds a literal with two fixed HTML fragments and one bound slot, used to close the
    ''' previous cell and open the tax cell whose visibility comes from the row's data.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control91() As Global.System.Web.UI.DataBoundLiteralControl
        Dim __ctrl As Global.System.Web.UI.DataBoundLiteralControl
        ' The arguments give two static strings and one data-bound string; on render they
        ' interleave as static 0, bound 0, static 1.
        __ctrl = New Global.System.Web.UI.DataBoundLiteralControl(2, 1)

        __ctrl.TemplateControl = Me
        ' The first fragment ends the preceding cell and opens the right-aligned tax cell,
        ' stopping right after "display: " so the bound value completes the CSS display property.
        __ctrl.SetStaticString(0, vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 6%; text-align: right; display: ")
        ' The second fragment closes the style attribute and adds the displayTax class, so the
        ' bound value lands between the two fragments inside the quoted style.
        __ctrl.SetStaticString(1, """ class=""displayTax"">" & vbCrLf & "                                                    ")
        ' Without this handler the bound slot stays unset and the cell's style would end at
        ' "display: " with no value.
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control91

        Return __ctrl
    End Function

    ''' <summary>
    ''' Fills the literal's single bound slot from the row's display field.
    ''' </summary>
    Public Sub __DataBind__control91(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim target As Global.System.Web.UI.DataBoundLiteralControl
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        target = CType(sender, Global.System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' Example: if display is "none" for a row, the cell renders as style="width: 6%;
        ' text-align: right; display: none" and is hidden; any other CSS display keyword is
        ' written the same way.
        target.SetDataBoundString(0, Global.System.Convert.ToString(Container.DataItem("display"), Global.System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Builds the visible, read-only text box that shows the row's total tax, right-aligned.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control92() As Global.System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me
        ' Attributes set through IAttributeAccessor are kept as plain attributes and rendered as
        ' given, so readonly and style here reach the browser unchanged.
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align: right")
        ' Every row reuses this ID; the RepeaterItem is a naming container, so the rendered client
        ' IDs still differ per row.
        __ctrl.ID = "txtServiceTotTax"
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "  rptlabel")
        ' The value is only filled when the repeater binds; a row created without binding keeps
        ' the input empty.
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control92

        Return __ctrl
    End Function

    ''' <summary>
    ''' Copies the row's tottax field into the visible total-tax box, formatted with the current
    ''' culture.
    ''' </summary>
    Public Sub __DataBinding__control92(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim dataBindingExpressionBuilderTarget As Global.System.Web.UI.HtmlControls.HtmlInputText
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        dataBindingExpressionBuilderTarget = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(dataBindingExpressionBuilderTarget.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        dataBindingExpressionBuilderTarget.Value = Global.System.Convert.ToString(Container.DataItem("tottax"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds a hidden input carrying the row's tottaxch value; the Dlbl and rptlabel classes are
    ''' written as given, leading space included.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control93() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ' readonly has no effect on user input for a hidden field but is still rendered as an
        ' attribute.
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        __ctrl.ID = "hidServiceTotTaxCH"
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", " Dlbl rptlabel")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control93

        Return __ctrl
    End Function

    ''' <summary>
    ''' Binds tottaxch from the current row into the hidden input built by control93.
    ''' </summary>
    Public Sub __DataBinding__control93(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim dataBindingExpressionBuilderTarget As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        dataBindingExpressionBuilderTarget = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(dataBindingExpressionBuilderTarget.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        dataBindingExpressionBuilderTarget.Value = Global.System.Convert.ToString(Container.DataItem("tottaxch"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the hidden input that carries the row's tottaxcr value, following the same pattern as
    ''' its tottaxch sibling.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control94() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        __ctrl.ID = "hidServiceTotTaxCR"
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", " Dlbl rptlabel")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control94

        Return __ctrl
    End Function

    ''' <summary>
    ''' Binds tottaxcr from the current row into the hidden input built by control94.
    ''' </summary>
    Public Sub __DataBinding__control94(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim dataBindingExpressionBuilderTarget As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        dataBindingExpressionBuilderTarget = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(dataBindingExpressionBuilderTarget.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        dataBindingExpressionBuilderTarget.Value = Global.System.Convert.ToString(Container.DataItem("tottaxcr"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the hidden input for the row's cgst field; this and the five following inputs share
    ''' the same attributes and differ only in ID and bound field.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control95() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        __ctrl.ID = "hidServiceCgst"
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "Dlbl rptlabel")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control95

        Return __ctrl
    End Function

    ''' <summary>
    ''' Binds cgst from the current row, formatted with the current culture.
    ''' </summary>
    Public Sub __DataBinding__control95(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim dataBindingExpressionBuilderTarget As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        dataBindingExpressionBuilderTarget = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(dataBindingExpressionBuilderTarget.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        dataBindingExpressionBuilderTarget.Value = Global.System.Convert.ToString(Container.DataItem("cgst"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the hidden input for the row's cgstch field.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control96() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        __ctrl.ID = "hidServiceCgstCH"
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "Dlbl rptlabel")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control96

        Return __ctrl
    End Function

    ''' <summary>
    ''' Binds cgstch from the current row into the hidden input built by control96.
    ''' </summary>
    Public Sub __DataBinding__control96(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim dataBindingExpressionBuilderTarget As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        dataBindingExpressionBuilderTarget = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(dataBindingExpressionBuilderTarget.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        dataBindingExpressionBuilderTarget.Value = Global.System.Convert.ToString(Container.DataItem("cgstch"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the hidden input for the row's cgstcr field.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control97() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        __ctrl.ID = "hidServiceCgstCR"
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "Dlbl rptlabel")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control97

        Return __ctrl
    End Function

    ''' <summary>
    ''' Binds cgstcr from the current row into the hidden input built by control97.
    ''' </summary>
    Public Sub __DataBinding__control97(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim dataBindingExpressionBuilderTarget As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        dataBindingExpressionBuilderTarget = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(dataBindingExpressionBuilderTarget.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        dataBindingExpressionBuilderTarget.Value = Global.System.Convert.ToString(Container.DataItem("cgstcr"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the hidden input for the row's sgst field.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control98() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        __ctrl.ID = "hidServiceSgst"
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "Dlbl rptlabel")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control98

        Return __ctrl
    End Function

    ''' <summary>
    ''' Binds sgst from the current row into the hidden input built by control98.
    ''' </summary>
    Public Sub __DataBinding__control98(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim dataBindingExpressionBuilderTarget As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        dataBindingExpressionBuilderTarget = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(dataBindingExpressionBuilderTarget.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        dataBindingExpressionBuilderTarget.Value = Global.System.Convert.ToString(Container.DataItem("sgst"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the hidden input for the row's sgstch field.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control99() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        __ctrl.ID = "hidServiceSgstCH"
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "Dlbl rptlabel")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control99

        Return __ctrl
    End Function

    ''' <summary>
    ''' Binds sgstch from the current row into the hidden input built by control99.
    ''' </summary>
    Public Sub __DataBinding__control99(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim dataBindingExpressionBuilderTarget As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        dataBindingExpressionBuilderTarget = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(dataBindingExpressionBuilderTarget.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        dataBindingExpressionBuilderTarget.Value = Global.System.Convert.ToString(Container.DataItem("sgstch"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the hidden input for the row's sgstcr field.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control100() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        __ctrl.ID = "hidServiceSgstCR"
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "Dlbl rptlabel")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control100

        Return __ctrl
    End Function

    ''' <summary>
    ''' Binds sgstcr from the current row into the hidden input built by control100.
    ''' </summary>
    Public Sub __DataBinding__control100(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim dataBindingExpressionBuilderTarget As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        dataBindingExpressionBuilderTarget = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(dataBindingExpressionBuilderTarget.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        dataBindingExpressionBuilderTarget.Value = Global.System.Convert.ToString(Container.DataItem("sgstcr"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the last hidden input in the row, carrying the splitper field.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control101() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        __ctrl.ID = "hidServiceSplitPer"
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "Dlbl rptlabel")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control101

        Return __ctrl
    End Function

    ''' <summary>
    ''' Binds splitper from the current row; like its siblings, the raw field value is written with
    ''' no rounding or format string.
    ''' </summary>
    Public Sub __DataBinding__control101(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim dataBindingExpressionBuilderTarget As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        dataBindingExpressionBuilderTarget = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(dataBindingExpressionBuilderTarget.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        dataBindingExpressionBuilderTarget.Value = Global.System.Convert.ToString(Container.DataItem("splitper"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Item template body: the repeater calls it once per item with that item's container, so every
    ''' row gets its own new set of controls and its own DataBinding handlers.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControl__control53(ByVal __ctrl As Global.System.Web.UI.Control)

        Dim __ctrl1 As Global.System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control54()
        ' Adding children through IParserAccessor places them in the container's control
        ' collection in call order, which is also the order they render in.
        Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)

        ' Each builder result is added right away; reordering these calls reorders the row's HTML
        ' and can split the cell markup that the data-bound literals open and close.
        __parser.AddParsedSubObject(__ctrl1)
        Dim __ctrl2 As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl2 = Me.__BuildControl__control55()
        __parser.AddParsedSubObject(__ctrl2)
        Dim __ctrl3 As Global.System.Web.UI.DataBoundLiteralControl
        __ctrl3 = Me.__BuildControl__control56()
        __parser.AddParsedSubObject(__ctrl3)
        Dim __ctrl4 As Global.System.Web.UI.HtmlControls.HtmlInputText
        __ctrl4 = Me.__BuildControl__control57()
        __parser.AddParsedSubObject(__ctrl4)
        ' These literals add only a line break and indentation between adjacent inputs, so
        ' removing them changes whitespace but not structure.
        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        Dim __ctrl5 As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl5 = Me.__BuildControl__control58()
        __parser.AddParsedSubObject(__ctrl5)
        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        Dim __ctrl6 As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl6 = Me.__BuildControl__control59()
        __parser.AddParsedSubObject(__ctrl6)
        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        Dim __ctrl7 As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl7 = Me.__BuildControl__control60()
        __parser.AddParsedSubObject(__ctrl7)
        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        Dim __ctrl8 As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl8 = Me.__BuildControl__control61()
        __parser.AddParsedSubObject(__ctrl8)
        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        Dim __ctrl9 As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl9 = Me.__BuildControl__control62()
        __parser.AddParsedSubObject(__ctrl9)
        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        Dim __ctrl10 As Global.System.Web.UI.HtmlControls.HtmlImage
        __ctrl10 = Me.__BuildControl__control63()
        ' The image is added directly after the hidden inputs; the literal added next follows it
        ' in the markup.
        __parser.AddParsedSubObject(__ctrl10)
        Dim __ctrl11 As Global.System.Web.UI.DataBoundLiteralControl
        __ctrl11 = Me.__BuildControl__control64()
        ' From here on, data-bound literals and text inputs alternate, each literal closing one
        ' cell and opening the next around the input that follows.
        __parser.AddParsedSubObject(__ctrl11)
        Dim __ctrl12 As Global.System.Web.UI.HtmlControls.HtmlInputText
        __ctrl12 = Me.__BuildControl__control65()
        __parser.AddParsedSubObject(__ctrl12)
        Dim __ctrl13 As Global.System.Web.UI.DataBoundLiteralControl
        __ctrl13 = Me.__BuildControl__control66()
        __parser.AddParsedSubObject(__ctrl13)
        Dim __ctrl14 As Global.System.Web.UI.HtmlControls.HtmlInputText
        __ctrl14 = Me.__BuildControl__control67()
        __parser.AddParsedSubObject(__ctrl14)
        Dim __ctrl15 As Global.System.Web.UI.DataBoundLiteralControl
        __ctrl15 = Me.__BuildControl__control68()
        __parser.AddParsedSubObject(__ctrl15)
        Dim __ctrl16 As Global.System.Web.UI.HtmlControls.HtmlInputText
        __ctrl16 = Me.__BuildControl__control69()
        __parser.AddParsedSubObject(__ctrl16)
        Dim __ctrl17 As Global.System.Web.UI.DataBoundLiteralControl
        __ctrl17 = Me.__BuildControl__control70()
        __parser.AddParsedSubObject(__ctrl17)
        Dim __ctrl18 As Global.System.Web.UI.HtmlControls.HtmlInputText
        __ctrl18 = Me.__BuildControl__control71()
        __parser.AddParsedSubObject(__ctrl18)
        Dim __ctrl19 As Global.System.Web.UI.DataBoundLiteralControl
        __ctrl19 = Me.__BuildControl__control72()
        __parser.AddParsedSubObject(__ctrl19)
        Dim __ctrl20 As Global.System.Web.UI.HtmlControls.HtmlInputText
        __ctrl20 = Me.__BuildControl__control73()
        __parser.AddParsedSubObject(__ctrl20)
        Dim __ctrl21 As Global.System.Web.UI.DataBoundLiteralControl
        __ctrl21 = Me.__BuildControl__control74()
        __parser.AddParsedSubObject(__ctrl21)
        Dim __ctrl22 As Global.System.Web.UI.HtmlControls.HtmlInputText
        __ctrl22 = Me.__BuildControl__control75()
        __parser.AddParsedSubObject(__ctrl22)
        Dim __ctrl23 As Global.System.Web.UI.DataBoundLiteralControl
        __ctrl23 = Me.__BuildControl__control76()
        __parser.AddParsedSubObject(__ctrl23)
        Dim __ctrl24 As Global.System.Web.UI.HtmlControls.HtmlInputText
        __ctrl24 = Me.__BuildControl__control77()
        __parser.AddParsedSubObject(__ctrl24)
        Dim __ctrl25 As Global.System.Web.UI.DataBoundLiteralControl
        __ctrl25 = Me.__BuildControl__control78()
        __parser.AddParsedSubObject(__ctrl25)
        Dim __ctrl26 As Global.System.Web.UI.HtmlControls.HtmlInputText
        __ctrl26 = Me.__BuildControl__control79()
        __parser.AddParsedSubObject(__ctrl26)
        Dim __ctrl27 As Global.System.Web.UI.DataBoundLiteralControl
        __ctrl27 = Me.__BuildControl__control80()
        __parser.AddParsedSubObject(__ctrl27)
        Dim __ctrl28 As Global.System.Web.UI.HtmlControls.HtmlInputText
        __ctrl28 = Me.__BuildControl__control81()
        __parser.AddParsedSubObject(__ctrl28)
        Dim __ctrl29 As Global.System.Web.UI.DataBoundLiteralControl
        __ctrl29 = Me.__BuildControl__control82()
        __parser.AddParsedSubObject(__ctrl29)
        Dim __ctrl30 As Global.System.Web.UI.HtmlControls.HtmlInputText
        __ctrl30 = Me.__BuildControl__control83()
        __parser.AddParsedSubObject(__ctrl30)
        Dim __ctrl31 As Global.System.Web.UI.DataBoundLiteralControl
        __ctrl31 = Me.__BuildControl__control84()
        __parser.AddParsedSubObject(__ctrl31)
        Dim __ctrl32 As Global.System.Web.UI.HtmlControls.HtmlInputText
        __ctrl32 = Me.__BuildControl__control85()
        __parser.AddParsedSubObject(__ctrl32)
        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        Dim __ctrl33 As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl33 = Me.__BuildControl__control86()
        ' This hidden input sits between two cell fragments, so it renders in the same cell as the
        ' preceding visible input.
        __parser.AddParsedSubObject(__ctrl33)
        Dim __ctrl34 As Global.System.Web.UI.DataBoundLiteralControl
        __ctrl34 = Me.__BuildControl__control87()
        __parser.AddParsedSubObject(__ctrl34)
        Dim __ctrl35 As Global.System.Web.UI.HtmlControls.HtmlInputText
        __ctrl35 = Me.__BuildControl__control88()
        __parser.AddParsedSubObject(__ctrl35)
        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        Dim __ctrl36 As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl36 = Me.__BuildControl__control89()
        __parser.AddParsedSubObject(__ctrl36)
        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        Dim __ctrl37 As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl37 = Me.__BuildControl__control90()
        ' The hidden taxper input ends the current cell's contents before the literal built by
        ' control91 closes that cell and opens the tax cell.
        __parser.AddParsedSubObject(__ctrl37)
        Dim __ctrl38 As Global.System.Web.UI.DataBoundLiteralControl
        __ctrl38 = Me.__BuildControl__control91()
        ' control91's literal starts the cell whose display style comes from the row, so the
        ' total-tax box and every hidden input after it share that cell's visibility.
        __parser.AddParsedSubObject(__ctrl38)
        Dim __ctrl39 As Global.System.Web.UI.HtmlControls.HtmlInputText
        __ctrl39 = Me.__BuildControl__control92()
        ' The visible total-tax box is the only visible control inside that data-controlled cell.
        __parser.AddParsedSubObject(__ctrl39)
        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        Dim __ctrl40 As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl40 = Me.__BuildControl__control93()
        ' The hidden tax inputs follow in the order tottaxch, tottaxcr, cgst, cgstch, cgstcr,
        ' sgst, sgstch, sgstcr, splitper, each separated by a whitespace literal.
        __parser.AddParsedSubObject(__ctrl40)
        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        Dim __ctrl41 As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl41 = Me.__BuildControl__control94()
        __parser.AddParsedSubObject(__ctrl41)
        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        Dim __ctrl42 As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl42 = Me.__BuildControl__control95()
        __parser.AddParsedSubObject(__ctrl42)
        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        Dim __ctrl43 As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl43 = Me.__BuildControl__control96()
        __parser.AddParsedSubObject(__ctrl43)
        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        Dim __ctrl44 As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl44 = Me.__BuildControl__control97()
        __parser.AddParsedSubObject(__ctrl44)
        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        Dim __ctrl45 As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl45 = Me.__BuildControl__control98()
        __parser.AddParsedSubObject(__ctrl45)
        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        Dim __ctrl46 As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl46 = Me.__BuildControl__control99()
        __parser.AddParsedSubObject(__ctrl46)
        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        Dim __ctrl47 As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl47 = Me.__BuildControl__control100()
        __parser.AddParsedSubObject(__ctrl47)
        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        Dim __ctrl48 As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl48 = Me.__BuildControl__control101()
        __parser.AddParsedSubObject(__ctrl48)
        ' The final fragment closes the tax cell and the row, ending each item's markup after the
        ' splitper input.
        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                </td>" & vbCrLf & "                                            </tr>" & vbCrLf & "                                        </body>" & vbCrLf & "                                    "))
    End Sub

    ''' <summary>
    ''' Footer template body: rendered once after all items, it only emits the closing table tag
    ''' with surrounding whitespace.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControl__control102(ByVal __ctrl As Global.System.Web.UI.Control)

        Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                        </table>" & vbCrLf & "                                    "))

    End Sub

    ''' <summary>
    ''' Creates the services repeater, stores it in the page's rptservices field, and attaches
    ''' header, item and footer templates.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlrptservices() As Global.System.Web.UI.WebControls.Repeater
        Dim __ctrl As Global.System.Web.UI.WebControls.Repeater
        __ctrl = New Global.System.Web.UI.WebControls.Repeater

        ' The field is assigned before the templates are set, so page code reading rptservices
        ' gets this same instance.
        Me.rptservices = __ctrl
        __ctrl.TemplateControl = Me
        ' CompiledTemplateBuilder wraps the builder method as an ITemplate; the repeater calls it
        ' through InstantiateIn, once for the header.
        Dim __template_HeaderTemplate As Global.System.Web.UI.ITemplate = New Global.System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControl__control52)
        __ctrl.HeaderTemplate = __template_HeaderTemplate
        ' The item template runs per data item, so the per-row controls above are created anew for
        ' every row bound.
        Dim __template_ItemTemplate As Global.System.Web.UI.ITemplate = New Global.System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControl__control53)
        __ctrl.ItemTemplate = __template_ItemTemplate
        ' The footer builder emits only closing markup, so the header and item output must supply
        ' the matching opening table markup for the HTML to be well formed.
        Dim __template_FooterTemplate As Global.System.Web.UI.ITemplate = New Global.System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControl__control102)
        __ctrl.FooterTemplate = __template_FooterTemplate
        ' The ID is set last; it is also the prefix of every row control's rendered client ID.
        __ctrl.ID = "rptservices"

        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the page-level services total-discount box, stores it in servicesTOTDSC, and starts
    ''' it at "0".
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlservicesTOTDSC() As Global.System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputText

        Me.servicesTOTDSC = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        __ctrl.ID = "servicesTOTDSC"
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "")
        ' "0" is the initial rendered value; a value changed on the client or set by page code
        ' after this replaces it.
        __ctrl.Value = "0"
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", " Dtxt decimalPoint")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "off")
        ' readonly keeps the browser user from editing the box, while script and server code can
        ' still set its value.
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        ' Returning false from onkeypress cancels each key press in the browser, a second guard
        ' beside readonly.
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return false;")

        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the page-level services net-amount box in the same way as the discount box, stored in
    ''' servicesTOTNETAMNT.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlservicesTOTNETAMNT() As Global.System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputText

        Me.servicesTOTNETAMNT = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        __ctrl.ID = "servicesTOTNETAMNT"
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "")
        ' Starts at "0" so the box shows a number before any value is computed or posted back.
        __ctrl.Value = "0"
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", " Dtxt decimalPoint")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        ' Key presses are cancelled on the client, so this box can change only through script or
        ' server code.
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return false;")

        Return __ctrl
    End Function

End Class
End Namespace
