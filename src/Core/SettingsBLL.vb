Imports System.Data
Imports Cylaza.Mediware.CAS.Domain

Namespace Cylaza.Mediware.CAS.Core

    Public Class SettingsBLL

        ''' <summary>The hospital's FTP server for images, from the settings table.</summary>
        Public Function GetHospitalSettings() As HospitalSettingsDto
            Dim settings As New HospitalSettingsDto()
            ' Only one row is read. Without ORDER BY, PostgreSQL may return any row when there are
            ' several. The columns are read by position, so their order here must match indexes 0
            ' to 2.
            Dim dt As DataTable = GetDataTable("SELECT HSC_FTPIMAGEPATH, HSC_FTPUSERNAME, HSC_FTPPASSWORD FROM HOSPITALSETTINGS LIMIT 1")
            ' With no row, the DTO keeps its empty-string defaults. A NULL column becomes ""
            ' through DBNull.ToString.
            If dt.Rows.Count > 0 Then
                settings.FtpImagePath = dt.Rows(0)(0).ToString()
                settings.FtpUserName = dt.Rows(0)(1).ToString()
                settings.FtpPassword = dt.Rows(0)(2).ToString()
            End If
            Return settings
        End Function

    End Class

End Namespace
