' Builds the two refund grids of an inpatient credit note, one for room rent and one for services.
' Each function takes a bill serial number, fetches detail rows through crobj and copies into a
' new all-string DataTable only the lines that still have a positive balance. The refund-entry
' columns of each copied line are set to zero. The services table is grouped under one header row
' per category. Both functions also write the fetched taxonnet value into a hidden field, so the
' field ends up holding the value from the last line that was kept.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.SqlDbType
Imports System.Web.UI
Imports Cylaza.Mediware.CAS.Domain
Imports System.Web.UI.WebControls
Imports System.Web.Services
Imports SubSonic
Imports CylazaFx40.Mediware.CAS.Core

Partial Class IP_IPCreditNote
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' The columns are added only when the fetch returns rows, so an empty result gives a table
    ''' with no columns at all. The result of FetchRoomRentDetails is read through Rows.Count
    ''' directly, so the fetch must return a table and not Nothing.
    ''' </summary>
    Public Function roomrentfunc(ByVal dmcslno As String) As DataTable
        Dim dt As New DataTable
        Dim dt1 As DataTable
        dt1 = crobj.FetchRoomRentDetails(dmcslno)
        Dim i As Integer
        If (dt1.Rows.Count > 0) Then
            dt.Columns.Add("Slno")
            dt.Columns.Add("Category")
            dt.Columns.Add("Categorycode")
            dt.Columns.Add("Ocby")
            dt.Columns.Add("Qty")
            dt.Columns.Add("Rate")
            dt.Columns.Add("DisP")
            dt.Columns.Add("NetAmnt")
            dt.Columns.Add("Balance")
            dt.Columns.Add("RefQty")
            dt.Columns.Add("RefRate")
            dt.Columns.Add("Discount")
            dt.Columns.Add("refNetAmnt")
            dt.Columns.Add("copay")
            dt.Columns.Add("pdcode")
            dt.Columns.Add("rtcode")
            dt.Columns.Add("mslno")
            dt.Columns.Add("rpcscheme")
            dt.Columns.Add("copayper")
            dt.Columns.Add("ric_slno")
            'added tax fields
            dt.Columns.Add("taxdesc")
            dt.Columns.Add("taxcode")
            dt.Columns.Add("taxper")
            dt.Columns.Add("Acttax")
            dt.Columns.Add("tottax")
            dt.Columns.Add("tottaxch")
            dt.Columns.Add("tottaxcr")
            dt.Columns.Add("cgst")
            dt.Columns.Add("cgstch")
            dt.Columns.Add("cgstcr")
            dt.Columns.Add("sgst")
            dt.Columns.Add("sgstch")
            dt.Columns.Add("sgstcr")
            dt.Columns.Add("splitper")

            ' slno counts only the lines that are kept, so the serial numbers stay consecutive
            ' even when fully refunded lines are skipped.
            Dim slno As Integer = 1
            For i = 0 To dt1.Rows.Count - 1
                If ((Convert.ToDouble(dt1.Rows(i)("RDN_DAYS").ToString()) * (Convert.ToDouble(dt1.Rows(i)("RDN_AMOUNT"))) - Convert.ToDouble(dt1.Rows(i)("RDN_DISAMT").ToString()) - Convert.ToDouble(dt1.Rows(i)("RDN_REFNETAMT").ToString())) > 0) Then
                    Dim dr As DataRow
                    dr = dt.NewRow()
                    dr("Slno") = slno
                    dr("Category") = dt1.Rows(i)("PC_DESC").ToString()
                    dr("Categorycode") = dt1.Rows(i)("PC_CODE").ToString()
                    ' The occupancy code P maps to Patient and B maps to Bystander; any other code
                    ' is shown as it is stored.
                    If (dt1.Rows(i)("RMC_OCCUPBY").ToString() = "P") Then
                        dr("Ocby") = "Patient"
                    ElseIf (dt1.Rows(i)("RMC_OCCUPBY").ToString() = "B") Then
                        dr("Ocby") = "Bystander"
                    Else
                        dr("Ocby") = dt1.Rows(i)("RMC_OCCUPBY").ToString()
                    End If

                    dr("Qty") = dt1.Rows(i)("RDN_DAYS").ToString()
                    dr("Rate") = dt1.Rows(i)("RDN_AMOUNT").ToString()
                    dr("DisP") = dt1.Rows(i)("RDN_DISPER").ToString()
                    ' NetAmnt is the billed amount after discount and does not subtract earlier
                    ' refunds. In the example above it is 2800, while Balance on the next line is
                    ' 2000. Balance is the same expression as the keep test.
                    dr("NetAmnt") = Convert.ToDouble(dt1.Rows(i)("RDN_DAYS").ToString()) * Convert.ToDouble(dt1.Rows(i)("RDN_AMOUNT").ToString()) - Convert.ToDouble(dt1.Rows(i)("RDN_DISAMT").ToString())
                    dr("Balance") = (Convert.ToDouble(dt1.Rows(i)("RDN_DAYS").ToString()) * Convert.ToDouble(dt1.Rows(i)("RDN_AMOUNT").ToString())) - Convert.ToDouble(dt1.Rows(i)("RDN_DISAMT").ToString()) - Convert.ToDouble(dt1.Rows(i)("RDN_REFNETAMT").ToString())
                    ' The refund quantity, rate, discount, net and copay start at zero for each
                    ' kept line.
                    dr("RefQty") = "0"
                    dr("RefRate") = "0.00"
                    dr("Discount") = "0.00"
                    dr("refNetAmnt") = "0.00"
                    dr("copay") = "0.00"
                    dr("rtcode") = dt1.Rows(i)("RT_CODE").ToString()
                    dr("mslno") = dt1.Rows(i)("RM_SLNO").ToString()
                    dr("rpcscheme") = dt1.Rows(i)("RPC_SCHEME").ToString()
                    dr("copayper") = dt1.Rows(i)("COPAYPER").ToString()
                    dr("ric_slno") = ""

                    ' The hidden field is overwritten on every kept line, so only the last kept
                    ' line's taxonnet value survives. If no line is kept, the field keeps its
                    ' earlier value.
                    hidRoomTaxOnNet.Value = dt1.Rows(i)("taxonnet").ToString()

                    'add tax details
                    dr("taxdesc") = IIf(IsDBNull(dt1.Rows(i)("TAXDESC")), "", dt1.Rows(i)("TAXDESC").ToString())
                    dr("taxper") = Convert.ToDouble(IIf(IsDBNull(dt1.Rows(i)("TAXPER")), 0, dt1.Rows(i)("TAXPER"))).ToString()
                    dr("taxcode") = IIf(IsDBNull(dt1.Rows(i)("TAXCODE")), "", dt1.Rows(i)("TAXCODE").ToString())
                    dr("Acttax") = Convert.ToDouble(IIf(IsDBNull(dt1.Rows(i)("Acttax")), 0, dt1.Rows(i)("Acttax"))).ToString()
                    dr("tottax") = Convert.ToDouble(IIf(IsDBNull(dt1.Rows(i)("TOTTAX")), 0, dt1.Rows(i)("TOTTAX"))).ToString()
                    dr("tottaxch") = Convert.ToDouble(IIf(IsDBNull(dt1.Rows(i)("TOTTAXCH")), 0, dt1.Rows(i)("TOTTAXCH"))).ToString()
                    dr("tottaxcr") = Convert.ToDouble(IIf(IsDBNull(dt1.Rows(i)("TOTTAXCR")), 0, dt1.Rows(i)("TOTTAXCR"))).ToString()
                    dr("cgst") = Convert.ToDouble(IIf(IsDBNull(dt1.Rows(i)("CGST")), 0, dt1.Rows(i)("CGST"))).ToString()
                    dr("cgstch") = Convert.ToDouble(IIf(IsDBNull(dt1.Rows(i)("CGSTCH")), 0, dt1.Rows(i)("CGSTCH"))).ToString()
                    dr("cgstcr") = Convert.ToDouble(IIf(IsDBNull(dt1.Rows(i)("CGSTCR")), 0, dt1.Rows(i)("CGSTCR"))).ToString()
                    dr("sgst") = Convert.ToDouble(IIf(IsDBNull(dt1.Rows(i)("SGST")), 0, dt1.Rows(i)("SGST"))).ToString()
                    dr("sgstch") = Convert.ToDouble(IIf(IsDBNull(dt1.Rows(i)("SGSTCH")), 0, dt1.Rows(i)("SGSTCH"))).ToString()
                    dr("sgstcr") = Convert.ToDouble(IIf(IsDBNull(dt1.Rows(i)("SGSTCR")), 0, dt1.Rows(i)("SGSTCR"))).ToString()
                    dr("splitper") = Convert.ToDouble(IIf(IsDBNull(dt1.Rows(i)("SPLITPER")), 0, dt1.Rows(i)("SPLITPER"))).ToString()
                    dt.Rows.Add(dr)
                    slno = slno + 1
                End If
            Next i

        End If
        ' The returned table has one row per line that still has a balance, with no header rows,
        ' unlike the services table.
        Return dt
    End Function

    ''' <summary>
    ''' Returns a flat table in which a category header row comes before that category's item lines.
    ''' The header rows and the item rows share the same columns.
    ''' </summary>
    Public Function servicesfunc(ByVal dmcslno As String) As DataTable
        Dim dt As New DataTable
        Dim distcode As DataTable
        Dim dt1 As DataTable
        dt1 = crobj.FetchServicesDetails(dmcslno)
        ' The distinct PC_DESC/PC_CODE pairs, in the order they first appear, set the order of the
        ' category groups in the output. This step runs before the row-count check, so it also
        ' runs on an empty fetch.
        distcode = dt1.DefaultView.ToTable(True, "PC_DESC", "PC_CODE")
        If (dt1.Rows.Count > 0) Then
            dt.Columns.Add("Slno")
            dt.Columns.Add("Categorycode")
            dt.Columns.Add("Procedures")
            dt.Columns.Add("Hourly")
            dt.Columns.Add("Qty")
            dt.Columns.Add("Rate")
            dt.Columns.Add("DisP")
            dt.Columns.Add("NetAmnt")
            dt.Columns.Add("Balance")
            dt.Columns.Add("RefQty")
            dt.Columns.Add("RefRate")
            dt.Columns.Add("Discount")
            dt.Columns.Add("refNetAmnt")
            dt.Columns.Add("copay")
            dt.Columns.Add("cspan")
            dt.Columns.Add("display")
            dt.Columns.Add("HStyle")
            dt.Columns.Add("pdcode")
            dt.Columns.Add("richour")
            dt.Columns.Add("mslno")
            dt.Columns.Add("rpcscheme")
            dt.Columns.Add("copayperc")
            dt.Columns.Add("RIC_SLNO")
            'added tax fields
            dt.Columns.Add("taxdesc")
            dt.Columns.Add("taxcode")
            dt.Columns.Add("taxper")
            dt.Columns.Add("tottax")
            dt.Columns.Add("tottaxch")
            dt.Columns.Add("tottaxcr")
            dt.Columns.Add("cgst")
            dt.Columns.Add("cgstch")
            dt.Columns.Add("cgstcr")
            dt.Columns.Add("sgst")
            dt.Columns.Add("sgstch")
            dt.Columns.Add("sgstcr")
            dt.Columns.Add("splitper")

            Dim slno As Integer = 1
            Dim i As Integer
            Dim j As Integer
            ' For each category, every fetched row is scanned, and rows are matched on PC_DESC
            ' alone. The cost is therefore the number of categories times the number of rows.
            For i = 0 To distcode.Rows.Count - 1
                Dim headerAdded As Integer = 0
                For j = 0 To dt1.Rows.Count - 1
                    If (dt1.Rows(j)("PC_DESC").ToString() = distcode.Rows(i)("PC_DESC").ToString()) Then

                        ' This uses the same rule as the room rent filter: quantity times rate,
                        ' minus discount, minus the amount already refunded, must be above zero.
                        ' With 2 units at 500, a 0 discount and 1000 refunded, the line is
                        ' dropped.
                        If ((Convert.ToDouble(dt1.Rows(j)("SVN_QTY").ToString()) * Convert.ToDouble(dt1.Rows(j)("SVN_RATE")) - Convert.ToDouble(dt1.Rows(j)("SVN_DISAMT").ToString()) - Convert.ToDouble(dt1.Rows(j)("SVN_REFNETAMT").ToString())) > 0) Then

                            ' The header is added only when the first kept line of its category is
                            ' reached, so a category whose lines are all fully refunded gets no
                            ' header. headerAdded is reset for each category.
                            If (headerAdded = 0) Then
                                Dim drr As DataRow
                                drr = dt.NewRow()
                                ' The header row carries the category description in Slno instead
                                ' of a number, along with cspan 13, a bold HStyle and display
                                ' none. It does not advance slno, so item serial numbers run on
                                ' across all categories.
                                drr("Slno") = distcode.Rows(i)("PC_DESC").ToString()
                                drr("Categorycode") = distcode.Rows(i)("PC_CODE").ToString()
                                drr("cspan") = "13"
                                drr("HStyle") = "font-weight:bold; font-size:14px"
                                drr("display") = "none"
                                dt.Rows.Add(drr)

                                headerAdded = 1
                            End If

                            Dim dr As DataRow
                            dr = dt.NewRow()
                            dr("Slno") = slno
                            dr("Procedures") = dt1.Rows(j)("PDC_DESC").ToString()
                            dr("Categorycode") = dt1.Rows(j)("PC_CODE").ToString()
                            ' Only the exact value N shows as No; any other value, including an
                            ' empty one, shows as Yes. The raw value is kept separately in
                            ' richour.
                            If (dt1.Rows(j)("PDC_HOUR") = "N") Then
                                dr("Hourly") = "No"
                            Else
                                dr("Hourly") = "Yes"
                            End If
                            dr("Qty") = dt1.Rows(j)("SVN_QTY").ToString()
                            dr("Rate") = dt1.Rows(j)("SVN_RATE").ToString()
                            dr("DisP") = dt1.Rows(j)("SVN_DISPER").ToString()
                            ' NetAmnt excludes earlier refunds and Balance includes them, as in
                            ' the room rent table.
                            dr("NetAmnt") = (Convert.ToDouble(dt1.Rows(j)("SVN_QTY").ToString()) * Convert.ToDouble(dt1.Rows(j)("SVN_RATE")) - Convert.ToDouble(dt1.Rows(j)("SVN_DISAMT").ToString()))
                            dr("Balance") = (Convert.ToDouble(dt1.Rows(j)("SVN_QTY").ToString()) * Convert.ToDouble(dt1.Rows(j)("SVN_RATE")) - Convert.ToDouble(dt1.Rows(j)("SVN_DISAMT").ToString()) - Convert.ToDouble(dt1.Rows(j)("SVN_REFNETAMT").ToString()))
                            dr("RefQty") = "0"
                            dr("RefRate") = "0.00"
                            dr("Discount") = "0.00"
                            dr("refNetAmnt") = "0.00"
                            dr("copay") = "0.00"
                            ' On item rows cspan is 1 and display and HStyle are empty, which sets
                            ' them apart from the header rows built above.
                            dr("cspan") = "1"
                            dr("display") = ""
                            dr("HStyle") = ""
                            dr("pdcode") = dt1.Rows(j)("PD_CODE").ToString()
                            dr("richour") = dt1.Rows(j)("PDC_HOUR").ToString()
                            dr("mslno") = dt1.Rows(j)("SV_SLNO").ToString()
                            dr("rpcscheme") = dt1.Rows(j)("RPC_SCHEME").ToString()
                            dr("copayperc") = dt1.Rows(j)("IP_COPAYMENTPER").ToString()
                            dr("RIC_SLNO") = ""

                            ' This is overwritten on each kept line in the same way as
                            ' hidRoomTaxOnNet, so the last kept line's value wins.
                            hidServiceTaxOnNet.Value = dt1.Rows(j)("taxonnet").ToString()

                            'added tax details
                            dr("taxdesc") = IIf(IsDBNull(dt1.Rows(j)("TAXDESC")), "", dt1.Rows(j)("TAXDESC").ToString())
                            dr("taxper") = Convert.ToDouble(IIf(IsDBNull(dt1.Rows(j)("TAXPER")), 0, dt1.Rows(j)("TAXPER"))).ToString()
                            dr("taxcode") = IIf(IsDBNull(dt1.Rows(j)("TAXCODE")), "", dt1.Rows(j)("TAXCODE").ToString())
                            dr("tottax") = FormatNumber(IIf(IsDBNull(dt1.Rows(j)("TOTTAX")), 0, dt1.Rows(j)("TOTTAX")), decimalcount)
                            dr("tottaxch") = Convert.ToDouble(IIf(IsDBNull(dt1.Rows(j)("TOTTAXCH")), 0, dt1.Rows(j)("TOTTAXCH"))).ToString()
                            dr("tottaxcr") = Convert.ToDouble(IIf(IsDBNull(dt1.Rows(j)("TOTTAXCR")), 0, dt1.Rows(j)("TOTTAXCR"))).ToString()
                            dr("cgst") = Convert.ToDouble(IIf(IsDBNull(dt1.Rows(j)("CGST")), 0, dt1.Rows(j)("CGST"))).ToString()
                            dr("cgstch") = Convert.ToDouble(IIf(IsDBNull(dt1.Rows(j)("CGSTCH")), 0, dt1.Rows(j)("CGSTCH"))).ToString()
                            dr("cgstcr") = Convert.ToDouble(IIf(IsDBNull(dt1.Rows(j)("CGSTCR")), 0, dt1.Rows(j)("CGSTCR"))).ToString()
                            dr("sgst") = Convert.ToDouble(IIf(IsDBNull(dt1.Rows(j)("SGST")), 0, dt1.Rows(j)("SGST"))).ToString()
                            dr("sgstch") = Convert.ToDouble(IIf(IsDBNull(dt1.Rows(j)("SGSTCH")), 0, dt1.Rows(j)("SGSTCH"))).ToString()
                            dr("sgstcr") = Convert.ToDouble(IIf(IsDBNull(dt1.Rows(j)("SGSTCR")), 0, dt1.Rows(j)("SGSTCR"))).ToString()
                            dr("splitper") = Convert.ToDouble(IIf(IsDBNull(dt1.Rows(j)("SPLITPER")), 0, dt1.Rows(j)("SPLITPER"))).ToString()
                            dt.Rows.Add(dr)
                            slno = slno + 1
                        End If
                    End If

                Next j

            Next i

        End If
        ' When FetchServicesDetails returns no rows, the table is returned with no columns and no
        ' rows.
        Return dt
    End Function
End Class
