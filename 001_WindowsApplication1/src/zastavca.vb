''' <summary>
''' The start screen: plays the music and offers a new game (Form5 installs the OS, then maps
''' and shows Form1) or loading a saved game (Form8 lists the saves, its Button4 loads).
''' </summary>
Public Class zastavca
    Private Sub zastavca_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            If debugMode = False Then mp3.Play()
        Catch
        End Try
        Randomize()
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        Try
            If debugMode = False Then mp3.Stop()
        Catch
        End Try
        Form5.Os_install.Start()
        Form5.Show()
        Hide()
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button2.Click
        Form8.Refreh_Save()
        Form8.Button3.Visible = False
        Form8.ShowDialog(Me)
        ' The dialog's buttons are left hidden; the desktop gets a fresh Form8.
        My.Forms.Form8 = Nothing
        If Form1.Visible Then Hide()
    End Sub

    Private Sub Button3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button3.Click
        Close()
    End Sub
End Class
