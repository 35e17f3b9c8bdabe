' Prepares one Windows setup set on the target drive and packs its boot files into an ISO image.
' NewWXP writes the shared WINSETUP list files once and copies the source tree under a folder
' named by indexd. Then, for each of the i386 and AMD64 folders in the source, it patches
' WINNT.SIF and migrate.inf, drops helper programs, and adds the loader files and a TXTSETUP.SIF
' generated by TXTSETUP to one CDBuilder. The image is built only after both branches. Progress
' flows through the shared fields Состояние2, ТекРазмерФ and m_oProgressBarValue.
Imports System.IO
Imports DiscUtils
Imports System.Text.RegularExpressions

Public Class SWXP

    ''' <summary>
    ''' Holds the WINNT.SIF text between reading it from the source and writing the patched copy;
    ''' each architecture branch reloads it, so nothing carries over between them.
    ''' </summary>
    Dim ФайлВинт As String
    Public Sub NewWXP(ByVal IsWXP As String, ByVal PrWXP As String, ByVal indexd As Long)
        '
        ' Данные
        ' Прогресс бар
        Состояние2 = My.Resources.String26
        m_oProgressBarMaximum = Размер(indexd)
        m_oProgressBarValue = 0

        ' Created only when absent, so a later call with another indexd keeps the existing list
        ' files and tag and only adds its own numbered folder.
        If Not My.Computer.FileSystem.DirectoryExists(PrWXP & "\WINSETUP") Then
            ' Если нету каталога WINSETUP то создаём и пишем файлы
            My.Computer.FileSystem.CreateDirectory(PrWXP & "\WINSETUP")


            My.Computer.FileSystem.WriteAllText(PrWXP & "\WINSETUP\fd.lst", My.Resources.WinSetup.fd, False)
            My.Computer.FileSystem.WriteAllBytes(PrWXP & "\WINSETUP\usbdrive.tag", My.Resources.WinSetup.usbdrive, False)
            My.Computer.FileSystem.WriteAllText(PrWXP & "\WINSETUP\1.lst", My.Resources.WinSetup._1, False)
            My.Computer.FileSystem.WriteAllText(PrWXP & "\WINSETUP\2.lst", My.Resources.WinSetup._2, False)
            My.Computer.FileSystem.WriteAllText(PrWXP & "\WINSETUP\3.lst", My.Resources.WinSetup._3, False)
            My.Computer.FileSystem.WriteAllText(PrWXP & "\WINSETUP\4.lst", My.Resources.WinSetup._4, False)
            My.Computer.FileSystem.WriteAllText(PrWXP & "\WINSETUP\5.lst", My.Resources.WinSetup._5, False)
            My.Computer.FileSystem.WriteAllText(PrWXP & "\WINSETUP\6.lst", My.Resources.WinSetup._6, False)
            My.Computer.FileSystem.WriteAllText(PrWXP & "\WINSETUP\7.lst", My.Resources.WinSetup._7, False)
            My.Computer.FileSystem.WriteAllText(PrWXP & "\WINSETUP\8.lst", My.Resources.WinSetup._8, False)

        End If

        КопированиеФайлов(IsWXP, PrWXP & indexd & "\WIN\", IsWXP.Replace("\\", "\"))


        Dim I As Integer
        Dim texps As String = vbNewLine
        ' Looks up the drive's value under \DosDevices\ plus the first two characters of PrWXP, so
        ' "E:\setup" gives \DosDevices\E:.
        Dim massGUID As Byte() = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SYSTEM\MountedDevices", "\DosDevices\" & Microsoft.VisualBasic.Left(PrWXP, 2), "1")
        ' Each byte is padded to two hex digits by Right("00" & Hex). Commas separate the bytes
        ' and a newline follows the last, so bytes 5 and 171 give "05,AB". An empty array leaves
        ' texps a lone newline.
        For I = 0 To massGUID.Length - 1
            If I = massGUID.Length - 1 Then
                texps = texps & Microsoft.VisualBasic.Right("00" & Hex(massGUID.GetValue(I)), 2) & vbNewLine
            Else
                texps = texps & Microsoft.VisualBasic.Right("00" & Hex(massGUID.GetValue(I)), 2) & ","
            End If

        Next

        ' Записываем необходимые файлы
        Состояние2 = My.Resources.String21
        ' Joliet keeps long names alongside the ISO 9660 ones; files are only registered here, and
        ' Build writes the image after both architecture branches.
        Dim cd As New Iso9660.CDBuilder
        cd.UseJoliet = True
        cd.VolumeIdentifier = "SETUP_WINDOWS"

        ' Runs only when the source has an i386 folder; the AMD64 block below is independent, so a
        ' source with both folders gets both in one image.
        If My.Computer.FileSystem.DirectoryExists(IsWXP & "\i386") Then

            ' Запись сценариев установки

            Dim TxtS As New TXTSETUP

            'WINSETUP\i386\
            My.Computer.FileSystem.WriteAllBytes(PrWXP & indexd & "\WIN\i386\migrate.inf", My.Resources.chablon2, True)
            My.Computer.FileSystem.WriteAllText(PrWXP & indexd & "\WIN\i386\migrate.inf", texps, True)
            ТекРазмерФ = ТекРазмерФ + 1000
            Состояние2 = My.Resources.String22
            ' The answer file keeps its case: the key tests and replacements below ignore case.
            If My.Computer.FileSystem.FileExists(IsWXP & "\i386\WINNT.SIF") Then
                ФайлВинт = File.ReadAllText(IsWXP & "\i386\WINNT.SIF", System.Text.Encoding.Default)
                ' The copied file is removed and replaced by a patched version of the source text
                ' read above.
                My.Computer.FileSystem.DeleteFile(PrWXP & indexd & "\WIN\i386\WINNT.SIF", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)

                Dim bufbool As Boolean = True
                ' Select Case on True takes the first case whose condition holds. If both keys are
                ' present, their values are set to "0". If only one is present, it is set and the
                ' other is added on the next line. If neither is present, both go under [data], or
                ' a [data] section is prepended when none exists. Keys are found anywhere in the
                ' text.
                Select Case bufbool
                    ' The pattern runs from the key through optional spaces, "=" and the rest of
                    ' the line, so "AutoPartition = 1" becomes autopartition="0".
                    Case InStr(ФайлВинт, "autopartition", CompareMethod.Text) > 0 And _
                         InStr(ФайлВинт, "msdosinitiated", CompareMethod.Text) > 0

                        ФайлВинт = Regex.Replace(ФайлВинт, "msdosinitiated\s{0,5}=.{0,}", "msdosinitiated=""0""", RegexOptions.IgnoreCase)
                        ФайлВинт = Regex.Replace(ФайлВинт, "autopartition\s{0,5}=.{0,}", "autopartition=""0""", RegexOptions.IgnoreCase)
                    Case InStr(ФайлВинт, "msdosinitiated", CompareMethod.Text) > 0
                        ФайлВинт = Regex.Replace(ФайлВинт, "msdosinitiated\s{0,5}=.{0,}", "msdosinitiated=""0""" & vbNewLine & "autopartition=""0""", RegexOptions.IgnoreCase)
                    Case InStr(ФайлВинт, "autopartition", CompareMethod.Text) > 0
                        ФайлВинт = Regex.Replace(ФайлВинт, "autopartition\s{0,5}=.{0,}", "autopartition=""0""" & vbNewLine & "msdosinitiated=""0""", RegexOptions.IgnoreCase)
                    Case InStr(ФайлВинт, "[data]", CompareMethod.Text) > 0
                        ФайлВинт = Replace(ФайлВинт, "[data]", "[data]" & vbNewLine & "msdosinitiated=""0""" & vbNewLine & "autopartition=""0""", Compare:=CompareMethod.Text)
                    ' With no [data] header at all, a new section holding both keys goes in front
                    ' of the original text, followed by a blank line.
                    Case InStr(ФайлВинт, "[data]", CompareMethod.Text) = 0
                        ФайлВинт = "[data]" & vbNewLine & "msdosinitiated=""0""" & vbNewLine & "autopartition=""0""" & vbNewLine & vbNewLine & ФайлВинт
                    Case False

                End Select
                ' Written back with Encoding.Default, the code page it was read with.
                File.WriteAllText(PrWXP & indexd & "\WIN\i386\WINNT.SIF", ФайлВинт, System.Text.Encoding.Default)

            Else
                ' Without a source WINNT.SIF, a resource template is written instead.
                My.Computer.FileSystem.WriteAllBytes(PrWXP & indexd & "\WIN\i386\WINNT.SIF", My.Resources.chablon5, False)

            End If
            ' setup.ex_ is replaced with the resource copy only when the source tree supplied one;
            ' otherwise none is written.
            If My.Computer.FileSystem.FileExists(PrWXP & indexd & "\WIN\i386\setup.ex_") Then
                My.Computer.FileSystem.DeleteFile(PrWXP & indexd & "\WIN\i386\setup.ex_", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
                My.Computer.FileSystem.WriteAllBytes(PrWXP & indexd & "\WIN\i386\setup.ex_", My.Resources.setup, False)
            End If

            My.Computer.FileSystem.WriteAllBytes(PrWXP & indexd & "\WIN\i386\mnt.exe", My.Resources.MNT, False)

            ' The WINSETUPX placeholder in the script resource becomes indexd, for example 2,
            ' tying the script to this set's numbered folder.
            My.Computer.FileSystem.WriteAllText(PrWXP & indexd & "\WIN\i386\setup.cmd", Replace(My.Resources.setup1, "WINSETUPX", indexd), False)
            My.Computer.FileSystem.WriteAllBytes(PrWXP & indexd & "\WIN\i386\setupWST.exe", My.Resources.setupWST, False)
            ' The image gets the i386 folder with the loader files taken straight from the source,
            ' and gets BOOTFONT.BIN at its root only if the copied tree has one.
            cd.AddDirectory("i386")

            If My.Computer.FileSystem.FileExists(PrWXP & indexd & "\WIN\i386\BOOTFONT.BIN") Then cd.AddFile("BOOTFONT.BIN", PrWXP & indexd & "\WIN\i386\BOOTFONT.BIN")
            cd.AddFile("i386\NTDETECT.COM", IsWXP & "\i386\NTDETECT.COM")
            cd.AddFile("i386\SETUPLDR.BIN", IsWXP & "\i386\SETUPLDR.BIN")

            Состояние2 = My.Resources.String25 & " TXTSETUP.SIF"
            ' TXTSETUP is given the source TXTSETUP.SIF and the set's folders before
            ' СценарийУстановки is read; for indexd 1 these are \1\WIN\ and \1\WIN\I386\. The
            ' resulting text is stored as bytes in the system default code page, and Сброс is
            ' called afterwards.
            TxtS.ПутьКФайлу = IsWXP & "\i386\TXTSETUP.SIF"
            TxtS.КаталогУстановщика = "\" & indexd & "\WIN\"
            TxtS.КаталогОсновной = "\" & indexd & "\WIN\I386\"
            TxtS.Индекс = indexd
            TxtS.Сложный = True
            cd.AddFile("i386\TXTSETUP.SIF", System.Text.Encoding.Default.GetBytes(TxtS.СценарийУстановки))
            TxtS.Сброс()
        End If

        If My.Computer.FileSystem.DirectoryExists(IsWXP & "\AMD64") Then

            Dim TxtS As New TXTSETUP

            'WINSETUP\AMD64\
            My.Computer.FileSystem.WriteAllBytes(PrWXP & indexd & "\WIN\AMD64\migrate.inf", My.Resources.chablon2, True)
            My.Computer.FileSystem.WriteAllText(PrWXP & indexd & "\WIN\AMD64\migrate.inf", texps, True)
            ТекРазмерФ = ТекРазмерФ + 1000
            Состояние2 = My.Resources.String22
            If My.Computer.FileSystem.FileExists(IsWXP & "\AMD64\WINNT.SIF") Then
                ФайлВинт = File.ReadAllText(IsWXP & "\AMD64\WINNT.SIF", System.Text.Encoding.Default)
                My.Computer.FileSystem.DeleteFile(PrWXP & indexd & "\WIN\AMD64\WINNT.SIF", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
                ' Same first-match chain as the i386 block; its last two cases are complementary,
                ' so exactly one branch runs.
                Select Case True
                    Case InStr(ФайлВинт, "autopartition", CompareMethod.Text) > 0 And _
                        InStr(ФайлВинт, "msdosinitiated", CompareMethod.Text) > 0
                        ФайлВинт = Regex.Replace(ФайлВинт, "msdosinitiated\s{0,5}=.{0,}", "msdosinitiated=""0""", RegexOptions.IgnoreCase)
                        ФайлВинт = Regex.Replace(ФайлВинт, "autopartition\s{0,5}=.{0,}", "autopartition=""0""", RegexOptions.IgnoreCase)
                    Case InStr(ФайлВинт, "msdosinitiated", CompareMethod.Text) > 0

                        ФайлВинт = Regex.Replace(ФайлВинт, "msdosinitiated\s{0,5}=.{0,}", "msdosinitiated=""0""" & vbNewLine & "autopartition=""0""", RegexOptions.IgnoreCase)
                    Case InStr(ФайлВинт, "autopartition", CompareMethod.Text) > 0
                        ФайлВинт = Regex.Replace(ФайлВинт, "autopartition\s{0,5}=.{0,}", "autopartition=""0""" & vbNewLine & "msdosinitiated=""0""", RegexOptions.IgnoreCase)
                    Case InStr(ФайлВинт, "[data]", CompareMethod.Text) > 0
                        ФайлВинт = Replace(ФайлВинт, "[data]", "[data]" & vbNewLine & "msdosinitiated=""0""" & vbNewLine & "autopartition=""0""", Compare:=CompareMethod.Text)
                    Case InStr(ФайлВинт, "[data]", CompareMethod.Text) = 0
                        ФайлВинт = "[data]" & vbNewLine & "msdosinitiated=""0""" & vbNewLine & "autopartition=""0""" & vbNewLine & vbNewLine & ФайлВинт
                End Select
                File.WriteAllText(PrWXP & indexd & "\WIN\AMD64\WINNT.SIF", ФайлВинт, System.Text.Encoding.Default)

            Else
                My.Computer.FileSystem.WriteAllBytes(PrWXP & indexd & "\WIN\AMD64\WINNT.SIF", My.Resources.chablon5, False)
            End If

            If My.Computer.FileSystem.FileExists(PrWXP & indexd & "\WIN\AMD64\setup.ex_") Then
                My.Computer.FileSystem.DeleteFile(PrWXP & indexd & "\WIN\AMD64\setup.ex_", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
                My.Computer.FileSystem.WriteAllBytes(PrWXP & indexd & "\WIN\AMD64\setup.ex_", My.Resources.setup, False)
            End If


            My.Computer.FileSystem.WriteAllBytes(PrWXP & indexd & "\WIN\AMD64\mnt.exe", My.Resources.MNT, False)
            My.Computer.FileSystem.WriteAllText(PrWXP & indexd & "\WIN\AMD64\setup.cmd", Replace(My.Resources.setup1, "WINSETUPX", indexd), False)
            My.Computer.FileSystem.WriteAllBytes(PrWXP & indexd & "\WIN\AMD64\setupWST.exe", My.Resources.setupWST, False)
            cd.AddDirectory("AMD64")
            ' BOOTFONT.BIN from AMD64 is added only when the i386 copy has none, so a file already
            ' added by the i386 block is not added again.
            If My.Computer.FileSystem.FileExists(PrWXP & indexd & "\WIN\AMD64\BOOTFONT.BIN") And Not My.Computer.FileSystem.FileExists(PrWXP & indexd & "\WIN\i386\BOOTFONT.BIN") Then cd.AddFile("BOOTFONT.BIN", PrWXP & indexd & "\WIN\AMD64\BOOTFONT.BIN")

            cd.AddFile("AMD64\NTDETECT.COM", IsWXP & "\AMD64\NTDETECT.COM")
            cd.AddFile("AMD64\SETUPLDR.BIN", IsWXP & "\AMD64\SETUPLDR.BIN")

            Состояние2 = My.Resources.String25 & " TXTSETUP.SIF"
            TxtS.ПутьКФайлу = IsWXP & "\AMD64\TXTSETUP.SIF"
            TxtS.КаталогУстановщика = "\" & indexd & "\WIN\"
            TxtS.КаталогОсновной = "\" & indexd & "\WIN\AMD64\"
            TxtS.Индекс = indexd
            TxtS.Сложный = True
            cd.AddFile("AMD64\TXTSETUP.SIF", System.Text.Encoding.Default.GetBytes(TxtS.СценарийУстановки))
            TxtS.Сброс()
        End If


        Состояние2 = My.Resources.String51
        ' The image path joins PrWXP, indexd and \WIN.ISO with no separator before indexd,
        ' matching the folder the tree was copied into.
        cd.Build(PrWXP & indexd & "\WIN.ISO")

        ТекРазмерФ = ТекРазмерФ + My.Computer.FileSystem.GetFileInfo(PrWXP & indexd & "\WIN.ISO").Length
        ' The finished image's size is added to the progress value as well, then the status text
        ' is cleared.
        m_oProgressBarValue = m_oProgressBarValue + My.Computer.FileSystem.GetFileInfo(PrWXP & indexd & "\WIN.ISO").Length
        Состояние2 = ""
    End Sub
    Public Function RazWXP(ByVal IsWXP As String) As Double


        RazWXP = Me.CheckMemorySize(IsWXP)
    End Function
    ''' <summary>
    ''' Every file is copied with the framework call, which does not overwrite, so an existing
    ''' destination file raises an exception; each copied size goes to both counters. Folders are
    ''' created before recursing so their files have a place to land.
    ''' </summary>
    Private Sub КопированиеФайлов(ByVal Path As String, ByVal Цель As String, ByVal pathconct As String)

        Dim dFiles As New IO.DirectoryInfo(Path)


        For Each oFile As IO.FileInfo In dFiles.GetFiles
            Состояние2 = My.Resources.String20 & " " & oFile.Name
            My.Computer.FileSystem.CopyFile(oFile.FullName, Replace(oFile.FullName, pathconct, Цель))
            ТекРазмерФ = ТекРазмерФ + oFile.Length
            m_oProgressBarValue = m_oProgressBarValue + oFile.Length
        Next
        For Each oDir As IO.DirectoryInfo In dFiles.GetDirectories
            My.Computer.FileSystem.CreateDirectory(Replace(oDir.FullName, pathconct, Цель))
            КопированиеФайлов(oDir.FullName, Цель, pathconct)
        Next
    End Sub
    ''' <summary>
    ''' Sums file lengths recursively as a Double; an empty tree gives 0, and a missing path throws
    ''' from GetFiles.
    ''' </summary>
    Public Function CheckMemorySize(ByVal Path As String) As Double

        ' Функция проверки размера но диске

        Dim d As Double = 0
        Dim dir As New DirectoryInfo(Path)

        For Each f As FileInfo In dir.GetFiles
            d = d + f.Length
        Next

        For Each dd As DirectoryInfo In dir.GetDirectories
            d = d + Me.CheckMemorySize(dd.FullName)
        Next

        Return d


    End Function

End Class
