' Prepares a Windows setup tree and a small boot image on a target drive from one of three
' sources: a folder, an ISO 9660 image or a UDF image, the two images being read with DiscUtils.
' Each entry method writes the shared WINSETUP list files once and copies the whole distribution
' into "<target><index>\WIN\". It then fills migrate.inf, forces two WINNT.SIF keys to "0", adds
' helper files and builds a Joliet ISO with the loader files and a regenerated TXTSETUP.SIF.
' Progress goes into variables declared outside this class, which the recursive copy helpers
' update file by file.
Imports ts

''' <summary>
''' Has no fields of its own. All progress state is read and written through outside variables, so
''' separate instances still share the same counters and status text.
''' </summary>
Public Class WindowsNT
    ''' <summary>
    ''' Works from a folder on disk. The source tree is copied first, and the later steps patch that
    ''' copy. With target "E:\" and index 3, files land in "E:\3\WIN\" and the image is written to
    ''' "E:\3\WIN.ISO". NTDETECT.COM, SETUPLDR.BIN and the TXTSETUP.SIF input come from the source
    ''' folder. BOOTFONT.BIN comes from the copy. The per-distribution counter is reset to 0 at the
    ''' start, but the overall counter is only ever added to.
    ''' </summary>
    Public Sub Создание_Windows_ИзПапки(ByVal Источник_файлов As String, ByVal Приемник_файлов As String, ByVal Индекс As Long)
        Строка_состояния = ТС.ПолучитьТекст(6) 'ЗАПИСЬ СТРОКИ СОСТОЯНИЯ
        ОбщийРазмерДистрибутива = Размер(Индекс) 'ПОЛУЧЕНИЕ РАЗМЕРА ДИСТРИБУТИВА
        Текущий_размер_загруженных_файлов_дистрибутива = 0
        ' The list files are written only when WINSETUP is missing. A later call with another
        ' index therefore reuses them unchanged, and one target holds a single WINSETUP for every
        ' index.
        If Not IO.Directory.Exists(Приемник_файлов & "\WINSETUP") Then 'КОПИРОВАНИЕ ФАЙЛОВ В ПАПКУ WINSETUP
            IO.Directory.CreateDirectory(Приемник_файлов & "\WINSETUP")
            IO.File.WriteAllText(Приемник_файлов & "\WINSETUP\fd.lst", My.Resources.winsetup.fd)
            ' usbdrive.tag is written as raw bytes, while each .lst file is written as text from
            ' its resource string.
            IO.File.WriteAllBytes(Приемник_файлов & "\WINSETUP\usbdrive.tag", My.Resources.winsetup.usbdrive)
            IO.File.WriteAllText(Приемник_файлов & "\WINSETUP\1.lst", My.Resources.winsetup._1)
            IO.File.WriteAllText(Приемник_файлов & "\WINSETUP\2.lst", My.Resources.winsetup._2)
            IO.File.WriteAllText(Приемник_файлов & "\WINSETUP\3.lst", My.Resources.winsetup._3)
            IO.File.WriteAllText(Приемник_файлов & "\WINSETUP\4.lst", My.Resources.winsetup._4)
            IO.File.WriteAllText(Приемник_файлов & "\WINSETUP\5.lst", My.Resources.winsetup._5)
            IO.File.WriteAllText(Приемник_файлов & "\WINSETUP\6.lst", My.Resources.winsetup._6)
            IO.File.WriteAllText(Приемник_файлов & "\WINSETUP\7.lst", My.Resources.winsetup._7)
            IO.File.WriteAllText(Приемник_файлов & "\WINSETUP\8.lst", My.Resources.winsetup._8)
        End If
        КопированиеФайлов_Из_Папки(Источник_файлов, Приемник_файлов & Индекс & "\WIN\", Источник_файлов.Replace("\\", "\")) 'КОПИРОВАНИЕ ФАЙЛОВ ВО ВРЕМЕННЫЙ КАТАЛОГ  
        ' Builds the text appended to migrate.inf: a leading CRLF, then every byte of the target
        ' drive's MountedDevices value as two hex digits joined by commas, then a closing CRLF.
        ' For bytes 10, 255 and 1 the text is CRLF, "0A,FF,01", CRLF.
        Dim Перебитая_раскладка As String = vbCrLf
        ' The value name is "\DosDevices\" plus the first two characters of the target path, so
        ' target "E:\" looks up "\DosDevices\E:". The target path must therefore start with a
        ' drive letter and colon.
        Dim bytes As Byte() = CType(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SYSTEM\MountedDevices", "\DosDevices\" & Left(Приемник_файлов, 2), "1"), Byte())
        ' Right("00" + Hex(b), 2) pads short values to two digits: byte 10 gives "A", then "00A",
        ' then "0A". Hex gives upper-case digits. Only the last byte is followed by CRLF instead
        ' of a comma.
        For i As Integer = 0 To bytes.Length - 1
            If i = bytes.Length - 1 Then
                Перебитая_раскладка = Перебитая_раскладка & Microsoft.VisualBasic.Right("00" + Microsoft.VisualBasic.Hex(bytes.GetValue(i)), 2) & vbCrLf
            Else
                Перебитая_раскладка = Перебитая_раскладка & Microsoft.VisualBasic.Right("00" + Microsoft.VisualBasic.Hex(bytes.GetValue(i)), 2) & ","
            End If
        Next
        ' The image is assembled in memory and written to disk only by Build at the end of the
        ' method. Joliet names are enabled, and the volume label is fixed as SETUP_WINDOWS.
        Dim Образ_файла As New DiscUtils.Iso9660.CDBuilder 'ПОДГОТОВКА ОБРАЗА ФАЙЛА
        Образ_файла.UseJoliet = True
        Образ_файла.VolumeIdentifier = "SETUP_WINDOWS"
        ' The i386 and AMD64 blocks are independent. A source holding both folders gets both sets
        ' of files and directories in one image, and a source with neither gets an image with no
        ' directories.
        If IO.Directory.Exists(Источник_файлов & "\i386") Then
            ' For this architecture, TXTSETUP is given the source TXTSETUP.SIF path and
            ' root-relative installer and main directories ("\3\WIN\" and "\3\WIN\I386\" for index
            ' 3), plus the index and Сложный = True. The string from СценарийУстановки is encoded
            ' in the ANSI code page and stored as i386\TXTSETUP.SIF. Сброс is called only after
            ' those bytes are handed to the builder.
            Dim Текст_сценария As New TXTSETUP
            Строка_состояния = ТС.ПолучитьТекст(7)
            ' The template bytes overwrite any migrate.inf from the copy (append False), and the
            ' hex text is then appended (append True). Swapping the two calls would make the byte
            ' write erase the hex text.
            My.Computer.FileSystem.WriteAllBytes(Приемник_файлов & Индекс & "\WIN\i386\migrate.inf", My.Resources.chablon2, False) 'ЗАПИСЬ ФАЙЛА MINGRATE.INF
            My.Computer.FileSystem.WriteAllText(Приемник_файлов & Индекс & "\WIN\i386\migrate.inf", Перебитая_раскладка, True)
            Общий_размер_загруженных_файлов = Общий_размер_загруженных_файлов + 1000
            Строка_состояния = ТС.ПолучитьТекст(8)
            ' Each regex matches the key, up to five whitespace characters, "=" and everything
            ' after it up to the next line feed, and every match is replaced. For example,
            ' `MsDosInitiated = "1"` becomes `msdosinitiated="0"`. When only one key is present,
            ' its replacement also carries the other key on the following line.
            If IO.File.Exists(Источник_файлов & "\i386\WINNT.SIF") Then  'ОБРАБОТКА ФАЙЛА ОТВЕТОВ
                ' The answer file keeps its case: the key tests and replacements below ignore case.
                ' It is read and written back with the ANSI code page (Encoding.Default).
                Dim Текст_Winntsif = IO.File.ReadAllText(Источник_файлов & "\i386\WINNT.SIF", System.Text.Encoding.Default)
                ' The copy of WINNT.SIF made by the folder copy is removed before the patched text
                ' is written. It exists here because the source file exists, and the folder copy
                ' leaves out only setup.ex_ and autorun.inf.
                My.Computer.FileSystem.DeleteFile(Приемник_файлов & Индекс & "\WIN\i386\WINNT.SIF", FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently)
                ' The branches go in this order: both keys present, only msdosinitiated, only
                ' autopartition, a [data] header with neither key, no [data] header at all. On
                ' every path the result has msdosinitiated="0" and autopartition="0".
                If InStr(Текст_Winntsif, "autopartition", CompareMethod.Text) > 0 And InStr(Текст_Winntsif, "msdosinitiated", CompareMethod.Text) > 0 Then
                    Текст_Winntsif = System.Text.RegularExpressions.Regex.Replace(Текст_Winntsif, "msdosinitiated\s{0,5}=.{0,}", "msdosinitiated=""0""", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                    Текст_Winntsif = System.Text.RegularExpressions.Regex.Replace(Текст_Winntsif, "autopartition\s{0,5}=.{0,}", "autopartition=""0""", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                ElseIf InStr(Текст_Winntsif, "msdosinitiated", CompareMethod.Text) > 0 Then
                    Текст_Winntsif = System.Text.RegularExpressions.Regex.Replace(Текст_Winntsif, "msdosinitiated\s{0,5}=.{0,}", "msdosinitiated=""0""" & vbCrLf & "autopartition=""0""", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                ElseIf InStr(Текст_Winntsif, "autopartition", CompareMethod.Text) > 0 Then
                    Текст_Winntsif = System.Text.RegularExpressions.Regex.Replace(Текст_Winntsif, "autopartition\s{0,5}=.{0,}", "autopartition=""0""" & vbCrLf & "msdosinitiated=""0""", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                ElseIf InStr(Текст_Winntsif, "[data]", CompareMethod.Text) > 0 Then
                    Текст_Winntsif = Replace(Текст_Winntsif, "[data]", "[data]" & vbCrLf & "msdosinitiated=""0""" & vbCrLf & "autopartition=""0""", Compare:=CompareMethod.Text)
                ElseIf InStr(Текст_Winntsif, "[data]", CompareMethod.Text) = 0 Then
                    Текст_Winntsif = "[data]" & vbCrLf & "msdosinitiated=""0""" & vbCrLf & "autopartition=""0""" & vbCrLf & vbCrLf & Текст_Winntsif
                End If
                IO.File.WriteAllText(Приемник_файлов & Индекс & "\WIN\i386\WINNT.SIF", Текст_Winntsif, System.Text.Encoding.Default) 'ЗАПИСЬ ИЗМЕНЕНИЙ В ФАЙЛ ОТВЕТОВ  
            Else
                ' When the source has no answer file, the chablon5 resource is written as
                ' WINNT.SIF, so the i386 folder of the copy ends up with one either way.
                IO.File.WriteAllBytes(Приемник_файлов & Индекс & "\WIN\i386\WINNT.SIF", My.Resources.chablon5)
            End If
            Строка_состояния = ТС.ПолучитьТекст(9)
            ' The folder copy skipped setup.ex_, so the setup.ex_ placed here comes only from the
            ' resource. mnt.exe and setupWST.exe are written from resources as well.
            IO.File.WriteAllBytes(Приемник_файлов & Индекс & "\WIN\i386\setup.ex_", My.Resources.setup)
            IO.File.WriteAllBytes(Приемник_файлов & Индекс & "\WIN\i386\mnt.exe", My.Resources.MNT)
            ' setup.cmd is the setup1 resource text with every "WINSETUPX" replaced by the index.
            ' For index 3, each "WINSETUPX" becomes "3".
            IO.File.WriteAllText(Приемник_файлов & Индекс & "\WIN\i386\setup.cmd", Replace(My.Resources.setup1, "WINSETUPX", Индекс))
            IO.File.WriteAllBytes(Приемник_файлов & Индекс & "\WIN\i386\setupWST.exe", My.Resources.setupWST)
            Строка_состояния = ТС.ПолучитьТекст(10)
            Образ_файла.AddDirectory("i386")
            ' BOOTFONT.BIN, if the copy has one, goes to the image root. NTDETECT.COM and
            ' SETUPLDR.BIN go into the i386 directory added just above, read from the source
            ' folder rather than the copy.
            If IO.File.Exists(Приемник_файлов & Индекс & "\WIN\i386\BOOTFONT.BIN") Then Образ_файла.AddFile("BOOTFONT.BIN", Приемник_файлов & Индекс & "\WIN\i386\BOOTFONT.BIN")
            Образ_файла.AddFile("i386\NTDETECT.COM", Источник_файлов & "\i386\NTDETECT.COM")
            Образ_файла.AddFile("i386\SETUPLDR.BIN", Источник_файлов & "\i386\SETUPLDR.BIN")
            Текст_сценария.ПутьКФайлу = Источник_файлов & "\i386\TXTSETUP.SIF"
            Текст_сценария.КаталогУстановщика = "\" & Индекс & "\WIN\"
            Текст_сценария.КаталогОсновной = "\" & Индекс & "\WIN\I386\"
            Текст_сценария.Индекс = Индекс
            Текст_сценария.Сложный = True
            Образ_файла.AddFile("i386\TXTSETUP.SIF", System.Text.Encoding.Default.GetBytes(Текст_сценария.СценарийУстановки()))
            Текст_сценария.Сброс()
        End If
        ' Same steps as the i386 branch, applied to the AMD64 folder with paths under \WIN\AMD64\.
        ' Its BOOTFONT.BIN goes to the image root only when the i386 folder has none.
        If IO.Directory.Exists(Источник_файлов & "\AMD64") Then
            ' This TXTSETUP is set up like the i386 one, but with the AMD64 source file and main
            ' directory "\3\WIN\AMD64\" for index 3.
            Dim Текст_сценария As New TXTSETUP
            Строка_состояния = ТС.ПолучитьТекст(7)
            ' As in the i386 block: the template overwrites migrate.inf first, and the hex text of
            ' the drive value is appended after it.
            My.Computer.FileSystem.WriteAllBytes(Приемник_файлов & Индекс & "\WIN\AMD64\migrate.inf", My.Resources.chablon2, False) 'ЗАПИСЬ ФАЙЛА MINGRATE.INF
            My.Computer.FileSystem.WriteAllText(Приемник_файлов & Индекс & "\WIN\AMD64\migrate.inf", Перебитая_раскладка, True)
            Общий_размер_загруженных_файлов = Общий_размер_загруженных_файлов + 1000
            ' The answer file handling matches the i386 block: the same five-way rewrite, read and
            ' written with the ANSI code page.
            If My.Computer.FileSystem.FileExists(Источник_файлов & "\AMD64\WINNT.SIF") Then  'ОБРАБОТКА ФАЙЛА ОТВЕТОВ
                Dim Текст_Winntsif = IO.File.ReadAllText(Источник_файлов & "\AMD64\WINNT.SIF", System.Text.Encoding.Default)
                ' The copy of WINNT.SIF exists when the source has the file, because the folder
                ' copy keeps it, so this delete finds its file.
                My.Computer.FileSystem.DeleteFile(Приемник_файлов & Индекс & "\WIN\AMD64\WINNT.SIF", FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently)
                If InStr(Текст_Winntsif, "autopartition", CompareMethod.Text) > 0 And InStr(Текст_Winntsif, "msdosinitiated", CompareMethod.Text) > 0 Then
                    Текст_Winntsif = System.Text.RegularExpressions.Regex.Replace(Текст_Winntsif, "msdosinitiated\s{0,5}=.{0,}", "msdosinitiated=""0""", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                    Текст_Winntsif = System.Text.RegularExpressions.Regex.Replace(Текст_Winntsif, "autopartition\s{0,5}=.{0,}", "autopartition=""0""", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                ElseIf InStr(Текст_Winntsif, "msdosinitiated", CompareMethod.Text) > 0 Then
                    Текст_Winntsif = System.Text.RegularExpressions.Regex.Replace(Текст_Winntsif, "msdosinitiated\s{0,5}=.{0,}", "msdosinitiated=""0""" & vbCrLf & "autopartition=""0""", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                ElseIf InStr(Текст_Winntsif, "autopartition", CompareMethod.Text) > 0 Then
                    Текст_Winntsif = System.Text.RegularExpressions.Regex.Replace(Текст_Winntsif, "autopartition\s{0,5}=.{0,}", "autopartition=""0""" & vbCrLf & "msdosinitiated=""0""", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                ElseIf InStr(Текст_Winntsif, "[data]", CompareMethod.Text) > 0 Then
                    Текст_Winntsif = Replace(Текст_Winntsif, "[data]", "[data]" & vbCrLf & "msdosinitiated=""0""" & vbCrLf & "autopartition=""0""", Compare:=CompareMethod.Text)
                ElseIf InStr(Текст_Winntsif, "[data]", CompareMethod.Text) = 0 Then
                    Текст_Winntsif = "[data]" & vbCrLf & "msdosinitiated=""0""" & vbCrLf & "autopartition=""0""" & vbCrLf & vbCrLf & Текст_Winntsif
                End If
                IO.File.WriteAllText(Приемник_файлов & Индекс & "\WIN\AMD64\WINNT.SIF", Текст_Winntsif, System.Text.Encoding.Default) 'ЗАПИСЬ ИЗМЕНЕНИЙ В ФАЙЛ ОТВЕТОВ  
            Else
                ' When AMD64 has no answer file of its own, the chablon5 resource is written
                ' instead.
                IO.File.WriteAllBytes(Приемник_файлов & Индекс & "\WIN\AMD64\WINNT.SIF", My.Resources.chablon5)
            End If
            Строка_состояния = ТС.ПолучитьТекст(9)
            ' setup.ex_ was skipped by the folder copy, so this resource is the AMD64 setup.ex_.
            ' The index substitution in setup.cmd works as in the i386 block.
            IO.File.WriteAllBytes(Приемник_файлов & Индекс & "\WIN\AMD64\setup.ex_", My.Resources.setup)
            IO.File.WriteAllBytes(Приемник_файлов & Индекс & "\WIN\AMD64\mnt.exe", My.Resources.MNT)
            IO.File.WriteAllText(Приемник_файлов & Индекс & "\WIN\AMD64\setup.cmd", Replace(My.Resources.setup1, "WINSETUPX", Индекс))
            IO.File.WriteAllBytes(Приемник_файлов & Индекс & "\WIN\AMD64\setupWST.exe", My.Resources.setupWST)
            Строка_состояния = ТС.ПолучитьТекст(10)
            Образ_файла.AddDirectory("AMD64")
            ' The i386 test checks the copy's i386 folder, not whether the i386 block ran. For a
            ' source without i386 it is always true, so AMD64's BOOTFONT.BIN then reaches the
            ' root.
            If My.Computer.FileSystem.FileExists(Приемник_файлов & Индекс & "\WIN\AMD64\BOOTFONT.BIN") And Not IO.File.Exists(Приемник_файлов & Индекс & "\WIN\i386\BOOTFONT.BIN") Then Образ_файла.AddFile("BOOTFONT.BIN", Приемник_файлов & Индекс & "\WIN\AMD64\BOOTFONT.BIN")
            Образ_файла.AddFile("AMD64\NTDETECT.COM", Источник_файлов & "\AMD64\NTDETECT.COM")
            Образ_файла.AddFile("AMD64\SETUPLDR.BIN", Источник_файлов & "\AMD64\SETUPLDR.BIN")
            Текст_сценария.ПутьКФайлу = Источник_файлов & "\AMD64\TXTSETUP.SIF"
            Текст_сценария.КаталогУстановщика = "\" & Индекс & "\WIN\"
            Текст_сценария.КаталогОсновной = "\" & Индекс & "\WIN\AMD64\"
            Текст_сценария.Индекс = Индекс
            Текст_сценария.Сложный = True
            Образ_файла.AddFile("AMD64\TXTSETUP.SIF", System.Text.Encoding.Default.GetBytes(Текст_сценария.СценарийУстановки()))
            Текст_сценария.Сброс()
        End If
       
        Строка_состояния = ТС.ПолучитьТекст(11)
        Образ_файла.Build(Приемник_файлов & Индекс & "\WIN.ISO")
        Общий_размер_загруженных_файлов = Общий_размер_загруженных_файлов + My.Computer.FileSystem.GetFileInfo(Приемник_файлов & Индекс & "\WIN.ISO").Length
        Текущий_размер_загруженных_файлов_дистрибутива = Текущий_размер_загруженных_файлов_дистрибутива + My.Computer.FileSystem.GetFileInfo(Приемник_файлов & Индекс & "\WIN.ISO").Length
        Строка_состояния = ""
    End Sub
    ''' <summary>
    ''' Returns the byte total of the folder tree at the given path by passing it straight to
    ''' Вычисление_размера_папки. IsWXP is used only as that path.
    ''' </summary>
    Public Function Размер_Дистрибутива(ByVal IsWXP As String) As Double
        Return Вычисление_размера_папки(IsWXP)
    End Function

    ''' <summary>
    ''' Copies one folder's files, then recurses into its subfolders. Every target path is made by
    ''' replacing the prefix Источник_файлов_К with Приемник_файлов, and that prefix stays fixed
    ''' while Источник_файлов moves down the tree. With prefix "D:\XP", target "E:\3\WIN\" and file
    ''' "D:\XP\I386\NTDETECT.COM", the copy goes to "E:\3\WIN\\I386\NTDETECT.COM". VB Replace
    ''' compares case-sensitively here, so the prefix must match FullName exactly. The caller
    ''' collapses doubled backslashes in it to suit.
    ''' </summary>
    Private Sub КопированиеФайлов_Из_Папки(ByVal Источник_файлов As String, ByVal Приемник_файлов As String, ByVal Источник_файлов_К As String)
        Dim dir As New IO.DirectoryInfo(Источник_файлов)
        ' File names are compared in lower case, so SETUP.EX_ and Autorun.inf are skipped too.
        ' Skipped files still add to the overall counter but not to the per-distribution one,
        ' which counts copied bytes only.
        For Each file As IO.FileInfo In dir.GetFiles
            Dim filename = file.Name.ToLower
            If filename = "setup.ex_" Then
                Общий_размер_загруженных_файлов = Общий_размер_загруженных_файлов + file.Length
            ElseIf filename = "autorun.inf" Then
                Общий_размер_загруженных_файлов = Общий_размер_загруженных_файлов + file.Length
            Else
                Строка_состояния = ТС.ПолучитьТекст(5) & " " & file.Name
                ' CopyFile is called without the overwrite argument, so it throws when the target
                ' file already exists. The target folder must not already hold files from an
                ' earlier run of the same index.
                My.Computer.FileSystem.CopyFile(file.FullName, Replace(file.FullName, Источник_файлов_К, Приемник_файлов))
                Общий_размер_загруженных_файлов = Общий_размер_загруженных_файлов + file.Length
                Текущий_размер_загруженных_файлов_дистрибутива = Текущий_размер_загруженных_файлов_дистрибутива + file.Length
            End If
        Next
        ' Each subfolder's target is created before recursing, so the files copied inside it have
        ' a parent folder.
        For Each dirss As IO.DirectoryInfo In dir.GetDirectories
            My.Computer.FileSystem.CreateDirectory(Replace(dirss.FullName, Источник_файлов_К, Приемник_файлов))
            КопированиеФайлов_Из_Папки(dirss.FullName, Приемник_файлов, Источник_файлов_К)
        Next
    End Sub
    ''' <summary>
    ''' Sums file lengths over the whole tree as a Double; an empty folder gives 0. Example: a
    ''' folder with files of 100 and 50 bytes and a subfolder holding one 25-byte file gives 175.
    ''' </summary>
    Public Function Вычисление_размера_папки(ByVal Path As String) As Double
        Dim dir As New IO.DirectoryInfo(Path)
        Dim total_size As Double = 0
        'Add the size of each file in the directory.
        For Each file As IO.FileInfo In dir.GetFiles
            total_size += file.Length
        Next
        'Recurse into subdirectories.
        For Each sub_dir As IO.DirectoryInfo In dir.GetDirectories
            total_size += Вычисление_размера_папки(sub_dir.FullName)
        Next
        ' Return the result.
        Return total_size
    End Function
    ''' <summary>
    ''' Produces the same layout as the folder version, from an ISO 9660 image read with DiscUtils.
    ''' The whole image is extracted first. The loader files and TXTSETUP.SIF input are then taken
    ''' from the extracted copy, while WINNT.SIF is read again from the image. The image stream
    ''' stays open until the very end, after the new ISO has been built.
    ''' </summary>
    Sub Создание_Windows_ИзISO(ByVal Источник_образа As String, ByVal Приемник_файлов As String, ByVal Индекс As Long)
        Dim Поток_файла = IO.File.OpenRead(Источник_образа)
        ' The True argument tells the reader to use Joliet names where the image carries them.
        Dim Образ_файлов As New DiscUtils.Iso9660.CDReader(Поток_файла, True)
        Строка_состояния = ТС.ПолучитьТекст(6) 'ЗАПИСЬ СТРОКИ СОСТОЯНИЯ
        ОбщийРазмерДистрибутива = Размер(Индекс) 'ПОЛУЧЕНИЕ РАЗМЕРА ДИСТРИБУТИВА
        Текущий_размер_загруженных_файлов_дистрибутива = 0
        ' As in the folder version, the list files are written only when WINSETUP does not yet
        ' exist.
        If Not IO.Directory.Exists(Приемник_файлов & "\WINSETUP") Then 'КОПИРОВАНИЕ ФАЙЛОВ В ПАПКУ WINSETUP
            IO.Directory.CreateDirectory(Приемник_файлов & "\WINSETUP")
            IO.File.WriteAllText(Приемник_файлов & "\WINSETUP\fd.lst", My.Resources.winsetup.fd)
            IO.File.WriteAllBytes(Приемник_файлов & "\WINSETUP\usbdrive.tag", My.Resources.winsetup.usbdrive)
            IO.File.WriteAllText(Приемник_файлов & "\WINSETUP\1.lst", My.Resources.winsetup._1)
            IO.File.WriteAllText(Приемник_файлов & "\WINSETUP\2.lst", My.Resources.winsetup._2)
            IO.File.WriteAllText(Приемник_файлов & "\WINSETUP\3.lst", My.Resources.winsetup._3)
            IO.File.WriteAllText(Приемник_файлов & "\WINSETUP\4.lst", My.Resources.winsetup._4)
            IO.File.WriteAllText(Приемник_файлов & "\WINSETUP\5.lst", My.Resources.winsetup._5)
            IO.File.WriteAllText(Приемник_файлов & "\WINSETUP\6.lst", My.Resources.winsetup._6)
            IO.File.WriteAllText(Приемник_файлов & "\WINSETUP\7.lst", My.Resources.winsetup._7)
            IO.File.WriteAllText(Приемник_файлов & "\WINSETUP\8.lst", My.Resources.winsetup._8)
        End If
        ' The WIN folder is created here because the extraction helper creates only subfolders.
        ' After extraction, a fixed 60000 is added to the overall counter only.
        IO.Directory.CreateDirectory(Приемник_файлов & Индекс & "\WIN")
        КопированиеФайлов_Из_ISO(Образ_файлов, Приемник_файлов & Индекс & "\WIN\", "\")
        Общий_размер_загруженных_файлов = Общий_размер_загруженных_файлов + 60000
        ' This builds the same hex text from the target drive's MountedDevices value as in the
        ' folder version.
        Dim Перебитая_раскладка As String = vbCrLf
        Dim bytes As Byte() = CType(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SYSTEM\MountedDevices", "\DosDevices\" & Left(Приемник_файлов, 2), "1"), Byte())
        For i As Integer = 0 To bytes.Length - 1
            If i = bytes.Length - 1 Then
                Перебитая_раскладка = Перебитая_раскладка & Microsoft.VisualBasic.Right("00" + Microsoft.VisualBasic.Hex(bytes.GetValue(i)), 2) & vbCrLf
            Else
                Перебитая_раскладка = Перебитая_раскладка & Microsoft.VisualBasic.Right("00" + Microsoft.VisualBasic.Hex(bytes.GetValue(i)), 2) & ","
            End If
        Next
        Строка_состояния = ТС.ПолучитьТекст(7)
        ' In this version the step-7 status text is set once before both architecture blocks, not
        ' inside each one.
        Dim Образ_файла As New DiscUtils.Iso9660.CDBuilder 'ПОДГОТОВКА ОБРАЗА ФАЙЛА
        Образ_файла.UseJoliet = True
        Образ_файла.VolumeIdentifier = "SETUP_WINDOWS"
        ' Folder presence is tested in the source image, and the writes below assume that
        ' extraction placed the folder at WIN\i386 in the target.
        If Образ_файлов.DirectoryExists("i386") Then
            Dim Текст_сценария As New TXTSETUP
            ' The template bytes overwrite the extracted migrate.inf, if any, and the hex text is
            ' appended after them.
            My.Computer.FileSystem.WriteAllBytes(Приемник_файлов & Индекс & "\WIN\i386\migrate.inf", My.Resources.chablon2, False) 'ЗАПИСЬ ФАЙЛА MINGRATE.INF
            My.Computer.FileSystem.WriteAllText(Приемник_файлов & Индекс & "\WIN\i386\migrate.inf", Перебитая_раскладка, True)
            Общий_размер_загруженных_файлов = Общий_размер_загруженных_файлов + 1000
            Строка_состояния = ТС.ПолучитьТекст(8)
            If Образ_файлов.FileExists("\i386\WINNT.SIF") = True Then  'ОБРАБОТКА ФАЙЛА ОТВЕТОВ
                ' As in the folder version, the text keeps the case it has in the image, and the
                ' tests and replacements below ignore case.
                Dim Файл_ответов = Образ_файлов.OpenFile("\i386\WINNT.SIF", IO.FileMode.Open)
                ' The buffer is sized from the stream length. A zero-length file gives an empty
                ' array, and so an empty string.
                Dim Байты_файла_ответов(Файл_ответов.Length - 1) As Byte
                Файл_ответов.Position = 0
                Файл_ответов.Read(Байты_файла_ответов, 0, Файл_ответов.Length)
                Файл_ответов.Close()
                ' The image bytes are decoded with the ANSI code page, the same one used to write
                ' the result back.
                Dim Текст_Winntsif = System.Text.Encoding.Default.GetString(Байты_файла_ответов)
                ' IO.File.Delete does not throw when the file is missing, so this step needs no
                ' existence check.
                IO.File.Delete(Приемник_файлов & Индекс & "\WIN\i386\WINNT.SIF")
                ' This is the same rewrite as in the folder version: both keys set to "0", the
                ' missing key added after the one found, both keys placed under [data], or a new
                ' [data] section put at the start.
                If InStr(Текст_Winntsif, "autopartition", CompareMethod.Text) > 0 And InStr(Текст_Winntsif, "msdosinitiated", CompareMethod.Text) > 0 Then
                    Текст_Winntsif = System.Text.RegularExpressions.Regex.Replace(Текст_Winntsif, "msdosinitiated\s{0,5}=.{0,}", "msdosinitiated=""0""", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                    Текст_Winntsif = System.Text.RegularExpressions.Regex.Replace(Текст_Winntsif, "autopartition\s{0,5}=.{0,}", "autopartition=""0""", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                ElseIf InStr(Текст_Winntsif, "msdosinitiated", CompareMethod.Text) > 0 Then
                    Текст_Winntsif = System.Text.RegularExpressions.Regex.Replace(Текст_Winntsif, "msdosinitiated\s{0,5}=.{0,}", "msdosinitiated=""0""" & vbCrLf & "autopartition=""0""", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                ElseIf InStr(Текст_Winntsif, "autopartition", CompareMethod.Text) > 0 Then
                    Текст_Winntsif = System.Text.RegularExpressions.Regex.Replace(Текст_Winntsif, "autopartition\s{0,5}=.{0,}", "autopartition=""0""" & vbCrLf & "msdosinitiated=""0""", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                ElseIf InStr(Текст_Winntsif, "[data]", CompareMethod.Text) > 0 Then
                    Текст_Winntsif = Replace(Текст_Winntsif, "[data]", "[data]" & vbCrLf & "msdosinitiated=""0""" & vbCrLf & "autopartition=""0""", Compare:=CompareMethod.Text)
                ElseIf InStr(Текст_Winntsif, "[data]", CompareMethod.Text) = 0 Then
                    Текст_Winntsif = "[data]" & vbCrLf & "msdosinitiated=""0""" & vbCrLf & "autopartition=""0""" & vbCrLf & vbCrLf & Текст_Winntsif
                End If
                IO.File.WriteAllText(Приемник_файлов & Индекс & "\WIN\i386\WINNT.SIF", Текст_Winntsif, System.Text.Encoding.Default) 'ЗАПИСЬ ИЗМЕНЕНИЙ В ФАЙЛ ОТВЕТОВ  
            Else
                ' When the image has no answer file, the chablon5 resource takes its place.
                IO.File.WriteAllBytes(Приемник_файлов & Индекс & "\WIN\i386\WINNT.SIF", My.Resources.chablon5)
            End If
            Строка_состояния = ТС.ПолучитьТекст(9)
            ' Unlike the folder copy, extraction keeps setup.ex_. It is replaced by the resource
            ' only when the image had one, and an image without setup.ex_ gets none here.
            If IO.File.Exists(Приемник_файлов & Индекс & "\WIN\i386\setup.ex_") Then
                IO.File.Delete(Приемник_файлов & Индекс & "\WIN\i386\setup.ex_")
                IO.File.WriteAllBytes(Приемник_файлов & Индекс & "\WIN\i386\setup.ex_", My.Resources.setup)
            End If
            ' These three files are always written, and WriteAllBytes and WriteAllText overwrite
            ' any extracted file with the same name.
            IO.File.WriteAllBytes(Приемник_файлов & Индекс & "\WIN\i386\mnt.exe", My.Resources.MNT)
            IO.File.WriteAllText(Приемник_файлов & Индекс & "\WIN\i386\setup.cmd", Replace(My.Resources.setup1, "WINSETUPX", Индекс))
            IO.File.WriteAllBytes(Приемник_файлов & Индекс & "\WIN\i386\setupWST.exe", My.Resources.setupWST)
            Строка_состояния = ТС.ПолучитьТекст(10)
            Образ_файла.AddDirectory("i386")
            ' BOOTFONT.BIN, NTDETECT.COM, SETUPLDR.BIN and the TXTSETUP.SIF input are all read
            ' from the extracted copy, because AddFile and TXTSETUP are given paths on disk.
            If IO.File.Exists(Приемник_файлов & Индекс & "\WIN\i386\BOOTFONT.BIN") Then Образ_файла.AddFile("BOOTFONT.BIN", Приемник_файлов & Индекс & "\WIN\i386\BOOTFONT.BIN")
            Образ_файла.AddFile("i386\NTDETECT.COM", Приемник_файлов & Индекс & "\WIN\i386\NTDETECT.COM")
            Образ_файла.AddFile("i386\SETUPLDR.BIN", Приемник_файлов & Индекс & "\WIN\i386\SETUPLDR.BIN")
            Текст_сценария.ПутьКФайлу = Приемник_файлов & Индекс & "\WIN\i386\TXTSETUP.SIF"
            Текст_сценария.КаталогУстановщика = "\" & Индекс & "\WIN\"
            Текст_сценария.КаталогОсновной = "\" & Индекс & "\WIN\I386\"
            Текст_сценария.Индекс = Индекс
            Текст_сценария.Сложный = True
            Образ_файла.AddFile("i386\TXTSETUP.SIF", System.Text.Encoding.Default.GetBytes(Текст_сценария.СценарийУстановки()))
            Текст_сценария.Сброс()
        End If
        ' This block repeats the i386 steps with AMD64 paths. For index 3 the main directory
        ' becomes "\3\WIN\AMD64\".
        If Образ_файлов.DirectoryExists("AMD64") Then
            Dim Текст_сценария As New TXTSETUP
            ' The template bytes overwrite migrate.inf first (append False), and the hex text is
            ' appended second.
            My.Computer.FileSystem.WriteAllBytes(Приемник_файлов & Индекс & "\WIN\AMD64\migrate.inf", My.Resources.chablon2, False) 'ЗАПИСЬ ФАЙЛА MINGRATE.INF
            My.Computer.FileSystem.WriteAllText(Приемник_файлов & Индекс & "\WIN\AMD64\migrate.inf", Перебитая_раскладка, True)
            Общий_размер_загруженных_файлов = Общий_размер_загруженных_файлов + 1000
            Строка_состояния = ТС.ПолучитьТекст(8)
            ' The answer file is read from the image, decoded with the ANSI code page and
            ' rewritten the same way as in the i386 block.
            If Образ_файлов.FileExists("\AMD64\WINNT.SIF") = True Then  'ОБРАБОТКА ФАЙЛА ОТВЕТОВ
                Dim Файл_ответов = Образ_файлов.OpenFile("\AMD64\WINNT.SIF", IO.FileMode.Open)
                ' As with i386, a zero-length answer file leaves an empty array and so an empty
                ' text to rewrite.
                Dim Байты_файла_ответов(Файл_ответов.Length - 1) As Byte
                Файл_ответов.Position = 0
                Файл_ответов.Read(Байты_файла_ответов, 0, Файл_ответов.Length)
                Файл_ответов.Close()
                Dim Текст_Winntsif = System.Text.Encoding.Default.GetString(Байты_файла_ответов)
                ' IO.File.Delete succeeds whether or not extraction produced the file.
                IO.File.Delete(Приемник_файлов & Индекс & "\WIN\AMD64\WINNT.SIF")
                If InStr(Текст_Winntsif, "autopartition", CompareMethod.Text) > 0 And InStr(Текст_Winntsif, "msdosinitiated", CompareMethod.Text) > 0 Then
                    Текст_Winntsif = System.Text.RegularExpressions.Regex.Replace(Текст_Winntsif, "msdosinitiated\s{0,5}=.{0,}", "msdosinitiated=""0""", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                    Текст_Winntsif = System.Text.RegularExpressions.Regex.Replace(Текст_Winntsif, "autopartition\s{0,5}=.{0,}", "autopartition=""0""", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                ElseIf InStr(Текст_Winntsif, "msdosinitiated", CompareMethod.Text) > 0 Then
                    Текст_Winntsif = System.Text.RegularExpressions.Regex.Replace(Текст_Winntsif, "msdosinitiated\s{0,5}=.{0,}", "msdosinitiated=""0""" & vbCrLf & "autopartition=""0""", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                ElseIf InStr(Текст_Winntsif, "autopartition", CompareMethod.Text) > 0 Then
                    Текст_Winntsif = System.Text.RegularExpressions.Regex.Replace(Текст_Winntsif, "autopartition\s{0,5}=.{0,}", "autopartition=""0""" & vbCrLf & "msdosinitiated=""0""", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                ElseIf InStr(Текст_Winntsif, "[data]", CompareMethod.Text) > 0 Then
                    Текст_Winntsif = Replace(Текст_Winntsif, "[data]", "[data]" & vbCrLf & "msdosinitiated=""0""" & vbCrLf & "autopartition=""0""", Compare:=CompareMethod.Text)
                ElseIf InStr(Текст_Winntsif, "[data]", CompareMethod.Text) = 0 Then
                    Текст_Winntsif = "[data]" & vbCrLf & "msdosinitiated=""0""" & vbCrLf & "autopartition=""0""" & vbCrLf & vbCrLf & Текст_Winntsif
                End If
                IO.File.WriteAllText(Приемник_файлов & Индекс & "\WIN\AMD64\WINNT.SIF", Текст_Winntsif, System.Text.Encoding.Default) 'ЗАПИСЬ ИЗМЕНЕНИЙ В ФАЙЛ ОТВЕТОВ  
            Else
                ' The chablon5 resource stands in for a missing AMD64 answer file.
                IO.File.WriteAllBytes(Приемник_файлов & Индекс & "\WIN\AMD64\WINNT.SIF", My.Resources.chablon5)
            End If
            Строка_состояния = ТС.ПолучитьТекст(9)
            ' setup.ex_ is replaced only when extraction produced one in AMD64.
            If IO.File.Exists(Приемник_файлов & Индекс & "\WIN\AMD64\setup.ex_") Then
                IO.File.Delete(Приемник_файлов & Индекс & "\WIN\AMD64\setup.ex_")
                IO.File.WriteAllBytes(Приемник_файлов & Индекс & "\WIN\AMD64\setup.ex_", My.Resources.setup)
            End If
            ' Append False makes these three writes overwrite existing files, just like the
            ' IO.File calls in the i386 block.
            My.Computer.FileSystem.WriteAllBytes(Приемник_файлов & Индекс & "\WIN\AMD64\mnt.exe", My.Resources.MNT, False)
            My.Computer.FileSystem.WriteAllText(Приемник_файлов & Индекс & "\WIN\AMD64\setup.cmd", Replace(My.Resources.setup1, "WINSETUPX", Индекс), False)
            My.Computer.FileSystem.WriteAllBytes(Приемник_файлов & Индекс & "\WIN\AMD64\setupWST.exe", My.Resources.setupWST, False)
            Строка_состояния = ТС.ПолучитьТекст(10)
            Образ_файла.AddDirectory("AMD64")
            ' The i386 check reads the extracted folder, so for an image without i386 the AMD64
            ' BOOTFONT.BIN goes to the root.
            If My.Computer.FileSystem.FileExists(Приемник_файлов & Индекс & "\WIN\AMD64\BOOTFONT.BIN") And Not IO.File.Exists(Приемник_файлов & Индекс & "\WIN\i386\BOOTFONT.BIN") Then Образ_файла.AddFile("BOOTFONT.BIN", Приемник_файлов & Индекс & "\WIN\AMD64\BOOTFONT.BIN")
            Образ_файла.AddFile("AMD64\NTDETECT.COM", Приемник_файлов & Индекс & "\WIN\AMD64\NTDETECT.COM")
            Образ_файла.AddFile("AMD64\SETUPLDR.BIN", Приемник_файлов & Индекс & "\WIN\AMD64\SETUPLDR.BIN")
            Текст_сценария.ПутьКФайлу = Приемник_файлов & Индекс & "\WIN\AMD64\TXTSETUP.SIF"
            Текст_сценария.КаталогУстановщика = "\" & Индекс & "\WIN\"
            Текст_сценария.КаталогОсновной = "\" & Индекс & "\WIN\AMD64\"
            Текст_сценария.Индекс = Индекс
            Текст_сценария.Сложный = True
            Образ_файла.AddFile("AMD64\TXTSETUP.SIF", System.Text.Encoding.Default.GetBytes(Текст_сценария.СценарийУстановки()))
            Текст_сценария.Сброс()
        End If
        Строка_состояния = ТС.ПолучитьТекст(11)
        Образ_файла.Build(Приемник_файлов & Индекс & "\WIN.ISO")
        Общий_размер_загруженных_файлов = Общий_размер_загруженных_файлов + My.Computer.FileSystem.GetFileInfo(Приемник_файлов & Индекс & "\WIN.ISO").Length
        Текущий_размер_загруженных_файлов_дистрибутива = Текущий_размер_загруженных_файлов_дистрибутива + My.Computer.FileSystem.GetFileInfo(Приемник_файлов & Индекс & "\WIN.ISO").Length
        Строка_состояния = ""
        Поток_файла.Flush()
        Поток_файла.Close()
    End Sub
    ''' <summary>
    ''' Extracts every file under the given image directory to Приемник_файлов followed by the
    ''' file's full name in the image, then handles each subdirectory the same way. The first call
    ''' passes "\" to start at the root. Only autorun.inf is skipped, with its size added to the
    ''' overall counter alone. setup.ex_ is extracted here, unlike in the folder copy.
    ''' </summary>
    Private Sub КопированиеФайлов_Из_ISO(ByVal Образ_файлов As DiscUtils.Iso9660.CDReader, ByVal Приемник_файлов As String, ByVal Каталог As String)
        For Each Файл_образа As DiscUtils.DiscFileInfo In Образ_файлов.GetDirectoryInfo(Каталог).GetFiles
            Dim filename = Файл_образа.Name.ToLower
            If filename = "autorun.inf" Then
                Общий_размер_загруженных_файлов = Общий_размер_загруженных_файлов + Файл_образа.Length
            Else
                Строка_состояния = ТС.ПолучитьТекст(5) & " " & Файл_образа.Name
                Извлечение_Файла_ISO(Образ_файлов, Файл_образа.FullName, Приемник_файлов & Файл_образа.FullName)
                Общий_размер_загруженных_файлов = Общий_размер_загруженных_файлов + Файл_образа.Length
                Текущий_размер_загруженных_файлов_дистрибутива = Текущий_размер_загруженных_файлов_дистрибутива + Файл_образа.Length
            End If
        Next
        ' Each subdirectory's target folder is created before recursing, so extraction into it has
        ' a parent.
        For Each Каталог_ISO As DiscUtils.DiscDirectoryInfo In Образ_файлов.GetDirectoryInfo(Каталог).GetDirectories
            My.Computer.FileSystem.CreateDirectory(Приемник_файлов & Каталог_ISO.FullName)
            КопированиеФайлов_Из_ISO(Образ_файлов, Приемник_файлов, Каталог_ISO.FullName)
        Next
    End Sub
    ''' <summary>
    ''' Works like the ISO version, except that the source is opened as a UDF image with UdfReader
    ''' and extracted by КопированиеФайлов_Из_UDF. The stream is closed only after the new ISO has
    ''' been built.
    ''' </summary>
    Sub Создание_Windows_ИзUDF(ByVal Источник_образа As String, ByVal Приемник_файлов As String, ByVal Индекс As Long)
        Dim Поток_файла = IO.File.OpenRead(Источник_образа)
        Dim Образ_файлов As New DiscUtils.Udf.UdfReader(Поток_файла)
        Строка_состояния = ТС.ПолучитьТекст(6) 'ЗАПИСЬ СТРОКИ СОСТОЯНИЯ
        ОбщийРазмерДистрибутива = Размер(Индекс) 'ПОЛУЧЕНИЕ РАЗМЕРА ДИСТРИБУТИВА
        Текущий_размер_загруженных_файлов_дистрибутива = 0
        ' The list files are written only when WINSETUP does not already exist.
        If Not IO.Directory.Exists(Приемник_файлов & "\WINSETUP") Then 'КОПИРОВАНИЕ ФАЙЛОВ В ПАПКУ WINSETUP
            IO.Directory.CreateDirectory(Приемник_файлов & "\WINSETUP")
            IO.File.WriteAllText(Приемник_файлов & "\WINSETUP\fd.lst", My.Resources.winsetup.fd)
            IO.File.WriteAllBytes(Приемник_файлов & "\WINSETUP\usbdrive.tag", My.Resources.winsetup.usbdrive)
            IO.File.WriteAllText(Приемник_файлов & "\WINSETUP\1.lst", My.Resources.winsetup._1)
            IO.File.WriteAllText(Приемник_файлов & "\WINSETUP\2.lst", My.Resources.winsetup._2)
            IO.File.WriteAllText(Приемник_файлов & "\WINSETUP\3.lst", My.Resources.winsetup._3)
            IO.File.WriteAllText(Приемник_файлов & "\WINSETUP\4.lst", My.Resources.winsetup._4)
            IO.File.WriteAllText(Приемник_файлов & "\WINSETUP\5.lst", My.Resources.winsetup._5)
            IO.File.WriteAllText(Приемник_файлов & "\WINSETUP\6.lst", My.Resources.winsetup._6)
            IO.File.WriteAllText(Приемник_файлов & "\WINSETUP\7.lst", My.Resources.winsetup._7)
            IO.File.WriteAllText(Приемник_файлов & "\WINSETUP\8.lst", My.Resources.winsetup._8)
        End If
        ' The WIN folder is created before extraction, since the UDF helper creates only
        ' subfolders. A fixed 60000 then goes to the overall counter only.
        IO.Directory.CreateDirectory(Приемник_файлов & Индекс & "\WIN")
        КопированиеФайлов_Из_UDF(Образ_файлов, Приемник_файлов & Индекс & "\WIN\", "\")
        Общий_размер_загруженных_файлов = Общий_размер_загруженных_файлов + 60000
        ' This builds the same hex text of the target drive's MountedDevices value as in the other
        ' two versions.
        Dim Перебитая_раскладка As String = vbCrLf
        Dim bytes As Byte() = CType(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SYSTEM\MountedDevices", "\DosDevices\" & Left(Приемник_файлов, 2), "1"), Byte())
        For i As Integer = 0 To bytes.Length - 1
            If i = bytes.Length - 1 Then
                Перебитая_раскладка = Перебитая_раскладка & Microsoft.VisualBasic.Right("00" + Microsoft.VisualBasic.Hex(bytes.GetValue(i)), 2) & vbCrLf
            Else
                Перебитая_раскладка = Перебитая_раскладка & Microsoft.VisualBasic.Right("00" + Microsoft.VisualBasic.Hex(bytes.GetValue(i)), 2) & ","
            End If
        Next
        Строка_состояния = ТС.ПолучитьТекст(7)
        ' The output is again a Joliet ISO 9660 image labelled SETUP_WINDOWS, even though the
        ' source here is UDF.
        Dim Образ_файла As New DiscUtils.Iso9660.CDBuilder 'ПОДГОТОВКА ОБРАЗА ФАЙЛА
        Образ_файла.UseJoliet = True
        Образ_файла.VolumeIdentifier = "SETUP_WINDOWS"
        ' Folder presence is tested in the UDF image, and the writes below assume extraction put
        ' the folder at WIN\i386.
        If Образ_файлов.DirectoryExists("i386") Then
            Dim Текст_сценария As New TXTSETUP
            ' The template is written first with overwrite, then the hex text is appended.
            My.Computer.FileSystem.WriteAllBytes(Приемник_файлов & Индекс & "\WIN\i386\migrate.inf", My.Resources.chablon2, False) 'ЗАПИСЬ ФАЙЛА MINGRATE.INF
            My.Computer.FileSystem.WriteAllText(Приемник_файлов & Индекс & "\WIN\i386\migrate.inf", Перебитая_раскладка, True)
            Общий_размер_загруженных_файлов = Общий_размер_загруженных_файлов + 1000
            Строка_состояния = ТС.ПолучитьТекст(8)
            If Образ_файлов.FileExists("\i386\WINNT.SIF") = True Then  'ОБРАБОТКА ФАЙЛА ОТВЕТОВ
                Dim Файл_ответов = Образ_файлов.OpenFile("\i386\WINNT.SIF", IO.FileMode.Open)
                ' A zero-length answer file gives an empty array and so an empty text.
                Dim Байты_файла_ответов(Файл_ответов.Length - 1) As Byte
                Файл_ответов.Position = 0
                Файл_ответов.Read(Байты_файла_ответов, 0, Файл_ответов.Length)
                Файл_ответов.Close()
                Dim Текст_Winntsif = System.Text.Encoding.Default.GetString(Байты_файла_ответов)
                ' IO.File.Delete raises no error when the extracted copy is absent.
                IO.File.Delete(Приемник_файлов & Индекс & "\WIN\i386\WINNT.SIF")
                ' The rewrite follows the same five cases as the folder version, and the result is
                ' written back in the ANSI code page.
                If InStr(Текст_Winntsif, "autopartition", CompareMethod.Text) > 0 And InStr(Текст_Winntsif, "msdosinitiated", CompareMethod.Text) > 0 Then
                    Текст_Winntsif = System.Text.RegularExpressions.Regex.Replace(Текст_Winntsif, "msdosinitiated\s{0,5}=.{0,}", "msdosinitiated=""0""", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                    Текст_Winntsif = System.Text.RegularExpressions.Regex.Replace(Текст_Winntsif, "autopartition\s{0,5}=.{0,}", "autopartition=""0""", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                ElseIf InStr(Текст_Winntsif, "msdosinitiated", CompareMethod.Text) > 0 Then
                    Текст_Winntsif = System.Text.RegularExpressions.Regex.Replace(Текст_Winntsif, "msdosinitiated\s{0,5}=.{0,}", "msdosinitiated=""0""" & vbCrLf & "autopartition=""0""", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                ElseIf InStr(Текст_Winntsif, "autopartition", CompareMethod.Text) > 0 Then
                    Текст_Winntsif = System.Text.RegularExpressions.Regex.Replace(Текст_Winntsif, "autopartition\s{0,5}=.{0,}", "autopartition=""0""" & vbCrLf & "msdosinitiated=""0""", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                ElseIf InStr(Текст_Winntsif, "[data]", CompareMethod.Text) > 0 Then
                    Текст_Winntsif = Replace(Текст_Winntsif, "[data]", "[data]" & vbCrLf & "msdosinitiated=""0""" & vbCrLf & "autopartition=""0""", Compare:=CompareMethod.Text)
                ElseIf InStr(Текст_Winntsif, "[data]", CompareMethod.Text) = 0 Then
                    Текст_Winntsif = "[data]" & vbCrLf & "msdosinitiated=""0""" & vbCrLf & "autopartition=""0""" & vbCrLf & vbCrLf & Текст_Winntsif
                End If
                IO.File.WriteAllText(Приемник_файлов & Индекс & "\WIN\i386\WINNT.SIF", Текст_Winntsif, System.Text.Encoding.Default) 'ЗАПИСЬ ИЗМЕНЕНИЙ В ФАЙЛ ОТВЕТОВ  
            Else
                ' When the image has no answer file, the chablon5 resource is written as
                ' WINNT.SIF.
                IO.File.WriteAllBytes(Приемник_файлов & Индекс & "\WIN\i386\WINNT.SIF", My.Resources.chablon5)
            End If
            Строка_состояния = ТС.ПолучитьТекст(9)
            ' setup.ex_ is replaced by the resource only when the image contained one.
            If IO.File.Exists(Приемник_файлов & Индекс & "\WIN\i386\setup.ex_") Then
                IO.File.Delete(Приемник_файлов & Индекс & "\WIN\i386\setup.ex_")
                IO.File.WriteAllBytes(Приемник_файлов & Индекс & "\WIN\i386\setup.ex_", My.Resources.setup)
            End If
            IO.File.WriteAllBytes(Приемник_файлов & Индекс & "\WIN\i386\mnt.exe", My.Resources.MNT)
            ' For index 3, each "WINSETUPX" in setup1 becomes "3".
            IO.File.WriteAllText(Приемник_файлов & Индекс & "\WIN\i386\setup.cmd", Replace(My.Resources.setup1, "WINSETUPX", Индекс))
            IO.File.WriteAllBytes(Приемник_файлов & Индекс & "\WIN\i386\setupWST.exe", My.Resources.setupWST)
            Строка_состояния = ТС.ПолучитьТекст(10)
            Образ_файла.AddDirectory("i386")
            ' The loader files, root BOOTFONT.BIN and TXTSETUP.SIF input come from the extracted
            ' copy on disk.
            If IO.File.Exists(Приемник_файлов & Индекс & "\WIN\i386\BOOTFONT.BIN") Then Образ_файла.AddFile("BOOTFONT.BIN", Приемник_файлов & Индекс & "\WIN\i386\BOOTFONT.BIN")
            Образ_файла.AddFile("i386\NTDETECT.COM", Приемник_файлов & Индекс & "\WIN\i386\NTDETECT.COM")
            Образ_файла.AddFile("i386\SETUPLDR.BIN", Приемник_файлов & Индекс & "\WIN\i386\SETUPLDR.BIN")
            Текст_сценария.ПутьКФайлу = Приемник_файлов & Индекс & "\WIN\i386\TXTSETUP.SIF"
            Текст_сценария.КаталогУстановщика = "\" & Индекс & "\WIN\"
            Текст_сценария.КаталогОсновной = "\" & Индекс & "\WIN\I386\"
            Текст_сценария.Индекс = Индекс
            Текст_сценария.Сложный = True
            Образ_файла.AddFile("i386\TXTSETUP.SIF", System.Text.Encoding.Default.GetBytes(Текст_сценария.СценарийУстановки()))
            Текст_сценария.Сброс()
        End If
        ' This block repeats the i386 steps for AMD64, with main directory "\3\WIN\AMD64\" for
        ' index 3.
        If Образ_файлов.DirectoryExists("AMD64") Then
            Dim Текст_сценария As New TXTSETUP
            ' The template is written first with overwrite, then the hex text is appended.
            My.Computer.FileSystem.WriteAllBytes(Приемник_файлов & Индекс & "\WIN\AMD64\migrate.inf", My.Resources.chablon2, False) 'ЗАПИСЬ ФАЙЛА MINGRATE.INF
            My.Computer.FileSystem.WriteAllText(Приемник_файлов & Индекс & "\WIN\AMD64\migrate.inf", Перебитая_раскладка, True)
            Общий_размер_загруженных_файлов = Общий_размер_загруженных_файлов + 1000
            Строка_состояния = ТС.ПолучитьТекст(8)
            If Образ_файлов.FileExists("\AMD64\WINNT.SIF") = True Then  'ОБРАБОТКА ФАЙЛА ОТВЕТОВ
                Dim Файл_ответов = Образ_файлов.OpenFile("\AMD64\WINNT.SIF", IO.FileMode.Open)
                ' The buffer is sized from the stream length, so an empty answer file gives an
                ' empty array.
                Dim Байты_файла_ответов(Файл_ответов.Length - 1) As Byte
                Файл_ответов.Position = 0
                Файл_ответов.Read(Байты_файла_ответов, 0, Файл_ответов.Length)
                Файл_ответов.Close()
                Dim Текст_Winntsif = System.Text.Encoding.Default.GetString(Байты_файла_ответов)
                ' Unlike IO.File.Delete, My.Computer.FileSystem.DeleteFile throws when the file is
                ' missing. It relies on extraction having written WINNT.SIF, which holds when the
                ' image has the file, since only autorun.inf is skipped.
                My.Computer.FileSystem.DeleteFile(Приемник_файлов & Индекс & "\WIN\AMD64\WINNT.SIF", FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently)
                If InStr(Текст_Winntsif, "autopartition", CompareMethod.Text) > 0 And InStr(Текст_Winntsif, "msdosinitiated", CompareMethod.Text) > 0 Then
                    Текст_Winntsif = System.Text.RegularExpressions.Regex.Replace(Текст_Winntsif, "msdosinitiated\s{0,5}=.{0,}", "msdosinitiated=""0""", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                    Текст_Winntsif = System.Text.RegularExpressions.Regex.Replace(Текст_Winntsif, "autopartition\s{0,5}=.{0,}", "autopartition=""0""", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                ElseIf InStr(Текст_Winntsif, "msdosinitiated", CompareMethod.Text) > 0 Then
                    Текст_Winntsif = System.Text.RegularExpressions.Regex.Replace(Текст_Winntsif, "msdosinitiated\s{0,5}=.{0,}", "msdosinitiated=""0""" & vbCrLf & "autopartition=""0""", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                ElseIf InStr(Текст_Winntsif, "autopartition", CompareMethod.Text) > 0 Then
                    Текст_Winntsif = System.Text.RegularExpressions.Regex.Replace(Текст_Winntsif, "autopartition\s{0,5}=.{0,}", "autopartition=""0""" & vbCrLf & "msdosinitiated=""0""", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                ElseIf InStr(Текст_Winntsif, "[data]", CompareMethod.Text) > 0 Then
                    Текст_Winntsif = Replace(Текст_Winntsif, "[data]", "[data]" & vbCrLf & "msdosinitiated=""0""" & vbCrLf & "autopartition=""0""", Compare:=CompareMethod.Text)
                ElseIf InStr(Текст_Winntsif, "[data]", CompareMethod.Text) = 0 Then
                    Текст_Winntsif = "[data]" & vbCrLf & "msdosinitiated=""0""" & vbCrLf & "autopartition=""0""" & vbCrLf & vbCrLf & Текст_Winntsif
                End If
                IO.File.WriteAllText(Приемник_файлов & Индекс & "\WIN\AMD64\WINNT.SIF", Текст_Winntsif, System.Text.Encoding.Default) 'ЗАПИСЬ ИЗМЕНЕНИЙ В ФАЙЛ ОТВЕТОВ  
            Else
                ' Append False makes this write replace any existing file.
                My.Computer.FileSystem.WriteAllBytes(Приемник_файлов & Индекс & "\WIN\AMD64\WINNT.SIF", My.Resources.chablon5, False)
            End If
            Строка_состояния = ТС.ПолучитьТекст(9)
            ' setup.ex_ is replaced only when the extracted AMD64 folder has one.
            If My.Computer.FileSystem.FileExists(Приемник_файлов & Индекс & "\WIN\AMD64\setup.ex_") Then
                My.Computer.FileSystem.DeleteFile(Приемник_файлов & Индекс & "\WIN\AMD64\setup.ex_")
                My.Computer.FileSystem.WriteAllBytes(Приемник_файлов & Индекс & "\WIN\AMD64\setup.ex_", My.Resources.setup, False)
            End If
            ' Append False makes these writes overwrite extracted files with the same names.
            My.Computer.FileSystem.WriteAllBytes(Приемник_файлов & Индекс & "\WIN\AMD64\mnt.exe", My.Resources.MNT, False)
            My.Computer.FileSystem.WriteAllText(Приемник_файлов & Индекс & "\WIN\AMD64\setup.cmd", Replace(My.Resources.setup1, "WINSETUPX", Индекс), False)
            My.Computer.FileSystem.WriteAllBytes(Приемник_файлов & Индекс & "\WIN\AMD64\setupWST.exe", My.Resources.setupWST, False)
            Строка_состояния = ТС.ПолучитьТекст(10)
            Образ_файла.AddDirectory("AMD64")
            ' The root BOOTFONT.BIN comes from AMD64 only when the extracted i386 folder has none.
            If IO.File.Exists(Приемник_файлов & Индекс & "\WIN\AMD64\BOOTFONT.BIN") And Not IO.File.Exists(Приемник_файлов & Индекс & "\WIN\i386\BOOTFONT.BIN") Then Образ_файла.AddFile("BOOTFONT.BIN", Приемник_файлов & Индекс & "\WIN\AMD64\BOOTFONT.BIN")
            Образ_файла.AddFile("AMD64\NTDETECT.COM", Приемник_файлов & Индекс & "\WIN\AMD64\NTDETECT.COM")
            Образ_файла.AddFile("AMD64\SETUPLDR.BIN", Приемник_файлов & Индекс & "\WIN\AMD64\SETUPLDR.BIN")
            Текст_сценария.ПутьКФайлу = Приемник_файлов & Индекс & "\WIN\AMD64\TXTSETUP.SIF"
            Текст_сценария.КаталогУстановщика = "\" & Индекс & "\WIN\"
            Текст_сценария.КаталогОсновной = "\" & Индекс & "\WIN\AMD64\"
            Текст_сценария.Индекс = Индекс
            Текст_сценария.Сложный = True
            Образ_файла.AddFile("AMD64\TXTSETUP.SIF", System.Text.Encoding.Default.GetBytes(Текст_сценария.СценарийУстановки()))
            Текст_сценария.Сброс()
        End If
        Строка_состояния = ТС.ПолучитьТекст(11)
        Образ_файла.Build(Приемник_файлов & Индекс & "\WIN.ISO")
        Общий_размер_загруженных_файлов = Общий_размер_загруженных_файлов + My.Computer.FileSystem.GetFileInfo(Приемник_файлов & Индекс & "\WIN.ISO").Length
        Текущий_размер_загруженных_файлов_дистрибутива = Текущий_размер_загруженных_файлов_дистрибутива + My.Computer.FileSystem.GetFileInfo(Приемник_файлов & Индекс & "\WIN.ISO").Length
        Строка_состояния = ""
        Поток_файла.Flush()
        Поток_файла.Close()
    End Sub
    ''' <summary>
    ''' Mirrors the ISO helper for a UDF reader. Each file is extracted to Приемник_файлов followed
    ''' by its full name in the image, and only autorun.inf is skipped, with its size added to the
    ''' overall counter alone.
    ''' </summary>
    Private Sub КопированиеФайлов_Из_UDF(ByVal Образ_файлов As DiscUtils.Udf.UdfReader, ByVal Приемник_файлов As String, ByVal Каталог As String)
        For Each Файл_образа As DiscUtils.DiscFileInfo In Образ_файлов.GetDirectoryInfo(Каталог).GetFiles
            Dim filename = Файл_образа.Name.ToLower
            If filename = "autorun.inf" Then
                Общий_размер_загруженных_файлов = Общий_размер_загруженных_файлов + Файл_образа.Length
            Else
                Строка_состояния = ТС.ПолучитьТекст(5) & " " & Файл_образа.Name
                Извлечение_Файла_UDF(Образ_файлов, Файл_образа.FullName, Приемник_файлов & Файл_образа.FullName)
                Общий_размер_загруженных_файлов = Общий_размер_загруженных_файлов + Файл_образа.Length
                Текущий_размер_загруженных_файлов_дистрибутива = Текущий_размер_загруженных_файлов_дистрибутива + Файл_образа.Length
            End If
        Next
        ' Each subdirectory's target folder is created before recursing into it.
        For Each Каталог_ISO As DiscUtils.DiscDirectoryInfo In Образ_файлов.GetDirectoryInfo(Каталог).GetDirectories
            My.Computer.FileSystem.CreateDirectory(Приемник_файлов & Каталог_ISO.FullName)
            КопированиеФайлов_Из_UDF(Образ_файлов, Приемник_файлов, Каталог_ISO.FullName)
        Next
    End Sub
End Class
