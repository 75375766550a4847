Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>Admissions.</summary>
    Public Class IPAdmissionBLL

        ''' <summary>taxreq: Y when GST applies to the admission's hospital (taxes are saved with
        ''' the credit note), else N. No row when the admission does not exist.</summary>
        Public Function GetTaxRequiredParameter(ipNo As String) As DataTable
            Return CasDb.Query(
                "select case when h.mhc_gst in ('Y', 'V') then 'Y' else 'N' end as taxreq " &
                "from ipadmiss a join hospital h on h.mh_code = a.mh_code where a.ip_no = @ip",
                "ip", ipNo)
        End Function

    End Class

End Namespace
