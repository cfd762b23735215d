' The agent card, filled by Module1.piopleSTAT.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Lab01 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Lab02 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Lab03 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Lab04 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Lab05 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Lab06 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Lab07 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(96, 96)
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(120, 12)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(200, 16)
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(120, 32)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(200, 16)
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(120, 52)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(200, 16)
        '
        'PictureBox2
        '
        Me.PictureBox2.Location = New System.Drawing.Point(120, 72)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 120)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 16)
        Me.Label3.Text = "Воля"
        '
        'Lab01
        '
        Me.Lab01.Location = New System.Drawing.Point(110, 120)
        Me.Lab01.Name = "Lab01"
        Me.Lab01.Size = New System.Drawing.Size(100, 16)
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 140)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(96, 16)
        Me.Label4.Text = "Логика"
        '
        'Lab02
        '
        Me.Lab02.Location = New System.Drawing.Point(110, 140)
        Me.Lab02.Name = "Lab02"
        Me.Lab02.Size = New System.Drawing.Size(100, 16)
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(12, 160)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(96, 16)
        Me.Label5.Text = "Знание ПК"
        '
        'Lab03
        '
        Me.Lab03.Location = New System.Drawing.Point(110, 160)
        Me.Lab03.Name = "Lab03"
        Me.Lab03.Size = New System.Drawing.Size(100, 16)
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(12, 180)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(96, 16)
        Me.Label6.Text = "Математика"
        '
        'Lab04
        '
        Me.Lab04.Location = New System.Drawing.Point(110, 180)
        Me.Lab04.Name = "Lab04"
        Me.Lab04.Size = New System.Drawing.Size(100, 16)
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(12, 200)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(96, 16)
        Me.Label7.Text = "Активность"
        '
        'Lab05
        '
        Me.Lab05.Location = New System.Drawing.Point(110, 200)
        Me.Lab05.Name = "Lab05"
        Me.Lab05.Size = New System.Drawing.Size(100, 16)
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(12, 220)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(96, 16)
        Me.Label8.Text = "Пасивность"
        '
        'Lab06
        '
        Me.Lab06.Location = New System.Drawing.Point(110, 220)
        Me.Lab06.Name = "Lab06"
        Me.Lab06.Size = New System.Drawing.Size(100, 16)
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(12, 240)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(96, 16)
        Me.Label9.Text = "Спас"
        '
        'Lab07
        '
        Me.Lab07.Location = New System.Drawing.Point(110, 240)
        Me.Lab07.Name = "Lab07"
        Me.Lab07.Size = New System.Drawing.Size(100, 16)
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(12, 264)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(60, 20)
        Me.TextBox1.ReadOnly = True
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(80, 267)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 16)
        '
        'Form2
        '
        Me.ClientSize = New System.Drawing.Size(330, 300)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Lab07)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Lab06)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Lab05)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Lab04)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Lab03)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Lab02)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Lab01)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.PictureBox1)
        Me.Name = "Form2"
        Me.Text = "Агент"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Lab01 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Lab02 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Lab03 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Lab04 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Lab05 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Lab06 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Lab07 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
