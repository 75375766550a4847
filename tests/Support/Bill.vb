''' <summary>
''' A discharge bill of the test's own: a new patient, admission, customer and (when asked)
''' insurance, inserted at once, fully paid unless told otherwise. Lines for each grid, earlier
''' credit notes and their lines are added with the Add* members; every key is new.
''' </summary>
Public Class Bill

    ''' <summary>
    ''' Drawn from Db.NextId once in the constructor; every other key and name of the bill is built
    ''' from it, so two bills with different Ids get different keys.
    ''' </summary>
    Public ReadOnly Property Id As Integer
    ''' <summary>
    ''' The bill's key in disbillmast. Every row the Add* members insert either carries it in
    ''' dmc_slno or hangs off a surgery row that does.
    ''' </summary>
    Public ReadOnly Property DmcSlno As String
    ''' <summary>The bill number as stored: six digits, zero-padded.</summary>
    Public ReadOnly Property Number As String
    ''' <summary>The bill number as a user types it, without the leading zeros.</summary>
    Public ReadOnly Property Typed As String
    ''' <summary>
    ''' A fixed base date moved on by Id days, so bills with different Ids fall on different days.
    ''' The admission and discharge times below are set relative to it.
    ''' </summary>
    Public ReadOnly Property BillDate As Date
    ''' <summary>
    ''' Admission number shared by the ipadmiss, patinsurance, disbillmast and iprefundmast rows of
    ''' this bill.
    ''' </summary>
    Public ReadOnly Property IpNo As String
    Public ReadOnly Property PtNo As String
    Public ReadOnly Property Patient As String
    Public ReadOnly Property Customer As String
    Public ReadOnly Property CustomerName As String
    ''' <summary>
    ''' Nothing for an uninsured bill; otherwise the patinsurance key, which is also stored on the
    ''' disbillmast row.
    ''' </summary>
    Public ReadOnly Property InsSlno As String
    Public ReadOnly Property InsuranceCode As String
    ''' <summary>
    ''' Set only when the bill has both a scheme and a top-up; Nothing otherwise.
    ''' </summary>
    Public ReadOnly Property TopUpCustomerName As String

    ''' <summary>
    ''' One counter for every line added through NextKey or AddGeneral, so line keys and bmc_cnt
    ''' values do not repeat within this bill.
    ''' </summary>
    Private lineCount As Integer

    ''' <param name="cacr">C cash, R credit, M complimentary.</param>
    ''' <param name="scheme">The insurance scheme; Nothing for an uninsured patient.</param>
    ''' <param name="copayBasis">IP_COPERBASEDON of the insurance record ("D": co-pay before discount).</param>
    ''' <param name="topUp">The co-pay is split to a top-up insurance record of another customer.</param>
    ''' <param name="unpaid">What the patient still owes on the bill.</param>
    Public Sub New(Optional cacr As String = "C", Optional scheme As String = Nothing, Optional copayPer As Decimal = 0,
                   Optional copayBasis As String = "", Optional topUp As Boolean = False, Optional unpaid As Decimal = 0)
        ' Id comes first because all keys below derive from it. Rows then go in parent-first
        ' order: customer, salutation and doctor before the admission that names them, and
        ' insurance before the bill that points at it.
        Id = Db.NextId()
        DmcSlno = "T" & Id
        ' For Id 42, Number is "000042" and Typed is "42". Ids of seven digits or more are not
        ' padded further.
        Number = Id.ToString("000000")
        Typed = Id.ToString()
        BillDate = New Date(2024, 1, 1).AddDays(Id)
        IpNo = "IP" & Id
        PtNo = Id.ToString("000000")
        ' Letters keeps the name free of digits; for example, Id 27 gives "PATIENT QXBB".
        Patient = "PATIENT " & Letters(Id)
        Customer = "CU" & Id
        CustomerName = "Customer " & Id
        Db.Execute("insert into customer (cu_code, cuc_name) values (@c, @n)", "c", Customer, "n", CustomerName)
        Db.Execute("insert into salutation (sa_code, sac_alias) values (@s, 'Mr.')", "s", "SA" & Id)
        Db.Execute("insert into doctor (do_code, doc_name) values (@d, @n)", "d", "DR" & Id, "n", "Admitting " & Id)
        ' The admission runs from 09:30 three days before the bill date to 11:00 on the bill date,
        ' so admission precedes discharge.
        Db.Execute("insert into ipadmiss (ip_no, mh_code, pt_no, ptc_ptname, ptc_sex, ptc_age, sa_code, do_code, ipd_date, ipd_disc) " &
                   "values (@ip, 'H1', @pt, @name, 'M', '45 Y', @sa, @do, @adm, @dis)",
                   "ip", IpNo, "pt", PtNo, "name", Patient, "sa", "SA" & Id, "do", "DR" & Id,
                   "adm", BillDate.AddDays(-3).AddHours(9.5), "dis", BillDate.AddHours(11))
        ' Stays Nothing unless both scheme and topUp are given; topUp alone is ignored for an
        ' uninsured bill.
        Dim topUpSlno As String = Nothing
        If scheme IsNot Nothing Then
            InsuranceCode = "IN" & Id
            InsSlno = "INS" & Id
            Db.Execute("insert into insurance (in_code, inc_desc) values (@i, @n)", "i", InsuranceCode, "n", "Insurer " & Id)
            ' copayPer and copayBasis are stored only in this row, so on an uninsured bill they
            ' are discarded.
            Db.Execute("insert into patinsurance (ins_slno, ip_no, in_code, cu_code, pic_scheme, pic_policyname, pic_policyno, ip_coperbasedon, pin_copayper) " &
                       "values (@s, @ip, @in, @cu, @scheme, @policy, @no, @basis, @copay)",
                       "s", InsSlno, "ip", IpNo, "in", InsuranceCode, "cu", Customer, "scheme", scheme,
                       "policy", "Policy " & Id, "no", "PN" & Id, "basis", copayBasis, "copay", copayPer)
            ' The top-up record names a second customer and carries no scheme or co-pay. The bill
            ' links to it through dmc_copayded_insslno.
            If topUp Then
                topUpSlno = "INT" & Id
                TopUpCustomerName = "Top-up " & Id
                Db.Execute("insert into customer (cu_code, cuc_name) values (@c, @n)", "c", "CT" & Id, "n", TopUpCustomerName)
                Db.Execute("insert into patinsurance (ins_slno, ip_no, cu_code) values (@s, @ip, @cu)", "s", topUpSlno, "ip", IpNo, "cu", "CT" & Id)
            End If
        End If
        ' Patient payable is fixed at 5000, and collected is 5000 less unpaid; for example, unpaid
        ' 1200 stores 3800 collected. The split flag is "Y" only with a top-up.
        Db.Execute("insert into disbillmast (dmc_slno, mh_code, dm_no, dmd_date, ip_no, pt_no, cu_code, ins_slno, dmc_cacr, " &
                   "dmc_copayded_split, dmc_copayded_insslno, dmn_ptpayable, dmn_ptcollected) " &
                   "values (@dmc, 'H1', @no, @date, @ip, @pt, @cu, @ins, @cacr, @split, @top, 5000, @paid)",
                   "dmc", DmcSlno, "no", Number, "date", BillDate, "ip", IpNo, "pt", PtNo, "cu", Customer, "ins", InsSlno,
                   "cacr", cacr, "split", If(topUp, "Y", "N"), "top", topUpSlno, "paid", 5000D - unpaid)
    End Sub

    ''' <summary>The bill date as the screen's date box holds it.</summary>
    Public ReadOnly Property DateText As String
        Get
            ' Invariant culture keeps the slashes literal whatever the test machine's culture; the
            ' day comes before the month.
            Return BillDate.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture)
        End Get
    End Property

    ''' <summary>A patient name part that is unique and has no digits (searches upper-case it).</summary>
    Private Shared Function Letters(n As Integer) As String
        ' Writes n in base 26, with A for 0 through Z for 25, most significant letter first: 27
        ' gives "BB" and 0 gives "A". Distinct non-negative n give distinct strings, since a
        ' leading A only appears for 0.
        Dim text As String = ""
        Do
            text = ChrW(AscW("A"c) + n Mod 26) & text
            n \= 26
        Loop While n > 0
        Return "QX" & text
    End Function

    ''' <summary>
    ''' Each call advances the shared counter. With Id 7, the third line of the bill built with
    ''' prefix "RM" is "RM7_3", whatever kinds of lines came before it.
    ''' </summary>
    Private Function NextKey(prefix As String) As String
        lineCount += 1
        Return prefix & Id & "_" & lineCount
    End Function

    ' ------------------------------------------------------------------ bill lines

    Public Function AddRoom(category As String, days As Decimal, rate As Decimal, Optional disPer As Decimal = 0, Optional disAmt As Decimal = 0,
                            Optional occupBy As String = "P", Optional scheme As String = "N") As String
        ' The room type is always 'GW', the per-day rate goes into rdn_amount, and occupBy
        ' defaults to "P".
        Dim key As String = NextKey("RM")
        Db.Execute("insert into roomrent (rm_slno, dmc_slno, pc_code, rt_code, rmc_occupby, rdn_days, rdn_amount, rdn_disper, rdn_disamt, rpc_scheme) " &
                   "values (@k, @dmc, @pc, 'GW', @by, @days, @rate, @per, @amt, @scheme)",
                   "k", key, "dmc", DmcSlno, "pc", category, "by", occupBy, "days", days, "rate", rate, "per", disPer, "amt", disAmt, "scheme", scheme)
        Return key
    End Function

    Public Function AddService(procedureCode As String, qty As Decimal, rate As Decimal, Optional disPer As Decimal = 0,
                               Optional disAmt As Decimal = 0, Optional scheme As String = "N") As String
        ' The key is drawn from the bill's shared line counter, so services, rooms and visits
        ' number in one sequence.
        Dim key As String = NextKey("SV")
        Db.Execute("insert into servicebill (sv_slno, dmc_slno, pd_code, svn_qty, svn_rate, svn_disper, svn_disamt, rpc_scheme) " &
                   "values (@k, @dmc, @pd, @qty, @rate, @per, @amt, @scheme)",
                   "k", key, "dmc", DmcSlno, "pd", procedureCode, "qty", qty, "rate", rate, "per", disPer, "amt", disAmt, "scheme", scheme)
        Return key
    End Function

    Public Function AddVisit(doctorCode As String, rate As Decimal, Optional disPer As Decimal = 0, Optional disAmt As Decimal = 0,
                             Optional scheme As String = "N") As String
        Dim key As String = NextKey("VS")
        ' Each visit line gets a visit type of its own, keyed from Db.NextId rather than the line
        ' counter.
        Dim visitType As String = "VT" & Db.NextId()
        Db.Execute("insert into visittype (vs_code, vsc_desc) values (@v, 'Routine Visit')", "v", visitType)
        Db.Execute("insert into visitbill (vs_slno, dmc_slno, do_code, vs_code, vsn_rate, vsn_disper, vsn_disamt, rpc_scheme) " &
                   "values (@k, @dmc, @do, @vs, @rate, @per, @amt, @scheme)",
                   "k", key, "dmc", DmcSlno, "do", doctorCode, "vs", visitType, "rate", rate, "per", disPer, "amt", disAmt, "scheme", scheme)
        Return key
    End Function

    ''' <summary>A pharmacy issue line of pharmacy bill "PB{Id}"; returns its itc_slno.</summary>
    Public Function AddPharmacy(medicine As String, qty As Decimal, rate As Decimal, Optional disPer As Decimal = 0, Optional disAmt As Decimal = 0,
                                Optional loose As Decimal = 0, Optional breakQty As Decimal = 1, Optional returnedQty As Object = Nothing,
                                Optional returnedLoose As Object = Nothing, Optional scheme As String = "N") As String
        Dim key As String = NextKey("PL")
        ' A new breakable item per line, so breakQty can differ line by line. returnedQty and
        ' returnedLoose are Objects and reach the insert as given, Nothing included.
        Dim item As String = "IT" & Db.NextId()
        Db.Execute("insert into item (it_code, itc_desc, itc_breakable, itn_breakqty) values (@i, @n, 'Y', @b)", "i", item, "n", medicine, "b", breakQty)
        ' All pharmacy lines of this bill share bmc_slno PharmacyBill and the fixed document
        ' 'ISS1' of type 'IPI'.
        Db.Execute("insert into pharmbill (itc_slno, bmc_slno, dmc_slno, itc_docno, itc_doctype, it_code, bdn_qty, bdn_loose, bdn_retqty, bdn_retlos, " &
                   "rate, bmn_disper, bmn_disamt, rpc_scheme) values (@k, @bill, @dmc, 'ISS1', 'IPI', @it, @qty, @loose, @rq, @rl, @rate, @per, @amt, @scheme)",
                   "k", key, "bill", PharmacyBill, "dmc", DmcSlno, "it", item, "qty", qty, "loose", loose, "rq", returnedQty, "rl", returnedLoose,
                   "rate", rate, "per", disPer, "amt", disAmt, "scheme", scheme)
        Return key
    End Function

    Public ReadOnly Property PharmacyBill As String
        Get
            ' One pharmacy bill per Bill, for example "PB7" for Id 7. No header row for it is
            ' inserted here.
            Return "PB" & Id
        End Get
    End Property

    ''' <summary>A line of general bill billNo (created on first use, dated billDate); returns its
    ''' bmc_cnt. The bill's bmc_slno is GeneralBill(billNo).</summary>
    Public Function AddGeneral(billNo As String, billDate As Date, procedureCode As String, qty As Decimal, rate As Decimal,
                               Optional disPer As Decimal = 0, Optional disAmt As Decimal = 0, Optional scheme As String = "N") As String
        ' With 'on conflict do nothing', only the first line of a billNo creates the header. A
        ' later call with the same billNo but another billDate keeps the first date.
        Db.Execute("insert into billmast (bmc_slno, dmc_slno, bm_no, bmd_date) values (@b, @dmc, @no, @date) on conflict do nothing",
                   "b", GeneralBill(billNo), "dmc", DmcSlno, "no", billNo, "date", billDate)
        ' Shares the counter with NextKey, so bmc_cnt continues the bill's line numbering: after
        ' one AddRoom, the first AddGeneral returns "2".
        lineCount += 1
        Dim count As String = lineCount.ToString()
        Db.Execute("insert into billdetl (bmc_slno, bmc_cnt, pd_code, pdn_qty, pdn_rate, bmn_disper, bmn_disamt, rpc_scheme) " &
                   "values (@b, @cnt, @pd, @qty, @rate, @per, @amt, @scheme)",
                   "b", GeneralBill(billNo), "cnt", count, "pd", procedureCode, "qty", qty, "rate", rate, "per", disPer, "amt", disAmt, "scheme", scheme)
        Return count
    End Function

    Public Function GeneralBill(billNo As String) As String
        ' Id 7 with billNo "B1" gives "GB7_B1", so the same billNo on two bills maps to different
        ' headers.
        Return "GB" & Id & "_" & billNo
    End Function

    Public Function AddSurgery(description As String) As String
        ' Every surgery gets sr_code 'S01'. The returned key is what AddSurgeryFee and
        ' AddSurgeryProcedure take.
        Dim key As String = NextKey("SR")
        Db.Execute("insert into surgerymast (sr_slno, dmc_slno, sr_code, src_desc) values (@k, @dmc, 'S01', @d)", "k", key, "dmc", DmcSlno, "d", description)
        Return key
    End Function

    Public Sub AddSurgeryFee(surgery As String, fee As String, doctorCode As String, category As String, amount As Decimal,
                             Optional discount As Decimal = 0, Optional scheme As String = "N")
        ' Fee rows reach the bill only through the surgery key. fee is the caller's own code and
        ' is not generated here.
        Db.Execute("insert into surgeryfee (sr_slno, sr_fee, do_code, pc_code, srn_amount, srn_discount, rpc_scheme) " &
                   "values (@sr, @fee, @do, @pc, @amt, @dis, @scheme)",
                   "sr", surgery, "fee", fee, "do", doctorCode, "pc", category, "amt", amount, "dis", discount, "scheme", scheme)
    End Sub

    Public Sub AddSurgeryProcedure(surgery As String, procedureCode As String, qty As Decimal, rate As Decimal,
                                   Optional discount As Decimal = 0, Optional scheme As String = "N")
        ' Like fee rows, procedure rows hang off the surgery key alone.
        Db.Execute("insert into surgeryproc (sr_slno, pd_code, srn_qty, srn_rate, srn_discount, rpc_scheme) values (@sr, @pd, @qty, @rate, @dis, @scheme)",
                   "sr", surgery, "pd", procedureCode, "qty", qty, "rate", rate, "dis", discount, "scheme", scheme)
    End Sub

    ' ------------------------------------------------------------------ credit notes on this bill

    ''' <summary>A credit note on this bill (header only); returns its ric_slno.</summary>
    Public Function AddNote(Optional riNo As String = Nothing, Optional noteDate As Date? = Nothing, Optional cancelled As Boolean = False,
                            Optional net As Decimal = 0) As String
        ' Note keys come from Db.NextId, not the line counter. riNo defaults to "RN" plus the key,
        ' and noteDate defaults to BillDate.
        Dim ric As String = "N" & Db.NextId()
        ' The header copies the bill's admission, patient and customer. ric_cancel is "C" for a
        ' cancelled note and "N" otherwise.
        Db.Execute("insert into iprefundmast (ric_slno, ri_no, rid_date, dmc_slno, mh_code, ip_no, pt_no, ric_cacr, ric_cancel, rin_netamt, cu_code) " &
                   "values (@ric, @no, @date, @dmc, 'H1', @ip, @pt, 'C', @cancel, @net, @cu)",
                   "ric", ric, "no", If(riNo, "RN" & ric), "date", If(noteDate, BillDate), "dmc", DmcSlno, "ip", IpNo, "pt", PtNo,
                   "cancel", If(cancelled, "C", "N"), "net", net, "cu", Customer)
        Return ric
    End Function

    ''' <summary>A refunded line of a credit note, pointing back at a bill line (see schema.sql).</summary>
    Public Sub AddNoteLine(ric As String, type As String, moduleSlno As String, net As Decimal, Optional qty As Decimal = 1,
                           Optional rate As Decimal = 0, Optional discount As Decimal = 0, Optional category As String = Nothing,
                           Optional count As String = Nothing, Optional procedureCode As String = Nothing, Optional fee As String = Nothing,
                           Optional doctorCode As String = Nothing, Optional occupBy As String = "P")
        ' Next line number within this note: 1 for its first line, then one past the highest, so
        ' lines of different notes number independently.
        Dim line As Object = Db.Scalar("select coalesce(max(rin_lineno), 0) + 1 from iprefunditem where ric_slno = @ric", "ric", ric)
        ' Unit equals qty, the actual rate equals rate, gross is qty times rate, co-payment is 0
        ' and the scheme is 'N'. ric_cancel is read from the note header, so AddNote must run
        ' first, and a line of a cancelled note is cancelled too.
        Db.Execute("insert into iprefunditem (ric_slno, rin_lineno, ric_type, rin_moduleslno, dmc_slno, pc_code, bmc_cnt, pd_code, sr_fee, do_code, " &
                   "rin_qty, rin_unit, rin_rate, rid_actualrate, rin_gross, rin_disamt, rin_netamt, rin_copayment, rmc_occupby, ric_scheme, ric_cancel) " &
                   "values (@ric, @line, @type, @mod, @dmc, @pc, @cnt, @pd, @fee, @do, @qty, @qty, @rate, @rate, @gross, @dis, @net, 0, @by, 'N', " &
                   "(select ric_cancel from iprefundmast where ric_slno = @ric))",
                   "ric", ric, "line", line, "type", type, "mod", moduleSlno, "dmc", DmcSlno, "pc", category, "cnt", count, "pd", procedureCode,
                   "fee", fee, "do", doctorCode, "qty", qty, "rate", rate, "gross", qty * rate, "dis", discount, "net", net, "by", occupBy)
    End Sub

    ''' <summary>What an earlier, live credit note already refunded on a bill line.</summary>
    Public Sub AddRefunded(type As String, moduleSlno As String, net As Decimal, Optional qty As Decimal = 1, Optional category As String = Nothing,
                           Optional count As String = Nothing, Optional procedureCode As String = Nothing, Optional fee As String = Nothing)
        ' Creates a fresh live note with header net 0 and gives it one line. rate stays 0, so the
        ' line's gross is 0 and only net carries the refunded amount.
        AddNoteLine(AddNote(), type, moduleSlno, net, qty:=qty, category:=category, count:=count, procedureCode:=procedureCode, fee:=fee)
    End Sub

End Class

''' <summary>Masters of the test's own: each call adds a new code.</summary>
Public Module Masters

    Public Function Category(name As String) As String
        ' Each call adds a new category, so repeating a name gives separate codes.
        Dim code As String = "PC" & Db.NextId()
        Db.Execute("insert into proccategory (pc_code, pc_desc) values (@c, @n)", "c", code, "n", name)
        Return code
    End Function

    Public Function Procedure(name As String, categoryCode As String, Optional hourly As String = "N") As String
        ' hourly defaults to "N"; categoryCode is stored in pc_code as given.
        Dim code As String = "PD" & Db.NextId()
        Db.Execute("insert into procedure (pd_code, pdc_desc, pc_code, pdc_hour) values (@p, @n, @c, @h)",
                   "p", code, "n", name, "c", categoryCode, "h", hourly)
        Return code
    End Function

    Public Function Doctor(name As String) As String
        ' The prefix "DO" keeps these codes apart from the "DR" admitting doctors that Bill
        ' inserts.
        Dim code As String = "DO" & Db.NextId()
        Db.Execute("insert into doctor (do_code, doc_name) values (@d, @n)", "d", code, "n", name)
        Return code
    End Function

End Module
