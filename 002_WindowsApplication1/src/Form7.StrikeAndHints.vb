' Runs one exchange of a turn-based duel between the player, whose stats sit in gam, and the
' computer, whose stats sit in com, and shows hover hints on the battle screen. GTatak rolls
' damage and defence for both sides and matches the player's radio-button slot picks against
' random computer slots. It then applies the per-turn effects listed in PainYou and PainCom, hands
' both messages to Mesagas, and ends the fight through gameover or Win once gam(1) or com(1) falls
' below zero. GTatak re-enables Form8 before either ending, and Button2 does so before closing.
' Hovering picture boxes 4 to 32 shows TTT hints 1 to 29 in Label5, and moving over
' FlowLayoutPanel1 clears it.
Partial Public Class Form7
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' RadioButton1 to RadioButton5 pick the player's attack slots 1 to 5. RadioButton14 down to
    ''' RadioButton10 pick the defence slots 1 to 5, in reverse order.
    ''' </summary>
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton10 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton11 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton12 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton13 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton14 As System.Windows.Forms.RadioButton

    ''' <summary>
    ''' When a is False, the player's strike on the computer is skipped. The computer's strike on
    ''' the player and the effect pass below run on every call.
    ''' </summary>
    Sub GTatak(ByVal a As Boolean)
        Dim vred_com, oborona_im_u, vred_you, oboroma_im_com As Integer
        Dim vred_u As Integer = 8
        vred_com = (CInt(com(6)) + ATKUP_com) * 3
        ' The computer's hit is reduced by a roll from gam(7)+def_you to 2*gam(7)-1+def_you. With
        ' gam(7)=4 and def_you=1 the roll is 5 to 8.
        oboroma_im_com = Int(Rnd() * CInt(gam(7))) + (CInt(gam(7)) + def_you)
        ' potik_u is the player's memory after the hit, and vred_u adds a flat 8 to any hit that
        ' gets through. With com(6)=2 and ATKUP_com=0, vred_com is 6. A roll of 5 takes 6+8-5=9. A
        ' roll of 7 beats the hit, so the next line leaves gam(1) unchanged.
        Dim potik_u As Integer = CInt(gam(1)) - (vred_com + vred_u - oboroma_im_com)
        If vred_com < oboroma_im_com Then potik_u = gam(1)
        '______________________________________________________________________________________
        vred_you = (CInt(gam(6)) + ATKUP_YOU) * 3
        ' This mirrors the player's roll, using com(7) and def_com, and sets the computer's memory
        ' after the player's hit in Potik.
        oborona_im_u = Int(Rnd() * CInt(com(7))) + (CInt(com(7)) + def_com)
        Dim Potik As Integer = CInt(com(1)) - (vred_you + vred_u - oborona_im_u)
        If vred_you < oborona_im_u Then Potik = com(1)
        'atak_def y_=0 c=1
        'com  c_=0 y=1
        Dim vibor_atak(5) As Boolean
        vibor_atak(1) = RadioButton1.Checked
        vibor_atak(2) = RadioButton2.Checked
        vibor_atak(3) = RadioButton3.Checked
        vibor_atak(4) = RadioButton4.Checked
        vibor_atak(5) = RadioButton5.Checked
        Dim vibor_def(5) As Boolean
        vibor_def(1) = RadioButton14.Checked
        vibor_def(2) = RadioButton13.Checked
        vibor_def(3) = RadioButton12.Checked
        vibor_def(4) = RadioButton11.Checked
        vibor_def(5) = RadioButton10.Checked
        Dim atak_com(5), def_u(5) As Boolean
        ' Each side's random slot is a single index from 1 to 5. Index 0 of every array is never
        ' read.
        atak_com(Int(Rnd() * 5) + 1) = True
        def_u(Int(Rnd() * 5) + 1) = True
        Dim mesazh_com As String = ""
        Dim prov_com As Boolean = False
        Dim message_you As String = ""
        Dim proverka_u As Boolean = False
        If a = False Then ' I start
        Else ' COm start
            ' If the player's attack lands on the computer's random slot, the strike is blocked.
            ' The jump skips both the skill roll and the damage.
            For i As Integer = 1 To 5
                If vibor_atak(i) And def_u(i) Then
                    mesazh_com = "Защитился от вашей атаки"
                    prov_com = False
                    GoTo Q5
                End If
            Next
            ' One time in three, SelMPCom is called instead of the hit landing, but only when
            ' com(8) is not negative. Otherwise the damage below applies.
            If Int(Rnd() * 3) + 1 = 1 Then
                If CInt(com(8)) < 0 Then 'Mp
                Else
                    Dim chet1, chet2 As Integer
                    ' The argument range grows with com(2). Below 900 it is 1 to 10, below 1500 it
                    ' is 10 to 29, and otherwise it is 18 to 44. For example, com(2)=1200 gives
                    ' Int(Rnd()*20)+10.
                    If com(2) < 900 Then
                        chet1 = 1
                        chet2 = 10
                    Else
                        If com(2) < 1500 Then
                            chet1 = 10
                            chet2 = 20
                        Else
                            chet1 = 18
                            chet2 = 27
                        End If
                    End If
                    Call SelMPCom(Int(Rnd() * chet2) + chet1)
                    ' Assigning 1 to the Boolean stores True, the same flag value used for a
                    ' landed hit.
                    prov_com = 1
                    GoTo Q5
                End If
            End If
            ' Any nonzero loss grows by 10. A hit of 15 against a roll of 5 takes 15+8-5+10=28,
            ' and a blocked roll takes nothing.
            If com(1) - Potik = 0 Then
            Else : Potik -= 10
            End If
            mesazh_com = "Пропустил оборонительную атаку " & (com(1) - Potik) & "~"
            com(1) = Potik
            prov_com = 1
        End If
