Imports System.Text
Imports System.Threading
Imports DiscUtils.Iso9660
Imports Бутлер
Imports mlst

''' <summary>Making the drive, from СозданиеМеню on (the steps before it need Windows).</summary>
Public Class ФлешкаТесты
    ''' <summary>What СтартX sets after its confirmation; then СозданиеМеню and the worker.</summary>
    Private Function Записать(ByVal Форма As Form1, ByVal Флешка As String) As List(Of String)
        Задать(Форма, "КоллекцияЗагрузок", Форма.Список.Items)
        Задать(Форма, "КоличествоЗагрузок", Форма.Список.Items.Count)
        Задать(Форма, "Приемник", Флешка)
        ЗаписатьДиск(Флешка, New Byte() {&H1A, &H5, &HFF})
        ' Exceptions from DoWork do not reach the caller; they arrive as e.Error in
        ' RunWorkerCompleted, captured here and rethrown below.
        Dim Ошибка As Exception = Nothing
        ' Attached before СозданиеМеню so the completion cannot be missed.
        AddHandler Форма.ОтдельныйПоток.RunWorkerCompleted, Sub(s, e) Ошибка = e.Error
        Dim Тексты As List(Of String) = Сообщения(Sub()
                             Форма.СозданиеМеню()
                             Dim Срок As Date = Date.Now.AddMinutes(2)
                             ' Waits at most two minutes for the worker, so a stuck run ends
                             ' instead of hanging the test.
                             While Форма.ОтдельныйПоток.IsBusy AndAlso Date.Now < Срок
                                 ' DoEvents pumps this thread's messages, through which the
                                 ' worker's ProgressChanged and RunWorkerCompleted are delivered
                                 ' when it was started from a form; IsBusy clears only once that
                                 ' completion runs.
                                 Application.DoEvents()
                                 Thread.Sleep(20)
                             End While
                         End Sub)
        ' Wrapping keeps the worker's exception as the inner exception of the failure.
        If Ошибка IsNot Nothing Then Throw New Exception("DoWork", Ошибка)
        Return Тексты
    End Function

    <Fact>
    Sub Флешка_с_каждым_видом_пункта()
        Dim Форма As Form1 = НоваяФорма()
        Dim XP As String = ПапкаXP().TrimEnd(Path.DirectorySeparatorChar)
        Dim Vista As String = Образ(ПапкаVista("Windows 7 Ultimate"))
        Dim Alkid As String = ПапкаAlkid()
        Файл(Alkid & "A386/SYSTEM32/KERNEL.DLL", "kernel")
        Файл(Alkid & "PROGRAMS/TOOL/TOOL.EXE", "tool")
        Dim Kasper As String = НоваяПапка()
        Файл(Kasper & "Rescue/KRD.VERSION", "10")
        Dim Linux As String = НоваяПапка()
        Файл(Linux & "boot/isolinux/isolinux.bin", "isolinux")
        Dim Live As String = НоваяПапка()
        Файл(Live & "live.txt", "live")

        ДобавитьПапку(Форма, XP)
        ДобавитьОбраз(Форма, Vista)
        ДобавитьОбраз(Форма, Образ(Alkid))
        ДобавитьОбраз(Форма, Образ(Kasper))
        ДобавитьОбраз(Форма, Образ(Linux))
        ДобавитьОбраз(Форма, Образ(Live, True))
        Вызвать(Форма, "Консоль_Click")
        Вызвать(Форма, "Добавить3_Click")
        Вызвать(Форма, "Выключение_Click")
        Вызвать(Форма, "Добавить3_Click")
        Dim Типы As String() = Форма.Список.Items.Cast(Of ListViewItem)().Select(Function(Строка) Строка.SubItems(3).Text).ToArray()
        ' Types follow adding order; the image of the Live folder made with True gives Live_ISO.
        Assert.Equal({"WindowsNT_F", "WindowsRT_ISO", "Alkid_ISO", "KRD", "Linux", "Live_ISO", "Command_Line", "OFF"}, Типы)

        Dim Флешка As String = НоваяПапка()
        ' Записать returns the messages shown while writing; a successful run shows none.
        Assert.Empty(Записать(Форма, Флешка))

        Dim Меню As New Меню_загрузчика
        ' The expected menu.lst is the chablon11.lst template, found relative to the working
        ' directory, followed by each row's menu text built from its type, name and number, and is
        ' read back in code page 866.
        Dim Ожидаемо As New StringBuilder(File.ReadAllText("../../../../Бутлер/My/Resources/chablon11.lst"))
        For Each Строка As ListViewItem In Форма.Список.Items
            Ожидаемо.Append(Меню.Создание_текста_меню(Меню.ОпределитьТип(Строка.SubItems(3).Text), Строка.SubItems(1).Text, CInt(Строка.Text)))
        Next
        Assert.Equal(Ожидаемо.ToString(), File.ReadAllText(Флешка & "menu.lst", Encoding.GetEncoding(866)))
        ' Each row's number is its folder on the drive: row 1 (XP folder) goes to 1/WIN and
        ' 1/WIN.ISO, rows 4, 5 and 6 to 4/rescue.iso, 5/linux.iso and 6/liveCD.iso, while rows 2
        ' and 3 spread into sources, boot, miniNT and PROGRAMS.
        For Each Имя As String In {"grldr", "ntldr", "grldr.mbr", "bootmgr", "AUTORUN.INF", "MobaLiveUSB_0.2.exe", "root/Icon.ico", "root/bcd", "root/firadisk.IMA", "root/fonts/8x16_866.psf", "root/fonts/textfont", "WINSETUP/fd.lst", "WINSETUP/8.lst", "WINSETUP/usbdrive.tag",
                                   "1/WIN/i386/SETUPLDR.BIN", "1/WIN/i386/migrate.inf", "1/WIN/i386/WINNT.SIF", "1/WIN/i386/setup.cmd", "1/WIN.ISO",
                                   "sources/install.wim", "boot/BCD", "boot/bootmgr", "miniNT/SYSTEM32/KERNEL.DLL", "NTDETECT.COM", "PROGRAMS/TOOL/TOOL.EXE", "4/rescue.iso", "5/linux.iso", "6/liveCD.iso"}
            Assert.True(File.Exists(Флешка & Имя), Имя)
        Next
        Using Поток As FileStream = File.OpenRead(Флешка & "1/WIN.ISO")
            ' The second CDReader argument turns on Joliet names; TXTSETUP.SIF inside WIN.ISO must
            ' point at row 1's folder.
            Dim Текст As String = New StreamReader(New CDReader(Поток, True).OpenFile("\i386\TXTSETUP.SIF", FileMode.Open), Encoding.Default).ReadToEnd()
            Assert.Contains("SetupSourcePath = ""\1\WIN\""", Текст)
            Assert.Contains("BootPath = ""\1\WIN\I386\""", Текст)
        End Using
        Dim Журнал As New Xml.XmlDocument
        Журнал.Load(Флешка & "root/list.xml")
        ' list.xml records exactly one table of contents with no theme, loader 3 and MBR GRLDR,
        ' and the rows' types in list order.
        Assert.Equal(1, Журнал.SelectNodes("/Структура/Оглавление").Count)
        Assert.Equal({"Нет темы", "3", "GRLDR"}, {"Тема", "Загрузчик", "MBR"}.Select(Function(Имя) Журнал.SelectSingleNode("/Структура/Оглавление/" & Имя).InnerText).ToArray())
        Assert.Equal(Типы, Журнал.SelectNodes("/Структура/Меню/Тип").Cast(Of Xml.XmlNode)().Select(Function(Узел) Узел.InnerText).ToArray())
        Вызвать(Форма, "Timer1_Tick")
        ' Timer1_Tick after completion shows texts 72 and 53 and 100%.
        Assert.Equal({ТС.ПолучитьТекст(72), ТС.ПолучитьТекст(53), "100%"}, {Форма.Label8.Text, Форма.Label14.Text, Форма.Label10.Text})
        Assert.True(Форма.Button1.Enabled)
        Вызвать(Форма, "Button1_Click")
        Assert.True(Форма.IsDisposed)
    End Sub

    <Fact>
    Sub Нехватка_места_даёт_тексты_90_и_91_ничего_не_пишет_и_открывает_Готово()
        Dim Форма As Form1 = НоваяФорма()
        Dim Linux As String = НоваяПапка()
        Файл(Linux & "boot/isolinux/isolinux.bin", "isolinux")
        Dim Большой As String = Образ(Linux)
        ДобавитьОбраз(Форма, Большой)
        Dim Флешка As String = НоваяПапка()
        ' The image grows to the free space of the drive named by the first two characters of the
        ' target path plus 1 GiB (1L << 30 = 1,073,741,824 bytes), so it cannot fit.
        Using Поток As New FileStream(Большой, FileMode.Open)
            Поток.SetLength(New DriveInfo(Microsoft.VisualBasic.Left(Флешка, 2)).TotalFreeSpace + (1L << 30))
        End Using
        ОбщийРазмерДистрибутива = 1000
        Текущий_размер_загруженных_файлов_дистрибутива = 0
        Форма.Timer1.Start()
        ' Timer1 runs during the write with a total of 1000; the shortage yields one message
        ' joining texts 90 and 91 with a line break.
        Assert.Equal({ТС.ПолучитьТекст(90) & vbCrLf & ТС.ПолучитьТекст(91)}, Записать(Форма, Флешка))
        ' Nothing is written to the target.
        Assert.Empty(Directory.GetFileSystemEntries(Флешка))
        Assert.Equal(ТС.ПолучитьТекст(72), Форма.Label8.Text)
        Assert.True(Форма.Button1.Enabled)
        File.Delete(Большой)
        Форма.Close()
    End Sub
End Class
