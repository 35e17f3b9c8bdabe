Imports Бутлер

''' <summary>The main window, its drive list, the tray menu and the settings dialog.</summary>
Public Class СтартТесты
    <Fact>
    Sub Главное_окно_с_текстами_программы_и_вкладками()
        Dim Форма As Form1 = НоваяФорма()
        ' The title carries the program name and version 2.0.0.0.
        Assert.Equal("Бутлер 2.0.0.0", Форма.Text)
        Assert.Equal({"Папка", "Образ диска", "Команды"}, {Форма.TabPage1.Text, Форма.TabPage2.Text, Форма.TabPage3.Text})
        Assert.Equal({"№", "Название", "Файл/Папка", "Тип"}, Форма.Список.Columns.Cast(Of ColumnHeader)().Select(Function(c) c.Text).ToArray())
        Assert.Equal({"О программе", "Сайт", "Закрыть"}, {Форма.ToolStripMenuItem1.Text, Форма.ToolStripMenuItem2.Text, Форма.ToolStripMenuItem3.Text})
        Assert.True(Форма.NotifyIcon1.Visible)
        Assert.True(Форма.RibbonPanel2.Visible)
        Assert.False(Форма.RibbonPanel1.Visible)
        Dim Щелчок As New MouseEventArgs(MouseButtons.Left, 1, 10, 10, 0)
        Форма.TabControl1.GetType().GetMethod("OnMouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Форма.TabControl1, {Щелчок})
        Assert.True(Форма.TabPage1.Checked)
        Assert.True(Форма.RibbonPanel1.Visible)
        Assert.False(Форма.RibbonPanel2.Visible)
        Форма.Close()
    End Sub

    <Fact>
    Sub Список_дисков_с_постоянными_только_при_ShowDrive()
        Dim Форма As Form1 = НоваяФорма(ShowDrive:=True)
        ' With ShowDrive the root "/" is listed as a local disk.
        Assert.Contains(Форма.Список_дисков.Items.Cast(Of ListViewItem)(), Function(Диск) Диск.Text = "Локальный диск (/)" AndAlso Диск.SubItems(1).Text = "/")
        Dim Дисков As Integer = Форма.Список_дисков.Items.Count
        Форма.Список_дисков.Items.Clear()
        Вызвать(Форма, "Timer2_Tick")
        Assert.Empty(Форма.Список_дисков.Items)
        Задать(Форма, "КоличествоДисков", 0L)
        Вызвать(Форма, "Timer2_Tick")
        Assert.Equal(Дисков, Форма.Список_дисков.Items.Count)
        Форма.Close()
        Форма = НоваяФорма(ShowDrive:=False)
        ' Without ShowDrive no local disks are listed.
        Assert.DoesNotContain(Форма.Список_дисков.Items.Cast(Of ListViewItem)(), Function(Диск) Диск.Text.StartsWith("Локальный диск"))
        Форма.Close()
    End Sub

    <Fact>
    Sub Параметры_читаются_и_сохраняются_в_реестре()
        Microsoft.Win32.Registry.SetValue(Ключ, "Grub", 2)
        Microsoft.Win32.Registry.SetValue(Ключ, "SelectTheme", "False")
        Dim Окно As New settings
        Окно.Show()
        ' Grub value 2 checks RadioButton3, and SelectTheme "False" leaves CheckBox3 checked, so
        ' the box is the inverse of that value.
        Assert.True(Окно.RadioButton3.Checked)
        Assert.False(Окно.RadioButton4.Checked)
        Assert.True(Окно.CheckBox3.Checked)
        Assert.Equal("GRLDR", Окно.ComboBox1.Text)
        Вызвать(Окно.RadioButton2, "OnClick", EventArgs.Empty)
        Assert.False(Окно.RadioButton3.Checked)
        Окно.CheckBox3.Checked = False
        ' Saving through ButtonX2 shows exactly one message and writes Grub 1 and, with CheckBox3
        ' cleared, SelectTheme "True".
        Assert.Single(Сообщения(Sub() Окно.ButtonX2.PerformClick()))
        Assert.Equal("1", Microsoft.Win32.Registry.GetValue(Ключ, "Grub", Nothing).ToString)
        Assert.Equal("True", Microsoft.Win32.Registry.GetValue(Ключ, "SelectTheme", Nothing).ToString)
    End Sub

    <Fact>
    Sub О_программе_из_меню_трея()
        Dim Форма As Form1 = НоваяФорма()
        Вызвать(Форма, "ToolStripMenuItem1_Click")
        ' Single fails unless exactly one About window is open.
        Dim Окно As About = Application.OpenForms.OfType(Of About)().Single()
        Assert.Equal("О программе Бутлер", Окно.Text)
        Assert.Contains("Версия 2.0.0.0", Окно.Controls.OfType(Of Label)().Single().Text)
        Окно.Controls.OfType(Of Button)().Single().PerformClick()
        ' Its only button closes and disposes it.
        Assert.True(Окно.IsDisposed)
        Форма.Close()
    End Sub

    <Fact>
    Sub Закрыть_из_меню_трея_закрывает_пока_нет_записи()
        Dim Форма As Form1 = НоваяФорма()
        Вызвать(Форма, "ToolStripMenuItem3_Click")
        ' With nothing being written, Close from the tray menu disposes the form.
        Assert.True(Форма.IsDisposed)
    End Sub

    <Fact>
    Sub Ctrl_сохраняет_снимок_окна()
        Dim Папка As String = Microsoft.VisualBasic.FileIO.SpecialDirectories.MyPictures & "/BOUTLER"
        ' If the folder does not exist yet the count starts at 0, so the first snapshot also
        ' passes.
        Dim Было As Integer = If(Directory.Exists(Папка), Directory.GetFiles(Папка).Length, 0)
        Dim Форма As Form1 = НоваяФорма()
        Вызвать(Форма, "Form1_KeyDown", Nothing, New KeyEventArgs(Keys.ControlKey))
        Assert.Equal(Было + 1, Directory.GetFiles(Папка).Length)
        Форма.Close()
    End Sub
End Class
