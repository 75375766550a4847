Option Explicit On


Namespace ASP
Partial Public Class ip_ipcreditnote_aspx
    Inherits Global.IP_IPCreditNote

    ''' <summary>
    ''' Writes the row's "display" value into data-bound slot 0 of the sending literal when the item
    ''' binds. A DataBoundLiteralControl renders its static strings with the bound strings
    ''' interleaved (static 0, then bound 0, then static 1), so this value lands between two fixed
    ''' markup fragments rather than in an element's content.
    ''' </summary>
    Public Sub __DataBind__control220(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim __ctrl1 As Global.System.Web.UI.DataBoundLiteralControl
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        __ctrl1 = CType(sender,Global.System.Web.UI.DataBoundLiteralControl)
        Container = CType(__ctrl1.BindingContainer,Global.System.Web.UI.WebControls.RepeaterItem)
        ' The cell literals 220 to 234 all read this same "display" column, so one value per row
        ' decides whether those cells show. DBNull or Nothing becomes an empty string.
        __ctrl1.SetDataBoundString(0, Global.System.Convert.ToString(Container.DataItem("display"),System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    '''<summary>
    '''__BuildControl__control221 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control221() As Global.System.Web.UI.HtmlControls.HtmlInputText
        ' Per-row rate box. The readonly attribute stops editing in the browser, but a readonly
        ' input is still submitted with the form, so its value posts back.
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputText
        ' TemplateControl is set to this page, so the control resolves relative paths against it
        ' before it joins the item's control tree.
        __ctrl.TemplateControl = Me
        CType(__ctrl,Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(__ctrl,Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        ' This ID repeats in every row; the RepeaterItem naming container prefixes the rendered
        ' id, so client code sees one distinct id per row.
        __ctrl.ID = "surgerybotrefrate"
        CType(__ctrl,Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "rptlabel decimalPoint")
        ' Binding waits for the DataBinding event, so the box stays empty until its repeater item
        ' is data-bound.
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control221
        Return __ctrl
    End Function

    ''' <summary>
    ''' Copies the row's "RefRate" into the rate box. DataItem is typed Object, so the ("RefRate")
    ''' lookup is a late-bound default-property call, and a row without that member fails here, at
    ''' bind time.
    ''' </summary>
    Public Sub __DataBinding__control221(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim __ctrl1 As Global.System.Web.UI.HtmlControls.HtmlInputText
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        __ctrl1 = CType(sender,Global.System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(__ctrl1.BindingContainer,Global.System.Web.UI.WebControls.RepeaterItem)
        ' The value is formatted with the current culture: a rate of 150.5 renders as "150.5"
        ' under en-US and as "150,5" where the comma is the decimal separator. This matters for
        ' anything that reads the decimalPoint-classed boxes as numbers.
        __ctrl1.Value = Global.System.Convert.ToString(Container.DataItem("RefRate"),System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control222 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control222() As Global.System.Web.UI.DataBoundLiteralControl
        Dim __ctrl As Global.System.Web.UI.DataBoundLiteralControl
        ' Two static strings and one data-bound string. These counts size the slots, so the
        ' SetStaticString and SetDataBoundString indexes used below must stay under them or the
        ' calls go out of range.
        __ctrl = New Global.System.Web.UI.DataBoundLiteralControl(2, 1)
        __ctrl.TemplateControl = Me
        ' Static 0 closes the previous cell and opens a new one whose style attribute ends with
        ' "display: ", so the bound value becomes that cell's CSS display value. For a row whose
        ' "display" is "none" the cell renders hidden; for "table-cell" it shows.
        __ctrl.SetStaticString(0, "" & ChrW(13) & ChrW(10) & "                                                </td>" & ChrW(13) & ChrW(10) & "                                                <td style=""width: 6%; text-align: ri" & _
                "ght; display: ")
        ' Static 1 closes the style attribute and the opening tag. An empty bound value leaves
        ' "display: " with nothing after it, which browsers discard as an invalid declaration, so
        ' the cell stays visible.
        __ctrl.SetStaticString(1, """>" & ChrW(13) & ChrW(10) & "                                                    ")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control222
        Return __ctrl
    End Function

    ''' <summary>
    ''' Uses the same "display" binding as the rate cell's literal, which keeps this cell's
    ''' visibility in step with the rest of the row.
    ''' </summary>
    Public Sub __DataBind__control222(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim __ctrl1 As Global.System.Web.UI.DataBoundLiteralControl
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        __ctrl1 = CType(sender,Global.System.Web.UI.DataBoundLiteralControl)
        Container = CType(__ctrl1.BindingContainer,Global.System.Web.UI.WebControls.RepeaterItem)
        __ctrl1.SetDataBoundString(0, Global.System.Convert.ToString(Container.DataItem("display"),System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    '''<summary>
    '''__BuildControl__control223 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control223() As Global.System.Web.UI.HtmlControls.HtmlInputText
        ' Per-row discount box, placed in the cell that literal222 opens. It has the same readonly
        ' attribute, classes and deferred binding as the rate box.
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputText
        __ctrl.TemplateControl = Me
        CType(__ctrl,Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(__ctrl,Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        __ctrl.ID = "surgerybotdiscount"
        CType(__ctrl,Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "rptlabel decimalPoint")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control223
        Return __ctrl
    End Function

    Public Sub __DataBinding__control223(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim __ctrl1 As Global.System.Web.UI.HtmlControls.HtmlInputText
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        __ctrl1 = CType(sender,Global.System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(__ctrl1.BindingContainer,Global.System.Web.UI.WebControls.RepeaterItem)
        ' The "Discount" column is matched at run time, so a renamed source column breaks only
        ' when the row binds.
        __ctrl1.Value = Global.System.Convert.ToString(Container.DataItem("Discount"),System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control224 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control224() As Global.System.Web.UI.DataBoundLiteralControl
        Dim __ctrl As Global.System.Web.UI.DataBoundLiteralControl
        __ctrl = New Global.System.Web.UI.DataBoundLiteralControl(2, 1)
        __ctrl.TemplateControl = Me
        ' Opens the net-amount cell with the same leading fragment as the other cells.
        __ctrl.SetStaticString(0, "" & ChrW(13) & ChrW(10) & "                                                </td>" & ChrW(13) & ChrW(10) & "                                                <td style=""width: 6%; text-align: ri" & _
                "ght; display: ")
        ' Here static 1 follows the bound display value with a white-space: normal declaration.
        ' With an empty value the style reads "display: ; white-space: normal;", so the empty
        ' declaration is dropped, the cell stays visible and white-space still applies.
        __ctrl.SetStaticString(1, "; white-space: normal;"">" & ChrW(13) & ChrW(10) & "                                                    ")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control224
        Return __ctrl
    End Function

    ''' <summary>
    ''' Binds "display" for the net-amount cell.
    ''' </summary>
    Public Sub __DataBind__control224(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim __ctrl1 As Global.System.Web.UI.DataBoundLiteralControl
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        __ctrl1 = CType(sender,Global.System.Web.UI.DataBoundLiteralControl)
        Container = CType(__ctrl1.BindingContainer,Global.System.Web.UI.WebControls.RepeaterItem)
        __ctrl1.SetDataBoundString(0, Global.System.Convert.ToString(Container.DataItem("display"),System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    '''<summary>
    '''__BuildControl__control225 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control225() As Global.System.Web.UI.HtmlControls.HtmlInputText
        ' Per-row net-amount box bound to "RefNetAmount". Like the rate and discount boxes, it
        ' carries the decimalPoint class.
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputText
        __ctrl.TemplateControl = Me
        CType(__ctrl,Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(__ctrl,Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        __ctrl.ID = "surgerybotrefnetamnt"
        CType(__ctrl,Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "rptlabel decimalPoint")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control225
        Return __ctrl
    End Function

    Public Sub __DataBinding__control225(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim __ctrl1 As Global.System.Web.UI.HtmlControls.HtmlInputText
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        __ctrl1 = CType(sender,Global.System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(__ctrl1.BindingContainer,Global.System.Web.UI.WebControls.RepeaterItem)
        ' Current-culture formatting applies here too, and an amount stored as DBNull shows as an
        ' empty box rather than 0.
        __ctrl1.Value = Global.System.Convert.ToString(Container.DataItem("RefNetAmount"),System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control226 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control226() As Global.System.Web.UI.DataBoundLiteralControl
        ' Opens the copay cell. Its fragments match the rate cell's, so the same "display" value
        ' hides or shows it.
        Dim __ctrl As Global.System.Web.UI.DataBoundLiteralControl
        __ctrl = New Global.System.Web.UI.DataBoundLiteralControl(2, 1)
        __ctrl.TemplateControl = Me
        __ctrl.SetStaticString(0, "" & ChrW(13) & ChrW(10) & "                                                </td>" & ChrW(13) & ChrW(10) & "                                                <td style=""width: 6%; text-align: ri" & _
                "ght; display: ")
        __ctrl.SetStaticString(1, """>" & ChrW(13) & ChrW(10) & "                                                    ")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control226
        Return __ctrl
    End Function

    ''' <summary>
    ''' A row whose "display" is "none" hides the copay cell along with everything rendered inside
    ''' it.
    ''' </summary>
    Public Sub __DataBind__control226(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim __ctrl1 As Global.System.Web.UI.DataBoundLiteralControl
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        __ctrl1 = CType(sender,Global.System.Web.UI.DataBoundLiteralControl)
        Container = CType(__ctrl1.BindingContainer,Global.System.Web.UI.WebControls.RepeaterItem)
        __ctrl1.SetDataBoundString(0, Global.System.Convert.ToString(Container.DataItem("display"),System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    '''<summary>
    '''__BuildControl__control227 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control227() As Global.System.Web.UI.HtmlControls.HtmlInputText
        ' Per-row copay box bound to "CoPay" and rendered in the cell that literal226 opens.
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputText
        __ctrl.TemplateControl = Me
        CType(__ctrl,Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(__ctrl,Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        __ctrl.ID = "sugerybotcop"
        CType(__ctrl,Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "rptlabel decimalPoint")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control227
        Return __ctrl
    End Function

    ''' <summary>
    ''' Reads "CoPay" through the same RepeaterItem cast. If this box moved out of the item
    ''' template, the cast to RepeaterItem would throw InvalidCastException.
    ''' </summary>
    Public Sub __DataBinding__control227(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim __ctrl1 As Global.System.Web.UI.HtmlControls.HtmlInputText
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        __ctrl1 = CType(sender,Global.System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(__ctrl1.BindingContainer,Global.System.Web.UI.WebControls.RepeaterItem)
        __ctrl1.Value = Global.System.Convert.ToString(Container.DataItem("CoPay"),System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control228 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control228() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ' Hidden per-row field for "copayper". It has no class or readonly attribute, and no
        ' literal comes before it in the item template, so it renders in the copay cell right
        ' after the copay box.
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.TemplateControl = Me
        CType(__ctrl,Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "surgerybotcopayper"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control228
        Return __ctrl
    End Function

    ''' <summary>
    ''' Binds the hidden copay-percentage field. As with every handler here, the sender is the
    ''' control that raised DataBinding, so one method serves each row's own copy.
    ''' </summary>
    Public Sub __DataBinding__control228(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim __ctrl1 As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        __ctrl1 = CType(sender,Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(__ctrl1.BindingContainer,Global.System.Web.UI.WebControls.RepeaterItem)
        __ctrl1.Value = Global.System.Convert.ToString(Container.DataItem("copayper"),System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control229 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control229() As Global.System.Web.UI.DataBoundLiteralControl
        ' Opens the tax-description cell, left-aligned with 8px of left padding.
        Dim __ctrl As Global.System.Web.UI.DataBoundLiteralControl
        __ctrl = New Global.System.Web.UI.DataBoundLiteralControl(2, 1)
        __ctrl.TemplateControl = Me
        __ctrl.SetStaticString(0, "" & ChrW(13) & ChrW(10) & "                                                </td>" & ChrW(13) & ChrW(10) & "                                                <td style=""widt" & _
                "h: 6%; padding-left: 8px; text-align: left; display: ")
        ' Static 1 adds class displayTax after the style. This cell is therefore toggled by the
        ' row's "display" value and also shares that class with the tax total box.
        __ctrl.SetStaticString(1, """ class=""displayTax"">" & ChrW(13) & ChrW(10) & "                                                    ")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control229
        Return __ctrl
    End Function

    ''' <summary>
    ''' Binds "display" for the tax-description cell.
    ''' </summary>
    Public Sub __DataBind__control229(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim __ctrl1 As Global.System.Web.UI.DataBoundLiteralControl
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        __ctrl1 = CType(sender,Global.System.Web.UI.DataBoundLiteralControl)
        Container = CType(__ctrl1.BindingContainer,Global.System.Web.UI.WebControls.RepeaterItem)
        __ctrl1.SetDataBoundString(0, Global.System.Convert.ToString(Container.DataItem("display"),System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    '''<summary>
    '''__BuildControl__control230 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control230() As Global.System.Web.UI.HtmlControls.HtmlInputText
        ' Visible tax-description box bound to "taxdesc"; an inline style aligns its text left.
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputText
        __ctrl.TemplateControl = Me
        CType(__ctrl,Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(__ctrl,Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(__ctrl,Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align: left")
        __ctrl.ID = "txtproctaxdesc"
        CType(__ctrl,Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "rptlabel")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control230
        Return __ctrl
    End Function

    Public Sub __DataBinding__control230(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim __ctrl1 As Global.System.Web.UI.HtmlControls.HtmlInputText
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        __ctrl1 = CType(sender,Global.System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(__ctrl1.BindingContainer,Global.System.Web.UI.WebControls.RepeaterItem)
        ' The description passes through as text; culture formatting matters only if the column
        ' holds a non-string value.
        __ctrl1.Value = Global.System.Convert.ToString(Container.DataItem("taxdesc"),System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control231 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control231() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ' Hidden tax-code field for the row. No cell literal comes between it and the two
        ' percentage fields after it, so all three render in the tax-description cell.
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.TemplateControl = Me
        CType(__ctrl,Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        CType(__ctrl,Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        __ctrl.ID = "hidproctaxcode"
        CType(__ctrl,Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "rptlabel")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control231
        Return __ctrl
    End Function

    Public Sub __DataBinding__control231(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim __ctrl1 As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        __ctrl1 = CType(sender,Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(__ctrl1.BindingContainer,Global.System.Web.UI.WebControls.RepeaterItem)
        ' Carries the row's "taxcode" as text.
        __ctrl1.Value = Global.System.Convert.ToString(Container.DataItem("taxcode"),System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control232 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control232() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.TemplateControl = Me
        CType(__ctrl,Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        CType(__ctrl,Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 80%;")
        CType(__ctrl,Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        ' Hidden tax-percentage field bound to "taxper". A value of 2.5 renders as "2.5" or "2,5"
        ' depending on the current culture.
        __ctrl.ID = "txtproctaxper"
        CType(__ctrl,Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "rptlabel")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control232
        Return __ctrl
    End Function

    Public Sub __DataBinding__control232(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim __ctrl1 As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        __ctrl1 = CType(sender,Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(__ctrl1.BindingContainer,Global.System.Web.UI.WebControls.RepeaterItem)
        __ctrl1.Value = Global.System.Convert.ToString(Container.DataItem("taxper"),System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control233 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control233() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.TemplateControl = Me
        CType(__ctrl,Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        CType(__ctrl,Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 80%;")
        CType(__ctrl,Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        ' Hidden split-percentage field. It is the last control in the tax-description cell before
        ' literal234 opens the total-tax cell.
        __ctrl.ID = "hidProcSplitPer"
        CType(__ctrl,Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "rptlabel")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control233
        Return __ctrl
    End Function

    Public Sub __DataBinding__control233(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim __ctrl1 As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        __ctrl1 = CType(sender,Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(__ctrl1.BindingContainer,Global.System.Web.UI.WebControls.RepeaterItem)
        ' Carries "splitper" formatted by the current culture.
        __ctrl1.Value = Global.System.Convert.ToString(Container.DataItem("splitper"),System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control234 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control234() As Global.System.Web.UI.DataBoundLiteralControl
        Dim __ctrl As Global.System.Web.UI.DataBoundLiteralControl
        __ctrl = New Global.System.Web.UI.DataBoundLiteralControl(2, 1)
        __ctrl.TemplateControl = Me
        ' Opens the total-tax cell, right-aligned and classed displayTax. txtproctottax and eight
        ' hidden tax fields follow inside this cell.
        __ctrl.SetStaticString(0, "" & ChrW(13) & ChrW(10) & "                                                </td>" & ChrW(13) & ChrW(10) & "                                                <td style=""wi" & _
                "dth: 6%; text-align: right; display: ")
        __ctrl.SetStaticString(1, """ class=""displayTax"">" & ChrW(13) & ChrW(10) & "                                                    ")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control234
        Return __ctrl
    End Function

    ''' <summary>
    ''' Binds "display" for the total-tax cell, so a hidden row hides this cell together with the
    ''' total-tax box and the hidden tax fields it holds.
    ''' </summary>
    Public Sub __DataBind__control234(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim __ctrl1 As Global.System.Web.UI.DataBoundLiteralControl
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        __ctrl1 = CType(sender,Global.System.Web.UI.DataBoundLiteralControl)
        Container = CType(__ctrl1.BindingContainer,Global.System.Web.UI.WebControls.RepeaterItem)
        __ctrl1.SetDataBoundString(0, Global.System.Convert.ToString(Container.DataItem("display"),System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    '''<summary>
    '''__BuildControl__control235 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control235() As Global.System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputText
        __ctrl.TemplateControl = Me
        CType(__ctrl,Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 80%;")
        CType(__ctrl,Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(__ctrl,Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        ' Visible per-row total-tax box bound to "tottax", sized to 80% of its cell.
        __ctrl.ID = "txtproctottax"
        CType(__ctrl,Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", " Dlbl rptlabel")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control235
        Return __ctrl
    End Function

    Public Sub __DataBinding__control235(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim __ctrl1 As Global.System.Web.UI.HtmlControls.HtmlInputText
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        __ctrl1 = CType(sender,Global.System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(__ctrl1.BindingContainer,Global.System.Web.UI.WebControls.RepeaterItem)
        ' A DBNull tax total shows as an empty box.
        __ctrl1.Value = Global.System.Convert.ToString(Container.DataItem("tottax"),System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control236 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control236() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.TemplateControl = Me
        CType(__ctrl,Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        CType(__ctrl,Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        ' Hidden field for the row's "tottaxch" value, placed alongside the visible total-tax box.
        __ctrl.ID = "hidproctottaxch"
        CType(__ctrl,Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", " Dlbl rptlabel")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control236
        Return __ctrl
    End Function

    ''' <summary>
    ''' Binds "tottaxch". Like any hidden input, its value is posted with the form, so after a
    ''' postback without rebinding it holds the posted text.
    ''' </summary>
    Public Sub __DataBinding__control236(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim __ctrl1 As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        __ctrl1 = CType(sender,Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(__ctrl1.BindingContainer,Global.System.Web.UI.WebControls.RepeaterItem)
        __ctrl1.Value = Global.System.Convert.ToString(Container.DataItem("tottaxch"),System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control237 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control237() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.TemplateControl = Me
        CType(__ctrl,Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        CType(__ctrl,Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        ' Hidden field for "tottaxcr", paired with the CH field above and bound the same way.
        __ctrl.ID = "hidproctottaxcr"
        CType(__ctrl,Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", " Dlbl rptlabel")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control237
        Return __ctrl
    End Function

    Public Sub __DataBinding__control237(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim __ctrl1 As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        __ctrl1 = CType(sender,Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(__ctrl1.BindingContainer,Global.System.Web.UI.WebControls.RepeaterItem)
        __ctrl1.Value = Global.System.Convert.ToString(Container.DataItem("tottaxcr"),System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control238 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control238() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ' First of the six per-row CGST and SGST hidden fields. hidProcCgst takes "cgst", and the
        ' others take cgstch, cgstcr, sgst, sgstch and sgstcr in that order.
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.TemplateControl = Me
        CType(__ctrl,Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        CType(__ctrl,Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        __ctrl.ID = "hidProcCgst"
        CType(__ctrl,Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "Dlbl rptlabel")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control238
        Return __ctrl
    End Function

    Public Sub __DataBinding__control238(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim __ctrl1 As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        __ctrl1 = CType(sender,Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(__ctrl1.BindingContainer,Global.System.Web.UI.WebControls.RepeaterItem)
        ' Writes culture-formatted "cgst" text, or an empty string for DBNull.
        __ctrl1.Value = Global.System.Convert.ToString(Container.DataItem("cgst"),System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control239 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control239() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.TemplateControl = Me
        CType(__ctrl,Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        CType(__ctrl,Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        ' hidProcCgstCH; its DataBinding handler, __DataBinding__control239, reads the "cgstch"
        ' column.
        __ctrl.ID = "hidProcCgstCH"
        CType(__ctrl,Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "Dlbl rptlabel")
        ' AddressOf binds the handler by name at compile time, so __DataBinding__control239 must
        ' stay on this class under exactly that name.
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control239
        Return __ctrl
    End Function

End Class
End Namespace
