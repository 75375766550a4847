Imports System.Data
Imports System.Web
Imports System.Web.UI.WebControls
Imports Cylaza.Mediware.CAS.Domain
Imports Cylaza.Mediware.CAS.Core

Partial Class IP_IPCreditNote

    Inherits System.Web.UI.Page

#Region "Button Click"

    ''' <summary>
    ''' Builds one save request and sends it in a single crobj.savetomaster call. The header comes
    ''' from page fields, one detail entry comes per distinct CategoryCode in firstdt, and one item
    ''' entry comes per firstdt row. The fields read here, including firstdt and paramDT, must
    ''' already hold the credit note being saved.
    ''' </summary>
    Protected Sub saveserverbtn_Click(sender As Object, e As EventArgs)

        ' The shift check runs only when hdnUserShift is "Y". CheckUserShift returning "0" lets
        ' the save go on. Any other text is shown as a warning, the save button is shown again,
        ' and the method exits before a reference number is fetched or anything is saved.
        If hdnUserShift.Value = "Y" Then
            Dim errorshift As String = ""
            Dim dutyObj As New BillingBLL
            errorshift = dutyObj.CheckUserShift(DateTime.Now, Session("UserCode"), Session("HoCode"))
            If errorshift <> "0" Then
                ' Single quotes are stripped from the message because it is placed inside a quoted
                ' JavaScript string; a quote in it would end that literal early.
                _genFun.RunScript(Me, "ShowError('Warning','" & errorshift.Replace("'", "") & "');$('#btnSavediv').show();", False)
                _genFun.RunScript(Me, " $('#btnsearchcreditnote').css({'pointer-events':'none','opacity':'0.5'});", True)
                _genFun.RunScript(Me, "Tabsettings();", True)
                _genFun.RunScript(Me, "adjustHeight();", True)
                _genFun.RunScript(Me, "setPageNation();", True)
                _genFun.RunScript(Me, "converttodaecimal();", True)
                _genFun.RunScript(Me, "showfirsttab();", True)
                Exit Sub
            End If
        End If
        Dim retstr As String
        Dim dtGetRINO As DataTable = crobj.GET_RINO(cmbpaytype.Value, Session("HoCode").ToString)
        txtrefno.Value = dtGetRINO.Rows(0)("RINO").ToString
        Dim paramdto As New IPCreditNoteDto
        paramdto.DMC_SLNO = hiddmcslno.Value
        paramdto.CN_CODE = Session("IpCounter").ToString
        paramdto.IP_NO = hidipno.Value
        paramdto.MH_CODE = Session("HoCode").ToString
        paramdto.PT_NO = txtptno.Value
        paramdto.RI_NO = txtrefno.Value
        paramdto.RIC_SLNO = hidricslno.Value
        paramdto.RIC_ACCNO = txtaccnoPOP.Value
        paramdto.RIC_BANKNAME = txtbanknmPOP.Value
        paramdto.RIC_CACR = cmbpaytype.Value
        paramdto.RIC_CANCEL = ""
        paramdto.RIC_CARDNAME = txtcardnmPOP.Value
        paramdto.RIC_CARDNO = cardnoPOP.Value
        paramdto.RIC_CCAUTHCODE = txtauthcodePOP.Value
        paramdto.RIC_CHQNO = txtchqnoPOP.Value
        ' The financial year is taken from the first row of GET_FINYEAR, which must likewise
        ' return a row.
        paramdto.RIC_FINYEAR = crobj.GET_FINYEAR().Rows(0)("FINYEAR").ToString
        ' Single quotes are doubled, the SQL string-literal escaping convention, before the
        ' remarks go into the save request.
        paramdto.RIC_REMARKS = txtremarks.Value.Replace("'", "''")

        ' Card codes are set only when the card amount differs from zero formatted to
        ' hidDecimalcount places. For example, with 2 places the amount is compared with "0.00".
        ' The comparison is on text, so only that exact format counts as zero.
        If txtcreditPOP.Value <> FormatNumber(0, hidDecimalcount.Value) Then
            paramdto.SW_CODE = ddlSwipePOP.SelectedValue
            ' The selected swipe value is split on a comma: the part before it becomes BKC_CODE
            ' and the part after it becomes SW_CODE, so "12,3" gives 12 and 3. With no comma, both
            ' are set to Nothing, replacing the value assigned just above.
            Dim swipeParts As String() = ddlSwipePOP.SelectedValue.Split(",")
            If swipeParts.Length > 1 Then
                paramdto.BKC_CODE = swipeParts(0)
                paramdto.SW_CODE = swipeParts(1)
            Else
                paramdto.BKC_CODE = Nothing
                paramdto.SW_CODE = Nothing
            End If
        End If

        ' When tax is required, header tax totals are read from page fields with Val, which takes
        ' the leading number and gives 0 for empty text. Otherwise every tax total is zero.
        If hidTaxReq.Value = "Y" Then
            paramdto.TOTTAX = Val(txtTotTax.Value)
            paramdto.TOTTAXCH = Val(hidMainTotTaxCH.Value)
            paramdto.TOTTAXCR = Val(hidMainTotTaxCR.Value)
            paramdto.CGST = Val(hidMainCgst.Value)
            paramdto.CGSTCH = Val(hidMainCgstCH.Value)
            paramdto.CGSTCR = Val(hidMainCgstCR.Value)
            paramdto.SGST = Val(hidMainSgst.Value)
            paramdto.SGSTCH = Val(hidMainSgstCH.Value)
            paramdto.SGSTCR = Val(hidMainSgstCR.Value)
        Else
            paramdto.TOTTAX = 0.0
            paramdto.TOTTAXCH = 0.0
            paramdto.TOTTAXCR = 0.0
            paramdto.CGST = 0.0
            paramdto.CGSTCH = 0.0
            paramdto.CGSTCR = 0.0
            paramdto.SGST = 0.0
            paramdto.SGSTCH = 0.0
            paramdto.SGSTCR = 0.0
        End If

        ' The cheque date is re-emitted as "dd/MM/yyyy hh:mm:ss tt" text. If it cannot be parsed,
        ' the error is logged, RID_CHQDATE is left unset and the save continues.
        If txtchqdatePOP.Value <> "" Then
            Try
                paramdto.RID_CHQDATE = Convert.ToDateTime(txtchqdatePOP.Value).ToString("dd/MM/yyyy hh:mm:ss tt")
            Catch ex As Exception
                _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod.Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            End Try
        End If
        paramdto.RID_DATE = Now
        ' The card expiry date follows the same rule as the cheque date: it is reformatted, and a
        ' parse failure is logged without stopping the save.
        If txtexpdatePOP.Value <> "" Then
            Try
                paramdto.RID_EXPDATE = Convert.ToDateTime(txtexpdatePOP.Value).ToString("dd/MM/yyyy hh:mm:ss tt")
            Catch ex As Exception
                _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod.Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            End Try
        End If
        ' Header amounts are copied as the page totals hold them. The fields passed to
        ' Convert.ToDecimal below must hold numeric text, because that conversion throws on empty
        ' or non-numeric text.
        paramdto.RIN_BILL = generalTOTNETAMNT.Value
        paramdto.RIN_BILLDIS = generalTOTDSC.Value
        paramdto.RIN_CARD = txtcreditPOP.Value
        paramdto.RIN_CASH = txtcashPOP.Value
        paramdto.RIN_CHEQUE = txtcheqPOP.Value
        paramdto.RIN_CREDIT = txtcramnt.Value
        paramdto.RIN_DISCOUNT = txtdiscnt.Value
        paramdto.RIN_GROSS = txtgramnt.Value
        paramdto.RIN_NETAMT = txtnetamnt.Value
        paramdto.RIN_NONINSURED = txtnoninsured.Value
        paramdto.RIN_NURSING = Math.Round(0, decimalcount)
        paramdto.RIN_NURSINGDIS = Math.Round(0, decimalcount)
        paramdto.RIN_PHARMACY = pharmTOTNETAMNT.Value
        paramdto.RIN_PHARMACYDIS = pharmTOTDSC.Value
        paramdto.RIN_PTPAYABLE = txtpatpay.Value
        paramdto.RIN_ROOM = roomrentTOTNETAMNT.Value
        paramdto.RIN_ROOMDIS = roomrentTOTDSC.Value
        ' The round-off is gross minus discount minus net, rounded to decimalcount places. For
        ' example, 1000.40 - 0.00 - 1000.00 gives 0.40, and 1000.00 - 50.00 - 950.00 gives 0.
        paramdto.RIN_ROUND = Math.Round(System.Convert.ToDecimal(MainTOTGROSS.Value) - System.Convert.ToDecimal(MainTOTDSC.Value) - System.Convert.ToDecimal(MainTOTNETAMNT.Value), decimalcount)
        paramdto.RIN_SERVICE = servicesTOTNETAMNT.Value
        paramdto.RIN_SERVICEDIS = servicesTOTDSC.Value
        ' Surgery combines the top and bottom surgery grids. For example, net totals of 1500 and
        ' 500 give 2000; the discounts are combined the same way.
        paramdto.RIN_SURGERY = Math.Round(System.Convert.ToDecimal(surgtopTOTNETAMNT.Value) + System.Convert.ToDecimal(surgbtmTOTNETAMNT.Value), decimalcount)
        paramdto.RIN_SURGERYDIS = Math.Round(System.Convert.ToDecimal(surgtopTOTDSC.Value) + System.Convert.ToDecimal(surgbtmTOTDSC.Value), decimalcount)
        ' Total copayment is the sum of the copay totals of all seven grids: room rent, services,
        ' visits, both surgery grids, general and pharmacy.
        paramdto.RIN_TOTCOPAYMENT = Math.Round(System.Convert.ToDecimal(roomrentTOTCOPAY.Value) + System.Convert.ToDecimal(servicesTOTCOPAY.Value) + System.Convert.ToDecimal(visitTOTCOPAY.Value) + System.Convert.ToDecimal(surgtopTOTCOPAY.Value) + System.Convert.ToDecimal(surgbtmTOTCOPAY.Value) + System.Convert.ToDecimal(generalTOTCOPAY.Value) + System.Convert.ToDecimal(pharmTOTCOPAY.Value), decimalcount)
        paramdto.RIN_VISIT = visitTOTNETAMNT.Value
        paramdto.RIN_VISITDIS = visitTOTDSC.Value
        paramdto.CU_CODE = hidcuscode.Value
        paramdto.US_CODE = Session("UserCode").ToString
        ' The top-up split fields are filled only when a top-up insurance serial is present;
        ' otherwise they are left unset on the request.
        If hidTopInsslno.Value <> "" Then
            paramdto.RIC_COPAYDED_SPLIT = "Y"
            paramdto.RIC_COPAYDED_CUCODE = hidTopcucode.Value
            paramdto.RIN_COPAYDED_CREDIT = txtTopupCredit.Value
        End If


        ' This takes the distinct CategoryCode values of firstdt in order of first appearance.
        ' Each value yields exactly one detail entry, whose totals come from all firstdt rows with
        ' that code.
        Dim summarydt As DataTable = firstdt.DefaultView.ToTable(True, "CategoryCode")
        ' Every category rescans all of firstdt, so the accumulators declared below restart at
        ' zero for each category.
        For cntsec = 0 To summarydt.Rows.Count - 1
            Dim paramdtodetl As New IPCreditNoteroomdetlDto

            Dim Pharmagross As Decimal = 0
            Dim Pharmadisamt As Decimal = 0

            Dim nursinggross As Decimal = 0
            Dim nursingDiscount As Decimal = 0

            Dim visitgrosorg As Decimal = 0
            Dim visitdisorg As Decimal = 0
            Dim roomgross As Decimal = 0
            Dim roomdis As Decimal = 0
            Dim servicegross As Decimal = 0
            Dim servicedis As Decimal = 0
            Dim generalgross As Decimal = 0
            Dim generaldis As Decimal = 0
            Dim surgerytopgross As Decimal = 0
            Dim surgerytopdis As Decimal = 0

            Dim totgross As Decimal = 0
            Dim totdiscount As Decimal = 0
            Dim totnetamt As Decimal = 0
            Dim totorgamnt As Decimal = 0
            Dim Category As String = ""
            Dim CategoryId As String = ""
            Dim copayamnt As Decimal = 0
            Dim noninsuredamnt As Decimal = 0

            Dim tottaxpc As Double = 0
            Dim tottaxchpc As Double = 0
            Dim tottaxcrpc As Double = 0
            Dim TotCGSTPC As Double = 0
            Dim TotCGSTCHPC As Double = 0
            Dim TotCGSTCRPC As Double = 0
            Dim TotSGSTPC As Double = 0
            Dim TotSGSTCHPC As Double = 0
            Dim TotSGSTCRPC As Double = 0
            ' Money totals are summed as Decimal, and the tax totals as Double.
            For frst = 0 To firstdt.Rows.Count - 1
                If firstdt.Rows(frst).Item("CategoryCode").ToString = summarydt.Rows(cntsec).Item("CategoryCode").ToString Then
                    totnetamt = totnetamt + System.Convert.ToDecimal(firstdt.Rows(frst).Item("netamnt").ToString)
                    totdiscount = totdiscount + System.Convert.ToDecimal(firstdt.Rows(frst).Item("discount").ToString)
                    totgross = totgross + System.Convert.ToDecimal(firstdt.Rows(frst).Item("Grossamnt").ToString)
                    ' The original amount sums rate times quantity over the category's rows, for
                    ' example 3 * 1000 + 2 * 500 = 4000. It feeds RIN_GROSS and the per-type gross
                    ' fields.
                    totorgamnt = totorgamnt + (System.Convert.ToDecimal(firstdt.Rows(frst).Item("RIN_RATE").ToString) * System.Convert.ToDecimal(firstdt.Rows(frst).Item("RIN_QTY").ToString))
                    tottaxpc += System.Convert.ToDouble(firstdt.Rows(frst).Item("tottax").ToString)
                    tottaxchpc += System.Convert.ToDouble(firstdt.Rows(frst).Item("tottaxch").ToString)
                    tottaxcrpc += System.Convert.ToDouble(firstdt.Rows(frst).Item("tottaxcr").ToString)
                    TotCGSTPC += System.Convert.ToDouble(firstdt.Rows(frst).Item("cgst").ToString)
                    TotCGSTCHPC += System.Convert.ToDouble(firstdt.Rows(frst).Item("cgstch").ToString)
                    TotCGSTCRPC += System.Convert.ToDouble(firstdt.Rows(frst).Item("cgstcr").ToString)
                    TotSGSTPC += System.Convert.ToDouble(firstdt.Rows(frst).Item("sgst").ToString)
                    TotSGSTCHPC += System.Convert.ToDouble(firstdt.Rows(frst).Item("sgstch").ToString)
                    TotSGSTCRPC += System.Convert.ToDouble(firstdt.Rows(frst).Item("sgstcr").ToString)

                    ' Category and CategoryId keep the values of the last matching row; CategoryId
                    ' always equals the group key.
                    Category = firstdt.Rows(frst).Item("Category").ToString
                    CategoryId = firstdt.Rows(frst).Item("CategoryCode").ToString
                    copayamnt = copayamnt + CDec(firstdt.Rows(frst).Item("RIN_COPAYMENT").ToString)


                    ' Each branch copies the running category totals, not just this row's amounts.
                    ' So the field for the type of the latest matched row holds everything summed
                    ' so far. For example, two ROM rows of 3 * 1000 and 1 * 500 leave roomgross at
                    ' 3500. Pharmacy takes the net total rather than rate times quantity, and an
                    ' unlisted rictype updates no type field.
                    If firstdt.Rows(frst).Item("rictype").ToString = "ROM" Then
                        roomgross = totorgamnt
                        roomdis = totdiscount
                    ElseIf firstdt.Rows(frst).Item("rictype").ToString = "SVR" Then
                        servicegross = totorgamnt
                        servicedis = totdiscount
                    ElseIf firstdt.Rows(frst).Item("rictype").ToString = "IPV" Then
                        visitgrosorg = totorgamnt
                        visitdisorg = totdiscount
                    ElseIf firstdt.Rows(frst).Item("rictype").ToString = "BIL" Then
                        generalgross = totorgamnt
                        generaldis = totdiscount
                    ElseIf firstdt.Rows(frst).Item("rictype").ToString = "PHY" Then
                        Pharmagross = totnetamt
                        Pharmadisamt = totdiscount
                    ElseIf firstdt.Rows(frst).Item("rictype").ToString = "SUG" Then
                        surgerytopgross = totorgamnt
                        surgerytopdis = totdiscount
                    End If


                    ' Only lines whose scheme is "N" add their net amount to the non-insured
                    ' total.
                    If firstdt.Rows(frst).Item("rpcscheme").ToString = "N" Then
                        noninsuredamnt = noninsuredamnt + System.Convert.ToDecimal(firstdt.Rows(frst).Item("netamnt").ToString)
                    End If
                End If
            Next

            paramdtodetl.MH_CODE = Session("HoCode").ToString
            paramdtodetl.PC_CODE = CategoryId
            paramdtodetl.RIN_NONINSURED = noninsuredamnt
            paramdtodetl.RIC_CACR = cmbpaytype.Value
            paramdtodetl.RIC_CANCEL = "N"
            paramdtodetl.RIC_SLNO = hidricslno.Value
            paramdtodetl.RID_DATE = Now
            paramdtodetl.RIN_BILL = generalgross
            paramdtodetl.RIN_BILLDIS = generaldis

            ' The category credit is net minus copay, and patient payable is non-insured plus
            ' copay. For example, net 2000, copay 200 and non-insured 500 give credit 1800 and
            ' payable 700.
            paramdtodetl.RIN_CREDIT = totnetamt - copayamnt
            paramdtodetl.RIN_DISCOUNT = totdiscount
            paramdtodetl.RIN_GROSS = totorgamnt

            paramdtodetl.RIN_NETAMT = totnetamt
            paramdtodetl.RIN_NURSING = nursinggross
            paramdtodetl.RIN_NURSINGDIS = nursingDiscount
            paramdtodetl.RIN_PHARMACY = Pharmagross
            paramdtodetl.RIN_PHARMACYDIS = Pharmadisamt
            paramdtodetl.RIN_PTPAYABLE = paramdtodetl.RIN_NONINSURED + copayamnt
            paramdtodetl.RIN_ROOM = roomgross
            paramdtodetl.RIN_ROOMDIS = roomdis
            paramdtodetl.RIN_SERVICE = servicegross
            paramdtodetl.RIN_SERVICEDIS = servicedis
            paramdtodetl.RIN_SURGERY = surgerytopgross
            paramdtodetl.RIN_SURGERYDIS = surgerytopdis
            paramdtodetl.RIN_TOTCOPAYMENT = copayamnt
            paramdtodetl.RIN_VISIT = visitgrosorg
            paramdtodetl.RIN_VISITDIS = visitdisorg
            ' Category tax sums are sent as text when tax is required, and as zero otherwise.
            If hidTaxReq.Value = "Y" Then
                paramdtodetl.RIN_TOTTAX = tottaxpc.ToString
                paramdtodetl.RIN_TOTTAXCH = tottaxchpc.ToString
                paramdtodetl.RIN_TOTTAXCR = tottaxcrpc.ToString
                paramdtodetl.RIN_CGST = TotCGSTPC.ToString
                paramdtodetl.RIN_CGSTCH = TotCGSTCHPC.ToString
                paramdtodetl.RIN_CGSTCR = TotCGSTCRPC.ToString
                paramdtodetl.RIN_SGST = TotSGSTPC.ToString
                paramdtodetl.RIN_SGSTCH = TotSGSTCHPC.ToString
                paramdtodetl.RIN_SGSTCR = TotSGSTCRPC.ToString
            Else
                paramdtodetl.RIN_TOTTAX = 0
                paramdtodetl.RIN_TOTTAXCH = 0
                paramdtodetl.RIN_TOTTAXCR = 0
                paramdtodetl.RIN_CGST = 0
                paramdtodetl.RIN_CGSTCH = 0
                paramdtodetl.RIN_CGSTCR = 0
                paramdtodetl.RIN_SGST = 0
                paramdtodetl.RIN_SGSTCH = 0
                paramdtodetl.RIN_SGSTCR = 0
            End If
            ' Detail entries are only collected here; nothing is written until savetomaster runs
            ' with the whole request.
            paramdto.detailList.Add(paramdtodetl)
        Next

        ' In a second pass, each firstdt row becomes one item entry in row order, with RIN_SL
        ' taken from that row's Slno.
        For cntsec = 0 To firstdt.Rows.Count - 1

            Dim detlitmdto As New IPCreditNoteroomitemdetlDto
            detlitmdto.CN_CODE = Session("IpCounter").ToString
            detlitmdto.DMC_SLNO = hiddmcslno.Value

            ' Surgery lines take their doctor from the row's srdocode, and all other lines use the
            ' page's hiddocode.
            If firstdt.Rows(cntsec).Item("rictype").ToString = "SUG" Then
                detlitmdto.DO_CODE = firstdt.Rows(cntsec).Item("srdocode").ToString
            Else
                detlitmdto.DO_CODE = hiddocode.Value
            End If

            detlitmdto.INS_SLNO = hidinsslno.Value
            detlitmdto.IP_NO = hidipno.Value


            ' The OU_CODE of every item comes from the first row of paramDT, so paramDT must hold
            ' at least one row.
            detlitmdto.OU_CODE = paramDT.Rows(0).Item("OU_CODE").ToString
            detlitmdto.PC_CODE = firstdt.Rows(cntsec).Item("CategoryCode").ToString
            detlitmdto.PD_CODE = firstdt.Rows(cntsec).Item("PD_CODE").ToString
            detlitmdto.ITC_DOCNO = firstdt.Rows(cntsec).Item("ITC_DOCNO").ToString
            detlitmdto.ITC_DOCTYPE = firstdt.Rows(cntsec).Item("ITC_DOCTYPE").ToString
            detlitmdto.RI_NO = txtrefno.Value
            detlitmdto.RIC_CACR = cmbpaytype.Value
            detlitmdto.RIC_CANCEL = "N"
            detlitmdto.RIC_HOUR = firstdt.Rows(cntsec).Item("RIC_HOUR").ToString
            detlitmdto.RIC_SCHEME = firstdt.Rows(cntsec).Item("rpcscheme").ToString
            detlitmdto.RIC_SLNO = hidricslno.Value
            detlitmdto.RIC_TYPE = firstdt.Rows(cntsec).Item("rictype").ToString
            ' For surgery lines the stored actual rate is kept even when blank. For other lines, a
            ' blank or whitespace-only actual rate falls back to RIN_RATE.
            If firstdt.Rows(cntsec).Item("rictype").ToString = "SUG" Then
                detlitmdto.RID_ACTUALRATE = firstdt.Rows(cntsec).Item("RID_ACTUALRATE").ToString
            Else
                If firstdt.Rows(cntsec).Item("RID_ACTUALRATE").ToString.Trim.Length > 0 Then
                    detlitmdto.RID_ACTUALRATE = firstdt.Rows(cntsec).Item("RID_ACTUALRATE").ToString
                Else
                    detlitmdto.RID_ACTUALRATE = firstdt.Rows(cntsec).Item("RIN_RATE").ToString
                End If
            End If

            detlitmdto.RID_DATE = Now
            detlitmdto.RIN_COPAYMENT = firstdt.Rows(cntsec).Item("RIN_COPAYMENT").ToString
            detlitmdto.RIN_COPAYMENTPER = firstdt.Rows(cntsec).Item("RIN_COPAYMENTPER").ToString
            ' A line's credit is its net minus its copay, whatever its scheme.
            detlitmdto.RIN_CREDIT = System.Convert.ToDecimal(firstdt.Rows(cntsec).Item("netamnt").ToString) - System.Convert.ToDecimal(firstdt.Rows(cntsec).Item("RIN_COPAYMENT").ToString)
            detlitmdto.RIN_DISAMT = firstdt.Rows(cntsec).Item("discount").ToString
            detlitmdto.RIN_DISPER = firstdt.Rows(cntsec).Item("RIN_DISPER").ToString
            detlitmdto.RIN_GROSS = firstdt.Rows(cntsec).Item("Grossamnt").ToString
            detlitmdto.RIN_MODULESLNO = firstdt.Rows(cntsec).Item("RIN_MODULESLNO").ToString
            detlitmdto.RIN_NETAMT = firstdt.Rows(cntsec).Item("netamnt").ToString
            Dim noninsured As Double = 0
            ' Patient payable is the full net for scheme "N" lines plus the copay. For example,
            ' net 500 with copay 50 gives 550 for a non-insured line and 50 for an insured one.
            If firstdt.Rows(cntsec).Item("rpcscheme").ToString = "N" Then
                noninsured = System.Convert.ToDouble(firstdt.Rows(cntsec).Item("netamnt"))
            Else
                noninsured = 0
            End If
            detlitmdto.RIN_PTPAYABLE = noninsured + System.Convert.ToDecimal(firstdt.Rows(cntsec).Item("RIN_COPAYMENT").ToString)
            detlitmdto.RIN_QTY = firstdt.Rows(cntsec).Item("RIN_QTY").ToString
            detlitmdto.RIN_RATE = firstdt.Rows(cntsec).Item("RIN_RATE").ToString
            detlitmdto.RIN_SL = firstdt.Rows(cntsec).Item("Slno").ToString
            detlitmdto.RIN_UNIT = firstdt.Rows(cntsec).Item("RIN_UNIT").ToString
            detlitmdto.RMC_OCCUPBY = firstdt.Rows(cntsec).Item("RMC_OCCUPBY").ToString
            detlitmdto.RT_CODE = firstdt.Rows(cntsec).Item("RT_CODE").ToString
            detlitmdto.US_CODE = Session("UserCode").ToString
            detlitmdto.MH_CODE = Session("HoCode").ToString
            detlitmdto.sr_code = firstdt.Rows(cntsec).Item("srcode").ToString
            detlitmdto.BMC_CNT = firstdt.Rows(cntsec).Item("BMCCNT").ToString
            detlitmdto.VS_CODE = firstdt.Rows(cntsec).Item("VS_CODE").ToString
            detlitmdto.SR_FEE = firstdt.Rows(cntsec).Item("SR_FEE").ToString
            ' With tax required and hidTax "N", the line's tax amounts are kept but the tax code,
            ' percent and split percent are cleared. With tax required and any other hidTax value,
            ' all of them come from the row. Without tax required, every tax field is zero or
            ' empty.
            If hidTaxReq.Value = "Y" Then
                If hidTax.Value = "N" Then
                    detlitmdto.RIN_TAXCODE = ""
                    detlitmdto.RIN_TAXPER = 0
                    detlitmdto.RIN_TOTTAX = firstdt.Rows(cntsec).Item("tottax").ToString
                    detlitmdto.RIN_TOTTAXCH = firstdt.Rows(cntsec).Item("tottaxch").ToString
                    detlitmdto.RIN_TOTTAXCR = firstdt.Rows(cntsec).Item("tottaxcr").ToString
                    detlitmdto.RIN_CGST = firstdt.Rows(cntsec).Item("cgst").ToString
                    detlitmdto.RIN_CGSTCH = firstdt.Rows(cntsec).Item("cgstch").ToString
                    detlitmdto.RIN_CGSTCR = firstdt.Rows(cntsec).Item("cgstcr").ToString
                    detlitmdto.RIN_SGST = firstdt.Rows(cntsec).Item("sgst").ToString
                    detlitmdto.RIN_SGSTCH = firstdt.Rows(cntsec).Item("sgstch").ToString
                    detlitmdto.RIN_SGSTCR = firstdt.Rows(cntsec).Item("sgstcr").ToString
                    detlitmdto.RIN_TAXSPLITPER = ""
                Else
                    detlitmdto.RIN_TAXCODE = firstdt.Rows(cntsec).Item("taxcode").ToString
                    detlitmdto.RIN_TAXPER = firstdt.Rows(cntsec).Item("taxper").ToString
                    detlitmdto.RIN_TOTTAX = firstdt.Rows(cntsec).Item("tottax").ToString
                    detlitmdto.RIN_TOTTAXCH = firstdt.Rows(cntsec).Item("tottaxch").ToString
                    detlitmdto.RIN_TOTTAXCR = firstdt.Rows(cntsec).Item("tottaxcr").ToString
                    detlitmdto.RIN_CGST = firstdt.Rows(cntsec).Item("cgst").ToString
                    detlitmdto.RIN_CGSTCH = firstdt.Rows(cntsec).Item("cgstch").ToString
                    detlitmdto.RIN_CGSTCR = firstdt.Rows(cntsec).Item("cgstcr").ToString
                    detlitmdto.RIN_SGST = firstdt.Rows(cntsec).Item("sgst").ToString
                    detlitmdto.RIN_SGSTCH = firstdt.Rows(cntsec).Item("sgstch").ToString
                    detlitmdto.RIN_SGSTCR = firstdt.Rows(cntsec).Item("sgstcr").ToString
                    detlitmdto.RIN_TAXSPLITPER = firstdt.Rows(cntsec).Item("splitper").ToString
                End If
            Else
                detlitmdto.RIN_TAXCODE = ""
                detlitmdto.RIN_TAXPER = 0
                detlitmdto.RIN_TOTTAX = 0
                detlitmdto.RIN_TOTTAXCH = 0
                detlitmdto.RIN_TOTTAXCR = 0

                detlitmdto.RIN_CGST = 0
                detlitmdto.RIN_CGSTCH = 0
                detlitmdto.RIN_CGSTCR = 0
                detlitmdto.RIN_SGST = 0
                detlitmdto.RIN_SGSTCH = 0
                detlitmdto.RIN_SGSTCR = 0

                detlitmdto.RIN_TAXSPLITPER = ""
            End If

            paramdto.itemdetailList.Add(detlitmdto)
        Next
        ' Only the exact reply "saved" counts as success; it resets the controls and calls
        ' RemoveTransactionBlock. Any other reply shows a generic error and leaves the entered
        ' data in place.
        retstr = crobj.savetomaster(paramdto)

        If retstr = "saved" Then
            _genFun.RunScript(Me, " ShowError('Info', 'Data saved successfully');", True)
            resetcontrols()
            RemoveTransactionBlock()
        Else
            _genFun.RunScript(Me, " ShowError('Error', 'Failed to save data');", True)
        End If

        ' These layout scripts run after both success and failure. Here the first tab is hidden
        ' and btnGen is hidden, while the shift-failure path above shows the first tab instead.
        _genFun.RunScript(Me, "Tabsettings();", True)
        _genFun.RunScript(Me, "adjustHeight();", True)
        _genFun.RunScript(Me, "setPageNation();", True)
        _genFun.RunScript(Me, "converttodaecimal();", True)
        _genFun.RunScript(Me, "hidefirsttab();", True)
        _genFun.RunScript(Me, " $('#btnGen').hide();", True)
    End Sub

#End Region


End Class
