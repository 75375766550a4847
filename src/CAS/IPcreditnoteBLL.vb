Imports System.Globalization
Imports Npgsql

Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>
    ''' The in-patient credit note: settings and numbers, the discharge bill and its lines with
    ''' what earlier credit notes refunded, the transaction block on a bill, saving, searching,
    ''' viewing and cancelling credit notes. Split over IPcreditnoteBLL*.vb.
    ''' </summary>
    Partial Public Class IPcreditnoteBLL

        ' ------------------------------------------------------------ lookups and settings

        ''' <summary>IN_CODE and INC_DESC of the insurance companies.</summary>
        Public Function GetInsurance() As DataTable
            Return CasDb.Query("select in_code, inc_desc from insurance order by inc_desc")
        End Function

        ''' <summary>CU_CODE and CUC_NAME of the customers.</summary>
        Public Function GetCustomer() As DataTable
            Return CasDb.Query("select cu_code, cuc_name from customer order by cuc_name")
        End Function

        ''' <summary>The hospital's parameter settings (OU_CODE and the rest).</summary>
        Public Function Getparamsettings(hoCode As String) As DataTable
            Return CasDb.Query(
                "select mh_code, ou_code, ipc_vscode, ipc_phcode, ipc_blockposted from paramsettings where mh_code = @ho",
                "ho", hoCode)
        End Function

        ''' <summary>RINO: the next credit note number of the series of that kind (C cash,
        ''' R credit, M complimentary).</summary>
        Public Function GET_RINO(cacr As String, hoCode As String) As DataTable
            Return CasDb.Query(
                "select ns_prefix || lpad(ns_next::text, 6, '0') as rino from numberseries " &
                "where mh_code = @ho and ns_type = 'RINO' and ns_cacr = @cacr",
                "ho", hoCode, "cacr", cacr)
        End Function

        ''' <summary>RICSLNO: the next credit note serial.</summary>
        Public Function GET_RICSLNO(hoCode As String) As DataTable
            Return CasDb.Query(
                "select ns_prefix || ns_next::text as ricslno from numberseries " &
                "where mh_code = @ho and ns_type = 'RICSLNO' and ns_cacr = ''",
                "ho", hoCode)
        End Function

        ''' <summary>FINYEAR: today's financial year, "2024-2025" (or "2024" for a year that
        ''' starts in January), from the first month of the year in syssettings.</summary>
        Public Function GET_FINYEAR() As DataTable
            Return CasDb.Query(
                "select case when fy_startmonth = 1 then y::text " &
                "when m >= fy_startmonth then y::text || '-' || (y + 1)::text " &
                "else (y - 1)::text || '-' || y::text end as finyear " &
                "from syssettings, (select extract(year from current_date)::int as y, " &
                "extract(month from current_date)::int as m) today")
        End Function

        ''' <summary>IPC_VSCODE and VSDESC: the category of doctor visits.</summary>
        Public Function FetchVisitcode(hoCode As String) As DataTable
            Return CasDb.Query(
                "select p.ipc_vscode, c.pc_desc as vsdesc from paramsettings p " &
                "join proccategory c on c.pc_code = p.ipc_vscode where p.mh_code = @ho",
                "ho", hoCode)
        End Function

        ''' <summary>ipc_phcode and PHDESC: the category of pharmacy issues.</summary>
        Public Function FetchPharmcode(hoCode As String) As DataTable
            Return CasDb.Query(
                "select p.ipc_phcode, c.pc_desc as phdesc from paramsettings p " &
                "join proccategory c on c.pc_code = p.ipc_phcode where p.mh_code = @ho",
                "ho", hoCode)
        End Function

        ''' <summary>"Y" when a credit note may not be cancelled on or before the last posting to
        ''' financial accounting; "N" otherwise.</summary>
        Public Function Blockposteddata(hoCode As String) As String
            Dim value As Object = CasDb.Scalar("select ipc_blockposted from paramsettings where mh_code = @ho", "ho", hoCode)
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return "N"
            Return CStr(value)
        End Function

        ' ------------------------------------------------------------ the discharge bill

        ''' <summary>
        ''' DMC_SLNO of the discharge bill with that number and date, and PAYABLE: "0" when the
        ''' patient's share has been collected in full, else the amount still to collect.
        ''' </summary>
        Public Function GET_DMCSLNO(billNo As String, billDate As Date) As DataTable
            Return CasDb.Query(
                "select dmc_slno, dm_no, dmd_date, " &
                "case when dmn_ptcollected >= dmn_ptpayable then '0' " &
                "else (dmn_ptpayable - dmn_ptcollected)::text end as payable " &
                "from disbillmast where dm_no = @no and dmd_date = @date::date order by dmc_slno",
                "no", billNo, "date", billDate.Date)
        End Function

        ''' <summary>The bill header with the patient, doctor, customer and insurance.</summary>
        Public Function FetchDisBillDetails(dmcSlno As String) As DataTable
            Return CasDb.Query(
                "select d.dmc_slno, d.dm_no, d.dmd_date, d.dmc_cacr, d.cu_code, coalesce(c.cuc_name, '') as cuc_name, " &
                "d.ip_no, d.pt_no, a.ptc_ptname, a.ptc_sex, a.ptc_age as age, a.sa_code, " &
                "coalesce(s.sac_alias, '') as sacalias, a.do_code, coalesce(o.doc_name, '') as doname, " &
                "a.ipd_date, a.ipd_disc, coalesce(d.ins_slno, '') as ins_slno, " &
                "coalesce(pi.pic_scheme, '') as scheme, coalesce(i.inc_desc, '') as insurance, " &
                "coalesce(pi.pic_policyname, '') as policyname, coalesce(pi.pic_policyno, '') as policyno, " &
                "d.dmc_copayded_split, coalesce(d.dmc_copayded_insslno, '') as dmc_copayded_insslno " &
                "from disbillmast d join ipadmiss a on a.ip_no = d.ip_no " &
                "left join customer c on c.cu_code = d.cu_code " &
                "left join salutation s on s.sa_code = a.sa_code " &
                "left join doctor o on o.do_code = a.do_code " &
                "left join patinsurance pi on pi.ins_slno = d.ins_slno " &
                "left join insurance i on i.in_code = pi.in_code " &
                "where d.dmc_slno = @dmc",
                "dmc", dmcSlno)
        End Function

        ' ------------------------------------------------------------ transaction block

        ''' <summary>
        ''' "null" when no other web session holds the bill; else a message naming the user
        ''' (and machine) who holds it. The current session's own block does not count.
        ''' </summary>
        Public Function CheckTransactionBlock(dmcSlno As String) As String
            Dim holders As DataTable = CasDb.Query(
                "select trc_eduscode, coalesce(trc_machine, '') as trc_machine, trd_date from transblock " &
                "where trc_pkslno = @pk and trc_websessionid <> @sid order by trd_date limit 1",
                "pk", dmcSlno, "sid", CasDb.CurrentSessionId())
            If holders.Rows.Count = 0 Then Return "null"
            Dim row As DataRow = holders.Rows(0)
            Dim message As String = "This bill is in use by user " & CStr(row("trc_eduscode"))
            If CStr(row("trc_machine")) <> "" Then message &= " on " & CStr(row("trc_machine"))
            message &= " since " & CDate(row("trd_date")).ToString("dd/MM/yyyy HH:mm", CultureInfo.InvariantCulture) &
                ". Try again when it is released."
            Return message.Replace("'", "").Replace("\", "")
        End Function

        ''' <summary>Takes the block on the bill (trc_pkslno) for this web session. True when the
        ''' block row was written.</summary>
        Public Function InsertTransactionBlock(dto As IPCreditNoteDto) As Boolean
            If dto Is Nothing OrElse String.IsNullOrEmpty(dto.trc_pkslno) Then Return False
            Using connection As NpgsqlConnection = CasDb.Open()
                Dim written As Integer = CasDb.Execute(connection, Nothing,
                    "insert into transblock (trc_pkslno, trc_websessionid, trn_screen, trc_eduscode, trc_machine, " &
                    "trc_osuser, trn_orasid, trn_oraserial, trd_date) " &
                    "values (@pk, @sid, @screen, @user, @machine, @osuser, @orasid, @oraserial, now()) " &
                    "on conflict (trc_pkslno, trc_websessionid, trn_screen) do update set " &
                    "trc_eduscode = excluded.trc_eduscode, trc_machine = excluded.trc_machine, trd_date = now()",
                    "pk", dto.trc_pkslno, "sid", If(dto.trc_websessionid, ""), "screen", If(dto.trn_screen, ""),
                    "user", If(dto.trc_EDUSCODE, ""), "machine", dto.trc_MACHINE, "osuser", dto.trc_OSUSER,
                    "orasid", dto.trn_orasid, "oraserial", dto.trn_oraserial)
                Return written = 1
            End Using
        End Function

        ''' <summary>Releases this web session's block on the bill (trc_pkslno; "" releases
        ''' nothing). True when the session holds no block on it afterwards.</summary>
        Public Function RemoveTransactionBlock(dto As IPCreditNoteDto) As Boolean
            If dto Is Nothing Then Return False
            Dim args() As Object = {"pk", If(dto.trc_pkslno, ""), "sid", If(dto.trc_websessionid, ""), "screen", If(dto.trn_screen, "")}
            Using connection As NpgsqlConnection = CasDb.Open()
                CasDb.Execute(connection, Nothing,
                    "delete from transblock where trc_pkslno = @pk and trc_websessionid = @sid and trn_screen = @screen", args)
                Dim remaining As Object = CasDb.Scalar(connection, Nothing,
                    "select count(*) from transblock where trc_pkslno = @pk and trc_websessionid = @sid and trn_screen = @screen", args)
                Return Convert.ToInt64(remaining) = 0
            End Using
        End Function

    End Class

End Namespace
