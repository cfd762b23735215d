' Runs one game window: it lists staff, prices, stock and saved logins, and tracks used disk space
' against a capacity. On load it makes sure the sk, ad and set databases exist, reads srv.ini into
' Server, Parts and HDD, and restores saved values through Load_FORM. Every read from a database
' folder is preceded by activ, which picks a folder and login by number and calls Connect_db. The
' two buttons rewrite the link captions, and LinkLabel1_LinkClicked chooses its branch from that
' caption text. Closing only hides the form and saves, unless Module1.OFF is set.
Imports System.IO
Partial Public Class Form9
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds 101 slots. Entries are kept as one run from index 0, so Load_FORM can stop at the
    ''' first empty one and the delete branch closes the gap it makes.
    ''' </summary>
    Dim Passwd(100) As String
    Dim Server As String
    Dim RS As String
    Dim LoginFor As String
    Dim Parts(4) As String
    Dim AD(3) As String
    ''' <summary>
    ''' For i from 1 to 13, refreh stores Techo_HIT(i, True) in column 0, which is shown in
    ''' ListBox5, and Techo_HIT(i, False) in column 1, which is not shown.
    ''' </summary>
    Dim Tech(13, 1) As String
    ''' <summary>
    ''' Disk capacity. It is set only when srv.ini exists and falls back to 20000 if parsing fails.
    ''' Otherwise it stays 0, so every "+" request in HDD_rec is refused.
    ''' </summary>
    Dim HDD As Integer
    Dim usedHdd As Integer
    ''' <summary>
    ''' Form9_Load sets indexes 1 to 14 to -1 before Load_FORM overwrites 1 to 5 with saved values.
    ''' Index 0 is unused.
    ''' </summary>
    Dim Adir(14) As Integer
    Dim Activa(2) As Integer
    ''' <summary>
    ''' Starts at 0, so the first activ call takes the Else branch: it writes Activa(2) and sets
    ''' this to 1.
    ''' </summary>
    Dim NextActivaSlot As Integer
    Dim Nal As Integer

    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents LinkLabel4 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents ListBox5 As System.Windows.Forms.ListBox
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents Fortuna As System.Windows.Forms.Timer
    Friend WithEvents dir_TIMER As System.Windows.Forms.Timer
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button

    ''' <summary>
    ''' Calls activ(19) first so that the reads below come after connecting to the dimskd folder.
    ''' Only Adir 1 to 5 are restored, even though Adir has 14 used slots.
    ''' </summary>
    Sub Load_FORM()

        activ(19)
        Dim i As Integer
        For i = 1 To 5
            ' A value is taken only when FindCell returns neither 0 nor -1. Otherwise the -1 set
            ' in Form9_Load stays.
            If FindCell("", 1, "Adir(" & i & ")") <> 0 And FindCell("", 1, "Adir(" & i & ")") <> -1 Then
                Adir(i) = ReadCell("", 2, FindCell("", 1, "Adir(" & i & ")"))
            End If
        Next

        ' Stops at the first empty password, so the list is read as a run with no gaps starting at
        ' index 0, where addpasswd stores the first one.
        For i = 0 To 100
            ' Unlike the other keys, this read has no 0 or -1 check on FindCell.
            Passwd(i) = ReadCell("", 2, FindCell("", 1, "Passwd(" & i & ")"))
            If Passwd(i) = "" Then
                Exit For
            End If
        Next

        ' Nal, usedHdd and RS keep their current values when FindCell returns 0 or -1 for their
        ' key.
        If FindCell("", 1, "Nal") <> 0 And FindCell("", 1, "Nal") <> -1 Then
            Nal = ReadCell("", 2, FindCell("", 1, "Nal"))
        End If

        If FindCell("", 1, "usedHdd") <> 0 And FindCell("", 1, "usedHdd") <> -1 Then
            usedHdd = ReadCell("", 2, FindCell("", 1, "usedHdd"))
        End If

        If FindCell("", 1, "RS") <> 0 And FindCell("", 1, "RS") <> -1 Then
            RS = ReadCell("", 2, FindCell("", 1, "RS"))
        End If


    End Sub
    ''' <summary>
    ''' Maps t (1 to 19) to a folder under gameplay or lib and a login and password, then connects.
    ''' For any other t, path stays empty and the default login is used.
    ''' </summary>
    Sub activ(ByVal t As Integer)
        Dim error_act As String = ""
        Dim path As String = ""
        Dim login As String = ""
        Dim pass As String = ""
        ' These defaults apply to every t whose branch does not set its own pair.
        login = "888"
        pass = "888"
        ' The two Activa slots hold the last two numbers passed in, written alternately as
        ' NextActivaSlot flips between 1 and 2, so Activa_OFF can find the latest one.
        If NextActivaSlot = 1 Then
            NextActivaSlot = 2
            Activa(1) = t
        Else
            NextActivaSlot = 1
            Activa(2) = t
        End If
        If t = 1 Then
            path = CurDir() & "\gameplay\mail"
        ElseIf t = 2 Then
            path = CurDir() & "\gameplay\files"
        ElseIf t = 3 Then
            path = CurDir() & "\gameplay\user"
        ElseIf t = 4 Then
            path = CurDir() & "\gameplay\prog"
        ElseIf t = 5 Then
            path = CurDir() & "\gameplay\offline"
        ElseIf t = 6 Then
            login = "null"
            pass = "null"
            path = CurDir() & "\lib\online"
        ElseIf t = 7 Then
            login = "12345"
            pass = "null"
            path = CurDir() & "\lib\expl\"
        ElseIf t = 8 Then
            login = "null"
            pass = ""
            path = CurDir() & "\lib\websoft\"
        ElseIf t = 9 Then
            path = CurDir() & "\gameplay\bank"
        ElseIf t = 10 Then
            path = CurDir() & "\gameplay\player\"
            login = "0"
            pass = ""
        ElseIf t = 11 Then
            path = CurDir() & "\gameplay\dimIn\"
        ElseIf t = 12 Then
            path = CurDir() & "\lib\soft\"
            login = "you"
            pass = " lox"
        ElseIf t = 13 Then
            path = CurDir() & "\gameplay\listexpl\"
        ElseIf t = 14 Then
            path = CurDir() & "\lib\skill\"
            login = "1111"
            pass = "0101"
        ElseIf t = 15 Then
            path = CurDir() & "\gameplay\listbd\"
        ElseIf t = 16 Then
            path = CurDir() & "\gameplay\sk\"
        ElseIf t = 17 Then
            path = CurDir() & "\gameplay\ad\"
        ElseIf t = 18 Then
            path = CurDir() & "\gameplay\set\"
        ElseIf t = 19 Then
            path = CurDir() & "\gameplay\dimskd\"
        End If
        ' Triple backslashes are replaced before double ones. With CurDir "C:\", the path
        ' "C:\\gameplay\mail" becomes "C:\gameplay\mail". In the other order, "\\\" would become
        ' "\\" and not "\".
        path = Replace(path, "\\\", "\")
        path = Replace(path, "\\", "\")
        ' The loop body runs at most twice, because every path reaches Exit Do except the Continue
        ' after a successful retry.
        Do
            ' A failed connection is tried once more. If that returns "ok", the loop starts again
            ' from the top so the success branch sets OpenTime. Otherwise the error text is logged
            ' and the loop ends.
            If Connect_db(login, pass, path) <> "ok" Then
                error_act = Connect_db(login, pass, path)
                If error_act = "ok" Then
                    Continue Do
                End If

                Module1.LogError("Log form9 error for activ (load #" & t & ")" & error_act)
            Else
                ' Set only after a successful connect. DateAndTime.Timer gives the seconds since
                ' midnight.
                Module1.OpenTime = DateAndTime.Timer
            End If
            Exit Do
        Loop
    End Sub
    ''' <summary>
    ''' Reconnects to the folder number passed in most recently. After activ(19) then activ(10),
    ''' NextActivaSlot is 2, so i = 1 and Activa(1) = 10 is used again. That call is itself recorded
    ''' in the slots.
    ''' </summary>
    Sub Activa_OFF()
        Dim i As Integer
        If NextActivaSlot = 1 Then
            i = 2
        Else
            i = 1
        End If

        activ(Activa(i))

    End Sub
    ''' <summary>
    ''' a is "+N" or "-N". Example: usedHdd 15000, HDD 20000, "+6000" gives r = 21000 &gt; 20000, so
    ''' a message is shown, False is returned and usedHdd is unchanged. With "+4000", usedHdd
    ''' becomes 19000. Any other first character returns True with no change. A non-numeric N makes
    ''' CInt throw and returns False.
    ''' </summary>
    Function HDD_rec(ByVal a As String) As Boolean
        Try
            Dim r = usedHdd
            If Mid(a, 1, 1) = "+" Then
                r += CInt(Mid(a, 2))
                If r > HDD Then
                    MsgBox("Мало места на диске", MsgBoxStyle.Critical, "")
                    Return False
                Else
                    usedHdd = r
                End If
            ElseIf Mid(a, 1, 1) = "-" Then
                usedHdd -= CInt(Mid(a, 2))
            End If
            Return True
        Catch
            Return False
        End Try
    End Function
    

    ''' <summary>
    ''' Sets the captions that LinkLabel1_LinkClicked compares against, so these texts must match
    ''' the strings tested there.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        TreeView1.Nodes.Clear()
        ListView1.Visible = False
        Button15.Visible = False
        Button16.Visible = False
        Label2.Text = "Списки сотрудников"

        LinkLabel1.Text = "Список учасников"
        LinkLabel2.Text = "Назначить директорию"
        LinkLabel1.Visible = True
        LinkLabel2.Visible = True

        LinkLabel3.Visible = False
        LinkLabel4.Visible = False
    End Sub


    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        TreeView1.Nodes.Clear()
        ListView1.Visible = False
        Button15.Visible = False
        Button16.Visible = False
        Label2.Text = "Купить"

        LinkLabel1.Text = "Железо"
        LinkLabel2.Text = "Разрешение"
        LinkLabel3.Text = "Расходный материал"
        LinkLabel1.Visible = True
        LinkLabel2.Visible = True
        LinkLabel3.Visible = True

        LinkLabel4.Visible = False

    End Sub


    ''' <summary>
    ''' Chooses its action only from LinkLabel1's current caption, which the buttons set.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ListView1.Visible = False
       
        If LinkLabel1.Text = "Список учасников" Then
            MyWork()

        ElseIf LinkLabel1.Text = "Просмотор" Then
            activ(16)
            Dim rez_string As String = ""
            Dim sum_rec As Integer = 1
            ' Status(7) is used as the record count, and rows 1 to sum_rec are read.
            sum_rec = CInt(Status(7))
            ListBox1.Items.Clear()
            For i = 1 To sum_rec
                ' Removes double spaces and pads the name to 65 characters so the quantity column
                ' lines up. A 10-character name gets 55 spaces. A 70-character name is not cut and
                ' gets only one space.
                rez_string = Replace(ReadCell("", 1, i), "  ", "")
                rez_string = rez_string + Space(65 - Len(Mid(rez_string, 1, 64)))
                rez_string = rez_string + " " + ReadCell("", 2, i)
                ListBox1.Items.Add(rez_string)
            Next
            Label1.Text = "                                  Наименование                                         Количество"
        ElseIf LinkLabel1.Text = "Железо" Then
            Buy()
        ElseIf LinkLabel1.Text = "Активный сервер" Then
            ' An empty Server means srv.ini was not loaded, so Panel1 opens with TextBox3
            ' editable. Otherwise Panel2 opens for the "ad" target.
            If Server = "" Then
                Panel1.Visible = True
                TextBox3.Enabled = True
            Else
                LoginFor = "ad"
                Panel2.Visible = True
                TextBox3.Enabled = False

            End If

        ElseIf LinkLabel1.Text = "Удаление строки" Then
            ' Deletes the selected row and the Passwd entry at the same index. This relies on the
            ' list rows matching Passwd indexes one to one.
            Dim n As Integer
            n = ListBox1.SelectedIndex

            If Label2.Text <> "Пароли и логины" Then
                MsgBox("Удалить строку вы можете только в списках логинов и паролей", MsgBoxStyle.Information, "")
                Exit Sub

            End If
            If n = -1 Then
                MsgBox("Выберете из списка пароль и логин, который надо удалить", MsgBoxStyle.Information, "")
                Exit Sub
            End If
            ListBox1.Items.RemoveAt(n)
            Passwd(n) = ""

            Dim sr(100) As String

            Dim vib As Integer
            vib = 0
            ' Compacts Passwd. Example: "a","b","c" with index 1 deleted gives sr = "a","c" and
            ' vib = 2. Then sr(0) to sr(2) are copied back, and slot 2 receives sr(2), which was
            ' never set.
            For i = 0 To Passwd.Length - 1
                If Passwd(i) <> "" Then
                    sr(vib) = Passwd(i)
                    vib += 1
                End If
                Passwd(i) = ""
            Next
            For i = 0 To vib
                Passwd(i) = sr(i)
            Next


        End If

    End Sub
    ''' <summary>
    ''' Fills a fixed price list. Label1 "Железо" does not start with two spaces, so clicking a row
    ''' opens the context menu.
    ''' </summary>
    Sub Buy()
        ListBox1.Items.Clear()
        Label1.Text = "Железо"
        ListBox1.Items.Add("600$  Intel P4 2000\128mb x1 = Всего возможно подключить 2 директории")
        ListBox1.Items.Add("800$  Intel P4 2500\128mb x2 = Всего возможно подключить 4 директории")

        ListBox1.Items.Add("1200$ Intel P4 3000\500mb x1 = Всего возможно подключить 6 директории")
        ListBox1.Items.Add("1600$ Intel P4 3000\500mb x2 = Всего возможно подключить 8 директории")
        ListBox1.Items.Add("1900$ Intel P4 3500\1000mb x1 = Всего возможно подключить 10 деректорий")
        ListBox1.Items.Add("2500$ Intel P4 3500\1000mb x2 = Всего возможно подключить 12 деректорий")

        ListBox1.Items.Add("1300$ AMD X2 2500\500mb x1 = Всего возможно подключить 7 директории")
        ListBox1.Items.Add("1500$ AMD X2 2500\500mb x2 = Всего возможно подключить 9 директории")
        ListBox1.Items.Add("2100$ AMD X2 3000\1000mb x1 = Всего возможно подключить 12 директории")
        ListBox1.Items.Add("2700$ AMD X2 3000\1000mb x2 = Всего возможно подключить 14 директории")

        ListBox1.Items.Add("100$ HDD 30000 мегабайт ")
        ListBox1.Items.Add("200$ HDD 60000 мегабайт ")
        ListBox1.Items.Add("300$ HDD 80000 мегабайт ")
        ListBox1.Items.Add("400$ HDD 120000 мегабайт ")
        ListBox1.Items.Add("500$ HDD 200000 мегабайт ")
        ListBox1.Items.Add("600$ HDD 300000 мегабайт ")
        ListBox1.Items.Add("700$ HDD 400000 мегабайт ")

        ListBox1.Items.Add("500$ принтер Canon  ")
        ListBox1.Items.Add("700$ принтер HP ")

    End Sub


    ''' <summary>
    ''' Connects to folder 10 and lists only records whose column 6 is "1". Columns 1 to 5 are cut
    ''' or padded to widths 20, 5, 3, 15 and 27.
    ''' </summary>
    Sub MyWork()
        ListBox1.Items.Clear()
        Dim s, s2 As String
        Dim sum_rec, i As Integer
        activ(10)
        ProgressBar1.Visible = True
        ' Value is set to 1 before Maximum is set from the record count. j then follows i, so the
        ' bar ends at sum_rec.
        ProgressBar1.Value = 1
        sum_rec = CInt(Status(7))
        ProgressBar1.Maximum = sum_rec
        Dim j As Integer = 0
        Label1.Text = "      Имя         Стаж Уров.Лояльность     Класс"
        For i = 1 To sum_rec
            j += 1
            ProgressBar1.Value = j

            If ReadCell("", 6, i) = "1" Then
                ' Mid cuts each field to its width and Space pads it. A 4-character name gets 16
                ' spaces.
                s = Mid(ReadCell("", 1, i), 1, 20)
                s2 = s + Space(20 - Len(s))

                s = Mid(ReadCell("", 2, i), 1, 5)
                s2 += s + Space(5 - Len(s))

                s = Mid(ReadCell("", 3, i), 1, 3)
                s2 += s + Space(3 - Len(s))

                s = Mid(ReadCell("", 4, i), 1, 15)
                s2 += s + Space(15 - Len(s))

                s = Mid(ReadCell("", 5, i), 1, 27)
                s2 += s + Space(27 - Len(s))

                ListBox1.Items.Add(s2)
            End If
        Next i
        ProgressBar1.Visible = False

    End Sub

    ''' <summary>
    ''' The headers written by MyWork and the stock view start with two spaces, so their rows open
    ''' no menu. Other non-empty headers show ContextMenuStrip1.
    ''' </summary>
    Private Sub ListBox1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBox1.MouseClick
        ' Rows in the account list open the amount panel instead of the menu. LoginFor records
        ' which list the panel is for.
        If Label1.Text = "   Выберете лицевой счёт с которого надо снимать или пополнять деньгами" Then
            Panel2.Visible = True
            ' Marks the open panel as serving the account list. The server branch sets "ad"
            ' instead.
            LoginFor = "rs"
        ElseIf Label1.Text <> "" Then

            If Mid(Label1.Text, 1, 2) = "  " Then
            Else
                ContextMenuStrip1.Show()
            End If
        End If

    End Sub

    Private Sub ListBox1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBox1.MouseDoubleClick


    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged

    End Sub

    Private Sub FlowLayoutPanel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles FlowLayoutPanel1.Paint

    End Sub

    Private Sub SplitContainer1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles SplitContainer1.Paint

    End Sub
    ''' <summary>
    ''' Builds 13 labelled rows. a(0) is unused, and the labels are padded so the values line up.
    ''' </summary>
    Sub refreh()
        Dim a(13) As String
        a(1) = "Основа вируса : "
        a(2) = "Маскировка    : "
        a(3) = "ДеЯзык        : "
        a(4) = "Обход защит   : "
        a(5) = "Знание языка  : "
        a(6) = "Платформа     : "
        a(7) = "Уязвимости    : "
        a(8) = "Ускорители    : "
        a(9) = "Вирусы        : "
        a(10) = "Исходники     : "
        a(11) = "Совместимость : "
        a(12) = "Утилиты       : "
        a(13) = "ActiveX       : "

        ListBox5.Items.Clear()
        For i = 1 To 13
            Tech(i, 0) = My.Forms.Form1.Techo_HIT(i, True)
            ListBox5.Items.Add(a(i) & Tech(i, 0))
            Tech(i, 1) = My.Forms.Form1.Techo_HIT(i, False)
        Next i

    End Sub
    ''' <summary>
    ''' Runs every time the form is activated, so a missing sk config.dat is rebuilt even after
    ''' loading.
    ''' </summary>
    Private Sub Form9_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        Dim path As String = CurDir() & "\gameplay"
        ' Rebuilds the sk database when its folder exists but config.dat is missing. RmDir only
        ' removes an empty folder, so it runs only when no file is left in it.
        If Dir(path & "\sk\config.dat") = "" Then
            If Dir(path & "\sk\*") = "" Then RmDir(path & "\sk\")
            Tool_MiveLix.Create_DB("createdb4=sk, createtable=name-100, createtable=kolvo-10, createtable=sum-10, info=heros" & CurDir(), path, "888", "888")
        End If

    End Sub

   

    ''' <summary>
    ''' Unless Module1.OFF is set, the close is cancelled: the form is hidden and saved, and "41С"
    ''' is removed, matching the PM_ADD call in Form9_Load.
    ''' </summary>
    Private Sub Form9_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Module1.OFF = True Then Exit Sub
        e.Cancel = True
        Me.Visible = False
        Save_FORM()
        My.Forms.Form1.PM_DEL("41С")
    End Sub

    Private Sub Form9_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        My.Forms.Form1.PM_ADD("41С")
        refreh()
        ' The timer starts before the databases are checked and before srv.ini is read.
        dir_TIMER.Start()

        Dim i As Integer
        For i = 1 To 14
            ' Adir is Integer, so "-1" is stored as the number -1.
            Adir(i) = "-1"
        Next

        Dim path As String = CurDir() & "\gameplay"
        ' A missing sk folder is created outright. A folder without config.dat is rebuilt the same
        ' way as in Form9_Activated.
        If Not DirectoryE(path & "\sk") Then
            Tool_MiveLix.Create_DB("createdb4=sk, createtable=name-100, createtable=kolvo-10, createtable=sum-10, info=heros" & CurDir(), path, "888", "888")
        ElseIf Dir(path & "\sk\config.dat") = "" Then 'На случай если папка есть а инфы нету автоматом востоновиться БД в папки
            If Dir(path & "\sk\*") = "" Then RmDir(path & "\sk\")
            Tool_MiveLix.Create_DB("createdb4=sk, createtable=name-100, createtable=kolvo-10, createtable=sum-10, info=heros" & CurDir(), path, "888", "888")
        End If


        ' When the ad folder is missing, it is created in gameplay. The step below covers a folder
        ' that exists without config.dat.
        If Not DirectoryE(path & "\ad") Then
            Tool_MiveLix.Create_DB("createdb4=ad, createtable=name-30, createtable=param-memo, createtable=problem-memo, createtable=timer-10, createtable=loginpass-35, info=heros" & CurDir(), path, "888", "888")
        End If

        If Dir(path & "\ad\config.dat") <> "" Then
        Else

            Try
                ' A new database is built at path & "\..\" and only its config.dat is copied in, so
                ' the other files already in the ad folder stay. A failure here is logged and
                ' loading continues.
                Tool_MiveLix.Create_DB("createdb4=ad, createtable=name-30, createtable=param-memo, createtable=problem-memo, createtable=timer-10, createtable=loginpass-35, info=heros" & CurDir(), path & "\..\", "888", "888")
                FileCopy(path & "\..\ad\config.dat", path & "\ad\config.dat")
            Catch
                Module1.LogError("Ошибка при попытки востановления каталога AD !")
            End Try
        End If

        If Not DirectoryE(path & "\set") Then
            Tool_MiveLix.Create_DB("createdb4=set, createtable=name-30, createtable=param-memo, createtable=loginpass-35, info=heros" & CurDir(), path, "888", "888")
        End If

        ' The set database gets the same config.dat recovery as ad, with its own error message.
        If Dir(path & "\set\config.dat") <> "" Then
        Else
            Try
                Tool_MiveLix.Create_DB("createdb4=set, createtable=name-30, createtable=param-memo, createtable=loginpass-35, info=heros" & CurDir(), path & "\..\", "888", "888")
                FileCopy(path & "\..\set\config.dat", path & "\set\config.dat")
            Catch
                Module1.LogError("Ошибка при попытки востановления каталога SET !")
            End Try
        End If

        Dim path_f As String = CurDir() & "\gameplay\ad\srv.ini"
        Dim Filez As Object = FreeFile()

        If Dir(path_f) <> "" Then
            FileOpen(Filez, path_f, OpenMode.Input)
            Dim x() As String = Split(InputString(Filez, LOF(Filez)), vbNewLine)
            FileClose(Filez)
            Server = Trim(Replace(x(0), "[host]-", ""))
            Parts(1) = LTrim(Replace(x(4), "[1]-", ""))
            Parts(2) = LTrim(Replace(x(5), "[2]-", ""))
            Parts(3) = LTrim(Replace(x(6), "[3]-", ""))
            Parts(4) = LTrim(Replace(x(7), "[4]-", ""))
            Try
                ' Takes the HDD value from Parts(2) through Tool_MiveLix.Exploid and strips
                ' "мегабайт". Any failure sets 20000.
                HDD = CInt(Trim(Replace(Tool_MiveLix.Exploid("HDD", Parts(2), 2), "мегабайт", "")))
            Catch
                HDD = 20000
            End Try

            ' Fortuna starts and the title changes only when srv.ini was found.
            Fortuna.Start()
            Me.Text = Server
        End If
        ' Saved values are restored only if the dimskd folder exists. This runs after the Adir
        ' defaults, so keys that are not found stay at -1.
        If DirectoryE(path & "\dimskd") Then
            Load_FORM()
        End If

    End Sub


End Class
