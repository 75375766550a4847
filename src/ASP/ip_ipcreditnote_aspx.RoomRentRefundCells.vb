' Builds and fills the cells of one room-rent refund row in a Repeater template. Each
' __BuildControl__controlN creates a fresh HTML input (visible text or hidden), sets its ID,
' attributes and CSS classes, and attaches the matching __DataBinding__controlN handler. When the
' row is data-bound, that handler reads one named column from the row's DataItem and writes it
' into the input's Value as a culture-formatted string. The refund quantity and refund rate boxes
' are the only editable inputs; both are disabled when the row's RIC_SLNO holds a non-empty value.
Imports System.Web.UI.WebControls
Imports CylazaFx40.Sysatro.CAS.Core
Imports CylazaFx40.Sysatro.CAS.Core.DBHelper

Namespace ASP
Partial Class ip_ipcreditnote_aspx
    Inherits IP_IPCreditNote
    ''' <summary>
    ''' Fills the net-amount cell of one repeater row. The sender is the input built for that row,
    ''' and its BindingContainer is the RepeaterItem whose DataItem holds the row being bound, so
    ''' this runs only during a DataBind on the repeater.
    ''' </summary>
    Public Sub __DataBinding__control29(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        ' The cast throws InvalidCastException if the input is ever placed in a container other
        ' than a RepeaterItem.
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' Convert.ToString turns DBNull into an empty string, so a null column gives a blank box
        ' rather than an error. Numbers are formatted with the current thread culture, so 1234.5
        ' shows as "1234,5" under a culture that uses a comma as the decimal separator. The lookup
        ' by column name on DataItem is late bound, so a misspelled or absent column fails only at
        ' bind time.
        target.Value = Convert.ToString(container.DataItem("NetAmnt"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the read-only balance cell. It returns a new input on each call, so each row gets its
    ''' own instance.
    ''' </summary>
    Private Function __BuildControl__control30() As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputText
        ctrl = New System.Web.UI.HtmlControls.HtmlInputText
        ctrl.TemplateControl = Me
        ctrl.Attributes("type") = "text"
        ' The readonly attribute lets the user see the value but not edit it. Unlike a disabled
        ' input, the browser still posts the value back with the form.
        ctrl.Attributes("readonly") = "readonly"
        ' The same ID is reused in every row. RepeaterItem is a naming container, so the rendered
        ' id and name gain a per-row prefix and stay unique in the page.
        ctrl.ID = "roomrenttblBLNC"
        ctrl.Attributes("class") = "Dlbl rptlabel decimalPoint"
        ' The value is not set here. It is filled later, when the row's DataBind raises this
        ' event.
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control30
        Return ctrl
    End Function

    ''' <summary>
    ''' Copies the "Balance" column into the balance cell, with the same lookup and null handling as
    ''' the net-amount handler.
    ''' </summary>
    Public Sub __DataBinding__control30(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("Balance"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the editable refund-quantity box. It has no readonly attribute, so it and the
    ''' refund-rate box are the row's user inputs.
    ''' </summary>
    Private Function __BuildControl__control31() As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputText
        ctrl = New System.Web.UI.HtmlControls.HtmlInputText
        ctrl.TemplateControl = Me
        ctrl.Attributes("type") = "text"
        ctrl.ID = "roomrenttxtREFQ"
        ' The keypress handler returns whatever the page script function NumbersOnly returns, and
        ' a false return from onkeypress cancels the keystroke in the browser. It acts only on
        ' typed keys; pasting text does not raise keypress.
        ctrl.Attributes("onkeypress") = "return NumbersOnly(event);"
        ctrl.Attributes("class") = "DtxtQRR DtxtDis Mandatory"
        ctrl.Attributes("style") = "width: 80%; text-align: right"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control31
        Return ctrl
    End Function

    ''' <summary>
    ''' Fills the refund quantity from "RefQty", then locks the box for rows that already carry a
    ''' RIC_SLNO.
    ''' </summary>
    Public Sub __DataBinding__control31(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("RefQty"), System.Globalization.CultureInfo.CurrentCulture)
        ' Disabled is False when RIC_SLNO is DBNull or an empty string, and True for any other
        ' value. For example, a row with RIC_SLNO "5" renders disabled, while a row with DBNull
        ' stays editable. Browsers leave disabled inputs out of the posted form.
        target.Disabled = If(IsDBNull(container.DataItem("RIC_SLNO")), False, If(container.DataItem("RIC_SLNO") = "", False, True))
    End Sub

    ''' <summary>
    ''' Builds the editable refund-rate box. It uses the same keypress filter and width as the
    ''' quantity box; only its class list and ID differ.
    ''' </summary>
    Private Function __BuildControl__control32() As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputText
        ctrl = New System.Web.UI.HtmlControls.HtmlInputText
        ctrl.TemplateControl = Me
        ctrl.Attributes("type") = "text"
        ctrl.ID = "roomrenttxtREFRATE"
        ctrl.Attributes("onkeypress") = "return NumbersOnly(event);"
        ctrl.Attributes("class") = "DtxtRRR DtxtDis Dtxtrpt"
        ctrl.Attributes("style") = "width: 80%; text-align: right"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control32
        Return ctrl
    End Function

    ''' <summary>
    ''' Reads "RefRate" and applies the same RIC_SLNO test as the quantity handler, so the quantity
    ''' and rate boxes of one row are always locked or unlocked together.
    ''' </summary>
    Public Sub __DataBinding__control32(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)

        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("RefRate"), System.Globalization.CultureInfo.CurrentCulture)
        ' This condition is written out separately from the one in the quantity handler. Changing
        ' the locking rule means editing both places, or the two boxes of a row will disagree.
        target.Disabled = If(IsDBNull(container.DataItem("RIC_SLNO")), False, If(container.DataItem("RIC_SLNO") = "", False, True))
    End Sub

    ''' <summary>
    ''' Builds the read-only discount cell, with the same class list as the balance and refund-net
    ''' cells.
    ''' </summary>
    Private Function __BuildControl__control33() As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputText
        ctrl = New System.Web.UI.HtmlControls.HtmlInputText
        ctrl.TemplateControl = Me
        ctrl.Attributes("type") = "text"
        ctrl.Attributes("readonly") = "readonly"
        ctrl.ID = "roomrenttblDISC"
        ctrl.Attributes("class") = "Dlbl rptlabel decimalPoint"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control33
        Return ctrl
    End Function

    ''' <summary>
    ''' Copies "Discount" into the discount cell. DBNull shows as an empty box.
    ''' </summary>
    Public Sub __DataBinding__control33(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("Discount"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the read-only refund-net cell.
    ''' </summary>
    Private Function __BuildControl__control34() As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputText
        ctrl = New System.Web.UI.HtmlControls.HtmlInputText
        ctrl.TemplateControl = Me
        ctrl.Attributes("type") = "text"
        ctrl.Attributes("readonly") = "readonly"
        ctrl.ID = "roomrenttblREFNET"
        ctrl.Attributes("class") = "Dlbl rptlabel decimalPoint"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control34
        Return ctrl
    End Function

    ''' <summary>
    ''' Reads "refNetAmnt", a column separate from the "NetAmnt" shown in the net-amount cell, so
    ''' the two cells can hold different figures for one row.
    ''' </summary>
    Public Sub __DataBinding__control34(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("refNetAmnt"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the read-only co-pay amount cell. The matching percentage travels beside it in a
    ''' hidden input rather than being shown.
    ''' </summary>
    Private Function __BuildControl__control35() As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputText
        ctrl = New System.Web.UI.HtmlControls.HtmlInputText
        ctrl.TemplateControl = Me
        ctrl.Attributes("type") = "text"
        ctrl.Attributes("readonly") = "readonly"
        ctrl.ID = "roomrenttblCOPAY"
        ctrl.Attributes("class") = "Dlbl rptlabel decimalPoint"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control35
        Return ctrl
    End Function

    ''' <summary>
    ''' Copies "copay" into the co-pay cell.
    ''' </summary>
    Public Sub __DataBinding__control35(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("copay"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds a hidden input for the co-pay percentage. Hidden inputs are not displayed but are
    ''' posted with the form, so the value reaches both page script and the server on postback.
    ''' </summary>
    Private Function __BuildControl__control36() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl.TemplateControl = Me
        ctrl.Attributes("type") = "hidden"
        ctrl.ID = "hidroomrenttblcopayperc"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control36
        Return ctrl
    End Function

    ''' <summary>
    ''' Copies "copayper". As with the other cells, DBNull becomes an empty string, so code reading
    ''' this field must cope with "".
    ''' </summary>
    Public Sub __DataBinding__control36(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("copayper"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the read-only tax description cell. It is aligned left, while the total-tax cell is
    ''' aligned right.
    ''' </summary>
    Private Function __BuildControl__control37() As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputText
        ctrl = New System.Web.UI.HtmlControls.HtmlInputText
        ctrl.TemplateControl = Me
        ctrl.Attributes("type") = "text"
        ctrl.Attributes("style") = "text-align: left"
        ctrl.Attributes("readonly") = "readonly"
        ctrl.ID = "txtRoomTaxdesc"
        ctrl.Attributes("class") = "  rptlabel"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control37
        Return ctrl
    End Function

    ''' <summary>
    ''' Copies "taxdesc" into the description cell.
    ''' </summary>
    Public Sub __DataBinding__control37(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("taxdesc"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the hidden tax-code input. From here down, every input except the total-tax box is
    ''' hidden, yet each still carries a readonly attribute and CSS classes.
    ''' </summary>
    Private Function __BuildControl__control38() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl.TemplateControl = Me
        ctrl.Attributes("type") = "hidden"
        ctrl.Attributes("readonly") = "readonly"
        ctrl.ID = "hidRoomTaxCode"
        ctrl.Attributes("class") = " rptlabel"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control38
        Return ctrl
    End Function

    ''' <summary>
    ''' Copies "taxcode", so the row's tax code is posted back with the row.
    ''' </summary>
    Public Sub __DataBinding__control38(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("taxcode"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the hidden tax-percentage input.
    ''' </summary>
    Private Function __BuildControl__control39() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl.TemplateControl = Me
        ctrl.Attributes("type") = "hidden"
        ctrl.Attributes("readonly") = "readonly"
        ctrl.ID = "hidRoomTaxper"
        ctrl.Attributes("class") = "Dlbl rptlabel"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control39
        Return ctrl
    End Function

    ''' <summary>
    ''' Copies "taxper". It is formatted with the current culture, so script parsing it must expect
    ''' that culture's decimal separator.
    ''' </summary>
    Public Sub __DataBinding__control39(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("taxper"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the hidden split-percentage input.
    ''' </summary>
    Private Function __BuildControl__control40() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl.TemplateControl = Me
        ctrl.Attributes("type") = "hidden"
        ctrl.Attributes("readonly") = "readonly"
        ctrl.ID = "hidRoomSplitPer"
        ctrl.Attributes("class") = "Dlbl rptlabel"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control40
        Return ctrl
    End Function

    ''' <summary>
    ''' Copies "splitper" into the hidden split-percentage input.
    ''' </summary>
    Public Sub __DataBinding__control40(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("splitper"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the visible, read-only total-tax cell, right-aligned.
    ''' </summary>
    Private Function __BuildControl__control41() As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputText
        ctrl = New System.Web.UI.HtmlControls.HtmlInputText
        ctrl.TemplateControl = Me
        ctrl.Attributes("type") = "text"
        ctrl.Attributes("style") = "text-align: right;"
        ctrl.Attributes("readonly") = "readonly"
        ctrl.ID = "txtRoomTottax"
        ctrl.Attributes("class") = "Dlbl rptlabel"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control41
        Return ctrl
    End Function

    ''' <summary>
    ''' Copies "tottax" into the visible cell. The hidden inputs that follow hold "Acttax",
    ''' "tottaxch" and "tottaxcr" from the same row.
    ''' </summary>
    Public Sub __DataBinding__control41(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("tottax"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds a hidden input for "Acttax", a column separate from the displayed "tottax".
    ''' </summary>
    Private Function __BuildControl__control42() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl.TemplateControl = Me
        ctrl.Attributes("type") = "hidden"
        ctrl.Attributes("readonly") = "readonly"
        ctrl.ID = "hidRoomActtottax"
        ctrl.Attributes("class") = "Dlbl rptlabel"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control42
        Return ctrl
    End Function

    ''' <summary>
    ''' Copies "Acttax". The input's ID says "Acttottax" while the column is "Acttax", so a search
    ''' on either name alone will not find both.
    ''' </summary>
    Public Sub __DataBinding__control42(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("Acttax"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds a hidden input for "tottaxch".
    ''' </summary>
    Private Function __BuildControl__control43() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl.TemplateControl = Me
        ctrl.Attributes("type") = "hidden"
        ctrl.Attributes("readonly") = "readonly"
        ctrl.ID = "hidRoomTotTaxCH"
        ctrl.Attributes("class") = "Dlbl rptlabel"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control43
        Return ctrl
    End Function

    ''' <summary>
    ''' Copies "tottaxch" into its hidden input.
    ''' </summary>
    Public Sub __DataBinding__control43(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("tottaxch"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds a hidden input for "tottaxcr". Its ID starts with lowercase "hidroom", unlike its
    ''' siblings, and getElementById in page script is case-sensitive.
    ''' </summary>
    Private Function __BuildControl__control44() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl.TemplateControl = Me
        ctrl.Attributes("type") = "hidden"
        ctrl.Attributes("readonly") = "readonly"
        ctrl.ID = "hidroomTotTaxCR"
        ctrl.Attributes("class") = "Dlbl rptlabel"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control44
        Return ctrl
    End Function

    ''' <summary>
    ''' Copies "tottaxcr" into its hidden input.
    ''' </summary>
    Public Sub __DataBinding__control44(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("tottaxcr"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds a hidden input for "cgst".
    ''' </summary>
    Private Function __BuildControl__control45() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl.TemplateControl = Me
        ctrl.Attributes("type") = "hidden"
        ctrl.Attributes("readonly") = "readonly"
        ctrl.ID = "hidRoomCgst"
        ctrl.Attributes("class") = "Dlbl rptlabel"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control45
        Return ctrl
    End Function

    ''' <summary>
    ''' Copies "cgst" into its hidden input.
    ''' </summary>
    Public Sub __DataBinding__control45(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("cgst"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds a hidden input for "cgstch".
    ''' </summary>
    Private Function __BuildControl__control46() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl.TemplateControl = Me
        ctrl.Attributes("type") = "hidden"
        ctrl.Attributes("readonly") = "readonly"
        ctrl.ID = "hidRoomCgstCH"
        ctrl.Attributes("class") = "Dlbl rptlabel"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control46
        Return ctrl
    End Function

    ''' <summary>
    ''' Copies "cgstch", the last column bound here for a room-rent refund row.
    ''' </summary>
    Public Sub __DataBinding__control46(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("cgstch"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub


End Class
End Namespace
