Option Explicit On


Namespace ASP
Partial Public Class ip_ipcreditnote_aspx
    Inherits Global.IP_IPCreditNote

    ''' <summary>
    ''' Builds part of the page's control tree: an UpdatePanel with five click triggers, a popup
    ''' panel of payment fields, a row of search inputs and selects, and the data-bound pieces of a
    ''' Repeater row template. Each builder creates one control, stores it in the page field of the
    ''' same name where one exists, sets its ID and attributes, and returns it. Container builders
    ''' call these builders in a fixed sequence and add each result to the parent through
    ''' IParserAccessor, so the order of calls is the render order. Panel contents come from
    ''' template delegates, so they are created only when the panel instantiates its template. Row
    ''' fragments are filled in DataBinding handlers that read columns from the current
    ''' RepeaterItem's DataItem.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control354() As System.Web.UI.AsyncPostBackTrigger
        Dim result As System.Web.UI.AsyncPostBackTrigger
        Dim trigger As System.Web.UI.AsyncPostBackTrigger = New System.Web.UI.AsyncPostBackTrigger()
        ' The ControlID is looked up at run time from the panel's naming container. If no control
        ' with this ID can be found there, the trigger fails when it initializes, so renaming the
        ' button means changing this string too.
        trigger.ControlID = "GenBtn"
        trigger.EventName = "click"
        ' The trigger has no other settings. A click on the named control becomes a partial
        ' postback that refreshes UpdatePanel1, even when the control sits outside the panel.
        result = trigger
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control355() As System.Web.UI.AsyncPostBackTrigger
        Dim result As System.Web.UI.AsyncPostBackTrigger
        Dim trigger As System.Web.UI.AsyncPostBackTrigger = New System.Web.UI.AsyncPostBackTrigger()
        ' This is the same pattern as the first trigger. Only the target control ID differs.
        trigger.ControlID = "saveserverbtn"
        trigger.EventName = "click"
        result = trigger
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control356() As System.Web.UI.AsyncPostBackTrigger
        Dim result As System.Web.UI.AsyncPostBackTrigger
        Dim trigger As System.Web.UI.AsyncPostBackTrigger = New System.Web.UI.AsyncPostBackTrigger()
        trigger.ControlID = "srchbtnservr"
        trigger.EventName = "click"
        result = trigger
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control357() As System.Web.UI.AsyncPostBackTrigger
        Dim result As System.Web.UI.AsyncPostBackTrigger
        Dim trigger As System.Web.UI.AsyncPostBackTrigger = New System.Web.UI.AsyncPostBackTrigger()
        trigger.ControlID = "srcbtcreditnote"
        trigger.EventName = "click"
        result = trigger
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control358() As System.Web.UI.AsyncPostBackTrigger
        Dim result As System.Web.UI.AsyncPostBackTrigger
        Dim trigger As System.Web.UI.AsyncPostBackTrigger = New System.Web.UI.AsyncPostBackTrigger()
        trigger.ControlID = "delebtcreditnote"
        trigger.EventName = "click"
        result = trigger
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control353(ByVal __ctrl As System.Web.UI.UpdatePanelTriggerCollection)
        ' Each of the five triggers is built and added straight away. Any control ID here that
        ' cannot be resolved breaks UpdatePanel1 as a whole, not only that one trigger.
        Dim genTrigger As System.Web.UI.AsyncPostBackTrigger = __BuildControl__control354()
        __ctrl.Add(genTrigger)
        Dim saveTrigger As System.Web.UI.AsyncPostBackTrigger = __BuildControl__control355()
        __ctrl.Add(saveTrigger)
        Dim searchTrigger As System.Web.UI.AsyncPostBackTrigger = __BuildControl__control356()
        __ctrl.Add(searchTrigger)
        Dim creditNoteSearchTrigger As System.Web.UI.AsyncPostBackTrigger = __BuildControl__control357()
        __ctrl.Add(creditNoteSearchTrigger)
        Dim deleteTrigger As System.Web.UI.AsyncPostBackTrigger = __BuildControl__control358()
        __ctrl.Add(deleteTrigger)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlUpdatePanel1() As System.Web.UI.UpdatePanel
        Dim result As System.Web.UI.UpdatePanel
        Dim panel As System.Web.UI.UpdatePanel = New System.Web.UI.UpdatePanel()
        ' The page field is assigned before the panel is configured. Page code that runs after
        ' this builder can then reach the panel through UpdatePanel1.
        UpdatePanel1 = panel
        ' The content is not built here. The delegate runs when the panel instantiates its
        ' ContentTemplate, so the controls inside do not exist until that happens.
        panel.ContentTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControl__control8))
        panel.ID = "UpdatePanel1"
        ' The triggers go into the panel's own Triggers collection. They are therefore resolved
        ' against this panel and not against some other container.
        __BuildControl__control353(panel.Triggers)
        result = panel
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControltxtpatpayPOP() As System.Web.UI.HtmlControls.HtmlInputText
        Dim result As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputText = New System.Web.UI.HtmlControls.HtmlInputText()
        ' Page code reads and writes this field. It must point at the control before the control
        ' is added to the tree.
        txtpatpayPOP = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtpatpayPOP"
        ' The box is read-only and right-aligned, so it only shows an amount that page or script
        ' code puts in it. The class value keeps its leading space exactly as written.
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align: right; width: 30%")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", " Dtxt")
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControltxtcashPOP() As System.Web.UI.HtmlControls.HtmlInputText
        Dim result As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputText = New System.Web.UI.HtmlControls.HtmlInputText()
        txtcashPOP = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        ' The three amount boxes (cash, cheque, credit) share a MaxLength of 17 and a NumbersOnly
        ' keypress filter. That filter runs only in the browser, so server code that parses these
        ' values still has to handle any text.
        ctrl.MaxLength = 17
        ctrl.ID = "txtcashPOP"
        ' The handler's return value decides whether the key press is accepted. Returning false
        ' cancels the character.
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return NumbersOnly(event);")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "Dtxt")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align: right")
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControltxtcheqPOP() As System.Web.UI.HtmlControls.HtmlInputText
        Dim result As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputText = New System.Web.UI.HtmlControls.HtmlInputText()
        txtcheqPOP = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        ' This box uses the same limits as the cash box. A change to one of the three amount
        ' inputs usually belongs in all three.
        ctrl.MaxLength = 17
        ctrl.ID = "txtcheqPOP"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return NumbersOnly(event);")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "Dtxt")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align: right")
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControltxtcreditPOP() As System.Web.UI.HtmlControls.HtmlInputText
        Dim result As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputText = New System.Web.UI.HtmlControls.HtmlInputText()
        txtcreditPOP = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        ' The credit amount follows the same 17-character, digits-only pattern as cash and cheque.
        ctrl.MaxLength = 17
        ctrl.ID = "txtcreditPOP"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return NumbersOnly(event);")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "Dtxt")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align: right")
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControltxtchqnoPOP() As System.Web.UI.HtmlControls.HtmlInputText
        Dim result As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputText = New System.Web.UI.HtmlControls.HtmlInputText()
        txtchqnoPOP = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        ' Inputs for the cheque or card details start disabled, and browsers do not post disabled
        ' inputs. Their values reach the server only after client script enables them.
        ctrl.MaxLength = 20
        ctrl.ID = "txtchqnoPOP"
        ctrl.Disabled = True
        ' The " Mandatory" class is only styling, given to every instrument field. Nothing in this
        ' builder checks that the field is filled in.
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", " Mandatory")
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlcardnoPOP() As System.Web.UI.HtmlControls.HtmlInputText
        Dim result As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputText = New System.Web.UI.HtmlControls.HtmlInputText()
        cardnoPOP = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        ' The card number allows up to 30 characters, while cheque and account numbers allow 20.
        ctrl.MaxLength = 30
        ctrl.ID = "cardnoPOP"
        ctrl.Disabled = True
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", " Mandatory")
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControltxtchqdatePOP() As System.Web.UI.HtmlControls.HtmlInputText
        Dim result As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputText = New System.Web.UI.HtmlControls.HtmlInputText()
        txtchqdatePOP = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        ' The date is read-only, so it can only be set through the calendar opened on focus. That
        ' calendar is called with this control's own ID, so the ID string here and in the script
        ' call must match.
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.ID = "txtchqdatePOP"
        ctrl.Disabled = True
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", " Mandatory")
        ' NewCal receives the input ID and the format pattern. The same ddmmyyyy pattern is used
        ' by the expiry-date field and the search bill date.
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onfocus", "javascript:NewCal('txtchqdatePOP','ddmmyyyy')")
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControltxtcardnmPOP() As System.Web.UI.HtmlControls.HtmlInputText
        Dim result As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputText = New System.Web.UI.HtmlControls.HtmlInputText()
        txtcardnmPOP = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        ctrl.MaxLength = 30
        ctrl.ID = "txtcardnmPOP"
        ctrl.Disabled = True
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", " Mandatory")
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControltxtaccnoPOP() As System.Web.UI.HtmlControls.HtmlInputText
        Dim result As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputText = New System.Web.UI.HtmlControls.HtmlInputText()
        txtaccnoPOP = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        ctrl.MaxLength = 20
        ctrl.ID = "txtaccnoPOP"
        ctrl.Disabled = True
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", " Mandatory")
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControltxtexpdatePOP() As System.Web.UI.HtmlControls.HtmlInputText
        Dim result As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputText = New System.Web.UI.HtmlControls.HtmlInputText()
        txtexpdatePOP = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtexpdatePOP"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        ' This field is disabled like the other instrument fields, so its focus handler does
        ' nothing until script enables the input.
        ctrl.Disabled = True
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", " Mandatory")
        ' The expiry-date calendar targets txtexpdatePOP. Copying this line to a new field without
        ' changing the ID would make the new field fill the wrong input.
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onfocus", "javascript:NewCal('txtexpdatePOP','ddmmyyyy')")
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControltxtbanknmPOP() As System.Web.UI.HtmlControls.HtmlInputText
        Dim result As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputText = New System.Web.UI.HtmlControls.HtmlInputText()
        txtbanknmPOP = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        ctrl.MaxLength = 30
        ctrl.ID = "txtbanknmPOP"
        ctrl.Disabled = True
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", " Mandatory")
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControltxtauthcodePOP() As System.Web.UI.HtmlControls.HtmlInputText
        Dim result As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputText = New System.Web.UI.HtmlControls.HtmlInputText()
        txtauthcodePOP = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        ctrl.MaxLength = 30
        ctrl.ID = "txtauthcodePOP"
        ctrl.Disabled = True
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", " Mandatory")
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlddlSwipePOP() As System.Web.UI.WebControls.DropDownList
        Dim result As System.Web.UI.WebControls.DropDownList
        Dim ctrl As System.Web.UI.WebControls.DropDownList = New System.Web.UI.WebControls.DropDownList()
        ddlSwipePOP = ctrl
        ctrl.TemplateControl = Me
        ' The theme's stylesheet skin is applied before other properties are set, so the Enabled
        ' and Width values below win over the skin.
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ddlSwipePOP"
        ' The list starts disabled and has no items here. Like the disabled text inputs, its
        ' selection is not posted until it is enabled on the client.
        ctrl.Enabled = False
        ctrl.Width = New System.Web.UI.WebControls.Unit(98.0R, System.Web.UI.WebControls.UnitType.Percentage)
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control359(ByVal __ctrl As System.Web.UI.Control)
        ' The variables below hold each built control only long enough to add it to the container.
        Dim ctlPatPay, ctlExpDate, ctlBankName, ctlAuthCode As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctlSwipe As System.Web.UI.WebControls.DropDownList
        Dim ctlCash, ctlCheque, ctlCredit, ctlChqNo, ctlCardNo, ctlChqDate, ctlCardName, ctlAccNo As System.Web.UI.HtmlControls.HtmlInputText
        ' The container template is fed through IParserAccessor, the same way parsed markup is
        ' added. Every AddParsedSubObject call appends one child, in order.
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        ' Plain text and markup between the inputs are added as literal controls. These literals
        ' open and close the table cells that the inputs sit in.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                Patient Payable :" & vbCrLf & "                "))
        ctlPatPay = __BuildControltxtpatpayPOP()
        parser.AddParsedSubObject(ctlPatPay)
        ' A block of static markup is taken from the page's string resource instead of being
        ' written inline. Its content is not visible here, but it sits between the payable box and
        ' the cash box in render order.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(297751, 843, True))
        ctlCash = __BuildControltxtcashPOP()
        parser.AddParsedSubObject(ctlCash)
        ' This literal closes the cash cell, emits an empty cell and opens the cell for the cheque
        ' amount. Moving an input without its neighbouring literals would break the table
        ' structure.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                "))
        ctlCheque = __BuildControltxtcheqPOP()
        parser.AddParsedSubObject(ctlCheque)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                "))
        ctlCredit = __BuildControltxtcreditPOP()
        parser.AddParsedSubObject(ctlCredit)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(298594, 349, True))
        ctlChqNo = __BuildControltxtchqnoPOP()
        parser.AddParsedSubObject(ctlChqNo)
        ' This fragment closes the cheque-number cell and adds the "Card No." label cell. The next
        ' input therefore lands under that label.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                Card No." & vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                "))
        ctlCardNo = __BuildControlcardnoPOP()
        parser.AddParsedSubObject(ctlCardNo)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(298943, 340, True))
        ctlChqDate = __BuildControltxtchqdatePOP()
        parser.AddParsedSubObject(ctlChqDate)
        ' The "Name" label cell comes before the card-name input, keeping label and field paired
        ' in the same row order.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                Name" & vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                "))
        ctlCardName = __BuildControltxtcardnmPOP()
        parser.AddParsedSubObject(ctlCardName)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(299283, 347, True))
        ctlAccNo = __BuildControltxtaccnoPOP()
        parser.AddParsedSubObject(ctlAccNo)
        ' This literal writes the "Expiry Date" label cell just before the expiry input.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                Expiry Date" & vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                "))
        ctlExpDate = __BuildControltxtexpdatePOP()
        parser.AddParsedSubObject(ctlExpDate)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(299630, 340, True))
        ctlBankName = __BuildControltxtbanknmPOP()
        parser.AddParsedSubObject(ctlBankName)
        ' The "Auth. Code" label cell precedes the authorization-code input.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                Auth. Code" & vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                "))
        ctlAuthCode = __BuildControltxtauthcodePOP()
        parser.AddParsedSubObject(ctlAuthCode)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(299970, 493, True))
        ctlSwipe = __BuildControlddlSwipePOP()
        parser.AddParsedSubObject(ctlSwipe)
        ' The last resource block follows the swipe list and closes the popup markup after the
        ' final control.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(300463, 484, True))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlpopupdate() As System.Web.UI.UpdatePanel
        Dim result As System.Web.UI.UpdatePanel
        Dim panel As System.Web.UI.UpdatePanel = New System.Web.UI.UpdatePanel()
        ' The field is set first so page code can refer to the popup panel. Its content is again
        ' built later through the template delegate.
        popupdate = panel
        panel.ContentTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControl__control359))
        panel.ID = "popupdate"
        ' No triggers are added and UpdateMode keeps its default of Always. The popup panel is
        ' therefore refreshed on every asynchronous postback of the page.
        result = panel
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlSrchbilldate() As System.Web.UI.HtmlControls.HtmlInputText
        Dim result As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputText = New System.Web.UI.HtmlControls.HtmlInputText()
        Srchbilldate = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        ' The class is set explicitly to empty, so the rendered input carries an empty class
        ' attribute and not none.
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 90%;")
        ctrl.ID = "Srchbilldate"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        ' Unlike the popup dates, this calendar opens on click, not on focus. Because the input is
        ' read-only, the calendar is the only way to enter a date.
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onclick", "javascript: NewCal('Srchbilldate', 'ddmmyyyy')")
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlSrchbillno() As System.Web.UI.HtmlControls.HtmlInputText
        Dim result As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputText = New System.Web.UI.HtmlControls.HtmlInputText()
        Srchbillno = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 90%;")
        ' The bill number is capped at 6 characters in the browser. The patient number below
        ' allows 10, and the name has no cap.
        ctrl.MaxLength = 6
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "")
        ctrl.ID = "Srchbillno"
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlSrchptno() As System.Web.UI.HtmlControls.HtmlInputText
        Dim result As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputText = New System.Web.UI.HtmlControls.HtmlInputText()
        Srchptno = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 90%;")
        ctrl.MaxLength = 10
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "")
        ctrl.ID = "Srchptno"
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlSrchptname() As System.Web.UI.HtmlControls.HtmlInputText
        Dim result As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputText = New System.Web.UI.HtmlControls.HtmlInputText()
        Srchptname = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 90%;")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "")
        ctrl.ID = "Srchptname"
        result = ctrl
        ' The name box sets no MaxLength, so the browser does not limit the length of the posted
        ' text.
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlcmbinsr() As System.Web.UI.HtmlControls.HtmlSelect
        Dim result As System.Web.UI.HtmlControls.HtmlSelect
        Dim ctrl As System.Web.UI.HtmlControls.HtmlSelect = New System.Web.UI.HtmlControls.HtmlSelect()
        cmbinsr = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "cmbinsr"
        ' The select is created with no options. Whatever fills it has to run before render for
        ' the user to have choices.
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 99.5%")
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlcmbcust() As System.Web.UI.HtmlControls.HtmlSelect
        Dim result As System.Web.UI.HtmlControls.HtmlSelect
        Dim ctrl As System.Web.UI.HtmlControls.HtmlSelect = New System.Web.UI.HtmlControls.HtmlSelect()
        cmbcust = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "cmbcust"
        ' This select also starts with no items. Only its width differs from the one above.
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 94%")
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control361(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        ' The whole template body is one resource-based literal, so this part of the page contains
        ' no server controls to find or bind.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(300947, 1479, True))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control363() As System.Web.UI.DataBoundLiteralControl
        Dim result As System.Web.UI.DataBoundLiteralControl
        ' The literal holds three static strings and two bound slots. It renders static0, bound0,
        ' static1, bound1, static2, in that order.
        Dim literal As System.Web.UI.DataBoundLiteralControl = New System.Web.UI.DataBoundLiteralControl(3, 2)
        literal.TemplateControl = Me
        ' Static string 0 leaves the tr tag open, so bound slot 0 is written inside the tag as an
        ' attribute.
        literal.SetStaticString(0, vbCrLf & "                            <body>" & vbCrLf & "                                <tr class=""Selectedrow"" ")
        literal.SetStaticString(1, ">" & vbCrLf & "                                    <td style=""width: 8%;"">" & vbCrLf & "                                        <label id=""srchcrnoteno"">" & vbCrLf & "                                            ")
        literal.SetStaticString(2, "</label>" & vbCrLf & "                                        ")
        ' The values are filled when the Repeater data-binds the row. Until then the bound slots
        ' stay empty.
        AddHandler literal.DataBinding, AddressOf __DataBind__control363
        result = literal
        Return result
    End Function

    ''' <summary>
    ''' The handler takes the row's data from the RepeaterItem that contains the literal. Casting
    ''' BindingContainer to RepeaterItem means this literal only works inside a Repeater item.
    ''' </summary>
    Public Sub __DataBind__control363(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' If ric_cancel is "C", an inline red, bold style is written into the tr tag; otherwise
        ' the slot is empty. For example, a row with ric_cancel "C" renders as <tr
        ' class="Selectedrow" style='color:Red;font-weight:bold;'>. Both IIf branches are constant
        ' strings, so evaluating both of them has no side effect.
        target.SetDataBoundString(0, System.Convert.ToString(IIf(container.DataItem("ric_cancel").ToString() = "C", "style='color:Red;font-weight:bold;'", ""), System.Globalization.CultureInfo.CurrentCulture))
        ' RI_NO becomes the text of the srchcrnoteno label. Its value is converted with the
        ' current culture.
        target.SetDataBoundString(1, System.Convert.ToString(container.DataItem("RI_NO"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control364() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim result As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim hidden As System.Web.UI.HtmlControls.HtmlInputHidden = New System.Web.UI.HtmlControls.HtmlInputHidden()
        hidden.TemplateControl = Me
        ' The hidden input sits inside a RepeaterItem, which is a naming container. Its rendered
        ' ID is therefore prefixed per row, even though every row uses the same srchricslnohidden
        ' ID.
        CType(hidden, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "srchricslnohidden"
        ' The value is only set when the row binds. A hidden field in an unbound row posts an
        ' empty value.
        AddHandler hidden.DataBinding, AddressOf __DataBinding__control364
        result = hidden
        Return result
    End Function

    Public Sub __DataBinding__control364(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' Each row carries its RIC_SLNO in this hidden field, so the row's key can be read without
        ' showing it.
        target.Value = System.Convert.ToString(container.DataItem("RIC_SLNO"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control365() As System.Web.UI.DataBoundLiteralControl
        Dim result As System.Web.UI.DataBoundLiteralControl
        ' This literal has two static strings and one bound slot. It renders static0, then the
        ' date, then static1.
        Dim literal As System.Web.UI.DataBoundLiteralControl = New System.Web.UI.DataBoundLiteralControl(2, 1)
        literal.TemplateControl = Me
        ' Static string 0 closes the previous cell, which still holds the hidden key field, and
        ' opens the srchdisdate label that receives the date.
        literal.SetStaticString(0, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 8%;"">" & vbCrLf & "                                        <label id=""srchdisdate"">" & vbCrLf & "                                            ")
        literal.SetStaticString(1, "</label>" & vbCrLf & "                                        ")
        AddHandler literal.DataBinding, AddressOf __DataBind__control365
        result = literal
        Return result
    End Function

    Public Sub __DataBind__control365(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' DataBinder.Eval returns an empty string when RID_DATE is null or DBNull, so an undated
        ' row shows an empty label. Otherwise the date is formatted as dd/MM/yyyy, and the "/" in
        ' that pattern is replaced by the current culture's date separator.
        target.SetDataBoundString(0, System.Convert.ToString(System.Web.UI.DataBinder.Eval(container.DataItem, "RID_DATE", "{0:dd/MM/yyyy}"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control366() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim result As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim hidden As System.Web.UI.HtmlControls.HtmlInputHidden = New System.Web.UI.HtmlControls.HtmlInputHidden()
        hidden.TemplateControl = Me
        CType(hidden, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "srchdisdatehidden"
        ' Like the key field, this hidden input is filled only during the row's DataBinding.
        AddHandler hidden.DataBinding, AddressOf __DataBinding__control366
        result = hidden
        Return result
    End Function

    Public Sub __DataBinding__control366(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' The hidden field reads DMD_DATE, not the RID_DATE shown in the label, so the visible and
        ' hidden dates can hold different values. It uses the same culture-dependent dd/MM/yyyy
        ' format.
        target.Value = System.Convert.ToString(System.Web.UI.DataBinder.Eval(container.DataItem, "DMD_DATE", "{0:dd/MM/yyyy}"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control367() As System.Web.UI.DataBoundLiteralControl
        Dim result As System.Web.UI.DataBoundLiteralControl
        ' This fragment uses one bound slot between two static strings, the same layout as the
        ' date label.
        Dim literal As System.Web.UI.DataBoundLiteralControl = New System.Web.UI.DataBoundLiteralControl(2, 1)
        literal.TemplateControl = Me
        ' It closes the hidden-date cell and opens the srchdisno label. The bound value rendered
        ' next becomes that label's text.
        literal.SetStaticString(0, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 8%;"">" & vbCrLf & "                                        <label id=""srchdisno"">" & vbCrLf & "                                            ")
        literal.SetStaticString(1, "</label>" & vbCrLf & "                                        ")
        ' The value for the srchdisno label is supplied by __DataBind__control367 when the row
        ' binds.
        AddHandler literal.DataBinding, AddressOf __DataBind__control367
        result = literal
        Return result
    End Function

End Class
End Namespace
