' Runs the opponent's abilities and the icon and button clicks of a two-sided duel form, and keeps
' its two stat labels current. SelMPCom takes an ability number and subtracts its cost from
' com(8). It then heals com, adds or clears effects through AddPain and the PainCom/PainYou slots,
' shifts the ATKUP and def modifiers, or lowers gam(1) or gam(8) after announcing the loss in a
' message box. Picture boxes 4 to 32 each pass an index to SelMP, and Button1 calls GTatak(True).
' Timer1 rebuilds both labels from gam and com on every tick, so a change made here shows within
' one tick even without the refresh at the end of SelMPCom.
Partial Public Class Form7
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' comm is an Integer compared with string literals, so VB converts each literal to a number
    ''' and comm = 3 matches "3". A value with no branch, such as 0 or 28, changes nothing and only
    ''' refreshes the labels. Each cost is taken from com(8) without checking that enough remains.
    ''' </summary>
    Sub SelMPCom(ByVal comm As Integer)
        If comm = "1" Then
            com(8) -= 26
            AddPain("akt up", "com")
            ' ATKUP_com accumulates, so two casts of ability 1 give +10. Ability 2 sets ATKUP_YOU
            ' to -10 outright, so repeating it leaves -10.
            ATKUP_com += 5
        ElseIf comm = "2" Then
            com(8) -= 30
            AddPain("akt down", "you")
            ATKUP_YOU = -10
        ElseIf comm = "3" Then
            com(8) -= 34
            ' Heals com(1) by a share of com(2), capped at com(2). With com(1)=500 and com(2)=1000
            ' this gives 500 + 100 = 600, while com(1)=950 gives 1050, which the next line caps to
            ' 1000. Branches 9, 16 and 17 work the same way with 0.2, 0.4 and 0.6.
            com(1) = CInt(com(1)) + CInt(com(2)) * 0.1
            If CInt(com(1)) > CInt(com(2)) Then com(1) = com(2)
        ElseIf comm = "9" Then
            com(8) -= 36
            com(1) = CInt(com(1)) + CInt(com(2)) * 0.2
            If CInt(com(1)) > CInt(com(2)) Then com(1) = com(2)
        ElseIf comm = "16" Then
            com(8) -= 52
            com(1) = CInt(com(1)) + CInt(com(2)) * 0.4
            If CInt(com(1)) > CInt(com(2)) Then com(1) = com(2)
        ElseIf comm = "17" Then
            com(8) -= 54
            com(1) = CInt(com(1)) + CInt(com(2)) * 0.6
            If CInt(com(1)) > CInt(com(2)) Then com(1) = com(2)
        ElseIf comm = "27" Then
            com(8) -= 68
            ' Copies com(2) into com(1) directly, a full restore with no arithmetic or cap needed.
            com(1) = com(2)
        ElseIf comm = "4" Then
            com(8) -= 24
            AddPain("cpid", "you")
        ElseIf comm = "10" Then
            com(8) -= 56
            ' Empties only PainCom slots 1, 3, 4 and 6; slots 2, 5, 7 and 8 keep their entries.
            ' Branch 6 instead empties all eight slots on both sides.
            PainCom(3) = ""
            PainCom(4) = ""
            PainCom(1) = ""
            PainCom(6) = ""
            AddPain("", "com")
            MsgBox("Все негативные эфекты уничтожены !", MsgBoxStyle.Information, "Он применил эту возможность")
        ElseIf comm = "18" Then
            com(8) -= 50
            ' Builds the message from the values before the change. Because & binds looser than *
            ' and -, gam(1)=1000 shows "<- 300 = 700", and the next line stores the same 700. Keep
            ' the shown and stored expressions identical, or the message and the real value will
            ' differ.
            MsgBox("" & gam(0) & "<- " & CInt(gam(1)) * 0.3 & " = " & CInt(gam(1)) - CInt(gam(1)) * 0.3, MsgBoxStyle.Exclamation, Exploid("_", TTT(comm), 2))
            gam(1) = CInt(gam(1)) - CInt(gam(1)) * 0.3
        ElseIf comm = "26" Then
            com(8) -= 70
            MsgBox("" & gam(0) & "<- " & 600 & " = " & CInt(gam(1)) - 600, MsgBoxStyle.Exclamation, Exploid("_", TTT(comm), 2))
            gam(1) = CInt(gam(1)) - 600
        ElseIf comm = "14" Then
            com(8) -= 58
            ' Lowers gam(8) by a share of gam(9) rather than touching gam(1). For example,
            ' gam(9)=500 and gam(8)=400 give 400 - 100 = 300. No floor is applied, so gam(8) can
            ' drop below zero, as gam(1) can in the fixed-amount branches.
            MsgBox("" & gam(0) & "<- " & CInt(gam(9)) * 0.2 & " = " & CInt(gam(8)) - CInt(gam(9)) * 0.2, MsgBoxStyle.Exclamation, Exploid("_", TTT(comm), 2))
            gam(8) = CInt(gam(8)) - CInt(gam(9)) * 0.2
        ElseIf comm = "15" Then
            com(8) -= 42
            MsgBox("" & gam(0) & "<- " & 400 & " = " & CInt(gam(1)) - 400, MsgBoxStyle.Exclamation, Exploid("_", TTT(comm), 2))
            gam(1) = CInt(gam(1)) - 400
        ElseIf comm = "5" Then
            com(8) -= 22
            MsgBox("" & gam(0) & "<- " & 100 & " = " & CInt(gam(1)) - 100, MsgBoxStyle.Exclamation, Exploid("_", TTT(comm), 2))
            gam(1) = CInt(gam(1)) - 100
        ElseIf comm = "6" Then
            com(8) -= 38
            ' Resets both sides: all eight effect slots are emptied and the modifiers return to
            ' fixed values. def_com returns to 10 and def_you to 5, so the two sides do not end up
            ' equal.
            For i = 1 To 8
                PainYou(i) = ""
                PainCom(i) = ""
            Next i
            ATKUP_YOU = 0
            ATKUP_com = 0
            def_you = 5
            def_com = 10
            AddPain("", "com")
            MsgBox("Все эфекты устранены !", MsgBoxStyle.Information, "Он применил эту возможность")
        ElseIf comm = "25" Then
            com(8) -= 74
            MsgBox("" & gam(0) & "<- " & CInt(gam(9)) * 0.4 & " = " & CInt(gam(8)) - CInt(gam(9)) * 0.4, MsgBoxStyle.Exclamation, Exploid("_", TTT(comm), 2))
            gam(8) = CInt(gam(8)) - CInt(gam(9)) * 0.4
        ElseIf comm = "11" Then
            com(8) -= 42
            MsgBox("" & gam(0) & "<- " & 300 & " = " & CInt(gam(1)) - 300, MsgBoxStyle.Exclamation, Exploid("_", TTT(comm), 2))
            gam(1) = CInt(gam(1)) - 300
        ElseIf comm = "19" Then
            com(8) -= 72
            MsgBox("" & gam(0) & "<- " & CInt(gam(1)) * 0.4 & " = " & CInt(gam(1)) - CInt(gam(1)) * 0.4, MsgBoxStyle.Exclamation, Exploid("_", TTT(comm), 2))
            gam(1) = CInt(gam(1)) - CInt(gam(1)) * 0.4
        ElseIf comm = "24" Then
            com(8) -= 76
            AddPain("servaker", "com")
        ElseIf comm = "7" Then
            com(8) -= 32
            ' def_you is assigned, not added to, so repeating ability 7 or 20 stays at -10.
            ' def_com in abilities 13 and 21 grows by 5 per cast.
            def_you = -10
            AddPain("def down", "you")
        ElseIf comm = "13" Then
            com(8) -= 28
            def_com += 5
            AddPain("def up", "com")
        ElseIf comm = "21" Then
            com(8) -= 46
            def_com += 5
            AddPain("def up", "com")
            AddPain("akt up", "com")
            ' Ability 21 combines 13 and 1: it makes two AddPain calls on com and raises both
            ' def_com and ATKUP_com by 5.
            ATKUP_com += 5
        ElseIf comm = "20" Then
            com(8) -= 48
            def_you = -10
            AddPain("def down", "you")
            AddPain("akt down", "you")
            ' Ability 20 is the counterpart aimed at the other side: it sets both def_you and
            ' ATKUP_YOU to -10 and records two effects.
            ATKUP_YOU = -10
        ElseIf comm = "22" Then
            com(8) -= 64
            AddPain("shell", "com")
        ElseIf comm = "8" Then
            com(8) -= 22
            AddPain("evel", "you")
        ElseIf comm = "23" Then
            com(8) -= 66
            ' Both heals and damages. com(1) gains 200, capped at com(2), and then gam(1) loses
            ' 200. For example, com at 900 of 1000 becomes 1000, and gam(1)=500 becomes 300.
            com(1) = CInt(com(1)) + 200
            If CInt(com(1)) > CInt(com(2)) Then com(1) = com(2)
            MsgBox("" & gam(0) & "<- " & 200 & " = " & CInt(gam(1)) - 200, MsgBoxStyle.Exclamation, Exploid("_", TTT(comm), 2))
            gam(1) = CInt(gam(1)) - 200
        ElseIf comm = "12" Then
            com(8) -= 62
            AddPain("hp plus", "com")
        End If
        ' Refreshes only the short view. Timer1 redraws the full stats on its next tick when fullView
        ' is set.
        Label3.Text = "" & gam(0) & vbCr & "Воля:: " & gam(2) & "/" & gam(1) & vbCr & "Спас:: " & gam(9) & "/" & gam(8)
        ' Label4 gets only the Воля pair for com, without the Спас line that Label3 carries for
        ' gam.
        Label4.Text = "" & com(0) & vbCr & "Воля:: " & com(2) & "/" & com(1)
    End Sub
    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint
    End Sub

    Private Sub PictureBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        ' PictureBox4 to PictureBox32 each pass their own number minus three, so the icons map in
        ' order to 1 through 29. Renumbering a box changes which index it sends.
        SelMP(1)
    End Sub
    Private Sub PictureBox5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        SelMP(2)
    End Sub
    Private Sub PictureBox6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        SelMP(3)
    End Sub
    Private Sub PictureBox7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click
        SelMP(4)
    End Sub
    Private Sub PictureBox8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox8.Click
        SelMP(5)
    End Sub
    Private Sub PictureBox9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox9.Click
        SelMP(6)
    End Sub
    Private Sub PictureBox10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox10.Click
        SelMP(7)
    End Sub
    Private Sub PictureBox11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox11.Click
        SelMP(8)
    End Sub
    Private Sub PictureBox12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox12.Click
        SelMP(9)
    End Sub
    Private Sub PictureBox13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox13.Click
        SelMP(10)
    End Sub
    Private Sub PictureBox14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox14.Click
        SelMP(11)
    End Sub
    Private Sub PictureBox15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox15.Click
        SelMP(12)
    End Sub
    Private Sub PictureBox16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox16.Click
        SelMP(13)
    End Sub
    Private Sub PictureBox17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox17.Click
        SelMP(14)
    End Sub
    Private Sub PictureBox18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox18.Click
        SelMP(15)
    End Sub
    Private Sub PictureBox19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox19.Click
        SelMP(16)
    End Sub
    Private Sub PictureBox20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox20.Click
        SelMP(17)
    End Sub
    Private Sub PictureBox21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox21.Click
        SelMP(18)
    End Sub
    Private Sub PictureBox22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox22.Click
        SelMP(19)
    End Sub
    Private Sub PictureBox23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox23.Click
        SelMP(20)
    End Sub
    Private Sub PictureBox24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox24.Click
        SelMP(21)
    End Sub
    Private Sub PictureBox25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox25.Click
        SelMP(22)
    End Sub
    Private Sub PictureBox26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox26.Click
        SelMP(23)
    End Sub
    Private Sub PictureBox27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox27.Click
        SelMP(24)
    End Sub
    Private Sub PictureBox28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox28.Click
        SelMP(25)
    End Sub
    Private Sub PictureBox29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox29.Click
        SelMP(26)
    End Sub
    Private Sub PictureBox30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox30.Click
        SelMP(27)
    End Sub
    Private Sub PictureBox31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox31.Click
        SelMP(28)
    End Sub
    Private Sub PictureBox32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox32.Click
        SelMP(29)
    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Text and colour are reset on every tick, so a colour set on Label3 or Label4 elsewhere
        ' lasts at most until the next tick.
        Label4.Text = ""
        Label3.Text = ""
        Label4.ForeColor = Color.Black
        Label3.ForeColor = Color.Black
        Label3.Text = "" & gam(0) & vbCr & "Воля:: " & gam(2) & "/" & gam(1) & vbCr & "Спас:: " & gam(9) & "/" & gam(8)
        Label4.Text = "" & com(0) & vbCr & "Воля:: " & com(2) & "/" & com(1)
        ' When fullView is set, the extended view replaces the short one and adds the stat slots 3 to
        ' 7 for both sides.
        If fullView = True Then
            Label4.Text = "" & com(0) & vbCr & "Воля:: " & com(2) & "/" & com(1) & vbCr & "Спас:: " & com(9) & "/" & com(8) & vbCr & "Логика:: " & com(3) & vbCr & "Знание ПК:: " & com(4) & vbCr & "Математика:: " & com(5) & vbCr & "Активность:: " & com(6) & vbCr & "Пасивность:: " & com(7)
            Label3.Text = "" & gam(0) & vbCr & "Воля:: " & gam(2) & "/" & gam(1) & vbCr & "Спас:: " & gam(9) & "/" & gam(8) & vbCr & "Логика:: " & gam(3) & vbCr & "Знание ПК:: " & gam(4) & vbCr & "Математика:: " & gam(5) & vbCr & "Активность:: " & gam(6) & vbCr & "Пасивность:: " & gam(7)
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Button1 hands its click straight to GTatak with True and does no other work here.
        GTatak(True)
    End Sub
End Class
