''' <summary>
''' Runs a timed pass of a progress bar in which randomly chosen slots show status messages and
''' count down the shared DiskError and fixError totals. Button1_Click places one tag per
''' outstanding error on slots 1 to 100 of slotTags, then starts Timer1. Each tick advances the bar
''' one slot and, on a tagged slot, adds a random message to Label2 and decrements the matching
''' total. At 100 the bar resets, Button1 is re-enabled and the timer stops, so a later run can tag
''' whatever remains.
''' </summary>
Public Class Form9

    ''' <summary>
    ''' Form1.Del_PM is called with "4" both here and when the form loads.
    ''' </summary>
    Private Sub Form9_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Form1.Del_PM("4")
    End Sub

    Private Sub Form9_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Form1.Del_PM("4")
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Indexed by progress value and holds "fix", "disk" or nothing; slot 0 is never tagged.
    ''' </summary>
    Dim slotTags(100) As String

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ProgressBar1.Value += 1
        Dim diskMessages(10) As String
        Dim fixMessages(10) As String
        'disk
        diskMessages(0) = "Найдены потеренные файлы: 564 kb"
        diskMessages(1) = "Найдены потеренные файлы: 1062 kb"
        diskMessages(2) = "Найдена часть файла: 23 kb"
        diskMessages(3) = "Найдена часть файла: 220 kb"
        diskMessages(4) = "Удалён ярлык"
        diskMessages(5) = "Удалена пустая папка"
        diskMessages(6) = "Преобразована цепочка файлов"
        diskMessages(7) = "Неверно записанный файл удалён"
        diskMessages(8) = "Файл призрак удалён"
        diskMessages(9) = "Битые кукисы удалены"
        diskMessages(10) = "Очищена папка Tmp"
        'fix
        fixMessages(0) = "Очищен кеш lev2"
        fixMessages(1) = "Очищен кеш lev5"
        fixMessages(2) = "Очищен файл подкачки"
        fixMessages(3) = "Исправлена ошибка FF002-2230"
        fixMessages(4) = "Исправлена ошибка A0001-0000"
        fixMessages(5) = "Очищен дамп 565А _ 5АА"
        fixMessages(6) = "Перезагрузка exe shared"
        fixMessages(7) = "Изменение контроля privat files"
        fixMessages(8) = "Изменение политики публичного ключа"
        fixMessages(9) = "Удалены странные ключи доступа"
        fixMessages(10) = "Фарсирование индексации файлов"
        If slotTags(ProgressBar1.Value) <> "" Then
            If slotTags(ProgressBar1.Value) = "disk" Then
                ' Int(Rnd() * 11) gives 0 to 10, so every message can be picked; the newest
                ' message goes on top.
                Label2.Text = diskMessages(Int(Rnd() * 11)) & vbCr & Label2.Text
                DiskError -= 1
            ElseIf slotTags(ProgressBar1.Value) = "fix" Then
                Label2.Text = fixMessages(Int(Rnd() * 11)) & vbCr & Label2.Text
                fixError -= 1
            End If
        End If
        If ProgressBar1.Value = 100 Then
            ProgressBar1.Value = 0
            Button1.Enabled = True
            Timer1.Stop()
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' A run tags only the errors left now; the last run's tags are already counted.
        ReDim slotTags(100)
        For i As Integer = 1 To fixError
            slotTags(Int(Rnd() * 100) + 1) = "fix"
        Next
        For i As Integer = 1 To DiskError
            ' Disk tags are written after fix tags, so a shared slot becomes "disk". Two picks on
            ' the same slot tag it only once: with fixError 3 and two picks on slot 50, fixError
            ' ends the run at 1.
            slotTags(Int(Rnd() * 100) + 1) = "disk"
        Next
        ' Stays disabled until the tick at 100, so slots cannot be retagged mid-run.
        Button1.Enabled = False
        Timer1.Start()
    End Sub
End Class
