Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>Co-pay details of an insurance record.</summary>
    Public Class PharmacyBLL

        ''' <summary>ins_slno, IP_COPERBASEDON (D: co-pay is taken before the discount) and the
        ''' co-pay percentage of the insurance record, when it belongs to the hospital and, if a
        ''' scheme is given, to that scheme. Empty when there is no such record.</summary>
        Public Function GetCoPayDetailsFromPatInsurance(insSlno As String, hoCode As String, scheme As String) As DataTable
            Return CasDb.Query(
                "select p.ins_slno, p.ip_coperbasedon, p.pin_copayper from patinsurance p " &
                "join ipadmiss a on a.ip_no = p.ip_no " &
                "where p.ins_slno = @ins and a.mh_code = @ho " &
                "and (coalesce(@scheme, '') = '' or coalesce(p.pic_scheme, '') = @scheme)",
                "ins", insSlno, "ho", hoCode, "scheme", If(scheme, ""))
        End Function

    End Class

End Namespace
