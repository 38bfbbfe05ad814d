Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>
    ''' The database access the business classes share. Values go to PostgreSQL as parameters
    ''' @p0, @p1, ... in the order they are given.
    ''' </summary>
    Public Class ClassDbFunctions

        ''' <summary>
        ''' Succeeds only if text matches format exactly under the invariant culture; on failure it
        ''' returns False and result holds the default Date.
        ''' </summary>
        Public Function ConvertToDate(ByVal text As String, ByRef result As Date, ByVal format As String) As Boolean
            Return Date.TryParseExact(text, format, Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, result)
        End Function

        ''' <summary>
        ''' Opens a new connection for each call and disposes it with the adapter once Fill has
        ''' copied every row into the table, so the returned table needs no open connection.
        ''' </summary>
        Public Function GetDataTable(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
            Dim table As New DataTable
            Using connection As Npgsql.NpgsqlConnection = OpenConnection(), adapter As New Npgsql.NpgsqlDataAdapter(CreateCommand(connection, sql, values))
                adapter.Fill(table)
            End Using
            Return table
        End Function

        ''' <summary>
        ''' Returns the affected row count; VitalsBLL.Add and OpConsultBLL.ChangeReconsultStatus
        ''' compare it with 0 to tell whether a row matched.
        ''' </summary>
        Public Function ExecuteNonQuery(ByVal sql As String, ByVal ParamArray values() As Object) As Integer
            Using connection As Npgsql.NpgsqlConnection = OpenConnection()
                Return CreateCommand(connection, sql, values).ExecuteNonQuery()
            End Using
        End Function

        Private Function OpenConnection() As Npgsql.NpgsqlConnection
            Dim connection As New Npgsql.NpgsqlConnection(ConfigurationManager.ConnectionStrings("EMR").ConnectionString)
            connection.Open()
            Return connection
        End Function

        Private Function CreateCommand(ByVal connection As Npgsql.NpgsqlConnection, ByVal sql As String, ByVal values() As Object) As Npgsql.NpgsqlCommand
            Dim command As New Npgsql.NpgsqlCommand(sql, connection)
            For i As Integer = 0 To values.Length - 1
                command.Parameters.AddWithValue("p" & i, If(values(i), DBNull.Value))
            Next
            Return command
        End Function

    End Class

End Namespace
