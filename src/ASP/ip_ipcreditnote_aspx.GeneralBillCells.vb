' Builds the server controls and literal markup for one table row of a repeater item template,
' plus one page-level hidden field. Each build function creates a control, gives it this page as
' its TemplateControl, sets its fixed attributes and ID, and hooks a DataBinding handler. When the
' repeater binds a row, each handler reaches the row's RepeaterItem through BindingContainer and
' copies one or more columns of its DataItem into the control. The data-bound literals carry the
' surrounding tr and td markup: each one closes the previous cell and opens the next, so the row's
' HTML only nests correctly when the pieces render in sequence. Several cells read the same
' "display" column, so a single value per row shows or hides all of them together.
Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
    Partial Public Class ip_ipcreditnote_aspx
        Inherits Global.IP_IPCreditNote

        ''' <summary>
        ''' DebuggerNonUserCode makes the debugger step over this builder, as it does every builder
        ''' here. Unlike the per-row controls below, this hidden input is kept in the page field
        ''' hidProcSgstCRSum and has no DataBinding handler, so its value does not come from any
        ''' row.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlhidProcSgstCRSum() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ' The field is assigned before any property is set, so the field and the returned
            ' control are the same object and page code reading the field sees every setting made
            ' below.
            hidProcSgstCRSum = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidProcSgstCRSum"
            CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "")
            ' The input starts at "0". On a postback the value the browser submits replaces it, so
            ' server code reading the field gets whatever the client left there.
            ctrl.Value = "0"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", " Dtxt ")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right")
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control245(ByVal __ctrl As Control)
            ' The container receives the literal through IParserAccessor, the same path the page
            ' parser uses for markup text. The text is added as a child of the passed control
            ' rather than of the page.
            Dim parser As IParserAccessor = __ctrl
            ' The literal text is the view text kept under this offset (App_Data/IPCreditNote.view);
            ' the length and the ASCII-only flag are not read.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(269116, 3746, True))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control247() As DataBoundLiteralControl
            Dim result As DataBoundLiteralControl
            ' The control holds four static strings and three bound strings, and they render
            ' interleaved: static0, cspan, static1, HStyle, static2, Slno, static3. For example,
            ' with cspan "2", HStyle "color: red;" and Slno "7", the cell reads colspan='2'; the
            ' input gets the style text-align: left; color: red; and its value becomes '7'.
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(4, 3)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                        <body>" & vbCrLf & "                                            <tr>" & vbCrLf & "                                                <td style=""width: 3%;"" colspan='")
            ' This input is plain markup inside the literal, not a server control. Its id
            ' genbilltblSLNO is therefore written unchanged in every row, while the IDs of the
            ' server controls below get the repeater item's naming prefix.
            ctrl.SetStaticString(1, "'>" & vbCrLf & "                                                    <input type=""text"" readonly=""readonly"" id=""genbilltblSLNO"" class=""rptlabel"" style=""text-align: left; ")
            ctrl.SetStaticString(2, """ value='")
            ctrl.SetStaticString(3, "' />" & vbCrLf & "                                                    ")
            ' The static text is fixed at build time. The three bound slots stay empty until the
            ' row's DataBinding event fills them.
            AddHandler ctrl.DataBinding, AddressOf __DataBind__control247
            result = ctrl
            Return result
        End Function

        Public Sub __DataBind__control247(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            ' BindingContainer is the RepeaterItem of the row being bound. DataItem is set only
            ' during that binding pass, so this handler relies on being raised from it.
            Container = CType(target.BindingContainer, RepeaterItem)
            ' Convert.ToString turns Nothing or DBNull into an empty string, so a null cspan
            ' renders colspan='' instead of failing. Numbers are formatted with the current
            ' culture.
            target.SetDataBoundString(0, Convert.ToString(Container.DataItem("cspan"), CultureInfo.CurrentCulture))
            ' HStyle is appended after text-align: left; inside the input's style attribute, so it
            ' has to be CSS declarations that continue that list.
            target.SetDataBoundString(1, Convert.ToString(Container.DataItem("HStyle"), CultureInfo.CurrentCulture))
            ' Slno also fills the hidden genbilltblsln input. The row number therefore appears
            ' both as shown text and as the value of a server input that posts back.
            target.SetDataBoundString(2, Convert.ToString(Container.DataItem("Slno"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control248() As HtmlInputHidden
            Dim result As HtmlInputHidden
            ' Like each hidden input in this row, it carries a row value that is not displayed.
            ' This keeps the value with its row on the client and in the posted form.
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "genbilltblCATG"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control248
            result = ctrl
            Return result
        End Function

        Public Sub __DataBinding__control248(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(target.BindingContainer, RepeaterItem)
            ' DataItem is typed Object, so indexing it by column name is late-bound. The name
            ' "Category" is resolved only at run time, when the row binds.
            target.Value = Convert.ToString(Container.DataItem("Category"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control249() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "genbilltblsln"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control249
            result = ctrl
            Return result
        End Function

        Public Sub __DataBinding__control249(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(target.BindingContainer, RepeaterItem)
            ' This holds the same Slno as the visible serial-number literal. This copy lives in a
            ' server control, so it goes back with the form on a postback.
            target.Value = Convert.ToString(Container.DataItem("Slno"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control250() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "genbillBMCCNT"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control250
            result = ctrl
            Return result
        End Function

        Public Sub __DataBinding__control250(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(target.BindingContainer, RepeaterItem)
            ' bmc_cnt is carried only as a hidden value; nothing in this row displays it.
            target.Value = Convert.ToString(Container.DataItem("bmc_cnt"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control251() As DataBoundLiteralControl
            Dim result As DataBoundLiteralControl
            ' There are two static strings around one bound string: static0, display, static1.
            ' Static0 closes the serial-number cell and opens a 16% cell whose display style is
            ' left open for the bound value.
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 16%; display: ")
            ctrl.SetStaticString(1, """>" & vbCrLf & "                                                    ")
            AddHandler ctrl.DataBinding, AddressOf __DataBind__control251
            result = ctrl
            Return result
        End Function

        Public Sub __DataBind__control251(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Container = CType(target.BindingContainer, RepeaterItem)
            ' This value becomes the CSS display of the Item cell, so a value such as
            ' "none" hides the cell for this row.
            target.SetDataBoundString(0, Convert.ToString(Container.DataItem("display"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control252() As HtmlInputText
            Dim result As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-align: left;")
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            ctrl.ID = "genbilltblPRCD"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "rptlabel")
            ' The handler is wired here but runs only when the row binds. Until then the box has
            ' no value and no title.
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control252
            result = ctrl
            Return result
        End Function

        Public Sub __DataBinding__control252(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As HtmlInputText = CType(sender, HtmlInputText)
            Container = CType(target.BindingContainer, RepeaterItem)
            ' Procedures goes into both the title and the value. When the read-only box is too
            ' narrow for the text, hovering shows the full text as a tooltip.
            CType(target, IAttributeAccessor).SetAttribute("title", Convert.ToString(Container.DataItem("Procedures"), CultureInfo.CurrentCulture))
            target.Value = Convert.ToString(Container.DataItem("Procedures"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control253() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ' The category code is kept in its own hidden input, apart from the category text in
            ' genbilltblCATG. The row therefore carries both the text and its code.
            ctrl.ID = "genbilltblCATGcode"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control253
            result = ctrl
            Return result
        End Function

        Public Sub __DataBinding__control253(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("Categorycode"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control254() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "genbilltblPDcode"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control254
            result = ctrl
            Return result
        End Function

        Public Sub __DataBinding__control254(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(target.BindingContainer, RepeaterItem)
            ' pdcode is held as a hidden value next to the visible procedure text; nothing in this
            ' row shows it.
            target.Value = Convert.ToString(Container.DataItem("pdcode"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control255() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "genbilltblmslno"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control255
            result = ctrl
            Return result
        End Function

        Public Sub __DataBinding__control255(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(target.BindingContainer, RepeaterItem)
            ' mslno is carried only as a hidden value; nothing in this row displays it.
            target.Value = Convert.ToString(Container.DataItem("mslno"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control256() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ' This holds the raw rpcscheme flag. The same column decides whether the insurance
            ' image below is shown.
            ctrl.ID = "genbilltblrpcscheme"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control256
            result = ctrl
            Return result
        End Function

        Public Sub __DataBinding__control256(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("rpcscheme"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control257() As HtmlImage
            Dim result As HtmlImage
            Dim ctrl As HtmlImage = New HtmlImage()
            ' With this page as TemplateControl, the relative Src below resolves against this
            ' page's folder, one level up into img.
            ctrl.TemplateControl = Me
            ctrl.Alt = ""
            ctrl.Src = "../img/insurance.png"
            ' Floating right keeps the icon at the far edge of the Item cell, beside the
            ' procedure text.
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "float: right;")
            ctrl.ID = "imgGenBillInsurance"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control257
            result = ctrl
            Return result
        End Function

        Public Sub __DataBinding__control257(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As HtmlImage = CType(sender, HtmlImage)
            Container = CType(target.BindingContainer, RepeaterItem)
            ' The image shows only when the value's text equals "Y". "Y" makes IIf return "true",
            ' which CBool turns into True; "N" or the empty string that DBNull gives produce
            ' "false" and then False. Unlike the Convert.ToString calls elsewhere, ToString is
            ' called directly here, so the value must not be Nothing. A control with Visible set
            ' to False is not rendered at all; it is not merely hidden by CSS.
            target.Visible = CBool(IIf(Container.DataItem("rpcscheme").ToString() = "Y", "true", "false"))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control258() As DataBoundLiteralControl
            Dim result As DataBoundLiteralControl
            ' The layout is static0, display, static1, the same two-string shape used for every
            ' data cell opened after the serial-number cell.
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ' Static text closes the Item cell and opens the Refunded qty cell up to its display
            ' value.
            ctrl.SetStaticString(0, vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 5%; text-align: right; display: ")
            ctrl.SetStaticString(1, """>" & vbCrLf & "                                                    ")
            AddHandler ctrl.DataBinding, AddressOf __DataBind__control258
            result = ctrl
            Return result
        End Function

        Public Sub __DataBind__control258(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Container = CType(target.BindingContainer, RepeaterItem)
            ' This reads the same display column as the cell holding the procedure text. For any
            ' one row, the two cells show or hide together.
            target.SetDataBoundString(0, Convert.ToString(Container.DataItem("display"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control259() As HtmlInputText
            Dim result As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            ctrl.ID = "genbilltblHRLY"
            ' The "decimalPoint" class is shared by the two quantity boxes and Rate, so anything
            ' keyed on that class treats all three alike.
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "rptlabel decimalPoint")
            ' The quantity box stays empty until the row binds. It is read-only, so its text only
            ' changes when the row is bound again.
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control259
            result = ctrl
            Return result
        End Function

        Public Sub __DataBinding__control259(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As HtmlInputText = CType(sender, HtmlInputText)
            Container = CType(target.BindingContainer, RepeaterItem)
            ' RefQty fills the column headed "Refunded qty".
            target.Value = Convert.ToString(Container.DataItem("RefQty"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control260() As DataBoundLiteralControl
            Dim result As DataBoundLiteralControl
            ' The layout is static0, display, static1, so the cell's visibility again comes from
            ' the row's display value.
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ' Static text closes the Refunded qty cell and opens the Balance qty cell; its width
            ' matches the Refunded qty cell at 5%.
            ctrl.SetStaticString(0, vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 5%; text-align: right; display: ")
            ctrl.SetStaticString(1, """>" & vbCrLf & "                                                    ")
            AddHandler ctrl.DataBinding, AddressOf __DataBind__control260
            result = ctrl
            Return result
        End Function

        Public Sub __DataBind__control260(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Container = CType(target.BindingContainer, RepeaterItem)
            ' This reads the display column once more; every cell opened by these literals shares
            ' one value per row.
            target.SetDataBoundString(0, Convert.ToString(Container.DataItem("display"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control261() As HtmlInputText
            Dim result As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            ctrl.ID = "genbilltblQTY"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "rptlabel decimalPoint")
            ' The quantity box gets the same read-only setup and class list as the other quantity
            ' box, and only the column it binds differs.
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control261
            result = ctrl
            Return result
        End Function

        Public Sub __DataBinding__control261(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As HtmlInputText = CType(sender, HtmlInputText)
            Container = CType(target.BindingContainer, RepeaterItem)
            ' BalQty fills the column headed "Balance qty".
            target.Value = Convert.ToString(Container.DataItem("BalQty"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control262() As DataBoundLiteralControl
            Dim result As DataBoundLiteralControl
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ' Static0 closes the previous cell and opens a right-aligned cell at 6%. That is the
            ' widest of the numeric cells opened in this row, compared with 5% for the others.
            ctrl.SetStaticString(0, vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 6%; text-align: right; display: ")
            ctrl.SetStaticString(1, """>" & vbCrLf & "                                                    ")
            AddHandler ctrl.DataBinding, AddressOf __DataBind__control262
            result = ctrl
            Return result
        End Function

        Public Sub __DataBind__control262(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Container = CType(target.BindingContainer, RepeaterItem)
            ' This uses the same display value as the neighbouring cells, so this cell cannot be
            ' shown or hidden on its own.
            target.SetDataBoundString(0, Convert.ToString(Container.DataItem("display"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control263() As HtmlInputText
            Dim result As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            ctrl.ID = "genbilltblRATE"
            ' "Dlbl" is added here but not on the quantity fields, so styling or script that
            ' targets it picks up Rate and not the two quantity boxes.
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Dlbl rptlabel decimalPoint")
            ' The handler fills the value only. The readonly attribute and the class list are set
            ' here and are not changed per row.
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control263
            result = ctrl
            Return result
        End Function

        Public Sub __DataBinding__control263(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As HtmlInputText = CType(sender, HtmlInputText)
            Container = CType(target.BindingContainer, RepeaterItem)
            ' If Rate holds a number, it is formatted with CultureInfo.CurrentCulture. For
            ' example, 12.5 renders as "12,5" under a culture whose decimal separator is a comma,
            ' so anything reading this text back has to parse it with the same culture.
            target.Value = Convert.ToString(Container.DataItem("Rate"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control264() As DataBoundLiteralControl
            Dim result As DataBoundLiteralControl
            ' The layout is static0, display, static1: one more cell whose display style waits for
            ' the bound value.
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ' Static text closes the Rate cell and opens the Disc. % cell; the markup continues
            ' past this literal with the remaining columns.
            ctrl.SetStaticString(0, vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 5%; text-align: right; display: ")
            ctrl.SetStaticString(1, """>" & vbCrLf & "                                                    ")
            AddHandler ctrl.DataBinding, AddressOf __DataBind__control264
            result = ctrl
            Return result
        End Function

        Public Sub __DataBind__control264(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Container = CType(target.BindingContainer, RepeaterItem)
            ' This reads display like the earlier cells. The cell it opens is right-aligned at 5%,
            ' matching the two quantity cells.
            target.SetDataBoundString(0, Convert.ToString(Container.DataItem("display"), CultureInfo.CurrentCulture))
        End Sub
    End Class
End Namespace
