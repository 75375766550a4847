Option Explicit On

Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
Partial Public Class ip_ipcreditnote_aspx
    Inherits Global.IP_IPCreditNote

    ''' <summary>
    ''' Builds the lower part of one surgery row in a repeater and binds each piece to a field of
    ''' that row's data item. The pieces are hidden key fields, an insurance marker image, read-only
    ''' amount boxes and an editable refund quantity box. Each builder creates a control, sets the
    ''' page as its template owner, sets its fixed attributes and ID, and attaches a matching
    ''' DataBinding handler. The handlers run later, once per RepeaterItem, when the repeater is
    ''' data bound. Every handler reaches its row by casting BindingContainer to RepeaterItem, so
    ''' these controls only bind inside a repeater item template. DataBoundLiteralControl pieces sit
    ''' between the inputs and write the markup that closes one table cell and opens the next,
    ''' taking each cell's CSS display value from the row's display field.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control201() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden
        ctrl = New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "surgerybotslno"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control201
        Return ctrl
    End Function

    ''' <summary>
    ''' Runs once per repeater row during DataBind. Convert.ToString turns a DBNull Slno into an
    ''' empty string instead of failing, so a row without a number gets a blank hidden field. The
    ''' value is formatted with the current request culture.
    ''' </summary>
    Public Sub __DataBinding__control201(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        ' DataItem is typed Object, so the field is looked up by name at run time through late
        ' binding. A field name the bound row does not carry is only caught when that row binds.
        target.Value = System.Convert.ToString(container.DataItem("Slno"), CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Same pattern as the Slno field. The ID repeats on every row, and the RepeaterItem naming
    ''' container keeps the rendered names of each row's copy apart.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control202() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden
        ctrl = New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "surgerybotsrslno"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control202
        Return ctrl
    End Function

    Public Sub __DataBinding__control202(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        ' Hidden inputs are posted with the form, so the row's mslno value travels back with the
        ' row on submit.
        target.Value = System.Convert.ToString(container.DataItem("mslno"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control203() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden
        ctrl = New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "surgerybotsrcode"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control203
        Return ctrl
    End Function

    Public Sub __DataBinding__control203(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        ' A DBNull srcode becomes an empty string here rather than raising an error.
        target.Value = System.Convert.ToString(container.DataItem("srcode"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control204() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden
        ctrl = New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "SURGBOTMRPCSCHEME"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control204
        Return ctrl
    End Function

    ''' <summary>
    ''' Keeps the raw RPC_SCHEME flag in a hidden field. This is the same column that
    ''' __DataBinding__control205 tests to decide whether the insurance image shows.
    ''' </summary>
    Public Sub __DataBinding__control204(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.Value = System.Convert.ToString(container.DataItem("RPC_SCHEME"), CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds an image floated to the right inside its cell. Whether it renders at all is decided
    ''' only at bind time by __DataBinding__control205.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control205() As HtmlImage
        Dim ctrl As HtmlImage
        ctrl = New HtmlImage()
        ctrl.TemplateControl = Me
        ctrl.Alt = ""
        ctrl.Src = "../img/insurance.png"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "float: right;")
        ctrl.ID = "imgSurgBotInsurance"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control205
        Return ctrl
    End Function

    Public Sub __DataBinding__control205(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlImage = CType(sender, HtmlImage)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        ' IIf evaluates both branches and returns the string "true" or "false", which CBool
        ' converts back to a Boolean. Only an exact, case-sensitive "Y" shows the image. "Y" gives
        ' True, while "y", "N" or DBNull (whose ToString is empty) give False. An invisible
        ' control renders no markup at all.
        target.Visible = CBool(IIf(container.DataItem("RPC_SCHEME").ToString() = "Y", "true", "false"))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control206() As DataBoundLiteralControl
        Dim ctrl As DataBoundLiteralControl
        ' The constructor arguments give two static strings and one data-bound slot. At render the
        ' control writes static 0, then bound 0, then static 1. This closes the previous cell and
        ' opens a 6% wide, right-aligned cell whose display style comes from the data.
        ctrl = New DataBoundLiteralControl(2, 1)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 6%; text-align: right; display: ")
        ctrl.SetStaticString(1, """>" & vbCrLf & "                                                    ")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control206
        Return ctrl
    End Function

    Public Sub __DataBind__control206(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        ' Fills the single bound slot with the row's display field. With display set to none, the
        ' output reads display: none"> and the browser hides the cell. With an empty or DBNull
        ' value the rule is left empty, so the browser ignores it and the cell shows with its
        ' default display.
        target.SetDataBoundString(0, System.Convert.ToString(container.DataItem("display"), CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Read-only text box for the Hourly column. Readonly inputs are still posted with the form,
    ''' unlike disabled ones, so the shown value comes back on submit.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control207() As HtmlInputText
        Dim ctrl As HtmlInputText
        ctrl = New HtmlInputText()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.ID = "surgerybothour"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "rptlabel")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control207
        Return ctrl
    End Function

    Public Sub __DataBinding__control207(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputText = CType(sender, HtmlInputText)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.Value = System.Convert.ToString(container.DataItem("Hourly"), CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Same cell break as control206, except the cell it opens is 5% wide; this is the cell that
    ''' holds the quantity box.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control208() As DataBoundLiteralControl
        Dim ctrl As DataBoundLiteralControl
        ctrl = New DataBoundLiteralControl(2, 1)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 5%; text-align: right; display: ")
        ctrl.SetStaticString(1, """>" & vbCrLf & "                                                    ")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control208
        Return ctrl
    End Function

    ''' <summary>
    ''' Binds the same display field as the other cell-break literals. The cells these literals open
    ''' therefore share one display value per row and are shown or hidden together.
    ''' </summary>
    Public Sub __DataBind__control208(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.SetDataBoundString(0, System.Convert.ToString(container.DataItem("display"), CultureInfo.CurrentCulture))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control209() As HtmlInputText
        Dim ctrl As HtmlInputText
        ctrl = New HtmlInputText()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.ID = "surgerybotqty"
        ' Adds the decimalPoint class. Among these boxes that class is set on Qty, Rate, NetAmnt
        ' and Balance only, so any script selecting by it finds exactly those four per row.
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "rptlabel decimalPoint")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control209
        Return ctrl
    End Function

    Public Sub __DataBinding__control209(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputText = CType(sender, HtmlInputText)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        ' Like the other amount boxes, Qty is written as text in the current culture. The
        ' read-only box shows whatever string that produces.
        target.Value = System.Convert.ToString(container.DataItem("Qty"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control210() As DataBoundLiteralControl
        Dim ctrl As DataBoundLiteralControl
        ctrl = New DataBoundLiteralControl(2, 1)
        ctrl.TemplateControl = Me
        ' Opens the 6% wide cell that holds the rate box.
        ctrl.SetStaticString(0, vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 6%; text-align: right; display: ")
        ctrl.SetStaticString(1, """>" & vbCrLf & "                                                    ")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control210
        Return ctrl
    End Function

    Public Sub __DataBind__control210(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.SetDataBoundString(0, System.Convert.ToString(container.DataItem("display"), CultureInfo.CurrentCulture))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control211() As HtmlInputText
        Dim ctrl As HtmlInputText
        ctrl = New HtmlInputText()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.ID = "surgerybotrate"
        ' Dlbl is set on the rate, disp, net amount and balance boxes but not on the hour and
        ' quantity boxes.
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Dlbl rptlabel decimalPoint")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control211
        Return ctrl
    End Function

    Public Sub __DataBinding__control211(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputText = CType(sender, HtmlInputText)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        ' Formatting depends on culture. A rate of 1250.5 renders as 1250.5 under a culture with a
        ' dot separator and as 1250,5 under one with a comma, and any client script reading these
        ' boxes sees that culture's form.
        target.Value = System.Convert.ToString(container.DataItem("Rate"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control212() As DataBoundLiteralControl
        Dim ctrl As DataBoundLiteralControl
        ctrl = New DataBoundLiteralControl(2, 1)
        ctrl.TemplateControl = Me
        ' Opens the 6% wide cell that holds the disp box.
        ctrl.SetStaticString(0, vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 6%; text-align: right; display: ")
        ctrl.SetStaticString(1, """>" & vbCrLf & "                                                    ")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control212
        Return ctrl
    End Function

    Public Sub __DataBind__control212(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.SetDataBoundString(0, System.Convert.ToString(container.DataItem("display"), CultureInfo.CurrentCulture))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control213() As HtmlInputText
        Dim ctrl As HtmlInputText
        ctrl = New HtmlInputText()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        ' Unlike the neighbouring amount boxes, this one has no decimalPoint class.
        ctrl.ID = "surgerybotdisp"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Dlbl rptlabel")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control213
        Return ctrl
    End Function

    Public Sub __DataBinding__control213(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputText = CType(sender, HtmlInputText)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        ' A DBNull Disp value shows as an empty box.
        target.Value = System.Convert.ToString(container.DataItem("Disp"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control214() As DataBoundLiteralControl
        Dim ctrl As DataBoundLiteralControl
        ctrl = New DataBoundLiteralControl(2, 1)
        ctrl.TemplateControl = Me
        ' Opens the 6% wide cell that holds the net amount box.
        ctrl.SetStaticString(0, vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 6%; text-align: right; display: ")
        ctrl.SetStaticString(1, """>" & vbCrLf & "                                                    ")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control214
        Return ctrl
    End Function

    Public Sub __DataBind__control214(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.SetDataBoundString(0, System.Convert.ToString(container.DataItem("display"), CultureInfo.CurrentCulture))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control215() As HtmlInputText
        Dim ctrl As HtmlInputText
        ctrl = New HtmlInputText()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.ID = "surgerybotnetamt"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Dlbl rptlabel decimalPoint")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control215
        Return ctrl
    End Function

    Public Sub __DataBinding__control215(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputText = CType(sender, HtmlInputText)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        ' Binds the NetAmnt column; the box is read-only, so users cannot change it on the page.
        target.Value = System.Convert.ToString(container.DataItem("NetAmnt"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control216() As DataBoundLiteralControl
        Dim ctrl As DataBoundLiteralControl
        ctrl = New DataBoundLiteralControl(2, 1)
        ctrl.TemplateControl = Me
        ' Opens the 6% wide cell that holds the balance box.
        ctrl.SetStaticString(0, vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 6%; text-align: right; display: ")
        ctrl.SetStaticString(1, """>" & vbCrLf & "                                                    ")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control216
        Return ctrl
    End Function

    Public Sub __DataBind__control216(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.SetDataBoundString(0, System.Convert.ToString(container.DataItem("display"), CultureInfo.CurrentCulture))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control217() As HtmlInputText
        Dim ctrl As HtmlInputText
        ctrl = New HtmlInputText()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.ID = "surgerybotbal"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Dlbl rptlabel decimalPoint")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control217
        Return ctrl
    End Function

    Public Sub __DataBinding__control217(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputText = CType(sender, HtmlInputText)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        ' Binds the Balance column with the same culture-sensitive conversion as the other amount
        ' boxes.
        target.Value = System.Convert.ToString(container.DataItem("Balance"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control218() As DataBoundLiteralControl
        Dim ctrl As DataBoundLiteralControl
        ctrl = New DataBoundLiteralControl(2, 1)
        ctrl.TemplateControl = Me
        ' Opens a 5% wide cell, matching the quantity column width, for the editable refund
        ' quantity box.
        ctrl.SetStaticString(0, vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 5%; text-align: right; display: ")
        ctrl.SetStaticString(1, """>" & vbCrLf & "                                                    ")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control218
        Return ctrl
    End Function

    Public Sub __DataBind__control218(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.SetDataBoundString(0, System.Convert.ToString(container.DataItem("display"), CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Builds the only box in this row part without a readonly attribute. It is where a refund
    ''' quantity can be typed.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control219() As HtmlInputText
        Dim ctrl As HtmlInputText
        ctrl = New HtmlInputText()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "surgerybuttxtrefqty"
        ' The keypress handler returns the result of NumbersOnly(event). A false return from a
        ' keypress handler cancels the key in the browser.
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return NumbersOnly(event);")
        ' Mandatory is one of three classes set together here, alongside DtxtBUTSRY and DtxtDis.
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "DtxtBUTSRY DtxtDis Mandatory")
        ' An inline style makes the box fill 80% of its cell and right-aligns its text like the
        ' read-only amounts.
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 80%; text-align: right")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control219
        Return ctrl
    End Function

    Public Sub __DataBinding__control219(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputText = CType(sender, HtmlInputText)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        ' Pre-fills the box with the row's stored RefQty. A DBNull RefQty leaves it empty.
        target.Value = System.Convert.ToString(container.DataItem("RefQty"), CultureInfo.CurrentCulture)
        ' Disables the box when the row already has a RIC_SLNO. AndAlso runs the IsDBNull test
        ' first, so the comparison with an empty string is only reached for a real value. DBNull
        ' and "" leave the box editable, while a value such as "12" disables it. A disabled input
        ' is not posted with the form, so its value does not come back on submit.
        target.Disabled = Not IsDBNull(container.DataItem("RIC_SLNO")) AndAlso container.DataItem("RIC_SLNO") <> ""
    End Sub

    ''' <summary>
    ''' Final cell break in this part. It closes the refund quantity cell and opens another 6% wide,
    ''' right-aligned cell whose display value is filled in at bind time.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control220() As DataBoundLiteralControl
        Dim ctrl As DataBoundLiteralControl
        ctrl = New DataBoundLiteralControl(2, 1)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 6%; text-align: right; display: ")
        ctrl.SetStaticString(1, """>" & vbCrLf & "                                                    ")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control220
        Return ctrl
    End Function
End Class
End Namespace
