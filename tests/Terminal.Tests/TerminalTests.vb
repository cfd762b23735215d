' The Terminal's window Form1 and Disk Masters Form9.
Public Class TerminalTests
    Public Sub New()
        GameFolder.Fresh()
    End Sub

    <Fact>
    Public Sub CommandsOpenTheScreensAndTheTaskListFollowsThem()
        ' Uses the default instances, the same ones the buttons open, so their visibility can be
        ' checked.
        Dim forms = WindowsApplication1.My.MyProject.Forms
        Dim main As Form1 = forms.Form1, shop As Form4 = forms.Form4, disk As Form9 = forms.Form9
        main.Show()
        For Each b As Button In {main.Button1, main.Button2, main.Button3, main.Button4}
            b.PerformClick()
        Next
        Assert.True(shop.Visible And disk.Visible And forms.Form3.Visible And forms.Form8.Visible)
        ' The task list shows only the shop and Disk Masters, each with its own number.
        Assert.Equal({"3 Магазин", "4 Диск Мастерс"}, main.ListBox1.Items.Cast(Of String).ToArray())
        shop.Close()
        disk.Close()
        Assert.Empty(main.ListBox1.Items)
        forms.Form3.Close() : forms.Form8.Close() : main.Close()
    End Sub

    ' A second run with nothing left to fix changes no counter.
    <Fact>
    Public Sub DiskMastersRunsToTheEnd()
        Dim disk As New Form9()
        disk.Show()
        ' Starts with counters of 3 and 2. The timer interval of 1 makes the run's ticks come
        ' quickly.
        fixError = 3 : DiskError = 2
        disk.Timer1.Interval = 1
        disk.Button1.PerformClick()
        ' Waits up to 30 seconds until Button1 is enabled again, which ends the run.
        Pump(Function() disk.Button1.Enabled)
        Assert.Equal(0, disk.ProgressBar1.Value)
        Assert.NotEqual("", disk.Label2.Text)
        ' The run lowered the sum of the two counters from 5.
        Assert.True(fixError + DiskError < 5)
        fixError = 0 : DiskError = 0
        disk.Button1.PerformClick()
        Pump(Function() disk.Button1.Enabled)
        Assert.Equal({0, 0}, {fixError, DiskError})
        disk.Close()
    End Sub
End Class
