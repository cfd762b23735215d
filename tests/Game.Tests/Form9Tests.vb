Imports System.IO
Imports System.Linq
Imports System.Reflection
Imports System.Windows.Forms

' The "1С" server window Form9 of part 001: one test per job, then the rules the jobs rest on.
' Handlers are called as their controls would call them; a shown MsgBox/InputBox is answered by Answers.
Public Class Form9Tests
    Implements IDisposable

    ''' <summary>
    ''' Every form a test opens is disposed in Dispose, which stops its timers too.
    ''' </summary>
    Private ReadOnly opened As New List(Of Form9)
    ''' <summary>
    ''' The lines of srv.ini are joined by "|" here; Open turns them into line breaks. Slot [4] is
    ''' left open so that Open can append a printer name to it.
    ''' </summary>
    Private Const Ini As String = "[host]-myhost+1c|[login]-admin1|[passwd]-secret12|[os]-FreeBSD 5.4|[1]-Intel P4 2000\128mb x1 = Всего возможно подключить 2 директории|[2]- HDD 30000 мегабайт |[3]- стандартная лицензия|[4]-"

    Public Sub New()
        GameFolder.Fresh()
        ' Our own bank account: login "neo", password "1234", number 7777-01, 5000$.
        MiveLix_IV.Connect_db("888", "888", "gameplay\bank")
        Dim r As Integer = MiveLix_IV.EditCell("", 1, 0, "neo")
        ' The password column holds the login and password joined together. The login prompt in
        ' HardwareIsBoughtFromTheChosenBankAccount is given those two parts separately.
        MiveLix_IV.EditCell("", 2, r, "neo1234") : MiveLix_IV.EditCell("", 3, r, "7777-01") : MiveLix_IV.EditCell("", 4, r, "5000")
        ' A hired worker, trinity of level 3.
        MiveLix_IV.Connect_db("0", "", "gameplay\player")
        r = MiveLix_IV.EditCell("", 1, 0, "trinity")
        ' The worker is given a level through the named column "level" and a "1" in column 6. The
        ' directory editor then offers trinity in its worker list.
        MiveLix_IV.EditCell("level", 0, r, "3") : MiveLix_IV.EditCell("", 6, r, "1")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form9 In opened : f.Dispose() : Next
    End Sub

    ' Opens the window with its timers left to the test; given a printer, a server's srv.ini is written
    ' first, as Button8 writes it from bought parts (a warehouse name starts with a space).
    Private Function Open(Optional ByVal printer As String = Nothing) As Form9
        ' Without a printer, no srv.ini is written, and the test builds the server itself or needs
        ' none.
        If printer IsNot Nothing Then
            Directory.CreateDirectory("gameplay/ad")
            File.WriteAllText("gameplay/ad/srv.ini", Replace(Ini, "|", vbCrLf) & printer & vbCrLf)
        End If
        Dim f As New Form9
        opened.Add(f)
        f.Show()
        ' Both timers are stopped right after Show, so nothing changes between asserts. Jobs move
        ' only when a test fires dir_TIMER_Tick.
        f.dir_TIMER.Stop() : f.Fortuna.Stop()
        Return f
    End Function

    ''' <summary>
    ''' Finds the handler by name, private or public, and calls it with the form as sender. The
    ''' arguments are chosen from the handler's second parameter type: a left click at (1,1), a link
    ''' click with no link, or else EventArgs.Empty.
    ''' </summary>
    Private Shared Sub Fire(ByVal f As Form9, ByVal handler As String)
        Dim m As MethodInfo = GetType(Form9).GetMethod(handler, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)
        Dim t As Type = m.GetParameters()(1).ParameterType
        Dim e As Object = EventArgs.Empty
        If t Is GetType(MouseEventArgs) Then e = New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0)
        If t Is GetType(LinkLabelLinkClickedEventArgs) Then e = New LinkLabelLinkClickedEventArgs(Nothing)
        m.Invoke(f, New Object() {f, e})
    End Sub

    ''' <summary>
    ''' Reads a private field by name. A wrong name makes GetField return Nothing, so the call
    ''' throws.
    ''' </summary>
    Private Shared Function Field(ByVal f As Form9, ByVal name As String) As Object
        Return GetType(Form9).GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f)
    End Function

    Private Shared Sub SetField(ByVal f As Form9, ByVal name As String, ByVal v As Object)
        GetType(Form9).GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(f, v)
    End Sub

    ' Column c of the row named name in the database gameplay\db.
    Private Shared Function Cell(ByVal db As String, ByVal name As String, ByVal c As Integer) As String
        ' When the name is missing, FindCellIT returns 0 and ReadCell of row 0 gives "". A missing
        ' row therefore reads the same as an empty cell.
        MiveLix_IV.Connect_db("888", "888", "gameplay\" & db)
        Return MiveLix_IV.ReadCell("", c, MiveLix_IV.FindCellIT("", 1, name, 0))
    End Function

    ''' <summary>
    ''' Finds the test account by its number in column 3 and returns column 4. CInt throws if that
    ''' cell is empty.
    ''' </summary>
    Private Shared Function Balance() As Integer
        MiveLix_IV.Connect_db("888", "888", "gameplay\bank")
        Return CInt(MiveLix_IV.ReadCell("", 4, MiveLix_IV.FindCellIT("", 3, "7777-01", 0)))
    End Function

    ''' <summary>
    ''' Appends a warehouse row with its count in column 2 and "10" in column 3.
    ''' </summary>
    Private Shared Sub Stock(ByVal name As String, ByVal count As String)
        MiveLix_IV.Connect_db("888", "888", "gameplay\sk")
        Dim r As Integer = MiveLix_IV.EditCell("", 1, 0, name)
        MiveLix_IV.EditCell("", 2, r, count) : MiveLix_IV.EditCell("", 3, r, "10")
    End Sub

    ' A directory row as Button6 writes it: params 1-13 in column 2, "0" in column 4.
    Private Shared Function AddDir(ByVal name As String, ByVal ParamArray param() As String) As Integer
        ' The "ad" database stays connected after AddDir, so callers may go on editing its rows
        ' directly.
        Dim r As Integer = Row("ad", name, param)
        MiveLix_IV.EditCell("", 4, r, "0")
        Return r
    End Function

    ' A row named name in the database gameplay\db with its items in column 2; a resource of
    ' gameplay\set has an "ftp-", "mysql-" or "mail-" name.
    Private Shared Function Row(ByVal db As String, ByVal name As String, ByVal ParamArray param() As String) As Integer
        ' Each param is appended with EditTab item 0, so the params land in items 1, 2, … in their
        ' given order.
        MiveLix_IV.Connect_db("888", "888", "gameplay\" & db)
        Dim r As Integer = MiveLix_IV.EditCell("", 1, 0, name)
        For Each p As String In param : MiveLix_IV.EditTab("", 2, r, 0, p) : Next
        Return r
    End Function

    ' --------------------------------------------------------------------------------- jobs

    <Fact>
    Public Sub DesktopItemOpensTheWindowOnTheTaskBar()
        ' ServerItem opens the window and adds the task bar key "41С". Closing removes the key,
        ' and a second click adds it again.
        Dim desk As Form1 = Forms().Form1
        desk.ServerItem.PerformClick()
        Dim f As Form9 = Forms().Form9
        opened.Add(f)
        Assert.True(f.Visible)
        Assert.True(desk.TaskBar.Items.ContainsKey("41С"))
        f.Close()
        Assert.False(desk.TaskBar.Items.ContainsKey("41С"))
        desk.ServerItem.PerformClick()
        Assert.True(desk.TaskBar.Items.ContainsKey("41С"))
    End Sub

    <Fact>
    Public Sub ServerIsBuiltFromWarehousePartsAndSavedToSrvIni()
        Dim f As Form9 = Open()
        ' The parts are stocked under the exact names the combo boxes list, leading spaces
        ' included.
        Stock("  Intel P4 2000\128mb x1 = Всего возможно подключить 2 директории", "1")
        Stock(" HDD 30000 мегабайт ", "2")
        Stock(" Стандартная лицензия", "1")
        Fire(f, "Button3_Click") : Fire(f, "LinkLabel1_LinkClicked")
        Assert.True(f.Panel1.Visible)
        f.TextBox3.Text = "myhost" : f.TextBox4.Text = "admin1" : f.TextBox5.Text = "secret12" : f.ComboBox2.Text = "FreeBSD 5.4"
        ' Each combo's MouseClick fills its items from the warehouse before its first item is
        ' picked. For the printer slot, that first item is "Без принтера".
        For Each c As ComboBox In {f.ComboBox7, f.ComboBox8, f.ComboBox9, f.ComboBox10}
            Fire(f, c.Name & "_MouseClick")
            c.SelectedIndex = 0
        Next
        Assert.Equal("Без принтера", f.ComboBox10.Text)
        ' Button12 reports the server at 100%, and Button8's confirmation names the printer. The
        ' first answer closes the report and "yes" confirms the build.
        Using a As New Answers("", "yes")
            Fire(f, "Button12_Click")
            Assert.Equal("Сервер работает на 100%", f.Label17.Text)
            Fire(f, "Button8_Click")
            Assert.Contains("Без принтера", a.Said(0))
        End Using
        Assert.False(f.Panel1.Visible)
        ' The build uses one unit of each part. The single processor's count now reads as empty,
        ' and the HDD count falls from 2 to 1.
        Assert.Equal("", Cell("sk", "  Intel P4 2000\128mb x1 = Всего возможно подключить 2 директории", 2))
        Assert.Equal("1", Cell("sk", " HDD 30000 мегабайт ", 2))
        ' srv.ini keeps the host with "+1c" appended and each part under its slot. The HDD field
        ' parses 30000 from the part name.
        Dim ini() As String = File.ReadAllLines("gameplay/ad/srv.ini").Select(Function(l) l.Trim()).ToArray()
        Assert.Equal({"[host]-myhost+1c", "[login]-admin1", "[passwd]-secret12", "[os]-FreeBSD 5.4"}, ini.Take(4))
        Assert.Equal("[2]- HDD 30000 мегабайт", ini(5))
        Assert.Equal("[4]-Без принтера", ini(7))
        Assert.Equal(30000, Field(f, "HDD"))
    End Sub

    <Fact>
    Public Sub HardwareIsBoughtFromTheChosenBankAccount()
        Dim f As Form9 = Open()
        ' The context menu's "Купить" is used before any account is chosen. The quantity "2" is
        ' given and the closing message is answered.
        Fire(f, "Button2_Click") : Fire(f, "LinkLabel1_LinkClicked")
        f.ListBox1.SelectedItem = "100$ HDD 30000 мегабайт "
        Fire(f, "ListBox1_MouseClick")
        Assert.True(f.ContextMenuStrip1.Visible)
        Using a As New Answers("2", "")
            f.ContextMenuStrip1.Items.Cast(Of ToolStripItem)().Single(Function(i) i.Text = "Купить").PerformClick()
        End Using
        ' No account chosen yet: the accounts are listed and one is picked with its login and password.
        f.ListBox1.SelectedItem = "7777-01"
        Fire(f, "ListBox1_MouseClick")
        Assert.True(f.Panel2.Visible)
        f.TextBox10.Text = "neo" : f.TextBox11.Text = "1234"
        ' Button10 checks the login against the account and makes 7777-01 the paying account.
        Fire(f, "Button10_Click")
        Fire(f, "LinkLabel1_LinkClicked")
        f.ListBox1.SelectedItem = "100$ HDD 30000 мегабайт "
        Using a As New Answers("2", "")
            Fire(f, "ToolStripMenuItem1_Click")
            Assert.Equal("Куплено !", a.Said.Last())
        End Using
        ' Two units at 100$ each take 5000 down to 4800, and the warehouse count becomes 2.
        Assert.Equal(4800, Balance())
        Assert.Equal("2", Cell("sk", " HDD 30000 мегабайт ", 2))
    End Sub

    ' Creates the directory "trinity.myhost" of hired worker trinity for job 12 with an FTP, a MySQL
    ' database and a mail box of its own, through the editor's tabs.
    Private Sub MakeDirectory(ByVal f As Form9)
        ' Button1 and LinkLabel2 open the editor, and LinkLabel5 starts a new directory. Index 11
        ' of ComboBox5 gives job 12. RadioButton2, CheckBox6 and 1000 give the site quota stored
        ' in item 6.
        Fire(f, "Button1_Click") : Fire(f, "LinkLabel2_LinkClicked")
        Assert.True(f.TabControl1.Visible)
        Fire(f, "LinkLabel5_LinkClicked")
        f.ComboBox1.SelectedItem = "trinity"
        f.TextBox1.Text = "trinity1" : f.TextBox2.Text = "pass123456"
        f.ComboBox5.SelectedIndex = 11
        f.RadioButton2.Checked = True : f.CheckBox6.Checked = True : f.NumericUpDown2.Value = 1000
        f.TextBox7.Text = "files" : f.TextBox8.Text = "ftpuser1" : f.TextBox9.Text = "ftppassword1"
        f.CheckBox3.Checked = True : f.NumericUpDown1.Value = 5000
        ' LinkLabel6 makes the 5000 MB FTP. Label13 asks for the database, user and password, and
        ' LinkLabel11 asks for the mail box name and password. The "no" answers decline the
        ' questions the steps ask.
        Using a As New Answers("no", "shop", "sqluser", "sqlpass", "no", "boss", "mailpass")
            Fire(f, "LinkLabel6_LinkClicked")
            Fire(f, "Label13_Click")
            Fire(f, "LinkLabel11_LinkClicked")
        End Using
        ' Each resource is linked to the directory through the login prompt.
        For Each link As Object() In {New Object() {f.ComboBox3, "files", "LinkLabel14", "ftpuser1", "ftppassword1"},
                                      New Object() {f.ListBox2, "shop", "LinkLabel16", "sqluser", "sqlpass"},
                                      New Object() {f.ListBox4, "boss@myhost", "LinkLabel15", "boss@myhost", "mailpass"}}
            ' Each resource is picked, then its link label opens the login prompt. Button10
            ' attaches it when given that resource's own login and password. A mail box's login is
            ' its full address.
            link(0).SelectedItem = link(1)
            Fire(f, link(2) & "_LinkClicked")
            f.TextBox10.Text = link(3) : f.TextBox11.Text = link(4)
            Fire(f, "Button10_Click")
        Next
        ' Button6 saves the directory, and "no" answers its question.
        Using a As New Answers("no")
            Fire(f, "Button6_Click")
        End Using
    End Sub

    <Fact>
    Public Sub DirectoryOfAHiredWorkerGetsFtpMySqlAndMail()
        Dim f As Form9 = Open("Без принтера")
        MakeDirectory(f)
        ' Items 1 to 13 hold, in order: login, password, two flags, worker, site settings, three
        ' slots, job code, then the MySQL, FTP and mail links.
        Assert.Equal("trinity.myhost", f.Label6.Text)
        Assert.False(f.TabControl1.Visible)
        MiveLix_IV.Connect_db("888", "888", "gameplay\ad")
        Dim r As Integer = MiveLix_IV.FindCellIT("", 1, "trinity.myhost", 0)
        Assert.Equal({"trinity1", "pass123456", "False", "False", "trinity", "site-True-False-False-False-False-False-1000", "", "", "", "12", "mysql-shop", "ftp-files", "mail-boss@myhost"},
                     Enumerable.Range(1, 13).Select(Function(i) MiveLix_IV.ReadTab("", 2, r, i)))
        ' Test_Run has judged it: nothing blocks job 12, the small mail box only slows it.
        Assert.Equal(0, MiveLix_IV.FindTab("", 3, r, "(!)", 0))
        Assert.NotEqual(0, MiveLix_IV.FindTab("", 3, r, "(-) Мало места для почты", 0))
        Assert.Equal("ftpuser1", Cell("set", "ftp-files", 2).Split("|"c)(0))
        ' 6210 MB are booked: 5000 for the FTP, 1000 for the site quota, 10 for the mail box, and
        ' 100 twice more.
        Assert.Equal(5000 + 100 + 10 + 1000 + 100, Field(f, "usedHdd"))
        ' Saved again, it gives back the site quota it booked before booking it anew.
        Fire(f, "Button6_Click")
        Assert.Equal(5000 + 100 + 10 + 1000 + 100, Field(f, "usedHdd"))
        ' The same worker is refused a second directory on this server.
        f.ComboBox1.SelectedIndex = -1 : f.Label6.Text = ""
        Using a As New Answers("")
            f.ComboBox1.SelectedItem = "trinity"
            Assert.Contains("директория уже существует", a.Said.Single())
        End Using
        Assert.Equal("", f.Label6.Text)
    End Sub

    <Fact>
    Public Sub DirectoryOpenedForEditingWhileTheListIsOnAnotherWorkerIsNotRefused()
        Dim f As Form9 = Open("Без принтера")
        ' trinity's directory exists, and morpheus is added as a second worker.
        AddDir("trinity.myhost", "trinity1", "pass123456", "False", "False", "trinity", "откл", "", "", "", "12", "", "", "")
        MiveLix_IV.Connect_db("0", "", "gameplay\player")
        MiveLix_IV.EditCell("", 6, MiveLix_IV.EditCell("", 1, 0, "morpheus"), "1")
        Fire(f, "LinkLabel5_LinkClicked")
        ' The list shows morpheus when trinity's directory is opened by double-click and login. No
        ' refusal may appear, and the editor switches to trinity.
        f.ComboBox1.SelectedItem = "morpheus"
        Fire(f, "Button14_Click")
        f.ListView1.Items(0).Focused = True
        Fire(f, "ListView1_MouseDoubleClick")
        f.TextBox10.Text = "trinity1" : f.TextBox11.Text = "pass123456"
        Using a As New Answers("")
            Fire(f, "Button10_Click")
            Assert.Empty(a.Said)
        End Using
        Assert.Equal("trinity.myhost", f.Label6.Text)
        Assert.Equal("trinity", f.ComboBox1.Text)
    End Sub

    <Fact>
    Public Sub MailBoxIsLinkedOnlyByItsOwnNameAndPassword()
        Dim f As Form9 = Open("Без принтера")
        ' Two mail boxes are made, boss and mike.
        Using New Answers("boss", "mailpass", "mike", "mikepass")
            Fire(f, "LinkLabel11_LinkClicked")
            Fire(f, "LinkLabel11_LinkClicked")
        End Using
        ' Only boss's own address and password link boss's box. The other three pairs get one
        ' message each and leave AD(3) empty, even though mike's own pair is valid for mike's box.
        For Each login As String() In {New String() {"nobody@myhost", "any"}, New String() {"mike@myhost", "mikepass"},
                                       New String() {"mike@myhost", "mailpass"}, New String() {"boss@myhost", "mailpass"}}
            f.ListBox4.SelectedItem = "boss@myhost"
            Fire(f, "LinkLabel15_LinkClicked")
            f.TextBox10.Text = login(0) : f.TextBox11.Text = login(1)
            Using a As New Answers("")
                Fire(f, "Button10_Click")
                Assert.Equal(If(login(0) = "boss@myhost", 0, 1), a.Said.Count)
            End Using
            Assert.Equal(If(login(0) = "boss@myhost", "mail-boss@myhost", Nothing), CType(Field(f, "AD"), String())(3))
        Next
    End Sub

    <Fact>
    Public Sub MailBoxEditKeepsThePasswordOnCancelAndTheOldSizeWhenTheNewDoesNotFit()
        Dim f As Form9 = Open("Без принтера")
        Using New Answers("boss", "mailpass")
            Fire(f, "LinkLabel11_LinkClicked")
        End Using
        ' With the 10 MB box, 29995 of 30000 MB are booked, leaving 5 free.
        Assert.True(f.HDD_rec("+29985"))
        f.ListBox4.SelectedItem = "boss@myhost"
        ' An empty answer to the password prompt keeps the old password. Growing the box to 100
        ' needs 90 more than 5 free, so it is refused and the size stays 10.
        Using a As New Answers("", "100", "yes")
            Fire(f, "ListBox4_MouseDoubleClick")
            Assert.Equal("Мало места на диске", a.Said.Last())
        End Using
        Assert.Equal(29995, Field(f, "usedHdd"))
        Assert.Equal("mailpass|10|нет|SMTP", Cell("set", "mail-boss@myhost", 2))
    End Sub

    <Fact>
    Public Sub FtpEntryIsChargedOnlyWhenCompleteAndKeepsItsSizeWhenTheNewDoesNotFit()
        Dim f As Form9 = Open("Без принтера")
        ' An FTP user left empty is refused and nothing is booked. Once the entry is complete,
        ' 5000 are booked.
        f.TextBox7.Text = "files" : f.TextBox8.Text = "" : f.TextBox9.Text = "ftppassword1" : f.NumericUpDown1.Value = 5000
        Using a As New Answers("")
            Fire(f, "LinkLabel6_LinkClicked")
            Assert.Equal({"Надо заполнить все поля"}, a.Said)
        End Using
        Assert.Equal(0, Field(f, "usedHdd"))
        f.TextBox8.Text = "ftpuser1"
        Using New Answers("no")
            Fire(f, "LinkLabel6_LinkClicked")
        End Using
        f.ComboBox3.SelectedItem = "files"
        ' An edit with an empty password is refused and the booking stays at 5000. With the
        ' password given, the booking grows to 6000 and Passwd(0) records "ftpuser1:newpassword1".
        f.TextBox9.Text = "" : f.NumericUpDown1.Value = 6000
        Using a As New Answers("")
            Fire(f, "LinkLabel7_LinkClicked")
            Assert.Equal({"Надо заполнить все поля"}, a.Said)
        End Using
        Assert.Equal(5000, Field(f, "usedHdd"))
        f.TextBox9.Text = "newpassword1"
        Using New Answers("yes")
            Fire(f, "LinkLabel7_LinkClicked")
        End Using
        Assert.Equal(6000, Field(f, "usedHdd"))
        Assert.Equal("ftpuser1:newpassword1", CType(Field(f, "Passwd"), String())(0))
        f.ComboBox3.SelectedItem = "files"
        ' Booking 21000 more leaves 3000 free. Growing the FTP to 10000 needs 4000 more, so it
        ' keeps 6000 and the total stays at 27000.
        Assert.True(f.HDD_rec("+21000"))
        f.NumericUpDown1.Value = 10000
        Using New Answers("")
            Fire(f, "LinkLabel7_LinkClicked")
        End Using
        Assert.Equal(27000, Field(f, "usedHdd"))
    End Sub

    <Fact>
    Public Sub DeletedDirectoryLeavesTheMenuWithNothingFocused()
        Dim f As Form9 = Open("Без принтера")
        ' Deleting the only directory empties the database and the list. The second click runs
        ' with no item focused and must not throw.
        AddDir("smith.myhost", "smith1", "pass123456", "False")
        Fire(f, "Button14_Click")
        f.ListView1.Items(0).Focused = True
        Fire(f, "ToolStripMenuItem22_Click")
        Assert.Equal("0", MiveLix_IV.Status(7))
        Assert.Empty(f.ListView1.Items)
        Fire(f, "ToolStripMenuItem22_Click")
    End Sub

    <Fact>
    Public Sub WarehouseWithoutItsDataFileIsRebuiltBesideAStrayFile()
        ' Only a stray .tmp file sits in the warehouse folder, yet opening the window must still
        ' create config.dat.
        Directory.CreateDirectory("gameplay/sk")
        File.WriteAllText("gameplay/sk/config.dat.tmp", "")
        Open()
        Assert.True(File.Exists("gameplay/sk/config.dat"))
    End Sub

    <Fact>
    Public Sub StartedJobIsFinishedByTheTimerAndPaysTheAccount()
        Dim f As Form9 = Open("Без принтера")
        MakeDirectory(f)
        ' RS is the paying account's number.
        SetField(f, "RS", "7777-01")
        Fire(f, "Button14_Click")
        ' State image 1 shows before the start and 2 once Button15 has started the job, which sets
        ' a positive countdown in Adir(1).
        Assert.Equal(1, f.ListView1.Items(0).StateImageIndex)
        f.ListView1.Items(0).Focused = True
        Fire(f, "Button15_Click")
        Dim adir() As Integer = CType(Field(f, "Adir"), Integer())
        Assert.True(adir(1) > 0)
        Assert.Equal(2, f.ListView1.Items(0).StateImageIndex)
        ' The timer is fired until Adir(1) reaches -1, with a cap of 10000 ticks. The job lasts
        ' more than 650 ticks and pays 100, taking 5000 to 5100.
        Dim ticks As Integer = 0
        Do Until adir(1) = -1 Or ticks > 10000
            Fire(f, "dir_TIMER_Tick") : ticks += 1
        Loop
        Assert.True(ticks > 650)
        Assert.Equal(5100, Balance())
    End Sub

    <Fact>
    Public Sub IncidentChargesTheAccountAndMailsTheAdmin()
        ' The printer name keeps its surrounding spaces. PrinterBruken charges 200 (5000 becomes
        ' 4800) and mails the admin at the host plus "+1c".
        Dim f As Form9 = Open(" принтер Canon  ")
        SetField(f, "RS", "7777-01")
        f.PrinterBruken()
        Assert.Equal(4800, Balance())
        Assert.Equal("admin@myhost+1c", Cell("mail", "Сломался принтер", 3))
    End Sub

    <Fact>
    Public Sub ClosedWindowIsHiddenAndItsStateComesBackOnReopen()
        ' Two saved passwords, 500 booked MB and a countdown of 77 in Adir(2) are the state under
        ' test.
        Dim f As Form9 = Open("Без принтера")
        SetField(f, "RS", "7777-01")
        Using New Answers("yes", "yes")
            f.addpasswd("ftpuser1", "pass1")
            f.addpasswd("sqluser", "pass2")
        End Using
        Assert.True(f.HDD_rec("+500"))
        CType(Field(f, "Adir"), Integer())(2) = 77
        ' Close only hides the window. A new Form9 shows the same title, account, booking,
        ' countdown and quick-dial list, whose first entry closes the list.
        f.Close()
        Assert.False(f.Visible)
        Assert.False(f.IsDisposed)
        Dim g As Form9 = Open()
        Assert.Equal("myhost+1c", g.Text)
        Assert.Equal("7777-01", Field(g, "RS"))
        Assert.Equal(500, Field(g, "usedHdd"))
        Assert.Equal(77, CType(Field(g, "Adir"), Integer())(2))
        Fire(g, "LinkLabel10_LinkClicked")
        Assert.Equal({"   (Закрыть окно)", "ftpuser1:pass1", "sqluser:pass2"}, g.ListBox3.Items.Cast(Of String)())
    End Sub

    <Fact>
    Public Sub LicenceAndConsumableAreListedBoughtAndTheLicenceOffered()
        Dim f As Form9 = Open()
        SetField(f, "RS", "7777-01")
        Fire(f, "Button2_Click")
        ' One licence at 500$ and one blank CD at 50$ take 5000 to 4450. The CD appears in the
        ' warehouse, and the licence is then offered in ComboBox9.
        For Each buy As String() In {New String() {"LinkLabel2_LinkClicked", "Разрешение", "500$ стандартная лицензия"},
                                     New String() {"LinkLabel3_LinkClicked", "Расходный материал", "50$ чистые cd"}}
            Fire(f, buy(0))
            Assert.Equal(buy(1), f.Label1.Text)
            f.ListBox1.SelectedItem = buy(2)
            Fire(f, "ListBox1_MouseClick")
            Using a As New Answers("1", "")
                f.ContextMenuStrip1.Items.Cast(Of ToolStripItem)().Single(Function(i) i.Text = "Купить").PerformClick()
            End Using
        Next
        Assert.Equal(4450, Balance())
        Assert.Equal("1", Cell("sk", " чистые cd", 2))
        Fire(f, "ComboBox9_MouseClick")
        Assert.Equal({" стандартная лицензия"}, f.ComboBox9.Items.Cast(Of String)())
    End Sub

    <Fact>
    Public Sub ServerLinksListTheDirectoriesAndTheDiskSpace()
        Dim f As Form9 = Open("Без принтера")
        ' The directory appears in ListView1. LinkLabel3 replaces the list with the disk report:
        ' 500 MB used of the 30000 MB disk.
        AddDir("smith.myhost", "smith1", "pass123456", "False")
        Assert.True(f.HDD_rec("+500"))
        Fire(f, "Button3_Click") : Fire(f, "LinkLabel2_LinkClicked")
        Assert.True(f.ListView1.Visible)
        Assert.Equal("smith.myhost", f.ListView1.Items(0).Text)
        Fire(f, "LinkLabel3_LinkClicked")
        Assert.False(f.ListView1.Visible)
        Assert.Equal({"Используется: 500 Мб", "Размер диска: 30000 Мб"}, f.ListBox1.Items.Cast(Of String)())
    End Sub

    <Fact>
    Public Sub QuickDialPickFillsTheLoginPrompt()
        Dim f As Form9 = Open()
        Using New Answers("yes")
            ' The password contains a colon, so the saved entry reads "ftpuser1:pa:ss1".
            f.addpasswd("ftpuser1", "pa:ss1")
        End Using
        f.Panel2.Visible = True
        ' Entry 0 only closes the list, and entry 1 fills the prompt. The entry is split at its
        ' first colon, so the password keeps "pa:ss1" whole.
        For Each pick As Integer In {0, 1}
            Fire(f, "LinkLabel10_LinkClicked")
            Assert.True(f.ListBox3.Visible)
            f.ListBox3.SelectedIndex = pick
            Fire(f, "ListBox3_MouseClick")
            Assert.False(f.ListBox3.Visible)
        Next
        Assert.Equal("ftpuser1", f.TextBox10.Text)
        Assert.Equal("pa:ss1", f.TextBox11.Text)
    End Sub

    ' --------------------------------------------------------------------------------- rules

    <Fact>
    Public Sub MaterialInADirectorysFirstSlotIsFound()
        Dim f As Form9 = Open("Без принтера")
        Stock(" чистые cd", "2")
        ' The material sits in item 8, the first material slot, with 2 units in stock. Job 6 must
        ' then find it and write no need for blank disks.
        Dim r As Integer = AddDir("neo.myhost", "neo", "pass", "False", "False", "neo", "откл", "", " чистые cd", "", "6")
        f.Test_Run(6, r)
        MiveLix_IV.Connect_db("888", "888", "gameplay\ad")
        Assert.Equal(0, MiveLix_IV.FindTab("", 3, r, "чистые диски", 0))
    End Sub

    <Fact>
    Public Sub DolbuPassChargesOnlyForARepeatedLogin()
        Dim f As Form9 = Open("Без принтера")
        SetField(f, "RS", "7777-01")
        ' Four directories have different logins, and two of them are disabled ("True" in item 3),
        ' so no charge is made.
        AddDir("neo.myhost", "neo", "pass1", "False")
        AddDir("smith.myhost", "smith", "pass2", "False")
        AddDir("off1.myhost", "off1", "pass4", "True")
        AddDir("off2.myhost", "off2", "pass5", "True")
        f.Dolbu_Pass()
        Assert.Equal(5000, Balance())
        ' A fifth directory reusing the login "neo" costs 100.
        AddDir("trinity.myhost", "neo", "pass3", "False")
        f.Dolbu_Pass()
        Assert.Equal(4900, Balance())
    End Sub

    <Fact>
    Public Sub PoliceTreatsABoughtStandardLicenceAsLevelOne()
        Dim f As Form9 = Open("Без принтера")
        SetField(f, "RS", "7777-01")
        ' Seeded so that the roll is 3 of 3: at level 1 the bribe is (3 - 1) * 1000.
        Rnd(-1) : Randomize(3)
        f.Police()
        Assert.Equal(3000, Balance())
    End Sub

    <Fact>
    Public Sub EachNeedIsReadFromItsOwnColumn()
        Dim f As Form9 = Open("Без принтера")
        ' The FTP and MySQL rows are given in the layout the jobs read. Answers with no entries
        ' must see no dialog at all.
        Row("set", "ftp-files", "ftpuser1", "ftppassword1", "True", "True", "True", "6000")
        Row("set", "mysql-shop", "sqluser", "sqlpass", "")
        ' Job 9 with an FTP but no printer, job 5 with its SQL database, job 7 with no site.
        Dim r9 As Integer = AddDir("a.myhost", "neo", "pass", "False", "False", "neo", "откл", "Без принтера", "", "", "9", "mysql-shop", "ftp-files", "")
        Dim r5 As Integer = AddDir("b.myhost", "neo", "pass", "False", "False", "neo", "откл", "Без принтера", "", "", "5", "mysql-shop", "ftp-files", "")
        Dim r7 As Integer = AddDir("c.myhost", "neo", "pass", "False", "False", "neo", "", "", "", "", "7", "", "", "")
        Using a As New Answers()
            f.Test_Run(9, r9) : f.Test_Run(5, r5) : f.Test_Run(7, r7)
            Assert.Empty(a.Said)
        End Using
        Assert.Contains("(!) Мне нужен сетевой принтер !", Cell("ad", "a.myhost", 3))
        Assert.DoesNotContain("SQL сервер", Cell("ad", "b.myhost", 3))
        Assert.Contains("(!) для работы требуется открыть сайт.", Cell("ad", "c.myhost", 3))
    End Sub

    <Theory>
    <InlineData("3", "(#) tmax")>
    <InlineData("4", "(#) tove")>
    Public Sub VirusTakesItsDisguiseLevel(ByVal level As String, ByVal made As String)
        Dim f As Form9 = Open("Без принтера")
        Dim Tech As String(,) = CType(Field(f, "Tech"), String(,))
        ' The technology table is written directly. The disguise level sits in Tech(2, 1), and
        ' RadioButton3 makes the virus job use it.
        Tech(1, 0) = "1or???" : Tech(1, 1) = "1or0" : Tech(2, 1) = level
        f.RadioButton3.Checked = True
        Dim r As Integer = AddDir("neo.myhost", "neo", "pass", "False", "False", "neo", "откл", "", "", "", "3")
        f.Test_Run(3, r)
        Assert.Contains(made, Cell("ad", "neo.myhost", 3).Split("|"c))
    End Sub

    <Fact>
    Public Sub ResourceSharedWithAnEarlierDirectoryDelaysIt()
        Dim f As Form9 = Open("Без принтера")
        ' Directories b and c each share a resource with a, b through mail-a and c through
        ' mysql-a; d shares nothing.
        AddDir("a.myhost", "a", "p", "False", "", "", "", "", "", "", "", "mysql-a", "ftp-a", "mail-a")
        AddDir("b.myhost", "b", "p", "False", "", "", "", "", "", "", "", "mysql-b", "ftp-b", "mail-a")
        AddDir("c.myhost", "c", "p", "False", "", "", "", "", "", "", "", "mysql-a", "ftp-c", "mail-c")
        AddDir("d.myhost", "d", "p", "False", "", "", "", "", "", "", "", "mysql-d", "", "mail-d")
        Dim adir() As Integer = CType(Field(f, "Adir"), Integer())
        ' Adir and the stored column 4 are both set to 100 so that they agree. Test_Patch adds 500
        ' to b and c only, giving 100, 600, 600, 100.
        For r As Integer = 1 To 4 : adir(r) = 100 : MiveLix_IV.EditCell("", 4, r, "100") : Next
        f.Test_Patch()
        Assert.Equal({100, 600, 600, 100}, adir.Skip(1).Take(4))
    End Sub

    <Fact>
    Public Sub OnlyResourcesWithShortCredentialsAreBruteForced()
        Dim f As Form9 = Open("Без принтера")
        SetField(f, "RS", "7777-01")
        ' Each resource has a different credential length, and dir_TEST takes 55 from the 5000
        ' balance.
        Row("set", "ftp-files", "ftpuser1", "ftppassword1", "True", "True", "True", "6000")
        Row("set", "mysql-shop", "sql", "123", "")
        Row("set", "mail-boss@myhost", "mailpass", "10", "нет", "SMTP")
        f.dir_TEST()
        Assert.Equal(4945, Balance())
    End Sub

    <Fact>
    Public Sub HddRecBooksWithinTheDiskAndReleases()
        Dim f As Form9 = Open("Без принтера")
        ' On a 30000 MB disk, 25000 fit. Adding 6000 more would make 31000, so it is refused with
        ' a message. After 20000 are released, 5000 are left, and 6000 fit (11000). "-True" is not
        ' a number and changes nothing.
        Assert.True(f.HDD_rec("+25000"))
        Using a As New Answers("")
            Assert.False(f.HDD_rec("+6000"))
            Assert.Equal({"Мало места на диске"}, a.Said)
        End Using
        Assert.True(f.HDD_rec("-20000"))
        Assert.True(f.HDD_rec("+6000"))
        Assert.False(f.HDD_rec("-True"))
        Assert.Equal(11000, Field(f, "usedHdd"))
    End Sub

    <Fact>
    Public Sub BlockingMessagesKeepTheJobFromStarting()
        Dim f As Form9 = Open("Без принтера")
        ' This directory is disabled (item 3 "True") and has nothing attached.
        AddDir("smith.myhost", "smith1", "pass123456", "True", "False", "smith", "откл", "", "", "", "12", "", "", "")
        Fire(f, "Button14_Click")
        f.ListView1.Items(0).Focused = True
        ' Button15 must not start the job: Adir stays -1 and the state image stays 0.
        Fire(f, "Button15_Click")
        Assert.Equal(-1, CType(Field(f, "Adir"), Integer())(1))
        Assert.Equal(0, f.ListView1.Items(0).StateImageIndex)
        f.ListView1.Items(0).Focused = True
        ' Clicking the item hides Button15 and lists the five blocking reasons as red tree nodes,
        ' in this order.
        Fire(f, "ListView1_MouseClick")
        Assert.False(f.Button15.Visible)
        Dim shown() As String = f.TreeView1.Nodes.Cast(Of TreeNode)().Where(Function(n) n.ForeColor = Drawing.Color.Red).Select(Function(n) n.Text).ToArray()
        Assert.Equal({"Учётная запись отключена !", "мне для работы нужен FTP !!!", "Мне нужен SQL сервер - новая БД",
                      "мне для работы нужен почтовый ящик !!!", "для работы требуется открыть сайт."}, shown)
    End Sub

    <Theory>
    <InlineData(1, "", "готовый картон", 0)>
    <InlineData(2, "", "", 400)>
    <InlineData(3, "", "вирус 42", 0)>
    <InlineData(5, "", "crack 42%", 0)>
    <InlineData(6, "crack 42%", "", 4200)>
    <InlineData(8, "", "хакерские программы 42", 0)>
    <InlineData(9, "", "сканер уязвимостей 42", 0)>
    <InlineData(10, "", "exploit 42", 0)>
    <InlineData(12, "", "", 100)>
    Public Sub FinishedJobDeliversWhatItsCodeMakes(ByVal code As Integer, ByVal material As String, ByVal product As String, ByVal pay As Integer)
        Dim f As Form9 = Open()
        SetField(f, "RS", "7777-01")
        ' Job 6 consumes a material, so it is stocked with 2 units and placed in item 8.
        If material <> "" Then Stock(material, "2")
        Dim r As Integer = AddDir("neo.myhost", "neo", "pass", "False", "False", "neo", "откл", "", material, "", CStr(code))
        ' Column 3 item 1 "(#) 42" supplies the 42 in each product name.
        MiveLix_IV.EditTab("", 3, r, 1, "(#) 42")
        ' A countdown of 0 makes the next tick finish the job. The job sets -1, adds one product,
        ' takes one material and adds the job's pay to the account.
        CType(Field(f, "Adir"), Integer())(r) = 0
        Fire(f, "dir_TIMER_Tick")
        Assert.Equal(-1, CType(Field(f, "Adir"), Integer())(r))
        If product <> "" Then Assert.Equal("1", Cell("sk", product, 2))
        If material <> "" Then Assert.Equal("1", Cell("sk", material, 2))
        Assert.Equal(5000 + pay, Balance())
        ' Job 3 also adds the virus to the files database with act "virus=42".
        If code = 3 Then Assert.Equal("virus=42", Cell("files", "вирус 42.exe", 3))
    End Sub
End Class

' Answers the modal dialogs shown while it lives, in order: an InputBox gets the next text, a MsgBox
' "no" or else Yes/OK. Said keeps each dialog's text.
Friend Class Answers
    Implements IDisposable
    Private ReadOnly q As Queue(Of String)
    ''' <summary>
    ''' A WinForms timer ticks on the UI thread and keeps ticking inside a modal dialog's message
    ''' loop. That lets it answer while ShowDialog blocks the test.
    ''' </summary>
    Private ReadOnly t As New Timer With {.Interval = 20}
    Public ReadOnly Said As New List(Of String)

    Public Sub New(ByVal ParamArray answer() As String)
        q = New Queue(Of String)(answer)
        AddHandler t.Tick, AddressOf Tick
        t.Start()
    End Sub

    Private Sub Tick(ByVal sender As Object, ByVal e As EventArgs)
        ' The open forms are copied first, because setting DialogResult closes a form and changes
        ' OpenForms during the loop.
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not f.Modal Then Continue For
            ' Once the queue is empty, "" is used. A message box then gets Yes/OK and an input box
            ' gets empty text.
            Dim a As String = If(q.Count > 0, q.Dequeue(), "")
            Dim box As TextBox = f.Controls.OfType(Of TextBox)().FirstOrDefault()
            ' A dialog without a TextBox is a message box, and its text is read from its private
            ' msgbox_text field. A dialog type without that field makes GetField return Nothing,
            ' and the tick throws.
            If box Is Nothing Then
                Said.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f)))
                f.DialogResult = If(a = "no", DialogResult.No, DialogResult.Yes)
            Else
                ' An input box's first Label is its prompt.
                Said.Add(f.Controls.OfType(Of Label)().First().Text)
                box.Text = a
                f.DialogResult = DialogResult.OK
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' After Dispose the timer stops, so later dialogs are no longer answered.
        t.Dispose()
    End Sub
End Class
