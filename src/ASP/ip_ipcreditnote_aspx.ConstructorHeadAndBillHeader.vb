Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Partial Public Class ip_ipcreditnote_aspx
    Inherits Global.IP_IPCreditNote

    ''' <summary>
    ''' Builds the head, the script manager and the upper form controls of the IP credit note page,
    ''' and connects the hidden postback buttons to their click handlers. Each builder creates one
    ''' control, stores it in the page field of the same name, sets its attributes and returns it.
    ''' __BuildControlHead1 adds the title, the meta tag and four stylesheet links as ordered
    ''' children of the head. __RenderHead1 then writes that head by interleaving those children
    ''' with slices of the page's string resource and with the ClientIDs of the hidden buttons, so
    ''' head script can click those buttons by id. The three shared fields are filled by the first
    ''' construction, and every later instance reuses them.
    ''' </summary>
    Private Shared __initialized As Boolean
    ''' <summary>
    ''' Filled once by ReadStringResource in the constructor; the WriteUTF8ResourceString calls in
    ''' __RenderHead1 copy slices of this resource by offset and length.
    ''' </summary>
    Private Shared __stringResource As Object
    ''' <summary>
    ''' Holds the wrapped list of the markup and code-behind paths built in the constructor, filled
    ''' once and shared by every instance.
    ''' </summary>
    Private Shared __fileDependencies As Object

    ''' <summary>
    ''' Sets the virtual path on each instance, but reads the resource and builds the dependency
    ''' list only while the shared __initialized flag is still False.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        ' Assigned before the one-time block, so every page object carries its own path even when
        ' the shared setup is skipped.
        Me.AppRelativeVirtualPath = "~/IP/IPCreditNote.aspx"
        If Not __initialized Then
            ' Reads the text that __RenderHead1 later writes out in slices, each given by a start
            ' offset and a length.
            __stringResource = Me.ReadStringResource()
            ' New String(1) allocates two slots, indexes 0 and 1, one for each dependency path.
            Dim dependencies As String() = New String(1) {}
            dependencies(0) = "~/IP/IPCreditNote.aspx"
            dependencies(1) = "~/IP/IPCreditNote.aspx.vb"
            __fileDependencies = GetWrappedFileDependencies(dependencies)
            ' Set only after both shared fields are filled, so a later instance skips straight
            ' past this block.
            __initialized = True
        End If
        ' ScriptTimeout is measured in seconds, so 30000000 is about 347 days. This line sits
        ' outside the one-time block, so it runs on every construction.
        Server.ScriptTimeout = 30000000
    End Sub

    ''' <summary>
    ''' Returning False turns off the automatic wiring of page event methods by their names, so page
    ''' events run only through handlers that are attached explicitly.
    ''' </summary>
    Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Builds the title with one literal child, added through IParserAccessor in the same way a
    ''' parsed child would be.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control2() As HtmlTitle
        Dim pageTitle As New HtmlTitle()
        Dim parser As IParserAccessor = pageTitle
        parser.AddParsedSubObject(New LiteralControl("IP Credit Note"))
        Return pageTitle
    End Function

    ''' <summary>
    ''' Fixes the initial and maximum scale at 1.0 and sets user-scalable=0, so mobile browsers do
    ''' not zoom the page.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As HtmlMeta
        Dim meta As New HtmlMeta()
        meta.Content = "width=device-width, initial-scale=1.0, maximum-scale=1.0, user-scalable=0"
        meta.Name = "viewport"
        Return meta
    End Function

    ''' <summary>
    ''' The link hrefs start with .., so they are resolved relative to the page URL under ~/IP/
    ''' rather than from the application root.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As HtmlLink
        Dim link As New HtmlLink()
        link.Href = "../css/EMRStyle.css"
        DirectCast(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        DirectCast(link, IAttributeAccessor).SetAttribute("type", "text/css")
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As HtmlLink
        Dim link As New HtmlLink()
        link.Href = "../css/EMRPatientRecord.css"
        DirectCast(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        DirectCast(link, IAttributeAccessor).SetAttribute("type", "text/css")
        Return link
    End Function

    ''' <summary>
    ''' Unlike the other three links, this one sets only rel and no type attribute.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As HtmlLink
        Dim link As New HtmlLink()
        link.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
        DirectCast(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As HtmlLink
        Dim link As New HtmlLink()
        link.Href = "../CSS/jquery-DT-pagination.css"
        DirectCast(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        DirectCast(link, IAttributeAccessor).SetAttribute("type", "text/css")
        Return link
    End Function

    ''' <summary>
    ''' Adds six children in a fixed order: title (0), meta (1), then the four links (2 to 5).
    ''' __RenderHead1 renders them by these indexes, so any child added, removed or reordered here
    ''' must be matched there.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlHead1() As HtmlHead
        Dim head As New HtmlHead("head")
        ' Stores the head in the page's Head1 field, so code-behind can reach it through that
        ' field.
        Head1 = head
        head.ID = "Head1"
        Dim pageTitle As HtmlTitle = __BuildControl__control2()
        Dim meta As HtmlMeta
        Dim styleLink, recordLink, jqueryUiLink, paginationLink As HtmlLink
        Dim parser As IParserAccessor = head
        parser.AddParsedSubObject(pageTitle)
        meta = __BuildControl__control3()
        parser.AddParsedSubObject(meta)
        styleLink = __BuildControl__control4()
        parser.AddParsedSubObject(styleLink)
        recordLink = __BuildControl__control5()
        parser.AddParsedSubObject(recordLink)
        jqueryUiLink = __BuildControl__control6()
        parser.AddParsedSubObject(jqueryUiLink)
        paginationLink = __BuildControl__control7()
        parser.AddParsedSubObject(paginationLink)
        ' Once a render delegate is set, the head's children are drawn only where __RenderHead1
        ' calls them, not by the default loop over children.
        head.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderHead1))
        Return head
    End Function

    ''' <summary>
    ''' Writes the head in strict order: title, meta and the first two links come first, then
    ''' resource slices alternate with the last two links and with the hidden buttons' ClientIDs.
    ''' Each slice starts where the previous one ended, for example 0 + 349 = 349, 349 + 277 = 626
    ''' and 626 + 3179 = 3805. Changing any length therefore shifts every later offset.
    ''' </summary>
    Private Sub __RenderHead1(writer As HtmlTextWriter, parameterContainer As Control)
        parameterContainer.Controls(0).RenderControl(writer)
        parameterContainer.Controls(1).RenderControl(writer)
        parameterContainer.Controls(2).RenderControl(writer)
        parameterContainer.Controls(3).RenderControl(writer)
        Me.WriteUTF8ResourceString(writer, 0, 349, True)
        parameterContainer.Controls(4).RenderControl(writer)
        Me.WriteUTF8ResourceString(writer, 349, 277, True)
        parameterContainer.Controls(5).RenderControl(writer)
        Me.WriteUTF8ResourceString(writer, 626, 3179, True)
        ' ClientIDs are written at render time instead of being fixed in the text, so the script
        ' uses the id each button actually renders with, including any naming-container prefix.
        writer.Write(srchbtnservr.ClientID)
        Me.WriteUTF8ResourceString(writer, 3805, 48624, True)
        writer.Write(txtsearchserver.ClientID)
        ' Continues the chain of offsets: 3805 + 48624 = 52429, and 52429 + 155561 = 207990.
        Me.WriteUTF8ResourceString(writer, 52429, 155561, True)
        writer.Write(saveserverbtn.ClientID)
        Me.WriteUTF8ResourceString(writer, 207990, 375, True)
        ' srchbtnservr is referenced a second time here, and saveserverbtn's id is written again
        ' further down, so a hidden button can be the target of more than one script block.
        writer.Write(srchbtnservr.ClientID)
        ' This literal closes the handler that clicks srchbtnservr and opens a body-level click
        ' handler for #btnsearchcreditnote. The open $('# is completed by the ClientID written
        ' next.
        writer.Write("').trigger(""click"");" & vbCrLf &
                     "                e.preventDefault();" & vbCrLf &
                     "            });" & vbCrLf &
                     vbCrLf &
                     "            $('body').on('click', '#btnsearchcreditnote', '', function (e) {" & vbCrLf &
                     "                $('#")
        ' Links the #btnsearchcreditnote handler to srcbtcreditnote, so a click on that element is
        ' passed to the hidden server button.
        writer.Write(srcbtcreditnote.ClientID)
        ' Uses the same pattern for #btndeletedummy. Its handler clicks delebtcreditnote, and the
        ' script that follows that id starts at offset 208365 (207990 + 375).
        writer.Write("').trigger(""click"");" & vbCrLf &
                     "                e.preventDefault();" & vbCrLf &
                     "            });" & vbCrLf &
                     vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf &
                     "            $('body').on('click', '#btndeletedummy', '', function (e) {" & vbCrLf &
                     "                $('#")
        writer.Write(delebtcreditnote.ClientID)
        Me.WriteUTF8ResourceString(writer, 208365, 3305, True)
        writer.Write(saveserverbtn.ClientID)
        ' The remaining slices run on from 211670: 211670 + 9202 = 220872, 220872 + 818 = 221690,
        ' and the last ends at 221690 + 26184 = 247874.
        Me.WriteUTF8ResourceString(writer, 211670, 9202, True)
        writer.Write(GenBtn.ClientID)
        Me.WriteUTF8ResourceString(writer, 220872, 818, True)
        writer.Write(txtbillnoserver.ClientID)
        Me.WriteUTF8ResourceString(writer, 221690, 26184, True)
    End Sub

    ''' <summary>
    ''' EnablePageMethods makes the ScriptManager emit a PageMethods proxy, so client script can
    ''' call the page's shared web methods without a full postback.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlScriptManager1() As ScriptManager
        Dim manager As New ScriptManager()
        ScriptManager1 = manager
        manager.ID = "ScriptManager1"
        manager.EnablePageMethods = True
        Return manager
    End Function

    ''' <summary>
    ''' Hidden server buttons all follow one pattern. The display: none style keeps them off screen
    ''' while they still render, so head script can click them by ClientID and cause a postback to
    ''' the attached handler.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlGenBtn() As Button
        Dim button As New Button()
        GenBtn = button
        button.TemplateControl = Me
        ' Applies the stylesheet theme skin before the button's own properties are set, so the ID,
        ' text and style set after this call take precedence over the skin.
        button.ApplyStyleSheetSkin(Me)
        button.ID = "GenBtn"
        ' The handler is attached when the control is built, so it runs on the postback raised by
        ' this button.
        AddHandler button.Click, AddressOf Me.GenBtn_Click
        button.Text = "Button"
        DirectCast(button, IAttributeAccessor).SetAttribute("Style", "display: none")
        Return button
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlsaveserverbtn() As Button
        Dim button As New Button()
        saveserverbtn = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "saveserverbtn"
        AddHandler button.Click, AddressOf Me.saveserverbtn_Click
        button.Text = "Button"
        DirectCast(button, IAttributeAccessor).SetAttribute("Style", "display: none")
        Return button
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlsrchbtnservr() As Button
        Dim button As New Button()
        srchbtnservr = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "srchbtnservr"
        AddHandler button.Click, AddressOf Me.srchbtnservr_Click
        button.Text = "Button"
        DirectCast(button, IAttributeAccessor).SetAttribute("Style", "display: none")
        Return button
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlsrcbtcreditnote() As Button
        Dim button As New Button()
        srcbtcreditnote = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "srcbtcreditnote"
        button.Text = "Button"
        DirectCast(button, IAttributeAccessor).SetAttribute("Style", "display: none")
        Return button
    End Function

    ''' <summary>
    ''' delebtcreditnote is clicked from the #btndeletedummy handler in the head script, which
    ''' routes that click to delebtcreditnote_Click.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldelebtcreditnote() As Button
        Dim button As New Button()
        delebtcreditnote = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "delebtcreditnote"
        AddHandler button.Click, AddressOf Me.delebtcreditnote_Click
        button.Text = "Button"
        DirectCast(button, IAttributeAccessor).SetAttribute("Style", "display: none")
        Return button
    End Function

    ''' <summary>
    ''' The hidden inputs get no initial Value here, so each stays empty until code-behind or script
    ''' sets it. They carry values between client and server without showing them.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidDecimalcount() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidDecimalcount = hidden
        hidden.TemplateControl = Me
        DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidDecimalcount"
        Return hidden
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidRoomTaxOnNet() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidRoomTaxOnNet = hidden
        hidden.TemplateControl = Me
        DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidRoomTaxOnNet"
        Return hidden
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidServiceTaxOnNet() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidServiceTaxOnNet = hidden
        hidden.TemplateControl = Me
        DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidServiceTaxOnNet"
        Return hidden
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidVisitTaxOnNet() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidVisitTaxOnNet = hidden
        hidden.TemplateControl = Me
        DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidVisitTaxOnNet"
        Return hidden
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidSurgTopTaxOnNet() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidSurgTopTaxOnNet = hidden
        hidden.TemplateControl = Me
        DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidSurgTopTaxOnNet"
        Return hidden
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidSurgBottomTaxOnNet() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidSurgBottomTaxOnNet = hidden
        hidden.TemplateControl = Me
        DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidSurgBottomTaxOnNet"
        Return hidden
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidLBTaxOnNet() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidLBTaxOnNet = hidden
        hidden.TemplateControl = Me
        DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidLBTaxOnNet"
        Return hidden
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidPharmTaxOnNet() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidPharmTaxOnNet = hidden
        hidden.TemplateControl = Me
        DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidPharmTaxOnNet"
        Return hidden
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidTax() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidTax = hidden
        hidden.TemplateControl = Me
        DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidTax"
        Return hidden
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidTaxReq() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidTaxReq = hidden
        hidden.TemplateControl = Me
        DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidTaxReq"
        Return hidden
    End Function

    ''' <summary>
    ''' Follows the same hidden-field pattern as the tax fields above, with its own ID so it can be
    ''' read separately on postback.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdnUserShift() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hdnUserShift = hidden
        hidden.TemplateControl = Me
        DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hdnUserShift"
        Return hidden
    End Function

    ''' <summary>
    ''' This field is readonly, and its onfocus handler calls backCal with the field id and the
    ''' format 'ddmmyyyy', so the date is entered through that script, not by typing.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtdisdate() As HtmlInputText
        Dim input As New HtmlInputText()
        txtdisdate = input
        input.TemplateControl = Me
        input.Name = "txtdisdate"
        DirectCast(input, IAttributeAccessor).SetAttribute("readonly", "readonly")
        DirectCast(input, IAttributeAccessor).SetAttribute("type", "text")
        input.ID = "txtdisdate"
        DirectCast(input, IAttributeAccessor).SetAttribute("tabindex", "1")
        DirectCast(input, IAttributeAccessor).SetAttribute("placeholder", "Discount Date")
        DirectCast(input, IAttributeAccessor).SetAttribute("style", "width: 90%; font-size: 14px; margin-top: 4px;")
        DirectCast(input, IAttributeAccessor).SetAttribute("autocomplete", "off")
        DirectCast(input, IAttributeAccessor).SetAttribute("onfocus", "javascript:backCal('txtdisdate','ddmmyyyy')")
        Return input
    End Function

    ''' <summary>
    ''' Bill numbers are limited to six characters by MaxLength and to digits by the NumbersOnly
    ''' keypress check. For example, '004512' fits, but a seventh digit is refused. This is the only
    ''' input here with the Mandatory class.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtbillno() As HtmlInputText
        Dim input As New HtmlInputText()
        txtbillno = input
        input.TemplateControl = Me
        DirectCast(input, IAttributeAccessor).SetAttribute("type", "text")
        input.ID = "txtbillno"
        DirectCast(input, IAttributeAccessor).SetAttribute("placeholder", "Bill#")
        DirectCast(input, IAttributeAccessor).SetAttribute("class", "Mandatory")
        DirectCast(input, IAttributeAccessor).SetAttribute("onkeypress", "return NumbersOnly(event);")
        DirectCast(input, IAttributeAccessor).SetAttribute("style", "width: 89%")
        DirectCast(input, IAttributeAccessor).SetAttribute("autocomplete", "off")
        input.MaxLength = 6
        Return input
    End Function

    ''' <summary>
    ''' The app-relative ~/img path is resolved against this page at render time. The image starts
    ''' hidden with display: none.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlsrchimg() As HtmlImage
        Dim image As New HtmlImage()
        srchimg = image
        image.TemplateControl = Me
        image.Alt = ""
        image.ID = "srchimg"
        image.Src = "~/img/search.png"
        DirectCast(image, IAttributeAccessor).SetAttribute("style", "height: 12px; padding-left: 5px; cursor: pointer; display: none;")
        DirectCast(image, IAttributeAccessor).SetAttribute("title", "Search Bill Number")
        Return image
    End Function

    ''' <summary>
    ''' Empty text and display: none keep it invisible. Its ClientID is written into the head
    ''' script, so script can post back to txtbillnoserver_Click.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtbillnoserver() As Button
        Dim button As New Button()
        txtbillnoserver = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "txtbillnoserver"
        AddHandler button.Click, AddressOf Me.txtbillnoserver_Click
        button.Text = ""
        DirectCast(button, IAttributeAccessor).SetAttribute("Style", "display: none")
        Return button
    End Function

    ''' <summary>
    ''' Its ClientID is also written into the head script, after the first large resource slice.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtsearchserver() As Button
        Dim button As New Button()
        txtsearchserver = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "txtsearchserver"
        button.Text = ""
        DirectCast(button, IAttributeAccessor).SetAttribute("Style", "display: none")
        Return button
    End Function

    ''' <summary>
    ''' Readonly plus a keypress handler that returns false blocks typing, so type, customer,
    ''' insurance, copay customer, policy, policy number and scheme are filled only by code.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxttype() As HtmlInputText
        Dim input As New HtmlInputText()
        txttype = input
        input.TemplateControl = Me
        DirectCast(input, IAttributeAccessor).SetAttribute("type", "text")
        input.ID = "txttype"
        DirectCast(input, IAttributeAccessor).SetAttribute("style", "width: 90%;")
        DirectCast(input, IAttributeAccessor).SetAttribute("placeholder", "Type")
        DirectCast(input, IAttributeAccessor).SetAttribute("class", "")
        DirectCast(input, IAttributeAccessor).SetAttribute("autocomplete", "off")
        DirectCast(input, IAttributeAccessor).SetAttribute("readonly", "readonly")
        DirectCast(input, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return input
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtcustmr() As HtmlInputText
        Dim input As New HtmlInputText()
        txtcustmr = input
        input.TemplateControl = Me
        DirectCast(input, IAttributeAccessor).SetAttribute("type", "text")
        input.ID = "txtcustmr"
        DirectCast(input, IAttributeAccessor).SetAttribute("placeholder", "Customer")
        DirectCast(input, IAttributeAccessor).SetAttribute("class", "")
        DirectCast(input, IAttributeAccessor).SetAttribute("autocomplete", "off")
        DirectCast(input, IAttributeAccessor).SetAttribute("readonly", "readonly")
        DirectCast(input, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return input
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtinsurance() As HtmlInputText
        Dim input As New HtmlInputText()
        txtinsurance = input
        input.TemplateControl = Me
        DirectCast(input, IAttributeAccessor).SetAttribute("type", "text")
        input.ID = "txtinsurance"
        DirectCast(input, IAttributeAccessor).SetAttribute("placeholder", "Insurance")
        DirectCast(input, IAttributeAccessor).SetAttribute("style", "width: 96%")
        DirectCast(input, IAttributeAccessor).SetAttribute("class", "")
        DirectCast(input, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        DirectCast(input, IAttributeAccessor).SetAttribute("autocomplete", "off")
        DirectCast(input, IAttributeAccessor).SetAttribute("readonly", "readonly")
        Return input
    End Function

    ''' <summary>
    ''' The label starts hidden in red. Its 'Cancelled!' text appears only after something changes
    ''' its display style.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlcancelLBL() As HtmlGenericControl
        Dim label As New HtmlGenericControl("label")
        cancelLBL = label
        label.TemplateControl = Me
        label.ID = "cancelLBL"
        DirectCast(label, IAttributeAccessor).SetAttribute("style", "display: none; color: Red")
        Dim parser As IParserAccessor = label
        parser.AddParsedSubObject(New LiteralControl("Cancelled!"))
        Return label
    End Function

    ''' <summary>
    ''' Same readonly, keypress-blocking pattern as the other information boxes, with its own width
    ''' of 87%.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtCopayCustomer() As HtmlInputText
        Dim input As New HtmlInputText()
        txtCopayCustomer = input
        input.TemplateControl = Me
        DirectCast(input, IAttributeAccessor).SetAttribute("type", "text")
        input.ID = "txtCopayCustomer"
        DirectCast(input, IAttributeAccessor).SetAttribute("placeholder", "Copay Customer")
        DirectCast(input, IAttributeAccessor).SetAttribute("style", "width: 87%")
        DirectCast(input, IAttributeAccessor).SetAttribute("class", "")
        DirectCast(input, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        DirectCast(input, IAttributeAccessor).SetAttribute("autocomplete", "off")
        DirectCast(input, IAttributeAccessor).SetAttribute("readonly", "readonly")
        Return input
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtpolicy() As HtmlInputText
        Dim input As New HtmlInputText()
        txtpolicy = input
        input.TemplateControl = Me
        DirectCast(input, IAttributeAccessor).SetAttribute("type", "text")
        input.ID = "txtpolicy"
        DirectCast(input, IAttributeAccessor).SetAttribute("placeholder", "Policy")
        DirectCast(input, IAttributeAccessor).SetAttribute("style", "width: 90%;")
        DirectCast(input, IAttributeAccessor).SetAttribute("class", "")
        DirectCast(input, IAttributeAccessor).SetAttribute("autocomplete", "off")
        DirectCast(input, IAttributeAccessor).SetAttribute("readonly", "readonly")
        DirectCast(input, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return input
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtpolicyno() As HtmlInputText
        Dim input As New HtmlInputText()
        txtpolicyno = input
        input.TemplateControl = Me
        DirectCast(input, IAttributeAccessor).SetAttribute("type", "text")
        input.ID = "txtpolicyno"
        DirectCast(input, IAttributeAccessor).SetAttribute("style", "width: 78%;")
        DirectCast(input, IAttributeAccessor).SetAttribute("placeholder", "Policy/Card #")
        DirectCast(input, IAttributeAccessor).SetAttribute("class", "")
        DirectCast(input, IAttributeAccessor).SetAttribute("autocomplete", "off")
        DirectCast(input, IAttributeAccessor).SetAttribute("readonly", "readonly")
        DirectCast(input, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return input
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtscheme() As HtmlInputText
        Dim input As New HtmlInputText()
        txtscheme = input
        input.TemplateControl = Me
        DirectCast(input, IAttributeAccessor).SetAttribute("type", "text")
        input.ID = "txtscheme"
        DirectCast(input, IAttributeAccessor).SetAttribute("style", "width: 90%;")
        DirectCast(input, IAttributeAccessor).SetAttribute("placeholder", "Scheme")
        DirectCast(input, IAttributeAccessor).SetAttribute("class", "")
        DirectCast(input, IAttributeAccessor).SetAttribute("autocomplete", "off")
        DirectCast(input, IAttributeAccessor).SetAttribute("readonly", "readonly")
        DirectCast(input, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return input
    End Function
End Class
End Namespace
