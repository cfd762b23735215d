Imports System.IO
Imports System.Windows.Forms

' The character screen Form8, opened from the desktop: stats, skills, saving and loading.
Public Class CharacterTests
    ''' <summary>
    ''' Each test gets its own desktop and character screen, because xUnit builds a new instance of
    ''' the class for every test and the constructor refreshes the game folder first.
    ''' </summary>
    Private ReadOnly desk As Form1, f As Form8

    Public Sub New()
        GameFolder.Fresh()
        desk = NewDesk()
        ' The stored Form8 is cleared before the click, so the form read back on the next line is
        ' the one the StatsItem click opened and not one left by an earlier test.
        Forms().Form8 = Nothing
        Click(desk.StatsItem)
        f = Forms().Form8
    End Sub

    ''' <summary>
    ''' Opens the database that desk.activ(3) selects and reads item 'item' of column 2 in row 1,
    ''' which these tests treat as the player's own record.
    ''' </summary>
    Private Function Stat(ByVal item As Integer) As String
        desk.activ(3)
        Return MiveLix_IV.ReadTab("", 2, 1, item)
    End Function

    <Fact>
    Public Sub StatGoesUpAndDownAndIsCommitted()
        ' The clicks on Button19 and Button20 change only the screen's text boxes. Here TextBox5
        ' moves from 3 to 2 while TextBox2 stays at 3.
        Assert.Equal("3", f.TextBox2.Text)
        Click(f.Button19)
        Assert.Equal("3", f.TextBox5.Text)
        Click(f.Button20)
        Click(f.Button20)
        Assert.Equal("2", f.TextBox5.Text)
        Assert.Equal("3", f.TextBox2.Text)
        Click(f.Button19)
        ' Button2 commits the screen. Stat then reads the stored values back from the database, so
        ' these asserts check what was written (item 6 is 3, item 20 is 2) and not what is shown.
        Click(f.Button2)
        Assert.Equal("3", Stat(6))
        Assert.Equal("2", Stat(20))
        f.Close()
    End Sub

    <Fact>
    Public Sub SkillIsRefusedWithoutItsStatsAndGrantedWithThem()
        ' Entry 3 is refused: its dialog is confirmed and item 19 keeps its 2 points. Entry 1 is
        ' then granted. That costs one point, appends its code "002::" to matrix.txt and adds its
        ' name to ListBox2.
        f.ListBox1.SelectedIndex = 3
        Answer(DialogResult.OK, Sub() Click(f.Button1))
        Assert.Equal("2", Stat(19))
        f.ListBox1.SelectedIndex = 1
        Click(f.Button1)
        Assert.Equal("1", Stat(19))
        Assert.Contains("002::", File.ReadAllText("gameplay/dimin/matrix.txt"))
        Assert.Contains("Вирусописание", f.ListBox2.Items.Cast(Of String))
        f.Close()
    End Sub

    ' Opens the start screen's load dialog and hands it to pick; returns how many saves it listed.
    Private Function LoadDialog(ByVal start As zastavca, ByVal pick As Action(Of Form8)) As Integer
        ' n starts at -1 so that it is filled once. Button2 shows the load dialog modally and
        ' Click does not return until the dialog closes. The WinForms timer still ticks inside
        ' that dialog's message loop, which is how pick gets to act on it.
        Dim n As Integer = -1, t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               Dim d As Form8 = Application.OpenForms.OfType(Of Form8)().FirstOrDefault(Function(x) x.Modal)
                               ' The guard stops pick from running a second time if the dialog is
                               ' still open on a later tick.
                               If d Is Nothing OrElse n >= 0 Then Return
                               n = d.ListBox3.Items.Count
                               pick(d)
                           End Sub
        t.Start()
        Click(start.Button2)
        t.Dispose()
        Return n
    End Function

    <Fact>
    Public Sub GameLoadedFromTheStartScreenIsSavedAgain()
        ' Button3 saves the game after a map exists. The first dialog is closed with Button5 and
        ' the second loads "Neo" with Button4; each dialog must list exactly one save.
        desk.Map()
        Click(f.Button3)
        f.Close()
        Dim start As zastavca = Forms().zastavca
        Assert.Equal(1, LoadDialog(start, Sub(d) Click(d.Button5)))
        Assert.Equal(1, LoadDialog(start, Sub(d)
                                              d.ListBox3.SelectedItem = "Neo"
                                              Click(d.Button4)
                                          End Sub))
        ' The save folder is named by MD0 of the player name. Deleting config.dat first means the
        ' File.Exists check proves that the save started from the desktop's SaveItem wrote it
        ' again.
        Dim saved As String = "saves/" & MiveLix_IV.MD0("Neo") & "/user/config.dat"
        File.Delete(saved)
        Click(desk.SaveItem)
        Assert.True(Forms().Form8.Button3.Visible)
        Click(Forms().Form8.Button3)
        Assert.True(File.Exists(saved))
        Forms().Form8.Close()
        ' The stored start screen and desktop are cleared so that the next test does not reuse
        ' them.
        Forms().zastavca = Nothing : Forms().Form1 = Nothing
    End Sub

    <Fact>
    Public Sub SavedGameLoadsBack()
        desk.Map()
        Click(f.Button3)
        Assert.True(File.Exists("saves/" & MiveLix_IV.MD0("Neo") & "/user/config.dat"))
        ' Item 6 is changed to 9 after the save, so reading 2 after the load proves the saved
        ' record came back.
        desk.activ(3) : MiveLix_IV.EditTab("", 2, 1, 6, "9")
        f.Close()
        Dim l As Form8 = Forms().Form8
        l.Refreh_Save()
        l.ListBox3.SelectedItem = "Neo"
        Click(l.Button4)
        Assert.Equal("2", Stat(6))
        Assert.True(desk.Visible)
        Forms().Form1 = Nothing
    End Sub
End Class
