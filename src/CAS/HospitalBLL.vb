Imports Cylaza.Mediware.CAS.Core

Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>Hospital settings: decimals and tax settings.</summary>
    Public Class HospitalBLL

        ''' <summary>The hospitals, the signed-in user's hospital first.</summary>
        Public Function Retrieve(criteria As Criteria) As IEnumerable(Of HospitalDto)
            ' Sorting by the comparison (mh_code = @ho) descending puts the row of
            ' CasDb.CurrentHospital() first, because true sorts above false; the other rows follow
            ' by code, and with no match every row comes in code order.
            Dim table As DataTable = CasDb.Query(
                "select mh_code, mhc_decimal from hospital order by (mh_code = @ho) desc, mh_code",
                "ho", CasDb.CurrentHospital())
            Dim hospitals As New List(Of HospitalDto)()
            For Each row As DataRow In table.Rows
                ' Only mhc_decimal goes into the DTO, so mh_code is read just for the ordering.
                hospitals.Add(New HospitalDto With {.HospitalDecimal = Convert.ToInt32(row("mhc_decimal"))})
            Next
            Return hospitals
        End Function

        ''' <summary>MHC_GST, MHC_TAXONNET and MHC_USERCASHSHIFT of the hospital.</summary>
        Public Function GetTaxSettings(hoCode As String) As DataTable
            ' Gives one row for a known hospital code and no rows for an unknown one.
            Return CasDb.Query(
                "select mhc_gst, mhc_taxonnet, mhc_usercashshift from hospital where mh_code = @ho",
                "ho", hoCode)
        End Function

    End Class

End Namespace
