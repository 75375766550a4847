Imports System.Globalization

Namespace Cylaza.Mediware.CAS.Domain

    ' Searching saved credit notes, and a saved note's lines laid out as the screen's grids.
    Partial Public Class IPcreditnoteBLL

        ' The search exposes the tables by the names the page's conditions use: iprefundmast,
        ' disbillmast, ipadmiss and patinsurance (outer-joined, so notes of uninsured bills are
        ' found when no insurance is asked for). rid_date is a date, so the page's
        ' "Rid_Date Between To_Date(day 00:00:00) And To_Date(day 23:59:59)" finds that day's notes.
        Private Const NoteSearchFrom As String =
            "from iprefundmast " &
            "join disbillmast on disbillmast.dmc_slno = iprefundmast.dmc_slno " &
            "join ipadmiss on ipadmiss.ip_no = disbillmast.ip_no " &
            "left join patinsurance on patinsurance.ins_slno = disbillmast.ins_slno "

        ''' <summary>
        ''' Credit notes matching the condition the page builds (text that starts with "And",
        ''' appended as it is): RIC_SLNO, RI_NO, RID_DATE, ric_cancel (C when cancelled), DM_NO,
        ''' DMD_DATE, DMC_SLNO, PT_NO, PTC_PTNAME, latest first.
        ''' </summary>
        Public Function SearchData(condition As String) As DataTable
            Return CasDb.Query(
                "select iprefundmast.ric_slno, iprefundmast.ri_no, iprefundmast.rid_date, iprefundmast.ric_cancel, " &
                "iprefundmast.ric_cacr, iprefundmast.rin_netamt, disbillmast.dm_no, disbillmast.dmd_date, " &
                "disbillmast.dmc_slno, disbillmast.pt_no, ipadmiss.ptc_ptname " &
                NoteSearchFrom & "where true " & If(condition, "") &
                " order by iprefundmast.rid_date desc, iprefundmast.ri_no desc")
        End Function

        ''' <summary>The credit note(s) matching the condition the page builds (appended as it is):
        ''' the header with DM_NO and RIC_CANCEL.</summary>
        Public Function SearchCreditNote(condition As String) As DataTable
            Return CasDb.Query(
                "select iprefundmast.ric_slno, iprefundmast.ri_no, iprefundmast.rid_date, iprefundmast.ric_cancel, " &
                "iprefundmast.ric_cacr, iprefundmast.ric_remarks, iprefundmast.rin_gross, iprefundmast.rin_discount, " &
                "iprefundmast.rin_netamt, iprefundmast.rin_ptpayable, iprefundmast.rin_credit, " &
                "iprefundmast.ric_canceluser, iprefundmast.ric_cancelreason, iprefundmast.rid_canceldate, " &
                "disbillmast.dm_no, disbillmast.dmd_date, disbillmast.dmc_slno, disbillmast.pt_no, ipadmiss.ptc_ptname " &
                NoteSearchFrom & "where true " & If(condition, "") &
                " order by iprefundmast.rid_date desc, iprefundmast.ri_no desc")
        End Function

        ' ------------------------------------------------------------ helpers for the grids

        Private Shared ReadOnly TaxGridColumns() As String =
            {"taxdesc", "taxcode", "taxper", "tottax", "tottaxch", "tottaxcr", "cgst", "cgstch", "cgstcr", "sgst", "sgstch", "sgstcr", "splitper"}

        Private Const HeaderStyle As String = "font-weight:bold; font-size:14px"

        ''' <summary>The saved lines of a note of one type, with the tax and category names.</summary>
        Private Shared Function NoteLines(ricSlno As String, ricType As String) As DataTable
            Return CasDb.Query(
                "select i.*, coalesce(tm.txc_desc, '') as rin_taxdesc, coalesce(c.pc_desc, '') as rin_pcdesc " &
                "from iprefunditem i left join taxmaster tm on tm.tx_code = i.rin_taxcode " &
                "left join proccategory c on c.pc_code = i.pc_code " &
                "where i.ric_slno = @ric and i.ric_type = @type order by i.rin_lineno",
                "ric", If(ricSlno, "").Trim(), "type", ricType)
        End Function

        Private Shared Function NewGrid(columns() As String) As DataTable
            Dim grid As New DataTable()
            grid.Locale = CultureInfo.CurrentCulture
            For Each name As String In columns
                grid.Columns.Add(name, GetType(String))
            Next
            For Each name As String In TaxGridColumns
                grid.Columns.Add(name, GetType(String))
            Next
            Return grid
        End Function

        Private Shared Function Str(value As Object) As String
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return ""
            Return Convert.ToString(value, CultureInfo.CurrentCulture)
        End Function

        Private Shared Function Dec(value As Object) As Decimal
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return 0D
            Return Convert.ToDecimal(value, CultureInfo.CurrentCulture)
        End Function

        ''' <summary>The bill line whose key columns hold the given values (pairs of column and value).</summary>
        Private Shared Function FindLine(table As DataTable, ParamArray keys() As String) As DataRow
            For Each row As DataRow In table.Rows
                Dim match As Boolean = True
                For k As Integer = 0 To keys.Length - 1 Step 2
                    If Str(row(keys(k))) <> keys(k + 1) Then match = False : Exit For
                Next
                If match Then Return row
            Next
            Return Nothing
        End Function

        ''' <summary>Header row of a grid: the text in the given column, spanning the grid.</summary>
        Private Shared Function AddHeader(grid As DataTable, textColumn As String, text As String, span As String) As DataRow
            Dim header As DataRow = grid.NewRow()
            header(textColumn) = text
            header("cspan") = span
            header("HStyle") = HeaderStyle
            header("display") = "none"
            grid.Rows.Add(header)
            Return header
        End Function

        ''' <summary>The refund of the saved line: the columns every grid shows the same way.</summary>
        Private Shared Sub SetRefund(row As DataRow, line As DataRow, discountPercentColumn As String, slno As Integer)
            row("Slno") = slno.ToString(CultureInfo.InvariantCulture)
            row("RefRate") = Str(line("rin_rate"))
            row("copay") = Str(line("rin_copayment"))
            row("ric_slno") = Str(line("ric_slno"))
            row("Discount") = Str(line("rin_disamt"))
            row(discountPercentColumn) = Str(line("rin_disper"))
            row("Rate") = Str(line("rid_actualrate"))
            If row.Table.Columns.Contains("cspan") Then
                row("cspan") = "1"
                row("display") = ""
                row("HStyle") = ""
            End If
            row("taxdesc") = Str(line("rin_taxdesc"))
            row("taxcode") = Str(line("rin_taxcode"))
            row("taxper") = Str(line("rin_taxper"))
            row("tottax") = Str(line("rin_tottax"))
            row("tottaxch") = Str(line("rin_tottaxch"))
            row("tottaxcr") = Str(line("rin_tottaxcr"))
            row("cgst") = Str(line("rin_cgst"))
            row("cgstch") = Str(line("rin_cgstch"))
            row("cgstcr") = Str(line("rin_cgstcr"))
            row("sgst") = Str(line("rin_sgst"))
            row("sgstch") = Str(line("rin_sgstch"))
            row("sgstcr") = Str(line("rin_sgstcr"))
            row("splitper") = Str(line("rin_taxsplitper"))
        End Sub

        ''' <summary>Net amount of a bill line and its balance after all live refunds.</summary>
        Private Shared Sub SetAmounts(row As DataRow, net As Decimal, refunded As Decimal)
            row("NetAmnt") = Str(net)
            row("Balance") = Str(net - refunded)
        End Sub

        ' ------------------------------------------------------------ a saved note, grid by grid

        ''' <summary>The note's room rent lines, laid out as roomrentfunc lays out the grid.</summary>
        Public Function searchloadroomdetails(ricSlno As String) As DataTable
            Dim grid As DataTable = NewGrid({"Slno", "Category", "Categorycode", "Ocby", "Qty", "Rate", "DisP", "NetAmnt",
                "Balance", "RefQty", "RefRate", "Discount", "refNetAmnt", "copay", "pdcode", "rtcode", "mslno", "rpcscheme",
                "copayper", "ric_slno", "Acttax"})
            Dim saved As DataTable = NoteLines(ricSlno, "ROM")
            If saved.Rows.Count = 0 Then Return grid
            Dim bill As DataTable = FetchRoomRentDetails(Str(saved.Rows(0)("dmc_slno")))
            Dim slno As Integer = 1
            For Each line As DataRow In saved.Rows
                Dim b As DataRow = FindLine(bill, "rm_slno", Str(line("rin_moduleslno")))
                Dim row As DataRow = grid.NewRow()
                SetRefund(row, line, "DisP", slno)
                row("Category") = If(b Is Nothing, Str(line("rin_pcdesc")), Str(b("pc_desc")))
                row("Categorycode") = Str(line("pc_code"))
                Select Case Str(line("rmc_occupby"))
                    Case "P" : row("Ocby") = "Patient"
                    Case "B" : row("Ocby") = "Bystander"
                    Case Else : row("Ocby") = Str(line("rmc_occupby"))
                End Select
                row("Qty") = If(b Is Nothing, Str(line("rin_qty")), Str(b("rdn_days")))
                If b IsNot Nothing Then
                    SetAmounts(row, Dec(b("rdn_days")) * Dec(b("rdn_amount")) - Dec(b("rdn_disamt")), Dec(b("rdn_refnetamt")))
                    row("copayper") = Str(b("copayper"))
                End If
                row("RefQty") = Str(line("rin_qty"))
                row("refNetAmnt") = Str(line("rin_netamt"))
                row("pdcode") = Str(line("pd_code"))
                row("rtcode") = Str(line("rt_code"))
                row("mslno") = Str(line("rin_moduleslno"))
                row("rpcscheme") = Str(line("ric_scheme"))
                row("Acttax") = Str(line("rin_tottax"))
                grid.Rows.Add(row)
                slno += 1
            Next
            Return grid
        End Function

        ''' <summary>The note's service lines, by category, laid out as servicesfunc lays out the grid.</summary>
        Public Function searchloadservicedetails(ricSlno As String) As DataTable
            Dim grid As DataTable = NewGrid({"Slno", "Categorycode", "Procedures", "Hourly", "Qty", "Rate", "DisP", "NetAmnt",
                "Balance", "RefQty", "RefRate", "Discount", "refNetAmnt", "copay", "cspan", "display", "HStyle", "pdcode",
                "richour", "mslno", "rpcscheme", "copayperc", "RIC_SLNO"})
            Dim saved As DataTable = NoteLines(ricSlno, "SVR")
            If saved.Rows.Count = 0 Then Return grid
            Dim bill As DataTable = FetchServicesDetails(Str(saved.Rows(0)("dmc_slno")))
            Dim categories As New List(Of String)()
            For Each line As DataRow In saved.Rows
                If Not categories.Contains(Str(line("pc_code"))) Then categories.Add(Str(line("pc_code")))
            Next
            Dim slno As Integer = 1
            For Each category As String In categories
                Dim headed As Boolean = False
                For Each line As DataRow In saved.Rows
                    If Str(line("pc_code")) <> category Then Continue For
                    Dim b As DataRow = FindLine(bill, "sv_slno", Str(line("rin_moduleslno")))
                    If Not headed Then
                        Dim header As DataRow = AddHeader(grid, "Slno", If(b Is Nothing, Str(line("rin_pcdesc")), Str(b("pc_desc"))), "13")
                        header("Categorycode") = category
                        headed = True
                    End If
                    Dim row As DataRow = grid.NewRow()
                    SetRefund(row, line, "DisP", slno)
                    row("Categorycode") = category
                    row("Procedures") = If(b Is Nothing, "", Str(b("pdc_desc")))
                    row("Hourly") = If(Str(line("ric_hour")) = "N", "No", "Yes")
                    If b IsNot Nothing Then
                        row("Qty") = Str(b("svn_qty"))
                        SetAmounts(row, Dec(b("svn_qty")) * Dec(b("svn_rate")) - Dec(b("svn_disamt")), Dec(b("svn_refnetamt")))
                        row("copayperc") = Str(b("ip_copaymentper"))
                    End If
                    row("RefQty") = Str(line("rin_qty"))
                    row("refNetAmnt") = Str(line("rin_netamt"))
                    row("pdcode") = Str(line("pd_code"))
                    row("richour") = Str(line("ric_hour"))
                    row("mslno") = Str(line("rin_moduleslno"))
                    row("rpcscheme") = Str(line("ric_scheme"))
                    grid.Rows.Add(row)
                    slno += 1
                Next
            Next
            Return grid
        End Function

        ''' <summary>The note's doctor visits, laid out as visitfunc lays out the grid.</summary>
        Public Function searchloadvisittype(ricSlno As String) As DataTable
            Dim grid As DataTable = NewGrid({"Slno", "CategoryCode", "Doctor", "VisitType", "Qty", "Rate", "DisP", "NetAmnt",
                "Balance", "RefQty", "RefRate", "Discount", "refNetAmnt", "copay", "cspan", "display", "HStyle", "pdcode",
                "mslno", "rpcscheme", "copayperc", "vs_code", "ric_slno"})
            Dim saved As DataTable = NoteLines(ricSlno, "IPV")
            If saved.Rows.Count = 0 Then Return grid
            Dim bill As DataTable = FetchVisitDetails(Str(saved.Rows(0)("dmc_slno")))
            Dim header As DataRow = AddHeader(grid, "Slno", Str(saved.Rows(0)("rin_pcdesc")), "13")
            header("CategoryCode") = Str(saved.Rows(0)("pc_code"))
            Dim slno As Integer = 1
            For Each line As DataRow In saved.Rows
                Dim b As DataRow = FindLine(bill, "vs_slno", Str(line("rin_moduleslno")))
                Dim row As DataRow = grid.NewRow()
                SetRefund(row, line, "DisP", slno)
                row("CategoryCode") = Str(line("pc_code"))
                row("Qty") = "1"
                If b IsNot Nothing Then
                    row("Doctor") = Str(b("docname"))
                    row("VisitType") = Str(b("vsc_desc"))
                    SetAmounts(row, Dec(b("vsn_rate")) - Dec(b("vsn_disamt")), Dec(b("vsn_refnetamt")))
                    row("copayperc") = Str(b("vsn_copaymentper"))
                End If
                row("RefQty") = Str(line("rin_qty"))
                row("refNetAmnt") = Str(line("rin_netamt"))
                row("pdcode") = Str(line("pd_code"))
                row("mslno") = Str(line("rin_moduleslno"))
                row("rpcscheme") = Str(line("ric_scheme"))
                row("vs_code") = Str(line("vs_code"))
                grid.Rows.Add(row)
                slno += 1
            Next
            Return grid
        End Function

        ''' <summary>The note's pharmacy lines, laid out as pharmfunc lays out the grid.</summary>
        Public Function searchloadpharmacy(ricSlno As String) As DataTable
            Dim grid As DataTable = NewGrid({"Slno", "Category", "CategoryCode", "Medicine", "RefQty", "Qty", "Loose", "Rate",
                "DisP", "NetAmnt", "Balance", "RefRate", "Discount", "refNetAmnt", "copay", "cspan", "display", "HStyle",
                "pdcode", "rpcscheme", "copayperc", "mslno", "itc_docno", "itc_doctype", "itc_slno", "ric_slno",
                "balanceloose", "itn_breakqty"})
            Dim saved As DataTable = NoteLines(ricSlno, "PHY")
            If saved.Rows.Count = 0 Then Return grid
            Dim bill As DataTable = FetchPharmDetails(Str(saved.Rows(0)("dmc_slno")))
            Dim categoryName As String = Str(saved.Rows(0)("rin_pcdesc"))
            Dim header As DataRow = AddHeader(grid, "Slno", categoryName, "13")
            header("Category") = categoryName
            header("CategoryCode") = Str(saved.Rows(0)("pc_code"))
            Dim slno As Integer = 1
            For Each line As DataRow In saved.Rows
                Dim b As DataRow = FindLine(bill, "bmc_slno", Str(line("rin_moduleslno")), "itc_slno", Str(line("bmc_cnt")))
                Dim row As DataRow = grid.NewRow()
                SetRefund(row, line, "DisP", slno)
                row("Category") = Str(line("rin_pcdesc"))
                row("CategoryCode") = Str(line("pc_code"))
                row("Qty") = Str(line("rin_qty"))
                If b IsNot Nothing Then
                    row("Medicine") = Str(b("itc_desc"))
                    row("RefQty") = Str(b("bdn_retqty"))
                    row("Loose") = Str(b("bdn_loose"))
                    row("balanceloose") = Str(Dec(b("bdn_loose")) - Dec(b("bdn_retlos")))
                    row("itn_breakqty") = Str(b("itn_breakqty"))
                    SetAmounts(row, Dec(b("bdn_qty")) * Dec(b("rate")) - Dec(b("bmn_disamt")), Dec(b("bmn_ipcrnoteamt")))
                    row("copayperc") = Str(b("rpn_copaymentper"))
                End If
                row("refNetAmnt") = Str(line("rin_netamt"))
                row("pdcode") = Str(line("pd_code"))
                row("rpcscheme") = Str(line("ric_scheme"))
                row("mslno") = Str(line("rin_moduleslno"))
                row("itc_docno") = Str(line("itc_docno"))
                row("itc_doctype") = Str(line("itc_doctype"))
                row("itc_slno") = Str(line("bmc_cnt"))
                grid.Rows.Add(row)
                slno += 1
            Next
            Return grid
        End Function

        ''' <summary>The note's general bill lines, by bill, laid out as genbillfunc lays out the grid.</summary>
        Public Function searchloadbill(ricSlno As String) As DataTable
            Dim grid As DataTable = NewGrid({"Slno", "Category", "CategoryCode", "Procedures", "RefQty", "BalQty", "Rate",
                "DisP", "NetAmnt", "Balance", "RefQty2", "RefRate", "Discount", "refNetAmnt", "copayperc", "copay", "cspan",
                "display", "HStyle", "pdcode", "mslno", "rpcscheme", "bmc_cnt", "deductperc", "ric_slno"})
            Dim saved As DataTable = NoteLines(ricSlno, "BIL")
            If saved.Rows.Count = 0 Then Return grid
            Dim bill As DataTable = FetchGenbillDetails(Str(saved.Rows(0)("dmc_slno")))
            Dim bills As New List(Of String)()
            For Each line As DataRow In saved.Rows
                If Not bills.Contains(Str(line("rin_moduleslno"))) Then bills.Add(Str(line("rin_moduleslno")))
            Next
            Dim slno As Integer = 1
            For Each billSlno As String In bills
                Dim headed As Boolean = False
                For Each line As DataRow In saved.Rows
                    If Str(line("rin_moduleslno")) <> billSlno Then Continue For
                    Dim b As DataRow = FindLine(bill, "bmc_slno", billSlno, "bmc_cnt", Str(line("bmc_cnt")))
                    If Not headed Then
                        Dim title As String = ""
                        If b IsNot Nothing Then
                            title = "Bill# : " & Str(b("bm_no")) & " On " & CDate(b("bmd_date")).ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
                        End If
                        Dim header As DataRow = AddHeader(grid, "Slno", title, "13")
                        header("CategoryCode") = Str(line("pc_code"))
                        header("Category") = Str(line("rin_pcdesc"))
                        headed = True
                    End If
                    Dim row As DataRow = grid.NewRow()
                    SetRefund(row, line, "DisP", slno)
                    row("Category") = Str(line("rin_pcdesc"))
                    row("CategoryCode") = Str(line("pc_code"))
                    If b IsNot Nothing Then
                        row("Procedures") = Str(b("pdc_desc"))
                        row("RefQty") = Str(b("refqty"))
                        row("BalQty") = Str(Dec(b("pdn_qty")) - Dec(b("refqty")))
                        SetAmounts(row, Dec(b("pdn_qty")) * Dec(b("pdn_rate")) - Dec(b("bmn_disamt")), Dec(b("bmn_refnetamt")))
                        row("copayperc") = Str(b("rpn_copaymentper"))
                        row("deductperc") = Str(b("bmn_deductper"))
                    End If
                    row("RefQty2") = Str(line("rin_qty"))
                    row("refNetAmnt") = Str(line("rin_netamt"))
                    row("pdcode") = Str(line("pd_code"))
                    row("mslno") = billSlno
                    row("rpcscheme") = Str(line("ric_scheme"))
                    row("bmc_cnt") = Str(line("bmc_cnt"))
                    grid.Rows.Add(row)
                    slno += 1
                Next
            Next
            Return grid
        End Function

        ''' <summary>The note's surgery fee lines, laid out as Surgeryfunctop lays out the grid.</summary>
        Public Function searchloadsurgerytop(ricSlno As String) As DataTable
            Dim grid As DataTable = NewGrid({"Slno", "Doctor", "docode", "Category", "Categorycode", "Rate", "DisP", "NetAmnt",
                "Balance", "RefRate", "Discount", "RefNetAmnt", "copay", "cspan", "display", "HStyle", "mslno", "srcode",
                "copayer", "sr_fee", "RIC_SLNO", "rpcscheme"})
            Dim saved As DataTable = NoteLines(ricSlno, "SUG")
            Dim fees As New List(Of DataRow)()
            For Each line As DataRow In saved.Rows
                If Str(line("sr_fee")) <> "OT" Then fees.Add(line)
            Next
            If fees.Count = 0 Then Return grid
            Dim dmcSlno As String = Str(fees(0)("dmc_slno"))
            Dim bill As DataTable = FetchSurgeryDetailstop(dmcSlno)
            Dim first As DataRow = FindLine(bill, "srslno", Str(fees(0)("rin_moduleslno")))
            AddHeader(grid, "Doctor", If(first Is Nothing, "", Str(first("srcdesc"))), "10")
            Dim slno As Integer = 1
            For Each line As DataRow In fees
                Dim b As DataRow = FindLine(bill, "srslno", Str(line("rin_moduleslno")), "pccode", Str(line("pc_code")),
                                            "sr_fee", Str(line("sr_fee")), "docode", Str(line("do_code")))
                Dim row As DataRow = grid.NewRow()
                SetRefund(row, line, "DisP", slno)
                row("docode") = Str(line("do_code"))
                row("Category") = Str(line("rin_pcdesc"))
                row("Categorycode") = Str(line("pc_code"))
                If b IsNot Nothing Then
                    row("Doctor") = Str(b("docname"))
                    SetAmounts(row, Dec(b("amt")) - Dec(b("dis")),
                               Convert.ToDecimal(FetchSurgeryRATEDetailstop(Str(line("pc_code")), dmcSlno, "")))
                    row("copayer") = Str(b("copayer"))
                End If
                row("RefNetAmnt") = Str(line("rin_netamt"))
                row("mslno") = Str(line("rin_moduleslno"))
                row("srcode") = Str(line("sr_code"))
                row("sr_fee") = Str(line("sr_fee"))
                row("rpcscheme") = Str(line("ric_scheme"))
                grid.Rows.Add(row)
                slno += 1
            Next
            Return grid
        End Function

        ''' <summary>The note's surgery procedure lines, laid out as Surgeryfunbottom lays out the grid.</summary>
        Public Function searchloadsurgerybottom(ricSlno As String) As DataTable
            Dim grid As DataTable = NewGrid({"Slno", "Procedures", "PDCode", "Hourly", "Qty", "Rate", "Disp", "NetAmnt",
                "Balance", "RefQty", "RefRate", "Discount", "RefNetAmount", "CoPay", "cspan", "display", "HStyle", "mslno",
                "srcode", "copayper", "ric_slno", "RPC_SCHEME"})
            Dim saved As DataTable = NoteLines(ricSlno, "SUG")
            Dim bills As New Dictionary(Of String, DataTable)()
            Dim slno As Integer = 1
            For Each line As DataRow In saved.Rows
                If Str(line("sr_fee")) <> "OT" Then Continue For
                Dim surgery As String = Str(line("rin_moduleslno"))
                If Not bills.ContainsKey(surgery) Then bills(surgery) = FetchSurgeryDetailsBottom(surgery)
                Dim b As DataRow = FindLine(bills(surgery), "pd_code", Str(line("pd_code")))
                Dim row As DataRow = grid.NewRow()
                SetRefund(row, line, "Disp", slno)
                row("PDCode") = Str(line("pd_code"))
                row("Hourly") = Str(line("ric_hour"))
                If b IsNot Nothing Then
                    row("Procedures") = Str(b("pdc_desc"))
                    row("Qty") = Str(b("srn_qty"))
                    SetAmounts(row, Dec(b("pdn_amount")), Dec(b("son_refund")))
                    row("copayper") = Str(b("rpn_copaymentper"))
                End If
                row("RefQty") = Str(line("rin_qty"))
                row("RefNetAmount") = Str(line("rin_netamt"))
                row("mslno") = surgery
                row("srcode") = Str(line("sr_code"))
                row("RPC_SCHEME") = Str(line("ric_scheme"))
                grid.Rows.Add(row)
                slno += 1
            Next
            Return grid
        End Function

    End Class

End Namespace
