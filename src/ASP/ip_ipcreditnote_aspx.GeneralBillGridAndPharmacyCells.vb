' Builds the server controls for a repeater-driven bill grid, a row of read-only total fields, and
' the data-bound cells of a pharmacy row template. Each build function creates one control, makes
' this page its TemplateControl, and sets its ID and HTML attributes. Page-level controls are also
' stored in the matching page field so other page code can read and set them. The repeater gets
' its header, item and footer templates as delegates to other build methods, which run when the
' repeater creates each template. Row cells register DataBinding handlers that read named columns
' from the RepeaterItem's DataItem, so they only get their values once DataBind runs on a repeater
' whose items expose those keys.
Option Explicit On

Imports System.Data.SqlClient
Imports System.Web.Services
Imports System.Web.Script.Serialization
Imports System.Web.Script.Services
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports CylazaFx40.Sysatro.CAS.Core
Imports CylazaFx40.Sysatro.CAS.Domain

Namespace ASP
Partial Class ip_ipcreditnote_aspx
    Inherits IP_IPCreditNote

    ''' <summary>
    ''' Creates the bill repeater. The three templates are stored only as delegates, so
    ''' __BuildControl__control245, __BuildControl__control246 and __BuildControl__control297 run
    ''' later, when the repeater binds: once for the header, once for each data item, and once for
    ''' the footer. With an empty data source, only the header and footer are built.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlrptgeneralbill() As Repeater
        Dim ctrl As New Repeater()
        ' Storing the instance in rptgeneralbill before the templates are attached lets page code
        ' reach the repeater through that field. If this step is skipped, the field stays Nothing
        ' even though the control still renders.
        rptgeneralbill = ctrl
        ctrl.TemplateControl = Me
        ctrl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control245))
        ' The item template is the one repeated per row. Every control built inside it gets a
        ' separate instance in each RepeaterItem, which is why the same IDs can appear once per
        ' row.
        ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control246))
        ctrl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control297))
        ' The repeater ID becomes part of the unique IDs of the controls inside each item, so
        ' renaming it changes the names those row inputs post back under.
        ctrl.ID = "rptgeneralbill"
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds a totals input that starts at "0" and that the user cannot type into. readonly blocks
    ''' editing, and onkeypress returning false also swallows keystrokes, so the value changes only
    ''' when script or server code assigns Value. The "decimalPoint" class is what client script can
    ''' select on.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlgeneralTOTDSC() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        generalTOTDSC = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "generalTOTDSC"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "")
        ' "0" is only the value on first render. On postback the posted value is loaded into
        ' Value, so a total filled in by script is what server code reads.
        ctrl.Value = "0"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", " Dtxt decimalPoint")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        ' A readonly input is still submitted with the form, unlike a disabled one. That is what
        ' lets a script-computed total reach the server.
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return ctrl
    End Function

    ''' <summary>
    ''' Same pattern as generalTOTDSC for a second totals field. The attributes are added in a
    ''' different order, but the rendered set of attributes is the same.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlgeneralTOTNETAMNT() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        generalTOTNETAMNT = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "generalTOTNETAMNT"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "")
        ctrl.Value = "0"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", " Dtxt decimalPoint")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return ctrl
    End Function

    ''' <summary>
    ''' Third totals field with the same read-only, start-at-"0" setup as the two above.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlgeneralTOTCOPAY() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        generalTOTCOPAY = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "generalTOTCOPAY"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "")
        ctrl.Value = "0"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", " Dtxt decimalPoint")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return ctrl
    End Function

    ''' <summary>
    ''' Differs from the other visible totals only in its class, "displayTax" instead of
    ''' "decimalPoint", so any script that targets decimalPoint fields does not treat this field as
    ''' one of them.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtLBTaxSum() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtLBTaxSum = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtLBTaxSum"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "")
        ctrl.Value = "0"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", " Dtxt displayTax")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return ctrl
    End Function

    ''' <summary>
    ''' Hidden companion field that holds a running sum. Because the input type is hidden, the
    ''' style, readonly and onkeypress attributes have no visible effect. The "0" value exists only
    ''' for script to read and update and for the server to receive on postback.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidLBTaxCHSum() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hidLBTaxCHSum = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidLBTaxCHSum"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "")
        ctrl.Value = "0"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", " Dtxt ")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return ctrl
    End Function

    ''' <summary>
    ''' Hidden sum field set up the same way as hidLBTaxCHSum, starting at "0" and carried through
    ''' postback.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidLBTaxCRSum() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hidLBTaxCRSum = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidLBTaxCRSum"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "")
        ctrl.Value = "0"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", " Dtxt ")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return ctrl
    End Function

    ''' <summary>
    ''' Hidden sum field with the same setup. Server code reading it gets "0" unless script has
    ''' changed it before the form was submitted.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidLBCgstSum() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hidLBCgstSum = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidLBCgstSum"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "")
        ctrl.Value = "0"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", " Dtxt ")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return ctrl
    End Function

    ''' <summary>
    ''' Hidden sum field with the same setup as the other hidden totals.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidLBCgstCHSum() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hidLBCgstCHSum = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidLBCgstCHSum"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "")
        ctrl.Value = "0"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", " Dtxt ")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return ctrl
    End Function

    ''' <summary>
    ''' Hidden sum field with the same setup as the other hidden totals.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidLBCgstCRSum() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hidLBCgstCRSum = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidLBCgstCRSum"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "")
        ctrl.Value = "0"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", " Dtxt ")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return ctrl
    End Function

    ''' <summary>
    ''' Hidden sum field with the same setup as the other hidden totals.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidLBSgstSum() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hidLBSgstSum = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidLBSgstSum"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "")
        ctrl.Value = "0"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", " Dtxt ")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return ctrl
    End Function

    ''' <summary>
    ''' Hidden sum field with the same setup as the other hidden totals.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidLBSgstCHSum() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hidLBSgstCHSum = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidLBSgstCHSum"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "")
        ctrl.Value = "0"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", " Dtxt ")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return ctrl
    End Function

    ''' <summary>
    ''' Hidden sum field with the same setup as the other hidden totals.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidLBSgstCRSum() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hidLBSgstCRSum = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidLBSgstCRSum"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "")
        ctrl.Value = "0"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", " Dtxt ")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return ctrl
    End Function

    ''' <summary>
    ''' Fills a template with a single literal whose markup comes from the page's string resource
    ''' rather than an inline string. No binding is involved, so every instance of this template
    ''' renders the same text.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control298(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(272862, 3759, True))
    End Sub

    ''' <summary>
    ''' A DataBoundLiteralControl(4, 3) renders its static strings and bound strings interleaved:
    ''' static0, bound0, static1, bound1, static2, bound2, static3. For example, with cspan "2",
    ''' HStyle "color:red;" and Slno "5", the output is the cell with colspan='2', followed by an
    ''' input whose style ends with "text-align: left; color:red;" and whose value is '5'.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control300() As DataBoundLiteralControl
        Dim ctrl As New DataBoundLiteralControl(4, 3)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                                        <body>" & vbCrLf & "                                            <tr>" & vbCrLf & "                                                <td style=""width: 3%; text-align: left"" colspan='")
        ctrl.SetStaticString(1, "'>" & vbCrLf & "                                                    <input type=""text"" readonly=""readonly"" id=""pharmtblSLNO"" class=""rptlabel"" style=""text-align: left; ")
        ctrl.SetStaticString(2, """ value='")
        ctrl.SetStaticString(3, "' />" & vbCrLf & "                                                    ")
        AddHandler ctrl.DataBinding, AddressOf __DataBind__control300
        Return ctrl
    End Function

    ''' <summary>
    ''' Fills the three bound slots of __BuildControl__control300 from the current row. The cast of
    ''' BindingContainer to RepeaterItem fails if this literal is used outside a repeater item.
    ''' DataItem("...") is a late-bound lookup by key, so each item must expose cspan, HStyle and
    ''' Slno, or the call throws. Convert.ToString turns Nothing or DBNull into an empty string,
    ''' leaving the attribute empty rather than failing.
    ''' </summary>
    Public Sub __DataBind__control300(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As RepeaterItem
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Container = CType(target.BindingContainer, RepeaterItem)
        target.SetDataBoundString(0, System.Convert.ToString(Container.DataItem("cspan"), System.Globalization.CultureInfo.CurrentCulture))
        target.SetDataBoundString(1, System.Convert.ToString(Container.DataItem("HStyle"), System.Globalization.CultureInfo.CurrentCulture))
        target.SetDataBoundString(2, System.Convert.ToString(Container.DataItem("Slno"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Hidden per-row input named pharmtblCATG. Its binding handler puts it in the same naming
    ''' container as the other row cells.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control301() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "pharmtblCATG"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control301
        Return ctrl
    End Function

    ''' <summary>
    ''' Copies the row's Slno into this hidden input, so it carries the same value as the visible
    ''' serial-number input rendered by __BuildControl__control300.
    ''' </summary>
    Public Sub __DataBinding__control301(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Container = CType(target.BindingContainer, RepeaterItem)
        target.Value = System.Convert.ToString(Container.DataItem("Slno"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Two static strings around one bound string: the first closes the serial-number cell and
    ''' opens the next cell up to "display: ", and the bound value completes that CSS property. For
    ''' example, "none" hides this row's item cell, while an empty value leaves the display property
    ''' without a value.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control302() As DataBoundLiteralControl
        Dim ctrl As New DataBoundLiteralControl(2, 1)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 11%; text-align: left; display: ")
        ctrl.SetStaticString(1, """>" & vbCrLf & "                                                    ")
        AddHandler ctrl.DataBinding, AddressOf __DataBind__control302
        Return ctrl
    End Function

    ''' <summary>
    ''' Reads the row's "display" column into the single bound slot. A missing key throws, and
    ''' DBNull becomes an empty string.
    ''' </summary>
    Public Sub __DataBind__control302(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As RepeaterItem
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Container = CType(target.BindingContainer, RepeaterItem)
        target.SetDataBoundString(0, System.Convert.ToString(Container.DataItem("display"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Builds the visible read-only item-name input for each row. Its value and tooltip are both
    ''' set in __DataBinding__control303.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control303() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-align: left;")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.ID = "pharmtblPRCD"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "rptlabel")
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control303
        Return ctrl
    End Function

    ''' <summary>
    ''' Uses the Medicine column for both title and value, so the full text is still visible as a
    ''' tooltip when it is wider than the cell. Both lookups read the same key, so a missing column
    ''' fails on the first one.
    ''' </summary>
    Public Sub __DataBinding__control303(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As RepeaterItem
        Dim target As HtmlInputText = CType(sender, HtmlInputText)
        Container = CType(target.BindingContainer, RepeaterItem)
        CType(target, IAttributeAccessor).SetAttribute("title", System.Convert.ToString(Container.DataItem("Medicine"), System.Globalization.CultureInfo.CurrentCulture))
        target.Value = System.Convert.ToString(Container.DataItem("Medicine"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Hidden per-row input that carries the row's category code through postback alongside the
    ''' visible cells.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control304() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "pharmtblCATGcode"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control304
        Return ctrl
    End Function

    ''' <summary>
    ''' Copies the row's Categorycode into the hidden input. Nothing or DBNull becomes an empty
    ''' string.
    ''' </summary>
    Public Sub __DataBinding__control304(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Container = CType(target.BindingContainer, RepeaterItem)
        target.Value = System.Convert.ToString(Container.DataItem("Categorycode"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Hidden per-row input for the row's pdcode value.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control305() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "pharmtblPDcode"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control305
        Return ctrl
    End Function

    ''' <summary>
    ''' Copies the row's pdcode into the hidden input, using the same empty-string rule for missing
    ''' values.
    ''' </summary>
    Public Sub __DataBinding__control305(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Container = CType(target.BindingContainer, RepeaterItem)
        target.Value = System.Convert.ToString(Container.DataItem("pdcode"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Hidden per-row input for the row's rpcscheme value.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control306() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "pharmtblrpcscheme"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control306
        Return ctrl
    End Function

    ''' <summary>
    ''' Copies the row's rpcscheme into the hidden input. Like the other row handlers, it requires
    ''' the binding container to be a RepeaterItem.
    ''' </summary>
    Public Sub __DataBinding__control306(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Container = CType(target.BindingContainer, RepeaterItem)
        target.Value = System.Convert.ToString(Container.DataItem("rpcscheme"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Hidden per-row input for the row's mslno value.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control307() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "pharmtblmslno"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control307
        Return ctrl
    End Function

    ''' <summary>
    ''' Copies the row's mslno into the hidden input, so each repeated row posts its own mslno under
    ''' its own unique name.
    ''' </summary>
    Public Sub __DataBinding__control307(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Container = CType(target.BindingContainer, RepeaterItem)
        target.Value = System.Convert.ToString(Container.DataItem("mslno"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the per-row insurance icon, floated right with an empty alt text. It is wired to
    ''' __DataBinding__control308, so any per-row change to the image happens when the repeater
    ''' binds, not when the control is built.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control308() As HtmlImage
        Dim ctrl As New HtmlImage()
        ctrl.TemplateControl = Me
        ctrl.Alt = ""
        ctrl.Src = "../img/insurance.png"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "float: right;")
        ctrl.ID = "imgMedInsurance"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control308
        Return ctrl
    End Function
End Class
End Namespace
