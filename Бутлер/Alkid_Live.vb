' Unpacks installation trees into a target folder, either from an ISO 9660 or UDF disc image read
' through the DiscUtils readers or from a plain folder. Each public entry point opens its source
' and stores the expected size from Размер(Индекс) in ОбщийРазмерДистрибутива. It then zeroes the
' per-distribution byte counter and starts a recursive walk that writes a folder's files before
' descending into its subfolders. As files land, the walks update the shared status text
' Строка_состояния and the two byte counters, which other code can read for progress. AlkidLive
' maps two fixed image folders onto fixed target folders, while Windows_6_7_8 reproduces the whole
' tree except autorun.inf and moves bootmgr under boot.
Imports DiscUtils
Imports DiscUtils.Iso9660
Imports DiscUtils.Udf
Imports System.IO
''' <summary>
''' Builds the target layout from two image folders: A386 goes to miniNT and PROGRAMS to PROGRAMS,
''' after which NTDETECT.COM is duplicated at the target root.
''' </summary>
Public Class AlkidLive
    Private ddd As String

    ''' <summary>
    ''' The order matters here. The miniNT extraction must finish before NTDETECT.COM is copied out
    ''' of it, and the image stream stays open until both walks are done. CDReader is created with
    ''' its Joliet flag set, so Joliet names on the disc are used.
    ''' </summary>
    Public Sub Создание_Alkid_ИзISO(ByVal Источник_образа As String, ByVal Приемник_файлов As String, ByVal Индекс As Long)
        Dim isoFile As FileStream = System.IO.File.OpenRead(Источник_образа)
        Dim Образ_ISO As New CDReader(isoFile, True)

        ОбщийРазмерДистрибутива = Размер(Индекс)
        Текущий_размер_загруженных_файлов_дистрибутива = 0

        ' The top folder is created before the walk, because the walk itself only creates
        ' subfolders below it.
        My.Computer.FileSystem.CreateDirectory(Приемник_файлов + "miniNT")
        КопированиеФайлов_Из_ISO1(Образ_ISO, Приемник_файлов + "\miniNT\", "A386")
        КопированиеФайлов_Из_ISO2(Образ_ISO, Приемник_файлов + "\PROGRAMS\", "PROGRAMS")
        ' File.Copy does not overwrite, so this throws if NTDETECT.COM was not extracted from A386
        ' or already exists at the target root.
        System.IO.File.Copy(Приемник_файлов + "\miniNT\NTDETECT.COM", Приемник_файлов + "\NTDETECT.COM")

        isoFile.Flush()
        isoFile.Close()
    End Sub
    ''' <summary>
    ''' Same steps as the ISO variant, but the A386 and PROGRAMS paths are looked up in the UDF file
    ''' system through UdfReader.
    ''' </summary>
    Public Sub Создание_Alkid_ИзUDF(ByVal Источник_образа As String, ByVal Приемник_файлов As String, ByVal Индекс As Long)
        Dim isoFile As FileStream = System.IO.File.OpenRead(Источник_образа)
        Dim Образ_ISO As New UdfReader(isoFile)

        ОбщийРазмерДистрибутива = Размер(Индекс)
        Текущий_размер_загруженных_файлов_дистрибутива = 0

        My.Computer.FileSystem.CreateDirectory(Приемник_файлов + "miniNT")
        КопированиеФайлов_Из_UDF1(Образ_ISO, Приемник_файлов + "\miniNT\", "A386")
        КопированиеФайлов_Из_UDF2(Образ_ISO, Приемник_файлов + "\PROGRAMS\", "PROGRAMS")
        System.IO.File.Copy(Приемник_файлов + "\miniNT\NTDETECT.COM", Приемник_файлов + "\NTDETECT.COM")

        isoFile.Flush()
        isoFile.Close()
    End Sub
    ''' <summary>
    ''' Each file's length is added to both the overall and the per-distribution counter only after
    ''' its extraction returns, so progress advances in whole-file steps.
    ''' </summary>
    Private Sub КопированиеФайлов_Из_ISO1(ByVal Образ_файлов As CDReader, ByVal Приемник_файлов As String, ByVal Каталог As String)
        ' Files are copied first, then each subfolder is created on the target before recursing
        ' into it, so extraction always writes into an existing folder. Only the first "A386" of
        ' a path, its top folder, is replaced.
        For Each ISO_File As DiscFileInfo In Образ_файлов.GetDirectoryInfo(Каталог).GetFiles()
            Строка_состояния = ТС.ПолучитьТекст(5) & " " & ISO_File.Name
            Извлечение_Файла_ISO(Образ_файлов, ISO_File.FullName, Replace(ISO_File.FullName, "A386", Приемник_файлов, 1, 1))
            Общий_размер_загруженных_файлов = Общий_размер_загруженных_файлов + ISO_File.Length
            Текущий_размер_загруженных_файлов_дистрибутива = Текущий_размер_загруженных_файлов_дистрибутива + ISO_File.Length
        Next
        ' With a target of E:\X\miniNT\, a folder whose FullName is A386\SYSTEM32 is created as
        ' E:\X\miniNT\ followed by \SYSTEM32.
        For Each ISO_Dir As DiscDirectoryInfo In Образ_файлов.GetDirectoryInfo(Каталог).GetDirectories()
            My.Computer.FileSystem.CreateDirectory(Replace(ISO_Dir.FullName, "A386", Приемник_файлов, 1, 1))
            КопированиеФайлов_Из_ISO1(Образ_файлов, Приемник_файлов, ISO_Dir.FullName)
        Next
    End Sub
    ''' <summary>
    ''' UDF twin of the A386 walk, with the same path mapping and counter updates, extracting
    ''' through Извлечение_Файла_UDF.
    ''' </summary>
    Private Sub КопированиеФайлов_Из_UDF1(ByVal Образ_файлов As UdfReader, ByVal Приемник_файлов As String, ByVal Каталог As String)
        For Each UDF_File As DiscFileInfo In Образ_файлов.GetDirectoryInfo(Каталог).GetFiles()
            Строка_состояния = ТС.ПолучитьТекст(5) & " " & UDF_File.Name
            Извлечение_Файла_UDF(Образ_файлов, UDF_File.FullName, Replace(UDF_File.FullName, "A386", Приемник_файлов, 1, 1))
            Общий_размер_загруженных_файлов = Общий_размер_загруженных_файлов + UDF_File.Length
            Текущий_размер_загруженных_файлов_дистрибутива = Текущий_размер_загруженных_файлов_дистрибутива + UDF_File.Length
        Next
        For Each UDF_Dir As DiscDirectoryInfo In Образ_файлов.GetDirectoryInfo(Каталог).GetDirectories()
            My.Computer.FileSystem.CreateDirectory(Replace(UDF_Dir.FullName, "A386", Приемник_файлов, 1, 1))
            КопированиеФайлов_Из_UDF1(Образ_файлов, Приемник_файлов, UDF_Dir.FullName)
        Next
    End Sub

    ''' <summary>
    ''' Walk for the PROGRAMS tree, matching the A386 walk except that the first PROGRAMS in each
    ''' path is replaced. A file PROGRAMS\TOOLS\A.EXE therefore lands at the target text followed by
    ''' \TOOLS\A.EXE.
    ''' </summary>
    Private Sub КопированиеФайлов_Из_ISO2(ByVal Образ_файлов As CDReader, ByVal Приемник_файлов As String, ByVal Каталог As String)
        For Each ISO_File As DiscFileInfo In Образ_файлов.GetDirectoryInfo(Каталог).GetFiles()
            Строка_состояния = ТС.ПолучитьТекст(5) & " " & ISO_File.Name
            Извлечение_Файла_ISO(Образ_файлов, ISO_File.FullName, Replace(ISO_File.FullName, "PROGRAMS", Приемник_файлов, 1, 1))
            Общий_размер_загруженных_файлов = Общий_размер_загруженных_файлов + ISO_File.Length
            Текущий_размер_загруженных_файлов_дистрибутива = Текущий_размер_загруженных_файлов_дистрибутива + ISO_File.Length
        Next
        For Each ISO_Dir As DiscDirectoryInfo In Образ_файлов.GetDirectoryInfo(Каталог).GetDirectories()
            My.Computer.FileSystem.CreateDirectory(Replace(ISO_Dir.FullName, "PROGRAMS", Приемник_файлов, 1, 1))
            КопированиеФайлов_Из_ISO2(Образ_файлов, Приемник_файлов, ISO_Dir.FullName)
        Next
    End Sub
    ''' <summary>
    ''' UDF twin of the PROGRAMS walk.
    ''' </summary>
    Private Sub КопированиеФайлов_Из_UDF2(ByVal Образ_файлов As UdfReader, ByVal Приемник_файлов As String, ByVal Каталог As String)
        For Each UDF_File As DiscFileInfo In Образ_файлов.GetDirectoryInfo(Каталог).GetFiles()
            Строка_состояния = ТС.ПолучитьТекст(5) & " " & UDF_File.Name
            Извлечение_Файла_UDF(Образ_файлов, UDF_File.FullName, Replace(UDF_File.FullName, "PROGRAMS", Приемник_файлов, 1, 1))
            Общий_размер_загруженных_файлов = Общий_размер_загруженных_файлов + UDF_File.Length
            Текущий_размер_загруженных_файлов_дистрибутива = Текущий_размер_загруженных_файлов_дистрибутива + UDF_File.Length
        Next
        For Each UDF_Dir As DiscDirectoryInfo In Образ_файлов.GetDirectoryInfo(Каталог).GetDirectories()
            My.Computer.FileSystem.CreateDirectory(Replace(UDF_Dir.FullName, "PROGRAMS", Приемник_файлов, 1, 1))
            КопированиеФайлов_Из_UDF2(Образ_файлов, Приемник_файлов, UDF_Dir.FullName)
        Next
    End Sub

End Class
''' <summary>
''' Copies a full install tree from a folder, an ISO image or a UDF image into a target folder.
''' Files larger than 1000000 bytes, bootmgr and autorun.inf are each handled differently from the
''' rest.
''' </summary>
Public Class Windows_6_7_8
    ''' <summary>
    ''' Источник_файлов_К is the source path with doubled backslashes collapsed. The walk replaces
    ''' that text in each file's FullName with the target, so it has to match the text that
    ''' DirectoryInfo reports.
    ''' </summary>
    Public Sub Создание_W7_ИзПапки(ByVal Источник_файлов As String, ByVal Приемник_файлов As String, ByVal Индекс As Long)
        ОбщийРазмерДистрибутива = Размер(Индекс)
        Текущий_размер_загруженных_файлов_дистрибутива = 0

        КопированиеФайлов_Из_Папки(Источник_файлов, Приемник_файлов, Источник_файлов.Replace("\\", "\"))
    End Sub
    ''' <summary>
    ''' The walk starts at the image root "\". Each destination is the target text concatenated with
    ''' the entry's FullName, so the image tree is reproduced under the target.
    ''' </summary>
    Public Sub Создание_W7_ИзISO(ByVal Источник_образа As String, ByVal Приемник_файлов As String, ByVal Индекс As Long)
        Dim isoFile As FileStream = System.IO.File.OpenRead(Источник_образа)
        Dim Образ_ISO As New CDReader(isoFile, True)

        ОбщийРазмерДистрибутива = Размер(Индекс)
        Текущий_размер_загруженных_файлов_дистрибутива = 0

        КопированиеФайлов_Из_ISO(Образ_ISO, Приемник_файлов, "\")
        isoFile.Flush()
        isoFile.Close()
    End Sub
    ''' <summary>
    ''' UDF variant of the image copy, walking from the root of the UDF file system.
    ''' </summary>
    Public Sub Создание_W7_ИзUDF(ByVal Источник_образа As String, ByVal Приемник_файлов As String, ByVal Индекс As Long)
        Dim isoFile As FileStream = System.IO.File.OpenRead(Источник_образа)
        Dim Образ_ISO As New UdfReader(isoFile)

        ОбщийРазмерДистрибутива = Размер(Индекс)
        Текущий_размер_загруженных_файлов_дистрибутива = 0

        КопированиеФайлов_Из_UDF(Образ_ISO, Приемник_файлов, "\")
        isoFile.Flush()
        isoFile.Close()
    End Sub
    ''' <summary>
    ''' The destination is Replace(FullName, prefix, target), which replaces every occurrence of the
    ''' prefix, not only the first. Example: with prefix D:\SRC and target E:\W7, the file
    ''' D:\SRC\sources\x.wim maps to E:\W7\sources\x.wim.
    ''' </summary>
    Private Sub КопированиеФайлов_Из_Папки(ByVal Источник_файлов As String, ByVal Приемник_файлов As String, ByVal Источник_файлов_К As String)

        Dim di As New IO.DirectoryInfo(Источник_файлов)
        For Each co As IO.FileInfo In di.GetFiles()
            ' Files over 1000000 bytes go through Копирование_Одного_Файла, and this loop adds
            ' nothing to the counters for them.
            If co.Length > 1000000 Then
                Строка_состояния = ТС.ПолучитьТекст(5) & " " & co.Name
                Копирование_Одного_Файла(co.FullName, Replace(co.FullName, Источник_файлов_К, Приемник_файлов))
            Else
                Select Case co.Name.ToLower
                    ' Matching is by name only, so a bootmgr in any subfolder also goes to
                    ' target\boot. Only one of at most 1000000 bytes reaches this case, and its
                    ' size is added to neither counter.
                    Case "bootmgr"
                        My.Computer.FileSystem.CreateDirectory(Приемник_файлов & "\boot")
                        My.Computer.FileSystem.CopyFile(co.FullName, Приемник_файлов & "\boot\bootmgr")
                    ' autorun.inf is not copied, but the overall counter still advances by its
                    ' length.
                    Case "autorun.inf"
                        Общий_размер_загруженных_файлов = Общий_размер_загруженных_файлов + co.Length
                    Case Else
                        Строка_состояния = ТС.ПолучитьТекст(5) & " " & co.Name
                        ' CopyFile without the overwrite flag throws if the destination file
                        ' already exists.
                        My.Computer.FileSystem.CopyFile(co.FullName, Replace(co.FullName, Источник_файлов_К, Приемник_файлов))
                        Общий_размер_загруженных_файлов = Общий_размер_загруженных_файлов + co.Length
                        Текущий_размер_загруженных_файлов_дистрибутива = Текущий_размер_загруженных_файлов_дистрибутива + co.Length
                End Select
            End If
        Next

        ' Each subfolder is created at its mapped path before the recursion, so the copies inside
        ' it have a folder to write into.
        For Each di_Next As IO.DirectoryInfo In di.GetDirectories()
            My.Computer.FileSystem.CreateDirectory(Replace(di_Next.FullName, Источник_файлов_К, Приемник_файлов))
            КопированиеФайлов_Из_Папки(di_Next.FullName, Приемник_файлов, Источник_файлов_К)
        Next

    End Sub
    ''' <summary>
    ''' Sums file lengths recursively over the folder and all its subfolders. Example: two files of
    ''' 100 and 200 bytes plus a subfolder holding 50 bytes give 350. On Error Resume Next keeps I/O
    ''' errors from reaching the caller, so unreadable entries can leave the total below the true
    ''' size.
    ''' </summary>
    Public Function Вычисление_размера_папки(ByVal Путь As String) As Double
        On Error Resume Next
        Dim di As New IO.DirectoryInfo(Путь)
        Dim dTotSize As Double = 0

        For Each Fi As IO.FileInfo In di.GetFiles()
            dTotSize = dTotSize + Fi.Length
        Next

        For Each diChild As IO.DirectoryInfo In di.GetDirectories()
            dTotSize = dTotSize + Вычисление_размера_папки(diChild.FullName)
        Next

        Return dTotSize
    End Function
    ''' <summary>
    ''' Same dispatch as the folder copy. Large files go through Извлечение_Большого_Файла with no
    ''' counter update here, bootmgr goes to target\boot, autorun.inf is only counted, and every
    ''' other file is extracted and counted in both totals.
    ''' </summary>
    Private Sub КопированиеФайлов_Из_ISO(ByVal Образ_файлов As CDReader, ByVal Приемник_файлов As String, ByVal Каталог As String)
        For Each ISO_File As DiscFileInfo In Образ_файлов.GetDirectoryInfo(Каталог).GetFiles()
            If ISO_File.Length > 1000000 Then
                Строка_состояния = ТС.ПолучитьТекст(5) & " " & ISO_File.Name
                Извлечение_Большого_Файла(Образ_файлов, ISO_File.FullName, Приемник_файлов & ISO_File.FullName)
            Else
                Select Case ISO_File.Name.ToLower
                    Case "bootmgr"
                        My.Computer.FileSystem.CreateDirectory(Приемник_файлов & "\boot")
                        Извлечение_Файла_ISO(Образ_файлов, ISO_File.FullName, Приемник_файлов & "\boot\bootmgr")
                    Case "autorun.inf"
                        Общий_размер_загруженных_файлов = Общий_размер_загруженных_файлов + ISO_File.Length
                    Case Else
                        Строка_состояния = ТС.ПолучитьТекст(5) & " " & ISO_File.Name
                        Извлечение_Файла_ISO(Образ_файлов, ISO_File.FullName, Приемник_файлов & ISO_File.FullName)
                        Общий_размер_загруженных_файлов = Общий_размер_загруженных_файлов + ISO_File.Length
                        Текущий_размер_загруженных_файлов_дистрибутива = Текущий_размер_загруженных_файлов_дистрибутива + ISO_File.Length

                End Select
            End If
        Next
        ' Subfolders are created at target plus FullName before the recursion into them.
        For Each ISO_Dir As DiscDirectoryInfo In Образ_файлов.GetDirectoryInfo(Каталог).GetDirectories()
            My.Computer.FileSystem.CreateDirectory(Приемник_файлов & ISO_Dir.FullName)
            КопированиеФайлов_Из_ISO(Образ_файлов, Приемник_файлов, ISO_Dir.FullName)
        Next
    End Sub
    ''' <summary>
    ''' UDF twin of the image walk, using Извлечение_Большого_Файла_UDF for files over 1000000
    ''' bytes.
    ''' </summary>
    Private Sub КопированиеФайлов_Из_UDF(ByVal Образ_файлов As UdfReader, ByVal Приемник_файлов As String, ByVal Каталог As String)
        For Each UDF_File As DiscFileInfo In Образ_файлов.GetDirectoryInfo(Каталог).GetFiles()
            If UDF_File.Length > 1000000 Then
                Строка_состояния = ТС.ПолучитьТекст(5) & " " & UDF_File.Name
                Извлечение_Большого_Файла_UDF(Образ_файлов, UDF_File.FullName, Приемник_файлов & UDF_File.FullName)
            Else
                Select Case UDF_File.Name.ToLower
                    Case "bootmgr"
                        My.Computer.FileSystem.CreateDirectory(Приемник_файлов & "\boot")
                        Извлечение_Файла_UDF(Образ_файлов, UDF_File.FullName, Приемник_файлов & "\boot\bootmgr")
                    Case "autorun.inf"
                        Общий_размер_загруженных_файлов = Общий_размер_загруженных_файлов + UDF_File.Length
                    Case Else
                        Строка_состояния = ТС.ПолучитьТекст(5) & " " & UDF_File.Name
                        Извлечение_Файла_UDF(Образ_файлов, UDF_File.FullName, Приемник_файлов & UDF_File.FullName)
                        Общий_размер_загруженных_файлов = Общий_размер_загруженных_файлов + UDF_File.Length
                        Текущий_размер_загруженных_файлов_дистрибутива = Текущий_размер_загруженных_файлов_дистрибутива + UDF_File.Length

                End Select
            End If
        Next
        For Each UDF_Dir As DiscDirectoryInfo In Образ_файлов.GetDirectoryInfo(Каталог).GetDirectories()
            My.Computer.FileSystem.CreateDirectory(Приемник_файлов & UDF_Dir.FullName)
            КопированиеФайлов_Из_UDF(Образ_файлов, Приемник_файлов, UDF_Dir.FullName)
        Next
    End Sub
    ''' <summary>
    ''' Returns the recursive byte total of the given path as a Double, via
    ''' Вычисление_размера_папки.
    ''' </summary>
    Public Function Размер_Дистрибутива(ByVal IsWXV As String) As Double
        Return Вычисление_размера_папки(IsWXV)
    End Function
End Class
