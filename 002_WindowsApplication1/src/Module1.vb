''' <summary>
''' Holds shared helpers for a terminal application: a skill lookup in a text file, filling Form2
''' with one person's record, opening a database by type name, splitting strings into
''' separator-delimited fields, building a database from a comma list, and error logging. piopleSTAT
''' calls Activ to connect the person database, reads cells through MiveLix, splits the record with
''' Exploid, and always finishes with MiveLix.OffConnect. Activ and piopleSTAT report failures
''' through LogError, which appends HTML tables to logerror.txt and shows a message box.
''' Module-level fixError, Loger and logTxt keep state between calls.
''' </summary>
Module Module1
    '--------------------------------------------------------------------------------------------------------
    Public fixError As Integer
    ''' <summary>
    ''' This text is written into every logerror.txt entry after the timestamp.
    ''' </summary>
    Dim Ver As String = "v.1.3.8 Terminal"
    ''' <summary>
    ''' Counts how many times in a row LogError received the same message; at 4 LogError offers to
    ''' halt the program.
    ''' </summary>
    Dim Loger As Integer = 0
    ''' <summary>
    ''' Holds the last message passed to LogError, so the next call can tell whether it is a repeat.
    ''' </summary>
    Dim logTxt As String = ""
    Public Mag(3, 15)
    Public Tec As String = "0.0.0.0.0"
    Public Account As String = ""
    Public Grup(5) As String
    Public Soft_OK(5) As Boolean
    Public REgina As Integer = 0
    Public DiskError As Integer = 0
    '--------------------------------------------------------------------------------------------------------
    Function checkSkill(ByVal id As String) As Boolean
        ' проверка на наличие скилов
        Dim Way As String = CurDir() & "\gameplay\dimin\matrix.txt"
        Dim FileTxt As Integer = FreeFile()
        Dim readMatrix
        Dim aMatrix() As String
        ' With id "create" the call only tests whether matrix.txt exists: True if it does, False
        ' if not, and a missing file is not created in that case.
        If Dir(Way, vbNormal) <> "" Then
            If id = "create" Then checkSkill = True : Exit Function '--------true
            ' Line breaks are removed before splitting, so entries separated only by a newline run
            ' together; "a::b" gives the entries "a" and "b".
            readMatrix = Replace(System.IO.File.ReadAllText(Way), vbNewLine, "")
            aMatrix = Split(readMatrix, "::")
            For x = 0 To aMatrix.Length - 1
                ' An entry matches only the whole id, so "1" does not match "10".
                If aMatrix(x) = id Then checkSkill = True : Exit Function '--------true
            Next
        Else
            If id = "create" Then checkSkill = False : Exit Function '--------false
            '--------------создание
            Try
                ' For any other id, a missing matrix.txt is created with one empty line, any write
                ' error is swallowed, and the result is still False.
                FileOpen(FileTxt, Way, OpenMode.Append)
                PrintLine(FileTxt, "")
                FileClose(FileTxt)
            Catch
            End Try
        End If
        checkSkill = False : Exit Function '--------false
    End Function
    '-------------------------------------------------------------- ОПРЕДЕЛЕНИЕ СТАТУСА
    Sub piopleSTAT(ByVal a As String)
        ' Every path below reaches label 100, including the not-found and missing-image cases, so
        ' OffConnect runs after this connect.
        Activ("piople")
        Dim FINDER As Integer
        Dim LEVEL As String
        Dim xpRead As String
        Dim fotoSTAT As String
        FINDER = MiveLix.FindCell("", 1, a, 0)
        ' If FindCell returns 0 or -1, the record is treated as not found and the form is left
        ' untouched.
        If FINDER = 0 Or FINDER = -1 Then
            LogError("Нет такого выражения ошибка #565620")
        Else
            Form2.Label18.Text = a '---------- npc тибетикес
            Form2.Label19.Text = MiveLix.ReadCell("", 2, FINDER) '--------- номер агента
            Try
                Form2.PictureBox1.BackgroundImage = Image.FromFile(CurDir() & "/Add-On Terminal/img/face/" & MiveLix.ReadCell("foto", 2, FINDER))
            Catch
                LogError("Нет изображения #56" & CurDir() & "\Add-On Terminal\img\face\" & MiveLix.ReadCell("foto", 2, FINDER))
                ' A missing face image skips the rest of the fill, so the level and lab labels
                ' keep whatever an earlier call put there.
                GoTo 100
            End Try

            ''''''-------------------обработка статуса лаборатории
            xpRead = MiveLix.ReadCell("", 3, FINDER)
            ' The level is the eighth colon-separated field of the third cell. The comparisons
            ' below convert it from String to a number; for example, "25" gives "2s".
            LEVEL = Exploid(":", xpRead, 8)
            fotoSTAT = "0s"
            Form2.Label1.Text = "Уровень " & LEVEL
            ' A level of 60 or more matches no branch and keeps the default "0s".
            If LEVEL < 10 Then
                fotoSTAT = "0s" '<10
            ElseIf LEVEL < 20 Then
                fotoSTAT = "1s" '<20
            ElseIf LEVEL < 30 Then
                fotoSTAT = "2s" '<30
            ElseIf LEVEL < 40 Then
                fotoSTAT = "3s" '<40
            ElseIf LEVEL < 50 Then
                fotoSTAT = "4s" '<50
            ElseIf LEVEL < 60 Then
                fotoSTAT = "5s" '<60
            End If
            ''''''''------------------- изменение статуса лаборатории
            Try
                Form2.PictureBox2.BackgroundImage = Image.FromFile(CurDir() & "/Add-On Terminal/img/" & fotoSTAT & ".png")
            Catch
                LogError("Нет изображения #56001" & CurDir() & "\Add-On Terminal\img\" & fotoSTAT & ".png")
                GoTo 100
            End Try
            ''' distrebut lab
            Form2.Lab01.Text = Exploid(":", xpRead, 1) & "/" & Exploid(":", xpRead, 1)
            ' Fields 3 to 7 of the record fill Lab02 to Lab06 in order.
            Form2.Lab02.Text = Exploid(":", xpRead, 3)
            Form2.Lab03.Text = Exploid(":", xpRead, 4)
            Form2.Lab04.Text = Exploid(":", xpRead, 5)
            Form2.Lab05.Text = Exploid(":", xpRead, 6)
            Form2.Lab06.Text = Exploid(":", xpRead, 7)
            Form2.Lab07.Text = Exploid(":", xpRead, 2) & "/" & Exploid(":", xpRead, 2)
            Form2.TextBox1.Text = "0"
            Form2.Label2.Text = "--/--"
        End If
