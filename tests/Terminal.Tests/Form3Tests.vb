Imports System.Drawing
Imports System.Reflection

' The equipment screen Form3: a team member (Ghost, player_t row 2) and the files of files_t
' installed into the five slots (player_t items 17..21).
Public Class Form3Tests
    Implements IDisposable
    ''' <summary>
    ''' Ghost's equipment screen, shown in the constructor; each test selects ListBox1 index 1
    ''' (Ghost, who is listed after Zero) before it does anything else.
    ''' </summary>
    Private ReadOnly eq As Form3

    Public Sub New()
        GameFolder.Fresh()
        ' The seven files fill files_t rows 1 to 7 in call order. Only Троян (Ghost's slot 1),
        ' Червь_0003 (Zero's slot 1) and Туннель (Ghost's slot 3) start installed; the rest start
        ' free with owner "none".
        File("Троян_0001", "0:0:0:0:0:3:0", "Ghost", 1)
        File("Червь_0002", "0:0:1:0:0:5:0", "none")
        File("Червь_0003", "0:0:1:0:0:5:0", "Zero", 1, 1)
        File("Прокси_0004", "5:0:0:1:0:0:0", "none")
        File("Туннель_0005", "0:5:0:0:1:0:0", "Ghost", 3)
        File("Дешифратор_0006", "0:0:2:2:2:0:0", "none")
        File("Файрвол_0007", "10:0:0:0:0:0:3", "none")
        eq = New Form3()
        eq.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        eq.Close()
    End Sub

    ' A files_t row owned by owner and, when it is installed, the owner's slot.
    Private Sub File(ByVal name As String, ByVal stats As String, ByVal owner As String, Optional ByVal slot As Integer = 0, Optional ByVal row As Integer = 2)
        ' The owner cell is "stats*owner*name", with the name left empty for a free file. For
        ' example, a free Прокси gives "5:0:0:1:0:0:0*none*".
        Dim own As String = stats & "*" & owner & "*" & If(slot = 0, "", name)
        Activ("files_t")
        ' Row 0 adds a row whose number comes back as r. That row is why Owner(n) can read the nth
        ' file created.
        Dim r As Integer = MiveLix_IV.EditCell("", 1, 0, name)
        MiveLix_IV.EditCell("", 3, r, "bin")
        MiveLix_IV.EditCell("", 4, r, own)
        ' A slot number maps to player_t item 16 + slot, so slot 1 is item 17 and slot 3 is item
        ' 19. The row defaults to 2 (Ghost), while Zero passes row 1.
        If slot > 0 Then Activ("player_t") : MiveLix_IV.EditTab("", 2, row, 16 + slot, own)
        ' Each helper closes the connection it opened with Activ, so the next Activ can open a
        ' different table.
        MiveLix_IV.OffConnect()
    End Sub

    Private Function Owner(ByVal row As Integer) As String
        Activ("files_t")
        Owner = MiveLix_IV.ReadCell("", 4, row)
        MiveLix_IV.OffConnect()
    End Function

    Private Function Slot(ByVal item As Integer, Optional ByVal row As Integer = 2) As String
        Activ("player_t")
        Slot = MiveLix_IV.ReadTab("", 2, row, item)
        MiveLix_IV.OffConnect()
    End Function

    Private Sub Click(ByVal link As LinkLabel)
        ' Calls the protected OnLinkClicked on the label's first link, which raises LinkClicked as
        ' a user's click would.
        GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(link, {New LinkLabelLinkClickedEventArgs(link.Links(0))})
    End Sub

    Private Sub Pick(ByVal file As String)
        ' FindString matches the first item that begins with the file name, because items also
        ' carry padded stats. If nothing matches it returns -1, which clears the selection.
        eq.ListBox2.SelectedIndex = eq.ListBox2.FindString(file)
    End Sub

    <Fact>
    Public Sub ChoosingAMemberShowsSlotOne()
        Assert.Equal({"Zero", "Ghost"}, eq.ListBox1.Items.Cast(Of String).ToArray())
        Assert.False(eq.Panel5.Visible)
        eq.ListBox1.SelectedIndex = 1
        Assert.True(eq.Panel5.Visible)
        Assert.Equal("Оборудование для Ghost", eq.Label14.Text)
        ' Label26 holds one stat per line. Ghost's Активность of 8 already includes Троян's 3.
        Assert.Equal("120| 55|  6|  4|  6|  8|  6|", eq.Label26.Text.Replace(vbCr, "|"))
        Assert.Equal(Color.DodgerBlue, eq.Button7.BackColor)
        Assert.Equal("У этого игрока установлено : Троян_0001", eq.Label33.Text)
    End Sub

    <Fact>
    Public Sub EachSlotListsItsCategory()
        eq.ListBox1.SelectedIndex = 1
        ' Button11 comes before Button10: these are slots 1 to 5 in order, matching the categories
        ' listed below.
        Dim slots = {eq.Button7, eq.Button8, eq.Button9, eq.Button11, eq.Button10}
        Dim files = {"Троян_0001|Червь_0002|Червь_0003", "Прокси_0004", "Туннель_0005", "Дешифратор_0006", "Файрвол_0007"}
        For i As Integer = 0 To 4
            slots(i).PerformClick()
            ' Left(s, 20) keeps the name and its padding, and RTrim drops the padding. Slot 1
            ' lists both Червь files next to Троян, whoever owns them.
            Assert.Equal(files(i), String.Join("|", eq.ListBox2.Items.Cast(Of String).Select(Function(s) RTrim(Left(s, 20)))))
            Assert.Equal(Color.DodgerBlue, slots(i).BackColor)
        Next
        Assert.Equal("Сейчас у этого игрока (защитный) отсутствует !", eq.Label33.Text)
        Assert.Equal("Файрвол_0007" & Space(9) & " 10'  0'  0'  0'  0'  0'  3'", eq.ListBox2.Items(0))
        ' Clicking PictureBox3 returns the highlight to the first slot.
        Mouse(eq.PictureBox3, "OnClick")
        Assert.Equal(Color.DodgerBlue, eq.Button7.BackColor)
    End Sub

    ' The candidate replaces the installed Троян (Активность 3) rather than adding to it.
    <Fact>
    Public Sub ComparesAnItemWithTheInstalledOne()
        eq.ListBox1.SelectedIndex = 1
        Pick("Червь_0002")
        ' Червь replaces Троян, so the third stat goes from 6 to 7 (+1) and Активность goes from 8
        ' - 3 + 5 = 10.
        Assert.Equal("120| 55|  7|  4|  6| 10|  6|", eq.Label30.Text.Replace(vbCr, "|"))
        ' Only the stats that change get a visible difference label.
        Assert.Equal({False, False, True, False, False, True, False}, {eq.La1.Visible, eq.La2.Visible, eq.La3.Visible, eq.La4.Visible, eq.La5.Visible, eq.La6.Visible, eq.La7.Visible})
        Assert.Equal({"выше +1", "выше +2"}, {eq.La3.Text, eq.La6.Text})
        Assert.Equal(Color.Green, eq.La6.ForeColor)
    End Sub

    <Fact>
    Public Sub InstallsAFreeItemAndFreesTheOldOne()
        eq.ListBox1.SelectedIndex = 1
        Pick("Червь_0002")
        Click(eq.LinkLabel8)
        Assert.Equal("0:0:1:0:0:5:0*Ghost*Червь_0002", Owner(2))
        Assert.Equal("0:0:1:0:0:5:0*Ghost*Червь_0002", Slot(17))
        ' The freed Троян keeps its stats and owner "none", but its name is cleared.
        Assert.Equal("0:0:0:0:0:3:0*none*", Owner(1))
        Assert.Equal("У этого игрока установлено : Червь_0002", eq.Label33.Text)
        Assert.Equal("120| 55|  7|  4|  6| 10|  6|", eq.Label26.Text.Replace(vbCr, "|"))
    End Sub

    ' Whatever row is selected (here Zero's Червь), Remove frees the member's own installed item.
    <Fact>
    Public Sub RemovesTheInstalledItem()
        eq.ListBox1.SelectedIndex = 1
        Pick("Червь_0003")
        Click(eq.LinkLabel9)
        Assert.Equal("0:0:1:0:0:5:0*Zero*Червь_0003", Owner(3))
        ' Removing leaves "stats*none" with no trailing "*". The slot becomes all-zero stats with
        ' owner none, and Активность drops back to the base 5.
        Assert.Equal("0:0:0:0:0:3:0*none", Owner(1))
        Assert.Equal("0:0:0:0:0:0:0*none", Slot(17))
        Assert.Equal("Сейчас у этого игрока (атакующее) отсутствует !", eq.Label33.Text)
        Assert.Equal("120| 55|  6|  4|  6|  5|  6|", eq.Label26.Text.Replace(vbCr, "|"))
    End Sub

    ' Воля (item 6) and Спас (item 13) become the base (7, 14) plus the slots' first two stats.
    <Fact>
    Public Sub AppliesTheEquipmentBonus()
        eq.ListBox1.SelectedIndex = 1
        Click(eq.LinkLabel11)
        ' Only Туннель adds to these two, by 5 to the second stat, so Воля stays 120 and Спас is
        ' 55.
        Assert.Equal({"120", "55"}, {Slot(6), Slot(13)})
        Assert.False(eq.LinkLabel11.Visible)
        Assert.False(eq.Panel5.Visible)
    End Sub

    <Fact>
    Public Sub RemovesTheMemberFromTheTeamAndFreesTheirFiles()
        Grup(0) = "Ghost"
        eq.ListBox1.SelectedIndex = 1
        ' Answer accepts the single confirmation dialog and returns its text.
        Assert.Equal({"Убрать из списка игрока Ghost"}, Answer(Sub() Mouse(eq.PictureBox2, "OnClick")))
        Assert.Equal({"Zero"}, eq.ListBox1.Items.Cast(Of String).ToArray())
        Assert.Equal("", Slot(1))
        ' Ghost's two files become free but keep their names, and Zero's Червь is left alone.
        Assert.Equal({"0:0:0:0:0:3:0*none*Троян_0001", "0:0:1:0:0:5:0*Zero*Червь_0003", "0:5:0:0:1:0:0*none*Туннель_0005"}, {Owner(1), Owner(3), Owner(5)})
        Assert.Equal("", Grup(0))
    End Sub

    <Fact>
    Public Sub RefusesAnItemInUseByAnotherMember()
        eq.ListBox1.SelectedIndex = 1
        Pick("Червь_0003")
        Assert.Equal("Используется другим игроком", eq.Label33.Text)
        ' No comparison is shown for a file in use by another member.
        Assert.Equal("", eq.Label30.Text)
        Assert.Equal({"Zero уже пользуется им !!"}, Answer(Sub() Click(eq.LinkLabel8)))
        Assert.Equal("0:0:1:0:0:5:0*Zero*Червь_0003", Owner(3))
        Assert.Equal("0:0:0:0:0:3:0*Ghost*Троян_0001", Slot(17))
    End Sub

    <Fact>
    Public Sub RefusesWithNothingSelectedOrNothingInstalled()
        eq.ListBox1.SelectedIndex = 1
        ' Slot 2 holds only the free Прокси, and nothing is selected after switching slots. Ghost
        ' has nothing in slot 2, so both links are refused and Прокси stays free.
        eq.Button8.PerformClick()
        Click(eq.LinkLabel8)
        Assert.Equal("Выберете из списка любой элемент !", eq.Label33.Text)
        Click(eq.LinkLabel9)
        Assert.Equal("У этого игрока ничего не установлено", eq.Label33.Text)
        Assert.Equal("5:0:0:1:0:0:0*none*", Owner(4))
    End Sub
End Class