' The computer's attack on the player runs whatever a is. A matching defence slot skips the loss
' entirely.
Q5:     For g As Integer = 1 To 5 ' u
            If vibor_def(g) And atak_com(g) Then
                message_you = "Вы смогли избежать атаки"
                proverka_u = False
                GoTo Q6
            End If
        Next
        ' A hit the defence absorbs whole (potik_u = gam(1) above) takes nothing.
        If gam(1) = potik_u Then
            potik_u = gam(1)
        End If
        message_you = "Пропустил оборонительную атаку " & (gam(1) - potik_u) & "~"
        gam(1) = potik_u
        proverka_u = 1
Q6:
        'Здесь проверяется ввод и разные эф.
        '-----------------------------------------------
        For iop As Integer = 1 To 8

            If PainCom(iop) = "cpid" Then
                ' Multiplying by 0.05 gives a Double that is rounded into the Integer. A com(2) of
                ' 1000 costs 50, and a com(2) of 30 costs 2, since 1.5 rounds to even.
                Dim vered_cpmcom As Integer = CInt(com(2)) * 0.05
                mesazh_com = mesazh_com & "Вред от заразы дополнительно составил " & vered_cpmcom & "~"
                com(1) = CInt(com(1)) - vered_cpmcom
            End If
            If PainYou(iop) = "cpid" Then
                ' The player's infection costs 10% of gam(2), twice the computer's 5% rate.
                Dim vered_cpmu As Integer = CInt(gam(2)) * 0.1
                message_you = message_you & "Вред от заразы дополнительно составил " & vered_cpmu & "~"
                gam(1) = CInt(gam(1)) - vered_cpmu
            End If

            If PainYou(iop) = "shell" Then
                ' A shell gives back 15% of max memory, never above gam(2), and takes 5% of max
                ' Спас (gam(9)) from gam(8).
                Dim SP As Integer = CInt(gam(2)) * 0.15
                message_you = message_you & "Востановление памяти и Спас. " & SP
                gam(1) = CInt(gam(1)) + SP
                SP = CInt(gam(9)) * 0.05
                gam(8) = CInt(gam(8)) - SP ' потеря Mp
                message_you = message_you & "-" & SP & "~"
                If CInt(gam(1)) > CInt(gam(2)) Then gam(1) = gam(2)
                If CInt(gam(8)) > CInt(gam(9)) Then gam(8) = gam(9)
            End If
            If PainYou(iop) = "hp plus" Then
                ' The 20% heal is added with no cap against gam(2), so gam(1) may end above it.
                Dim vos As Integer = CInt(gam(2)) * 0.2
                message_you = message_you & "Востановление памяти " & vos & "~"
                gam(1) = CInt(gam(1)) + vos
            End If
            If PainCom(iop) = "shell" Then
                Dim sp As Integer = CInt(com(2)) * 0.15
                mesazh_com = mesazh_com & "Востановление памяти и Спас. " & sp
                com(1) = CInt(com(1)) + sp
                sp = CInt(com(9)) * 0.05
                com(8) = CInt(com(8)) - sp ' потеря Mp
                mesazh_com = mesazh_com & "-" & sp & "~"
                If CInt(com(1)) > CInt(com(2)) Then com(1) = com(2)
                If CInt(com(8)) > CInt(com(9)) Then com(8) = com(9)
            End If
            If PainCom(iop) = "hp plus" Then
                ' As with the player, this adds 20% of com(2) to com(1) with no cap.
                Dim vos As Integer = CInt(com(2)) * 0.2
                mesazh_com = mesazh_com & "Востановление памяти " & vos & "~"
                com(1) = CInt(com(1)) + vos
            End If
        Next
        ' Both messages are shown before the outcome check, so the last exchange is reported even
        ' when it ends the fight.
        Call Mesagas(proverka_u, prov_com, message_you, mesazh_com)
        ' The player is checked first, so the fight counts as lost when both sides drop below
        ' zero. A value of exactly 0 ends nothing.
        If CInt(gam(1)) < 0 Then
            Form8.Enabled = True
            gameover(gam(2))
        ElseIf CInt(com(1)) < 0 Then
            Form8.Enabled = True
            Win(com(2))
        End If
        ' Timer1 is restarted on every call, including after gameover or Win has closed the form.
        Timer1.Start()
    End Sub
    ''' <summary>
    ''' a receives com(2)... no, gam(2) from GTatak, and is passed to Form8.Loser with the player's
    ''' gam(0). Form8 is closed too when the opponent's com(0) is "administrator".
    ''' </summary>
    Sub gameover(ByVal a As Integer)
        MsgBox("Вы просрали сражение !", MsgBoxStyle.Information, "")
        Form8.Loser(gam(0), a)
        If com(0) = "administrator" Then Form8.Close()
        Me.Close()
    End Sub

    Sub Win(ByVal a As Integer)
        ' Dividing gives a Double that is rounded back into the Integer. com(2)=1234 gives 123,
        ' and 1235 gives 124, since 123.5 rounds to even.
        a = a / 10
        MsgBox("****** Взят силой ******" & vbCr & "Получено EXP: " & a & " " & vbCr & "HP          : " & gam(1))
        ' Mid keeps at most the first 8 characters of a's text form before handing it to Level_UP,
        ' together with gam(0), gam(1) and gam(6).
        Form8.Level_UP(gam(0), Mid(a, 1, 8), gam(1), gam(6))
        If com(0) = "kernel" Then Form8.kernel()
        Form8.Clear_Sector()
        Me.Close()
    End Sub

    Private Sub Button1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.MouseLeave
    End Sub

    ''' <summary>
    ''' Picture boxes 4 to 32 map to TTT entries 1 to 29, with each index being the box number minus
    ''' 3.
    ''' </summary>
    Private Sub PictureBox4_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox4.MouseMove
        helpTXT(1)
    End Sub

    Private Sub PictureBox5_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox5.MouseMove
        helpTXT(2)
    End Sub

    Private Sub PictureBox6_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox6.MouseMove
        helpTXT(3)
    End Sub

    Private Sub PictureBox7_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox7.MouseMove
        helpTXT(4)
    End Sub

    Private Sub PictureBox8_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox8.MouseMove
        helpTXT(5)
    End Sub

    Private Sub PictureBox9_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox9.MouseMove
        helpTXT(6)
    End Sub

    Private Sub PictureBox10_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox10.MouseMove
        helpTXT(7)
    End Sub

    Private Sub PictureBox11_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox11.MouseMove
        helpTXT(8)
    End Sub

    Private Sub PictureBox12_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox12.MouseMove
        helpTXT(9)
    End Sub

    Private Sub PictureBox13_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox13.MouseMove
        helpTXT(10)
    End Sub

    Private Sub PictureBox14_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox14.MouseMove
        helpTXT(11)
    End Sub

    Private Sub PictureBox15_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox15.MouseMove
        helpTXT(12)
    End Sub

    Private Sub PictureBox16_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox16.MouseMove
        helpTXT(13)
    End Sub

    Private Sub PictureBox17_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox17.MouseMove
        helpTXT(14)
    End Sub

    Private Sub PictureBox18_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox18.MouseMove
        helpTXT(15)
    End Sub

    Private Sub PictureBox19_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox19.MouseMove
        helpTXT(16)
    End Sub

    Private Sub PictureBox20_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox20.MouseMove
        helpTXT(17)
    End Sub

    Private Sub PictureBox21_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox21.MouseMove
        helpTXT(18)
    End Sub

    Private Sub PictureBox22_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox22.MouseMove
        helpTXT(19)
    End Sub

    Private Sub PictureBox23_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox23.MouseMove
        helpTXT(20)
    End Sub

    Private Sub PictureBox24_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox24.MouseMove
        helpTXT(21)
    End Sub

    Private Sub PictureBox25_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox25.MouseMove
        helpTXT(22)
    End Sub

    Private Sub PictureBox26_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox26.MouseMove
        helpTXT(23)
    End Sub

    Private Sub PictureBox27_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox27.MouseMove
        helpTXT(24)
    End Sub

    Private Sub PictureBox28_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox28.MouseMove
        helpTXT(25)
    End Sub

    Private Sub PictureBox29_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox29.MouseMove
        helpTXT(26)
    End Sub

    Private Sub PictureBox30_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox30.MouseMove
        helpTXT(27)
    End Sub

    Private Sub PictureBox31_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox31.MouseMove
        helpTXT(28)
    End Sub

    Private Sub PictureBox32_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox32.MouseMove
        helpTXT(29)
    End Sub

    ''' <summary>
    ''' The hint text comes from Exploid applied to TTT(a) with "_" and 2. An empty entry leaves
    ''' whatever Label5 already shows.
    ''' </summary>
    Sub helpTXT(ByVal a As Integer)
        If TTT(a) = "" Then
        Else
            Label5.Text = Exploid("_", TTT(a), 2)
        End If
    End Sub

    Private Sub Panel4_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel4.Paint

    End Sub

    ''' <summary>
    ''' Moving the pointer onto the panel's background clears the hint set by the picture boxes.
    ''' </summary>
    Private Sub FlowLayoutPanel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles FlowLayoutPanel1.MouseMove
        Label5.Text = ""
    End Sub

    Private Sub FlowLayoutPanel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles FlowLayoutPanel1.Paint

    End Sub

    ''' <summary>
    ''' Form8 is re-enabled first, so leaving the fight hands control back to it without a win or a
    ''' loss being recorded.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        Form8.Enabled = True
        Me.Close()
    End Sub
End Class
