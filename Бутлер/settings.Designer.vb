<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class settings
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

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupPanel1 = New Stimulsoft.Controls.Win.DotNetBar.Controls.GroupPanel()
        Me.CheckBox4 = New Stimulsoft.Controls.Win.DotNetBar.Controls.CheckBoxX()
        Me.CheckBox3 = New Stimulsoft.Controls.Win.DotNetBar.Controls.CheckBoxX()
        Me.CheckBox2 = New Stimulsoft.Controls.Win.DotNetBar.Controls.CheckBoxX()
        Me.CheckBox1 = New Stimulsoft.Controls.Win.DotNetBar.Controls.CheckBoxX()
        Me.GroupPanel2 = New Stimulsoft.Controls.Win.DotNetBar.Controls.GroupPanel()
        Me.ComboBox1 = New Stimulsoft.Controls.Win.DotNetBar.Controls.ComboBoxEx()
        Me.ComboItem1 = New Stimulsoft.Controls.Win.Editors.ComboItem()
        Me.ComboItem2 = New Stimulsoft.Controls.Win.Editors.ComboItem()
        Me.Label1 = New Stimulsoft.Controls.Win.DotNetBar.LabelX()
        Me.RadioButton3 = New Stimulsoft.Controls.Win.DotNetBar.Controls.CheckBoxX()
        Me.RadioButton4 = New Stimulsoft.Controls.Win.DotNetBar.Controls.CheckBoxX()
        Me.RadioButton2 = New Stimulsoft.Controls.Win.DotNetBar.Controls.CheckBoxX()
        Me.ButtonX1 = New Stimulsoft.Controls.Win.DotNetBar.ButtonX()
        Me.ButtonX2 = New Stimulsoft.Controls.Win.DotNetBar.ButtonX()
        Me.GroupPanel1.SuspendLayout()
        Me.GroupPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupPanel1
        '
        Me.GroupPanel1.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel1.ColorSchemeStyle = Stimulsoft.Controls.Win.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel1.Controls.Add(Me.CheckBox4)
        Me.GroupPanel1.Controls.Add(Me.CheckBox3)
        Me.GroupPanel1.Controls.Add(Me.CheckBox2)
        Me.GroupPanel1.Controls.Add(Me.CheckBox1)
        Me.GroupPanel1.Location = New System.Drawing.Point(12, 12)
        Me.GroupPanel1.Name = "GroupPanel1"
        Me.GroupPanel1.Size = New System.Drawing.Size(281, 163)
        '
        '
        '
        Me.GroupPanel1.Style.BackColor2SchemePart = Stimulsoft.Controls.Win.DotNetBar.eColorSchemePart.PanelBackground2
        Me.GroupPanel1.Style.BackColorGradientAngle = 90
        Me.GroupPanel1.Style.BackColorSchemePart = Stimulsoft.Controls.Win.DotNetBar.eColorSchemePart.PanelBackground
        Me.GroupPanel1.Style.BorderBottom = Stimulsoft.Controls.Win.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel1.Style.BorderBottomWidth = 1
        Me.GroupPanel1.Style.BorderColorSchemePart = Stimulsoft.Controls.Win.DotNetBar.eColorSchemePart.PanelBorder
        Me.GroupPanel1.Style.BorderLeft = Stimulsoft.Controls.Win.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel1.Style.BorderLeftWidth = 1
        Me.GroupPanel1.Style.BorderRight = Stimulsoft.Controls.Win.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel1.Style.BorderRightWidth = 1
        Me.GroupPanel1.Style.BorderTop = Stimulsoft.Controls.Win.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel1.Style.BorderTopWidth = 1
        Me.GroupPanel1.Style.CornerDiameter = 4
        Me.GroupPanel1.Style.CornerType = Stimulsoft.Controls.Win.DotNetBar.eCornerType.Rounded
        Me.GroupPanel1.Style.TextAlignment = Stimulsoft.Controls.Win.DotNetBar.eStyleTextAlignment.Center
        Me.GroupPanel1.Style.TextColorSchemePart = Stimulsoft.Controls.Win.DotNetBar.eColorSchemePart.PanelText
        Me.GroupPanel1.Style.TextLineAlignment = Stimulsoft.Controls.Win.DotNetBar.eStyleTextAlignment.Near
        Me.GroupPanel1.TabIndex = 8
        Me.GroupPanel1.Tag = "Процесс создания загрузочного носителя. Подождите..."
        Me.GroupPanel1.Text = "Интерфейс"
        '
        'CheckBox4
        '
        Me.CheckBox4.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox4.Checked = True
        Me.CheckBox4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox4.CheckValue = "Y"
        Me.CheckBox4.Location = New System.Drawing.Point(16, 109)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(189, 15)
        Me.CheckBox4.TabIndex = 3
        Me.CheckBox4.Text = "Отображать все диски"
        '
        'CheckBox3
        '
        Me.CheckBox3.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox3.Checked = True
        Me.CheckBox3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox3.CheckValue = "Y"
        Me.CheckBox3.Location = New System.Drawing.Point(16, 75)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(240, 18)
        Me.CheckBox3.TabIndex = 2
        Me.CheckBox3.Text = "Скрывать список тем оформления"
        '
        'CheckBox2
        '
        Me.CheckBox2.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox2.Checked = True
        Me.CheckBox2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox2.CheckValue = "Y"
        Me.CheckBox2.Enabled = False
        Me.CheckBox2.Location = New System.Drawing.Point(16, 42)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(189, 15)
        Me.CheckBox2.TabIndex = 1
        Me.CheckBox2.Text = "Показывать вкладку команды"
        '
        'CheckBox1
        '
        Me.CheckBox1.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.CheckValue = "Y"
        Me.CheckBox1.Enabled = False
        Me.CheckBox1.Location = New System.Drawing.Point(16, 9)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(189, 15)
        Me.CheckBox1.TabIndex = 0
        Me.CheckBox1.Text = "Показывать вкладку папка"
        '
        'GroupPanel2
        '
        Me.GroupPanel2.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel2.ColorSchemeStyle = Stimulsoft.Controls.Win.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel2.Controls.Add(Me.ComboBox1)
        Me.GroupPanel2.Controls.Add(Me.Label1)
        Me.GroupPanel2.Controls.Add(Me.RadioButton3)
        Me.GroupPanel2.Controls.Add(Me.RadioButton4)
        Me.GroupPanel2.Controls.Add(Me.RadioButton2)
        Me.GroupPanel2.Location = New System.Drawing.Point(12, 197)
        Me.GroupPanel2.Name = "GroupPanel2"
        Me.GroupPanel2.Size = New System.Drawing.Size(281, 128)
        '
        '
        '
        Me.GroupPanel2.Style.BackColor2SchemePart = Stimulsoft.Controls.Win.DotNetBar.eColorSchemePart.PanelBackground2
        Me.GroupPanel2.Style.BackColorGradientAngle = 90
        Me.GroupPanel2.Style.BackColorSchemePart = Stimulsoft.Controls.Win.DotNetBar.eColorSchemePart.PanelBackground
        Me.GroupPanel2.Style.BorderBottom = Stimulsoft.Controls.Win.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel2.Style.BorderBottomWidth = 1
        Me.GroupPanel2.Style.BorderColorSchemePart = Stimulsoft.Controls.Win.DotNetBar.eColorSchemePart.PanelBorder
        Me.GroupPanel2.Style.BorderLeft = Stimulsoft.Controls.Win.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel2.Style.BorderLeftWidth = 1
        Me.GroupPanel2.Style.BorderRight = Stimulsoft.Controls.Win.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel2.Style.BorderRightWidth = 1
        Me.GroupPanel2.Style.BorderTop = Stimulsoft.Controls.Win.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel2.Style.BorderTopWidth = 1
        Me.GroupPanel2.Style.CornerDiameter = 4
        Me.GroupPanel2.Style.CornerType = Stimulsoft.Controls.Win.DotNetBar.eCornerType.Rounded
        Me.GroupPanel2.Style.TextAlignment = Stimulsoft.Controls.Win.DotNetBar.eStyleTextAlignment.Center
        Me.GroupPanel2.Style.TextColorSchemePart = Stimulsoft.Controls.Win.DotNetBar.eColorSchemePart.PanelText
        Me.GroupPanel2.Style.TextLineAlignment = Stimulsoft.Controls.Win.DotNetBar.eStyleTextAlignment.Near
        Me.GroupPanel2.TabIndex = 9
        Me.GroupPanel2.Tag = ""
        Me.GroupPanel2.Text = "Загрузчик"
        '
        'ComboBox1
        '
        Me.ComboBox1.DisplayMember = "Text"
        Me.ComboBox1.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Enabled = False
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.ItemHeight = 14
        Me.ComboBox1.Items.AddRange(New Object() {Me.ComboItem1, Me.ComboItem2})
        Me.ComboBox1.Location = New System.Drawing.Point(119, 76)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(136, 20)
        Me.ComboBox1.TabIndex = 4
        '
        'ComboItem1
        '
        Me.ComboItem1.Text = "GRLDR"
        '
        'ComboItem2
        '
        Me.ComboItem2.Text = "BOOTMGR"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(14, 75)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(105, 21)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "MBR запись:"
        Me.Label1.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'RadioButton3
        '
        Me.RadioButton3.BackColor = System.Drawing.Color.Transparent
        Me.RadioButton3.CheckBoxStyle = Stimulsoft.Controls.Win.DotNetBar.eCheckBoxStyle.RadioButton
        Me.RadioButton3.Location = New System.Drawing.Point(14, 42)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(136, 17)
        Me.RadioButton3.TabIndex = 2
        Me.RadioButton3.Text = "GRUB4DOS 0.4.5b"
        '
        'RadioButton4
        '
        Me.RadioButton4.BackColor = System.Drawing.Color.Transparent
        Me.RadioButton4.CheckBoxStyle = Stimulsoft.Controls.Win.DotNetBar.eCheckBoxStyle.RadioButton
        Me.RadioButton4.Checked = True
        Me.RadioButton4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.RadioButton4.CheckValue = "Y"
        Me.RadioButton4.Location = New System.Drawing.Point(145, 8)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(110, 17)
        Me.RadioButton4.TabIndex = 1
        Me.RadioButton4.Text = "GRUB4DOS 0.4.6a"
        '
        'RadioButton2
        '
        Me.RadioButton2.BackColor = System.Drawing.Color.Transparent
        Me.RadioButton2.CheckBoxStyle = Stimulsoft.Controls.Win.DotNetBar.eCheckBoxStyle.RadioButton
        Me.RadioButton2.Location = New System.Drawing.Point(14, 8)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(110, 17)
        Me.RadioButton2.TabIndex = 0
        Me.RadioButton2.Text = "GRUB4DOS 0.4.4"
        '
        'ButtonX1
        '
        Me.ButtonX1.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX1.ColorTable = Stimulsoft.Controls.Win.DotNetBar.eButtonColor.Office2007WithBackground
        Me.ButtonX1.Location = New System.Drawing.Point(137, 344)
        Me.ButtonX1.Name = "ButtonX1"
        Me.ButtonX1.Size = New System.Drawing.Size(75, 23)
        Me.ButtonX1.TabIndex = 10
        Me.ButtonX1.Text = "Закрыть"
        '
        'ButtonX2
        '
        Me.ButtonX2.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX2.ColorTable = Stimulsoft.Controls.Win.DotNetBar.eButtonColor.Office2007WithBackground
        Me.ButtonX2.Location = New System.Drawing.Point(218, 344)
        Me.ButtonX2.Name = "ButtonX2"
        Me.ButtonX2.Size = New System.Drawing.Size(75, 23)
        Me.ButtonX2.TabIndex = 11
        Me.ButtonX2.Text = "Сохранить"
        '
        'settings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(303, 379)
        Me.Controls.Add(Me.ButtonX2)
        Me.Controls.Add(Me.ButtonX1)
        Me.Controls.Add(Me.GroupPanel2)
        Me.Controls.Add(Me.GroupPanel1)
        Me.Name = "settings"
        Me.Text = "Параметры"
        Me.GroupPanel1.ResumeLayout(False)
        Me.GroupPanel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupPanel1 As Stimulsoft.Controls.Win.DotNetBar.Controls.GroupPanel
    Friend WithEvents CheckBox1 As Stimulsoft.Controls.Win.DotNetBar.Controls.CheckBoxX
    Friend WithEvents GroupPanel2 As Stimulsoft.Controls.Win.DotNetBar.Controls.GroupPanel
    Friend WithEvents CheckBox3 As Stimulsoft.Controls.Win.DotNetBar.Controls.CheckBoxX
    Friend WithEvents CheckBox2 As Stimulsoft.Controls.Win.DotNetBar.Controls.CheckBoxX
    Friend WithEvents CheckBox4 As Stimulsoft.Controls.Win.DotNetBar.Controls.CheckBoxX
    Friend WithEvents ComboBox1 As Stimulsoft.Controls.Win.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents ComboItem1 As Stimulsoft.Controls.Win.Editors.ComboItem
    Friend WithEvents ComboItem2 As Stimulsoft.Controls.Win.Editors.ComboItem
    Friend WithEvents Label1 As Stimulsoft.Controls.Win.DotNetBar.LabelX
    Friend WithEvents RadioButton3 As Stimulsoft.Controls.Win.DotNetBar.Controls.CheckBoxX
    Friend WithEvents RadioButton4 As Stimulsoft.Controls.Win.DotNetBar.Controls.CheckBoxX
    Friend WithEvents RadioButton2 As Stimulsoft.Controls.Win.DotNetBar.Controls.CheckBoxX
    Friend WithEvents ButtonX1 As Stimulsoft.Controls.Win.DotNetBar.ButtonX
    Friend WithEvents ButtonX2 As Stimulsoft.Controls.Win.DotNetBar.ButtonX
End Class