100:    MiveLix.OffConnect()
    End Sub
    '-------------------------------------------------------------------- NEW ACTIV DB BD20000+
    Sub Activ(ByVal t As String)
        Dim Path As String = ""
        Dim nDb As String = ""
        Dim nTb As String = ""
        ' These defaults stay in place for every type except piople, item, online and player.
        nDb = "888" : nTb = "888"
        If t = "piople" Then nDb = "01" : nTb = "01" : Path = CurDir() & "\Add-On Terminal\SysData\datapiople\"
        If t = "item" Then nDb = "www" : nTb = "www" : Path = CurDir() & "\Add-On Terminal\SysData\dataitem\"
        If t = "user" Then Path = CurDir() & "\gameplay\user"
        If t = "online" Then nDb = "null" : nTb = "null" : Path = CurDir() & "\lib\online"
        If t = "bank" Then Path = CurDir() & "\gameplay\bank"
        If t = "offline" Then Path = CurDir() & "\gameplay\offline"
        If t = "files" Then Path = CurDir() & "\gameplay\files"
        If t = "files_t" Then Path = CurDir() & "\gameplay\files_t"
        If t = "server" Then Path = CurDir() & "\gameplay\server"
        If t = "player" Then Path = CurDir() & "\gameplay\player\" : nDb = "0" : nTb = ""
        If t = "player_t" Then Path = CurDir() & "\gameplay\player_t"
        If t = "save" Then Path = CurDir() & "\gameplay\save"
        ' An unknown type is logged, but the connection is still attempted with an empty path.
        If Path = "" Then
            LogError("нет такого значения для activ=" & t)
        End If
        ' Triple backslashes are collapsed first. If the double replace ran first, "\\\" would
        ' become "\\" and a doubled separator would remain.
        Path = Replace(Path, "\\\", "\")
        Path = Replace(Path, "\\", "\")
        ' Connect_db runs twice per pass. If the second call returns anything but "ok", that reply
        ' is logged and the sub exits. If it returns "ok", fixError is counted and the database
        ' stays connected.
        Do While MiveLix.Connect_db(nDb, nTb, Path) <> "ok"
            Dim error_out As Object = MiveLix.Connect_db(nDb, nTb, Path)
            If error_out = "ok" Then
                fixError = fixError + 1
                Exit Do
            Else
                LogError("Log module 1 error for activ (load #" & t & ")" & error_out)
                fixError = fixError + 1
                Exit Sub
            End If
        Loop
    End Sub
    '------------------------------------------------------------------------------------------------ DB Tools
    Function Exploid(ByVal Simb_ As String, ByVal Text_ As String, ByVal Put_ As Integer) As String
        ' Fields are counted from 1, and Put_ minus one fields are skipped. For example,
        ' Exploid(":", "a:b:c", 2) drops "a:" and returns "b". Asking past the last field returns
        ' the last field, and a Put_ of 0 or 1 returns the first.
        Put_ = Put_ - 1
        For X = 1 To Put_
            If InStr(Text_, Simb_) = 0 Then Exploid = Text_ : Exit Function
            Text_ = Mid(Text_, InStr(Text_, Simb_))
            Text_ = Mid(Text_, Len(Simb_) + 1)
        Next
        If InStr(Text_, Simb_) = 0 Then Exploid = Text_ : Exit Function
        Text_ = Left(Text_, InStr(Text_, Simb_) - 1)
        Exploid = Text_
    End Function
    Function Exploid_Put(ByVal Simb_ As String, ByVal Text_ As String) As Integer
        ' Returns the number of separators plus one, which is the field count: "a:b:c" gives 3,
        ' and text with no separator, including empty text, gives 1. At most 1000 separators are
        ' counted.
        Dim Redy_ As Integer = 0
        For X = 1 To 1000
            If InStr(Text_, Simb_) = 0 Then Exit For
            Redy_ = Redy_ + 1
            Text_ = Mid(Text_, InStr(Text_, Simb_) + Len(Simb_))
        Next
        Exploid_Put = Redy_ + 1
    End Function
    ''' <summary>
    ''' Path is ByRef, so the caller's variable ends up with forward slashes changed to backslashes
    ''' and a trailing backslash added. Empty Commands or a directory that DirectoryE rejects
    ''' returns an empty string.
    ''' </summary>
    Function Create_DB(ByRef Commands As String, ByRef Path As String, ByVal lo As String, ByVal pa As String) As String

        Dim NoteBd As String
        Dim NotePut As String
        If Commands = "" Then Create_DB = "" : Exit Function
        Path = Replace(Path, "/", "\")
        If Mid(Path, Len(Path)) <> "\" Then Path = Path & "\"

        If MiveLix.DirectoryE(Path) = False Then MsgBox("Не верно указан путь, где должен быть создана база данных. Пример: C:\db\", MsgBoxStyle.Exclamation, ("")) : Create_DB = "" : Exit Function
        NoteBd = ""
        For X = 1 To 1000
            ' Commands is ByRef and gets consumed here. Example: "a, b" becomes
            ' "a","b","endbilding" after spaces are removed, and the caller's variable is left
            ' holding "b".
            If InStr(Commands, ",") = 0 Then NoteBd = NoteBd & """" & Commands & """,""endbilding""" : Exit For
            NoteBd = NoteBd & """" & Mid(Commands, 1, InStr(Commands, ",") - 1) & ""","
            Commands = Right(Commands, Len(Commands) - InStr(Commands, ","))
        Next
        ' The file name is built from Now() with dots, colons and slashes removed.
        NotePut = Replace(Replace(Replace(Now(), ".", ""), ":", ""), "/", "") & ".txt"
        FileOpen(13, Path & NotePut, OpenMode.Append)
        ' Spaces are removed from the whole line, including any inside a column name.
        NoteBd = Replace(NoteBd, " ", "")
        PrintLine(13, NoteBd)
        FileClose(13)
        ' Building_db receives the directory and the temporary list file name separately. The file
        ' is deleted once it returns, and its reply becomes the result.
        Create_DB = MiveLix.Building_db(Path, NotePut, lo, pa)
        Kill(Path & NotePut)
    End Function
    Sub LogError(ByVal a As String)
        ' Loger only grows on a repeat of the previous message. A different message or Cancel resets
        ' it.
        If logTxt = a Then Loger = Loger + 1 Else Loger = 0
        Dim Note As String = ""
        Dim FileTxt As Object = FreeFile()
        logTxt = a
        ' Loger reaches 4 on the fifth identical message in a row. Choosing OK writes a halt entry
        ' with a green header, closes Form1 to Form7 and returns without beeping or showing the
        ' message.
        If Loger = 4 Then
            If MsgBox("одна и таже ошибка повторяется более 4 раз остановить работу программы ?", MsgBoxStyle.OkCancel, "halt") = MsgBoxResult.Ok Then
                FileOpen(FileTxt, CurDir() & "/logerror.txt", OpenMode.Append)
                Note = "<table border='1' style='border-collapse: collapse' width='669' height='48'><tr><td height='12' width='669' bgcolor='#00FF00'>" & Now & " version " & Ver & "</td></tr><tr><td height='28' width='669' bgcolor='#FFFF99'>Экстренное завершение программы из-за ошибки ----> " & a & "</td></tr></table>"
                Print(FileTxt, Note)
                FileClose(FileTxt)
                Form1.Close() : Form2.Close() : Form3.Close() : Form4.Close() : Form5.Close() : Form6.Close() : Form7.Close()
                Exit Sub
            Else : Loger = 0
            End If
        End If

        FileOpen(FileTxt, CurDir() & "/logerror.txt", OpenMode.Append)
        ' Each entry appended to logerror.txt is an HTML table: a grey header row with the time
        ' and Ver, then a yellow row with the message.
        Note = "<table border='1' style='border-collapse: collapse' width='669' height='48'><tr><td height='12' width='669' bgcolor='#C0C0C0'>" & Now & " version " & Ver & "</td></tr><tr><td height='28' width='669' bgcolor='#FFFF99'>" & a & "</td></tr></table>"
        Print(FileTxt, Note)
        FileClose(FileTxt)

        ' After logging, the machine beeps 100 times and then waits on a message box that shows
        ' the same text.
        For IR = 1 To 100
            Beep()
        Next
        MsgBox(a, MsgBoxStyle.OkOnly, "error")
    End Sub
End Module
