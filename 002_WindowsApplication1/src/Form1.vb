' The Terminal's window: its commands open the shop (Form4), Disk Masters (Form9), the equipment
' screen (Form3) and the sector (Form8). The task list shows the open shop and Disk Masters as
' "<id> <name>"; each of them removes its line with Del_PM(id) when it closes.
Public Class Form1

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' A new Rnd sequence at each start, so the files bought get new names.
        Randomize()
    End Sub

    Sub Add_PM(ByVal id As String, ByVal name As String)
        Del_PM(id)
        ListBox1.Items.Add(id & " " & name)
    End Sub

    Sub Del_PM(ByVal id As String)
        For i As Integer = ListBox1.Items.Count - 1 To 0 Step -1
            If Exploid(" ", ListBox1.Items(i), 1) = id Then ListBox1.Items.RemoveAt(i)
        Next
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Form4.Show()
        Add_PM("3", "Магазин")
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Added after Show: Form9_Load itself calls Del_PM("4").
        Form9.Show()
        Add_PM("4", "Диск Мастерс")
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Form3.Show()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Form8.Show()
    End Sub
End Class
