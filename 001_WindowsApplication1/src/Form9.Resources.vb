' Event handlers for a form that edits entries in a shared table. Entries are found by a prefixed
' name in column 1 ("ftp-", "mail-", "mysql-"), and their settings are read and written by column
' in table 2. Most handlers call activ with 16, 17 or 18 before their table calls. Size changes go
' through HDD_rec, which frees the old size before booking the new one. The check links store a
' mode in LoginFor, hide the tabs and show Panel2. Several combo boxes fill themselves on their
' first click only.
Imports System.IO
Imports System
Imports System.Media
Imports VB = Microsoft.VisualBasic
Partial Public Class Form9
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Row that the FTP save writes its name and settings to.
    ''' </summary>
    Dim FtpRow As Integer
    ''' <summary>
    ''' Size booked for the FTP entry. The save frees it first and books it again when the new size
    ''' does not fit.
    ''' </summary>
    Dim FtpSize As String
    ''' <summary>
    ''' Name picked in ListBox2, without the "mysql-" prefix it is looked up with.
    ''' </summary>
    Dim SqlName As String

    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents ListBox4 As System.Windows.Forms.ListBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel15 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel16 As System.Windows.Forms.LinkLabel
    Friend WithEvents ComboBox11 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox12 As System.Windows.Forms.ComboBox
    Friend WithEvents Button13 As System.Windows.Forms.Button

    Private Sub LinkLabel7_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel7.LinkClicked
        activ(18)
        ' Slot 0 is unused; slots 1 to 7 hold the values in the order they are written back.
        Dim ARRAY_IT(7) As String
        Dim i As Integer
        Dim n1 As Integer
        Dim count1 As Integer
        ARRAY_IT(1) = TextBox7.Text
        ARRAY_IT(2) = TextBox8.Text
        ARRAY_IT(3) = TextBox9.Text
        ARRAY_IT(4) = CheckBox3.Checked
        ARRAY_IT(5) = CheckBox4.Checked
        ARRAY_IT(6) = CheckBox5.Checked
        ' CInt rounds the Decimal value, which is then stored as text like every other slot.
        ARRAY_IT(7) = CInt(NumericUpDown1.Value)
        For i = 1 To 7
            ' Items 4 to 6 hold "True" or "False" and item 7 holds a number, so only the three
            ' text boxes can trigger this message, before any size or password is changed.
            If ARRAY_IT(i) = "" Then MsgBox("Надо заполнить все поля", MsgBoxStyle.Information) : Exit Sub
        Next i
        ' HDD_rec takes a signed amount. "-" frees the size recorded in FtpSize and "+" books the
        ' new size; when the new size does not fit, the old one is booked again. A False result
        ' ends the save before any row is written.
        If HDD_rec("-" & FtpSize) = False Then Exit Sub
        If HDD_rec("+" & CInt(NumericUpDown1.Value)) = False Then HDD_rec("+" & FtpSize) : Exit Sub
        ' addpasswd gets items 2 and 3 only after both size calls have succeeded, so a rejected
        ' size leaves the password untouched.
        addpasswd(ARRAY_IT(2), ARRAY_IT(3))
        ' Column 1 of table 1 holds the prefixed name. For example, TextBox7 "site1" is stored as
        ' "ftp-site1".
        EditCell("", 1, FtpRow, "ftp-" & ARRAY_IT(1))
        n1 = 1
        ' n1 trails count1 by one, so items 2 to 7 land in table 2 columns 1 to 6; for example,
        ' item 7 (the size) goes to column 6.
        For count1 = 2 To 7
            EditTab("", 2, FtpRow, n1, ARRAY_IT(count1))
            n1 = n1 + 1
        Next count1
        ' refreh_it runs only after every column has been written.
        refreh_it()
    End Sub

    Private Sub LinkLabel12_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel12.LinkClicked
        Dim s2 As String
        Dim b2 As Integer
        ' The user confirms before any lookup or size change, so "No" leaves everything as it was.
        Dim answer As MsgBoxResult = MsgBox("Удалить почтовый ящик: " & ListBox4.Text, MsgBoxStyle.YesNo)
        If answer = MsgBoxResult.No Then Exit Sub
        s2 = ListBox4.Text
        activ(18)
        b2 = FindCellIT("", 1, "mail-" & s2, 0)
        ' FindCellIT returns 0 or -1 when no row matches; both cases stop here.
        If b2 = 0 Or b2 = -1 Then Exit Sub
        ' The size in column 2 is freed before DelCell. If HDD_rec returns False, the row is kept.
        If HDD_rec("-" & ReadTab("", 2, b2, 2)) = False Then Exit Sub
        DelCell(b2)
        refreh_it()
    End Sub

    Private Sub ListBox4_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBox4.MouseDoubleClick
        Dim number As Integer
        Dim s4 As Integer
        Dim s2 As String
        s2 = ListBox4.Text
        ' The row is looked up by the selected name before any prompt, and nothing happens when it
        ' is missing.
        s4 = FindCellIT("", 1, "mail-" & s2, 0)
        If s4 = 0 Or s4 = -1 Then Exit Sub
        activ(18)
        ' The current size is freed here and the new size is booked after the prompt; when that
        ' does not fit, the old size is booked again. Table 2 columns are 1 password, 2 size, 3
        ' filtering and 4 type.
        If HDD_rec("-" & ReadTab("", 2, s4, 2)) = False Then Exit Sub
        ' The password is cut to 30 characters. Cancel (an empty answer) keeps the old one.
        Dim pw As String = Mid(InputBox("Изменить пароль ", "", ReadTab("", 2, s4, 1)), 1, 30)
        If pw <> "" Then EditTab("", 2, s4, 1, pw)
