Namespace ASP
Partial Public Class ip_ipcreditnote_aspx
    Inherits Global.IP_IPCreditNote

    '''<summary>
    '''__BuildControl__control265 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control265() As Global.System.Web.UI.HtmlControls.HtmlInputText
        ' Creates the read-only text box that shows one repeater row's "DisP" field. It only
        ' creates and configures the control and wires its binding handler. It returns the control
        ' without adding it to any parent, so each call yields a fresh instance for a row.
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText
        Dim instance As Global.System.Web.UI.HtmlControls.HtmlInputText
        instance = New Global.System.Web.UI.HtmlControls.HtmlInputText
        ' Records this page as the template control that owns the box, which the framework uses
        ' when it resolves template-relative settings for the control.
        instance.TemplateControl = Me
        instance.Attributes("type") = "text"
        ' The readonly attribute stops typing in the browser, but unlike disabled it keeps the
        ' field in the posted form data, so the shown value still travels back on postback.
        instance.Attributes("readonly") = "readonly"
        ' Every row gets the same ID. Each RepeaterItem is a naming container, so the rendered
        ' client ID and name are prefixed per item and rows do not collide. Server code must
        ' therefore find the box through its RepeaterItem, for example with FindControl, not
        ' through the page.
        instance.ID = "genbilltblDISP"
        instance.Attributes("class") = "rptlabel"
        ' The value is filled only when DataBinding fires for this control, that is when the
        ' repeater or its item is data-bound. On a postback without rebinding the handler does not
        ' run, and the box keeps whatever was restored from the request.
        AddHandler instance.DataBinding, AddressOf Me.__DataBinding__control265
        ctrl = instance
        Return ctrl
    End Function

    ''' <summary>
    ''' Copies the current row's "DisP" field into the box. BindingContainer is cast to
    ''' RepeaterItem, so this handler works only for a control created inside a Repeater item;
    ''' anywhere else the CType throws InvalidCastException. DataItem is indexed late-bound by
    ''' column name, so a missing column fails at run time rather than at compile time.
    ''' </summary>
    Public Sub __DataBinding__control265(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputText
        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' Convert.ToString turns DBNull into an empty string, so a null field shows a blank box
        ' instead of failing. Numbers are formatted with the server thread's current culture, so a
        ' decimal 12.5 renders as "12.5" under en-US and as "12,5" under de-DE.
        target.Value = Global.System.Convert.ToString(Container.DataItem("DisP"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control266 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control266() As Global.System.Web.UI.DataBoundLiteralControl
        ' Builds the literal that closes one table cell and opens the next. Its markup is emitted
        ' as static piece 0, then bound piece 0, then static piece 1, so the row's data lands
        ' inside the new cell's style attribute.
        Dim ctrl As Global.System.Web.UI.DataBoundLiteralControl
        ' The constructor arguments reserve two static slots and one data-bound slot.
        ' SetStaticString and SetDataBoundString must use indexes inside those counts, 0 and 1 for
        ' static and only 0 for bound.
        ctrl = New Global.System.Web.UI.DataBoundLiteralControl(2,1) With
            {
            .TemplateControl = Me
            }
        ' Static piece 0 ends right after "display: ", so the bound value becomes the CSS display
        ' property of the new cell.
        ctrl.SetStaticString(0, vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 6%; text-align: right; display: ")
        ' Static piece 1 closes the style attribute and the opening td tag. With a "display" value
        ' of "none" the result is <td style="width: 6%; text-align: right; display: none">, which
        ' hides the cell.
        ctrl.SetStaticString(1, """>" & vbCrLf & "                                                    ")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control266
        Return ctrl
    End Function

    ''' <summary>
    ''' Fills the single bound slot with the row's "display" field, between the two static pieces
    ''' set by the builder. An empty or DBNull value leaves "display: " with nothing after it.
    ''' Browsers drop that empty declaration, and the cell keeps its default display.
    ''' </summary>
    Public Sub __DataBind__control266(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.DataBoundLiteralControl
        target = CType(sender, Global.System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' Every separator literal in this file reads this same "display" field. Within one row,
        ' all these cells are therefore shown or hidden together by a single value.
        target.SetDataBoundString(0, Global.System.Convert.ToString(Container.DataItem("display"), Global.System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    '''<summary>
    '''__BuildControl__control267 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control267() As Global.System.Web.UI.HtmlControls.HtmlInputText
        ' Builds the read-only box for the row's "NetAmnt" field. Apart from its ID, class list
        ' and bound column, it follows the same pattern as the "DisP" box.
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText
        Dim instance As Global.System.Web.UI.HtmlControls.HtmlInputText
        instance = New Global.System.Web.UI.HtmlControls.HtmlInputText
        instance.TemplateControl = Me
        instance.Attributes("type") = "text"
        instance.Attributes("readonly") = "readonly"
        instance.ID = "genbilltblNETAMT"
        ' The class list is written verbatim into the class attribute. Changing it changes which
        ' stylesheet rules and script selectors match this box.
        instance.Attributes("class") = "Dlbl rptlabel decimalPoint"
        AddHandler instance.DataBinding, AddressOf Me.__DataBinding__control267
        ctrl = instance
        Return ctrl
    End Function

    ''' <summary>
    ''' Writes the row's "NetAmnt" as culture-formatted text. Any value posted back from this box
    ''' arrives as that string, not as a number.
    ''' </summary>
    Public Sub __DataBinding__control267(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputText
        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        target.Value = Global.System.Convert.ToString(Container.DataItem("NetAmnt"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control268 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control268() As Global.System.Web.UI.DataBoundLiteralControl
        ' Another right-aligned 6% cell separator, built the same way as the one before and bound
        ' to the same "display" field.
        Dim ctrl As Global.System.Web.UI.DataBoundLiteralControl
        ctrl = New Global.System.Web.UI.DataBoundLiteralControl(2,1) With
            {
            .TemplateControl = Me
            }
        ctrl.SetStaticString(0, vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 6%; text-align: right; display: ")
        ctrl.SetStaticString(1, """>" & vbCrLf & "                                                    ")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control268
        Return ctrl
    End Function

    ''' <summary>
    ''' Puts the row's "display" value into the separator's only bound slot. A row whose value hides
    ''' one cell hides this one too.
    ''' </summary>
    Public Sub __DataBind__control268(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.DataBoundLiteralControl
        target = CType(sender, Global.System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, Global.System.Convert.ToString(Container.DataItem("display"), Global.System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    '''<summary>
    '''__BuildControl__control269 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control269() As Global.System.Web.UI.HtmlControls.HtmlInputText
        ' Read-only box for the row's "Balance" field. It uses the same classes as the net amount
        ' box, so any styling or script aimed at those classes treats both alike.
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText
        Dim instance As Global.System.Web.UI.HtmlControls.HtmlInputText
        instance = New Global.System.Web.UI.HtmlControls.HtmlInputText
        instance.TemplateControl = Me
        instance.Attributes("type") = "text"
        instance.Attributes("readonly") = "readonly"
        instance.ID = "genbilltblBLNC"
        instance.Attributes("class") = "Dlbl rptlabel decimalPoint"
        AddHandler instance.DataBinding, AddressOf Me.__DataBinding__control269
        ctrl = instance
        Return ctrl
    End Function

    ''' <summary>
    ''' Copies "Balance" for the current row. A DBNull balance shows as an empty box, not as zero.
    ''' </summary>
    Public Sub __DataBinding__control269(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputText
        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        target.Value = Global.System.Convert.ToString(Container.DataItem("Balance"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control270 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control270() As Global.System.Web.UI.DataBoundLiteralControl
        ' Cell separator like the others, except that its cell is declared 5% wide instead of 6%.
        Dim ctrl As Global.System.Web.UI.DataBoundLiteralControl
        ctrl = New Global.System.Web.UI.DataBoundLiteralControl(2,1) With
            {
            .TemplateControl = Me
            }
        ' Only this separator uses width 5%. Editing the widths changes how the row's columns
        ' share the table width.
        ctrl.SetStaticString(0, vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 5%; text-align: right; display: ")
        ctrl.SetStaticString(1, """>" & vbCrLf & "                                                    ")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control270
        Return ctrl
    End Function

    ''' <summary>
    ''' Binds the display slot of the 5% separator from the row's "display" field.
    ''' </summary>
    Public Sub __DataBind__control270(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.DataBoundLiteralControl
        target = CType(sender, Global.System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, Global.System.Convert.ToString(Container.DataItem("display"), Global.System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    '''<summary>
    '''__BuildControl__control271 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control271() As Global.System.Web.UI.HtmlControls.HtmlInputText
        ' Builds the editable box for the row's "RefQty2" field. There is no readonly attribute
        ' here, so the user can type, and an inline style makes the box 80% of its cell and
        ' right-aligned.
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText
        Dim instance As Global.System.Web.UI.HtmlControls.HtmlInputText
        instance = New Global.System.Web.UI.HtmlControls.HtmlInputText
        instance.TemplateControl = Me
        instance.Attributes("type") = "text"
        instance.ID = "genbilltxtREFQ"
        ' The onkeypress handler returns the result of the client-side NumbersOnly function. In
        ' browsers a false return from onkeypress cancels that key, so that function decides which
        ' keystrokes reach the box. Pasting or dropping text is not a key press and is not
        ' screened by this attribute.
        instance.Attributes("onkeypress") = "return NumbersOnly(event);"
        instance.Attributes("class") = "DtxtQGR DtxtDis"
        instance.Attributes("style") = "width: 80%; text-align: right"
        AddHandler instance.DataBinding, AddressOf Me.__DataBinding__control271
        ctrl = instance
        Return ctrl
    End Function

    ''' <summary>
    ''' Binds the quantity from "RefQty2" and decides whether the row's quantity can still be
    ''' edited.
    ''' </summary>
    Public Sub __DataBinding__control271(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputText
        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        target.Value = Global.System.Convert.ToString(Container.DataItem("RefQty2"), Global.System.Globalization.CultureInfo.CurrentCulture)
        ' Disabled becomes true only when "RIC_SLNO" is neither DBNull nor an empty string. DBNull
        ' gives False, "" gives False, and any non-empty text gives True. A disabled input renders
        ' with the disabled attribute, and browsers leave disabled fields out of the posted form,
        ' so a locked row sends no quantity back.
        target.Disabled = If(Not IsDBNull(Container.DataItem("RIC_SLNO")), If(Container.DataItem("RIC_SLNO") = "", False, True), False)
    End Sub

    '''<summary>
    '''__BuildControl__control272 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control272() As Global.System.Web.UI.DataBoundLiteralControl
        ' Right-aligned 6% separator before the next cell, sharing the row's "display" visibility.
        Dim ctrl As Global.System.Web.UI.DataBoundLiteralControl
        ctrl = New Global.System.Web.UI.DataBoundLiteralControl(2,1) With
            {
            .TemplateControl = Me
            }
        ctrl.SetStaticString(0, vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 6%; text-align: right; display: ")
        ctrl.SetStaticString(1, """>" & vbCrLf & "                                                    ")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control272
        Return ctrl
    End Function

    ''' <summary>
    ''' Fills the separator's bound slot from "display", like every separator in this file.
    ''' </summary>
    Public Sub __DataBind__control272(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.DataBoundLiteralControl
        target = CType(sender, Global.System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, Global.System.Convert.ToString(Container.DataItem("display"), Global.System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    '''<summary>
    '''__BuildControl__control273 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control273() As Global.System.Web.UI.HtmlControls.HtmlInputText
        ' Builds the editable box for the row's "RefRate" field. It has the same key filter, width
        ' and alignment as the quantity box, but a longer class list.
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText
        Dim instance As Global.System.Web.UI.HtmlControls.HtmlInputText
        instance = New Global.System.Web.UI.HtmlControls.HtmlInputText
        instance.TemplateControl = Me
        instance.Attributes("type") = "text"
        instance.ID = "genbilltxtREFRATE"
        ' Same NumbersOnly keypress gate as the quantity box, so both editable boxes accept the
        ' same keys.
        instance.Attributes("onkeypress") = "return NumbersOnly(event);"
        ' These classes are written verbatim. Scripts or styles that select editable or required
        ' boxes by class depend on this exact list.
        instance.Attributes("class") = "DtxtRGR DtxtDis Dtxtrpt Mandatory"
        instance.Attributes("style") = "width: 80%; text-align: right"
        AddHandler instance.DataBinding, AddressOf Me.__DataBinding__control273
        ctrl = instance
        Return ctrl
    End Function

    ''' <summary>
    ''' Binds the rate and applies the same lock rule as the quantity box, keyed on the same
    ''' "RIC_SLNO" field. The rate and the quantity of a row are therefore always enabled or
    ''' disabled together.
    ''' </summary>
    Public Sub __DataBinding__control273(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputText
        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' A DBNull rate shows as an empty box, and a number uses the current culture's decimal
        ' separator.
        target.Value = Global.System.Convert.ToString(Container.DataItem("RefRate"), Global.System.Globalization.CultureInfo.CurrentCulture)
        ' Same rule as for the quantity: DBNull or "" leaves the box editable, and any other value
        ' disables it, so its value is not posted.
        target.Disabled = If(Not IsDBNull(Container.DataItem("RIC_SLNO")), If(Container.DataItem("RIC_SLNO") = "", False, True), False)
    End Sub

    '''<summary>
    '''__BuildControl__control274 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control274() As Global.System.Web.UI.DataBoundLiteralControl
        ' Separator placed before the discount cell's content, with the usual 6% right-aligned
        ' layout.
        Dim ctrl As Global.System.Web.UI.DataBoundLiteralControl
        ctrl = New Global.System.Web.UI.DataBoundLiteralControl(2,1) With
            {
            .TemplateControl = Me
            }
        ctrl.SetStaticString(0, vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 6%; text-align: right; display: ")
        ctrl.SetStaticString(1, """>" & vbCrLf & "                                                    ")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control274
        Return ctrl
    End Function

    ''' <summary>
    ''' Binds this separator's visibility from the row's "display" field.
    ''' </summary>
    Public Sub __DataBind__control274(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.DataBoundLiteralControl
        target = CType(sender, Global.System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, Global.System.Convert.ToString(Container.DataItem("display"), Global.System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    '''<summary>
    '''__BuildControl__control275 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control275() As Global.System.Web.UI.HtmlControls.HtmlInputText
        ' Read-only box for the row's "Discount" field, styled like the other amount labels.
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText
        Dim instance As Global.System.Web.UI.HtmlControls.HtmlInputText
        instance = New Global.System.Web.UI.HtmlControls.HtmlInputText
        instance.TemplateControl = Me
        instance.Attributes("type") = "text"
        instance.Attributes("readonly") = "readonly"
        instance.ID = "genbilltblDISC"
        instance.Attributes("class") = "Dlbl rptlabel decimalPoint"
        AddHandler instance.DataBinding, AddressOf Me.__DataBinding__control275
        ctrl = instance
        Return ctrl
    End Function

    ''' <summary>
    ''' Copies "Discount" for the current row. Because the box is readonly, its shown value is still
    ''' part of the posted form.
    ''' </summary>
    Public Sub __DataBinding__control275(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputText
        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        target.Value = Global.System.Convert.ToString(Container.DataItem("Discount"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control276 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control276() As Global.System.Web.UI.DataBoundLiteralControl
        ' Separator whose closing style adds an extra declaration after the bound display value.
        Dim ctrl As Global.System.Web.UI.DataBoundLiteralControl
        ctrl = New Global.System.Web.UI.DataBoundLiteralControl(2,1) With
            {
            .TemplateControl = Me
            }
        ctrl.SetStaticString(0, vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 6%; text-align: right; display: ")
        ' Static piece 1 appends "; white-space: normal;" after the display value. With "none" the
        ' result is "display: none; white-space: normal;", which lets the cell's text wrap. The
        ' bound value must stay a bare display keyword, since a semicolon follows it.
        ctrl.SetStaticString(1, "; white-space: normal;"">" & vbCrLf & "                                                    ")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control276
        Return ctrl
    End Function

    ''' <summary>
    ''' Binds the wrapping separator's display slot from "display", keeping it in step with the
    ''' other cells of the row.
    ''' </summary>
    Public Sub __DataBind__control276(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.DataBoundLiteralControl
        target = CType(sender, Global.System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, Global.System.Convert.ToString(Container.DataItem("display"), Global.System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    '''<summary>
    '''__BuildControl__control277 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control277() As Global.System.Web.UI.HtmlControls.HtmlInputText
        ' Read-only box for the row's "refNetAmnt" field, the last amount label before the copay
        ' value.
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText
        Dim instance As Global.System.Web.UI.HtmlControls.HtmlInputText
        instance = New Global.System.Web.UI.HtmlControls.HtmlInputText
        instance.TemplateControl = Me
        instance.Attributes("type") = "text"
        instance.Attributes("readonly") = "readonly"
        instance.ID = "genbilltblREFNET"
        instance.Attributes("class") = "Dlbl rptlabel decimalPoint"
        AddHandler instance.DataBinding, AddressOf Me.__DataBinding__control277
        ctrl = instance
        Return ctrl
    End Function

    ''' <summary>
    ''' Copies "refNetAmnt" as culture-formatted text into the box.
    ''' </summary>
    Public Sub __DataBinding__control277(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputText
        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        target.Value = Global.System.Convert.ToString(Container.DataItem("refNetAmnt"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control278 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control278() As Global.System.Web.UI.DataBoundLiteralControl
        ' Separator before the copay cell, right-aligned and 6% wide.
        Dim ctrl As Global.System.Web.UI.DataBoundLiteralControl
        ctrl = New Global.System.Web.UI.DataBoundLiteralControl(2,1) With
            {
            .TemplateControl = Me
            }
        ctrl.SetStaticString(0, vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 6%; text-align: right; display: ")
        ctrl.SetStaticString(1, """>" & vbCrLf & "                                                    ")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control278
        Return ctrl
    End Function

    ''' <summary>
    ''' Binds the copay separator's visibility from the shared "display" field.
    ''' </summary>
    Public Sub __DataBind__control278(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.DataBoundLiteralControl
        target = CType(sender, Global.System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, Global.System.Convert.ToString(Container.DataItem("display"), Global.System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    '''<summary>
    '''__BuildControl__control279 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control279() As Global.System.Web.UI.HtmlControls.HtmlInputText
        ' Read-only box showing the row's "copay" field with the amount-label classes.
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText
        Dim instance As Global.System.Web.UI.HtmlControls.HtmlInputText
        instance = New Global.System.Web.UI.HtmlControls.HtmlInputText
        instance.TemplateControl = Me
        instance.Attributes("type") = "text"
        instance.Attributes("readonly") = "readonly"
        instance.ID = "genbilltblCOPAY"
        instance.Attributes("class") = "Dlbl rptlabel decimalPoint"
        AddHandler instance.DataBinding, AddressOf Me.__DataBinding__control279
        ctrl = instance
        Return ctrl
    End Function

    ''' <summary>
    ''' Copies "copay" into the box. DBNull shows as blank.
    ''' </summary>
    Public Sub __DataBinding__control279(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputText
        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        target.Value = Global.System.Convert.ToString(Container.DataItem("copay"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control280 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control280() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ' Hidden input that carries the row's "copayperc" field to the browser. It is not shown,
        ' but its value is part of the posted form.
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim instance As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        instance = New Global.System.Web.UI.HtmlControls.HtmlInputHidden
        instance.TemplateControl = Me
        instance.Attributes("type") = "hidden"
        instance.ID = "hidbillcopayperc"
        AddHandler instance.DataBinding, AddressOf Me.__DataBinding__control280
        ctrl = instance
        Return ctrl
    End Function

    ''' <summary>
    ''' Binds "copayperc" as text using the current culture, so a fractional value's decimal
    ''' separator depends on the server's culture.
    ''' </summary>
    Public Sub __DataBinding__control280(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        target.Value = Global.System.Convert.ToString(Container.DataItem("copayperc"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control281 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control281() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ' Second hidden input in the cell, carrying the row's "deductperc" field alongside the
        ' copay value.
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim instance As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        instance = New Global.System.Web.UI.HtmlControls.HtmlInputHidden
        instance.TemplateControl = Me
        instance.Attributes("type") = "hidden"
        instance.ID = "hidbilldeductperc"
        AddHandler instance.DataBinding, AddressOf Me.__DataBinding__control281
        ctrl = instance
        Return ctrl
    End Function

    ''' <summary>
    ''' Binds "deductperc" the same way as "copayperc", culture-formatted and blank on DBNull.
    ''' </summary>
    Public Sub __DataBinding__control281(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        target.Value = Global.System.Convert.ToString(Container.DataItem("deductperc"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control282 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control282() As Global.System.Web.UI.DataBoundLiteralControl
        ' Separator for the tax cell, which differs from the others in alignment, padding and
        ' class.
        Dim ctrl As Global.System.Web.UI.DataBoundLiteralControl
        ctrl = New Global.System.Web.UI.DataBoundLiteralControl(2,1) With
            {
            .TemplateControl = Me
            }
        ' This cell is left-aligned with 8px left padding, unlike the right-aligned amount cells
        ' before it.
        ctrl.SetStaticString(0, vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 6%; text-align: left; padding-left: 8px; display: ")
        ' The class "displayTax" goes on the td itself, so one selector on that class reaches the
        ' tax cell of every row at once.
        ctrl.SetStaticString(1, """ class=""displayTax"">" & vbCrLf & "                                                    ")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control282
        Return ctrl
    End Function

    ''' <summary>
    ''' Binds the tax cell's display slot from the same "display" field. A row hidden by that value
    ''' hides its tax cell too.
    ''' </summary>
    Public Sub __DataBind__control282(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.DataBoundLiteralControl
        target = CType(sender, Global.System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, Global.System.Convert.ToString(Container.DataItem("display"), Global.System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    '''<summary>
    '''__BuildControl__control283 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control283() As Global.System.Web.UI.HtmlControls.HtmlInputText
        ' Builds the read-only text box "txtLBTax" inside the tax cell, left-aligned through its
        ' inline style.
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText
        Dim instance As Global.System.Web.UI.HtmlControls.HtmlInputText
        instance = New Global.System.Web.UI.HtmlControls.HtmlInputText
        instance.TemplateControl = Me
        instance.Attributes("type") = "text"
        instance.Attributes("readonly") = "readonly"
        instance.Attributes("style") = "text-align: left"
        instance.ID = "txtLBTax"
        ' The leading space in the class value is harmless, because browsers split class lists on
        ' whitespace.
        instance.Attributes("class") = " rptlabel"
        ' As with the other boxes, its value is filled only when the item is data-bound.
        AddHandler instance.DataBinding, AddressOf Me.__DataBinding__control283
        ctrl = instance
        Return ctrl
    End Function

End Class
End Namespace
