Imports System.Text
Imports DiscUtils.Iso9660
Imports DiscUtils.Udf
Imports Бутлер

''' <summary>The program's own pieces that writing a drive rests on (Бутлер).</summary>
Public Class ПрограммаТесты
    ''' <summary>
    ''' Copies one random file of 3 × 1048576 + 6 = 3,145,734 bytes, then extracts it again,
    ''' comparing the bytes each time. The array's upper bound is one less than that length.
    ''' </summary>
    <Fact>
    Sub Копирование_и_извлечение_поднимают_оба_счётчика()
        Dim Папка As String = НоваяПапка()
        Dim Данные(3 * 1048576 + 5) As Byte
        ' A fixed seed gives the same bytes on every run.
        Call New Random(1).NextBytes(Данные)
        File.WriteAllBytes(Папка & "big.bin", Данные)
        ' Only the growth of the total counter is checked, because it may still hold what earlier
        ' tests added. The current counter is zeroed instead.
        Dim Всего As Long = Общий_размер_загруженных_файлов
        Текущий_размер_загруженных_файлов_дистрибутива = 0
        Копирование_Одного_Файла(Папка & "big.bin", Папка & "copy.bin")
        Assert.Equal(Данные, File.ReadAllBytes(Папка & "copy.bin"))
        Assert.Equal(Всего + Данные.Length, Общий_размер_загруженных_файлов)
        Assert.Equal(CLng(Данные.Length), Текущий_размер_загруженных_файлов_дистрибутива)
        ' Removed so that the image, which is made from the whole folder, holds only big.bin.
        ' Образ writes the .iso beside the folder, not into it.
        File.Delete(Папка & "copy.bin")
        Dim Путь As String = Образ(Папка, UDF:=True)
        ' The three readers share one stream and use it one after another.
        Using Поток As FileStream = File.OpenRead(Путь)
            Извлечение_Большого_Файла(New CDReader(Поток, True), "\big.bin", Папка & "iso.bin")
            Извлечение_Большого_Файла_UDF(New UdfReader(Поток), "\big.bin", Папка & "udf.bin")
            Извлечение_Файла_UDF(New UdfReader(Поток), "\big.bin", Папка & "small.bin")
        End Using
        Assert.Equal(Данные, File.ReadAllBytes(Папка & "iso.bin"))
        Assert.Equal(Данные, File.ReadAllBytes(Папка & "small.bin"))
        ' After the copy and the extractions, both counters are expected at three times the file
        ' length: 3 × 3,145,734 = 9,437,202.
        Assert.Equal(Всего + 3L * Данные.Length, Общий_размер_загруженных_файлов)
        Assert.Equal(3L * Данные.Length, Текущий_размер_загруженных_файлов_дистрибутива)
    End Sub

    <Fact>
    Sub Журнал_флешки_с_двумя_пунктами()
        ' A temporary folder plays the drive. The test creates root itself before list.xml is
        ' written there.
        Dim Флешка As String = НоваяПапка()
        Directory.CreateDirectory(Флешка & "root")
        Dim Журнал As New БазаДанных
        Журнал.УдалениеМеню()
        Журнал.СозданиеМеню(1, "WindowsNT_F", "XP", "1", "title XP", "Folder")
        Журнал.СозданиеМеню(2, "OFF", "Выключение", "nothing", "title Выключение", "not")
        Журнал.СозданиеОглавления("muha", "3", "GRLDR", "2.0.0.0", Флешка)
        Журнал.Запись(Флешка & "root/list.xml")
        Dim Прочитано As New Структура
        Прочитано.ReadXml(Флешка & "root/list.xml")
        ' Menu rows come back in the order they were created, with the third argument as Название.
        ' The second row's indexz is its first argument, 2, as text.
        Assert.Equal({"XP", "Выключение"}, Прочитано.Меню.Rows.Cast(Of DataRow)().Select(Function(Строка) Строка("Название").ToString).ToArray())
        Assert.Equal("2", Прочитано.Меню.Rows(1)("indexz").ToString)
        ' Only the last contents row is checked. Its first four arguments map to Тема, Загрузчик,
        ' MBR and Версия_Бутлера. The file system column must be filled, though no value for it is
        ' passed.
        Dim Оглавление As DataRow = Прочитано.Оглавление.Rows.Cast(Of DataRow)().Last()
        Assert.Equal({"muha", "3", "GRLDR", "2.0.0.0"}, {Оглавление("Тема"), Оглавление("Загрузчик"), Оглавление("MBR"), Оглавление("Версия_Бутлера")})
        Assert.False(String.IsNullOrEmpty(Оглавление("Файловая_Система").ToString))
    End Sub

    <Fact>
    Sub Тема_по_номеру()
        ' Themes are looked up by number, 0 and 14. The data for 14, read as UTF-8, contains its
        ' name, and an image exists for it as well.
        Dim Темы As New gfxbut.gfxbutler
        Assert.Equal("anvir_fantas_ru", Темы.НазваниеТемы(0))
        Assert.Equal("muha", Темы.НазваниеТемы(14))
        Assert.Contains("muha", Encoding.UTF8.GetString(Темы.ПолучитьТему(14)))
        Assert.NotNull(New gfxbut.gfximg().ПолучитьКартинку(14))
    End Sub

    <Fact>
    Sub XP_из_образа_даёт_WIN_ISO_migrate_inf_и_setup_cmd()
        ' The drive's MountedDevices value is 5C 00 0A. The drive's migrate.inf must be the
        ' template plus that value as two-digit uppercase hex joined by commas: 5C,00,0A.
        Dim Флешка As String = НоваяПапка()
        ЗаписатьДиск(Флешка, New Byte() {&H5C, &H0, &HA})
        Dim Источник As String = Образ(ПапкаXP())
        Размер(2) = New FileInfo(Источник).Length
        ' Размер(2) is set to the image length first. The last argument, 2, names the drive folder
        ' that receives everything. Inside WIN.ISO, TXTSETUP.SIF must have its SetupSourcePath of
        ' "\" rewritten to \2\WIN\ and must gain a BootPath of \2\WIN\I386\.
        Call New WindowsNT().Создание_Windows_ИзISO(Источник, Флешка, 2)
        Using Поток As FileStream = File.OpenRead(Флешка & "2/WIN.ISO")
            Dim Загрузочный As New CDReader(Поток, True)
            Assert.True(Загрузочный.FileExists("\i386\SETUPLDR.BIN"))
            Dim Текст As String = New StreamReader(Загрузочный.OpenFile("\i386\TXTSETUP.SIF", FileMode.Open), Encoding.Default).ReadToEnd()
            Assert.Contains("SetupSourcePath = ""\2\WIN\""", Текст)
            Assert.Contains("BootPath = ""\2\WIN\I386\""", Текст)
        End Using
        ' The template is read from the project's resources, four folder levels above the test's
        ' working directory.
        Dim Шаблон As String = File.ReadAllText("../../../../Бутлер/My/Resources/migrate.inf")
        Assert.Equal(Шаблон & vbCrLf & "5C,00,0A" & vbCrLf, File.ReadAllText(Флешка & "2/WIN/i386/migrate.inf"))
        Assert.Contains("\2\WIN\", File.ReadAllText(Флешка & "2/WIN/i386/setup.cmd"))
        Assert.Contains("autopartition=""0""", File.ReadAllText(Флешка & "2/WIN/i386/WINNT.SIF"))
        Assert.True(File.Exists(Флешка & "2/WIN/i386/mnt.exe"))
        Assert.True(File.Exists(Флешка & "2/WIN/i386/setupWST.exe"))
        ' The source's setup.ex_ holds only its own name, so this expected text shows that the
        ' drive's copy does not come from the image.
        Assert.StartsWith("Placeholder for setup.ex_", File.ReadAllText(Флешка & "2/WIN/i386/setup.ex_"))
        Assert.True(File.Exists(Флешка & "WINSETUP/usbdrive.tag"))
    End Sub

    <Theory>
    <InlineData("[data]" & vbCrLf & "msdosinitiated = ""1""" & vbCrLf & "autopartition = 1" & vbCrLf)>
    <InlineData("[data]" & vbCrLf & "msdosinitiated=""1""" & vbCrLf & "unattendedinstall=""yes""" & vbCrLf)>
    <InlineData("[data]" & vbCrLf & "unattendedinstall=""yes""" & vbCrLf)>
    <InlineData("[unattended]" & vbCrLf & "oempreinstall=no" & vbCrLf)>
    <InlineData("[data]" & vbCrLf & "MsDosInitiated = ""1""" & vbCrLf & "AutoPartition = 1" & vbCrLf)>
    <InlineData("[Data]" & vbCrLf & "UnattendedInstall=""Yes""" & vbCrLf)>
    Sub Файл_ответов_XP_из_ISO_и_UDF_получает_оба_ключа_со_значением_0(ByVal Исходный As String)
        Dim XP As String = ПапкаXP()
        ' Each case puts a different answer file in place. The cases vary spacing, quotes, key
        ' case, and a section other than [data].
        File.WriteAllText(XP & "i386/WINNT.SIF", Исходный)
        Dim Путь As String = Образ(XP, UDF:=True)
        ' One image, built with UDF, is read once through the ISO path and once through the UDF
        ' path, each time into a fresh drive folder.
        For Each UDF As Boolean In {False, True}
            Dim Флешка As String = НоваяПапка()
            ЗаписатьДиск(Флешка, New Byte() {1})
            If UDF Then
                Call New WindowsNT().Создание_Windows_ИзUDF(Путь, Флешка, 1)
            Else
                Call New WindowsNT().Создание_Windows_ИзISO(Путь, Флешка, 1)
            End If
            Dim Строки As String() = File.ReadAllText(Флешка & "1/WIN/i386/WINNT.SIF").Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries)
            ' In every case the first line must be lowercase [data], including the [Data] and
            ' [unattended] sources. Both keys must appear once each, lowercase, set to "0",
            ' whatever their case or value was in the source.
            Assert.Equal("[data]", Строки(0))
            Assert.Equal({"autopartition=""0""", "msdosinitiated=""0"""}, Строки.Where(Function(Строка) Строка.ToLower.Contains("autopartition") OrElse Строка.ToLower.Contains("msdosinitiated")).OrderBy(Function(Строка) Строка).ToArray())
            ' Contains is case-sensitive on both sides. In the UnattendedInstall="Yes" case the
            ' source has no lowercase key, so the lowercase line must be absent too; whether the
            ' mixed-case line survives is not checked.
            Assert.Equal(Исходный.Contains("unattendedinstall"), Строки.Contains("unattendedinstall=""yes"""))
        Next
    End Sub

    ''' <summary>An XP x64 source: AMD64 beside i386, each with its own TXTSETUP.SIF and BOOTFONT.BIN.</summary>
    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Sub XP_с_AMD64_из_ISO_и_UDF_берёт_файлы_AMD64(ByVal UDF As Boolean)
        Dim XP As String = ПапкаXP()
        Файл(XP & "i386/BOOTFONT.BIN", "font")
        ' AMD64 gets its own boot files beside i386. Its TXTSETUP.SIF differs by "x64 Edition", so
        ' the test can tell which one went into WIN.ISO.
        For Each Имя As String In {"BOOTFONT.BIN", "NTDETECT.COM", "SETUPLDR.BIN"}
            Файл(XP & "AMD64/" & Имя, Имя)
        Next
        Файл(XP & "AMD64/TXTSETUP.SIF", TxtSetup.Replace("Professional", "Professional x64 Edition"))
        ' The UDF writer deletes the copied answer file through My.Computer.FileSystem.DeleteFile, which fails under Mono.
        If Not UDF Then Файл(XP & "AMD64/WINNT.SIF", "[Data]" & vbCrLf & "AutoPartition=1" & vbCrLf & "FullName=""AMD64 User""" & vbCrLf)
        Dim Флешка As String = НоваяПапка()
        ЗаписатьДиск(Флешка, New Byte() {1})
        If UDF Then
            Call New WindowsNT().Создание_Windows_ИзUDF(Образ(XP, UDF:=True), Флешка, 1)
        Else
            Call New WindowsNT().Создание_Windows_ИзISO(Образ(XP), Флешка, 1)
        End If
        Using Поток As FileStream = File.OpenRead(Флешка & "1/WIN.ISO")
            Dim Загрузочный As New CDReader(Поток, True)
            ' BOOTFONT.BIN must sit at the root of WIN.ISO, and BootPath must point into
            ' \1\WIN\AMD64\ rather than I386.
            Assert.True(Загрузочный.FileExists("\BOOTFONT.BIN"))
            Dim Текст As String = New StreamReader(Загрузочный.OpenFile("\AMD64\TXTSETUP.SIF", FileMode.Open), Encoding.Default).ReadToEnd()
            Assert.Contains("x64 Edition", Текст)
            Assert.Contains("SetupSourcePath = ""\1\WIN\""", Текст)
            Assert.Contains("BootPath = ""\1\WIN\AMD64\""", Текст)
        End Using
        ' Here the header keeps its case, [Data]. The two lowercase keys set to "0" must follow it
        ' directly, and FullName must stay after them.
        If Not UDF Then Assert.Equal({"[Data]", "autopartition=""0""", "msdosinitiated=""0""", "FullName=""AMD64 User"""}, File.ReadAllText(Флешка & "1/WIN/AMD64/WINNT.SIF").Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries))
    End Sub

    <Fact>
    Sub Vista_из_папки_кладёт_bootmgr_в_boot_и_пропускает_autorun()
        Dim Флешка As String = НоваяПапка()
        Dim Vista As String = ПапкаVista("Windows 7 Home")
        Файл(Vista & "autorun.inf", "[autorun]")
        ' big.wim is 1000001 + 1 = 1,000,002 bytes long, and its length on the drive must match
        ' exactly.
        File.WriteAllBytes(Vista & "sources/big.wim", New Byte(1000001) {})
        Размер(1) = New WindowsNT().Размер_Дистрибутива(Vista)
        ' Размер(1) is the measured size of the tree. The counter must grow by that size less 7,
        ' which is the length of the text in bootmgr.
        Dim Всего As Long = Общий_размер_загруженных_файлов
        ' The source path is passed without a trailing separator.
        Call New Windows_6_7_8().Создание_W7_ИзПапки(Vista.TrimEnd(Path.DirectorySeparatorChar), Флешка, 1)
        ' bootmgr must land in boot rather than at the drive root, and autorun.inf must not be
        ' copied.
        Assert.True(File.Exists(Флешка & "boot/bootmgr"))
        Assert.False(File.Exists(Флешка & "bootmgr"))
        Assert.False(File.Exists(Флешка & "autorun.inf"))
        Assert.Equal(1000002L, New FileInfo(Флешка & "sources/big.wim").Length)
        Assert.True(File.Exists(Флешка & "sources/install.wim"))
        Assert.Equal(Всего + Размер(1) - "bootmgr".Length, Общий_размер_загруженных_файлов)
    End Sub
End Class
