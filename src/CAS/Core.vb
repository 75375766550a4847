Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>Selection passed to HospitalBLL.Retrieve; the screen sets nothing on it.</summary>
    Public Class Criteria
    End Class

    ''' <summary>A hospital as the screen reads it: the number of decimals of its amounts.</summary>
    Public Class HospitalDto
        Public Property HospitalDecimal As Integer
    End Class

End Namespace
