' Resolves one player cast during a battle against the opponent. SelMP checks the cost against the
' player's pool in gam(8) and deducts it, then applies the cast chosen by its full TTT entry. A
' cast may change the stat arrays gam and com directly, adjust the attack and defense fields, or
' pass an effect tag to AddPain. After any paid cast it redraws Label3 and Label4 and calls
' GTatak, so the Select must finish before the labels read the new values.
Partial Public Class Form7
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Cast entries indexed by SelMP's comm argument; each full string is matched verbatim by a
    ''' Case, and its leading digits give the cost.
    ''' </summary>
    Dim TTT(29) As String
    ''' <summary>
    ''' Effect slots for the player and the opponent; the two cleansing casts write "" into them by
    ''' index.
    ''' </summary>
    Dim PainYou(8) As String
    Dim PainCom(8) As String
    ''' <summary>
    ''' Player stats as strings: 0 is the name, 1 current Воля, 2 its cap, and 8 the pool casts are
    ''' paid from; com uses the same layout for the opponent.
    ''' </summary>
    Dim gam(10) As String
    Dim com(9) As String
    ''' <summary>
    ''' Set by Опознание II and never cleared in this method.
    ''' </summary>
    Dim fullView As Boolean
    ''' <summary>
    ''' The player's bonus grows by 5 per cast, while the opponent's is set to -10, so repeated
    ''' lowering casts do not stack.
    ''' </summary>
    Dim ATKUP_YOU As Integer
    Dim ATKUP_com As Integer

    ''' <summary>
    ''' Defense values; Ядовитый Ноль restores them to 5 and 10.
    ''' </summary>
    Dim def_you As Integer
    Dim def_com As Integer

    Public Sub SelMP(ByVal comm As Integer)
        ' A cast that costs more than gam(8) holds is refused, and the turn stays with the player.
        If CInt(gam(8)) < CInt(Mid(Exploid("_", TTT(comm), 1), 1, 2)) * 2 Then
            MsgBox("Нехватает СПАС очков, для совершение этих действий", MsgBoxStyle.Information, "")
            Exit Sub
        Else
            ' gam holds strings, so the difference is stored back as text.
            gam(8) -= CInt(Mid(Exploid("_", TTT(comm), 1), 1, 2)) * 2
            Select Case TTT(comm)
                Case "13_УвеличитьАКТ"
                    AddPain("akt up", "d")
                    ATKUP_YOU += 5
                Case "111_Опознание I"
                    Label4.Text = "" & com(0) & vbCr & "Воля:: " & com(2) & "/" & com(1) & vbCr & "Спас:: " & com(9) & "/" & com(8) & vbCr & "Логика:: " & com(3) & vbCr & "Знание ПК:: " & com(4) & "" & vbCr & "Математика:: " & com(5) & "" & vbCr & "Активность:: " & com(6) & vbCr & "Пасивность:: " & com(7)
                Case "22_ОпознаниеII"
                    fullView = True
                    Label4.Text = "" & com(0) & vbCr & "Воля:: " & com(2) & "/" & com(1) & vbCr & "Спас:: " & com(9) & "/" & com(8) & vbCr & "Логика:: " & com(3) & vbCr & "Знание ПК:: " & com(4) & "" & vbCr & "Математика:: " & com(5) & "" & vbCr & "Активность:: " & com(6) & vbCr & "Пасивность:: " & com(7)
                    Label3.Text = "" & gam(0) & vbCr & "Воля:: " & gam(2) & "/" & gam(1) & vbCr & "Спас:: " & gam(9) & "/" & gam(8) & vbCr & "Логика:: " & gam(3) & vbCr & "Знание ПК:: " & gam(4) & "" & vbCr & "Математика:: " & gam(5) & "" & vbCr & "Активность:: " & gam(6) & vbCr & "Пасивность:: " & gam(7)
                Case "15_УменьшитьАКТ"
                    AddPain("akt down", "com")
                    ATKUP_com = -10
                Case "17_ВостановитьПамятьI"
                    ' Restores a share of the cap, then clamps to it. With a cap of 1000 and 950
                    ' current, 950 + 100 = 1050 is cut to 1000.
                    gam(1) = CInt(gam(1)) + CInt(gam(2)) * 0.1
                    If CInt(gam(1)) > CInt(gam(2)) Then gam(1) = gam(2)
                Case "18_ВостановитьПамятьII"
                    gam(1) = CInt(gam(1)) + CInt(gam(2)) * 0.2
                    If CInt(gam(1)) > CInt(gam(2)) Then gam(1) = gam(2)
                Case "26_ВостановитьПамятьIIIF"
                    gam(1) = CInt(gam(1)) + CInt(gam(2)) * 0.4
                    If CInt(gam(1)) > CInt(gam(2)) Then gam(1) = gam(2)
                Case "27_ВостановитьПамятьIV"
                    gam(1) = CInt(gam(1)) + CInt(gam(2)) * 0.6
                    If CInt(gam(1)) > CInt(gam(2)) Then gam(1) = gam(2)
                Case "34_ВостановитьПамятьV"
                    gam(1) = gam(2)
                Case "12_Зараза"
                    AddPain("cpid", "com")
                Case "28_Лечение"
                    PainYou(3) = ""
                    PainYou(4) = ""
                    ' Only slots 1, 3, 4 and 6 of the player are cleared; the opponent's slots are
                    ' left as they were.
                    PainYou(1) = ""
                    PainYou(6) = ""
                    AddPain("", "com")
                    MsgBox("Все негативные эфекты уничтожены !", MsgBoxStyle.Information, "")
                Case "25_Деление"
                    ' Removes 30% of the opponent's current Воля; 1000 shows "<- 300 = 700" and
                    ' leaves 700.
                    MsgBox("" & com(0) & "<- " & CInt(com(1)) * 0.3 & " = " & CInt(com(1)) - CInt(com(1)) * 0.3, MsgBoxStyle.Exclamation, Exploid("_", TTT(comm), 2))
                    com(1) = CInt(com(1)) - CInt(com(1)) * 0.3
                Case "35_Расщипление"
                    MsgBox("" & com(0) & "<- " & 600 & " = " & CInt(com(1)) - 600, MsgBoxStyle.Exclamation, Exploid("_", TTT(comm), 2))
                    com(1) = CInt(com(1)) - 600
                Case "29_Мегатрон"
                    ' The cut is 20% of com(9) but is taken from com(8); with com(9) = 500, com(8)
                    ' drops by 100.
                    MsgBox("" & com(0) & "<- " & CInt(com(9)) * 0.2 & " = " & CInt(com(8)) - CInt(com(9)) * 0.2, MsgBoxStyle.Exclamation, Exploid("_", TTT(comm), 2))
                    com(8) = CInt(com(8)) - CInt(com(9)) * 0.2
                Case "210_ГнилойКод"
                    MsgBox("" & com(0) & "<- " & 400 & " = " & CInt(com(1)) - 400, MsgBoxStyle.Exclamation, Exploid("_", TTT(comm), 2))
                    com(1) = CInt(com(1)) - 400
                Case "110_ПрогресивныйКод"
                    MsgBox("" & com(0) & "<- " & 100 & " = " & CInt(com(1)) - 100, MsgBoxStyle.Exclamation, Exploid("_", TTT(comm), 2))
                    com(1) = CInt(com(1)) - 100
                Case "19_ЯдовитыНоль"
                    ' Clears slots 1 through 8 on both sides; slot 0 is not touched.
                    For s As Integer = 1 To 8
                        PainYou(s) = ""
                        PainCom(s) = ""
                    Next
                    ATKUP_YOU = 0
                    ATKUP_com = 0
                    def_you = 5
                    def_com = 10
                    AddPain("", "com")
                    MsgBox("Все эфекты устранены !", MsgBoxStyle.Information, "")
                Case "37_СуперМегатрон"
                    MsgBox("" & com(0) & "<- " & CInt(com(9)) * 0.4 & " = " & CInt(com(8)) - CInt(com(9)) * 0.4, MsgBoxStyle.Exclamation, Exploid("_", TTT(comm), 2))
                    com(8) = CInt(com(8)) - CInt(com(9)) * 0.4
                Case "21_УбойныеПатчи"
                    MsgBox("" & com(0) & "<- " & 300 & " = " & CInt(com(1)) - 300, MsgBoxStyle.Exclamation, Exploid("_", TTT(comm), 2))
                    com(1) = CInt(com(1)) - 300
                Case "36_СуперДеление"
                    MsgBox("" & com(0) & "<- " & CInt(com(1)) * 0.4 & " = " & CInt(com(1)) - CInt(com(1)) * 0.4, MsgBoxStyle.Exclamation, Exploid("_", TTT(comm), 2))
                    com(1) = CInt(com(1)) - CInt(com(1)) * 0.4
                Case "38_Сервакер"
                    AddPain("servaker", "you")
                Case "16_УменьшитьDEF"
                    def_com = -10
                    AddPain("def down", "com")
                Case "14_УвеличитьDEF"
                    def_you += 5
                    AddPain("def up", "you")
                Case "23_УвеличитьAKT+DEF"
                    def_you += 5
                    AddPain("def up", "you")
                    AddPain("akt up", "d")
                    ATKUP_YOU += 5
                Case "24_УменьшитьAKT+DEF"
                    def_com = -10
                    AddPain("def down", "com")
                    AddPain("akt down", "com")
                    ATKUP_com = -10
                Case "32_Сфера"
                    AddPain("shell", "you")
                Case "11_Зло"
                    AddPain("evel", "com")
                Case "33_Вампир"
                    ' Heals the player by 200, capped at gam(2), and takes 200 from the opponent's
                    ' Воля, which is not floored at zero here.
                    gam(1) = CInt(gam(1)) + 200
                    If CInt(gam(1)) > CInt(gam(2)) Then gam(1) = gam(2)
                    MsgBox("" & com(0) & "<- " & 200 & " = " & CInt(com(1)) - 200, MsgBoxStyle.Exclamation, Exploid("_", TTT(comm), 2))
                    com(1) = CInt(com(1)) - 200
                Case "31_Стабильность"
                    AddPain("hp plus", "you")
            End Select
        End If
        ' A cast redraws the labels and passes the turn.
        Label3.Text = "" & gam(0) & vbCr & "Воля:: " & gam(2) & "/" & gam(1) & vbCr & "Спас:: " & gam(9) & "/" & gam(8) & vbCr & "Сейчас выполено: " & Exploid("_", TTT(comm), 2)
        ' Опознание I keeps the full opponent readout it wrote; any other cast shows name and Воля.
        If TTT(comm) <> "111_Опознание I" Then Label4.Text = "" & com(0) & vbCr & "Воля:: " & com(2) & "/" & com(1) & ""

        ' Reached only after a paid cast, because a refused cast exits before the deduction.
        GTatak(False)
    End Sub
End Class
