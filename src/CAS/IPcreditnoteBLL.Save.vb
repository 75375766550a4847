Imports System.Globalization
Imports System.Reflection
Imports Npgsql

Namespace Cylaza.Mediware.CAS.Domain

    ' Saving and cancelling credit notes.
    Partial Public Class IPcreditnoteBLL

        ' Columns written from the DTOs: each is the DTO property of the same name (any case).
        ' The kind says how the value is stored: T text, N number, D date.
        Private Shared ReadOnly HeaderColumns() As String = {
            "cn_code:T", "ip_no:T", "pt_no:T", "ric_accno:T", "ric_bankname:T", "ric_cacr:T",
            "ric_cardname:T", "ric_cardno:T", "ric_ccauthcode:T", "ric_chqno:T", "ric_finyear:T", "sw_code:T", "bkc_code:T",
            "tottax:N", "tottaxch:N", "tottaxcr:N", "cgst:N", "cgstch:N", "cgstcr:N", "sgst:N", "sgstch:N", "sgstcr:N",
            "rid_chqdate:D", "rid_expdate:D",
            "rin_bill:N", "rin_billdis:N", "rin_card:N", "rin_cash:N", "rin_cheque:N", "rin_credit:N", "rin_discount:N",
            "rin_gross:N", "rin_netamt:N", "rin_noninsured:N", "rin_nursing:N", "rin_nursingdis:N", "rin_pharmacy:N",
            "rin_pharmacydis:N", "rin_ptpayable:N", "rin_room:N", "rin_roomdis:N", "rin_round:N", "rin_service:N",
            "rin_servicedis:N", "rin_surgery:N", "rin_surgerydis:N", "rin_totcopayment:N", "rin_visit:N", "rin_visitdis:N",
            "cu_code:T", "us_code:T", "ric_copayded_split:T", "ric_copayded_cucode:T", "rin_copayded_credit:N"}

        Private Shared ReadOnly DetailColumns() As String = {
            "mh_code:T", "ric_cacr:T", "ric_cancel:T", "rid_date:D",
            "rin_bill:N", "rin_billdis:N", "rin_credit:N", "rin_discount:N", "rin_gross:N", "rin_netamt:N",
            "rin_noninsured:N", "rin_nursing:N", "rin_nursingdis:N", "rin_pharmacy:N", "rin_pharmacydis:N",
            "rin_ptpayable:N", "rin_room:N", "rin_roomdis:N", "rin_service:N", "rin_servicedis:N", "rin_surgery:N",
            "rin_surgerydis:N", "rin_totcopayment:N", "rin_visit:N", "rin_visitdis:N",
            "rin_tottax:N", "rin_tottaxch:N", "rin_tottaxcr:N", "rin_cgst:N", "rin_cgstch:N", "rin_cgstcr:N",
            "rin_sgst:N", "rin_sgstch:N", "rin_sgstcr:N"}

        Private Shared ReadOnly ItemColumns() As String = {
            "ric_type:T", "rin_moduleslno:T", "cn_code:T", "dmc_slno:T", "do_code:T", "ins_slno:T", "ip_no:T", "ou_code:T",
            "pc_code:T", "pd_code:T", "itc_docno:T", "itc_doctype:T", "ric_cacr:T", "ric_cancel:T", "ric_hour:T",
            "ric_scheme:T", "rid_actualrate:N", "rid_date:D", "rin_copayment:N", "rin_copaymentper:N", "rin_credit:N",
            "rin_disamt:N", "rin_disper:N", "rin_gross:N", "rin_netamt:N", "rin_ptpayable:N", "rin_qty:N", "rin_rate:N",
            "rin_sl:T", "rin_unit:N", "rmc_occupby:T", "rt_code:T", "us_code:T", "mh_code:T", "sr_code:T", "bmc_cnt:T",
            "vs_code:T", "sr_fee:T", "rin_taxcode:T", "rin_taxper:N", "rin_tottax:N", "rin_tottaxch:N", "rin_tottaxcr:N",
            "rin_cgst:N", "rin_cgstch:N", "rin_cgstcr:N", "rin_sgst:N", "rin_sgstch:N", "rin_sgstcr:N", "rin_taxsplitper:N"}

        ' Kinds of refunded line: room rent, service, visit, general bill, pharmacy, surgery.
        Private Shared ReadOnly LineTypes() As String = {"ROM", "SVR", "IPV", "BIL", "PHY", "SUG"}

        ''' <summary>The value of the DTO property named like the column, made ready for the column.</summary>
        Private Shared Function ColumnValue(dto As Object, column As String) As Object
            Dim parts() As String = column.Split(":"c)
            Dim prop As PropertyInfo = dto.GetType().GetProperty(parts(0),
                BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
            If prop Is Nothing Then Throw New MissingMemberException(dto.GetType().Name, parts(0))
            Dim value As Object = prop.GetValue(dto, Nothing)
            Select Case parts(1)
                Case "N" : Return CasDb.Number(value, parts(0))
                Case "D" : Return CasDb.DateValue(value, parts(0))
                Case Else
                    Dim text As String = CasDb.Text(value)
                    Return If(text Is Nothing, DBNull.Value, CObj(text))
            End Select
        End Function

        ''' <summary>Inserts one row: the fixed columns given, then the listed DTO columns.</summary>
        Private Shared Sub InsertRow(connection As NpgsqlConnection, transaction As NpgsqlTransaction, table As String,
                                     fixedValues As Dictionary(Of String, Object), dto As Object, columns() As String)
            Dim names As New List(Of String)(fixedValues.Keys)
            Dim args As New List(Of Object)()
            For Each pair As KeyValuePair(Of String, Object) In fixedValues
                args.Add(pair.Key) : args.Add(If(pair.Value, DBNull.Value))
            Next
            For Each column As String In columns
                Dim name As String = column.Split(":"c)(0)
                If fixedValues.ContainsKey(name) Then Continue For
                names.Add(name)
                args.Add(name) : args.Add(ColumnValue(dto, column))
            Next
            Dim sql As String = "insert into " & table & " (" & String.Join(", ", names) & ") values (@" &
                String.Join(", @", names) & ")"
            CasDb.Execute(connection, transaction, sql, args.ToArray())
        End Sub

        ''' <summary>Takes the next number of a series and advances it (the row stays locked until
        ''' the transaction ends).</summary>
        Private Shared Function TakeNumber(connection As NpgsqlConnection, transaction As NpgsqlTransaction,
                                           hoCode As String, type As String, cacr As String, width As Integer) As String
            Dim series As DataTable = CasDb.Query(connection, transaction,
                "select ns_prefix, ns_next from numberseries where mh_code = @ho and ns_type = @type and ns_cacr = @cacr for update",
                "ho", hoCode, "type", type, "cacr", cacr)
            If series.Rows.Count = 0 Then
                Throw New InvalidOperationException("No number series " & type & " " & cacr & " for hospital " & hoCode & ".")
            End If
            Dim nextNumber As Long = Convert.ToInt64(series.Rows(0)("ns_next"))
            CasDb.Execute(connection, transaction,
                "update numberseries set ns_next = ns_next + 1 where mh_code = @ho and ns_type = @type and ns_cacr = @cacr",
                "ho", hoCode, "type", type, "cacr", cacr)
            Dim digits As String = nextNumber.ToString(CultureInfo.InvariantCulture)
            If width > 0 Then digits = digits.PadLeft(width, "0"c)
            Return CStr(series.Rows(0)("ns_prefix")) & digits
        End Function

        ''' <summary>
        ''' Saves a credit note in one transaction: the header (iprefundmast), one row per category
        ''' (iprefunddetl) and one per refunded line (iprefunditem). The note takes the next serial
        ''' and the next number of its series (C/R/M), which advance, so the numbers GET_RICSLNO and
        ''' GET_RINO show move on; the numbers taken are written back to the DTO. Returns "saved",
        ''' or the reason it was not saved (nothing is written then).
        ''' </summary>
        Public Function savetomaster(dto As IPCreditNoteDto) As String
            If dto Is Nothing Then Return "No credit note to save."
            If String.IsNullOrEmpty(dto.DMC_SLNO) Then Return "No bill is loaded."
            If String.IsNullOrEmpty(dto.MH_CODE) Then Return "No hospital is given."
            If dto.itemdetailList Is Nothing OrElse dto.itemdetailList.Count = 0 Then Return "The credit note has no lines to refund."
            Dim cacr As String = If(String.IsNullOrEmpty(dto.RIC_CACR), "C", dto.RIC_CACR)
            Try
                Using connection As NpgsqlConnection = CasDb.Open()
                    Using transaction As NpgsqlTransaction = connection.BeginTransaction()
                        Dim ricSlno As String = TakeNumber(connection, transaction, dto.MH_CODE, "RICSLNO", "", 0)
                        Dim riNo As String = TakeNumber(connection, transaction, dto.MH_CODE, "RINO", cacr, 6)
                        Dim remarks As String = If(dto.RIC_REMARKS, "").Replace("''", "'")
                        Dim cancel As String = If(String.IsNullOrEmpty(dto.RIC_CANCEL), "N", dto.RIC_CANCEL)

                        InsertRow(connection, transaction, "iprefundmast", New Dictionary(Of String, Object) From {
                            {"ric_slno", ricSlno}, {"ri_no", riNo}, {"rid_date", dto.RID_DATE.Date},
                            {"dmc_slno", dto.DMC_SLNO}, {"mh_code", dto.MH_CODE}, {"ric_cacr", cacr},
                            {"ric_cancel", cancel}, {"ric_remarks", remarks}}, dto, HeaderColumns)

                        For Each detail As IPCreditNoteroomdetlDto In If(dto.detailList, New List(Of IPCreditNoteroomdetlDto)())
                            InsertRow(connection, transaction, "iprefunddetl", New Dictionary(Of String, Object) From {
                                {"ric_slno", ricSlno}, {"pc_code", If(detail.PC_CODE, "")}}, detail, DetailColumns)
                        Next

                        Dim lineNo As Integer = 0
                        For Each item As IPCreditNoteroomitemdetlDto In dto.itemdetailList
                            lineNo += 1
                            If Array.IndexOf(LineTypes, item.RIC_TYPE) < 0 OrElse String.IsNullOrEmpty(item.RIN_MODULESLNO) Then
                                Throw New InvalidOperationException("Line " & lineNo.ToString(CultureInfo.InvariantCulture) &
                                    " does not name the bill line it refunds.")
                            End If
                            InsertRow(connection, transaction, "iprefunditem", New Dictionary(Of String, Object) From {
                                {"ric_slno", ricSlno}, {"rin_lineno", lineNo}, {"ri_no", riNo},
                                {"dmc_slno", If(String.IsNullOrEmpty(item.DMC_SLNO), dto.DMC_SLNO, item.DMC_SLNO)}},
                                item, ItemColumns)
                        Next

                        transaction.Commit()
                        dto.RIC_SLNO = ricSlno
                        dto.RI_NO = riNo
                        Return "saved"
                    End Using
                End Using
            Catch ex As Exception
                ' The caller gets the reason instead of "saved"; the transaction was rolled back
                ' when it was disposed without a commit.
                Return ex.Message
            End Try
        End Function

        ''' <summary>
        ''' Cancels a credit note: marks it (and its rows) C with the user, reason and time, so
        ''' its refunds no longer count against the bill. Returns "1", or why it was not cancelled.
        ''' The note is found by its serial alone; the patient, customer, bill type, total and bill
        ''' number the screen also passes are what it shows of the note and are not needed here.
        ''' </summary>
        Public Function Billcancel(ricSlno As String, ptNo As String, userCode As String, reason As String, cuCode As String,
                                   billType As String, totalAmount As Decimal, billNo As String) As String
            Dim key As String = If(ricSlno, "").Trim()
            If key = "" Then Return "No credit note is selected."
            Try
                Return CancelNote(key, userCode, reason)
            Catch ex As NpgsqlException
                Return ex.Message
            End Try
        End Function

        Private Shared Function CancelNote(key As String, userCode As String, reason As String) As String
            Using connection As NpgsqlConnection = CasDb.Open()
                Using transaction As NpgsqlTransaction = connection.BeginTransaction()
                    Dim state As Object = CasDb.Scalar(connection, transaction,
                        "select ric_cancel from iprefundmast where ric_slno = @ric for update", "ric", key)
                    If state Is Nothing OrElse TypeOf state Is DBNull Then Return "Credit note " & key & " does not exist."
                    If CStr(state) = "C" Then Return "Credit note " & key & " is already cancelled."
                    CasDb.Execute(connection, transaction,
                        "update iprefundmast set ric_cancel = 'C', ric_canceluser = @user, ric_cancelreason = @reason, " &
                        "rid_canceldate = now() where ric_slno = @ric",
                        "ric", key, "user", userCode, "reason", reason)
                    CasDb.Execute(connection, transaction, "update iprefunddetl set ric_cancel = 'C' where ric_slno = @ric", "ric", key)
                    CasDb.Execute(connection, transaction, "update iprefunditem set ric_cancel = 'C' where ric_slno = @ric", "ric", key)
                    transaction.Commit()
                    Return "1"
                End Using
            End Using
        End Function

    End Class

End Namespace
