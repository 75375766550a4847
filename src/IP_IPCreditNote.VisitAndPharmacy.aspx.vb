' Builds the rows for the visit and pharmacy sections of an inpatient credit note grid. Each
' function reads billed lines through crobj for the given dmcslno and reads the section's heading
' data using the session's HoCode. It returns a DataTable whose first row is a bold heading,
' followed by one numbered row for each line that still has a positive balance. Refund columns
' start at zero, and tax columns are copied with nulls replaced by zero or empty text. Each
' function also leaves the taxonnet flag of the last kept line in a hidden field, and the pharmacy
' function chooses its discount formula from hfcopabased.
Imports System.Data.SqlClient
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.Services
Imports System.Web.Script.Services
Imports System.Data
Imports System.Web
Imports Cylaza.Mediware.CAS.Domain
Imports Cylaza.Mediware.CAS.Core

Partial Class IP_IPCreditNote
    Inherits System.Web.UI.Page


    ''' <summary>
    ''' Returns an empty DataTable with no columns when crobj finds no visit lines for dmcslno, so
    ''' callers must check the row or column count before reading cells.
    ''' </summary>
    Public Function visitfunc(ByVal dmcslno As String) As DataTable
        Dim dtitem As New DataTable
        Dim dtvisit As DataTable
        Dim dtvisitcat As DataTable
        dtvisit = crobj.FetchVisitDetails(dmcslno)

        ' Session("HoCode") must be set, because ToString on a missing session value throws before
        ' any row is built.
        dtvisitcat = crobj.FetchVisitcode(Session("HoCode").ToString())

        ' Columns are added only inside this branch; every value is stored as text because
        ' Columns.Add without a type creates string columns.
        If dtvisit.Rows.Count > 0 Then
            Dim sno As Integer
            dtitem.Columns.Add("Slno")
            dtitem.Columns.Add("CategoryCode")
            dtitem.Columns.Add("Doctor")
            dtitem.Columns.Add("VisitType")
            dtitem.Columns.Add("Qty")
            dtitem.Columns.Add("Rate")
            dtitem.Columns.Add("DisP")
            dtitem.Columns.Add("NetAmnt")
            dtitem.Columns.Add("Balance")
            dtitem.Columns.Add("RefQty")
            dtitem.Columns.Add("RefRate")
            dtitem.Columns.Add("Discount")
            dtitem.Columns.Add("refNetAmnt")
            dtitem.Columns.Add("copay")
            dtitem.Columns.Add("cspan")
            dtitem.Columns.Add("display")
            dtitem.Columns.Add("HStyle")
            dtitem.Columns.Add("pdcode")
            dtitem.Columns.Add("mslno")
            dtitem.Columns.Add("rpcscheme")
            dtitem.Columns.Add("copayperc")
            dtitem.Columns.Add("vs_code")
            dtitem.Columns.Add("ric_slno")

            dtitem.Columns.Add("taxdesc")
            dtitem.Columns.Add("taxcode")
            dtitem.Columns.Add("taxper")
            dtitem.Columns.Add("tottax")
            dtitem.Columns.Add("tottaxch")
            dtitem.Columns.Add("tottaxcr")
            dtitem.Columns.Add("cgst")
            dtitem.Columns.Add("cgstch")
            dtitem.Columns.Add("cgstcr")
            dtitem.Columns.Add("sgst")
            dtitem.Columns.Add("sgstch")
            dtitem.Columns.Add("sgstcr")
            dtitem.Columns.Add("splitper")

            'inserting heading row
            Dim dr1 As DataRow
            ' The heading row puts the category description in Slno and spans 13 cells with a bold
            ' style; display "none" separates it from item rows, which get an empty display value.
            dr1 = dtitem.NewRow
            ' Only the first row of the category table is read, so the heading and every item's
            ' CategoryCode share that one code.
            dr1("Slno") = dtvisitcat.Rows(0)("VSDESC").ToString()
            dr1("CategoryCode") = dtvisitcat.Rows(0)("IPC_VSCODE").ToString()
            dr1("cspan") = "13"
            dr1("HStyle") = "font-weight:bold; font-size:14px"
            dr1("display") = "none"
            dtitem.Rows.Add(dr1)


            ' sno increases only for kept rows, so serial numbers stay continuous when fully
            ' refunded visits are skipped.
            sno = 1
            For j As Integer = 0 To dtvisit.Rows.Count - 1
                ' A visit is kept only if rate minus discount amount minus amount already credited
                ' is above zero. For example, rate 500, discount 50 and credited 450 gives 0, so
                ' the visit is skipped; with credited 100 it gives 350 and the visit is kept.
                If (Convert.ToDouble(dtvisit.Rows(j)("VSN_RATE").ToString()) - Convert.ToDouble(dtvisit.Rows(j)("VSN_DISAMT").ToString()) - Convert.ToDouble(dtvisit.Rows(j)("VSN_REFNETAMT").ToString())) > 0 Then
                    Dim dr As DataRow
                    dr = dtitem.NewRow

                    dr("Slno") = sno
                    dr("CategoryCode") = dtvisitcat.Rows(0)("IPC_VSCODE").ToString()
                    dr("Doctor") = dtvisit.Rows(j)("docname").ToString()
                    dr("VisitType") = dtvisit.Rows(j)("VSC_DESC").ToString()
                    ' Each visit line counts as a single unit.
                    dr("Qty") = "1"
                    dr("Rate") = dtvisit.Rows(j)("VSN_RATE").ToString()
                    dr("DisP") = dtvisit.Rows(j)("VSN_DISPER").ToString()
                    ' NetAmnt is rate less discount amount (450 in the example above), while
                    ' Balance below also subtracts the amount already credited (350).
                    dr("NetAmnt") = (Convert.ToDouble(dtvisit.Rows(j)("VSN_RATE").ToString()) - Convert.ToDouble(dtvisit.Rows(j)("VSN_DISAMT").ToString()))
                    dr("Balance") = (Convert.ToDouble(dtvisit.Rows(j)("VSN_RATE").ToString()) - Convert.ToDouble(dtvisit.Rows(j)("VSN_DISAMT").ToString()) - Convert.ToDouble(dtvisit.Rows(j)("VSN_REFNETAMT").ToString()))

                    ' Refund fields start at zero so the user can enter the amounts to credit
                    ' against Balance.
                    dr("RefQty") = "0"
                    dr("RefRate") = "0.00"
                    dr("Discount") = "0.00"
                    dr("refNetAmnt") = "0.00"
                    dr("copay") = "0.00"
                    'inserting items row
                    dr("cspan") = "1"
                    dr("display") = ""
                    dr("HStyle") = ""
                    dr("mslno") = dtvisit.Rows(j)("VS_SLNO").ToString()
                    dr("rpcscheme") = dtvisit.Rows(j)("RPC_SCHEME").ToString()
                    dr("copayperc") = dtvisit.Rows(j)("vsn_COPAYMENTPER").ToString()
                    dr("vs_code") = dtvisit.Rows(j)("VS_CODE").ToString()
                    dr("ric_slno") = ""
                    ' The hidden field is overwritten on every kept row, so it ends with the last
                    ' kept visit's value and is unchanged if no visit is kept.
                    hidVisitTaxOnNet.Value = dtvisit.Rows(j)("taxonnet").ToString()
                    dr("taxdesc") = IIf(IsDBNull(dtvisit.Rows(j)("TAXDESC")), "", dtvisit.Rows(j)("TAXDESC").ToString())
                    dr("taxper") = Convert.ToDouble(IIf(IsDBNull(dtvisit.Rows(j)("TAXPER")), 0, dtvisit.Rows(j)("TAXPER"))).ToString()
                    dr("taxcode") = IIf(IsDBNull(dtvisit.Rows(j)("TAXCODE")), "", dtvisit.Rows(j)("TAXCODE").ToString())
                    ' Only tottax is rounded, to decimalcount digits with FormatNumber; the other
                    ' tax values keep their full Double text.
                    dr("tottax") = FormatNumber(IIf(IsDBNull(dtvisit.Rows(j)("TOTTAX")), 0, dtvisit.Rows(j)("TOTTAX")), decimalcount)
                    dr("tottaxch") = Convert.ToDouble(IIf(IsDBNull(dtvisit.Rows(j)("TOTTAXCH")), 0, dtvisit.Rows(j)("TOTTAXCH"))).ToString()
                    dr("tottaxcr") = Convert.ToDouble(IIf(IsDBNull(dtvisit.Rows(j)("TOTTAXCR")), 0, dtvisit.Rows(j)("TOTTAXCR"))).ToString()
                    dr("cgst") = Convert.ToDouble(IIf(IsDBNull(dtvisit.Rows(j)("CGST")), 0, dtvisit.Rows(j)("CGST"))).ToString()
                    dr("cgstch") = Convert.ToDouble(IIf(IsDBNull(dtvisit.Rows(j)("CGSTCH")), 0, dtvisit.Rows(j)("CGSTCH"))).ToString()
                    dr("cgstcr") = Convert.ToDouble(IIf(IsDBNull(dtvisit.Rows(j)("CGSTCR")), 0, dtvisit.Rows(j)("CGSTCR"))).ToString()
                    dr("sgst") = Convert.ToDouble(IIf(IsDBNull(dtvisit.Rows(j)("SGST")), 0, dtvisit.Rows(j)("SGST"))).ToString()
                    dr("sgstch") = Convert.ToDouble(IIf(IsDBNull(dtvisit.Rows(j)("SGSTCH")), 0, dtvisit.Rows(j)("SGSTCH"))).ToString()
                    dr("sgstcr") = Convert.ToDouble(IIf(IsDBNull(dtvisit.Rows(j)("SGSTCR")), 0, dtvisit.Rows(j)("SGSTCR"))).ToString()
                    dr("splitper") = Convert.ToDouble(IIf(IsDBNull(dtvisit.Rows(j)("SPLITPER")), 0, dtvisit.Rows(j)("SPLITPER"))).ToString()

                    dtitem.Rows.Add(dr)
                    sno = sno + 1

                End If
            Next

        End If
        ' Returns the table with the heading row plus kept visit rows; if every visit is fully
        ' credited, only the heading row remains.
        Return dtitem

    End Function

    ''' <summary>
    ''' Follows the same heading-then-items layout as visitfunc, adding medicine, loose-quantity and
    ''' stock document columns.
    ''' </summary>
    Public Function pharmfunc(ByVal dmcslno As String) As DataTable
        Dim dtitem As New DataTable
        Dim dtpharm As DataTable
        Dim dtpharmmed As DataTable

        dtpharmmed = crobj.FetchPharmDetails(dmcslno)

        dtpharm = crobj.FetchPharmcode(Session("HoCode").ToString())

        ' No pharmacy lines gives an empty table with no columns, as in visitfunc.
        If dtpharmmed.Rows.Count > 0 Then
            Dim sno As Integer
            dtitem.Columns.Add("Slno")
            dtitem.Columns.Add("Category")
            dtitem.Columns.Add("CategoryCode")
            dtitem.Columns.Add("Medicine")
            dtitem.Columns.Add("RefQty")
            dtitem.Columns.Add("Qty")
            dtitem.Columns.Add("Loose")
            dtitem.Columns.Add("Rate")
            dtitem.Columns.Add("DisP")
            dtitem.Columns.Add("NetAmnt")
            dtitem.Columns.Add("Balance")
            dtitem.Columns.Add("RefRate")
            dtitem.Columns.Add("Discount")
            dtitem.Columns.Add("refNetAmnt")
            dtitem.Columns.Add("copay")
            dtitem.Columns.Add("cspan")
            dtitem.Columns.Add("display")
            dtitem.Columns.Add("HStyle")
            dtitem.Columns.Add("pdcode")
            dtitem.Columns.Add("rpcscheme")
            dtitem.Columns.Add("copayperc")
            dtitem.Columns.Add("mslno")
            dtitem.Columns.Add("itc_docno")
            dtitem.Columns.Add("itc_doctype")
            dtitem.Columns.Add("itc_slno")
            dtitem.Columns.Add("ric_slno")
            dtitem.Columns.Add("balanceloose")
            dtitem.Columns.Add("itn_breakqty")

            dtitem.Columns.Add("taxdesc")
            dtitem.Columns.Add("taxcode")
            dtitem.Columns.Add("taxper")
            dtitem.Columns.Add("tottax")
            dtitem.Columns.Add("tottaxch")
            dtitem.Columns.Add("tottaxcr")
            dtitem.Columns.Add("cgst")
            dtitem.Columns.Add("cgstch")
            dtitem.Columns.Add("cgstcr")
            dtitem.Columns.Add("sgst")
            dtitem.Columns.Add("sgstch")
            dtitem.Columns.Add("sgstcr")
            dtitem.Columns.Add("splitper")

            'inserting heading row
            Dim drh As DataRow
            ' Like the visit heading, the description goes into both Slno and Category, and the
            ' code into CategoryCode.
            drh = dtitem.NewRow
            drh("Slno") = dtpharm.Rows(0)("PHDESC").ToString()
            drh("CategoryCode") = dtpharm.Rows(0)("ipc_phcode").ToString()
            drh("Category") = dtpharm.Rows(0)("PHDESC").ToString()
            drh("cspan") = "13"
            drh("HStyle") = "font-weight:bold; font-size:14px"
            drh("display") = "none"
            dtitem.Rows.Add(drh)

            sno = 1
            For j As Integer = 0 To dtpharmmed.Rows.Count - 1
                ' The filter uses the full issued quantity and the stored discount amount, not the
                ' return-adjusted quantity and recomputed discount used for NetAmnt below. For
                ' example, qty 10, rate 20, discount amount 10 and credited 190 gives 0, so the
                ' line is skipped.
                If (Convert.ToDouble(dtpharmmed.Rows(j)("BDN_QTY").ToString()) * Convert.ToDouble(dtpharmmed.Rows(j)("RATE")) - Convert.ToDouble(dtpharmmed.Rows(j)("BMN_DISAMT").ToString()) - Convert.ToDouble(dtpharmmed.Rows(j)("BMN_IPCRNOTEAMT").ToString())) > 0 Then
                    Dim dr As DataRow
                    dr = dtitem.NewRow

                    dr("Slno") = sno
                    dr("CategoryCode") = dtpharm.Rows(0)("ipc_phcode").ToString()
                    dr("Category") = dtpharm.Rows(0)("PHDESC").ToString()
                    dr("Medicine") = dtpharmmed.Rows(j)("ITC_DESC").ToString()
                    dr("RefQty") = dtpharmmed.Rows(j)("BDN_RETQTY").ToString()
                    ' Qty is the issued quantity less the returned quantity, with a null return
                    ' treated as 0; the same value is recomputed into qty for the amount formulas.
                    dr("Qty") = Convert.ToDouble(dtpharmmed.Rows(j)("BDN_QTY").ToString()) - Convert.ToDouble(IIf(IsDBNull(dtpharmmed.Rows(j)("BDN_RETQTY")), 0, dtpharmmed.Rows(j)("BDN_RETQTY")))
                    dr("Loose") = dtpharmmed.Rows(j)("BDN_lOOSE").ToString()
                    dr("Rate") = dtpharmmed.Rows(j)("RATE").ToString()
                    dr("DisP") = dtpharmmed.Rows(j)("BMN_DISPER").ToString()
                    dr("pdcode") = dtpharmmed.Rows(j)("IT_CODE").ToString()
                    Dim qty As Double = Convert.ToDouble(dtpharmmed.Rows(j)("BDN_QTY").ToString()) - Convert.ToDouble(IIf(IsDBNull(dtpharmmed.Rows(j)("BDN_RETQTY")), 0, dtpharmmed.Rows(j)("BDN_RETQTY")))
                    Dim balanceloose As Double
                    ' balanceloose is loose units issued less loose units returned, again treating
                    ' null as 0.
                    balanceloose = Convert.ToDouble(dtpharmmed.Rows(j)("BDN_lOOSE").ToString()) - Convert.ToDouble(IIf(IsDBNull(dtpharmmed.Rows(j)("BDN_RETLOS")), 0, dtpharmmed.Rows(j)("BDN_RETLOS")))
                    Dim copayamnt As Decimal
                    Dim balanceamnt As Decimal
                    Dim discount As Decimal
                    ' With "D", the discount is taken on the amount left after co-payment. For
                    ' example, qty 10 at rate 20 gives 200, a 10% co-pay gives 20, and a 5%
                    ' discount on 180 gives 9.
                    If hfcopabased.Value = "D" Then
                        balanceamnt = qty * dtpharmmed.Rows(j)("RATE")
                        copayamnt = balanceamnt * dtpharmmed.Rows(j)("RPN_COPAYMENTPER").ToString() / 100
                        discount = (balanceamnt - copayamnt) * (dtpharmmed.Rows(j)("BMN_DISPER").ToString()) / 100
                    Else
                        ' Otherwise the discount is taken on the full amount: 200 at 5% gives 10.
                        discount = qty * (dtpharmmed.Rows(j)("RATE")) * (dtpharmmed.Rows(j)("BMN_DISPER").ToString()) / 100
                    End If
                    ' When loose units exist, they are priced at rate divided by itn_breakqty,
                    ' discounted by the same percentage, and added to the whole-unit amount.
                    If Not (IsDBNull(dtpharmmed.Rows(j)("ITC_BREAKABLE")).ToString() = "Y") And (dtpharmmed.Rows(j)("BDN_lOOSE").ToString()) > 0 Then
                        ' For example, balanceloose 3, rate 20 and itn_breakqty 10 give 6; a 5%
                        ' discount gives 0.3, so looseamount is 5.7 and NetAmnt is 200 - 10 + 5.7
                        ' = 195.7.
                        Dim DisAmnt As Double = (balanceloose) * ((dtpharmmed.Rows(j)("RATE")) / (dtpharmmed.Rows(j)("itn_breakqty").ToString())) * (dtpharmmed.Rows(j)("BMN_DISPER").ToString()) / 100
                        Dim looseamount As Double = (balanceloose) * ((dtpharmmed.Rows(j)("RATE")) / (dtpharmmed.Rows(j)("itn_breakqty").ToString())) - DisAmnt
                        dr("NetAmnt") = (qty * dtpharmmed.Rows(j)("RATE")) - discount + (looseamount)
                        ' Balance subtracts the amount already credited (BMN_IPCRNOTEAMT), which
                        ' is late-bound from text to a number here.
                        dr("Balance") = (qty * dtpharmmed.Rows(j)("RATE")) - discount + (looseamount) - dtpharmmed.Rows(j)("BMN_IPCRNOTEAMT").ToString()
                    Else
                        dr("NetAmnt") = (qty * dtpharmmed.Rows(j)("RATE")) - discount
                        dr("Balance") = (qty * dtpharmmed.Rows(j)("RATE")) - discount - dtpharmmed.Rows(j)("BMN_IPCRNOTEAMT").ToString()
                    End If

                    ' Refund fields start at zero for user entry; unlike the visit rows, RefQty
                    ' here holds the returned quantity rather than 0.
                    dr("RefRate") = "0.00"
                    dr("Discount") = "0.00"
                    dr("refNetAmnt") = "0.00"
                    dr("copay") = "0.00"
                    'inserting items row
                    dr("cspan") = "1"
                    dr("display") = ""
                    dr("HStyle") = ""
                    dr("rpcscheme") = dtpharmmed.Rows(j)("RPC_SCHEME").ToString()
                    dr("copayperc") = dtpharmmed.Rows(j)("RPN_COPAYMENTPER").ToString()
                    dr("mslno") = dtpharmmed.Rows(j)("BMC_SLNO").ToString()
                    dr("itc_docno") = dtpharmmed.Rows(j)("ITC_DOCNO").ToString()
                    dr("itc_doctype") = dtpharmmed.Rows(j)("ITC_DOCTYPE").ToString()
                    dr("itc_slno") = dtpharmmed.Rows(j)("ITC_SLNO").ToString()
                    dr("ric_slno") = ""
                    ' balanceloose and itn_breakqty are kept on the row so that loose refunds can
                    ' be priced at the same per-unit rate.
                    dr("balanceloose") = balanceloose
                    dr("itn_breakqty") = dtpharmmed.Rows(j)("itn_breakqty").ToString()

                    ' As with the visit field, this keeps only the last kept pharmacy line's
                    ' taxonnet value.
                    hidPharmTaxOnNet.Value = dtpharmmed.Rows(j)("taxonnet").ToString()
                    dr("taxdesc") = IIf(IsDBNull(dtpharmmed.Rows(j)("TAXDESC")), "", dtpharmmed.Rows(j)("TAXDESC").ToString())
                    dr("taxper") = Convert.ToDouble(IIf(IsDBNull(dtpharmmed.Rows(j)("TAXPER")), 0, dtpharmmed.Rows(j)("TAXPER"))).ToString()
                    dr("taxcode") = IIf(IsDBNull(dtpharmmed.Rows(j)("TAXCODE")), "", dtpharmmed.Rows(j)("TAXCODE").ToString())
                    ' tottax is rounded to decimalcount digits, and the other tax columns keep
                    ' their full Double text.
                    dr("tottax") = FormatNumber(IIf(IsDBNull(dtpharmmed.Rows(j)("TOTTAX")), 0, dtpharmmed.Rows(j)("TOTTAX")), decimalcount)
                    dr("tottaxch") = Convert.ToDouble(IIf(IsDBNull(dtpharmmed.Rows(j)("TOTTAXCH")), 0, dtpharmmed.Rows(j)("TOTTAXCH"))).ToString()
                    dr("tottaxcr") = Convert.ToDouble(IIf(IsDBNull(dtpharmmed.Rows(j)("TOTTAXCR")), 0, dtpharmmed.Rows(j)("TOTTAXCR"))).ToString()
                    dr("cgst") = Convert.ToDouble(IIf(IsDBNull(dtpharmmed.Rows(j)("CGST")), 0, dtpharmmed.Rows(j)("CGST"))).ToString()
                    dr("cgstch") = Convert.ToDouble(IIf(IsDBNull(dtpharmmed.Rows(j)("CGSTCH")), 0, dtpharmmed.Rows(j)("CGSTCH"))).ToString()
                    dr("cgstcr") = Convert.ToDouble(IIf(IsDBNull(dtpharmmed.Rows(j)("CGSTCR")), 0, dtpharmmed.Rows(j)("CGSTCR"))).ToString()
                    dr("sgst") = Convert.ToDouble(IIf(IsDBNull(dtpharmmed.Rows(j)("SGST")), 0, dtpharmmed.Rows(j)("SGST"))).ToString()
                    dr("sgstch") = Convert.ToDouble(IIf(IsDBNull(dtpharmmed.Rows(j)("SGSTCH")), 0, dtpharmmed.Rows(j)("SGSTCH"))).ToString()
                    dr("sgstcr") = Convert.ToDouble(IIf(IsDBNull(dtpharmmed.Rows(j)("SGSTCR")), 0, dtpharmmed.Rows(j)("SGSTCR"))).ToString()
                    dr("splitper") = Convert.ToDouble(IIf(IsDBNull(dtpharmmed.Rows(j)("SPLITPER")), 0, dtpharmmed.Rows(j)("SPLITPER"))).ToString()

                    dtitem.Rows.Add(dr)
                    sno = sno + 1
                End If
            Next
        End If
        ' Returns the heading row plus every pharmacy line whose issued amount was not already
        ' fully credited.
        Return dtitem

    End Function


End Class
