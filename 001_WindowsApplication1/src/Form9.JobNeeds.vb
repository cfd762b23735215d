' Holds helpers and event handlers for Form9. They fill ListBox3 from the shared Passwd array and
' relabel the server panel. They also strip punctuation from a name, show the requirement list for
' the job picked in ComboBox5 after a skill check, and recompute an Adir entry from marked table
' entries. Each method that reads a table first calls activ with its own number (3, 16 or 17)
' before using ReadTab, FiXTab, FindCell or EditCell. Passwd and Adir are shared state owned
' outside these methods.
Imports System.Data.OleDb
Imports Microsoft.Win32

Partial Public Class Form9
    Inherits System.Windows.Forms.Form

    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents TreeView2 As System.Windows.Forms.TreeView
    Friend WithEvents ListBox3 As System.Windows.Forms.ListBox

    ''' <summary>
    ''' Rebuilds ListBox3 from Passwd in order, stopping at the first empty entry or after index
    ''' 100. The Try swallows any exception from the loop, such as an index past the end of a
    ''' shorter Passwd array, so the entries added so far simply stay in the list.
    ''' </summary>
    Public Sub Refreh_Passwd()
        ListBox3.Items.Clear()
        Try
            For i As Integer = 0 To 100
                If Passwd(i) = "" Then Exit For
                ListBox3.Items.Add(Passwd(i))
            Next
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Clears TreeView1 and hides ListView1 and two buttons. It then gives Label2 and LinkLabel1–4
    ''' the server headings and makes the four links visible again.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        TreeView1.Nodes.Clear()
        ListView1.Visible = False
        Button15.Visible = False
        Button16.Visible = False
        Label2.Text = "Сервер"
        LinkLabel1.Text = "Активный сервер"
        LinkLabel2.Text = "Директории"
        LinkLabel3.Text = "Дисковое пространство"
        LinkLabel4.Text = "Время до завершения"
        LinkLabel1.Visible = True
        LinkLabel2.Visible = True
        LinkLabel3.Visible = True
        LinkLabel4.Visible = True
    End Sub

    ''' <summary>
    ''' Deletes every occurrence of each of the 13 characters listed in Choose, one Replace pass per
    ''' character. For example "a/b.c-d" becomes "abcd". Characters not in the list, including
    ''' spaces, are kept.
    ''' </summary>
    Function ruls_files(ByVal a As String) As String
        Dim tex As String
        For i As Integer = 1 To 13
            tex = Choose(i, "/", "\", "*", "!", ">", "<", "?", ".", ",", "Ъ", "+", "@", "-")
            a = Replace(a, tex, "")
        Next
        Return a
    End Function

    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub
    Private Sub TextBox10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox10.TextChanged

    End Sub

    ''' <summary>
    ''' Shows ListBox3 with a "close window" entry at index 0, so Passwd entries start at index 1.
    ''' It fills them with the same stop-at-first-empty rule as Refreh_Passwd. There is no Try here,
    ''' so an exception from the loop reaches the caller.
    ''' </summary>
    Private Sub LinkLabel10_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel10.LinkClicked
        ListBox3.Show()
        ListBox3.Items.Clear()
        ListBox3.Items.Add("   (Закрыть окно)")
        For i As Integer = 0 To 100
            If Passwd(i) = "" Then Exit For
            ListBox3.Items.Add(Passwd(i))
        Next
    End Sub
    Private Sub ComboBox5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox5.SelectedIndexChanged
        ' The first two characters are the key. Text "3. …" gives "3." and "10 …" gives "10",
        ' which is why single-digit keys below include the period and two-digit keys do not.
        Dim key As String = Mid(ComboBox5.Text, 1, 2)
        TreeView2.Nodes.Clear()
        Call activ(3)
        Dim Equip As String
        Dim sel As Integer = 1
        ' sel is fixed at 1, so Equip is the first choice and the branch below never jumps to
        ' Needs.
        Equip = Choose(sel, "Кардер", "Кардер", "Вирьмекер", "Вирьмекер", "Крэкер", "Крэкер", "Крэкер", "", "", "Кодер", "", "")

        If Equip = "" Then
        Else
            If sel = 8 Or sel = 9 Or sel = 11 Or sel = 12 Then GoTo Needs
            If ReadTab("", 2, 1, 5) <> Equip Then
            End If
        End If
