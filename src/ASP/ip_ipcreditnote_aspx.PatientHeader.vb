Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
Partial Public Class ip_ipcreditnote_aspx
    Inherits Global.IP_IPCreditNote

    ''' <summary>
    ''' Builds the server controls of a patient header block on the credit-note page, with one
    ''' private builder per control. Each builder creates the control, stores it in the page's
    ''' same-named field, points TemplateControl at this page, sets its ID and HTML attributes, and
    ''' returns it without adding it to any parent. The controls are a hidden cancelled label,
    ''' hidden inputs, two invisible buttons wired to server click handlers, read-only display
    ''' boxes, a two-option pay-type select, an editable remarks box and three amount boxes that
    ''' start at zero. The select builder calls the two list-item builders, so their call order
    ''' fixes the option order.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblcancel() As HtmlGenericControl
        ' The result local only mirrors ctrl; both name the same label instance, so returning
        ' result returns exactly the object stored in lblcancel.
        Dim result As HtmlGenericControl
        ' An HtmlGenericControl with tag name label renders as a label element; it has no value
        ' that posts back, so what it shows comes only from its children and attributes.
        Dim ctrl As New HtmlGenericControl("label")
        ' The page field is assigned before any setup, so the field and the returned object are
        ' one instance and every later setting is visible through lblcancel.
        lblcancel = ctrl
        ' Setting TemplateControl to this page makes the page the context the control resolves
        ' against, such as for relative URLs.
        ctrl.TemplateControl = Me
        ' The ID becomes the rendered element's id, which is what script or server code must use
        ' to find this label and show it.
        ctrl.ID = "lblcancel"
        ' display: none keeps the label in the markup but invisible, so it appears only if
        ' something later changes its style; the red, bold 14px text applies once it is shown.
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("style", "font-size: 14px; display: none; font-weight: bold; color: Red")
        Dim parser As IParserAccessor = ctrl
        ' The text is added as a literal child: a line break and indentation followed by
        ' Cancelled. Browsers collapse that whitespace, so the visible text is just the word.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            Cancelled"))
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds the hiddmcslno hidden input. The hidden-field builders that follow use the same
    ''' steps, differing only in the field they fill and the ID they set.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhiddmcslno() As HtmlInputHidden
        Dim result As HtmlInputHidden
        ' HtmlInputHidden renders an input of type hidden whose Value travels with the form post,
        ' so a value written by server code or script is available on the next request.
        Dim ctrl As New HtmlInputHidden()
        hiddmcslno = ctrl
        ctrl.TemplateControl = Me
        ' The type attribute is written into the attribute collection explicitly; an
        ' HtmlInputHidden already renders as type hidden, so this only restates it.
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ' On postback the posted value is matched to this control by the name derived from its ID,
        ' so renaming the ID changes which form field it reads.
        ctrl.ID = "hiddmcslno"
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Same hidden-input steps for hidtype; as above, the type attribute is set before the ID, and
    ''' the order does not matter because both are set before the control is returned.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidtype() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hidtype = ctrl
        ctrl.TemplateControl = Me
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidtype"
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidcuscode() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ' Storing the new control in hidcuscode first means that, by the time this returns, the
        ' field refers to the fully configured control.
        hidcuscode = ctrl
        ctrl.TemplateControl = Me
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidcuscode"
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhiddocode() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hiddocode = ctrl
        ctrl.TemplateControl = Me
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hiddocode"
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidsaltncode() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hidsaltncode = ctrl
        ctrl.TemplateControl = Me
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidsaltncode"
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidsex() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hidsex = ctrl
        ctrl.TemplateControl = Me
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidsex"
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidipno() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ' No Value is set by this builder or by any hidden-input builder here, so each hidden
        ' field renders empty until other code writes to it.
        hidipno = ctrl
        ctrl.TemplateControl = Me
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidipno"
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidage() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hidage = ctrl
        ctrl.TemplateControl = Me
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidage"
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidricslno() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hidricslno = ctrl
        ctrl.TemplateControl = Me
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidricslno"
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidinsslno() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hidinsslno = ctrl
        ctrl.TemplateControl = Me
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidinsslno"
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidTopInsslno() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ' hidTopInsslno and hidinsslno are separate fields with separate IDs, so each keeps its
        ' own posted value.
        hidTopInsslno = ctrl
        ctrl.TemplateControl = Me
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidTopInsslno"
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidTopcucode() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hidTopcucode = ctrl
        ctrl.TemplateControl = Me
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidTopcucode"
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidricscheme() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hidricscheme = ctrl
        ctrl.TemplateControl = Me
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidricscheme"
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidsrslno() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hidsrslno = ctrl
        ctrl.TemplateControl = Me
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidsrslno"
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhfcopabased() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hfcopabased = ctrl
        ctrl.TemplateControl = Me
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hfcopabased"
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidselricslno() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ' hidselricslno is distinct from hidricslno built earlier; each has its own ID and
        ' therefore its own form field.
        hidselricslno = ctrl
        ctrl.TemplateControl = Me
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidselricslno"
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidCancelFlag() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ' Like the other hidden inputs, hidCancelFlag posts back an empty value unless something
        ' fills it before the form is submitted.
        hidCancelFlag = ctrl
        ctrl.TemplateControl = Me
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidCancelFlag"
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhfreason() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hfreason = ctrl
        ctrl.TemplateControl = Me
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hfreason"
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds the invisible btntransblockitem button and connects it to its server-side click
    ''' handler.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtntransblockitem() As HtmlInputButton
        Dim result As HtmlInputButton
        ' An input of type button does not submit the form by itself; the postback comes from the
        ' ServerClick wiring attached below.
        Dim ctrl As New HtmlInputButton()
        btntransblockitem = ctrl
        ctrl.TemplateControl = Me
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "button")
        ' display: none hides the button, so a user cannot click it; the click has to be raised by
        ' script that targets its ID.
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("style", "display: none;")
        ctrl.ID = "btntransblockitem"
        ' Attaching btntransblockitem_ServerClick while the control is built puts the handler in
        ' place before the page raises postback events; without it, a postback naming this button
        ' would run no server code.
        AddHandler ctrl.ServerClick, AddressOf Me.btntransblockitem_ServerClick
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds the invisible btnresetcontrols button, following the same steps as btntransblockitem
    ''' but wired to btnresetcontrols_ServerClick.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnresetcontrols() As HtmlInputButton
        Dim result As HtmlInputButton
        Dim ctrl As New HtmlInputButton()
        btnresetcontrols = ctrl
        ctrl.TemplateControl = Me
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "button")
        ' Hidden like btntransblockitem, so only script that triggers it by ID can cause its
        ' postback.
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("style", "display: none;")
        ctrl.ID = "btnresetcontrols"
        AddHandler ctrl.ServerClick, AddressOf Me.btnresetcontrols_ServerClick
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidtransblockflag() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ' A hidden field kept alongside the two buttons; like the others, it starts without a
        ' value.
        hidtransblockflag = ctrl
        ctrl.TemplateControl = Me
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidtransblockflag"
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds the patient-number display box. The display boxes that follow are set up the same way
    ''' and differ only in ID, placeholder and width.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtptno() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtptno = ctrl
        ctrl.TemplateControl = Me
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtptno"
        ' A width of 90% is relative to the containing element, so the box resizes with its
        ' container.
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%;")
        ' The placeholder text shows only while the value is empty.
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Patient ID")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("class", "")
        ' Setting autocomplete to off stops the browser from offering earlier entries for this
        ' box.
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        ' readonly is used rather than disabled: the user cannot edit the box, yet the browser
        ' still includes its value in the form post, so values filled in by code come back on
        ' postback.
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        ' Returning false from onkeypress cancels the key event, which adds a second guard against
        ' typing on top of readonly.
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtptsaltn() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        ' Same read-only display setup as txtptno, holding the salutation text.
        txtptsaltn = ctrl
        ctrl.TemplateControl = Me
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtptsaltn"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%;")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Salutation")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("class", "")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtptname() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        ' Here the style is set after autocomplete and is 93% wide rather than 90%; the order of
        ' attributes does not change how the element renders.
        txtptname = ctrl
        ctrl.TemplateControl = Me
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtptname"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Patient Name")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("class", "")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("style", "width: 93%")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtage() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        ' Age is shown as plain text; nothing in this builder checks that it is numeric.
        txtage = ctrl
        ctrl.TemplateControl = Me
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtage"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%;")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Age")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("class", "")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtsex() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtsex = ctrl
        ctrl.TemplateControl = Me
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtsex"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%;")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Sex")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("class", "")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtadmdate() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        ' The admission date is held as plain text, and no format is set here, so whatever fills
        ' the box decides the format.
        txtadmdate = ctrl
        ctrl.TemplateControl = Me
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtadmdate"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%;")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Admitted date")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("class", "")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtdischrgdate() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        ' Same setup as txtadmdate; the builder does not compare the two dates.
        txtdischrgdate = ctrl
        ctrl.TemplateControl = Me
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtdischrgdate"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%;")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Discharged date")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("class", "")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtdoctor() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtdoctor = ctrl
        ctrl.TemplateControl = Me
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ' The style is set before the ID, and the width is 97.5% instead of 90%; both are plain
        ' attributes, so the order has no effect.
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("style", "width: 97.5%")
        ctrl.ID = "txtdoctor"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Doctor Name")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("class", "")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtrefno() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        ' Same read-only display setup, with the placeholder Refund#.
        txtrefno = ctrl
        ctrl.TemplateControl = Me
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtrefno"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%;")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Refund#")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("class", "")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtrefdate() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        ' A companion date box for txtrefno, shown read-only like the others.
        txtrefdate = ctrl
        ctrl.TemplateControl = Me
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtrefdate"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%;")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Date")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("class", "")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds the Cash option. Its Value C is what the form posts when the option is selected,
    ''' while the Text is only what the user sees.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPayTypeCash() As ListItem
        Dim result As ListItem
        Dim item As New ListItem()
        item.Value = "C"
        item.Text = "Cash"
        result = item
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPayTypeCredit() As ListItem
        Dim result As ListItem
        Dim item As New ListItem()
        ' R, not C, is Credit's posted value, so code that reads cmbpaytype must compare against C
        ' and R rather than against the display text.
        item.Value = "R"
        item.Text = "Credit"
        result = item
        Return result
    End Function

    ''' <summary>
    ''' Builds the pay-type select and fills it with the two options in a fixed order.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlcmbpaytype() As HtmlSelect
        Dim result As HtmlSelect
        Dim ctrl As New HtmlSelect()
        ' As with the other builders, the field is set first so cmbpaytype and the returned select
        ' are the same instance.
        cmbpaytype = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "cmbpaytype"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("style", "width: 95%")
        ' The Cash item is built first and added first, making it the first option; since no item
        ' is marked Selected, browsers show the first option as selected, so an untouched form
        ' posts C.
        Dim cashItem As ListItem = __BuildControlPayTypeCash()
        Dim creditItem As ListItem
        ' Items are added through IParserAccessor, the same path that markup parsing uses; for
        ' HtmlSelect, each ListItem goes into Items in call order.
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(cashItem)
        ' Swapping these two steps with the Cash ones would make Credit the first option and
        ' change the default posted value from C to R.
        creditItem = __BuildControlPayTypeCredit()
        parser.AddParsedSubObject(creditItem)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds the remarks box, the only text box in this block that is left editable.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtremarks() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtremarks = ctrl
        ctrl.TemplateControl = Me
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("style", "width: 97.5%")
        ctrl.ID = "txtremarks"
        ' MaxLength 100 renders a maxlength attribute, so the browser stops input at 100
        ' characters; nothing in this builder checks the length of the posted value.
        ctrl.MaxLength = 100
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Remarks")
        ' Mandatory is only a CSS class on the element; this builder attaches no validator.
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory")
        ' Unlike the display boxes, no readonly attribute or onkeypress block is set, so the user
        ' can type here.
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds the first of three amount boxes. All three are right-aligned, read-only and start at
    ''' zero.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtgramnt() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtgramnt = ctrl
        ctrl.TemplateControl = Me
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtgramnt"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Gross Amount")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("style", "text-align: right; width: 90%;")
        ' The class value has a leading space; class lists are whitespace-separated, so the
        ' element carries the single class Dtxt.
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("class", " Dtxt")
        ' The Value starts as the string 0, so the box shows 0 rather than the placeholder; on a
        ' postback the posted value replaces it.
        ctrl.Value = "0"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtdiscnt() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtdiscnt = ctrl
        ctrl.TemplateControl = Me
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ' Same setup as txtgramnt, with the same starting value of 0.
        ctrl.ID = "txtdiscnt"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Discount")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("style", "text-align: right; width: 90%;")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("class", " Dtxt")
        ctrl.Value = "0"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' A third amount box with the same zero start. This builder does no arithmetic, so a net
    ''' figure such as 450 for a gross of 500 and a discount of 50 appears only if other code writes
    ''' it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtnetamnt() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtnetamnt = ctrl
        ctrl.TemplateControl = Me
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtnetamnt"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Net Amount")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("style", "text-align: right; width: 90%;")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("class", " Dtxt")
        ' With all three boxes starting at 0, a form posted before anything fills them sends 0 for
        ' each, not an empty string.
        ctrl.Value = "0"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        result = ctrl
        Return result
    End Function

End Class
End Namespace
