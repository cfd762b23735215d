Imports System.Reflection

' Drives the Terminal's windows on the test's thread as a user would: mouse events, the timers'
' ticks, and the modal dialogs (MsgBox, InputBox) that a step opens.
Public Module Ui
    Public Sub Mouse(ByVal c As Control, ByVal raise As String)
        GetType(Control).GetMethod(raise, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0)})
    End Sub

    Public Sub Pump(ByVal done As Func(Of Boolean))
        Dim limit As Date = Now.AddSeconds(30)
        While Not done() AndAlso Now < limit
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        End While
    End Sub

    ' Runs the step; each dialog it opens gets the next reply typed into its text box, if it has
    ' one, and is accepted. Returns the dialogs' texts.
    Public Function Answer(ByVal stepp As Action, ParamArray replies As String()) As List(Of String)
        Dim seen As New List(Of String), handled As New HashSet(Of Form)
        Dim t As New Timer With {.Interval = 20}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   If Not f.Modal OrElse Not handled.Add(f) Then Continue For
                                   Dim msg As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                   seen.Add(If(msg Is Nothing, f.Text, msg.GetValue(f)))
                                   Dim box As TextBox = f.Controls.OfType(Of TextBox).FirstOrDefault()
                                   If box IsNot Nothing Then box.Text = replies(seen.Count - 1)
                                   If f.AcceptButton IsNot Nothing Then f.AcceptButton.PerformClick() Else f.DialogResult = DialogResult.OK
                               Next
                           End Sub
        t.Start()
        stepp()
        t.Dispose()
        Return seen
    End Function
End Module
