Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>The system settings row, as SettingsBLL.GetHospitalSettings finds it. The screen
    ''' reads none of its values.</summary>
    Public Class HospitalSettingsDto
    End Class

End Namespace
