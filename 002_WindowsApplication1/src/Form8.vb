' The sector: the agents of Add-On Terminal\SysData\datapiople and the team (gameplay\player_t).
' The card of an agent opens in Form2; a fight of a team member against an agent runs in Form7,
' which reports the outcome back here: Loser, Level_UP, kernel, Clear_Sector.
' player_t column 2: tab 1 EXP, 2 rank, 3 Tec ("a.b.c.d.e"), 6 Воля, 8..12 Логика, Знание ПК,
' Математика, Активность, Пасивность, 13 Спас. An agent's column 3:
' "Воля:Спас:Логика:Знание ПК:Математика:Активность:Пасивность:уровень".
Public Class Form8

    Private Sub Form8_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Refreh_Sector()
    End Sub

    Sub Refreh_Sector()
        ListBox1.Items.Clear()
        ListBox2.Items.Clear()
        Activ("piople")
        For i As Integer = 1 To Status(7)
            ListBox1.Items.Add(ReadCell("", 1, i))
        Next
        OffConnect()
        Activ("player_t")
        For i As Integer = 1 To Status(7)
            ListBox2.Items.Add(ReadCell("", 1, i))
        Next
        OffConnect()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If ListBox1.Text = "" Then Label3.Text = "Выберите агента" : Exit Sub
        piopleSTAT(ListBox1.Text)
        Form2.Show()
    End Sub

    ' The fight: gam() is the team member, com() the agent, in the same layout: 0 name, 1/2 Воля
    ' now/max, 3..7 Логика..Пасивность, 8/9 Спас now/max; gam(10) the rank.
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If ListBox1.Text = "" Or ListBox2.Text = "" Then Label3.Text = "Выберите агента и игрока команды" : Exit Sub
        Dim r As Integer
        Activ("player_t")
        r = FindCellIT("", 1, ListBox2.Text)
        If r = 0 Or r = -1 Then OffConnect() : Exit Sub
        Form7.AddDim("you", 0, ListBox2.Text)
        Form7.AddDim("you", 1, ReadTab("", 2, r, 6))
        Form7.AddDim("you", 2, ReadTab("", 2, r, 6))
        For i As Integer = 3 To 7
            Form7.AddDim("you", i, ReadTab("", 2, r, i + 5))
        Next
        Form7.AddDim("you", 8, ReadTab("", 2, r, 13))
        Form7.AddDim("you", 9, ReadTab("", 2, r, 13))
        Form7.AddDim("you", 10, ReadTab("", 2, r, 2))
        Tec = ReadTab("", 2, r, 3)
        OffConnect()

        Dim lab As String
        Activ("piople")
        lab = ReadCell("", 3, FindCellIT("", 1, ListBox1.Text))
        OffConnect()
        Form7.AddDim("com", 0, ListBox1.Text)
        Form7.AddDim("com", 1, Exploid(":", lab, 1))
        Form7.AddDim("com", 2, Exploid(":", lab, 1))
        For i As Integer = 3 To 7
            Form7.AddDim("com", i, Exploid(":", lab, i))
        Next
        Form7.AddDim("com", 8, Exploid(":", lab, 2))
        Form7.AddDim("com", 9, Exploid(":", lab, 2))
        Form7.run()
        Form7.Show()
    End Sub

    ' A lost fight costs the member a tenth of its max Воля (a) in EXP, as a win brings a tenth
    ' of the agent's.
    Sub Loser(ByVal name As String, ByVal a As Integer)
        Activ("player_t")
        Dim r As Integer = FindCellIT("", 1, name)
        If r <> 0 And r <> -1 Then EditTab("", 2, r, 1, Val(ReadTab("", 2, r, 1)) - a \ 10)
        OffConnect()
        Label3.Text = name & " проиграл бой"
    End Sub

    ' A won fight: the EXP is added, and the Воля left and the Активность are kept.
    Sub Level_UP(ByVal name As String, ByVal exp As String, ByVal hp As String, ByVal act As String)
        Activ("player_t")
        Dim r As Integer = FindCellIT("", 1, name)
        If r <> 0 And r <> -1 Then
            EditTab("", 2, r, 1, Val(ReadTab("", 2, r, 1)) + Val(exp))
            EditTab("", 2, r, 6, hp)
            EditTab("", 2, r, 11, act)
        End If
        OffConnect()
        Label3.Text = name & " выиграл бой: +" & exp & " EXP"
    End Sub

    Sub kernel()
        Label3.Text = Label3.Text & vbCr & "Ядро сектора взломано"
    End Sub

    ' The beaten agent, the one chosen for the fight, leaves the sector.
    Sub Clear_Sector()
        Activ("piople")
        Dim r As Integer = FindCellIT("", 1, ListBox1.Text)
        If r <> 0 And r <> -1 Then DelCell(r)
        OffConnect()
        Refreh_Sector()
    End Sub
End Class