SizeLoop:
        Try
            ' Assigning the InputBox text to an Integer throws on non-numeric input, and the
            ' prompt repeats. Cancel returns an empty string: the freed size is booked again and
            ' nothing more changes.
            s2 = InputBox("Введите новый размер в MB 10 - 10000", "Размер ящика", ReadTab("", 2, s4, 2))
            If s2 = "" Then HDD_rec("+" & ReadTab("", 2, s4, 2)) : Exit Sub
            number = s2
        Catch
            MsgBox("Следует вводить только цифры", MsgBoxStyle.Critical, "Ошибка")
            GoTo SizeLoop
        End Try
        ' Out-of-range numbers loop back to the prompt. The freed size stays unbooked until a
        ' valid number or Cancel is given.
        If number < 10 Or number > 10000 Then MsgBox("Не меньше 10 и не больше 10000", MsgBoxStyle.Critical, "Ошибка") : GoTo SizeLoop
        If HDD_rec("+" & number) = False Then HDD_rec("+" & ReadTab("", 2, s4, 2)) : Exit Sub
        activ(18)
        ' Column 2 is written only after the new size was booked, so the table and the booked
        ' total stay in step.
        EditTab("", 2, s4, 2, number)
AskFilter:
        ' The second InputBox argument is the title, so the current filter is shown there and the
        ' answer box starts empty. An empty answer is treated like "0".
        s2 = InputBox("Укажите способ фильтрации:" & vbCr & "> 0 - нет фильтрации " & vbCr & "> 1 - анти спам " & vbCr & "> 2 - только доверенные адреса" & vbCr & " Введите число 0 или 1 или 2", ReadTab("", 2, s4, 3), "")
        activ(18)
        If s2 = "0" Then EditTab("", 2, s4, 3, "нет") : GoTo AskType
        If s2 = "1" Then EditTab("", 2, s4, 3, "anti-spam") : GoTo AskType
        If s2 = "2" Then EditTab("", 2, s4, 3, "private") : GoTo AskType
        If s2 = "" Then EditTab("", 2, s4, 3, "нет") : GoTo AskType
        MsgBox("Только цифры 0, 1, 2, а не " & s2, MsgBoxStyle.Critical, "error")
        GoTo AskFilter
AskType:
        ' The default answer is "0", so pressing Enter stores "SMTP". Any answer other than 0, 1
        ' or empty repeats the prompt.
        s2 = InputBox("Укажите тип:" & vbCr & "> 0 - SMTP обычный" & vbCr & "> 1 - POP получение название почты", "", "0")
        activ(18)
        If s2 = "0" Then EditTab("", 2, s4, 4, "SMTP") : GoTo Done
        If s2 = "1" Then EditTab("", 2, s4, 4, "POP") : GoTo Done
        If s2 = "" Then EditTab("", 2, s4, 4, "SMTP") : GoTo Done
        MsgBox("Только цифры 0, 1, а не " & s2, MsgBoxStyle.Critical, "error")
        GoTo AskType
