Namespace Cylaza.Mediware.CAS.Core

    Public Class PatientBLL

        ''' <summary>The stored form of a typed patient number: trimmed, upper case.</summary>
        Public Function PatientNumberConvert(ByVal ptNo As String) As String
            Return (ptNo & "").Trim().ToUpperInvariant()
        End Function

    End Class

End Namespace
