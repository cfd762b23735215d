''' <summary>
''' Lets the player spread free stat points over five stats, buy skills with experience points and
''' pick a saved profile to load. Form8_Load fills the skill list, the stat boxes, the free-point
''' box TextBox2 and the experience counter Point from row 1 of table 2 through MiveLix_IV.
''' Form1.activ is called with 14 before skill-table reads and with 3 before character-table reads.
''' The plus and minus buttons move single points between TextBox2 and a stat box, and Button2
''' writes the boxes back. Button1 checks class and stat requirements, appends the skill id to
''' matrix.txt and spends a point; RefrehSkill rebuilds the learned list from that file.
''' </summary>
Public Class Form8

    ''' <summary>
    ''' Plus button for TextBox5: moves one point from the free pool into that stat. With TextBox2 =
    ''' 3 and TextBox5 = 2 the boxes become 2 and 3. With TextBox2 = 0, add is -1 and the handler
    ''' exits, so the pool never goes negative. Non-numeric box text throws when it is converted to
    ''' Integer.
    ''' </summary>
    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        Dim p As Integer = TextBox2.Text
        Dim Pc As Integer = TextBox5.Text
        Dim add As Integer = p - 1
        If add = (-1) Then Exit Sub
        TextBox2.Text = add
        ' With Option Strict off, String plus Integer is numeric addition, so "2" + 1 gives 3, not
        ' "21".
        TextBox5.Text += 1
        ' Reveals the save button so the change can be written back.
        Button2.Visible = True
    End Sub
    ''' <summary>
    ''' Same as the TextBox5 plus button, but for TextBox4, which Form8_Load fills from User(2).
    ''' </summary>
    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        Dim p As Integer = TextBox2.Text
        Dim Maths As Integer = TextBox4.Text
        Dim add As Integer = p - 1
        If add = (-1) Then Exit Sub
        TextBox2.Text = add
        TextBox4.Text += 1
        Button2.Visible = True

    End Sub
    ''' <summary>
    ''' Same pattern for TextBox6, which is filled from User(3).
    ''' </summary>
    Private Sub Button26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button26.Click
        Dim p As Integer = TextBox2.Text
        Dim Logi As Integer = TextBox6.Text
        Dim add As Integer = p - 1
        If add = (-1) Then Exit Sub
        TextBox2.Text = add
        TextBox6.Text += 1
        Button2.Visible = True

    End Sub
    ''' <summary>
    ''' Same pattern for TextBox7, which is filled from User(4).
    ''' </summary>
    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click
        Dim p As Integer = TextBox2.Text
        Dim Activ As Integer = TextBox7.Text
        Dim add As Integer = p - 1
        If add = (-1) Then Exit Sub
        TextBox2.Text = add
        TextBox7.Text += 1
        Button2.Visible = True

    End Sub

    ''' <summary>
    ''' Same pattern for TextBox8, which is filled from User(5).
    ''' </summary>
    Private Sub Button28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button28.Click
        Dim p As Integer = TextBox2.Text
        Dim Passiv As Integer = TextBox8.Text
        Dim add As Integer = p - 1
        If add = (-1) Then Exit Sub
        TextBox2.Text = add
        TextBox8.Text += 1
        Button2.Visible = True

    End Sub

    ''' <summary>
    ''' Minus button for TextBox5: returns one point to the free pool. It stops at 0 or at User(1),
    ''' the value last loaded or saved, so only points added since then can be taken back. With
    ''' User(1) = 2, TextBox5 = 4 and TextBox2 = 1, two clicks give 2 and 3, and a third click does
    ''' nothing.
    ''' </summary>
    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        Dim p As Integer = TextBox2.Text
        Dim Pc As Integer = TextBox5.Text
        ' VB's Or evaluates both comparisons, and either one being true ends the handler.
        If Pc = 0 Or User(1) = Pc Then Exit Sub
        Dim add As Integer = Pc - 1
        TextBox5.Text = add
        TextBox2.Text += 1
        Button2.Visible = True
    End Sub
    ''' <summary>
    ''' Same rule for TextBox4, with User(2) as its floor.
    ''' </summary>
    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        Dim P As Integer = TextBox2.Text
        Dim Maths As Integer = TextBox4.Text
        If Maths = 0 Or User(2) = Maths Then Exit Sub
        Dim add As Integer = Maths - 1
        TextBox4.Text = add
        TextBox2.Text += 1
        Button2.Visible = True

    End Sub
    ''' <summary>
    ''' Same rule for TextBox6, with User(3) as its floor.
    ''' </summary>
    Private Sub Button25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button25.Click
        Dim p As Integer = TextBox2.Text
        Dim Logi As Integer = TextBox6.Text
        If Logi = 0 Or User(3) = Logi Then Exit Sub
        Dim add As Integer = Logi - 1
        TextBox6.Text = add
        TextBox2.Text += 1
        Button2.Visible = True
    End Sub
    ''' <summary>
    ''' Same rule for TextBox7, with User(4) as its floor.
    ''' </summary>
    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click
        Dim p As Integer = TextBox2.Text
        Dim Activ As Integer = TextBox7.Text
        If Activ = 0 Or User(4) = Activ Then Exit Sub
        Dim add As Integer = Activ - 1
        TextBox7.Text = add
        TextBox2.Text += 1
        Button2.Visible = True
    End Sub
    ''' <summary>
    ''' Same rule for TextBox8, with User(5) as its floor.
    ''' </summary>
    Private Sub Button27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button27.Click
        Dim p As Integer = TextBox2.Text
        Dim Passiv As Integer = TextBox8.Text
        If Passiv = 0 Or User(5) = Passiv Then Exit Sub
        Dim add As Integer = Passiv - 1
        TextBox8.Text = add
        TextBox2.Text += 1
        Button2.Visible = True
    End Sub

    ''' <summary>
    ''' Buttons 14 to 18 each put a stat description into Label14. They change no state.
    ''' </summary>
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        Label14.Text = "Знание ПК – знание персонального компьютера и устройство программ дает преимущества в поиске уязвимых мест и в скорости использованных программ. "
    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        Label14.Text = "Логика – помогает создавать вредные программы, уходить от администратора, от логики зависит нормальная работа публичного эксплойта."
    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        Label14.Text = "Математика – необходимый элемент для создания вирусов, эксплойтов, "
    End Sub

    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        Label14.Text = "Активность – упорство хакера при исследовании уязвимостей, даёт преимущество в схватках администраторами и хакерами. "
    End Sub

    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        Label14.Text = "Пассивность - возможность скрыться в сети, остаться незамеченным, а также даёт оборонительные функции при атаке хакеров и администраторов."
    End Sub

    ''' <summary>
    ''' Hover colours for the plus buttons are red. TabPage2_MouseMove turns them back to white.
    ''' </summary>
    Private Sub Button19_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button19.MouseMove
        Button19.BackColor = Color.Red
    End Sub
    Private Sub Button22_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button22.MouseMove
        Button22.BackColor = Color.Red
    End Sub
    Private Sub Button26_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button26.MouseMove
        Button26.BackColor = Color.Red
    End Sub
    Private Sub Button24_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button24.MouseMove
        Button24.BackColor = Color.Red
    End Sub
    Private Sub Button28_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button28.MouseMove
        Button28.BackColor = Color.Red
    End Sub

    Private Sub TabPage2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage2.Click

    End Sub

    ''' <summary>
    ''' Clears hover colours when the pointer is over the tab page. Each group (red plus, orchid
    ''' minus, green info) is an ElseIf chain, so one mouse move resets at most one button per
    ''' group. Any others are reset on later moves.
    ''' </summary>
    Private Sub TabPage2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TabPage2.MouseMove
        If Button19.BackColor = Color.Red Then
            Button19.BackColor = Color.White
        ElseIf Button22.BackColor = Color.Red Then
            Button22.BackColor = Color.White
        ElseIf Button26.BackColor = Color.Red Then
            Button26.BackColor = Color.White
        ElseIf Button24.BackColor = Color.Red Then
            Button24.BackColor = Color.White
        ElseIf Button28.BackColor = Color.Red Then
            Button28.BackColor = Color.White
        End If
        If Button20.BackColor = Color.Orchid Then
            Button20.BackColor = Color.White
        ElseIf Button21.BackColor = Color.Orchid Then
            Button21.BackColor = Color.White
        ElseIf Button25.BackColor = Color.Orchid Then
            Button25.BackColor = Color.White
        ElseIf Button23.BackColor = Color.Orchid Then
            Button23.BackColor = Color.White
        ElseIf Button27.BackColor = Color.Orchid Then
            Button27.BackColor = Color.White
        End If
        If Button14.BackColor = Color.Green Then
            Button14.BackColor = Color.White
        ElseIf Button15.BackColor = Color.Green Then
            Button15.BackColor = Color.White
        ElseIf Button16.BackColor = Color.Green Then
            Button16.BackColor = Color.White
        ElseIf Button17.BackColor = Color.Green Then
            Button17.BackColor = Color.White
        ElseIf Button18.BackColor = Color.Green Then
            Button18.BackColor = Color.White
        End If
        ' The save button's hover colour is checked on its own, outside the chains.
        If Button2.BackColor = Color.PaleGoldenrod Then Button2.BackColor = Color.White

    End Sub

    Private Sub Button20_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button20.MouseMove
        Button20.BackColor = Color.Orchid

    End Sub
    Private Sub Button21_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button21.MouseMove
        Button21.BackColor = Color.Orchid

    End Sub
    Private Sub Button25_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button25.MouseMove
        Button25.BackColor = Color.Orchid


    End Sub
    Private Sub Button23_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button23.MouseMove
        Button23.BackColor = Color.Orchid


    End Sub
    Private Sub Button27_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button27.MouseMove
        Button27.BackColor = Color.Orchid


    End Sub
    Private Sub Button14_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button14.MouseMove
        Button14.BackColor = Color.Green
    End Sub
    Private Sub Button15_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button15.MouseMove
        Button15.BackColor = Color.Green
    End Sub
    Private Sub Button16_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button16.MouseMove
        Button16.BackColor = Color.Green
    End Sub
    Private Sub Button17_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button17.MouseMove
        Button17.BackColor = Color.Green
    End Sub
    Private Sub Button18_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button18.MouseMove
        Button18.BackColor = Color.Green
    End Sub

    Private Sub TextBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.Click

    End Sub


    ''' <summary>
    ''' Fills ListBox3 with one profile name per subfolder of saves, then shows the load button. The
    ''' method exits quietly if the saves folder does not exist.
    ''' </summary>
    Public Sub Refreh_Save()
        Dim savesDir As String = CurDir() & "\saves\"
        If Not System.IO.Directory.Exists(savesDir) Then Exit Sub
        Dim N As Integer = 0
        Dim Names(50) As String, Name As String
        ' Dir with a path starts the listing, and each later argument-less Dir() continues it
        ' until it returns an empty string.
        Name = Dir(savesDir, FileAttribute.Directory)
        Do Until Name = ""
            ' Dir with FileAttribute.Directory also returns plain files, so GetAttr keeps only
            ' entries that carry the Directory bit.
            If (GetAttr(savesDir & Name) And FileAttribute.Directory) = FileAttribute.Directory Then
                ' Names(50) has slots 0 to 50, so once N reaches 51 the array is full and the scan
                ' stops.
                If N = 51 Then GoTo stoper
                Names(N) = Name : N += 1
            End If
            Name = Dir()
        Loop
