Option Explicit On


Namespace ASP
Partial Public Class ip_ipcreditnote_aspx
    Inherits Global.IP_IPCreditNote

    ''' <summary>
    ''' Builds the page's read-only total input, publishes it through the servicesTOTCOPAY field and
    ''' returns the same instance so the caller can add it to the control tree. The browser shows it
    ''' but the user cannot type into it, so only page script or server code changes its value.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlservicesTOTCOPAY() As Global.System.Web.UI.HtmlControls.HtmlInputText
        Dim result As Global.System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlInputText()
        ' The field is assigned before any attribute is set, so the page field and the returned
        ' control are the same object from the start. If this assignment is dropped, server code
        ' reading servicesTOTCOPAY sees Nothing even though the input still renders.
        servicesTOTCOPAY = ctrl
        ' TemplateControl ties the control to this page, so relative paths and resources it
        ' resolves are taken from the page.
        ctrl.TemplateControl = Me
        ' The type attribute goes through IAttributeAccessor so it lands in the rendered attribute
        ' collection exactly as written.
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "servicesTOTCOPAY"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "")
        ' Starts at "0" so any script that sums or parses this box gets a number rather than an
        ' empty string before the first update.
        ctrl.Value = "0"
        ' The class string keeps its leading space exactly as given. Any script or stylesheet that
        ' selects on these class names depends on it.
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", " Dtxt decimalPoint")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right")
        ' readonly stops typing, and the onkeypress handler that follows also cancels key presses.
        ' Script can still assign the value, and the value is still posted back.
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Same pattern as the total box, for the txtServicetaxsum field: a read-only, right-aligned
    ''' text box that starts at "0". It differs only in carrying the displayTax class instead of
    ''' decimalPoint.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtServicetaxsum() As Global.System.Web.UI.HtmlControls.HtmlInputText
        Dim result As Global.System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlInputText()
        ' Published to the page field before configuration, as with servicesTOTCOPAY, so server
        ' code shares this exact instance.
        txtServicetaxsum = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtServicetaxsum"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "")
        ctrl.Value = "0"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", " Dtxt displayTax")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Creates a hidden input that holds a running figure for the page. It has the same "0" default
    ''' and attribute set as the visible boxes, but type "hidden", so it never renders on screen and
    ''' still posts its value back.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidServicetaxCHsum() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim result As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        hidServicetaxCHsum = ctrl
        ctrl.TemplateControl = Me
        ' Setting type to "hidden" on an HtmlInputHidden matches what the control renders anyway.
        ' The width, readonly and onkeypress attributes are therefore emitted but have no visible
        ' effect.
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidServicetaxCHsum"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "")
        ctrl.Value = "0"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", " Dtxt ")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Hidden companion to hidServicetaxCHsum, bound to the hidServiceTaxCRsum field. It has an
    ''' identical default of "0" and an identical attribute set.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidServiceTaxCRsum() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim result As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        hidServiceTaxCRsum = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidServiceTaxCRsum"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "")
        ctrl.Value = "0"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", " Dtxt ")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Hidden holder for the hidServiceCgstSum field. Like the other sum holders, it is assigned to
    ''' its field first and posts back "0" unless script changes it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidServiceCgstSum() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim result As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        hidServiceCgstSum = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidServiceCgstSum"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "")
        ctrl.Value = "0"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", " Dtxt ")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Hidden holder for hidServiceCgstCHSum. It belongs to the same group of CH/CR pairs as the
    ''' tax sums above and has the same attributes and default.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidServiceCgstCHSum() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim result As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        hidServiceCgstCHSum = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidServiceCgstCHSum"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "")
        ctrl.Value = "0"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", " Dtxt ")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Hidden holder for hidServiceCgstCRSum. It pairs with hidServiceCgstCHSum and is built the
    ''' same way.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidServiceCgstCRSum() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim result As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        hidServiceCgstCRSum = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidServiceCgstCRSum"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "")
        ctrl.Value = "0"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", " Dtxt ")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Hidden holder for hidServiceSgstSum. It starts at "0" and is shared with server code through
    ''' its field.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidServiceSgstSum() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim result As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        hidServiceSgstSum = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidServiceSgstSum"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "")
        ctrl.Value = "0"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", " Dtxt ")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Hidden holder for hidServiceSgstCHSum, built like its Cgst counterpart.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidServiceSgstCHSum() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim result As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        hidServiceSgstCHSum = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidServiceSgstCHSum"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "")
        ctrl.Value = "0"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", " Dtxt ")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Hidden holder for hidServiceSgstCRSum, the last of the sum fields in this group.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidServiceSgstCRSum() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim result As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        hidServiceSgstCRSum = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidServiceSgstCRSum"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "")
        ctrl.Value = "0"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", " Dtxt ")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Fills the given container with one block of static markup. The text is not built from
    ''' strings in code; it is taken from the page's string resource.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control103(ByVal __ctrl As Global.System.Web.UI.Control)
        ' Going through IParserAccessor adds the literal the same way parsed markup would be
        ' added, which keeps it in the container's child order.
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        ' The offset and length pair select the text from the resource, and the final True marks
        ' that text as ASCII-only. The two numbers must stay matched to the resource content, or
        ' the wrong markup is emitted.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(258272, 3753, True))
    End Sub

    ''' <summary>
    ''' Builds the opening markup of one visit row for a Repeater item. It is a literal made of four
    ''' fixed pieces with three slots between them, filled when the row is data-bound.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control105() As Global.System.Web.UI.DataBoundLiteralControl
        Dim result As Global.System.Web.UI.DataBoundLiteralControl
        ' The arguments (4, 3) size the control for four static strings and three bound strings.
        ' Rendering alternates static0, bound0, static1, bound1, static2, bound2, static3, so the
        ' indexes below must stay in that order.
        Dim ctrl As New Global.System.Web.UI.DataBoundLiteralControl(4, 3)
        ctrl.TemplateControl = Me
        ' Static piece 0 ends inside colspan=' so that bound slot 0 becomes the column span. For
        ' example, with cspan "2" the output reads colspan='2'.
        ctrl.SetStaticString(0, vbCrLf & "                                        <body>" & vbCrLf & "                                            <tr>" & vbCrLf & "                                                <td style=""width: 3%;"" colspan='")
        ' Static piece 1 closes the cell tag and opens a read-only input whose style is still
        ' open. Bound slot 1 is inserted as extra style text, so HStyle must be valid CSS
        ' declarations.
        ctrl.SetStaticString(1, "'>" & vbCrLf & "                                                    <input type=""text"" readonly=""readonly"" id=""visitblSLNO"" class=""rptlabel"" style=""text-align: left; ")
        ' Static piece 2 closes the style and opens value=', so bound slot 2 becomes the displayed
        ' serial number. For example, Slno 5 renders value='5'.
        ctrl.SetStaticString(2, """ value='")
        ctrl.SetStaticString(3, "' />" & vbCrLf & "                                                    ")
        ' The bound strings stay empty until DataBinding fires. If the Repeater never binds this
        ' item, the row renders with blank colspan, style and value.
        AddHandler ctrl.DataBinding, AddressOf __DataBind__control105
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Fills the three slots of the row-opening literal from the current Repeater row. The values
    ''' are written raw, not HTML-encoded, so they go into the attributes exactly as stored.
    ''' </summary>
    Public Sub __DataBind__control105(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.DataBoundLiteralControl = CType(sender, Global.System.Web.UI.DataBoundLiteralControl)
        ' BindingContainer must be a RepeaterItem. Placed outside a Repeater item template, this
        ' cast throws InvalidCastException.
        container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' DataItem is indexed by column name through late binding, so the bound row type must
        ' support a string indexer. Convert.ToString turns DBNull or Nothing into an empty string,
        ' which here would give colspan=''.
        target.SetDataBoundString(0, Global.System.Convert.ToString(container.DataItem("cspan"), Global.System.Globalization.CultureInfo.CurrentCulture))
        target.SetDataBoundString(1, Global.System.Convert.ToString(container.DataItem("HStyle"), Global.System.Globalization.CultureInfo.CurrentCulture))
        ' Slot 2 reuses Slno, the same column the hidden visitblCATG input receives.
        target.SetDataBoundString(2, Global.System.Convert.ToString(container.DataItem("Slno"), Global.System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Creates a hidden per-row input with ID visitblCATG. Its value comes only from data binding.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control106() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim result As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ' Inside a Repeater, each item is a naming container, so the rendered id and name get the
        ' item's prefix and are unique per row.
        ctrl.ID = "visitblCATG"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control106
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Copies the row's Slno into the visitblCATG hidden field. A DBNull value becomes an empty
    ''' string.
    ''' </summary>
    Public Sub __DataBinding__control106(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        target.Value = Global.System.Convert.ToString(container.DataItem("Slno"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the doctor cell markup that follows the serial-number cell. It has four fixed pieces
    ''' and three bound slots, filled by __DataBind__control107.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control107() As Global.System.Web.UI.DataBoundLiteralControl
        Dim result As Global.System.Web.UI.DataBoundLiteralControl
        Dim ctrl As New Global.System.Web.UI.DataBoundLiteralControl(4, 3)
        ctrl.TemplateControl = Me
        ' Static piece 0 closes the previous cell and leaves the display style open. The row's
        ' display column therefore decides whether this cell shows; for example, "none" hides it.
        ctrl.SetStaticString(0, vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 13%; display: ")
        ' The label clips long text with an ellipsis, and its title attribute (bound slot 1) shows
        ' the full doctor name on hover.
        ctrl.SetStaticString(1, "; text-align: left"">" & vbCrLf & "                                                    " & vbCrLf & "                                                    <label style=""width: 86%; white-space: nowrap; overflow: hidden; display: inline-block; text-overflow: ellipsis;"" title='")
        ctrl.SetStaticString(2, "'>" & vbCrLf & "                                                        ")
        ctrl.SetStaticString(3, "</label>" & vbCrLf & "                                                    ")
        AddHandler ctrl.DataBinding, AddressOf __DataBind__control107
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Fills the doctor cell. The display value is written raw into the style, and the doctor name
    ''' is HTML-encoded for both the title and the label text.
    ''' </summary>
    Public Sub __DataBind__control107(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.DataBoundLiteralControl = CType(sender, Global.System.Web.UI.DataBoundLiteralControl)
        container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' Because display goes unencoded into a style declaration, the column should hold a plain
        ' CSS display value such as "none" or "table-cell".
        target.SetDataBoundString(0, Global.System.Convert.ToString(container.DataItem("display"), Global.System.Globalization.CultureInfo.CurrentCulture))
        ' Encoding keeps quotes and angle brackets from breaking the title attribute. For example,
        ' A & B becomes A &amp; B, and the browser still shows A & B.
        target.SetDataBoundString(1, Global.System.Web.HttpUtility.HtmlEncode(Global.System.Convert.ToString(container.DataItem("Doctor"), Global.System.Globalization.CultureInfo.CurrentCulture)))
        target.SetDataBoundString(2, Global.System.Web.HttpUtility.HtmlEncode(Global.System.Convert.ToString(container.DataItem("Doctor"), Global.System.Globalization.CultureInfo.CurrentCulture)))
    End Sub

    ''' <summary>
    ''' Creates the hidden visitblCATGcode input, which gets one value per row at bind time.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control108() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim result As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "visitblCATGcode"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control108
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Stores the row's Categorycode in the hidden input so that posted data carries each row's
    ''' category code.
    ''' </summary>
    Public Sub __DataBinding__control108(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        target.Value = Global.System.Convert.ToString(container.DataItem("Categorycode"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Creates the hidden visitblPDcode input, filled at bind time from the row.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control109() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim result As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "visitblPDcode"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control109
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Copies the row's pdcode column into the visitblPDcode hidden input.
    ''' </summary>
    Public Sub __DataBinding__control109(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        target.Value = Global.System.Convert.ToString(container.DataItem("pdcode"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Creates the hidden visitblmslno input for each row.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control110() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim result As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "visitblmslno"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control110
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Copies the row's mslno column into the visitblmslno hidden input. DBNull becomes an empty
    ''' string.
    ''' </summary>
    Public Sub __DataBinding__control110(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        target.Value = Global.System.Convert.ToString(container.DataItem("mslno"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Creates the hidden visitblrpcscheme input. The same column also drives the insurance icon's
    ''' visibility.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control111() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim result As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "visitblrpcscheme"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control111
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Stores the raw rpcscheme value so that posted data keeps the row's flag as it came from the
    ''' data source.
    ''' </summary>
    Public Sub __DataBinding__control111(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        target.Value = Global.System.Convert.ToString(container.DataItem("rpcscheme"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Creates the hidden visitblvscode input for each row.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control112() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim result As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "visitblvscode"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control112
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Copies the vs_code column, whose name differs from the control ID suffix, into the hidden
    ''' input.
    ''' </summary>
    Public Sub __DataBinding__control112(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        target.Value = Global.System.Convert.ToString(container.DataItem("vs_code"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the insurance icon for a row. It always starts with the image source set, and binding
    ''' later decides whether it renders at all.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control113() As Global.System.Web.UI.HtmlControls.HtmlImage
        Dim result As Global.System.Web.UI.HtmlControls.HtmlImage
        Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlImage()
        ctrl.TemplateControl = Me
        ctrl.Alt = ""
        ' The image path is relative to the page, and TemplateControl set above is what it is
        ' resolved against.
        ctrl.Src = "../img/insurance.png"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "float: right;")
        ctrl.ID = "imgVisitInsurance"
        ' Visibility is set only in the binding handler. An unbound item keeps the default, so the
        ' icon shows.
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control113
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Shows the icon only when the row's rpcscheme equals "Y".
    ''' </summary>
    Public Sub __DataBinding__control113(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlImage = CType(sender, Global.System.Web.UI.HtmlControls.HtmlImage)
        container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' The comparison is exact and case-sensitive, so "Y" gives "true" and CBool gives True,
        ' while "y", "N" or an empty string give False and the icon is not rendered. Unlike the
        ' hidden inputs, this path calls ToString on the value directly instead of going through
        ' Convert.
        target.Visible = CBool(IIf(container.DataItem("rpcscheme").ToString() = "Y", "true", "false"))
    End Sub

    ''' <summary>
    ''' Builds the next stretch of row markup: a cell whose title and display are data-driven,
    ''' holding a clipped label, and the opening of the following cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control114() As Global.System.Web.UI.DataBoundLiteralControl
        Dim result As Global.System.Web.UI.DataBoundLiteralControl
        ' The arguments (5, 4) mean five static pieces with four bound slots between them,
        ' rendered as s0 b0 s1 b1 s2 b2 s3 b3 s4. The binding handler must fill slots 0 to 3 in
        ' that order.
        Dim ctrl As New Global.System.Web.UI.DataBoundLiteralControl(5, 4)
        ctrl.TemplateControl = Me
        ' Slot 0 lands inside title=' and slot 1 after the display style, so the first two bound
        ' values set the hover text and the visibility of this cell.
        ctrl.SetStaticString(0, vbCrLf & "                                                </td>" & vbCrLf & "                                                <td title='")
        ctrl.SetStaticString(1, "' style=""width: 6%; text-align: right; display: ")
        ctrl.SetStaticString(2, "; text-align: left;"">" & vbCrLf & "                                                    " & vbCrLf & "                                                    <label style=""width: 95%; white-space: nowrap; overflow: hidden; display: inline-block; text-overflow: ellipsis;"">" & vbCrLf & "                                                        ")
        ' Slot 2 becomes the clipped label text. Piece 3 closes the cell and leaves the next
        ' cell's display open for slot 3.
        ctrl.SetStaticString(3, "</label>" & vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 5%; text-align: right; display: ")
        ctrl.SetStaticString(4, """>" & vbCrLf & "                                                    ")
        ' The slots stay empty until the Repeater binds the item and __DataBind__control114 runs.
        AddHandler ctrl.DataBinding, AddressOf __DataBind__control114
        result = ctrl
        Return result
    End Function

End Class
End Namespace
