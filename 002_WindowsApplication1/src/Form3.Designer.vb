<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form3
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

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.LinkLabel8 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel9 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel11 = New System.Windows.Forms.LinkLabel()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.La1 = New System.Windows.Forms.Label()
        Me.La2 = New System.Windows.Forms.Label()
        Me.La3 = New System.Windows.Forms.Label()
        Me.La4 = New System.Windows.Forms.Label()
        Me.La5 = New System.Windows.Forms.Label()
        Me.La6 = New System.Windows.Forms.Label()
        Me.La7 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.SteelBlue
        Me.Panel1.Controls.Add(Me.Label35)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(756, 20)
        Me.Panel1.TabIndex = 0
        '
        'Label35
        '
        Me.Label35.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label35.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.White
        Me.Label35.Location = New System.Drawing.Point(734, 3)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(14, 13)
        Me.Label35.TabIndex = 0
        Me.Label35.Text = "Х"
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(8, 28)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(130, 342)
        Me.ListBox1.TabIndex = 1
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.IndianRed
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox2.Location = New System.Drawing.Point(8, 378)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox2.TabIndex = 2
        Me.PictureBox2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox2, "Убрать игрока из команды")
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Label14)
        Me.Panel5.Controls.Add(Me.PictureBox3)
        Me.Panel5.Controls.Add(Me.Button7)
        Me.Panel5.Controls.Add(Me.Button8)
        Me.Panel5.Controls.Add(Me.Button9)
        Me.Panel5.Controls.Add(Me.Button11)
        Me.Panel5.Controls.Add(Me.Button10)
        Me.Panel5.Controls.Add(Me.ListBox2)
        Me.Panel5.Controls.Add(Me.ProgressBar1)
        Me.Panel5.Controls.Add(Me.LinkLabel8)
        Me.Panel5.Controls.Add(Me.LinkLabel9)
        Me.Panel5.Controls.Add(Me.LinkLabel11)
        Me.Panel5.Controls.Add(Me.Label33)
        Me.Panel5.Controls.Add(Me.Label34)
        Me.Panel5.Controls.Add(Me.Label25)
        Me.Panel5.Controls.Add(Me.Label26)
        Me.Panel5.Controls.Add(Me.Label30)
        Me.Panel5.Controls.Add(Me.La1)
        Me.Panel5.Controls.Add(Me.La2)
        Me.Panel5.Controls.Add(Me.La3)
        Me.Panel5.Controls.Add(Me.La4)
        Me.Panel5.Controls.Add(Me.La5)
        Me.Panel5.Controls.Add(Me.La6)
        Me.Panel5.Controls.Add(Me.La7)
        Me.Panel5.Location = New System.Drawing.Point(144, 24)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(604, 384)
        Me.Panel5.TabIndex = 3
        Me.Panel5.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label14.Location = New System.Drawing.Point(4, 4)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(110, 13)
        Me.Label14.TabIndex = 0
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PictureBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox3.Location = New System.Drawing.Point(4, 24)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox3.TabIndex = 1
        Me.PictureBox3.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox3, "атакующее")
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(40, 28)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(110, 24)
        Me.Button7.TabIndex = 2
        Me.Button7.Text = "атакующее"
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(152, 28)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(110, 24)
        Me.Button8.TabIndex = 3
        Me.Button8.Text = "дополнительное"
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(264, 28)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(110, 24)
        Me.Button9.TabIndex = 4
        Me.Button9.Text = "двигательное"
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(376, 28)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(110, 24)
        Me.Button11.TabIndex = 5
        Me.Button11.Text = "доп силовые"
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(488, 28)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(110, 24)
        Me.Button10.TabIndex = 6
        Me.Button10.Text = "защитный"
        '
        'ListBox2
        '
        Me.ListBox2.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.Location = New System.Drawing.Point(4, 60)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(596, 160)
        Me.ListBox2.TabIndex = 7
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(4, 222)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(596, 8)
        Me.ProgressBar1.TabIndex = 8
        Me.ProgressBar1.Visible = False
        '
        'LinkLabel8
        '
        Me.LinkLabel8.AutoSize = True
        Me.LinkLabel8.Location = New System.Drawing.Point(4, 234)
        Me.LinkLabel8.Name = "LinkLabel8"
        Me.LinkLabel8.Size = New System.Drawing.Size(70, 13)
        Me.LinkLabel8.TabIndex = 9
        Me.LinkLabel8.TabStop = True
        Me.LinkLabel8.Text = "Установить"
        '
        'LinkLabel9
        '
        Me.LinkLabel9.AutoSize = True
        Me.LinkLabel9.Location = New System.Drawing.Point(110, 234)
        Me.LinkLabel9.Name = "LinkLabel9"
        Me.LinkLabel9.Size = New System.Drawing.Size(50, 13)
        Me.LinkLabel9.TabIndex = 10
        Me.LinkLabel9.TabStop = True
        Me.LinkLabel9.Text = "Снять"
        '
        'LinkLabel11
        '
        Me.LinkLabel11.AutoSize = True
        Me.LinkLabel11.Location = New System.Drawing.Point(200, 234)
        Me.LinkLabel11.Name = "LinkLabel11"
        Me.LinkLabel11.Size = New System.Drawing.Size(140, 13)
        Me.LinkLabel11.TabIndex = 11
        Me.LinkLabel11.TabStop = True
        Me.LinkLabel11.Text = "Применить оборудование"
        '
        'Label33
        '
        Me.Label33.ForeColor = System.Drawing.Color.Maroon
        Me.Label33.Location = New System.Drawing.Point(4, 254)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(596, 28)
        Me.Label33.TabIndex = 12
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(330, 234)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(100, 13)
        Me.Label34.TabIndex = 13
        Me.Label34.Visible = False
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label25.Location = New System.Drawing.Point(4, 286)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(100, 96)
        Me.Label25.TabIndex = 14
        Me.Label25.Text = "Воля" & Global.Microsoft.VisualBasic.ChrW(13) & "Спас" & Global.Microsoft.VisualBasic.ChrW(13) & "Логика" & Global.Microsoft.VisualBasic.ChrW(13) & "Знание ПК" & Global.Microsoft.VisualBasic.ChrW(13) & "Математика" & Global.Microsoft.VisualBasic.ChrW(13) & "Активность" & Global.Microsoft.VisualBasic.ChrW(13) & "Пасивность"
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label26.Location = New System.Drawing.Point(108, 286)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(40, 96)
        Me.Label26.TabIndex = 15
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Navy
        Me.Label30.Location = New System.Drawing.Point(152, 286)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(40, 96)
        Me.Label30.TabIndex = 16
        '
        'La1 .. La7
        '
        Me.La1.Font = Me.Label26.Font
        Me.La1.Location = New System.Drawing.Point(196, 286)
        Me.La1.Name = "La1"
        Me.La1.Size = New System.Drawing.Size(100, 12)
        Me.La2.Font = Me.Label26.Font
        Me.La2.Location = New System.Drawing.Point(196, 298)
        Me.La2.Name = "La2"
        Me.La2.Size = New System.Drawing.Size(100, 12)
        Me.La3.Font = Me.Label26.Font
        Me.La3.Location = New System.Drawing.Point(196, 310)
        Me.La3.Name = "La3"
        Me.La3.Size = New System.Drawing.Size(100, 12)
        Me.La4.Font = Me.Label26.Font
        Me.La4.Location = New System.Drawing.Point(196, 322)
        Me.La4.Name = "La4"
        Me.La4.Size = New System.Drawing.Size(100, 12)
        Me.La5.Font = Me.Label26.Font
        Me.La5.Location = New System.Drawing.Point(196, 334)
        Me.La5.Name = "La5"
        Me.La5.Size = New System.Drawing.Size(100, 12)
        Me.La6.Font = Me.Label26.Font
        Me.La6.Location = New System.Drawing.Point(196, 346)
        Me.La6.Name = "La6"
        Me.La6.Size = New System.Drawing.Size(100, 12)
        Me.La7.Font = Me.Label26.Font
        Me.La7.Location = New System.Drawing.Point(196, 358)
        Me.La7.Name = "La7"
        Me.La7.Size = New System.Drawing.Size(100, 12)
        '
        'Form3
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.LightGray
        Me.ClientSize = New System.Drawing.Size(756, 412)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Form3"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Оборудование"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents LinkLabel8 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel9 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents La1 As System.Windows.Forms.Label
    Friend WithEvents La2 As System.Windows.Forms.Label
    Friend WithEvents La3 As System.Windows.Forms.Label
    Friend WithEvents La4 As System.Windows.Forms.Label
    Friend WithEvents La5 As System.Windows.Forms.Label
    Friend WithEvents La6 As System.Windows.Forms.Label
    Friend WithEvents La7 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
