Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>Card (swipe) machines and discount authorities.</summary>
    Public Class OPAdvanceBLL

        ''' <summary>Swc_Desc and Bkc_Code; Bkc_Code is "bank code,machine code" (the save
        ''' splits it on the comma).</summary>
        Public Function GetSwipemachines() As DataTable
            Return CasDb.Query(
                "select swc_desc, bk_code || ',' || sw_code as bkc_code from swipemachine order by swc_desc, sw_code")
        End Function

        ''' <summary>DA_CODE and DAC_DESC of the authorities the user may name.</summary>
        Public Function GetDiscountAuthority(userCode As String) As DataTable
            Return CasDb.Query(
                "select da_code, dac_desc from discauthority where us_code = @us order by dac_desc",
                "us", userCode)
        End Function

        ''' <summary>The default machine of a pay mode as a Bkc_Code value ("bank,machine"), or
        ''' "" when the pay mode has none.</summary>
        Public Function GetDefaultSwipemachine(payMode As String) As String
            Dim value As Object = CasDb.Scalar(
                "select bk_code || ',' || sw_code from swipemachine " &
                "where swc_paymode = @mode and swc_default = 'Y' order by sw_code limit 1",
                "mode", payMode)
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return ""
            Return CStr(value)
        End Function

    End Class

End Namespace
