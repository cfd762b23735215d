' Under Mono the panels that Form4 shows over its tab list, and CheckBox1 over Label1, stay under
' them (unseen and unclickable): each is raised when shown.
Partial Class Form4
    Private Sub Raise_Shown(sender As Object, e As EventArgs) Handles Panel3.VisibleChanged, Panel5.VisibleChanged, Panel7.VisibleChanged, Panel9.VisibleChanged, MyBase.Shown
        If sender Is Me Then CheckBox1.BringToFront() Else If sender.Visible Then sender.BringToFront()
    End Sub
End Class
