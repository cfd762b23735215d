' Form3 lists the team from the player_t table, remembers the chosen player in UserName and passes
' a slot number to SLK. Refreh_Player fills ListBox1 when the form loads. Picking a name calls
' SLK(1), and each of the five slot buttons calls SLK with its position. The bonus link totals
' each stat across columns 16 to 21 of the player's row, then adds the first two totals to columns
' 6 and 13.
Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    Friend WithEvents LinkLabel11 As System.Windows.Forms.LinkLabel
    Dim UserName As String
    Dim EqTmp, TmpDim As String, SKD_Step As Integer
    ' What an emptied slot holds: seven zero stats.
    Dim Tmps As String = "0:0:0:0:0:0:0"
    Private Sub Label30_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Label30_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub LinkLabel11_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel11.LinkClicked
        Activ("player_t")

        Dim a() As Integer
        Dim i, j, k2, h As Integer
        k2 = FindCell("", 1, UserName, 0)
        ' Both 0 and -1 count as no match, so nothing is edited, but the connection is still
        ' closed and the list refreshed below.
        If k2 = 0 Or k2 = -1 Then
            LogError("Нет такого выражения ошибка #51d3 a=" & UserName)
        Else
            h = CInt(ReadTab("", 2, k2, 7))

            ReDim a(10)

            For i = 1 To 10
                ' Each column's text is split on "*", and its first piece is split on ":". Field i
                ' from all six columns is added into a(i).
                a(i) = CInt(CDbl(Exploid(":", Exploid("*", ReadTab("", 2, k2, 16), 1), i)) + CDbl(Exploid(":", Exploid("*", ReadTab("", 2, k2, 17), 1), i)) + CDbl(Exploid(":", Exploid("*", ReadTab("", 2, k2, 18), 1), i)) + CDbl(Exploid(":", Exploid("*", ReadTab("", 2, k2, 19), 1), i)) + CDbl(Exploid(":", Exploid("*", ReadTab("", 2, k2, 20), 1), i)) + CDbl(Exploid(":", Exploid("*", ReadTab("", 2, k2, 21), 1), i)))
            Next
            j = ReadTab("", 2, k2, 14)
            ' The new column 6 value is column 7 plus the first total, so h=10 and a(1)=5 store
            ' "15".
            EditTab("", 2, k2, 6, CStr(h + a(1)))
            EditTab("", 2, k2, 13, CStr(j + a(2)))

            For i = 1 To 50
                Beep()
            Next
            ' Refreh_Player never shows the link again, so the sums cannot be added twice from
            ' this window.
            LinkLabel11.Visible = False
        End If
        OffConnect()
        Refreh_Player()
    End Sub
    Private Sub Label35_Click(sender As Object, e As EventArgs) Handles Label35.Click

        Me.Close()

    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs)

    End Sub

    ' Lists the team (player_t column 1) when the window opens and after a change; nobody is chosen afterwards.
    Sub Refreh_Player() Handles MyBase.Load
        ListBox1.Items.Clear()
        Panel5.Visible = False
        Activ("player_t")
        For i As Integer = 1 To MiveLix.Status(7)
            ListBox1.Items.Add(MiveLix.ReadCell("", 1, i))
        Next
        MiveLix.OffConnect()
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged
        ' Clearing the list raises this event with index -1, and the guard keeps SLK from running
        ' then.
        If ListBox1.SelectedIndex < 0 Then Exit Sub
        UserName = ListBox1.Text
        SLK(1)
    End Sub

    Private Sub Slot_Click(sender As Object, e As EventArgs) Handles Button7.Click, Button8.Click, Button9.Click, Button11.Click, Button10.Click
        ' Slot numbers follow this array's order, so Button11 is slot 4 and Button10 is slot 5.
        SLK(Array.IndexOf({Button7, Button8, Button9, Button11, Button10}, sender) + 1)
    End Sub


End Class
