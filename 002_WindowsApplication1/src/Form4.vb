''' <summary>
''' Runs a shop window for buying items. Five category lists are filled from the item table on
''' demand, and a bank account is chosen and unlocked with a login and password. A purchase takes
''' the price from the account balance, creates a file row with a random four-digit suffix, and can
''' install that file in a player's slot for the category. The fields carry the selection between
''' handlers: Sam and intSam hold the picked item text and its category, ttc holds each listed
''' item's parameter string at the same index as its list entry, and userData holds the chosen
''' player. Account holds the unlocked account number. Each table access is opened with Activ and a
''' table name and closed with OffConnect before another table is opened.
''' </summary>
Public Class Form4

    ''' <summary>
    ''' Text of the item last selected in any category list, including its padding and second
    ''' column; Button1_Click cuts the name back out of it.
    ''' </summary>
    Dim Sam As String = ""
    ''' <summary>
    ''' Name of the player picked in ListBox7; unchecking CheckBox1 does not clear it, so it keeps
    ''' the last pick.
    ''' </summary>
    Dim userData As String = ""
    ''' <summary>
    ''' Category number 1 to 5 of the last selected list; it picks the ttc row and, in
    ''' Button1_Click, the player column 16 + intSam, e.g. category 3 writes column 19.
    ''' </summary>
    Dim intSam As Integer = 0
    ''' <summary>
    ''' Parameter strings per category (rows 1 to 5, row 0 unused) and per list position (0 to 20);
    ''' Loading fills ttc(category, i) in the same order it adds list items, so a list's
    ''' SelectedIndex reads back its own item's parameters.
    ''' </summary>
    Dim ttc(5, 20) As String

    Private Sub Panel2_Paint(sender As Object, e As PaintEventArgs) Handles Panel2.Paint

    End Sub
    ''' <summary>
    ''' Shows the account chooser: Panel3 with the account number (column 3 of the bank table) of
    ''' rows 1 to Status(7) in ListBox6, while the progress bar counts the rows read. With zero rows
    ''' the loop does not run and the list stays empty.
    ''' </summary>
    Sub LS()
        Panel3.Visible = True
        ListBox6.Items.Clear()
        Activ("bank")
        Dim a, b As Integer
        b = Status(7)

        ProgressBar1.Visible = True
        ProgressBar1.Value = 1

        ProgressBar1.Maximum = b
        For a = 1 To b
            ProgressBar1.Value = a
            ListBox6.Items.Add(ReadCell("", 3, a))
        Next
        OffConnect()
        ProgressBar1.Visible = False

    End Sub

    Private Sub Form4_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Form1.Del_PM("3")
    End Sub

    ''' <summary>
    ''' Each list starts with one placeholder entry; selecting it makes that list load its category,
    ''' so no item table is read until a list is first clicked.
    ''' </summary>
    Private Sub Form4_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ListBox1.Items.Add("[Шёлкай сюда чтобы получить сведения]")
        ListBox2.Items.Add("[Шёлкай сюда чтобы получить сведения]")
        ListBox3.Items.Add("[Шёлкай сюда чтобы получить сведения]")
        ListBox4.Items.Add("[Шёлкай сюда чтобы получить сведения]")
        ListBox5.Items.Add("[Шёлкай сюда чтобы получить сведения]")


    End Sub

    ''' <summary>
    ''' Appends the items of one category to its list and to ttc: 2 addition, 3 movement, 4 modules,
    ''' 5 defence, and any other value falls through to the attack block. Each block calls FindCell
    ''' from the last hit d until it returns 0 or -1. The caller must clear the list first so that
    ''' list index and ttc index i stay equal.
    ''' </summary>
    Sub Loading(a As Integer)
        Activ("item")
        Dim sz As String
        ' Twenty spaces used as a column pad: Mid(sz, Len(name)) gives 21 - Len(name) spaces, e.g.
        ' a 5-letter name gets 16 spaces so column 2 starts at character 22; a name of 21 or more
        ' letters gets none.
        sz = "                    "
        Dim i, d As Integer
        i = 0
        d = 0

        If a = 2 Then GoTo dop
        If a = 3 Then GoTo move
        If a = 4 Then GoTo module_

        If a = 5 Then GoTo sdef

