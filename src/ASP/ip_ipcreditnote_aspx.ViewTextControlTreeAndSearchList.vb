Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
Partial Public Class ip_ipcreditnote_aspx
    Inherits Global.IP_IPCreditNote

    '''<summary>
    '''The page's literal text: App_Data/IPCreditNote.view, one entry per resource offset.
    '''An entry starts with a line that is exactly "#@ offset"; its text is every following line
    '''up to the next "#@ " line or the end of the file, joined with CRLF, without the line break
    '''that precedes the next marker. Lines before the first marker are ignored.
    '''</summary>
    Protected Shadows Function ReadStringResource() As Object
        ' Offsets map to entry text. If the same offset appears in two markers, the later entry
        ' overwrites the earlier one, because entries are stored through the indexer rather than
        ' Add.
        Dim entries As New Dictionary(Of Integer, String)()
        Dim appPath As String = System.Web.HttpRuntime.AppDomainAppPath
        ' With no application path or no view file, the method returns an empty dictionary instead
        ' of failing, so every later lookup just misses.
        If appPath Is Nothing Then
            Return entries
        End If
        Dim viewPath As String = System.IO.Path.Combine(appPath, "App_Data", "IPCreditNote.view")
        If Not System.IO.File.Exists(viewPath) Then
            Return entries
        End If
        ' ReadAllText drops a leading UTF-8 byte order mark, so a marker on the very first line
        ' still passes the ordinal "#@ " test below.
        Dim text As String = System.IO.File.ReadAllText(viewPath, System.Text.Encoding.UTF8)
        ' Splitting on LF alone leaves any CR at the end of each line. Those are stripped one line
        ' at a time below, so LF and CRLF files give the same entries.
        Dim lines As String() = text.Split(ControlChars.Lf)
        Dim lineCount As Integer = lines.Length
        ' A file ending in a newline leaves one empty trailing element, and dropping it keeps the
        ' last entry from gaining an extra CRLF. Only one element is dropped, so "X", newline,
        ' newline gives an entry of "X" followed by CRLF.
        If lineCount > 0 AndAlso lines(lineCount - 1).Length = 0 Then
            lineCount -= 1
        End If
        ' offset and body describe the entry being collected. body stays Nothing until the first
        ' marker, which is how lines before it are skipped.
        Dim offset As Integer = -1
        Dim body As System.Text.StringBuilder = Nothing
        ' firstLine puts each CRLF between lines and never before the first line. So a one-line
        ' entry has no break, and a marker followed directly by another marker yields an empty
        ' string.
        Dim firstLine As Boolean = True
        For i As Integer = 0 To lineCount - 1
            Dim line As String = lines(i)
            If line.Length > 0 AndAlso line(line.Length - 1) = ControlChars.Cr Then
                line = line.Substring(0, line.Length - 1)
            End If
            Dim markerOffset As Integer
            ' A marker needs the exact "#@ " prefix and a number that parses. NumberStyles.None
            ' after Trim accepts digits only, so "#@ 12 " gives 12. "#@ -1", "#@ +1", "#@ 1,000"
            ' or a value past Int32.MaxValue fail, and the line is kept as ordinary text of the
            ' current entry.
            If line.StartsWith("#@ ", System.StringComparison.Ordinal) AndAlso Integer.TryParse(line.Substring(3).Trim(), System.Globalization.NumberStyles.None, System.Globalization.CultureInfo.InvariantCulture, markerOffset) Then
                ' A new marker closes the previous entry. For example, lines "#@ 5", "A\r", "B",
                ' "#@ 9" store offset 5 as "A" CRLF "B" here and start an empty entry for 9.
                If body IsNot Nothing Then
                    entries(offset) = body.ToString()
                End If
                offset = markerOffset
                body = New System.Text.StringBuilder()
                firstLine = True
                Continue For
            End If
            ' Text before the first marker has no entry to join and is discarded.
            If body Is Nothing Then
                Continue For
            End If
            If Not firstLine Then
                body.Append(ControlChars.CrLf)
            End If
            body.Append(line)
            firstLine = False
        Next
        ' The last entry has no following marker, so it is stored after the loop. In the example
        ' above, offset 9 is stored here as an empty string.
        If body IsNot Nothing Then
            entries(offset) = body.ToString()
        End If
        Return entries
    End Function

    ''' <summary>
    ''' Looks up one entry in __stringResource. Returns Nothing when that field is not a
    ''' Dictionary(Of Integer, String) or has no such offset, so callers can tell a missing entry
    ''' from an empty one.
    ''' </summary>
    Private Function __ViewText(ByVal offset As Integer) As String
        Dim entries As Dictionary(Of Integer, String) = TryCast(__stringResource, Dictionary(Of Integer, String))
        Dim text As String = Nothing
        If entries IsNot Nothing AndAlso entries.TryGetValue(offset, text) Then
            Return text
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' The text depends only on the offset; size and fAsciiOnly are accepted but not used. A
    ''' missing entry yields an empty LiteralControl, so callers never receive Nothing. Because the
    ''' method is declared Shadows, it replaces the base member only for calls made through this
    ''' class, not through a base-typed reference.
    ''' </summary>
    Protected Shadows Function CreateResourceBasedLiteralControl(ByVal offset As Integer, ByVal size As Integer, ByVal fAsciiOnly As Boolean) As LiteralControl
        Dim text As String = __ViewText(offset)
        If text Is Nothing Then
            Return New LiteralControl(String.Empty)
        End If
        Return New LiteralControl(text)
    End Function

    ''' <summary>
    ''' Writes the entry as a string through the writer, whose own encoding decides the bytes. A
    ''' missing entry writes nothing, and size and fAsciiOnly are ignored here too.
    ''' </summary>
    Protected Shadows Sub WriteUTF8ResourceString(ByVal output As HtmlTextWriter, ByVal offset As Integer, ByVal size As Integer, ByVal fAsciiOnly As Boolean)
        Dim text As String = __ViewText(offset)
        If text IsNot Nothing Then
            output.Write(text)
        End If
    End Sub

    ''' <summary>
    ''' The order matters. Base setup runs first, and the string resource is registered before the
    ''' control tree is built. File dependencies are added after the tree. ValidateInput comes last,
    ''' so request collections the page reads later are checked.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
        Me.AddWrappedFileDependencies(__fileDependencies)
        Me.Request.ValidateInput()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlTree(ByVal __ctrl As ip_ipcreditnote_aspx)
        Me.InitializeCulture()
        __ctrl.EnableEventValidation = False
        AddHandler Me.Load, AddressOf Me.Page_Load
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("<!DOCTYPE html>" & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
        Dim head As System.Web.UI.HtmlControls.HtmlHead = Me.__BuildControlHead1()
        parser.AddParsedSubObject(head)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "<body>" & vbCrLf & "    "))
        Dim form As System.Web.UI.HtmlControls.HtmlForm = Me.__BuildControlform1()
        parser.AddParsedSubObject(form)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlform1() As System.Web.UI.HtmlControls.HtmlForm
        Dim result As System.Web.UI.HtmlControls.HtmlForm
        Dim ctrl As System.Web.UI.HtmlControls.HtmlForm = New System.Web.UI.HtmlControls.HtmlForm()
        form1 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "form1"
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        "))
        ' The ScriptManager is added as the form's first server control, ahead of every
        ' UpdatePanel that relies on it.
        Dim manager As System.Web.UI.ScriptManager = Me.__BuildControlScriptManager1()
        parser.AddParsedSubObject(manager)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        "))
        Dim panel1 As System.Web.UI.UpdatePanel = Me.__BuildControlUpdatePanel1()
        parser.AddParsedSubObject(panel1)
        ' The payment and cancel-reason popups are static markup hidden with display: none. Their
        ' buttons are plain HTML inputs with no server handlers attached in this tree.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("<div id=""divPayPopup"" class=""popup"" style=""display: none;"">" & vbCrLf & "            <div class=""popuptitle"">Payment</div>" & vbCrLf & "            "))
        Dim payPanel As System.Web.UI.UpdatePanel = Me.__BuildControlpopupdate()
        parser.AddParsedSubObject(payPanel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            <div class=""popupbuttons"">" & vbCrLf & "                <input type=""button"" id=""btnPaySave"" value=""Save"" />" & vbCrLf & "                <input type=""button"" id=""btnPayClose"" value=""Close"" />" & vbCrLf & "            </div>" & vbCrLf & "        </div>" & vbCrLf & "        <div id=""divSearch"" class=""searchpanel"">" & vbCrLf & "            <div class=""sectiontitle"">Search Credit Notes</div>" & vbCrLf & "            "))
        Dim panel2 As System.Web.UI.UpdatePanel = Me.__BuildControlUpdatePanel2()
        parser.AddParsedSubObject(panel2)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        </div>" & vbCrLf & "        <div id=""divReason"" class=""popup"" style=""display: none;"">" & vbCrLf & "            <div class=""popuptitle"">Cancel Credit Note</div>" & vbCrLf & "            <label for=""txtreason"">Reason</label>" & vbCrLf & "            "))
        ' txtreason and DdlAuthority sit inside the hidden reason popup but are still form1
        ' inputs, so their values post back even while the popup is not shown.
        Dim reason As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtreason()
        parser.AddParsedSubObject(reason)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            <label for=""DdlAuthority"">Authority</label>" & vbCrLf & "            "))
        Dim authority As System.Web.UI.WebControls.DropDownList = Me.__BuildControlDdlAuthority()
        parser.AddParsedSubObject(authority)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            <div class=""popupbuttons"">" & vbCrLf & "                <input type=""button"" id=""btnReasonOk"" value=""OK"" />" & vbCrLf & "                <input type=""button"" id=""btnReasonClose"" value=""Close"" />" & vbCrLf & "            </div>" & vbCrLf & "        </div>" & vbCrLf & "    "))
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control360(ByVal __ctrl As System.Web.UI.Control)
        ' Fills the container it is given with UpdatePanel2's content, in this order: a two-row
        ' filter table of inputs, a plain Search button and the rptsearch repeater. It runs when
        ' the panel instantiates its template, not while the form is being built.
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                <table class=""searchfilters"">" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td><label for=""Srchbilldate"">Date</label></td>" & vbCrLf & "                        <td>"))
        Dim billDate As System.Web.UI.HtmlControls.HtmlInputText = Me.__BuildControlSrchbilldate()
        parser.AddParsedSubObject(billDate)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                        <td><label for=""Srchbillno"">Credit Note No.</label></td>" & vbCrLf & "                        <td>"))
        Dim billNo As System.Web.UI.HtmlControls.HtmlInputText = Me.__BuildControlSrchbillno()
        parser.AddParsedSubObject(billNo)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                        <td><label for=""Srchptno"">Patient No.</label></td>" & vbCrLf & "                        <td>"))
        Dim patientNo As System.Web.UI.HtmlControls.HtmlInputText = Me.__BuildControlSrchptno()
        parser.AddParsedSubObject(patientNo)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td><label for=""Srchptname"">Patient Name</label></td>" & vbCrLf & "                        <td>"))
        Dim patientName As System.Web.UI.HtmlControls.HtmlInputText = Me.__BuildControlSrchptname()
        parser.AddParsedSubObject(patientName)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                        <td><label for=""cmbinsr"">Insurance</label></td>" & vbCrLf & "                        <td>"))
        Dim insurance As System.Web.UI.HtmlControls.HtmlSelect = Me.__BuildControlcmbinsr()
        parser.AddParsedSubObject(insurance)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                        <td><label for=""cmbcust"">Customer</label></td>" & vbCrLf & "                        <td>"))
        Dim customer As System.Web.UI.HtmlControls.HtmlSelect = Me.__BuildControlcmbcust()
        parser.AddParsedSubObject(customer)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                    </tr>" & vbCrLf & "                </table>" & vbCrLf & "                <input type=""button"" id=""btnsearchlist"" value=""Search"" />" & vbCrLf & "                "))
        Dim searchList As System.Web.UI.WebControls.Repeater = Me.__BuildControlrptsearch()
        parser.AddParsedSubObject(searchList)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlUpdatePanel2() As System.Web.UI.UpdatePanel
        Dim result As System.Web.UI.UpdatePanel
        ' Only a template builder is stored here. The filter controls are created when the panel
        ' instantiates ContentTemplate, which calls the method above with the panel's content
        ' container.
        Dim panel As System.Web.UI.UpdatePanel = New System.Web.UI.UpdatePanel()
        UpdatePanel2 = panel
        panel.ContentTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControl__control360))
        panel.ID = "UpdatePanel2"
        result = panel
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control362(ByVal __ctrl As System.Web.UI.Control)
        ' Runs once per repeater item, so each row gets fresh copies of its literals and hidden
        ' inputs. RepeaterItem is a naming container, so IDs such as srchdmnohidden repeat per row
        ' but render with distinct client names. Each control's own DataBinding handler fills it
        ' from that row's data item.
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        Dim literal363 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control363()
        parser.AddParsedSubObject(literal363)
        Dim hidden364 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control364()
        parser.AddParsedSubObject(hidden364)
        Dim literal365 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control365()
        parser.AddParsedSubObject(literal365)
        Dim hidden366 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control366()
        parser.AddParsedSubObject(hidden366)
        Dim literal367 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control367()
        parser.AddParsedSubObject(literal367)
        Dim hidden368 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control368()
        parser.AddParsedSubObject(hidden368)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        "))
        Dim hidden369 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control369()
        parser.AddParsedSubObject(hidden369)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        "))
        Dim hidden370 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control370()
        parser.AddParsedSubObject(hidden370)
        Dim literal371 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control371()
        parser.AddParsedSubObject(literal371)
    End Sub

    ''' <summary>
    ''' Fills the single bound slot of the control367 literal with the row's DM_NO. Convert.ToString
    ''' turns Nothing or DBNull into an empty string. The cast of BindingContainer throws if the
    ''' literal is placed outside a RepeaterItem.
    ''' </summary>
    Public Sub __DataBind__control367(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, System.Convert.ToString(container.DataItem("DM_NO"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control368() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim result As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim hidden As System.Web.UI.HtmlControls.HtmlInputHidden = New System.Web.UI.HtmlControls.HtmlInputHidden()
        hidden.TemplateControl = Me
        CType(hidden, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "srchdmcslnohidden"
        ' The value is not set at build time; it is filled only when DataBind reaches this control
        ' through its repeater item. An unbound row therefore renders an empty value.
        AddHandler hidden.DataBinding, AddressOf __DataBinding__control368
        result = hidden
        Return result
    End Function

    ''' <summary>
    ''' Copies the row's DMC_SLNO into the hidden field so it posts back with the form alongside the
    ''' row's other values. The same empty-string rule for Nothing or DBNull applies.
    ''' </summary>
    Public Sub __DataBinding__control368(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = System.Convert.ToString(container.DataItem("DMC_SLNO"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control369() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim result As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim hidden As System.Web.UI.HtmlControls.HtmlInputHidden = New System.Web.UI.HtmlControls.HtmlInputHidden()
        hidden.TemplateControl = Me
        CType(hidden, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "srchdmnohidden"
        AddHandler hidden.DataBinding, AddressOf __DataBinding__control369
        result = hidden
        Return result
    End Function

    ''' <summary>
    ''' Carries DM_NO, the same column shown through the control367 literal, as a form value that
    ''' posts back with the row.
    ''' </summary>
    Public Sub __DataBinding__control369(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = System.Convert.ToString(container.DataItem("DM_NO"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control370() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim result As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim hidden As System.Web.UI.HtmlControls.HtmlInputHidden = New System.Web.UI.HtmlControls.HtmlInputHidden()
        hidden.TemplateControl = Me
        CType(hidden, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "srchcancelhidden"
        AddHandler hidden.DataBinding, AddressOf __DataBinding__control370
        result = hidden
        Return result
    End Function

    ''' <summary>
    ''' Stores the row's ric_cancel value as text. Whatever type the column holds is converted with
    ''' the current culture, so a number or date appears as that culture formats it.
    ''' </summary>
    Public Sub __DataBinding__control370(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = System.Convert.ToString(container.DataItem("ric_cancel"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control371() As System.Web.UI.DataBoundLiteralControl
        Dim result As System.Web.UI.DataBoundLiteralControl
        ' The three static strings and two bound slots render interleaved: static 0, bound 0,
        ' static 1, bound 1, static 2. With PT_NO "P100" and PTC_PTNAME "Ann", the output is the
        ' cell break, label srchptno holding P100, a new cell, label srchptname holding Ann, then
        ' the closing markup.
        Dim literal As System.Web.UI.DataBoundLiteralControl = New System.Web.UI.DataBoundLiteralControl(3, 2)
        literal.TemplateControl = Me
        literal.SetStaticString(0, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 10%;"">" & vbCrLf & "                                        <label id=""srchptno"">")
        literal.SetStaticString(1, "</label>" & vbCrLf & "                                    </td>" & vbCrLf & "                                    <td>" & vbCrLf & "                                        <label id=""srchptname"">")
        literal.SetStaticString(2, "</label>" & vbCrLf & "                                    </td>" & vbCrLf & "                                </tr>" & vbCrLf & "                            </body>" & vbCrLf & "                        ")
        AddHandler literal.DataBinding, AddressOf __DataBind__control371
        result = literal
        Return result
    End Function

    ''' <summary>
    ''' Fills slot 0 with PT_NO and slot 1 with PTC_PTNAME from the current row. If this handler
    ''' never runs, both slots render as nothing between the static strings.
    ''' </summary>
    Public Sub __DataBind__control371(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, System.Convert.ToString(container.DataItem("PT_NO"), System.Globalization.CultureInfo.CurrentCulture))
        target.SetDataBoundString(1, System.Convert.ToString(container.DataItem("PTC_PTNAME"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control372(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        ' The footer renders once after all items and closes the table markup; nothing in it is
        ' data-bound.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        </table>" & vbCrLf & "                    "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlrptsearch() As System.Web.UI.WebControls.Repeater
        Dim result As System.Web.UI.WebControls.Repeater
        Dim ctrl As System.Web.UI.WebControls.Repeater = New System.Web.UI.WebControls.Repeater()
        rptsearch = ctrl
        ctrl.TemplateControl = Me
        ctrl.HeaderTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControl__control361))
        ctrl.ItemTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControl__control362))
        ctrl.FooterTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControl__control372))
        ctrl.ID = "rptsearch"
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControltxtreason() As System.Web.UI.WebControls.TextBox
        Dim result As System.Web.UI.WebControls.TextBox
        Dim ctrl As System.Web.UI.WebControls.TextBox = New System.Web.UI.WebControls.TextBox()
        txtreason = ctrl
        ctrl.TemplateControl = Me
        ' The skin is applied before MaxLength is set, so the explicit value overrides anything
        ' the skin gives.
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtreason"
        ' MaxLength renders as the input's maxlength attribute, which limits typed text in the
        ' browser to 200 characters.
        ctrl.MaxLength = 200
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlDdlAuthority() As System.Web.UI.WebControls.DropDownList
        Dim result As System.Web.UI.WebControls.DropDownList
        Dim ctrl As System.Web.UI.WebControls.DropDownList = New System.Web.UI.WebControls.DropDownList()
        DdlAuthority = ctrl
        ctrl.TemplateControl = Me
        ' As with txtreason, the skin comes first so the explicit Width wins. The list is built
        ' here with no items.
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "DdlAuthority"
        ' The percentage unit renders as a relative CSS width, so the list takes 98 percent of its
        ' container's width.
        ctrl.Width = New System.Web.UI.WebControls.Unit(98.0R, System.Web.UI.WebControls.UnitType.Percentage)
        result = ctrl
        Return result
    End Function

End Class
End Namespace
