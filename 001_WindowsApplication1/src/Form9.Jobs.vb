' Sets up timed work on directory rows read through MiveLix_IV, shows its progress, sells goods
' from a chosen account and loads server and sql settings into combo boxes. Each handler calls
' activ with a number before its group of MiveLix_IV reads and writes, and treats 0 or -1 from the
' Find calls as no match. Adir, indexed by the same row number as ListView1 items plus one, holds
' each directory's state: 0 or -1 is idle, any other value is the time Button15_Click computed and
' also stored in column 4. Refreh_Dirs and Button16_Click rebuild ListView1 from that state, and
' ToolStripMenuItem22_Click deletes a row only once Button16_Click has set its state to -1.
Partial Public Class Form9
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the column 4 value per directory row for the progress view; indices 0 to 20 exist,
    ''' LinkLabel4 clears 1 to 20 and fills 1 to 14.
    ''' </summary>
    Dim Workers(20) As Integer

    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Redraws the progress list from Workers and Adir on each tick while Label1 shows the progress
    ''' caption.
    ''' </summary>
    Friend WithEvents worker As System.Windows.Forms.Timer
    ''' <summary>
    ''' Fires once to hide Label49 and then stops itself.
    ''' </summary>
    Friend WithEvents Viwer As System.Windows.Forms.Timer
    Friend WithEvents Label49 As System.Windows.Forms.Label

#Region " сделать_задание "
    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        Dim Duration As Integer = 80
        Button15.Visible = False
        Dim Level As Integer, Stack As Integer
        Dim Dretur As Integer = 0
        Dim DirName As String
        Try
            DirName = Me.ListView1.FocusedItem.Text

        Catch
            LogError("error: ошибка в модуле form9. конопка 15 запуск задания= объект ListView1")
            Exit Sub
        End Try
        ' The focused item's text is looked up again in column 1 to get its row; that row number
        ' indexes Adir and every later read.
        Dim DirAd As Integer = MiveLix_IV.FindCell("", 1, Me.ListView1.FocusedItem.Text, 0)
        If DirAd = 0 Or DirAd = -1 Then Exit Sub
        activ(17)
        ' Keeps the piece that Exploid returns at index 1 after splitting the row's column 1 text
        ' on ".", used later to find the location row.
        Dim tmpLoc As String = Exploid(".", MiveLix_IV.ReadCell("", 1, DirAd), 1) 'здась находится Location
        Dim tmpLevel As Integer
        Try
            '4. Определяем уровень ранга этой школы
            If True = True Then
                ' Dots are stripped before CInt, so a text that is still not a whole number throws
                ' and the handler exits without setting a time.
                Dim tmp As String = Replace(MiveLix_IV.ReadTab("", 2, DirAd, 10), ".", "")
                tmpLevel = CInt(tmp)
                Test_Run(tmpLevel, DirAd)
            End If
        Catch : Exit Sub
        End Try

        '5. Находим задание (!)blabla=
        Dim Tmpx As Integer = MiveLix_IV.FindTab("", 3, DirAd, "(!)", 0)
        ' An entry starting with "(!)" in column 3 means no time is set; the list is only redrawn,
        ' with icon 0 for rows that have such an entry and 1 for the rest.
        If Not (Tmpx = 0 Or Tmpx = -1) Then
            activ(17)
            ListView1.Items.Clear()
            Dim stat As Integer
            Try
                stat = MiveLix_IV.Status(7)
            Catch
                Exit Sub
            End Try
            For DirAd = 1 To stat
                ListView1.Items.Add(MiveLix_IV.ReadCell("", 1, DirAd))
                Dretur = MiveLix_IV.FindTab("", 3, DirAd, "(!)", 0)
                If Dretur = 0 Or Dretur = -1 Then ListView1.Items(DirAd - 1).StateImageIndex = 1 Else ListView1.Items(DirAd - 1).StateImageIndex = 0
            Next
            Exit Sub
        End If
        activ(17)
        Dim Bonus As Integer = 0
        Dretur = MiveLix_IV.FindTab("", 3, DirAd, "(u)", 0)
        If Not (Dretur = 0 Or Dretur = -1) Then
            Try
                ' A "(u)" entry such as "(u) 5" gives a bonus of 5 * 6 = 30.
                Bonus = CInt(Replace(Replace(MiveLix_IV.ReadTab("", 3, DirAd, Dretur), " ", ""), "(u)", "")) * 6
            Catch ex As Exception
                LogError("error from form9-Button15_Click stak=89002")
            End Try
        End If
        activ(10)
        Dim LocId As Integer = MiveLix_IV.FindCell("", 1, tmpLoc, 0)
        If Not (LocId = 0 Or LocId = -1) Then
            Try
                ' When the location row is found, its level times 10 replaces the "(u)" bonus
                ' instead of adding to it.
                Bonus = CInt(MiveLix_IV.ReadCell("level", 0, LocId))
                Bonus = Bonus * 10
            Catch ex As Exception
            End Try
        End If
        activ(17)
        Level = 0 : Stack = 0
        ' Base time by rank level; level 3 gives 360, and any level outside 1 to 12 gives 500.
        If tmpLevel = 1 Then
            Adir(DirAd) = 200
        ElseIf tmpLevel = 2 Then
            Adir(DirAd) = 223
        ElseIf tmpLevel = 3 Then
            Adir(DirAd) = 360
        ElseIf tmpLevel = 4 Then
            Adir(DirAd) = 160
        ElseIf tmpLevel = 5 Then
            Adir(DirAd) = 200
        ElseIf tmpLevel = 6 Then
            Adir(DirAd) = 110
        ElseIf tmpLevel = 7 Then
            Adir(DirAd) = 190
        ElseIf tmpLevel = 8 Then
            Adir(DirAd) = 160
        ElseIf tmpLevel = 9 Then
            Adir(DirAd) = 180
        ElseIf tmpLevel = 10 Then
            Adir(DirAd) = 200
        ElseIf tmpLevel = 11 Then
            Adir(DirAd) = 370
        ElseIf tmpLevel = 12 Then
            Adir(DirAd) = 600
        Else
            Adir(DirAd) = 500
        End If
        ' Example: level 6 gives 110 + 80 = 190; a bonus of 200 would make it -10, so the next
        ' check resets it to the duration, 80.
        Adir(DirAd) += Duration
        Adir(DirAd) -= Bonus
        If Adir(DirAd) <= 0 Then Adir(DirAd) = Duration
        ' The loop treats FiXTab's result as the count of entries in column 3.
        Level = MiveLix_IV.FiXTab("", 3, DirAd)
        For Stack = 1 To Level
            ' Each entry starting with "(-)" raises the time by half, so 440 becomes 660 and then
            ' 990 with two such entries.
            If Mid(MiveLix_IV.ReadTab("", 3, DirAd, Stack), 1, 3) = "(-)" Then Adir(DirAd) += Adir(DirAd) * 0.5
        Next
        ' The final time is written to column 4 so it persists beside the in-memory Adir value.
        MiveLix_IV.EditCell("", 4, DirAd, Adir(DirAd))
        Refreh_Dirs()
    End Sub
#End Region
    ''' <summary>
    ''' Rebuilds ListView1 from every row: icon 2 marks a row whose Adir is neither 0 nor -1,
    ''' otherwise icon 0 or 1 tells whether column 3 has a "(!)" entry.
    ''' </summary>
    Sub Refreh_Dirs()
        Label1.Text = "" : Dim CountX As Integer, JC As Integer
        ListBox1.Items.Clear() : TreeView1.Nodes.Clear()
        ' Without a server the list is left empty and nothing is read.
        If Server = "" Then MsgBox("Сервер не установлен !", MsgBoxStyle.Exclamation, "") : Exit Sub
        ListView1.Visible = True
        ListView1.Height = 400
        activ(17)
        ListView1.Items.Clear()
        Try
            JC = MiveLix_IV.Status(7)
        Catch
            Exit Sub
        End Try
        CountX = 0
        For L = 1 To JC
            ListView1.Items.Add(MiveLix_IV.ReadCell("", 1, L))
            CountX = MiveLix_IV.FindTab("", 3, L, "(!)", 0)
            ' Item L - 1 is the one just added for row L, so the list index stays one behind the
            ' row number.
            If Adir(L) = 0 Or Adir(L) = -1 Then
                If CountX = 0 Or CountX = -1 Then ListView1.Items(L - 1).StateImageIndex = 1 Else ListView1.Items(L - 1).StateImageIndex = 0

            Else
                ListView1.Items(L - 1).StateImageIndex = 2
            End If
        Next
    End Sub

    Private Sub LinkLabel4_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        ListView1.Visible = False
        ' This exact caption is what worker_Tick checks to decide whether to keep running, so the
        ' two strings must stay identical.
        Label1.Text = "      Процент выполненой работы юзерами"
        ListView1.Visible = False
        Button15.Visible = False
        Button16.Visible = False
        ListBox1.Items.Clear()
        For C = 1 To 20
            Workers(C) = 0
        Next
        For q = 1 To 14
            ' Idle rows, with Adir at 0 or -1, are left out of the progress list.
            If Adir(q) = 0 Or Adir(q) = -1 Then Continue For
            activ(17)
            Dim res As Integer = MiveLix_IV.ReadCell("", 4, q)
            ' The column 4 value is cached here so the timer can redraw without reading it again.
            Workers(q) = res
            ' Example: res 100 and Adir 500 give 100 - 100 * 0.5 = 50, shown as "50%"; CInt rounds
            ' half to the nearest even number.
            Dim cyfer As Integer = CInt(100 - res * (Adir(q) / 1000))
            Dim tmp As String = ""
            ' A result of zero or less shows a preparation time: -90 / 60 is -1.5, cut to five
            ' characters, and a comma decimal separator becomes a colon.
            If cyfer > 0 Then tmp = cyfer & "%" Else tmp = " подготовка " & Replace(Mid(cyfer / (60), 1, 5), ",", ":") & " sec"

            ' The name is cut to 30 characters and padded to 31, so a 12-character name gets 19
            ' spaces and the " x" column lines up.
            ListBox1.Items.Add(Mid(MiveLix_IV.ReadCell("", 1, q), 1, 30) & Space(31 - Len(Mid(MiveLix_IV.ReadCell("", 1, q), 1, 30))) & " x" & tmp)
        Next
        ' Started after the first fill; it stops itself once Label1 shows another caption.
        worker.Start()
    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        Button15.Visible = False
        Dim stat As Integer, rr As Integer
        Try
            stat = MiveLix_IV.FindCell("", 1, Me.ListView1.FocusedItem.Text, 0)
        Catch
            Exit Sub
        End Try
        If stat = 0 Or stat = -1 Then Exit Sub
        activ(17)
        ' Setting -1 marks the row idle, which is the only state that lets
        ' ToolStripMenuItem22_Click delete it.
        Adir(stat) = -1
        MiveLix_IV.EditCell("", 4, stat, Adir(stat))
        Button16.Visible = False
        ' From here the body repeats Refreh_Dirs, redrawing the list with the cancelled row shown
        ' as idle.
        Label1.Text = "" : ListBox1.Items.Clear() : TreeView1.Nodes.Clear()
        If Server = "" Then MsgBox("Сервер не установлен !", MsgBoxStyle.Exclamation, "") : Exit Sub
        ListView1.Visible = True
        ListView1.Height = 400
        activ(17)
        ListView1.Items.Clear()
        Try
            rr = MiveLix_IV.Status(7)
        Catch
            Exit Sub
        End Try
        stat = 0 : Dim JC As Integer = 0
        For stat = 1 To rr
            ListView1.Items.Add(MiveLix_IV.ReadCell("", 1, stat))
            JC = MiveLix_IV.FindTab("", 3, stat, "(!)", 0)
            If Adir(stat) = 0 Or Adir(stat) = -1 Then
                If JC = 0 Or JC = -1 Then ListView1.Items(stat - 1).StateImageIndex = 1 Else ListView1.Items(stat - 1).StateImageIndex = 0

            Else
                ListView1.Items(stat - 1).StateImageIndex = 2
            End If
        Next
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        ' The selected line is read as "$"-separated pieces: piece 1 is the unit price and piece 2
        ' the item name.
        Dim g As String = ListBox1.Text
        If g = "" Then Exit Sub
        Dim main As Integer = Exploid("$", g, 1)
        Dim s As Integer = 0
        Try
            Do
                ' A conversion failure, such as letters or an empty answer, goes to the Catch; 0,
                ' which is also the default, cancels; negative values and values over 10 ask
                ' again.
                s = InputBox("введите количествo товара от 1 до 10", "", "0")
                If s = 0 Then Exit Sub
                If s < 0 Or s > 10 Then MsgBox("Соблюдайте интервал от 1 до 10", MsgBoxStyle.Information, "") Else Exit Do
            Loop
        Catch
            MsgBox("Только цифры !", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End Try
        activ(9)
        ' With no account chosen, the list is refilled with accounts and LoginFor is set to "rs".
        ' No purchase happens on this path.
        If RS = "" Then MsgBox("Внимание Не выбран лицевой счёт, в банке для оплаты материалов или услуг. Также на него будут начисляться деньги.", MsgBoxStyle.Exclamation, "") Else GoTo Pay
        Label1.Text = "   Выберете лицевой счёт с которого надо снимать или пополнять деньгами"
        ListBox1.Items.Clear() : Dim s2 As Integer, x As Integer
        ' The progress bar maximum is the row count, so Value walks from 1 to that count as
        ' accounts are listed.
        s2 = MiveLix_IV.Status(7) : ProgressBar1.Visible = True : ProgressBar1.Value = 1 : ProgressBar1.Maximum = s2
        For x = 1 To s2
            ProgressBar1.Value = x : ListBox1.Items.Add(MiveLix_IV.ReadCell("", 3, x))
        Next
        ' LoginFor is a shared mode string; ToolStripMenuItem1 sets it to "rs" and the directory
        ' menu sets it to "edit".
        LoginFor = "rs"
        ProgressBar1.Visible = False
        Exit Sub
Pay:
        ' The account row is found by matching RS in column 3; its tab 1 in "store" holding
        ' "frize" clears RS and stops the purchase.
        Dim uzer As Integer = MiveLix_IV.FindCell("", 3, RS, 0)
        If MiveLix_IV.ReadTab("store", 0, uzer, 1) = "frize" Then MsgBox("Это счёт заморожен !") : RS = "" : Exit Sub
        If uzer = 0 Or uzer = -1 Then Exit Sub
        Dim price As Integer
        Try
            ' Column 4 of the account row is its balance; text that is not a number is logged and
            ' the purchase stops.
            price = CInt(MiveLix_IV.ReadCell("", 4, uzer))
        Catch
            LogError("Error for " & MiveLix_IV.ReadCell("", 4, uzer) & "  КупитьToolStripMenuItem_Click ")
            Exit Sub
        End Try
        ' Example: unit price 7 and quantity 3 cost 21, so a balance of 50 becomes 29, while a
        ' balance of 20 is refused.
        main = main * s
        price = price - main
        If price < 0 Then MsgBox("У вас нехватает денег чтобы оплатить товар", MsgBoxStyle.Information, "") : Exit Sub
        MiveLix_IV.EditCell("", 4, uzer, price)
        ' The balance is written before activ(16) is called, and every item lookup and write below
        ' follows that call.
        activ(16)
        g = Exploid("$", g, 2)
        Dim Tmpx As Integer = MiveLix_IV.FindCell("", 1, g, 0)
        If Tmpx = 0 Or Tmpx = -1 Then
            ' A new item row is made by writing with row 0, and the value returned is used as that
            ' new row's number.
            Tmpx = MiveLix_IV.EditCell("", 1, 0, g)
            MiveLix_IV.EditCell("", 2, Tmpx, s)
            MiveLix_IV.EditCell("", 3, Tmpx, Exploid("$", g, 1))
        Else
            ' For an existing item the quantity in column 2 grows, so 4 on hand plus 3 bought
            ' becomes 7.
            price = MiveLix_IV.ReadCell("", 2, Tmpx)
            price = price + s
            MiveLix_IV.EditCell("", 2, Tmpx, price)
            MiveLix_IV.EditCell("", 3, Tmpx, Exploid("$", g, 1))
        End If
        MsgBox("Куплено !", MsgBoxStyle.Information, "")
    End Sub
#Region " sql "
    ''' <summary>
    ''' Collects every match of "sql-" in column 1 by starting each search from the previous hit
    ''' until 0 or -1 comes back.
    ''' </summary>
    Private Sub LinkLabel9_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel9.LinkClicked
        ComboBox4.Items.Clear()
        Dim tmpi As Integer, Stak As Integer = 0
        activ(18)
        Do
            tmpi = MiveLix_IV.FindCell("", 1, "sql-", Stak)
            If tmpi = 0 Or tmpi = -1 Then Exit Do
            ' Mid from position 7 drops the first six characters, the length of the "mysql-"
            ' prefix that TextBox6_TextChanged searches for.
            ComboBox4.Items.Add(Mid(MiveLix_IV.ReadCell("", 1, tmpi), 7))
            Stak = tmpi
        Loop
    End Sub
#End Region

    Private Sub LinkLabel17_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel17.LinkClicked
        ComboBox6.Items.Clear()
        ' The file is read from the current directory, not from the program's folder.
        Dim PathWay As String = CurDir() & "\gameplay\ad\srv.ini"
        Dim Num As Object = FreeFile()
        If Dir(PathWay, FileAttribute.Normal) <> "" Then
            FileOpen(Num, PathWay, OpenMode.Input)
            Dim root As String() = Split(InputString(Num, LOF(Num)), vbCrLf)
            FileClose(Num)
            Server = Trim(Replace(root(0), "[host]-", ""))
            Parts(1) = LTrim(Replace(root(4), "[1]-", ""))
            Parts(2) = LTrim(Replace(root(5), "[2]-", ""))
            Parts(3) = LTrim(Replace(root(6), "[3]-", ""))
            Parts(4) = LTrim(Replace(root(7), "[4]-", ""))
            ' The printer list offers a no-printer choice and the fourth part read above.
            ComboBox6.Items.Add("Без принтера")
            ComboBox6.Items.Add(Parts(4))
        End If
        ComboBox11.Items.Clear()
        activ(16)
        Dim ii As Integer = MiveLix_IV.Status(7)
        Dim stro As String
        ComboBox11.Items.Clear() : stro = ""
        For tt = 1 To ii

            ' Each pair of spaces is removed, so four spaces vanish and three leave one.
            stro = Replace(MiveLix_IV.ReadCell("", 1, tt), "  ", "")
            ComboBox11.Items.Add(stro)
        Next
        ComboBox12.Items.Clear()
        activ(16)
        ii = MiveLix_IV.Status(7)
        ComboBox12.Items.Clear() : stro = ""
        For tt = 1 To ii
            stro = Replace(MiveLix_IV.ReadCell("", 1, tt), "  ", "")
            ComboBox12.Items.Add(stro)
        Next
    End Sub


    Private Sub worker_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles worker.Tick
        ' Any other caption means the progress view was replaced, so the timer stops itself.
        If Not Label1.Text = "      Процент выполненой работы юзерами" Then worker.Stop() : Exit Sub
        ListBox1.Items.Clear()
        For q = 1 To 14
            If Adir(q) = 0 Or Adir(q) = -1 Then Continue For
            ' It reuses the values LinkLabel4 cached in Workers, so the figures change when Adir
            ' changes, not when column 4 does.
            Dim res As Integer = Workers(q)
            Dim cyfer As Integer = CInt(100 - res * (Adir(q) / 1000))
            Dim tmp As String = ""
            If cyfer > 0 Then tmp = cyfer & "%" Else tmp = " подготовка " & Replace(Mid(cyfer / (60), 1, 5), ",", ":") & " sec"

            ListBox1.Items.Add(Mid(MiveLix_IV.ReadCell("", 1, q), 1, 30) & Space(31 - Len(Mid(MiveLix_IV.ReadCell("", 1, q), 1, 30))) & " x" & tmp)

        Next
    End Sub


    Private Sub ToolStripMenuItem22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem22.Click
        activ(17)
        Button15.Visible = False
        Button16.Visible = False
        ' Checks for no focused item before it is used, so an empty selection simply returns.
        If Me.ListView1.FocusedItem Is Nothing Then Exit Sub
        Dim Dee As Integer = MiveLix_IV.FindCell("", 1, Me.ListView1.FocusedItem.Text, 0)
        If Dee = 0 Or Dee = -1 Then Exit Sub
        ' Any state other than -1, including 0, blocks deletion with a message.
        If Not Adir(Dee) = -1 Then MsgBox("В данный момент директория работает над заданием, поэтому её удалить нельзя.", MsgBoxStyle.Exclamation, "") : Exit Sub
        MiveLix_IV.DelCell(Dee)
        ' The list is only cleared, not redrawn; Refreh_Dirs must run to show the remaining rows.
        ListView1.Items.Clear()
    End Sub

    Private Sub TextBox6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox6.TextChanged

        ' Every keystroke writes the whole text to tab 3 of column 2 in the "mysql-" row for
        ' SqlName; nothing is written when SqlName is empty or no row matches.
        If SqlName = "" Then Exit Sub
        activ(18)
        Dim qs As Integer = MiveLix_IV.FindCellIT("", 1, "mysql-" & SqlName, 0)
        If qs = 0 Or qs = -1 Then Exit Sub
        MiveLix_IV.EditTab("", 2, qs, 3, TextBox6.Text)
    End Sub

    Private Sub Viwer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Viwer.Tick
        Label49.Visible = False
        Viwer.Stop()

    End Sub

    ''' <summary>
    ''' Brings Form1 forward, shows only its Panel9 among the panels it touches, clears its web
    ''' view, sets its address box and calls its sonic method.
    ''' </summary>
    Private Sub LinkLabel18_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel18.LinkClicked
        Form1.Select()
        Form1.Panel9.Visible = True
        Form1.Panel1.Visible = False
        Form1.Panel5.Visible = False
        Form1.Web1.DocumentText = ""
        Form1.ListView1.Visible = False
        Form1.ComboBox1.Text = "www.vbstreets.ru"
        Form1.sonic()
    End Sub

    Private Sub ОткрытьДиректориюToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ОткрытьДиректориюToolStripMenuItem.Click
        ListView1.Visible = False
        Button15.Visible = False
        Button16.Visible = False
        ' Sets the mode to "edit" before showing Panel2.
        LoginFor = "edit"
        Panel2.Visible = True

    End Sub

    ''' <summary>
    ''' Does nothing, so the menu opens as usual.
    ''' </summary>
    Private Sub Killdir_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Killdir.Opening

    End Sub

    Private Sub ComboBox7_TabStopChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox7.TabStopChanged
    End Sub

    Private Sub ComboBox7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox7.TextChanged
    End Sub

    Private Sub LinkLabel19_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel19.LinkClicked
        Refreh_Itog()
    End Sub

    ''' <summary>
    ''' Has no Handles clause, so no event runs it by itself.
    ''' </summary>
    Private Sub Label50_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
