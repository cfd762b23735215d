Imports System.IO

' Runs a test as the README's start command runs a program: on a fresh copy of the shipped
' data folder game/, which becomes the working directory (CurDir()).
Public Module GameFolder
    Public Function Fresh() As String
        Dim src As String = Path.GetFullPath(Path.Combine(Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly().Location), "../../../../../game"))
        Dim dst As String = Path.Combine(Path.GetTempPath(), "game_" & Guid.NewGuid().ToString("N"))
        My.Computer.FileSystem.CopyDirectory(src, dst)
        Directory.SetCurrentDirectory(dst)
        Return dst
    End Function
End Module
