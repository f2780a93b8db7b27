Imports System.Configuration
Imports System.Data
Imports Npgsql

Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>
    ''' Runs queries on the hospital database named by the "Mediware" connection string.
    ''' </summary>
    Friend Module DataAccess

        ''' <summary>
        ''' Each call opens a new connection from the "Mediware" connection string. The caller owns
        ''' it and must dispose it, as GetDataTable and InsertFeedBackDetails do with Using.
        ''' </summary>
        Friend Function OpenConnection() As NpgsqlConnection
            Dim connection As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("Mediware").ConnectionString)
            connection.Open()
            Return connection
        End Function

        ''' <summary>
        ''' Fills a new table on a connection of its own. The nested Using blocks close the adapter,
        ''' command and connection even when Fill throws. With no parameters, AddRange gets an empty
        ''' array and the SQL runs as it is.
        ''' </summary>
        Friend Function GetDataTable(ByVal sql As String, ByVal ParamArray parameters() As NpgsqlParameter) As DataTable
            Dim dt As New DataTable()
            Using connection As NpgsqlConnection = OpenConnection()
                Using command As New NpgsqlCommand(sql, connection)
                    command.Parameters.AddRange(parameters)
                    Using adapter As New NpgsqlDataAdapter(command)
                        adapter.Fill(dt)
                    End Using
                End Using
            End Using
            Return dt
        End Function

    End Module

End Namespace
