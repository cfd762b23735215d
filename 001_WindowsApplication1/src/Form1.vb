''' <summary>
''' The game's desktop: its menu opens the pages of Module1.HTTPtxt in Web1, the browser panel
''' Panel9, the staff list ListView1 with Panel1, the character screen Form8, the server window
''' and the OS install Panel5. The task bar lists the open programs.
''' </summary>
Public Class Form1
    ' The most staff BuyPlayer lets the player hire.
    Public AllPersona As Integer = 5
    Dim Hired As Integer = 0

    ''' <summary>
    ''' Opens database t with Form9.activ's folders and logins, but 17 news, 19 missions,
    ''' 20 dossiers and 21 DoSed servers; one retry, then the error is logged.
    ''' </summary>
    Sub activ(ByVal t As Integer)
        Dim path As String = "", login As String = "888", pass As String = "888", error_act As String
        Select Case t
            Case 1 : path = CurDir() & "\gameplay\mail"
            Case 2 : path = CurDir() & "\gameplay\files"
            Case 3 : path = CurDir() & "\gameplay\user"
            Case 4 : path = CurDir() & "\gameplay\prog"
            Case 5 : path = CurDir() & "\gameplay\offline"
            Case 6 : path = CurDir() & "\lib\online" : login = "null" : pass = "null"
            Case 7 : path = CurDir() & "\lib\expl\" : login = "12345" : pass = "null"
            Case 8 : path = CurDir() & "\lib\websoft\" : login = "null" : pass = ""
            Case 9 : path = CurDir() & "\gameplay\bank"
            Case 10 : path = CurDir() & "\gameplay\player\" : login = "0" : pass = ""
            Case 11 : path = CurDir() & "\gameplay\dimIn\"
            Case 12 : path = CurDir() & "\lib\soft\" : login = "you" : pass = " lox"
            Case 13 : path = CurDir() & "\gameplay\listexpl\"
            Case 14 : path = CurDir() & "\lib\skill\" : login = "1111" : pass = "0101"
            Case 15 : path = CurDir() & "\gameplay\listbd\"
            Case 16 : path = CurDir() & "\gameplay\sk\"
            Case 17 : path = CurDir() & "\gameplay\news"
            Case 18 : path = CurDir() & "\gameplay\set\"
            Case 19 : path = CurDir() & "\gameplay\mission"
            Case 20 : path = CurDir() & "\gameplay\dossier"
            Case 21 : path = CurDir() & "\gameplay\ddos"
        End Select
        path = Replace(Replace(path, "\\\", "\"), "\\", "\")
        error_act = Connect_db(login, pass, path)
        If error_act <> "ok" Then error_act = Connect_db(login, pass, path)
        If error_act = "ok" Then
            Module1.OpenTime = DateAndTime.Timer
        Else
            Module1.LogError("Log form1 error for activ (load #" & t & ")" & error_act)
        End If
    End Sub

    ' A new mail (column 4 "1": not read yet); the database open before stays open.
    Sub AddMail(ByVal subject As String, ByVal body As String, ByVal from As String, ByVal attach As String)
        Dim was As String = CurrentDb()
        activ(1)
        Dim r As Integer = EditCell("", 1, 0, subject)
        EditCell("", 2, r, body) : EditCell("", 3, r, from) : EditCell("", 4, r, "1") : EditCell("", 5, r, attach)
        Reopen(was)
    End Sub

    ' A new file: name, "size", "act" (type or tag) and "txt"; the database open before stays open.
    Sub AddFiles(ByVal file As String, ByVal size As String, ByVal act As String, ByVal txt As String)
        Dim was As String = CurrentDb()
        activ(2)
        Dim r As Integer = EditCell("", 1, 0, file)
        EditCell("size", 0, r, size) : EditCell("act", 0, r, act) : EditCell("txt", 4, r, txt)
        Reopen(was)
    End Sub

    Private Sub Reopen(ByVal was As String)
        If was = "" Then OffConnect() Else Connect_db("", "", was)
    End Sub

    ''' <summary>
    ''' Writes the network map gameplay\index.dat, one cell per server of gameplay\offline in the
    ''' markup that isEnemen and IsNetral replace, and shows it.
    ''' </summary>
    Sub Map()
        activ(5)
        Dim txt As String = "<html><body bgcolor=#000000><table><tr>", color As String
        For i As Integer = 1 To Status(7)
            color = "3905ED"
            If ReadTab("", 2, i, 1) = "свой" Then color = "008000"
            If ReadTab("", 2, i, 1) = "соперник" Then color = "FF0000"
            txt &= "<td bgcolor=#" & color & "><table  style='border-collapse:collapse'><tr><td><a href='#line" & ReadCell("map", 1, i) & "'><div align='center'><img border='0' src='file:///" & CurDir() & "\img\line\" & imageComp(ReadTab("", 2, i, 2)) & ".gif' width='111' height='111'></div></a></td></tr><tr><td><span style='color:white; font-family:'Courier New''><big>" & ReadCell("", 1, i) & "</big></span></td></tr></table></td>"
            If i Mod 5 = 0 Then txt &= "</tr><tr>"
        Next
        System.IO.File.WriteAllText(CurDir() & "\gameplay\index.dat", txt & "</tr></table></body></html>")
        Page(4)
    End Sub

    ' The map tile img\line\<code>.gif of a server's image code; "null" is tile "02".
    Function imageComp(ByVal code As String) As String
        If code = "null" Or code = "" Then Return "02"
        Return code
    End Function

    ''' <summary>
    ''' Technology i (1 to 13) of the server window from the learnt skills: level n of it is the
    ''' skill "T" &amp; Format(i, "00") &amp; n (1 and 3 have two lines, "T01a1" trojan, "T01b1" worm,
    ''' "T03a1", "T03b1"). show gives "???" where nothing is learnt, else the levels as numbers.
    ''' </summary>
    Function Techo_HIT(ByVal i As Integer, ByVal show As Boolean) As String
        Dim id As String = "T" & Format(i, "00")
        If i = 1 Or i = 3 Then
            Dim a As Integer = TechLevel(id & "a"), b As Integer = TechLevel(id & "b"), s As String = IIf(i = 1, "or", "+")
            If show Then Return IIf(a = 0, "???", a) & s & IIf(b = 0, "???", b)
            Return a & s & b
        End If
        Dim n As Integer = TechLevel(id)
        If i = 2 And n > 0 Then n += 1
        If show And n = 0 Then Return "???"
        Return n
    End Function

    Private Function TechLevel(ByVal id As String) As Integer
        Dim n As Integer = 0
        Do While checkSkill(id & (n + 1)) : n += 1 : Loop
        Return n
    End Function

    ' Shows HTTPtxt(15) for the address in ComboBox1.
    Sub sonic()
        Try
            Web1.DocumentText = HTTPtxt(15)
        Catch
            Web1.DocumentText = "<html><big>Сервер " & ComboBox1.Text & " не найден</big>"
        End Try
    End Sub

    ' The mission against scen_crew ends (type "win" or "lose"); the user database is left open.
    Sub scen_over(ByVal win As Boolean)
        activ(19)
        Dim r As Integer = FindCellIT("crew", 0, scen_crew)
        If r > 0 Then EditCell("type", 0, r, IIf(win, "win", "lose"))
        scen_crew = ""
        activ(3)
    End Sub

    ' Raises the player's EXP (column 20, shown as "Повышены EXP"); the user database stays open.
    Sub UpEXP(ByVal n As Integer)
        activ(3)
        EditTab("", 2, 1, 20, Val(ReadTab("", 2, 1, 20)) + n)
    End Sub

    ' Adds delta to the "rat" of the crew's site (column 20 of its row) in lib\online.
    Sub refreh_RATsite(ByVal delta As String, ByVal crew As String)
        activ(3)
        Dim host As String = ReadTab("", 2, FindCellIT("", 1, crew, 1), 20)
        activ(6)
        Dim r As Integer = FindCellIT("", 1, host)
        If r > 0 Then EditCell("rat", 0, r, Val(ReadCell("rat", 0, r)) + CInt(delta))
    End Sub

    ' Empties a folder of the working directory, e.g. "gameplay\".
    Sub director_KILLER(ByVal folder As String)
        Dim d As String = Local(folder)
        OffConnect()
        For Each f As String In System.IO.Directory.GetFiles(d) : System.IO.File.Delete(f) : Next
        For Each f As String In System.IO.Directory.GetDirectories(d) : System.IO.Directory.Delete(f, True) : Next
    End Sub

    ' Copies gameplay\ to saves\<MD0(nick)>\, the nick being the player's name.
    Sub Save_game()
        activ(3)
        Dim d As String = Local("saves\" & MD0(ReadCell("", 1, 1)))
        If System.IO.Directory.Exists(d) Then director_KILLER(d)
        My.Computer.FileSystem.CopyDirectory(Local("gameplay"), d, True)
    End Sub

    ' Copies saves\<name>\ back into gameplay\ and shows the game.
    Sub Load_Game(ByVal name As String)
        My.Computer.FileSystem.CopyDirectory(Local("saves\" & name), Local("gameplay"), True)
        Show()
        Page(4)
    End Sub

    Private Function Local(ByVal p As String) As String
        Return System.IO.Path.Combine(CurDir(), p.Replace("\"c, System.IO.Path.DirectorySeparatorChar))
    End Function

    ' Lists the staff of gameplay\player in ListView1 and counts the hired ones.
    Sub Refreh_personal()
        activ(10)
        ListView1.Items.Clear() : Hired = 0
        For i As Integer = 1 To Status(7)
            ListView1.Items.Add(New ListViewItem({ReadCell("", 1, i), ReadCell("", 2, i), ReadCell("", 3, i), ReadCell("", 4, i), ReadCell("", 5, i), ReadCell("active", 0, i), ReadCell("", 7, i)}))
            If ReadCell("active", 0, i) = "1" Then Hired += 1
        Next
    End Sub

    ' The task bar of open programs: an id is a slot digit and the caption ("41С" the server window,
    ' "5<name>" a program run from page 5).
    Sub PM_ADD(ByVal id As String)
        If Not TaskBar.Items.ContainsKey(id) Then TaskBar.Items.Add(Mid(id, 2)).Name = id
    End Sub

    Sub PM_DEL(ByVal id As String)
        TaskBar.Items.RemoveByKey(id)
    End Sub

    ' Page n of HTTPtxt in Web1; page 6 lists lib\soft: &12; name and version, &13; to &18; columns 3 to 8.
    Sub Page(ByVal n As Integer)
        Dim p As String = HTTPtxt(n)
        If n = 6 Then
            activ(12)
            For k = 12 To 18
                Dim s As String = ""
                For r As Integer = 1 To Status(7) : s &= IIf(k = 12, ReadCell("", 1, r) & " ", "") & ReadCell("", k - 10, r) & "<br>" : Next
                p = Replace(p, "&" & k & ";", s)
            Next
        End If
        Web1.DocumentText = p
    End Sub

    ' Shows the given panels, hides the other views over Web1.
    Private Sub Views(ByVal ParamArray c() As Control)
        For Each x As Control In New Control() {ListView1, Panel1, Panel5, Panel9}
            x.Visible = Array.IndexOf(c, x) >= 0
        Next
    End Sub

    Private Sub Web1_Navigating(ByVal sender As Object, ByVal e As WebBrowserNavigatingEventArgs) Handles Web1.Navigating
        If e.Url.Fragment = "" Then Exit Sub
        e.Cancel = True
        Link(Mid(Uri.UnescapeDataString(e.Url.Fragment), 2))
    End Sub

    ''' <summary>
    ''' Does what an anchor of the pages names (without its "#") and redraws the page.
    ''' </summary>
    Friend Sub Link(ByVal a As String)
        Dim n As Integer = Val(Replace(Mid(a, InStr(a, "(") + 1), "@", ""))
        Dim v As String = Mid(a, InStr(a, "=") + 1), w() As String = Split(a, " ")
        If a = "srv" Then
            Sev()
        ElseIf a.StartsWith("check=") Then
            Kij_Gamer(v)
        ElseIf a.StartsWith("actgamer=") Then
            Gamer_Kij(v)
        ElseIf a.StartsWith("openmission(") Then
            activ(19)
            If ReadCell("type", 0, n) = "active" Then EditCell("type", 0, n, "activelook")
            Dim room As String = ReadCell("chat", 0, n)
            scen_crew = ReadCell("crew", 0, n)
            If scen_crew <> "" Then create_Crew(scen_crew)
            Chat(room)
        ElseIf a = "back_mis" Then
            Page(1)
        ElseIf a.StartsWith("openmail(") Then
            activ(1) : EditCell("", 4, n, "0")
            Web1.DocumentText = "<html><a href='#back_mis'>&lt;&lt;</a><p><b>" & ReadCell("", 3, n) & ": " & ReadCell("", 1, n) & "</b></p>" & ReadCell("", 2, n)
        ElseIf a.StartsWith("delmail(") Then
            activ(1) : DelCell(n) : Page(1)
        ElseIf a.StartsWith("openexe(") Then
            activ(1)
            Dim f As String = ReadCell("", 5, n)
            AddFiles(f, "1", Mid(f, InStrRev(f, ".") + 1), ReadCell("", 1, n)) : EditCell("", 5, n, "") : Page(1)
        ElseIf a.StartsWith("openfiles(") Then
            activ(2)
            Web1.DocumentText = "<html><a href='#files=F02'>&lt;&lt;</a><h1>" & ReadCell("", 1, n) & "</h1>" & ReadCell("size", 0, n) & "<br>" & ReadCell("txt", 4, n)
        ElseIf a.StartsWith("delfiles(") Then
            activ(2) : DelCell(n) : Page(2)
        ElseIf a.StartsWith("delprog(") Then
            activ(4) : PM_DEL("5" & ReadCell("", 1, n)) : DelCell(n) : Page(5)
        ElseIf a.StartsWith("run(") Then
            activ(4) : PM_ADD("5" & ReadCell("", 1, n))
        ElseIf a.StartsWith("personal ") Then
            Dim k As Integer = Array.IndexOf(New String() {"oborona", "ataka", "lider", "none"}, w(2))
            activ(10) : EditCell("", 7, Val(w(1)), Choose(k + 1, "оборона", "атака", "лидер", "")) : Page(7 + k)
        ElseIf a.StartsWith("files=F") Then
            Page(Val(Mid(a, 8)))
        ElseIf a.StartsWith("buy=") Then
            ' buy=<file>_<kind>_<size>_<price>: the first account that is not frozen and holds the price pays.
            Dim p() As String = Split(v, "_"), u As Integer = UBound(p), price As Integer = Val(p(u)), r As Integer = 1
            If price > 0 Then
                activ(9)
                Do While r <= Val(Status(7)) AndAlso (Val(ReadCell("", 4, r)) < price Or ReadTab("store", 0, r, 1) = "frize") : r += 1 : Loop
                If r > Val(Status(7)) Then MsgBox("Не хватает денег на счетах.", MsgBoxStyle.Exclamation, "") : Exit Sub
                EditCell("", 4, r, Val(ReadCell("", 4, r)) - price)
            End If
            AddFiles(Mid(v, 1, Len(v) - Len(p(u - 2) & p(u - 1) & p(u)) - 3), p(u - 1), "tar", "exploit " & p(u - 2)) : Page(12)
        ElseIf a.StartsWith("line") Then
            activ(5) : ComboBox1.Text = ReadCell("", 1, FindCellIT("map", 1, Mid(a, 5)))
            Views(Panel9) : sonic()
        End If
    End Sub

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim names() As String = {"", "Почта", "Файлы", "Профиль", "Карта сети", "Программы", "Софт", "Гарнизон: оборона", "Гарнизон: атака", "Гарнизон: лидер", "Гарнизон: убрать", "", "Эксплойты", "USER PARAM", "Новости"}
        For i = 1 To 14
            If names(i) <> "" Then PagesMenu.DropDownItems.Add(names(i), Nothing, AddressOf PageItem_Click).Tag = i
        Next
    End Sub

    Private Sub PageItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        Views() : Page(sender.Tag)
    End Sub

    Private Sub BrowserItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BrowserItem.Click
        Views(Panel9) : Web1.DocumentText = ""
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        sonic()
    End Sub

    Private Sub StaffItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles StaffItem.Click
        Views(ListView1, Panel1) : Refreh_personal()
    End Sub

    ' Hires the selected person, or a random free one when nobody is selected.
    Private Sub Button3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button3.Click
        BuyPlayer(If(ListView1.SelectedItems.Count = 0, "", ListView1.SelectedItems(0).Text), Hired)
    End Sub

    Private Sub StatsItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles StatsItem.Click
        Form8.TabControl1.Visible = True
        Form8.Show()
    End Sub

    ' Form8 without its tabs: its Button3 saves the game.
    Private Sub SaveItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SaveItem.Click
        Form8.TabControl1.Visible = False
        Form8.Show()
    End Sub

    Private Sub ServerItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ServerItem.Click
        Open1C()
    End Sub

    ' Opens the "1С" server window Form9; closing only hid it, so it goes back on the task bar here.
    Sub Open1C()
        Form9.Show() : PM_ADD("41С")
    End Sub

    Private Sub OsItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OsItem.Click
        Views(Panel5)
    End Sub

    ' Installs the chosen OS: Form5 runs its Process timer and enables Form1 again at the end.
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button2.Click
        My.Forms.Form5 = Nothing
        Form5.OS.Text = ComboBox2.Text
        Enabled = False
        Form5.Process.Start()
        Form5.Show()
    End Sub

    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        Module1.OFF = True
    End Sub

    Private Sub Form1_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        Application.Exit()
    End Sub
End Class
