' Builds the controls for one repeater row of amount cells and fills each control from the row's
' data item when the repeater binds. Each builder function creates a control, sets its attributes
' and CSS classes, and attaches a matching DataBinding handler. When binding runs, that handler
' casts the sender back, reaches the enclosing RepeaterItem through BindingContainer and copies
' one named column into the control. Literal controls placed between the inputs close one table
' cell and open the next, writing each row's "display" column into that cell's CSS so a cell can
' be hidden per row. A control only gets its value if its builder attached the handler, because
' nothing else assigns these values.
Imports System.Web.Services
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Namespace ASP
Partial Public Class ip_ipcreditnote_aspx
    Inherits IP_IPCreditNote

    ''' <summary>
    ''' Fills a hidden field from the row's srcode column. If BindingContainer is not a
    ''' RepeaterItem, the CType cast throws InvalidCastException, so this handler only works for
    ''' controls placed inside a Repeater item template.
    ''' </summary>
    Public Sub __DataBinding__control156(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden
        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' DataItem is read by column name through late binding, so the bound row object must have
        ' a string-keyed default indexer that holds this column. Convert.ToString turns DBNull or
        ' Nothing into an empty string, so a null column posts back as an empty value instead of
        ' failing.
        target.Value = Convert.ToString(Container.DataItem("srcode"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Creates the hidden field for the row's SR_FEE value. The ID is fixed, but each RepeaterItem
    ''' is a naming container, so every row's field still renders with its own client ID.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control157() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.TemplateControl = Me
        __ctrl.Attributes.Add("type", "hidden")
        __ctrl.ID = "surgerysrfee"
        ' This handler is the only place the field gets its value. If this line is removed, the
        ' field renders empty on every row.
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control157
        Return __ctrl
    End Function

    ''' <summary>
    ''' Copies SR_FEE as text using the current culture. For example, a fee of 1500.5 renders as
    ''' "1500.5" under a culture with a point separator and as "1500,5" under one that uses a comma.
    ''' Client code that reads the field has to expect this.
    ''' </summary>
    Public Sub __DataBinding__control157(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden
        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(Container.DataItem("SR_FEE"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Creates the hidden field that carries the row's MSLNO value. It follows the same
    ''' build-then-bind pattern as the other hidden fields.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control158() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.TemplateControl = Me
        __ctrl.Attributes.Add("type", "hidden")
        __ctrl.ID = "surgerymoduleslno"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control158
        Return __ctrl
    End Function

    ''' <summary>
    ''' Copies MSLNO into the hidden field for the postback. A null value becomes an empty string.
    ''' </summary>
    Public Sub __DataBinding__control158(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden
        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(Container.DataItem("MSLNO"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Creates the hidden field that carries the row's RPCSCHEME value.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control159() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.TemplateControl = Me
        __ctrl.Attributes.Add("type", "hidden")
        __ctrl.ID = "hidSurgeryScheme"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control159
        Return __ctrl
    End Function

    ''' <summary>
    ''' Copies RPCSCHEME as culture-formatted text, using the same cast-and-read steps as the other
    ''' hidden-field handlers.
    ''' </summary>
    Public Sub __DataBinding__control159(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden
        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(Container.DataItem("RPCSCHEME"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the markup between two cells. DataBoundLiteralControl(2, 1) holds two static strings
    ''' and one data-bound slot, and it renders static 0, then bound 0, then static 1. For example,
    ''' if the display value is "none", the output is &lt;/td&gt;&lt;td style="width: 6%;
    ''' text-align: left; display: none"&gt;, which closes the previous cell and hides the new one.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control160() As System.Web.UI.DataBoundLiteralControl
        Dim __ctrl As System.Web.UI.DataBoundLiteralControl

        ' The constructor counts must match the indexes used below. Setting static index 2, or
        ' bound index 1, would be out of range.
        __ctrl = New System.Web.UI.DataBoundLiteralControl(2, 1)
        __ctrl.TemplateControl = Me
        __ctrl.SetStaticString(0, ControlChars.NewLine & "                                                </td>" & ControlChars.NewLine & "                                                <td style=""width: 6%; text-align: left; display: ")
        __ctrl.SetStaticString(1, """>" & ControlChars.NewLine & "                                                    ")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control160
        Return __ctrl
    End Function

    ''' <summary>
    ''' Writes the row's "display" value as-is into the open style attribute that static string 0
    ''' left unfinished. The value is expected to be a CSS display keyword such as none. An empty
    ''' value leaves "display: " with nothing after it, and the cell keeps its default display.
    ''' </summary>
    Public Sub __DataBind__control160(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl
        target = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, Convert.ToString(Container.DataItem("display"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Creates the read-only text box that shows the row's Category. Unlike a disabled input, a
    ''' readonly input is still submitted with the form, so its value comes back on postback.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control161() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText
        __ctrl.TemplateControl = Me
        __ctrl.Attributes.Add("type", "text")
        __ctrl.Attributes.Add("style", "text-align: left")
        __ctrl.Attributes.Add("readonly", "readonly")
        __ctrl.ID = "surgeryCATG"
        __ctrl.Attributes.Add("class", "rptlabel")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control161
        Return __ctrl
    End Function

    ''' <summary>
    ''' Copies Category as plain culture-formatted text with no number formatting.
    ''' </summary>
    Public Sub __DataBinding__control161(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText
        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(Container.DataItem("Category"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Creates the hidden field that holds Categorycode next to the visible Category text box.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control162() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.TemplateControl = Me
        __ctrl.Attributes.Add("type", "hidden")
        __ctrl.ID = "surgeryCATGCODE"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control162
        Return __ctrl
    End Function

    ''' <summary>
    ''' Copies Categorycode so the code posts back alongside the displayed category.
    ''' </summary>
    Public Sub __DataBinding__control162(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden
        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(Container.DataItem("Categorycode"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the boundary for a 5%-wide right-aligned cell. Its "display" value is spliced in the
    ''' same way as in the other boundary literals.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control163() As System.Web.UI.DataBoundLiteralControl
        Dim __ctrl As System.Web.UI.DataBoundLiteralControl

        __ctrl = New System.Web.UI.DataBoundLiteralControl(2, 1)
        __ctrl.TemplateControl = Me
        __ctrl.SetStaticString(0, ControlChars.NewLine & "                                                </td>" & ControlChars.NewLine & "                                                <td style=""width: 5%; text-align: right; display: ")
        __ctrl.SetStaticString(1, """>" & ControlChars.NewLine & "                                                    ")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control163
        Return __ctrl
    End Function

    ''' <summary>
    ''' Writes the same "display" column into this cell's style, so every cell in the row that uses
    ''' these literals shows or hides together.
    ''' </summary>
    Public Sub __DataBind__control163(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl
        target = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, Convert.ToString(Container.DataItem("display"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Creates the read-only rate box. It carries the decimalPoint class, which the net amount,
    ''' balance and discount boxes also carry.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control164() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText
        __ctrl.TemplateControl = Me
        __ctrl.Attributes.Add("type", "text")
        __ctrl.Attributes.Add("readonly", "readonly")
        __ctrl.ID = "surgeryRATE"
        __ctrl.Attributes.Add("class", "Dlbl rptlabel decimalPoint")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control164
        Return __ctrl
    End Function

    ''' <summary>
    ''' Formats Rate with three decimals when the page's hidDecimalcount value equals 3, and with
    ''' two otherwise. For example, a rate of 12.5 becomes "12.500" with a count of "3" and "12.50"
    ''' with "2".
    ''' </summary>
    Public Sub __DataBinding__control164(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText
        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' Comparing the string hidDecimalcount.Value with 3 converts the string to a number, so it
        ' must hold numeric text. IIf evaluates both String.Format calls before it picks one.
        ' String.Format uses the current culture, so the decimal separator follows that culture.
        target.Value = Convert.ToString(IIf(hidDecimalcount.Value = 3, String.Format("{0:f3}", Container.DataItem("Rate")), String.Format("{0:f2}", Container.DataItem("Rate"))), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the next cell boundary, again reading the row's "display" value into the cell's CSS.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control165() As System.Web.UI.DataBoundLiteralControl
        Dim __ctrl As System.Web.UI.DataBoundLiteralControl

        __ctrl = New System.Web.UI.DataBoundLiteralControl(2, 1)
        __ctrl.TemplateControl = Me
        __ctrl.SetStaticString(0, ControlChars.NewLine & "                                                </td>" & ControlChars.NewLine & "                                                <td style=""width: 6%; text-align: right; display: ")
        __ctrl.SetStaticString(1, """>" & ControlChars.NewLine & "                                                    ")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control165
        Return __ctrl
    End Function

    ''' <summary>
    ''' Sets the bound slot of the literal built just above. Without it the cell's style ends with
    ''' an empty display property.
    ''' </summary>
    Public Sub __DataBind__control165(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl
        target = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, Convert.ToString(Container.DataItem("display"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Creates the read-only box for DisP. It has no decimalPoint class, unlike the amount boxes
    ''' beside it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control166() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText
        __ctrl.TemplateControl = Me
        __ctrl.Attributes.Add("type", "text")
        __ctrl.Attributes.Add("readonly", "readonly")
        __ctrl.ID = "surgeryDISP"
        __ctrl.Attributes.Add("class", "Dlbl rptlabel")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control166
        Return __ctrl
    End Function

    ''' <summary>
    ''' Copies DisP as raw culture-formatted text without the decimal-count formatting used for
    ''' Rate.
    ''' </summary>
    Public Sub __DataBinding__control166(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText
        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(Container.DataItem("DisP"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the boundary before the net amount cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control167() As System.Web.UI.DataBoundLiteralControl
        Dim __ctrl As System.Web.UI.DataBoundLiteralControl

        __ctrl = New System.Web.UI.DataBoundLiteralControl(2, 1)
        __ctrl.TemplateControl = Me
        __ctrl.SetStaticString(0, ControlChars.NewLine & "                                                </td>" & ControlChars.NewLine & "                                                <td style=""width: 6%; text-align: right; display: ")
        __ctrl.SetStaticString(1, """>" & ControlChars.NewLine & "                                                    ")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control167
        Return __ctrl
    End Function

    Public Sub __DataBind__control167(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl
        target = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, Convert.ToString(Container.DataItem("display"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Creates the read-only net amount box.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control168() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText
        __ctrl.TemplateControl = Me
        __ctrl.Attributes.Add("type", "text")
        __ctrl.Attributes.Add("readonly", "readonly")
        __ctrl.ID = "surgeryNETAMNT"
        __ctrl.Attributes.Add("class", "Dlbl rptlabel decimalPoint")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control168
        Return __ctrl
    End Function

    ''' <summary>
    ''' NetAmnt is copied without the hidDecimalcount formatting that Rate gets. Its number of
    ''' decimals therefore comes from the value's own string conversion.
    ''' </summary>
    Public Sub __DataBinding__control168(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText
        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(Container.DataItem("NetAmnt"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the boundary before the balance cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control169() As System.Web.UI.DataBoundLiteralControl
        Dim __ctrl As System.Web.UI.DataBoundLiteralControl

        __ctrl = New System.Web.UI.DataBoundLiteralControl(2, 1)
        __ctrl.TemplateControl = Me
        __ctrl.SetStaticString(0, ControlChars.NewLine & "                                                </td>" & ControlChars.NewLine & "                                                <td style=""width: 6%; text-align: right; display: ")
        __ctrl.SetStaticString(1, """>" & ControlChars.NewLine & "                                                    ")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control169
        Return __ctrl
    End Function

    Public Sub __DataBind__control169(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl
        target = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, Convert.ToString(Container.DataItem("display"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Creates the read-only balance box.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control170() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText
        __ctrl.TemplateControl = Me
        __ctrl.Attributes.Add("type", "text")
        __ctrl.Attributes.Add("readonly", "readonly")
        __ctrl.ID = "surgeryBLNC"
        __ctrl.Attributes.Add("class", "Dlbl rptlabel decimalPoint")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control170
        Return __ctrl
    End Function

    ''' <summary>
    ''' Copies Balance as raw culture-formatted text, without the fixed-decimal formatting that Rate
    ''' gets.
    ''' </summary>
    Public Sub __DataBinding__control170(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText
        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(Container.DataItem("Balance"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the boundary before the editable rate cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control171() As System.Web.UI.DataBoundLiteralControl
        Dim __ctrl As System.Web.UI.DataBoundLiteralControl

        __ctrl = New System.Web.UI.DataBoundLiteralControl(2, 1)
        __ctrl.TemplateControl = Me
        __ctrl.SetStaticString(0, ControlChars.NewLine & "                                                </td>" & ControlChars.NewLine & "                                                <td style=""width: 6%; text-align: right; display: ")
        __ctrl.SetStaticString(1, """>" & ControlChars.NewLine & "                                                    ")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control171
        Return __ctrl
    End Function

    Public Sub __DataBind__control171(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl
        target = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, Convert.ToString(Container.DataItem("display"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Creates the only editable box in this set. MaxLength 17 limits how many characters can be
    ''' typed. The onkeypress handler returns the result of the NumbersOnly client function, so a
    ''' false result cancels the keystroke. This box has no readonly attribute, unlike the boxes
    ''' next to it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control172() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText
        __ctrl.TemplateControl = Me
        __ctrl.MaxLength = 17
        __ctrl.Attributes.Add("type", "text")
        __ctrl.ID = "surgerytxtREFRATE"
        __ctrl.Attributes.Add("onkeypress", "return NumbersOnly(event);")
        __ctrl.Attributes.Add("class", "DtxtSRY DtxtDis Mandatory")
        __ctrl.Attributes.Add("style", "width: 80%; text-align: right")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control172
        Return __ctrl
    End Function

    ''' <summary>
    ''' Fills RefRate and decides whether the box can be edited for this row.
    ''' </summary>
    Public Sub __DataBinding__control172(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText
        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(Container.DataItem("RefRate"), System.Globalization.CultureInfo.CurrentCulture)
        ' The DBNull test runs first, so the string comparison only ever sees a real value. The
        ' result 0 or 1 converts to Boolean. For example, a DBNull or "" RIC_SLNO leaves the box
        ' enabled, while a value such as "7" disables it. A disabled input is not submitted with
        ' the form, so that row's rate is missing on postback.
        target.Disabled = If(IsDBNull(Container.DataItem("RIC_SLNO")), 0, If(Container.DataItem("RIC_SLNO") = "", 0, 1))
    End Sub

    ''' <summary>
    ''' Builds the boundary before the 5%-wide discount cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control173() As System.Web.UI.DataBoundLiteralControl
        Dim __ctrl As System.Web.UI.DataBoundLiteralControl

        __ctrl = New System.Web.UI.DataBoundLiteralControl(2, 1)
        __ctrl.TemplateControl = Me
        __ctrl.SetStaticString(0, ControlChars.NewLine & "                                                </td>" & ControlChars.NewLine & "                                                <td style=""width: 5%; text-align: right; display: ")
        __ctrl.SetStaticString(1, """>" & ControlChars.NewLine & "                                                    ")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control173
        Return __ctrl
    End Function

    ''' <summary>
    ''' Writes the "display" value for the discount cell.
    ''' </summary>
    Public Sub __DataBind__control173(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl
        target = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, Convert.ToString(Container.DataItem("display"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Creates the read-only discount box, which has the same classes as the net amount and balance
    ''' boxes.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control174() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText
        __ctrl.TemplateControl = Me
        __ctrl.Attributes.Add("type", "text")
        __ctrl.Attributes.Add("readonly", "readonly")
        __ctrl.ID = "surgeryDISC"
        __ctrl.Attributes.Add("class", "Dlbl rptlabel decimalPoint")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control174
        Return __ctrl
    End Function

    ''' <summary>
    ''' Copies Discount as raw culture-formatted text.
    ''' </summary>
    Public Sub __DataBinding__control174(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText
        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(Container.DataItem("Discount"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the boundary for the last cell. Its "display" value still lands between static string
    ''' 0 and static string 1.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control175() As System.Web.UI.DataBoundLiteralControl
        Dim __ctrl As System.Web.UI.DataBoundLiteralControl

        __ctrl = New System.Web.UI.DataBoundLiteralControl(2, 1)
        __ctrl.TemplateControl = Me
        __ctrl.SetStaticString(0, ControlChars.NewLine & "                                                </td>" & ControlChars.NewLine & "                                                <td style=""width: 6%; text-align: right; display: ")
        ' This cell also sets white-space: normal, so its content may wrap.
        __ctrl.SetStaticString(1, "; white-space: normal;"">" & ControlChars.NewLine & "                                                    ")
        ' Attaches the binding handler that fills this boundary's display slot. If it is not
        ' attached, the cell's style ends with an empty display property.
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control175
        Return __ctrl
    End Function

End Class
End Namespace
