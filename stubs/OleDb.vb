' Replacement for the Jet (Access) engine behind System.Data.OleDb, which Mono does not implement.
' It holds only the OleDb members that the program calls and hands the work on to SQLite
' (Mono.Data.Sqlite): each tpData.mdb here is an SQLite file with tpCentral's tables.
' Compiled into the program only when the build is not on Windows (see src/Paylocity.vbproj).
Imports System.Data.Common
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection

        Public Property ConnectionString As String

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        ' An SQLite connection to the Data Source file, with backslashes made slashes. Like Jet,
        ' it fails on a missing file instead of creating one.
        Friend Function ToSqlite() As SqliteConnection
            Dim Builder As New DbConnectionStringBuilder
            Builder.ConnectionString = ConnectionString
            Dim Sqlite As New DbConnectionStringBuilder
            Sqlite("Data Source") = CStr(Builder("Data Source")).Replace("\", "/")
            Sqlite("FailIfMissing") = "True"
            Return New SqliteConnection(Sqlite.ConnectionString)
        End Function
    End Class

    Public Class OleDbCommand

        Public Property CommandText As String
        Public Property Connection As OleDbConnection
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            CommandText = cmdText
            Me.Connection = connection
        End Sub
    End Class

    ' Jet binds parameters by position, as SQLite binds "?", so their names are not kept.
    Public Class OleDbParameterCollection
        Inherits Collections.Generic.List(Of Object)

        Public Sub AddWithValue(ByVal parameterName As String, ByVal value As Object)
            Add(value)
        End Sub
    End Class

    Public Class OleDbDataAdapter

        Public Property SelectCommand As OleDbCommand

        Public Sub New()
        End Sub

        Public Sub New(ByVal selectCommand As OleDbCommand)
            Me.SelectCommand = selectCommand
        End Sub

        Public Function Fill(ByVal dataTable As DataTable) As Integer
            Using Connection As SqliteConnection = SelectCommand.Connection.ToSqlite()
                Dim Command As New SqliteCommand(SelectCommand.CommandText, Connection)
                For Each Value As Object In SelectCommand.Parameters
                    Command.Parameters.Add(New SqliteParameter With {.Value = Value})
                Next
                Return New SqliteDataAdapter(Command).Fill(dataTable)
            End Using
        End Function
    End Class

End Namespace