Done:
    End Sub

    Private Sub ListBox4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox4.SelectedIndexChanged
        Dim number As Integer
        Dim s2 As String
        s2 = ListBox4.Text
        If s2 = "" Then Exit Sub
        activ(18)
        number = FindCellIT("", 1, "mail-" & s2, 0)
        If number = 0 Or number = -1 Then Exit Sub
        ' Label33 shows table 2 columns 2, 3 and 4: size, filtering and type.
        Label33.Text = "Размер ящика " & ReadTab("", 2, number, 2) & " способ фильтрации:" & ReadTab("", 2, number, 3) & " тип:" & ReadTab("", 2, number, 4)
        ' LinkLabel15 is shown only once a matching row exists, so the mail check starts from a
        ' known entry.
        LinkLabel15.Visible = True
    End Sub

    Private Sub ListBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox2.SelectedIndexChanged
        Dim s2 As Integer
        SqlName = ListBox2.Text
        ' LinkLabel16 appears for any non-empty name, even when the lookup below finds no row.
        If ListBox2.Text <> "" Then LinkLabel16.Visible = True
        activ(18)
        s2 = FindCellIT("", 1, "mysql-" & SqlName, 0)
        If s2 = 0 Or s2 = -1 Then Exit Sub
        ' Column 3 of the MySQL row fills TextBox6. When no row is found, TextBox6 keeps its
        ' previous text.
        TextBox6.Text = ReadTab("", 2, s2, 3)
    End Sub

    Private Sub ComboBox6_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ComboBox6.MouseClick
        ' The list is built only while empty, so srv.ini is read on the first click that finds the
        ' file.
        If ComboBox6.Items.Count <> 0 Then Exit Sub
        ComboBox6.Items.Clear()
        ' The path is relative to the current directory, so it depends on where the program was
        ' started.
        Dim file As String = CurDir() & "\gameplay\ad\" & "srv.ini"
        Dim fileNumber As Object = FreeFile()
        If Dir(file) <> "" Then
            Dim text_Lines() As String
            FileOpen(fileNumber, file, OpenMode.Input)
            text_Lines = Split(InputString(fileNumber, LOF(fileNumber)), vbCrLf)
            FileClose(fileNumber)
            ' Server is set here, and Button14 refuses to run while it is empty.
            Server = Trim(Replace(text_Lines(0), "[host]-", ""))
            Parts(1) = LTrim(Replace(text_Lines(4), "[1]-", ""))
            Parts(2) = LTrim(Replace(text_Lines(5), "[2]-", ""))
            Parts(3) = LTrim(Replace(text_Lines(6), "[3]-", ""))
            Parts(4) = LTrim(Replace(text_Lines(7), "[4]-", ""))
            ' The list offers two choices: the "no printer" entry and Parts(4).
            ComboBox6.Items.Add("Без принтера")
            ComboBox6.Items.Add(Parts(4))
        End If
    End Sub

    Private Sub ComboBox6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox6.SelectedIndexChanged

    End Sub

    Private Sub LinkLabel16_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel16.LinkClicked
        If ListBox2.Text = "" Then Exit Sub
        ' LoginFor records which check Panel2 runs. The tabs stay hidden while the panel is shown.
        LoginFor = "cheksql"
        TabControl1.Visible = False
        Panel2.Visible = True
    End Sub

    Private Sub LinkLabel14_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel14.LinkClicked
        If ComboBox3.Text = "" Then Exit Sub
        LoginFor = "chekftp"
        TabControl1.Visible = False
        Panel2.Visible = True
    End Sub

    Private Sub LinkLabel15_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel15.LinkClicked
        If ListBox4.Text = "" Then Exit Sub
        LoginFor = "chekmail"
        TextBox10.Text = ListBox4.Text
        TabControl1.Visible = False
        Panel2.Visible = True
    End Sub

    Private Sub TreeView2_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView2.AfterSelect

    End Sub

    Private Sub ComboBox4_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ComboBox4.MouseClick
        Dim i As Integer
        Dim tmp As Integer
        If ComboBox4.Items.Count <> 0 Then Exit Sub
        ComboBox4.Items.Clear()
        tmp = 0
        activ(18)
        Do
            ' Each hit becomes the start of the next search, so the loop walks matches in order
            ' and stops at the first 0 or -1.
            i = FindCell("", 1, "sql-", tmp)
            If i = 0 Or i = -1 Then Exit Sub
            ' Mid from 7 drops the first six characters; for example, "mysql-db1" becomes "db1".
            ComboBox4.Items.Add(Mid(ReadCell("", 1, i), 7))
            tmp = i
        Loop
    End Sub

    Private Sub ComboBox4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox4.SelectedIndexChanged

    End Sub

    Private Sub ListView1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseClick
        activ(17)
        Dim number3 As Integer
        Dim s2 As String
        Dim i, i2 As Integer
        ' The focused item's text is matched against column 1 to find the row whose table 3
        ' entries are listed.
        i = FindCell("", 1, ListView1.FocusedItem.Text, 0)
        If i = 0 Or i = -1 Then Exit Sub
        TreeView1.Nodes.Clear()
        ' number3 is the index of the last node added; -1 means none has been added yet.
        number3 = -1
        ' Adir is indexed by the same row number as the table. 0 and -1 show Button15, and any
        ' other value shows Button16; the other one is hidden.
        Button15.Visible = False : Button16.Visible = False
        If Adir(i) = 0 Or Adir(i) = -1 Then
            Button15.Visible = True
        Else
            Button16.Visible = True
        End If
        ' Table 3 columns 1 to 30 are scanned. Empty entries and entries starting with "error:"
        ' are skipped.
        For i2 = 1 To 30
            If ReadTab("", 3, i, i2) = "" Or Mid(ReadTab("", 3, i, i2), 1, 6) = "error:" Then
            Else
                s2 = ReadTab("", 3, i, i2)
                ' Entries marked "(#)" or "(u)" are not shown. Others are added from the fifth
                ' character, which drops a four-character marker such as "(!) ".
                If Mid(s2, 1, 3) = "(#)" Or Mid(s2, 1, 3) = "(u)" Then
                Else
                    TreeView1.Nodes.Add(Mid(s2, 5))
                    number3 = number3 + 1
                End If
                ' The marker picks the colour and state image: "(!)" red/0 and hides Button15,
                ' "(-)" yellow/1, "(?)" green/2, "(`)" blue/3, and any other marker gets image 4.
                If Mid(s2, 1, 3) = "(!)" Then
                    Button15.Visible = False
                    TreeView1.Nodes.Item(number3).ForeColor = Color.Red
                    TreeView1.Nodes.Item(number3).StateImageIndex = 0
                ElseIf Mid(s2, 1, 3) = "(-)" Then
                    TreeView1.Nodes.Item(number3).ForeColor = Color.Yellow
                    TreeView1.Nodes.Item(number3).StateImageIndex = 1
                ElseIf Mid(s2, 1, 3) = "(?)" Then
                    TreeView1.Nodes.Item(number3).ForeColor = Color.Green
                    TreeView1.Nodes.Item(number3).StateImageIndex = 2
                ElseIf Mid(s2, 1, 3) = "(`)" Then
                    TreeView1.Nodes.Item(number3).ForeColor = Color.Blue
                    TreeView1.Nodes.Item(number3).StateImageIndex = 3
                ElseIf number3 = -1 Or Mid(s2, 1, 3) = "(#)" Or Mid(s2, 1, 3) = "(u)" Then
                Else
                    TreeView1.Nodes.Item(number3).StateImageIndex = 4
                End If
            End If
        Next i2
        ' A blank node is always appended after the scan, even when no entry was shown.
        TreeView1.Nodes.Add("")
    End Sub

    Private Sub ListView1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseDoubleClick
        ListView1.Visible = False
        Button15.Visible = False
        Button16.Visible = False
        ' "edit" tells Panel2 which action to run. The list and both buttons stay hidden until the
        ' panel is done.
        LoginFor = "edit"
        Panel2.Visible = True
    End Sub

    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged

    End Sub

    Private Sub TextBox7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox7.TextChanged
        ' Setting Text raises this handler again. On that pass there is no hyphen left to replace,
        ' so the text does not change again.
        TextBox7.Text = Replace(TextBox7.Text, "-", "")
    End Sub

    Private Sub Label29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label29.Click

    End Sub

    Private Sub Button13_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        activ(17)
        ' Label6 text is used as the full column 1 value. When no row matches, nothing is hidden
        ' or cleared.
        Dim s8 As Integer = FindCellIT("", 1, Label6.Text, 0)
        If s8 = 0 Or s8 = -1 Then Exit Sub
        DelCell(s8)
        TabControl1.Visible = False
        Button7.Visible = False
        Button6.Visible = False
        ' AD(1) to AD(3) are cleared together with the row, so nothing refers back to the deleted
        ' entry.
        AD(1) = ""
        AD(2) = ""
        AD(3) = ""
        Button13.Visible = False
    End Sub

    Private Sub ComboBox11_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ComboBox11.MouseClick
        If ComboBox11.Items.Count <> 0 Then Exit Sub
        ComboBox11.Items.Clear()
        activ(16)
        Dim cid, total As Integer
        Dim s As String
        ' Status(7) gives the row count. Rows 1 to total are listed from column 1 with double
        ' spaces removed; for example, "a  b" becomes "ab".
        total = Status(7)
        ComboBox11.Items.Clear()
        s = ""
        For cid = 1 To total
            s = Replace(ReadCell("", 1, cid), "  ", "")
            ComboBox11.Items.Add(s)
        Next cid
    End Sub

    Private Sub ComboBox11_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox11.SelectedIndexChanged

    End Sub

    Private Sub ComboBox12_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ComboBox12.MouseClick
        If ComboBox12.Items.Count <> 0 Then Exit Sub
        ComboBox12.Items.Clear()
        activ(16)
        Dim cid, total As Integer
        Dim s As String
        ' Built the same way as ComboBox11, from rows 1 to Status(7) with double spaces removed.
        total = Status(7)
        ComboBox12.Items.Clear()
        s = ""
        For cid = 1 To total
            s = Replace(ReadCell("", 1, cid), "  ", "")
            ComboBox12.Items.Add(s)
        Next cid
    End Sub

    Private Sub ComboBox12_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox12.SelectedIndexChanged

    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        Label1.Text = ""
        ListBox1.Items.Clear()
        TreeView1.Nodes.Clear()
        Dim total, CID, s As Integer
        ' Server comes from srv.ini, read when ComboBox6 is clicked. Until then the list cannot be
        ' built.
        If Server = "" Then MsgBox("Сервер не установлен !", MsgBoxStyle.Exclamation) : Exit Sub
        ListView1.Visible = True
        ListView1.Height = 400
        activ(17)
        ListView1.Items.Clear()
        Try
            ' If Status(7) throws, the handler exits with ListView1 visible and empty.
            total = Status(7)
        Catch
            Exit Sub
        End Try
        s = 0
        For CID = 1 To total
            ListView1.Items.Add(ReadCell("", 1, CID))
            ' FindTab searches table 3 of this row for "(!)". A result of 0 or -1 means the marker
            ' is absent.
            s = FindTab("", 3, CID, "(!)", 0)
            ' Icon choice: Adir 0 or -1 with no "(!)" gives image 1, Adir 0 or -1 with "(!)" gives
            ' image 0, and any other Adir gives image 2.
            If Adir(CID) = 0 Or Adir(CID) = -1 Then
                If s = 0 Or s = -1 Then
                    ' Items are added from index 0 after Clear, so row CID sits at item CID-1.
                    ListView1.Items(CID - 1).StateImageIndex = 1
                Else
                    ListView1.Items(CID - 1).StateImageIndex = 0
                End If
            Else
                ListView1.Items(CID - 1).StateImageIndex = 2
            End If
        Next CID
    End Sub

    Private Sub TabPage5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage5.Click

    End Sub
End Class
