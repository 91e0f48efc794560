Imports System.IO

Module tpASCIIFileMod

    ' Returns the whole content of a text file.
    Public Function tpReadFile(ByVal FileName As String) As String
        tpReadFile = File.ReadAllText(FileName)
    End Function

End Module
