''' <summary>
''' Builds the HTML pages shown in the game's browser control and runs the game rules behind them:
''' recruiting, garrison morale, attacks between hack groups, and marking map servers as rival or
''' neutral. Nearly every routine first calls Form1.activ with a number and then reads or writes
''' cells through ReadCell, ReadTab, EditCell and EditTab, so the reads depend on which activ call
''' came before them. Row counts come from Status(7), and links built into the pages carry a row
''' index back to whatever handles the click. Shared files live under CurDir(): index.dat is read as
''' a page by HTTPtxt and has its markup rewritten by isEnemen and IsNetral, the files in
''' gameplay\dimin hold flags and lists, and LogError appends to logerror.txt. Module fields keep
''' the error-repeat counter, the scenario's target group and the IT table that GuardGamer sums.
''' </summary>
Module Module1
    Public debugMode As Boolean = False
    ''' <summary>
    ''' Counts how many times LogError got the same message as the call before it. It is never reset
    ''' when a different message arrives, only when the user cancels the halt prompt.
    ''' </summary>
    Dim Loger As Integer = 0
    ''' <summary>
    ''' The last message passed to LogError, compared with the next one to decide whether Loger is
    ''' incremented.
    ''' </summary>
    Dim logTxt As String = ""
    ''' <summary>
    ''' Written into every logerror.txt entry next to the timestamp.
    ''' </summary>
    Dim Ver As String = "1.3.8"
    '------------------------------------------------------------------------------------------
    Public sever_control As Integer = 0
    ''' <summary>
    ''' Name of a hack group that Gamer_Kij compares with the group it has just beaten; a match ends
    ''' the scenario through Form1.scen_over(True) instead of awarding EXP.
    ''' </summary>
    Public scen_crew As String = ""
    ''' <summary>
    ''' GuardGamer adds column 2 of rows 1 to 10 to the defence strength, skipping empty cells, so
    ''' every non-empty value there must convert with CInt.
    ''' </summary>
    Public IT(10, 6) As String   'обновление и изменение '  11 и 7 - максимальное значение универсальное.
    Public OFF As Boolean = False
    Public STbank As Integer = 4
    Public OpenTime As Integer = 0
    Public Ddos_Sev As Integer = 0
    Public RatUser As Integer = 0
    '------------------------------------------------------------------------------------------
    Function HTTPtxt(ByVal a As Long) As String
        Dim ret As String
        Dim i As Integer
        ' Stays as the result when a matches no case, for example 0 or 16.
        ret = "Error^ not suport text HTTPtxt"
        '-----------------------------------------------------------------
        Select Case a
            ' The mail page has two passes over different data. The first pass, after activ(1),
            ' lists ordinary letters. The second, after activ(19), appends mission letters.
            ' Status(7) is read again for each pass.
            Case 1
                'почта
                Form1.activ(1)
                Dim txt As String = "<html><body bgcolor='#EAEAEA' lang=RU> <p class=MsoNormal align=center style='text-align:center'><span lang=EN-US style='font-size:72.0pt;color:#FF8040'>= M a i l =</span></p> <table width=100%> " & _
                    " <tr align=center bgcolor=#FF8040><td><big>=</big></td><td><big>От кого</big></td><td><big>Тема сообщения</big></td><td><big>Действие</big></td></tr>"
                Dim part As String = ""
                Dim buts As String = ""
                Dim ispr As String
                ' Column 5 holds the attachment, column 4 the read flag, column 3 the sender and
                ' column 1 the subject, judging by the header columns they fill.
                For i = 1 To Status(7)
                    ' part is assigned on both branches, so an attachment icon from one row never
                    ' carries over to the next.
                    If ReadCell("", 5, i) <> "" Then
                        part = "</a><a href='#openexe(" & i & ")'><img src='" & CurDir() & "\img\attach.png'></a>"
                    ElseIf ReadCell("", 5, i) = "" Then
                        part = ""
                    End If
                    buts = "<a href='#delmail(" & i & ")'><img src='" & CurDir() & "\img\trashcan_full.png'></a>"
                    ' A value of exactly "1" shows the mail_get icon; any other value, including
                    ' empty, shows mail_generic.
                    If ReadCell("", 4, i) = "1" Then
                        ispr = "mail_get"
                    Else
                        ispr = "mail_generic"
                    End If
                    txt = txt & "<tr align=center bgcolor=#FFE2C6><td><img src='" & CurDir() & "\img\" & ispr & ".png'></td><td>" & ReadCell("", 3, i) & "</td><td>" & ReadCell("", 1, i) & "</td><td>" & buts & "<a href='#openmail(" & i & ")'><img src='" & CurDir() & "\img\filefind.png'></a>" & part & "</td></tr>"
                Next
                '------------------------------------------------------------------------------------------------------------
                Form1.activ(19)
                ' Only rows whose type is "active" or "activelook" become mission rows; both link
                ' to '#openmission(i)' and differ only in icon, and other types are skipped.
                For i = 1 To Status(7)
                    If ReadCell("type", 0, i) = "active" Then
                        txt = txt & "<tr align=center bgcolor=#FFE2C6><td><img src='" & CurDir() & "\img\mail_get.png'></td><td>" & ReadCell("", 2, i) & "</td><td>" & ReadCell("", 1, i) & "</td><td><a href='#openmission(" & i & ")'><img src='" & CurDir() & "\img\filefind.png'></a></td></tr>"
                    ElseIf ReadCell("type", 0, i) = "activelook" Then
                        txt = txt & "<tr align=center bgcolor=#FFE2C6><td><img src='" & CurDir() & "\img\mail_generic.png'></td><td>" & ReadCell("", 2, i) & "</td><td>" & ReadCell("", 1, i) & "</td><td><a href='#openmission(" & i & ")'><img src='" & CurDir() & "\img\filefind.png'></a></td></tr>"
                    End If
                Next
                ret = txt
            ' File archive listing. Each row links to '#openfiles(i)' and '#delfiles(i)' and shows
            ' the name from column 1 and the "size" column.
            Case 2
                Form1.activ(2)
                Dim txt As String = "<h1><big>Архив файлов</big></h1><pre>    Имя файла                     Размер  Действие<hr><table>"
                Dim act As String = ""
                For i = 1 To Status(7)
                    act = ReadCell("act", 0, i)
                    ' Only these six extensions have their own icon file. Any other value becomes
                    ' "generic", so an "act" of "zip" shows img\generic.gif.
                    If act = "tar" Or act = "rar" Or act = "pl" Or act = "php" Or act = "exe" Or act = "doc" Then
                    Else
                        act = "generic"
                    End If
                    txt = txt & "<tr><td><img src='" & CurDir() & "\img\" & act & ".gif'> <a href='#openfiles(" & i & ")'>" & ReadCell("", 1, i) & "</a> </td><td>" & ReadCell("size", 0, i) & "<td><a href='#delfiles(" & i & ")'>Удалить файл</a></td></tr>"
                Next
                ' The footer stamps the time the page was built using Now.
                ret = txt & "</table><hr><i> File system. " & Now & "</i></pre>"
            ' Player profile page. Row 1 of the activ(3) data supplies the avatar, name, levels,
            ' class, operating system, relations and rating. Rows 2 and up are listed as rival
            ' groups. Any exception inside the Try is logged and turns the whole page into a short
            ' error text.
            Case 3
                Dim chatting As String = ""
                ' EXP notice placed after the current level; replaced at the check on column 20
                ' below.
                Dim uu As String = "<b><font color='#008000'><font face='Times New Roman'>&#9650; </font>Повышены EXP</font></b></p>"
                Form1.activ(21)
                Try
                    ' Status(7) is read here while the activ(21) data is active, so the link to
                    ' the list of downed servers appears only when that data has rows.
                    If Status(7) <> "0" Then
                        chatting = "<a href='#srv'><big> Список повешеных или задосеных серверов</big></a>"
                    End If
                    Form1.activ(3)
                    ' Element 0 is not used. Elements 1 to 4 colour the relation cells for columns
                    ' 13 to 16 in that order.
                    Dim collor(4) As String 'цвет
                    ' Column 18 of row 1 is the rating; case 12 uses the same cell as its loop
                    ' count.
                    Dim rating As String = ReadTab("", 2, 1, 18)
                    'given_scen
                    If Mid(ReadTab("", 2, 1, 13), 1, 1) = "-" Then
                        ' The first character of the value picks the colour: "-" gives red
                        ' #FF7C80, "+" gives green #CCFF33, and anything else, including empty,
                        ' gives #CCFFFF. For example "-2" is red and "0" is pale blue.
                        collor(1) = "#FF7C80"
                    ElseIf Mid(ReadTab("", 2, 1, 13), 1, 1) = "+" Then
                        collor(1) = "#CCFF33"
                    Else : collor(1) = "#CCFFFF"
                    End If
                    'grough_scen
                    If Mid(ReadTab("", 2, 1, 14), 1, 1) = "-" Then
                        collor(2) = "#FF7C80"
                    ElseIf Mid(ReadTab("", 2, 1, 14), 1, 1) = "+" Then
                        collor(2) = "#CCFF33"
                    Else : collor(2) = "#CCFFFF"
                    End If
                    'boiz_scen
                    If Mid(ReadTab("", 2, 1, 15), 1, 1) = "-" Then
                        collor(3) = "#FF7C80"
                    ElseIf Mid(ReadTab("", 2, 1, 15), 1, 1) = "+" Then
                        collor(3) = "#CCFF33"
                    Else : collor(3) = "#CCFFFF"
                    End If
                    'meliza_scen
                    If Mid(ReadTab("", 2, 1, 16), 1, 1) = "-" Then
                        collor(4) = "#FF7C80"
                    ElseIf Mid(ReadTab("", 2, 1, 16), 1, 1) = "+" Then
                        collor(4) = "#CCFF33"
                    Else : collor(4) = "#CCFFFF"
                    End If
                    ' The result names img\os\<name>.jpg. It stays "Irix" when no prefix below
                    ' matches. Each test lowercases a prefix of column 17 whose length equals the
                    ' keyword's, so "win nt" gives "win".
                    Dim operationSys As String = "Irix"
                    If StrConv(Mid(ReadTab("", 2, 1, 17), 1, 3), VbStrConv.Lowercase) = "win" Then
                        operationSys = "win"
                    ElseIf StrConv(Mid(ReadTab("", 2, 1, 17), 1, 7), VbStrConv.Lowercase) = "freebsd" Then
                        operationSys = "freebsd"
                    ElseIf StrConv(Mid(ReadTab("", 2, 1, 17), 1, 7), VbStrConv.Lowercase) = "openbsd" Then
                        operationSys = "open bsd"
                    ElseIf StrConv(Mid(ReadTab("", 2, 1, 17), 1, 5), VbStrConv.Lowercase) = "linux" Then
                        operationSys = "lunix"
                    ElseIf StrConv(Mid(ReadTab("", 2, 1, 17), 1, 7), VbStrConv.Lowercase) = "inferno" Then
                        operationSys = "inferno"
                    ElseIf StrConv(Mid(ReadTab("", 2, 1, 17), 1, 7), VbStrConv.Lowercase) = "irix" Then
                        operationSys = "irix"
                    ElseIf StrConv(Mid(ReadTab("", 2, 1, 17), 1, 7), VbStrConv.Lowercase) = "solaris" Then
                        operationSys = "solaris"
                    ElseIf StrConv(Mid(ReadTab("", 2, 1, 17), 1, 3), VbStrConv.Lowercase) = "big" Then
                        operationSys = "unix"
                    ElseIf StrConv(Mid(ReadTab("", 2, 1, 17), 1, 3), VbStrConv.Lowercase) = "mac" Then
                        operationSys = "mac os"
                    End If
                    ' Header of the rival group list, cleared below when there is nothing to list.
                    Dim houps As String = "<br><br><br><b>Список текущих хакерских групп</b><br>"
                    '-------------------------------------------------------------------------------------
                    Form1.activ(3)
                    Dim ii As Integer = 1
                    ' If Status(7) starts with "error", the loop is skipped and ii stays 1, which
                    ' later removes the list.
                    If Mid(Status(7), 1, 5) = "error" Then
                    Else
                        ii = Status(7)
                        ' The list starts at row 2 because row 1 is the data shown in the profile
                        ' header above. Each group name links to '#check=<name>'.
                        For i = 2 To ii
                            houps = houps & "<br><a href='#check=" & ReadCell("", 1, i) & "'><big>" & ReadCell("", 1, i) & "</big></a>"
                            ' The attack link '#actgamer=<name>' is added only for groups whose
                            ' column 3 is exactly "1".
                            If ReadTab("", 2, i, 3) = "1" Then
                                houps = houps & "<a href='#actgamer=" & ReadCell("", 1, i) & "'><big> [Атаковать эту хак группу]</big></a>"
                            End If
                        Next
                    End If
                    ' When column 20 is "0" or empty, the EXP notice is replaced by a bare "</p>",
                    ' which still closes the "current level" paragraph.
                    If ReadTab("", 2, 1, 20) = "0" Or ReadTab("", 2, 1, 20) = "" Then
                        uu = "</p>"
                    End If
                    ' ii is 1 either after an error or when Status(7) is 1, meaning no rows beyond
                    ' the player's own, so the header is dropped too.
                    If ii = 1 Then
                        houps = ""
                    End If
                    ' The page splices in column 4 as the avatar file under img\mordi, column 1 of
                    ' row 1 as the name, columns 11 and 12 as current and required level, and
                    ' column 5 as class. Column 17 is shown with "Win" expanded to "Windows".
                    ' Columns 13 to 16 appear on their colours, followed by the rating, the
                    ' optional servers link and the group list.
                    ret = "<body lang=RU> <div class=Section1> <table class=MsoNormalTable border=0 cellspacing=0 cellpadding=0  style='margin-left:-3.6pt;border-collapse:collapse'> <tr style='height:17.25pt'>   <td width=60 rowspan=2 valign=top style='width:45.0pt;padding:0cm 5.4pt 0cm 5.4pt; height:17.25pt'><p class=MsoNormal align=center style='text-align:center'><img width=40 height=40 src='" & CurDir() & "\img\mordi\" &
                   ReadTab("", 2, 1, 4) & "'></p> </td> <td width=228 rowspan=2 valign=top style='width:171.0pt;padding:0cm 5.4pt 0cm 5.4pt;  height:17.25pt'> <p class=MsoNormal>&nbsp;<big>" & ReadCell("", 1, 1) & "</big></p>" & "<p class=MsoNormal><b><span style='font-size:14.0pt'></span></b></p> </td>" &
                   "<td width=324 colspan=2 valign=top style='width:243.0pt;background:#E6E6E6; padding:0cm 5.4pt 0cm 5.4pt;height:17.25pt'> <p class=MsoNormal align=center style='text-align:center'><b>Уровень криминализации</b></p>  </td> <td style='height:17.25pt;border:none' width=0 height=23></td></tr> <tr style='height:14.25pt'> <td width=324 colspan=2 rowspan=2 valign=top style='width:243.0pt;padding: 0cm 5.4pt 0cm 5.4pt;height:14.25pt'> <p class=MsoNormal>Текущий уровень: " & ReadTab("", 2, 1, 11) & " " & uu & " <p class=MsoNormal>Требуемый уровень: " &
                   ReadTab("", 2, 1, 12) & "</p> </td><td style='height:14.25pt;border:none' width=0 height=19></td></tr>" &
                   "<tr style='height:14.15pt'> <td width=288 colspan=2 valign=top style='width:216.0pt;padding:0cm 5.4pt 0cm 5.4pt;  height:14.15pt'><p class=MsoNormal>&nbsp;</p></td><span style='font-size:12.0pt;font-family:'Times New Roman''><td style='height:14.15pt;border:none' width=0 height=19></td></span></tr><tr style='height:17.25pt'><td width=288 colspan=2 valign=top style='width:216.0pt;padding:0cm 5.4pt 0cm 5.4pt;height:17.25pt'><p class=MsoNormal><i>Класс хакера: " & ReadTab("", 2, 1, 5) & "</i></p></td><td width=324 colspan=2 valign=top style='width:243.0pt;background:#E0E0E0;padding:0cm 5.4pt 0cm 5.4pt;height:17.25pt'><p class=MsoNormal align=center style='text-align:center'><b>Уровень отношений</b></p></td><td style='height:17.25pt;border:none' width=0 height=23></td></tr><tr style='height:18.0pt'> <td width=288 colspan=2 rowspan=5 valign=top style='width:216.0pt;padding: 0cm 5.4pt 0cm 5.4pt;height:18.0pt'><br><br><br><p class=MsoNormal><big>Текущий модуль операционной системы:</big><br>" &
                   Replace(ReadTab("", 2, 1, 17), "Win", "Windows") & "<br><img  width=40 height=40 src='" &
                   CurDir() & "\img\os\" & operationSys & ".jpg'> </p></td> <td width=264 valign=top style='width:198.0pt;padding:0cm 5.4pt 0cm 5.4pt;  height:18.0pt'>  <p class=MsoNormal>Пользователи<span lang=EN-US>:</span></p>  </td>   <td width=60 valign=top style='width:45.0pt;background:" & collor(1) & ";padding:0cm 5.4pt 0cm 5.4pt;  height:18.0pt'>  <p class=MsoNormal align=center style='text-align:center'>" & ReadTab("", 2, 1, 13) & "</p>  </td>   <td style='height:18.0pt;border:none' width=0 height=24></td> </tr>  <tr style='height:18.0pt'>  <td width=264 valign=top style='width:198.0pt;padding:0cm 5.4pt 0cm 5.4pt;   height:18.0pt'>   <p class=MsoNormal>Админы:</p>  </td><td width=60 valign=top style='width:45.0pt;background:" & collor(2) & ";padding:0cm 5.4pt 0cm 5.4pt;  height:18.0pt'>  <p class=MsoNormal align=center style='text-align:center'>" & ReadTab("", 2, 1, 14) & "</p>  </td>   <td style='height:18.0pt;border:none' width=0 height=24></td>  </tr>" &
                    "   <tr style='height:17.25pt'>  <td width=264 valign=top style='width:198.0pt;padding:0cm 5.4pt 0cm 5.4pt;   height:17.25pt'>   <p class=MsoNormal>Корпорации:</p>   </td>   <td width=60 valign=top style='width:45.0pt;background:" & collor(3) & ";padding:0cm 5.4pt 0cm 5.4pt;   height:17.25pt'>   <p class=MsoNormal align=center style='text-align:center'>" & ReadTab("", 2, 1, 15) & "</p>   </td>    <td style='height:17.25pt;border:none' width=0 height=23></td> </tr>  <tr style='height:17.25pt'>   <td width=264 valign=top style='width:198.0pt;padding:0cm 5.4pt 0cm 5.4pt;   height:17.25pt'>   <p class=MsoNormal>Менты:</p></td>  <td width=60 valign=top style='width:45.0pt;background:" & collor(4) & ";padding:0cm 5.4pt 0cm 5.4pt;  height:17.25pt'>  <p class=MsoNormal align=center style='text-align:center'>" & ReadTab("", 2, 1, 16) & "</p>  </td>  <td style='height:17.25pt;border:none' width=0 height=23></td> </tr>  <tr style='height:45.0pt'>   <td width=324 colspan=2 valign=top style='width:243.0pt;padding:0cm 5.4pt 0cm 5.4pt;   height:45.0pt'>   <p class=MsoNormal>&nbsp;</p>  </td>" &
                    "   <td style='height:45.0pt;border:none' width=0 height=60></td>  </tr></table><p><b>Ваш рейтинг: " & rating & "</b></p>" & chatting & "<p></p>" & houps & " "
                Catch
                    ' Reached on any failure in the case above, for example a missing row or a
                    ' non-string value.
                    Call LogError("error for mod1 startup")
                    ret = "ошибка ......"
                End Try
            ' Returns the raw text of gameplay\index.dat, the same file isEnemen and IsNetral
            ' rewrite. There is no Try here, so a missing file throws to the caller.
            Case 4
                ''''''''''' скрипт файл индекс ''''''''''''''''
                Dim index As String = System.IO.File.ReadAllText(CurDir() + "\gameplay\index.dat")
                ret = index
            ' Installed programs page after activ(4). Each row becomes its own table with name
            ' (column 1), description (column 2) and links '#delprog(i)' and '#run(@i)'.
            Case 5
                Dim txt2 As String = "<body lang=RU link=blue vlink=purple>"
                Form1.activ(4)
                For i = 1 To Status(7)
                    txt2 = txt2 & "<table border=1 cellspacing=0 cellpadding=0 width=780 style='width:585.0pt;margin-left:5.15pt;border-collapse:collapse;border:none'>"
                    txt2 = txt2 & "<tr style='height:23.25pt'><td width=263 valign=top style='width:197.25pt;border:solid windowtext 1.0pt;background:#FFCC00;padding:0cm 5.4pt 0cm 5.4pt;height:23.25pt'><div align='center'><p class=MsoNormal><span style='font-size:16.0pt;font-family:'Trebuchet MS''><b>" & ReadCell("", 1, i) & "</b></span></p></div></td><td width=517 colspan=2 valign=top style='width:387.75pt;border:none; border-bottom:solid windowtext 1.0pt;padding:0cm 5.4pt 0cm 5.4pt;height:23.25pt'>"
                    txt2 = txt2 & "<p class=MsoNormal><span lang=EN-US style='font-size:16.0pt;font-family:'Trebuchet MS''>&nbsp;</span></p></td></tr><tr style='height:71.25pt'>"
                    txt2 = txt2 & "<td width=780 colspan=3 valign=top style='width:585.0pt;border:solid windowtext 1.0pt; border-top:none;background:#FFCC00;padding:0cm 5.4pt 0cm 5.4pt;height:71.25pt'>"
                    txt2 = txt2 & "<p class=MsoNormal><span style='font-size:16.0pt'>" & ReadCell("", 2, i) & "</span></p></td></tr><tr style='height:9.35pt'><td width=432 colspan=2 valign=top style='width:324.0pt;border:solid windowtext 1.0pt; border-top:none;background:#FF9900;padding:0cm 5.4pt 0cm 5.4pt;height:9.35pt'>"
                    txt2 = txt2 & "<p class=MsoNormal><span style='font-size:14.0pt'><a  href='#delprog(" & i & ")'>Удалить программу</a></span></p></td><td width=348 valign=top style='width:261.0pt;border-top:none;border-left:"
                    txt2 = txt2 & "none;border-bottom:solid windowtext 1.0pt;border-right:solid windowtext 1.0pt; background:#FF9900; padding:0cm 5.4pt 0cm 5.4pt;height:9.35pt'><p class=MsoNormal><span style='font-size:14.0pt'><a  href='#run(@" & i & ")'>Запустить программу</a></span></p>"
                    txt2 = txt2 & "</td></tr><tr height=0><td width=263 style='border:none'></td><td width=169 style='border:none'></td><td width=348 style='border:none'></td></tr></table><br><br><br><br>"
                Next
                ret = txt2
            ' Returns fixed shop-table markup without reading any data. The cells of the second
            ' row hold the literal tokens &12; to &18;, which this case leaves in the string.
            Case 6
                Dim txt As String = "<body lang=RU><table class=MsoNormalTable border=1 cellspacing=0 cellpadding=0 align=left style='border-collapse:collapse;border:none;margin-left:6.75pt;margin-right: 6.75pt'><tr style='height:14.25pt'><td width=66 colspan=2 valign=top style='width:49.8pt;border-top:solid windowtext 1.0pt; border-left:solid #999999 1.0pt;border-bottom:solid windowtext 1.0pt; border-right:none;background:#FF9900;padding:0cm 5.4pt 0cm 5.4pt;height:14.25pt'><p class=MsoNormal align=center style='text-align:center'><b>Версия</b></p></td><td width=69 valign=top style='width:51.8pt;border-top:solid windowtext 1.0pt; border-left:none;border-bottom:solid windowtext 1.0pt;border-right:none; background:#FF9900;padding:0cm 5.4pt 0cm 5.4pt;height:14.25pt'><p class=MsoNormal align=center style='text-align:center'><b>Безоп.</b></p></td><td width=73 valign=top style='width:55.05pt;border-top:solid windowtext 1.0pt; border-left:none;border-bottom:solid windowtext 1.0pt;border-right:none; background:#FF9900;padding:0cm 5.4pt 0cm 5.4pt;height:14.25pt'><p class=MsoNormal align=center style='text-align:center'><b>Рейтинг</b></p></td><td width=65 valign=top style='width:49.05pt;border-top:solid windowtext 1.0pt; border-left:none;border-bottom:solid windowtext 1.0pt;border-right:none; background:#FF9900;padding:0cm 5.4pt 0cm 5.4pt;height:14.25pt'><p class=MsoNormal align=center style='text-align:center'><b>Соу/ур.</b></p></td><td width=81 valign=top style='width:60.45pt;border-top:solid windowtext 1.0pt; border-left:none;border-bottom:solid windowtext 1.0pt;border-right:none; background:#FF9900;padding:0cm 5.4pt 0cm 5.4pt;height:14.25pt'><p class=MsoNormal align=center style='text-align:center'><b>Размер</b></p></td><td width=114 valign=top style='width:85.85pt;border-top:solid windowtext 1.0pt; border-left:none;border-bottom:solid windowtext 1.0pt;border-right:none; background:#FF9900;padding:0cm 5.4pt 0cm 5.4pt;height:14.25pt'><p class=MsoNormal align=center style='text-align:center'><b>Требования</b></p></td><td width=101 valign=top style='width:75.75pt;border-top:solid windowtext 1.0pt; border-left:none;border-bottom:solid windowtext 1.0pt;border-right:solid #999999 1.0pt; background:#FF9900;padding:0cm 5.4pt 0cm 5.4pt;height:14.25pt'><p class=MsoNormal align=center style='text-align:center'><b>Покупка</b></p></td><td width=25 valign=top style='width:18.4pt;border:none;border-bottom:solid #999999 1.0pt; padding:0cm 5.4pt 0cm 5.4pt;height:14.25pt'></td></tr>"
                txt = txt & "<tr style='height:11.25pt'><td width=66 colspan=2 valign=top style='width:49.8pt;border-top:none; border-left:solid #999999 1.0pt;border-bottom:solid #999999 1.0pt;border-right: none;background:#FFCC00;padding:0cm 5.4pt 0cm 5.4pt;height:11.25pt'><p class=MsoNormal>&12;</p>"
                txt = txt & "</td><td width=69 valign=top style='width:51.8pt;border:none;border-bottom:solid #999999 1.0pt; background:yellow;padding:0cm 5.4pt 0cm 5.4pt;height:11.25pt'><p class=MsoNormal>&13;</p>"
                txt = txt & "</td><td width=73 valign=top style='width:55.05pt;border:none;border-bottom:solid #999999 1.0pt; background:#FFCC00;padding:0cm 5.4pt 0cm 5.4pt;height:11.25pt'><p class=MsoNormal>&14;</p>"
                txt = txt & "</td><td width=65 valign=top style='width:49.05pt;border:none;border-bottom:solid #999999 1.0pt; background:yellow;padding:0cm 5.4pt 0cm 5.4pt;height:11.25pt'><p class=MsoNormal>&15;</p>"
                txt = txt & "</td><td width=81 valign=top style='width:60.45pt;border:none;border-bottom:solid #999999 1.0pt; background:#FFCC00;padding:0cm 5.4pt 0cm 5.4pt;height:11.25pt'><p class=MsoNormal>&16;</p>"
                txt = txt & "</td><td width=114 valign=top style='width:85.85pt;border:none;border-bottom:solid #999999 1.0pt; background:yellow;padding:0cm 5.4pt 0cm 5.4pt;height:11.25pt'><p class=MsoNormal>&17;</p>"
                txt = txt & "</td><td width=101 valign=top style='width:75.75pt;border-top:none;border-left:none;border-bottom:solid #999999 1.0pt;border-right:solid #999999 1.0pt; background:#FFCC00;padding:0cm 5.4pt 0cm 5.4pt;height:11.25pt'><p class=MsoNormal>&18;</p>"
                txt = txt & "</td><td width=25 rowspan=3 valign=top style='width:18.4pt;border:none;border-right:solid #999999 1.0pt;background:#B3B3B3;padding:0cm 5.4pt 0cm 5.4pt; height:11.25pt'></td>"
                txt = txt & "</tr>"
                txt = txt & "<tr style='height:18.0pt'><td width=18 valign=top style='width:13.5pt;border:none;padding:0cm 5.4pt 0cm 5.4pt; height:18.0pt'></td><td width=48 valign=top style='width:36.3pt;border-top:none;border-left:solid #999999 1.0pt; border-bottom:solid #999999 1.0pt;border-right:none;background:#B3B3B3; padding:0cm 5.4pt 0cm 5.4pt;height:18.0pt'></td><td width=69 valign=top style='width:51.8pt;border:none;border-bottom:solid #999999 1.0pt; background:#B3B3B3;padding:0cm 5.4pt 0cm 5.4pt;height:18.0pt'></td><td width=73 valign=top style='width:55.05pt;border:none;border-bottom:solid #999999 1.0pt; background:#B3B3B3;padding:0cm 5.4pt 0cm 5.4pt;height:18.0pt'>"
                txt = txt & "</td><td width=65 valign=top style='width:49.05pt;border:none;border-bottom:solid #999999 1.0pt; background:#B3B3B3;padding:0cm 5.4pt 0cm 5.4pt;height:18.0pt'></td><td width=81 valign=top style='width:60.45pt;border:none;border-bottom:solid #999999 1.0pt; background:#B3B3B3;padding:0cm 5.4pt 0cm 5.4pt;height:18.0pt'></td><td width=114 valign=top style='width:85.85pt;border:none;border-bottom:solid #999999 1.0pt; background:#B3B3B3;padding:0cm 5.4pt 0cm 5.4pt;height:18.0pt'></td><td width=101 valign=top style='width:75.75pt;border:none;border-bottom:solid #999999 1.0pt; background:#B3B3B3;padding:0cm 5.4pt 0cm 5.4pt;height:18.0pt'></td></tr></table>"
                ret = txt
            ' Defence garrison page over the activ(10) data. Only rows whose "active" is "1" are
            ' listed. Cases 8 to 11 use the same row layout and differ in which rows get a link
            ' and what the link carries.
            Case 7
                '''''''''''''''''''''''''''''''''гарнизоны'''''''''''''''''''''''''''''''''''
                '________________оборона______________________
                Form1.activ(10)
                Dim txt As String = "<html><div align='center'><big><big><big>Отправка на оборону сервера.*</big> </big></big><br>(*) Можно ставить в гарнизон только модераторов и хакеров (хакеры в обороне, по отнашение модераторам слабы в два раза).</div>" &
                    "<table width=100%>  <tr align=center bgcolor=#FF8040><td><big>Имя</big></td><td><big>Стаж</big></td><td><big>Уровень</big></td><td><big>Настроение</big></td><td><big>Класс</big></td><td><big>Действие</big></td></tr>"
                Dim clss, actives As String
                For i = 1 To Status(7)
                    If ReadCell("active", 0, i) = "1" Then
                        clss = ReadCell("class", 0, i)
                        actives = "<font color='#FF0000'>(X) др. класс</font>"
                        ' Only the classes "moderator" and "hacker" can be sent. Every other class
                        ' keeps the red "other class" label.
                        If clss = "moderator" Or clss = "hacker" Then
                            If ReadCell("", 7, i) = "" Then
                                EditCell("", 7, i, "")
                            End If
                            ' An empty column 7 means the person is not assigned yet, so a link
                            ' '#personal%20<i>%20oborona' is offered (the %20s are encoded
                            ' spaces). Otherwise column 7 is shown as the current assignment.
                            If ReadCell("", 7, i) = "" Then
                                actives = "<a href='#personal%20" & i & "%20oborona'>Направить !</a>"
                            Else
                                actives = ReadCell("", 7, i)
                            End If
                        End If
                        txt = txt & "<tr><td><div align='center'>" & ReadCell("", 1, i) & "</div></td><td><div align='center'>" & ReadCell("", 2, i) & "</div></td><td><div align='center'>" & ReadCell("", 3, i) & "</div></td><td><div align='center'>" & ReadCell("", 4, i) & "</div></td><td><div align='center'>" & ReadCell("", 5, i) & "</div></td><td><div align='center'>" & actives & "</div></td></tr>"
                    End If
                Next
                ' Every garrison page ends with a link back to '#files=F05'.
                ret = txt & "<a href='#files=F05'>Вернуться обратно . . . </a>"
            ' Attack garrison page, the same as case 7 except that the link ends in "ataka".
            Case 8
                Form1.activ(10)
                '________________атака______________________
                Dim txt As String = "<html><div align='center'><big><big><big>Нападение на серверы.*</big> </big></big><br>(*) Можно ставить в гарнизон только модераторов и хакеров (хакеры в атака сильнее в два раза, чем модераторы).</div>" &
                    "<table width=100%>  <tr align=center bgcolor=#FF8040><td><big>Имя</big></td><td><big>Стаж</big></td><td><big>Уровень</big></td><td><big>Настроение</big></td><td><big>Класс</big></td><td><big>Действие</big></td></tr>"
                Dim clss, actives As String
                For i = 1 To Status(7)
                    If ReadCell("active", 0, i) = "1" Then
                        clss = ReadCell("class", 0, i)
                        actives = "<font color='#FF0000'>(X) др. класс</font>"
                        If clss = "moderator" Or clss = "hacker" Then
                            If ReadCell("", 7, i) = "" Then
                                EditCell("", 7, i, "")
                            End If
                            If ReadCell("", 7, i) = "" Then
                                actives = "<a href='#personal%20" & i & "%20ataka'>Направить !</a>"
                            Else
                                actives = ReadCell("", 7, i)
                            End If
                        End If
                        txt = txt & "<tr><td><div align='center'>" & ReadCell("", 1, i) & "</div></td><td><div align='center'>" & ReadCell("", 2, i) & "</div></td><td><div align='center'>" & ReadCell("", 3, i) & "</div></td><td><div align='center'>" & ReadCell("", 4, i) & "</div></td><td><div align='center'>" & ReadCell("", 5, i) & "</div></td><td><div align='center'>" & actives & "</div></td></tr>"
                    End If
                Next
                ret = txt & "<a href='#files=F05'>Вернуться обратно . . . </a>"
            ' Garrison leader page. Unlike cases 7 and 8, no class check is made, so any active
            ' person with an empty column 7 gets a '%20lider' link.
            Case 9
                '________________лидер гарнизон______________________
                Form1.activ(10)
                Dim txt As String = "<html><div align='center'><big><big><big>Ваш лидер этого гарнизона.*</big> </big></big><br>(*) Можно ставить любой класс.</div>" &
                    "<table width=100%>  <tr align=center bgcolor=#FF8040><td><big>Имя</big></td><td><big>Стаж</big></td><td><big>Уровень</big></td><td><big>Настроение</big></td><td><big>Класс</big></td><td><big>Действие</big></td></tr>"
                Dim actives As String
                For i = 1 To Status(7)
                    If ReadCell("active", 0, i) = "1" Then
                        actives = "<font color='#FF0000'>(X) др. класс</font>"
                        If ReadCell("", 7, i) = "" Then
                            EditCell("", 7, i, "")
                        End If
                        If ReadCell("", 7, i) = "" Then
                            actives = "<a href='#personal%20" & i & "%20lider'>Направить !</a>"
                        Else
                            actives = ReadCell("", 7, i)
                        End If
                        txt = txt & "<tr><td><div align='center'>" & ReadCell("", 1, i) & "</div></td><td><div align='center'>" & ReadCell("", 2, i) & "</div></td><td><div align='center'>" & ReadCell("", 3, i) & "</div></td><td><div align='center'>" & ReadCell("", 4, i) & "</div></td><td><div align='center'>" & ReadCell("", 5, i) & "</div></td><td><div align='center'>" & actives & "</div></td></tr>"
                    End If
                Next
                ret = txt & "<a href='#files=F05'>Вернуться обратно . . . </a>"
            ' Removal page for both 10 and 11. A link ending in "none" is offered only where
            ' column 7 is exactly "оборона" or "атака", and the current role is shown in brackets.
            ' Everyone else is shown as outside the garrison.
            Case 10, 11
                '_______________________ украсть гарнизон_____________________
                Form1.activ(10)
                Dim txt As String = "<html><div align='center'><big><big><big>Кого убрать из этого гарнизона.*</big> </big></big><br>(*) Можно ставить в гарнизон только модераторов и хакеров (хакеры в атака сильнее в два раза, чем модераторы).</div><table width=100%>  <tr align=center bgcolor=#FF8040><td><big>Имя</big></td><td><big>Стаж</big></td><td><big>Уровень</big></td><td><big>Настроение</big></td><td><big>Класс</big></td><td><big>Действие</big></td></tr>"
                Dim clss, actives As String
                For i = 1 To Status(7)
                    If ReadCell("active", 0, i) = "1" Then
                        clss = ReadCell("", 7, i)
                        actives = "<font color='#000000'>вне гарнизона</font>"
                        If clss = "оборона" Or clss = "атака" Then
                            actives = "<a href='#personal%20" & i & "%20none'>Убрать ! (" & clss & ")</a>"
                        End If
                        txt = txt & "<tr><td><div align='center'>" & ReadCell("", 1, i) & "</div></td><td><div align='center'>" & ReadCell("", 2, i) & "</div></td><td><div align='center'>" & ReadCell("", 3, i) & "</div></td><td><div align='center'>" & ReadCell("", 4, i) & "</div></td><td><div align='center'>" & ReadCell("", 5, i) & "</div></td><td><div align='center'>" & actives & "</div></td></tr>"
                    End If
                Next
                ret = txt & "<a href='#files=F05'>Вернуться обратно . . . </a>"
            ' Exploit shop. The number of entries comes from the player's rating cell, and each
            ' entry fills a copy of a template whose tokens are replaced in turn.
            Case 12
                '''''''''''''' броузер выполненых заданий ''''''''''''''''''
                Form1.activ(3)
                ' idh is read while activ(3) is active, and the loop then reads the activ(7) data.
                ' A rating of "50" therefore renders rows 1 to 50 of that data. A non-numeric
                ' rating throws here, and case 12 has no Try.
                Dim idh As Integer = ReadTab("", 2, 1, 18)
                Form1.activ(7)
                Dim db, txt, kind As String
                Dim cut As String
                kind = ""
                cut = "<body lang=RU link=blue vlink=purple>"
                ' Template tokens: 05050555 is the title, TXT the description, %%% the buy link,
                ' $$$ the price text and GGG the public or private label.
                txt = "<div class=Section1><table class=MsoNormalTable border=0 cellspacing=0 cellpadding=0 style='margin-left:23.4pt;border-collapse:collapse'><tr style='height:17.5pt'><td width=504 colspan=2 valign=top style='width:378.0pt;background:silver; padding:0cm 5.4pt 0cm 5.4pt;height:17.5pt'> <p class=MsoNormal><b><span style='font-size:20.0pt'>05050555</span></b></p></td></tr><tr style='height:66.2pt'><td width=504 colspan=2 valign=top style='width:378.0pt;background:#E0E0E0; padding:0cm 5.4pt 0cm 5.4pt;height:66.2pt'> <p class=MsoNormal><i><span style='font-size:14.0pt;font-family:'Trebuchet MS''>TXT</span></i></p></td></tr><tr style='height:17.1pt'><td width=324 valign=top style='width:243.0pt;background:#D9D9D9;padding:0cm 5.4pt 0cm 5.4pt;height:17.1pt'><p class=MsoNormal><b><a href='%%%'>Скачать $$$</a></b></p></td><td width=180 valign=top style='width:135.0pt;background:#999999;padding:0cm 5.4pt 0cm 5.4pt;height:17.1pt'><p class=MsoNormal align=center style='text-align:center'><span style='font-family:'Arial Black';color:white'>GGG</span></p></td></tr></table><br>"
                Dim speacily As String = ""
                Dim price As String = ""
                Dim nosd As String = ""
                ' The progress bar counts from 0 up to idh, one step per entry, and is hidden
                ' again once the loop ends.
                Form1.ProgressBar2.Visible = True
                Form1.ProgressBar2.Value = 0
                Form1.ProgressBar2.Maximum = idh
                For i = 1 To idh
                    db = txt
                    db = Replace(db, "05050555", ReadCell("", 1, i))
                    Form1.ProgressBar2.Value = Form1.ProgressBar2.Value + 1
                    kind = ReadCell("", 2, i)
                    ' The first four characters of column 2 choose the description and the number
                    ' nosd that goes into the buy link (10 to 16). For an unmatched prefix, kind
                    ' stays the raw column text and nosd keeps the value from the previous entry,
                    ' or "" for the first one.
                    If Mid(kind, 1, 4) = "code" Then
                        kind = "Выполнение произвольного кода"
                        nosd = "10"
                    ElseIf Mid(kind, 1, 4) = "dosp" Then
                        kind = "DoS атака"
                        nosd = "11"
                    ElseIf Mid(kind, 1, 4) = "n/ac" Then
                        kind = "Свободный доступ к данным"
                        nosd = "12"
                    ElseIf Mid(kind, 1, 4) = "webc" Then
                        kind = "Произвольное выполнение сценариев"
                        nosd = "13"
                    ElseIf Mid(kind, 1, 4) = "shel" Then
                        kind = "Выполнение shell команд"
                        nosd = "14"
                    ElseIf Mid(kind, 1, 4) = "sqlp" Then
                        kind = "SQL - инекция"
                        nosd = "15"
                    ElseIf Mid(kind, 1, 4) = "n/ap" Then
                        kind = "Доступ к важным данным пользователя"
                        nosd = "16"
                    End If
                    kind = "<font color='#800000'><b>" & kind & "</b></font><br>"
                    db = Replace(db, "TXT", kind & ReadCell("txt", 0, i))
                    ' A column 2 that contains "privat" anywhere makes the entry private, priced
                    ' from the "buy" column. Otherwise it is public with price 0. A public "sqlp"
                    ' entry named x links to "#buy=expl_x.tar_15_0.5_0".
                    If InStr(ReadCell("", 2, i), "privat") = 0 Then
                        speacily = "Публичный"
                        price = ""
                        db = Replace(db, "%%%", "#buy=expl_" & ReadCell("", 1, i) & ".tar_" & nosd & "_0.5_0")
                    Else
                        speacily = "Приватный"
                        price = " (<big>" & ReadCell("buy", 0, i) & "</big>)"
                        db = Replace(db, "%%%", "#buy=expl_" & ReadCell("", 1, i) & ".tar_" & nosd & "_0.5_" & ReadCell("buy", 0, i))
                    End If
                    db = Replace(db, "GGG", speacily)
                    db = Replace(db, "$$$", price)
                    cut = cut & db
                Next
                ' Hidden only after the loop, so an exception inside the loop leaves the bar
                ' visible.
                Form1.ProgressBar2.Visible = False
                ret = cut
            ' Prints 30 lines of two-character slices of MD0(1) to MD0(30), taken at positions 1,
            ' 4, 7, every second position from 9 to 21, then 24 and 26. Characters 3, 6 and 23 are
            ' never shown.
            Case 13
                '''''''''''''''''''''''''''''''''''''''''''' USER PARAM ''''''''''''''''''''''''''''''''''''''''''''''''''
                Dim txt As String = "<big><big><big><pre>"
                For i = 1 To 30
                    txt = txt & Mid(MD0(i), 1, 2) & "  " & Mid(MD0(i), 4, 2) & "  " & Mid(MD0(i), 7, 2) & "  " & Mid(MD0(i), 9, 2) & "  " & Mid(MD0(i), 11, 2) & "  " & Mid(MD0(i), 13, 2) & "  " & Mid(MD0(i), 15, 2) & "  " & Mid(MD0(i), 17, 2) & "  " & Mid(MD0(i), 19, 2) & "  " & Mid(MD0(i), 21, 2) & "  " & Mid(MD0(i), 24, 2) & "  " & Mid(MD0(i), 26, 2) & "<br>"
                Next
                ret = txt
            ' Administration news after activ(17): a bold title row from column 1 and a body row
            ' from column 2 for each entry.
            Case 14
                '''''''''''''''''''''''''''''''''''''''''''' таб администрации ''''''''''''''''''''''''''''''''''''''''''''
                Form1.activ(17)
                Dim txt As String = "<table class=MsoNormalTable border=1 cellspacing=0 cellpadding=0 style='margin-left:-3.6pt;border-collapse:collapse;border:none'>"
                Try
                    For i = 1 To Status(7)
                        txt = txt & "<tr style='height:18.0pt'><td width=108 valign=top style='width:81.0pt;border:solid #999999 1.0pt; border-right:none;background:#99CCFF;padding:0cm 5.4pt 0cm 5.4pt;height:18.0pt'></td>" &
                                "<td width=468 valign=top style='width:351.0pt;border:solid #999999 1.0pt; border-left:none;background:#99CCFF;padding:0cm 5.4pt 0cm 5.4pt;height:18.0pt'><p class=MsoNormal><b>" & ReadCell("", 1, i) & "</b></p></td></tr>" &
                                "<tr style='height:17.2pt'><td width=576 colspan=2 valign=top style='width:432.0pt;border:solid #999999 1.0pt; border-top:none;padding:0cm 5.4pt 0cm 5.4pt;height:17.2pt'><p class=MsoNormal>" & ReadCell("", 2, i) & "</p><br></td></tr>"
                    Next
                    txt = txt & "</table>"
                Catch ex As Exception
                    ' On failure the partial markup is logged and still returned, possibly without
                    ' its closing </table>.
                    Call LogError("error: httptxt $a=" & a & " $dep=" & txt)
                End Try
                ret = txt
            ' Lists the scripts found on the host selected in Form1.ComboBox1 and the money
            ' offered for the host. The row is found in the activ(5) data by the first 11
            ' characters of the host, the same truncation create_Crew uses. The rating comes from
            ' the activ(6) data, looked up by the full host.
            Case 15
                Dim templates As String = "<tr style='height:14.25pt'><td width=97 rowspan=2 valign=top style='width:73.05pt;border:solid blue 1.5pt; padding:0cm 5.4pt 0cm 5.4pt;height:14.25pt'><p class=MsoNormal><img width=80 height=80 src='$image'></p></td><td width=551 valign=top style='width:412.95pt;border:none;border-bottom:  " &
                    "solid gray 1.0pt;padding:0cm 5.4pt 0cm 5.4pt;height:14.25pt'><p><big><b>$name</b></big></p></td></tr><tr style='height:47.25pt'><td width=551 valign=top style='width:412.95pt;border:none;padding:0cm 5.4pt 0cm 5.4pt; height:47.25pt'><p class=MsoNormal>$txt</p></td></tr>"
                Dim image As String = CurDir() & "/web/F02.files/"
                Dim name, txt, globaltemp, temp2, host As String
                globaltemp = ""
                txt = ""
                name = ""
                ' Tool_MiveLix.Exploid with "/" and 3 takes the host out of the combo box text.
                ' The lookups below depend on its exact form.
                host = Tool_MiveLix.Exploid("/", Form1.ComboBox1.Text, 3)
                Form1.activ(5)


                Dim ids As String = MiveLix_IV.FindCell("", 1, Mid(host, 1, 11))

                ' MiveLix_IV.FiXTab("80", 0, ids) bounds the loop. Each entry's name is the first
                ' "Ъ"-separated part of ReadTab("80", 0, ids, i), lowercased.
                For i = 1 To MiveLix_IV.FiXTab("80", 0, ids)
                    name = StrConv(Tool_MiveLix.Exploid("Ъ", MiveLix_IV.ReadTab("80", 0, ids, i), 1), VbStrConv.Lowercase)
                    ' Keywords are tested in this order and the first match wins. For example
                    ' "phpbb_forum" matches "forum", and "newsboard" matches "board" before
                    ' "news".
                    If InStr(name, "forum") <> 0 Then
                        txt = "Форум. Сценарий, посвящённый общению. Обладая доступом к этому серверу, вы можете подобрать пароль и пользоваться данными форума."
                        image = image & "job08.gif"
                    ElseIf InStr(name, "phpbb") <> 0 Then
                        txt = "Форум. Сценарий, посвящённый общению. Обладая доступом к этому серверу, вы можете подобрать пароль и пользоваться данными форума."
                        image = image & "job08.gif"
                    ElseIf InStr(name, "chat") <> 0 Then
                        txt = "Чат. Сценарий, предназначен для общения в реальном времени. Обладая доступом к этому серверу, вы можете подобрать пароль и пользоваться данными чатом."
                        image = image & "bg3.gif"
                    ElseIf InStr(name, "rrs") <> 0 Then
                        txt = "Лента новостей"
                        image = image & "news_dp.gif"
                    ElseIf InStr(name, "board") <> 0 Then
                        txt = "Доска объявлений."
                        image = image & "board.gif"
                    ElseIf InStr(name, "news") <> 0 Then
                        txt = "Лента новостей"
                        image = image & "news_dp.gif"
                    ElseIf InStr(name, "shop") <> 0 Then
                        txt = "Магазин. Сценарий для он-лайн торговли."
                        image = image & "cupurs2.gif"
                    ElseIf InStr(name, "portal") <> 0 Then
                        txt = "Портал. Сценарий оформления веб-сайта."
                        image = image & "flash.gif"
                    Else
                        txt = "Обычный сценарий его предназначение не определено, но он нужен для чего-то."
                        image = image & "ru.gif"
                    End If
                    ' Each entry copies the template and replaces $image, $txt and $name in that
                    ' order.
                    temp2 = templates
                    temp2 = Replace(temp2, "$image", image)
                    temp2 = Replace(temp2, "$txt", txt)
                    temp2 = Replace(temp2, "$name", name)
                    globaltemp = globaltemp & temp2
                    ' Every branch appends a file name to image, so it is reset to the folder
                    ' before the next entry.
                    image = CurDir() & "/web/F02.files/"
                Next
                Form1.activ(6)
                Dim rats As String = MiveLix_IV.FindCell("", 1, host)

                ' "rat" is converted to Integer on assignment, so a non-numeric cell throws, and
                ' case 15 has no Try.
                Dim rat As Integer = MiveLix_IV.ReadCell("rat", 0, rats)
                ' (rat / 10) * 20 equals twice rat: a rat of 35 offers 70$ for replacing pages and
                ' 35 * 10 = 350$ for spreading a virus.
                Dim findings As String = "<br><b>При визуальном осмотре найдено</b><br>За подмену страниц вы может заработать " & (rat / 10) * 20 & "$" & "<br>За распрастранение вируса " & rat * 10 & "$"
                Return "<html><table class=MsoNormalTable border=1 cellspacing=0 cellpadding=0 align=left style='border-collapse:collapse;border:none;margin-left:6.75pt;margin-right: 6.75pt'>" & globaltemp & "</table><br>" & findings
        End Select
        Return ret
    End Function

    ''' <summary>
    ''' Shows a table of the activ(21) rows, with the name from column 1 and the loss from column 2,
    ''' plus a total. It writes straight into Form1.Web1 instead of returning the HTML.
    ''' </summary>
    Sub Sev()
        Dim txt As Object = "<html><head></head><body><table border='1' style='border-collapse: collapse' width='392' height='65'><tr><td height='12' width='276' align='center' bgcolor='#C0C0C0'><font color='#000080'>Сервер сетевого окружения</font></td><td height='12' width='109' align='center' bgcolor='#C0C0C0'><font color='#000080'>Сумма убытков</font></td></tr>"
        Dim cell As String = "<tr><td height='11' width='276'><font color='#000080'>$1$</font></td><td height='11' width='109'>$2$</td></tr>"
        Dim bottom As String = "<tr><td height='25' width='276'>&nbsp;</td><td height='25' width='109'>$3$</td></tr></table></body></html>"
        Form1.activ(21)
        '-------------------------------------------------------------------------------------------------------------------
        Dim a As Integer = Status(7)
        Dim b As Integer = 0
        For i = 1 To a
            ' A column 2 value that CInt cannot convert is left out of the total, but its row is
            ' still shown. For "100", "abc" and "50" the total is 150.
            Try
                b = b + CInt(ReadCell("", 2, i))
            Catch ex As Exception
            End Try
            txt = txt & Replace(Replace(cell, "$1$", ReadCell("", 1, i)), "$2$", ReadCell("", 2, i))
        Next

        ' The summed Integer is replaced into the footer's $3$ placeholder.
        Form1.Web1.DocumentText = txt & Replace(bottom, "$3$", b)
    End Sub

    ''' <summary>
    ''' Converts between plain text and the "%XX" form. w = 0 decodes and any other w encodes.
    ''' Encoding writes Hex of each character code with no leading zero, so "AB" becomes "%41%42"
    ''' and a character with code 10 becomes "%A". Decoding accepts exactly that form.
    ''' </summary>
    Function HexConvert(ByVal a As String, ByVal w As Integer) As String
        Dim b As Integer
        Dim splitarray() As String
        Dim i As Integer
        Dim c As String

        If w = 0 Then
            '''перекодировка из HEX в TXT
            splitarray = Split(a, "%")
            For b = 1 To (UBound(splitarray))
                ' A piece is replaced only if it equals Hex(i) for some i from 1 to 255. Hex gives
                ' uppercase digits without padding, so "%0A" or "%4a" stay as the literal "0A" or
                ' "4a", and "%zz" stays "zz".
                For i = 1 To 255
                    If splitarray(b) = Hex(i) Then splitarray(b) = Chr(i)
                Next i
            Next b
            a = ""
            For b = 1 To UBound(splitarray)
                a = a & splitarray(b)
            Next b
            HexConvert = a
        Else
            '''пере-кодировка из TXT в HEX
            c = ""
            For b = 1 To Len(a)
                c = c & "%" & Hex(Asc(Mid(a, b, 1)))
            Next b
            HexConvert = c
        End If
    End Function

    ''' <summary>
    ''' Turns a person in the activ(10) data into a member by setting "active" to "1". allpers is
    ''' the caller's current member count, checked against Form1.AllPersona before anything else. An
    ''' empty a means a random candidate, and otherwise a is looked up by "name".
    ''' </summary>
    Sub BuyPlayer(ByVal a As String, ByVal allpers As Integer)
        If allpers >= Form1.AllPersona Then
            MsgBox("Вы достигли предельного уровня соучасников преступлений. Можно расширить уровень, установив более продвитутые сценарии, для более большого привлечения людей.", vbInformation, "STOP") : Exit Sub
        End If
        Form1.activ(10)
        Dim b As Integer
        If a = "" Then
            Dim d As Integer
            ' c is read after activ(10), so the random draws span all of that data's rows.
            Dim c As Integer = Status(7)
            Dim row As Integer = 0
            For d = 1 To c
                ' Each of the c draws picks a row from 1 to c with replacement. The first free row
                ' found ("active" = "0") is taken. Some free rows can be missed, so with 10 rows
                ' and one free row the refusal message can appear even though a candidate exists.
                row = Int(c * Rnd + 1)
                If ReadCell("active", 0, row) = "0" Then b = row : Exit For
            Next
            If b = 0 Then MsgBox("Я отказываюсь работать у вас. Мне предложили более хорошую работу.", MsgBoxStyle.OkOnly, "(!)") : Exit Sub
        Else
            b = FindCellIT("name", 0, a)
            ' A name that FindCellIT reports as 0 or -1 ends the call silently.
            If b = 0 Or b = -1 Then Exit Sub
        End If
        EditCell("active", 0, b, "1")
        ' Refreshes the members display after the flag changes.
        Form1.Refreh_personal()
    End Sub

    ''' <summary>
    ''' Records MD0(a) in gameplay\dimin\Exit_File.txt as "Ъ"-terminated entries, one per line. It
    ''' returns True when the entry was new and has been added, and False when it was already
    ''' listed.
    ''' </summary>
    Function Exit_File(ByVal a As String) As Boolean
        '=========внедрения в игровой процеесс================
        'содержит в себя ID сайтов на которые не надо загружать файлы из профиля
        'в базу есть поле которое показывает наличие выкачаных файлов.
        Dim path As String = CurDir() & "\gameplay\dimin\Exit_File.txt"
        Dim fileNo As Integer = FreeFile()
        ' With no file yet, the file is created holding just this entry.
        If Dir(path) = "" Then
            FileOpen(fileNo, path, OpenMode.Append)
            PrintLine(fileNo, MD0(a) & "Ъ")
            FileClose(fileNo)
            Return True
        Else
            ' Line breaks are removed before splitting, so entries written on separate lines
            ' compare cleanly. The empty piece after the last "Ъ" never equals a non-empty MD0
            ' value.
            Dim text As Object = Replace(System.IO.File.ReadAllText(path), vbCrLf, "")
            Dim ids() As String = Split(text, "Ъ")
            For v = 0 To ids.Length - 1
                If ids(v) = MD0(a) Then Return False
            Next
            Try
                ' The file is deleted and rewritten with every existing non-empty entry plus the
                ' new one at the end. A write error is logged, and the function still returns
                ' True.
                Kill(path)
                FileOpen(fileNo, path, OpenMode.Append)
                For v = 0 To ids.Length - 1
                    If ids(v) <> "" Then PrintLine(fileNo, ids(v) & "Ъ")
                Next
                PrintLine(fileNo, MD0(a) & "Ъ")
                FileClose(fileNo)
            Catch
                Call LogError("Ошибка записи в файл Exit_File")
            End Try
            Return True
        End If
    End Function

    ''' <summary>
    ''' Looks for id inside the "::"-separated parts of gameplay\dimin\matrix.txt. The match is a
    ''' substring test, so "1033" also matches a part "21033". GuardGamer uses this for "1033".
    ''' </summary>
    Function checkSkill(ByVal id As String) As Boolean
        'проверка наличия скилов у пользователя
        Dim path As String = CurDir() & "\gameplay\dimin\matrix.txt"
        Dim fileNo As Integer = FreeFile()
        ' The id "create" only asks whether the file exists: True if it does, False if it does
        ' not, and in that case nothing is created. Any other id checked against a missing file
        ' creates the file with one empty line and returns False.
        If Dir(path) <> "" Then
            ' читаем уже выполнение
            If id = "create" Then Return True
            Dim a As Object = Replace(System.IO.File.ReadAllText(path), vbCrLf, "")
            Dim ids() As String = Split(a, "::")
            For v = 0 To ids.Length - 1
                If InStr(ids(v), id) <> 0 Then
                    Return True
                End If
            Next
        Else
            ' создаем файл
            If id = "create" Then Return False
            Try
                FileOpen(fileNo, path, OpenMode.Append)
                PrintLine(fileNo, "")
                FileClose(fileNo)
            Catch
            End Try
        End If
        Return False
    End Function

    ''' <summary>
    ''' Appends an HTML-table entry with time and version to logerror.txt, beeps and shows the
    ''' message. Once Loger reaches 4 the user may halt the program instead.
    ''' </summary>
    Sub LogError(ByVal a As String)
        ' This compares with the previous message before logTxt is overwritten on the next lines,
        ' so two identical calls in a row raise Loger by one.
        If logTxt = a Then Loger += 1
        Dim txt As String = ""
        Dim fileNo As Integer = FreeFile()
        logTxt = a
        ' The prompt appears only when Loger is exactly 4. Cancel resets it to 0 and logging
        ' continues as normal.
        If Loger = 4 Then
            Dim answer As MsgBoxResult = MsgBox("одна и таже ошибка повторяется более 4 раз остановить работу программы ?", MsgBoxStyle.OkCancel, "halt")
            If answer = MsgBoxResult.Ok Then
                ' On OK an emergency entry is written and the listed forms are closed, and the
                ' normal entry below is skipped.
                FileOpen(fileNo, CurDir() & "/logerror.txt", OpenMode.Append)
                txt = "<table border='1' style='border-collapse: collapse' width='669' height='48'><tr><td height='12' width='669' bgcolor='#C0C0C0'>" & DateAndTime.Now & " version " & Ver & "</td></tr><tr><td height='28' width='669' bgcolor='#FFFF99'>Экстренное завершение программы из-за ошибки ----> " & a & "</td></tr></table>"
                Print(fileNo, txt)
                FileClose(fileNo)
                ' принудительное закрытие четах форм
                Form1.Close()
                Form2.Close()
                Form3.Close()
                Form4.Close()
                Form5.Close()
                Form6.Close()
                Form11.Close()
                Form9.Close()
                Form10.Close()
                zastavca.Close()
                Exit Sub
            Else
                Loger = 0
            End If
        End If
        FileOpen(fileNo, CurDir() & "/logerror.txt", OpenMode.Append)
        txt = "<table border='1' style='border-collapse: collapse' width='669' height='48'><tr><td height='12' width='669' bgcolor='#C0C0C0'>" & DateAndTime.Now & " version " & Ver & "</td></tr><tr><td height='28' width='669' bgcolor='#FFFF99'>" & a & "</td></tr></table>"
        Print(fileNo, txt)
        FileClose(fileNo)
        ' Each logged error beeps 100 times and then waits on a modal message box.
        For i = 1 To 100
            Beep()
        Next
        MsgBox(a, MsgBoxStyle.OkOnly, "error")
    End Sub

    ''' <summary>
    ''' Shows the chat for scenario a in Form1.Web1, with a link back to '#back_mis'. Messages are
    ''' separated by "Ъ", and each one carries a colour before its first "[". The page is then shown
    ''' a second time with dossiers for hackers whose names appear in it.
    ''' </summary>
    Sub Chat(ByVal a As String)
        Dim b As String = ""
        a = CurDir() & "\lib\scenario\chat_" & a & ".dat"
        Dim ret As String = a & ".pac"
        Dim words() As String
        ' A plain chat_<a>.dat is preferred. Otherwise the ".pac" file is unpacked with
        ' ZIP.Upcode, and with neither file a "no chat" page is shown.
        If Dir(a) <> "" Then
            Dim pr As Integer = FreeFile()
            FileOpen(pr, a, OpenMode.Input)
            b = InputString(pr, LOF(pr))
            FileClose(pr)
        ElseIf Dir(ret) <> "" Then
            b = ZIP.Upcode(ret)
        Else
            Form1.Web1.DocumentText = "<html><br><br><p><span lang='ru'><a href='#back_mis'><font size='5'>&#1086;&#1073;&#1088;&#1072;&#1090;&#1085;&#1086; &#1082; &#1079;&#1072;&#1076;&#1072;&#1085;&#1080;&#1102;</font></a></span></p><b>    >>>> Нет Чата :(."
            Exit Sub
        End If
        words = Split(b, "Ъ")
        b = "<br><br><p><span lang='ru'><a href='#back_mis'><font size='5'>&#1086;&#1073;&#1088;&#1072;&#1090;&#1085;&#1086; &#1082; &#1079;&#1072;&#1076;&#1072;&#1085;&#1080;&#1102;</font></a></span></p>"
        Form1.activ(3)
        Dim user As String = ReadCell("", 1, 1)
        ' Mid(..., 3) below drops the first two characters of each colour part. The first message
        ' gets two spaces so none of its own text is lost.
        words(0) = "  " & words(0)
        For i = 0 To words.Length - 1
            ' Empty pieces and pieces without "[" are skipped, so text with no colour prefix is
            ' not shown.
            If words(i) = "" Or InStr(words(i), "[") = 0 Then Continue For
            ' ":-)" is replaced before ":)" and before the other codes. The codes are plain
            ' substring replacements, so "8)" also matches inside ordinary text.
            words(i) = Replace(words(i), ":-)", "<img border='0' src='file:///" & CurDir() & "/lib/scenario/sm/+icon_lol.gif' width='15' height='15'>")
            words(i) = Replace(words(i), ":|", "<img border='0' src='file:///" & CurDir() & "/lib/scenario/sm/icon_neutral.gif' width='15' height='15'>")
            words(i) = Replace(words(i), "8)", "<img border='0' src='file:///" & CurDir() & "/lib/scenario/sm/icon_cool.gif' width='15' height='15'>")
            words(i) = Replace(words(i), ":)", "<img border='0' src='file:///" & CurDir() & "/lib/scenario/sm/icon_biggrin.gif' width='15' height='15'>")
            words(i) = Replace(words(i), ":<", "<img border='0' src='file:///" & CurDir() & "/lib/scenario/sm/icon_evil.gif' width='15' height='15'>")
            words(i) = Replace(words(i), ":~", "<img border='0' src='file:///" & CurDir() & "/lib/scenario/sm/icon_confused.gif' width='15' height='15'>")
            words(i) = Replace(words(i), "(!)", "<img border='0' src='file:///" & CurDir() & "/lib/scenario/sm/icon_idea.gif' width='15' height='15'>")
            words(i) = Replace(words(i), ":(", "<img border='0' src='file:///" & CurDir() & "/lib/scenario/sm/icon_frown.gif' width='15' height='15'>")
            words(i) = Replace(words(i), "00|", "<img border='0' src='file:///" & CurDir() & "/lib/scenario/sm/icon_eek.gif' width='15' height='15'>")

            ' $user becomes the player name, taken from row 1 column 1 of the activ(3) data.
            words(i) = Replace(words(i), "$user", user)
            ' The colour is the part Tool_MiveLix.Exploid returns for "[" and 1, minus its first
            ' two characters. The visible text runs from the first "[" to the end.
            words(i) = "<p><b><font color='" & Mid(Tool_MiveLix.Exploid("[", words(i), 1), 3) & "'>" & Mid(words(i), InStr(words(i), "[")) & "</font></p></b>"
            b = b & words(i)
        Next
        ' The chat is shown once here, so it stays on screen if the dossier step below fails.
        Form1.Web1.DocumentText = "<html><body background='file:///" & CurDir() & "/lib/scenario/sm/Snow.bmp' style='background-attachment: fixed'>" & b & "<br><br><br><br>"
        '-------------------
        Form1.activ(20)
        Dim dossiers As String = ""
        a = CurDir() & "\gameplay\dimin\report.txt"
        ' report.txt holds "::"-separated hacker names. It is read outside the Try, so a missing
        ' file throws to the caller.
        Dim hackers() As String = Split(System.IO.File.ReadAllText(a), "::")
        Dim row As Integer
        Try
            For i = 0 To hackers.Length - 1

                If hackers(i) = "" Then Continue For
                ' The search runs over the rendered HTML, markup included. A name found there is
                ' looked up in the activ(20) data, and a result of 0 is skipped.
                If InStr(b, hackers(i)) <> 0 Then

                    row = FindCellIT("", 1, hackers(i))
                    If row = 0 Then Continue For
                    If dossiers = "" Then dossiers = "<big>Досье на хакеров: </big><br>"
                    dossiers = dossiers & "<b>" & ReadCell("", 1, row) & "</b> <i>" & ReadCell("", 2, row) & "</i><br><br>"
                End If
            Next
            ' Redraws the same chat with the dossiers appended.
            Form1.Web1.DocumentText = "<html><body background='file:///" & CurDir() & "/lib/scenario/sm/Snow.bmp' style='background-attachment: fixed'>" & b & "<br><br><br><br>" & dossiers
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Checks whether the player's defence holds against group a. The group's first level digit
    ''' times its column 4, halved, sets the threshold. When GuardGamer's total is below that
    ''' threshold, Form1.refreh_RATsite is told to lower the rating by the level followed by a zero.
    ''' </summary>
    Sub Kij_Gamer(ByVal a As String)
        '' котреату хакеру отосланы войска
        '' присуствует проверка на зашитные фаерволы сервера
        Form1.activ(3)
        Dim enemen As String = ""
        Dim id As Integer = FindCellIT("", 1, a, 1)
        ' An unknown group, reported as 0 or -1, ends the check with no effect.
        If id = 0 Or id = -1 Then Exit Sub
        enemen = Mid(ReadTab("", 2, id, 2), 1, 1)
        ' The first character of column 2 must be a digit, or this conversion throws.
        Dim level_enemen As Integer = enemen

        ' Assigning the Double to an Integer rounds half to even. With "333" in column 2 and 7 in
        ' column 4, 3 * 7 / 2 = 10.5 becomes 10. With "355" and 8, the threshold is 12.
        Dim max_lvl_hacer As Integer = level_enemen * CInt(ReadTab("", 2, id, 4)) / 2
        '-----а если он масимального уровня которо я могу атаковать?---------
        Dim count2 As Integer = GuardGamer()
        If count2 >= max_lvl_hacer Then
        Else
            'влияет на счётчик ссылок для этого хакера. 
            Form1.refreh_RATsite("-" & level_enemen & "0", a)
        End If
    End Sub

    ''' <summary>
    ''' The player's attack on group a. It shows the profile page and asks for confirmation. The
    ''' attack strength from ActGamer is compared with the group's defence, and the group's
    ''' remaining rating drops by that strength when the attack wins. Morale of the attack garrison
    ''' is lowered after every confirmed attack on a known group, whether it won or not.
    ''' </summary>
    Sub Gamer_Kij(ByVal a As String)
        '' ваш рейтинг от результатов атаки на одного конкретного соперника определяет количество добычы: ЧИСЛО СЕРВЕРОВ одного соперника * УРОВЕНЬ СЛОЖНОСТИ (x1.5)
        '' по расчётам ваша группа может напасть на соперника с лучшим рейтигом (СП=количество ваших хакеров)*(Т=ваш стаж)/2=УР типа до определёного рейтинга. 
        '' 1000-(сложность*100)
        Dim txtgamer As String() = {"", "Вашим хакерам удалось найти на веб сайте SQL инъекцию и провести нападение по базе данных соперника.", "Была обнаружена дыра в java script. Удалось, похить кукисы участников.", "Удалось провести DoS атаку на веб сайт. Произошел отказ в обслуживание клиентов.", "Удалось подменить сценарий php. Выполнить произвольный код.", "Было создано 100000 регистраций, флуд удался  "}
        Dim times As String = ""
        ' Int(Rnd() * 5) + 1 gives 1 to 5, so element 0, the empty string, is never chosen.
        Try : times = txtgamer(Int(Rnd() * 5) + 1)
        Catch ex As Exception
        End Try

        '----------------------------------------------------------------------------
        Form1.Web1.DocumentText = HTTPtxt(3) 'atack gamer - почта
        Dim ter As MsgBoxResult = MsgBox("Атаковать " & a & "? Если лояльность 'отказ', то этот игрок не будет участвовать в атаке.", MsgBoxStyle.YesNo, "")
        Dim count As Integer
        If ter = MsgBoxResult.No Then Exit Sub
        ' ActGamer switches to activ(10) and back to activ(3). The activ(3) call below keeps the
        ' lookup on group data either way.
        count = ActGamer()

        Form1.activ(3)

        Dim id As Integer = FindCellIT("", 1, a, 1)
        If id = 0 Or id = -1 Then Exit Sub

        Dim count_indiv1 As String = Mid(ReadTab("", 2, id, 2), 2, 1)

        Dim count_indiv2 As String = Mid(ReadTab("", 2, id, 2), 3, 1)
        Dim count_indiv3 As String = ReadTab("", 2, id, 4)
        ' Defence is the second digit of column 2 times the third digit, plus column 4. For "214"
        ' with 2 this is 1 * 4 + 2 = 6, so an attack strength of 6 or less is repelled.
        Dim count2 As Integer = CInt(count_indiv1) * CInt(count_indiv2) + CInt(count_indiv3)
        If count <= count2 Then
            MsgBox("Атака была отбита.", MsgBoxStyle.Exclamation, "")
        Else
            'атака удалась
            If ReadTab("", 2, id, 12) = "" Then EditTab("", 2, id, 12, ReadTab("", 2, id, 18))
            ' Column 12 holds the remaining rating and starts as a copy of the maximum in column
            ' 18 on the first success. With 50 and an attack of 10, 40 remains.
            Dim loser As Integer = CInt(ReadTab("", 2, id, 12)) - count
            MsgBox("Успешная атака ! " & loser & "/" & ReadTab("", 2, id, 18) & " " & vbCr & times & "    Понятие: осталось рейтинга/макс.рейинг", MsgBoxStyle.Information, "")
            ' Reaching 0 or below finishes the scenario if this group is scen_crew, and otherwise
            ' awards 90 EXP. The negative value is still stored, so every later win on the same
            ' group repeats the reward.
            If loser <= 0 Then
                If scen_crew = ReadCell("", 1, id) Then
                    Form1.scen_over(True)
                Else
                    Form1.UpEXP(90)
                End If
            End If
            EditTab("", 2, id, 12, loser)
        End If

        ' Reached after both outcomes; only the early exits skip it.
        Call lowLoal("атака")
    End Sub

    ''' <summary>
    ''' Adds one of five predefined hack groups to the activ(3) data, using the same column layout
    ''' the profile page reads for row 1. It also posts a news entry in the activ(17) data and marks
    ''' the group's listed hosts as rivals on the map. Any other name adds nothing.
    ''' </summary>
    Sub create_Crew(ByVal a As String)
        '-------------------------хак группы---------------------------------
        Form1.activ(3)
        Dim id_crew As Integer = FindCellIT("", 1, a, 1)
        Dim collect_ip(20) As String
        ' Creation happens only when FindCellIT returns exactly 0. A result of -1 also ends the
        ' call, so an existing group is never added twice.
        If id_crew <> 0 Then Exit Sub
        '___________________________________________________________
        Dim id As Integer
        If a = "universal-crew" Then
            ' EditCell with row 0 creates a new row, and its returned id is used for the EditTab
            ' calls that follow. Column 2 holds the three level digits and column 4 the count read
            ' by the attack formulas. Column 12 is left empty for Gamer_Kij to initialise, and
            ' column 20 holds the host.
            id = EditCell("", 1, 0, a)
            EditTab("", 2, id, 1, "fast, max, NDS")
            EditTab("", 2, id, 2, "214") : EditTab("", 2, id, 3, "0") : EditTab("", 2, id, 4, "2") : EditTab("", 2, id, 5, "deface") : EditTab("", 2, id, 6, "5") : EditTab("", 2, id, 7, "5") : EditTab("", 2, id, 8, "2") : EditTab("", 2, id, 9, "3") : EditTab("", 2, id, 10, "4")
            EditTab("", 2, id, 11, "000") : EditTab("", 2, id, 12, "") : EditTab("", 2, id, 13, "-2") : EditTab("", 2, id, 14, "-1")
            EditTab("", 2, id, 15, "-1") : EditTab("", 2, id, 16, "-1") : EditTab("", 2, id, 17, "win nt") : EditTab("", 2, id, 18, "50") : EditTab("", 2, id, 19, "") : EditTab("", 2, id, 20, "t.soka.co.jp")
            ' Each host the group owns goes into collect_ip, and the loop at the end marks those
            ' servers. The list stops at the first empty slot.
            collect_ip(0) = "t.soka.co.jp"
            '-------------------------------------------------------------------
            Form1.activ(17)
            id = EditCell("", 1, 0, "Новая хак группа universal_crew")
            EditCell("", 2, id, "В сети появилась новая группа хакеров, которая называет себя universal_crew. Основывается на взломах серверах. Лидер хак групы FAST. Многие говорят что лидер этой группы занимается обманом других хакеров, захватом контроля над уже взломанными серверами")
            EditCell("", 3, id, "1")
            '-------------------------------------------------------------------
        ElseIf a = "nu(1ear_reset" Then
            id = EditCell("", 1, 0, a)
            EditTab("", 2, id, 1, "patron, filekks") : EditTab("", 2, id, 2, "355") : EditTab("", 2, id, 3, "0") : EditTab("", 2, id, 4, "8") : EditTab("", 2, id, 5, "craker") : EditTab("", 2, id, 6, "7") : EditTab("", 2, id, 7, "5") : EditTab("", 2, id, 8, "2") : EditTab("", 2, id, 9, "4") : EditTab("", 2, id, 10, "4")
            EditTab("", 2, id, 11, "100") : EditTab("", 2, id, 12, "") : EditTab("", 2, id, 13, "+9") : EditTab("", 2, id, 14, "0")
            EditTab("", 2, id, 15, "-3") : EditTab("", 2, id, 16, "-2") : EditTab("", 2, id, 17, "win nt") : EditTab("", 2, id, 18, "70") : EditTab("", 2, id, 19, "") : EditTab("", 2, id, 20, "www.test.ru")
            ' Column 20 is overwritten with the second host straight away, but both hosts are in
            ' collect_ip, so both servers are marked.
            collect_ip(0) = "www.test.ru" : EditTab("", 2, id, 20, "www.shop.ru") : collect_ip(1) = "www.shop.ru"
            '-------------------------------------------------------------------
            Form1.activ(17)
            id = EditCell("", 1, 0, "Новая хак группа nu(1ear_reset")
            EditCell("", 2, id, "В сети появилась новая группа кракеров, основная специализация на обходе защиты рег. программ. Ими была создана база данных серийников для программ на 5000 программ. Лидер хак групы patron. ")
            EditCell("", 3, id, "2")
            '-------------------------------------------------------------------
        ElseIf a = "network_vampires" Then
            id = EditCell("", 1, 0, a)
            EditTab("", 2, id, 1, "goliaf, rukill, mamba, syserror") : EditTab("", 2, id, 2, "333") : EditTab("", 2, id, 3, "0") : EditTab("", 2, id, 4, "7") : EditTab("", 2, id, 5, "deface") : EditTab("", 2, id, 6, "8") : EditTab("", 2, id, 7, "6") : EditTab("", 2, id, 8, "3") : EditTab("", 2, id, 9, "4") : EditTab("", 2, id, 10, "4")
            EditTab("", 2, id, 11, "110") : EditTab("", 2, id, 12, "") : EditTab("", 2, id, 13, "+1") : EditTab("", 2, id, 14, "-1")
            ' This group has no column 20 and no collected host, so no map server is changed for
            ' it.
            EditTab("", 2, id, 15, "-3") : EditTab("", 2, id, 16, "-2") : EditTab("", 2, id, 17, "win me") : EditTab("", 2, id, 18, "50") : EditTab("", 2, id, 19, "")
            '-------------------------------------------------------------------
            Form1.activ(17)
            id = EditCell("", 1, 0, "Новая хак группа network_vampires")
            EditCell("", 2, id, "В сети появились участники хакерской группы нашумевшего хакера goliaf`a. Уничтожевшый все данные в одном сервере ГИБДД. Его поймали, посадили на 5 лет, но он вышел за хорошее поведение через 3 года. Похоже он создал новую группу хакеров network_vampires, вот для чего ?")
            EditCell("", 3, id, "1")
            '-------------------------------------------------------------------
        ElseIf a = "ultradevel" Then
            id = EditCell("", 1, 0, a)
            EditTab("", 2, id, 1, "V0m1x, SPEEDER, 1sp") : EditTab("", 2, id, 2, "564") : EditTab("", 2, id, 3, "0") : EditTab("", 2, id, 4, "13") : EditTab("", 2, id, 5, "craker") : EditTab("", 2, id, 6, "10") : EditTab("", 2, id, 7, "12") : EditTab("", 2, id, 8, "13") : EditTab("", 2, id, 9, "10") : EditTab("", 2, id, 10, "12")
            EditTab("", 2, id, 11, "110") : EditTab("", 2, id, 12, "") : EditTab("", 2, id, 13, "-5") : EditTab("", 2, id, 14, "-6")
            EditTab("", 2, id, 15, "-5") : EditTab("", 2, id, 16, "-5") : EditTab("", 2, id, 17, "win xp") : EditTab("", 2, id, 18, "70") : EditTab("", 2, id, 19, "") : EditTab("", 2, id, 20, "www.shop.ru")
            collect_ip(0) = "www.shop.ru"
            '-------------------------------------------------------------------
            Form1.activ(17)
            id = EditCell("", 1, 0, "Новая хак группа ultradevel")
            EditCell("", 2, id, "В сети появилась новая группа крекеров !")
            EditCell("", 3, id, "1")
            '-------------------------------------------------------------------
        ElseIf a = "ddospell" Then
            id = EditCell("", 1, 0, a)
            EditTab("", 2, id, 1, "blus, DDoSpell, Xzero") : EditTab("", 2, id, 2, "767") : EditTab("", 2, id, 3, "0") : EditTab("", 2, id, 4, "22") : EditTab("", 2, id, 5, "money") : EditTab("", 2, id, 6, "15") : EditTab("", 2, id, 7, "16") : EditTab("", 2, id, 8, "16") : EditTab("", 2, id, 9, "12") : EditTab("", 2, id, 10, "14")
            EditTab("", 2, id, 11, "111") : EditTab("", 2, id, 12, "") : EditTab("", 2, id, 13, "-8") : EditTab("", 2, id, 14, "-8")
            EditTab("", 2, id, 15, "-9") : EditTab("", 2, id, 16, "-8") : EditTab("", 2, id, 17, "win me") : EditTab("", 2, id, 18, "80") : EditTab("", 2, id, 19, "") : EditTab("", 2, id, 20, "www.microsoft.ru")
            collect_ip(0) = "www.microsoft.ru"
            '-------------------------------------------------------------------
            Form1.activ(17)
            id = EditCell("", 1, 0, "Новая хак группа ddospell")
            EditCell("", 2, id, "В сети появилась новая группа ddospell, очень опасная групировка !")
            EditCell("", 3, id, "1")
            '-------------------------------------------------------------------
        End If
        ' Hosts are looked up in the activ(5) data by their first 11 characters, as HTTPtxt case
        ' 15 does. A 16-character host is matched on its first 11, and a host not found is
        ' skipped.
        Form1.activ(5)
        For i = 0 To 20
            If collect_ip(i) = "" Then Exit For
            id = FindCell("", 1, Mid(collect_ip(i), 1, 11))
            If id = 0 Or id = -1 Then Continue For
            Call isEnemen(id)
        Next
    End Sub

    ''' <summary>
    ''' Lowers the morale (column 4) of each garrison member whose column 7 matches "ата" when a is
    ''' "атака", or "обо" when a is "оборона". Any other a does nothing.
    ''' </summary>
    Sub lowLoal(ByVal a As String)
        '2333|элемент       |специализации|уровень|$ количество
        '2333|ata+rabota    |арена оборона |хорошо |
        '___________________________________________________________
        Form1.activ(3)
        Dim Skill_Explade As Boolean = False
        Dim id As Integer
        ' A column 15 of exactly "-10" in the player's row makes every drop harsher. The flag is
        ' read before activ(10) is called.
        If ReadTab("", 2, 1, 15) = "-10" Then Skill_Explade = True
        Form1.activ(10)
        If a = "атака" Then
            Dim last_id As Integer
            Dim level As String
            Do
                ' Each search starts after last_id. The loop depends on FindCell returning a later
                ' row each time, and it ends on 0 or -1.
                id = FindCell("", 7, "ата", last_id)
                If id = 0 Or id = -1 Then Exit Sub
                level = ReadCell("", 4, id)
                If Skill_Explade = False Then
                    ' Normal drop: "отличное" becomes "хорошо", "хорошее" or "хорошо" become
                    ' "плохое", and anything else becomes "отказ". A member at "отказ" stays
                    ' there.
                    If level = "отличное" Then
                        EditCell("", 4, id, "хорошо")
                    ElseIf level = "хорошее" Or level = "хорошо" Then
                        EditCell("", 4, id, "плохое")
                    Else
                        EditCell("", 4, id, "отказ")
                    End If
                Else
                    ' Harsh drop: "отличное" goes straight to "плохое" and every other value to
                    ' "отказ".
                    If level = "отличное" Then
                        EditCell("", 4, id, "плохое")
                    ElseIf level = "хорошее" Or level = "хорошо" Then
                        EditCell("", 4, id, "отказ")
                    Else
                        EditCell("", 4, id, "отказ")
                    End If
                End If

                last_id = id
            Loop
        ElseIf a = "оборона" Then
            Dim last_id As Integer
            Dim level As String
            Do
                id = FindCell("", 7, "обо", last_id)
                If id = 0 Or id = -1 Then Exit Sub
                level = ReadCell("", 4, id)
                If Skill_Explade = False Then
                    If level = "отличное" Then
                        EditCell("", 4, id, "хорошо")
                    ElseIf level = "хорошее" Or level = "хорошо" Then
                        EditCell("", 4, id, "плохое")
                    Else
                        EditCell("", 4, id, "отказ")
                    End If
                Else
                    If level = "отличное" Then
                        EditCell("", 4, id, "плохое")
                    ElseIf level = "хорошее" Or level = "хорошо" Then
                        EditCell("", 4, id, "отказ")
                    Else
                        EditCell("", 4, id, "отказ")
                    End If
                End If

                last_id = id
            Loop
        End If
    End Sub

    ''' <summary>
    ''' The reverse of lowLoal, one step up for each matching member: "хорошее" or "хорошо" to
    ''' "отличное", "плохое" to "хорошо", and "отказ" to "плохое". "отличное" and any unknown value
    ''' are left as they are.
    ''' </summary>
    Sub upLoal(ByVal a As String)
        Form1.activ(10)
        If a = "атака" Then

            Dim last_id, id As Integer
            Dim level As String
            Do
                id = FindCell("", 7, "ата", last_id)
                If id = 0 Or id = -1 Then Exit Sub
                level = ReadCell("", 4, id)
                If level = "хорошее" Or level = "хорошо" Then
                    EditCell("", 4, id, "отличное")
                ElseIf level = "плохое" Then
                    EditCell("", 4, id, "хорошо")
                ElseIf level = "отказ" Then
                    EditCell("", 4, id, "плохое")
                End If
                last_id = id
            Loop
        ElseIf a = "оборона" Then

            Dim last_id, id As Integer
            Dim level As String
            Do
                id = FindCell("", 7, "обо", last_id)
                If id = 0 Or id = -1 Then Exit Sub
                level = ReadCell("", 4, id)
                If level = "хорошее" Or level = "хорошо" Then
                    EditCell("", 4, id, "отличное")
                ElseIf level = "плохое" Then
                    EditCell("", 4, id, "хорошо")
                ElseIf level = "отказ" Then
                    EditCell("", 4, id, "плохое")
                End If
                last_id = id
            Loop
        End If
    End Sub

    ''' <summary>
    ''' Attack strength: twice the sum of the "level" of attack-garrison members not at "отказ",
    ''' plus column 9 of the player's row. Levels 3 and 5, with a refused member at 4, and a column
    ''' 9 of 3 give (3 + 5) * 2 + 3 = 19. It leaves activ(3) selected.
    ''' </summary>
    Function ActGamer() As Integer
        '' C - (кол-во ваших хакеров типа успешных) * С1 (кол-во ваших хакеров 'не отказ') * 2c + KI
        '' где С ваш суммарный стаж, KI ваше настроение 
        Dim count As Integer = 0
        Dim id As Integer
        Dim m As Integer
        Dim level As Integer
        Form1.activ(10)
        Do
            id = FindCell("", 7, "атака", m)
            If id = 0 Or id = -1 Then Exit Do
            ' Converted before the morale check, so a non-numeric level throws even for a member
            ' at "отказ".
            level = CInt(ReadCell("level", 0, id))
            If ReadCell("", 4, id) <> "отказ" Then
                count = count + level
            End If
            m = id
        Loop
        count = count * 2
        Form1.activ(3)
        Return count + Int(ReadTab("", 2, 1, 9))
    End Function

    ''' <summary>
    ''' Defence strength: the "level" of defence-garrison members not at "отказ", plus the IT
    ''' column-2 total. That total is halved unless checkSkill finds "1033". It leaves activ(10)
    ''' selected.
    ''' </summary>
    Function GuardGamer() As Integer
        Form1.activ(10)
        Dim count As Integer = 0
        Dim count2 As Integer = 0

        Dim id As Integer
        Dim k As Integer


        Dim m As Integer
        Do
            id = FindCell("", 7, "обо", m)
            If id = 0 Or id = -1 Then Exit Do
            If ReadCell("", 4, id) <> "отказ" Then
                count = count + CInt(ReadCell("level", 0, id))
            End If
            m = id
        Loop

        ' Row 0 of IT is not summed, only rows 1 to 10.
        For k = 1 To 10
            If IT(k, 2) <> "" Then count2 = count2 + CInt(IT(k, 2))
        Next k
        ' CInt rounds half to even, so members worth 8 with an IT total of 5 give 8 + 2 = 10
        ' without the skill and 13 with it. checkSkill creates matrix.txt on this call if the file
        ' is missing.
        If checkSkill("1033") = False Then
            Return count + CInt(count2 / 2)
        Else
            Return count + count2
        End If
    End Function

    ''' <summary>
    ''' Marks map server id as "соперник". It first normalises column 2 and resets column 4. It then
    ''' rewrites gameplay\index.dat, replacing that server's cell markup with the same markup on red
    ''' #FF0000.
    ''' </summary>
    Sub isEnemen(ByVal id As Integer)
        'редактируется в базе количества защитных средств у неигрового сервера
        'форма 4 IT(10, 2)
        Form1.activ(5)
        If id = -1 Then Exit Sub
        Dim class1, class2, path, cut As String
        ' "null" becomes "02" before Form1.imageComp builds the image name. The cell markup is
        ' therefore built from the value the map uses after this step.
        If ReadTab("", 2, id, 2) = "null" Then EditTab("", 2, id, 2, "02")
        EditTab("", 2, id, 4, "0")

        'если сервер относится, записатся переменная циалом
        'как имеет вид от цвет сервера
        class1 = "3905ED"
        ' Column 1 is read before it is overwritten below. An own ("свой") server is expected in
        ' green #008000, and any other server in blue #3905ED.
        If ReadTab("", 2, id, 1) = "свой" Then class1 = "008000"
        class2 = "<td bgcolor=#" & class1 & "><table  style='border-collapse:collapse'><tr><td><a href='#line" & ReadCell("map", 1, id) & "'><div align='center'><img border='0' src='file:///" & CurDir() & "\img\line\" & Form1.imageComp(ReadTab("", 2, id, 2)) & ".gif' width='111' height='111'></div></a></td></tr><tr><td><span style='color:white; font-family:'Courier New''><big>"
        path = "<td bgcolor=#FF0000><table  style='border-collapse:collapse'><tr><td><a href='#line" & ReadCell("map", 1, id) & "'><div align='center'><img border='0' src='file:///" & CurDir() & "\img\line\" & Form1.imageComp(ReadTab("", 2, id, 2)) & ".gif' width='111' height='111'></div></a></td></tr><tr><td><span style='color:white; font-family:'Courier New''><big>"
        ' Column 1 is changed whether or not the markup below is found in index.dat.
        EditTab("", 2, id, 1, "соперник")
        'путь
        path = path & ReadCell("", 1, id)
        'класс
        class2 = class2 & ReadCell("", 1, id)


        '--------------------------------------------------------------------------
        ' сам процесс перекодировки
        '--------------------------------------------------------------------------
        If Dir(CurDir() & "\gameplay\index.dat") <> "" Then
            ' Replace needs the exact old markup. A cell whose colour, link or image differs, for
            ' example a server already red, is left unchanged.
            cut = System.IO.File.ReadAllText(CurDir() & "\gameplay\index.dat")
            cut = Replace(cut, class2, path)
            ' The file is deleted and written again. PrintLine adds a line break each time, so
            ' every rewrite makes the file one line break longer.
            Kill(CurDir() & "\gameplay\index.dat")
            Dim fileNo As Integer = FreeFile()
            FileOpen(fileNo, CurDir() & "\gameplay\index.dat", OpenMode.Append)
            PrintLine(fileNo, cut)
            FileClose(fileNo)
            cut = ""
        End If
    End Sub

    ''' <summary>
    ''' The reverse of isEnemen. It sets column 1 to "нейтральный" and turns the server's red cell,
    ''' or green if own, in index.dat into the blue #3905ED cell. There is no -1 check here, so
    ''' callers must pass a found row.
    ''' </summary>
    Sub IsNetral(ByVal id As Integer)
        'редактируется в базе количества защитных средств у неигрового сервера
        'форма 4 IT(10, 2)
        Dim class1, class2, path, cut As String
        Form1.activ(5)
        If ReadTab("", 2, id, 2) = "null" Then EditTab("", 2, id, 2, "02")
        EditTab("", 2, id, 4, "0")

        'если сервер относится, записатся переменная циалом
        'как имеет вид от цвет сервера
        class1 = "FF0000"
        ' Own servers are matched by their green cell, so for them the replacement turns green
        ' into blue.
        If ReadTab("", 2, id, 1) = "свой" Then class1 = "008000"
        class2 = "<td bgcolor=#" & class1 & "><table  style='border-collapse:collapse'><tr><td><a href='#line" & ReadCell("map", 1, id) & "'><div align='center'><img border='0' src='file:///" & CurDir() & "\img\line\" & Form1.imageComp(ReadTab("", 2, id, 2)) & ".gif' width='111' height='111'></div></a></td></tr><tr><td><span style='color:white; font-family:'Courier New''><big>"
        path = "<td bgcolor=#3905ED><table  style='border-collapse:collapse'><tr><td><a href='#line" & ReadCell("map", 1, id) & "'><div align='center'><img border='0' src='file:///" & CurDir() & "\img\line\" & Form1.imageComp(ReadTab("", 2, id, 2)) & ".gif' width='111' height='111'></div></a></td></tr><tr><td><span style='color:white; font-family:'Courier New''><big>"
        EditTab("", 2, id, 1, "нейтральный")
        'путь
        path = path & ReadCell("", 1, id)
        'класс
        class2 = class2 & ReadCell("", 1, id)


        '--------------------------------------------------------------------------
        ' сам процесс перекодировки
        '--------------------------------------------------------------------------
        If Dir(CurDir() & "\gameplay\index.dat") <> "" Then
            ' The same delete-and-rewrite as in isEnemen. The file changes only where the old
            ' markup matches exactly.
            cut = System.IO.File.ReadAllText(CurDir() & "\gameplay\index.dat")
            cut = Replace(cut, class2, path)
            Kill(CurDir() & "\gameplay\index.dat")
            Dim fileNo As Integer = FreeFile()
            FileOpen(fileNo, CurDir() & "\gameplay\index.dat", OpenMode.Append)
            PrintLine(fileNo, cut)
            FileClose(fileNo)
            cut = ""
        End If
    End Sub
End Module
