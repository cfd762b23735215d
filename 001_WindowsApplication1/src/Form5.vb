''' <summary>
''' A timer-driven progress window in which each Process tick advances the bar, and at the maximum
''' it updates Form1 and MiveLix_IV, re-enables Form1 and hides itself, while Os_install shows Form1
''' after Map and closes this form.
''' </summary>
Public Class Form5
    ''' <summary>
    ''' Ticks so far: each Process tick adds one, so the bar's Value always equals this count.
    ''' </summary>
    Dim bill As Integer = 0

    Private Sub Os_install_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Os_install.Tick
        Os_install.Stop()
        Form1.Map()
        Form1.Show()
        Me.Close()
    End Sub

    Private Sub Form5_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Process_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Process.Tick
        bill += 1
        ' The ProgressBar rejects a Value above Maximum, so stopping Process at equality below
        ' keeps this assignment in range.
        ProgressBar1.Value = bill
        Me.Select()
        If ProgressBar1.Maximum = ProgressBar1.Value Then
            Form1.activ(3)
            MiveLix_IV.EditTab("", 2, 1, 17, OS.Text)
            Process.Stop()
            Form1.Enabled = True
            Me.Hide()
        End If
    End Sub
End Class
