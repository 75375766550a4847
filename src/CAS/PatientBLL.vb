Imports System.Globalization

Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>Patient numbers.</summary>
    Public Class PatientBLL

        ''' <summary>
        ''' The stored form of a typed patient number: patient numbers are stored left-padded
        ''' with zeros to the width in syssettings.ptno_width, so a number typed with fewer digits
        ''' ("501") is padded ("000501"). Other text is trimmed and upper-cased.
        ''' </summary>
        Public Function PatientNumberConvert(ptNo As String) As String
            Dim value As String = If(ptNo, "").Trim().ToUpperInvariant()
            If value = "" OrElse Not value.All(Function(c) c >= "0"c AndAlso c <= "9"c) Then Return value
            Dim width As Object = CasDb.Scalar("select ptno_width from syssettings limit 1")
            If width Is Nothing OrElse TypeOf width Is DBNull Then Return value
            Return value.PadLeft(Convert.ToInt32(width, CultureInfo.InvariantCulture), "0"c)
        End Function

    End Class

End Namespace
