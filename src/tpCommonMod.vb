Imports Microsoft.Win32
Imports System.Data.Common
Imports System.IO

Module tpCommonMod

    ' One line of the export: the employee's ID, the detail type, the hours as text and the
    ' earning code.
    Public Structure tpTransRec
        Public Id As String
        Public Det As String
        Public hours As String
        Public detCode As String
    End Structure

    ' Where tpCentral keeps its data: the data folder and its main database.
    Public Structure tpPaths
        Public Root As String
        Public Database As String
    End Structure

    Public tpDataPath As tpPaths

    ' Reads the data path that tpCentral keeps in the registry. False when it is not set or the
    ' folder does not exist.
    Public Function TPGetDataPath() As Boolean
        Dim S As String = Registry.GetValue("HKEY_CURRENT_USER\Software\ZalvaRex\TA", "DataPath", "")
        TPGetDataPath = False
        If S <> "" AndAlso Directory.Exists(S) Then
            tpDataPath.Root = S
            tpDataPath.Database = Path.Combine(S, "tpData.mdb")
            TPGetDataPath = True
        End If
    End Function

    ' Returns the connection string with its Data Source replaced by DataSource.
    Public Function TPChangeDatabaseDataSource(ByVal ConnectionString As String, ByVal DataSource As String) As String
        Dim Builder As New DbConnectionStringBuilder
        Builder.ConnectionString = ConnectionString
        Builder("Data Source") = DataSource
        TPChangeDatabaseDataSource = Builder.ConnectionString
    End Function

    ' Sets FN to the pay period that tpCentral extracted last ("...\Company\Period"), which it
    ' leaves in ExportFile.tmp in the data path. FN is unchanged when there is no such file.
    Public Sub tpGetExportFileTmp(ByRef FN As String)
        Dim TmpFile As String = Path.Combine(tpDataPath.Root, "ExportFile.tmp")
        If File.Exists(TmpFile) Then
            FN = tpASCIIFileMod.tpReadFile(TmpFile).Trim
        End If
    End Sub

End Module