stoper:
        For i = 0 To N - 1
            ' Opens that folder's user database and shows row 1, column 1 as the profile name.
            ' Folders whose read returns the not-loaded error text are skipped.
            Call MiveLix_IV.Connect_db("888", "888", savesDir & Names(i) & "\user\")
            If ReadCell("", 1, 1) = "error: База данных не загружена !" Then Continue For
            ListBox3.Items.Add(ReadCell("", 1, 1))
        Next
        Button4.Visible = True
    End Sub
    ''' <summary>
    ''' User(1) to User(5) hold the stats from columns 6 to 10 of the character row. They act as
    ''' floors for the minus buttons. Point is the experience count from column 19, and Button1's
    ''' caption mirrors it.
    ''' </summary>
    Dim User(6) As Integer, Point As Integer = 0
    Private Sub Form8_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If MiveLix_IV.DirectoryE(CurDir() & "\gameplay\user") = False Then Exit Sub
        Form1.activ(14)
        ListBox1.Items.Clear()
        ' ListBox1 entry i-1 holds row i's name. Button1 relies on this and turns SelectedIndex
        ' back into a row with +1.
        For i As Integer = 1 To MiveLix_IV.Status(7)
            ListBox1.Items.Add(MiveLix_IV.ReadCell("name", 0, i))
        Next
        RefrehSkill()
        Form1.activ(3)
        ' Column 20 holds the free stat points and column 19 holds the experience points.
        TextBox2.Text = MiveLix_IV.ReadTab("", 2, 1, 20)
        Point = MiveLix_IV.ReadTab("", 2, 1, 19)
        Button1.Text = ("Приобрести способность EXP=" & Point)
        For i = 1 To 5
            ' Maps User(i) to column 5+i: User(1) to column 6, up to User(5) to column 10.
            User(i) = MiveLix_IV.ReadTab("", 2, 1, 5 + i)
        Next
        TextBox5.Text = User(1)
        TextBox4.Text = User(2)
        TextBox6.Text = User(3)
        TextBox7.Text = User(4)
        TextBox8.Text = User(5)
    End Sub
    ''' <summary>
    ''' Rebuilds ListBox2 from the ids stored in matrix.txt. The file is only read when
    ''' Module1.checkSkill("create") returns True. Otherwise checkSkill("0") is called and its
    ''' result is ignored.
    ''' </summary>
    Sub RefrehSkill()
        ListBox2.Items.Clear()
        If Module1.checkSkill("create") = True Then

            Dim Fname As String = CurDir() & "\gameplay\dimin\matrix.txt"
            Dim Strings As Object, mas() As String, n As Integer
            ' Button1 writes each id with PrintLine, which adds a line break. Stripping the breaks
            ' turns "12::" CRLF "7::" CRLF into "12::7::", which splits into "12", "7" and "".
            Strings = Replace(System.IO.File.ReadAllText(Fname), vbNewLine, "")
            mas = Split(Strings, "::")
            For i = 0 To mas.Length - 1
                n = MiveLix_IV.FindCell("", 1, mas(i), 0)
                ' The empty element after the trailing "::" is forced to 0 so it is skipped.
                If mas(i) = "" Then n = 0
                ' A FindCell result of 0 or -1 means the id was not found in column 1.
                If n = 0 Or n = (-1) Then Continue For
                ListBox2.Items.Add(MiveLix_IV.ReadCell("name", 0, n))
            Next
        Else
            Module1.checkSkill("0")
        End If
    End Sub
    ''' <summary>
    ''' Shows the selected skill's text plus at most one requirement: the first non-"0" field in the
    ''' order 1, 2, 3, 4, 5, 7 of its act string. Field 6 is the class and is checked only in
    ''' Button1.
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        Form1.activ(14)
        Dim s As String, t As Integer, name As String
        name = ListBox1.Text
        t = MiveLix_IV.FindCell("name", 0, name, 0)
        ' A result of 0 or below means the name was not found, so Label2 is left as it was.
        If t <= 0 Then Exit Sub
        Label2.Text = MiveLix_IV.ReadCell("txt", 0, t)
        s = MiveLix_IV.ReadCell("act", 0, t)
        If Exploid("::", s, 1) <> "0" Then
            Label2.Text &= (vbCr & "требуется Логика = " & Exploid("::", s, 1))
        ElseIf Exploid("::", s, 2) <> "0" Then
            Label2.Text &= (vbCr & "требуется Знание ПК = " & Exploid("::", s, 2))
        ElseIf Exploid("::", s, 3) <> "0" Then
            Label2.Text &= (vbCr & "требуется Активность = " & Exploid("::", s, 3))
        ElseIf Exploid("::", s, 4) <> "0" Then
            Label2.Text &= (vbCr & "требуется Пасивность = " & Exploid("::", s, 4))
        ElseIf Exploid("::", s, 5) <> "0" Then
            Label2.Text &= (vbCr & "требуется Математика = " & Exploid("::", s, 5))
        ElseIf Exploid("::", s, 7) <> "0" Then
            Label2.Text &= (vbCr & "требуется Уровень = " & Exploid("::", s, 7))
        End If


    End Sub
    ''' <summary>
    ''' Saves the stat boxes to columns 6 to 10 and the free pool to column 20, then hides itself
    ''' until the next change.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Button2.Visible = False
        User(1) = TextBox5.Text
        User(2) = TextBox4.Text
        User(3) = TextBox6.Text
        User(4) = TextBox7.Text
        User(5) = TextBox8.Text
        Form1.activ(3)
        For i = 1 To 5
            ' The loop stores EditTab's return value in User(i).
            User(i) = MiveLix_IV.EditTab("", 2, 1, 5 + i, User(i))
        Next
        MiveLix_IV.EditTab("", 2, 1, 20, TextBox2.Text)
        ' User is copied from the boxes again after the loop. This makes the saved values the new
        ' floors for the minus buttons, whatever EditTab returned.
        User(1) = TextBox5.Text
        User(2) = TextBox4.Text
        User(3) = TextBox6.Text
        User(4) = TextBox7.Text
        User(5) = TextBox8.Text
    End Sub

    Private Sub Button2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button2.MouseMove
        Button2.BackColor = Color.PaleGoldenrod
    End Sub

    ''' <summary>
    ''' Buys the skill selected in ListBox1. Experience is parsed from Button1's caption, so the
    ''' caption must stay in the form prefix + number that Form8_Load and this handler write.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim vall As Integer
        Try
            vall = Mid(Button1.Text, Len("Приобрести способность EXP=") + 1)
        Catch
            MsgBox("Грёбанный по голове Ты чё сука наркоман что ли !", MsgBoxStyle.Critical)
            Exit Sub
        End Try
        ' With nothing selected, SelectedIndex is -1, so id becomes 0.
        Dim id As Integer = ListBox1.SelectedIndex + 1
        ' When the caption shows 0 the handler exits without a message. The Point = 0 message
        ' below then fires only if Point and the caption disagree.
        If vall = 0 Then Exit Sub
        Form1.activ(14)
        Dim skil As String = MiveLix_IV.ReadCell("id", 0, id)
        ' checkSkill returning False means the skill is not learned yet. True skips to the
        ' "already have it" message.
        If (Module1.checkSkill(skil) = False) Then ' Изучения скилов
            If Point = 0 Then MsgBox("У вас не хватает очков", MsgBoxStyle.Information, "") : Exit Sub
            Dim s As String = MiveLix_IV.ReadCell("act", 0, id)
            Form1.activ(3)
            Dim cls As String = Exploid("::", s, 6)
            ' Class 0 allows any class. Classes 1 to 6 each require the matching class name in
            ' column 5, and the empty branches pass on to the stat checks.
            If cls = 0 Then
            ElseIf cls = 1 And MiveLix_IV.ReadTab("", 2, 1, 5) = "Дефейсер" Then
            ElseIf cls = 2 And MiveLix_IV.ReadTab("", 2, 1, 5) = "кейлоггер" Then
            ElseIf cls = 3 And MiveLix_IV.ReadTab("", 2, 1, 5) = "Кардер" Then
            ElseIf cls = 4 And MiveLix_IV.ReadTab("", 2, 1, 5) = "Вирьмекер" Then
            ElseIf cls = 5 And MiveLix_IV.ReadTab("", 2, 1, 5) = "Крэкер" Then
            ElseIf cls = 6 And MiveLix_IV.ReadTab("", 2, 1, 5) = "Кодер" Then
            Else
                MsgBox("Нельзя получить эту способность, так как она не соответствует классу.", MsgBoxStyle.Information, "Не соответствие класса. ")
                Exit Sub
            End If
            ' Each requirement is compared with the stored column, not with the text boxes, so
            ' points not yet saved with Button2 do not count. The pairs are: field 1 with column
            ' 8, field 2 with 6, field 3 with 9, field 4 with 10, field 5 with 7 and field 7 with
            ' 18.
            If CDbl(Exploid("::", s, 1)) > CInt(MiveLix_IV.ReadTab("", 2, 1, 8)) Then MsgBox("Для получение этой способности требуется " & Exploid("::", s, 1) & " логики.", MsgBoxStyle.Information, "") : Exit Sub
            If CDbl(Exploid("::", s, 2)) > CInt(MiveLix_IV.ReadTab("", 2, 1, 6)) Then MsgBox("Для получение этой способности требуется " & Exploid("::", s, 2) & " знания ПК.", MsgBoxStyle.Information, "") : Exit Sub
            If CDbl(Exploid("::", s, 3)) > CInt(MiveLix_IV.ReadTab("", 2, 1, 9)) Then MsgBox("Для получение этой способности требуется " & Exploid("::", s, 3) & " активности.", MsgBoxStyle.Information, "") : Exit Sub
            If CDbl(Exploid("::", s, 4)) > CInt(MiveLix_IV.ReadTab("", 2, 1, 10)) Then MsgBox("Для получение этой способности требуется " & Exploid("::", s, 4) & " пасивности.", MsgBoxStyle.Information, "") : Exit Sub
            If CDbl(Exploid("::", s, 5)) > CInt(MiveLix_IV.ReadTab("", 2, 1, 7)) Then MsgBox("Для получение этой способности требуется " & Exploid("::", s, 5) & " математики.", MsgBoxStyle.Information, "") : Exit Sub
            If CDbl(Exploid("::", s, 7)) > CInt(MiveLix_IV.ReadTab("", 2, 1, 18)) Then MsgBox("Пока эту способность получить нельзя. Попробуете вызвать её поже.", MsgBoxStyle.Information, "") : Exit Sub
            ' Appends the id to matrix.txt. The file is read, the new id plus "::" is added, the
            ' file is deleted and then recreated in Append mode with the whole text. If the delete
            ' fails, nothing is written and no point is spent.
            Dim f As String = CurDir() & "\gameplay\dimin\matrix.txt"
            skil &= "::"
            ' FreeFile supplies an unused file number for FileOpen, PrintLine and FileClose.
            Dim x As Integer = FreeFile()
            skil = System.IO.File.ReadAllText(f) + skil
            Try
                Kill(f)
            Catch
                MsgBox("Грёбанный по голове Ты чё сука наркоман что ли !", MsgBoxStyle.Critical)
                Exit Sub
            End Try
            FileOpen(x, f, OpenMode.Append, OpenAccess.Default)
            PrintLine(x, skil)
            FileClose(x)

            ' Spends one experience point, stores it in column 19 and rewrites the caption so the
            ' next parse matches. RefrehSkill then shows the new skill.
            Point -= 1
            Form1.activ(3)
            MiveLix_IV.EditTab("", 2, 1, 19, Point)
            Button1.Text = ("Приобрести способность EXP=" & Point)
            Form1.activ(14)
            RefrehSkill()
        Else
            MsgBox("Есть такая способность у вас.", MsgBoxStyle.Information, "")
        End If
    End Sub

    ''' <summary>
    ''' Shows the description of a learned skill, looked up by name the same way as for ListBox1.
    ''' </summary>
    Private Sub ListBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox2.SelectedIndexChanged
        Form1.activ(14)
        Dim t As Integer, name As String
        name = ListBox2.Text
        t = MiveLix_IV.FindCell("name", 0, name, 0)
        If t <= 0 Then Exit Sub
        Label2.Text = MiveLix_IV.ReadCell("txt", 0, t)
    End Sub

    ''' <summary>
    ''' Saving is handled entirely by Form1.Save_game.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Form1.Save_game()
    End Sub

    ''' <summary>
    ''' Loads the profile chosen in ListBox3. Outside debug mode it stops mp3 and ignores any error
    ''' from that. It hides the buttons, calls Form1.director_KILLER on gameplay\, passes the name
    ''' through MiveLix_IV.MD0 to Form1.Load_Game and then closes this form.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        If ListBox3.Text = "" Then MsgBox("Выберете профиль.", MsgBoxStyle.Information, "") : Exit Sub
        Try
            If debugMode = False Then mp3.Stop()
        Catch
        End Try
        Button4.Visible = False : Button5.Visible = False : Button3.Visible = False
        Form1.director_KILLER("gameplay\")
        Form1.Load_Game(MiveLix_IV.MD0(ListBox3.Text))
        Me.Close()
        Exit Sub
    End Sub

    ''' <summary>
    ''' Closes the form without saving anything.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Me.Close()

    End Sub

End Class
