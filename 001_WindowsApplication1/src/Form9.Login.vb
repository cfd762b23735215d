' Runs a login panel on Form9 whose meaning depends on the shared LoginFor value. Button10 checks
' the login and password in TextBox10 and TextBox11 against stored records and then, by mode,
' either selects a bank account into RS, links a MySQL, FTP or mail record into AD(1..3), loads an
' admin setup from srv.ini, or loads a stored record's settings for editing. Other handlers
' prepare the mode: the account menu item fills ListBox1 and sets LoginFor to "rs", and Button11
' rebuilds ListView1 in "edit" mode. Each handler calls activ with a number before its FindCell,
' FindCellIT, ReadCell or ReadTab calls, and treats a row result of 0 or -1 as not found. Button12
' takes the four chosen parts out of stock and drops emptied rows, while the part combo boxes fill
' lazily on first click.
Partial Public Class Form9
    Inherits System.Windows.Forms.Form

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        ' In "edit" mode the list is rebuilt from scratch on each click; in the other modes only
        ' the panel is hidden.
        If LoginFor = "edit" Then
            If Server = "" Then MsgBox("Сервер не установлен !", MsgBoxStyle.Exclamation) : Exit Sub
            ListView1.Visible = True
            ListView1.Height = 400
            activ(17)

            ListView1.Items.Clear()
            Dim end_row_sysfile, flag As Integer
            Try
                ' Status(7) gives the row count used as the loop bound; if it throws, the handler
                ' exits with ListView1 already cleared and shown but empty, and Panel2 left as it
                ' was.
                end_row_sysfile = Status(7)

            Catch
                Exit Sub
            End Try
            flag = 0
            ' Item i-1 is the item added for row i, because the list was cleared first.
            For i = 1 To end_row_sysfile
                ListView1.Items.Add(ReadCell("", 1, i))
                flag = FindTab("", 3, i, "(!)", 0)

                ' Adir(i) other than 0 or -1 gives image 2 whatever the "(!)" search found;
                ' otherwise image 0 when "(!)" is found in field 3 of row i and image 1 when
                ' FindTab returns 0 or -1. For example, Adir(i)=0 with FindTab returning 4 gives
                ' image 0.
                If Adir(i) = 0 Or Adir(i) = -1 Then
                    If flag = 0 Or flag = -1 Then
                        ListView1.Items(i - 1).StateImageIndex = 1
                    Else
                        ListView1.Items(i - 1).StateImageIndex = 0

                    End If
                Else
                    ListView1.Items(i - 1).StateImageIndex = 2
                End If

            Next
        End If
        ' Cancelling a check restores TabControl1, as a successful check in Button10 does.
        If LoginFor = "chekmail" Or LoginFor = "chekftp" Or LoginFor = "cheksql" Then TabControl1.Visible = True
        Panel2.Visible = False
        ListBox3.Visible = False
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Panel2.Visible = False
        ListBox3.Visible = False
        ' Every branch that reaches the end clears both text boxes, but the early Exit Sub paths
        ' and any exception leave them filled.
        Dim login As String = TextBox10.Text, pass As String = TextBox11.Text, row_company As Integer
        Try

            '------------rashetnui schet---------------
            If LoginFor = "rs" Then

                activ(9)
                row_company = FindCell("", 3, ListBox1.Text, 0)
                If row_company = 0 Or row_company = -1 Then Exit Sub
                ' Stored field 2 holds login and password joined together, so login "ab" with
                ' password "c" matches a stored "abc", as would login "a" with password "bc".
                If ReadCell("", 2, row_company) = TextBox10.Text & TextBox11.Text Then
                    RS = ReadCell("", 3, row_company)
                    ' Clearing LoginFor ends "rs" mode, so the next Button10 click falls to the
                    ' invalid-login branch until some mode is set again.
                    LoginFor = ""
                    ListBox1.Items.Clear()
                    Label1.Text = ""
                Else
                    GoTo error_add
                End If


                '------kontrol mail-----------------------'
            ElseIf LoginFor = "chekmail" Then
                Dim row_company_it As Integer
                activ(18)
                row_company_it = FindCellIT("", 1, "mail-" & ListBox4.Text, 0)
                ' The mailbox chosen in ListBox4 is linked only when the login is its name and the
                ' password is its own.
                If row_company_it = 0 Or row_company_it = -1 Then
                    TabControl1.Visible = True
                    GoTo error_add
                Else
                    If pass = ReadTab("", 2, row_company_it, 1) And login = ListBox4.Text Then
                    Else
                        TabControl1.Visible = True
                        GoTo error_add
                    End If
                End If

                ' AD(1), AD(2) and AD(3) hold the linked MySQL, FTP and mail records by prefixed
                ' name, and Label48 always shows all three.
                AD(3) = "mail-" & ListBox4.Text

                Label48.Text = "MySQl= " & AD(1) & vbCr & "FTP= " & AD(2) & vbCr & "Mail= " & AD(3)
                TabControl1.Visible = True

                '--------------------KONTROL FTP---------------------'
            ElseIf LoginFor = "chekftp" Then
                Dim row_company_it As Integer, sh_tab, sh_tab2 As String
                activ(18)
                row_company_it = FindCellIT("", 1, "ftp-" & ComboBox3.Text, 0)
                If row_company_it = 0 Or row_company_it = -1 Then
                Else
                    sh_tab = ReadTab("", 2, row_company_it, 1)
                    sh_tab2 = ReadTab("", 2, row_company_it, 2)
                    ' Unlike mail, the FTP record stores both the login (field 1) and the password
                    ' (field 2), and both must match exactly.
                    If pass = sh_tab2 And sh_tab = login Then
                    Else
                        TabControl1.Visible = True
                        GoTo error_add
                    End If
                End If
                AD(2) = "ftp-" & ComboBox3.Text
                Label48.Text = "MySQl= " & AD(1) & vbCr & "FTP= " & AD(2) & vbCr & "Mail= " & AD(3)
                TabControl1.Visible = True
                '-------------------kontrol mysql-------------------'
            ElseIf LoginFor = "cheksql" Then
                Dim row_company_it As Integer, sh_tab, sh_tab2 As String
                activ(18)
                row_company_it = FindCellIT("", 1, "mysql-" & ListBox2.Text, 0)
                If row_company_it = 0 Or row_company_it = -1 Then
                Else
                    sh_tab = ReadTab("", 2, row_company_it, 1)
                    sh_tab2 = ReadTab("", 2, row_company_it, 2)
                    If pass = sh_tab2 And sh_tab = login Then
                    Else
                        TabControl1.Visible = True
                        GoTo error_add
                    End If
                End If

                AD(1) = "mysql-" & ListBox2.Text
                Label48.Text = "MySQl= " & AD(1) & vbCr & "FTP= " & AD(2) & vbCr & "Mail= " & AD(3)
                TabControl1.Visible = True

                '-----------------------admin-------------------------'

            ElseIf LoginFor = "ad" Then
                Dim adres, conf() As String, nomer_file As Object
                ' The path is relative to the current directory, so it moves with CurDir. srv.ini
                ' must have at least eight lines in the order host, login, passwd, os, then four
                ' part lines; fewer lines throw and end in the LogError catch.
                adres = CurDir() & "\gameplay\ad\srv.ini"
                nomer_file = FreeFile()
                FileOpen(nomer_file, adres, OpenMode.Input)
                conf = Split(InputString(nomer_file, LOF(nomer_file)), vbCrLf)
                FileClose(nomer_file)
                ' Both sides are trimmed before comparing, so surrounding spaces in the file or
                ' the boxes do not matter.
                If Trim(Replace(conf(1), "[login]-", "")) = Trim(login) And Trim(Replace(conf(2), "[passwd]-", "")) = Trim(pass) Then Else GoTo error_add

                ' Label9.Text is removed from the host value before it is shown.
                TextBox3.Text = Replace(LTrim(Replace(conf(0), "[host]-", "")), Label9.Text, "")
                TextBox4.Text = LTrim(Replace(conf(1), "[login]-", ""))
                TextBox5.Text = LTrim(Replace(conf(2), "[passwd]-", ""))

                ' Each combo gets one item from the file and index 0 is selected, so ComboBox7 and
                ' ComboBox8 are no longer empty and their MouseClick handlers skip reloading from
                ' table 16 until Button9 clears them.
                ComboBox2.Items.Add(LTrim(Replace(conf(3), "[os]-", "")))
                ComboBox7.Items.Add(LTrim(Replace(conf(4), "[1]-", "")))
                ComboBox8.Items.Add(LTrim(Replace(conf(5), "[2]-", "")))
                ComboBox9.Items.Add(LTrim(Replace(conf(6), "[3]-", "")))
                ComboBox10.Items.Add(LTrim(Replace(conf(7), "[4]-", "")))

                ComboBox9.SelectedIndex = 0
                ComboBox7.SelectedIndex = 0
                ComboBox8.SelectedIndex = 0
                ComboBox10.SelectedIndex = 0


                ComboBox2.SelectedIndex = 0
                Refreh_Itog()
                Panel1.Visible = True
                Label17.Text = "Сервер работает на 100%"
                LoginFor = ""
                '-----------------------password-------------------'
            ElseIf LoginFor = "edit" Then
                Dim key_sum, nomer_elem As Integer
                ' FocusedItem is Nothing when no item in ListView1 has focus; reading Text then
                ' throws and the catch logs it.
                Dim name_server As String = ListView1.FocusedItem.Text
                If name_server = "" Then Exit Sub


                activ(17)
                nomer_elem = FindCellIT("", 1, name_server, 0)
                If nomer_elem = 0 Or nomer_elem = -1 Then Exit Sub
                If login = ReadTab("", 2, nomer_elem, 1) And pass = ReadTab("", 2, nomer_elem, 2) Then
                Else
                    ListView1.Visible = True
                    MsgBox("Логин или пароль не верный", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If

                Label6.Text = ReadCell("", 1, nomer_elem)
                ' key_sum walks fields 1 to 6 of tab 2 in order; CheckBox1 and CheckBox2 take
                ' fields 3 and 4 through implicit string-to-Boolean conversion, so those fields
                ' must convert to Boolean.
                key_sum = 0
                key_sum += 1 : TextBox1.Text = ReadTab("", 2, nomer_elem, key_sum)
                key_sum += 1 : TextBox2.Text = ReadTab("", 2, nomer_elem, key_sum)
                key_sum += 1 : CheckBox1.Checked = ReadTab("", 2, nomer_elem, key_sum)
                key_sum += 1 : CheckBox2.Checked = ReadTab("", 2, nomer_elem, key_sum)
                key_sum += 1 : ComboBox1.Text = ReadTab("", 2, nomer_elem, key_sum)


                key_sum += 1
                ' Field 6 is either "откл", selecting RadioButton1, or a dash-separated string
                ' whose pieces 2 to 8 fill the check boxes, ComboBox4 and NumericUpDown2.
                If ReadTab("", 2, nomer_elem, key_sum) = "откл" Then
                    RadioButton1.Checked = True
                    RadioButton2.Checked = False
                Else
                    RadioButton1.Checked = False
                    RadioButton2.Checked = True
                    Dim rg As String = ReadTab("", 2, nomer_elem, key_sum)

                    CheckBox6.Checked = Exploid("-", rg, 2)
                    CheckBox7.Checked = Exploid("-", rg, 3)
                    CheckBox8.Checked = Exploid("-", rg, 4)
                    CheckBox9.Checked = Exploid("-", rg, 5)

                    ' Piece 6 counts only when it starts with "True"; ComboBox4 then gets its text
                    ' from the ninth character on, otherwise CheckBox10 is unchecked and ComboBox4
                    ' keeps its text.
                    If Mid(Exploid("-", rg, 6), 1, 4) = "True" Then
                        ComboBox4.Text = Mid(Exploid("-", rg, 6), 9)
                        CheckBox10.Checked = True
                    Else
                        CheckBox10.Checked = False
                    End If
                    CheckBox11.Checked = Exploid("-", rg, 7)

                    ' Fields 8 and 9 are read by fixed index, not by key_sum, and only when field
                    ' 6 is not "откл".
                    key_sum += 1 : ComboBox11.Text = ReadTab("", 2, nomer_elem, 8)
                    key_sum += 1 : ComboBox12.Text = ReadTab("", 2, nomer_elem, 9)

                    ' A non-numeric or out-of-range piece 8 is ignored here, keeping
                    ' NumericUpDown2's previous value.
                    Try
                        NumericUpDown2.Value = Exploid("-", rg, 8)
                    Catch
                    End Try
                End If


                ' Fields 11 to 13 hold the MySQL, FTP and mail links; a value starting with
                ' "error:" leaves the matching AD slot as it was.
                If Mid(ReadTab("", 2, nomer_elem, 11), 1, 6) = "error:" Then
                Else
                    AD(1) = ReadTab("", 2, nomer_elem, 11)
                End If
                If Mid(ReadTab("", 2, nomer_elem, 12), 1, 6) = "error:" Then
                Else
                    AD(2) = ReadTab("", 2, nomer_elem, 12)
                End If
                If Mid(ReadTab("", 2, nomer_elem, 13), 1, 6) = "error:" Then
                Else
                    AD(3) = ReadTab("", 2, nomer_elem, 13)
                End If

                Label48.Text = "MySQl= " & AD(1) & vbCr & "FTP= " & AD(2) & vbCr & "Mail= " & AD(3)

                refreh()
                ' Dots are removed before the Integer conversion, so "1.0" becomes 10 and selects
                ' ComboBox5 index 9, while "3" selects index 2.
                Dim entp As Integer = Replace(ReadTab("", 2, nomer_elem, 10), ".", "")
                ComboBox5.SelectedIndex = entp - 1
                Button13.Visible = True

                TabControl1.Visible = True
                Button6.Visible = True
                Button7.Visible = True
                refreh_it()

                ' After switching to table 6, names in ComboBox11 and ComboBox12 not found in
                ' column 1 are cleared; nomer_elem is reused for these lookups.
                activ(6)
                If Not ComboBox11.Text = "" Then
                    nomer_elem = FindCell("", 1, ComboBox11.Text, 0)
                    If nomer_elem = 0 Or nomer_elem = -1 Then ComboBox11.Text = ""
                End If
                If Not ComboBox12.Text = "" Then
                    nomer_elem = FindCell("", 1, ComboBox12.Text, 0)
                    If nomer_elem = 0 Or nomer_elem = -1 Then ComboBox12.Text = ""
                End If

                '-------------------neverniy login-------------'
            Else
' Reached both by an unknown LoginFor and by GoTo from failed checks; after the message, execution
' goes on to clear the text boxes.
error_add:
                MsgBox("Логин или пароль не верный", MsgBoxStyle.Exclamation)
            End If
            TextBox10.Text = "" : TextBox11.Text = ""
        Catch
            ' Any exception in the branches lands here and is logged with the current mode, and
            ' the text boxes are then not cleared.
            LogError("Ошибка в button10 = statix=" & LoginFor)
        End Try
    End Sub

    Private Sub ПроверитьСчётToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ПроверитьСчётToolStripMenuItem.Click
        Dim end_row_sysfile, row_company As Integer
        Dim vopros As MsgBoxResult
        activ(9)

        ' With no account chosen, ListBox1 is filled with column 3 of every row of table 9 and
        ' LoginFor becomes "rs", so Button10 verifies the chosen account next.
        If RS = "" Then
            MsgBox("Внимание Не выбран лицевой счёт, в банке для оплаты материалов или услуг. Также на него будут начисляться деньги.", MsgBoxStyle.Exclamation)
vibor_rs:
            Label1.Text = "   Выберете лицевой счёт с которого надо снимать или пополнять деньгами"
            ListBox1.Items.Clear()
            end_row_sysfile = Status(7)
            ProgressBar1.Visible = True
            ProgressBar1.Value = 1
            ProgressBar1.Maximum = end_row_sysfile
            For i = 1 To end_row_sysfile
                ProgressBar1.Value = i
                ListBox1.Items.Add(ReadCell("", 3, i))
            Next
            ProgressBar1.Visible = False
            LoginFor = "rs"
        Else
            ' If RS is set but not found in column 3, nothing is shown. If found, column 4 gives
            ' the balance, and Yes clears RS and jumps back to vibor_rs to list the accounts
            ' again.
            row_company = FindCell("", 3, RS, 0)
            If row_company = 0 Or row_company = -1 Then
            Else
                vopros = MsgBox("На вашем расчётном счёт есть " & ReadCell("", 4, row_company) & "$ Изменить расчётный счёт ?", MsgBoxStyle.YesNo)
                If vopros = MsgBoxResult.Yes Then RS = "" : GoTo vibor_rs
                Exit Sub
            End If
        End If

    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        Dim row_item As Integer, end_row_sysfile As Integer
        ' All four part combos must be filled, either by the "ad" branch or by the lazy MouseClick
        ' loaders.
        If ComboBox7.Text = "" Or ComboBox8.Text = "" Or ComboBox9.Text = "" Or ComboBox10.Text = "" Then
            MsgBox("Не все части сервера, установлены.", MsgBoxStyle.Information)
            Exit Sub
        End If

        Parts(1) = ComboBox7.Text
        Parts(2) = ComboBox8.Text
        Parts(3) = ComboBox9.Text
        Parts(4) = ComboBox10.Text

        activ(16)
        Try
            For i = 1 To 4
                row_item = FindCell("", 1, Parts(i), 0)
                If row_item = 0 Or row_item = -1 Then
                    MsgBox("На складе нет такой запчасти (" & Parts(i) & "). Так как вы её уже установили на сервер, либо продали со склада", MsgBoxStyle.Information)
                Else
                    ' Each found part's count in column 2 drops by one; a non-numeric count
                    ' throws, and the catch exits before the cleanup loop.
                    EditCell("", 2, row_item, CInt(ReadCell("", 2, row_item)) - 1)
                End If
            Next

        Catch
            LogError("critical error for form9.button12 flag {nova}")
            Exit Sub
        End Try
        ' The row count is taken once, after the decrements. After DelCell(i), control jumps back
        ' to CheckRow to test the same index again instead of moving on, so consecutive rows with
        ' count "0" or "-1" are each tested at i.
        end_row_sysfile = Status(7)
        For i = 1 To end_row_sysfile
CheckRow:
            If True Then
                If ReadCell("", 2, i) = "0" Or ReadCell("", 2, i) = "-1" Then
                Else : GoTo NextRow

                End If
            End If
            DelCell(i)

            GoTo CheckRow
NextRow:
        Next
        Label17.Text = "Сервер работает на 100%"
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MsgBox("Описание бонусов " & vbCr & _
               "1) процессор и модуль памяти. Бонус вычитает стоимость материнской платы 10% и корпуса 3%" & vbCr & _
               "2) Жесткий диск. Вычитает стоимость CD/DVD -2%." & vbCr & _
               "3) Разрешение. Плюсует 30% при хороших отношениях с корпорациями и минус при плохих 30% нормальных 5%." & vbCr & _
               "4) Принтер. Без бонуса.", MsgBoxStyle.Information)
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        ' Clearing the part combos lets their MouseClick handlers reload them from table 16 on the
        ' next click.
        Panel1.Visible = False
        ComboBox10.Items.Clear()
        ComboBox9.Items.Clear()
        ComboBox8.Items.Clear()
        ComboBox7.Items.Clear()
    End Sub

    Private Sub LinkLabel13_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel13.LinkClicked
        MsgBox("Для того чтобы была операционная среда у вас в этом списке для начало скачайте её. Рекомендуется устанавливать серверские операционкии они более стабильные.", MsgBoxStyle.Information, "Info")
    End Sub

    Private Sub ComboBox7_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ComboBox7.MouseClick

        ' Loads only when empty, so repeated clicks do not duplicate items; each FindCell call
        ' passes the previous hit as its last argument, and the loop stops when it returns 0 or
        ' -1.
        If ComboBox7.Items.Count = 0 Then
            Dim row_procces As Integer
            activ(16)
            ComboBox7.Items.Clear()
            row_procces = FindCell("", 1, "всего", 0)

            Do Until row_procces = 0 Or row_procces = -1
                ComboBox7.Items.Add(ReadCell("", 1, row_procces))
                row_procces = FindCell("", 1, "всего", row_procces)
            Loop
        End If
    End Sub

    Public Sub Refreh_Itog()

    End Sub
    Private Sub ComboBox7_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox7.SelectedIndexChanged

        Refreh_Itog()

    End Sub

    Private Sub ComboBox8_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ComboBox8.MouseClick
        ' Same lazy load as ComboBox7, but for rows whose column 1 matches "hdd".
        If ComboBox8.Items.Count = 0 Then
            Dim row_procces As Integer
            activ(16)
            ComboBox8.Items.Clear()
            row_procces = FindCell("", 1, "hdd", 0)

            Do Until row_procces = 0 Or row_procces = -1
                ComboBox8.Items.Add(ReadCell("", 1, row_procces))
                row_procces = FindCell("", 1, "hdd", row_procces)
            Loop
        End If


    End Sub
    Private Sub ComboBox8_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox8.SelectedIndexChanged
        Refreh_Itog()
    End Sub

End Class
