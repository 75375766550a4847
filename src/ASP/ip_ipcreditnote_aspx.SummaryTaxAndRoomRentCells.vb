Option Strict Off
Option Explicit On


Namespace ASP
Partial Public Class ip_ipcreditnote_aspx
    Inherits Global.IP_IPCreditNote

    ''' <summary>
    ''' Builds the hidden input that the page field hidMainTotTaxCH refers to, and returns it to the
    ''' caller that places it in the control tree. Each call creates a new control and repoints the
    ''' field, so it must run only once per page build. The rendered tag starts at "0" and carries a
    ''' fixed set of class, style, readonly and keypress attributes.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidMainTotTaxCH() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = New System.Web.UI.HtmlControls.HtmlInputHidden()
        ' The field is assigned before any property is set, so any page code reading
        ' hidMainTotTaxCH works on this same instance from here on.
        hidMainTotTaxCH = ctrl
        ' Ties the control to this page, so paths and resources resolve against the page rather
        ' than a user control.
        ctrl.TemplateControl = Me
        ' Attributes written through IAttributeAccessor are rendered into the tag exactly as
        ' given, next to the ones the control emits itself.
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidMainTotTaxCH"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "")
        ' "0" is only the first-render value. On a postback the hidden input loads the posted
        ' value, so server code that reads it after load sees what the browser sent, not this
        ' default.
        ctrl.Value = "0"
        ' The class string is emitted as given, including its leading space. All eight hidden
        ' totals built in this group share it, so a selector on these class names matches every
        ' one of them.
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", " Dtxt VAT")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 15%; text-align: right")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        ' Returning false from onkeypress cancels each key press in the browser, so together with
        ' readonly the value cannot be typed over on the page.
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds hidMainTotTaxCR with the same attribute set as hidMainTotTaxCH; only the ID and the
    ''' assigned field differ. Keeping the eight builders identical means a change to one usually
    ''' belongs in all of them.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidMainTotTaxCR() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = New System.Web.UI.HtmlControls.HtmlInputHidden()
        ' Repoints the page field before configuration, as in the other builders, so the page and
        ' the control tree share one instance.
        hidMainTotTaxCR = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidMainTotTaxCR"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "")
        ' The default of "0" is replaced by the posted value on postback, so a numeric read of it
        ' only gets "0" on the first render.
        ctrl.Value = "0"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", " Dtxt VAT")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 15%; text-align: right")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds hidMainCgst. Apart from its ID and field it matches the two TotTax builders, so it
    ''' starts at "0" and is read-only in the browser.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidMainCgst() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = New System.Web.UI.HtmlControls.HtmlInputHidden()
        ' Must precede the ID and value assignments only in the sense that the field is valid as
        ' soon as this line runs; the order of the attribute calls below does not affect the
        ' result.
        hidMainCgst = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidMainCgst"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "")
        ctrl.Value = "0"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", " Dtxt VAT")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 15%; text-align: right")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds hidMainCgstCH and assigns it to its field, with the same default, class and blocking
    ''' attributes as the others in this set.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidMainCgstCH() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = New System.Web.UI.HtmlControls.HtmlInputHidden()
        hidMainCgstCH = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidMainCgstCH"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "")
        ctrl.Value = "0"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", " Dtxt VAT")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 15%; text-align: right")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds hidMainCgstCR; the CH and CR variants differ from hidMainCgst only by ID, so server
    ''' code tells them apart by the field it reads.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidMainCgstCR() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = New System.Web.UI.HtmlControls.HtmlInputHidden()
        hidMainCgstCR = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidMainCgstCR"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "")
        ctrl.Value = "0"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", " Dtxt VAT")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 15%; text-align: right")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds hidMainSgst, the counterpart of hidMainCgst, with an identical attribute set and a
    ''' starting value of "0".
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidMainSgst() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = New System.Web.UI.HtmlControls.HtmlInputHidden()
        hidMainSgst = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidMainSgst"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "")
        ctrl.Value = "0"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", " Dtxt VAT")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 15%; text-align: right")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds hidMainSgstCH and points its field at the new control before returning it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidMainSgstCH() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = New System.Web.UI.HtmlControls.HtmlInputHidden()
        hidMainSgstCH = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidMainSgstCH"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "")
        ctrl.Value = "0"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", " Dtxt VAT")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 15%; text-align: right")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds hidMainSgstCR, the last of the eight hidden totals; like the rest it is created fresh
    ''' and repoints its field on each call.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidMainSgstCR() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = New System.Web.UI.HtmlControls.HtmlInputHidden()
        hidMainSgstCR = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidMainSgstCR"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "")
        ctrl.Value = "0"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", " Dtxt VAT")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 15%; text-align: right")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return ctrl
    End Function

    ''' <summary>
    ''' Fills the container it is given with one literal block of static markup. It returns nothing
    ''' because the caller owns the container. The two numbers locate the block in the page's stored
    ''' markup, and True marks that block as ASCII-only text.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control15(ByVal __ctrl As System.Web.UI.Control)
        ' Adding through IParserAccessor attaches the literal as a parsed child, the same way the
        ' page parser adds static content.
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(250777, 3746, True))
    End Sub

    ''' <summary>
    ''' Builds a read-only text box for one repeater row's "Slno" column. The ID roomrenttblSLNO
    ''' repeats in every row. This works because each RepeaterItem is a naming container, so the
    ''' rendered client IDs carry a per-row prefix.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control17() As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputText = New System.Web.UI.HtmlControls.HtmlInputText()
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.ID = "roomrenttblSLNO"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align: left")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "rptlabel")
        ' The box stays empty until DataBind reaches its row, because its value is set only in
        ' this handler.
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control17
        Return ctrl
    End Function

    ''' <summary>
    ''' Runs once per repeater row when that row is data-bound, and copies the row's "Slno" value
    ''' into the text box.
    ''' </summary>
    Public Sub __DataBinding__control17(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        ' The nearest binding container must be a RepeaterItem. If this control is moved out of
        ' the Repeater's item template, the cast throws InvalidCastException.
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' DataItem("Slno") is late-bound indexing, which Option Strict Off allows. The row's data
        ' item must therefore have a default indexer that takes a column name, such as a
        ' DataRowView. A DBNull value becomes an empty string through Convert.ToString.
        target.Value = System.Convert.ToString(container.DataItem("Slno"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the read-only "Category" text box for each row, following the same pattern as the
    ''' serial-number box.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control18() As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputText = New System.Web.UI.HtmlControls.HtmlInputText()
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align: left")
        ctrl.ID = "roomrenttblCATG"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "rptlabel")
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control18
        Return ctrl
    End Function

    ''' <summary>
    ''' Copies the row's "Category" value as text; the same late-binding and RepeaterItem rules as
    ''' the "Slno" handler apply.
    ''' </summary>
    Public Sub __DataBinding__control18(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = System.Convert.ToString(container.DataItem("Category"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds a hidden per-row field for the category code. The code is posted back with the form
    ''' but never shown next to the visible category name.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control19() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = New System.Web.UI.HtmlControls.HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "roomrenttblCATGcode"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control19
        Return ctrl
    End Function

    ''' <summary>
    ''' Writes "Categorycode" into the hidden field; a missing column name makes the late-bound
    ''' lookup fail at bind time.
    ''' </summary>
    Public Sub __DataBinding__control19(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = System.Convert.ToString(container.DataItem("Categorycode"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the hidden per-row field roomrenttblPDcode, which has no styling because it is never
    ''' displayed.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control20() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = New System.Web.UI.HtmlControls.HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "roomrenttblPDcode"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control20
        Return ctrl
    End Function

    ''' <summary>
    ''' Fills it from the row's "pdcode" column, converted with the current culture.
    ''' </summary>
    Public Sub __DataBinding__control20(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = System.Convert.ToString(container.DataItem("pdcode"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the hidden per-row field roomrenttblRTcode.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control21() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = New System.Web.UI.HtmlControls.HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "roomrenttblRTcode"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control21
        Return ctrl
    End Function

    ''' <summary>
    ''' Fills it from "rtcode"; DBNull gives an empty value rather than an error.
    ''' </summary>
    Public Sub __DataBinding__control21(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = System.Convert.ToString(container.DataItem("rtcode"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the hidden per-row field roomrenttblmslno.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control22() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = New System.Web.UI.HtmlControls.HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "roomrenttblmslno"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control22
        Return ctrl
    End Function

    ''' <summary>
    ''' Fills it from "mslno", so each row posts back its own value under its row-prefixed name.
    ''' </summary>
    Public Sub __DataBinding__control22(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = System.Convert.ToString(container.DataItem("mslno"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the hidden per-row field roomrenttblrpcscheme. The same "rpcscheme" column also
    ''' controls whether the insurance image below is shown.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control23() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = New System.Web.UI.HtmlControls.HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "roomrenttblrpcscheme"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control23
        Return ctrl
    End Function

    ''' <summary>
    ''' Stores the raw "rpcscheme" text; the image handler compares that same column against "Y".
    ''' </summary>
    Public Sub __DataBinding__control23(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = System.Convert.ToString(container.DataItem("rpcscheme"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the per-row insurance image. Its relative source "../img/insurance.png" resolves
    ''' against the page's folder, and its visibility is set per row when the row binds.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control24() As System.Web.UI.HtmlControls.HtmlImage
        Dim ctrl As System.Web.UI.HtmlControls.HtmlImage = New System.Web.UI.HtmlControls.HtmlImage()
        ctrl.TemplateControl = Me
        ctrl.Alt = ""
        ctrl.Src = "../img/insurance.png"
        ctrl.ID = "imgRoomRentInsurance"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control24
        Return ctrl
    End Function

    ''' <summary>
    ''' Sets the image's visibility from the row instead of a value, so rows that are not flagged
    ''' render no image tag at all.
    ''' </summary>
    Public Sub __DataBinding__control24(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlImage = CType(sender, System.Web.UI.HtmlControls.HtmlImage)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' For example, "rpcscheme" = "Y" picks "true", and CBool("true") is True, so the image is
        ' rendered. "N" picks "false", which hides it. A DBNull value turns into "" through
        ' ToString and also hides the image.
        target.Visible = CBool(IIf(container.DataItem("rpcscheme").ToString() = "Y", "true", "false"))
    End Sub

    ''' <summary>
    ''' Builds the read-only per-row text box for the "Ocby" column.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control25() As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputText = New System.Web.UI.HtmlControls.HtmlInputText()
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align: left;")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.ID = "roomrenttblOCBY"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "rptlabel")
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control25
        Return ctrl
    End Function

    ''' <summary>
    ''' Copies "Ocby" as text, using the same late-bound row lookup as the other columns.
    ''' </summary>
    Public Sub __DataBinding__control25(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = System.Convert.ToString(container.DataItem("Ocby"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the per-row quantity box. Its "decimalPoint" class matches the rate and net-amount
    ''' boxes but not the text columns.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control26() As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputText = New System.Web.UI.HtmlControls.HtmlInputText()
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.ID = "roomrenttblQTY"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "rptlabel decimalPoint")
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control26
        Return ctrl
    End Function

    ''' <summary>
    ''' Formats the row's quantity with a decimal count taken from the page's hidDecimalcount field,
    ''' unlike the other columns, which are copied as they are.
    ''' </summary>
    Public Sub __DataBinding__control26(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' hidDecimalcount.Value must parse as a number when rows bind, otherwise CDbl throws. IIf
        ' formats both versions before choosing one. For example, with Qty 2.5, a count of "3"
        ' gives "2.500" and any other number gives "2.50". A value of 2.3456 with a count of 3
        ' rounds to "2.346".
        target.Value = System.Convert.ToString(IIf(CDbl(hidDecimalcount.Value) = 3, String.Format("{0:f3}", container.DataItem("Qty")), String.Format("{0:f2}", container.DataItem("Qty"))), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the per-row rate box, whose class adds "Dlbl" to the shared "rptlabel decimalPoint"
    ''' pair.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control27() As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputText = New System.Web.UI.HtmlControls.HtmlInputText()
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.ID = "roomrenttblRATE"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "Dlbl rptlabel decimalPoint")
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control27
        Return ctrl
    End Function

    ''' <summary>
    ''' Unlike the quantity, the rate is not passed through hidDecimalcount formatting.
    ''' </summary>
    Public Sub __DataBinding__control27(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' The number of decimals shown for the rate therefore depends on the stored value and the
        ' current culture; for example, 100 shows as "100", not "100.00".
        target.Value = System.Convert.ToString(container.DataItem("Rate"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the read-only per-row box for the "DisP" column, which has no decimal class.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control28() As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputText = New System.Web.UI.HtmlControls.HtmlInputText()
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.ID = "roomrenttblDISP"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "rptlabel")
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control28
        Return ctrl
    End Function

    ''' <summary>
    ''' Copies the row's "DisP" value as text with the current culture.
    ''' </summary>
    Public Sub __DataBinding__control28(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = System.Convert.ToString(container.DataItem("DisP"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the per-row net amount box, styled like the rate box with "Dlbl rptlabel
    ''' decimalPoint". Like every other column box, it is not stored in a page field, so code can
    ''' only reach it through its row's FindControl.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control29() As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputText = New System.Web.UI.HtmlControls.HtmlInputText()
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.ID = "roomrenttblNETAMNT"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "Dlbl rptlabel decimalPoint")
        ' The value arrives when the row binds, through __DataBinding__control29; until then the
        ' box is empty.
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control29
        Return ctrl
    End Function
End Class
End Namespace