attak:
        Do
            d = FindCell("type", 0, "атака", d)
            If d = 0 Or d = -1 Then Exit Do
            ttc(1, i) = ReadCell("param", 1, d)
            ListBox1.Items.Add(ReadCell("", 1, d) & Mid(sz, Len(ReadCell("", 1, d))) & ReadCell("", 2, d))
            i = i + 1
        Loop
        GoTo en

dop:
        i = 0
        d = 0
        Do
            d = FindCell("type", 0, "дополнение", d)
            If d = 0 Or d = -1 Then Exit Do
            ttc(2, i) = ReadCell("param", 1, d)
            ListBox2.Items.Add(ReadCell("", 1, d) & Mid(sz, Len(ReadCell("", 1, d))) & ReadCell("", 2, d))
            i = i + 1
        Loop
        GoTo en

move:
        i = 0
        d = 0
        Do
            d = FindCell("type", 0, "перемещение", d)
            If d = 0 Or d = -1 Then Exit Do
            ttc(3, i) = ReadCell("param", 1, d)
            ListBox3.Items.Add(ReadCell("", 1, d) & Mid(sz, Len(ReadCell("", 1, d))) & ReadCell("", 2, d))
            i = i + 1
        Loop
        GoTo en

module_:
        i = 0
        d = 0
        Do
            d = FindCell("type", 0, "модули", d)
            If d = 0 Or d = -1 Then Exit Do
            ttc(4, i) = ReadCell("param", 1, d)
            ListBox4.Items.Add(ReadCell("", 1, d) & Mid(sz, Len(ReadCell("", 1, d))) & ReadCell("", 2, d))
            i = i + 1
        Loop
        GoTo en

sdef:
        i = 0
        d = 0
        Do
            d = FindCell("type", 0, "защита", d)

            If d = 0 Or d = -1 Then Exit Do
            ttc(5, i) = ReadCell("param", 1, d)
            ListBox5.Items.Add(ReadCell("", 1, d) & Mid(sz, Len(ReadCell("", 1, d))) & ReadCell("", 2, d))
            i = i + 1
        Loop

