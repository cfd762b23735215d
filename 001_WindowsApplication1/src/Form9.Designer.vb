<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form9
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ПроверитьСчётToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Killdir = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ОткрытьДиректориюToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem22 = New System.Windows.Forms.ToolStripMenuItem()
        Me.dir_TIMER = New System.Windows.Forms.Timer(Me.components)
        Me.Fortuna = New System.Windows.Forms.Timer(Me.components)
        Me.worker = New System.Windows.Forms.Timer(Me.components)
        Me.Viwer = New System.Windows.Forms.Timer(Me.components)
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.LinkLabel10 = New System.Windows.Forms.LinkLabel()
        Me.ListBox3 = New System.Windows.Forms.ListBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.LinkLabel13 = New System.Windows.Forms.LinkLabel()
        Me.ComboBox7 = New System.Windows.Forms.ComboBox()
        Me.ComboBox8 = New System.Windows.Forms.ComboBox()
        Me.ComboBox9 = New System.Windows.Forms.ComboBox()
        Me.ComboBox10 = New System.Windows.Forms.ComboBox()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.LinkLabel19 = New System.Windows.Forms.LinkLabel()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.LinkLabel5 = New System.Windows.Forms.LinkLabel()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.TreeView2 = New System.Windows.Forms.TreeView()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.ListBox5 = New System.Windows.Forms.ListBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.LinkLabel18 = New System.Windows.Forms.LinkLabel()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.LinkLabel9 = New System.Windows.Forms.LinkLabel()
        Me.CheckBox11 = New System.Windows.Forms.CheckBox()
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBox6 = New System.Windows.Forms.ComboBox()
        Me.ComboBox11 = New System.Windows.Forms.ComboBox()
        Me.ComboBox12 = New System.Windows.Forms.ComboBox()
        Me.LinkLabel17 = New System.Windows.Forms.LinkLabel()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.LinkLabel16 = New System.Windows.Forms.LinkLabel()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.LinkLabel6 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel7 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel8 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel14 = New System.Windows.Forms.LinkLabel()
        Me.ListBox4 = New System.Windows.Forms.ListBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.LinkLabel11 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel12 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel15 = New System.Windows.Forms.LinkLabel()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel4 = New System.Windows.Forms.LinkLabel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.TreeView1 = New System.Windows.Forms.TreeView()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.Killdir.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ImageList1
        '
        Me.ImageList1.Images.Add(Global.WindowsApplication1.My.Resources.Resources.red_0101)
        Me.ImageList1.Images.Add(Global.WindowsApplication1.My.Resources.Resources.gren_0101)
        Me.ImageList1.Images.Add(Global.WindowsApplication1.My.Resources.Resources.gear)
        '
        'ImageList2
        '
        Me.ImageList2.Images.Add(Global.WindowsApplication1.My.Resources.Resources.red_0101)
        Me.ImageList2.Images.Add(Global.WindowsApplication1.My.Resources.Resources.view_remove)
        Me.ImageList2.Images.Add(Global.WindowsApplication1.My.Resources.Resources.gren_0101)
        Me.ImageList2.Images.Add(Global.WindowsApplication1.My.Resources.Resources.blu_0101)
        Me.ImageList2.Images.Add(Global.WindowsApplication1.My.Resources.Resources.bookmark)
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ПроверитьСчётToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Text = "Купить"
        '
        'ПроверитьСчётToolStripMenuItem
        '
        Me.ПроверитьСчётToolStripMenuItem.Name = "ПроверитьСчётToolStripMenuItem"
        Me.ПроверитьСчётToolStripMenuItem.Text = "Проверить счёт"
        '
        'Killdir
        '
        Me.Killdir.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ОткрытьДиректориюToolStripMenuItem, Me.ToolStripMenuItem22})
        Me.Killdir.Name = "Killdir"
        '
        'ОткрытьДиректориюToolStripMenuItem
        '
        Me.ОткрытьДиректориюToolStripMenuItem.Name = "ОткрытьДиректориюToolStripMenuItem"
        Me.ОткрытьДиректориюToolStripMenuItem.Text = "Открыть директорию"
        '
        'ToolStripMenuItem22
        '
        Me.ToolStripMenuItem22.Name = "ToolStripMenuItem22"
        Me.ToolStripMenuItem22.Text = "Удалить директорию"
        '
        'dir_TIMER
        '
        Me.dir_TIMER.Interval = 1000
        '
        'Fortuna
        '
        Me.Fortuna.Interval = 60000
        '
        'worker
        '
        Me.worker.Interval = 1000
        '
        'Viwer
        '
        Me.Viwer.Enabled = True
        Me.Viwer.Interval = 5000
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.TextBox10)
        Me.Panel2.Controls.Add(Me.TextBox11)
        Me.Panel2.Controls.Add(Me.Button10)
        Me.Panel2.Controls.Add(Me.Button11)
        Me.Panel2.Controls.Add(Me.LinkLabel10)
        Me.Panel2.Controls.Add(Me.ListBox3)
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Visible = False
        Me.Panel2.Location = New System.Drawing.Point(330, 150)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(480, 170)
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(10, 30)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(200, 20)
        '
        'TextBox11
        '
        Me.TextBox11.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TextBox11.Location = New System.Drawing.Point(10, 70)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(200, 20)
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(10, 110)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(90, 28)
        Me.Button10.Text = "OK"
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(110, 110)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(90, 28)
        Me.Button11.Text = "Отмена"
        '
        'LinkLabel10
        '
        Me.LinkLabel10.AutoSize = True
        Me.LinkLabel10.Location = New System.Drawing.Point(10, 145)
        Me.LinkLabel10.Name = "LinkLabel10"
        Me.LinkLabel10.Text = "Сохранённые пароли"
        '
        'ListBox3
        '
        Me.ListBox3.Visible = False
        Me.ListBox3.Location = New System.Drawing.Point(230, 10)
        Me.ListBox3.Name = "ListBox3"
        Me.ListBox3.Size = New System.Drawing.Size(240, 150)
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.TextBox3)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.TextBox4)
        Me.Panel1.Controls.Add(Me.TextBox5)
        Me.Panel1.Controls.Add(Me.ComboBox2)
        Me.Panel1.Controls.Add(Me.LinkLabel13)
        Me.Panel1.Controls.Add(Me.ComboBox7)
        Me.Panel1.Controls.Add(Me.ComboBox8)
        Me.Panel1.Controls.Add(Me.ComboBox9)
        Me.Panel1.Controls.Add(Me.ComboBox10)
        Me.Panel1.Controls.Add(Me.Button12)
        Me.Panel1.Controls.Add(Me.LinkLabel19)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.Button8)
        Me.Panel1.Controls.Add(Me.Button9)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Visible = False
        Me.Panel1.Location = New System.Drawing.Point(130, 74)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(640, 400)
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(10, 10)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(200, 20)
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(215, 13)
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "+1c"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(10, 40)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(200, 20)
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(10, 70)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(200, 20)
        '
        'ComboBox2
        '
        Me.ComboBox2.Location = New System.Drawing.Point(10, 100)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(200, 21)
        '
        'LinkLabel13
        '
        Me.LinkLabel13.AutoSize = True
        Me.LinkLabel13.Location = New System.Drawing.Point(215, 103)
        Me.LinkLabel13.Name = "LinkLabel13"
        Me.LinkLabel13.Text = "?"
        '
        'ComboBox7
        '
        Me.ComboBox7.Location = New System.Drawing.Point(10, 140)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.Size = New System.Drawing.Size(450, 21)
        '
        'ComboBox8
        '
        Me.ComboBox8.Location = New System.Drawing.Point(10, 170)
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.Size = New System.Drawing.Size(450, 21)
        '
        'ComboBox9
        '
        Me.ComboBox9.Location = New System.Drawing.Point(10, 200)
        Me.ComboBox9.Name = "ComboBox9"
        Me.ComboBox9.Size = New System.Drawing.Size(450, 21)
        '
        'ComboBox10
        '
        Me.ComboBox10.Location = New System.Drawing.Point(10, 230)
        Me.ComboBox10.Name = "ComboBox10"
        Me.ComboBox10.Size = New System.Drawing.Size(450, 21)
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(10, 265)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(150, 28)
        Me.Button12.Text = "Установить детали"
        '
        'LinkLabel19
        '
        Me.LinkLabel19.AutoSize = True
        Me.LinkLabel19.Location = New System.Drawing.Point(170, 272)
        Me.LinkLabel19.Name = "LinkLabel19"
        Me.LinkLabel19.Text = "Итог"
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(10, 305)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(450, 16)
        Me.Label17.Text = "Сервер не собран"
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(10, 335)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(150, 28)
        Me.Button8.Text = "Сохранить сервер"
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(170, 335)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(100, 28)
        Me.Button9.Text = "Закрыть"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Visible = False
        Me.TabControl1.Location = New System.Drawing.Point(130, 74)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Size = New System.Drawing.Size(640, 440)
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label29)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.ComboBox1)
        Me.TabPage1.Controls.Add(Me.LinkLabel5)
        Me.TabPage1.Controls.Add(Me.TextBox1)
        Me.TabPage1.Controls.Add(Me.TextBox2)
        Me.TabPage1.Controls.Add(Me.CheckBox1)
        Me.TabPage1.Controls.Add(Me.CheckBox2)
        Me.TabPage1.Controls.Add(Me.ComboBox5)
        Me.TabPage1.Controls.Add(Me.TreeView2)
        Me.TabPage1.Controls.Add(Me.RadioButton3)
        Me.TabPage1.Controls.Add(Me.RadioButton4)
        Me.TabPage1.Controls.Add(Me.RadioButton5)
        Me.TabPage1.Controls.Add(Me.ListBox5)
        Me.TabPage1.Controls.Add(Me.Label48)
        Me.TabPage1.Controls.Add(Me.LinkLabel18)
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.UseVisualStyleBackColor = True
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Text = "Директория"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.RadioButton1)
        Me.TabPage2.Controls.Add(Me.RadioButton2)
        Me.TabPage2.Controls.Add(Me.CheckBox6)
        Me.TabPage2.Controls.Add(Me.CheckBox7)
        Me.TabPage2.Controls.Add(Me.CheckBox8)
        Me.TabPage2.Controls.Add(Me.CheckBox9)
        Me.TabPage2.Controls.Add(Me.CheckBox10)
        Me.TabPage2.Controls.Add(Me.ComboBox4)
        Me.TabPage2.Controls.Add(Me.LinkLabel9)
        Me.TabPage2.Controls.Add(Me.CheckBox11)
        Me.TabPage2.Controls.Add(Me.NumericUpDown2)
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.UseVisualStyleBackColor = True
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Text = "Сайт"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.ComboBox6)
        Me.TabPage3.Controls.Add(Me.ComboBox11)
        Me.TabPage3.Controls.Add(Me.ComboBox12)
        Me.TabPage3.Controls.Add(Me.LinkLabel17)
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.UseVisualStyleBackColor = True
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Text = "Материалы"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.ListBox2)
        Me.TabPage4.Controls.Add(Me.TextBox6)
        Me.TabPage4.Controls.Add(Me.Label13)
        Me.TabPage4.Controls.Add(Me.Label14)
        Me.TabPage4.Controls.Add(Me.LinkLabel16)
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.UseVisualStyleBackColor = True
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Text = "MySQL"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.ComboBox3)
        Me.TabPage5.Controls.Add(Me.TextBox7)
        Me.TabPage5.Controls.Add(Me.TextBox8)
        Me.TabPage5.Controls.Add(Me.TextBox9)
        Me.TabPage5.Controls.Add(Me.CheckBox3)
        Me.TabPage5.Controls.Add(Me.CheckBox4)
        Me.TabPage5.Controls.Add(Me.CheckBox5)
        Me.TabPage5.Controls.Add(Me.NumericUpDown1)
        Me.TabPage5.Controls.Add(Me.LinkLabel6)
        Me.TabPage5.Controls.Add(Me.LinkLabel7)
        Me.TabPage5.Controls.Add(Me.LinkLabel8)
        Me.TabPage5.Controls.Add(Me.LinkLabel14)
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.UseVisualStyleBackColor = True
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Text = "FTP"
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.ListBox4)
        Me.TabPage6.Controls.Add(Me.Label33)
        Me.TabPage6.Controls.Add(Me.LinkLabel11)
        Me.TabPage6.Controls.Add(Me.LinkLabel12)
        Me.TabPage6.Controls.Add(Me.LinkLabel15)
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.UseVisualStyleBackColor = True
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Text = "Почта"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(8, 10)
        Me.Label29.Name = "Label29"
        Me.Label29.Text = "Директория:"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(90, 10)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(200, 16)
        Me.Label6.Text = ""
        '
        'ComboBox1
        '
        Me.ComboBox1.Location = New System.Drawing.Point(8, 35)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(180, 21)
        '
        'LinkLabel5
        '
        Me.LinkLabel5.AutoSize = True
        Me.LinkLabel5.Location = New System.Drawing.Point(195, 38)
        Me.LinkLabel5.Name = "LinkLabel5"
        Me.LinkLabel5.Text = "Сотрудники"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(8, 65)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(180, 20)
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(8, 95)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(180, 20)
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(8, 125)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Text = "Учётная запись отключена"
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(8, 150)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Text = "Дополнительно"
        '
        'ComboBox5
        '
        Me.ComboBox5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox5.Items.AddRange(New Object() {"1. Кардер: производство картона", "2. Кардер: продажа картона", "3. Вирьмекер: создание вирусов", "4. Вирьмекер: распространение вирусов", "5. Крэкер: создание креков", "6. Крэкер: продажа креков", "7. Вор-одиночка", "8. Террорист", "9. ДДоС атака", "10. Hacker-war", "11. Промышленный шпион", "12. Hacker pro"})
        Me.ComboBox5.Location = New System.Drawing.Point(300, 35)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(320, 21)
        '
        'TreeView2
        '
        Me.TreeView2.Location = New System.Drawing.Point(300, 65)
        Me.TreeView2.Name = "TreeView2"
        Me.TreeView2.Size = New System.Drawing.Size(320, 130)
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Checked = True
        Me.RadioButton3.Location = New System.Drawing.Point(300, 205)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Text = "Троян"
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(300, 228)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Text = "Червь"
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Location = New System.Drawing.Point(300, 251)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Text = "Злобный вирус"
        '
        'ListBox5
        '
        Me.ListBox5.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.ListBox5.Location = New System.Drawing.Point(8, 180)
        Me.ListBox5.Name = "ListBox5"
        Me.ListBox5.Size = New System.Drawing.Size(285, 190)
        '
        'Label48
        '
        Me.Label48.Location = New System.Drawing.Point(300, 280)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(320, 60)
        Me.Label48.Text = ""
        '
        'LinkLabel18
        '
        Me.LinkLabel18.AutoSize = True
        Me.LinkLabel18.Location = New System.Drawing.Point(300, 345)
        Me.LinkLabel18.Name = "LinkLabel18"
        Me.LinkLabel18.Text = "www.vbstreets.ru"
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(8, 10)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Text = "Сайт отключен"
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(8, 35)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Text = "Сайт включен"
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.Location = New System.Drawing.Point(8, 70)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Text = "PHP"
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.Location = New System.Drawing.Point(8, 95)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Text = "Global переменные"
        '
        'CheckBox8
        '
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.Location = New System.Drawing.Point(8, 120)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Text = "Safe mode"
        '
        'CheckBox9
        '
        Me.CheckBox9.AutoSize = True
        Me.CheckBox9.Location = New System.Drawing.Point(8, 145)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Text = "XML"
        '
        'CheckBox10
        '
        Me.CheckBox10.AutoSize = True
        Me.CheckBox10.Location = New System.Drawing.Point(8, 170)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Text = "MySQL"
        '
        'ComboBox4
        '
        Me.ComboBox4.Location = New System.Drawing.Point(120, 168)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(200, 21)
        '
        'LinkLabel9
        '
        Me.LinkLabel9.AutoSize = True
        Me.LinkLabel9.Location = New System.Drawing.Point(330, 171)
        Me.LinkLabel9.Name = "LinkLabel9"
        Me.LinkLabel9.Text = "Обновить"
        '
        'CheckBox11
        '
        Me.CheckBox11.AutoSize = True
        Me.CheckBox11.Location = New System.Drawing.Point(8, 200)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Text = "Защита страниц"
        '
        'NumericUpDown2
        '
        Me.NumericUpDown2.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDown2.Location = New System.Drawing.Point(8, 230)
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.Size = New System.Drawing.Size(100, 20)
        '
        'ComboBox6
        '
        Me.ComboBox6.Location = New System.Drawing.Point(8, 10)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(300, 21)
        '
        'ComboBox11
        '
        Me.ComboBox11.Location = New System.Drawing.Point(8, 45)
        Me.ComboBox11.Name = "ComboBox11"
        Me.ComboBox11.Size = New System.Drawing.Size(300, 21)
        '
        'ComboBox12
        '
        Me.ComboBox12.Location = New System.Drawing.Point(8, 80)
        Me.ComboBox12.Name = "ComboBox12"
        Me.ComboBox12.Size = New System.Drawing.Size(300, 21)
        '
        'LinkLabel17
        '
        Me.LinkLabel17.AutoSize = True
        Me.LinkLabel17.Location = New System.Drawing.Point(320, 13)
        Me.LinkLabel17.Name = "LinkLabel17"
        Me.LinkLabel17.Text = "Загрузить списки"
        '
        'ListBox2
        '
        Me.ListBox2.Location = New System.Drawing.Point(8, 10)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(250, 199)
        '
        'TextBox6
        '
        Me.TextBox6.Multiline = True
        Me.TextBox6.Location = New System.Drawing.Point(270, 10)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(340, 100)
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label13.Location = New System.Drawing.Point(8, 220)
        Me.Label13.Name = "Label13"
        Me.Label13.Text = "Создать базу данных"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label14.Location = New System.Drawing.Point(8, 245)
        Me.Label14.Name = "Label14"
        Me.Label14.Text = "Удалить базу данных"
        '
        'LinkLabel16
        '
        Me.LinkLabel16.AutoSize = True
        Me.LinkLabel16.Visible = False
        Me.LinkLabel16.Location = New System.Drawing.Point(270, 120)
        Me.LinkLabel16.Name = "LinkLabel16"
        Me.LinkLabel16.Text = "Подключить к директории"
        '
        'ComboBox3
        '
        Me.ComboBox3.Location = New System.Drawing.Point(8, 10)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(250, 21)
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(8, 45)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(250, 20)
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(8, 75)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(250, 20)
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(8, 105)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(250, 20)
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(8, 135)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Text = "Закачка"
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Location = New System.Drawing.Point(8, 160)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Text = "Скачка"
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Location = New System.Drawing.Point(8, 185)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Text = "Удаление"
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDown1.Location = New System.Drawing.Point(8, 215)
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(100, 20)
        '
        'LinkLabel6
        '
        Me.LinkLabel6.AutoSize = True
        Me.LinkLabel6.Location = New System.Drawing.Point(8, 250)
        Me.LinkLabel6.Name = "LinkLabel6"
        Me.LinkLabel6.Text = "Создать"
        '
        'LinkLabel7
        '
        Me.LinkLabel7.AutoSize = True
        Me.LinkLabel7.Location = New System.Drawing.Point(80, 250)
        Me.LinkLabel7.Name = "LinkLabel7"
        Me.LinkLabel7.Text = "Сохранить"
        '
        'LinkLabel8
        '
        Me.LinkLabel8.AutoSize = True
        Me.LinkLabel8.Location = New System.Drawing.Point(170, 250)
        Me.LinkLabel8.Name = "LinkLabel8"
        Me.LinkLabel8.Text = "Удалить"
        '
        'LinkLabel14
        '
        Me.LinkLabel14.AutoSize = True
        Me.LinkLabel14.Visible = False
        Me.LinkLabel14.Location = New System.Drawing.Point(270, 13)
        Me.LinkLabel14.Name = "LinkLabel14"
        Me.LinkLabel14.Text = "Подключить к директории"
        '
        'ListBox4
        '
        Me.ListBox4.Location = New System.Drawing.Point(8, 10)
        Me.ListBox4.Name = "ListBox4"
        Me.ListBox4.Size = New System.Drawing.Size(250, 199)
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(270, 10)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(340, 80)
        Me.Label33.Text = ""
        '
        'LinkLabel11
        '
        Me.LinkLabel11.AutoSize = True
        Me.LinkLabel11.Location = New System.Drawing.Point(8, 220)
        Me.LinkLabel11.Name = "LinkLabel11"
        Me.LinkLabel11.Text = "Создать ящик"
        '
        'LinkLabel12
        '
        Me.LinkLabel12.AutoSize = True
        Me.LinkLabel12.Location = New System.Drawing.Point(120, 220)
        Me.LinkLabel12.Name = "LinkLabel12"
        Me.LinkLabel12.Text = "Удалить ящик"
        '
        'LinkLabel15
        '
        Me.LinkLabel15.AutoSize = True
        Me.LinkLabel15.Visible = False
        Me.LinkLabel15.Location = New System.Drawing.Point(270, 100)
        Me.LinkLabel15.Name = "LinkLabel15"
        Me.LinkLabel15.Text = "Подключить к директории"
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.Button1)
        Me.FlowLayoutPanel1.Controls.Add(Me.Button2)
        Me.FlowLayoutPanel1.Controls.Add(Me.Button3)
        Me.FlowLayoutPanel1.Controls.Add(Me.Button14)
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(8, 8)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(112, 150)
        '
        'Button1
        '
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(104, 30)
        Me.Button1.Text = "Сотрудники"
        '
        'Button2
        '
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(104, 30)
        Me.Button2.Text = "Купить"
        '
        'Button3
        '
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(104, 30)
        Me.Button3.Text = "Сервер"
        '
        'Button14
        '
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(104, 30)
        Me.Button14.Text = "Директории"
        '
        'Label49
        '
        Me.Label49.Location = New System.Drawing.Point(8, 170)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(112, 120)
        Me.Label49.Text = "Сотрудники, покупки, сервер и директории: выберите раздел."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(130, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = ""
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Visible = False
        Me.LinkLabel1.Location = New System.Drawing.Point(130, 32)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Text = "LinkLabel1"
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Visible = False
        Me.LinkLabel2.Location = New System.Drawing.Point(300, 32)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Text = "LinkLabel2"
        '
        'LinkLabel3
        '
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.Visible = False
        Me.LinkLabel3.Location = New System.Drawing.Point(470, 32)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Text = "LinkLabel3"
        '
        'LinkLabel4
        '
        Me.LinkLabel4.AutoSize = True
        Me.LinkLabel4.Visible = False
        Me.LinkLabel4.Location = New System.Drawing.Point(660, 32)
        Me.LinkLabel4.Name = "LinkLabel4"
        Me.LinkLabel4.Text = "LinkLabel4"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.Label1.Location = New System.Drawing.Point(130, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(860, 16)
        Me.Label1.Text = ""
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.ListView1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.ListBox1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.TreeView1)
        Me.SplitContainer1.SplitterDistance = 640
        Me.SplitContainer1.Location = New System.Drawing.Point(130, 74)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Size = New System.Drawing.Size(860, 400)
        '
        'ListView1
        '
        Me.ListView1.ContextMenuStrip = Me.Killdir
        Me.ListView1.StateImageList = Me.ImageList1
        Me.ListView1.View = System.Windows.Forms.View.List
        Me.ListView1.Visible = False
        Me.ListView1.Location = New System.Drawing.Point(0, 0)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(640, 400)
        '
        'ListBox1
        '
        Me.ListBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListBox1.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.ListBox1.HorizontalScrollbar = True
        Me.ListBox1.Name = "ListBox1"
        '
        'TreeView1
        '
        Me.TreeView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeView1.StateImageList = Me.ImageList2
        Me.TreeView1.Name = "TreeView1"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Visible = False
        Me.ProgressBar1.Location = New System.Drawing.Point(130, 480)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(640, 16)
        '
        'Button15
        '
        Me.Button15.Visible = False
        Me.Button15.Location = New System.Drawing.Point(780, 480)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(200, 28)
        Me.Button15.Text = "Запустить задание"
        '
        'Button16
        '
        Me.Button16.Visible = False
        Me.Button16.Location = New System.Drawing.Point(780, 480)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(200, 28)
        Me.Button16.Text = "Остановить задание"
        '
        'Button6
        '
        Me.Button6.Visible = False
        Me.Button6.Location = New System.Drawing.Point(130, 522)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(120, 28)
        Me.Button6.Text = "Сохранить"
        '
        'Button7
        '
        Me.Button7.Visible = False
        Me.Button7.Location = New System.Drawing.Point(260, 522)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(120, 28)
        Me.Button7.Text = "Отмена"
        '
        'Button13
        '
        Me.Button13.Visible = False
        Me.Button13.Location = New System.Drawing.Point(390, 522)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(180, 28)
        Me.Button13.Text = "Удалить директорию"
        '
        'Form9
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 560)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.Controls.Add(Me.Label49)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.LinkLabel2)
        Me.Controls.Add(Me.LinkLabel3)
        Me.Controls.Add(Me.LinkLabel4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.Button15)
        Me.Controls.Add(Me.Button16)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button13)
        Me.Name = "Form9"
        Me.Text = "Сервер 1С"
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.Killdir.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ПроверитьСчётToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Killdir As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ОткрытьДиректориюToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem22 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents LinkLabel10 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents LinkLabel13 As System.Windows.Forms.LinkLabel
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox8 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox9 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox10 As System.Windows.Forms.ComboBox
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents LinkLabel19 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel5 As System.Windows.Forms.LinkLabel
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel18 As System.Windows.Forms.LinkLabel
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents LinkLabel9 As System.Windows.Forms.LinkLabel
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents LinkLabel17 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel6 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel7 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel8 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel14 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel11 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel12 As System.Windows.Forms.LinkLabel
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
End Class
