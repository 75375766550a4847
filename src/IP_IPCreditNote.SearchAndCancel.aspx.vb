Imports System.Data
Imports System.Data.SqlClient
Imports Cylaza.Mediware.CAS.Domain

Partial Public Class IP_IPCreditNote
    Inherits System.Web.UI.Page

    Public Sub resetcontrols()
        ' Clears every grid by binding each repeater to the page's dt field, so the binds below
        ' render whatever that table currently holds.
        rptroomrent.DataSource = dt
        rptservices.DataSource = dt
        rptvisit.DataSource = dt
        rptgeneralbill.DataSource = dt
        rptpharmacy.DataSource = dt
        rptsurgBottom.DataSource = dt
        rptsurgTop.DataSource = dt
        rptcrdetails.DataSource = dt
        rptsearch.DataSource = dt

        rptroomrent.DataBind()
        rptservices.DataBind()
        rptvisit.DataBind()
        rptgeneralbill.DataBind()
        rptpharmacy.DataBind()
        rptsurgBottom.DataBind()
        rptsurgTop.DataBind()
        rptcrdetails.DataBind()
        rptsearch.DataBind()

        txtbillno.Value = ""
        txtage.Value = ""
        txtcustmr.Value = ""
        txtdoctor.Value = ""
        txtinsurance.Value = ""
        txtpolicy.Value = ""
        txtpolicyno.Value = ""
        txtptname.Value = ""
        txtptno.Value = ""
        txtptsaltn.Value = ""
        txtrefdate.Value = ""
        txtremarks.Value = ""
        txtscheme.Value = ""
        txtsex.Value = ""
        txttype.Value = ""
        txtdischrgdate.Value = ""
        txtadmdate.Value = ""
        txtCopayCustomer.Value = ""

        ' The date field is reset to today in dd/MM/yyyy rather than cleared, because the cancel
        ' handler parses it in that format and compares it against the posting date.
        txtdisdate.Value = _genFun.GetDateString(DateTime.Now, "dd/MM/yyyy")
        txtchqnoPOP.Value = ""
        txtchqdatePOP.Value = ""
        txtaccnoPOP.Value = ""
        txtbanknmPOP.Value = ""
        cardnoPOP.Value = ""
        txtcardnmPOP.Value = ""
        txtexpdatePOP.Value = ""
        txtauthcodePOP.Value = ""
        ddlSwipePOP.SelectedIndex = 0
        ' The payment amounts go back to "0.00", and the resettozero client script then resets the
        ' matching browser-side state.
        txtcashPOP.Value = "0.00"
        txtcheqPOP.Value = "0.00"
        txtcreditPOP.Value = "0.00"
        txtpatpayPOP.Value = "0.00"
        _genFun.RunScript(Me, "resettozero();", True)
    End Sub

    Protected Sub srchbtnservr_Click(sender As Object, e As EventArgs)
        ' Each filter adds a fragment that starts with "And", so the condition is appended after
        ' an existing WHERE clause in SearchData; with no filters it stays empty.
        Dim Condition As String = ""
        If Srchbilldate.Value <> "" Then
            ' Spans the whole chosen day. For example, 05/03/2024 gives 05/03/2024 00:00:00 up to
            ' 05/03/2024 23:59:59.
            Condition += "And Iprefundmast.Rid_Date Between To_Date ('" & Srchbilldate.Value.Replace("'", "''") & " 00:00:00', 'dd/MM/yyyy hh24:mi:ss') "
            Condition += "And To_Date ('" & Srchbilldate.Value.Replace("'", "''") & " 23:59:59', 'dd/MM/yyyy hh24:mi:ss') "
        End If
        ' The bill and patient numbers have quotes removed, while the name, customer and insurance
        ' values have quotes doubled.
        If Srchbillno.Value <> "" Then Condition = Condition & "And Iprefundmast.Ri_No Like '%" & Srchbillno.Value.Replace("'", "") & "%' "
        If Srchptno.Value <> "" Then
            Dim patientBLL As New PatientBLL
            ' The converted patient number is written back into the search box, so the user sees
            ' the form actually searched.
            Srchptno.Value = patientBLL.PatientNumberConvert(Srchptno.Value.Trim())
            Condition = Condition & "And Disbillmast.Pt_No Like '%" & Srchptno.Value.Replace("'", "") & "%' "
        End If
        If Srchptname.Value <> "" Then Condition = Condition & "And Upper(Ipadmiss.Ptc_Ptname) Like '%" & Srchptname.Value.Replace("'", "''").ToUpper() & "%' "
        If cmbcust.Value <> "" Then Condition = Condition & "And Disbillmast.Cu_Code = '" & cmbcust.Value.Replace("'", "''") & "' "
        If cmbinsr.Value <> "" Then Condition = Condition & "And Patinsurance.In_Code = '" & cmbinsr.Value.Replace("'", "''") & "' "

        Dim dt As DataTable
        dt = crobj.SearchData(Condition)
        rptsearch.DataSource = dt
        rptsearch.DataBind()
        ' These client scripts re-run paging, tab and height setup and decimal formatting after
        ' the grid rebinds.
        _genFun.RunScript(Me, "setPageNationsearch();", True)
        _genFun.RunScript(Me, "Tabsettings();", True)
        _genFun.RunScript(Me, "adjustHeight();", True)
        _genFun.RunScript(Me, "setPageNation();", True)
        _genFun.RunScript(Me, "converttodaecimal();", True)
    End Sub

    Protected Sub delebtcreditnote_Click(sender As Object, e As EventArgs)
        Dim cancelResult As String = ""

        ' The net totals of all seven grids are summed and rounded to decimalcount places. Each
        ' hidden total must hold a number, or Convert.ToDecimal throws before any check runs.
        Dim totalamount As Decimal = Math.Round(Convert.ToDecimal(roomrentTOTNETAMNT.Value) + Convert.ToDecimal(servicesTOTNETAMNT.Value) + Convert.ToDecimal(visitTOTNETAMNT.Value) +
                                        Convert.ToDecimal(surgtopTOTNETAMNT.Value) + Convert.ToDecimal(surgbtmTOTNETAMNT.Value) + Convert.ToDecimal(generalTOTNETAMNT.Value) + Convert.ToDecimal(pharmTOTNETAMNT.Value), decimalcount)
        If hidCancelFlag.Value.Trim() = "Cancelled" Then
            _genFun.RunScript(Me, "ShowError('Warning','Bill already cancelled');", False)
        Else
            ' When the head office blocks posted data, cancelling is allowed only for dates after
            ' the last IPP posting date.
            Dim blockPostedData As String = crobj.Blockposteddata(Session("HoCode").ToString())
            Dim ipposteddtltab As DataTable = billBLL.GetAccountPostDetails(Session("HoCode").ToString())
            If blockPostedData = "Y" Then
                Dim dtdisdate As DateTime = New DateTime
                Dim dtcomppostdat As DateTime = New DateTime
                Dim Compdate As String = ""

                If ipposteddtltab.Rows.Count > 0 Then
                    ' Only rows flagged IPP count. The first such row's POD_DATE becomes the
                    ' cutoff.
                    Dim dr As DataRow() = ipposteddtltab.[Select]("POC_FLAG = 'IPP' ")
                    If dr.Count > 0 Then
                        ipposteddtltab = dr.CopyToDataTable()
                        Compdate = ipposteddtltab.Rows(0).Item("POD_DATE").ToString()
                    End If
                End If
                _genFun.ConvertToDate(txtdisdate.Value.Trim(), dtdisdate, "dd/MM/yyyy")
                _genFun.ConvertToDate(Compdate, dtcomppostdat, "dd/MM/yyyy")
                ' The comparison is inclusive. A date of 05/03 with a posting date of 05/03 is
                ' refused, and only 06/03 or later goes through.
                If dtdisdate <= dtcomppostdat Then
                    _genFun.RunScript(Me, "ShowError('Warning','Cannot cancel bill already posted into FA');", False)
                Else
                    cancelResult = crobj.Billcancel(hidselricslno.Value.Trim(), txtptno.Value.Trim(), Session("UserCode").ToString(), hfreason.Value.Trim(), hidcuscode.Value, txttype.Value, totalamount, txtbillno.Value)
                End If
            Else
                cancelResult = crobj.Billcancel(hidselricslno.Value, txtptno.Value.Trim(), Session("UserCode").ToString(), hfreason.Value.Trim(), hidcuscode.Value, txttype.Value, totalamount, txtbillno.Value)
            End If
            ' Billcancel returns "1" on success. Any other non-empty value is a failure. An empty
            ' result means the cancel was refused above, so only that warning shows.
            If cancelResult = "1" Then
                _genFun.RunScript(Me, "ShowError('Info','Data deleted successfully');", True)
                _genFun.RunScript(Me, "$('#lblcancel').show();", True)
            ElseIf cancelResult <> "" Then
                _genFun.RunScript(Me, "ShowError('Error','Failed to delete data');", True)
            End If
            ' The action buttons are hidden whether the cancel succeeded, failed or was refused
            ' for posting.
            _genFun.RunScript(Me, "$('#btnGendiv').hide();$('#btnSavediv').hide();$('#btnCanceldiv').hide();$('#btnCancel').hide();", True)
            ' Re-runs the search with the filters still in the search boxes, so the list reflects
            ' the new cancel state.
            srchbtnservr_Click(Nothing, Nothing)
        End If
    End Sub
End Class
