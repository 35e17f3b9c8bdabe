' Builds the main window of a tool that prepares a removable drive as a boot disk. The user picks
' a target drive, collects boot entries by folder browsing or drag-and-drop, and picks one command
' (hard disk, CD, console, reboot, power off). Three flags allow only one entry per family:
' Windows RT types, KRD, and the Alkid types. Далее either goes to the theme step or calls СтартX.
' СтартX freezes the list, labels the drive, writes boot code through grubinst.exe or
' bootsect.exe, then hands off to СозданиеМеню.
Imports DiscUtils
Imports System
Imports System.IO
Imports System.Collections.Generic
Imports System.Management


Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Each of these arrays has 501 slots, indices 0 to 500.
    ''' </summary>
    Dim Источник(500) As String
    Dim НаименованиеПункта(500) As String
    Dim Windows_NT As New WindowsNT
    Dim Windows_RT As New Windows_6_7_8
    Dim Alkid_Live As New AlkidLive
    Dim Тип_дистрибутива As New mtype.ТипДистрибутива
    Dim МенюЗагрузчика As New mlst.Меню_загрузчика
    Private ТипСистемы(500) As mlst.Меню_загрузчика.Тип
    ''' <summary>
    ''' Set while a Windows RT entry (folder, ISO or UDF) is in the list, so the form rejects a
    ''' second one. Cleared when that entry is deleted.
    ''' </summary>
    Private флагвиста As Boolean = False
    Private флагKRD As Boolean = False
    Private флагAlkid As Boolean = False
    Dim Тема As New gfxbut.gfxbutler
    ''' <summary>
    ''' These values come from the current user's settings key. The defaults apply when a value is
    ''' absent, and a default of "0" converts to False. ShowDrive controls whether fixed drives are
    ''' listed as targets. SelectTheme chooses the Далее caption and icon, and whether Далее goes
    ''' through the theme step.
    ''' </summary>
    Dim ShowDrive As Boolean = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\valvivia\boutler_v2\SETTINGS", "ShowDrive", "0")
    Dim SelectTheme As Boolean = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\valvivia\boutler_v2\SETTINGS", "SelectTheme", "0")
    Dim Grub As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\valvivia\boutler_v2\SETTINGS", "Grub", "3")
    ''' <summary>
    ''' Chooses between GrubInstall and BOOTMGRInstall in СтартX. Any value other than "GRLDR"
    ''' selects the bootsect path.
    ''' </summary>
    Dim Boot As String = "GRLDR"

    Public Sub New()
        InitializeComponent()
        ' Every caption below is set from ТС.ПолучитьТекст by numeric key after
        ' InitializeComponent has created the controls.
        OpenFileDialog1.Title = ТС.ПолучитьТекст(16)
        Название1.Text = ТС.ПолучитьТекст(43)
        Название2.Text = ТС.ПолучитьТекст(43)
        Название3.Text = ТС.ПолучитьТекст(43)
        Label7.Text = ТС.ПолучитьТекст(31)
        TabPage1.Text = ТС.ПолучитьТекст(23)
        TabPage2.Text = ТС.ПолучитьТекст(24)
        TabPage3.Text = ТС.ПолучитьТекст(25)
        Добавить1.Text = ТС.ПолучитьТекст(27)
        Добавить2.Text = ТС.ПолучитьТекст(27)
        Добавить3.Text = ТС.ПолучитьТекст(27)
        Удалить1.Text = ТС.ПолучитьТекст(28)
        Удалить2.Text = ТС.ПолучитьТекст(28)
        Удалить3.Text = ТС.ПолучитьТекст(28)
        Запуск_HDD.Text = ТС.ПолучитьТекст(36)
        Запуск_CD.Text = ТС.ПолучитьТекст(37)
        Консоль.Text = ТС.ПолучитьТекст(38)
        Перезагрузка.Text = ТС.ПолучитьТекст(39)
        Выключение.Text = ТС.ПолучитьТекст(40)
        Список.Columns(0).Text = "№"
        Список.Columns(1).Text = ТС.ПолучитьТекст(29)
        Список.Columns(2).Text = ТС.ПолучитьТекст(44)
        Список.Columns(3).Text = ТС.ПолучитьТекст(45)
        ' The theme path labels the button as a step forward. The direct path labels it as a run
        ' action, because Далее then starts writing immediately.
        If SelectTheme Then
            Далее.Text = ТС.ПолучитьТекст(32)
            Далее.ImageList = ImageList3
            Далее.ImageKey = "forward_8828.png"
        Else
            Далее.Text = ТС.ПолучитьТекст(78)
            Далее.ImageList = ImageList32
            Далее.ImageKey = "run_5100.png"
        End If
        Отмена.Text = ТС.ПолучитьТекст(33)
        ToolStripMenuItem1.Text = ТС.ПолучитьТекст(20)
        ToolStripMenuItem2.Text = ТС.ПолучитьТекст(67)
        ToolStripMenuItem3.Text = ТС.ПолучитьТекст(68)
        Label8.Text = ТС.ПолучитьТекст(69)
        NotifyIcon1.Text = ТС.ПолучитьТекст(17)
        ContextMenuStrip1.Text = ТС.ПолучитьТекст(18)
        ToolStripMenuItem1.Text = ТС.ПолучитьТекст(20)
        ToolStripMenuItem2.Text = ТС.ПолучитьТекст(21)
        ToolStripMenuItem3.Text = ТС.ПолучитьТекст(22)
        Me.Text = String.Format("{1} {0}", My.Application.Info.Version.ToString, My.Application.Info.ProductName)
        Список.GridLines = True
        Список.MultiSelect = False
        Список.Scrollable = True
        Удалить1.Enabled = False
        Удалить2.Enabled = False
        Удалить3.Enabled = False
        Label8.Text = ТС.ПолучитьТекст(69)
        Button1.Text = ТС.ПолучитьТекст(71)
        Button8.Text = ТС.ПолучитьТекст(77)
        Button8.Text = ТС.ПолучитьТекст(78)
    End Sub

    ''' <summary>
    ''' Decodes the bytes with the platform's default text encoding.
    ''' </summary>
    Private Function ConvertByteArrayToString(ByVal byteArray As Byte()) As String
        Return System.Text.Encoding.Default.GetString(byteArray)
    End Function

    ''' <summary>
    ''' pr is a drive root such as "E:\". Its first two characters give "E:", which
    ''' GetHardDrivePartion turns into a disk reference such as "(hd1)". grubinst.exe then runs
    ''' hidden on that whole disk. Shell waits with no timeout, so the form blocks until the tool
    ''' exits. A launch failure is reported in a message box, not rethrown.
    ''' </summary>
    Public Sub GrubInstall(ByVal pr As String)
        Dim s As String
        s = GetHardDrivePartion(Microsoft.VisualBasic.Left(pr, 2))
        Try
            Shell(ДиректорияПрограммы & "\grubinst.exe " & s, AppWinStyle.Hide, True, -1)
        Catch ex As Exception
            MsgBox(ex.Message & ТС.ПолучитьТекст(92))
        End Try
    End Sub

    ''' <summary>
    ''' Runs bootsect.exe hidden on the volume letter, for example "E:", with /nt60 /mbr /force, and
    ''' waits for it to finish. A launch failure shows a message box, and execution continues.
    ''' </summary>
    Public Sub BOOTMGRInstall(ByVal pr As String)
        Dim s As String
        s = Microsoft.VisualBasic.Left(pr, 2)
        Try
            Shell(ДиректорияПрограммы + "\bootsect.exe /nt60 " + s + " /mbr /force", AppWinStyle.Hide, True, -1)
        Catch ex As Exception
            MsgBox(ex.Message & ТС.ПолучитьТекст(92))
        End Try
    End Sub

    ''' <summary>
    ''' Asks WMI for the partitions associated with a logical disk. driveLetter must match
    ''' Win32_LogicalDisk.DeviceID, as in "E:". For a drive on disk index 1 the result is "(hd1)".
    ''' If no partition is associated, the result is an empty string.
    ''' </summary>
    Public Function GetHardDrivePartion(ByVal driveLetter As String) As String
        Dim oLogicDiskCollection As ManagementObjectCollection
        Dim oMgmtScope As New ManagementScope("\root\cimv2")
        Dim oObjectQuery As New ObjectQuery("ASSOCIATORS OF {Win32_LogicalDisk.DeviceID=""" + driveLetter + """} where assocclass=Win32_LogicalDiskToPartition")
        Dim oMgmtObjectSearcher As New ManagementObjectSearcher(oMgmtScope, oObjectQuery)

        oLogicDiskCollection = oMgmtObjectSearcher.Get()

        ' The loop body returns at once, so only the first associated partition's disk index is
        ' used.
        For Each oLogicDiskObj As ManagementBaseObject In oLogicDiskCollection
            Dim diskIndex = oLogicDiskObj.Item("diskindex")
            Return String.Format("(hd{0})", diskIndex)
        Next
        Return ""

    End Function

    ''' <summary>
    ''' Does nothing unless the user confirms. Timer2 is stopped first so the drive list cannot be
    ''' rebuilt while writing. Then the entry list is handed over, the progress page (Panel2)
    ''' replaces the others, the drive is labelled, boot code is written, and the menu is built
    ''' last.
    ''' </summary>
    Public Sub СтартX()
        If MsgBox(ТС.ПолучитьТекст(57), MsgBoxStyle.YesNo, ТС.ПолучитьТекст(62)) = MsgBoxResult.Yes Then
            КоллекцияЗагрузок = Список.Items
            КоличествоЗагрузок = Список.Items.Count
            Timer2.Stop()

            ' A theme background is taken only on the theme path with CheckBox1 unchecked. Its
            ' index comes from the selected row of Темочки, so a row must be selected.
            If SelectTheme = True Then
                If CheckBox1.Checked = False Then фон = Тема.ПолучитьТему(Темочки.SelectedItems(0).Index)
            End If

            Panel1.Visible = False
            Panel2.Visible = True
            Panel3.Visible = False

            Panel1.Enabled = False
            Panel2.Enabled = True
            Panel3.Enabled = False
            Panel2.Dock = DockStyle.Fill


            ОбщийРазмерДистрибутива = 1000
            Текущий_размер_загруженных_файлов_дистрибутива = 0
            Label14.Text = ""
            Label13.Text = ""
            Timer1.Start()
            Строка_общего_состояния = ТС.ПолучитьТекст(70)
            Строка_общего_состояния = ТС.ПолучитьТекст(73)

            ' Приемник holds the drive root taken from the second column of the drive list, for
            ' example "E:\".
            My.Computer.FileSystem.GetDriveInfo(Приемник).VolumeLabel = "BOUTLER"

            If Boot = "GRLDR" Then
                GrubInstall(Приемник)
            Else
                BOOTMGRInstall(Приемник)
            End If
            СозданиеМеню()
        End If

    End Sub

    Private Sub ListView2_Click1(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub ListView2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    ''' <summary>
    ''' Returns all five command buttons to unhighlighted. The click handlers call this before
    ''' highlighting their own button, so only one stays highlighted.
    ''' </summary>
    Public Sub ОчисткаВыделения()
        Запуск_HDD.BackColor = Color.Transparent
        Запуск_CD.BackColor = Color.Transparent
        Консоль.BackColor = Color.Transparent
        Перезагрузка.BackColor = Color.Transparent
        Выключение.BackColor = Color.Transparent
    End Sub

    Public Sub ВызовСписка()
        ' КоличествоСтрокДисков counts rows actually added. Hidden fixed drives are skipped, so
        ' the loop position cannot index Список_дисков.Items.
        КоличествоСтрокДисков = 0
        Список_дисков.Clear()
        КоличествоДисков = My.Computer.FileSystem.Drives.Count

        ' Only fixed and removable drives produce rows. Each row's text is a caption plus the
        ' letter, for example "(E:)". Its second column holds the full root "E:\", which
        ' Далее_Click reads. A drive that throws while being queried, such as one not ready, is
        ' skipped silently.
        For Each drive As System.IO.DriveInfo In My.Computer.FileSystem.Drives
            Try
                Select Case drive.DriveType
                    Case IO.DriveType.Fixed
                        If ShowDrive = True Then
                            Список_дисков.Items.Add(ТС.ПолучитьТекст(41) & " (" & Microsoft.VisualBasic.Left(drive.Name, 2) & ")")
                            Список_дисков.Items(КоличествоСтрокДисков).ImageIndex = 1
                            Список_дисков.Items(КоличествоСтрокДисков).SubItems.Add(drive.Name)
                            КоличествоСтрокДисков = КоличествоСтрокДисков + 1
                        End If
                    Case IO.DriveType.Removable
                        Список_дисков.Items.Add(ТС.ПолучитьТекст(42) & " (" & Microsoft.VisualBasic.Left(drive.Name, 2) & ")")
                        Список_дисков.Items(КоличествоСтрокДисков).ImageIndex = 0
                        Список_дисков.Items(КоличествоСтрокДисков).SubItems.Add(drive.Name)
                        КоличествоСтрокДисков = КоличествоСтрокДисков + 1
                End Select
            Catch ex As Exception

            End Try
        Next


    End Sub
    ''' <summary>
    ''' Polls the drive count and rebuilds the list only when a drive has been added or removed.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer2.Tick
        If КоличествоДисков <> My.Computer.FileSystem.Drives.Count Then
            ВызовСписка()
        End If
    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        settings.Show()
    End Sub

    ''' <summary>
    ''' Each command button shows its caption, stores the matching menu type name in тип_команды,
    ''' and becomes the single highlighted button.
    ''' </summary>
    Private Sub Запуск_HDD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Запуск_HDD.Click
        Название_команды.Text = ТС.ПолучитьТекст(101)
        тип_команды = mlst.Меню_загрузчика.Тип.Hard_Disk.ToString
        ОчисткаВыделения()
        Запуск_HDD.BackColor = Color.LightSkyBlue
    End Sub
    Private Sub Запуск_CD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Запуск_CD.Click
        Название_команды.Text = ТС.ПолучитьТекст(46)
        тип_команды = mlst.Меню_загрузчика.Тип.CD_DVD.ToString
        ОчисткаВыделения()
        Запуск_CD.BackColor = Color.LightSkyBlue
    End Sub
    Private Sub Консоль_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Консоль.Click
        Название_команды.Text = ТС.ПолучитьТекст(47)
        тип_команды = mlst.Меню_загрузчика.Тип.Command_Line.ToString
        ОчисткаВыделения()
        Консоль.BackColor = Color.LightSkyBlue
    End Sub
    Private Sub Перезагрузка_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Перезагрузка.Click
        Название_команды.Text = ТС.ПолучитьТекст(39)
        тип_команды = mlst.Меню_загрузчика.Тип.Reboot.ToString
        ОчисткаВыделения()
        Перезагрузка.BackColor = Color.LightSkyBlue
    End Sub
    Private Sub Выключение_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Выключение.Click
        Название_команды.Text = ТС.ПолучитьТекст(40)
        тип_команды = mlst.Меню_загрузчика.Тип.OFF.ToString
        ОчисткаВыделения()
        Выключение.BackColor = Color.LightSkyBlue
    End Sub

    ''' <summary>
    ''' Relies on КоличествоПунктов equalling the row count. The new row's index is then
    ''' КоличествоПунктов, and its shown number is one more. For example, with 2 rows the new row is
    ''' index 2, shown as "3". Its columns are name, path and type.
    ''' </summary>
    Private Sub Добавить1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Добавить1.Click
        If тип_папки = mlst.Меню_загрузчика.Тип.WindowsRT_F.ToString Then
            флагвиста = True
        End If
        Список.Items.Add(КоличествоПунктов + 1)
        Список.Items(КоличествоПунктов).SubItems.Add(Название_папки.Text)
        Список.Items(КоличествоПунктов).SubItems.Add(Путь_к_папке.Text)
        Список.Items(КоличествоПунктов).SubItems.Add(тип_папки)

        КоличествоПунктов = КоличествоПунктов + 1
        Заполненность()
        ОчисткаПолей()

    End Sub

    ''' <summary>
    ''' When a row is selected, its type decides which family flag to clear, so another entry of
    ''' that family can be added again.
    ''' </summary>
    Private Sub Удалить1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Удалить1.Click

        Dim Элемент As ListViewItem
        If Список.SelectedItems.Count > 0 Then
            Элемент = Список.SelectedItems(0)
            ' КоличествоПунктов shrinks only when a row is selected, keeping it equal to the row count
            ' after removal.
            КоличествоПунктов = КоличествоПунктов - 1
        Else
            Элемент = Nothing
        End If


        ' Select Case True runs the first case whose condition is true. Each case tests column 3,
        ' the type name stored when the row was added.
        Select Case True
            Case Элемент.SubItems(3).Text = mlst.Меню_загрузчика.Тип.WindowsRT_F.ToString
                флагвиста = False
            Case Элемент.SubItems(3).Text = mlst.Меню_загрузчика.Тип.WindowsRT_ISO.ToString
                флагвиста = False
            Case Элемент.SubItems(3).Text = mlst.Меню_загрузчика.Тип.WindowsRT_UDF.ToString
                флагвиста = False
            Case Элемент.SubItems(3).Text = mlst.Меню_загрузчика.Тип.KRD.ToString
                флагKRD = False
            Case Элемент.SubItems(3).Text = mlst.Меню_загрузчика.Тип.Alkid_ISO.ToString
                флагAlkid = False
            Case Элемент.SubItems(3).Text = mlst.Меню_загрузчика.Тип.Alkid_UDF.ToString
                флагAlkid = False
        End Select

        Список.Items.Remove(Элемент)

        Dim i As Integer
        КолЭл = Список.Items.Count

        ' Renumbers the remaining rows from 1. For example, rows 1, 2, 3 with row 2 deleted become
        ' 1, 2.
        For i = 1 To КолЭл
            Список.Items(i - 1).Text = i
        Next
        Заполненность()
        ОчисткаПолей()


    End Sub
    ''' <summary>
    ''' A drive row must be selected. With themes on, ДалееX runs next; otherwise writing starts at
    ''' once through СтартX.
    ''' </summary>
    Private Sub Далее_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Далее.Click
        Приемник = Список_дисков.SelectedItems(0).SubItems(1).Text
        If SelectTheme = True Then
            ДалееX()
        Else
            СтартX()
        End If
    End Sub

    Private Sub Отмена_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Отмена.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Only the first dropped path is used. A directory is classified as a setup folder; anything
    ''' else is classified as an image. The stored type name then drives both validation and the
    ''' flags.
    ''' </summary>
    Private Sub Список_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Список.DragDrop
        Dim s() As String
        s = e.Data.GetData(DataFormats.FileDrop, True)
        If My.Computer.FileSystem.GetDirectoryInfo(s(0)).Exists Then
            тип_брошенного = Тип_дистрибутива.ТипСистемы_Папка(s(0)).ToString
        Else
            тип_брошенного = Тип_дистрибутива.ТипСистемы_Образ(s(0)).ToString
        End If

        ' The first true case wins. "Нет" (nothing recognised) is always refused. A type is
        ' refused only if its family flag is already set. Each refusal clears the input fields and
        ' leaves the list unchanged.
        Select Case True

            Case тип_брошенного = "Нет"
                Путь_к_образу.Text = ""
                Название_образа.Text = ""
                MsgBox(ТС.ПолучитьТекст(96), MsgBoxStyle.Critical)
                Exit Sub

            Case флагвиста And тип_брошенного = "WindowsRT_ISO"
                Путь_к_образу.Text = ""
                Название_образа.Text = ""
                MsgBox(ТС.ПолучитьТекст(95), MsgBoxStyle.Critical)
                Exit Sub

            Case флагвиста And тип_брошенного = "WindowsRT_UDF"
                Путь_к_образу.Text = ""
                Название_образа.Text = ""
                MsgBox(ТС.ПолучитьТекст(95), MsgBoxStyle.Critical)
                Exit Sub

            Case флагKRD And тип_брошенного = "KRD"
                Путь_к_образу.Text = ""
                Название_образа.Text = ""
                MsgBox(ТС.ПолучитьТекст(97), MsgBoxStyle.Critical)
                Exit Sub

            Case флагAlkid And тип_брошенного = "Alkid_ISO"
                Путь_к_образу.Text = ""
                Название_образа.Text = ""
                MsgBox(ТС.ПолучитьТекст(98), MsgBoxStyle.Critical)
                Exit Sub

            Case флагAlkid And тип_брошенного = "Alkid_UDF"
                Путь_к_образу.Text = ""
                Название_образа.Text = ""
                MsgBox(ТС.ПолучитьТекст(98), MsgBoxStyle.Critical)
                Exit Sub
            Case тип_брошенного = "Нет"
                Путь_к_образу.Text = ""
                Название_папки.Text = ""
                MsgBox(ТС.ПолучитьТекст(94), MsgBoxStyle.Critical)
                Exit Sub

            Case флагвиста And тип_брошенного = "WindowsRT_F"
                Путь_к_образу.Text = ""
                Название_папки.Text = ""
                MsgBox(ТС.ПолучитьТекст(95), MsgBoxStyle.Critical)
                Exit Sub
        End Select

        ' Flags are raised only after validation passes, so a refused drop never blocks later
        ' entries. ISO, UDF and folder Windows RT entries share one flag.
        If тип_брошенного = "WindowsRT_ISO" Then флагвиста = True
        If тип_брошенного = "WindowsRT_UDF" Then флагвиста = True
        If тип_брошенного = "KRD" Then флагKRD = True
        If тип_брошенного = "Alkid_ISO" Then флагAlkid = True
        If тип_брошенного = "Alkid_UDF" Then флагAlkid = True
        If тип_брошенного = "WindowsRT_F" Then флагвиста = True


        Список.Items.Add(КоличествоПунктов + 1)


        ' The display name comes from the same folder-or-image check used for the type, so the
        ' name and type always describe the same path.
        If My.Computer.FileSystem.GetDirectoryInfo(s(0)).Exists Then
            Список.Items(КоличествоПунктов).SubItems.Add(Тип_дистрибутива.НазваниеСистемы_Папка(s(0)))
        Else
            Список.Items(КоличествоПунктов).SubItems.Add(Тип_дистрибутива.НазваниеСистемы_Образ(s(0)))
        End If
        Список.Items(КоличествоПунктов).SubItems.Add(s(0))
        Список.Items(КоличествоПунктов).SubItems.Add(тип_брошенного)
        КоличествоПунктов = КоличествоПунктов + 1
        Заполненность()
        ОчисткаПолей()
    End Sub
    ''' <summary>
    ''' Drops are offered as a copy only when the first path is an existing directory or contains
    ''' ".ISO" anywhere after upper-casing. For example, "D:\win.iso" qualifies. Any other data
    ''' format is refused.
    ''' </summary>
    Private Sub Список_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Список.DragEnter
        Dim s() As String
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            s = e.Data.GetData(DataFormats.FileDrop, True)
            Select Case True
                ' Inside Select Case True, this case matches when the directory exists.
                Case Is = My.Computer.FileSystem.GetDirectoryInfo(s(0)).Exists
                    e.Effect = DragDropEffects.Copy
                Case InStr(s(0).ToUpper, ".ISO", vbBinaryCompare) <> 0
                    e.Effect = DragDropEffects.Copy
                Case Else
                    e.Effect = DragDropEffects.None
            End Select


        Else
            e.Effect = DragDropEffects.None
        End If

    End Sub

    ''' <summary>
    ''' All three delete buttons share one enabled state, which follows whether any row is selected.
    ''' </summary>
    Private Sub Список_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Список.SelectedIndexChanged
        If Список.SelectedIndices.Count > 0 Then
            Удалить1.Enabled = True
            Удалить2.Enabled = True
            Удалить3.Enabled = True
        Else
            Удалить1.Enabled = False
            Удалить2.Enabled = False
            Удалить3.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' On cancel, the path, name and type are cleared. An empty type matches no case below, so no
    ''' message appears. On OK, the folder's name and type fill the fields for Добавить1.
    ''' </summary>
    Private Sub Обзор_папки_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Обзор_папки.Click
        FolderBrowserDialog1.Description = ТС.ПолучитьТекст(102)
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Путь_к_папке.Text() = FolderBrowserDialog1.SelectedPath
            Название_папки.Text() = Тип_дистрибутива.НазваниеСистемы_Папка(Путь_к_папке.Text)
            тип_папки = Тип_дистрибутива.ТипСистемы_Папка(Путь_к_папке.Text).ToString
        Else
            Путь_к_папке.Text = ""
            Название_папки.Text = ""
            тип_папки = ""
        End If

        ' A folder of type Нет is always refused. A Windows RT folder is refused only while
        ' another Windows RT entry is present.
        Select Case True
            ' A folder with no setup (type Нет) is refused outright, whatever entries are already present.
            Case тип_папки = mlst.Меню_загрузчика.Тип.Нет.ToString
                Путь_к_образу.Text = ""
                Название_папки.Text = ""
                MsgBox(ТС.ПолучитьТекст(94), MsgBoxStyle.Critical)
                Exit Sub

            Case флагвиста And тип_папки = mlst.Меню_загрузчика.Тип.WindowsRT_F.ToString
                Путь_к_образу.Text = ""
                Название_папки.Text = ""
                MsgBox(ТС.ПолучитьТекст(95), MsgBoxStyle.Critical)
                Exit Sub
        End Select


    End Sub
    ''' <summary>
    ''' Both field handlers call ЗаполненностьШапки, so it re-evaluates whenever either the path or
    ''' the name changes.
    ''' </summary>
    Private Sub Путь_к_папке_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Путь_к_папке.TextChanged
        ЗаполненностьШапки()
    End Sub

    Private Sub Название_папки_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Название_папки.TextChanged
        ЗаполненностьШапки()
    End Sub
End Class
