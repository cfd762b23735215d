<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form7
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
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.PictureBox01 = New System.Windows.Forms.PictureBox()
        Me.PictureBox02 = New System.Windows.Forms.PictureBox()
        Me.PictureBox03 = New System.Windows.Forms.PictureBox()
        Me.PictureBox04 = New System.Windows.Forms.PictureBox()
        Me.PictureBox05 = New System.Windows.Forms.PictureBox()
        Me.PictureBox06 = New System.Windows.Forms.PictureBox()
        Me.PictureBox07 = New System.Windows.Forms.PictureBox()
        Me.PictureBox08 = New System.Windows.Forms.PictureBox()
        Me.PictureBox001 = New System.Windows.Forms.PictureBox()
        Me.PictureBox002 = New System.Windows.Forms.PictureBox()
        Me.PictureBox003 = New System.Windows.Forms.PictureBox()
        Me.PictureBox004 = New System.Windows.Forms.PictureBox()
        Me.PictureBox005 = New System.Windows.Forms.PictureBox()
        Me.PictureBox006 = New System.Windows.Forms.PictureBox()
        Me.PictureBox007 = New System.Windows.Forms.PictureBox()
        Me.PictureBox008 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.PictureBox11 = New System.Windows.Forms.PictureBox()
        Me.PictureBox12 = New System.Windows.Forms.PictureBox()
        Me.PictureBox13 = New System.Windows.Forms.PictureBox()
        Me.PictureBox14 = New System.Windows.Forms.PictureBox()
        Me.PictureBox15 = New System.Windows.Forms.PictureBox()
        Me.PictureBox16 = New System.Windows.Forms.PictureBox()
        Me.PictureBox17 = New System.Windows.Forms.PictureBox()
        Me.PictureBox18 = New System.Windows.Forms.PictureBox()
        Me.PictureBox19 = New System.Windows.Forms.PictureBox()
        Me.PictureBox20 = New System.Windows.Forms.PictureBox()
        Me.PictureBox21 = New System.Windows.Forms.PictureBox()
        Me.PictureBox22 = New System.Windows.Forms.PictureBox()
        Me.PictureBox23 = New System.Windows.Forms.PictureBox()
        Me.PictureBox24 = New System.Windows.Forms.PictureBox()
        Me.PictureBox25 = New System.Windows.Forms.PictureBox()
        Me.PictureBox26 = New System.Windows.Forms.PictureBox()
        Me.PictureBox27 = New System.Windows.Forms.PictureBox()
        Me.PictureBox28 = New System.Windows.Forms.PictureBox()
        Me.PictureBox29 = New System.Windows.Forms.PictureBox()
        Me.PictureBox30 = New System.Windows.Forms.PictureBox()
        Me.PictureBox31 = New System.Windows.Forms.PictureBox()
        Me.PictureBox32 = New System.Windows.Forms.PictureBox()
        Me.PictureBox33 = New System.Windows.Forms.PictureBox()
        Me.PictureBox34 = New System.Windows.Forms.PictureBox()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton14 = New System.Windows.Forms.RadioButton()
        Me.RadioButton13 = New System.Windows.Forms.RadioButton()
        Me.RadioButton12 = New System.Windows.Forms.RadioButton()
        Me.RadioButton11 = New System.Windows.Forms.RadioButton()
        Me.RadioButton10 = New System.Windows.Forms.RadioButton()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(260, 130)
        Me.Label3.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label4.Location = New System.Drawing.Point(318, 12)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(260, 130)
        Me.Label4.TabIndex = 1
        '
        'PictureBox01
        '
        Me.PictureBox01.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox01.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox01.Location = New System.Drawing.Point(12, 146)
        Me.PictureBox01.Name = "PictureBox01"
        Me.PictureBox01.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox01.Visible = False
        '
        'PictureBox02
        '
        Me.PictureBox02.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox02.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox02.Location = New System.Drawing.Point(40, 146)
        Me.PictureBox02.Name = "PictureBox02"
        Me.PictureBox02.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox02.Visible = False
        '
        'PictureBox03
        '
        Me.PictureBox03.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox03.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox03.Location = New System.Drawing.Point(68, 146)
        Me.PictureBox03.Name = "PictureBox03"
        Me.PictureBox03.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox03.Visible = False
        '
        'PictureBox04
        '
        Me.PictureBox04.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox04.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox04.Location = New System.Drawing.Point(96, 146)
        Me.PictureBox04.Name = "PictureBox04"
        Me.PictureBox04.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox04.Visible = False
        '
        'PictureBox05
        '
        Me.PictureBox05.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox05.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox05.Location = New System.Drawing.Point(124, 146)
        Me.PictureBox05.Name = "PictureBox05"
        Me.PictureBox05.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox05.Visible = False
        '
        'PictureBox06
        '
        Me.PictureBox06.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox06.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox06.Location = New System.Drawing.Point(152, 146)
        Me.PictureBox06.Name = "PictureBox06"
        Me.PictureBox06.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox06.Visible = False
        '
        'PictureBox07
        '
        Me.PictureBox07.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox07.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox07.Location = New System.Drawing.Point(180, 146)
        Me.PictureBox07.Name = "PictureBox07"
        Me.PictureBox07.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox07.Visible = False
        '
        'PictureBox08
        '
        Me.PictureBox08.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox08.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox08.Location = New System.Drawing.Point(208, 146)
        Me.PictureBox08.Name = "PictureBox08"
        Me.PictureBox08.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox08.Visible = False
        '
        'PictureBox001
        '
        Me.PictureBox001.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox001.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox001.Location = New System.Drawing.Point(318, 146)
        Me.PictureBox001.Name = "PictureBox001"
        Me.PictureBox001.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox001.Visible = False
        '
        'PictureBox002
        '
        Me.PictureBox002.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox002.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox002.Location = New System.Drawing.Point(346, 146)
        Me.PictureBox002.Name = "PictureBox002"
        Me.PictureBox002.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox002.Visible = False
        '
        'PictureBox003
        '
        Me.PictureBox003.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox003.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox003.Location = New System.Drawing.Point(374, 146)
        Me.PictureBox003.Name = "PictureBox003"
        Me.PictureBox003.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox003.Visible = False
        '
        'PictureBox004
        '
        Me.PictureBox004.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox004.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox004.Location = New System.Drawing.Point(402, 146)
        Me.PictureBox004.Name = "PictureBox004"
        Me.PictureBox004.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox004.Visible = False
        '
        'PictureBox005
        '
        Me.PictureBox005.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox005.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox005.Location = New System.Drawing.Point(430, 146)
        Me.PictureBox005.Name = "PictureBox005"
        Me.PictureBox005.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox005.Visible = False
        '
        'PictureBox006
        '
        Me.PictureBox006.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox006.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox006.Location = New System.Drawing.Point(458, 146)
        Me.PictureBox006.Name = "PictureBox006"
        Me.PictureBox006.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox006.Visible = False
        '
        'PictureBox007
        '
        Me.PictureBox007.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox007.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox007.Location = New System.Drawing.Point(486, 146)
        Me.PictureBox007.Name = "PictureBox007"
        Me.PictureBox007.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox007.Visible = False
        '
        'PictureBox008
        '
        Me.PictureBox008.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox008.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox008.Location = New System.Drawing.Point(514, 146)
        Me.PictureBox008.Name = "PictureBox008"
        Me.PictureBox008.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox008.Visible = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 180)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 15)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Атака"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.Location = New System.Drawing.Point(148, 180)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 15)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Защита"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.RadioButton5)
        Me.Panel1.Controls.Add(Me.RadioButton4)
        Me.Panel1.Controls.Add(Me.RadioButton3)
        Me.Panel1.Controls.Add(Me.RadioButton2)
        Me.Panel1.Controls.Add(Me.RadioButton1)
        Me.Panel1.Location = New System.Drawing.Point(12, 198)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(120, 118)
        Me.Panel1.TabIndex = 4
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(8, 6)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(90, 17)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Зона 1"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(8, 28)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(90, 17)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.Text = "Зона 2"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(8, 50)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(90, 17)
        Me.RadioButton3.TabIndex = 2
        Me.RadioButton3.Text = "Зона 3"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(8, 72)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(90, 17)
        Me.RadioButton4.TabIndex = 3
        Me.RadioButton4.Text = "Зона 4"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Location = New System.Drawing.Point(8, 94)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(90, 17)
        Me.RadioButton5.TabIndex = 4
        Me.RadioButton5.Text = "Зона 5"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.RadioButton10)
        Me.Panel4.Controls.Add(Me.RadioButton11)
        Me.Panel4.Controls.Add(Me.RadioButton12)
        Me.Panel4.Controls.Add(Me.RadioButton13)
        Me.Panel4.Controls.Add(Me.RadioButton14)
        Me.Panel4.Location = New System.Drawing.Point(148, 198)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(120, 118)
        Me.Panel4.TabIndex = 5
        '
        'RadioButton14
        '
        Me.RadioButton14.AutoSize = True
        Me.RadioButton14.Checked = True
        Me.RadioButton14.Location = New System.Drawing.Point(8, 6)
        Me.RadioButton14.Name = "RadioButton14"
        Me.RadioButton14.Size = New System.Drawing.Size(90, 17)
        Me.RadioButton14.TabIndex = 0
        Me.RadioButton14.TabStop = True
        Me.RadioButton14.Text = "Зона 1"
        Me.RadioButton14.UseVisualStyleBackColor = True
        '
        'RadioButton13
        '
        Me.RadioButton13.AutoSize = True
        Me.RadioButton13.Location = New System.Drawing.Point(8, 28)
        Me.RadioButton13.Name = "RadioButton13"
        Me.RadioButton13.Size = New System.Drawing.Size(90, 17)
        Me.RadioButton13.TabIndex = 1
        Me.RadioButton13.Text = "Зона 2"
        Me.RadioButton13.UseVisualStyleBackColor = True
        '
        'RadioButton12
        '
        Me.RadioButton12.AutoSize = True
        Me.RadioButton12.Location = New System.Drawing.Point(8, 50)
        Me.RadioButton12.Name = "RadioButton12"
        Me.RadioButton12.Size = New System.Drawing.Size(90, 17)
        Me.RadioButton12.TabIndex = 2
        Me.RadioButton12.Text = "Зона 3"
        Me.RadioButton12.UseVisualStyleBackColor = True
        '
        'RadioButton11
        '
        Me.RadioButton11.AutoSize = True
        Me.RadioButton11.Location = New System.Drawing.Point(8, 72)
        Me.RadioButton11.Name = "RadioButton11"
        Me.RadioButton11.Size = New System.Drawing.Size(90, 17)
        Me.RadioButton11.TabIndex = 3
        Me.RadioButton11.Text = "Зона 4"
        Me.RadioButton11.UseVisualStyleBackColor = True
        '
        'RadioButton10
        '
        Me.RadioButton10.AutoSize = True
        Me.RadioButton10.Location = New System.Drawing.Point(8, 94)
        Me.RadioButton10.Name = "RadioButton10"
        Me.RadioButton10.Size = New System.Drawing.Size(90, 17)
        Me.RadioButton10.TabIndex = 4
        Me.RadioButton10.Text = "Зона 5"
        Me.RadioButton10.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1.Location = New System.Drawing.Point(12, 324)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(120, 30)
        Me.Button1.TabIndex = 6
        Me.Button1.Text = "Атаковать"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button2.Location = New System.Drawing.Point(148, 324)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(120, 30)
        Me.Button2.TabIndex = 7
        Me.Button2.Text = "Выйти из боя"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FlowLayoutPanel1.Controls.Add(Me.PictureBox4)
        Me.FlowLayoutPanel1.Controls.Add(Me.PictureBox5)
        Me.FlowLayoutPanel1.Controls.Add(Me.PictureBox6)
        Me.FlowLayoutPanel1.Controls.Add(Me.PictureBox7)
        Me.FlowLayoutPanel1.Controls.Add(Me.PictureBox8)
        Me.FlowLayoutPanel1.Controls.Add(Me.PictureBox9)
        Me.FlowLayoutPanel1.Controls.Add(Me.PictureBox10)
        Me.FlowLayoutPanel1.Controls.Add(Me.PictureBox11)
        Me.FlowLayoutPanel1.Controls.Add(Me.PictureBox12)
        Me.FlowLayoutPanel1.Controls.Add(Me.PictureBox13)
        Me.FlowLayoutPanel1.Controls.Add(Me.PictureBox14)
        Me.FlowLayoutPanel1.Controls.Add(Me.PictureBox15)
        Me.FlowLayoutPanel1.Controls.Add(Me.PictureBox16)
        Me.FlowLayoutPanel1.Controls.Add(Me.PictureBox17)
        Me.FlowLayoutPanel1.Controls.Add(Me.PictureBox18)
        Me.FlowLayoutPanel1.Controls.Add(Me.PictureBox19)
        Me.FlowLayoutPanel1.Controls.Add(Me.PictureBox20)
        Me.FlowLayoutPanel1.Controls.Add(Me.PictureBox21)
        Me.FlowLayoutPanel1.Controls.Add(Me.PictureBox22)
        Me.FlowLayoutPanel1.Controls.Add(Me.PictureBox23)
        Me.FlowLayoutPanel1.Controls.Add(Me.PictureBox24)
        Me.FlowLayoutPanel1.Controls.Add(Me.PictureBox25)
        Me.FlowLayoutPanel1.Controls.Add(Me.PictureBox26)
        Me.FlowLayoutPanel1.Controls.Add(Me.PictureBox27)
        Me.FlowLayoutPanel1.Controls.Add(Me.PictureBox28)
        Me.FlowLayoutPanel1.Controls.Add(Me.PictureBox29)
        Me.FlowLayoutPanel1.Controls.Add(Me.PictureBox30)
        Me.FlowLayoutPanel1.Controls.Add(Me.PictureBox31)
        Me.FlowLayoutPanel1.Controls.Add(Me.PictureBox32)
        Me.FlowLayoutPanel1.Controls.Add(Me.PictureBox33)
        Me.FlowLayoutPanel1.Controls.Add(Me.PictureBox34)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(318, 180)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(270, 196)
        Me.FlowLayoutPanel1.TabIndex = 8
        '
        'PictureBox4
        '
        Me.PictureBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox4.Visible = False
        '
        'PictureBox5
        '
        Me.PictureBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox5.Visible = False
        '
        'PictureBox6
        '
        Me.PictureBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox6.Visible = False
        '
        'PictureBox7
        '
        Me.PictureBox7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox7.Visible = False
        '
        'PictureBox8
        '
        Me.PictureBox8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox8.Visible = False
        '
        'PictureBox9
        '
        Me.PictureBox9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox9.Visible = False
        '
        'PictureBox10
        '
        Me.PictureBox10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox10.Visible = False
        '
        'PictureBox11
        '
        Me.PictureBox11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox11.Visible = False
        '
        'PictureBox12
        '
        Me.PictureBox12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox12.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox12.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox12.Visible = False
        '
        'PictureBox13
        '
        Me.PictureBox13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox13.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox13.Name = "PictureBox13"
        Me.PictureBox13.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox13.Visible = False
        '
        'PictureBox14
        '
        Me.PictureBox14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox14.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox14.Name = "PictureBox14"
        Me.PictureBox14.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox14.Visible = False
        '
        'PictureBox15
        '
        Me.PictureBox15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox15.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox15.Name = "PictureBox15"
        Me.PictureBox15.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox15.Visible = False
        '
        'PictureBox16
        '
        Me.PictureBox16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox16.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox16.Name = "PictureBox16"
        Me.PictureBox16.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox16.Visible = False
        '
        'PictureBox17
        '
        Me.PictureBox17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox17.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox17.Name = "PictureBox17"
        Me.PictureBox17.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox17.Visible = False
        '
        'PictureBox18
        '
        Me.PictureBox18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox18.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox18.Name = "PictureBox18"
        Me.PictureBox18.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox18.Visible = False
        '
        'PictureBox19
        '
        Me.PictureBox19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox19.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox19.Name = "PictureBox19"
        Me.PictureBox19.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox19.Visible = False
        '
        'PictureBox20
        '
        Me.PictureBox20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox20.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox20.Name = "PictureBox20"
        Me.PictureBox20.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox20.Visible = False
        '
        'PictureBox21
        '
        Me.PictureBox21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox21.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox21.Name = "PictureBox21"
        Me.PictureBox21.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox21.Visible = False
        '
        'PictureBox22
        '
        Me.PictureBox22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox22.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox22.Name = "PictureBox22"
        Me.PictureBox22.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox22.Visible = False
        '
        'PictureBox23
        '
        Me.PictureBox23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox23.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox23.Name = "PictureBox23"
        Me.PictureBox23.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox23.Visible = False
        '
        'PictureBox24
        '
        Me.PictureBox24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox24.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox24.Name = "PictureBox24"
        Me.PictureBox24.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox24.Visible = False
        '
        'PictureBox25
        '
        Me.PictureBox25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox25.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox25.Name = "PictureBox25"
        Me.PictureBox25.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox25.Visible = False
        '
        'PictureBox26
        '
        Me.PictureBox26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox26.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox26.Name = "PictureBox26"
        Me.PictureBox26.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox26.Visible = False
        '
        'PictureBox27
        '
        Me.PictureBox27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox27.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox27.Name = "PictureBox27"
        Me.PictureBox27.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox27.Visible = False
        '
        'PictureBox28
        '
        Me.PictureBox28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox28.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox28.Name = "PictureBox28"
        Me.PictureBox28.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox28.Visible = False
        '
        'PictureBox29
        '
        Me.PictureBox29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox29.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox29.Name = "PictureBox29"
        Me.PictureBox29.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox29.Visible = False
        '
        'PictureBox30
        '
        Me.PictureBox30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox30.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox30.Name = "PictureBox30"
        Me.PictureBox30.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox30.Visible = False
        '
        'PictureBox31
        '
        Me.PictureBox31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox31.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox31.Name = "PictureBox31"
        Me.PictureBox31.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox31.Visible = False
        '
        'PictureBox32
        '
        Me.PictureBox32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox32.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox32.Name = "PictureBox32"
        Me.PictureBox32.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox32.Visible = False
        '
        'PictureBox33
        '
        Me.PictureBox33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox33.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox33.Name = "PictureBox33"
        Me.PictureBox33.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox33.Visible = False
        '
        'PictureBox34
        '
        Me.PictureBox34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox34.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox34.Name = "PictureBox34"
        Me.PictureBox34.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox34.Visible = False
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label5.Location = New System.Drawing.Point(318, 380)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(270, 18)
        Me.Label5.TabIndex = 9
        '
        'Timer1
        '
        Me.Timer1.Interval = 3000
        '
        'Form7
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(600, 406)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox008)
        Me.Controls.Add(Me.PictureBox007)
        Me.Controls.Add(Me.PictureBox006)
        Me.Controls.Add(Me.PictureBox005)
        Me.Controls.Add(Me.PictureBox004)
        Me.Controls.Add(Me.PictureBox003)
        Me.Controls.Add(Me.PictureBox002)
        Me.Controls.Add(Me.PictureBox001)
        Me.Controls.Add(Me.PictureBox08)
        Me.Controls.Add(Me.PictureBox07)
        Me.Controls.Add(Me.PictureBox06)
        Me.Controls.Add(Me.PictureBox05)
        Me.Controls.Add(Me.PictureBox04)
        Me.Controls.Add(Me.PictureBox03)
        Me.Controls.Add(Me.PictureBox02)
        Me.Controls.Add(Me.PictureBox01)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.ControlBox = False
        Me.Name = "Form7"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Сражение"
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox11 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox12 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox13 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox14 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox15 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox16 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox17 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox18 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox19 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox20 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox21 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox22 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox23 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox24 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox25 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox26 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
End Class
