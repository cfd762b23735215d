Partial Public Class Form9
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Pays n into the chosen bank account RS (bank column 4). A negative n takes money out. The
    ''' database that was open before is opened again, as the callers go on with it.
    ''' </summary>
    Sub Money(ByVal n As Integer)
        Dim back As Integer = Activa(IIf(AsDs = 1, 2, 1))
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
    ''' "Назначить директорию" (the staff section's second link) opens the directory editor for a new
    ''' directory, as Button10 opens it for an existing one.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        If LinkLabel2.Text <> "Назначить директорию" Then Exit Sub
        If Server = "" Then MsgBox("Сервер не установлен !", MsgBoxStyle.Exclamation) : Exit Sub
        refreh()
        TabControl1.Visible = True
        Button6.Visible = True
        Button7.Visible = True
        refreh_it()
    End Sub
End Class
