Imports Microsoft.Win32
Imports System.ComponentModel
Imports Stimulsoft.Controls.Win.DotNetBar
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Код, автоматически созданный конструктором форм Windows "

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim ListViewItem11 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("", 0)
        Dim ListViewItem12 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("", 1)
        Dim ListViewItem13 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("", 2)
        Dim ListViewItem14 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("", 3)
        Dim ListViewItem15 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("", 4)
        Dim ListViewItem16 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("", 5)
        Dim ListViewItem17 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("", 6)
        Dim ListViewItem18 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("", 7)
        Dim ListViewItem19 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("", 8)
        Dim ListViewItem20 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("", 9)
        Dim ListViewItem21 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("", 10)
        Dim ListViewItem22 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("", 11)
        Dim ListViewItem23 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("", 12)
        Dim ListViewItem24 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("", 13)
        Dim ListViewItem25 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("", 14)
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.ImageList32 = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageList3 = New System.Windows.Forms.ImageList(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ImageList4 = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.PanelEx3 = New Stimulsoft.Controls.Win.DotNetBar.PanelEx
        Me.Label8 = New Stimulsoft.Controls.Win.DotNetBar.LabelX
        Me.Button1 = New Stimulsoft.Controls.Win.DotNetBar.ButtonX
        Me.ProgressBar1 = New Stimulsoft.Controls.Win.DotNetBar.Controls.ProgressBarX
        Me.Label11 = New Stimulsoft.Controls.Win.DotNetBar.LabelX
        Me.Label10 = New Stimulsoft.Controls.Win.DotNetBar.LabelX
        Me.Label13 = New Stimulsoft.Controls.Win.DotNetBar.LabelX
        Me.Label14 = New Stimulsoft.Controls.Win.DotNetBar.LabelX
        Me.Label12 = New Stimulsoft.Controls.Win.DotNetBar.LabelX
        Me.Label9 = New Stimulsoft.Controls.Win.DotNetBar.LabelX
        Me.ProgressBar2 = New Stimulsoft.Controls.Win.DotNetBar.Controls.ProgressBarX
        Me.ОтдельныйПоток = New System.ComponentModel.BackgroundWorker
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.PanelEx2 = New Stimulsoft.Controls.Win.DotNetBar.PanelEx
        Me.Темочки = New System.Windows.Forms.ListView
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Button8 = New Stimulsoft.Controls.Win.DotNetBar.ButtonX
        Me.ButtonX2 = New Stimulsoft.Controls.Win.DotNetBar.ButtonX
        Me.Label15 = New System.Windows.Forms.Label
        Me.CheckBox1 = New Stimulsoft.Controls.Win.DotNetBar.Controls.CheckBoxX
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Структура1 = New Структура
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.PanelEx1 = New Stimulsoft.Controls.Win.DotNetBar.PanelEx
        Me.Список_дисков = New Stimulsoft.Controls.Win.DotNetBar.Controls.ListViewEx
        Me.Список = New Stimulsoft.Controls.Win.DotNetBar.Controls.ListViewEx
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader
        Me.Далее = New System.Windows.Forms.Button
        Me.Отмена = New System.Windows.Forms.Button
        Me.TabControl1 = New Stimulsoft.Controls.Win.DotNetBar.RibbonControl
        Me.RibbonPanel2 = New Stimulsoft.Controls.Win.DotNetBar.RibbonPanel
        Me.Название3 = New Stimulsoft.Controls.Win.DotNetBar.LabelX
        Me.Выключение = New Stimulsoft.Controls.Win.DotNetBar.ButtonX
        Me.Перезагрузка = New Stimulsoft.Controls.Win.DotNetBar.ButtonX
        Me.Консоль = New Stimulsoft.Controls.Win.DotNetBar.ButtonX
        Me.Запуск_CD = New Stimulsoft.Controls.Win.DotNetBar.ButtonX
        Me.Запуск_HDD = New Stimulsoft.Controls.Win.DotNetBar.ButtonX
        Me.Название_команды = New Stimulsoft.Controls.Win.DotNetBar.Controls.TextBoxX
        Me.Добавить3 = New System.Windows.Forms.Button
        Me.Удалить3 = New System.Windows.Forms.Button
        Me.RibbonPanel1 = New Stimulsoft.Controls.Win.DotNetBar.RibbonPanel
        Me.Название1 = New Stimulsoft.Controls.Win.DotNetBar.LabelX
        Me.Название_папки = New Stimulsoft.Controls.Win.DotNetBar.Controls.TextBoxX
        Me.Удалить1 = New System.Windows.Forms.Button
        Me.Добавить1 = New System.Windows.Forms.Button
        Me.Путь_к_папке = New Stimulsoft.Controls.Win.DotNetBar.Controls.TextBoxX
        Me.Обзор_папки = New System.Windows.Forms.Button
        Me.RibbonPanel3 = New Stimulsoft.Controls.Win.DotNetBar.RibbonPanel
        Me.Название2 = New Stimulsoft.Controls.Win.DotNetBar.LabelX
        Me.Название_образа = New Stimulsoft.Controls.Win.DotNetBar.Controls.TextBoxX
        Me.Обзор_образа = New System.Windows.Forms.Button
        Me.Путь_к_образу = New Stimulsoft.Controls.Win.DotNetBar.Controls.TextBoxX
        Me.Удалить2 = New System.Windows.Forms.Button
        Me.Добавить2 = New System.Windows.Forms.Button
        Me.TabPage1 = New Stimulsoft.Controls.Win.DotNetBar.RibbonTabItem
        Me.TabPage2 = New Stimulsoft.Controls.Win.DotNetBar.RibbonTabItem
        Me.TabPage3 = New Stimulsoft.Controls.Win.DotNetBar.RibbonTabItem
        Me.Label7 = New System.Windows.Forms.Label
        Me.RibbonTabItemGroup1 = New Stimulsoft.Controls.Win.DotNetBar.RibbonTabItemGroup
        Me.RibbonTabItemGroup2 = New Stimulsoft.Controls.Win.DotNetBar.RibbonTabItemGroup
        Me.RibbonTabItemGroup3 = New Stimulsoft.Controls.Win.DotNetBar.RibbonTabItemGroup
        Me.BalloonTip1 = New Stimulsoft.Controls.Win.DotNetBar.BalloonTip
        Me.ButtonItem1 = New Stimulsoft.Controls.Win.DotNetBar.ButtonItem
        Me.LabelItem1 = New Stimulsoft.Controls.Win.DotNetBar.LabelItem
        Me.DockContainerItem1 = New Stimulsoft.Controls.Win.DotNetBar.DockContainerItem
        Me.PanelDockContainer1 = New Stimulsoft.Controls.Win.DotNetBar.PanelDockContainer
        Me.DockSite6 = New Stimulsoft.Controls.Win.DotNetBar.DockSite
        Me.DockSite5 = New Stimulsoft.Controls.Win.DotNetBar.DockSite
        Me.DockSite8 = New Stimulsoft.Controls.Win.DotNetBar.DockSite
        Me.DockSite7 = New Stimulsoft.Controls.Win.DotNetBar.DockSite
        Me.DockSite2 = New Stimulsoft.Controls.Win.DotNetBar.DockSite
        Me.DockSite1 = New Stimulsoft.Controls.Win.DotNetBar.DockSite
        Me.Bar1 = New Stimulsoft.Controls.Win.DotNetBar.Bar
        Me.DockSite4 = New Stimulsoft.Controls.Win.DotNetBar.DockSite
        Me.DockSite3 = New Stimulsoft.Controls.Win.DotNetBar.DockSite
        Me.DotNetBarManager1 = New Stimulsoft.Controls.Win.DotNetBar.DotNetBarManager(Me.components)
        Me.Bar2 = New Stimulsoft.Controls.Win.DotNetBar.Bar
        Me.QatCustomizeItem1 = New Stimulsoft.Controls.Win.DotNetBar.QatCustomizeItem
        Me.Office2007StartButton1 = New Stimulsoft.Controls.Win.DotNetBar.Office2007StartButton
        Me.ItemContainer1 = New Stimulsoft.Controls.Win.DotNetBar.ItemContainer
        Me.ItemContainer2 = New Stimulsoft.Controls.Win.DotNetBar.ItemContainer
        Me.ItemContainer3 = New Stimulsoft.Controls.Win.DotNetBar.ItemContainer
        Me.ButtonItem4 = New Stimulsoft.Controls.Win.DotNetBar.ButtonItem
        Me.ButtonItem5 = New Stimulsoft.Controls.Win.DotNetBar.ButtonItem
        Me.ButtonItem6 = New Stimulsoft.Controls.Win.DotNetBar.ButtonItem
        Me.ButtonItem7 = New Stimulsoft.Controls.Win.DotNetBar.ButtonItem
        Me.ButtonItem8 = New Stimulsoft.Controls.Win.DotNetBar.ButtonItem
        Me.GalleryContainer1 = New Stimulsoft.Controls.Win.DotNetBar.GalleryContainer
        Me.labelItem8 = New Stimulsoft.Controls.Win.DotNetBar.LabelItem
        Me.ButtonItem9 = New Stimulsoft.Controls.Win.DotNetBar.ButtonItem
        Me.ButtonItem10 = New Stimulsoft.Controls.Win.DotNetBar.ButtonItem
        Me.ButtonItem11 = New Stimulsoft.Controls.Win.DotNetBar.ButtonItem
        Me.ButtonItem12 = New Stimulsoft.Controls.Win.DotNetBar.ButtonItem
        Me.ItemContainer4 = New Stimulsoft.Controls.Win.DotNetBar.ItemContainer
        Me.ButtonItem13 = New Stimulsoft.Controls.Win.DotNetBar.ButtonItem
        Me.ButtonItem14 = New Stimulsoft.Controls.Win.DotNetBar.ButtonItem
        Me.Panel2.SuspendLayout()
        Me.PanelEx3.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.PanelEx2.SuspendLayout()
        CType(Me.Структура1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.PanelEx1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.RibbonPanel2.SuspendLayout()
        Me.RibbonPanel1.SuspendLayout()
        Me.RibbonPanel3.SuspendLayout()
        Me.DockSite1.SuspendLayout()
        CType(Me.Bar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Bar1.SuspendLayout()
        CType(Me.Bar2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ImageList32
        '
        Me.ImageList32.ImageStream = CType(resources.GetObject("ImageList32.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList32.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList32.Images.SetKeyName(0, "edit_add_2696.png")
        Me.ImageList32.Images.SetKeyName(1, "remove_9938.png")
        Me.ImageList32.Images.SetKeyName(2, "folder_yellow_open_7612.png")
        Me.ImageList32.Images.SetKeyName(3, "iso_3304.png")
        Me.ImageList32.Images.SetKeyName(4, "launch_2665.png")
        Me.ImageList32.Images.SetKeyName(5, "run_5100.png")
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "usb_6934.png")
        Me.ImageList2.Images.SetKeyName(1, "hp-hdd-clearcase-dock-512_9211.png")
        Me.ImageList2.Images.SetKeyName(2, "cdimage_3728.png")
        '
        'ImageList3
        '
        Me.ImageList3.ImageStream = CType(resources.GetObject("ImageList3.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList3.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList3.Images.SetKeyName(0, "button_cancel_6971.png")
        Me.ImageList3.Images.SetKeyName(1, "forward_8828.png")
        Me.ImageList3.Images.SetKeyName(2, "iso_3304.png")
        Me.ImageList3.Images.SetKeyName(3, "launch_2665.png")
        Me.ImageList3.Images.SetKeyName(4, "back_8887.png")
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.DefaultExt = "iso"
        Me.OpenFileDialog1.Title = "Выберите образ"
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'ImageList4
        '
        Me.ImageList4.ImageStream = CType(resources.GetObject("ImageList4.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList4.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList4.Images.SetKeyName(0, "windows_9415.ico")
        Me.ImageList4.Images.SetKeyName(1, "cuteball-windows_5179.ico")
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.Panel2.Controls.Add(Me.PanelEx3)
        Me.Panel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 25.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Panel2.Location = New System.Drawing.Point(174, 337)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(233, 74)
        Me.Panel2.TabIndex = 14
        Me.Panel2.Visible = False
        '
        'PanelEx3
        '
        Me.PanelEx3.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx3.Controls.Add(Me.Label8)
        Me.PanelEx3.Controls.Add(Me.Button1)
        Me.PanelEx3.Controls.Add(Me.ProgressBar1)
        Me.PanelEx3.Controls.Add(Me.Label11)
        Me.PanelEx3.Controls.Add(Me.Label10)
        Me.PanelEx3.Controls.Add(Me.Label13)
        Me.PanelEx3.Controls.Add(Me.Label14)
        Me.PanelEx3.Controls.Add(Me.Label12)
        Me.PanelEx3.Controls.Add(Me.Label9)
        Me.PanelEx3.Controls.Add(Me.ProgressBar2)
        Me.PanelEx3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx3.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx3.Name = "PanelEx3"
        Me.PanelEx3.Size = New System.Drawing.Size(233, 74)
        Me.PanelEx3.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx3.Style.BackColor1.ColorSchemePart = Stimulsoft.Controls.Win.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx3.Style.BackColor2.ColorSchemePart = Stimulsoft.Controls.Win.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx3.Style.Border = Stimulsoft.Controls.Win.DotNetBar.eBorderType.SingleLine
        Me.PanelEx3.Style.BorderColor.ColorSchemePart = Stimulsoft.Controls.Win.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx3.Style.ForeColor.ColorSchemePart = Stimulsoft.Controls.Win.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx3.Style.GradientAngle = 90
        Me.PanelEx3.TabIndex = 25
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(3, 82)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(667, 145)
        Me.Label8.TabIndex = 24
        Me.Label8.Text = "Процесс создания загрузочного носителя. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Подождите..."
        Me.Label8.TextAlignment = System.Drawing.StringAlignment.Center
        Me.Label8.WordWrap = True
        '
        'Button1
        '
        Me.Button1.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.Button1.ColorTable = Stimulsoft.Controls.Win.DotNetBar.eButtonColor.OrangeWithBackground
        Me.Button1.Enabled = False
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Button1.Location = New System.Drawing.Point(555, 423)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(93, 35)
        Me.Button1.TabIndex = 15
        Me.Button1.Text = "Готово"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(22, 388)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(625, 15)
        Me.ProgressBar1.TabIndex = 16
        Me.ProgressBar1.Text = "ProgressBarX1"
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Yellow
        Me.Label11.Location = New System.Drawing.Point(23, 406)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(109, 20)
        Me.Label11.TabIndex = 23
        Me.Label11.Text = "0"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Yellow
        Me.Label10.Location = New System.Drawing.Point(538, 368)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(109, 20)
        Me.Label10.TabIndex = 22
        Me.Label10.Text = "100%"
        Me.Label10.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Yellow
        Me.Label13.Location = New System.Drawing.Point(23, 285)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(563, 20)
        Me.Label13.TabIndex = 18
        Me.Label13.Text = "LabelX1"
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Yellow
        Me.Label14.Location = New System.Drawing.Point(23, 368)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(563, 20)
        Me.Label14.TabIndex = 21
        Me.Label14.Text = "LabelX1"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Yellow
        Me.Label12.Location = New System.Drawing.Point(583, 285)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(64, 20)
        Me.Label12.TabIndex = 19
        Me.Label12.Text = "100%"
        Me.Label12.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Yellow
        Me.Label9.Location = New System.Drawing.Point(22, 321)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(109, 20)
        Me.Label9.TabIndex = 20
        Me.Label9.Text = "0"
        '
        'ProgressBar2
        '
        Me.ProgressBar2.Location = New System.Drawing.Point(22, 306)
        Me.ProgressBar2.Name = "ProgressBar2"
        Me.ProgressBar2.Size = New System.Drawing.Size(625, 15)
        Me.ProgressBar2.TabIndex = 17
        Me.ProgressBar2.Text = "ProgressBarX1"
        '
        'ОтдельныйПоток
        '
        Me.ОтдельныйПоток.WorkerReportsProgress = True
        Me.ОтдельныйПоток.WorkerSupportsCancellation = True
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem5, Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.ToolStripSeparator1, Me.ToolStripMenuItem3})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ContextMenuStrip1.ShowCheckMargin = True
        Me.ContextMenuStrip1.ShowImageMargin = False
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(150, 98)
        Me.ContextMenuStrip1.Text = "Меню"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(149, 22)
        Me.ToolStripMenuItem5.Text = "Параметры"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Overflow = System.Windows.Forms.ToolStripItemOverflow.Always
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(149, 22)
        Me.ToolStripMenuItem1.Text = "О программе"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(149, 22)
        Me.ToolStripMenuItem2.Text = "Сайт"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(146, 6)
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(149, 22)
        Me.ToolStripMenuItem3.Text = "Закрыть"
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "Бутлер"
        Me.NotifyIcon1.Visible = True
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.SystemColors.Control
        Me.Panel3.Controls.Add(Me.PanelEx2)
        Me.Panel3.Location = New System.Drawing.Point(488, 271)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(182, 220)
        Me.Panel3.TabIndex = 16
        Me.Panel3.Visible = False
        '
        'PanelEx2
        '
        Me.PanelEx2.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx2.Controls.Add(Me.Темочки)
        Me.PanelEx2.Controls.Add(Me.Button8)
        Me.PanelEx2.Controls.Add(Me.ButtonX2)
        Me.PanelEx2.Controls.Add(Me.Label15)
        Me.PanelEx2.Controls.Add(Me.CheckBox1)
        Me.PanelEx2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx2.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx2.Name = "PanelEx2"
        Me.PanelEx2.Size = New System.Drawing.Size(182, 220)
        Me.PanelEx2.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx2.Style.BackColor1.ColorSchemePart = Stimulsoft.Controls.Win.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx2.Style.BackColor2.ColorSchemePart = Stimulsoft.Controls.Win.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx2.Style.Border = Stimulsoft.Controls.Win.DotNetBar.eBorderType.SingleLine
        Me.PanelEx2.Style.BorderColor.ColorSchemePart = Stimulsoft.Controls.Win.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx2.Style.ForeColor.ColorSchemePart = Stimulsoft.Controls.Win.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx2.Style.GradientAngle = 90
        Me.PanelEx2.TabIndex = 24
        '
        'BalloonTip1
        '
        Me.BalloonTip1.SetBalloonCaption(Me.Темочки, Nothing)
        Me.BalloonTip1.SetBalloonText(Me.Темочки, "Выберите двойным щелчком мыши тему для предварительного просмотра.")
        '
        'Темочки
        '
        Me.Темочки.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Темочки.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem11, ListViewItem12, ListViewItem13, ListViewItem14, ListViewItem15, ListViewItem16, ListViewItem17, ListViewItem18, ListViewItem19, ListViewItem20, ListViewItem21, ListViewItem22, ListViewItem23, ListViewItem24, ListViewItem25})
        Me.Темочки.LargeImageList = Me.ImageList1
        Me.Темочки.Location = New System.Drawing.Point(21, 12)
        Me.Темочки.MultiSelect = False
        Me.Темочки.Name = "Темочки"
        Me.Темочки.Size = New System.Drawing.Size(629, 371)
        Me.Темочки.TabIndex = 6
        Me.Темочки.UseCompatibleStateImageBehavior = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "anvir_fantas_ru.png")
        Me.ImageList1.Images.SetKeyName(1, "anvir_fraktl_ru.png")
        Me.ImageList1.Images.SetKeyName(2, "anvir_sea_ru.png")
        Me.ImageList1.Images.SetKeyName(3, "dos_fraktl_ru.png")
        Me.ImageList1.Images.SetKeyName(4, "dos_sea_ru.png")
        Me.ImageList1.Images.SetKeyName(5, "gfxbootdasha.png")
        Me.ImageList1.Images.SetKeyName(6, "glavn_fantas_ru.png")
        Me.ImageList1.Images.SetKeyName(7, "glavn_sea_ru.png")
        Me.ImageList1.Images.SetKeyName(8, "insektoid.png")
        Me.ImageList1.Images.SetKeyName(9, "linuxlive_3dhum_ru.png")
        Me.ImageList1.Images.SetKeyName(10, "linuxlive_fraktl_ru.png")
        Me.ImageList1.Images.SetKeyName(11, "linuxlive_sea_ru.png")
        Me.ImageList1.Images.SetKeyName(12, "LostEmpire.png")
        Me.ImageList1.Images.SetKeyName(13, "machingun.png")
        Me.ImageList1.Images.SetKeyName(14, "muha.png")
        Me.ImageList1.Images.SetKeyName(15, "otherlive_3dhum_ru.png")
        Me.ImageList1.Images.SetKeyName(16, "otherlive_fantas_ru.png")
        Me.ImageList1.Images.SetKeyName(17, "otherlive_fraktl_ru.png")
        Me.ImageList1.Images.SetKeyName(18, "otherlive_sea_ru.png")
        Me.ImageList1.Images.SetKeyName(19, "prapaganda.png")
        Me.ImageList1.Images.SetKeyName(20, "RedAlert.png")
        Me.ImageList1.Images.SetKeyName(21, "sdelaisam.png")
        Me.ImageList1.Images.SetKeyName(22, "uglee.png")
        Me.ImageList1.Images.SetKeyName(23, "utils_3dhum_ru.png")
        Me.ImageList1.Images.SetKeyName(24, "utils_fantas_ru.png")
        Me.ImageList1.Images.SetKeyName(25, "utils_naturn_ru.png")
        Me.ImageList1.Images.SetKeyName(26, "utils_sea_ru.png")
        Me.ImageList1.Images.SetKeyName(27, "Win7_Up.png")
        Me.ImageList1.Images.SetKeyName(28, "winhdd_3dhum_ru.png")
        Me.ImageList1.Images.SetKeyName(29, "winhdd_fantas_ru.png")
        Me.ImageList1.Images.SetKeyName(30, "winhdd_sea_ru.png")
        Me.ImageList1.Images.SetKeyName(31, "winlive_3dhum_ru.png")
        Me.ImageList1.Images.SetKeyName(32, "winlive_fantas_ru.png")
        Me.ImageList1.Images.SetKeyName(33, "winlive_sea_ru.png")
        Me.ImageList1.Images.SetKeyName(34, "zagruz_3dhum_ru.png")
        Me.ImageList1.Images.SetKeyName(35, "zagruz_fantas_ru.png")
        Me.ImageList1.Images.SetKeyName(36, "zagruz_sea_ru.png")
        Me.ImageList1.Images.SetKeyName(37, "zont.png")
        Me.ImageList1.Images.SetKeyName(38, "1.png")
        Me.ImageList1.Images.SetKeyName(39, "2.png")
        Me.ImageList1.Images.SetKeyName(40, "3.png")
        Me.ImageList1.Images.SetKeyName(41, "4.png")
        Me.ImageList1.Images.SetKeyName(42, "5.png")
        Me.ImageList1.Images.SetKeyName(43, "6.png")
        Me.ImageList1.Images.SetKeyName(44, "STANDART.PNG")
        '
        'Button8
        '
        Me.Button8.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.Button8.ColorTable = Stimulsoft.Controls.Win.DotNetBar.eButtonColor.OrangeWithBackground
        Me.Button8.Location = New System.Drawing.Point(543, 438)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(107, 37)
        Me.Button8.TabIndex = 4
        Me.Button8.Text = "Старт"
        '
        'ButtonX2
        '
        Me.ButtonX2.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX2.ColorTable = Stimulsoft.Controls.Win.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonX2.Location = New System.Drawing.Point(18, 438)
        Me.ButtonX2.Name = "ButtonX2"
        Me.ButtonX2.Size = New System.Drawing.Size(107, 37)
        Me.ButtonX2.TabIndex = 5
        Me.ButtonX2.Text = "Назад"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label15.Location = New System.Drawing.Point(170, 435)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(325, 40)
        Me.Label15.TabIndex = 2
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox1
        '
        Me.CheckBox1.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox1.Location = New System.Drawing.Point(18, 389)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(140, 23)
        Me.CheckBox1.TabIndex = 2
        Me.CheckBox1.Text = "Текстовый режим"
        Me.CheckBox1.TextColor = System.Drawing.Color.Yellow
        '
        'Timer2
        '
        Me.Timer2.Enabled = True
        Me.Timer2.Interval = 2000
        '
        'Структура1
        '
        Me.Структура1.DataSetName = "Структура"
        Me.Структура1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.PanelEx1)
        Me.Panel1.Controls.Add(Me.TabControl1)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(670, 491)
        Me.Panel1.TabIndex = 18
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.Controls.Add(Me.Список_дисков)
        Me.PanelEx1.Controls.Add(Me.Список)
        Me.PanelEx1.Controls.Add(Me.Далее)
        Me.PanelEx1.Controls.Add(Me.Отмена)
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx1.Location = New System.Drawing.Point(0, 143)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(668, 346)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = Stimulsoft.Controls.Win.DotNetBar.eColorSchemePart.BarBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = Stimulsoft.Controls.Win.DotNetBar.eColorSchemePart.BarBackground2
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = Stimulsoft.Controls.Win.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = Stimulsoft.Controls.Win.DotNetBar.eColorSchemePart.ItemText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 23
        '
        'Список_дисков
        '
        Me.Список_дисков.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Список_дисков.Border.Class = "ListViewBorder"
        Me.Список_дисков.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Список_дисков.FullRowSelect = True
        Me.Список_дисков.GridLines = True
        Me.Список_дисков.LargeImageList = Me.ImageList2
        Me.Список_дисков.Location = New System.Drawing.Point(16, 225)
        Me.Список_дисков.MultiSelect = False
        Me.Список_дисков.Name = "Список_дисков"
        Me.Список_дисков.Size = New System.Drawing.Size(513, 109)
        Me.Список_дисков.TabIndex = 35
        Me.Список_дисков.UseCompatibleStateImageBehavior = False
        '
        'Список
        '
        Me.Список.AllowDrop = True
        Me.Список.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Список.BackgroundImageTiled = True
        Me.Список.Border.Class = "ListViewBorder"
        Me.Список.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8})
        Me.Список.FullRowSelect = True
        Me.Список.GridLines = True
        Me.Список.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.Список.Location = New System.Drawing.Point(15, 5)
        Me.Список.Name = "Список"
        Me.Список.Scrollable = False
        Me.Список.Size = New System.Drawing.Size(634, 214)
        Me.Список.TabIndex = 19
        Me.Список.UseCompatibleStateImageBehavior = False
        Me.Список.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "№"
        Me.ColumnHeader3.Width = 40
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Название"
        Me.ColumnHeader6.Width = 240
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Файл/Папка"
        Me.ColumnHeader7.Width = 200
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Тип"
        Me.ColumnHeader8.Width = 142
        '
        'Далее
        '
        Me.Далее.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Далее.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Далее.ImageKey = "forward_8828.png"
        Me.Далее.ImageList = Me.ImageList3
        Me.Далее.Location = New System.Drawing.Point(546, 231)
        Me.Далее.Name = "Далее"
        Me.Далее.Size = New System.Drawing.Size(103, 38)
        Me.Далее.TabIndex = 2
        Me.Далее.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Далее.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Далее.UseVisualStyleBackColor = True
        '
        'Отмена
        '
        Me.Отмена.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Отмена.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Отмена.ImageIndex = 0
        Me.Отмена.ImageList = Me.ImageList3
        Me.Отмена.Location = New System.Drawing.Point(546, 289)
        Me.Отмена.Margin = New System.Windows.Forms.Padding(0)
        Me.Отмена.Name = "Отмена"
        Me.Отмена.Size = New System.Drawing.Size(103, 37)
        Me.Отмена.TabIndex = 3
        Me.Отмена.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Отмена.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.TabControl1.Controls.Add(Me.RibbonPanel2)
        Me.TabControl1.Controls.Add(Me.RibbonPanel1)
        Me.TabControl1.Controls.Add(Me.RibbonPanel3)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TabControl1.Items.AddRange(New Stimulsoft.Controls.Win.DotNetBar.BaseItem() {Me.TabPage1, Me.TabPage2, Me.TabPage3})
        Me.TabControl1.KeyTipsFont = New System.Drawing.Font("Arial", 7.0!)
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Padding = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.TabControl1.Size = New System.Drawing.Size(668, 143)
        Me.TabControl1.Style = Stimulsoft.Controls.Win.DotNetBar.eDotNetBarStyle.Office2007
        Me.TabControl1.TabGroupHeight = 14
        Me.TabControl1.TabIndex = 20
        Me.TabControl1.Text = "RibbonControl1"
        '
        'RibbonPanel2
        '
        Me.RibbonPanel2.ColorSchemeStyle = Stimulsoft.Controls.Win.DotNetBar.eDotNetBarStyle.Office2007
        Me.RibbonPanel2.Controls.Add(Me.Название3)
        Me.RibbonPanel2.Controls.Add(Me.Выключение)
        Me.RibbonPanel2.Controls.Add(Me.Перезагрузка)
        Me.RibbonPanel2.Controls.Add(Me.Консоль)
        Me.RibbonPanel2.Controls.Add(Me.Запуск_CD)
        Me.RibbonPanel2.Controls.Add(Me.Запуск_HDD)
        Me.RibbonPanel2.Controls.Add(Me.Название_команды)
        Me.RibbonPanel2.Controls.Add(Me.Добавить3)
        Me.RibbonPanel2.Controls.Add(Me.Удалить3)
        Me.RibbonPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RibbonPanel2.Location = New System.Drawing.Point(0, 25)
        Me.RibbonPanel2.Name = "RibbonPanel2"
        Me.RibbonPanel2.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.RibbonPanel2.Size = New System.Drawing.Size(668, 116)
        Me.RibbonPanel2.TabIndex = 4
        '
        'Название3
        '
        Me.Название3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Название3.BackColor = System.Drawing.Color.Transparent
        Me.Название3.Location = New System.Drawing.Point(25, 67)
        Me.Название3.Name = "Название3"
        Me.Название3.Size = New System.Drawing.Size(60, 34)
        Me.Название3.TabIndex = 21
        Me.Название3.Text = "LabelX1"
        Me.Название3.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'Выключение
        '
        Me.Выключение.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.Выключение.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Выключение.BackColor = System.Drawing.Color.Transparent
        Me.Выключение.ColorTable = Stimulsoft.Controls.Win.DotNetBar.eButtonColor.OrangeWithBackground
        Me.Выключение.Location = New System.Drawing.Point(437, 23)
        Me.Выключение.Name = "Выключение"
        Me.Выключение.Shape = New Stimulsoft.Controls.Win.DotNetBar.RoundRectangleShapeDescriptor(10)
        Me.Выключение.Size = New System.Drawing.Size(92, 23)
        Me.Выключение.TabIndex = 34
        Me.Выключение.Text = "Выключение"
        '
        'Перезагрузка
        '
        Me.Перезагрузка.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.Перезагрузка.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Перезагрузка.BackColor = System.Drawing.Color.Transparent
        Me.Перезагрузка.ColorTable = Stimulsoft.Controls.Win.DotNetBar.eButtonColor.OrangeWithBackground
        Me.Перезагрузка.Location = New System.Drawing.Point(323, 23)
        Me.Перезагрузка.Name = "Перезагрузка"
        Me.Перезагрузка.Shape = New Stimulsoft.Controls.Win.DotNetBar.RoundRectangleShapeDescriptor(10)
        Me.Перезагрузка.Size = New System.Drawing.Size(98, 23)
        Me.Перезагрузка.TabIndex = 33
        Me.Перезагрузка.Text = "Перезагрузка"
        '
        'Консоль
        '
        Me.Консоль.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.Консоль.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Консоль.BackColor = System.Drawing.Color.Transparent
        Me.Консоль.ColorTable = Stimulsoft.Controls.Win.DotNetBar.eButtonColor.OrangeWithBackground
        Me.Консоль.Location = New System.Drawing.Point(233, 23)
        Me.Консоль.Name = "Консоль"
        Me.Консоль.Shape = New Stimulsoft.Controls.Win.DotNetBar.RoundRectangleShapeDescriptor(10)
        Me.Консоль.Size = New System.Drawing.Size(75, 23)
        Me.Консоль.TabIndex = 32
        Me.Консоль.Text = "Консоль"
        '
        'Запуск_CD
        '
        Me.Запуск_CD.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.Запуск_CD.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Запуск_CD.BackColor = System.Drawing.Color.Transparent
        Me.Запуск_CD.ColorTable = Stimulsoft.Controls.Win.DotNetBar.eButtonColor.OrangeWithBackground
        Me.Запуск_CD.Location = New System.Drawing.Point(120, 23)
        Me.Запуск_CD.Name = "Запуск_CD"
        Me.Запуск_CD.Shape = New Stimulsoft.Controls.Win.DotNetBar.RoundRectangleShapeDescriptor(10)
        Me.Запуск_CD.Size = New System.Drawing.Size(91, 23)
        Me.Запуск_CD.TabIndex = 31
        Me.Запуск_CD.Text = "Запуск CD"
        '
        'Запуск_HDD
        '
        Me.Запуск_HDD.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.Запуск_HDD.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Запуск_HDD.BackColor = System.Drawing.Color.Transparent
        Me.Запуск_HDD.ColorTable = Stimulsoft.Controls.Win.DotNetBar.eButtonColor.OrangeWithBackground
        Me.Запуск_HDD.Location = New System.Drawing.Point(13, 23)
        Me.Запуск_HDD.Name = "Запуск_HDD"
        Me.Запуск_HDD.Shape = New Stimulsoft.Controls.Win.DotNetBar.RoundRectangleShapeDescriptor(10)
        Me.Запуск_HDD.Size = New System.Drawing.Size(91, 23)
        Me.Запуск_HDD.TabIndex = 30
        Me.Запуск_HDD.Text = "Запуск HDD"
        '
        'Название_команды
        '
        Me.Название_команды.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Название_команды.Border.Class = "TextBoxBorder"
        Me.Название_команды.FocusHighlightEnabled = True
        Me.Название_команды.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Название_команды.Location = New System.Drawing.Point(91, 66)
        Me.Название_команды.Multiline = True
        Me.Название_команды.Name = "Название_команды"
        Me.Название_команды.Size = New System.Drawing.Size(445, 36)
        Me.Название_команды.TabIndex = 21
        '
        'Добавить3
        '
        Me.Добавить3.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Добавить3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Добавить3.ImageIndex = 0
        Me.Добавить3.ImageList = Me.ImageList32
        Me.Добавить3.Location = New System.Drawing.Point(542, 15)
        Me.Добавить3.Name = "Добавить3"
        Me.Добавить3.Size = New System.Drawing.Size(107, 37)
        Me.Добавить3.TabIndex = 23
        Me.Добавить3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Добавить3.UseVisualStyleBackColor = True
        '
        'Удалить3
        '
        Me.Удалить3.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Удалить3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Удалить3.ImageIndex = 1
        Me.Удалить3.ImageList = Me.ImageList32
        Me.Удалить3.Location = New System.Drawing.Point(542, 65)
        Me.Удалить3.Name = "Удалить3"
        Me.Удалить3.Size = New System.Drawing.Size(107, 37)
        Me.Удалить3.TabIndex = 24
        Me.Удалить3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Удалить3.UseVisualStyleBackColor = True
        '
        'RibbonPanel1
        '
        Me.RibbonPanel1.ColorSchemeStyle = Stimulsoft.Controls.Win.DotNetBar.eDotNetBarStyle.Office2007
        Me.RibbonPanel1.Controls.Add(Me.Название1)
        Me.RibbonPanel1.Controls.Add(Me.Название_папки)
        Me.RibbonPanel1.Controls.Add(Me.Удалить1)
        Me.RibbonPanel1.Controls.Add(Me.Добавить1)
        Me.RibbonPanel1.Controls.Add(Me.Путь_к_папке)
        Me.RibbonPanel1.Controls.Add(Me.Обзор_папки)
        Me.RibbonPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RibbonPanel1.Location = New System.Drawing.Point(0, 25)
        Me.RibbonPanel1.Name = "RibbonPanel1"
        Me.RibbonPanel1.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.RibbonPanel1.Size = New System.Drawing.Size(668, 116)
        Me.RibbonPanel1.TabIndex = 1
        Me.RibbonPanel1.Visible = False
        '
        'Название1
        '
        Me.Название1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Название1.BackColor = System.Drawing.Color.Transparent
        Me.Название1.Location = New System.Drawing.Point(25, 67)
        Me.Название1.Name = "Название1"
        Me.Название1.Size = New System.Drawing.Size(60, 34)
        Me.Название1.TabIndex = 22
        Me.Название1.Text = "LabelX1"
        Me.Название1.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'Название_папки
        '
        Me.Название_папки.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Название_папки.Border.Class = "TextBoxBorder"
        Me.Название_папки.FocusHighlightEnabled = True
        Me.Название_папки.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Название_папки.Location = New System.Drawing.Point(91, 66)
        Me.Название_папки.Multiline = True
        Me.Название_папки.Name = "Название_папки"
        Me.Название_папки.Size = New System.Drawing.Size(445, 36)
        Me.Название_папки.TabIndex = 21
        '
        'Удалить1
        '
        Me.Удалить1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Удалить1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Удалить1.ImageIndex = 1
        Me.Удалить1.ImageList = Me.ImageList32
        Me.Удалить1.Location = New System.Drawing.Point(542, 65)
        Me.Удалить1.Name = "Удалить1"
        Me.Удалить1.Size = New System.Drawing.Size(107, 37)
        Me.Удалить1.TabIndex = 11
        Me.Удалить1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Удалить1.UseVisualStyleBackColor = True
        '
        'Добавить1
        '
        Me.Добавить1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Добавить1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Добавить1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Добавить1.FlatAppearance.BorderSize = 5
        Me.Добавить1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Добавить1.ImageIndex = 0
        Me.Добавить1.ImageList = Me.ImageList32
        Me.Добавить1.Location = New System.Drawing.Point(542, 15)
        Me.Добавить1.Name = "Добавить1"
        Me.Добавить1.Size = New System.Drawing.Size(107, 37)
        Me.Добавить1.TabIndex = 10
        Me.Добавить1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Добавить1.UseVisualStyleBackColor = True
        '
        'Путь_к_папке
        '
        Me.Путь_к_папке.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Путь_к_папке.FocusHighlightEnabled = True
        Me.Путь_к_папке.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Путь_к_папке.Location = New System.Drawing.Point(91, 15)
        Me.Путь_к_папке.Multiline = True
        Me.Путь_к_папке.Name = "Путь_к_папке"
        Me.Путь_к_папке.Size = New System.Drawing.Size(445, 36)
        Me.Путь_к_папке.TabIndex = 20
        '
        'Обзор_папки
        '
        Me.Обзор_папки.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Обзор_папки.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Обзор_папки.ImageIndex = 2
        Me.Обзор_папки.ImageList = Me.ImageList32
        Me.Обзор_папки.Location = New System.Drawing.Point(13, 15)
        Me.Обзор_папки.Name = "Обзор_папки"
        Me.Обзор_папки.Size = New System.Drawing.Size(70, 36)
        Me.Обзор_папки.TabIndex = 18
        Me.Обзор_папки.UseVisualStyleBackColor = True
        '
        'RibbonPanel3
        '
        Me.RibbonPanel3.ColorSchemeStyle = Stimulsoft.Controls.Win.DotNetBar.eDotNetBarStyle.Office2007
        Me.RibbonPanel3.Controls.Add(Me.Название2)
        Me.RibbonPanel3.Controls.Add(Me.Название_образа)
        Me.RibbonPanel3.Controls.Add(Me.Обзор_образа)
        Me.RibbonPanel3.Controls.Add(Me.Путь_к_образу)
        Me.RibbonPanel3.Controls.Add(Me.Удалить2)
        Me.RibbonPanel3.Controls.Add(Me.Добавить2)
        Me.RibbonPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RibbonPanel3.Location = New System.Drawing.Point(0, 25)
        Me.RibbonPanel3.Name = "RibbonPanel3"
        Me.RibbonPanel3.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.RibbonPanel3.Size = New System.Drawing.Size(668, 116)
        Me.RibbonPanel3.TabIndex = 3
        Me.RibbonPanel3.Visible = False
        '
        'Название2
        '
        Me.Название2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Название2.BackColor = System.Drawing.Color.Transparent
        Me.Название2.Location = New System.Drawing.Point(25, 67)
        Me.Название2.Name = "Название2"
        Me.Название2.Size = New System.Drawing.Size(60, 34)
        Me.Название2.TabIndex = 26
        Me.Название2.Text = "LabelX1"
        Me.Название2.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'Название_образа
        '
        Me.Название_образа.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Название_образа.Border.Class = "TextBoxBorder"
        Me.Название_образа.FocusHighlightEnabled = True
        Me.Название_образа.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Название_образа.Location = New System.Drawing.Point(91, 66)
        Me.Название_образа.Multiline = True
        Me.Название_образа.Name = "Название_образа"
        Me.Название_образа.Size = New System.Drawing.Size(445, 36)
        Me.Название_образа.TabIndex = 25
        '
        'Обзор_образа
        '
        Me.Обзор_образа.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Обзор_образа.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Обзор_образа.ImageIndex = 2
        Me.Обзор_образа.ImageList = Me.ImageList3
        Me.Обзор_образа.Location = New System.Drawing.Point(13, 15)
        Me.Обзор_образа.Name = "Обзор_образа"
        Me.Обзор_образа.Size = New System.Drawing.Size(70, 36)
        Me.Обзор_образа.TabIndex = 24
        Me.Обзор_образа.UseVisualStyleBackColor = True
        '
        'Путь_к_образу
        '
        Me.Путь_к_образу.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Путь_к_образу.FocusHighlightEnabled = True
        Me.Путь_к_образу.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Путь_к_образу.Location = New System.Drawing.Point(91, 15)
        Me.Путь_к_образу.Multiline = True
        Me.Путь_к_образу.Name = "Путь_к_образу"
        Me.Путь_к_образу.Size = New System.Drawing.Size(445, 36)
        Me.Путь_к_образу.TabIndex = 19
        '
        'Удалить2
        '
        Me.Удалить2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Удалить2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Удалить2.ImageIndex = 1
        Me.Удалить2.ImageList = Me.ImageList32
        Me.Удалить2.Location = New System.Drawing.Point(542, 65)
        Me.Удалить2.Name = "Удалить2"
        Me.Удалить2.Size = New System.Drawing.Size(107, 37)
        Me.Удалить2.TabIndex = 22
        Me.Удалить2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Удалить2.UseVisualStyleBackColor = True
        '
        'Добавить2
        '
        Me.Добавить2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Добавить2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Добавить2.ImageIndex = 0
        Me.Добавить2.ImageList = Me.ImageList32
        Me.Добавить2.Location = New System.Drawing.Point(542, 15)
        Me.Добавить2.Name = "Добавить2"
        Me.Добавить2.Size = New System.Drawing.Size(107, 37)
        Me.Добавить2.TabIndex = 21
        Me.Добавить2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Добавить2.UseVisualStyleBackColor = True
        '
        'TabPage1
        '
        Me.TabPage1.ImageListSizeSelection = Stimulsoft.Controls.Win.DotNetBar.eButtonImageListSelection.NotSet
        Me.TabPage1.ImagePaddingHorizontal = 8
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Panel = Me.RibbonPanel1
        Me.TabPage1.PopupPositionAdjusted = False
        Me.TabPage1.Text = "Папка"
        '
        'TabPage2
        '
        Me.TabPage2.ImageListSizeSelection = Stimulsoft.Controls.Win.DotNetBar.eButtonImageListSelection.NotSet
        Me.TabPage2.ImagePaddingHorizontal = 8
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Panel = Me.RibbonPanel3
        Me.TabPage2.PopupPositionAdjusted = False
        Me.TabPage2.Text = "Образ"
        '
        'TabPage3
        '
        Me.TabPage3.Checked = True
        Me.TabPage3.ImageListSizeSelection = Stimulsoft.Controls.Win.DotNetBar.eButtonImageListSelection.NotSet
        Me.TabPage3.ImagePaddingHorizontal = 8
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Panel = Me.RibbonPanel2
        Me.TabPage3.PopupPositionAdjusted = False
        Me.TabPage3.Text = "Команды"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label7.Location = New System.Drawing.Point(23, 158)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(0, 17)
        Me.Label7.TabIndex = 17
        '
        'RibbonTabItemGroup1
        '
        Me.RibbonTabItemGroup1.GroupTitle = "New Group"
        Me.RibbonTabItemGroup1.Name = "RibbonTabItemGroup1"
        '
        'RibbonTabItemGroup2
        '
        Me.RibbonTabItemGroup2.GroupTitle = "New Group"
        Me.RibbonTabItemGroup2.Name = "RibbonTabItemGroup2"
        '
        'RibbonTabItemGroup3
        '
        Me.RibbonTabItemGroup3.GroupTitle = "New Group"
        Me.RibbonTabItemGroup3.Name = "RibbonTabItemGroup3"
        '
        'ButtonItem1
        '
        Me.ButtonItem1.ImageListSizeSelection = Stimulsoft.Controls.Win.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem1.ImagePaddingHorizontal = 8
        Me.ButtonItem1.Name = "ButtonItem1"
        Me.ButtonItem1.PopupPositionAdjusted = False
        '
        'LabelItem1
        '
        Me.LabelItem1.Name = "LabelItem1"
        '
        'DockContainerItem1
        '
        Me.DockContainerItem1.Control = Me.PanelDockContainer1
        Me.DockContainerItem1.Name = "DockContainerItem1"
        Me.DockContainerItem1.Text = "DockContainerItem1"
        '
        'PanelDockContainer1
        '
        Me.PanelDockContainer1.Location = New System.Drawing.Point(3, 23)
        Me.PanelDockContainer1.Name = "PanelDockContainer1"
        Me.PanelDockContainer1.Size = New System.Drawing.Size(64, 465)
        Me.PanelDockContainer1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelDockContainer1.Style.BackColor1.ColorSchemePart = Stimulsoft.Controls.Win.DotNetBar.eColorSchemePart.BarBackground
        Me.PanelDockContainer1.Style.BackColor2.ColorSchemePart = Stimulsoft.Controls.Win.DotNetBar.eColorSchemePart.BarBackground2
        Me.PanelDockContainer1.Style.BorderColor.ColorSchemePart = Stimulsoft.Controls.Win.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.PanelDockContainer1.Style.ForeColor.ColorSchemePart = Stimulsoft.Controls.Win.DotNetBar.eColorSchemePart.ItemText
        Me.PanelDockContainer1.Style.GradientAngle = 90
        Me.PanelDockContainer1.TabIndex = 0
        '
        'DockSite6
        '
        Me.DockSite6.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite6.Dock = System.Windows.Forms.DockStyle.Right
        Me.DockSite6.Location = New System.Drawing.Point(670, 0)
        Me.DockSite6.Name = "DockSite6"
        Me.DockSite6.Size = New System.Drawing.Size(0, 491)
        Me.DockSite6.TabIndex = 24
        Me.DockSite6.TabStop = False
        '
        'DockSite5
        '
        Me.DockSite5.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite5.Dock = System.Windows.Forms.DockStyle.Left
        Me.DockSite5.Location = New System.Drawing.Point(0, 0)
        Me.DockSite5.Name = "DockSite5"
        Me.DockSite5.Size = New System.Drawing.Size(0, 491)
        Me.DockSite5.TabIndex = 23
        Me.DockSite5.TabStop = False
        '
        'DockSite8
        '
        Me.DockSite8.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite8.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.DockSite8.Location = New System.Drawing.Point(0, 491)
        Me.DockSite8.Name = "DockSite8"
        Me.DockSite8.Size = New System.Drawing.Size(670, 0)
        Me.DockSite8.TabIndex = 26
        Me.DockSite8.TabStop = False
        '
        'DockSite7
        '
        Me.DockSite7.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite7.Dock = System.Windows.Forms.DockStyle.Top
        Me.DockSite7.Location = New System.Drawing.Point(0, 0)
        Me.DockSite7.Name = "DockSite7"
        Me.DockSite7.Size = New System.Drawing.Size(670, 0)
        Me.DockSite7.TabIndex = 25
        Me.DockSite7.TabStop = False
        '
        'DockSite2
        '
        Me.DockSite2.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite2.Dock = System.Windows.Forms.DockStyle.Right
        Me.DockSite2.DocumentDockContainer = New Stimulsoft.Controls.Win.DotNetBar.DocumentDockContainer
        Me.DockSite2.Location = New System.Drawing.Point(670, 0)
        Me.DockSite2.Name = "DockSite2"
        Me.DockSite2.Size = New System.Drawing.Size(0, 491)
        Me.DockSite2.TabIndex = 20
        Me.DockSite2.TabStop = False
        '
        'DockSite1
        '
        Me.DockSite1.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite1.Controls.Add(Me.Bar1)
        Me.DockSite1.Dock = System.Windows.Forms.DockStyle.Left
        Me.DockSite1.DocumentDockContainer = New Stimulsoft.Controls.Win.DotNetBar.DocumentDockContainer(New Stimulsoft.Controls.Win.DotNetBar.DocumentBaseContainer() {New Stimulsoft.Controls.Win.DotNetBar.DocumentBarContainer(Me.Bar1, -3, 491)}, Stimulsoft.Controls.Win.DotNetBar.eOrientation.Horizontal)
        Me.DockSite1.Location = New System.Drawing.Point(0, 0)
        Me.DockSite1.Name = "DockSite1"
        Me.DockSite1.Size = New System.Drawing.Size(0, 491)
        Me.DockSite1.TabIndex = 19
        Me.DockSite1.TabStop = False
        '
        'Bar1
        '
        Me.Bar1.AccessibleDescription = "DotNetBar Bar (Bar1)"
        Me.Bar1.AccessibleName = "DotNetBar Bar"
        Me.Bar1.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me.Bar1.AutoSyncBarCaption = True
        Me.Bar1.CloseSingleTab = True
        Me.Bar1.Controls.Add(Me.PanelDockContainer1)
        Me.Bar1.GrabHandleStyle = Stimulsoft.Controls.Win.DotNetBar.eGrabHandleStyle.Caption
        Me.Bar1.LayoutType = Stimulsoft.Controls.Win.DotNetBar.eLayoutType.DockContainer
        Me.Bar1.Location = New System.Drawing.Point(0, 0)
        Me.Bar1.Name = "Bar1"
        Me.Bar1.Size = New System.Drawing.Size(2, 491)
        Me.Bar1.Stretch = True
        Me.Bar1.Style = Stimulsoft.Controls.Win.DotNetBar.eDotNetBarStyle.Office2003
        Me.Bar1.TabIndex = 0
        Me.Bar1.TabStop = False
        Me.Bar1.Text = "DockContainerItem1"
        '
        'DockSite4
        '
        Me.DockSite4.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.DockSite4.DocumentDockContainer = New Stimulsoft.Controls.Win.DotNetBar.DocumentDockContainer
        Me.DockSite4.Location = New System.Drawing.Point(0, 491)
        Me.DockSite4.Name = "DockSite4"
        Me.DockSite4.Size = New System.Drawing.Size(670, 0)
        Me.DockSite4.TabIndex = 22
        Me.DockSite4.TabStop = False
        '
        'DockSite3
        '
        Me.DockSite3.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite3.Dock = System.Windows.Forms.DockStyle.Top
        Me.DockSite3.DocumentDockContainer = New Stimulsoft.Controls.Win.DotNetBar.DocumentDockContainer
        Me.DockSite3.Location = New System.Drawing.Point(0, 0)
        Me.DockSite3.Name = "DockSite3"
        Me.DockSite3.Size = New System.Drawing.Size(670, 0)
        Me.DockSite3.TabIndex = 21
        Me.DockSite3.TabStop = False
        '
        'DotNetBarManager1
        '
        Me.DotNetBarManager1.AutoDispatchShortcuts.Add(Stimulsoft.Controls.Win.DotNetBar.eShortcut.F1)
        Me.DotNetBarManager1.AutoDispatchShortcuts.Add(Stimulsoft.Controls.Win.DotNetBar.eShortcut.CtrlC)
        Me.DotNetBarManager1.AutoDispatchShortcuts.Add(Stimulsoft.Controls.Win.DotNetBar.eShortcut.CtrlA)
        Me.DotNetBarManager1.AutoDispatchShortcuts.Add(Stimulsoft.Controls.Win.DotNetBar.eShortcut.CtrlV)
        Me.DotNetBarManager1.AutoDispatchShortcuts.Add(Stimulsoft.Controls.Win.DotNetBar.eShortcut.CtrlX)
        Me.DotNetBarManager1.AutoDispatchShortcuts.Add(Stimulsoft.Controls.Win.DotNetBar.eShortcut.CtrlZ)
        Me.DotNetBarManager1.AutoDispatchShortcuts.Add(Stimulsoft.Controls.Win.DotNetBar.eShortcut.CtrlY)
        Me.DotNetBarManager1.AutoDispatchShortcuts.Add(Stimulsoft.Controls.Win.DotNetBar.eShortcut.Del)
        Me.DotNetBarManager1.AutoDispatchShortcuts.Add(Stimulsoft.Controls.Win.DotNetBar.eShortcut.Ins)
        Me.DotNetBarManager1.BottomDockSite = Me.DockSite4
        Me.DotNetBarManager1.DefinitionName = ""
        Me.DotNetBarManager1.EnableFullSizeDock = False
        Me.DotNetBarManager1.LeftDockSite = Me.DockSite1
        Me.DotNetBarManager1.ParentForm = Me
        Me.DotNetBarManager1.RightDockSite = Me.DockSite2
        Me.DotNetBarManager1.Style = Stimulsoft.Controls.Win.DotNetBar.eDotNetBarStyle.Office2003
        Me.DotNetBarManager1.ToolbarBottomDockSite = Me.DockSite8
        Me.DotNetBarManager1.ToolbarLeftDockSite = Me.DockSite5
        Me.DotNetBarManager1.ToolbarRightDockSite = Me.DockSite6
        Me.DotNetBarManager1.ToolbarTopDockSite = Me.DockSite7
        Me.DotNetBarManager1.TopDockSite = Me.DockSite3
        '
        'Bar2
        '
        Me.Bar2.AccessibleDescription = "DotNetBar Bar (Bar2)"
        Me.Bar2.AccessibleName = "DotNetBar Bar"
        Me.Bar2.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me.Bar2.AutoSyncBarCaption = True
        Me.Bar2.CloseSingleTab = True
        Me.Bar2.DockSide = Stimulsoft.Controls.Win.DotNetBar.eDockSide.Top
        Me.Bar2.GrabHandleStyle = Stimulsoft.Controls.Win.DotNetBar.eGrabHandleStyle.Caption
        Me.Bar2.LayoutType = Stimulsoft.Controls.Win.DotNetBar.eLayoutType.DockContainer
        Me.Bar2.Location = New System.Drawing.Point(3, 0)
        Me.Bar2.Name = "Bar2"
        Me.Bar2.Size = New System.Drawing.Size(38, 491)
        Me.Bar2.Stretch = True
        Me.Bar2.Style = Stimulsoft.Controls.Win.DotNetBar.eDotNetBarStyle.Office2003
        Me.Bar2.TabIndex = 0
        Me.Bar2.TabStop = False
        Me.Bar2.Text = "DockContainerItem2"
        '
        'QatCustomizeItem1
        '
        Me.QatCustomizeItem1.Name = "QatCustomizeItem1"
        Me.QatCustomizeItem1.PopupPositionAdjusted = False
        '
        'Office2007StartButton1
        '
        Me.Office2007StartButton1.AutoExpandOnClick = True
        Me.Office2007StartButton1.CanCustomize = False
        Me.Office2007StartButton1.HotTrackingStyle = Stimulsoft.Controls.Win.DotNetBar.eHotTrackingStyle.Image
        Me.Office2007StartButton1.ImageListSizeSelection = Stimulsoft.Controls.Win.DotNetBar.eButtonImageListSelection.NotSet
        Me.Office2007StartButton1.ImagePaddingHorizontal = 2
        Me.Office2007StartButton1.ImagePaddingVertical = 2
        Me.Office2007StartButton1.Name = "Office2007StartButton1"
        Me.Office2007StartButton1.PopupPositionAdjusted = False
        Me.Office2007StartButton1.ShowSubItems = False
        Me.Office2007StartButton1.SubItems.AddRange(New Stimulsoft.Controls.Win.DotNetBar.BaseItem() {Me.ItemContainer1})
        Me.Office2007StartButton1.Text = "&File"
        '
        'ItemContainer1
        '
        Me.ItemContainer1.BackgroundStyle.Class = "RibbonFileMenuContainer"
        Me.ItemContainer1.LayoutOrientation = Stimulsoft.Controls.Win.DotNetBar.eOrientation.Vertical
        Me.ItemContainer1.Name = "ItemContainer1"
        Me.ItemContainer1.SubItems.AddRange(New Stimulsoft.Controls.Win.DotNetBar.BaseItem() {Me.ItemContainer2, Me.ItemContainer4})
        '
        'ItemContainer2
        '
        Me.ItemContainer2.BackgroundStyle.Class = "RibbonFileMenuTwoColumnContainer"
        Me.ItemContainer2.ItemSpacing = 0
        Me.ItemContainer2.Name = "ItemContainer2"
        Me.ItemContainer2.SubItems.AddRange(New Stimulsoft.Controls.Win.DotNetBar.BaseItem() {Me.ItemContainer3, Me.GalleryContainer1})
        '
        'ItemContainer3
        '
        Me.ItemContainer3.BackgroundStyle.Class = "RibbonFileMenuColumnOneContainer"
        Me.ItemContainer3.LayoutOrientation = Stimulsoft.Controls.Win.DotNetBar.eOrientation.Vertical
        Me.ItemContainer3.MinimumSize = New System.Drawing.Size(120, 0)
        Me.ItemContainer3.Name = "ItemContainer3"
        Me.ItemContainer3.SubItems.AddRange(New Stimulsoft.Controls.Win.DotNetBar.BaseItem() {Me.ButtonItem4, Me.ButtonItem5, Me.ButtonItem6, Me.ButtonItem7, Me.ButtonItem8})
        '
        'ButtonItem4
        '
        Me.ButtonItem4.ButtonStyle = Stimulsoft.Controls.Win.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem4.ImageListSizeSelection = Stimulsoft.Controls.Win.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem4.ImagePaddingHorizontal = 8
        Me.ButtonItem4.Name = "ButtonItem4"
        Me.ButtonItem4.PopupPositionAdjusted = False
        Me.ButtonItem4.SubItemsExpandWidth = 24
        Me.ButtonItem4.Text = "&Open..."
        '
        'ButtonItem5
        '
        Me.ButtonItem5.ButtonStyle = Stimulsoft.Controls.Win.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem5.ImageListSizeSelection = Stimulsoft.Controls.Win.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem5.ImagePaddingHorizontal = 8
        Me.ButtonItem5.Name = "ButtonItem5"
        Me.ButtonItem5.PopupPositionAdjusted = False
        Me.ButtonItem5.SubItemsExpandWidth = 24
        Me.ButtonItem5.Text = "&Save..."
        '
        'ButtonItem6
        '
        Me.ButtonItem6.BeginGroup = True
        Me.ButtonItem6.ButtonStyle = Stimulsoft.Controls.Win.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem6.ImageListSizeSelection = Stimulsoft.Controls.Win.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem6.ImagePaddingHorizontal = 8
        Me.ButtonItem6.Name = "ButtonItem6"
        Me.ButtonItem6.PopupPositionAdjusted = False
        Me.ButtonItem6.SubItemsExpandWidth = 24
        Me.ButtonItem6.Text = "S&hare..."
        '
        'ButtonItem7
        '
        Me.ButtonItem7.ButtonStyle = Stimulsoft.Controls.Win.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem7.ImageListSizeSelection = Stimulsoft.Controls.Win.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem7.ImagePaddingHorizontal = 8
        Me.ButtonItem7.Name = "ButtonItem7"
        Me.ButtonItem7.PopupPositionAdjusted = False
        Me.ButtonItem7.SubItemsExpandWidth = 24
        Me.ButtonItem7.Text = "&Print..."
        '
        'ButtonItem8
        '
        Me.ButtonItem8.BeginGroup = True
        Me.ButtonItem8.ButtonStyle = Stimulsoft.Controls.Win.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem8.ImageListSizeSelection = Stimulsoft.Controls.Win.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem8.ImagePaddingHorizontal = 8
        Me.ButtonItem8.Name = "ButtonItem8"
        Me.ButtonItem8.PopupPositionAdjusted = False
        Me.ButtonItem8.SubItemsExpandWidth = 24
        Me.ButtonItem8.Text = "&Close"
        '
        'GalleryContainer1
        '
        Me.GalleryContainer1.BackgroundStyle.Class = "RibbonFileMenuColumnTwoContainer"
        Me.GalleryContainer1.EnableGalleryPopup = False
        Me.GalleryContainer1.LayoutOrientation = Stimulsoft.Controls.Win.DotNetBar.eOrientation.Vertical
        Me.GalleryContainer1.MinimumSize = New System.Drawing.Size(180, 240)
        Me.GalleryContainer1.MultiLine = False
        Me.GalleryContainer1.Name = "GalleryContainer1"
        Me.GalleryContainer1.PopupUsesStandardScrollbars = False
        Me.GalleryContainer1.SubItems.AddRange(New Stimulsoft.Controls.Win.DotNetBar.BaseItem() {Me.labelItem8, Me.ButtonItem9, Me.ButtonItem10, Me.ButtonItem11, Me.ButtonItem12})
        '
        'labelItem8
        '
        Me.labelItem8.BorderSide = Stimulsoft.Controls.Win.DotNetBar.eBorderSide.Bottom
        Me.labelItem8.BorderType = Stimulsoft.Controls.Win.DotNetBar.eBorderType.Etched
        Me.labelItem8.CanCustomize = False
        Me.labelItem8.Name = "labelItem8"
        Me.labelItem8.PaddingBottom = 2
        Me.labelItem8.PaddingTop = 2
        Me.labelItem8.Stretch = True
        Me.labelItem8.Text = "Recent Documents"
        '
        'ButtonItem9
        '
        Me.ButtonItem9.ImageListSizeSelection = Stimulsoft.Controls.Win.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem9.ImagePaddingHorizontal = 8
        Me.ButtonItem9.Name = "ButtonItem9"
        Me.ButtonItem9.PopupPositionAdjusted = False
        Me.ButtonItem9.Text = "&1. Short News 5-7.rtf"
        '
        'ButtonItem10
        '
        Me.ButtonItem10.ImageListSizeSelection = Stimulsoft.Controls.Win.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem10.ImagePaddingHorizontal = 8
        Me.ButtonItem10.Name = "ButtonItem10"
        Me.ButtonItem10.PopupPositionAdjusted = False
        Me.ButtonItem10.Text = "&2. Prospect Email.rtf"
        '
        'ButtonItem11
        '
        Me.ButtonItem11.ImageListSizeSelection = Stimulsoft.Controls.Win.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem11.ImagePaddingHorizontal = 8
        Me.ButtonItem11.Name = "ButtonItem11"
        Me.ButtonItem11.PopupPositionAdjusted = False
        Me.ButtonItem11.Text = "&3. Customer Email.rtf"
        '
        'ButtonItem12
        '
        Me.ButtonItem12.ImageListSizeSelection = Stimulsoft.Controls.Win.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem12.ImagePaddingHorizontal = 8
        Me.ButtonItem12.Name = "ButtonItem12"
        Me.ButtonItem12.PopupPositionAdjusted = False
        Me.ButtonItem12.Text = "&4. example.rtf"
        '
        'ItemContainer4
        '
        Me.ItemContainer4.BackgroundStyle.Class = "RibbonFileMenuBottomContainer"
        Me.ItemContainer4.HorizontalItemAlignment = Stimulsoft.Controls.Win.DotNetBar.eHorizontalItemsAlignment.Far
        Me.ItemContainer4.Name = "ItemContainer4"
        Me.ItemContainer4.SubItems.AddRange(New Stimulsoft.Controls.Win.DotNetBar.BaseItem() {Me.ButtonItem13, Me.ButtonItem14})
        '
        'ButtonItem13
        '
        Me.ButtonItem13.ButtonStyle = Stimulsoft.Controls.Win.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem13.ColorTable = Stimulsoft.Controls.Win.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonItem13.ImageListSizeSelection = Stimulsoft.Controls.Win.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem13.ImagePaddingHorizontal = 8
        Me.ButtonItem13.Name = "ButtonItem13"
        Me.ButtonItem13.PopupPositionAdjusted = False
        Me.ButtonItem13.SubItemsExpandWidth = 24
        Me.ButtonItem13.Text = "Opt&ions"
        '
        'ButtonItem14
        '
        Me.ButtonItem14.ButtonStyle = Stimulsoft.Controls.Win.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem14.ColorTable = Stimulsoft.Controls.Win.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonItem14.ImageListSizeSelection = Stimulsoft.Controls.Win.DotNetBar.eButtonImageListSelection.NotSet
        Me.ButtonItem14.ImagePaddingHorizontal = 8
        Me.ButtonItem14.Name = "ButtonItem14"
        Me.ButtonItem14.PopupPositionAdjusted = False
        Me.ButtonItem14.SubItemsExpandWidth = 24
        Me.ButtonItem14.Text = "E&xit"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ClientSize = New System.Drawing.Size(670, 491)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.DockSite2)
        Me.Controls.Add(Me.DockSite1)
        Me.Controls.Add(Me.DockSite3)
        Me.Controls.Add(Me.DockSite4)
        Me.Controls.Add(Me.DockSite5)
        Me.Controls.Add(Me.DockSite6)
        Me.Controls.Add(Me.DockSite7)
        Me.Controls.Add(Me.DockSite8)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.TransparencyKey = System.Drawing.Color.OliveDrab
        Me.Panel2.ResumeLayout(False)
        Me.PanelEx3.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.PanelEx2.ResumeLayout(False)
        CType(Me.Структура1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.PanelEx1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabControl1.PerformLayout()
        Me.RibbonPanel2.ResumeLayout(False)
        Me.RibbonPanel1.ResumeLayout(False)
        Me.RibbonPanel3.ResumeLayout(False)
        Me.DockSite1.ResumeLayout(False)
        CType(Me.Bar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Bar1.ResumeLayout(False)
        CType(Me.Bar2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region


End Class
