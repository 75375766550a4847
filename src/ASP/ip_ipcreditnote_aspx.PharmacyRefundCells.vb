' Builds the pharmacy refund cells of one repeater row for the credit note page. Read-only text
' inputs show discount, net refund, co-pay, tax description and total tax. Hidden inputs carry
' co-pay percentage, item document keys, tax code, rate and split, CH/CR totals and CGST figures.
' Literal fragments close one table cell and open the next, with its display style taken from the
' row. Each builder creates a control, sets its attributes and ID and attaches a DataBinding
' handler; when the row is bound, that handler reads one named column from the RepeaterItem's
' DataItem and writes it as a current-culture string.
Imports Newtonsoft.Json
Imports System.Xml.Serialization
Imports System.Web.Services
Imports CylazaFx40.Sysatro.CAS.Domain
Imports System.Data.SqlClient
Imports System.Web
Imports System.Data.Common
Imports System.Web.UI.WebControls
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Globalization

Namespace ASP
Partial Class ip_ipcreditnote_aspx
    Inherits IP_IPCreditNote

    ''' <summary>
    ''' The DebuggerNonUserCode attribute makes the debugger step over this builder. The input it
    ''' returns has no value yet: its Value is filled only when its DataBinding event fires.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control328() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        ' Setting TemplateControl to the page ties the control to this page as its owning
        ' template, the same for every control built in this partial class.
        ctrl.TemplateControl = Me
        ' Attributes set through IAttributeAccessor are rendered into the tag exactly as given.
        ' Read-only inputs cannot be edited in the browser but are still posted with the form.
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        ' The ID repeats in every row without clashing, because the RepeaterItem is a naming
        ' container and prefixes the rendered id and name per row.
        ctrl.ID = "pharmtblDISC"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Dlbl rptlabel decimalPoint")
        ' Without this handler the input would render empty. The handler runs only when the
        ' repeater or its row is data-bound, not on a postback that skips DataBind.
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control328
        result = ctrl
        Return result
    End Function

    Public Sub __DataBinding__control328(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputText = CType(sender, HtmlInputText)
        ' The handler depends on the control sitting inside a RepeaterItem template. Any other
        ' binding container makes CType throw InvalidCastException, and a missing container leaves
        ' container as Nothing, so reading DataItem throws NullReferenceException.
        container = CType(target.BindingContainer, RepeaterItem)
        ' DataItem is set only while the row is being bound, and the row object must expose a
        ' default indexer by column name. An absent column fails here, at bind time.
        Dim dataItem As Object = container.DataItem
        ' Convert.ToString with CurrentCulture gives an empty string for Nothing or DBNull.
        ' Decimals use the server culture's separator, so a discount of 12.5 renders as "12,5"
        ' under a culture whose decimal mark is a comma.
        target.Value = Convert.ToString(dataItem("Discount"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control329() As DataBoundLiteralControl
        Dim result As DataBoundLiteralControl
        ' A DataBoundLiteralControl with two static strings and one bound string renders them
        ' interleaved: static 0, bound 0, static 1.
        Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
        ctrl.TemplateControl = Me
        ' The fragment closes the discount cell and opens a 6% wide, right-aligned cell whose
        ' inline display value is left open for the row's data.
        ctrl.SetStaticString(0, vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 6%; text-align: right; display: ")
        ctrl.SetStaticString(1, """>" & vbCrLf & "                                                    ")
        AddHandler ctrl.DataBinding, AddressOf __DataBind__control329
        result = ctrl
        Return result
    End Function

    Public Sub __DataBind__control329(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        container = CType(target.BindingContainer, RepeaterItem)
        Dim dataItem As Object = container.DataItem
        ' With display = "none" the rendered markup ends in style="width: 6%; text-align: right;
        ' display: none">, so the cell is hidden for that row. An empty value leaves "display: "
        ' with nothing, and the browser ignores that declaration and shows the cell.
        target.SetDataBoundString(0, Convert.ToString(dataItem("display"), CultureInfo.CurrentCulture))
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control330() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.ID = "pharmtblREFNET"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Dlbl rptlabel decimalPoint")
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control330
        result = ctrl
        Return result
    End Function

    Public Sub __DataBinding__control330(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputText = CType(sender, HtmlInputText)
        container = CType(target.BindingContainer, RepeaterItem)
        Dim dataItem As Object = container.DataItem
        ' Writes the row's refNetAmnt column as the visible net refund amount, formatted with the
        ' same culture rule as the discount.
        target.Value = Convert.ToString(dataItem("refNetAmnt"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control331() As DataBoundLiteralControl
        Dim result As DataBoundLiteralControl
        Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
        ctrl.TemplateControl = Me
        ' Uses the same markup and the same "display" column as the previous literal, so both
        ' cells are hidden or shown together for a row.
        ctrl.SetStaticString(0, vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 6%; text-align: right; display: ")
        ctrl.SetStaticString(1, """>" & vbCrLf & "                                                    ")
        AddHandler ctrl.DataBinding, AddressOf __DataBind__control331
        result = ctrl
        Return result
    End Function

    Public Sub __DataBind__control331(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        container = CType(target.BindingContainer, RepeaterItem)
        Dim dataItem As Object = container.DataItem
        target.SetDataBoundString(0, Convert.ToString(dataItem("display"), CultureInfo.CurrentCulture))
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control332() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.ID = "pharmtblCOPAY"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Dlbl rptlabel decimalPoint")
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control332
        result = ctrl
        Return result
    End Function

    Public Sub __DataBinding__control332(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputText = CType(sender, HtmlInputText)
        container = CType(target.BindingContainer, RepeaterItem)
        Dim dataItem As Object = container.DataItem
        ' The copay column is shown as read-only text. Its matching percentage travels in the
        ' hidden field built next.
        target.Value = Convert.ToString(dataItem("copay"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control333() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        ctrl.TemplateControl = Me
        ' HtmlInputHidden renders as a hidden input, so the value is not shown but is posted back
        ' with the form under its row-prefixed name.
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidphycopayperc"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control333
        result = ctrl
        Return result
    End Function

    Public Sub __DataBinding__control333(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        container = CType(target.BindingContainer, RepeaterItem)
        Dim dataItem As Object = container.DataItem
        ' Because the percentage is formatted with CurrentCulture, code that parses this field on
        ' postback must use the same culture. Otherwise a value such as 2.5 written as "2,5" will
        ' not read back.
        target.Value = Convert.ToString(dataItem("copayperc"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control334() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ' This field and the two after it hold the row's item document number, type and serial
        ' number (itc_docno, itc_doctype, itc_slno), each scoped to its row by the RepeaterItem.
        ctrl.ID = "hidphyitcdocno"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control334
        result = ctrl
        Return result
    End Function

    Public Sub __DataBinding__control334(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        container = CType(target.BindingContainer, RepeaterItem)
        Dim dataItem As Object = container.DataItem
        target.Value = Convert.ToString(dataItem("itc_docno"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control335() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidphyitcdoctype"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control335
        result = ctrl
        Return result
    End Function

    Public Sub __DataBinding__control335(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        container = CType(target.BindingContainer, RepeaterItem)
        Dim dataItem As Object = container.DataItem
        ' Carries itc_doctype as text. A null or DBNull type becomes an empty string rather than
        ' failing.
        target.Value = Convert.ToString(dataItem("itc_doctype"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control336() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidphyitcslno"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control336
        result = ctrl
        Return result
    End Function

    Public Sub __DataBinding__control336(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        container = CType(target.BindingContainer, RepeaterItem)
        Dim dataItem As Object = container.DataItem
        target.Value = Convert.ToString(dataItem("itc_slno"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control337() As DataBoundLiteralControl
        Dim result As DataBoundLiteralControl
        Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
        ctrl.TemplateControl = Me
        ' Unlike the right-aligned numeric cells, this cell is left-aligned with 8px padding. It
        ' carries the displayTax class, and its display value again comes from the row's "display"
        ' column.
        ctrl.SetStaticString(0, vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 6%; text-align: left; padding-left: 8px; display: ")
        ctrl.SetStaticString(1, """ class=""displayTax"">" & vbCrLf & "                                                    ")
        AddHandler ctrl.DataBinding, AddressOf __DataBind__control337
        result = ctrl
        Return result
    End Function

    Public Sub __DataBind__control337(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        container = CType(target.BindingContainer, RepeaterItem)
        Dim dataItem As Object = container.DataItem
        target.SetDataBoundString(0, Convert.ToString(dataItem("display"), CultureInfo.CurrentCulture))
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control338() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ' The inline style left-aligns the tax description inside its box.
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-align: left")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.ID = "txtPharmTax"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", " rptlabel")
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control338
        result = ctrl
        Return result
    End Function

    Public Sub __DataBinding__control338(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputText = CType(sender, HtmlInputText)
        container = CType(target.BindingContainer, RepeaterItem)
        Dim dataItem As Object = container.DataItem
        ' taxdesc is copied as plain text, and only the visible description is shown. The code
        ' used to identify the tax is held in the hidden field built next.
        target.Value = Convert.ToString(dataItem("taxdesc"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control339() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.ID = "hidPharmTaxcode"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", " rptlabel")
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control339
        result = ctrl
        Return result
    End Function

    Public Sub __DataBinding__control339(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        container = CType(target.BindingContainer, RepeaterItem)
        Dim dataItem As Object = container.DataItem
        ' Stores the row's taxcode alongside the visible description, so the description and code
        ' for a row are always bound from the same DataItem.
        target.Value = Convert.ToString(dataItem("taxcode"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control340() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        ' The tax rate, split percentage and total tax fields below follow the same row-scoped ID
        ' and culture rules as the co-pay percentage.
        ctrl.ID = "hidPharmTaxper"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Dlbl rptlabel")
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control340
        result = ctrl
        Return result
    End Function

    Public Sub __DataBinding__control340(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        container = CType(target.BindingContainer, RepeaterItem)
        Dim dataItem As Object = container.DataItem
        target.Value = Convert.ToString(dataItem("taxper"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control341() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.ID = "hidPharmSplitPer"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Dlbl rptlabel")
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control341
        result = ctrl
        Return result
    End Function

    Public Sub __DataBinding__control341(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        container = CType(target.BindingContainer, RepeaterItem)
        Dim dataItem As Object = container.DataItem
        ' splitper is formatted with CurrentCulture like the other numeric hidden fields.
        target.Value = Convert.ToString(dataItem("splitper"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control342() As DataBoundLiteralControl
        Dim result As DataBoundLiteralControl
        Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 6%; text-align: right; display: ")
        ' This cell keeps the displayTax class but is right-aligned, matching the numeric
        ' total-tax input it contains. Its visibility follows the same "display" column.
        ctrl.SetStaticString(1, """ class=""displayTax"">" & vbCrLf & "                                                    ")
        AddHandler ctrl.DataBinding, AddressOf __DataBind__control342
        result = ctrl
        Return result
    End Function

    Public Sub __DataBind__control342(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        container = CType(target.BindingContainer, RepeaterItem)
        Dim dataItem As Object = container.DataItem
        target.SetDataBoundString(0, Convert.ToString(dataItem("display"), CultureInfo.CurrentCulture))
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control343() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        ' The total tax is shown read-only. Its CH and CR parts are held in the two hidden fields
        ' that follow.
        ctrl.ID = "txtPharmTotTax"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", " rptlabel")
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control343
        result = ctrl
        Return result
    End Function

    Public Sub __DataBinding__control343(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputText = CType(sender, HtmlInputText)
        container = CType(target.BindingContainer, RepeaterItem)
        Dim dataItem As Object = container.DataItem
        target.Value = Convert.ToString(dataItem("tottax"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control344() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.ID = "hidPharmTotTaxCH"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Dlbl rptlabel")
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control344
        result = ctrl
        Return result
    End Function

    Public Sub __DataBinding__control344(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        container = CType(target.BindingContainer, RepeaterItem)
        Dim dataItem As Object = container.DataItem
        ' Writes the row's tottaxch column, one of the two hidden parts kept beside the visible
        ' total tax.
        target.Value = Convert.ToString(dataItem("tottaxch"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control345() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.ID = "hidPharmTotTaxCR"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Dlbl rptlabel")
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control345
        result = ctrl
        Return result
    End Function

    Public Sub __DataBinding__control345(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        container = CType(target.BindingContainer, RepeaterItem)
        Dim dataItem As Object = container.DataItem
        ' Writes the row's tottaxcr column. Together with hidPharmTotTaxCH it is posted with the
        ' row, although only tottax is displayed.
        target.Value = Convert.ToString(dataItem("tottaxcr"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control346() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.ID = "hidPharmCgst"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Dlbl rptlabel")
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control346
        result = ctrl
        Return result
    End Function

    Public Sub __DataBinding__control346(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        container = CType(target.BindingContainer, RepeaterItem)
        Dim dataItem As Object = container.DataItem
        ' Writes the row's cgst column into a hidden field, so the figure is posted back but not
        ' displayed.
        target.Value = Convert.ToString(dataItem("cgst"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control347() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        ' hidPharmCgstCH sits beside hidPharmCgst in the same row. Like the other hidden fields it
        ' gets its value only when its DataBinding handler runs for that row.
        ctrl.ID = "hidPharmCgstCH"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Dlbl rptlabel")
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control347
        result = ctrl
        Return result
    End Function

End Class
End Namespace
