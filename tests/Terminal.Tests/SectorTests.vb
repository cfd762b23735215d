' The sector Form8: an agent's card (Module1.piopleSTAT on Form2). Its fights are in Form7Tests.
Public Class SectorTests
    Implements IDisposable
    ''' <summary>
    ''' Uses My.Forms' default Form8 instance, so the card opened from it is the same default Form2
    ''' checked below.
    ''' </summary>
    Private ReadOnly sector As Form8

    Public Sub New()
        GameFolder.Fresh()
        sector = WindowsApplication1.My.MyProject.Forms.Form8
        sector.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        sector.Close()
    End Sub

    <Fact>
    Public Sub AgentCardShows()
        ' Index 1 is the second agent, a level-15 "курьер". Button1 opens that agent's card.
        sector.ListBox1.SelectedIndex = 1
        sector.Button1.PerformClick()
        Dim card As Form2 = WindowsApplication1.My.MyProject.Forms.Form2
        Assert.True(card.Visible)
        Assert.Equal({"курьер", "A-02", "Уровень 15", "120/120", "5", "40/40"}, {card.Label18.Text, card.Label19.Text, card.Label1.Text, card.Lab01.Text, card.Lab06.Text, card.Lab07.Text})
        Assert.NotNull(card.PictureBox1.BackgroundImage)
        Assert.NotNull(card.PictureBox2.BackgroundImage)
        ' The card is closed here because Dispose closes only the sector.
        card.Close()
    End Sub
End Class
