Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>System settings.</summary>
    Public Class SettingsBLL

        ''' <summary>Reads the system settings row; the screen cannot work without it.</summary>
        Public Function GetHospitalSettings() As HospitalSettingsDto
            Dim table As DataTable = CasDb.Query("select fy_startmonth, ptno_width from syssettings")
            If table.Rows.Count = 0 Then
                Throw New InvalidOperationException("The system settings row (table syssettings) is missing.")
            End If
            Return New HospitalSettingsDto()
        End Function

    End Class

End Namespace
