Imports System.Data
Imports Npgsql

Namespace Cylaza.Mediware.CAS.Core

    Public Class PatientFileBLL

        ''' <summary>The FTP server, user and password recorded for a scanned-file number.</summary>
        Public Function GetScannedFilePath(ByVal slNo As String) As DataTable
            Return GetDataTable("SELECT SFC_FTPPATH AS ""SFC_FTPPATH"", SFC_FTPPATHUSNAME AS ""SFC_FTPPATHUSNAME"", SFC_FTPPATHPWD AS ""SFC_FTPPATHPWD"" " _
                + "FROM SCANNEDFILE WHERE SF_SLNO = @slNo", New NpgsqlParameter("slNo", slNo))
        End Function

    End Class

End Namespace
