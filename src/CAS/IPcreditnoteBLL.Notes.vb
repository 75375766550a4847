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
            ' Starting the WHERE clause with true lets the page's condition, which begins with
            ' And, follow directly. With no condition (Nothing becomes empty text), every note on
            ' every bill is returned. Sorting rid_date and then ri_no, both descending, puts the
            ' newest day first and orders a day's notes by ri_no from the top down.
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
            ' Uses the same joins, condition handling and ordering as SearchData, so a condition
            ' the page builds for one works for the other. The extra columns are the note's
            ' amounts, remarks and cancellation details (user, reason, date), which a form needs
            ' to show one note. Several rows come back when the condition matches more than one
            ' note.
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

        ''' <summary>
        ''' AddHeader puts this inline style on every header row. SetRefund clears HStyle on the
        ''' data rows of grids that have that column.
        ''' </summary>
        Private Const HeaderStyle As String = "font-weight:bold; font-size:14px"

        ''' <summary>The saved lines of a note of one type, with the tax and category names.</summary>
        Private Shared Function NoteLines(ricSlno As String, ricType As String) As DataTable
            ' Both joins are outer, so a line whose tax code or category has no master row is
            ' still returned, with rin_taxdesc or rin_pcdesc as empty text rather than null. Rows
            ' come in rin_lineno order; savetomaster numbers these 1, 2, 3 in the order the lines
            ' were given, so each grid lists lines as they were entered. The serial is trimmed
            ' before matching, and a null serial is turned into empty text first.
            Return CasDb.Query(
                "select i.*, coalesce(tm.txc_desc, '') as rin_taxdesc, coalesce(c.pc_desc, '') as rin_pcdesc " &
                "from iprefunditem i left join taxmaster tm on tm.tx_code = i.rin_taxcode " &
                "left join proccategory c on c.pc_code = i.pc_code " &
                "where i.ric_slno = @ric and i.ric_type = @type order by i.rin_lineno",
                "ric", If(ricSlno, "").Trim(), "type", ricType)
        End Function

        ''' <summary>
        ''' Every cell of every grid is text, so numbers arrive already formatted and the page needs
        ''' no type conversion. The caller's columns come first, then the thirteen tax columns that
        ''' SetRefund fills on each data row. A caller list that already named one of those would
        ''' make Columns.Add throw a DuplicateNameException.
        ''' </summary>
        Private Shared Function NewGrid(columns() As String) As DataTable
            Dim grid As New DataTable()
            ' The locale governs how this DataTable compares and sorts its string values, for
            ' example in Select or in a DataView over the grid.
            grid.Locale = CultureInfo.CurrentCulture
            For Each name As String In columns
                grid.Columns.Add(name, GetType(String))
            Next
            For Each name As String In TaxGridColumns
                grid.Columns.Add(name, GetType(String))
            Next
            Return grid
        End Function

        ''' <summary>
        ''' Turns a cell value into display text. Whenever CasDb.Text yields Nothing the result is
        ''' empty text, so grid cells and FindLine's comparisons never hold Nothing.
        ''' </summary>
        Private Shared Function TextOf(value As Object) As String
            Return If(CasDb.Text(value), "")
        End Function

        ''' <summary>
        ''' Null and DBNull count as 0, so a bill line with no discount still gives a net amount;
        ''' for example, Dec(DBNull.Value) is 0. Other values go through Convert.ToDecimal with the
        ''' current culture, so a string is parsed by that culture's separators, and a non-numeric
        ''' one throws a FormatException.
        ''' </summary>
        Private Shared Function Dec(value As Object) As Decimal
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return 0D
            Return Convert.ToDecimal(value, CultureInfo.CurrentCulture)
        End Function

        ''' <summary>The bill line whose key columns hold the given values (pairs of column and value).</summary>
        Private Shared Function FindLine(table As DataTable, ParamArray keys() As String) As DataRow
            ' Returns the first row, in table order, in which every named column's text equals the
            ' value after it. keys(0) with keys(1), keys(2) with keys(3), and so on, are
            ' column/value pairs, so an odd-length array runs keys(k + 1) out of range. Comparison
            ' is exact text after TextOf, with no trimming or case folding. A column the table
            ' lacks throws from the row indexer. When no row matches, callers fall back to the
            ' saved line or leave the bill-side cells unset.
            For Each row As DataRow In table.Rows
                Dim match As Boolean = True
                For k As Integer = 0 To keys.Length - 1 Step 2
                    ' Stops at the first mismatching pair. An empty key list never enters the
                    ' loop, so it matches the table's first row.
                    If TextOf(row(keys(k))) <> keys(k + 1) Then match = False : Exit For
                Next
                If match Then Return row
            Next
            Return Nothing
        End Function

        ''' <summary>Header row of a grid: the text in the given column, spanning the grid.</summary>
        Private Shared Function AddHeader(grid As DataTable, textColumn As String, text As String, span As String) As DataRow
            ' The grid must have cspan, HStyle and display columns; the room grid lacks them and
            ' never calls this. The header takes the text in one column, the span as text ("13" or
            ' "10" in the callers), the bold HeaderStyle and display "none", and every other cell
            ' stays DBNull. It is added at once, so it precedes the data rows added after it. The
            ' row is returned so callers can fill its category cells.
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
            ' Slno is written with the invariant culture, so 12 is always "12" with no grouping.
            ' Each grid has Slno, RefRate, copay, ric_slno, Discount and Rate, matched
            ' case-insensitively by the column collection, so RIC_SLNO and CoPay columns also
            ' receive these values. Only the discount-percent column's name differs between grids,
            ' which is why it is passed in ("DisP" or "Disp").
            row("Slno") = slno.ToString(CultureInfo.InvariantCulture)
            row("RefRate") = TextOf(line("rin_rate"))
            row("copay") = TextOf(line("rin_copayment"))
            row("ric_slno") = TextOf(line("ric_slno"))
            row("Discount") = TextOf(line("rin_disamt"))
            row(discountPercentColumn) = TextOf(line("rin_disper"))
            row("Rate") = TextOf(line("rid_actualrate"))
            ' Data rows undo the header marks: a span of 1, an empty display and no style. The
            ' room grid has no cspan column and no headers, so this step is skipped there.
            If row.Table.Columns.Contains("cspan") Then
                row("cspan") = "1"
                row("display") = ""
                row("HStyle") = ""
            End If
            ' The tax cells copy the saved line's rin_-prefixed tax columns one for one.
            ' rin_taxdesc comes from the join in NoteLines and is empty text when the tax code has
            ' no master row.
            row("taxdesc") = TextOf(line("rin_taxdesc"))
            row("taxcode") = TextOf(line("rin_taxcode"))
            row("taxper") = TextOf(line("rin_taxper"))
            row("tottax") = TextOf(line("rin_tottax"))
            row("tottaxch") = TextOf(line("rin_tottaxch"))
            row("tottaxcr") = TextOf(line("rin_tottaxcr"))
            row("cgst") = TextOf(line("rin_cgst"))
            row("cgstch") = TextOf(line("rin_cgstch"))
            row("cgstcr") = TextOf(line("rin_cgstcr"))
            row("sgst") = TextOf(line("rin_sgst"))
            row("sgstch") = TextOf(line("rin_sgstch"))
            row("sgstcr") = TextOf(line("rin_sgstcr"))
            row("splitper") = TextOf(line("rin_taxsplitper"))
        End Sub

        ''' <summary>Net amount of a bill line and its balance after all live refunds.</summary>
        Private Shared Sub SetAmounts(row As DataRow, net As Decimal, refunded As Decimal)
            ' Both cells are text made by TextOf, and the balance is what the bill line can still
            ' have refunded. Example: a net of 1400 with 400 already refunded gives a Balance of
            ' 1000.
            row("NetAmnt") = TextOf(net)
            row("Balance") = TextOf(net - refunded)
        End Sub

        ' ------------------------------------------------------------ a saved note, grid by grid

        ''' <summary>The note's room rent lines, laid out as roomrentfunc lays out the grid.</summary>
        Public Function searchloadroomdetails(ricSlno As String) As DataTable
            ' Fills the room rent grid for one note from its ROM lines. The grid has no cspan
            ' column, so it carries no header rows and every row is a data row.
            Dim grid As DataTable = NewGrid({"Slno", "Category", "Categorycode", "Ocby", "Qty", "Rate", "DisP", "NetAmnt",
                "Balance", "RefQty", "RefRate", "Discount", "refNetAmnt", "copay", "pdcode", "rtcode", "mslno", "rpcscheme",
                "copayper", "ric_slno", "Acttax"})
            ' With no ROM lines, the empty grid is returned without loading the bill.
            Dim saved As DataTable = NoteLines(ricSlno, "ROM")
            If saved.Rows.Count = 0 Then Return grid
            ' The bill is loaded once, through the first saved line's dmc_slno, and each line is
            ' looked up in it by rm_slno equal to rin_moduleslno. A line belonging to another bill
            ' would find no match.
            Dim bill As DataTable = FetchRoomRentDetails(TextOf(saved.Rows(0)("dmc_slno")))
            Dim slno As Integer = 1
            For Each line As DataRow In saved.Rows
                Dim billLine As DataRow = FindLine(bill, "rm_slno", TextOf(line("rin_moduleslno")))
                Dim row As DataRow = grid.NewRow()
                SetRefund(row, line, "DisP", slno)
                ' When the bill line is missing, the category name and quantity fall back to the
                ' saved line's own values. The amount, balance and copay-percent cells then stay
                ' DBNull.
                row("Category") = If(billLine Is Nothing, TextOf(line("rin_pcdesc")), TextOf(billLine("pc_desc")))
                row("Categorycode") = TextOf(line("pc_code"))
                ' The occupancy codes P and B become words, and any other code is shown as stored.
                Select Case TextOf(line("rmc_occupby"))
                    Case "P" : row("Ocby") = "Patient"
                    Case "B" : row("Ocby") = "Bystander"
                    Case Else : row("Ocby") = TextOf(line("rmc_occupby"))
                End Select
                row("Qty") = If(billLine Is Nothing, TextOf(line("rin_qty")), TextOf(billLine("rdn_days")))
                If billLine IsNot Nothing Then
                    ' Net is days times the daily amount, less discount. For example, 3 days at
                    ' 500 with 100 off gives 1400, and with rdn_refnetamt at 400 the Balance is
                    ' 1000.
                    SetAmounts(row, Dec(billLine("rdn_days")) * Dec(billLine("rdn_amount")) - Dec(billLine("rdn_disamt")), Dec(billLine("rdn_refnetamt")))
                    row("copayper") = TextOf(billLine("copayper"))
                End If
                ' RefQty and refNetAmnt show what this note refunds, beside the bill's own Qty and
                ' NetAmnt.
                row("RefQty") = TextOf(line("rin_qty"))
                row("refNetAmnt") = TextOf(line("rin_netamt"))
                row("pdcode") = TextOf(line("pd_code"))
                row("rtcode") = TextOf(line("rt_code"))
                row("mslno") = TextOf(line("rin_moduleslno"))
                row("rpcscheme") = TextOf(line("ric_scheme"))
                row("Acttax") = TextOf(line("rin_tottax"))
                grid.Rows.Add(row)
                ' Slno numbers the rows 1, 2, 3 in saved order.
                slno += 1
            Next
            Return grid
        End Function

        ''' <summary>The note's service lines, by category, laid out as servicesfunc lays out the grid.</summary>
        Public Function searchloadservicedetails(ricSlno As String) As DataTable
            ' Lays out the SVR lines grouped by category: one header row per category, followed by
            ' that category's data rows.
            Dim grid As DataTable = NewGrid({"Slno", "Categorycode", "Procedures", "Hourly", "Qty", "Rate", "DisP", "NetAmnt",
                "Balance", "RefQty", "RefRate", "Discount", "refNetAmnt", "copay", "cspan", "display", "HStyle", "pdcode",
                "richour", "mslno", "rpcscheme", "copayperc", "RIC_SLNO"})
            Dim saved As DataTable = NoteLines(ricSlno, "SVR")
            If saved.Rows.Count = 0 Then Return grid
            Dim bill As DataTable = FetchServicesDetails(TextOf(saved.Rows(0)("dmc_slno")))
            ' Categories are collected in the order each first appears, without duplicates. For
            ' example, lines in categories A, B, A give the groups A then B, and the second A line
            ' is moved up under the first group.
            Dim categories As New List(Of String)()
            For Each line As DataRow In saved.Rows
                If Not categories.Contains(TextOf(line("pc_code"))) Then categories.Add(TextOf(line("pc_code")))
            Next
            Dim slno As Integer = 1
            For Each category As String In categories
                ' headed makes the header appear once per category, built from that category's
                ' first line. Its title is that line's bill-side pc_desc, or the saved rin_pcdesc
                ' when the bill line is missing.
                Dim headed As Boolean = False
                For Each line As DataRow In saved.Rows
                    If TextOf(line("pc_code")) <> category Then Continue For
                    ' Service lines are matched on sv_slno alone, against rin_moduleslno.
                    Dim billLine As DataRow = FindLine(bill, "sv_slno", TextOf(line("rin_moduleslno")))
                    If Not headed Then
                        Dim header As DataRow = AddHeader(grid, "Slno", If(billLine Is Nothing, TextOf(line("rin_pcdesc")), TextOf(billLine("pc_desc"))), "13")
                        header("Categorycode") = category
                        headed = True
                    End If
                    Dim row As DataRow = grid.NewRow()
                    ' Slno counts only data rows and runs on across groups, so two lines in A and
                    ' one in B are numbered 1, 2 and 3. Header rows hold their title in the Slno
                    ' column instead.
                    SetRefund(row, line, "DisP", slno)
                    row("Categorycode") = category
                    row("Procedures") = If(billLine Is Nothing, "", TextOf(billLine("pdc_desc")))
                    ' Only N reads as No. Anything else, including an empty value, shows as Yes,
                    ' while richour keeps the raw code.
                    row("Hourly") = If(TextOf(line("ric_hour")) = "N", "No", "Yes")
                    If billLine IsNot Nothing Then
                        row("Qty") = TextOf(billLine("svn_qty"))
                        ' Net is quantity times rate, less discount; for example, 2 times 300 less
                        ' 50 gives 550.
                        SetAmounts(row, Dec(billLine("svn_qty")) * Dec(billLine("svn_rate")) - Dec(billLine("svn_disamt")), Dec(billLine("svn_refnetamt")))
                        row("copayperc") = TextOf(billLine("ip_copaymentper"))
                    End If
                    row("RefQty") = TextOf(line("rin_qty"))
                    row("refNetAmnt") = TextOf(line("rin_netamt"))
                    row("pdcode") = TextOf(line("pd_code"))
                    row("richour") = TextOf(line("ric_hour"))
                    row("mslno") = TextOf(line("rin_moduleslno"))
                    row("rpcscheme") = TextOf(line("ric_scheme"))
                    grid.Rows.Add(row)
                    slno += 1
                Next
            Next
            Return grid
        End Function

        ''' <summary>The note's doctor visits, laid out as visitfunc lays out the grid.</summary>
        Public Function searchloadvisittype(ricSlno As String) As DataTable
            ' Lays out the IPV lines under a single header whose text and category code come from
            ' the first saved line, so all visits appear as one category.
            Dim grid As DataTable = NewGrid({"Slno", "CategoryCode", "Doctor", "VisitType", "Qty", "Rate", "DisP", "NetAmnt",
                "Balance", "RefQty", "RefRate", "Discount", "refNetAmnt", "copay", "cspan", "display", "HStyle", "pdcode",
                "mslno", "rpcscheme", "copayperc", "vs_code", "ric_slno"})
            Dim saved As DataTable = NoteLines(ricSlno, "IPV")
            If saved.Rows.Count = 0 Then Return grid
            Dim bill As DataTable = FetchVisitDetails(TextOf(saved.Rows(0)("dmc_slno")))
            Dim header As DataRow = AddHeader(grid, "Slno", TextOf(saved.Rows(0)("rin_pcdesc")), "13")
            header("CategoryCode") = TextOf(saved.Rows(0)("pc_code"))
            Dim slno As Integer = 1
            For Each line As DataRow In saved.Rows
                ' Visits are matched on vs_slno alone.
                Dim billLine As DataRow = FindLine(bill, "vs_slno", TextOf(line("rin_moduleslno")))
                Dim row As DataRow = grid.NewRow()
                SetRefund(row, line, "DisP", slno)
                row("CategoryCode") = TextOf(line("pc_code"))
                ' Each visit row counts as one visit, whatever the bill holds.
                row("Qty") = "1"
                If billLine IsNot Nothing Then
                    row("Doctor") = TextOf(billLine("docname"))
                    row("VisitType") = TextOf(billLine("vsc_desc"))
                    ' A visit's net is rate less discount, with no quantity; for example, 800 less
                    ' 100 gives 700.
                    SetAmounts(row, Dec(billLine("vsn_rate")) - Dec(billLine("vsn_disamt")), Dec(billLine("vsn_refnetamt")))
                    row("copayperc") = TextOf(billLine("vsn_copaymentper"))
                End If
                row("RefQty") = TextOf(line("rin_qty"))
                row("refNetAmnt") = TextOf(line("rin_netamt"))
                row("pdcode") = TextOf(line("pd_code"))
                row("mslno") = TextOf(line("rin_moduleslno"))
                row("rpcscheme") = TextOf(line("ric_scheme"))
                row("vs_code") = TextOf(line("vs_code"))
                grid.Rows.Add(row)
                slno += 1
            Next
            Return grid
        End Function

        ''' <summary>The note's pharmacy lines, laid out as pharmfunc lays out the grid.</summary>
        Public Function searchloadpharmacy(ricSlno As String) As DataTable
            ' Lays out the PHY lines under a single header taken from the first saved line. Here
            ' the header's Category cell is filled as well as its title.
            Dim grid As DataTable = NewGrid({"Slno", "Category", "CategoryCode", "Medicine", "RefQty", "Qty", "Loose", "Rate",
                "DisP", "NetAmnt", "Balance", "RefRate", "Discount", "refNetAmnt", "copay", "cspan", "display", "HStyle",
                "pdcode", "rpcscheme", "copayperc", "mslno", "itc_docno", "itc_doctype", "itc_slno", "ric_slno",
                "balanceloose", "itn_breakqty"})
            Dim saved As DataTable = NoteLines(ricSlno, "PHY")
            If saved.Rows.Count = 0 Then Return grid
            Dim bill As DataTable = FetchPharmDetails(TextOf(saved.Rows(0)("dmc_slno")))
            Dim categoryName As String = TextOf(saved.Rows(0)("rin_pcdesc"))
            Dim header As DataRow = AddHeader(grid, "Slno", categoryName, "13")
            header("Category") = categoryName
            header("CategoryCode") = TextOf(saved.Rows(0)("pc_code"))
            Dim slno As Integer = 1
            For Each line As DataRow In saved.Rows
                ' A pharmacy line is matched on two keys: the bill serial (bmc_slno equal to
                ' rin_moduleslno) and the item serial (itc_slno equal to the saved bmc_cnt).
                Dim billLine As DataRow = FindLine(bill, "bmc_slno", TextOf(line("rin_moduleslno")), "itc_slno", TextOf(line("bmc_cnt")))
                Dim row As DataRow = grid.NewRow()
                SetRefund(row, line, "DisP", slno)
                row("Category") = TextOf(line("rin_pcdesc"))
                row("CategoryCode") = TextOf(line("pc_code"))
                ' Here Qty is this note's refunded quantity. When the bill line is found, RefQty
                ' holds the bill's returned quantity (bdn_retqty).
                row("Qty") = TextOf(line("rin_qty"))
                If billLine IsNot Nothing Then
                    row("Medicine") = TextOf(billLine("itc_desc"))
                    row("RefQty") = TextOf(billLine("bdn_retqty"))
                    row("Loose") = TextOf(billLine("bdn_loose"))
                    ' These are the loose units still refundable: 10 loose with 4 already returned
                    ' gives 6.
                    row("balanceloose") = TextOf(Dec(billLine("bdn_loose")) - Dec(billLine("bdn_retlos")))
                    row("itn_breakqty") = TextOf(billLine("itn_breakqty"))
                    ' Net is quantity times rate, less discount, and what earlier credit notes
                    ' took back is read from bmn_ipcrnoteamt.
                    SetAmounts(row, Dec(billLine("bdn_qty")) * Dec(billLine("rate")) - Dec(billLine("bmn_disamt")), Dec(billLine("bmn_ipcrnoteamt")))
                    row("copayperc") = TextOf(billLine("rpn_copaymentper"))
                End If
                row("refNetAmnt") = TextOf(line("rin_netamt"))
                row("pdcode") = TextOf(line("pd_code"))
                row("rpcscheme") = TextOf(line("ric_scheme"))
                row("mslno") = TextOf(line("rin_moduleslno"))
                row("itc_docno") = TextOf(line("itc_docno"))
                row("itc_doctype") = TextOf(line("itc_doctype"))
                ' itc_slno receives the saved bmc_cnt, the same value used to find the bill line.
                row("itc_slno") = TextOf(line("bmc_cnt"))
                grid.Rows.Add(row)
                slno += 1
            Next
            Return grid
        End Function

        ''' <summary>The note's general bill lines, by bill, laid out as genbillfunc lays out the grid.</summary>
        Public Function searchloadbill(ricSlno As String) As DataTable
            ' Lays out the BIL lines grouped by the bill they refund (rin_moduleslno), with one
            ' header per bill, in the order each bill first appears.
            Dim grid As DataTable = NewGrid({"Slno", "Category", "CategoryCode", "Procedures", "RefQty", "BalQty", "Rate",
                "DisP", "NetAmnt", "Balance", "RefQty2", "RefRate", "Discount", "refNetAmnt", "copayperc", "copay", "cspan",
                "display", "HStyle", "pdcode", "mslno", "rpcscheme", "bmc_cnt", "deductperc", "ric_slno"})
            Dim saved As DataTable = NoteLines(ricSlno, "BIL")
            If saved.Rows.Count = 0 Then Return grid
            ' All general bill lines are loaded once, for the bill given by the first saved line's
            ' dmc_slno, and each group is then searched within them.
            Dim bill As DataTable = FetchGenbillDetails(TextOf(saved.Rows(0)("dmc_slno")))
            Dim bills As New List(Of String)()
            For Each line As DataRow In saved.Rows
                If Not bills.Contains(TextOf(line("rin_moduleslno"))) Then bills.Add(TextOf(line("rin_moduleslno")))
            Next
            Dim slno As Integer = 1
            For Each billSlno As String In bills
                Dim headed As Boolean = False
                For Each line As DataRow In saved.Rows
                    If TextOf(line("rin_moduleslno")) <> billSlno Then Continue For
                    ' Lines are matched on bill serial and bmc_cnt together, since one bill holds
                    ' many lines.
                    Dim billLine As DataRow = FindLine(bill, "bmc_slno", billSlno, "bmc_cnt", TextOf(line("bmc_cnt")))
                    If Not headed Then
                        ' The title is "Bill# : " plus bm_no, then " On " and bmd_date as
                        ' dd/MM/yyyy in the invariant culture, so the separators are always
                        ' slashes. When the group's first line has no bill-side match, the
                        ' header's title is empty text.
                        Dim title As String = ""
                        If billLine IsNot Nothing Then
                            title = "Bill# : " & TextOf(billLine("bm_no")) & " On " & CDate(billLine("bmd_date")).ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
                        End If
                        Dim header As DataRow = AddHeader(grid, "Slno", title, "13")
                        ' The header's category cells come from the group's first line, so a bill
                        ' that mixes categories shows only the first one in its header.
                        header("CategoryCode") = TextOf(line("pc_code"))
                        header("Category") = TextOf(line("rin_pcdesc"))
                        headed = True
                    End If
                    Dim row As DataRow = grid.NewRow()
                    SetRefund(row, line, "DisP", slno)
                    row("Category") = TextOf(line("rin_pcdesc"))
                    row("CategoryCode") = TextOf(line("pc_code"))
                    If billLine IsNot Nothing Then
                        row("Procedures") = TextOf(billLine("pdc_desc"))
                        ' In this grid RefQty is the quantity already refunded on the bill, and
                        ' RefQty2 is this note's quantity. BalQty is what remains: 5 billed with 2
                        ' refunded gives 3.
                        row("RefQty") = TextOf(billLine("refqty"))
                        row("BalQty") = TextOf(Dec(billLine("pdn_qty")) - Dec(billLine("refqty")))
                        ' Net is quantity times rate, less discount; for example, 5 times 200 less
                        ' 100 gives 900.
                        SetAmounts(row, Dec(billLine("pdn_qty")) * Dec(billLine("pdn_rate")) - Dec(billLine("bmn_disamt")), Dec(billLine("bmn_refnetamt")))
                        row("copayperc") = TextOf(billLine("rpn_copaymentper"))
                        row("deductperc") = TextOf(billLine("bmn_deductper"))
                    End If
                    row("RefQty2") = TextOf(line("rin_qty"))
                    row("refNetAmnt") = TextOf(line("rin_netamt"))
                    row("pdcode") = TextOf(line("pd_code"))
                    ' mslno is the group key itself, so every row under a header carries that
                    ' header's bill serial.
                    row("mslno") = billSlno
                    row("rpcscheme") = TextOf(line("ric_scheme"))
                    row("bmc_cnt") = TextOf(line("bmc_cnt"))
                    grid.Rows.Add(row)
                    slno += 1
                Next
            Next
            Return grid
        End Function

        ''' <summary>The note's surgery fee lines, laid out as Surgeryfunctop lays out the grid.</summary>
        Public Function searchloadsurgerytop(ricSlno As String) As DataTable
            ' Lays out the SUG lines whose sr_fee is not OT. The OT lines of the same note go to
            ' searchloadsurgerybottom, so the two grids split the SUG lines between them and no
            ' line appears in both.
            Dim grid As DataTable = NewGrid({"Slno", "Doctor", "docode", "Category", "Categorycode", "Rate", "DisP", "NetAmnt",
                "Balance", "RefRate", "Discount", "RefNetAmnt", "copay", "cspan", "display", "HStyle", "mslno", "srcode",
                "copayer", "sr_fee", "RIC_SLNO", "rpcscheme"})
            Dim saved As DataTable = NoteLines(ricSlno, "SUG")
            Dim fees As New List(Of DataRow)()
            For Each line As DataRow In saved.Rows
                If TextOf(line("sr_fee")) <> "OT" Then fees.Add(line)
            Next
            ' With no fee lines the empty grid is returned, even when the note has OT lines.
            If fees.Count = 0 Then Return grid
            Dim dmcSlno As String = TextOf(fees(0)("dmc_slno"))
            ' The bill is loaded once, by the first fee line's dmc_slno. The header sits in the
            ' Doctor column and spans 10. It shows the srcdesc of the bill line whose srslno
            ' matches that first line, or empty text when none does.
            Dim bill As DataTable = FetchSurgeryDetailstop(dmcSlno)
            Dim first As DataRow = FindLine(bill, "srslno", TextOf(fees(0)("rin_moduleslno")))
            AddHeader(grid, "Doctor", If(first Is Nothing, "", TextOf(first("srcdesc"))), "10")
            Dim slno As Integer = 1
            For Each line As DataRow In fees
                ' A fee line is matched on four keys (surgery serial, category, fee kind and
                ' doctor code), so each row finds its own doctor's fee line.
                Dim billLine As DataRow = FindLine(bill, "srslno", TextOf(line("rin_moduleslno")), "pccode", TextOf(line("pc_code")),
                                            "sr_fee", TextOf(line("sr_fee")), "docode", TextOf(line("do_code")))
                Dim row As DataRow = grid.NewRow()
                SetRefund(row, line, "DisP", slno)
                row("docode") = TextOf(line("do_code"))
                row("Category") = TextOf(line("rin_pcdesc"))
                row("Categorycode") = TextOf(line("pc_code"))
                If billLine IsNot Nothing Then
                    row("Doctor") = TextOf(billLine("docname"))
                    ' Net is amount less discount. The already-refunded figure comes from
                    ' FetchSurgeryRATEDetailstop for the line's category and bill. It is fetched
                    ' again for every matched row and converted by Convert.ToDecimal.
                    SetAmounts(row, Dec(billLine("amt")) - Dec(billLine("dis")),
                               Convert.ToDecimal(FetchSurgeryRATEDetailstop(TextOf(line("pc_code")), dmcSlno, "")))
                    row("copayer") = TextOf(billLine("copayer"))
                End If
                ' This grid has no quantity columns, so a fee row shows only the refunded net
                ' amount.
                row("RefNetAmnt") = TextOf(line("rin_netamt"))
                row("mslno") = TextOf(line("rin_moduleslno"))
                row("srcode") = TextOf(line("sr_code"))
                row("sr_fee") = TextOf(line("sr_fee"))
                row("rpcscheme") = TextOf(line("ric_scheme"))
                grid.Rows.Add(row)
                slno += 1
            Next
            Return grid
        End Function

        ''' <summary>The note's surgery procedure lines, laid out as Surgeryfunbottom lays out the grid.</summary>
        Public Function searchloadsurgerybottom(ricSlno As String) As DataTable
            ' Lays out the OT lines among the note's SUG lines as flat data rows, with no header
            ' rows.
            Dim grid As DataTable = NewGrid({"Slno", "Procedures", "PDCode", "Hourly", "Qty", "Rate", "Disp", "NetAmnt",
                "Balance", "RefQty", "RefRate", "Discount", "RefNetAmount", "CoPay", "cspan", "display", "HStyle", "mslno",
                "srcode", "copayper", "ric_slno", "RPC_SCHEME"})
            Dim saved As DataTable = NoteLines(ricSlno, "SUG")
            ' Bill details are cached per surgery serial, so each surgery is fetched once however
            ' many lines it has. For example, three lines of one surgery and one of another make
            ' two fetches.
            Dim bills As New Dictionary(Of String, DataTable)()
            Dim slno As Integer = 1
            For Each line As DataRow In saved.Rows
                If TextOf(line("sr_fee")) <> "OT" Then Continue For
                Dim surgery As String = TextOf(line("rin_moduleslno"))
                If Not bills.ContainsKey(surgery) Then bills(surgery) = FetchSurgeryDetailsBottom(surgery)
                ' Within one surgery a line is found by pd_code alone, so two saved lines with the
                ' same procedure code both match the first such bill row.
                Dim billLine As DataRow = FindLine(bills(surgery), "pd_code", TextOf(line("pd_code")))
                Dim row As DataRow = grid.NewRow()
                ' This grid names its discount-percent column Disp, so that name is passed to
                ' SetRefund.
                SetRefund(row, line, "Disp", slno)
                row("PDCode") = TextOf(line("pd_code"))
                ' Here Hourly keeps the stored code, whereas the service grid turns it into Yes or
                ' No.
                row("Hourly") = TextOf(line("ric_hour"))
                If billLine IsNot Nothing Then
                    row("Procedures") = TextOf(billLine("pdc_desc"))
                    row("Qty") = TextOf(billLine("srn_qty"))
                    ' The bill line's pdn_amount is taken as the net as it stands, with no
                    ' quantity or discount applied, and son_refund as what was already refunded.
                    SetAmounts(row, Dec(billLine("pdn_amount")), Dec(billLine("son_refund")))
                    row("copayper") = TextOf(billLine("rpn_copaymentper"))
                End If
                row("RefQty") = TextOf(line("rin_qty"))
                row("RefNetAmount") = TextOf(line("rin_netamt"))
                row("mslno") = surgery
                row("srcode") = TextOf(line("sr_code"))
                row("RPC_SCHEME") = TextOf(line("ric_scheme"))
                grid.Rows.Add(row)
                slno += 1
            Next
            Return grid
        End Function

    End Class

End Namespace
