Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>
    ''' The hospital's default FTP server for images.
    ''' </summary>
    Public Class HospitalSettingsDto
        Public Property FtpImagePath As String = ""
        Public Property FtpUserName As String = ""
        Public Property FtpPassword As String = ""
    End Class

End Namespace
