Imports System.Text
Imports DiscUtils.Iso9660
Imports DiscUtils.Udf
Imports mlst
Imports mlst.Меню_загрузчика

''' <summary>The texts and TXTSETUP.SIF (App).</summary>
Public Class AppТесты
    <Fact>
    Sub Текст_по_номеру()
        Dim Тексты As New lang.Language
        Assert.Equal("Установка", Тексты.ПолучитьТекст(1))
        Assert.Equal("КБайт", Тексты.ПолучитьТекст(76))
        Assert.StartsWith("Установочные файлы не могут быть добавленны", Тексты.ПолучитьТекст(95))
    End Sub

    ''' <summary>
    ''' The three inputs cover SetupData with old paths before Strings, SetupData without paths
    ''' after Strings, and no SetupData at all.
    ''' </summary>
    <Theory>
    <InlineData("[SetupData]" & vbCrLf & "SetupSourcePath = ""\""" & vbCrLf & "BootPath = ""\I386\""" & vbCrLf & "ProductType = 0" & vbCrLf & "[Strings]" & vbCrLf & "a = 1" & vbCrLf)>
    <InlineData("[Strings]" & vbCrLf & "a = 1" & vbCrLf & "[SetupData]" & vbCrLf & "ProductType = 0" & vbCrLf)>
    <InlineData("[Strings]" & vbCrLf & "a = 1" & vbCrLf)>
    Sub TXTSETUP_ставит_пути_установки_в_SetupData(ByVal Исходный As String)
        Dim Путь As String = НоваяПапка() & "TXTSETUP.SIF"
        File.WriteAllText(Путь, Исходный, Encoding.Default)
        ' The paths name folder 3, as \1\WIN\ names row 1's folder in the drive test.
        Dim Сценарий As New ts.TXTSETUP With {.ПутьКФайлу = Путь, .КаталогУстановщика = "\3\WIN\", .КаталогОсновной = "\3\WIN\I386\"}
        Dim Строки As String() = Сценарий.СценарийУстановки().Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
        ' Takes the lines after the [SetupData] header up to the next header.
        Dim Раздел As String() = Строки.SkipWhile(Function(Строка) Строка <> "[SetupData]").Skip(1).TakeWhile(Function(Строка) Not Строка.StartsWith("[")).ToArray()
        ' In all three cases the paths end up inside SetupData, so СценарийУстановки adds the
        ' section when it is absent.
        Assert.Contains("SetupSourcePath = ""\3\WIN\""", Раздел)
        Assert.Contains("BootPath = ""\3\WIN\I386\""", Раздел)
        ' Exactly one BootPath line means an old one is replaced, not kept beside the new one.
        Assert.Equal(1, Строки.Count(Function(Строка) Строка.StartsWith("BootPath")))
        Assert.Contains("a = 1", Строки)
        ' ProductType survives when present and is not added when absent.
        Assert.Equal(Исходный.Contains("ProductType"), Строки.Contains("ProductType = 0"))
        Сценарий.Сброс()
        Assert.Null(Сценарий.ПутьКФайлу)
    End Sub
End Class

''' <summary>The boot menu and the loader files (mlst).</summary>
Public Class mlstТесты
    ''' <summary>
    ''' xUnit makes a new class instance for each test, so each test gets its own Меню_загрузчика.
    ''' </summary>
    Private ReadOnly Меню As New Меню_загрузчика

    <Fact>
    Sub Текст_пункта_по_типу_и_номеру_папки()
        Dim XP As String = Меню.Создание_текста_меню(Тип.WindowsNT_ISO, "XP", 3)
        ' An item's text starts with two line feeds and its title line.
        Assert.StartsWith(vbLf & vbLf & "title XP" & vbLf & "map --unmap=0:0xff", XP)
        ' The item's number becomes the folder of its WIN.ISO, here 3.
        Assert.Contains("ls /3/WIN.ISO || find --set-root --ignore-cd /3/WIN.ISO", XP)
        For Each Список As String In {"fd", "1", "2", "3", "4", "5", "6", "7", "8"}
            Assert.Contains("configfile /WINSETUP/" & Список & ".lst", XP)
        Next
        ' A folder and an image of Windows XP give the same text.
        Assert.Equal(XP, Меню.Создание_текста_меню(Тип.WindowsNT_F, "XP", 3))
        ' For WindowsRT the number is not used: folder 1 and folder 5 give the same text, and _F
        ' matches _UDF.
        Assert.Equal(Меню.Создание_текста_меню(Тип.WindowsRT_F, "7", 1), Меню.Создание_текста_меню(Тип.WindowsRT_UDF, "7", 5))
        ' The image items name their file in the item's folder, e.g. KRD as item 4 gives
        ' /4/rescue.iso.
        Assert.Contains("set ISO=/4/rescue.iso", Меню.Создание_текста_меню(Тип.KRD, "K", 4))
        Assert.Contains("set ISO=/5/linux.iso", Меню.Создание_текста_меню(Тип.Linux, "L", 5))
        Assert.Contains("set ISO=/2/eset_sysrescue.iso", Меню.Создание_текста_меню(Тип.Eset, "E", 2))
        Assert.Contains("map --mem /6/NT.iso (0xff)", Меню.Создание_текста_меню(Тип.BuildNT, "N", 6))
        Assert.Contains("map /7/liveCD.iso (0xff)", Меню.Создание_текста_меню(Тип.Live_UDF, "C", 7))
        Assert.Contains("chainloader /MiniNT/SETUPLDR.BIN", Меню.Создание_текста_меню(Тип.Alkid_UDF, "A", 8))
        Assert.EndsWith(vbLf & "halt", Меню.Создание_текста_меню(Тип.OFF, "O", 1))
        Assert.EndsWith(vbLf & "commandline", Меню.Создание_текста_меню(Тип.Command_Line, "C", 1))
        Assert.Contains("chainloader (hd0)+1", Меню.Создание_текста_меню(Тип.Hard_Disk, "H", 1))
    End Sub

    <Fact>
    Sub Тип_по_сохранённому_имени()
        ' ОпределитьТип reverses ToString for every Тип value, so the list's type column can be
        ' read back.
        For Each Значение As Тип In [Enum].GetValues(GetType(Тип))
            Assert.Equal(Значение, Меню.ОпределитьТип(Значение.ToString))
        Next
        ' A name with a space instead of the underscore, or Nothing, gives Нет.
        Assert.Equal(Тип.Нет, Меню.ОпределитьТип("Alkid ISO"))
        Assert.Equal(Тип.Нет, Меню.ОпределитьТип(Nothing))
    End Sub

    <Fact>
    Sub Файлы_загрузчика_с_темой_и_версией_0_4_4()
        Dim Флешка As String = НоваяПапка()
        Directory.CreateDirectory(Флешка & "WINSETUP")
        ' A WINSETUP folder already present keeps its own file, and fd.lst is not added, unlike
        ' the full drive run where WINSETUP/fd.lst is written.
        File.WriteAllText(Флешка & "WINSETUP/1.lst", "свой")
        Меню.Создание_файлов_загрузчика(Флешка, "title Пункт", Encoding.ASCII.GetBytes("тема"), Версия.v_0_4_4)
        Assert.Equal("свой", File.ReadAllText(Флешка & "WINSETUP/1.lst"))
        Assert.False(File.Exists(Флешка & "WINSETUP/fd.lst"))
        Assert.Contains("0.4.4", File.ReadAllText(Флешка & "grldr"))
        ' ntldr is a byte copy of grldr, which carries version 0.4.4.
        Assert.Equal(File.ReadAllBytes(Флешка & "grldr"), File.ReadAllBytes(Флешка & "ntldr"))
        ' The theme bytes are written to root/gfx unchanged.
        Assert.Equal(Encoding.ASCII.GetBytes("тема"), File.ReadAllBytes(Флешка & "root/gfx"))
        ' The menu text is written as given, read back as UTF-8 here.
        Assert.Equal("title Пункт", File.ReadAllText(Флешка & "menu.lst", Encoding.UTF8))
        Assert.Contains("icon=root\Icon.ico", File.ReadAllText(Флешка & "AUTORUN.INF"))
        Assert.True(File.Exists(Флешка & "liveusb"))
    End Sub
End Class

''' <summary>What a folder or an image holds (mtype).</summary>
Public Class mtypeТесты
    ''' <summary>
    ''' This field named Тип hides the enum Тип in this class, so the enum is written
    ''' Меню_загрузчика.Тип below.
    ''' </summary>
    Private ReadOnly Тип As New mtype.ТипДистрибутива

    <Fact>
    Sub Тип_и_название_папки()
        Dim XP As String = ПапкаXP()
        Assert.Equal(Меню_загрузчика.Тип.WindowsNT_F, Тип.ТипСистемы_Папка(XP))
        Assert.Equal("Установка Windows XP Professional", Тип.НазваниеСистемы_Папка(XP))
        Dim Vista As String = ПапкаVista("Windows 10 Pro")
        Assert.Equal(Меню_загрузчика.Тип.WindowsRT_F, Тип.ТипСистемы_Папка(Vista))
        Assert.Equal("Установка Windows 10 Pro", Тип.НазваниеСистемы_Папка(Vista))
        File.Move(Vista & "sources/install.wim", Vista & "sources/install.esd")
        ' Without install.wim the folder has no type, but its name is unchanged.
        Assert.Equal(Меню_загрузчика.Тип.Нет, Тип.ТипСистемы_Папка(Vista))
        Assert.Equal("Установка Windows 10 Pro", Тип.НазваниеСистемы_Папка(Vista))
        Dim Пусто As String = НоваяПапка()
        Assert.Equal(Меню_загрузчика.Тип.Нет, Тип.ТипСистемы_Папка(Пусто))
        ' An empty folder gives Нет and an empty name.
        Assert.Equal("", Тип.НазваниеСистемы_Папка(Пусто))
    End Sub

    <Theory>
    <InlineData("XP", False, "WindowsNT_ISO", "Установка Windows XP Professional")>
    <InlineData("XP", True, "WindowsNT_UDF", "Установка Windows XP Professional")>
    <InlineData("Vista", False, "WindowsRT_ISO", "Установка Windows Server 2008")>
    <InlineData("Alkid", False, "Alkid_ISO", "Запуск Alkid Live CD")>
    <InlineData("Alkid", True, "Alkid_UDF", "Alkid Live CD")>
    <InlineData("LiveCD", False, "BuildNT", "Windows Live CD")>
    <InlineData("Kasper", False, "KRD", "Kaspersky Rescue Disc")>
    <InlineData("Eset", False, "Eset", "Eset NOD32")>
    <InlineData("isolinux", False, "Linux", "Неизвестный образ")>
    <InlineData("boot", False, "Live_ISO", "Live CD")>
    <InlineData("boot", True, "Live_UDF", "Live CD")>
    <InlineData("plain", False, "Нет", "Неизвестный образ")>
    Sub Тип_и_название_образа(ByVal Вид As String, ByVal UDF As Boolean, ByVal Ожидаемый As String, ByVal Название As String)
        ' XP, Vista and Alkid start from complete folders; the other kinds start empty and get one
        ' marker file below.
        Dim Папка As String = If(Вид = "XP", ПапкаXP(), If(Вид = "Vista", ПапкаVista("Windows Server 2008"), If(Вид = "Alkid", ПапкаAlkid(), НоваяПапка())))
        Select Case Вид
            Case "XP", "Vista", "Alkid"
            Case "LiveCD" : Файл(Папка & "i386/setupldr.bin", "ldr")
            Case "Kasper" : Файл(Папка & "Rescue/KRD.VERSION", "10")
            Case "Eset" : Файл(Папка & "sysrescue/base/004-eset.lzm", "eset")
            Case "isolinux" : Файл(Папка & "boot/isolinux/isolinux.bin", "isolinux")
            ' "boot" and "plain" only get a text file; what sets "boot" apart is the second Образ
            ' argument below.
            Case Else : Файл(Папка & "readme.txt", "text")
        End Select
        ' The second argument is True only for "boot", which yields Live_ISO or Live_UDF, while
        ' "plain" with the same contents gives Нет.
        Dim Путь As String = Образ(Папка, Вид = "boot", UDF)
        ' ToString lets the expected type be given as text in InlineData.
        Assert.Equal(Ожидаемый, Тип.ТипСистемы_Образ(Путь).ToString)
        Assert.Equal(Название, Тип.НазваниеСистемы_Образ(Путь))
    End Sub
End Class
