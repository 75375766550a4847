Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Namespace ASP
Partial Public Class ip_ipcreditnote_aspx
    Inherits Global.IP_IPCreditNote

    ''' <summary>
    ''' Builds the hidden field and stores it in hidPharmSgstCHSum before setting any attribute, so
    ''' page code and the rendered element use the same instance. It starts at "0", so code that
    ''' reads it before anything writes to it gets zero rather than an empty string.
    ''' </summary>
    <DebuggerNonUserCode>
    Private Function __BuildControlhidPharmSgstCHSum() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hidPharmSgstCHSum = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidPharmSgstCHSum"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "")
        ctrl.Value = "0"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", " Dtxt ")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right")
        ' The readonly flag and the onkeypress handler that returns false both stop typing, so the
        ' value changes only through script or server code.
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Built the same way as hidPharmSgstCHSum above and differs only in ID and field. A change to
    ''' one of these two hidden sums usually belongs in the other as well.
    ''' </summary>
    <DebuggerNonUserCode>
    Private Function __BuildControlhidPharmSgstCRSum() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hidPharmSgstCRSum = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidPharmSgstCRSum"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "")
        ctrl.Value = "0"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", " Dtxt ")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds the close button as a submit input, so clicking it posts the whole form back to the
    ''' server. The button is assigned to btnclose first, so page code can reach it.
    ''' </summary>
    <DebuggerNonUserCode>
    Private Function __BuildControlbtnclose() As HtmlInputSubmit
        Dim result As HtmlInputSubmit
        Dim ctrl As HtmlInputSubmit = New HtmlInputSubmit()
        btnclose = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "btnclose"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "submit")
        ' Access key "O" matches the "[Alt+O]" hint in the button text set below, so changing one
        ' without the other leaves the label wrong.
        CType(ctrl, IAttributeAccessor).SetAttribute("accesskey", "O")
        CType(ctrl, IAttributeAccessor).SetAttribute("title", "Click to close")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton nd")
        ctrl.Value = "Close [Alt+O]"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 106px; height: 36px; margin-top: 0px; margin-right: 15px; float: right")
        result = ctrl
        Return result
    End Function
End Class
End Namespace
