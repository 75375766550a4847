' Builds the rows for the credit-note grids from two sources fetched through crobj for one
' dmcslno: general bill lines and surgery lines. genbillfunc groups the bill lines by BM_NO. For
' each bill it emits a bold header row, then numbered detail rows for lines that still have a
' positive outstanding amount, with net and balance worked out after discount, optional co-payment
' and earlier credit notes. Surgeryfunctop emits one header row and then one numbered row per
' surgery line, taking off an already-refunded amount that it looks up per category. Each method
' also writes a taxonnet value into a page hidden field, and both return a table with no columns
' when the fetch returns no rows.
Imports System.Data
Imports Cylaza.Mediware.CAS.Domain

Partial Class IP_IPCreditNote
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Returns one table that mixes header rows and detail rows; the cspan, display and HStyle
    ''' columns tell the two kinds apart for the bound markup. The refund-entry columns (RefQty2,
    ''' RefRate, Discount, refNetAmnt, copay) start at zero.
    ''' </summary>
    Function genbillfunc(ByVal dmcslno As String) As DataTable
        Dim gen As New DataTable
        Dim billIndex As Integer = 0
        Dim dtgen, dtgroup As DataTable

        dtgen = crobj.FetchGenbillDetails(dmcslno)

        ' Distinct BM_NO values, in order of first appearance, drive the outer loop. All of dtgen
        ' is rescanned for each bill, so the work grows as bills times lines, and within a bill
        ' the lines keep their fetch order.
        dtgroup = dtgen.DefaultView.ToTable(True, "BM_NO")
        ' When the fetch is empty, the columns are never added, so callers get a table with no
        ' columns. When rows exist but none pass the filter below, the table has columns but no
        ' rows.
        If dtgen.Rows.Count > 0 Then
            gen.Columns.Add("Slno")
            gen.Columns.Add("Category")
            gen.Columns.Add("CategoryCode")
            gen.Columns.Add("Procedures")
            gen.Columns.Add("RefQty")
            gen.Columns.Add("BalQty")
            gen.Columns.Add("Rate")
            gen.Columns.Add("DisP")
            gen.Columns.Add("NetAmnt")
            gen.Columns.Add("Balance")
            gen.Columns.Add("RefQty2")
            gen.Columns.Add("RefRate")
            gen.Columns.Add("Discount")
            gen.Columns.Add("refNetAmnt")
            gen.Columns.Add("copayperc")
            gen.Columns.Add("copay")
            gen.Columns.Add("cspan")
            gen.Columns.Add("display")
            gen.Columns.Add("HStyle")
            gen.Columns.Add("pdcode")
            gen.Columns.Add("mslno")
            gen.Columns.Add("rpcscheme")
            gen.Columns.Add("bmc_cnt")
            gen.Columns.Add("deductperc")
            gen.Columns.Add("ric_slno")
            gen.Columns.Add("taxdesc")
            gen.Columns.Add("taxcode")
            gen.Columns.Add("taxper")
            gen.Columns.Add("tottax")
            gen.Columns.Add("tottaxch")
            gen.Columns.Add("tottaxcr")
            gen.Columns.Add("cgst")
            gen.Columns.Add("cgstch")
            gen.Columns.Add("cgstcr")
            gen.Columns.Add("sgst")
            gen.Columns.Add("sgstch")
            gen.Columns.Add("sgstcr")
            gen.Columns.Add("splitper")
            Dim i As Integer
            ' j numbers detail rows across all bills without resetting per bill. Header rows do
            ' not use a number.
            Dim j As Integer = 1

            For billIndex = 0 To dtgroup.Rows.Count - 1
                ' The header is written lazily, so a bill whose lines are all fully credited gets
                ' no header at all.
                Dim headerAdded As Integer = 0
                For i = 0 To dtgen.Rows.Count - 1
                    If dtgen.Rows(i)("BM_NO").ToString = dtgroup.Rows(billIndex)("BM_NO").ToString Then
                        Dim Refqty As Integer
                        ' A null REFQTY counts as nothing refunded yet.
                        If Not IsDBNull(dtgen.Rows(i)("REFQTY")) Then
                            Refqty = CInt(dtgen.Rows(i)("REFQTY"))
                        Else
                            Refqty = 0
                        End If
                        ' Keeps a line only if (PDN_QTY - Refqty) * PDN_RATE - BMN_DISAMT -
                        ' BMN_IPCRNOTEAMT > 0. For example, qty 5, refqty 2, rate 100, disamt 30
                        ' and credit-note 50 give 300 - 30 - 50 = 220, so the line is shown. This
                        ' filter uses the stored discount amount, while the net below recomputes
                        ' the discount from BMN_DISPER.
                        If (((Convert.ToDouble(dtgen.Rows(i)("PDN_QTY").ToString) - Refqty) * Convert.ToDouble(dtgen.Rows(i)("PDN_RATE"))) - Convert.ToDouble(dtgen.Rows(i)("BMN_DISAMT").ToString) - Convert.ToDouble(dtgen.Rows(i)("BMN_IPCRNOTEAMT").ToString)) > 0 Then
                            If headerAdded = 0 Then
                                Dim drgen1 As DataRow
                                drgen1 = gen.NewRow
                                ' Slno holds the bill label and its date instead of a number, and
                                ' the category comes from the first qualifying line of the bill.
                                ' All other columns of the header stay null.
                                drgen1("Slno") = "Bill# : " + dtgroup.Rows(billIndex)("BM_NO").ToString + " On " + _genFun.GetDateString(CDate(dtgen.Rows(i)("BMD_DATE")), "dd/MM/yyyy")
                                drgen1("CategoryCode") = dtgen.Rows(i)("pc_code").ToString
                                drgen1("Category") = dtgen.Rows(i)("PC_DESC").ToString
                                drgen1("cspan") = "13"
                                drgen1("HStyle") = "font-weight:bold; font-size:14px"
                                drgen1("display") = "none"
                                gen.Rows.Add(drgen1)
                                headerAdded = 1
                            End If
                            Dim dr As DataRow
                            dr = gen.NewRow
                            dr("Slno") = j
                            dr("Category") = dtgen.Rows(i)("PC_DESC").ToString
                            dr("CategoryCode") = dtgen.Rows(i)("pc_code").ToString
                            dr("Procedures") = dtgen.Rows(i)("PDC_DESC").ToString
                            ' RefQty keeps the raw text, so a null shows as empty, while BalQty
                            ' uses the zeroed Refqty.
                            dr("RefQty") = dtgen.Rows(i)("REFQTY").ToString
                            dr("BalQty") = CDbl(dtgen.Rows(i)("PDN_QTY").ToString) - Refqty
                            dr("Rate") = dtgen.Rows(i)("PDN_RATE").ToString
                            dr("DisP") = dtgen.Rows(i)("BMN_DISPER").ToString
                            Dim amount, Dis As Decimal
                            ' With co-payment basis "D", the discount applies only to the part
                            ' left after the co-payment share. Example: balance qty 3 at rate 100
                            ' = 300, co-pay 20% = 60, discount 10% of 240 = 24. Otherwise the
                            ' discount is 10% of the full 300 = 30. The co-payment amount is only
                            ' used here and is not stored in the row.
                            If hfcopabased.Value = "D" Then
                                amount = New Decimal((Convert.ToDouble(dtgen.Rows(i)("PDN_QTY").ToString) - Refqty) * Convert.ToDouble(dtgen.Rows(i)("PDN_RATE")) * Convert.ToDouble(dtgen.Rows(i)("RPN_COPAYMENTPER")) / 100)
                                Dis = New Decimal((((Convert.ToDouble(dtgen.Rows(i)("PDN_QTY").ToString) - Refqty) * Convert.ToDouble(dtgen.Rows(i)("PDN_RATE"))) - Convert.ToDouble(amount)) * Convert.ToDouble(dtgen.Rows(i)("BMN_DISPER")) / 100)
                            Else
                                Dis = New Decimal((Convert.ToDouble(dtgen.Rows(i)("PDN_QTY").ToString) - Refqty) * Convert.ToDouble(dtgen.Rows(i)("PDN_RATE")) * Convert.ToDouble(dtgen.Rows(i)("BMN_DISPER")) / 100)
                            End If
                            ' Net is balance quantity times rate minus the recomputed discount,
                            ' e.g. 300 - 24 = 276. Balance also subtracts earlier credit notes,
                            ' e.g. 276 - 50 = 226. Both are stored as doubles in text columns.
                            dr("NetAmnt") = ((Convert.ToDouble(dtgen.Rows(i)("PDN_QTY").ToString) - Refqty) * Convert.ToDouble(dtgen.Rows(i)("PDN_RATE"))) - CDbl(Convert.ToDouble(Dis).ToString)
                            dr("Balance") = ((Convert.ToDouble(dtgen.Rows(i)("PDN_QTY").ToString) - Refqty) * Convert.ToDouble(dtgen.Rows(i)("PDN_RATE"))) - CDbl(Convert.ToDouble(Dis).ToString) - Convert.ToDouble(dtgen.Rows(i)("BMN_IPCRNOTEAMT").ToString)
                            ' Refund fields start at zero so each line begins with nothing
                            ' credited.
                            dr("RefQty2") = "0"
                            dr("RefRate") = "0.00"
                            dr("Discount") = "0.00"
                            dr("refNetAmnt") = "0.00"
                            dr("copay") = "0.00"
                            ' The co-payment percentage is stored as text, while the co-payment
                            ' amount column stays at "0.00".
                            dr("copayperc") = dtgen.Rows(i)("RPN_COPAYMENTPER").ToString
                            dr("cspan") = "1"
                            dr("display") = ""
                            dr("HStyle") = ""
                            dr("pdcode") = dtgen.Rows(i)("PD_CODE").ToString
                            dr("mslno") = dtgen.Rows(i)("BMC_SLNO").ToString
                            dr("rpcscheme") = dtgen.Rows(i)("RPC_SCHEME").ToString
                            dr("deductperc") = dtgen.Rows(i)("BMN_DEDUCTPER").ToString
                            dr("bmc_cnt") = dtgen.Rows(i)("bmc_cnt").ToString
                            dr("ric_slno") = ""
                            ' This is overwritten for each qualifying line, so the hidden field
                            ' ends up holding the value from the last detail row added.
                            hidLBTaxOnNet.Value = dtgen.Rows(i)("taxonnet").ToString
                            ' Null tax fields become an empty string or zero. tottax goes through
                            ' FormatNumber with decimalcount digits, while the other tax figures
                            ' use plain Double.ToString.
                            dr("taxdesc") = IIf(IsDBNull(dtgen.Rows(i)("TAXDESC")), "", dtgen.Rows(i)("TAXDESC").ToString)
                            dr("taxper") = Convert.ToDouble(IIf(IsDBNull(dtgen.Rows(i)("TAXPER")), 0, dtgen.Rows(i)("TAXPER"))).ToString
                            dr("taxcode") = IIf(IsDBNull(dtgen.Rows(i)("TAXCODE")), "", dtgen.Rows(i)("TAXCODE").ToString)
                            dr("tottax") = FormatNumber(IIf(IsDBNull(dtgen.Rows(i)("TOTTAX")), 0, dtgen.Rows(i)("TOTTAX")), decimalcount)
                            dr("tottaxch") = Convert.ToDouble(IIf(IsDBNull(dtgen.Rows(i)("TOTTAXCH")), 0, dtgen.Rows(i)("TOTTAXCH"))).ToString
                            dr("tottaxcr") = Convert.ToDouble(IIf(IsDBNull(dtgen.Rows(i)("TOTTAXCR")), 0, dtgen.Rows(i)("TOTTAXCR"))).ToString
                            dr("cgst") = Convert.ToDouble(IIf(IsDBNull(dtgen.Rows(i)("CGST")), 0, dtgen.Rows(i)("CGST"))).ToString
                            dr("cgstch") = Convert.ToDouble(IIf(IsDBNull(dtgen.Rows(i)("CGSTCH")), 0, dtgen.Rows(i)("CGSTCH"))).ToString
                            dr("cgstcr") = Convert.ToDouble(IIf(IsDBNull(dtgen.Rows(i)("CGSTCR")), 0, dtgen.Rows(i)("CGSTCR"))).ToString
                            dr("sgst") = Convert.ToDouble(IIf(IsDBNull(dtgen.Rows(i)("SGST")), 0, dtgen.Rows(i)("SGST"))).ToString
                            dr("sgstch") = Convert.ToDouble(IIf(IsDBNull(dtgen.Rows(i)("SGSTCH")), 0, dtgen.Rows(i)("SGSTCH"))).ToString
                            dr("sgstcr") = Convert.ToDouble(IIf(IsDBNull(dtgen.Rows(i)("SGSTCR")), 0, dtgen.Rows(i)("SGSTCR"))).ToString
                            dr("splitper") = Convert.ToDouble(IIf(IsDBNull(dtgen.Rows(i)("SPLITPER")), 0, dtgen.Rows(i)("SPLITPER"))).ToString
                            gen.Rows.Add(dr)
                            j = j + 1
                        End If
                    End If
                Next
            Next
        End If


        Return gen
    End Function

    ''' <summary>
    ''' Unlike genbillfunc, there is no outstanding-amount filter here. Every fetched line is shown,
    ''' even one whose balance is zero or negative, and there is one header row rather than one per
    ''' bill.
    ''' </summary>
    Function Surgeryfunctop(ByVal dmcslno As String) As DataTable
        Dim surgery As New DataTable
        Dim dtsurg As DataTable
        dtsurg = crobj.FetchSurgeryDetailstop(dmcslno)

        ' An empty fetch returns a table with no columns, the same as genbillfunc.
        If dtsurg.Rows.Count > 0 Then
            surgery.Columns.Add("Slno")
            surgery.Columns.Add("Doctor")
            surgery.Columns.Add("docode")
            surgery.Columns.Add("Category")
            surgery.Columns.Add("Categorycode")
            surgery.Columns.Add("Rate")
            surgery.Columns.Add("DisP")
            surgery.Columns.Add("NetAmnt")
            surgery.Columns.Add("Balance")
            surgery.Columns.Add("RefRate")
            surgery.Columns.Add("Discount")
            surgery.Columns.Add("RefNetAmnt")
            surgery.Columns.Add("copay")
            surgery.Columns.Add("cspan")
            surgery.Columns.Add("display")
            surgery.Columns.Add("HStyle")
            surgery.Columns.Add("mslno")
            surgery.Columns.Add("srcode")
            surgery.Columns.Add("copayer")
            surgery.Columns.Add("sr_fee")
            surgery.Columns.Add("RIC_SLNO")
            surgery.Columns.Add("rpcscheme")
            surgery.Columns.Add("taxdesc")
            surgery.Columns.Add("taxcode")
            surgery.Columns.Add("taxper")
            surgery.Columns.Add("tottax")
            surgery.Columns.Add("tottaxch")
            surgery.Columns.Add("tottaxcr")
            surgery.Columns.Add("cgst")
            surgery.Columns.Add("cgstch")
            surgery.Columns.Add("cgstcr")
            surgery.Columns.Add("sgst")
            surgery.Columns.Add("sgstch")
            surgery.Columns.Add("sgstcr")
            surgery.Columns.Add("splitper")

            ' The single header takes its label from srcdesc of the first row only and spans 10
            ' columns.
            Dim dr As DataRow
            dr = surgery.NewRow
            dr("Doctor") = dtsurg.Rows(0)("srcdesc").ToString
            dr("cspan") = "10"
            dr("HStyle") = "font-weight:bold; font-size:14px"
            dr("display") = "none"
            surgery.Rows.Add(dr)

            Dim i As Integer
            Dim j As Integer = 1

            For i = 0 To dtsurg.Rows.Count - 1
                Dim dtr As DataRow
                dtr = surgery.NewRow
                dtr("Slno") = j
                dtr("Doctor") = dtsurg.Rows(i)("docname").ToString
                dtr("docode") = dtsurg.Rows(i)("docode").ToString
                dtr("Category") = dtsurg.Rows(i)("pccdesc").ToString
                dtr("Categorycode") = dtsurg.Rows(i)("pccode").ToString
                dtr("Rate") = dtsurg.Rows(i)("AMT").ToString
                ' The discount percent is derived back from the amounts as DIS / AMT * 100. For
                ' example, AMT 2000 and DIS 200 give 10, with a net of 1800. This is Double
                ' division, so an AMT of zero gives NaN or infinity rather than an exception.
                dtr("DisP") = Convert.ToDouble(dtsurg.Rows(i)("DIS").ToString) / Convert.ToDouble(dtsurg.Rows(i)("AMT").ToString) * 100
                dtr("NetAmnt") = Convert.ToDouble(dtsurg.Rows(i)("AMT").ToString) - Convert.ToDouble(dtsurg.Rows(i)("DIS").ToString)
                Dim refundedAmount As Double
                ' Each row makes its own crobj call, keyed by category code and dmcslno with an
                ' empty third argument, so the number of calls grows with the number of rows.
                refundedAmount = crobj.FetchSurgeryRATEDetailstop(dtsurg.Rows(i)("pccode").ToString, dmcslno, "")
                ' Balance is net minus the amount already refunded, e.g. 1800 - 500 = 1300.
                dtr("Balance") = Convert.ToDouble(dtsurg.Rows(i)("AMT").ToString) - Convert.ToDouble(dtsurg.Rows(i)("DIS").ToString) - refundedAmount
                ' Refund entry fields start at zero, the same as the general bill rows.
                dtr("RefRate") = "0.00"
                dtr("Discount") = "0.00"
                dtr("RefNetAmnt") = "0.00"
                dtr("copay") = "0.00"
                dtr("cspan") = "1"
                dtr("display") = ""
                dtr("HStyle") = ""
                ' srslno is stored under mslno, the same column name genbillfunc fills from
                ' BMC_SLNO.
                dtr("mslno") = dtsurg.Rows(i)("srslno").ToString
                dtr("srcode") = dtsurg.Rows(i)("srcode").ToString
                dtr("copayer") = dtsurg.Rows(i)("copayer").ToString
                dtr("sr_fee") = dtsurg.Rows(i)("sr_fee").ToString
                dtr("RIC_SLNO") = ""
                dtr("rpcscheme") = dtsurg.Rows(i)("Rpcscheme").ToString
                ' This is overwritten on every row, so the hidden field keeps the last surgery
                ' row's value.
                hidSurgTopTaxOnNet.Value = dtsurg.Rows(i)("taxonnet").ToString
                ' Null tax fields become an empty string or zero; only tottax is formatted with
                ' decimalcount.
                dtr("taxdesc") = IIf(IsDBNull(dtsurg.Rows(i)("TAXDESC")), "", dtsurg.Rows(i)("TAXDESC").ToString)
                dtr("taxper") = Convert.ToDouble(IIf(IsDBNull(dtsurg.Rows(i)("TAXPER")), 0, dtsurg.Rows(i)("TAXPER"))).ToString
                dtr("taxcode") = IIf(IsDBNull(dtsurg.Rows(i)("TAXCODE")), "", dtsurg.Rows(i)("TAXCODE").ToString)
                dtr("tottax") = FormatNumber(IIf(IsDBNull(dtsurg.Rows(i)("TOTTAX")), 0, dtsurg.Rows(i)("TOTTAX")), decimalcount)
                dtr("tottaxch") = Convert.ToDouble(IIf(IsDBNull(dtsurg.Rows(i)("TOTTAXCH")), 0, dtsurg.Rows(i)("TOTTAXCH"))).ToString
                dtr("tottaxcr") = Convert.ToDouble(IIf(IsDBNull(dtsurg.Rows(i)("TOTTAXCR")), 0, dtsurg.Rows(i)("TOTTAXCR"))).ToString
                dtr("cgst") = Convert.ToDouble(IIf(IsDBNull(dtsurg.Rows(i)("CGST")), 0, dtsurg.Rows(i)("CGST"))).ToString
                dtr("cgstch") = Convert.ToDouble(IIf(IsDBNull(dtsurg.Rows(i)("CGSTCH")), 0, dtsurg.Rows(i)("CGSTCH"))).ToString
                dtr("cgstcr") = Convert.ToDouble(IIf(IsDBNull(dtsurg.Rows(i)("CGSTCR")), 0, dtsurg.Rows(i)("CGSTCR"))).ToString
                dtr("sgst") = Convert.ToDouble(IIf(IsDBNull(dtsurg.Rows(i)("SGST")), 0, dtsurg.Rows(i)("SGST"))).ToString
                dtr("sgstch") = Convert.ToDouble(IIf(IsDBNull(dtsurg.Rows(i)("SGSTCH")), 0, dtsurg.Rows(i)("SGSTCH"))).ToString
                dtr("sgstcr") = Convert.ToDouble(IIf(IsDBNull(dtsurg.Rows(i)("SGSTCR")), 0, dtsurg.Rows(i)("SGSTCR"))).ToString
                dtr("splitper") = Convert.ToDouble(IIf(IsDBNull(dtsurg.Rows(i)("SPLITPER")), 0, dtsurg.Rows(i)("SPLITPER"))).ToString
                ' The number advances before the row is added; the order does not affect the
                ' result.
                j = j + 1
                surgery.Rows.Add(dtr)
            Next
        End If


        Return surgery
    End Function


End Class
