Namespace ASP
Partial Public Class ip_ipcreditnote_aspx
    Inherits Global.IP_IPCreditNote

    ''' <summary>
    ''' Builds and binds the cells of one repeater row listing pharmacy lines, with the image
    ''' visibility handled here and the remaining cells handled by the builder and handler pairs
    ''' below. Each builder creates a control, sets its fixed attributes and ID, and hooks a
    ''' DataBinding handler. When the RepeaterItem is data-bound, that handler reads one column from
    ''' the item's DataItem. The literal controls emit the markup between cells, closing one td and
    ''' opening the next with a CSS display value taken from the row's display column. Most inputs
    ''' are read-only copies of row values, two hidden inputs carry more values, and only the
    ''' RefRate input accepts typing, and only while the row has no RIC_SLNO. Every handler casts
    ''' BindingContainer to RepeaterItem, so these controls must sit directly in a Repeater
    ''' template, or the cast throws InvalidCastException.
    ''' </summary>
    Public Sub __DataBinding__control308(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlImage

        target = CType(sender, System.Web.UI.HtmlControls.HtmlImage)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' The image is shown only when rpcscheme's text is exactly Y, so y, Yes or a padded value
        ' hides it. IIf yields the strings true or false, which VB converts to the Boolean that
        ' Visible needs. A DBNull rpcscheme gives an empty string from ToString and so hides the
        ' image.
        target.Visible = IIf(Container.DataItem("rpcscheme").ToString() = "Y", "true", "false")
    End Sub

    '''<summary>
    '''__BuildControl__control309 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control309() As System.Web.UI.DataBoundLiteralControl

        ' The same builder and binder pattern repeats for every cell below. Only the column name,
        ' ID, width or attributes change between copies, so an edit to one cell seldom needs to
        ' touch the others.
        Dim __ctrl As System.Web.UI.DataBoundLiteralControl

        ' Two static strings and one data-bound string render interleaved as static 0, bound 0,
        ' static 1, so the bound value lands inside the style attribute that static 0 leaves open.
        __ctrl = New System.Web.UI.DataBoundLiteralControl(2, 1)

        ' TemplateControl ties the control to this page, so that template-relative work such as
        ' resolving URLs uses the page.
        __ctrl.TemplateControl = Me

        ' This fragment closes the previous td and opens the next one, stopping right after
        ' display: so the row's display value completes the CSS rule.
        __ctrl.SetStaticString(0, ControlChars.NewLine & "                                                </td>" & ControlChars.NewLine & "                                                <td style=""width: 6%; text-align: right; display: ")
        ' This fragment closes the style attribute and the td start tag. For example, if display
        ' held none, the output would be <td style="width: 6%; text-align: right; display: none">
        ' and the cell would be hidden.
        __ctrl.SetStaticString(1, """>" & ControlChars.NewLine & "                                                    ")

        ' The handler is attached here but runs only when DataBind reaches this item, so the
        ' display value is not set until then.
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control309

        Return __ctrl

    End Function

    Public Sub __DataBind__control309(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl

        target = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' Convert.ToString turns a DBNull display into an empty string, which leaves display: with
        ' no value, so the browser falls back to its default and shows the cell.
        target.SetDataBoundString(0, Convert.ToString(Container.DataItem("display"), System.Globalization.CultureInfo.CurrentCulture))

    End Sub

    '''<summary>
    '''__BuildControl__control310 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control310() As System.Web.UI.HtmlControls.HtmlInputText

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        ' All read-only cells below follow this shape: type text, readonly, a shared class list,
        ' and a value filled in at bind time.
        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me

        __ctrl.Attributes.Add("type", "text")
        ' Because the input is readonly, the browser does not let the user edit it, but its value
        ' is still posted back with the form.
        __ctrl.Attributes.Add("readonly", "readonly")
        ' Every row reuses this ID, and the RepeaterItem acts as a naming container, so the
        ' rendered client IDs still differ per row.
        __ctrl.ID = "pharmtblHRLY"
        __ctrl.Attributes.Add("class", "rptlabel decimalPoint")

        ' The value is assigned in the DataBinding handler, not here, because the row data does
        ' not exist when the control is built.
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control310

        Return __ctrl

    End Function

    Public Sub __DataBinding__control310(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' The value is formatted with the server's current culture, so 12.5 renders as 12,5 under
        ' a culture that uses a comma as its decimal separator. Client script that parses these
        ' inputs must expect that format.
        target.Value = Convert.ToString(Container.DataItem("RefQty"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    '''<summary>
    '''__BuildControl__control311 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control311() As System.Web.UI.DataBoundLiteralControl

        Dim __ctrl As System.Web.UI.DataBoundLiteralControl

        __ctrl = New System.Web.UI.DataBoundLiteralControl(2, 1)

        __ctrl.TemplateControl = Me

        ' This cell opens at 5% width, while the other cells in this file open at 6%, so the
        ' column widths differ here.
        __ctrl.SetStaticString(0, ControlChars.NewLine & "                                                </td>" & ControlChars.NewLine & "                                                <td style=""width: 5%; text-align: right; display: ")
        __ctrl.SetStaticString(1, """>" & ControlChars.NewLine & "                                                    ")

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control311

        Return __ctrl

    End Function

    Public Sub __DataBind__control311(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl

        target = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' The same display column drives every cell in the row, so one value shows or hides all of
        ' these cells together.
        target.SetDataBoundString(0, Convert.ToString(Container.DataItem("display"), System.Globalization.CultureInfo.CurrentCulture))

    End Sub

    '''<summary>
    '''__BuildControl__control312 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control312() As System.Web.UI.HtmlControls.HtmlInputText

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me

        __ctrl.Attributes.Add("type", "text")
        __ctrl.Attributes.Add("readonly", "readonly")
        ' This input holds the row's Qty column. The cell above holds RefQty.
        __ctrl.ID = "pharmtblQTY"
        __ctrl.Attributes.Add("class", "rptlabel decimalPoint")

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control312

        Return __ctrl

    End Function

    Public Sub __DataBinding__control312(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' A missing or DBNull Qty leaves the input empty rather than showing 0.
        target.Value = Convert.ToString(Container.DataItem("Qty"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    '''<summary>
    '''__BuildControl__control313 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control313() As System.Web.UI.DataBoundLiteralControl

        Dim __ctrl As System.Web.UI.DataBoundLiteralControl

        __ctrl = New System.Web.UI.DataBoundLiteralControl(2, 1)

        __ctrl.TemplateControl = Me

        __ctrl.SetStaticString(0, ControlChars.NewLine & "                                                </td>" & ControlChars.NewLine & "                                                <td style=""width: 6%; text-align: right; display: ")
        __ctrl.SetStaticString(1, """>" & ControlChars.NewLine & "                                                    ")

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control313

        Return __ctrl

    End Function

    Public Sub __DataBind__control313(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl

        target = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, Convert.ToString(Container.DataItem("display"), System.Globalization.CultureInfo.CurrentCulture))

    End Sub

    '''<summary>
    '''__BuildControl__control314 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control314() As System.Web.UI.HtmlControls.HtmlInputText

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me

        __ctrl.Attributes.Add("type", "text")
        __ctrl.Attributes.Add("readonly", "readonly")
        __ctrl.ID = "pharmtblLOOSE"
        ' This input adds Dlbl to the class list that the plain read-only cells use. The same
        ' pattern appears on the DISP, NETAMT and BLNC inputs.
        __ctrl.Attributes.Add("class", "Dlbl rptlabel decimalPoint")

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control314

        Return __ctrl

    End Function

    Public Sub __DataBinding__control314(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' The Loose column fills this input, formatted with the current culture like the other
        ' numeric cells.
        target.Value = Convert.ToString(Container.DataItem("Loose"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    '''<summary>
    '''__BuildControl__control315 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control315() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me

        ' The hidden input has no styling and no display cell of its own. It is written inside
        ' whatever cell markup surrounds it in the template.
        __ctrl.Attributes.Add("type", "hidden")
        ' The ID is repeated per row and kept unique by the RepeaterItem naming container, as with
        ' the visible inputs.
        __ctrl.ID = "hidBreakqty"

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control315

        Return __ctrl

    End Function

    Public Sub __DataBinding__control315(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' The itn_breakqty column is copied into the page invisibly. The server only writes it
        ' here and does not read it back.
        target.Value = Convert.ToString(Container.DataItem("itn_breakqty"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    '''<summary>
    '''__BuildControl__control316 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control316() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me

        __ctrl.Attributes.Add("type", "hidden")
        ' This second hidden input sits beside hidBreakqty and carries the row's balanceloose
        ' column.
        __ctrl.ID = "hidbalancelseqty"

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control316

        Return __ctrl

    End Function

    Public Sub __DataBinding__control316(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' A DBNull balanceloose becomes an empty string, so readers of this value must handle
        ' empty as well as numeric text.
        target.Value = Convert.ToString(Container.DataItem("balanceloose"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    '''<summary>
    '''__BuildControl__control317 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control317() As System.Web.UI.DataBoundLiteralControl

        Dim __ctrl As System.Web.UI.DataBoundLiteralControl

        __ctrl = New System.Web.UI.DataBoundLiteralControl(2, 1)

        __ctrl.TemplateControl = Me

        ' This cell follows the hidden inputs, so those inputs render in the cell opened before
        ' them.
        __ctrl.SetStaticString(0, ControlChars.NewLine & "                                                </td>" & ControlChars.NewLine & "                                                <td style=""width: 6%; text-align: right; display: ")
        __ctrl.SetStaticString(1, """>" & ControlChars.NewLine & "                                                    ")

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control317

        Return __ctrl

    End Function

    Public Sub __DataBind__control317(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl

        target = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, Convert.ToString(Container.DataItem("display"), System.Globalization.CultureInfo.CurrentCulture))

    End Sub

    '''<summary>
    '''__BuildControl__control318 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control318() As System.Web.UI.HtmlControls.HtmlInputText

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me

        __ctrl.Attributes.Add("type", "text")
        __ctrl.Attributes.Add("readonly", "readonly")
        ' This input holds the Rate column. It is separate from the editable RefRate input further
        ' down.
        __ctrl.ID = "pharmtblRATE"
        __ctrl.Attributes.Add("class", "rptlabel decimalPoint")

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control318

        Return __ctrl

    End Function

    Public Sub __DataBinding__control318(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' Rate is converted with the current culture, the same as the other amounts, so its format
        ' changes with the request's culture.
        target.Value = Convert.ToString(Container.DataItem("Rate"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    '''<summary>
    '''__BuildControl__control319 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control319() As System.Web.UI.DataBoundLiteralControl

        Dim __ctrl As System.Web.UI.DataBoundLiteralControl

        __ctrl = New System.Web.UI.DataBoundLiteralControl(2, 1)

        __ctrl.TemplateControl = Me

        __ctrl.SetStaticString(0, ControlChars.NewLine & "                                                </td>" & ControlChars.NewLine & "                                                <td style=""width: 6%; text-align: right; display: ")
        __ctrl.SetStaticString(1, """>" & ControlChars.NewLine & "                                                    ")

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control319

        Return __ctrl

    End Function

    Public Sub __DataBind__control319(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl

        target = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, Convert.ToString(Container.DataItem("display"), System.Globalization.CultureInfo.CurrentCulture))

    End Sub

    '''<summary>
    '''__BuildControl__control320 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control320() As System.Web.UI.HtmlControls.HtmlInputText

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me

        __ctrl.Attributes.Add("type", "text")
        __ctrl.Attributes.Add("readonly", "readonly")
        __ctrl.ID = "pharmtblDISP"
        ' This input drops decimalPoint from its class list, unlike the other amount inputs, so
        ' any client rule keyed to that class does not apply to it.
        __ctrl.Attributes.Add("class", "Dlbl rptlabel")

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control320

        Return __ctrl

    End Function

    Public Sub __DataBinding__control320(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' The column key DisP is given as it stands. Whether its case matters depends on how the
        ' DataItem resolves names.
        target.Value = Convert.ToString(Container.DataItem("DisP"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    '''<summary>
    '''__BuildControl__control321 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control321() As System.Web.UI.DataBoundLiteralControl

        Dim __ctrl As System.Web.UI.DataBoundLiteralControl

        __ctrl = New System.Web.UI.DataBoundLiteralControl(2, 1)

        __ctrl.TemplateControl = Me

        __ctrl.SetStaticString(0, ControlChars.NewLine & "                                                </td>" & ControlChars.NewLine & "                                                <td style=""width: 6%; text-align: right; display: ")
        __ctrl.SetStaticString(1, """>" & ControlChars.NewLine & "                                                    ")

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control321

        Return __ctrl

    End Function

    Public Sub __DataBind__control321(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl

        target = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, Convert.ToString(Container.DataItem("display"), System.Globalization.CultureInfo.CurrentCulture))

    End Sub

    '''<summary>
    '''__BuildControl__control322 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control322() As System.Web.UI.HtmlControls.HtmlInputText

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me

        __ctrl.Attributes.Add("type", "text")
        __ctrl.Attributes.Add("readonly", "readonly")
        ' The NETAMT input uses the same class list as LOOSE and BLNC.
        __ctrl.ID = "pharmtblNETAMT"
        __ctrl.Attributes.Add("class", "Dlbl rptlabel decimalPoint")

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control322

        Return __ctrl

    End Function

    Public Sub __DataBinding__control322(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' NetAmnt is the spelling of the column read here, and it must match the source data
        ' exactly.
        target.Value = Convert.ToString(Container.DataItem("NetAmnt"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    '''<summary>
    '''__BuildControl__control323 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control323() As System.Web.UI.DataBoundLiteralControl

        Dim __ctrl As System.Web.UI.DataBoundLiteralControl

        __ctrl = New System.Web.UI.DataBoundLiteralControl(2, 1)

        __ctrl.TemplateControl = Me

        __ctrl.SetStaticString(0, ControlChars.NewLine & "                                                </td>" & ControlChars.NewLine & "                                                <td style=""width: 6%; text-align: right; display: ")
        __ctrl.SetStaticString(1, """>" & ControlChars.NewLine & "                                                    ")

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control323

        Return __ctrl

    End Function

    Public Sub __DataBind__control323(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl

        target = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, Convert.ToString(Container.DataItem("display"), System.Globalization.CultureInfo.CurrentCulture))

    End Sub

    '''<summary>
    '''__BuildControl__control324 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control324() As System.Web.UI.HtmlControls.HtmlInputText

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me

        __ctrl.Attributes.Add("type", "text")
        __ctrl.Attributes.Add("readonly", "readonly")
        ' The balance cell follows the same read-only, Dlbl-classed pattern.
        __ctrl.ID = "pharmtblBLNC"
        __ctrl.Attributes.Add("class", "Dlbl rptlabel decimalPoint")

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control324

        Return __ctrl

    End Function

    Public Sub __DataBinding__control324(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' The Balance column fills this input. It is separate from the hidden balanceloose value.
        target.Value = Convert.ToString(Container.DataItem("Balance"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    '''<summary>
    '''__BuildControl__control325 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control325() As System.Web.UI.DataBoundLiteralControl

        Dim __ctrl As System.Web.UI.DataBoundLiteralControl

        __ctrl = New System.Web.UI.DataBoundLiteralControl(2, 1)

        __ctrl.TemplateControl = Me

        ' This literal opens the cell that holds the editable RefRate input.
        __ctrl.SetStaticString(0, ControlChars.NewLine & "                                                </td>" & ControlChars.NewLine & "                                                <td style=""width: 6%; text-align: right; display: ")
        __ctrl.SetStaticString(1, """>" & ControlChars.NewLine & "                                                    ")

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control325

        Return __ctrl

    End Function

    Public Sub __DataBind__control325(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl

        target = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, Convert.ToString(Container.DataItem("display"), System.Globalization.CultureInfo.CurrentCulture))

    End Sub

    '''<summary>
    '''__BuildControl__control326 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control326() As System.Web.UI.HtmlControls.HtmlInputText

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me

        __ctrl.Attributes.Add("type", "text")
        ' This is the only text input in the row without readonly, so the user can type into it.
        __ctrl.ID = "pharmttxtREFRATE"
        ' Returning the result of NumbersOnly lets that script cancel a keypress by returning
        ' false, so filtering happens in the browser only.
        __ctrl.Attributes.Add("onkeypress", "return NumbersOnly(event);")
        ' The class list marks this input differently from the read-only cells. Client code that
        ' selects by these classes finds it here.
        __ctrl.Attributes.Add("class", "DtxtRPR DtxtDis Mandatory")
        ' The inline width and alignment are set on the input itself, not taken from a class.
        __ctrl.Attributes.Add("style", "width: 80%; text-align: right")

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control326

        Return __ctrl

    End Function

    Public Sub __DataBinding__control326(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' The editable field starts with the row's RefRate, formatted with the current culture
        ' like the read-only amounts.
        target.Value = Convert.ToString(Container.DataItem("RefRate"), System.Globalization.CultureInfo.CurrentCulture)
        ' AndAlso short-circuits, so a DBNull RIC_SLNO is never compared with the empty string.
        ' The input is disabled only when RIC_SLNO holds non-empty text. For example, DBNull or an
        ' empty string leaves it editable, and any other value disables it. A disabled input is
        ' not posted back with the form.
        target.Disabled = Not IsDBNull(Container.DataItem("RIC_SLNO")) AndAlso Container.DataItem("RIC_SLNO") <> ""

    End Sub

    '''<summary>
    '''__BuildControl__control327 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control327() As System.Web.UI.DataBoundLiteralControl

        Dim __ctrl As System.Web.UI.DataBoundLiteralControl

        __ctrl = New System.Web.UI.DataBoundLiteralControl(2, 1)

        __ctrl.TemplateControl = Me

        ' This is the last cell opener in this part of the template. Its td is closed by markup
        ' that follows it in the template.
        __ctrl.SetStaticString(0, ControlChars.NewLine & "                                                </td>" & ControlChars.NewLine & "                                                <td style=""width: 6%; text-align: right; display: ")
        __ctrl.SetStaticString(1, """>" & ControlChars.NewLine & "                                                    ")

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control327

        Return __ctrl

    End Function

    Public Sub __DataBind__control327(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl

        target = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' The display value is read once more for this cell, so a change to the display column
        ' affects every cell in the row at the same bind.
        target.SetDataBoundString(0, Convert.ToString(Container.DataItem("display"), System.Globalization.CultureInfo.CurrentCulture))

    End Sub

End Class
End Namespace
