' Test_Run checks whether the row dir_ of table 2 meets the needs of the job chosen by code (1 to
' 12), and stores one message per problem or result in the same row of table 3. Each branch reads
' columns of row dir_ with ReadTab and follows the entries in columns 12 and 13 to rows found with
' FindCell. It also passes the column-6 value to Exploid with "-" to get site settings, and
' appends a marked message to result whenever a setting falls short. Every read of row dir_
' follows a call to activ(17), and every FindCell and read of row Q follows a call to activ(18).
' After all checks, columns 1 to 30 of row dir_ in table 3 are cleared and refilled in order from
' result. An exception before that step logs the parameters and leaves table 3 as it was.
Partial Public Class Form9
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' code selects one of twelve job branches. Any other value runs no branch, so only the account
    ''' check runs before the row is cleared and rewritten. dir_ is the row used for every read of
    ''' table 2 and every write to table 3.
    ''' </summary>
    Sub Test_Run(ByVal code As Integer, ByVal dir_ As Integer)
        ' test counts the messages and is the index of the last filled slot of result. Every
        ' append increments it first, so result(0) stays unused and messages fill slots from 1
        ' onward in the order they are found.
        Dim extern As String = "" : Dim material As String = "" : Dim test As Integer = 0
        ' result allows slots 1 to 30, and a 31st message would raise an index error into the
        ' Catch. deep holds up to seven values from the latest check group and each group
        ' overwrites it. Q holds the row returned by FindCell, and 0 and -1 are both treated as no
        ' match.
        Dim result(30) As String : Dim deep(7) As String : Dim Q As Integer
        ' This activ(17) comes before the two reads of row dir_ below, which sit outside the Try,
        ' matching every later read of that row.
        Call activ(17) 'esp.tmp
        Dim technical As String : Dim i, products As Integer 'test_run

        ' Returning here also skips the clearing step, so table 3 keeps whatever an earlier run
        ' wrote for this row.
        If ReadTab("", 2, dir_, 6) = "error:" Then Exit Sub 'не включен компьютер
        ' Any value other than "False" in column 3 adds the account message, an empty column
        ' included. Because it is checked first, it always takes result(1) when present. This line
        ' is outside the Try, so an exception here is not handled by this method's Catch.
        If ReadTab("", 2, dir_, 3) <> "False" Then test += 1 : result(test) = "(!) Учётная запись отключена !"
        Try
            ' Job 1 checks the FTP entry, the SQL column and two required materials.
            If code = 1 Then
                Call activ(17)
                ' Q is reset to 0 so that an empty column 12 skips FindCell and falls through to
                ' the "need FTP" message. deep is not read in that case because the Else is
                ' skipped.
                extern = ReadTab("", 2, dir_, 12) : Q = 0
                If extern <> "" Then
                    Call activ(18)
                    Q = FindCell("", 1, extern) 'esp.tmp
                    ' The row found for the entry must have at least 6 characters in column 1 and
                    ' at least 10 in column 2. The tests are joined by Or, so a 5-character column
                    ' 1 adds the warning even when column 2 is long.
                    If Len(ReadTab("", 2, Q, 1)) < 6 Or Len(ReadTab("", 2, Q, 2)) < 10 Then test += 1 : result(test) = "(@) не безопасный логин или пароль в FTP"
                    ' Columns 3 to 6 of row Q go into deep(1) to deep(4). The first three are
                    ' compared with the text "False", and the fourth is converted with CInt as a
                    ' size.
                    deep(1) = ReadTab("", 2, Q, 3) : deep(2) = ReadTab("", 2, Q, 4) : deep(3) = ReadTab("", 2, Q, 5) : deep(4) = ReadTab("", 2, Q, 6)
                End If
                If Q = 0 Or Q = -1 Then
                    test += 1 : result(test) = "(!) мне для работы нужен FTP !!!"
                Else
                    If deep(1) = "False" Then test += 1 : result(test) = "(!) Не могу работать с FTP, мои файлы не закачиваются на сервер"
                    If deep(2) = "False" Then test += 1 : result(test) = "(!) Не могу скачать файл с FTP, как мне работать ?"
                    If deep(3) = "False" Then test += 1 : result(test) = "(-) FTP забит доверху файлами, а удалить их я не могу !"
                    ' CInt throws on an empty or non-numeric deep(4), which jumps to the Catch and
                    ' drops every message gathered so far. Example: "800" is under 1000 and adds
                    ' the quota hint, while "1000" passes.
                    If CInt(deep(4)) < 1000 Then test += 1 : result(test) = "(?) FTP мал размер, для моих файлов, можно увеличить квоту ?"
                End If
                ' Only an empty column 11 counts as missing; any text in it passes.
                Call activ(17) : If ReadTab("", 2, dir_, 11) = "" Then test += 1 : result(test) = "(!) Мне нужен SQL сервер - новая БД"
                material = "материалы для производства катона"
                ' Columns 8 and 9 are both tried after LTrim on the column value. The match is
                ' exact, so extra text after the name fails. The string returned by test_material
                ' is stored as the message.
                If LTrim(ReadTab("", 2, dir_, 8)) = material Or LTrim(ReadTab("", 2, dir_, 9)) = material Then
                    test += 1 : result(test) = test_material(material)
                Else
                    test += 1 : result(test) = "(!) Нет материала для производство картона"
                End If
                ' This material begins with a space. The comparison trims both sides, but
                ' test_material receives the string with its leading space.
                Call activ(17) : material = " краденые номера кредитных карт"
                If LTrim(ReadTab("", 2, dir_, 8)) = LTrim(material) Or LTrim(ReadTab("", 2, dir_, 9)) = LTrim(material) Then
                    test += 1 : result(test) = test_material(material)
                Else
                    test += 1 : result(test) = "(!) Нужны номера краденных кредитных карт"
                End If
            ElseIf code = 2 Then
                ' Column 6 is treated as a closed site when it is "откл" or empty. Otherwise
                ' Exploid is called on it with "-" and positions 2 to 8, filling deep(1) to
                ' deep(7).
                Call activ(17) : extern = ReadTab("", 2, dir_, 6)
                If extern = "откл" Or extern = "" Then         'esp.tmp1
                    test += 1 : result(test) = "(!) для работы требуется открыть сайт."
                Else
                    deep(1) = Exploid("-", extern, 2) : deep(2) = Exploid("-", extern, 3) : deep(3) = Exploid("-", extern, 4) : deep(4) = Exploid("-", extern, 5)
                    deep(5) = Exploid("-", extern, 6) : deep(6) = Exploid("-", extern, 7) : deep(7) = Exploid("-", extern, 8)
                    If deep(1) = "False" Then test += 1 : result(test) = "(?) мой веб-сайт без сценариев php "
                    If deep(2) = "True" Then test += 1 : result(test) = "(@) Я думаю что мой веб сайт не безопасен "
                    If deep(3) = "False" Then test += 1 : result(test) = "(@) Я думаю, что можно отключить некоторые привилегии для моей безопасности"
                    If deep(4) = "False" Then test += 1 : result(test) = "(-) А XML, где он, мне трудно работать"
                    ' Only the first four characters of deep(5) are compared, so any text after
                    ' "True" still matches.
                    If Mid(deep(5), 1, 4) = "True" Then test += 1 : result(test) = "(`) MySQL мне не нужен"
                    If deep(6) = "" Then test += 1 : result(test) = "(@) Мои веб страницы следует защитить более надёжным способом.  "
                    ' deep(7) must be at least 50 here. As with the FTP quota, a non-numeric value
                    ' throws into the Catch.
                    If CInt(deep(7)) < 50 Then test += 1 : result(test) = "(-) Мало места под веб сайт, требуется минимум 50 Мб"
                End If
                material = "готовый картон"
                If LTrim(ReadTab("", 2, dir_, 8)) = material Or LTrim(ReadTab("", 2, dir_, 9)) = material Then
                    test += 1 : result(test) = test_material(material)
                Else
                    test += 1 : result(test) = "(!) Нет готового картона"
                End If
                ' The column-13 entry is looked up with FindCell after activ(18).
                Call activ(17) : extern = ReadTab("", 2, dir_, 13)
                Call activ(18) : Q = FindCell("", 1, extern) 'esp.tmp
                ' The login-length check on column 1 of row Q runs before Q is validated, so it
                ' also runs when nothing was found.
                If Len(ReadTab("", 2, Q, 1)) < 6 Then test += 1 : result(test) = "(@) не безопасный логин или пароль"
                ' For these rows, column 2 goes through CInt against a minimum, column 3 is
                ' compared with "anti-spam" or "private", and column 4 with "POP" or "SMTP".
                deep(1) = ReadTab("", 2, Q, 2) : deep(2) = ReadTab("", 2, Q, 3) : deep(3) = ReadTab("", 2, Q, 4) 'esp.tmp
                ' An empty column 13 also counts as having no mailbox here, in addition to Q being
                ' 0 or -1.
                If Q = 0 Or Q = -1 Or extern = "" Then
                    test += 1 : result(test) = "(!) мне для работы нужен почтовый ящик !!!"
                Else
                    If deep(3) <> "POP" Then test += 1 : result(test) = "(-) Из-за большого количества почты долго приходится ждать закачку всех писем. Включи POP. "
                    If CInt(deep(1)) < 100 Then test += 1 : result(test) = "(-) Мало места для почты. Мне надо как минимум 100 Мб."
                    If deep(2) <> "anti-spam" Then test += 1 : result(test) = "(-) Меня завалило Спамом, помогите !"
                End If
            ElseIf code = 3 Then
                ' technical starts empty. If no radio button sets it, the job's result line is
                ' just "(#) " with nothing after it.
                technical = ""
                ' The message below treats "???or???" in Tech(1, 0) as neither base studied. In
                ' that case the radio buttons are not examined at all.
                If Tech(1, 0) = "???or???" Then
                    test += 1 : result(test) = "(!) следует изучить основу вируса троян или червяк"
                Else
                    ' Tech(1, 1) is read by position, and its first character gives the level for
                    ' RadioButton3.
                    If RadioButton3.Checked = True Then
                        If Mid(Tech(1, 1), 1, 1) = "1" Then
                            technical = "tnon"
                        ElseIf Mid(Tech(1, 1), 1, 1) = "2" Then
                            technical = "tmin"
                        Else
                            test += 1 : result(test) = "(!) Изучите вирус трояна"
                        End If
                    End If
                    If RadioButton4.Checked = True Then
                        ' Mid without a length returns everything from position 4. This test
                        ' therefore matches only when Tech(1, 1) is exactly four characters and
                        ' ends in the level digit. If RadioButton3 and RadioButton4 are both
                        ' checked, this assignment replaces the one above.
                        If Mid(Tech(1, 1), 4) = "1" Then
                            technical = "wnon"
                        ElseIf Mid(Tech(1, 1), 4) = "2" Then
                            technical = "wmin"
                        Else
                            test += 1 : result(test) = "(!) Изучите вирус черья"
                        End If
                    End If
                    ' With Tech(2, 1) = "2" this branch adds a message and leaves technical as set
                    ' above, which is empty unless another button set it. Any other level gives
                    ' "dnon".
                    If RadioButton5.Checked = True Then
                        If Tech(2, 1) = "2" Then
                            test += 1 : result(test) = "(!) Нельзя создавать злобный вирус если не изучено хотя бы две маскировки"
                        Else
                            technical = "dnon"
                        End If
                    End If
                End If
                ' Level "1" and any level not listed leave technical unchanged. Example:
                ' RadioButton3, Tech(1, 1) starting with "1" and Tech(2, 1) = "1" give "(#) tnon".
                ' Level "0" adds a message and also leaves technical unchanged.
                If Tech(2, 1) = "0" Then
                    test += 1 : result(test) = "(!) следует изучить маскировку вируса"
                ElseIf Tech(2, 1) = "2" Then
                    ' The two Replace calls chain. With level "2", "tnon" becomes "tmin" and then
                    ' "tsps", and "tmin" becomes "tsps", so either starting level ends in "sps";
                    ' levels "3" and "4" end in "max" and "ove" the same way.
                    technical = Replace(technical, "non", "min") : technical = Replace(technical, "min", "sps")
                ElseIf Tech(2, 1) = "3" Then
                    ' With level "3", "dnon" from RadioButton5 becomes "dmin" and then "dmax".
                    technical = Replace(technical, "non", "min") : technical = Replace(technical, "min", "max")
                ElseIf Tech(2, 1) = "4" Then
                    technical = Replace(technical, "non", "min") : technical = Replace(technical, "min", "ove")
                End If
                ' This line is added on every job-3 run, even after error messages about missing
                ' studies.
                test += 1 : result(test) = "(#) " + technical
                Call activ(17)
                extern = ReadTab("", 2, dir_, 12) 'esp.tmp
                Call activ(18)
                ' Unlike job 1, FindCell runs even when column 12 is empty. The login-length check
                ' then reads row Q whatever it is, and the empty case is only caught by the extern
                ' = "" test below.
                Q = FindCell("", 1, extern) 'esp.tmp
                If Len(ReadTab("", 2, Q, 1)) < 6 Or Len(ReadTab("", 2, Q, 2)) < 10 Then test += 1 : result(test) = "(@) не безопасный логин или пароль в FTP"
                deep(1) = ReadTab("", 2, Q, 3) : deep(2) = ReadTab("", 2, Q, 4) : deep(3) = ReadTab("", 2, Q, 5) : deep(4) = ReadTab("", 2, Q, 6)
                If Q = 0 Or Q = -1 Or extern = "" Then
                    test += 1 : result(test) = "(!) мне для работы нужен FTP !!!"
                Else
                    If deep(1) = "False" Then test += 1 : result(test) = "(!) Не могу работать с FTP, мои файлы не закачиваются на сервер"
                    If deep(2) = "False" Then test += 1 : result(test) = "(!) Не могу скачать файл с FTP, как мне работать ?"
                    If deep(3) = "False" Then test += 1 : result(test) = "(-) FTP забит доверху файлами, а удалить их я не могу !"
                    ' Job 3 needs a quota of 2500, against 1000 for job 1.
                    If CInt(deep(4)) < 2500 Then test += 1 : result(test) = "(?) FTP мал размер, для моих файлов, можно увеличить квоту ?"
                End If
                Call activ(17) : If ReadTab("", 2, dir_, 11) = "" Then test += 1 : result(test) = "(!) Мне нужен SQL сервер - новая БД"
                Call activ(17) : extern = ReadTab("", 2, dir_, 7)
                ' An empty column 7 and the text "Без принтера" both add the printer message.
                If extern = "" Or extern = "Без принтера" Then test += 1 : result(test) = "(!) принтер, где принтер ? "
            ElseIf code = 4 Then
                material = "вирус"
                ' Mid with Len(material) compares only the start of the trimmed column, so any
                ' name beginning with "вирус" passes. test_material then receives the prefix, not
                ' the full column text.
                If Mid(LTrim(ReadTab("", 2, dir_, 8)), 1, Len(material)) = material Or Mid(LTrim(ReadTab("", 2, dir_, 9)), 1, Len(material)) = material Then
                    test += 1 : result(test) = test_material(material)
                Else
                    test += 1 : result(test) = "(!) мне нужны готовые вирусы"
                End If
                Call activ(17) : extern = ReadTab("", 2, dir_, 6)
                If extern = "откл" Or extern = "" Then         'esp.tmp1
                    test += 1 : result(test) = "(!) для работы требуется открыть сайт."
                Else
                    deep(1) = Exploid("-", extern, 2) : deep(2) = Exploid("-", extern, 3) : deep(3) = Exploid("-", extern, 4) : deep(4) = Exploid("-", extern, 5)
                    deep(5) = Exploid("-", extern, 6) : deep(6) = Exploid("-", extern, 7) : deep(7) = Exploid("-", extern, 8)
                    If deep(1) = "False" Then test += 1 : result(test) = "(-) мне нужны PHP сценарии"
                    If deep(2) = "True" Then test += 1 : result(test) = "(@) Я думаю что мой веб сайт не безопасен "
                    If deep(3) = "False" Then test += 1 : result(test) = "(@) Я думаю, что можно отключить некоторые привилегии для моей безопасности"
                    ' Here deep(4) = "True" adds a hint, the reverse of job 2 where "False" does.
                    If deep(4) = "True" Then test += 1 : result(test) = "(`) XML мне не нужен."
                    If Mid(deep(5), 1, 4) = "True" Then test += 1 : result(test) = "(`) MySQL мне не нужен"
                    If deep(6) = "" Then test += 1 : result(test) = "(@) Мои веб страницы следует защитить более надёжным способом.  "
                    If CInt(deep(7)) < 100 Then test += 1 : result(test) = "(-) Мало места под веб сайт, требуется минимум 100 Мб"
                    ' The blank-CD and mail checks sit inside the Else of the site check. A closed
                    ' site therefore skips both and adds only the site message.
                    material = "чистые cd"
                    If LTrim(ReadTab("", 2, dir_, 8)) = material Or LTrim(ReadTab("", 2, dir_, 9)) = material Then
                        test += 1 : result(test) = test_material(material)
                    Else
                        test += 1 : result(test) = "(!) мне нужны чистые диски"
                    End If
                    Call activ(17) : extern = ReadTab("", 2, dir_, 13)
                    Call activ(18) : Q = FindCell("", 1, extern) 'esp.tmp
                    If Len(ReadTab("", 2, Q, 1)) < 6 Then test += 1 : result(test) = "(@) не безопасный логин или пароль у Mail"
                    deep(1) = ReadTab("", 2, Q, 2) : deep(2) = ReadTab("", 2, Q, 3) : deep(3) = ReadTab("", 2, Q, 4) 'esp.tmp
                    ' Only Q is tested here, so an empty column 13 is passed to FindCell and
                    ' judged by what it returns.
                    If Q = 0 Or Q = -1 Then
                        test += 1 : result(test) = "(!) мне для работы нужен почтовый ящик !!!"
                    Else
                        If CInt(deep(1)) < 500 Then test += 1 : result(test) = "(-) Мало места для почты. Мне надо как минимум 500 Мб."
                        If deep(2) <> "anti-spam" Then test += 1 : result(test) = "(-) Меня завалило Спамом, помогите !"
                    End If
                End If
            ElseIf code = 5 Then
                ' Same pattern as job 1: Q preset to 0, and FindCell called only for a non-empty
                ' column 12.
                Call activ(17) : extern = ReadTab("", 2, dir_, 12) : Q = 0
                If extern <> "" Then    'esp.tmp1
                    Call activ(18)
                    Q = FindCell("", 1, extern) 'esp.tmp
                    If Len(ReadTab("", 2, Q, 1)) < 6 Or Len(ReadTab("", 2, Q, 2)) < 10 Then test += 1 : result(test) = "(@) не безопасный логин или пароль для FTP"
                    deep(1) = ReadTab("", 2, Q, 3) : deep(2) = ReadTab("", 2, Q, 4) : deep(3) = ReadTab("", 2, Q, 5) : deep(4) = ReadTab("", 2, Q, 6)
                End If
                If Q = 0 Or Q = -1 Then
                    test += 1 : result(test) = "(!) мне для работы нужен FTP !!!"
                Else
                    If deep(1) = "False" Then test += 1 : result(test) = "(!) Не могу работать с FTP, мои файлы не закачиваются на сервер"
                    If deep(2) = "False" Then test += 1 : result(test) = "(!) Не могу скачать файл с FTP, как мне работать ?"
                    If deep(3) = "False" Then test += 1 : result(test) = "(-) FTP забит доверху файлами, а удалить их я не могу !"
                    ' Job 5 needs a quota of 6000.
                    If CInt(deep(4)) < 6000 Then test += 1 : result(test) = "(?) FTP мал размер, для моих файлов, можно увеличить квоту до 6000 мб"
                End If
                Call activ(17) : If ReadTab("", 2, dir_, 11) = "" Then test += 1 : result(test) = "(!) Мне нужен SQL сервер - новая БД"
                Call activ(17) : extern = ReadTab("", 2, dir_, 13)
                Call activ(18) : Q = FindCell("", 1, extern) 'Mail?
                If Len(ReadTab("", 2, Q, 1)) < 6 Then test += 1 : result(test) = "(@) не безопасный логин или пароль y Mail"
                deep(1) = ReadTab("", 2, Q, 2) : deep(2) = ReadTab("", 2, Q, 3) : deep(3) = ReadTab("", 2, Q, 4) 'Mail?
                If Q = 0 Or Q = -1 Then
                    test += 1 : result(test) = "(!) мне для работы нужен почтовый ящик !!!"
                Else
                    ' Here the protocol must be "SMTP", unlike jobs 2, 11 and 12, which expect
                    ' "POP".
                    If deep(3) <> "SMTP" Then test += 1 : result(test) = "(?) старые почтовые клиенты не поддерживают протокол POP. "
                    If CInt(deep(1)) < 1000 Then test += 1 : result(test) = "(-) Мало места для почты. Мне надо как минимум 1000 Мб."
                    ' The column-3 value must be exactly "private"; "anti-spam" or an empty value
                    ' adds the message.
                    If deep(2) <> "private" Then test += 1 : result(test) = "(-) Эй, мне нужен почтовый ящик только для писем моих друзей !"
                End If
                Call activ(17) : extern = ReadTab("", 2, dir_, 7)
                If extern = "" Or extern = "Без принтера" Then test += 1 : result(test) = "(!) Мне нужен сетевой принтер !"
                ' Tech(3, 0) = "???+???" means neither part is known. Otherwise products comes
                ' from Tech(3, 1).
                If Tech(3, 0) = "???+???" Then
                    test += 1 : result(test) = "(!) следует изучить декомпеляторы"
                Else
                    products = 0
                    ' The ElseIf chain stops at the first hit, and the third character is read
                    ' only when the first is neither "1" nor "2". Example: "2+1" gives 10, not 15;
                    ' "0+2" gives 10; a value matching nothing gives "(#) 0".
                    If Mid(Tech(3, 1), 1, 1) = "1" Then
                        products += 5
                    ElseIf Mid(Tech(3, 1), 1, 1) = "2" Then
                        products += 10
                    ElseIf Mid(Tech(3, 1), 3, 1) = "1" Then
                        products += 5
                    ElseIf Mid(Tech(3, 1), 3, 1) = "2" Then
                        products += 10
                    End If
                    test += 1 : result(test) = "(#) " + CStr(products)
                End If

            ElseIf code = 6 Then 'cracker
                ' Job 6 needs blank CDs, a ready crack, a site, a mailbox and a known language
                ' level.
                material = "чистые cd"
                If LTrim(ReadTab("", 2, dir_, 8)) = material Or LTrim(ReadTab("", 2, dir_, 9)) = material Then
                    test += 1 : result(test) = test_material(material)
                Else
                    test += 1 : result(test) = "(!) мне нужны чистые диски"
                End If
                Call activ(17)
                material = "crack"
                ' Prefix match as in job 4, so column text such as "crack" followed by more
                ' characters passes.
                If Mid(LTrim(ReadTab("", 2, dir_, 8)), 1, Len(material)) = material Or Mid(LTrim(ReadTab("", 2, dir_, 9)), 1, Len(material)) = material Then
                    test += 1 : result(test) = test_material(material)
                Else
                    test += 1 : result(test) = "(!) мне нужны готовые креки"
                End If
                Call activ(17) : extern = ReadTab("", 2, dir_, 6)
                If extern = "откл" Or extern = "" Then         'esp.tmp1
                    test += 1 : result(test) = "(!) для работы требуется открыть сайт."
                Else
                    deep(1) = Exploid("-", extern, 2) : deep(2) = Exploid("-", extern, 3) : deep(3) = Exploid("-", extern, 4) : deep(4) = Exploid("-", extern, 5)
                    deep(5) = Exploid("-", extern, 6) : deep(6) = Exploid("-", extern, 7) : deep(7) = Exploid("-", extern, 8)
                    ' This job wants PHP off, so deep(1) = "True" adds the message.
                    If deep(1) = "True" Then test += 1 : result(test) = "(-) мне не нужны PHP сценарии"
                    If deep(4) = "False" Then test += 1 : result(test) = "(!) XML мне нужен, срочно !."
                    If Mid(deep(5), 1, 4) = "True" Then test += 1 : result(test) = "(`) MySQL мне не нужен"
                    If deep(6) = "" Then test += 1 : result(test) = "(@) Мои веб страницы следует защитить более надёжным способом.  "
                    If CInt(deep(7)) < 100 Then test += 1 : result(test) = "(-) Мало места под веб сайт, требуется минимум 100 Мб"
                End If
                Call activ(17) : extern = ReadTab("", 2, dir_, 13)
                Call activ(18) : Q = FindCell("", 1, extern)
                If Len(ReadTab("", 2, Q, 1)) < 6 Then test += 1 : result(test) = "(@) не безопасный логин или пароль y Mail"
                deep(1) = ReadTab("", 2, Q, 2) : deep(2) = ReadTab("", 2, Q, 3) : deep(3) = ReadTab("", 2, Q, 4)
                If Q = 0 Or Q = -1 Or extern = "" Then
                    test += 1 : result(test) = "(!) мне для работы нужен почтовый ящик !!!"
                Else
                    ' The mailbox minimum tested here is 500.
                    If CInt(deep(1)) < 500 Then test += 1 : result(test) = "(-) Мало места для почты. Мне надо как минимум 1000 Мб."
                    If deep(2) <> "anti-spam" Then test += 1 : result(test) = "(-) мой ящик полон спама !"
                End If
                ' Tech(5, 0) = "???" means no language is known, and in that case no income line
                ' is added.
                If Tech(5, 0) = "???" Then
                    test += 1 : result(test) = "(!) следует знать некоторые языки програмирования"
                Else
                    ' Income is ten per language level. Example: Tech(5, 1) = "3" gives "(#) 30".
                    products = 0 : products = CInt(Tech(5, 1)) * 10
                    test += 1 : result(test) = "(#) " + CStr(products)
                End If

            ElseIf code = 7 Then 'вор-одиночка
                ' products sums two optional parts: Tech(4, 1) times 20 and Tech(5, 1) times 10. A
                ' missing part adds a hint and contributes nothing. Example: "2" and "3" give 40 +
                ' 30 = "(#) 70", and both missing give "(#) 0" with two hints.
                products = 0
                If Tech(4, 0) = "???" Then
                    test += 1 : result(test) = "(`) Вы можете заработать больше если включите в проект обход защиты"
                Else
                    products += CInt(Tech(4, 1)) * 20
                End If
                If Tech(5, 0) = "???" Then
                    test += 1 : result(test) = "(`) Вы можете заработать больше если включите в проект знание языков"
                Else
                    products += CInt(Tech(5, 1)) * 10
                End If
                ' The income line is appended before the site, material and mail checks, so it
                ' comes earlier in result than their messages.
                test += 1 : result(test) = "(#) " + CStr(products)
                Call activ(17) : extern = ReadTab("", 2, dir_, 6)
                ' "откл" and an empty column 6 both count as a closed site.
                If extern = "откл" Or extern = "" Then 'esp.tmp1
                    test += 1 : result(test) = "(!) для работы требуется открыть сайт."
                Else
                    deep(1) = Exploid("-", extern, 2) : deep(2) = Exploid("-", extern, 3) : deep(3) = Exploid("-", extern, 4) : deep(4) = Exploid("-", extern, 5)
                    deep(5) = Exploid("-", extern, 6) : deep(6) = Exploid("-", extern, 7) : deep(7) = Exploid("-", extern, 8)
                    If deep(1) = "False" Then test += 1 : result(test) = "(!) мне нужны PHP сценарии"
                    ' In this job deep(2) must be "True", the reverse of job 2, where "True" adds
                    ' a warning.
                    If deep(2) = "False" Then test += 1 : result(test) = "(-) Че, за маза факер. Global переменные (?x=txt) не принимают значение, включи Register_Globals."
                    If deep(4) = "False" Then test += 1 : result(test) = "(!) XML мне нужен, в обязательном порядке."
                    ' The "Fals" prefix matches the first four characters of "False", so any
                    ' deep(5) starting with it asks for MySQL.
                    If Mid(deep(5), 1, 4) = "Fals" Then test += 1 : result(test) = "(-) MySQL мне нужен срочно, для веб сайта."
                    If deep(6) = "" Then test += 1 : result(test) = "(@) Мои веб страницы следует защитить более надёжным способом.  "
                    If CInt(deep(7)) < 100 Then test += 1 : result(test) = "(-) Мало места под веб сайт, требуется минимум 100 Мб"
                End If
                material = "crack"
                ' Same "crack" prefix test as job 6.
                If Mid(LTrim(ReadTab("", 2, dir_, 8)), 1, Len(material)) = material Or Mid(LTrim(ReadTab("", 2, dir_, 9)), 1, Len(material)) = material Then
                    test += 1 : result(test) = test_material(material)
                Else
                    test += 1 : result(test) = "(!) мне нужны чистые готовые креки "
                End If
                Call activ(17) : extern = ReadTab("", 2, dir_, 13)
                Call activ(18) : Q = FindCell("", 1, extern)
                If Len(ReadTab("", 2, Q, 1)) < 6 Then test += 1 : result(test) = "(@) не безопасный логин или пароль y Mail"
                deep(1) = ReadTab("", 2, Q, 2) : deep(2) = ReadTab("", 2, Q, 3) : deep(3) = ReadTab("", 2, Q, 4)
                If Q = 0 Or Q = -1 Or extern = "" Then
                    test += 1 : result(test) = "(!) мне для работы нужен почтовый ящик !!!"
                Else
                    ' The mailbox minimum tested here is 500.
                    If CInt(deep(1)) < 500 Then test += 1 : result(test) = "(-) Мало места для почты. Мне надо как минимум 1000 Мб."
                    If deep(2) <> "anti-spam" Then test += 1 : result(test) = "(-) мой ящик полон спама !"
                End If


            ElseIf code = 8 Then 'террорист
                ' products adds Tech(6, 1), Tech(13, 1) and Tech(9, 1), each times 10. Only the
                ' missing platform is marked with "(!)"; the other two add "(`)" hints.
                products = 0
                If Tech(6, 0) = "???" Then
                    test += 1 : result(test) = "(!) требуется платформа"
                Else
                    products += CInt(Tech(6, 1)) * 10
                End If
                ' Any Tech(8, 1) other than "1", an empty value included, gives "(u) 10".
                If Tech(8, 0) = "???" Then
                    test += 1 : result(test) = "(`) Ускоритель может ускорить ваш проект"
                ElseIf Tech(8, 1) = "1" Then
                    test += 1 : result(test) = "(u) 5"
                Else
                    test += 1 : result(test) = "(u) 10"
                End If
                ' Example: Tech(6, 1) = "1", Tech(13, 1) = "2" and Tech(9, 0) = "???" give 10 + 20
                ' = "(#) 30", plus the virus hint.
                If Tech(13, 0) = "???" Then
                    test += 1 : result(test) = "(`) Элементы activex могут увеличить доход"
                Else
                    products += CInt(Tech(13, 1)) * 10
                End If
                If Tech(9, 0) = "???" Then
                    test += 1 : result(test) = "(`) Включение вирусов могут увеличить доход"
                Else
                    products += CInt(Tech(9, 1)) * 10
                End If
                test += 1 : result(test) = "(#) " + CStr(products)

                Call activ(17) : extern = ReadTab("", 2, dir_, 12) 'esp.tmp
                Call activ(18) : Q = FindCell("", 1, extern) 'esp.tmp
                If Len(ReadTab("", 2, Q, 1)) < 6 Or Len(ReadTab("", 2, Q, 2)) < 10 Then test += 1 : result(test) = "(@) не безопасный логин или пароль в FTP"
                deep(1) = ReadTab("", 2, Q, 3) : deep(2) = ReadTab("", 2, Q, 4) : deep(3) = ReadTab("", 2, Q, 5) : deep(4) = ReadTab("", 2, Q, 6)
                If Q = 0 Or Q = -1 Or extern = "" Then
                    test += 1 : result(test) = "(!) мне для работы нужен FTP !!!"
                Else
                    If deep(1) = "False" Then test += 1 : result(test) = "(!) Не могу работать с FTP, мои файлы не закачиваются на сервер"
                    If deep(2) = "False" Then test += 1 : result(test) = "(!) Не могу скачать файл с FTP, как мне работать ?"
                    If deep(3) = "False" Then test += 1 : result(test) = "(-) FTP забит доверху файлами, а удалить их я не могу !"
                    ' The quota tested here is 1500.
                    If CInt(deep(4)) < 1500 Then test += 1 : result(test) = "(-) FTP мал размер, для моих файлов, можно увеличить квоту до 6000 мб"
                End If
                Call activ(17) : If ReadTab("", 2, dir_, 11) = "" Then test += 1 : result(test) = "(!) Мне нужен SQL сервер - новая БД"

            ElseIf code = 9 Then 'ДДоС атака

                ' Unlike job 8, a Tech(12, 1) other than "1" or "2" adds no line at all.
                If Tech(12, 0) = "???" Then
                    test += 1 : result(test) = "(`) Утилиты могут ускорить процесс"
                ElseIf Tech(12, 1) = "1" Then
                    test += 1 : result(test) = "(u) 5"
                ElseIf Tech(12, 1) = "2" Then
                    test += 1 : result(test) = "(u) 10"
                End If

                Call activ(17) : extern = ReadTab("", 2, dir_, 12) 'esp.tmp
                Call activ(18) : Q = FindCell("", 1, extern) 'esp.tmp
                If Len(ReadTab("", 2, Q, 1)) < 6 Or Len(ReadTab("", 2, Q, 2)) < 10 Then test += 1 : result(test) = "(@) не безопасный логин или пароль в FTP"
                deep(1) = ReadTab("", 2, Q, 3) : deep(2) = ReadTab("", 2, Q, 4) : deep(3) = ReadTab("", 2, Q, 5) : deep(4) = ReadTab("", 2, Q, 6)
                If Q = 0 Or Q = -1 Or extern = "" Then
                    test += 1 : result(test) = "(!) мне для работы нужен FTP !!!"
                Else
                    If deep(1) = "False" Then test += 1 : result(test) = "(!) Не могу работать с FTP, мои файлы не закачиваются на сервер"
                    If deep(2) = "False" Then test += 1 : result(test) = "(!) Не могу скачать файл с FTP, как мне работать ?"
                    If deep(3) = "False" Then test += 1 : result(test) = "(-) FTP забит доверху файлами, а удалить их я не могу !"
                    ' The quota tested here is 2000.
                    If CInt(deep(4)) < 2000 Then test += 1 : result(test) = "(-) FTP мал размер, для моих файлов, можно увеличить квоту до 6000 мб"
                End If

                ' products adds Tech(10, 1) and Tech(7, 1), each times 10. Example: "1" and "3"
                ' give "(#) 40". Either one missing adds a "(!)" message and contributes 0.
                products = 0
                If Tech(10, 0) = "???" Then
                    test += 1 : result(test) = "(!) требуется исходный код для работы"
                Else
                    products += CInt(Tech(10, 1)) * 10
                End If
                If Tech(7, 0) = "???" Then
                    test += 1 : result(test) = "(!) требуется знание уязвимостей"
                Else
                    products += CInt(Tech(7, 1)) * 10
                End If
                test += 1 : result(test) = "(#) " + CStr(products)
                Call activ(17) : extern = ReadTab("", 2, dir_, 7)
                If extern = "" Or extern = "Без принтера" Then test += 1 : result(test) = "(!) Мне нужен сетевой принтер !"
                Call activ(17) : If ReadTab("", 2, dir_, 11) = "" Then test += 1 : result(test) = "(!) Мне нужен SQL сервер - новая БД"


            ElseIf code = 10 Then 'hacker-war

                ' The income here comes only from Tech(11, 1) times 10. The "(#)" line is added
                ' even when Tech(11, 0) is "???", and then reads "(#) 0".
                products = 0
                If Tech(11, 0) = "???" Then
                    test += 1 : result(test) = "(!) требуется совместимоть эксплойтов"
                Else
                    products += CInt(Tech(11, 1)) * 10
                End If
                test += 1 : result(test) = "(#) " + CStr(products)

                If Tech(12, 0) = "???" Then
                    test += 1 : result(test) = "(`) Утилиты могут ускорить процесс"
                ElseIf Tech(12, 1) = "1" Then
                    test += 1 : result(test) = "(u) 5"
                ElseIf Tech(12, 1) = "2" Then
                    test += 1 : result(test) = "(u) 10"
                End If
                Call activ(17) : extern = ReadTab("", 2, dir_, 13)
                Call activ(18) : Q = FindCell("", 1, extern) 'esp.tmp
                If Len(ReadTab("", 2, Q, 1)) < 6 Then test += 1 : result(test) = "(@) не безопасный логин или пароль y Mail"
                deep(1) = ReadTab("", 2, Q, 2) : deep(2) = ReadTab("", 2, Q, 3) : deep(3) = ReadTab("", 2, Q, 4)
                If Q = 0 Or Q = -1 Or extern = "" Then
                    test += 1 : result(test) = "(!) мне для работы нужен почтовый ящик !!!"
                Else
                    ' The minimum tested here is 200, and the column-3 value must be "private".
                    If CInt(deep(1)) < 200 Then test += 1 : result(test) = "(-) Мало места для почты. Мне надо как минимум 1000 Мб."
                    If deep(2) <> "private" Then test += 1 : result(test) = "(-) дожен быть только приватный почтовый ящик "
                End If
                Call activ(17) : extern = ReadTab("", 2, dir_, 7)
                If extern = "" Or extern = "Без принтера" Then test += 1 : result(test) = "(!) Мне нужен сетевой принтер !"

                ' The FTP check comes after the mail and printer checks in this job and uses a
                ' quota of 2500.
                Call activ(17) : extern = ReadTab("", 2, dir_, 12)
                Call activ(18) : Q = FindCell("", 1, extern) 'esp.tmp
                If Len(ReadTab("", 2, Q, 1)) < 6 Or Len(ReadTab("", 2, Q, 2)) < 10 Then test += 1 : result(test) = "(@) не безопасный логин или пароль"
                deep(1) = ReadTab("", 2, Q, 3) : deep(2) = ReadTab("", 2, Q, 4) : deep(3) = ReadTab("", 2, Q, 5) : deep(4) = ReadTab("", 2, Q, 6)
                If Q = 0 Or Q = -1 Or extern = "" Then
                    test += 1 : result(test) = "(!) мне для работы нужен FTP !!!"
                Else
                    If deep(1) = "False" Then test += 1 : result(test) = "(!) Не могу работать с FTP, мои файлы не закачиваются на сервер"
                    If deep(2) = "False" Then test += 1 : result(test) = "(!) Не могу скачать файл с FTP, как мне работать ?"
                    If deep(3) = "False" Then test += 1 : result(test) = "(-) FTP забит доверху файлами, а удалить их я не могу !"
                    If CInt(deep(4)) < 2500 Then test += 1 : result(test) = "(-) FTP мал размер, для моих файлов, можно увеличить квоту до 6000 мб"
                End If
                Call activ(17) : If ReadTab("", 2, dir_, 11) = "" Then test += 1 : result(test) = "(!) Мне нужен SQL сервер - новая БД"

            ElseIf code = 11 Then ' промышленный шпион
                ' extern is read from column 12 here and kept through the material checks, which
                ' do not change it. The FindCell below therefore uses this value.
                Call activ(17) : extern = ReadTab("", 2, dir_, 12)
                ' The three materials are tried in order, and the first hit wins, so only one
                ' material message is added. Each compares a fixed-length prefix of the trimmed
                ' column 8 or 9: seven characters for the first two and nine for the third.
                If Mid(LTrim(ReadTab("", 2, dir_, 8)), 1, 7) = "exploit" Or Mid(LTrim(ReadTab("", 2, dir_, 9)), 1, 7) = "exploit" Then
                    test += 1 : result(test) = test_material("exploit")
                ElseIf Mid(LTrim(ReadTab("", 2, dir_, 8)), 1, 7) = "сканер " Or Mid(LTrim(ReadTab("", 2, dir_, 9)), 1, 7) = "сканер " Then
                    test += 1 : result(test) = test_material("сканер ")
                ElseIf Mid(LTrim(ReadTab("", 2, dir_, 8)), 1, 9) = "хакерские" Or Mid(LTrim(ReadTab("", 2, dir_, 9)), 1, 9) = "хакерские" Then
                    test += 1 : result(test) = test_material("хакерские")
                Else
                    test += 1 : result(test) = "(!) Вы не выбрали что надо продать !"
                End If

                ' activ(18) comes right before FindCell, after the material reads that followed
                ' activ(17).
                Call activ(18) : Q = FindCell("", 1, extern) 'esp.tmp
                If Len(ReadTab("", 2, Q, 1)) < 6 Or Len(ReadTab("", 2, Q, 2)) < 10 Then test += 1 : result(test) = "(@) не безопасный логин или пароль в FTP"
                deep(1) = ReadTab("", 2, Q, 3) : deep(2) = ReadTab("", 2, Q, 4) : deep(3) = ReadTab("", 2, Q, 5) : deep(4) = ReadTab("", 2, Q, 6)
                If Q = 0 Or Q = -1 Or extern = "" Then
                    test += 1 : result(test) = "(!) мне для работы нужен FTP !!!"
                Else
                    If deep(1) = "False" Then test += 1 : result(test) = "(!) Не могу работать с FTP, мои файлы не закачиваются на сервер"
                    ' In this job, deep(2) and deep(3) being "True" are the problems, the reverse
                    ' of the other FTP checks, where "False" is.
                    If deep(2) = "True" Then test += 1 : result(test) = "(-) Какой-то казёл закачал левые файлы "
                    If deep(3) = "True" Then test += 1 : result(test) = "(-) Кто-то удалил файлы с сервера"
                    If CInt(deep(4)) < 5000 Then test += 1 : result(test) = "(-) FTP мал размер, для моих файлов, можно увеличить квоту до 5000 мб"
                End If

                Call activ(17) : If ReadTab("", 2, dir_, 11) = "" Then test += 1 : result(test) = "(!) Мне нужен SQL сервер - новая БД"

                Call activ(17) : extern = ReadTab("", 2, dir_, 13)
                Call activ(18) : Q = FindCell("", 1, extern) 'Mail?
                If Len(ReadTab("", 2, Q, 1)) < 6 Then test += 1 : result(test) = "(@) не безопасный логин или пароль y Mail"
                deep(1) = ReadTab("", 2, Q, 2) : deep(2) = ReadTab("", 2, Q, 3) : deep(3) = ReadTab("", 2, Q, 4) 'Mail?
                If Q = 0 Or Q = -1 Or extern = "" Then
                    test += 1 : result(test) = "(!) мне для работы нужен почтовый ящик !!!"
                Else
                    If deep(3) <> "POP" Then test += 1 : result(test) = "(?) включи POP, рекомендуют юзеры."
                    If CInt(deep(1)) < 500 Then test += 1 : result(test) = "(-) Мало места для почты. Мне надо как минимум 1000 Мб."
                    If deep(2) <> "anti-spam" Then test += 1 : result(test) = "(-) мой ящик полон спама !"
                End If

                Call activ(17) : extern = ReadTab("", 2, dir_, 6)
                If extern = "откл" Or extern = "" Then         'esp.tmp1
                    test += 1 : result(test) = "(!) для работы требуется открыть сайт."
                Else
                    deep(1) = Exploid("-", extern, 2) : deep(2) = Exploid("-", extern, 3) : deep(3) = Exploid("-", extern, 4) : deep(4) = Exploid("-", extern, 5)
                    deep(5) = Exploid("-", extern, 6) : deep(6) = Exploid("-", extern, 7) : deep(7) = Exploid("-", extern, 8)
                    If deep(1) = "False" Then test += 1 : result(test) = "(!) мне нужны PHP сценарии"
                    ' Here deep(3) = "True" adds the message, unlike job 12, where "False" does.
                    If deep(3) = "True" Then test += 1 : result(test) = "(@) мне мешает режим safe "
                    If deep(2) = "False" Then test += 1 : result(test) = "(-) Че, за маза факер. Global переменные (?x=txt) не принимают значение, включи Register_Globals."
                    If deep(4) = "True" Then test += 1 : result(test) = "(?) XML мне только мешает."
                    If Mid(deep(5), 1, 4) = "Fals" Then test += 1 : result(test) = "(-) MySQL мне нужен срочно, для веб сайта."
                    If CInt(deep(7)) < 100 Then test += 1 : result(test) = "(-) Мало места под веб сайт, требуется минимум 100 Мб"
                End If

            ElseIf code = 12 Then 'hacker pro
                ' Same pattern as job 1: Q preset to 0, and FindCell called only for a non-empty
                ' column 12.
                Call activ(17) : extern = ReadTab("", 2, dir_, 12) : Q = 0
                If extern <> "" Then
                    Call activ(18)
                    Q = FindCell("", 1, extern) 'esp.tmp.hacker
                    If Len(ReadTab("", 2, Q, 1)) < 6 Or Len(ReadTab("", 2, Q, 2)) < 10 Then test += 1 : result(test) = "(@) не безопасный логин или пароль в FTP"
                    deep(1) = ReadTab("", 2, Q, 3) : deep(2) = ReadTab("", 2, Q, 4) : deep(3) = ReadTab("", 2, Q, 5) : deep(4) = ReadTab("", 2, Q, 6)
                End If
                If Q = 0 Or Q = -1 Then
                    test += 1 : result(test) = "(!) мне для работы нужен FTP !!!"
                Else
                    If deep(1) = "False" Then test += 1 : result(test) = "(!) Не могу работать с FTP, мои файлы не закачиваются на сервер"
                    If deep(2) = "True" Then test += 1 : result(test) = "(-) Какой-то казёл закачал левые файлы "
                    If deep(3) = "True" Then test += 1 : result(test) = "(-) Кто-то удалил файлы с сервера"
                    If CInt(deep(4)) < 5000 Then test += 1 : result(test) = "(-) FTP мал размер, для моих файлов, можно увеличить квоту до 5000 мб"
                End If
                Call activ(17) : If ReadTab("", 2, dir_, 11) = "" Then test += 1 : result(test) = "(!) Мне нужен SQL сервер - новая БД"
                Call activ(17) : extern = ReadTab("", 2, dir_, 13)
                ' The mailbox lookup here uses FindCellIT rather than FindCell, and its result is
                ' tested against 0 and -1 as in the other jobs.
                Call activ(18) : Q = FindCellIT("", 1, extern)  'esp.tmp
                If Len(ReadTab("", 2, Q, 1)) < 6 Then test += 1 : result(test) = "(@) не безопасный логин или пароль"
                deep(1) = ReadTab("", 2, Q, 2) : deep(2) = ReadTab("", 2, Q, 3) : deep(3) = ReadTab("", 2, Q, 4)
                If Q = 0 Or Q = -1 Then
                    test += 1 : result(test) = "(!) мне для работы нужен почтовый ящик !!!"
                Else
                    If deep(3) <> "POP" Then test += 1 : result(test) = "(?) включи POP, рекомендуют юзеры."
                    If CInt(deep(1)) < 1000 Then test += 1 : result(test) = "(-) Мало места для почты. Мне надо как минимум 1000 Мб."
                    If deep(2) <> "anti-spam" Then test += 1 : result(test) = "(-) мой ящик полон спама !"
                End If
                Call activ(17) : extern = ReadTab("", 2, dir_, 6)
                ' As in job 7, "откл" and an empty column 6 count as a closed site here.
                If extern = "откл" Or extern = "" Then         'esp.tmp1
                    test += 1 : result(test) = "(!) для работы требуется открыть сайт."
                Else
                    deep(1) = Exploid("-", extern, 2) : deep(2) = Exploid("-", extern, 3) : deep(3) = Exploid("-", extern, 4) : deep(4) = Exploid("-", extern, 5)
                    deep(5) = Exploid("-", extern, 6) : deep(6) = Exploid("-", extern, 7) : deep(7) = Exploid("-", extern, 8)
                    If deep(1) = "False" Then test += 1 : result(test) = "(!) мне нужны PHP сценарии"
                    If deep(3) = "False" Then test += 1 : result(test) = "(@) Я думаю что мой веб сайт не безопасен "
                    If deep(2) = "False" Then test += 1 : result(test) = "(-) Че, за маза факер. Global переменные (?x=txt) не принимают значение, включи Register_Globals."
                    If deep(4) = "True" Then test += 1 : result(test) = "(?) XML мне только мешает."
                    If Mid(deep(5), 1, 4) = "True" Then test += 1 : result(test) = "(`) MySQL не нужен для этого веб сайта."
                    ' This job needs 1000 for deep(7), against 50 or 100 in the other jobs.
                    If CInt(deep(7)) < 1000 Then test += 1 : result(test) = "(-) Мало места под веб сайт, требуется минимум 1000 Мб"
                End If

            End If

            ' activ(17) comes before the write-back, matching the other accesses of row dir_.
            Call activ(17)
            ' All 30 columns are cleared first, so messages from an earlier, longer run do not
            ' remain after the new ones.
            For i = 1 To 30 : Call DelTab("", 3, dir_, i) : Next i
            For i = 1 To 30
                ' The first empty slot ends the method, because slots after test were never
                ' filled. With no messages, the row simply stays cleared.
                If result(i) = "" Then Exit Sub
                ' An entry equal to "-" is not written, which leaves that column empty while later
                ' entries still go to their own columns.
                If result(i) = "-" Then
                Else
                    Call EditTab("", 3, dir_, i, result(i))
                End If
            Next
        Catch
            ' The log line reports code, dir_, Q and deep(1) to deep(5) as they stood when the
            ' error occurred, and these may be left over from an earlier check group. An error
            ' raised before the clearing loop leaves table 3 unchanged, because the write-back is
            ' the last step in the Try.
            LogError("error for form9.test_run => LOOK PARAM code=" + CStr(code) + " deep=" + deep(1) + "-" + deep(2) + "-" + deep(3) + "-" + deep(4) + "-" + deep(5) + "   dir_=" + CStr(dir_) + "   Q=" + CStr(Q))
        End Try
    End Sub


End Class
