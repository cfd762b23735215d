' Form9 lets the user set up a server and the entries stored under it: FTP accounts, MySQL
' databases, mailboxes and directories. Rows are found and read with FindCell/FindCellIT and
' ReadCell/ReadTab and written with EditCell/EditTab. Most create and delete steps first call
' HDD_rec with a signed amount and stop when it returns False. The handlers share form-level
' state: Label6 is set by ComboBox1 before Button6 saves under that name, and FtpSize is set by a
' ComboBox3 selection before LinkLabel8 releases it. AD, SqlName, Server and Passwd are also
' shared. refreh_it rebuilds the FTP, MySQL and mail lists after each change.
Imports WindowsApplication1.Tool_MiveLix
Partial Public Class Form9
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' The list is filled only on the first click, while it is empty; later clicks keep the items it
  ''' already has.
  ''' </summary>
  Private Sub ComboBox9_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ComboBox9.MouseClick
    Dim i As Integer
    If ComboBox9.Items.Count <> 0 Then
      Exit Sub
    End If
    activ(16)
    ComboBox9.Items.Clear()
    ' FindCell starts at 0 and then restarts from the last row found, so matches at rows 3 and 7
    ' give 3, 7, then 0 or -1, which ends the loop.
    i = FindCell("", 1, "лицензия", 0)
    Do While i <> 0 And i <> -1
      ComboBox9.Items.Add(ReadCell("", 1, i))
      i = FindCell("", 1, "лицензия", i)
    Loop
    activ(15)
  End Sub

  Private Sub ComboBox9_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox9.SelectedIndexChanged
    Refreh_Itog()
  End Sub

  ''' <summary>
  ''' Filled once, like ComboBox9, but "Без принтера" is added first, so index 0 is always the
  ''' no-printer choice whether or not any rows match.
  ''' </summary>
  Private Sub ComboBox10_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ComboBox10.MouseClick
    Dim i As Integer
    If ComboBox10.Items.Count <> 0 Then
      Exit Sub
    End If
    activ(16)
    ComboBox10.Items.Clear()
    i = FindCell("", 1, "принтер", 0)
    ComboBox10.Items.Add("Без принтера")
    Do While i <> 0 And i <> -1
      ComboBox10.Items.Add(ReadCell("", 1, i))
      i = FindCell("", 1, "принтер", i)
    Loop
  End Sub

  Private Sub ComboBox10_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox10.SelectedIndexChanged
    Refreh_Itog()
  End Sub

  ''' <summary>
  ''' ListView1 is shown again only if Button13 was visible, and Button13 is then hidden either way.
  ''' </summary>
  Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
    TabControl1.Visible = False
    Button7.Visible = False
    Button6.Visible = False
    ' Clearing AD and SqlName on cancel keeps the next edit from reusing values left over from this
    ' one.
    AD(1) = ""
    AD(2) = ""
    AD(3) = ""

    If Button13.Visible = True Then
      ListView1.Visible = True
    End If
    Button13.Visible = False
    SqlName = ""
  End Sub

  ''' <summary>
  ''' ComboBox1 is rebuilt from rows 1 to Status(7), taking column 1 of each row whose column 6
  ''' reads exactly "1".
  ''' </summary>
  Private Sub LinkLabel5_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel5.LinkClicked
    Dim x As String
    Dim cnt As Integer
    Dim i As Integer
    Dim q As Integer
    ComboBox1.Items.Clear()
    activ(10)
    ProgressBar1.Visible = True
    ProgressBar1.Value = 1
    cnt = Status(7)
    ProgressBar1.Maximum = cnt
    i = 0

    For q = 1 To cnt
      ' i moves in step with q, so the bar reaches cnt on the last row.
      i = i + 1
      ProgressBar1.Value = i
      If ReadCell("", 6, q) = "1" Then
        x = ReadCell("", 1, q)
        ComboBox1.Items.Add(x)
      End If
    Next
    ProgressBar1.Visible = False
  End Sub

  Private Sub TextBox3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.LostFocus
    ' The text is passed through ruls_files when focus leaves; ComboBox1 gets the same treatment
    ' below.
    TextBox3.Text = ruls_files(TextBox3.Text)
  End Sub

  Private Sub TextBox3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged

  End Sub

  Private Sub ComboBox1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.LostFocus
    ComboBox1.Text = ruls_files(ComboBox1.Text)
  End Sub

  Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
    Dim i As Integer
    activ(17)
    ' The name is refused if a row with the name given to Label6 below already exists and Label6
    ' doesn't name it yet (as it does for a directory opened to edit). Label6 then keeps its value.
    i = FindCellIT("", 1, ComboBox1.Text & "." & Exploid("+", Server, 1), 0)
    If i = 0 Or i = -1 Or ReadCell("", 1, i) = Label6.Text Then
    Else
      MsgBox("Нельзя назначить, так как директория уже существует. Смотри в настройках сервера, директории.", vbInformation, "")
      Exit Sub
    End If
    ' The stored name is the ComboBox1 text, a dot and the first "+" piece of Server; for example,
    ' "shop" with Server "host+x" gives "shop.host".
    Label6.Text = ComboBox1.Text & "." & Exploid("+", Server, 1)
  End Sub
  Private Sub Label13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label13.Click
    Dim ka As String
    Dim new_num As Integer
    ' The name is cut to 24 characters and hyphens are removed, so refreh_it's split on "-" gives
    ' it back whole; "my-db" becomes "mydb".
    ka = Replace(Mid(InputBox("Введите наименование базы данных: "), 1, 24), "-", "")
    If ka = "" Then Exit Sub
    ' 100 is charged before any login prompt; if HDD_rec returns False, nothing is asked or
    ' stored.
    If HDD_rec("+100") = False Then Exit Sub
    Dim biglogin As String = InputBox("Новый логин: ")
    Dim bigpasswd As String = InputBox("Новый пароль: ")
    addpasswd(biglogin, bigpasswd)
    activ(18)
    ' Row 0 is passed, and the returned row number receives the login, password and TextBox6 value
    ' in columns 1 to 3 of table 2.
    new_num = EditCell("", 1, 0, "mysql-" & ka)
    EditTab("", 2, new_num, 1, biglogin)
    EditTab("", 2, new_num, 2, bigpasswd)
    EditTab("", 2, new_num, 3, TextBox6.Text)
    refreh_it()
  End Sub
  ''' <summary>
  ''' Every row's column 1 is split on "-". The first piece picks the list and the second piece is
  ''' shown, so "ftp-site1" adds "site1" to ComboBox3. Rows with any other prefix are skipped.
  ''' </summary>
  Sub refreh_it()
    Dim i As Integer
    Dim x As String
    ComboBox3.Items.Clear()
    ListBox2.Items.Clear()
    ListBox4.Items.Clear()
    activ(18)

    For i = 1 To Status(7)
      x = Exploid("-", ReadCell("", 1, i), 1)
      If x = "ftp" Then
        ComboBox3.Items.Add(Exploid("-", ReadCell("", 1, i), 2))
      ElseIf x = "mysql" Then
        ListBox2.Items.Add(Exploid("-", ReadCell("", 1, i), 2))
      ElseIf x = "mail" Then
        ListBox4.Items.Add(Exploid("-", ReadCell("", 1, i), 2))
      End If
    Next
  End Sub
  ''' <summary>
  ''' The pair is stored as "login:pass" in the first empty slot from 0 to 100. If every slot is
  ''' taken, only the message is shown.
  ''' </summary>
  Sub addpasswd(ByVal login As String, ByVal pass As String)
    If MsgBox("Добавить этот логин и пароль в панель быстрого набора", vbYesNo, "") = vbNo Then Exit Sub
    Dim g As Integer
    For g = 0 To 100
      If Passwd(g) = "" Then
        Passwd(g) = login & ":" & pass
        Exit Sub
      End If
    Next
    MsgBox("Максимальное значение, не более 100 записей", vbCritical)
  End Sub
  Private Sub Label14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label14.Click
    If MsgBox("Удалить эту строку БД: " & ListBox2.Text, vbYesNo, "") = vbNo Then Exit Sub
    Dim i As Integer
    Dim umi As String = ListBox2.Text

    activ(18)
    ' Nothing happens if the entry isn't found.
    i = FindCellIT("", 1, "mysql-" & umi, 0)
    If i = 0 Or i = -1 Then Exit Sub
    ' The 100 charged by Label13 is released before the row goes; a False result keeps the row.
    If HDD_rec("-100") = False Then Exit Sub
    DelCell(i)
    refreh_it()
  End Sub
  Private Sub LinkLabel6_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel6.LinkClicked
    Dim i, f As Integer
    Dim array(7) As String
    activ(18)
    array(1) = TextBox7.Text
    array(2) = TextBox8.Text
    array(3) = TextBox9.Text
    ' The check boxes become "True"/"False" and the number becomes digits, so the emptiness check
    ' below can only fail on the three text boxes.
    array(4) = CheckBox3.Checked
    array(5) = CheckBox4.Checked
    array(6) = CheckBox5.Checked
    array(7) = CInt(NumericUpDown1.Value)
    ' Index 0 is never filled or checked. Only items 1 to 7 must be non-empty, and nothing
    ' is charged or stored before they are.
    For i = 1 To 7
      If array(i) = "" Then
        MsgBox("Надо заполнить все поля", vbInformation)
        Exit Sub
      End If
    Next
    ' The quota is charged as "+N"; for example, 50 gives "+50". The same amount is kept in
    ' FtpSize when the entry is selected and released on delete.
    If HDD_rec("+" & CInt(NumericUpDown1.Value)) = False Then Exit Sub
    addpasswd(array(2), array(3))
    ' Values 2 to 7 are written in the order ComboBox3_SelectedIndexChanged reads back as columns
    ' 1 to 6: login, password, three flags and quota.
    i = EditCell("", 1, 0, "ftp-" & array(1))
    For f = 2 To 7
      EditTab("", 2, i, 100, array(f))
    Next
    refreh_it()
  End Sub

  Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
    Dim i As Integer
    activ(18)
    i = FindCellIT("", 1, "ftp-" & ComboBox3.Text, 0)
    If i = 0 Or i = -1 Then
    Else
      FtpRow = i
      ' Mid from position 5 drops the four-character "ftp-" prefix; "ftp-site1" shows as "site1".
      TextBox7.Text = Mid(ReadCell("", 1, i), 5)
      TextBox8.Text = ReadTab("", 2, i, 1)
      TextBox9.Text = ReadTab("", 2, i, 2)
      ' The stored "True"/"False" text and the quota digits are converted back to Boolean and
      ' Decimal on assignment.
      CheckBox3.Checked = ReadTab("", 2, i, 3)
      CheckBox4.Checked = ReadTab("", 2, i, 4)
      CheckBox5.Checked = ReadTab("", 2, i, 5)
      NumericUpDown1.Value = ReadTab("", 2, i, 6)
      ' FtpSize holds the quota of the last selected FTP entry, which LinkLabel8 releases from
      ' the disk.
      FtpSize = CInt(NumericUpDown1.Value)
      LinkLabel14.Visible = True
    End If
  End Sub

  Private Sub LinkLabel11_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel11.LinkClicked
    Dim i As Integer
    Dim f As Integer
    Dim x As String
    Dim z As String = ruls_files(StrConv(InputBox("Введите название ящика"), VbStrConv.Lowercase Or VbStrConv.LinguisticCasing))
    For f = 1 To Len(z)
      ' Any character whose Asc code is above 191 rejects the whole name.
      If Asc(Mid(z, f, 1)) > 191 Then
        MsgBox("В названии ящика недопустимы русские символы.", vbCritical)
        Exit Sub
      End If
    Next
    If z = "" Then Exit Sub
    If HDD_rec("+10") = False Then Exit Sub
    x = InputBox("Введите пароль")
    ' The mailbox name gets "@" and the first "+" piece of Server.
    z = z & "@" & Exploid("+", Server, 1)
    activ(18)
    i = EditCell("", 1, 0, "mail-" & z)
    ' Four values are appended in order: password, size "10" (matching the 10 charged above),
    ' filter "нет" and type "SMTP".
    EditTab("", 2, i, 0, x)
    EditTab("", 2, i, 0, "10")
    EditTab("", 2, i, 0, "нет")
    EditTab("", 2, i, 0, "SMTP")
    Label33.Text = "Добавлено:: " & z & vbCr & "Размер:> 10" & vbCr & "Фильтры:> нет" & vbCr & "Тип:> SMTP"
    refreh_it()
  End Sub

  Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
    Dim i As Integer
    Dim o As Integer
    Dim y As Integer
    Dim f As String
    If ComboBox1.Text = "" Or TextBox1.Text = "" Or TextBox2.Text = "" Then
      MsgBox("Вы не указали логин, либо пароль или учасника директории.", vbExclamation)
      Exit Sub
    End If
    SqlName = "" : activ(17)
    TreeView1.Nodes.Clear()
    Label1.Text = ""
    ListBox1.Items.Clear()
    ' A result of -1 is treated like 0: no existing row, so a new one is created and the login is
    ' offered to addpasswd.
    o = FindCellIT("", 1, Label6.Text, 0)
    If o = -1 Then o = 0
    If o <> 0 Then
      y = FiXTab("", 3, o)
      ' Table-3 entries of the existing row are removed from index y down to 0.
      For i = 0 To y
        DelTab("", 3, o, y - i)
      Next
      ' The previous charge is released. The 8th "-" piece of the stored column 6 text is the
      ' NumericUpDown2 value in the "site-…" format written below, and the fixed 100 follows it.
      HDD_rec("-" & Exploid("-", ReadTab("", 2, o, 6), 8))
      HDD_rec("-" & 100)
    Else
      addpasswd(TextBox1.Text, TextBox2.Text)
    End If
    ' Column values 1 to 5 are login, password, two flags and the ComboBox1 member. Column 6 is
    ' either "откл" or the "site-" string whose eighth piece is NumericUpDown2.
    o = EditCell("", 1, o, Label6.Text)
    EditCell("", 4, o, "0")
    i = 0
    i = i + 1
    EditTab("", 2, o, i, TextBox1.Text)
    i = i + 1
    EditTab("", 2, o, i, TextBox2.Text)
    i = i + 1
    EditTab("", 2, o, i, CheckBox1.Checked)
    i = i + 1
    EditTab("", 2, o, i, CheckBox2.Checked)
    i = i + 1
    EditTab("", 2, o, i, ComboBox1.Text)
    If RadioButton1.Checked = True Then
      i = i + 1
      EditTab("", 2, o, i, "откл")
    Else
      If CheckBox10.Checked = True Then
        f = ComboBox4.Text
      Else
        f = ""
      End If
      i = i + 1
      EditTab("", 2, o, i, "site-" & CheckBox6.Checked & "-" & CheckBox7.Checked _
      & "-" & CheckBox8.Checked & "-" & CheckBox9.Checked & "-" & _
      CheckBox10.Checked & ComboBox4.Text & "-" & CheckBox11.Checked & "-" & NumericUpDown2.Value.ToString)
    End If
    i = i + 1
    EditTab("", 2, o, i, ComboBox6.Text)
    i = i + 1
    EditTab("", 2, o, i, ComboBox11.Text)
    i = i + 1
    EditTab("", 2, o, i, ComboBox12.Text)
    i = i + 1
    ' Column 10 keeps only the first two characters of ComboBox5.
    EditTab("", 2, o, i, Mid(ComboBox5.Text, 1, 2))

    i = i + 1
    ' AD values go to the fixed columns 11 to 13 whatever i has reached.
    EditTab("", 2, o, 11, AD(1))
    i = i + 1
    EditTab("", 2, o, 12, AD(2))
    i = i + 1
    EditTab("", 2, o, 13, AD(3))
    ' & binds looser than +, so a quota of 50 charges "+150", the quota plus the 100 released
    ' above.
    HDD_rec("+" & CInt(NumericUpDown2.Value) + 100)
    ' Test_Run receives ComboBox5's first two characters with dots removed; "5." gives "5".
    Test_Run(Replace(Mid(ComboBox5.Text, 1, 2), ".", ""), o)
    If Button13.Visible = True Then
      ListView1.Visible = True
    End If
    Button13.Visible = False
    TabControl1.Visible = False
    Button7.Visible = False
    Button6.Visible = False
    AD(1) = ""
    AD(2) = ""
    AD(3) = ""
  End Sub
  Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
    ' The ini is written only when Label17 shows that exact text. Panel1 is hidden in both
    ' branches but stays open when a field is empty or HDD_rec fails.
    If Label17.Text = "Сервер работает на 100%" Then
      Dim array() As String
      ReDim array(10)
      If TextBox3.Text = "" Or TextBox4.Text = "" Or TextBox5.Text = "" Or ComboBox2.Text = "" Then
        MsgBox("Внимание ! Заполните все поля.", vbExclamation)
        Exit Sub
      End If
      ' Each line has the form "[key]-value" with CRLF. Slots 0, 9 and 10 stay unset.
      array(1) = "[host]-" & TextBox3.Text & Label9.Text & vbCrLf
      array(2) = "[login]-" & TextBox4.Text & vbCrLf
      array(3) = "[passwd]-" & TextBox5.Text & vbCrLf
      addpasswd(TextBox4.Text, TextBox5.Text)
      array(4) = "[os]-" & ComboBox2.Text & vbCrLf
      array(5) = "[1]-" & ComboBox7.Text & vbCrLf
      array(6) = "[2]-" & ComboBox8.Text & vbCrLf
      array(7) = "[3]-" & ComboBox9.Text & vbCrLf
      array(8) = "[4]-" & ComboBox10.Text & vbCrLf
      Try
        ' The size is the second space-separated word of the trimmed ComboBox8 (a warehouse name
        ' starts with a space) with "мегабайт" removed. Any failure falls back to 20000.
        HDD = Trim(Replace(Exploid(" ", Trim(ComboBox8.Text), 2), "мегабайт", ""))
      Catch
        HDD = 20000
      End Try
      ' 35% of the size is charged; 20000 gives "+7000". On False, Server and the ini are left
      ' unchanged.
      If HDD_rec("+" & HDD * 0.35) = False Then Exit Sub
      Dim program As String = CurDir() & "\gameplay\ad\srv.ini"
      Dim freenumber As Integer
      Server = TextBox3.Text & Label9.Text
      ' Any old file is deleted first, so opening in Append mode writes a fresh file.
      If Dir(program, vbNormal) <> "" Then Kill(program)
      freenumber = FreeFile()
      FileOpen(freenumber, program, OpenMode.Append)
      Print(freenumber, array)
      FileClose(freenumber)
    Else
      MsgBox("Сервер не собран !", vbExclamation)
    End If
    Panel1.Visible = False
  End Sub
  Private Sub LinkLabel8_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel8.LinkClicked
    If MsgBox("Удалить FTP: " & ComboBox3.Text, vbYesNo, "") = vbNo Then Exit Sub
    Dim i As Integer
    Dim umi As String = ComboBox3.Text

    activ(18)
    i = FindCellIT("", 1, "FTP-" & umi, 0)
    If i = 0 Or i = -1 Then Exit Sub
    ' FtpSize comes from the last ComboBox3 selection. It is released before the delete, and a
    ' False result keeps the row.
    If HDD_rec("-" & FtpSize) = False Then Exit Sub
    DelCell(i)
    refreh_it()
  End Sub
End Class
