' Plain stand-in for tpCentral, the program that configures the time-and-attendance data path and
' extracts pay periods. It sets the data path in the registry where tpCentral keeps it, writes the
' main tpData.mdb and each extracted period's tpData.mdb as SQLite files from an SQL file.
' Usage: tpCentral <data folder> [SQL file, by default tpCentral.sql beside the program]
Imports System.IO
Imports System.Text.RegularExpressions
Imports Microsoft.Win32
Imports Mono.Data.Sqlite

Public Module tpCentral

    Sub Main(ByVal args() As String)
        Dim SqlFile As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "tpCentral.sql")
        If args.Length > 1 Then SqlFile = args(1)
        MakeData(Path.GetFullPath(args(0)), File.ReadAllText(SqlFile))
        Console.WriteLine("Data path " & Path.GetFullPath(args(0)) & " set and written.")
    End Sub

    ' Each line "-- database: <folder>" starts the statements of <Root>/<folder>/tpData.mdb; the
    ' folder "." is the main database, any other is "<company name>/<period>".
    Public Sub MakeData(ByVal Root As String, ByVal Sql As String)
        Registry.SetValue("HKEY_CURRENT_USER\Software\ZalvaRex\TA", "DataPath", Root)
        For Each Part As String In Regex.Split(Sql, "^-- database: ", RegexOptions.Multiline).Skip(1)
            Dim Folder As String = Part.Substring(0, Part.IndexOf(vbLf)).Trim
            Directory.CreateDirectory(Path.Combine(Root, Folder))
            Using Connection As New SqliteConnection("Data Source=" & Path.Combine(Root, Folder, "tpData.mdb"))
                Connection.Open()
                Call New SqliteCommand(Part.Substring(Part.IndexOf(vbLf)), Connection).ExecuteNonQuery()
            End Using
        Next
    End Sub

End Module
