' Splits delimited strings and builds a database from a comma-separated command list. Exploid
' picks one field and Exploid_Put counts fields. Create_DB quotes each command into one line and
' writes it to a temporary text file in the target folder. It then passes that file to
' MiveLix_IV.Building_db and deletes it.
Imports System.IO
Module Tool_MiveLix
    ''' <summary>
    ''' Returns the Put_-th field, counted from 1: Exploid(",", "a,b,c", 2) skips once to "b,c",
    ''' then cuts at the next comma, giving "b".
    ''' </summary>
    Public Function Exploid(ByVal Simb_ As String, ByVal Text_ As String, ByVal Put_ As Integer) As String
        Dim H As Integer
        Put_ = Put_ - 1
        For H = 1 To Put_
            ' With too few separators the remaining tail is returned, so field 5 of "a,b" gives
            ' "b".
            If InStr(Text_, Simb_) = 0 Then GoTo Done
            Text_ = Mid$(Text_, InStr(Text_, Simb_))
            Text_ = Mid$(Text_, Len(Simb_) + 1)
        Next
        If InStr(Text_, Simb_) = 0 Then
        Else
            Text_ = Microsoft.VisualBasic.Left(Text_, InStr(Text_, Simb_) - 1)
        End If
Done:
        Exploid = Text_
    End Function
    ''' <summary>
    ''' Counts fields as separators plus one, so "a,b,c" gives 3 and text without the separator
    ''' gives 1.
    ''' </summary>
    Public Function Exploid_Put(ByVal Simb_ As String, ByVal Text_ As String) As Integer
        Dim H As Integer
        Exploid_Put = 0
        For H = 1 To 1000
            If InStr(Text_, Simb_) = 0 Then GoTo Done
            Text_ = Mid$(Text_, InStr(Text_, Simb_) + Len(Simb_))
            Exploid_Put = Exploid_Put + 1
        Next
Done:
        Exploid_Put = Exploid_Put + 1
    End Function
    ''' <summary>
    ''' Both ByRef arguments change: a non-empty Path gains a trailing backslash and
    ''' Commands is consumed.
    ''' </summary>
    Public Function Create_DB(ByRef Commands As String, ByRef Path As String, ByVal lo As String, ByVal pa As String) As String
        Dim Name_db, Tokens As String
        Dim Np As Integer
        If Commands = "" Then
            Create_DB = ""
        Else
            Path = Replace(Path, "/", "\")
            If Path <> "" AndAlso Not Mid(Path, Len(Path)) = "\" Then Path = Path & "\"
            If Not MiveLix_IV.DirectoryE(Path) Then
                MsgBox("Не верно указан путь, где должен быть создана база данных. Пример: C:\db\", MsgBoxStyle.Exclamation, "")
                Create_DB = ""
            Else
                Tokens = ""
                For Np = 1 To 1000
                    If InStr(Commands, ",") = 0 Then
                        ' The last command gets the endbilding marker, so "a, b" becomes "a","
                        ' b","endbilding" before every space is stripped below.
                        Tokens = Tokens & """" & Commands & """" + "," + """endbilding"""
                        GoTo Done
                    End If

                    Tokens = Tokens & """" & Mid(Commands, 1, InStr(Commands, ",") - 1) + ""","
                    Commands = Microsoft.VisualBasic.Right(Commands, Len(Commands) - InStr(Commands, ","))
                Next
Done:
                Name_db = Replace(Replace(Replace(Now, ".", ""), ":", ""), "/", "") + ".txt"
                FileOpen(13, Path + Name_db, OpenMode.Append)
                Tokens = Replace(Tokens, " ", "")
                PrintLine(13, Tokens)
                FileClose(13)
                Create_DB = MiveLix_IV.Building_db(Path, Name_db, lo, pa)
                ' The file is deleted only after Building_db returns, so that call must finish
                ' reading it first.
                Kill((Path + Name_db))
            End If
        End If
    End Function
End Module
