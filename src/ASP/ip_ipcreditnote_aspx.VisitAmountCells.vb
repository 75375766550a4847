' Builds the numeric cells of one repeater row on the credit note page. Each build function
' creates either a text box or a literal fragment that closes the previous table cell and opens
' the next one, and it attaches a DataBinding handler. When the repeater binds a row, each handler
' casts its sender, reaches the row's RepeaterItem through BindingContainer and copies one named
' field of that item's DataItem into the box value or the literal's bound slot. The literal
' fragments that open the cells all take the row's "display" field as their CSS display value, so
' that one field shows or hides the cells of a row together. The two refund entry boxes are also
' disabled when the row's RIC_SLNO holds a non-empty value.
Namespace ASP
Partial Class ip_ipcreditnote_aspx
    Inherits Global.IP_IPCreditNote

    ''' <summary>
    ''' Fills slots 0 to 3 of the literal from the current row, alternating VisitType and display,
    ''' so each field is written twice into the surrounding markup; the indexes assume the literal
    ''' was built with four bound slots.
    ''' </summary>
    Public Sub __DataBind__control114(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        ' BindingContainer is the RepeaterItem of the row being bound; the cast throws if the
        ' control is placed anywhere other than directly inside a repeater item template.
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' Convert.ToString turns DBNull or Nothing into an empty string, so a missing value writes
        ' nothing into the markup instead of failing.
        target.SetDataBoundString(0, Convert.ToString(Container.DataItem("VisitType"), System.Globalization.CultureInfo.CurrentCulture))
        target.SetDataBoundString(1, Convert.ToString(Container.DataItem("display"), System.Globalization.CultureInfo.CurrentCulture))
        target.SetDataBoundString(2, Convert.ToString(Container.DataItem("VisitType"), System.Globalization.CultureInfo.CurrentCulture))
        target.SetDataBoundString(3, Convert.ToString(Container.DataItem("display"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Creates the quantity box for one row; readonly rather than disabled, so the browser still
    ''' submits its value with the form while the user cannot type into it.
    ''' </summary>
    Private Function __BuildControl__control115() As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputText
        ctrl = New System.Web.UI.HtmlControls.HtmlInputText
        ctrl.TemplateControl = Me
        ctrl.Attributes.Add("type", "text")
        ctrl.Attributes.Add("readonly", "readonly")
        ' Each repeater item is a naming container, so this fixed ID repeats on every row without
        ' clashing, and the rendered id gets the item's prefix.
        ctrl.ID = "visitblQTY"
        ctrl.Attributes.Add("class", "rptlabel decimalPoint")
        ' The box is built empty; its value arrives only when the DataBinding event fires for this
        ' row, which needs the repeater to be bound.
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control115
        Return ctrl
    End Function

    Public Sub __DataBinding__control115(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' Formats with the current culture, so a Qty of 2.5 renders as "2,5" under a culture that
        ' uses a comma as the decimal separator.
        target.Value = Convert.ToString(Container.DataItem("Qty"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    Private Function __BuildControl__control116() As System.Web.UI.DataBoundLiteralControl
        Dim ctrl As System.Web.UI.DataBoundLiteralControl
        ' Two static strings and one bound slot; rendering interleaves them as static 0, bound 0,
        ' static 1.
        ctrl = New System.Web.UI.DataBoundLiteralControl(2, 1)
        ctrl.TemplateControl = Me
        ' Closes the previous cell and opens a 6% wide, right-aligned cell whose display style is
        ' left open for the bound value.
        ctrl.SetStaticString(0, vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 6%; text-align: right; display: ")
        ' Closes the style attribute and the tag after the bound value; with display "none" the
        ' output reads display: none"> and the whole cell is hidden.
        ctrl.SetStaticString(1, """>" & vbCrLf & "                                                    ")
        AddHandler ctrl.DataBinding, AddressOf __DataBind__control116
        Return ctrl
    End Function

    Public Sub __DataBind__control116(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' Slot 0 takes the row's display field; an empty value leaves "display: " with no value,
        ' which the browser ignores, so the cell keeps its default display.
        target.SetDataBoundString(0, Convert.ToString(Container.DataItem("display"), System.Globalization.CultureInfo.CurrentCulture))

    End Sub

    ''' <summary>
    ''' Creates the readonly rate box in the same way as the quantity box, with the Dlbl class
    ''' added.
    ''' </summary>
    Private Function __BuildControl__control117() As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputText
        ctrl = New System.Web.UI.HtmlControls.HtmlInputText
        ctrl.TemplateControl = Me
        ctrl.Attributes.Add("type", "text")
        ctrl.Attributes.Add("readonly", "readonly")
        ctrl.ID = "visitblRATE"
        ctrl.Attributes.Add("class", "Dlbl rptlabel decimalPoint")
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control117
        Return ctrl
    End Function

    Public Sub __DataBinding__control117(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' The field is looked up by name through late binding, so a renamed or misspelled column
        ' is caught only when a row binds, not at compile time.
        target.Value = Convert.ToString(Container.DataItem("Rate"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    ''' <summary>
    ''' Opens the cell that follows the rate box, with the same 6% width and display rule as the
    ''' other numeric cells.
    ''' </summary>
    Private Function __BuildControl__control118() As System.Web.UI.DataBoundLiteralControl
        Dim ctrl As System.Web.UI.DataBoundLiteralControl
        ctrl = New System.Web.UI.DataBoundLiteralControl(2, 1)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 6%; text-align: right; display: ")
        ctrl.SetStaticString(1, """>" & vbCrLf & "                                                    ")
        AddHandler ctrl.DataBinding, AddressOf __DataBind__control118
        Return ctrl
    End Function

    Public Sub __DataBind__control118(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, Convert.ToString(Container.DataItem("display"), System.Globalization.CultureInfo.CurrentCulture))

    End Sub

    ''' <summary>
    ''' Creates the readonly box for the DisP field; unlike the amount boxes it carries no
    ''' decimalPoint class.
    ''' </summary>
    Private Function __BuildControl__control119() As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputText
        ctrl = New System.Web.UI.HtmlControls.HtmlInputText
        ctrl.TemplateControl = Me
        ctrl.Attributes.Add("type", "text")
        ctrl.Attributes.Add("readonly", "readonly")
        ctrl.ID = "visitblDISP"
        ctrl.Attributes.Add("class", "rptlabel")
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control119
        Return ctrl
    End Function

    Public Sub __DataBinding__control119(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' Reads the field named DisP exactly as written; its value is shown as plain text.
        target.Value = Convert.ToString(Container.DataItem("DisP"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    ''' <summary>
    ''' Opens the cell that follows the DisP box, hidden or shown by the same display field.
    ''' </summary>
    Private Function __BuildControl__control120() As System.Web.UI.DataBoundLiteralControl
        Dim ctrl As System.Web.UI.DataBoundLiteralControl
        ctrl = New System.Web.UI.DataBoundLiteralControl(2, 1)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 6%; text-align: right; display: ")
        ctrl.SetStaticString(1, """>" & vbCrLf & "                                                    ")
        AddHandler ctrl.DataBinding, AddressOf __DataBind__control120
        Return ctrl
    End Function

    Public Sub __DataBind__control120(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, Convert.ToString(Container.DataItem("display"), System.Globalization.CultureInfo.CurrentCulture))

    End Sub

    ''' <summary>
    ''' Creates the readonly net amount box, styled like the rate box.
    ''' </summary>
    Private Function __BuildControl__control121() As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputText
        ctrl = New System.Web.UI.HtmlControls.HtmlInputText
        ctrl.TemplateControl = Me
        ctrl.Attributes.Add("type", "text")
        ctrl.Attributes.Add("readonly", "readonly")
        ctrl.ID = "visitblNETAMT"
        ctrl.Attributes.Add("class", "Dlbl rptlabel decimalPoint")
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control121
        Return ctrl
    End Function

    Public Sub __DataBinding__control121(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' Shows NetAmnt formatted with the current culture; a DBNull amount leaves the box empty.
        target.Value = Convert.ToString(Container.DataItem("NetAmnt"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    ''' <summary>
    ''' Opens the cell that follows the net amount box.
    ''' </summary>
    Private Function __BuildControl__control122() As System.Web.UI.DataBoundLiteralControl
        Dim ctrl As System.Web.UI.DataBoundLiteralControl
        ctrl = New System.Web.UI.DataBoundLiteralControl(2, 1)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 6%; text-align: right; display: ")
        ctrl.SetStaticString(1, """>" & vbCrLf & "                                                    ")
        AddHandler ctrl.DataBinding, AddressOf __DataBind__control122
        Return ctrl
    End Function

    Public Sub __DataBind__control122(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, Convert.ToString(Container.DataItem("display"), System.Globalization.CultureInfo.CurrentCulture))

    End Sub

    ''' <summary>
    ''' Creates the readonly balance box, styled like the other amount boxes.
    ''' </summary>
    Private Function __BuildControl__control123() As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputText
        ctrl = New System.Web.UI.HtmlControls.HtmlInputText
        ctrl.TemplateControl = Me
        ctrl.Attributes.Add("type", "text")
        ctrl.Attributes.Add("readonly", "readonly")
        ctrl.ID = "visitblBLNC"
        ctrl.Attributes.Add("class", "Dlbl rptlabel decimalPoint")
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control123
        Return ctrl
    End Function

    Public Sub __DataBinding__control123(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' Shows the row's Balance field; like the other boxes it is filled only during data
        ' binding.
        target.Value = Convert.ToString(Container.DataItem("Balance"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    ''' <summary>
    ''' Opens the cell that follows the balance box; this cell is 5% wide, narrower than the 6%
    ''' numeric cells around it.
    ''' </summary>
    Private Function __BuildControl__control124() As System.Web.UI.DataBoundLiteralControl
        Dim ctrl As System.Web.UI.DataBoundLiteralControl
        ctrl = New System.Web.UI.DataBoundLiteralControl(2, 1)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 5%; text-align: right; display: ")
        ctrl.SetStaticString(1, """>" & vbCrLf & "                                                    ")
        AddHandler ctrl.DataBinding, AddressOf __DataBind__control124
        Return ctrl
    End Function

    Public Sub __DataBind__control124(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, Convert.ToString(Container.DataItem("display"), System.Globalization.CultureInfo.CurrentCulture))

    End Sub

    ''' <summary>
    ''' Creates the editable refund quantity box; unlike the boxes before it, it has no readonly
    ''' attribute and filters key presses through the page script's NumbersOnly function.
    ''' </summary>
    Private Function __BuildControl__control125() As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputText
        ctrl = New System.Web.UI.HtmlControls.HtmlInputText
        ctrl.TemplateControl = Me
        ctrl.Attributes.Add("type", "text")
        ctrl.ID = "visittxtREFQ"
        ' Returning the handler's result from onkeypress lets a false result cancel the key press,
        ' so rejected characters never reach the box.
        ctrl.Attributes.Add("onkeypress", "return NumbersOnly(event);")
        ctrl.Attributes.Add("class", "DtxtQVR DtxtDis")
        ctrl.Attributes.Add("style", "width: 80%; text-align: right")
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control125
        Return ctrl
    End Function

    Public Sub __DataBinding__control125(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(Container.DataItem("RefQty"), System.Globalization.CultureInfo.CurrentCulture)
        ' Disabled is True only when RIC_SLNO is neither DBNull nor an empty string: DBNull gives
        ' False, "" gives False, and a value such as "7" gives True. Browsers leave a disabled box
        ' out of the submitted form, so its value does not come back on postback.
        target.Disabled = If(IsDBNull(Container.DataItem("RIC_SLNO")) = False, If(Container.DataItem("RIC_SLNO") = "", False, True), False)
    End Sub

    ''' <summary>
    ''' Opens the cell that follows the refund quantity box, hidden or shown by the row's display
    ''' field.
    ''' </summary>
    Private Function __BuildControl__control126() As System.Web.UI.DataBoundLiteralControl
        Dim ctrl As System.Web.UI.DataBoundLiteralControl
        ctrl = New System.Web.UI.DataBoundLiteralControl(2, 1)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 6%; text-align: right; display: ")
        ctrl.SetStaticString(1, """>" & vbCrLf & "                                                    ")
        AddHandler ctrl.DataBinding, AddressOf __DataBind__control126
        Return ctrl
    End Function

    Public Sub __DataBind__control126(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, Convert.ToString(Container.DataItem("display"), System.Globalization.CultureInfo.CurrentCulture))

    End Sub

    ''' <summary>
    ''' Creates the editable refund rate box with the same key filter as the refund quantity box;
    ''' the Mandatory class is the only class here that the quantity box lacks.
    ''' </summary>
    Private Function __BuildControl__control127() As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputText
        ctrl = New System.Web.UI.HtmlControls.HtmlInputText
        ctrl.TemplateControl = Me
        ctrl.Attributes.Add("type", "text")
        ctrl.ID = "visittxtREFRATE"
        ctrl.Attributes.Add("onkeypress", "return NumbersOnly(event);")
        ctrl.Attributes.Add("class", "DtxtRVR DtxtDis Dtxtrpt Mandatory")
        ctrl.Attributes.Add("style", "width: 80%; text-align: right")
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control127
        Return ctrl
    End Function

    Public Sub __DataBinding__control127(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(Container.DataItem("RefRate"), System.Globalization.CultureInfo.CurrentCulture)
        ' Applies the same RIC_SLNO rule as the refund quantity box, so both refund inputs of a
        ' row are always enabled or disabled together.
        target.Disabled = If(IsDBNull(Container.DataItem("RIC_SLNO")) = False, If(Container.DataItem("RIC_SLNO") = "", False, True), False)
    End Sub

    ''' <summary>
    ''' Opens the cell that follows the refund rate box.
    ''' </summary>
    Private Function __BuildControl__control128() As System.Web.UI.DataBoundLiteralControl
        Dim ctrl As System.Web.UI.DataBoundLiteralControl
        ctrl = New System.Web.UI.DataBoundLiteralControl(2, 1)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 6%; text-align: right; display: ")
        ctrl.SetStaticString(1, """>" & vbCrLf & "                                                    ")
        AddHandler ctrl.DataBinding, AddressOf __DataBind__control128
        Return ctrl
    End Function

    Public Sub __DataBind__control128(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, Convert.ToString(Container.DataItem("display"), System.Globalization.CultureInfo.CurrentCulture))

    End Sub

    ''' <summary>
    ''' Creates the readonly discount box, styled like the amount boxes.
    ''' </summary>
    Private Function __BuildControl__control129() As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputText
        ctrl = New System.Web.UI.HtmlControls.HtmlInputText
        ctrl.TemplateControl = Me
        ctrl.Attributes.Add("type", "text")
        ctrl.Attributes.Add("readonly", "readonly")
        ctrl.ID = "visittblDISC"
        ctrl.Attributes.Add("class", "Dlbl rptlabel decimalPoint")
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control129
        Return ctrl
    End Function

    Public Sub __DataBinding__control129(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' Shows the row's Discount field, formatted with the current culture.
        target.Value = Convert.ToString(Container.DataItem("Discount"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    ''' <summary>
    ''' Opens the last numeric cell; besides the shared display rule it sets white-space: normal, so
    ''' long content may wrap inside the cell.
    ''' </summary>
    Private Function __BuildControl__control130() As System.Web.UI.DataBoundLiteralControl
        Dim ctrl As System.Web.UI.DataBoundLiteralControl
        ctrl = New System.Web.UI.DataBoundLiteralControl(2, 1)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 6%; white-space: normal; text-align: right; display: ")
        ctrl.SetStaticString(1, """>" & vbCrLf & "                                                    ")
        AddHandler ctrl.DataBinding, AddressOf __DataBind__control130
        Return ctrl
    End Function

    Public Sub __DataBind__control130(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, Convert.ToString(Container.DataItem("display"), System.Globalization.CultureInfo.CurrentCulture))

    End Sub

    ''' <summary>
    ''' Creates the readonly refund net amount box, styled like the other amount boxes.
    ''' </summary>
    Private Function __BuildControl__control131() As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputText
        ctrl = New System.Web.UI.HtmlControls.HtmlInputText
        ctrl.TemplateControl = Me
        ctrl.Attributes.Add("type", "text")
        ctrl.Attributes.Add("readonly", "readonly")
        ctrl.ID = "visittblREFNET"
        ctrl.Attributes.Add("class", "Dlbl rptlabel decimalPoint")
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control131
        Return ctrl
    End Function

    Public Sub __DataBinding__control131(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' The refund net amount is shown as the data item supplies it; the page script recalculates
        ' it when the refund quantity or rate boxes change.
        target.Value = Convert.ToString(Container.DataItem("refNetAmnt"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

End Class
End Namespace
