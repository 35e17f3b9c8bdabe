' Turns the list of boot entries chosen in the form into a multi-boot layout on a target drive. At
' load it extracts helper executables, and while the user edits it enables the buttons whose
' inputs are filled. СозданиеМеню reads the list rows and theme choice into shared fields on the
' UI thread, then starts the ОтдельныйПоток worker. The worker sizes every source, checks free
' space, writes the loader files with the assembled menu text, places each source on the target
' under its item number and saves a journal. The worker writes status strings, byte counters and
' состпрогресса, and Timer1 turns them into labels and progress bars until the worker is no longer
' busy.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' grubinst.exe and bootsect.exe are written from embedded resources into the current working
    ''' directory whenever FileExists reports no file at the checked path. WriteAllBytes with append
    ''' False replaces any file already there. The enable-state routines then run once, so each
    ''' button starts in the state that matches the empty inputs.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ВызовСписка()
        ДиректорияПрограммы = My.Computer.FileSystem.CurrentDirectory
        If Not My.Computer.FileSystem.FileExists(ДиректорияПрограммы & "\grubinst.exe ") Then
            My.Computer.FileSystem.WriteAllBytes(ДиректорияПрограммы & "\grubinst.exe", My.Resources.grubinst, False)
        End If
        If Not My.Computer.FileSystem.FileExists(ДиректорияПрограммы & "\bootsect.exe ") Then
            My.Computer.FileSystem.WriteAllBytes(ДиректорияПрограммы & "\bootsect.exe", My.Resources.bootsect, False)
        End If
        Путь_к_образу.Text = ""
        Путь_к_образу.Text = ""
        Заполненность()
        ЗаполненностьШапки()
        ЗаполненностьШапки1()
        ЗаполненностьШапки2()
        ЗаполненностьТем()
        ' Fill docking makes Panel1 take the whole client area left after any other docked
        ' controls.
        Panel1.Dock = DockStyle.Fill
    End Sub

    ''' <summary>
    ''' Runs on the UI thread and only reads values the worker thread writes, so the display lags
    ''' the worker by up to one tick. Sizes are shown in units of 1024 bytes and rounded by CLng.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Label14.Text = Строка_общего_состояния
        Label13.Text = Строка_состояния
        ' The >= test also guards the division below: when both sizes are still 0, this branch is
        ' taken and nothing is divided by zero. For example, 512,000 copied of 1,024,000 bytes
        ' falls to the else branch and shows 500 and 50%.
        If Текущий_размер_загруженных_файлов_дистрибутива >= ОбщийРазмерДистрибутива Then
            Label9.Text = CLng(ОбщийРазмерДистрибутива / 1024) & " " & ТС.ПолучитьТекст(76)
            ProgressBar2.Value = ProgressBar2.Maximum
            Label12.Text = 100 & "%"
        Else
            Label9.Text = CLng(Текущий_размер_загруженных_файлов_дистрибутива / 1024) & " " & ТС.ПолучитьТекст(76)
            ' CLng rounds to the nearest whole number, so a ratio of 0.996 already shows 100
            ' before the copy ends.
            ProgressBar2.Value = CLng(Текущий_размер_загруженных_файлов_дистрибутива / ОбщийРазмерДистрибутива * 100)
            Label12.Text = CLng((Текущий_размер_загруженных_файлов_дистрибутива / ОбщийРазмерДистрибутива) * 100) & "%"
        End If
        ' Overall progress is held at 99% even once every byte is counted. 100% appears only in
        ' the block further down, after the worker has ended.
        If Общий_размер_загруженных_файлов >= ОбщийРазмерФайлов Then
            Label10.Text = 99 & "%"
            ProgressBar1.Value = 99
            Label11.Text = CLng(ОбщийРазмерФайлов / 1024) & " " & ТС.ПолучитьТекст(76)
        Else
            Label10.Text = CLng((Общий_размер_загруженных_файлов / ОбщийРазмерФайлов) * 100) & "%"
            ProgressBar1.Value = CLng((Общий_размер_загруженных_файлов / ОбщийРазмерФайлов) * 100)
            Label11.Text = CLng(Общий_размер_загруженных_файлов / 1024) & " " & ТС.ПолучитьТекст(76)
        End If
        ' состпрогресса is False from СозданиеМеню until the free-space check passes, and until
        ' then the overall bar is kept at 0.
        If состпрогресса Then
        Else
            ProgressBar1.Value = 0
        End If
        ' IsBusy turns False once DoWork has returned, whether it finished the copy, showed the
        ' free-space message or threw. The tick then forces both bars and labels to 100,
        ' re-enables Button1 and stops polling.
        If Not ОтдельныйПоток.IsBusy Then
            Label8.Text = ТС.ПолучитьТекст(72)
            Label10.Text = 100 & "%"
            Label12.Text = 100 & "%"
            ProgressBar1.Value = 100
            ProgressBar2.Value = 100
            Label13.Text = ""
            Button1.Enabled = True
            Timer1.Stop()
        End If
    End Sub
    ''' <summary>
    ''' Далее is enabled only when at least one disk is selected and the list has at least one
    ''' entry.
    ''' </summary>
    Sub Заполненность()
        Dim A, B As Boolean
        A = Список_дисков.SelectedItems.Count <> 0
        B = Список.Items.Count <> 0
        If Not (A And B) Then
            Далее.Enabled = False
        Else
            Далее.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Добавить1 needs both a folder path and a name. Whitespace counts as filled, because only
    ''' Length is tested.
    ''' </summary>
    Sub ЗаполненностьШапки()
        Dim A, B As Boolean
        A = Путь_к_папке.Text.Length <> 0
        B = Название_папки.Text.Length <> 0
        If Not (A And B) Then
            Добавить1.Enabled = False
        Else
            Добавить1.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' The same rule as for folders: Добавить2 needs both an image path and a name to be non-empty.
    ''' </summary>
    Sub ЗаполненностьШапки1()
        Dim A, B As Boolean
        A = Путь_к_образу.Text.Length <> 0
        B = Название_образа.Text.Length <> 0
        If Not (A And B) Then
            Добавить2.Enabled = False
        Else
            Добавить2.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Добавить3 needs only a non-empty command name.
    ''' </summary>
    Sub ЗаполненностьШапки2()
        Dim A As Boolean
        A = Название_команды.Text.Length <> 0
        If Not A Then
            Добавить3.Enabled = False
        Else
            Добавить3.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Button8 is usable only while an entry of Темочки is selected.
    ''' </summary>
    Sub ЗаполненностьТем()
        If Темочки.SelectedItems.Count = 0 Then
            Button8.Enabled = False
        Else
            Button8.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Empties all five entry boxes and then clears the selection, so the next entry starts from
    ''' blank inputs.
    ''' </summary>
    Sub ОчисткаПолей()
        Путь_к_папке.Text = ""
        Название_папки.Text = ""
        Путь_к_образу.Text = ""
        Название_образа.Text = ""
        Название_команды.Text = ""
        ОчисткаВыделения()
    End Sub
    ''' <summary>
    ''' Everything the worker needs from the controls is copied into shared fields here, on the UI
    ''' thread, before the worker starts. The journal's menu entries are cleared next.
    ''' RunWorkerAsync throws if the worker is still busy, so this must not run again until the
    ''' previous run has ended.
    ''' </summary>
    Sub СозданиеМеню()

        Dim d As Integer

        ' chablon1 is used only when SelectTheme is True and CheckBox1 is clear. Every other
        ' combination uses chablon11, and the same combination decides the theme name below.
        If SelectTheme Then
            If CheckBox1.Checked Then
                ТекстМеню = ConvertByteArrayToString(My.Resources.chablon11)
            Else
                ТекстМеню = ConvertByteArrayToString(My.Resources.chablon1)
            End If
        Else
            ТекстМеню = ConvertByteArrayToString(My.Resources.chablon11)
        End If
        ОбщийРазмерФайлов = 0
        Строка_общего_состояния = ТС.ПолучитьТекст(103)
        ' КоллекцияЗагрузок is 0-based and the arrays are 1-based, so row d-1 fills slot d. Column
        ' 1 gives the item name, column 2 the source path and column 3 the type text. With 3 rows,
        ' slots 1 to 3 are filled and slot 0 stays unused.
        For d = 1 To КоличествоЗагрузок
            Источник(d) = КоллекцияЗагрузок(d - 1).SubItems(2).Text
            ТипСистемы(d) = МенюЗагрузчика.ОпределитьТип(КоллекцияЗагрузок(d - 1).SubItems(3).Text)
            НаименованиеПункта(d) = КоллекцияЗагрузок(d - 1).SubItems(1).Text
        Next d
        состпрогресса = False
        ' With SelectTheme on and CheckBox1 clear, SelectedItems(0) throws if no theme is
        ' selected, so a selection must exist before this point. The selected index picks the
        ' theme name.
        If SelectTheme Then
            If Not CheckBox1.Checked Then
                НазваниеТемы = Тема.НазваниеТемы(Темочки.SelectedItems(0).Index)
            Else
                НазваниеТемы = "Нет темы"
            End If
        Else
            НазваниеТемы = "Нет темы"
        End If
        ЖурналФлешки.УдалениеМеню()
        ОтдельныйПоток.RunWorkerAsync()
    End Sub
    ''' <summary>
    ''' Runs on a background thread in two passes. The first pass sums the sizes and appends every
    ''' menu entry to ТекстМеню. The second runs only if space suffices: it writes the loader files
    ''' and places each item. For the journal, the menu text of each item is built again with the
    ''' same arguments.
    ''' </summary>
    Private Sub ОтдельныйПоток_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles ОтдельныйПоток.DoWork
        Dim c As Integer
        Строка_общего_состояния = ТС.ПолучитьТекст(104)
        ' Folder sources are sized by the Windows_NT and Windows_RT helpers. Every file-based type
        ' takes the length of the source file itself. Each menu entry is built with its item
        ' number c.
        For c = 1 To КоличествоЗагрузок
            Select Case ТипСистемы(c)
                Case mlst.Меню_загрузчика.Тип.WindowsNT_F
                    Размер(c) = Windows_NT.Размер_Дистрибутива(Источник(c))
                Case mlst.Меню_загрузчика.Тип.WindowsRT_F
                    Размер(c) = Windows_RT.Размер_Дистрибутива(Источник(c))
                Case mlst.Меню_загрузчика.Тип.WindowsNT_ISO
                    Размер(c) = My.Computer.FileSystem.GetFileInfo(Источник(c)).Length
                Case mlst.Меню_загрузчика.Тип.WindowsRT_ISO
                    Размер(c) = My.Computer.FileSystem.GetFileInfo(Источник(c)).Length
                Case mlst.Меню_загрузчика.Тип.WindowsNT_UDF
                    Размер(c) = My.Computer.FileSystem.GetFileInfo(Источник(c)).Length
                Case mlst.Меню_загрузчика.Тип.WindowsRT_UDF
                    Размер(c) = My.Computer.FileSystem.GetFileInfo(Источник(c)).Length
                Case mlst.Меню_загрузчика.Тип.Live_ISO
                    Размер(c) = My.Computer.FileSystem.GetFileInfo(Источник(c)).Length
                Case mlst.Меню_загрузчика.Тип.Live_UDF
                    Размер(c) = My.Computer.FileSystem.GetFileInfo(Источник(c)).Length
                Case mlst.Меню_загрузчика.Тип.Alkid_ISO
                    Размер(c) = My.Computer.FileSystem.GetFileInfo(Источник(c)).Length
                Case mlst.Меню_загрузчика.Тип.Alkid_UDF
                    Размер(c) = My.Computer.FileSystem.GetFileInfo(Источник(c)).Length
                Case mlst.Меню_загрузчика.Тип.BuildNT
                    Размер(c) = My.Computer.FileSystem.GetFileInfo(Источник(c)).Length
                Case mlst.Меню_загрузчика.Тип.KRD
                    Размер(c) = My.Computer.FileSystem.GetFileInfo(Источник(c)).Length
                Case mlst.Меню_загрузчика.Тип.Linux
                    Размер(c) = My.Computer.FileSystem.GetFileInfo(Источник(c)).Length
                Case mlst.Меню_загрузчика.Тип.Eset
                    Размер(c) = My.Computer.FileSystem.GetFileInfo(Источник(c)).Length
            End Select
            ОбщийРазмерФайлов = ОбщийРазмерФайлов + Размер(c)
            ТекстМеню = ТекстМеню & МенюЗагрузчика.Создание_текста_меню(ТипСистемы(c), НаименованиеПункта(c), c)
        Next c
        ' Left(Приемник, 2) takes the drive part, such as "E:" from "E:\", so Приемник is expected
        ' to begin with a drive letter and a colon. 50000 bytes are added to the total before
        ' comparing: a 700,000,000-byte total needs more than 700,050,000 free bytes.
        If ОбщийРазмерФайлов + 50000 < My.Computer.FileSystem.GetDriveInfo(Microsoft.VisualBasic.Left(Приемник, 2)).TotalFreeSpace Then
            состпрогресса = True
            Строка_общего_состояния = ТС.ПолучитьТекст(105)
            ' Grub is a String compared with numbers, so VB converts it. "1" selects v_0_4_4, "2"
            ' v_0_4_5_b, and "3" or any other number v_0_4_6_a. A value that is not numeric makes the
            ' comparison throw.
            Select Case Grub
                Case 1
                    МенюЗагрузчика.Создание_файлов_загрузчика(Приемник, ТекстМеню, фон, mlst.Меню_загрузчика.Версия.v_0_4_4)
                Case 2
                    МенюЗагрузчика.Создание_файлов_загрузчика(Приемник, ТекстМеню, фон, mlst.Меню_загрузчика.Версия.v_0_4_5_b)
                Case 3
                    МенюЗагрузчика.Создание_файлов_загрузчика(Приемник, ТекстМеню, фон, mlst.Меню_загрузчика.Версия.v_0_4_6_a)
                Case Else
                    МенюЗагрузчика.Создание_файлов_загрузчика(Приемник, ТекстМеню, фон, mlst.Меню_загрузчика.Версия.v_0_4_6_a)
            End Select
            Строка_общего_состояния = ТС.ПолучитьТекст(50)
            ' Single-file types follow one pattern. The item's size becomes
            ' ОбщийРазмерДистрибутива and the copied counter is reset to 0, so the timer restarts
            ' the per-item bar. The file is then copied under a fixed name into folder Приемник &
            ' c. Windows and Alkid types are handed to their own builders, which receive Приемник
            ' and c.
            For c = 1 To КоличествоЗагрузок
                Select Case ТипСистемы(c)
                    Case mlst.Меню_загрузчика.Тип.WindowsNT_F
                        Строка_общего_состояния = c & ". " & ТС.ПолучитьТекст(80)
                        Windows_NT.Создание_Windows_ИзПапки(Источник(c), Приемник, c)
                        ЖурналФлешки.СозданиеМеню(c, ТипСистемы(c).ToString(), НаименованиеПункта(c), c, МенюЗагрузчика.Создание_текста_меню(ТипСистемы(c), НаименованиеПункта(c), c), "Folder")
                    ' This type is logged with "several" in place of the item number, as are
                    ' WindowsRT_ISO, WindowsRT_UDF, Alkid_ISO and Alkid_UDF.
                    Case mlst.Меню_загрузчика.Тип.WindowsRT_F
                        Строка_общего_состояния = c & ". " & ТС.ПолучитьТекст(81)
                        Windows_RT.Создание_W7_ИзПапки(Источник(c), Приемник, c)
                        ЖурналФлешки.СозданиеМеню(c, ТипСистемы(c).ToString(), НаименованиеПункта(c), "several", МенюЗагрузчика.Создание_текста_меню(ТипСистемы(c), НаименованиеПункта(c), c), "Folder")
                    ' For example, with Приемник "E:\" and c = 2, the image goes to
                    ' "E:\2\rescue.iso". The journal entry gets c in the argument where some other
                    ' types pass "several".
                    Case mlst.Меню_загрузчика.Тип.KRD
                        Строка_общего_состояния = c & ". " & ТС.ПолучитьТекст(82) & " " & c
                        Строка_состояния = ТС.ПолучитьТекст(51) & " " & My.Computer.FileSystem.GetFileInfo(Источник(c)).Name
                        ОбщийРазмерДистрибутива = Размер(c)
                        Текущий_размер_загруженных_файлов_дистрибутива = 0
                        ' CreateDirectory does nothing when the folder already exists, so a second
                        ' run onto the same target reuses folder c.
                        My.Computer.FileSystem.CreateDirectory(Приемник & c)
                        Копирование_Одного_Файла(Источник(c), Приемник & c & "\rescue.iso")
                        ЖурналФлешки.СозданиеМеню(c, ТипСистемы(c).ToString(), НаименованиеПункта(c), c, МенюЗагрузчика.Создание_текста_меню(ТипСистемы(c), НаименованиеПункта(c), c), "ISO")
                    Case mlst.Меню_загрузчика.Тип.Eset
                        Строка_общего_состояния = c & ". Копирование файлов образа ESET NOD32 " & c
                        Строка_состояния = ТС.ПолучитьТекст(51) & " " & My.Computer.FileSystem.GetFileInfo(Источник(c)).Name
                        ОбщийРазмерДистрибутива = Размер(c)
                        Текущий_размер_загруженных_файлов_дистрибутива = 0
                        My.Computer.FileSystem.CreateDirectory(Приемник & c)
                        Копирование_Одного_Файла(Источник(c), Приемник & c & "\eset_sysrescue.iso")
                        ЖурналФлешки.СозданиеМеню(c, ТипСистемы(c).ToString(), НаименованиеПункта(c), c, МенюЗагрузчика.Создание_текста_меню(ТипСистемы(c), НаименованиеПункта(c), c), "ISO")
                    Case mlst.Меню_загрузчика.Тип.Linux
                        Строка_общего_состояния = c & ". " & ТС.ПолучитьТекст(83) & " " & c
                        Строка_состояния = ТС.ПолучитьТекст(51) & " " & My.Computer.FileSystem.GetFileInfo(Источник(c)).Name
                        ОбщийРазмерДистрибутива = Размер(c)
                        Текущий_размер_загруженных_файлов_дистрибутива = 0
                        My.Computer.FileSystem.CreateDirectory(Приемник & c)
                        Копирование_Одного_Файла(Источник(c), Приемник & c & "\linux.iso")
                        ЖурналФлешки.СозданиеМеню(c, ТипСистемы(c).ToString(), НаименованиеПункта(c), c, МенюЗагрузчика.Создание_текста_меню(ТипСистемы(c), НаименованиеПункта(c), c), "ISO")
                    Case mlst.Меню_загрузчика.Тип.Live_ISO
                        Строка_общего_состояния = c & ". " & ТС.ПолучитьТекст(83) & " " & My.Computer.FileSystem.GetFileInfo(Источник(c)).Name
                        Строка_состояния = ТС.ПолучитьТекст(51) & " " & My.Computer.FileSystem.GetFileInfo(Источник(c)).Name
                        ОбщийРазмерДистрибутива = Размер(c)
                        Текущий_размер_загруженных_файлов_дистрибутива = 0
                        My.Computer.FileSystem.CreateDirectory(Приемник & c)
                        Копирование_Одного_Файла(Источник(c), Приемник & c & "\liveCD.iso")
                        ЖурналФлешки.СозданиеМеню(c, ТипСистемы(c).ToString(), НаименованиеПункта(c), c, МенюЗагрузчика.Создание_текста_меню(ТипСистемы(c), НаименованиеПункта(c), c), "ISO")
                    ' Windows ISO and UDF images go to the Windows_NT and Windows_RT builders.
                    ' Unlike the single-file types, these branches do not reset the per-item
                    ' counters here.
                    Case mlst.Меню_загрузчика.Тип.WindowsNT_ISO
                        Строка_общего_состояния = c & ". " & ТС.ПолучитьТекст(84) & " " & My.Computer.FileSystem.GetFileInfo(Источник(c)).Name
                        Windows_NT.Создание_Windows_ИзISO(Источник(c), Приемник, c)
                        ЖурналФлешки.СозданиеМеню(c, ТипСистемы(c).ToString(), НаименованиеПункта(c), c, МенюЗагрузчика.Создание_текста_меню(ТипСистемы(c), НаименованиеПункта(c), c), "ISO")
                    Case mlst.Меню_загрузчика.Тип.WindowsRT_ISO
                        Строка_общего_состояния = c & ". " & ТС.ПолучитьТекст(85) & " " & My.Computer.FileSystem.GetFileInfo(Источник(c)).Name
                        Windows_RT.Создание_W7_ИзISO(Источник(c), Приемник, c)
                        ЖурналФлешки.СозданиеМеню(c, ТипСистемы(c).ToString(), НаименованиеПункта(c), "several", МенюЗагрузчика.Создание_текста_меню(ТипСистемы(c), НаименованиеПункта(c), c), "ISO")
                    ' The image is copied whole as liveCD.iso, the same name Live_ISO uses,
                    ' but it is logged as UDF.
                    Case mlst.Меню_загрузчика.Тип.Live_UDF
                        Строка_общего_состояния = c & ". " & ТС.ПолучитьТекст(81) & " " & My.Computer.FileSystem.GetFileInfo(Источник(c)).Name
                        Строка_состояния = ТС.ПолучитьТекст(51) & " " & My.Computer.FileSystem.GetFileInfo(Источник(c)).Name
                        ОбщийРазмерДистрибутива = Размер(c)
                        Текущий_размер_загруженных_файлов_дистрибутива = 0
                        My.Computer.FileSystem.CreateDirectory(Приемник & c)
                        Копирование_Одного_Файла(Источник(c), Приемник & c & "\liveCD.iso")
                        ЖурналФлешки.СозданиеМеню(c, ТипСистемы(c).ToString(), НаименованиеПункта(c), c, МенюЗагрузчика.Создание_текста_меню(ТипСистемы(c), НаименованиеПункта(c), c), "UDF")
                    Case mlst.Меню_загрузчика.Тип.WindowsNT_UDF
                        Строка_общего_состояния = c & ". " & ТС.ПолучитьТекст(84) & " " & My.Computer.FileSystem.GetFileInfo(Источник(c)).Name
                        Windows_NT.Создание_Windows_ИзUDF(Источник(c), Приемник, c)
                        ЖурналФлешки.СозданиеМеню(c, ТипСистемы(c).ToString(), НаименованиеПункта(c), c, МенюЗагрузчика.Создание_текста_меню(ТипСистемы(c), НаименованиеПункта(c), c), "UDF")
                    Case mlst.Меню_загрузчика.Тип.WindowsRT_UDF
                        Строка_общего_состояния = c & ". " & ТС.ПолучитьТекст(85) & " " & My.Computer.FileSystem.GetFileInfo(Источник(c)).Name
                        Windows_RT.Создание_W7_ИзUDF(Источник(c), Приемник, c)
                        ЖурналФлешки.СозданиеМеню(c, ТипСистемы(c).ToString(), НаименованиеПункта(c), "several", МенюЗагрузчика.Создание_текста_меню(ТипСистемы(c), НаименованиеПункта(c), c), "UDF")
                    Case mlst.Меню_загрузчика.Тип.Alkid_ISO
                        Строка_общего_состояния = c & ". " & ТС.ПолучитьТекст(87)
                        Alkid_Live.Создание_Alkid_ИзISO(Источник(c), Приемник, c)
                        ЖурналФлешки.СозданиеМеню(c, ТипСистемы(c).ToString(), НаименованиеПункта(c), "several", МенюЗагрузчика.Создание_текста_меню(ТипСистемы(c), НаименованиеПункта(c), c), "ISO")
                    Case mlst.Меню_загрузчика.Тип.Alkid_UDF
                        Строка_общего_состояния = c & ". " & ТС.ПолучитьТекст(88)
                        Alkid_Live.Создание_Alkid_ИзUDF(Источник(c), Приемник, c)
                        ЖурналФлешки.СозданиеМеню(c, ТипСистемы(c).ToString(), НаименованиеПункта(c), "several", МенюЗагрузчика.Создание_текста_меню(ТипСистемы(c), НаименованиеПункта(c), c), "UDF")
                    Case mlst.Меню_загрузчика.Тип.BuildNT
                        Строка_общего_состояния = c & ". " & ТС.ПолучитьТекст(81)
                        Строка_состояния = ТС.ПолучитьТекст(51) & " " & My.Computer.FileSystem.GetFileInfo(Источник(c)).Name
                        ОбщийРазмерДистрибутива = Размер(c)
                        Текущий_размер_загруженных_файлов_дистрибутива = 0
                        My.Computer.FileSystem.CreateDirectory(Приемник & c)
                        Копирование_Одного_Файла(Источник(c), Приемник & c & "\NT.iso")
                        ЖурналФлешки.СозданиеМеню(c, ТипСистемы(c).ToString(), НаименованиеПункта(c), c, МенюЗагрузчика.Создание_текста_меню(ТипСистемы(c), НаименованиеПункта(c), c), "ISO")
                    ' Types with no copy step, including any not listed above, are still written
                    ' to the journal with "nothing" and "not". That keeps one entry per item.
                    ' After the loop, the header is built from the theme name, Grub, Boot, the
                    ' application version and the target, and the journal is saved as
                    ' root\list.xml under Приемник.
                    Case Else
                        ЖурналФлешки.СозданиеМеню(c, ТипСистемы(c).ToString(), НаименованиеПункта(c), "nothing", МенюЗагрузчика.Создание_текста_меню(ТипСистемы(c), НаименованиеПункта(c), c), "not")

                End Select
            Next c
            ЖурналФлешки.СозданиеОглавления(НазваниеТемы, Grub, Boot, My.Application.Info.Version.ToString(), Приемник)
            ЖурналФлешки.Запись(Приемник & "\root\list.xml")
            Строка_общего_состояния = ТС.ПолучитьТекст(53)
        Else
            ' No loader files or images are written in this branch. Timer1 goes on polling and
            ' stops itself once the worker has ended.
            MsgBox(ТС.ПолучитьТекст(90) & vbNewLine & ТС.ПолучитьТекст(91), MsgBoxStyle.Critical)

        End If
    End Sub

    ''' <summary>
    ''' Closes the form through the normal Close path, so its closing events run.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' About is the default instance of that form, so it opens modeless and repeated clicks reuse
    ''' the same instance.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        About.Show()
    End Sub

    ''' <summary>
    ''' Hands a fixed web address to the shell, which opens it in the default handler for such
    ''' links.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        System.Diagnostics.Process.Start("http://program-site.example")
    End Sub

End Class
