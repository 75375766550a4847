Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls
Imports System.Text.RegularExpressions
Imports Cylaza.Mediware.CAS.Core
Imports Cylaza.Mediware.CAS.Domain

Partial Class IP_IPCreditNote
    Inherits System.Web.UI.Page
    Implements System.Web.SessionState.IRequiresSessionState

    ''' <summary>
    ''' Runs on every request. It reads the hospital's decimal places and tax flags into hidden
    ''' fields for the client script. On the first load it also fills the lookup dropdowns and, when
    ''' both rislno and dmslno query values are present, reloads an existing credit note into the
    ''' grids. After that, on every request including postbacks, it loads the parameter settings and
    ''' calls srchbtnservr_Click.
    ''' </summary>
    Protected Sub Page_Load(sender As Object, e As EventArgs)
        Dim Hospset As HospitalSettingsDto
        Dim Hosp As New HospitalBLL
        Dim hospitalCriteria As New Cylaza.Mediware.CAS.Core.Criteria
        Dim settingsBLL As New SettingsBLL
        ' The session check runs before any Session value is read further down.
        _genFun.CheckSession()
        Hospset = settingsBLL.GetHospitalSettings()

        Dim _GHospital As Cylaza.Mediware.CAS.Core.HospitalDto
        ' Takes the first hospital from an empty criteria. The next line reads HospitalDecimal
        ' from it, so at least one hospital record must come back.
        _GHospital = Hosp.Retrieve(hospitalCriteria).ElementAtOrDefault(0)
        decimalcount = _GHospital.HospitalDecimal

        Dim GSTDT As DataTable
        GSTDT = New HospitalBLL().GetTaxSettings(CStr(Session("HoCode")))
        ' Row 0 of the tax settings is read without a row-count check, so the lookup by HoCode
        ' must return a row. An MHC_GST of "V" or "Y" shows the elements with class displayTax on
        ' the client.
        hidTax.Value = GSTDT.Rows(0).Item("MHC_GST").ToString()
        hdnUserShift.Value = GSTDT.Rows(0).Item("MHC_USERCASHSHIFT") & ""
        If hidTax.Value = "V" Or hidTax.Value = "Y" Then
            _genFun.RunScript(Me, "$('.displayTax').show();", True)
        End If

        ' The decimal count is handed to client script through a hidden field, along with the tax
        ' flag and cash-shift value set above.
        hidDecimalcount.Value = CStr(decimalcount)

        noinsured_amount = 0D
        ' Registered on every request, postbacks included, so paging is set up again after each
        ' round trip.
        _genFun.RunScript(Me, "setPageNation()", True)

        If IsPostBack = False Then
            ' The form is reset only when neither query value is given. If just one is given, the
            ' form is neither reset nor reloaded, because the reload below needs both.
            If Request("rislno") = "" And Request("dmslno") = "" Then
                resetcontrols()
            End If

            ' The discharge date defaults to today. In the reload branch below it is overwritten
            ' with IPD_DATE.
            txtdisdate.Value = _genFun.GetDateString(DateTime.Now, "dd/MM/yyyy")
            Srchbilldate.Value = _genFun.GetDateString(DateTime.Now, "dd/MM/yyy")

            Dim insurance As DataTable

            insurance = crobj.GetInsurance()
            Dim Customer As DataTable
            Customer = crobj.GetCustomer()

            cmbinsr.DataSource = insurance
            cmbinsr.DataTextField = "INC_DESC"
            cmbinsr.DataValueField = "IN_CODE"

            cmbinsr.DataBind()
            ' Adding an empty item after DataBind and selecting it leaves both the insurer and the
            ' customer unselected by default.
            cmbinsr.Items.Add("")
            cmbinsr.Value = ""
            cmbcust.DataSource = Customer
            cmbcust.DataTextField = "CUC_NAME"
            cmbcust.DataValueField = "CU_CODE"
            cmbcust.DataBind()
            cmbcust.Items.Add("")
            cmbcust.Value = ""

            ' Opens an existing credit note. The bill header comes from FetchDisBillDetails by
            ' dmslno. The credit note row comes from SearchCreditNote, filtered by a partial match
            ' on dmno and an exact match on rislno, with single quotes doubled first.
            If Request("rislno") <> "" And Request("dmslno") <> "" Then
                Dim Dtload As DataTable
                Dtload = crobj.FetchDisBillDetails(Request("dmslno"))
                Dim strAppend As String = ""
                strAppend = strAppend + "and disbillmast.DM_NO like '%" + Replace(Request("dmno"), "'", "''") + "%'"

                strAppend = strAppend + "and iprefundmast.RIC_SLNO ='" + Replace(Request("rislno"), "'", "''") + "'"

                Dim credits As DataTable
                credits = crobj.SearchCreditNote(strAppend)
                ' Row 0 of both Dtload and credits is read without a count check, so both lookups
                ' must return a row.
                txtdisdate.Value = Dtload.Rows(0).Item("IPD_DATE").ToString()

                txtbillno.Value = credits.Rows(0).Item("DM_NO").ToString()
                ' DMC_CACR maps C to Cash, R to Credit and M to Complimentary. Only C and R also
                ' set the pay type dropdown, and any other code leaves both fields unchanged.
                If (Dtload.Rows(0).Item("DMC_CACR").ToString() = "C") Then
                    txttype.Value = "Cash"
                    cmbpaytype.Value = "C"

                ElseIf (Dtload.Rows(0).Item("DMC_CACR").ToString() = "R") Then
                    txttype.Value = "Credit"
                    cmbpaytype.Value = "R"

                ElseIf (Dtload.Rows(0).Item("DMC_CACR").ToString() = "M") Then
                    txttype.Value = "Complimentary"

                End If

                txtcustmr.Value = Dtload.Rows(0).Item("CUC_NAME").ToString()
                txtscheme.Value = Dtload.Rows(0).Item("SCHEME").ToString
                txtinsurance.Value = Dtload.Rows(0).Item("INSURANCE").ToString
                txtpolicy.Value = Dtload.Rows(0).Item("POLICYNAME").ToString
                txtpolicyno.Value = Dtload.Rows(0).Item("POLICYNO").ToString
                ' A RIC_CANCEL value of "C" reveals the cancelled label for a note that was
                ' cancelled.
                If credits.Rows(0).Item("RIC_CANCEL").ToString = "C" Then
                    cancelLBL.Style.Add("display", "block")
                End If

                ' Each detail grid in this branch is bound only when its lookup returns rows, so
                ' an empty result leaves that repeater unbound.
                Dim roomrent As DataTable
                roomrent = crobj.searchloadroomdetails(Request("rislno"))
                If roomrent.Rows.Count > 0 Then
                    rptroomrent.DataSource = roomrent
                    rptroomrent.DataBind()
                End If

                Dim service As DataTable
                service = crobj.searchloadservicedetails(Request("rislno"))
                If service.Rows.Count > 0 Then
                    rptservices.DataSource = service
                    rptservices.DataBind()
                End If

                Dim visit As DataTable
                visit = crobj.searchloadvisittype(Request("rislno"))
                If visit.Rows.Count > 0 Then
                    rptvisit.DataSource = visit
                    rptvisit.DataBind()

                End If

                Dim surgerytop As DataTable
                surgerytop = crobj.searchloadsurgerytop(Request("rislno"))
                If surgerytop.Rows.Count > 0 Then
                    rptsurgTop.DataSource = surgerytop
                    rptsurgTop.DataBind()
                End If

                Dim surgerybottom As DataTable
                surgerybottom = crobj.searchloadsurgerybottom(Request("rislno"))
                If surgerybottom.Rows.Count > 0 Then
                    rptsurgBottom.DataSource = surgerybottom
                    rptsurgBottom.DataBind()
                End If

                Dim bill As DataTable
                bill = crobj.searchloadbill(Request("rislno"))
                If bill.Rows.Count > 0 Then
                    rptgeneralbill.DataSource = bill
                    rptgeneralbill.DataBind()
                End If

                Dim pharmacy As DataTable
                pharmacy = crobj.searchloadpharmacy(Request("rislno"))
                If pharmacy.Rows.Count > 0 Then
                    rptpharmacy.DataSource = pharmacy
                    rptpharmacy.DataBind()
                End If
            End If

            ' The "--Select--" item with value "0" is inserted at index 0 whether or not any swipe
            ' machines came back. The dropdown therefore always has that placeholder.
            Dim swipetable As DataTable
            Dim opadvance As New OPAdvanceBLL
            swipetable = opadvance.GetSwipemachines()
            If swipetable.Rows.Count > 0 Then
                ddlSwipePOP.DataSource = swipetable
                ddlSwipePOP.DataTextField = "Swc_Desc"
                ddlSwipePOP.DataValueField = "Bkc_Code"
                ddlSwipePOP.DataBind()

            End If
            ddlSwipePOP.Items.Insert(0, New ListItem("--Select--", "0"))

            ' The discount authority list is loaded once, on the first request, for the logged-in
            ' user.
            LoadAuthority(Session("UserCode").ToString())
        End If

        ' This runs on every request, after the first-load block. paramDT is refreshed each time,
        ' and then srchbtnservr_Click runs with this handler's own sender and event arguments.
        paramDT = crobj.Getparamsettings(Session("HoCode").ToString())
        srchbtnservr_Click(sender, e)

    End Sub

    ''' <summary>
    ''' Fills the discount authority dropdown for the given user and puts a "--Select--"/"0"
    ''' placeholder at the top. Any exception is logged and swallowed, so the page keeps rendering.
    ''' </summary>
    Private Sub LoadAuthority(ByVal usercode As String)

        Try
            Dim opAdvance As New OPAdvanceBLL
            Dim dt As DataTable
            dt = opAdvance.GetDiscountAuthority(usercode)

            DdlAuthority.DataSource = dt
            DdlAuthority.DataTextField = "DAC_DESC"
            DdlAuthority.DataValueField = "DA_CODE"
            DdlAuthority.DataBind()
            DdlAuthority.Items.Insert(0, New ListItem("--Select--", "0"))

        Catch ex As Exception
            _genFun.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , " + "Exception: " + ex.Message + " " + "Exception Path : " + System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub
    ''' <summary>
    ''' Loads a discharge bill for a new credit note. The bill number is left-padded to six digits,
    ''' so "123" becomes "000123", and looked up together with the discharge date. The bill must
    ''' then clear the transaction-block check and have a PAYABLE of "0". Only then are the header,
    ''' patient, insurance and detail grids filled and a block inserted for this session. Each
    ''' failure path shows a warning, and all but the block case reset the form.
    ''' </summary>
    Protected Sub txtbillnoserver_Click(sender As Object, e As EventArgs)
        Try

            Dim dtbillDate As DateTime
            If txtbillno.Value <> "" Then
                ' dtbillDate is filled from txtdisdate in dd/MM/yyyy form and then used in the
                ' GET_DMCSLNO lookup.
                _genFun.ConvertToDate(txtdisdate.Value, dtbillDate, "dd/MM/yyyy")
                txtbillno.Value = txtbillno.Value.PadLeft(6, "0"c)

                Dim Dt As DataTable
                Dt = crobj.GET_DMCSLNO(txtbillno.Value, dtbillDate)
                If Dt.Rows.Count <> 0 Then
                    Dim bill As DataTable
                    ' At this point hiddmcslno still holds the previous bill's serial. So this
                    ' call releases any block left from an earlier bill before the new bill is
                    ' checked.
                    RemoveTransactionBlock()
                    Dim CheckBlock As String = crobj.CheckTransactionBlock(Dt.Rows(0).Item("DMC_SLNO").ToString())
                    ' The literal text "null" means the bill is free. Any other returned text is
                    ' shown as the warning message on the else path, and the form keeps its
                    ' contents.
                    If CheckBlock = "null" Then
                        ' The comparison is on text, so only a PAYABLE rendered exactly as "0"
                        ' proceeds. A value rendered as "0.00" takes the not-fully-collected
                        ' branch.
                        If Dt.Rows(0).Item("PAYABLE").ToString = "0" Then

                            bill = crobj.FetchDisBillDetails(Dt.Rows(0).Item("DMC_SLNO").ToString())
                            If bill.Rows.Count > 0 Then
                                Dim age As String
                                ' Removes every non-digit character, so an AGE of "45 Y" becomes
                                ' "45".
                                age = Regex.Replace(bill.Rows(0).Item("AGE").ToString, "[^\d]", "")
                                hidsex.Value = bill.Rows(0).Item("PTC_SEX").ToString
                                hiddmcslno.Value = Dt.Rows(0).Item("DMC_SLNO").ToString()
                                hidtype.Value = bill.Rows(0).Item("DMC_CACR").ToString()
                                hidage.Value = age
                                hidcuscode.Value = bill.Rows(0).Item("CU_CODE").ToString()
                                hiddocode.Value = bill.Rows(0).Item("DO_CODE").ToString()
                                hidipno.Value = bill.Rows(0).Item("IP_NO").ToString()
                                Dim TaxDT As DataTable
                                TaxDT = New IPAdmissionBLL().GetTaxRequiredParameter(hidipno.Value)
                                ' Row 0 of the tax requirement for this admission is read without
                                ' a count check.
                                hidTaxReq.Value = TaxDT.Rows(0).Item("taxreq").ToString()
                                hidsaltncode.Value = bill.Rows(0).Item("SA_CODE").ToString()
                                hidinsslno.Value = bill.Rows(0).Item("INS_SLNO").ToString()
                                ' The scheme flag is "Y" whenever SCHEME is non-empty and "N"
                                ' otherwise.
                                If bill.Rows(0).Item("SCHEME").ToString() = "" Then
                                    hidricscheme.Value = "N"
                                Else
                                    hidricscheme.Value = "Y"
                                End If

                                Dim opbill As New OPBillBLL
                                ' When the co-pay/deductible split is "Y", the top-up panel is
                                ' shown and the top-up customer is looked up by the top-up
                                ' insurance serial. If no customer is found, hidTopcucode and
                                ' txtCopayCustomer keep their earlier values.
                                If bill.Rows(0).Item("Dmc_Copayded_Split").ToString() = "Y" Then
                                    divTopup.Visible = True
                                    hidTopInsslno.Value = bill.Rows(0).Item("Dmc_Copayded_Insslno").ToString
                                    Dim TopDt As DataTable
                                    TopDt = opbill.Gettopupcust(hidTopInsslno.Value, CStr(Session("HoCode")))
                                    If TopDt.Rows.Count > 0 Then
                                        Dim topname As String = TopDt.Rows(0).Item("CUC_NAME").ToString
                                        Dim topcode As String = TopDt.Rows(0).Item("CU_CODE").ToString
                                        hidTopcucode.Value = topcode
                                        txtCopayCustomer.Value = topname
                                    End If
                                Else
                                    divTopup.Visible = False
                                End If
                                If (bill.Rows(0).Item("DMC_CACR").ToString() = "C") Then
                                    txttype.Value = "Cash"

                                ElseIf (bill.Rows(0).Item("DMC_CACR").ToString() = "R") Then
                                    txttype.Value = "Credit"

                                ElseIf (bill.Rows(0).Item("DMC_CACR").ToString() = "M") Then
                                    txttype.Value = "Complimentary"

                                End If
                                Dim Rinodt As DataTable
                                ' The reference number is fetched by the cash/credit code and the
                                ' hospital, and RICSLNO by the hospital alone. Row 0 is read from
                                ' each, so both lookups must return a row.
                                Rinodt = crobj.GET_RINO(CStr(bill.Rows(0).Item("DMC_CACR")), Session("HoCode").ToString())
                                txtrefno.Value = Rinodt.Rows(0).Item("RINO").ToString

                                txtrefdate.Value = _genFun.GetDateString(DateTime.Now, "dd/MM/yyyy")

                                Dim Ricslnodt As DataTable
                                Ricslnodt = crobj.GET_RICSLNO(Session("HoCode").ToString())
                                hidricslno.Value = Ricslnodt.Rows(0).Item("RICSLNO").ToString
                                'patient
                                txtptname.Value = bill.Rows(0).Item("PTC_PTNAME").ToString()
                                txtptno.Value = bill.Rows(0).Item("PT_NO").ToString()
                                txtage.Value = bill.Rows(0).Item("AGE").ToString()
                                If (bill.Rows(0).Item("PTC_SEX").ToString() = "M") Then
                                    txtsex.Value = "Male"

                                ElseIf (bill.Rows(0).Item("PTC_SEX").ToString() = "F") Then
                                    txtsex.Value = "Female"

                                Else
                                    txtsex.Value = ""

                                End If
                                ' The date conversions have their own Try so that a null or
                                ' malformed date is logged without stopping the load. If the
                                ' admission date fails, the discharge date line is skipped as
                                ' well.
                                Try
                                    txtadmdate.Value = _genFun.GetDateString(CDate(bill.Rows(0).Item("IPD_DATE")), "dd/MM/yyyy")
                                    txtdischrgdate.Value = _genFun.GetDateString(CDate(bill.Rows(0).Item("IPD_DISC")), "dd/MM/yyyy")
                                Catch ex As Exception
                                    _genFun.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , " + "Exception: " + ex.Message + " " + "Exception Path : " + System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
                                End Try

                                txtptsaltn.Value = bill.Rows(0).Item("SACALIAS").ToString()

                                txtdoctor.Value = "Dr." + bill.Rows(0).Item("DONAME").ToString()
                                txtcustmr.Value = bill.Rows(0).Item("CUC_NAME").ToString()
                                txtpolicy.Value = bill.Rows(0).Item("POLICYNAME").ToString()
                                txtpolicyno.Value = bill.Rows(0).Item("POLICYNO").ToString()
                                txtinsurance.Value = bill.Rows(0).Item("INSURANCE").ToString()
                                txtscheme.Value = bill.Rows(0).Item("SCHEME").ToString()

                                Dim CopayTable As DataTable
                                ' When the co-pay lookup returns Nothing or an empty table,
                                ' hidinsslno and hfcopabased keep their current values. When it
                                ' has rows, both are taken from the first row.
                                CopayTable = pharmacyBLL.GetCoPayDetailsFromPatInsurance(hidinsslno.Value, CStr(Session("HoCode")), Me.txtscheme.Value)

                                If CopayTable Is Nothing Then
                                    'leave previous value
                                ElseIf CopayTable.Rows.Count > 0 Then
                                    hidinsslno.Value = CopayTable.Rows(0).Item("ins_slno").ToString
                                    hfcopabased.Value = CopayTable.Rows(0).Item("IP_COPERBASEDON").ToString()
                                End If

                                Dim dtroom As DataTable
                                ' Unlike the reload path in Page_Load, each grid here is bound
                                ' even when its table is empty, which clears rows left from a
                                ' previous bill.
                                dtroom = roomrentfunc(Dt.Rows(0).Item("DMC_SLNO").ToString())
                                rptroomrent.DataSource = dtroom
                                rptroomrent.DataBind()

                                Dim dtservice As DataTable
                                dtservice = servicesfunc(Dt.Rows(0).Item("DMC_SLNO").ToString())
                                rptservices.DataSource = dtservice
                                rptservices.DataBind()

                                Dim Dvisit As DataTable
                                Dvisit = visitfunc(Dt.Rows(0).Item("DMC_SLNO").ToString())
                                rptvisit.DataSource = Dvisit
                                rptvisit.DataBind()

                                Dim Dpharm As DataTable
                                Dpharm = pharmfunc(Dt.Rows(0).Item("DMC_SLNO").ToString())
                                rptpharmacy.DataSource = Dpharm
                                rptpharmacy.DataBind()

                                Dim Dgeneral As DataTable
                                Dgeneral = genbillfunc(Dt.Rows(0).Item("DMC_SLNO").ToString())
                                rptgeneralbill.DataSource = Dgeneral
                                rptgeneralbill.DataBind()

                                Dim DsurTOP As DataTable
                                DsurTOP = Surgeryfunctop(Dt.Rows(0).Item("DMC_SLNO").ToString())
                                ' Cleared first so that a bill with no surgery rows does not keep
                                ' the previous bill's surgery serial. The value is then read from
                                ' the row at index 1, and it drives the bottom surgery grid, which
                                ' is queried with an empty serial when there are no top rows.
                                hidsrslno.Value = ""
                                If DsurTOP.Rows.Count > 0 Then
                                    hidsrslno.Value = DsurTOP.Rows(1).Item("mslno").ToString()
                                End If
                                rptsurgTop.DataSource = DsurTOP
                                rptsurgTop.DataBind()

                                Dim DsurBottom As DataTable
                                DsurBottom = Surgeryfunbottom(hidsrslno.Value)
                                rptsurgBottom.DataSource = DsurBottom
                                rptsurgBottom.DataBind()

                                ' The block is inserted only after every grid has loaded. If an
                                ' earlier step throws, the outer Catch logs the error and no block
                                ' is inserted.
                                InsertTransactionBlock()

                                ' Client state for a new note: the cancel flag is set to N and the
                                ' generate button is shown. The delete and search buttons are
                                ' dimmed and made unclickable.
                                _genFun.RunScript(Me, "$('#hidCancelFlag').val('N');", True)

                                _genFun.RunScript(Me, "  $('#btnGendiv').show(); $('#btnGen').show();", True)

                                _genFun.RunScript(Me, " $('#btndeletecreditnote').css({'pointer-events':'none','opacity':'0.5'});", True)
                                _genFun.RunScript(Me, " $('#btnsearchcreditnote').css({'pointer-events':'none','opacity':'0.5'});", True)
                            Else
                                resetcontrols()
                                _genFun.RunScript(Me, " ShowError('Warning', 'Bill not found');", True)
                            End If
                        Else
                            resetcontrols()
                            RemoveTransactionBlock()
                            _genFun.RunScript(Me, " ShowError('Warning', 'Cannot do IP credit note, Patient amount not fully collected');", True)

                        End If
                    Else
                        _genFun.RunScript(Me, " ShowError('Warning', '" + CheckBlock + "');", True)
                    End If
                Else
                    resetcontrols()
                    RemoveTransactionBlock()
                    _genFun.RunScript(Me, " ShowError('Warning', 'Bill not found. Cannot create credit note');", True)
                End If
            Else
                resetcontrols()
                RemoveTransactionBlock()
                _genFun.RunScript(Me, "ShowError('Warning','Please enter bill number')", True)
                txtbillno.Focus()
            End If
            ' These layout and formatting scripts run after every path inside the Try, warnings
            ' included, but not when the outer Catch runs.
            _genFun.RunScript(Me, "Tabsettings();", True)
            _genFun.RunScript(Me, "adjustHeight();", True)
            _genFun.RunScript(Me, "setPageNation();", True)
            _genFun.RunScript(Me, "converttodaecimal();", True)
        Catch ex As Exception
            _genFun.RunScript(Me, "ShowError('Error','Failed to load')", True)
            _genFun.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , " + "Exception: " + ex.Message + " " + "Exception Path : " + System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try

    End Sub

    ''' <summary>
    ''' Releases the block held for the bill serial currently in hiddmcslno.
    ''' </summary>
    Protected Sub btntransblockitem_ServerClick(sender As Object, e As EventArgs)
        RemoveTransactionBlock()
    End Sub

    ''' <summary>
    ''' The block is released before the reset, because it is keyed on hiddmcslno.
    ''' </summary>
    Protected Sub btnresetcontrols_ServerClick(sender As Object, e As EventArgs)
        RemoveTransactionBlock()
        resetcontrols()
    End Sub
    ''' <summary>
    ''' Registers a transaction block on the bill in hiddmcslno. It is keyed by the user, the client
    ''' IP, the web session and the screen code "CNGN", with the OS user and database session fields
    ''' sent empty. hidtransblockflag becomes "1" when the insert reports success and "0" otherwise.
    ''' </summary>
    Public Sub InsertTransactionBlock()
        Dim blockDto As New IPCreditNoteDto
        blockDto.trc_pkslno = hiddmcslno.Value.Trim()
        blockDto.trc_MACHINE = _genFun.GetClientIPAddress()
        blockDto.trc_EDUSCODE = Session("UserCode").ToString()
        blockDto.trc_OSUSER = ""
        blockDto.trn_orasid = ""
        blockDto.trn_oraserial = ""
        blockDto.trc_websessionid = Session.SessionID
        blockDto.trn_screen = "CNGN"
        Dim Flag As Boolean = crobj.InsertTransactionBlock(blockDto)
        If Flag = True Then
            hidtransblockflag.Value = "1"
        Else
            hidtransblockflag.Value = "0"
        End If
    End Sub
    ''' <summary>
    ''' The counterpart to InsertTransactionBlock, using the same key fields and screen code through
    ''' a new IPcreditnoteBLL instance. The flag becomes "0" on success and stays "1" on failure, so
    ''' it tracks whether this page still holds the block.
    ''' </summary>
    Public Sub RemoveTransactionBlock()
        Dim ObjIPCreditNote As New IPcreditnoteBLL
        Dim blockDto As New IPCreditNoteDto
        blockDto.trc_pkslno = hiddmcslno.Value.Trim()
        blockDto.trc_MACHINE = _genFun.GetClientIPAddress()
        blockDto.trc_EDUSCODE = Session("UserCode").ToString()
        blockDto.trc_websessionid = Session.SessionID
        blockDto.trn_screen = "CNGN"
        Dim Flag As Boolean = ObjIPCreditNote.RemoveTransactionBlock(blockDto)
        If Flag = True Then
            hidtransblockflag.Value = "0"
        Else
            hidtransblockflag.Value = "1"
        End If
    End Sub

End Class
