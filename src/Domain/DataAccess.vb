Imports System.Configuration
Imports Npgsql

Namespace Cylaza.Mediware.CAS.Domain

    ' The database of the business classes: the connection string "Sclero" of web.config.
    ' Values go in as parameters @p0, @p1, ...; empty strings and unset dates go in as NULL.
    Friend Module DataAccess

        ''' <summary>
        ''' Each call opens a new connection. The callers in these files own it and close it through
        ''' Using.
        ''' </summary>
        Function OpenConnection() As NpgsqlConnection
            Dim conn As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("Sclero").ConnectionString)
            conn.Open()
            Return conn
        End Function

        Function NewCommand(ByVal conn As NpgsqlConnection, ByVal sql As String, ByVal values As Object()) As NpgsqlCommand
            Dim cmd As New NpgsqlCommand(sql, conn)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("p" & i, DbValue(values(i)))
            Next
            Return cmd
        End Function

        ''' <summary>
        ''' The adapter fills the table with the query's columns. An unmatched WHERE gives a table
        ''' with no rows rather than Nothing.
        ''' </summary>
        Function GetTable(ByVal sql As String, ByVal ParamArray values As Object()) As DataTable
            Dim dt As New DataTable
            Using conn As NpgsqlConnection = OpenConnection(), adapter As New NpgsqlDataAdapter(NewCommand(conn, sql, values))
                adapter.Fill(dt)
            End Using
            Return dt
        End Function

        Private Function DbValue(ByVal value As Object) As Object
            ' For example, Nothing, "" and an unset Date all become NULL, while 0, False and " "
            ' pass through unchanged.
            If value Is Nothing OrElse (TypeOf value Is String AndAlso CStr(value) = "") OrElse (TypeOf value Is Date AndAlso CDate(value) = Date.MinValue) Then
                Return DBNull.Value
            End If
            Return value
        End Function

    End Module

End Namespace
