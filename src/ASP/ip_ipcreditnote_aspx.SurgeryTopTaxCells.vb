Option Explicit On


Namespace ASP
Partial Public Class ip_ipcreditnote_aspx
    Inherits Global.IP_IPCreditNote

    ''' <summary>
    ''' Builds the cells of one Repeater row that show surgery amounts and tax figures, and fills
    ''' them from that row's data item when the Repeater binds. Each builder function creates one
    ''' HTML input or literal, sets its attributes and ID, points it at this page and attaches a
    ''' DataBinding handler. That handler later finds the enclosing RepeaterItem through
    ''' BindingContainer, reads one named column from its DataItem, and writes the text into the
    ''' control. The literal pieces between the inputs close one table cell and open the next, and
    ''' each opened cell takes its CSS display value from the row's display column. Values are
    ''' turned to text with the current culture, so the readonly boxes and hidden fields hold
    ''' numbers in the request's format.
    ''' </summary>
    Public Sub __DataBind__control175(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim container As Global.System.Web.UI.WebControls.RepeaterItem
        ' The cast assumes this handler is attached only to a DataBoundLiteralControl; any other
        ' sender throws InvalidCastException before anything is written.
        Dim target As Global.System.Web.UI.DataBoundLiteralControl = CType(sender, Global.System.Web.UI.DataBoundLiteralControl)
        ' BindingContainer is the RepeaterItem whose template produced this literal, so the cast
        ' fails if the same literal is placed outside a Repeater item template.
        container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' Fills the single data-bound slot, which renders between the literal's two static
        ' strings, so the row's display column becomes the CSS display value of the cell being
        ' opened. The lookup is late-bound, so DataItem must expose a default property taking a
        ' column name. A DBNull value converts to an empty string, which leaves an empty display
        ' declaration that the browser ignores.
        target.SetDataBoundString(0, Global.System.Convert.ToString(container.DataItem("display"), Global.System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Creates the readonly text box surgeryREFNET that shows the row's RefNetAmnt column; the Dlbl
    ''' and decimalPoint classes set it apart from the description and total-tax boxes further down,
    ''' which carry only rptlabel.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control176() As Global.System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlInputText()
        ' Setting TemplateControl makes lookups that go through this property resolve against this
        ' page, not against the Repeater that will host the control.
        ctrl.TemplateControl = Me
        ' Attributes set through IAttributeAccessor go straight into the Attributes collection and
        ' are rendered as given. Readonly stops the user from editing the box, but the browser
        ' still submits its value with the form.
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        ' Every row reuses this ID. Each RepeaterItem is a naming container, so the rendered id
        ' and name get a per-row prefix, and a client-side lookup by the bare ID finds nothing.
        ctrl.ID = "surgeryREFNET"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "Dlbl rptlabel decimalPoint")
        ' The box is filled only when DataBind reaches it; on a request that does not rebind, this
        ' handler does not run and the box is not refilled from the data.
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control176
        Return ctrl
    End Function

    Public Sub __DataBinding__control176(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputText = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputText)
        container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' RefNetAmnt is formatted with CurrentCulture. A decimal 1234.5 shows as 1234.5 under a
        ' culture with a period separator and as 1234,5 under one with a comma, which matters to
        ' any script that reads the box back as a number.
        target.Value = Global.System.Convert.ToString(container.DataItem("RefNetAmnt"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the markup that closes the surgeryREFNET cell and opens a right-aligned 6% cell. The
    ''' constructor arguments 2 and 1 give two static strings and one data-bound string, rendered in
    ''' the order static 0, bound 0, static 1.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control177() As Global.System.Web.UI.DataBoundLiteralControl
        Dim ctrl As New Global.System.Web.UI.DataBoundLiteralControl(2, 1)
        ctrl.TemplateControl = Me
        ' The first static part stops inside the style attribute, right after display:, so the
        ' bound value must be a bare CSS display keyword. For example, display = none renders
        ' display: none"> and hides the cell with its copay box.
        ctrl.SetStaticString(0, vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 6%; text-align: right; display: ")
        ' The second part closes the quoted style attribute and the opening td tag, so whatever
        ' the Repeater renders next becomes the cell's content.
        ctrl.SetStaticString(1, """>" & vbCrLf & "                                                    ")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control177
        Return ctrl
    End Function

    ''' <summary>
    ''' Reads the same display column as the other literals, so each cell that these literals open
    ''' in one row gets the same visibility.
    ''' </summary>
    Public Sub __DataBind__control177(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.DataBoundLiteralControl = CType(sender, Global.System.Web.UI.DataBoundLiteralControl)
        container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, Global.System.Convert.ToString(container.DataItem("display"), Global.System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Creates the readonly text box surgeryCOPAY, styled like surgeryREFNET with the decimalPoint
    ''' class, for the row's copay column.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control178() As Global.System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlInputText()
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.ID = "surgeryCOPAY"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "Dlbl rptlabel decimalPoint")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control178
        Return ctrl
    End Function

    Public Sub __DataBinding__control178(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputText = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputText)
        container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' Only copay is shown here; the hidden field built next carries copayer, a separate column
        ' of the same item.
        target.Value = Global.System.Convert.ToString(container.DataItem("copay"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Creates the hidden field hidsurcopayper, which carries the copayer value with the form
    ''' without showing it. Unlike the other hidden fields it has no readonly or class attribute, so
    ''' a selection by the Dlbl or rptlabel class skips it.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control179() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidsurcopayper"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control179
        Return ctrl
    End Function

    Public Sub __DataBinding__control179(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' When copayer is DBNull, the hidden field is posted with an empty value rather than a
        ' number.
        target.Value = Global.System.Convert.ToString(container.DataItem("copayer"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Closes the copay cell and opens a left-aligned 6% cell with 8px of left padding and the
    ''' displayTax class. Along with the cell opened by the literal at control185, it is one of the
    ''' two cells in this listing that carry that class as well as the bound display value.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control180() As Global.System.Web.UI.DataBoundLiteralControl
        Dim ctrl As New Global.System.Web.UI.DataBoundLiteralControl(2, 1)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 6%; text-align: left; padding-left: 8px; display: ")
        ' The class attribute follows the closing quote of style, so the bound display value lands
        ' inside style and not inside class.
        ctrl.SetStaticString(1, """ class=""displayTax"">" & vbCrLf & "                                                    ")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control180
        Return ctrl
    End Function

    Public Sub __DataBind__control180(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.DataBoundLiteralControl = CType(sender, Global.System.Web.UI.DataBoundLiteralControl)
        container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' Gives the tax description cell the same display keyword as the copay cell, so the two
        ' are shown or hidden together.
        target.SetDataBoundString(0, Global.System.Convert.ToString(container.DataItem("display"), Global.System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Creates txtSurgeryTax, the text box for the tax description. Its inline text-align: left and
    ''' a class without Dlbl or decimalPoint make it render differently from the amount boxes.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control181() As Global.System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlInputText()
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align: left")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.ID = "txtSurgeryTax"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", " rptlabel")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control181
        Return ctrl
    End Function

    Public Sub __DataBinding__control181(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputText = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputText)
        container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' taxdesc goes through the same culture-aware conversion as the amounts; a string value
        ' passes through unchanged, and only non-string values are formatted.
        target.Value = Global.System.Convert.ToString(container.DataItem("taxdesc"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Creates hidSurgeryTaxCode, the hidden companion of the description box. The form carries the
    ''' taxcode column while the user sees only taxdesc.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control182() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.ID = "hidSurgeryTaxCode"
        ' On a hidden input the class has no visual effect; it only lets scripts or styles select
        ' the field.
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", " rptlabel")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control182
        Return ctrl
    End Function

    Public Sub __DataBinding__control182(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' taxcode is copied as text, so a numeric code loses any type information and reaches the
        ' page as its culture-formatted string.
        target.Value = Global.System.Convert.ToString(container.DataItem("taxcode"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Creates hidSurgeryTaxPer, which posts the row's taxper column with the form and carries the
    ''' Dlbl class used by the amount boxes.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control183() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.ID = "hidSurgeryTaxPer"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "Dlbl rptlabel")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control183
        Return ctrl
    End Function

    Public Sub __DataBinding__control183(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' A fractional rate follows CurrentCulture too: 9.5 becomes 9,5 under a comma-decimal
        ' culture, so code that parses this field must use the same culture.
        target.Value = Global.System.Convert.ToString(container.DataItem("taxper"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Creates hidSurgerySplitPer for the splitper column; it sits in the same cell as the tax code
    ''' and rate fields, so hiding that cell through display does not stop these values from being
    ''' submitted.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control184() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.ID = "hidSurgerySplitPer"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "Dlbl rptlabel")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control184
        Return ctrl
    End Function

    Public Sub __DataBinding__control184(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' An empty string results when splitper is DBNull, which is indistinguishable on the page
        ' from a column that holds an empty text value.
        target.Value = Global.System.Convert.ToString(container.DataItem("splitper"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Closes the tax description cell and opens a right-aligned 6% cell with the displayTax class;
    ''' it differs from the previous displayTax cell only in alignment and the missing padding.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control185() As Global.System.Web.UI.DataBoundLiteralControl
        Dim ctrl As New Global.System.Web.UI.DataBoundLiteralControl(2, 1)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 6%; text-align: right; display: ")
        ctrl.SetStaticString(1, """ class=""displayTax"">" & vbCrLf & "                                                    ")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control185
        Return ctrl
    End Function

    Public Sub __DataBind__control185(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.DataBoundLiteralControl = CType(sender, Global.System.Web.UI.DataBoundLiteralControl)
        container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' Uses the same display column again, so the total-tax cell shares the row's visibility
        ' with the copay and description cells.
        target.SetDataBoundString(0, Global.System.Convert.ToString(container.DataItem("display"), Global.System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Creates txtSurgeryTotTax, the visible total-tax box. Its class holds rptlabel only, with
    ''' leading spaces, so it lacks the Dlbl and decimalPoint styling of surgeryREFNET and
    ''' surgeryCOPAY.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control186() As Global.System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlInputText()
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.ID = "txtSurgeryTotTax"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "  rptlabel")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control186
        Return ctrl
    End Function

    Public Sub __DataBinding__control186(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputText = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputText)
        container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' tottax is shown as text formatted by CurrentCulture, the same rule the hidden tottaxch
        ' and tottaxcr fields follow, so all three use one number format.
        target.Value = Global.System.Convert.ToString(container.DataItem("tottax"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Creates hidSurgeryTotTaxCH, which carries the tottaxch column alongside the visible total;
    ''' the CH and CR suffix pattern repeats for the cgst and sgst fields below.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control187() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.ID = "hidSurgeryTotTaxCH"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "Dlbl rptlabel")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control187
        Return ctrl
    End Function

    Public Sub __DataBinding__control187(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' Each hidden field reads exactly one column by name, so renaming a column in the data
        ' source requires changing the matching string here, and a missing column fails at bind
        ' time.
        target.Value = Global.System.Convert.ToString(container.DataItem("tottaxch"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Creates hidSurgeryTotTaxCR for the tottaxcr column, built the same way as
    ''' hidSurgeryTotTaxCH, with readonly and the Dlbl rptlabel class.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control188() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.ID = "hidSurgeryTotTaxCR"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "Dlbl rptlabel")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control188
        Return ctrl
    End Function

    Public Sub __DataBinding__control188(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        target.Value = Global.System.Convert.ToString(container.DataItem("tottaxcr"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Creates hidSurgeryCgst for the row's cgst column, the base value of the cgst trio whose CH
    ''' and CR variants follow.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control189() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.ID = "hidSurgeryCgst"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "Dlbl rptlabel")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control189
        Return ctrl
    End Function

    Public Sub __DataBinding__control189(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' cgst is written unchanged in meaning but formatted with CurrentCulture, so the three
        ' cgst fields of a row share one number format.
        target.Value = Global.System.Convert.ToString(container.DataItem("cgst"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Creates hidSurgeryCgstCH for the cgstch column; like every hidden field here, it is posted
    ''' back with the form even though it never renders visibly.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control190() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.ID = "hidSurgeryCgstCH"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "Dlbl rptlabel")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control190
        Return ctrl
    End Function

    Public Sub __DataBinding__control190(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        target.Value = Global.System.Convert.ToString(container.DataItem("cgstch"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Creates hidSurgeryCgstCR for the cgstcr column, completing the cgst trio with the same
    ''' attributes as its siblings.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control191() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.ID = "hidSurgeryCgstCR"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "Dlbl rptlabel")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control191
        Return ctrl
    End Function

    Public Sub __DataBinding__control191(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        target.Value = Global.System.Convert.ToString(container.DataItem("cgstcr"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Creates hidSurgerySgst for the sgst column, opening an sgst trio that mirrors the cgst
    ''' fields one for one.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control192() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.ID = "hidSurgerySgst"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "Dlbl rptlabel")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control192
        Return ctrl
    End Function

    Public Sub __DataBinding__control192(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' Like the other handlers, this one replaces the field's Value outright each time the row
        ' binds, so rebinding discards any value a script wrote into the field.
        target.Value = Global.System.Convert.ToString(container.DataItem("sgst"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Creates hidSurgerySgstCH for the sgstch column, matching hidSurgeryCgstCH.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control193() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.ID = "hidSurgerySgstCH"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "Dlbl rptlabel")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control193
        Return ctrl
    End Function

    Public Sub __DataBinding__control193(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        target.Value = Global.System.Convert.ToString(container.DataItem("sgstch"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Creates hidSurgerySgstCR, the last of the sgst trio. Like every builder here it returns the
    ''' control without adding it anywhere, so placing it in the item's control tree is left to the
    ''' caller.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control194() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.ID = "hidSurgerySgstCR"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "Dlbl rptlabel")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control194
        Return ctrl
    End Function
End Class
End Namespace
