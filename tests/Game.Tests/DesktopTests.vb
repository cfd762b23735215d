Imports System.IO
Imports System.Windows.Forms

' The desktop Form1 and the jobs of Module1 that it starts, on a fresh copy of game/.
Public Class DesktopTests
    ''' <summary>
    ''' A fresh copy of the game folder and a new desktop are made for each test by the constructor.
    ''' </summary>
    Private ReadOnly desk As Form1

    Public Sub New()
        GameFolder.Fresh()
        desk = NewDesk()
    End Sub

    ''' <summary>
    ''' Opens database db through desk.activ. With item &gt; 0 it reads that tab item of column col.
    ''' Otherwise a String col is looked up as a column name (number 0), and a number is used as the
    ''' column index.
    ''' </summary>
    Private Function Cell(ByVal db As Integer, ByVal col As Object, ByVal row As Integer, Optional ByVal item As Integer = 0) As String
        desk.activ(db)
        If item > 0 Then Return MiveLix_IV.ReadTab("", col, row, item)
        Return If(TypeOf col Is String, MiveLix_IV.ReadCell(col, 0, row), MiveLix_IV.ReadCell("", col, row))
    End Function

    <Fact>
    Public Sub EachPageListsTheSeededRows()
        ' Each pair is a page number for Module1.HTTPtxt and a fragment its HTML must contain. The
        ' page 13 fragment is taken from MD0(1) itself, so it follows whatever that hash gives.
        Dim pages As String(,) = {{1, "Добро пожаловать"}, {1, "#openexe(2)"}, {1, "#openmission(2)"}, {2, "tools.rar"}, {2, "rar.gif"},
            {3, "#check=universal-crew"}, {3, "#actgamer=universal-crew"}, {3, "#srv"}, {3, "Windows 98"}, {3, "Ваш рейтинг: 3"},
            {5, "#run(@2)"}, {5, "Брутфорс"}, {7, "'>оборона</div>"}, {8, "'>атака</div>"}, {10, "#personal%201%20none"},
            {12, "#buy=expl_phpbb-2.0.10.tar_13_0.5_0"}, {12, "#buy=expl_iis5-webdav.tar_10_0.5_300"}, {12, "mysql-auth"},
            {13, Mid(MiveLix_IV.MD0(1), 1, 2)}, {14, "Полиция усилила охоту"}}
        For i As Integer = 0 To pages.GetLength(0) - 1
            Assert.Contains(pages(i, 1), Module1.HTTPtxt(pages(i, 0)))
        Next
        ' Page 12 lists exploits for sale, and wu-ftpd must not be among them.
        Assert.DoesNotContain("wu-ftpd", Module1.HTTPtxt(12))
        ' Map writes the map into Web1. Server line3 gets a #FF0000 cell here, while
        ' NeutralServerStaysNeutralOnANewMap expects #3905ED for it once IsNetral(3) has run.
        desk.Map()
        Assert.Contains("<td bgcolor=#FF0000><table  style='border-collapse:collapse'><tr><td><a href='#line3'>", desk.Web1.DocumentText)
        Assert.Contains("line\02.gif' width='111' height='111'></div></a></td></tr><tr><td><span style='color:white; font-family:'Courier New''><big>www.microsoft.ru", Module1.HTTPtxt(4))
        desk.Page(6)
        Assert.Contains("<b>Версия</b>", desk.Web1.DocumentText)
        Assert.Contains("Nmap 3.5<br>John the Ripper 1.6<br>", desk.Web1.DocumentText)
        Assert.DoesNotContain("&18;", desk.Web1.DocumentText)
        ' Page 15 is built from the address in ComboBox1, so the address is set before HTTPtxt(15)
        ' is called.
        desk.ComboBox1.Text = "http://www.vbstreets.ru/forum"
        Assert.Contains("job08.gif", Module1.HTTPtxt(15))
        Assert.Contains("100$", Module1.HTTPtxt(15))
    End Sub

    <Fact>
    Public Sub ServerLinkListsTheDosedServers()
        desk.Link("srv")
        Assert.Contains("www.shop.ru</font></td><td height='11' width='109'>250", desk.Web1.DocumentText)
    End Sub

    <Fact>
    Public Sub MissionOpensItsChatAndCrew()
        ' openmission(1) does several things at once. It sets mission row 1's type to activelook
        ' and sets scen_crew. It shows the chat with the dossier, and the crew's members end up in
        ' row 3 of database 3 with a news line in database 17.
        desk.Link("openmission(1)")
        Assert.Equal("activelook", Cell(19, "type", 1))
        Assert.Equal("network_vampires", Module1.scen_crew)
        Assert.Contains("Привет, Neo", desk.Web1.DocumentText)
        Assert.Contains("icon_idea.gif", desk.Web1.DocumentText)
        Assert.Contains("Досье на хакеров", desk.Web1.DocumentText)
        Assert.Contains("Лидер network_vampires", desk.Web1.DocumentText)
        Assert.Equal("goliaf, rukill, mamba, syserror", Cell(3, 2, 3, 1))
        Assert.Equal("Новая хак группа network_vampires", Cell(17, 1, 3))
        ' A gzip copy of chat_max.dat named chat_x.dat.pac makes Chat("x") show the same lines, so
        ' Chat also reads packed chat files.
        Using z As New Compression.GZipStream(File.Create("lib/scenario/chat_x.dat.pac"), Compression.CompressionMode.Compress)
            Dim b As Byte() = File.ReadAllBytes("lib/scenario/chat_max.dat")
            z.Write(b, 0, b.Length)
        End Using
        Module1.Chat("x")
        Assert.Contains("universal-crew мешает нам", desk.Web1.DocumentText)
        ' A chat file that ends in a line break shows the same.
        File.AppendAllText("lib/scenario/chat_max.dat", vbCrLf)
        ' Web1 is emptied first, so the assert sees only what this Chat call wrote.
        desk.Web1.DocumentText = ""
        Module1.Chat("max")
        Assert.Contains("universal-crew мешает нам", desk.Web1.DocumentText)
        ' A chat name with no file shows "Нет Чата" instead of failing.
        Module1.Chat("none")
        Assert.Contains("Нет Чата", desk.Web1.DocumentText)
    End Sub

    <Fact>
    Public Sub MailLinksOpenSaveAndDelete()
        ' Opening mail 2 shows its text and stores "0" in its column 4. openexe(2) then empties
        ' its column 5 and adds scanner.exe as row 3 of the files database with act "exe".
        desk.Link("openmail(2)")
        Assert.Contains("Держи сканер", desk.Web1.DocumentText)
        Assert.Equal("0", Cell(1, 4, 2))
        desk.Link("openexe(2)")
        Assert.Equal("", Cell(1, 5, 2))
        Assert.Equal("scanner.exe", Cell(2, 1, 3))
        Assert.Equal("exe", Cell(2, "act", 3))
        ' After delmail(1), the former row 2 moves up: row 1 now has the title "Сканер портов".
        desk.Link("delmail(1)")
        Assert.Equal("Сканер портов", Cell(1, 1, 1))
        desk.Web1.DocumentText = ""
        ' back_mis leads back to the mission list, which still offers mission 2.
        desk.Link("back_mis")
        Assert.Contains("#openmission(2)", desk.Web1.DocumentText)
    End Sub

    <Fact>
    Public Sub FileAndProgramLinks()
        desk.Link("openfiles(2)")
        Assert.Contains("Набор утилит", desk.Web1.DocumentText)
        ' Deleting file 1 moves tools.rar up to row 1. run(@1) adds a task bar item keyed "5" plus
        ' the program's name, and delprog(1) removes that item and moves Брутфорс up to row 1.
        desk.Link("delfiles(1)")
        Assert.Equal("tools.rar", Cell(2, 1, 1))
        desk.Link("run(@1)")
        Assert.Equal("Сканер портов", desk.TaskBar.Items("5Сканер портов").Text)
        desk.Link("delprog(1)")
        Assert.Equal(0, desk.TaskBar.Items.Count)
        Assert.Equal("Брутфорс", Cell(4, 1, 1))
        ' The files=F05 view lists the remaining program with its delprog link.
        desk.Link("files=F05")
        Assert.Contains("#delprog(1)", desk.Web1.DocumentText)
    End Sub

    <Fact>
    Public Sub GarrisonPostsAreSetAndCleared()
        ' "personal 1 none" clears column 7 of staff row 1, and page 7 then offers the link that
        ' puts that member on defence. "personal 1 oborona" stores "оборона" in the same column.
        desk.Link("personal 1 none")
        Assert.Equal("", Cell(10, 7, 1))
        Assert.Contains("вне гарнизона", desk.Web1.DocumentText)
        Assert.Contains("#personal%201%20oborona", Module1.HTTPtxt(7))
        desk.Link("personal 1 oborona")
        Assert.Equal("оборона", Cell(10, 7, 1))
    End Sub

    <Fact>
    Public Sub ExploitIsBoughtIntoFilesFromTheBank()
        ' The last field of a buy link is the price. The first exploit costs 0 and lands in files
        ' row 3 with size 0.5. The second costs 300 and leaves 4700 in bank row 1.
        desk.Link("buy=expl_phpbb-2.0.10.tar_13_0.5_0")
        Assert.Equal("expl_phpbb-2.0.10.tar", Cell(2, 1, 3))
        Assert.Equal("0.5", Cell(2, "size", 3))
        desk.Link("buy=expl_iis5-webdav.tar_10_0.5_300")
        Assert.Equal("4700", Cell(9, 4, 1))
        Assert.Equal("expl_iis5-webdav.tar", Cell(2, 1, 4))
        ' A 6000 price is more than the account holds. The shown dialog is confirmed and the files
        ' database keeps its 4 rows.
        Answer(DialogResult.OK, Sub() desk.Link("buy=expl_x.tar_10_0.5_6000"))
        desk.activ(2)
        Assert.Equal("4", MiveLix_IV.Status(7))
    End Sub

    <Fact>
    Public Sub MapLinkShowsTheServerInTheBrowser()
        ' line3 puts the server's address into ComboBox1 and shows its page with flash.gif and an
        ' 80$ price.
        desk.Link("line3")
        Assert.Equal("t.soka.co.jp", desk.ComboBox1.Text)
        Assert.Contains("flash.gif", desk.Web1.DocumentText)
        Assert.Contains("80$", desk.Web1.DocumentText)
    End Sub

    <Fact>
    Public Sub CheckingAStrongerCrewCutsItsSiteRating()
        ' Column 7 of staff row 2 is emptied before the check. The check then stores 20 in the
        ' "rat" column of site row 3.
        desk.activ(10) : MiveLix_IV.EditCell("", 7, 2, "")
        desk.Link("check=universal-crew")
        Assert.Equal("20", Cell(6, "rat", 3))
    End Sub

    <Fact>
    Public Sub AttackingACrewLowersItsRatingAndEndsTheMission()
        ' The first attack stores 43 in item 12 of crew row 2 and turns staff row 1's column 4 to
        ' "плохое". Item 12 is set to 5 and scen_crew is set before the second attack, which marks
        ' mission row 2 as "win" and clears scen_crew.
        Answer(DialogResult.Yes, Sub() desk.Link("actgamer=universal-crew"))
        Assert.Equal("43", Cell(3, 2, 2, 12))
        Assert.Equal("плохое", Cell(10, 4, 1))
        Module1.scen_crew = "universal-crew"
        desk.activ(3) : MiveLix_IV.EditTab("", 2, 2, 12, "5")
        Answer(DialogResult.Yes, Sub() desk.Link("actgamer=universal-crew"))
        Assert.Equal("win", Cell(19, "type", 2))
        Assert.Equal("", Module1.scen_crew)
        ' With staff row 1's column 4 back to "хорошее" and item 12 at 5 again, a third attack
        ' sets item 20 of crew row 1 to 93.
        desk.activ(10) : MiveLix_IV.EditCell("", 4, 1, "хорошее")
        desk.activ(3) : MiveLix_IV.EditTab("", 2, 2, 12, "5")
        Answer(DialogResult.Yes, Sub() desk.Link("actgamer=universal-crew"))
        Assert.Equal("93", Cell(3, 2, 1, 20))
    End Sub

    <Fact>
    Public Sub NewCrewTurnsItsServerRivalOnTheMap()
        desk.Map()
        Module1.create_Crew("ultradevel")
        Assert.Equal("www.shop.ru", Cell(3, 2, 3, 20))
        Assert.Equal("Новая хак группа ultradevel", Cell(17, 1, 3))
        Assert.Equal("соперник", Cell(5, 2, 2, 1))
        Assert.Contains("<td bgcolor=#FF0000><table  style='border-collapse:collapse'><tr><td><a href='#line2'>", Module1.HTTPtxt(4))
    End Sub

    <Fact>
    Public Sub NeutralServerStaysNeutralOnANewMap()
        desk.Map()
        ' IsNetral(3) marks server row 3 "нейтральный". A second Map keeps that mark and draws
        ' line3 in #3905ED.
        Module1.IsNetral(3)
        Assert.Equal("нейтральный", Cell(5, 2, 3, 1))
        desk.Map()
        Assert.Contains("<td bgcolor=#3905ED><table  style='border-collapse:collapse'><tr><td><a href='#line3'>", desk.Web1.DocumentText)
    End Sub

    <Fact>
    Public Sub StaffIsListedAndHiredUpToTheLimit()
        ' The staff view lists 4 members.
        Click(desk.StaffItem)
        Assert.Equal(4, desk.ListView1.Items.Count)
        ' Mono's ListView counts a selection only once it has a window handle.
        desk.ListView1.Handle.ToInt64()
        desk.ListView1.Items(2).Selected = True
        Assert.Equal(1, desk.ListView1.SelectedItems.Count)
        ' Button3 hires the selected member and shows "1" in its sixth column.
        Click(desk.Button3)
        Assert.Equal("1", desk.ListView1.Items(2).SubItems(5).Text)
        ' With AllPersona lowered to 3, hiring item 3 is refused through a dialog, and staff row
        ' 4's "active" column stays "0".
        desk.AllPersona = 3
        desk.ListView1.Items(3).Selected = True
        Answer(DialogResult.OK, Sub() Click(desk.Button3))
        Assert.Equal("0", Cell(10, "active", 4))
    End Sub

    <Fact>
    Public Sub LoyaltyRisesAndFalls()
        ' upLoal raises staff row 1 to "отличное" and lowLoal lowers row 2 to "хорошо". With item
        ' 15 of player row 1 set to -10, lowLoal drops row 1 straight to "плохое".
        Module1.upLoal("атака")
        Assert.Equal("отличное", Cell(10, 4, 1))
        Module1.lowLoal("оборона")
        Assert.Equal("хорошо", Cell(10, 4, 2))
        desk.activ(3) : MiveLix_IV.EditTab("", 2, 1, 15, "-10")
        Module1.lowLoal("атака")
        Assert.Equal("плохое", Cell(10, 4, 1))
    End Sub

    <Fact>
    Public Sub SmallRoutines()
        ' Mode 1 writes each character as % and two hex digits of its code, and mode 0 reverses
        ' it: "ab" becomes "%61%62" and back.
        Assert.Equal("%61%62", Module1.HexConvert("ab", 1))
        Assert.Equal("ab", Module1.HexConvert("%61%62", 0))
        ' Exit_File answers True for a new name and False when the same name is asked again.
        Assert.True(Module1.Exit_File("site1"))
        Assert.False(Module1.Exit_File("site1"))
        Assert.True(Module1.Exit_File("site2"))
        Assert.True(Module1.checkSkill("001"))
        Assert.False(Module1.checkSkill("002"))
        ' Deleting matrix.txt makes checkSkill answer False and creates the file again, after
        ' which skill "001" no longer counts as learnt.
        File.Delete("gameplay/dimin/matrix.txt")
        Assert.False(Module1.checkSkill("create"))
        Assert.False(Module1.checkSkill("001"))
        Assert.True(File.Exists("gameplay/dimin/matrix.txt"))
        ' LogError shows a dialog, which is confirmed, and appends the message to logerror.txt.
        Answer(DialogResult.OK, Sub() Module1.LogError("test error 42"))
        Assert.Contains("test error 42", File.ReadAllText("logerror.txt"))
    End Sub

    <Fact>
    Public Sub TechnologiesFollowTheLearntSkills()
        ' Four skill codes are written to matrix.txt, and Techo_HIT gives a fixed text per
        ' technology from them. With True, places such as the second part of technology 1 show
        ' "???" where False shows "0".
        File.WriteAllText("gameplay/dimin/matrix.txt", "T01a1::T01a2::T021::T081::")
        desk.activ(3)
        Assert.Equal("2or???", desk.Techo_HIT(1, True))
        Assert.Equal("2or0", desk.Techo_HIT(1, False))
        Assert.Equal("2", desk.Techo_HIT(2, False))
        Assert.Equal("???+???", desk.Techo_HIT(3, True))
        Assert.Equal("1", desk.Techo_HIT(8, False))
        Assert.Equal("???", desk.Techo_HIT(5, True))
        ' Techo_HIT must leave database 3 open, so row 1 still reads "Neo".
        Assert.Equal("Neo", MiveLix_IV.ReadCell("", 1, 1))
    End Sub

    <Fact>
    Public Sub MailAndFilesAreAddedWithoutLosingTheOpenDatabase()
        ' AddMail and AddFiles write to other databases yet must leave database 3 current. The new
        ' mail lands in row 3 with column 4 set to "1", and the file's act is "virus=42".
        desk.activ(3)
        desk.AddMail("Сломался принтер", "200$", "admin@srv", "")
        desk.AddFiles("вирус 42.exe", "50", "virus=42", "созданный вами вирус")
        Assert.Equal("Neo", MiveLix_IV.ReadCell("", 1, 1))
        Assert.Equal("admin@srv", Cell(1, 3, 3))
        Assert.Equal("1", Cell(1, 4, 3))
        Assert.Equal("virus=42", Cell(2, "act", 3))
    End Sub

    <Fact>
    Public Sub NewGameAndOsInstallShowTheDesktop()
        ' Until waits for the new game to show the desktop.
        Click(Forms().zastavca.Button1)
        Assert.True(Until(Function() desk.Visible))
        Assert.True(File.Exists("gameplay/index.dat"))
        ' Installing Linux disables the desktop until Form5's Process timer finishes. Setting its
        ' interval to 1 shortens the wait, and item 17 of player row 1 then reads "Linux".
        Click(desk.OsItem)
        desk.ComboBox2.SelectedItem = "Linux"
        Click(desk.Button2)
        Assert.False(desk.Enabled)
        Forms().Form5.Process.Interval = 1
        Assert.True(Until(Function() desk.Enabled, 30))
        Assert.Equal("Linux", Cell(3, 2, 1, 17))
        Forms().Form5 = Nothing : Forms().zastavca = Nothing : Forms().Form1 = Nothing
    End Sub
End Class
