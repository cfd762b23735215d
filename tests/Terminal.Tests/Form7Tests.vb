' The battle Form7, started from the sector Form8 as the Terminal starts it. Rolls come from Rnd,
' reseeded here (Rnd(-1) then Randomize) so that every fight replays the same way.
Public Class Form7Tests
    Implements IDisposable
    Private ReadOnly sector As Form8
    Private battle As Form7

    Public Sub New()
        GameFolder.Fresh()
        sector = WindowsApplication1.My.MyProject.Forms.Form8
        sector.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If battle IsNot Nothing AndAlso Not battle.IsDisposed Then battle.Button2.PerformClick()
        sector.Close()
    End Sub

    Private Function Fight(ByVal agent As Integer, ByVal member As Integer, ByVal seed As Integer) As Form7
        Rnd(-1) : Randomize(seed)
        sector.ListBox1.SelectedIndex = agent
        sector.ListBox2.SelectedIndex = member
        sector.Button2.PerformClick()
        battle = WindowsApplication1.My.MyProject.Forms.Form7
        battle.Timer1.Interval = 1
        Return battle
    End Function

    ' Attacks until the battle closes; returns the dialogs' texts.
    Private Function ToTheEnd(ByVal f As Form7) As List(Of String)
        ToTheEnd = New List(Of String)
        For i As Integer = 1 To 60
            If f.IsDisposed Then Exit For
            ToTheEnd.AddRange(Answer(Sub() f.Button1.PerformClick()))
        Next
    End Function

    Private Function Exp(ByVal row As Integer) As String
        Activ("player_t")
        Exp = MiveLix_IV.ReadTab("", 2, row, 1)
        MiveLix_IV.OffConnect()
    End Function

    Private Sub Tick(ByVal f As Form7)
        Pump(Function() f.Label3.Text.Contains("Воля::"))
    End Sub

    ' An ability with an .ico shows it, the others their .png.
    <Fact>
    Public Sub FightShowsTheAbilitiesAndHintsAndLeavingReenablesTheSector()
        Using ico As IO.Stream = IO.File.Create("Add-On Terminal/img/MP/11.ico")
            Drawing.SystemIcons.Application.Save(ico)
        End Using
        Dim f As Form7 = Fight(0, 0, 1)
        Assert.True(f.Visible)
        Assert.False(sector.Enabled)
        Assert.Equal({"Zero", "Воля:: 100/100", "Спас:: 40/40"}, f.Label3.Text.Split(vbCr))
        Assert.Equal({"страж", "Воля:: 60/60"}, f.Label4.Text.Split(vbCr))
        ' Tec 1.1.0.0.0: two abilities of branch 1 and three of branch 2.
        Assert.Equal(5, f.FlowLayoutPanel1.Controls.Cast(Of Control).Count(Function(c) c.Visible))
        Assert.Equal(Drawing.SystemIcons.Application.Width, f.PictureBox4.BackgroundImage.Width)
        Assert.NotNull(f.PictureBox8.BackgroundImage)
        Mouse(f.PictureBox8, "OnMouseMove")
        Assert.Equal("ПрогресивныйКод", f.Label5.Text)
        Mouse(f.FlowLayoutPanel1, "OnMouseMove")
        Assert.Equal("", f.Label5.Text)
        f.Button2.PerformClick()
        Assert.True(f.IsDisposed)
        Assert.True(sector.Enabled)
    End Sub

    <Fact>
    Public Sub AttackTurnsUntilTheAgentFallsWinTheFight()
        Dim seen = ToTheEnd(Fight(0, 0, 7))
        Assert.StartsWith("****** Взят силой ******" & vbCr & "Получено EXP: 6 ", seen.Last())
        Assert.Equal("6", Exp(1))
        Assert.DoesNotContain("страж", sector.ListBox1.Items.Cast(Of String))
        Assert.True(sector.Enabled)
    End Sub

    <Fact>
    Public Sub LossToTheAdministratorIsRecordedAndClosesTheSector()
        Dim seen = ToTheEnd(Fight(3, 0, 1))
        Assert.Equal("Вы просрали сражение !", seen.Last())
        Assert.Equal("-10", Exp(1))
        Assert.True(sector.IsDisposed)
    End Sub

    <Fact>
    Public Sub BeatingTheKernelIsReported()
        Activ("piople")
        MiveLix_IV.EditCell("", 3, 3, "20:0:1:1:1:1:1:35")
        MiveLix_IV.OffConnect()
        ToTheEnd(Fight(2, 1, 1))
        Assert.EndsWith("Ядро сектора взломано", sector.Label3.Text)
        Assert.DoesNotContain("kernel", sector.ListBox1.Items.Cast(Of String))
        Assert.True(sector.Visible)
    End Sub

    ' A turn's zones: the agent guards the zone the member strikes, the member guards the zone the
    ' agent strikes (the 3rd and 4th rolls). A hit the defence absorbs whole takes nothing.
    <Fact>
    Public Sub ZonesBlockAttacksAndAnAbsorbedHitTakesNothing()
        Dim f As Form7 = Fight(0, 0, 5)
        Rnd() : Rnd()
        Dim strike As Integer = Int(Rnd() * 5) + 1, guard As Integer = Int(Rnd() * 5) + 1
        Rnd(-1) : Randomize(5)
        CType(Choose(guard, f.RadioButton1, f.RadioButton2, f.RadioButton3, f.RadioButton4, f.RadioButton5), RadioButton).Checked = True
        CType(Choose(strike, f.RadioButton14, f.RadioButton13, f.RadioButton12, f.RadioButton11, f.RadioButton10), RadioButton).Checked = True
        f.Button1.PerformClick()
        Assert.Equal({"Вы смогли избежать атаки", "Защитился от вашей атаки"}, {f.Label3.Text, f.Label4.Text})
        Tick(f)
        Assert.Equal({"Zero", "Воля:: 100/100", "Спас:: 40/40", "страж", "Воля:: 60/60"}, (f.Label3.Text & vbCr & f.Label4.Text).Split(vbCr))
        f.AddDim("com", 6, "0")
        CType(Choose(strike, f.RadioButton14, f.RadioButton13, f.RadioButton12, f.RadioButton11, f.RadioButton10), RadioButton).Checked = False
        Answer(Sub() f.Button1.PerformClick())
        Assert.StartsWith("Пропустил оборонительную атаку 0~", f.Label3.Text)
        Assert.False(f.IsDisposed)
    End Sub

    <Fact>
    Public Sub CastCostsSpasShowsItsStatusAndIsRefusedWhenSpasFallsShortOfItsCost()
        Dim f As Form7 = Fight(0, 0, 1)
        Assert.Empty(Answer(Sub() Mouse(f.PictureBox4, "OnClick")))
        Assert.True(f.PictureBox001.Visible)
        Assert.NotNull(f.PictureBox001.BackgroundImage)
        Assert.False(f.PictureBox01.Visible)
        Tick(f)
        Assert.EndsWith("Спас:: 40/18", f.Label3.Text)
        Assert.Equal({"Нехватает СПАС очков, для совершение этих действий"}, Answer(Sub() Mouse(f.PictureBox4, "OnClick")))
        Assert.EndsWith("Спас:: 40/18", f.Label3.Text)
        Assert.False(f.PictureBox002.Visible)
    End Sub

    ' Опознание I shows the agent's stats after its turn; Опознание II keeps both sides' full view,
    ' where a shell's upkeep, 5 % of max Спас, comes off each side's Спас.
    <Fact>
    Public Sub IdentifyShowsTheStatsAndAShellCostsSpas()
        Dim f As Form7 = Fight(0, 1, 1)
        f.AddDim("you", 8, "66")
        Answer(Sub() Mouse(f.PictureBox5, "OnClick"))
        Assert.Equal({"страж", "Воля:: 60/60", "Спас:: 20/20", "Логика:: 3", "Знание ПК:: 3", "Математика:: 3", "Активность:: 4", "Пасивность:: 3"}, f.Label4.Text.Split(vbCr))
        Answer(Sub() Mouse(f.PictureBox13, "OnClick"))
        f.AddPain("shell", "you") : f.AddPain("shell", "com")
        Answer(Sub() f.Button1.PerformClick())
        Tick(f)
        Assert.Contains("Спас:: 50/-2", f.Label3.Text)
        Assert.Contains("Спас:: 20/19", f.Label4.Text)
    End Sub

    ' Увеличить DEF raises the member's own defence, so the agent's weak hit is absorbed whole;
    ' Мегатрон, the member's or the agent's (14), reports the fifth of max Спас it drains; the
    ' agent's attack boost (1) shows in the agent's row.
    <Fact>
    Public Sub AbilitiesActOnTheirOwnSideAndReportWhatTheyDo()
        Activ("player_t")
        MiveLix_IV.EditTab("", 2, 2, 3, "2.2.2.0.0")
        MiveLix_IV.EditTab("", 2, 2, 13, "90")
        MiveLix_IV.OffConnect()
        Dim f As Form7 = Fight(0, 1, 1)
        f.AddDim("you", 7, "3") : f.AddDim("com", 6, "2")
        f.RadioButton14.Checked = False
        Answer(Sub() Mouse(f.PictureBox12, "OnClick"))
        Assert.StartsWith("Пропустил оборонительную атаку 0~", f.Label3.Text)
        Assert.Equal({"страж<- 4 = 16"}, Answer(Sub() Mouse(f.PictureBox15, "OnClick")))
        Assert.Equal({"Ghost<- 18 = -14"}, Answer(Sub() f.SelMPCom(14)))
        f.SelMPCom(1)
        Assert.Equal({True, False}, {f.PictureBox001.Visible, f.PictureBox02.Visible})
    End Sub
End Class
