' Identifies what an install folder or a disc image holds, and returns either a display name or an
' mlst.Меню_загрузчика.Тип value. The folder functions test fixed marker files with
' My.Computer.FileSystem.FileExists. The image functions open the image once per call, choose a
' UdfReader or a CDReader through UdfReader.Detect, and run the same kind of file checks inside
' the image. Names come from the quoted productname in txtsetup.sif or from the first <NAME>
' element of a WIM manifest, with text from Тексты in front. The name and type functions test in
' different orders and against different files, so the name and the type for one source need not
' agree.
Imports mlst.Меню_загрузчика
Imports System.IO
Imports System.Text.RegularExpressions
Imports DiscUtils.Udf
Imports DiscUtils.Iso9660
Imports DiscUtils
Imports DiscUtils.Wim

Public Class ТипДистрибутива
    ''' <summary>
    ''' Gives numbered texts to the name functions: number 1 goes before detected Windows names, 3
    ''' goes before the ERD Commander and Alkid names found on non-UDF images, and 4 is returned
    ''' when an image matches nothing.
    ''' </summary>
    Dim Тексты As New lang.Language

    Public Образk As New Object

    ' Функция считывает название Windows из папки с дистрибутивом
    Public Function НазваниеСистемы_Папка(ByVal Источник_дистрибутива As String) As String
        'Определяем тип системы
        Dim WinXP_Файл_1 As Boolean = My.Computer.FileSystem.FileExists(Источник_дистрибутива & "\i386\setupldr.bin")
        ' Every probe runs before any branch is chosen. A folder counts as the \i386 layout only
        ' when setupldr.bin, ntdetect.com, txtsetup.sif and NTDLL.dll are all present.
        Dim WinXP_Файл_3 As Boolean = My.Computer.FileSystem.FileExists(Источник_дистрибутива & "\i386\ntdetect.com")
        Dim WinXP_Файл_4 As Boolean = My.Computer.FileSystem.FileExists(Источник_дистрибутива & "\i386\txtsetup.sif")
        Dim WinXP_Файл_5 As Boolean = My.Computer.FileSystem.FileExists(Источник_дистрибутива & "\i386\NTDLL.dll")
        Dim WinVista_Файл As Boolean = My.Computer.FileSystem.FileExists(Источник_дистрибутива & "\boot\BCD")
        Dim WindowsPE_Файл As Boolean = My.Computer.FileSystem.FileExists(Источник_дистрибутива & "\sources\boot.wim")
        Dim НазваниеWindows_Файл_1 As Boolean = My.Computer.FileSystem.FileExists(Источник_дистрибутива & "\sources\install.wim")
        Dim НазваниеWindows_Файл_2 As Boolean = My.Computer.FileSystem.FileExists(Источник_дистрибутива & "\sources\install.swm")
        Dim НазваниеWindows_Файл_3 As Boolean = My.Computer.FileSystem.FileExists(Источник_дистрибутива & "\sources\install.esd")
        ' Adding Booleans turns them into numbers with True as -1, so the sum is 0 only when all
        ' three are False, and it converts back to True otherwise. For example, with only
        ' install.esd present, 0 + 0 + (-1) = -1, which gives True, so the three files act as an
        ' OR.
        Dim НазваниеWindows_Файл As Boolean = НазваниеWindows_Файл_1 + НазваниеWindows_Файл_2 + НазваниеWindows_Файл_3

        '============================Windows XP
        If (WinXP_Файл_1 And WinXP_Файл_3 And WinXP_Файл_4 And WinXP_Файл_5) = True Then
            ' Reads the file with the system default encoding, so any non-ASCII product name is
            ' decoded with that code page.
            Dim Текст_в_файле As String = File.ReadAllText(Источник_дистрибутива & "\i386\txtsetup.sif", System.Text.Encoding.Default)
            ' Without Singleline, "." stops at a line break, so the match is the rest of the first
            ' productname line. The match ignores case and allows up to five whitespace characters
            ' before the "=".
            Dim Регулярное_Выражение As New Regex("productname\s{0,5}=.{0,}", RegexOptions.IgnoreCase)
            Dim Рег_выражение As Match = Регулярное_Выражение.Match(Текст_в_файле)
            ' Element 1 of the quote split is the text between the first and second quote. For
            ' example, productname = "Windows XP Professional" splits into "productname = ",
            ' "Windows XP Professional" and "", so the value must be quoted for element 1 to
            ' exist.
            Return Тексты.ПолучитьТекст(1) & " " & Split(Рег_выражение.Value, ControlChars.Quote).GetValue(1)

        ElseIf (WinVista_Файл And WindowsPE_Файл And НазваниеWindows_Файл) = True Then
            ' The manifest is read from whichever of install.wim, install.swm or install.esd exists.
            Dim Файл_установки As FileStream = File.OpenRead(Источник_дистрибутива & "\sources\install." & If(НазваниеWindows_Файл_1, "wim", If(НазваниеWindows_Файл_2, "swm", "esd")))
            ' The WIM header is parsed from the opened stream, and Manifest returns its XML text,
            ' which is why the text is read before the stream is closed on the next lines.
            Dim WimFile As New WimFile(Файл_установки)
            Dim Текст_в_файле As String = WimFile.Manifest
            Файл_установки.Close()
            ' Only the first <NAME> element in the manifest is used, and only if its content is at
            ' most 50 characters long on one line.
            Dim Регулярное_Выражение As New Regex("<NAME>.{0,50}</NAME>", RegexOptions.IgnoreCase)
            Dim Рег_выражение As Match = Регулярное_Выражение.Match(Текст_в_файле)
            ' Mid is 1-based: starting at 7 skips the six characters of "<NAME>", and taking 13
            ' off the length removes both tags (6 + 7). For example, "<NAME>Windows 10 Pro</NAME>"
            ' has 27 characters, so 27 - 13 = 14 gives "Windows 10 Pro".
            Return Тексты.ПолучитьТекст(1) & " " & Mid(Рег_выражение.Value, 7, Рег_выражение.Value.Length - 13)
        Else
            ' An unrecognised folder gives an empty string, whereas the image function returns
            ' text 4 in the same case.
            Return ""

        End If
    End Function

    ' Функция считывает тип системы по папке
    Public Function ТипСистемы_Папка(ByVal Источник_дистрибутива As String) As mlst.Меню_загрузчика.Тип
        ' Applies the same \i386 and BCD/boot.wim tests as the name function, but gives back a
        ' type value instead of reading any file contents.
        Dim WinXP_Файл_1 As Boolean = My.Computer.FileSystem.FileExists(Источник_дистрибутива & "\i386\setupldr.bin")
        Dim WinXP_Файл_3 As Boolean = My.Computer.FileSystem.FileExists(Источник_дистрибутива & "\i386\ntdetect.com")
        Dim WinXP_Файл_4 As Boolean = My.Computer.FileSystem.FileExists(Источник_дистрибутива & "\i386\txtsetup.sif")
        Dim WinXP_Файл_5 As Boolean = My.Computer.FileSystem.FileExists(Источник_дистрибутива & "\i386\NTDLL.dll")
        Dim WinVista_Файл As Boolean = My.Computer.FileSystem.FileExists(Источник_дистрибутива & "\boot\BCD")
        Dim WindowsPE_Файл As Boolean = My.Computer.FileSystem.FileExists(Источник_дистрибутива & "\sources\boot.wim")
        Dim НазваниеWindows_Файл_1 As Boolean = My.Computer.FileSystem.FileExists(Источник_дистрибутива & "\sources\install.wim")
        '============================Windows XP
        If (WinXP_Файл_1 And WinXP_Файл_3 And WinXP_Файл_4 And WinXP_Файл_5) = True Then
            Return Тип.WindowsNT_F
        ElseIf (WinVista_Файл And WindowsPE_Файл And НазваниеWindows_Файл_1) = True Then
            ' Only install.wim counts here, so a folder that holds only install.swm or install.esd
            ' gets a name from НазваниеСистемы_Папка but is typed Нет.
            Return Тип.WindowsRT_F
        Else
            Return Тип.Нет
        End If
    End Function

    ' Функция считывает название Windows из образа
    Public Function НазваниеСистемы_Образ(ByVal Источник_дистрибутива As String) As String

        ' One stream is shared by every reader created in this call, and Using closes it on every
        ' return.
        Using Поток_образа As FileStream = File.OpenRead(Источник_дистрибутива)
            ' An image that Detect recognises as UDF takes this branch even if it also carries
            ' ISO9660 structures, and every file check below then goes through the UDF reader.
            If UdfReader.Detect(Поток_образа) = True Then
                Dim UDF As New UdfReader(Поток_образа)
                ' A CDReader is opened on the same stream, with Joliet enabled, and is used only
                ' for HasBootImage. The boot-image test therefore reads the ISO9660 side of the
                ' disc, even in the UDF branch.
                Dim ISO As New CDReader(Поток_образа, True)
                Dim Текст_в_файле As String = ""
                ' Both txtsetup.sif locations are tested, because the Alkid and ERD markers are
                ' searched for in whichever copy is loaded.
                Dim A386_txtsetup As Boolean = UDF.FileExists("\A386\txtsetup.sif")
                Dim WinXP_Файл_2 As Boolean = UDF.FileExists("\i386\txtsetup.sif")
                'Читаем txtsetup.sif
                If A386_txtsetup = True Then
                    Dim Файл_txtsetup As SparseStream = UDF.OpenFile("\A386\txtsetup.sif", FileMode.Open)
                    ' The upper bound Length - 1 gives an array of exactly Length bytes, and a
                    ' zero-length file gives an empty array. The whole file is then requested in
                    ' one Read call.
                    Dim ДвоичныйФайл(Файл_txtsetup.Length - 1) As Byte
                    Файл_txtsetup.Position = 0
                    Файл_txtsetup.Read(ДвоичныйФайл, 0, Файл_txtsetup.Length)
                    'Преобразуем записанные байты в строку текста
                    Текст_в_файле = System.Text.Encoding.Default.GetString(ДвоичныйФайл)
                    Файл_txtsetup.Flush()
                    Файл_txtsetup.Close()
                End If
                ' This runs after the A386 block, so when both copies exist, the \i386 text
                ' replaces the A386 text, and the marker searches below see only the \i386 copy.
                If WinXP_Файл_2 = True Then
                    Dim Файл_txtsetup As SparseStream = UDF.OpenFile("\i386\txtsetup.sif", FileMode.Open)
                    Dim ДвоичныйФайл(Файл_txtsetup.Length - 1) As Byte
                    Файл_txtsetup.Position = 0
                    Файл_txtsetup.Read(ДвоичныйФайл, 0, Файл_txtsetup.Length)
                    'Преобразуем записанные байты в строку текста
                    Текст_в_файле = System.Text.Encoding.Default.GetString(ДвоичныйФайл)
                    Файл_txtsetup.Flush()
                    Файл_txtsetup.Close()
                End If
                ' Читаем конфиг
                Dim WinXP_Файл_1 As Boolean = UDF.FileExists("\i386\setupldr.bin")
                Dim WinXP_Файл_3 As Boolean = UDF.FileExists("\i386\ntdetect.com")
                Dim WinXP_Файл_1tm As Boolean = UDF.FileExists("\A386\setupldr.bin")
                Dim WinXP_Файл_3tm As Boolean = UDF.FileExists("\A386\ntdetect.com")
                ' InStr returns 0 when the marker is absent, and also when Текст_в_файле is still
                ' empty because no txtsetup.sif was found. The Binary compare makes the match
                ' case-sensitive.
                Dim Program_AlkidLiveCD As Boolean = InStr(Текст_в_файле, "Starting Alkid Live", CompareMethod.Binary) <> 0
                Dim Program_ERDCommander As Boolean = InStr(Текст_в_файле, "Starting ERD Commander", CompareMethod.Binary) <> 0
                'Другие файлы
                Dim WinXP_Файл_4 As Boolean = UDF.FileExists("\i386\NTDLL.dll")
                Dim WinVista_Файл As Boolean = UDF.FileExists("\boot\BCD")
                Dim WindowsPE_Файл As Boolean = UDF.FileExists("sources\boot.wim")
                Dim НазваниеWindows_Файл As Boolean = UDF.FileExists("sources\install.wim")
                Dim Kasper As Boolean = UDF.FileExists("\Rescue\KRD.VERSION")
                ' Exists is true for a file or a directory with this path, whereas FileExists is
                ' true only for files.
                Dim DrWebLiveCD As Boolean = UDF.Exists("\boot\module\drweb_bases.dwm")
                Dim Eset As Boolean = UDF.Exists("\sysrescue\base\004-eset.lzm")
                Dim isoLiveCD = ISO.HasBootImage

                ' ERD Commander is tested before the generic \i386 check, so a disc whose
                ' txtsetup.sif carries the ERD marker is named ERD Commander even when NTDLL.dll
                ' is present.
                If (WinXP_Файл_1 And WinXP_Файл_3 And WinXP_Файл_2 And Program_ERDCommander) = True Then
                    Return "ERD Commander"
                ElseIf (WinXP_Файл_1tm And WinXP_Файл_3tm And A386_txtsetup And Program_AlkidLiveCD) = True Then
                    Return "Alkid Live CD"
                ElseIf (WinXP_Файл_1 And WinXP_Файл_3 And WinXP_Файл_2 And WinXP_Файл_4) = True Then
                    ' The \i386 txtsetup.sif is read again on its own, so the productname is
                    ' always taken from the \i386 copy.
                    Dim Файл_txtsetup As SparseStream = UDF.OpenFile("\i386\txtsetup.sif", FileMode.Open)
                    Dim ДвоичныйФайл(Файл_txtsetup.Length - 1) As Byte
                    Файл_txtsetup.Position = 0
                    Файл_txtsetup.Read(ДвоичныйФайл, 0, Файл_txtsetup.Length)
                    Файл_txtsetup.Close()
                    'Преобразуем записанные байты в строку текста
                    Dim Текст_в_файл As String = System.Text.Encoding.Default.GetString(ДвоичныйФайл)
                    Dim Регулярное_Выражение As New Regex("productname\s{0,5}=.{0,}", RegexOptions.IgnoreCase)
                    Dim Рег_выражение As Match = Регулярное_Выражение.Match(Текст_в_файл)
                    Return Тексты.ПолучитьТекст(1) & " " & Split(Рег_выражение.Value, ControlChars.Quote).GetValue(1)
                ElseIf WinXP_Файл_1 = True Then
                    ' This is reached when setupldr.bin exists but neither the ERD marker nor the
                    ' full four-file set matched, for example when NTDLL.dll is missing.
                    Return "Windows Live CD"
                ElseIf (WinVista_Файл And WindowsPE_Файл And НазваниеWindows_Файл) = True Then
                    ' The WIM is read straight from the image through the reader's SparseStream.
                    ' Unlike the folder function, only install.wim is tried, not .swm or .esd.
                    Dim Файл_установки As SparseStream = UDF.OpenFile("\sources\install.wim", FileMode.Open)
                    Dim WimFile As New WimFile(Файл_установки)
                    Dim Текст_манифеста As String = WimFile.Manifest
                    Dim Регулярное_Выражение As New Regex("<NAME>.{0,50}</NAME>", RegexOptions.IgnoreCase)
                    Dim Рег_выражение As Match = Регулярное_Выражение.Match(Текст_манифеста)
                    Return Тексты.ПолучитьТекст(1) & " " & Mid(Рег_выражение.Value, 7, Рег_выражение.Value.Length - 13)
                ElseIf Kasper = True Then
                    Return "Kaspersky Rescue Disc"
                ElseIf DrWebLiveCD = True Then
                    Return "DrWeb LiveCD"
                ElseIf Eset = True Then
                    Return "Eset NOD32"
                ElseIf (WinVista_Файл And WindowsPE_Файл) = True Then
                    ' This is reached when BCD and boot.wim exist but install.wim does not,
                    ' because the install.wim case has already returned above.
                    Return "Windows PE"
                ElseIf isoLiveCD = True Then
                    ' HasBootImage reports whether the ISO9660 side has a boot image, so it
                    ' catches any bootable disc that none of the file checks above matched.
                    Return "Live CD"
                Else
                    Return Тексты.ПолучитьТекст(4)
                End If
            Else
                ' This is the non-UDF path: one CDReader, with Joliet enabled, does both the file
                ' checks and the boot-image test, following the same test order as the UDF branch.
                Dim ISO As New CDReader(Поток_образа, True)
                Dim Текст_в_файле As String = ""
                Dim A386_txtsetup As Boolean = ISO.FileExists("\A386\txtsetup.sif")
                Dim WinXP_Файл_2 As Boolean = ISO.FileExists("\i386\txtsetup.sif")
                'Читаем txtsetup.sif
                If A386_txtsetup = True Then
                    Dim Файл_txtsetup As SparseStream = ISO.OpenFile("\A386\txtsetup.sif", FileMode.Open)
                    Dim ДвоичныйФайл(Файл_txtsetup.Length - 1) As Byte
                    Файл_txtsetup.Position = 0
                    Файл_txtsetup.Read(ДвоичныйФайл, 0, Файл_txtsetup.Length)
                    'Преобразуем записанные байты в строку текста
                    Текст_в_файле = System.Text.Encoding.Default.GetString(ДвоичныйФайл)
                    Файл_txtsetup.Flush()
                    Файл_txtsetup.Close()
                End If
                If WinXP_Файл_2 = True Then
                    Dim Файл_txtsetup As SparseStream = ISO.OpenFile("\i386\txtsetup.sif", FileMode.Open)
                    Dim ДвоичныйФайл(Файл_txtsetup.Length - 1) As Byte
                    Файл_txtsetup.Position = 0
                    Файл_txtsetup.Read(ДвоичныйФайл, 0, Файл_txtsetup.Length)
                    'Преобразуем записанные байты в строку текста
                    Текст_в_файле = System.Text.Encoding.Default.GetString(ДвоичныйФайл)
                    Файл_txtsetup.Flush()
                    Файл_txtsetup.Close()
                End If
                ' Читаем конфиг
                Dim WinXP_Файл_1 As Boolean = ISO.FileExists("\i386\setupldr.bin")
                Dim WinXP_Файл_3 As Boolean = ISO.FileExists("\i386\ntdetect.com")
                Dim WinXP_Файл_1tm As Boolean = ISO.FileExists("\A386\setupldr.bin")
                Dim WinXP_Файл_3tm As Boolean = ISO.FileExists("\A386\ntdetect.com")
                Dim Program_AlkidLiveCD As Boolean = InStr(Текст_в_файле, "Starting Alkid Live", CompareMethod.Binary) <> 0
                Dim Program_ERDCommander As Boolean = InStr(Текст_в_файле, "Starting ERD Commander", CompareMethod.Binary) <> 0
                'Другие файлы
                Dim WinXP_Файл_4 As Boolean = ISO.FileExists("\i386\NTDLL.dll")
                Dim WinVista_Файл As Boolean = ISO.FileExists("\boot\BCD")
                Dim WindowsPE_Файл As Boolean = ISO.FileExists("sources\boot.wim")
                Dim НазваниеWindows_Файл As Boolean = ISO.FileExists("sources\install.wim")
                Dim Kasper As Boolean = ISO.FileExists("\Rescue\KRD.VERSION")
                Dim DrWebLiveCD As Boolean = ISO.Exists("\boot\module\drweb_bases.dwm")
                Dim Eset As Boolean = ISO.Exists("\sysrescue\base\004-eset.lzm")
                Dim isoLiveCD = ISO.HasBootImage
                If (WinXP_Файл_1 And WinXP_Файл_3 And WinXP_Файл_2 And Program_ERDCommander) = True Then
                    ' Only in this ISO branch do the ERD Commander and Alkid names get text 3 in
                    ' front; the UDF branch returns them without it.
                    Return Тексты.ПолучитьТекст(3) & " " & "ERD Commander"
                ElseIf (WinXP_Файл_1tm And WinXP_Файл_3tm And A386_txtsetup And Program_AlkidLiveCD) = True Then
                    Return Тексты.ПолучитьТекст(3) & " " & "Alkid Live CD"
                ElseIf (WinXP_Файл_1 And WinXP_Файл_3 And WinXP_Файл_2 And WinXP_Файл_4) = True Then
                    Dim Файл_txtsetup As SparseStream = ISO.OpenFile("\i386\txtsetup.sif", FileMode.Open)
                    Dim ДвоичныйФайл(Файл_txtsetup.Length - 1) As Byte
                    Файл_txtsetup.Position = 0
                    Файл_txtsetup.Read(ДвоичныйФайл, 0, Файл_txtsetup.Length)
                    Файл_txtsetup.Close()
                    'Преобразуем записанные байты в строку текста
                    Dim Текст_в_файл As String = System.Text.Encoding.Default.GetString(ДвоичныйФайл)
                    Dim Регулярное_Выражение As New Regex("productname\s{0,5}=.{0,}", RegexOptions.IgnoreCase)
                    Dim Рег_выражение As Match = Регулярное_Выражение.Match(Текст_в_файл)
                    Return Тексты.ПолучитьТекст(1) & " " & Split(Рег_выражение.Value, ControlChars.Quote).GetValue(1)
                ElseIf WinXP_Файл_1 = True Then
                    Return "Windows Live CD"
                ElseIf (WinVista_Файл And WindowsPE_Файл And НазваниеWindows_Файл) = True Then
                    Dim Файл_установки As SparseStream = ISO.OpenFile("\sources\install.wim", FileMode.Open)
                    Dim WimFile As New WimFile(Файл_установки)
                    Dim Текст_манифеста As String = WimFile.Manifest
                    Dim Регулярное_Выражение As New Regex("<NAME>.{0,50}</NAME>", RegexOptions.IgnoreCase)
                    Dim Рег_выражение As Match = Регулярное_Выражение.Match(Текст_манифеста)
                    Return Тексты.ПолучитьТекст(1) & " " & Mid(Рег_выражение.Value, 7, Рег_выражение.Value.Length - 13)
                ElseIf Kasper = True Then
                    Return "Kaspersky Rescue Disc"
                ElseIf DrWebLiveCD = True Then
                    Return "DrWeb LiveCD"
                ElseIf Eset = True Then
                    Return "Eset NOD32"
                ElseIf (WinVista_Файл And WindowsPE_Файл) = True Then
                    Return "Windows PE"
                ElseIf isoLiveCD = True Then
                    Return "Live CD"
                Else
                    Return Тексты.ПолучитьТекст(4)
                End If
            End If
        End Using
    End Function

    ' Функция считывает тип системы по образу
    Public Function ТипСистемы_Образ(ByVal Источник_дистрибутива As String) As mlst.Меню_загрузчика.Тип
        ' Maps an image to a Тип value with its own test order. No ERD Commander or DrWeb test is
        ' made here, so an ERD disc becomes WindowsNT or BuildNT, and a DrWeb disc falls through
        ' to Linux, Live or Нет.
        Using Поток_образа As FileStream = File.OpenRead(Источник_дистрибутива)
            If UdfReader.Detect(Поток_образа) = True Then
                Dim UDF As New UdfReader(Поток_образа)
                Dim ISO As New CDReader(Поток_образа, True)
                Dim Текст_в_файле As String = ""
                ' Only the A386 txtsetup.sif is loaded as text here, so the Alkid marker must be
                ' in the A386 copy, regardless of any \i386 copy.
                Dim A386_txtsetup As Boolean = UDF.FileExists("\A386\txtsetup.sif")
                'Читаем txtsetup.sif
                If A386_txtsetup = True Then
                    Dim Файл_txtsetup As SparseStream = UDF.OpenFile("\A386\txtsetup.sif", FileMode.Open)
                    Dim ДвоичныйФайл(Файл_txtsetup.Length - 1) As Byte
                    Файл_txtsetup.Position = 0
                    Файл_txtsetup.Read(ДвоичныйФайл, 0, Файл_txtsetup.Length)
                    'Преобразуем записанные байты в строку текста
                    Текст_в_файле = System.Text.Encoding.Default.GetString(ДвоичныйФайл)
                    Файл_txtsetup.Flush()
                    Файл_txtsetup.Close()
                End If
                ' Читаем конфиг
                Dim WinXP_Файл_1 As Boolean = UDF.FileExists("\i386\setupldr.bin")
                Dim WinXP_Файл_3 As Boolean = UDF.FileExists("\i386\ntdetect.com")
                ' In this function, _4 holds \i386\txtsetup.sif and _5 holds NTDLL.dll. In the
                ' name function, these are _2 and _4.
                Dim WinXP_Файл_4 As Boolean = UDF.FileExists("\i386\txtsetup.sif")
                Dim WinXP_Файл_1tm As Boolean = UDF.FileExists("\A386\setupldr.bin")
                Dim WinXP_Файл_3tm As Boolean = UDF.FileExists("\A386\ntdetect.com")
                A386_txtsetup = UDF.FileExists("\A386\txtsetup.sif")
                ' The search is case-sensitive and stays False when no A386 txtsetup.sif was read.
                Dim Program_AlkidLiveCD As Boolean = InStr(Текст_в_файле, "Starting Alkid Live", CompareMethod.Binary) <> 0
                'Другие файлы
                Dim WinXP_Файл_5 As Boolean = UDF.FileExists("\i386\NTDLL.dll")
                Dim WinVista_Файл As Boolean = UDF.FileExists("\boot\BCD")
                Dim WindowsPE_Файл As Boolean = UDF.FileExists("\sources\boot.wim")
                Dim НазваниеWindows_Файл As Boolean = UDF.FileExists("\sources\install.wim")
                Dim isoLiveCD = ISO.HasBootImage
                Dim Kasper As Boolean = UDF.FileExists("\Rescue\KRD.VERSION")
                Dim Eset As Boolean = UDF.Exists("\sysrescue\base\004-eset.lzm")
                Dim Boot_files As Boolean = UDF.FileExists("\boot\isolinux\isolinux.bin")

                ' The UDF branch returns Alkid_UDF, while the ISO branch returns Alkid_ISO.
                If (WinXP_Файл_1tm And WinXP_Файл_3tm And A386_txtsetup And Program_AlkidLiveCD) = True Then
                    Return Тип.Alkid_UDF
                ElseIf (WinXP_Файл_1 And WinXP_Файл_3 And WinXP_Файл_4 And WinXP_Файл_5) = True Then
                    ' The full \i386 set is tested after Alkid, so an Alkid disc that also has a
                    ' complete \i386 tree is still typed Alkid_UDF.
                    Return Тип.WindowsNT_UDF
                ElseIf WinXP_Файл_1 = True Then
                    ' A disc with setupldr.bin but without the full four-file set is typed
                    ' BuildNT, in both the UDF and ISO branches.
                    Return Тип.BuildNT
                ElseIf (WinVista_Файл And WindowsPE_Файл And НазваниеWindows_Файл) = True Then
                    Return Тип.WindowsRT_UDF
                ElseIf Kasper = True Then
                    Return Тип.KRD
                ElseIf Eset = True Then
                    Return Тип.Eset
                ElseIf Boot_files = True Then
                    ' isolinux.bin is tested before HasBootImage, so isolinux-based discs get Linux
                    ' rather than the generic live type.
                    Return Тип.Linux
                ElseIf isoLiveCD = True Then
                    ' A bootable UDF image that matched nothing else is typed as Live_UDF.
                    Return Тип.Live_UDF
                Else
                    Return Тип.Нет
                End If
            Else
                ' This mirrors the UDF branch with one CDReader, and differs only in returning the
                ' _ISO variants of the Alkid, WindowsNT, WindowsRT and Live types.
                Dim ISO As New CDReader(Поток_образа, True)
                Dim Текст_в_файле As String = ""
                Dim A386_txtsetup As Boolean = ISO.FileExists("\A386\txtsetup.sif")
                'Читаем txtsetup.sif
                If A386_txtsetup = True Then
                    Dim Файл_txtsetup As SparseStream = ISO.OpenFile("\A386\txtsetup.sif", FileMode.Open)
                    Dim ДвоичныйФайл(Файл_txtsetup.Length - 1) As Byte
                    Файл_txtsetup.Position = 0
                    Файл_txtsetup.Read(ДвоичныйФайл, 0, Файл_txtsetup.Length)
                    'Преобразуем записанные байты в строку текста
                    Текст_в_файле = System.Text.Encoding.Default.GetString(ДвоичныйФайл)
                    Файл_txtsetup.Flush()
                    Файл_txtsetup.Close()
                End If
                ' Читаем конфиг
                Dim WinXP_Файл_1 As Boolean = ISO.FileExists("\i386\setupldr.bin")
                Dim WinXP_Файл_3 As Boolean = ISO.FileExists("\i386\ntdetect.com")
                Dim WinXP_Файл_4 As Boolean = ISO.FileExists("\i386\txtsetup.sif")
                Dim WinXP_Файл_1tm As Boolean = ISO.FileExists("\A386\setupldr.bin")
                Dim WinXP_Файл_3tm As Boolean = ISO.FileExists("\A386\ntdetect.com")
                Dim Program_AlkidLiveCD As Boolean = InStr(Текст_в_файле, "Starting Alkid Live", CompareMethod.Binary) <> 0
                'Другие файлы
                Dim WinXP_Файл_5 As Boolean = ISO.FileExists("\i386\NTDLL.dll")
                Dim WinVista_Файл As Boolean = ISO.FileExists("\boot\BCD")
                Dim WindowsPE_Файл As Boolean = ISO.FileExists("\sources\boot.wim")
                Dim НазваниеWindows_Файл As Boolean = ISO.FileExists("\sources\install.wim")
                Dim isoLiveCD = ISO.HasBootImage
                Dim Kasper As Boolean = ISO.FileExists("\Rescue\KRD.VERSION")
                Dim Eset As Boolean = ISO.Exists("\sysrescue\base\004-eset.lzm")
                Dim Boot_files As Boolean = ISO.FileExists("\boot\isolinux\isolinux.bin")

                If (WinXP_Файл_1tm And WinXP_Файл_3tm And A386_txtsetup And Program_AlkidLiveCD) = True Then
                    ' This Alkid test needs the A386 setupldr.bin, ntdetect.com and txtsetup.sif,
                    ' plus the marker text inside that txtsetup.sif.
                    Return Тип.Alkid_ISO
                ElseIf (WinXP_Файл_1 And WinXP_Файл_3 And WinXP_Файл_4 And WinXP_Файл_5) = True Then
                    Return Тип.WindowsNT_ISO
                ElseIf WinXP_Файл_1 = True Then
                    Return Тип.BuildNT
                ElseIf (WinVista_Файл And WindowsPE_Файл And НазваниеWindows_Файл) = True Then
                    Return Тип.WindowsRT_ISO
                ElseIf Kasper = True Then
                    Return Тип.KRD
                ElseIf Eset = True Then
                    Return Тип.Eset
                ElseIf Boot_files = True Then
                    ' As in the UDF branch, isolinux.bin is tested before HasBootImage, so an
                    ' isolinux disc is typed Linux rather than Live_ISO.
                    Return Тип.Linux
                ElseIf isoLiveCD = True Then
                    ' A bootable ISO that matched nothing else is typed as Live_ISO.
                    Return Тип.Live_ISO
                Else
                    ' Нет is returned only when none of the marker files exist and the disc has no
                    ' boot image.
                    Return Тип.Нет
                End If
            End If
        End Using
    End Function

End Class
