Option Explicit On


Namespace ASP
Partial Public Class ip_ipcreditnote_aspx
    Inherits Global.IP_IPCreditNote

    ''' <summary>
    ''' Builds the hidden input that the page keeps in its hidRoomTotSgstCR field. It is created
    ''' once for the page, not per repeater row, so its client id stays fixed and client script can
    ''' find it directly.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhidRoomTotSgstCR() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden = New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        ' The field is assigned before any attribute is set, so the page's own code sees this same
        ' instance from the moment the builder returns.
        hidRoomTotSgstCR = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hidRoomTotSgstCR"
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "")
        ' The value starts at "0" rather than empty, so anything reading the field before it is
        ' written still gets a numeric string.
        __ctrl.Value = "0"
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", " Dtxt ")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "off")
        ' Hidden inputs are not drawn, but the style and class attributes are still rendered. They
        ' only take effect if client code changes the input's type.
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        ' Together with readonly, returning false from onkeypress blocks typed input. Any change
        ' to the value therefore has to come from script or from the server.
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return __ctrl
    End Function

    ''' <summary>
    ''' Fills a container with one literal whose markup is read from the page's string resource
    ''' instead of an inline string. The container is passed in by the caller, and the literal
    ''' becomes its parsed child.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control52(ByVal __ctrl As Global.System.Web.UI.Control)
        Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl
        ' AddParsedSubObject appends the literal the same way the page parser adds text found
        ' between tags. It is therefore rendered in order with any other children of the
        ' container.
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(254523, 3749, True))
    End Sub

    ''' <summary>
    ''' Opens a services row and its serial-number cell. This is the first of a run of builders that
    ''' together make up one repeater row: literal cell openers alternate with the input controls
    ''' placed inside each cell.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control54() As Global.System.Web.UI.DataBoundLiteralControl
        ' The literal has four static strings and three bound strings, rendered as static0,
        ' bound0, static1, bound1, static2, bound2, static3. With cspan 2, HStyle "color:red" and
        ' Slno 7, the markup reads colspan='2', then "text-align: left; color:red", then
        ' value='7'.
        Dim __ctrl As Global.System.Web.UI.DataBoundLiteralControl = New Global.System.Web.UI.DataBoundLiteralControl(4, 3)
        __ctrl.TemplateControl = Me
        __ctrl.SetStaticString(0, vbCrLf & "                                        <body>" & vbCrLf & "                                            <tr>" & vbCrLf & "                                                <td style=""width: 3%;"" colspan='")
        ' This input is plain markup inside the literal, not a server control. Its id
        ' "servicestblSLNO" is therefore written verbatim on every row, unlike the server controls
        ' whose ids the RepeaterItem naming container qualifies.
        __ctrl.SetStaticString(1, "'>" & vbCrLf & "                                                    <input type=""text"" readonly=""readonly"" id=""servicestblSLNO"" class=""rptlabel"" style=""text-align: left; ")
        __ctrl.SetStaticString(2, """ value='")
        __ctrl.SetStaticString(3, "' />" & vbCrLf & "                                                    ")
        ' The handler runs when the repeater binds the item that contains this literal. Until then
        ' the three bound slots have no values.
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control54
        Return __ctrl
    End Function

    ''' <summary>
    ''' Fills the three bound slots of the row-opening literal from the current row's data item.
    ''' </summary>
    Public Sub __DataBind__control54(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.DataBoundLiteralControl = CType(sender, Global.System.Web.UI.DataBoundLiteralControl)
        ' BindingContainer must be a RepeaterItem. If the control is placed outside a Repeater
        ' item template, the cast throws InvalidCastException during binding.
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' DataItem is indexed by column name through late binding, so the row object must support
        ' a string indexer and must contain the column. Convert.ToString turns Nothing or DBNull
        ' into an empty string, which leaves colspan='' in the markup.
        target.SetDataBoundString(0, Global.System.Convert.ToString(Container.DataItem("cspan"), Global.System.Globalization.CultureInfo.CurrentCulture))
        target.SetDataBoundString(1, Global.System.Convert.ToString(Container.DataItem("HStyle"), Global.System.Globalization.CultureInfo.CurrentCulture))
        ' Slot 2 fills the value attribute of the serial-number input, so the row's Slno is shown
        ' as read-only text.
        target.SetDataBoundString(2, Global.System.Convert.ToString(Container.DataItem("Slno"), Global.System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Builds a hidden server input for each row. Client script can read it back per row, and on
    ''' postback the value is posted with the id that the naming container qualifies.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control55() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden = New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        __ctrl.TemplateControl = Me
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ' Despite the id, the handler below loads this input from the Slno column, not from a
        ' category column.
        __ctrl.ID = "servicestblCATG"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control55
        Return __ctrl
    End Function

    Public Sub __DataBinding__control55(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' The same Slno already shown in the serial-number cell is kept here as a hidden value.
        target.Value = Global.System.Convert.ToString(Container.DataItem("Slno"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Closes the serial cell and opens the procedure cell. Its one bound slot lands inside the CSS
    ''' display property.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control56() As Global.System.Web.UI.DataBoundLiteralControl
        ' With two static strings and one bound string, the output is static0, bound0, static1. A
        ' "display" value of "none" gives style="width: 20%; display: none", which hides the cell.
        ' An empty value leaves "display: " and the cell shows normally.
        Dim __ctrl As Global.System.Web.UI.DataBoundLiteralControl = New Global.System.Web.UI.DataBoundLiteralControl(2, 1)
        __ctrl.TemplateControl = Me
        __ctrl.SetStaticString(0, vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 20%; display: ")
        __ctrl.SetStaticString(1, """>" & vbCrLf & "                                                    ")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control56
        Return __ctrl
    End Function

    ''' <summary>
    ''' The same "display" column also drives the openers for the hourly, quantity, rate and DisP
    ''' cells. Hiding one of those cells in a row therefore hides all five.
    ''' </summary>
    Public Sub __DataBind__control56(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.DataBoundLiteralControl = CType(sender, Global.System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, Global.System.Convert.ToString(Container.DataItem("display"), Global.System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Builds the read-only text box that shows the procedure name for the row.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control57() As Global.System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText = New Global.System.Web.UI.HtmlControls.HtmlInputText()
        __ctrl.TemplateControl = Me
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align: left")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        __ctrl.ID = "servicestblPRCD"
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "rptlabel")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control57
        Return __ctrl
    End Function

    Public Sub __DataBinding__control57(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputText = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' The procedure text goes into both the title attribute and the value. The full name
        ' therefore appears as a tooltip even when the 20% cell width cuts it off.
        CType(target, Global.System.Web.UI.IAttributeAccessor).SetAttribute("title", Global.System.Convert.ToString(Container.DataItem("Procedures"), Global.System.Globalization.CultureInfo.CurrentCulture))
        target.Value = Global.System.Convert.ToString(Container.DataItem("Procedures"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Hidden per-row input holding the category code, loaded from the Categorycode column.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control58() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden = New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        __ctrl.TemplateControl = Me
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "servicestblCATGcode"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control58
        Return __ctrl
    End Function

    Public Sub __DataBinding__control58(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        target.Value = Global.System.Convert.ToString(Container.DataItem("Categorycode"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Hidden per-row input holding the row's pdcode value.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control59() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden = New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        __ctrl.TemplateControl = Me
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "servicestblPDcode"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control59
        Return __ctrl
    End Function

    Public Sub __DataBinding__control59(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        target.Value = Global.System.Convert.ToString(Container.DataItem("pdcode"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Hidden per-row input. Its id suggests hourly, and its value comes from the richour column,
    ''' not from the Hourly column shown in the visible cell.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control60() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden = New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        __ctrl.TemplateControl = Me
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "servicestblhourly"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control60
        Return __ctrl
    End Function

    Public Sub __DataBinding__control60(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        target.Value = Global.System.Convert.ToString(Container.DataItem("richour"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Hidden per-row input holding the row's mslno value. It is not displayed anywhere in these
    ''' cells.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control61() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden = New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        __ctrl.TemplateControl = Me
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "servicestblmslno"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control61
        Return __ctrl
    End Function

    Public Sub __DataBinding__control61(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        target.Value = Global.System.Convert.ToString(Container.DataItem("mslno"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Hidden per-row input carrying rpcscheme. This is the same column that decides below whether
    ''' the insurance image is shown.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control62() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden = New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        __ctrl.TemplateControl = Me
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "servicestblrpcscheme"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control62
        Return __ctrl
    End Function

    Public Sub __DataBinding__control62(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        target.Value = Global.System.Convert.ToString(Container.DataItem("rpcscheme"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the insurance icon placed in the procedure cell. Its visibility is decided per row
    ''' when the row is bound.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control63() As Global.System.Web.UI.HtmlControls.HtmlImage
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlImage = New Global.System.Web.UI.HtmlControls.HtmlImage()
        __ctrl.TemplateControl = Me
        __ctrl.Alt = ""
        __ctrl.Src = "../img/insurance.png"
        ' float: right keeps the icon at the right edge of the procedure cell, next to the name
        ' text box.
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "float: right;")
        __ctrl.ID = "imgServiceInsurance"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control63
        Return __ctrl
    End Function

    ''' <summary>
    ''' Shows the image only when the row's rpcscheme text equals "Y".
    ''' </summary>
    Public Sub __DataBinding__control63(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlImage = CType(sender, Global.System.Web.UI.HtmlControls.HtmlImage)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' IIf yields the string "true" or "false", and CBool converts it to the Boolean. A DBNull
        ' value turns into "" and hides the image, but a data item returning Nothing here throws
        ' on ToString. When Visible is False the image is not rendered at all.
        target.Visible = CBool(IIf(Container.DataItem("rpcscheme").ToString() = "Y", "true", "false"))
    End Sub

    ''' <summary>
    ''' Closes the procedure cell and opens the hourly cell. As in the other openers, its display
    ''' comes from the row's "display" column.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control64() As Global.System.Web.UI.DataBoundLiteralControl
        Dim __ctrl As Global.System.Web.UI.DataBoundLiteralControl = New Global.System.Web.UI.DataBoundLiteralControl(2, 1)
        __ctrl.TemplateControl = Me
        __ctrl.SetStaticString(0, vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 6%; text-align: left; display: ")
        __ctrl.SetStaticString(1, """>" & vbCrLf & "                                                    ")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control64
        Return __ctrl
    End Function

    Public Sub __DataBind__control64(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.DataBoundLiteralControl = CType(sender, Global.System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, Global.System.Convert.ToString(Container.DataItem("display"), Global.System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Builds the read-only, left-aligned text box for the hourly cell.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control65() As Global.System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText = New Global.System.Web.UI.HtmlControls.HtmlInputText()
        __ctrl.TemplateControl = Me
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align: left;")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        __ctrl.ID = "servicestblHRLY"
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "rptlabel")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control65
        Return __ctrl
    End Function

    Public Sub __DataBinding__control65(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputText = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' The visible text comes from the Hourly column. The hidden servicestblhourly input is
        ' loaded separately from richour.
        target.Value = Global.System.Convert.ToString(Container.DataItem("Hourly"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Closes the hourly cell and opens the right-aligned quantity cell, with display taken from
    ''' the row.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control66() As Global.System.Web.UI.DataBoundLiteralControl
        Dim __ctrl As Global.System.Web.UI.DataBoundLiteralControl = New Global.System.Web.UI.DataBoundLiteralControl(2, 1)
        __ctrl.TemplateControl = Me
        __ctrl.SetStaticString(0, vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 5%; text-align: right; display: ")
        __ctrl.SetStaticString(1, """>" & vbCrLf & "                                                    ")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control66
        Return __ctrl
    End Function

    Public Sub __DataBind__control66(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.DataBoundLiteralControl = CType(sender, Global.System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, Global.System.Convert.ToString(Container.DataItem("display"), Global.System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Builds the read-only quantity box. Its "decimalPoint" class is attached for client-side
    ''' handling.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control67() As Global.System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText = New Global.System.Web.UI.HtmlControls.HtmlInputText()
        __ctrl.TemplateControl = Me
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        __ctrl.ID = "servicestblQTY"
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "rptlabel decimalPoint")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control67
        Return __ctrl
    End Function

    Public Sub __DataBinding__control67(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputText = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' CurrentCulture controls how a numeric Qty becomes text. A decimal 2.5 renders as "2,5"
        ' under a culture that uses a comma separator, so any client code parsing the value has to
        ' match.
        target.Value = Global.System.Convert.ToString(Container.DataItem("Qty"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Closes the quantity cell and opens the rate cell, with display taken from the row.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control68() As Global.System.Web.UI.DataBoundLiteralControl
        Dim __ctrl As Global.System.Web.UI.DataBoundLiteralControl = New Global.System.Web.UI.DataBoundLiteralControl(2, 1)
        __ctrl.TemplateControl = Me
        __ctrl.SetStaticString(0, vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 6%; text-align: right; display: ")
        __ctrl.SetStaticString(1, """>" & vbCrLf & "                                                    ")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control68
        Return __ctrl
    End Function

    Public Sub __DataBind__control68(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.DataBoundLiteralControl = CType(sender, Global.System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, Global.System.Convert.ToString(Container.DataItem("display"), Global.System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Builds the read-only rate box. It adds a "Dlbl" class on top of the classes used by the
    ''' quantity box.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control69() As Global.System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText = New Global.System.Web.UI.HtmlControls.HtmlInputText()
        __ctrl.TemplateControl = Me
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        __ctrl.ID = "servicestblRATE"
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "Dlbl rptlabel decimalPoint")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control69
        Return __ctrl
    End Function

    Public Sub __DataBinding__control69(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputText = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' Rate is also formatted with the current culture. For example, 1250.75 becomes "1250.75"
        ' or "1250,75" depending on the server's culture, and no thousands separator is added.
        target.Value = Global.System.Convert.ToString(Container.DataItem("Rate"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Closes the rate cell and opens the DisP cell, using the same width and alignment as the rate
    ''' cell's opener.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control70() As Global.System.Web.UI.DataBoundLiteralControl
        Dim __ctrl As Global.System.Web.UI.DataBoundLiteralControl = New Global.System.Web.UI.DataBoundLiteralControl(2, 1)
        __ctrl.TemplateControl = Me
        __ctrl.SetStaticString(0, vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 6%; text-align: right; display: ")
        __ctrl.SetStaticString(1, """>" & vbCrLf & "                                                    ")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control70
        Return __ctrl
    End Function

    Public Sub __DataBind__control70(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.DataBoundLiteralControl = CType(sender, Global.System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, Global.System.Convert.ToString(Container.DataItem("display"), Global.System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Builds the read-only DisP text box, the last server control in this row fragment. It has no
    ''' decimalPoint class.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control71() As Global.System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText = New Global.System.Web.UI.HtmlControls.HtmlInputText()
        __ctrl.TemplateControl = Me
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        __ctrl.ID = "servicestblDISP"
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "rptlabel ")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control71
        Return __ctrl
    End Function

    Public Sub __DataBinding__control71(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputText = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' Whatever is in DisP is shown as plain text. A Nothing or DBNull value leaves the box
        ' empty.
        target.Value = Global.System.Convert.ToString(Container.DataItem("DisP"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub
End Class
End Namespace
