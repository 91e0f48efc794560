Imports System.ComponentModel
Imports System.Data.OleDb

' What the table adapters of dsTPData and dsExtractData share: the connection to a tpCentral
' database, and a fill through an OleDb query whose values go in as parameters.
Public MustInherit Class tpTableAdapter
    Inherits Component

    Public Property Connection As OleDbConnection = New OleDbConnection(My.Settings.TPDataConnectionString)

    Public Property ClearBeforeFill As Boolean = True

    Protected Function FillBy(ByVal dataTable As DataTable, ByVal Sql As String, ByVal ParamArray Values() As Object) As Integer
        Dim Command As New OleDbCommand(Sql, Connection)
        For Each Value As Object In Values
            Command.Parameters.AddWithValue("?", Value)
        Next
        If ClearBeforeFill Then
            dataTable.Clear()
        End If
        Return New OleDbDataAdapter(Command).Fill(dataTable)
    End Function

End Class
