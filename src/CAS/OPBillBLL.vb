Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>Customers of insurance records.</summary>
    Public Class OPBillBLL

        ''' <summary>CU_CODE and CUC_NAME of the customer who pays the top-up (co-pay) insurance
        ''' record of the bill.</summary>
        Public Function Gettopupcust(insSlno As String, hoCode As String) As DataTable
            Return CasDb.Query(
                "select c.cu_code, c.cuc_name from patinsurance p " &
                "join customer c on c.cu_code = p.cu_code " &
                "join ipadmiss a on a.ip_no = p.ip_no " &
                "where p.ins_slno = @ins and a.mh_code = @ho",
                "ins", insSlno, "ho", hoCode)
        End Function

    End Class

End Namespace
