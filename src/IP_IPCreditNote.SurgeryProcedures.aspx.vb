' Builds the rows for a surgery-procedure refund grid on the credit-note page. It fetches the
' bottom-level surgery details for one surgery serial number and works out each line's unrefunded
' balance (PDN_AMOUNT minus SON_REFUND). Only lines whose balance is not "0" are copied into a new
' string-column table, with refund inputs zeroed and tax fields defaulted. As a side effect, it
' stores the fetched tax-on-net flag in a hidden field.
Imports Microsoft.VisualBasic
Imports System
Imports System.Linq
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Cylaza.Sysatro.CAS.Domain
Imports System.Data
Imports System.Math
Imports System.Web.Services
Imports System.Web.UI.HtmlControls

Partial Public Class IP_IPCreditNote
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' If the fetch returns no rows, the returned table has no columns at all, not just no rows.
    ''' </summary>
    Public Function Surgeryfunbottom(ByVal srslno As String) As DataTable

        Dim surgeryTable As New DataTable
        Dim dtb As DataTable
        Dim dr As DataRow
        Dim i As Integer
        Dim balance As String
        Dim j As Integer

        dtb = crobj.FetchSurgeryDetailsBottom(srslno)

        ' The column is untyped, so it holds strings, and each computed double is stored as its
        ' string form.
        dtb.Columns.Add("BalAmt")

        For i = 0 To dtb.Rows.Count - 1
            dr = dtb.Rows(i)
            dr("BalAmt") = Convert.ToDouble(dtb.Rows(i)("PDN_AMOUNT").ToString) - Convert.ToDouble(dtb.Rows(i)("SON_REFUND").ToString)
        Next

        If dtb.Rows.Count > 0 Then
            surgeryTable.Columns.Add("Slno")
            surgeryTable.Columns.Add("Procedures")
            surgeryTable.Columns.Add("PDCode")
            surgeryTable.Columns.Add("Hourly")
            surgeryTable.Columns.Add("Qty")
            surgeryTable.Columns.Add("Rate")
            surgeryTable.Columns.Add("Disp")
            surgeryTable.Columns.Add("NetAmnt")
            surgeryTable.Columns.Add("Balance")
            surgeryTable.Columns.Add("RefQty")
            surgeryTable.Columns.Add("RefRate")
            surgeryTable.Columns.Add("Discount")
            surgeryTable.Columns.Add("RefNetAmount")
            surgeryTable.Columns.Add("CoPay")
            surgeryTable.Columns.Add("cspan")
            surgeryTable.Columns.Add("display")
            surgeryTable.Columns.Add("HStyle")
            surgeryTable.Columns.Add("mslno")
            surgeryTable.Columns.Add("srcode")
            surgeryTable.Columns.Add("copayper")
            surgeryTable.Columns.Add("ric_slno") '''' for capturing ric slno

            surgeryTable.Columns.Add("RPC_SCHEME")
            surgeryTable.Columns.Add("taxdesc")
            surgeryTable.Columns.Add("taxcode")
            surgeryTable.Columns.Add("taxper")
            surgeryTable.Columns.Add("tottax")
            surgeryTable.Columns.Add("tottaxch")
            surgeryTable.Columns.Add("tottaxcr")
            surgeryTable.Columns.Add("cgst")
            surgeryTable.Columns.Add("cgstch")
            surgeryTable.Columns.Add("cgstcr")
            surgeryTable.Columns.Add("sgst")
            surgeryTable.Columns.Add("sgstch")
            surgeryTable.Columns.Add("sgstcr")
            surgeryTable.Columns.Add("splitper")

            ' j numbers only the kept rows, so Slno runs 1, 2, 3 with no gaps where fully refunded
            ' lines are skipped.
            j = 1
            For i = 0 To dtb.Rows.Count - 1
                balance = dtb.Rows(i)("BalAmt").ToString
                ' The test compares strings, so only a balance that formats exactly as "0" is
                ' dropped. For example, 1500 - 1500 is dropped, while a negative balance is kept.
                If balance <> "0" Then
                    dr = surgeryTable.NewRow()

                    dr("Slno") = j
                    dr("Procedures") = dtb.Rows(i)("pdc_desc").ToString
                    dr("PDCode") = dtb.Rows(i)("PD_CODE").ToString
                    dr("Hourly") = dtb.Rows(i)("PDN_HOURRATE").ToString
                    dr("Qty") = dtb.Rows(i)("SRN_QTY").ToString
                    dr("Rate") = dtb.Rows(i)("SRN_rate").ToString
                    ' Discount as a percentage of rate times quantity: 50 discount on rate 100
                    ' with quantity 5 gives 50*100/500 = 10. A zero rate or quantity yields
                    ' Infinity or NaN instead of an exception, because the division is on doubles.
                    dr("Disp") = (Convert.ToDouble(dtb.Rows(i)("SRN_discount").ToString) * 100) / (Convert.ToDouble(dtb.Rows(i)("SRN_rate").ToString) * Convert.ToDouble(dtb.Rows(i)("SRN_QTY").ToString))
                    dr("NetAmnt") = dtb.Rows(i)("PDN_AMOUNT").ToString
                    ' Same arithmetic as BalAmt above.
                    dr("Balance") = Convert.ToDouble(dtb.Rows(i)("PDN_AMOUNT").ToString) - Convert.ToDouble(dtb.Rows(i)("SON_REFUND").ToString)
                    ' Refund fields start at zero, ready for the user to enter refund values
                    ' against the balance.
                    dr("RefQty") = "0"
                    dr("RefRate") = "0.00"
                    dr("Discount") = "0.00"
                    dr("RefNetAmount") = "0.00"
                    dr("CoPay") = "0.00"
                    dr("cspan") = "1"
                    dr("display") = ""
                    dr("HStyle") = ""
                    ' mslno carries the source SR_SLNO so each grid row can be traced back to its
                    ' surgery record.
                    dr("mslno") = dtb.Rows(i)("SR_SLNO").ToString
                    dr("srcode") = dtb.Rows(i)("srcode").ToString
                    dr("copayper") = dtb.Rows(i)("RPN_COPAYMENTPER").ToString
                    dr("ric_slno") = ""
                    dr("RPC_SCHEME") = dtb.Rows(i)("RPC_SCHEME").ToString()

                    ' This is rewritten for every kept row, so the hidden field ends with the last
                    ' kept row's value. It is left unchanged when no row is kept.
                    Me.hidSurgBottomTaxOnNet.Value = dtb.Rows(i)("taxonnet").ToString()

                    ' IIf evaluates both branches, which is harmless here because ToString on
                    ' DBNull returns an empty string.
                    dr("taxdesc") = IIf(IsDBNull(dtb.Rows(i)("TAXDESC")), "", dtb.Rows(i)("TAXDESC").ToString())
                    ' A null tax value counts as 0 and is stored as text, so a TAXPER of 18
                    ' becomes "18". The same pattern repeats for the remaining tax columns below.
                    dr("taxper") = Convert.ToDouble(IIf(IsDBNull(dtb.Rows(i)("TAXPER")), 0, dtb.Rows(i)("TAXPER"))).ToString()
                    dr("taxcode") = IIf(IsDBNull(dtb.Rows(i)("TAXCODE")), "", dtb.Rows(i)("TAXCODE").ToString())
                    dr("tottax") = Convert.ToDouble(IIf(IsDBNull(dtb.Rows(i)("TOTTAX")), 0, dtb.Rows(i)("TOTTAX"))).ToString()
                    dr("tottaxch") = Convert.ToDouble(IIf(IsDBNull(dtb.Rows(i)("TOTTAXCH")), 0, dtb.Rows(i)("TOTTAXCH"))).ToString()
                    dr("tottaxcr") = Convert.ToDouble(IIf(IsDBNull(dtb.Rows(i)("TOTTAXCR")), 0, dtb.Rows(i)("TOTTAXCR"))).ToString()

                    dr("cgst") = Convert.ToDouble(IIf(IsDBNull(dtb.Rows(i)("CGST")), 0, dtb.Rows(i)("CGST"))).ToString()
                    dr("cgstch") = Convert.ToDouble(IIf(IsDBNull(dtb.Rows(i)("CGSTCH")), 0, dtb.Rows(i)("CGSTCH"))).ToString()
                    dr("cgstcr") = Convert.ToDouble(IIf(IsDBNull(dtb.Rows(i)("CGSTCR")), 0, dtb.Rows(i)("CGSTCR"))).ToString()
                    dr("sgst") = Convert.ToDouble(IIf(IsDBNull(dtb.Rows(i)("SGST")), 0, dtb.Rows(i)("SGST"))).ToString()
                    dr("sgstch") = Convert.ToDouble(IIf(IsDBNull(dtb.Rows(i)("SGSTCH")), 0, dtb.Rows(i)("SGSTCH"))).ToString()
                    dr("sgstcr") = Convert.ToDouble(IIf(IsDBNull(dtb.Rows(i)("SGSTCR")), 0, dtb.Rows(i)("SGSTCR"))).ToString()
                    dr("splitper") = Convert.ToDouble(IIf(IsDBNull(dtb.Rows(i)("SPLITPER")), 0, dtb.Rows(i)("SPLITPER"))).ToString()

                    j = j + 1
                    ' Rows are added only after every field is set, so they keep the source order.
                    surgeryTable.Rows.Add(dr)
                End If
            Next
        End If

        Return surgeryTable

    End Function

End Class
