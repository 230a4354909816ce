Imports System.Configuration
Imports Mono.Data.Sqlite

Namespace Cylaza.Mediware.CAS.DataAccess
    ''' <summary>
    ''' Runs SQL against the care-desk SQLite database. Values go in as parameters, one for each
    ''' "?" in order; Nothing and an unset Date (01/01/0001) are stored as NULL.
    ''' </summary>
    Public Class SqliteHelper
        ''' <summary>The "CareDesk" connection string of web.config, unless a caller sets another.</summary>
        Public Shared Property ConnectionString As String = ConfigurationManager.ConnectionStrings("CareDesk")?.ConnectionString

        Public Shared Function Open() As SqliteConnection
            Dim connection As New SqliteConnection(ConnectionString)
            connection.Open()
            Return connection
        End Function

        Public Shared Function Command(connection As SqliteConnection, sql As String, values As IEnumerable(Of Object)) As SqliteCommand
            Dim cmd As New SqliteCommand(sql, connection)
            For Each value In values
                cmd.Parameters.Add(New SqliteParameter With {.Value = If(value Is Nothing OrElse Date.MinValue.Equals(value), DBNull.Value, value)})
            Next
            Return cmd
        End Function

        Public Shared Function GetTable(sql As String, ParamArray values() As Object) As DataTable
            Using connection = Open(), adapter As New SqliteDataAdapter(Command(connection, sql, values))
                Dim table As New DataTable("Table")
                adapter.Fill(table)
                Return table
            End Using
        End Function

        Public Shared Function GetValue(sql As String, ParamArray values() As Object) As Object
            Using connection = Open()
                Return Command(connection, sql, values).ExecuteScalar()
            End Using
        End Function
    End Class
End Namespace
