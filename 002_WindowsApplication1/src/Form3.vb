' Manages a player's equipment across five slots, using three tables opened through Activ and
' MiveLix. "player_t" holds each player's base stats and one column per slot, "item" lists item
' names by type, and "files_t" holds item instances with a "stats*owner*name" value in column 4.
' SLK builds the view for one slot: it totals the player's stats, lists the matching instances,
' and leaves the totals in TmpDim and the slot's stats in EqTmp. Selecting a row previews stats
' from those fields through CompareStats; the install and remove links edit both tables and call
' SLK again. The handlers close each table with MiveLix.OffConnect before activating the next.
Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Slot number a (1 to 5) selects the player columns, the highlighted button and the item type,
    ''' and the 1-based Choose calls assume that range. It sets SKD_Step, EqTmp, TmpDim, Label26,
    ''' Label33 and Label34, which the other handlers read.
    ''' </summary>
    Sub SLK(ByVal a As Integer)
        Dim StatPos As Integer
        Dim i As Integer
        Dim j As Integer
        Dim Tmp As String

        Dim ListArmor() As String


        EqTmp = ""
        SKD_Step = a
        Label34.Text = ""


        Label14.Text = "Оборудование для " & UserName
        Call Activ("player_t")
        Panel5.Visible = True

        For j = 0 To 6
            CType(Choose(j + 1, La1, La2, La3, La4, La5, La6, La7), Label).Visible = False
        Next

        Dim HelpText As String

        ' A result of 0 or -1 means the player row was not found. The jump to fin then leaves
        ' ListBox2 as it was and only clears the labels.
        j = MiveLix.FindCell("", 1, UserName, 0)

        If j = 0 Or j = -1 Then GoTo fin

        Dim ListDo() As String
        ReDim ListDo(10)


        Label26.Text = ""
        Label30.Text = ""
        TmpDim = ""


        Dim tmpStr(4) As String
        ' Columns 17 to 21 hold the five slots' equipment strings, and only the part before the
        ' first "*" (the colon-separated stat list) is kept. Slot n is column 16 + n, the same
        ' mapping LinkLabel8 and LinkLabel9 use with SKD_Step.
        tmpStr(0) = Exploid("*", MiveLix.ReadTab("", 2, j, 17), 1)
        tmpStr(1) = Exploid("*", MiveLix.ReadTab("", 2, j, 18), 1)
        tmpStr(2) = Exploid("*", MiveLix.ReadTab("", 2, j, 19), 1)
        tmpStr(3) = Exploid("*", MiveLix.ReadTab("", 2, j, 20), 1)
        tmpStr(4) = Exploid("*", MiveLix.ReadTab("", 2, j, 21), 1)

        ' EqTmp keeps the selected slot's stat list so the preview can subtract it. When it is
        ' empty, the preview skips the subtraction.
        EqTmp = tmpStr(SKD_Step - 1)
        ' Base stats come from columns 7 to 12 and 14. Stat 1 (ListDo(1)) reads column 14, while
        ' stats 2 to 6 read columns 8 to 12, so column order differs from stat order.
        ListDo(0) = MiveLix.ReadTab("", 2, j, 7)
        ListDo(2) = MiveLix.ReadTab("", 2, j, 8)
        ListDo(3) = MiveLix.ReadTab("", 2, j, 9)
        ListDo(4) = MiveLix.ReadTab("", 2, j, 10)
        ListDo(5) = MiveLix.ReadTab("", 2, j, 11)
        ListDo(6) = MiveLix.ReadTab("", 2, j, 12)

        ListDo(1) = MiveLix.ReadTab("", 2, j, 14)


        StatPos = 1
        i = 0

        ' Each stat adds its base value to the same position (StatPos = i + 1) in all five slot
        ' lists. For example, base 10 with slot values 2, 0, 3, 0, 1 gives 16. CInt requires every
        ' part to be numeric.
        ListDo(i) = CInt(ListDo(i)) + CInt(Exploid(":", tmpStr(0), StatPos)) + CInt(Exploid(":", tmpStr(1), StatPos)) + CInt(Exploid(":", tmpStr(2), StatPos)) + CInt(Exploid(":", tmpStr(3), StatPos)) + CInt(Exploid(":", tmpStr(4), StatPos))
        StatPos = 2
        i = 1

        ListDo(i) = CInt(ListDo(i)) + CInt(Exploid(":", tmpStr(0), StatPos)) + CInt(Exploid(":", tmpStr(1), StatPos)) + CInt(Exploid(":", tmpStr(2), StatPos)) + CInt(Exploid(":", tmpStr(3), StatPos)) + CInt(Exploid(":", tmpStr(4), StatPos))
        StatPos = 3
        i = 2

        ListDo(i) = CInt(ListDo(i)) + CInt(Exploid(":", tmpStr(0), StatPos)) + CInt(Exploid(":", tmpStr(1), StatPos)) + CInt(Exploid(":", tmpStr(2), StatPos)) + CInt(Exploid(":", tmpStr(3), StatPos)) + CInt(Exploid(":", tmpStr(4), StatPos))
        StatPos = 4
        i = 3

        ListDo(i) = CInt(ListDo(i)) + CInt(Exploid(":", tmpStr(0), StatPos)) + CInt(Exploid(":", tmpStr(1), StatPos)) + CInt(Exploid(":", tmpStr(2), StatPos)) + CInt(Exploid(":", tmpStr(3), StatPos)) + CInt(Exploid(":", tmpStr(4), StatPos))
        StatPos = 5
        i = 4

        ListDo(i) = CInt(ListDo(i)) + CInt(Exploid(":", tmpStr(0), StatPos)) + CInt(Exploid(":", tmpStr(1), StatPos)) + CInt(Exploid(":", tmpStr(2), StatPos)) + CInt(Exploid(":", tmpStr(3), StatPos)) + CInt(Exploid(":", tmpStr(4), StatPos))
        StatPos = 6
        i = 5

        ListDo(i) = CInt(ListDo(i)) + CInt(Exploid(":", tmpStr(0), StatPos)) + CInt(Exploid(":", tmpStr(1), StatPos)) + CInt(Exploid(":", tmpStr(2), StatPos)) + CInt(Exploid(":", tmpStr(3), StatPos)) + CInt(Exploid(":", tmpStr(4), StatPos))
        StatPos = 7
        i = 6

        ListDo(i) = CInt(ListDo(i)) + CInt(Exploid(":", tmpStr(0), StatPos)) + CInt(Exploid(":", tmpStr(1), StatPos)) + CInt(Exploid(":", tmpStr(2), StatPos)) + CInt(Exploid(":", tmpStr(3), StatPos)) + CInt(Exploid(":", tmpStr(4), StatPos))


        i = 0
        While i < 7
            ' TmpDim keeps the unpadded totals joined by vbCr, with a trailing vbCr. The preview
            ' splits it back into these seven values.
            TmpDim = TmpDim & ListDo(i) & vbCr
            ' Left-pads to width 3 so the label column lines up: "7" becomes "  7" and "42"
            ' becomes " 42". Longer values are left as they are.
            If Len(ListDo(i)) = 1 Then ListDo(i) = "  " & ListDo(i)
            If Len(ListDo(i)) = 2 Then ListDo(i) = " " & ListDo(i)
            Label26.Text += ListDo(i) & vbCr
            i += 1
        End While

        Dim bot As Button

        ' Choose is 1-based and maps slots 4 and 5 to Button11 and Button10, so the button order
        ' differs from the declaration order.
        i = 1
        While i < 6
            bot = Choose(i, Button7, Button8, Button9, Button11, Button10)
            bot.BackColor = Color.Transparent
            i += 1
        End While


        bot = Choose(a, Button7, Button8, Button9, Button11, Button10)
        bot.BackColor = Color.DodgerBlue

        Dim ItemRow As Integer


        ' The array holds indexes 0 to 100, which bounds how many item names one type can
        ' contribute.
        ReDim ListArmor(100)
        MiveLix.OffConnect()

        Call Activ("item")

        i = 0

        ' The GoTo chain enters one search loop by slot: 1 attack, 2 addition, 3 movement, 4
        ' modules, 5 protection. Each loop exits straight to Next5, so later loops never run, and
        ' any a other than 2 to 5 runs the attack loop.
        If a = 1 Then ItemRow = 0 'атакующее
        If a = 2 Then GoTo Next1 'дополнительное
        If a = 3 Then GoTo Next2 'двигательное
        If a = 4 Then GoTo Next3  'доп силовые
        If a = 5 Then GoTo Next4 'защитный

        While 1 = 1
            ' Passing the last found row as the start position lets successive calls step through
            ' the matches, and 0 or -1 ends the search. When the loop exits, i is the number of
            ' names collected.
            ItemRow = MiveLix.FindCell("type", 0, "атака", ItemRow)
            If ItemRow = 0 Or ItemRow = -1 Then GoTo Next5
            ListArmor(i) = MiveLix.ReadCell("", 1, ItemRow)
            i += 1
        End While
Next1: i = 0
        ItemRow = 0 'доп
        While 1 = 1
            ItemRow = MiveLix.FindCell("type", 0, "дополнение", ItemRow)
            If ItemRow = 0 Or ItemRow = -1 Then GoTo Next5
            ListArmor(i) = MiveLix.ReadCell("", 1, ItemRow)
            i += 1
        End While
Next2: i = 0
        ItemRow = 0 'двигательное
        While 1 = 1
            ItemRow = MiveLix.FindCell("type", 0, "перемещение", ItemRow)
            If ItemRow = 0 Or ItemRow = -1 Then GoTo Next5
            ListArmor(i) = MiveLix.ReadCell("", 1, ItemRow)
            i += 1
        End While
Next3: i = 0
        ItemRow = 0 'доп силовые 
        While 1 = 1
            ItemRow = MiveLix.FindCell("type", 0, "модули", ItemRow)
            If ItemRow = 0 Or ItemRow = -1 Then GoTo Next5
            ListArmor(i) = MiveLix.ReadCell("", 1, ItemRow)
            i += 1
        End While
Next4: i = 0
        ItemRow = 0 'защитный
        While 1 = 1
            ItemRow = MiveLix.FindCell("type", 0, "защита", ItemRow)
            If ItemRow = 0 Or ItemRow = -1 Then GoTo Next5
            ListArmor(i) = MiveLix.ReadCell("", 1, ItemRow)
            i += 1
        End While

Next5:  MiveLix.OffConnect()

        ListBox2.Items.Clear()

        Call Activ("files_t")

        ProgressBar1.Visible = True
        ProgressBar1.Value = 1
        ProgressBar1.Maximum = i

        Dim FileRow As Integer


        Tmp = ""
        HelpText = ""
        Dim a1 As String
        a1 = ""
        Label33.Text = ""


        ' Every files_t instance with each item name becomes a list row. FileRow is reset to 0
        ' when a name is exhausted, so the next name's search starts from the top.
        For j = 0 To i - 1
            Dim Ob As String
            Dim para As Integer

            While 1 = 1
                FileRow = MiveLix.FindCell("", 1, ListArmor(j), FileRow)
                If FileRow = 0 Or FileRow = -1 Then FileRow = 0 : GoTo End1

                Tmp = MiveLix.ReadCell("", 4, FileRow)
                ' When the owner part of column 4 is this player, Label33 reports the installed
                ' item and Label34 keeps its name for LinkLabel9.
                If Exploid("*", Tmp, 2) = UserName Then
                    Label33.Text = "У этого игрока установлено : " & MiveLix.ReadCell("", 1, FileRow)
                    Label34.Text = MiveLix.ReadCell("", 1, FileRow)
                End If


                ' Rows owned by someone show the owner instead of stats, and that non-numeric tail
                ' later makes the preview's CInt fail. Free rows list seven stats, each padded to
                ' width 3 and followed by an apostrophe.
                If Exploid("*", Tmp, 2) <> "none" Then
                    HelpText = " Уже пользуется им " & Exploid("*", Tmp, 2)
                Else
                    HelpText = ""
                    a1 = Exploid("*", Tmp, 1)
                    para = 1
                    While para < 8
                        Ob = Exploid(":", a1, para)
                        If Len(Ob) = 1 Then Ob = "  " & Ob
                        If Len(Ob) = 2 Then Ob = " " & Ob

                        HelpText = HelpText & Ob & "'"
                        para += 1
                    End While
                End If

                ' Each row is the name cut to 20 characters and space-padded to 21, then HelpText.
                ' The handlers read the name back from the first 20 characters and the stats from
                ' position 21.
                ListBox2.Items.Add(Mid(MiveLix.ReadCell("", 1, FileRow), 1, 20) & Space(21 - Len(Mid(MiveLix.ReadCell("", 1, FileRow), 1, 20))) & "" & HelpText)
            End While
End1:       ProgressBar1.Value = j
        Next

        ' bot still refers to the selected slot's button, so the message names the slot.
        If Label33.Text = "" Then Label33.Text = "Сейчас у этого игрока (" & bot.Text & ") отсутствует !"

        ProgressBar1.Visible = False
fin:    MiveLix.OffConnect()

    End Sub

    ''' <summary>
    ''' After confirmation, deletes the current player and releases each "bin" instance they own in
    ''' files_t by setting its owner to "none", keeping the stats and third part. If the player row
    ''' is missing, the release scan is skipped, but the refresh, group cleanup and clearing of
    ''' UserName still run.
    ''' </summary>
    Private Sub PictureBox2_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox2.Click
        If UserName = "" Then Exit Sub
        Dim Del As MsgBoxResult


        Dim Row As Integer
        Dim Tmp As String
        Dim ZamStr As String

        Dim RowCount As Integer

        Del = MsgBox("Убрать из списка игрока " & UserName, MsgBoxStyle.YesNo, "Del User")
        If Del = MsgBoxResult.No Then Exit Sub
        Call Activ("player_t")
        Row = MiveLix.FindCell("", 1, UserName, 0)
        If Row = 0 Or Row = -1 Then LogError("Нет такого выражения ошибка #5123 UserName=" & UserName) : GoTo fin
        MiveLix.DelCell(Row)

        MiveLix.OffConnect()

        Call Activ("files_t")

        ' The value from Status serves as the files_t row count, used for both the loop bound and
        ' the progress maximum.
        RowCount = MiveLix.Status(7)
        ProgressBar1.Visible = True
        ProgressBar1.Value = 1
        ProgressBar1.Maximum = RowCount
        For Row = 1 To RowCount
            If MiveLix.ReadCell("", 3, Row) = "bin" Then
                Tmp = MiveLix.ReadCell("", 4, Row)
                If Exploid("*", Tmp, 2) = UserName Then
                    ZamStr = Exploid("*", Tmp, 1) & "*none*" & Exploid("*", Tmp, 3)
                    Call MiveLix.EditCell("", 4, Row, ZamStr)
                End If
            End If

            ProgressBar1.Value = Row
        Next

        ProgressBar1.Visible = False

fin:    MiveLix.OffConnect()
        Refreh_Player()

        ' Clears the player from the six Grup entries so no group keeps the removed name.
        For Row = 0 To 5
            If Grup(Row) = UserName Then Grup(Row) = ""
        Next
        UserName = ""
    End Sub

    ''' <summary>
    ''' Installs the selected instance in slot SKD_Step: the instance's owner becomes this player,
    ''' the player's slot column receives the same string, and any item previously in that slot goes
    ''' back to no owner.
    ''' </summary>
    Private Sub LinkLabel8_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel8.LinkClicked
        If ListBox2.Text = "" Then
            Label33.Text = "Выберете из списка любой элемент !"
            Exit Sub
        End If

        Dim sida As Integer

        Dim UAD_Server As String
        Dim UAD_Player As String
        Dim a1 As String
        Dim sp As Integer
        Dim ArmorList() As String


        ' The instance is looked up by name, so the first files_t row with that name is used even
        ' when several share it.
        UAD_Server = RTrim(Mid(ListBox2.Text, 1, 20))
        Call Activ("files_t")
        sida = MiveLix.FindCell("", 1, UAD_Server, 0)
        If sida = 0 Or sida = -1 Then
            MsgBox("Возможно этот элемент был удалён с терминала.", MsgBoxStyle.Critical)
            MiveLix.OffConnect()
            Exit Sub
        End If

        UAD_Player = MiveLix.ReadCell("", 4, sida)

        If Exploid("*", UAD_Player, 2) <> "none" Then
            MsgBox(Exploid("*", UAD_Player, 2) & " уже пользуется им !!", MsgBoxStyle.Critical)
            MiveLix.OffConnect()
            Exit Sub
        End If


        ReDim ArmorList(4)
        ' Builds "stats*UserName*itemName", the three-part form that SLK and the removal handler
        ' parse, and writes it to both tables.
        ArmorList(0) = Exploid("*", UAD_Player, 1) '1
        ArmorList(1) = "*"
        ArmorList(2) = UserName
        ArmorList(3) = "*"
        ArmorList(4) = RTrim(Mid(ListBox2.Text, 1, 20))


        UAD_Player = String.Concat(ArmorList)
        Call MiveLix.EditCell("", 4, sida, UAD_Player)

        MiveLix.OffConnect()

        Call Activ("player_t")

        sp = MiveLix.FindCell("", 1, UserName, 0)
        If sp = 0 Or sp = -1 Then LogError("error for form3/LinkLabel8 flag 56 i=" & sp & "  UserName=" & UserName) : MiveLix.OffConnect() : Exit Sub

        UAD_Server = ""
        ' Reads the slot's old value before overwriting it. A non-empty third part names the
        ' previously installed item to release.
        a1 = MiveLix.ReadTab("", 2, sp, 16 + SKD_Step)
        If Exploid("*", a1, 3) <> "" Then UAD_Server = a1

        Call MiveLix.EditTab("", 2, sp, 16 + SKD_Step, UAD_Player)
        MiveLix.OffConnect()

        If UAD_Server <> "" Then
            Call Activ("files_t")
            ' Releases the old item by name, setting its column 4 to "stats*none*". A missing row
            ' is ignored.
            sp = MiveLix.FindCell("", 1, Exploid("*", a1, 3), 0)
            If sp = 0 Or sp = -1 Then
            Else
                Call MiveLix.EditCell("", 4, sp, Exploid("*", a1, 1) & "*none*")
            End If
            MiveLix.OffConnect()

        End If

        Label30.Text = ""
        ' Redraws the slot so the list, totals and Label34 reflect the new ownership.
        SLK(SKD_Step)
    End Sub

    ''' <summary>
    ''' Previews totals with the selected item: starts from TmpDim, subtracts the slot's current
    ''' item (EqTmp) and adds the row's stats. For example, a total of 10 with current item 3 and
    ''' selected item 5 gives 12.
    ''' </summary>
    Private Sub ListBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox2.SelectedIndexChanged

        Dim MyArStr() As String
        Dim MyArmorLabel() As String
        Dim MyTmp As String
        Dim para As Integer

        MyTmp = TmpDim

        MyArStr = Split(MyTmp, vbCr)

        If EqTmp <> "" Then
            MyArmorLabel = Split(EqTmp, ":")
            For para = 0 To 6
                MyArStr(para) = CInt(MyArStr(para)) - CInt(MyArmorLabel(para))
            Next
        End If

        ' The row text from position 21 is split on apostrophes, and CInt accepts the padding
        ' spaces.
        MyArmorLabel = Split(Mid(ListBox2.Text, 21), "'")
        MyTmp = ""
        Label30.Text = ""
        Try
            For para = 1 To 7
                MyTmp = CInt(MyArStr(para - 1)) + CInt(MyArmorLabel(para - 1))

                If Len(MyTmp) = 1 Then MyTmp = "  " & MyTmp
                If Len(MyTmp) = 2 Then MyTmp = " " & MyTmp
                Label30.Text += MyTmp & vbCr
            Next
        Catch
            Label33.Text = "Используется другим игроком"
            Label30.Text = ""
        End Try
        Call CompareStats()
    End Sub
    ''' <summary>
    ''' Compares the current totals (Label26) with the preview (Label30) stat by stat and shows each
    ''' difference in La1 to La7. It exits when either label is empty, as after a failed preview.
    ''' </summary>
    Sub CompareStats()
        Dim para As Integer
        Dim B() As String
        Dim B1() As String
        Dim BL As Label


        B = Split(Label26.Text, vbCr)
        B1 = Split(Label30.Text, vbCr)

        If B(0) = "" Or B1(0) = "" Then Exit Sub
        For para = 0 To 6
            BL = Choose(para + 1, La1, La2, La3, La4, La5, La6, La7)
            If CInt(B(para)) = CInt(B1(para)) Then
                BL.Visible = False
            ElseIf CInt(B(para)) > CInt(B1(para)) Then
                BL.Visible = True
                BL.ForeColor = Color.Red
                BL.Text = "ниже -" & CInt(B(para)) - CInt(B1(para))
            ElseIf CInt(B(para)) < CInt(B1(para)) Then
                BL.Visible = True
                BL.ForeColor = Color.Green
                BL.Text = "выше +" & Mid(CInt(B(para)) - CInt(B1(para)), 2)
            End If
        Next


    End Sub

    Private Sub PictureBox3_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox3.Click
        Call SLK(1)
    End Sub

    ''' <summary>
    ''' Removes the item installed in the current slot by setting its files_t owner to "none", then
    ''' overwrites the player's slot column and redraws the slot. It refuses when nothing is
    ''' installed and still requires a list selection.
    ''' </summary>
    Private Sub LinkLabel9_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel9.LinkClicked
        If Label34.Text = "" Then Label33.Text = "У этого игрока ничего не установлено" : Exit Sub
        If ListBox2.Text = "" Then
            Label33.Text = "Выберете из списка любой элемент !"
            Exit Sub
        End If

        Dim sida As Integer

        Dim UAD_Server As String
        Dim UAD_Player As String
        Dim sp As Integer

        ' The item removed is the one installed in this slot (Label34), whichever row is selected.
        UAD_Server = Label34.Text
        Label34.Text = ""
        Call Activ("files_t")
        sida = MiveLix.FindCell("", 1, UAD_Server, 0)
        If sida = 0 Or sida = -1 Then
            MsgBox("Возможно этот элемент был удалён с терминала.", MsgBoxStyle.Critical)
            MiveLix.OffConnect()
            Exit Sub
        End If

        UAD_Player = MiveLix.ReadCell("", 4, sida)

        ' Stops if the instance already has no owner.
        If Exploid("*", UAD_Player, 2) = "none" Then
            MsgBox(Exploid("*", UAD_Player, 2) & " им уже никто не пользуется!!", MsgBoxStyle.Critical)
            MiveLix.OffConnect()
            Exit Sub
        End If


        ' Keeps the stats, sets the owner to "none" and drops the third part.
        UAD_Player = Exploid("*", UAD_Player, 1) & "*none" '1


        Call MiveLix.EditCell("", 4, sida, UAD_Player)
        MiveLix.OffConnect()

        Call Activ("player_t")

        sp = MiveLix.FindCell("", 1, UserName, 0)
        If sp = 0 Or sp = -1 Then LogError("error for form3/LinkLabel9 flag 561 i=" & sp & "  UserName=" & UserName) : MiveLix.OffConnect() : Exit Sub


        Call MiveLix.EditTab("", 2, sp, 16 + SKD_Step, Tmps & "*none")

        MiveLix.OffConnect()
        Label30.Text = ""
        Call SLK(SKD_Step)


    End Sub

End Class
