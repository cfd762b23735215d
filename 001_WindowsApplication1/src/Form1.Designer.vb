<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.PagesMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.BrowserItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StaffItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatsItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ServerItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OsItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.Web1 = New System.Windows.Forms.WebBrowser()
        Me.ProgressBar2 = New System.Windows.Forms.ProgressBar()
        Me.TaskBar = New System.Windows.Forms.ToolStrip()
        Me.MenuStrip1.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PagesMenu, Me.BrowserItem, Me.StaffItem, Me.StatsItem, Me.SaveItem, Me.ServerItem, Me.OsItem})
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.PagesMenu.Text = "Сеть"
        Me.BrowserItem.Text = "Браузер"
        Me.StaffItem.Text = "Персонал"
        Me.StatsItem.Text = "Характеристики"
        Me.SaveItem.Text = "Сохранить игру"
        Me.ServerItem.Text = "Сервер 1С"
        Me.OsItem.Text = "Установка ОС"
        '
        'Panel9: the browser's address bar
        '
        Me.Panel9.Controls.Add(Me.Button1)
        Me.Panel9.Controls.Add(Me.ComboBox1)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(800, 30)
        Me.Panel9.Visible = False
        Me.ComboBox1.Items.AddRange(New Object() {"www.vbstreets.ru"})
        Me.ComboBox1.Location = New System.Drawing.Point(4, 4)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(600, 21)
        Me.Button1.Location = New System.Drawing.Point(610, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(90, 23)
        Me.Button1.Text = "Перейти"
        '
        'Panel5: the OS install
        '
        Me.Panel5.Controls.Add(Me.Button2)
        Me.Panel5.Controls.Add(Me.ComboBox2)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(800, 30)
        Me.Panel5.Visible = False
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.Items.AddRange(New Object() {"Win XP", "Win 2000", "FreeBSD", "OpenBSD", "Linux", "Solaris", "Mac OS"})
        Me.ComboBox2.Location = New System.Drawing.Point(4, 4)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(200, 21)
        Me.Button2.Location = New System.Drawing.Point(210, 3)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(90, 23)
        Me.Button2.Text = "Установить"
        '
        'Panel1: hiring for the staff list
        '
        Me.Panel1.Controls.Add(Me.Button3)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(800, 30)
        Me.Panel1.Visible = False
        Me.Button3.Location = New System.Drawing.Point(4, 3)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(90, 23)
        Me.Button3.Text = "Нанять"
        '
        'ListView1: the staff list, over Web1
        '
        Me.ListView1.Columns.Add("Имя", 150)
        Me.ListView1.Columns.Add("Стаж", 60)
        Me.ListView1.Columns.Add("Уровень", 60)
        Me.ListView1.Columns.Add("Настроение", 90)
        Me.ListView1.Columns.Add("Класс", 90)
        Me.ListView1.Columns.Add("Нанят", 60)
        Me.ListView1.Columns.Add("Гарнизон", 90)
        Me.ListView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView1.FullRowSelect = True
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.View = System.Windows.Forms.View.Details
        Me.ListView1.Visible = False
        '
        'Web1
        '
        Me.Web1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Web1.Name = "Web1"
        '
        'ProgressBar2
        '
        Me.ProgressBar2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ProgressBar2.Name = "ProgressBar2"
        Me.ProgressBar2.Visible = False
        '
        'TaskBar: the open programs
        '
        Me.TaskBar.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TaskBar.Name = "TaskBar"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.Web1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel9)
        Me.Controls.Add(Me.ProgressBar2)
        Me.Controls.Add(Me.TaskBar)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form1"
        Me.Text = "Desktop"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents PagesMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BrowserItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StaffItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatsItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ServerItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OsItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents Web1 As System.Windows.Forms.WebBrowser
    Friend WithEvents ProgressBar2 As System.Windows.Forms.ProgressBar
    Friend WithEvents TaskBar As System.Windows.Forms.ToolStrip
End Class
