' Runs random incidents that report losses by mail. On each Fortuna tick, while the seconds-of-day
' counter is within 1000 of OpenTime, a roll picks one of nine incident routines, and each is
' followed by Activa_OFF. The routines check either MiveLix_IV tables or lines of
' gameplay\ad\srv.ini. In table 2 there is one row per entry up to MiveLix_IV.Status(7), and most
' checks skip rows whose column 3 reads True. A detected problem usually becomes a dollar figure
' that is passed to _money and reported through Form1.AddMail from admin@ plus Server.
Partial Public Class Form9
    Inherits System.Windows.Forms.Form

    Private Sub Fortuna_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fortuna.Tick

        Dim incident As Integer
        Dim Wtime As Integer = DateAndTime.Timer
        ' DateAndTime.Timer counts seconds since midnight. The tick does nothing once it is more
        ' than 1000 above OpenTime.
        If (Wtime - OpenTime > 1000) Then Exit Sub
        ' Int(11 * Rnd() + 1) gives 1 to 11, but only 1 to 9 are matched, so about two rolls in
        ' eleven pass with no incident.
        incident = Int((11 * Rnd()) + 1)
        Select Case incident
            Case 1
                Test_Patch()
                Activa_OFF()
            Case 2
                Brute_Pass()
                Activa_OFF()
            Case 3
                Dolbu_Pass()
                Activa_OFF()
            Case 4
                Alize()
                Activa_OFF()
            Case 5
                PrinterBruken()
                Activa_OFF()
            Case 6
                Police()
                Activa_OFF()
            Case 7
                Test_OS()
                Activa_OFF()
            Case 8
                dir_TEST()
                Activa_OFF()
            Case 9
                ' lost_pass has an empty body, so this case only runs Activa_OFF.
                lost_pass()
                Activa_OFF()
            Case Else
        End Select
    End Sub
    ''' <summary>
    ''' Counts every table 2 row whose login and password are both 4 characters or shorter. Unlike
    ''' the other table checks it does not skip rows marked True in column 3. The loss is 55 per
    ''' row, so 3 weak rows give 165.
    ''' </summary>
    Sub dir_TEST()
        activ(18)
        Dim hakerx As Integer
        Dim loginLen As String
        Dim passLen As String
        Dim total As Integer
        total = MiveLix_IV.Status(7)
        hakerx = 0
        For x = 1 To total

            ' Len returns an Integer that is stored in a String here; the <= 4 comparison below
            ' converts it back to a number.
            loginLen = Len(MiveLix_IV.ReadTab("", 2, x, 1))
            passLen = Len(MiveLix_IV.ReadTab("", 2, x, 2))

            If loginLen <= 4 And passLen <= 4 Then
                hakerx = hakerx + 1
            End If

        Next
        If hakerx <> 0 Then
            hakerx = hakerx * 55
            _money(hakerx)
            Form1.AddMail("Вашы ресурсы были атакованы", "Методом перебора паролей хакер нашёл простые пароли и смог взломать эти ресурсы. Убытки составили:" & hakerx & "$", "admin@" & Server, "")


        End If

    End Sub

    ''' <summary>
    ''' Counts pairs of unmarked rows that share a login or a password, so n rows with one common
    ''' password give n(n-1)/2 pairs. For example, three such rows give 3 pairs and a loss of 300.
    ''' </summary>
    Sub Dolbu_Pass()
        activ(17)
        Dim hakerx As Integer
        Dim total As Integer
        total = MiveLix_IV.Status(7)
        hakerx = 0
        ' These arrays hold indices 0–15, and rows are filled from 1, so total must not exceed
        ' 15.
        Dim logins(15) As String
        Dim passwords(15) As String
        For z = 1 To total
            ' Rows marked True stay Nothing in both arrays. Nothing compares equal to "", so the
            ' logins(x) <> "" test never uses such a row as the first member of a pair.
            If MiveLix_IV.ReadTab("", 2, z, 3) = "True" Then

            Else
                logins(z) = MiveLix_IV.ReadTab("", 2, z, 1)
                passwords(z) = MiveLix_IV.ReadTab("", 2, z, 2)
            End If
        Next

        For x = 1 To total

            ' Starting y at x + 1 compares each pair once and never compares a row with itself.
            For y = x + 1 To total

                If logins(x) <> "" And (logins(x) = logins(y) Or passwords(x) = passwords(y)) Then
                    hakerx = hakerx + 1
                End If

            Next

        Next
        If hakerx <> 0 Then
            hakerx = hakerx * 100
            _money(hakerx)
            Form1.AddMail("Ваш сервер 1С был атакован", "Неизвестный хакер получил доступ к одному из ваших ресурсу, простым подбором паролей он нашел одинаковые и взломал другие директории. Сумма убытков составила: " & hakerx & "$", "admin@" & Server, "")


        End If
    End Sub

    Sub lost_pass()


    End Sub

    ''' <summary>
    ''' For each unmarked row, reads FiXTab("", 3, x) entries from table 3 and counts those whose
    ''' text starts with (@). The loss is 50 per such entry plus a fixed 100, so 2 entries give 200.
    ''' With no such entries nothing is charged.
    ''' </summary>
    Sub Alize()
        activ(17)
        Dim total As Integer
        total = MiveLix_IV.Status(7)

        Dim MujDir As Integer
        Dim HakDir As Integer
        MujDir = 0
        HakDir = 0
        For x = 1 To total
            If MiveLix_IV.ReadTab("", 2, x, 3) = "True" Then
            Else
                MujDir = MiveLix_IV.FiXTab("", 3, x)

                For y As Integer = 1 To MujDir
                    If Mid(MiveLix_IV.ReadTab("", 3, x, y), 1, 3) = "(@)" Then
                        HakDir = HakDir + 1
                    End If

                Next y
            End If
        Next x

        If HakDir <> 0 Then
            HakDir = HakDir * 50 + 100
            _money(HakDir)
            Form1.AddMail("Ваши директории были атакованы", "Из–за  недостаточного внимания в настройках директории были допущены грубые ошибки, в безопасности сайта. Хакер получил доступ к директориям и смог украсть: " & HakDir & "$", "admin@" & Server, "")


        End If
    End Sub
    ''' <summary>
    ''' The server's own credentials from srv.ini count as one weak entry when either the login or
    ''' the password is 5 characters or shorter, and each unmarked table 2 row is judged the same
    ''' way. The loss is 100 per weak entry: server credentials of 6 and 8 characters plus two rows
    ''' with 4-character passwords give 200. Without srv.ini the routine exits before activ(17) and
    ''' checks no rows.
    ''' </summary>
    Sub Brute_Pass()
        Dim total As Integer
        Dim FileNames As String = CurDir() & "\gameplay\ad\srv.ini"
        Dim FileNr = FreeFile()
        Dim Len1 As String
        Dim Len2 As String
        If Dir(FileNames, vbNormal) <> "" Then
            FileOpen(FileNr, FileNames, OpenMode.Input)
            Dim Record() As String = Split(InputString(FileNr, LOF(FileNr)), vbCrLf)
            FileClose(FileNr)
            ' Record(1) and Record(2) are the file's second and third lines. A file with fewer
            ' lines throws here. StrConv lower-cases the text.
            Len1 = Len(StrConv(Replace(Trim(Record(1)), "[login]-", ""), VbStrConv.Lowercase))
            Len2 = Len(StrConv(Replace(Trim(Record(2)), "[passwd]-", ""), VbStrConv.Lowercase))
        Else
            Exit Sub
        End If
        Dim HakDir As Integer
        HakDir = 0
        ' The empty Then branch means only the Else counts, so an entry escapes counting only when
        ' both lengths exceed 5.
        If Len2 > 5 And Len1 > 5 Then

        Else
            HakDir = HakDir + 1
        End If
        activ(17)
        total = MiveLix_IV.Status(7)
       
     
        For x = 1 To total
            If MiveLix_IV.ReadTab("", 2, x, 3) = "True" Then
            Else
                Len1 = Len(MiveLix_IV.ReadTab("", 2, x, 1))
                Len2 = Len(MiveLix_IV.ReadTab("", 2, x, 2))
                If Len2 > 5 And Len1 > 5 Then
                Else
                    HakDir = HakDir + 1
                End If
            End If
        Next x

        If HakDir <> 0 Then
            HakDir = HakDir * 100

            _money(HakDir)
            Form1.AddMail("Украдены пароли директорий", "Пароли было просто подобрать, используя пароли меньше 5-ти символов и использование простых паролей.  Дало хакеру подобрать пароли к директориям. Убытки составили: " & HakDir & "$", "admin@" & Server, "")

        End If
    End Sub
    ''' <summary>
    ''' The first row that passes both filters sets the reference values from columns 11, 12 and 13.
    ''' Every later qualifying row is compared with those first values, not with each other, and a
    ''' match in any column marks that row. A reference that is still empty takes the next row's
    ''' value instead. Each marked row sends its own mail and adds 500 to Adir(x), which is written
    ''' back to table 4. Nothing is passed to _money here.
    ''' </summary>
    Sub Test_Patch()
        activ(17)
        Dim uname As String = ""
        Dim u3name As String = ""
        Dim u4name As String = ""
        Dim total As Integer
        total = MiveLix_IV.Status(7)
        Dim HakDir As Integer = 0
        For x = 1 To total
            ' HakDir is reset for each row so that one row's match does not carry over to the
            ' next.
            HakDir = 0

            ' Rows whose table 4 cell is -1 or empty are skipped and never set the reference
            ' values.
            If MiveLix_IV.ReadCell("", 4, x) = "-1" Or MiveLix_IV.ReadCell("", 4, x) = "" Then

            Else
                If MiveLix_IV.ReadTab("", 2, x, 3) = "True" Then
                Else
                    If uname = "" Then

                        uname = MiveLix_IV.ReadTab("", 2, x, 11)
                    Else
                        If MiveLix_IV.ReadTab("", 2, x, 11) = uname Then
                            HakDir = 500
                        End If
                    End If


                    If u3name = "" Then

                        u3name = MiveLix_IV.ReadTab("", 2, x, 12)
                    Else
                        If u3name = MiveLix_IV.ReadTab("", 2, x, 12) Then
                            HakDir = 500
                        End If
                    End If


                    If u4name = "" Then

                        u4name = MiveLix_IV.ReadTab("", 2, x, 13)
                    Else
                        If u4name = MiveLix_IV.ReadTab("", 2, x, 13) Then
                            HakDir = 500
                        End If
                    End If
                End If
                

            End If
            If HakDir <> 0 Then
                Form1.AddMail("Проблемы в работе директорий", "При установки ресурсов: ftp, mail, sql, директориям. Были добавлены ресурсы, ранее подключенные к другим директориям. Совместное использование директорий одинакового ресурса привело к путанице данных и падению производительности в увеличение времени. ", "admin@" & Server, "")
                Adir(x) += HakDir
                MiveLix_IV.EditCell("", 4, x, Adir(x))
            End If

        Next


    End Sub
    ''' <summary>
    ''' The eighth line of srv.ini, with its [4]- tag removed and then trimmed and lower-cased, is
    ''' compared with one fixed printer name; only that match costs 200. A file with fewer than
    ''' eight lines throws at Record(7).
    ''' </summary>
    Sub PrinterBruken()
        Dim FileNames As String = CurDir() & "\gameplay\ad\srv.ini"
        Dim FileNr = FreeFile()
        Dim res As String = ""
        If Dir(FileNames, vbNormal) <> "" Then
            FileOpen(FileNr, FileNames, OpenMode.Input)
            Dim Record() As String = Split(InputString(FileNr, LOF(FileNr)), vbCrLf)
            FileClose(FileNr)
            res = StrConv(Trim(Replace(Record(7), "[4]-", "")), VbStrConv.Lowercase)
        Else
            Exit Sub
        End If
        If res = "принтер canon" Then
            _money(200)
            Form1.AddMail("Сломался принтер", "Принтер сломался ремонт будет стоить в 200$", "admin@" & Server, "")
        End If
    End Sub
    Sub Police()
        ' ChanceForPolice is 1 to 3, and the license on the seventh line lowers it by 0 to 4
        ' levels; the difference times 1000 is the bribe. For example, roll 3 with the standard
        ' license (1) gives 200, then 2000. The unlimited license (4) always goes negative and
        ' costs nothing.
        Dim ChanceForPolice As Integer = Int((3 * Rnd()) + 1)
        Dim FileNames As String = CurDir() & "\gameplay\ad\srv.ini"
        Dim FileNr = FreeFile()
        Dim res As String = ""
        Dim res1 As Integer
        If Dir(FileNames, vbNormal) <> "" Then
            FileOpen(FileNr, FileNames, OpenMode.Input)
            Dim Record() As String = Split(InputString(FileNr, LOF(FileNr)), vbCrLf)
            FileClose(FileNr)
            res = StrConv(Trim(Replace(Record(6), "[3]-", "")), VbStrConv.Lowercase)
        Else
            Exit Sub
        End If
        ' An unrecognised license leaves res1 at 0, so every roll costs 1000 to 3000.
        res1 = 0
        If res = "стандартная лицензия" Then
            res1 = 1
        ElseIf res = "лицензия на создание вредных программ" Then
            res1 = 2
        ElseIf res = "лицензия на создание и продажу вредных программ" Then
            res1 = 3

        ElseIf res = "неограниченная лицензия" Then
            res1 = 4
        End If
        Dim Result As Integer
        Result = ChanceForPolice * 100 - res1 * 100
        ' A Result of exactly 0, as with level 3 and roll 3, falls into the Else branch and
        ' charges 0 with a 0$ mail.
        If Result < 0 Then
            Form1.AddMail("Нет проблем с властями", "Поганый мент хотел нас повязать но у нас всё схвачено", "admin@" & Server, "")


        Else
            Result = Result * 10
            _money(Result)
            Form1.AddMail("Проблемы с властями", "Нехороший дядька мент заинтересовался вашей деятельностью. Громко ругался и хотел прикрыть вашу лавку. Пришлось дать взятку " & Result & "$", "admin@" & Server, "")

        End If
    End Sub

    ''' <summary>
    ''' Rates the OS named on the fourth line of srv.ini from 1 to 7 and attacks when a 1 to 6 roll
    ''' exceeds that rating. The chance of an attack is therefore (6 - rating)/6, and ratings 6 and
    ''' 7 are never attacked.
    ''' </summary>
    Sub Test_OS()
        Dim VirRas As Integer = Int((6 * Rnd()) + 1)
        Dim FileNames As String = CurDir() & "\gameplay\ad\srv.ini"
        Dim FileNr = FreeFile()
        Dim res As String = ""
        Dim res1 As Integer
        If Dir(FileNames, vbNormal) <> "" Then
            FileOpen(FileNr, FileNames, OpenMode.Input)
            Dim Record() As String = Split(InputString(FileNr, LOF(FileNr)), vbCrLf)
            FileClose(FileNr)
            res = StrConv(Replace(Trim(Record(3)), "[os]-", ""), VbStrConv.Lowercase)
        Else
            Exit Sub
        End If
        res1 = 0
        ' Spaces are removed so that a name written with spaces matches its joined spelling in the
        ' lists below.
        res = Replace(res, " ", "")
        If res = "freebsd5.4" Or res = "openbsd3.8" Or res = "windowsxpsp2corp." Or res = "bigserver" Or res = "windowsntsp7" Or res = "windows2003" Or res = "solarisnew" Then
            res1 = 7

        ElseIf res = "windowsxpsp2" Or res = "windowsntsp6" Or res = "windowsvista" Or res = "windows2000" Then
            res1 = 6
        ElseIf res = "linux" Or res = "inferno" Or res = "irix" Or res = "solaris" Or res = "openbsd3.5" Or res = "windowsxp64-edition" Then
            res1 = 5

        ElseIf res = "freebsd5.3" Or res = "windowsxphomeedition" Or res = "windowsxpsp1corp." Or res = "freebsd5.2" Or res = "openbsd3.4" Or res = "windowsntsp5" Or res = "openbsd3.3" Then
            res1 = 4

        ElseIf res = "freebsd5.1" Or res = "freebsd5.0" Or res = "openbsd3.2" Or res = "openbsd3.0" Or res = "macos" Or res = "windowscorp." Then
            res1 = 3
        ElseIf res = "freebsd" Or res = "openbsd" Or res = "windowsme" Or res = "windowsxp" Then
            res1 = 2
        ElseIf res = "windows98" Or res = "windowsnt" Or res = "windows95" Then
            res1 = 1
        Else
            ' Names that appear in no list get the top rating 7, so they are never attacked.
            res1 = 7
        End If

        If VirRas > res1 Then
            ' Example: rating 3 and roll 5 give a loss of 5 * 100 + 400 = 900.
            VirRas = VirRas * 100 + 400
            _money(VirRas)
            Form1.AddMail("Вас атаковал хакер", "Ядро операционной среды уязвимо. Хакер атаковал ваш сервер, и вы понесли убытки: " & VirRas, "admin@" & Server, "")
        Else

        End If

    End Sub

End Class