Needs:
        ' Uslov is indexed 0 to 7. Slot 0 is never filled, and the loop at the end reads slots 1
        ' to 7 only.
        Dim Uslov(7) As String
        If key = "1." Then
            ' Each skill check works the same way. If the skill is missing, it shows a message,
            ' moves the combo to entry 11 and exits before filling TreeView2. Keys 1–2 need "004",
            ' 3–4 need "002", 5–7 need "001" and 10 needs "003". Keys 8, 9, 11 and 12 have no
            ' check. Setting SelectedIndex raises this handler again when the index actually
            ' changes.
            If checkSkill("004") = False Then MsgBox("У вас пока нет такой способности. Получити её в (геймплей>Характеристики)", MsgBoxStyle.Exclamation, "") : ComboBox5.SelectedIndex = 11 : Exit Sub
            Uslov(1) = "Требуется FTP минимум 1000mb "
            Uslov(2) = "Требуется MySQL "
            Uslov(3) = "Требуется материал картона "
            Uslov(5) = "Требуется база данных карт "
        End If
        If key = "2." Then
            If checkSkill("004") = False Then MsgBox("У вас пока нет такой способности. Получити её в (геймплей>Характеристики)", MsgBoxStyle.Exclamation, "") : ComboBox5.SelectedIndex = 11 : Exit Sub
            Uslov(1) = "Требуется открыть сайт PHP XML "
            Uslov(2) = "Требуется готовый картон "
            Uslov(3) = "Требуется mail 100mb с фильтрацией спама "
        End If
        If key = "3." Then
            If checkSkill("002") = False Then MsgBox("У вас пока нет такой способности. Получити её в (геймплей>Характеристики)", MsgBoxStyle.Exclamation, "") : ComboBox5.SelectedIndex = 11 : Exit Sub
            Uslov(1) = "Требуется основа "
            Uslov(2) = "Требуется метод скрытия "
            Uslov(3) = "Требуется MySQL "
            Uslov(4) = "Требуется FTP минимум 2500mb "
            Uslov(5) = "Требуется сетевой принтер "
        End If
        If key = "4." Then
            If checkSkill("002") = False Then MsgBox("У вас пока нет такой способности. Получити её в (геймплей>Характеристики)", MsgBoxStyle.Exclamation, "") : ComboBox5.SelectedIndex = 11 : Exit Sub
            Uslov(1) = "Требуется открыть сайт PHP "
            Uslov(2) = "Требуется чистые cd "
            Uslov(3) = "Требуется mail 500mb с фильтрацией спама "
            Uslov(4) = "Требуется вирус "
        End If
        If key = "5." Then
            If checkSkill("001") = False Then MsgBox("У вас пока нет такой способности. Получити её в (геймплей>Характеристики)", MsgBoxStyle.Exclamation, "") : ComboBox5.SelectedIndex = 11 : Exit Sub
            Uslov(1) = "Требуется FTP минимум 6000mb "
            Uslov(2) = "Требуется MySQL "
            Uslov(3) = "Требуется mail 1000mb SMTP приватный "
            Uslov(4) = "Требуется сетевой принтер "
            Uslov(5) = "Требуется декомпелятор языков "
        End If
        If key = "6." Then
            If checkSkill("001") = False Then MsgBox("У вас пока нет такой способности. Получити её в (геймплей>Характеристики)", MsgBoxStyle.Exclamation, "") : ComboBox5.SelectedIndex = 11 : Exit Sub
            Uslov(1) = "Требуется чистые cd "
            Uslov(2) = "Требуется открыть сайт XML "
            Uslov(3) = "Требуется mail 500mb с фильтрацией спама "
            Uslov(4) = "Требуется знание языков "
            Uslov(5) = "Требуется crack "
        End If
        If key = "7." Then
            If checkSkill("001") = False Then MsgBox("У вас пока нет такой способности. Получити её в (геймплей>Характеристики)", MsgBoxStyle.Exclamation, "") : ComboBox5.SelectedIndex = 11 : Exit Sub
            Uslov(1) = "Не обязательно, но можно вкл. обход защиты "
            Uslov(2) = "Требуется открыть сайт PHP SQL XML "
            Uslov(3) = "Требуется mail 500mb с фильтрацией спама "
            Uslov(4) = "Не обязательно, но можно вкл. знание языков "
            Uslov(5) = "Требуется crack "
        End If
        If key = "8." Then
            Uslov(1) = "Требуется FTP минимум 1500mb"
            Uslov(2) = "Требуется MySQL "
            Uslov(3) = "Требуется платформа "
            Uslov(4) = "Не обязательно, но можно вкл. ускоритель "
            Uslov(5) = "Не обязательно, но можно вкл. готовые вирусы "
            Uslov(6) = "Не обязательно, но можно вкл. элементы activex "
        End If
        If key = "9." Then
            Uslov(1) = "Требуется FTP минимум 2000mb "
            Uslov(2) = "Требуется MySQL "
            Uslov(3) = "Требуется уязвимости "
            Uslov(4) = "Требуется сетевой принтер "
            Uslov(5) = "Требуется стандарт исходников "
            Uslov(6) = "Не обязательно, но можно вкл. утилиты "
        End If
        If key = "10" Then
            If checkSkill("003") = False Then MsgBox("У вас пока нет такой способности. Получити её в (геймплей>Характеристики)", MsgBoxStyle.Exclamation, "") : ComboBox5.SelectedIndex = 11 : Exit Sub
            Uslov(1) = "Требуется FTP минимум 2500mb "
            Uslov(2) = "Требуется MySQL "
            Uslov(3) = "Требуется сетевой принтер "
            Uslov(4) = "Требуется mail 200mb private "
            Uslov(5) = "Требуется совместимость "
            Uslov(6) = "Не обязательно, но можно вкл. утилиты "
        End If
        If key = "11" Then
            Uslov(1) = "Требуется FTP минимум 5000mb только скачка "
            Uslov(2) = "Требуется MySQL "
            Uslov(3) = "Требуется mail 500mb POP с фильтрацией спама "
            Uslov(4) = "Требуется открыть сайт PHP SQL 100mb "
            Uslov(5) = "Требуется exploit, либо хак прога, либо сканер"
        End If
        If key = "12" Then
            Uslov(1) = "Требуется FTP минимум 5000mb только закачка "
            Uslov(2) = "Требуется MySQL "
            Uslov(3) = "Требуется mail 1000mb POP с фильтрацией спама "
            Uslov(4) = "Требуется открыть сайт 1000mb "
        End If

        ' Only filled slots become nodes, so gaps are skipped. For key "1.", slot 4 is empty, and
        ' the tree gets four nodes from slots 1, 2, 3 and 5.
        For i As Integer = 1 To 7
            If Uslov(i) <> "" Then TreeView2.Nodes.Add(Uslov(i))
        Next
    End Sub
    ''' <summary>
    ''' Walks the entries of row a, with the count taken from FiXTab. Only the first three
    ''' characters decide the action, and the result is handed to EditCell with 4 and a.
    ''' </summary>
    Public Sub UpGrade(ByVal a As Integer)
        Call activ(17)
        Dim col As Integer = FiXTab("", 3, a)
        For q As Integer = 1 To col
            Dim Equip As String = ReadTab("", 3, a, q)
            ' A "(!)" entry sets Adir(a) to -1 and stops the loop, so later entries are not
            ' applied.
            If Mid(Equip, 1, 3) = "(!)" Then Adir(a) = -1 : Exit For
            If Mid(Equip, 1, 3) = "(-)" Then
                ' Raises the value by half. For example, 10 becomes 15, and a second "(-)" makes
                ' it 22.5 before any type conversion Adir may apply.
                Adir(a) += Adir(a) * 0.5
            ElseIf Mid(Equip, 1, 3) = "(u)" Then
                ' The text after "(u)" goes through CInt, so a non-numeric suffix throws. The
                ' value is reduced by that multiple: 10 with "(u)2" gives 10 − 20 = −10, which
                ' stays negative. Any result of zero or above is forced to 1, so 10 with "(u)0"
                ' ends as 1.
                Adir(a) -= Adir(a) * CInt(Mid(Equip, 4)) : If Adir(a) >= 0 Then Adir(a) = 1
            End If
        Next
        EditCell("", 4, a, Adir(a))
    End Sub
    ''' <summary>
    ''' Looks up tv with FindCell and treats a result of 0 or -1 as absent. In that case it returns
    ''' a message starting with "(!)", the same prefix UpGrade reacts to. Otherwise it returns "-".
    ''' </summary>
    Function test_material(ByVal tv As String) As String
        Call activ(16)
        Dim causeRow As Integer = FindCell("", 1, tv, 0)
        If causeRow = 0 Or causeRow = -1 Then Return "(!) на складе отсутствует " + tv Else Return "-"
    End Function
End Class
