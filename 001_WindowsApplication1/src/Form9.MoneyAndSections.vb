Partial Public Class Form9
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Pays n into the chosen bank account RS (bank column 4). A negative n takes money out. The
    ''' database that was open before is opened again, as the callers go on with it.
    ''' </summary>
    Sub Money(ByVal n As Integer)
        Dim back As Integer = Activa(IIf(NextActivaSlot = 1, 2, 1))
        activ(9)
        Dim row As Integer = FindCell("", 3, RS, 0)
        If RS <> "" And row > 0 Then EditCell("", 4, row, CInt(ReadCell("", 4, row)) + n)
        If back <> 0 Then activ(back)
    End Sub

    ''' <summary>
    ''' Takes n out of the chosen bank account RS.
    ''' </summary>
    Sub _money(ByVal n As Integer)
        Money(-n)
    End Sub

    ''' <summary>
    ''' Writes the rows Load_FORM reads back into gameplay\dimskd: the key in column 1, the value in
    ''' column 2. The database is made on the first save.
    ''' </summary>
    Sub Save_FORM()
        Dim path As String = CurDir() & "\gameplay"
        If Not DirectoryE(path & "\dimskd") Then
            Tool_MiveLix.Create_DB("createdb4=dimskd, createtable=name-30, createtable=value-100, info=heros" & CurDir(), path, "888", "888")
        End If
        activ(19)
        Dim i As Integer
        For i = CInt(Status(7)) To 1 Step -1
            DelCell(i)
        Next
        For i = 1 To 5
            EditCell("", 2, EditCell("", 1, 0, "Adir(" & i & ")"), Adir(i))
        Next
        For i = 0 To 100
            If Passwd(i) = "" Then Exit For
            EditCell("", 2, EditCell("", 1, 0, "Passwd(" & i & ")"), Passwd(i))
        Next
        EditCell("", 2, EditCell("", 1, 0, "Nal"), Nal)
        EditCell("", 2, EditCell("", 1, 0, "usedHdd"), usedHdd)
        EditCell("", 2, EditCell("", 1, 0, "RS"), RS)
    End Sub

    ''' <summary>
    ''' The second and third links act by their caption, as LinkLabel1 does. "Назначить директорию"
    ''' (staff) opens the directory editor for a new directory, as Button10 opens it for an existing
    ''' one; "Директории" (server) lists the directories as Button14 does; "Дисковое пространство"
    ''' shows the disk in use and its size; "Разрешение" and "Расходный материал" (buy) list goods as
    ''' Buy() lists the hardware, so that ListBox1_MouseClick offers "Купить" for them.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Section(LinkLabel2.Text)
    End Sub

    Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        Section(LinkLabel3.Text)
    End Sub

    Private Sub Section(ByVal caption As String)
        If caption = "Директории" Then Button14_Click(Nothing, EventArgs.Empty) : Exit Sub
        If caption = "Назначить директорию" Then
            If Server = "" Then MsgBox("Сервер не установлен !", MsgBoxStyle.Exclamation) : Exit Sub
            refreh()
            TabControl1.Visible = True
            Button6.Visible = True
            Button7.Visible = True
            refreh_it()
            Exit Sub
        End If
        ListView1.Visible = False
        ListBox1.Items.Clear()
        Label1.Text = caption
        If caption = "Дисковое пространство" Then
            ' A header starting with two spaces: its lines get no menu.
            Label1.Text = "      " & caption
            ListBox1.Items.Add("Используется: " & usedHdd & " Мб")
            ListBox1.Items.Add("Размер диска: " & HDD & " Мб")
        ElseIf caption = "Разрешение" Then
            ListBox1.Items.AddRange({"500$ стандартная лицензия", "1500$ лицензия на создание вредных программ", "3000$ лицензия на создание и продажу вредных программ", "6000$ неограниченная лицензия"})
        ElseIf caption = "Расходный материал" Then
            ListBox1.Items.AddRange({"50$ чистые cd", "200$ материалы для производства катона", "400$ краденые номера кредитных карт"})
        End If
    End Sub

    ''' <summary>
    ''' The quick-dial list (LinkLabel10): the close entry hides it, a "login:password" entry fills
    ''' the login prompt and hides it.
    ''' </summary>
    Private Sub ListBox3_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBox3.MouseClick
        If ListBox3.SelectedIndex < 0 Then Exit Sub
        If ListBox3.SelectedIndex > 0 Then
            TextBox10.Text = Exploid(":", ListBox3.Text, 1)
            TextBox11.Text = Mid(ListBox3.Text, Len(TextBox10.Text) + 2)
        End If
        ListBox3.Hide()
    End Sub
End Class
