Imports System.Configuration
Imports Npgsql

Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>
    ''' The one place that talks to the database, through the connection string "Hospital" of
    ''' web.config. Parameters are given as name, value pairs; Nothing is written as NULL.
    ''' </summary>
    Friend Module DbHelper

        ''' <summary>
        ''' Opens a connection, fills a new table with the query's result and disposes the
        ''' connection before returning, so callers get a table that needs no open connection.
        ''' </summary>
        Friend Function GetTable(ByVal sql As String, ByVal ParamArray parameters() As Object) As DataTable
            Dim dt As New DataTable
            Using con As NpgsqlConnection = Connect(), cmd As NpgsqlCommand = MakeCommand(con, sql, parameters)
                Using adapter As New NpgsqlDataAdapter(cmd)
                    adapter.Fill(dt)
                End Using
            End Using
            Return dt
        End Function

        ''' <summary>
        ''' Returns the count of rows the statement changed; UpdateBatchDetails turns a count above
        ''' zero into True.
        ''' </summary>
        Friend Function Execute(ByVal sql As String, ByVal ParamArray parameters() As Object) As Integer
            Using con As NpgsqlConnection = Connect(), cmd As NpgsqlCommand = MakeCommand(con, sql, parameters)
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        Private Function Connect() As NpgsqlConnection
            Dim con As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("Hospital").ConnectionString)
            ' Opening here lets both callers run their command at once; their Using blocks close
            ' it.
            con.Open()
            Return con
        End Function

        Private Function MakeCommand(ByVal con As NpgsqlConnection, ByVal sql As String, ByVal parameters() As Object) As NpgsqlCommand
            Dim cmd As New NpgsqlCommand(sql, con)
            ' Walks the pairs two at a time, name at i and value at i + 1; an odd last item has no
            ' partner and is skipped. A Nothing value goes in as DBNull, so the parameter is sent
            ' as NULL.
            For i As Integer = 0 To parameters.Length - 2 Step 2
                cmd.Parameters.AddWithValue(CStr(parameters(i)), If(parameters(i + 1), DBNull.Value))
            Next
            Return cmd
        End Function

    End Module

End Namespace
