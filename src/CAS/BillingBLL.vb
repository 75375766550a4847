Imports System.Globalization

Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>Cash shifts and postings to financial accounting.</summary>
    Public Class BillingBLL

        ''' <summary>"0" while the user has a cash shift open at the hospital at that time; else
        ''' the message to show.</summary>
        Public Function CheckUserShift(atTime As Date, userCode As Object, hoCode As Object) As String
            Dim user As String = If(userCode Is Nothing, "", Convert.ToString(userCode, CultureInfo.InvariantCulture))
            Dim hospital As String = If(hoCode Is Nothing, "", Convert.ToString(hoCode, CultureInfo.InvariantCulture))
            Dim open As Object = CasDb.Scalar(
                "select count(*) from usershift where us_code = @us and mh_code = @ho " &
                "and ush_open <= @at and ush_close is null",
                "us", user, "ho", hospital, "at", atTime)
            If Convert.ToInt64(open) > 0 Then Return "0"
            Return "No cash shift is open for user " & user.Replace("'", "") & ". Open a shift before saving."
        End Function

        ''' <summary>POC_FLAG and POD_DATE (text dd/MM/yyyy) of the hospital's postings, latest
        ''' first.</summary>
        Public Function GetAccountPostDetails(hoCode As String) As DataTable
            Return CasDb.Query(
                "select poc_flag, to_char(accpost.pod_date, 'DD/MM/YYYY') as pod_date from accpost " &
                "where mh_code = @ho order by accpost.pod_date desc",
                "ho", hoCode)
        End Function

    End Class

End Namespace
