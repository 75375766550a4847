Option Explicit On

Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
    Partial Public Class ip_ipcreditnote_aspx
        Inherits Global.IP_IPCreditNote

        ''' <summary>
        ''' Builds the cells of one data row inside a Repeater item: read-only amount boxes, two
        ''' editable refund inputs, and hidden fields, each preceded by a literal that closes the
        ''' previous table cell and opens the next. Each builder creates its control, points
        ''' TemplateControl at this page, sets its markup attributes, and subscribes a DataBinding
        ''' handler; no data is read until the repeater item binds. Each handler then casts its
        ''' sender, takes the enclosing RepeaterItem from BindingContainer, and copies a column of
        ''' that item's DataItem into the control as a current-culture string. The literals all read
        ''' the row's "display" column, so one value shows or hides every cell of a row together.
        ''' The refund quantity and rate inputs also read RIC_SLNO to decide whether they can be
        ''' edited.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control72() As DataBoundLiteralControl
            ' The arguments give two static strings and one data-bound slot. At render time the
            ' literal writes static 0, then bound 0, then static 1, so the bound value lands
            ' between the two static pieces.
            Dim ctrl As New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ' Closes the previous cell and opens a right-aligned cell 6% wide. The style stops at
            ' "display: " so the CSS value comes from data, and static 1 closes the quote and the
            ' tag. Example: display = "none" renders style="...display: none", which hides the
            ' cell, while an empty value leaves the cell visible.
            ctrl.SetStaticString(0, vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 6%; text-align: right; display: ")
            ctrl.SetStaticString(1, """>" & vbCrLf & "                                                    ")
            ' Without this subscription the bound slot stays empty, and the cell would show
            ' whatever the row's display column says.
            AddHandler ctrl.DataBinding, AddressOf __DataBind__control72
            Return ctrl
        End Function

        ''' <summary>
        ''' Runs when the repeater item data-binds. It fills the single bound slot of the literal
        ''' built above with the row's display value.
        ''' </summary>
        Public Sub __DataBind__control72(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            ' BindingContainer is the RepeaterItem that holds this literal. The cast throws if the
            ' literal is ever bound outside a repeater item.
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' Convert.ToString turns a DBNull column into an empty string, so a null display value
            ' renders as an empty CSS value instead of failing.
            target.SetDataBoundString(0, Convert.ToString(Container.DataItem("display"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control73() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            ctrl.TemplateControl = Me
            ' Attributes are written through IAttributeAccessor, so they render exactly as given.
            ' readonly blocks typing, but the browser still shows the value and posts it back.
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            ' Every row reuses this ID. RepeaterItem is a naming container, so each rendered
            ' instance still gets its own client id.
            ctrl.ID = "servicestblNETAMT"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Dlbl rptlabel decimalPoint")
            ' The handler only runs when DataBind reaches the repeater item, so the box is empty
            ' until then.
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control73
            Return ctrl
        End Function

        Public Sub __DataBinding__control73(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HtmlInputText = CType(sender, HtmlInputText)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' Formatting follows the thread's current culture. Example: a net amount of 12.5
            ' renders as "12,5" under a culture that uses a comma as its decimal separator.
            target.Value = Convert.ToString(Container.DataItem("NetAmnt"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control74() As DataBoundLiteralControl
            Dim ctrl As New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ' Same display cell as above. Each value column gets its own literal, so every cell's
            ' visibility follows the same row field.
            ctrl.SetStaticString(0, vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 6%; text-align: right; display: ")
            ctrl.SetStaticString(1, """>" & vbCrLf & "                                                    ")
            AddHandler ctrl.DataBinding, AddressOf __DataBind__control74
            Return ctrl
        End Function

        Public Sub __DataBind__control74(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(Container.DataItem("display"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control75() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            ctrl.ID = "servicestblBLNC"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Dlbl rptlabel decimalPoint")
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control75
            Return ctrl
        End Function

        Public Sub __DataBinding__control75(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HtmlInputText = CType(sender, HtmlInputText)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' The balance is copied as the data item provides it. No arithmetic is done on it
            ' here.
            target.Value = Convert.ToString(Container.DataItem("Balance"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control76() As DataBoundLiteralControl
            Dim ctrl As New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 6%; text-align: right; display: ")
            ctrl.SetStaticString(1, """>" & vbCrLf & "                                                    ")
            AddHandler ctrl.DataBinding, AddressOf __DataBind__control76
            Return ctrl
        End Function

        Public Sub __DataBind__control76(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(Container.DataItem("display"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control77() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ' This input has no readonly attribute, unlike the label boxes, so the user can type a
            ' refund quantity.
            ctrl.ID = "servicestxtREFQ"
            ' Returning the script's result from onkeypress lets NumbersOnly cancel a keystroke by
            ' returning false. This filters typed keys only, not pasted text.
            CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return NumbersOnly(event);")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "DtxtQSR DtxtDis")
            ' The inline style narrows the box to 80% of its cell and right-aligns digits to match
            ' the amount columns.
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 80%; text-align: right")
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control77
            Return ctrl
        End Function

        ''' <summary>
        ''' Binds the refund quantity and locks the box for rows that already carry an RIC_SLNO
        ''' value.
        ''' </summary>
        Public Sub __DataBinding__control77(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HtmlInputText = CType(sender, HtmlInputText)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("RefQty"), CultureInfo.CurrentCulture)
            ' The box is disabled only when RIC_SLNO is neither DBNull nor an empty string.
            ' Examples: DBNull gives enabled, "" gives enabled, "7" gives disabled. The comparison
            ' with "" is late-bound on the Object value. A disabled input renders with the
            ' disabled attribute, and browsers leave it out of the form post.
            target.Disabled = If(Not IsDBNull(Container.DataItem("RIC_SLNO")), If(Container.DataItem("RIC_SLNO") = "", False, True), False)
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control78() As DataBoundLiteralControl
            Dim ctrl As New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 6%; text-align: right; display: ")
            ctrl.SetStaticString(1, """>" & vbCrLf & "                                                    ")
            AddHandler ctrl.DataBinding, AddressOf __DataBind__control78
            Return ctrl
        End Function

        Public Sub __DataBind__control78(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(Container.DataItem("display"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control79() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "servicestxtREFRATE"
            CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return NumbersOnly(event);")
            ' Same typing filter and width as the quantity box, plus the Dtxtrpt and Mandatory
            ' classes, which the quantity box does not carry.
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "DtxtRSR DtxtDis Dtxtrpt Mandatory")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 80%; text-align: right")
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control79
            Return ctrl
        End Function

        Public Sub __DataBinding__control79(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HtmlInputText = CType(sender, HtmlInputText)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("RefRate"), CultureInfo.CurrentCulture)
            ' Uses the same lock rule as the quantity on the same row data, so quantity and rate
            ' are always enabled or disabled together.
            target.Disabled = If(Not IsDBNull(Container.DataItem("RIC_SLNO")), If(Container.DataItem("RIC_SLNO") = "", False, True), False)
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control80() As DataBoundLiteralControl
            Dim ctrl As New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 6%; text-align: right; display: ")
            ctrl.SetStaticString(1, """>" & vbCrLf & "                                                    ")
            AddHandler ctrl.DataBinding, AddressOf __DataBind__control80
            Return ctrl
        End Function

        Public Sub __DataBind__control80(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(Container.DataItem("display"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control81() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            ctrl.ID = "servicestblDISC"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Dlbl rptlabel decimalPoint")
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control81
            Return ctrl
        End Function

        Public Sub __DataBinding__control81(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HtmlInputText = CType(sender, HtmlInputText)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' The discount is shown read-only as text. Like the other amount boxes, it is not
            ' recalculated on the server in this class.
            target.Value = Convert.ToString(Container.DataItem("Discount"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control82() As DataBoundLiteralControl
            Dim ctrl As New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ' This cell differs from the others. white-space: normal lets its content wrap.
            ctrl.SetStaticString(0, vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 6%; white-space: normal; text-align: right; display: ")
            ' The bound display value is followed by "; padding-left: 3px;" inside the same style
            ' attribute. A bare value such as "none", or an empty string, keeps that declaration
            ' list well-formed.
            ctrl.SetStaticString(1, "; padding-left: 3px;"">" & vbCrLf & "                                                    ")
            AddHandler ctrl.DataBinding, AddressOf __DataBind__control82
            Return ctrl
        End Function

        Public Sub __DataBind__control82(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(Container.DataItem("display"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control83() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            ctrl.ID = "servicestblREFNET"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Dlbl rptlabel decimalPoint")
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control83
            Return ctrl
        End Function

        Public Sub __DataBinding__control83(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HtmlInputText = CType(sender, HtmlInputText)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' The refund net amount is read-only. Like every field bound here, it shows an empty
            ' string when the column is DBNull.
            target.Value = Convert.ToString(Container.DataItem("refNetAmnt"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control84() As DataBoundLiteralControl
            Dim ctrl As New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 6%; text-align: right; display: ")
            ctrl.SetStaticString(1, """>" & vbCrLf & "                                                    ")
            AddHandler ctrl.DataBinding, AddressOf __DataBind__control84
            Return ctrl
        End Function

        Public Sub __DataBind__control84(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(Container.DataItem("display"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control85() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            ctrl.ID = "servicestblCOPAY"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Dlbl rptlabel decimalPoint")
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control85
            Return ctrl
        End Function

        Public Sub __DataBinding__control85(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HtmlInputText = CType(sender, HtmlInputText)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' This box shows the co-pay amount. Its percentage travels separately in the hidden
            ' field built next.
            target.Value = Convert.ToString(Container.DataItem("copay"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control86() As HtmlInputHidden
            ' A hidden input carries the co-pay percentage to the browser and back on post without
            ' showing it in the row.
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidservicecopayperc"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control86
            Return ctrl
        End Function

        Public Sub __DataBinding__control86(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' A DBNull copayperc becomes an empty string, so code reading this field after a post
            ' sees blank text, not a number.
            target.Value = Convert.ToString(Container.DataItem("copayperc"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control87() As DataBoundLiteralControl
            Dim ctrl As New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ' This tax cell is left-aligned with 8px of padding, unlike the right-aligned amount
            ' cells, but it still takes its display value from the row.
            ctrl.SetStaticString(0, vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 6%; text-align: left; padding-left: 8px; display: ")
            ' The displayTax class marks the tax cells apart from the other value cells.
            ctrl.SetStaticString(1, """ class=""displayTax"">" & vbCrLf & "                                                    ")
            AddHandler ctrl.DataBinding, AddressOf __DataBind__control87
            Return ctrl
        End Function

        Public Sub __DataBind__control87(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(Container.DataItem("display"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control88() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-align: left")
            ' The tax description is read-only text. Its code and the next hidden value are built
            ' right after it, each with no literal in between.
            ctrl.ID = "txtServiceTax"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", " rptlabel")
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control88
            Return ctrl
        End Function

        Public Sub __DataBinding__control88(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HtmlInputText = CType(sender, HtmlInputText)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' Only the description is visible. The code sits in the hidden field below, so the two
            ' must come from the same row to stay consistent.
            target.Value = Convert.ToString(Container.DataItem("taxdesc"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control89() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            ' This ID names the hidden field that posts back the row's tax code alongside the
            ' visible description.
            ctrl.ID = "hidServiceTaxCode"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", " rptlabel")
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control89
            Return ctrl
        End Function

        Public Sub __DataBinding__control89(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' The tax code is copied as a current-culture string. A DBNull code posts back as an
            ' empty string.
            target.Value = Convert.ToString(Container.DataItem("taxcode"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control90() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            ' This is the third value in the tax group. It is a hidden input, so it round-trips
            ' with the form without being shown.
            ctrl.ID = "hidServiceTaxPer"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", " rptlabel")
            ' Binding is left to __DataBinding__control90, which runs on this control's
            ' DataBinding event when the repeater item binds.
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control90
            Return ctrl
        End Function

    End Class
End Namespace