' All five blocks end here, so the item table is closed once, whichever category ran.
en:
        OffConnect()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        LS()
    End Sub

    ''' <summary>
    ''' Buys the selected item, or opens the account chooser when no account is unlocked. The item
    ''' row is read and its table closed before the balance is charged, and the file row is created
    ''' only after the charge is written. Any refusal before the charge leaves every table
    ''' unchanged.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If Account = "" Then
            LS()
            Exit Sub
        End If

        Dim d As Integer, str As String
        str = ""
        Dim strSend() As String
        Dim s As Integer

        If Sam = "" Then MsgBox("объект не выбран из списка, что надо купить", MsgBoxStyle.Information, "") : Exit Sub
        ' Installing for a member needs a member; the refusal comes before anything is charged or written.
        If CheckBox1.Checked = True And userData = "" Then MsgBox("Не указан хакер в списке !", MsgBoxStyle.Critical, "") : Exit Sub
        Activ("item")
        ReDim strSend(4)
        ' The list text is the name, then padding, then column 2, so it is cut at a three-space
        ' gap and the first piece is looked up in column 1 of the item table; this needs at least
        ' three spaces of padding, which holds for names up to 18 letters.
        d = FindCell("", 1, Exploid("   ", Sam, 1))
        If d = 0 Or d = -1 Then OffConnect() : Exit Sub

        ' Column 1 is the item name, column 2 its price (subtracted from the balance below), and
        ' column 4 the value stored in the player's slot.
        strSend(1) = ReadCell("", 1, d)
        strSend(2) = ReadCell("", 2, d)
        strSend(3) = ReadCell("", 3, d)
        strSend(4) = ReadCell("", 4, d)

        OffConnect()
        Activ("bank")
        d = FindCell("", 3, Account)
        If d = 0 Or d = -1 Then OffConnect() : Exit Sub

        ' For a frozen account, Account is cleared, so the next purchase asks for a login again.
        If ReadTab("store", 0, d, 1) = "frize" Then MsgBox("Это счёт заморожен !") _
        : Account = "" : OffConnect() : Exit Sub

        ' Column 4 of the bank row is the balance; if it cannot convert to Integer the failure is
        ' logged and the purchase stops before anything changes.
        Try
            s = ReadCell("", 4, d)
        Catch ex As Exception
            LogError("Error for " & ReadCell("", 4, d) & "  КупитьToolStripMenuItem_Click ")
            OffConnect()
            Exit Sub
        End Try
        ' The price string converts implicitly; e.g. a balance of 500 and a price of 120 leave
        ' 380, which is written back, while a price of 600 gives -100 and is refused without
        ' writing.
        s = s - strSend(2)

        If s < 0 Then MsgBox("У вас нехватает денег чтобы оплатить товар", MsgBoxStyle.Information, "") : OffConnect() : Exit Sub

        EditCell("", 4, d, s)
        OffConnect()

        Dim str2 As String
        str2 = ""

        Dim suffix As String
        Activ("files_t")
        ' Four digits, each 0 to 8, since Int(Rnd() * 9) never reaches 9; the file is named
        ' name_dddd.
        suffix = Int(Rnd() * 9) & Int(Rnd() * 9) & Int(Rnd() * 9) & Int(Rnd() * 9)

        Dim r As Integer
        ' Column 1 is written at row 0, and the returned r is used as the row for the file's other
        ' columns.
        r = EditCell("", 1, 0, strSend(1) & "_" & suffix)

        ' Column 2 of the file row is the price divided by 16 and rounded down, e.g. 120 gives 7.
        EditCell("", 2, r, Int(CInt(strSend(2)) / 16))
        EditCell("", 3, r, "bin")

        If CheckBox1.Checked = True Then

            ' Column 4 joins slot value, player and file name with '*', the same layout stored in
            ' the player slot, so its third piece names a file row.
            EditCell("", 4, r, strSend(4) & "*" & userData & "*" & strSend(1) & "_" & suffix)
            OffConnect()
            Activ("player_t")
            Dim x As Integer
            x = FindCell("", 1, userData)

            ' If the player is not found, the charge and the file row stay and only the slot
            ' update is skipped.
            If x = 0 Or x = -1 Then GoTo dd
            ' str2 is the slot's previous content; str is set only when its third piece names a
            ' file, which marks that older file for release below.
            str2 = ReadTab("", 2, x, 16 + intSam)

            If Exploid("*", str2, 3) <> "" Then str = str2

            EditTab("", 2, x, 16 + intSam, strSend(4) & "*" & userData & "*" & strSend(1) & "_" & suffix)

        Else
            ' With no player chosen, the file is recorded with none as its second piece.
            EditCell("", 4, r, strSend(4) & "*none*")
        End If
dd:
        OffConnect()

        ' Panel9 confirms the purchase; it hides again on a click or when the mouse leaves it.
        Panel9.Visible = True

        ' The replaced file's row, found by its name (third piece), gets column 4 reset to its
        ' slot value and none, so it no longer points at the player.
        If str <> "" Then

            Activ("files_t")
            EditCell("", 4, FindCell("", 1, Exploid("*", str2, 3)), Exploid("*", str2, 1) & "*none*")
            OffConnect()

        End If
    End Sub

    ''' <summary>
    ''' Unlocks the clicked account: stored column 2 must equal the login and password joined with
    ''' nothing between, e.g. login ab and password 12 match ab12. An empty login cancels before the
    ''' table is opened; an empty password is still checked.
    ''' </summary>
    Private Sub ListBox6_MouseClick(sender As Object, e As MouseEventArgs) Handles ListBox6.MouseClick


        Dim a As Integer
        Dim str As String = InputBox("Введите логин к счёту")
        If str = "" Then Exit Sub
        Dim str2 As String = InputBox("Введите пароль к счёту")

        Activ("bank")
        a = FindCell("", 3, ListBox6.Text)
        If a = 0 Or a = -1 Then OffConnect() : Exit Sub
        If ReadCell("", 2, a) = str & str2 Then
            ' Account keeps the account number (column 3), which later purchases look up.
            Account = ReadCell("", 3, a)
            ListBox6.Items.Clear()
            Panel3.Visible = False
        Else
            MsgBox("логин или пароль неверны !", MsgBoxStyle.Critical, "")
        End If
        OffConnect()
    End Sub

    Private Sub ListBox6_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox6.SelectedIndexChanged

    End Sub

    Private Sub Button1_MouseHover(sender As Object, e As EventArgs) Handles Button1.MouseHover

    End Sub

    Private Sub Button1_MouseLeave(sender As Object, e As EventArgs) Handles Button1.MouseLeave

        Panel5.Visible = False

    End Sub

    ''' <summary>
    ''' While an account is unlocked, hovering over the buy button shows its number and a balance
    ''' read again from the bank table on each mouse move; Button1_MouseLeave hides the panel.
    ''' </summary>
    Private Sub Button1_MouseMove(sender As Object, e As MouseEventArgs) Handles Button1.MouseMove

        If Account = "" Then Exit Sub
        Panel5.Visible = True
        TextBox1.Text = Account

        Activ("bank")
        TextBox2.Text = ReadCell("", 4, FindCell("", 3, Account))
        OffConnect()

    End Sub

    ''' <summary>
    ''' Selecting the placeholder or nothing clears the list and loads the category; selecting an
    ''' item shows its eight colon-separated parameters. Sam and intSam are set either way, so the
    ''' last list touched decides what Button1_Click buys.
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged
        Sam = ListBox1.Text
        intSam = 1
        If Sam = "[Шёлкай сюда чтобы получить сведения]" Or Sam = "" Then
            ListBox1.Items.Clear()
            Loading(intSam)
        Else
            ' Each value is the n-th ':' piece of the item's ttc entry, e.g. 3:1:0:2:0:0:1:0 shows
            ' 3 first and 0 eighth.
            Label1.Text = "Воля:      " & Exploid(":", ttc(intSam, ListBox1.SelectedIndex), 1) & " Cпособности:   " & Exploid(":", ttc(intSam, ListBox1.SelectedIndex), 2) & vbCr & "Логика:     " & Exploid(":", ttc(intSam, ListBox1.SelectedIndex), 3) & " Знание ПК:    " & Exploid(":", ttc(intSam, ListBox1.SelectedIndex), 4) & vbCr & "Математика: " & Exploid(":", ttc(intSam, ListBox1.SelectedIndex), 5) & " Активность:   " & Exploid(":", ttc(intSam, ListBox1.SelectedIndex), 6) & vbCr & "Пасивность: " & Exploid(":", ttc(intSam, ListBox1.SelectedIndex), 7) & " Востановление: " & Exploid(":", ttc(intSam, ListBox1.SelectedIndex), 8)
        End If
    End Sub

    ''' <summary>
    ''' Same as ListBox1, for category 2.
    ''' </summary>
    Private Sub ListBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox2.SelectedIndexChanged
        Sam = ListBox2.Text
        intSam = 2
        If Sam = "[Шёлкай сюда чтобы получить сведения]" Or Sam = "" Then
            ListBox2.Items.Clear()
            Loading(intSam)
        Else
            Dim i As Integer = ListBox2.SelectedIndex
            Label1.Text = "Воля:      " & Exploid(":", ttc(intSam, i), 1) & " Cпособности:   " & Exploid(":", ttc(intSam, i), 2) & vbCr & "Логика:     " & Exploid(":", ttc(intSam, i), 3) & " Знание ПК:    " & Exploid(":", ttc(intSam, i), 4) & vbCr & "Математика: " & Exploid(":", ttc(intSam, i), 5) & " Активность:   " & Exploid(":", ttc(intSam, i), 6) & vbCr & "Пасивность: " & Exploid(":", ttc(intSam, i), 7) & " Востановление: " & Exploid(":", ttc(intSam, i), 8)
        End If
    End Sub

    ''' <summary>
    ''' Same as ListBox1, for category 3.
    ''' </summary>
    Private Sub ListBox3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox3.SelectedIndexChanged
        Sam = ListBox3.Text
        intSam = 3
        If Sam = "[Шёлкай сюда чтобы получить сведения]" Or Sam = "" Then
            ListBox3.Items.Clear()
            Loading(intSam)
        Else
            Dim i As Integer = ListBox3.SelectedIndex
            Label1.Text = "Воля:      " & Exploid(":", ttc(intSam, i), 1) & " Cпособности:   " & Exploid(":", ttc(intSam, i), 2) & vbCr & "Логика:     " & Exploid(":", ttc(intSam, i), 3) & " Знание ПК:    " & Exploid(":", ttc(intSam, i), 4) & vbCr & "Математика: " & Exploid(":", ttc(intSam, i), 5) & " Активность:   " & Exploid(":", ttc(intSam, i), 6) & vbCr & "Пасивность: " & Exploid(":", ttc(intSam, i), 7) & " Востановление: " & Exploid(":", ttc(intSam, i), 8)
        End If
    End Sub

    ''' <summary>
    ''' Same as ListBox1, for category 4.
    ''' </summary>
    Private Sub ListBox4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox4.SelectedIndexChanged

        Sam = ListBox4.Text
        intSam = 4
        If Sam = "[Шёлкай сюда чтобы получить сведения]" Or Sam = "" Then
            ListBox4.Items.Clear()
            Loading(intSam)
        Else
            Dim i As Integer = ListBox4.SelectedIndex
            Label1.Text = "Воля:      " & Exploid(":", ttc(intSam, i), 1) & " Cпособности:   " & Exploid(":", ttc(intSam, i), 2) & vbCr & "Логика:     " & Exploid(":", ttc(intSam, i), 3) & " Знание ПК:    " & Exploid(":", ttc(intSam, i), 4) & vbCr & "Математика: " & Exploid(":", ttc(intSam, i), 5) & " Активность:   " & Exploid(":", ttc(intSam, i), 6) & vbCr & "Пасивность: " & Exploid(":", ttc(intSam, i), 7) & " Востановление: " & Exploid(":", ttc(intSam, i), 8)
        End If

    End Sub

    ''' <summary>
    ''' Same as ListBox1, for category 5.
    ''' </summary>
    Private Sub ListBox5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox5.SelectedIndexChanged
        Sam = ListBox5.Text
        intSam = 5
        If Sam = "[Шёлкай сюда чтобы получить сведения]" Or Sam = "" Then
            ListBox5.Items.Clear()
            Loading(intSam)
        Else
            Dim i As Integer = ListBox5.SelectedIndex
            Label1.Text = "Воля:      " & Exploid(":", ttc(intSam, i), 1) & " Cпособности:   " & Exploid(":", ttc(intSam, i), 2) & vbCr & "Логика:     " & Exploid(":", ttc(intSam, i), 3) & " Знание ПК:    " & Exploid(":", ttc(intSam, i), 4) & vbCr & "Математика: " & Exploid(":", ttc(intSam, i), 5) & " Активность:   " & Exploid(":", ttc(intSam, i), 6) & vbCr & "Пасивность: " & Exploid(":", ttc(intSam, i), 7) & " Востановление: " & Exploid(":", ttc(intSam, i), 8)
        End If

    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Panel3.Visible = False
    End Sub

    ''' <summary>
    ''' Checking the box opens the player chooser, filled with column 1 of player rows 1 to
    ''' Status(7). Unchecking hides the chooser button and restores the label, but leaves userData
    ''' as it was.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged

        If CheckBox1.Checked = True Then
            Button5.Visible = True
            Panel7.Visible = True

            ListBox7.Items.Clear()
            Activ("player_t")

            Dim a, i As Integer
            a = Status(7)
            For i = 1 To a
                ListBox7.Items.Add(ReadCell("", 1, i))
            Next
            OffConnect()
            Exit Sub
        Else
            Button5.Visible = False
            CheckBox1.Text = "Купить и установить на выброного игрока"
        End If

    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Panel7.Visible = False
    End Sub

    ''' <summary>
    ''' Reopens the player chooser with the same fill as CheckBox1_CheckedChanged.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Panel7.Visible = True

        ListBox7.Items.Clear()

        Activ("player_t")

        Dim a, i As Integer
        a = Status(7)
        For i = 1 To a
            ListBox7.Items.Add(ReadCell("", 1, i))
        Next
        OffConnect()
        Exit Sub
    End Sub

    ''' <summary>
    ''' A double click commits the choice: userData is the player Button1_Click installs for, and
    ''' the checkbox text names that player.
    ''' </summary>
    Private Sub ListBox7_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles ListBox7.MouseDoubleClick
        CheckBox1.Text = "Купить и установить для " & ListBox7.Text
        Panel7.Visible = False
        userData = ListBox7.Text
    End Sub

    Private Sub ListBox7_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox7.SelectedIndexChanged

    End Sub

    Private Sub Panel5_Paint(sender As Object, e As PaintEventArgs) Handles Panel5.Paint

    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click

    End Sub

    Private Sub Panel9_MouseClick(sender As Object, e As MouseEventArgs) Handles Panel9.MouseClick
        Panel9.Visible = False
    End Sub

    Private Sub Panel9_MouseLeave(sender As Object, e As EventArgs) Handles Panel9.MouseLeave
        Panel9.Visible = False
    End Sub

    Private Sub Panel9_Paint(sender As Object, e As PaintEventArgs) Handles Panel9.Paint

    End Sub
End Class
