''' <summary>
''' Builds a GRUB4DOS boot setup for a target folder. Создание_текста_меню turns a distribution
''' kind, a menu caption and a folder number into one menu.lst entry. ОпределитьТип maps a stored
''' kind name back to a Тип value. Создание_файлов_загрузчика writes the loader images, support
''' files and the finished menu text to disk. Each entry begins with two line feeds, so entries can
''' be concatenated directly into the Текст_меню that is written out. Several entries reference
''' files under /WINSETUP and /root, and those files are written by Создание_файлов_загрузчика.
''' </summary>
Public Class Меню_загрузчика
    ''' <summary>
    ''' These fields hold script fragments for Создание_текста_меню. Every call reassigns each one
    ''' before it is read, so nothing from a previous call reaches the result.
    ''' </summary>
    Dim Заголовок As String
    Dim СтрокаXP As String
    Dim СтрокаXP1 As String
    Dim СтрокаXP2 As String
    Dim СтрокаXP3 As String
    Dim СтрокаXP4 As String
    Dim СтрокаXP5 As String
    Dim СтрокаXP6 As String
    Dim СтрокаXP7 As String
    Dim СтрокаXP8 As String
    Dim СтрокаVista As String
    Dim СтрокаKRD As String
    Dim СтрокаISO As String
    Dim СтрокаAlkid As String
    Dim СтрокаNT As String
    Dim СтрокаBoot As String
    Dim СтрокаHDD As String
    Dim СтрокаCD As String
    Dim СтрокаL As String
    Dim СтрокаESET As String
    ''' <summary>
    ''' Holds the fragment picked by the Select Case, and it becomes the body of the returned entry.
    ''' </summary>
    Dim стр As String
    ''' <summary>
    ''' ОпределитьТип parses these member names, so renaming a member changes which stored strings
    ''' it accepts.
    ''' </summary>
    Public Enum Тип
        ''' <summary>
        ''' The _F, _ISO and _UDF variants of a Windows kind produce identical scripts in this
        ''' class, and so do the two Alkid variants.
        ''' </summary>
        WindowsNT_F
        WindowsRT_F
        WindowsNT_ISO
        WindowsRT_ISO
        WindowsNT_UDF
        WindowsRT_UDF
        KRD
        Command_Line
        Reboot
        OFF
        Hard_Disk
        CD_DVD
        Alkid_ISO
        Alkid_UDF
        BuildNT
        Linux
        ''' <summary>
        ''' Live_ISO and Live_UDF have no case of their own in Создание_текста_меню, so they fall
        ''' through to the liveCD.iso script.
        ''' </summary>
        Live_ISO
        Live_UDF
        Eset
        Нет
    End Enum
    ''' <summary>
    ''' Selects which embedded loader image Создание_файлов_загрузчика copies as grldr and ntldr.
    ''' </summary>
    Public Enum Версия
        v_0_4_4
        v_0_4_5_b
        v_0_4_6_a
    End Enum
    ''' <summary>
    ''' Builds all fragments with Индекс inserted as the folder name, then returns the one matching
    ''' the kind. For example, Индекс = 3 gives "ls /3/WIN.ISO || find --set-root --ignore-cd
    ''' /3/WIN.ISO" in the Windows script and "set ISO=/3/rescue.iso" in the KRD script.
    ''' </summary>
    Public Function Создание_текста_меню(ByVal Тип_дистрибутива As Тип, ByVal Имя_пункта_меню As String, ByVal Индекс As Long) As String
        Заголовок = "title " & Имя_пункта_меню
        СтрокаXP1 = "map --unmap=0:0xff" & vbLf & "map --unhook"
        ' вывод строки:
        ' ls /Индекс/WIN.ISO || find --set-root --ignore-cd /Индекс/WIN.ISO
        СтрокаXP2 = "ls /" & Индекс & "/WIN.ISO || find --set-root --ignore-cd /" & Индекс & "/WIN.ISO"
        СтрокаXP3 = "map /" & Индекс & "/WIN.ISO (0xff) || map --mem /" & Индекс & "/WIN.ISO (0xff)"
        СтрокаXP4 = "checkrange 0x00,0x01 read 0x8280 && configfile /WINSETUP/fd.lst" & vbLf & "checkrange 8 calc *0x475 & 0xFF && configfile /WINSETUP/8.lst"
        СтрокаXP5 = "checkrange 7 calc *0x475 & 0xFF && configfile /WINSETUP/7.lst" & vbLf & "checkrange 6 calc *0x475 & 0xFF && configfile /WINSETUP/6.lst"
        СтрокаXP6 = "checkrange 5 calc *0x475 & 0xFF && configfile /WINSETUP/5.lst" & vbLf & "checkrange 4 calc *0x475 & 0xFF && configfile /WINSETUP/4.lst"
        СтрокаXP7 = "checkrange 3 calc *0x475 & 0xFF && configfile /WINSETUP/3.lst" & vbLf & "checkrange 2 calc *0x475 & 0xFF && configfile /WINSETUP/2.lst"
        СтрокаXP8 = "checkrange 1 calc *0x475 & 0xFF && configfile /WINSETUP/1.lst"

        СтрокаXP = СтрокаXP1 & vbLf & СтрокаXP2 & vbLf & СтрокаXP3 & vbLf & СтрокаXP4 & vbLf & СтрокаXP5 & vbLf & СтрокаXP6 & vbLf & СтрокаXP7 & vbLf & СтрокаXP8

        СтрокаVista = "find --set-root /SOURCES/BOOT.WIM" & vbLf & _
        "chainloader /boot/BOOTMGR" & vbLf & "boot"

        СтрокаISO = "map /" & Индекс & "/liveCD.iso (0xff) || map --mem /" & Индекс & "/liveCD.iso (0xff)" & vbLf & _
         "map --hook root (0xff)" & vbLf & "chainloader (0xff)"

        СтрокаHDD = "map (hd1) (hd0)" & vbLf & _
        "map --hook" & vbLf & _
        "chainloader (hd0)+1" & vbLf & _
        "rootnoverify (hd0)"

        СтрокаCD = "cdrom --init" & vbLf & _
        "map --hook" & vbLf & _
        "chainloader (cd0)"

        СтрокаAlkid = "find --set-root /MiniNT/SETUPLDR.BIN" & vbLf & _
        "chainloader /MiniNT/SETUPLDR.BIN" & vbLf & _
        "boot"

        СтрокаNT = "map --mem /root/firadisk.IMA (fd0)" & vbLf & _
        "map --mem /" & Индекс & "/NT.iso (0xff)" & vbLf & _
        "map --hook root (0xff)" & vbLf & "chainloader (0xff)"

        СтрокаL = "parttype (%@root:~1,3%,3)" & vbLf & _
            "set ISO=/" & Индекс & "/linux.iso" & vbLf & _
            "partnew (%@root:~1,3%,3) 0x00 %ISO%" & vbLf & _
            "map %ISO% (0xff) || map --mem %ISO% (0xff)" & vbLf & _
            "echo -e \r\n" & vbLf & _
            "map --hook root (0xff)" & vbLf & "chainloader (0xff)"

        СтрокаKRD = "parttype (%@root:~1,3%,3)" & vbLf & _
            "set ISO=/" & Индекс & "/rescue.iso" & vbLf & _
            "partnew (%@root:~1,3%,3) 0x00 %ISO%" & vbLf & _
            "map %ISO% (0xff) || map --mem %ISO% (0xff)" & vbLf & _
            "echo -e \r\n" & vbLf & _
            "map --hook root (0xff)" & vbLf & "chainloader (0xff)"

        СтрокаESET = "parttype (%@root:~1,3%,3)" & vbLf & _
            "set ISO=/" & Индекс & "/eset_sysrescue.iso" & vbLf & _
            "partnew (%@root:~1,3%,3) 0x00 %ISO%" & vbLf & _
            "map %ISO% (0xff) || map --mem %ISO% (0xff)" & vbLf & _
            "echo -e \r\n" & vbLf & _
            "map --hook root (0xff)" & vbLf & "chainloader (0xff)"

        'блок выбора из Тип
        Select Case Тип_дистрибутива
            Case Тип.WindowsNT_F
                стр = СтрокаXP
            Case Тип.WindowsRT_F
                стр = СтрокаVista
            Case Тип.WindowsNT_ISO
                стр = СтрокаXP
            Case Тип.WindowsRT_ISO
                стр = СтрокаVista
            Case Тип.WindowsNT_UDF
                стр = СтрокаXP
            Case Тип.WindowsRT_UDF
                стр = СтрокаVista
            Case Тип.KRD
                стр = СтрокаKRD
            ' Command_Line, Reboot and OFF each emit a single command and ignore Индекс.
            Case Тип.Command_Line
                стр = "commandline"
            Case Тип.Reboot
                стр = "reboot"
            Case Тип.OFF
                стр = "halt"
            Case Тип.Hard_Disk
                стр = СтрокаHDD
            Case Тип.CD_DVD
                стр = СтрокаCD
            Case Тип.Alkid_ISO
                стр = СтрокаAlkid
            Case Тип.Alkid_UDF
                стр = СтрокаAlkid
            Case Тип.BuildNT
                стр = СтрокаNT
            Case Тип.Linux
                стр = СтрокаL
            Case Тип.Eset
                стр = СтрокаESET
            ' This branch handles Live_ISO, Live_UDF, Нет and any value outside the enum, all of
            ' which map liveCD.iso from the Индекс folder.
            Case Else
                стр = СтрокаISO
        End Select

        ' The two leading line feeds separate entries when they are appended. For example,
        ' (Тип.Reboot, "Restart", 0) returns a newline, a newline, "title Restart", a newline,
        ' then "reboot".
        Return vbLf & vbLf & Заголовок & vbLf & стр
    End Function
    ''' <summary>
    ''' Writes all loader files under Путь, which is expected to be a folder path without a trailing
    ''' backslash because each name is appended with a leading "\".
    ''' </summary>
    Public Sub Создание_файлов_загрузчика(ByVal Путь As String, ByVal Текст_меню As String, ByVal Тема_оформления_меню() As Byte, ByVal Версия_GRUB4DOS As Версия)

        ' The WINSETUP set is written only when the folder is absent, so an existing WINSETUP
        ' folder keeps whatever files it already holds.
        If IO.Directory.Exists(Путь + "\WINSETUP") = False Then
            IO.Directory.CreateDirectory(Путь + "\WINSETUP")
            IO.File.WriteAllText(Путь + "\WINSETUP\fd.lst", My.Resources.fd)
            IO.File.WriteAllBytes(Путь + "\WINSETUP\usbdrive.tag", My.Resources.usbdrive)
            IO.File.WriteAllText(Путь + "\WINSETUP\1.lst", My.Resources._1)
            IO.File.WriteAllText(Путь + "\WINSETUP\2.lst", My.Resources._2)
            IO.File.WriteAllText(Путь + "\WINSETUP\3.lst", My.Resources._3)
            IO.File.WriteAllText(Путь + "\WINSETUP\4.lst", My.Resources._4)
            IO.File.WriteAllText(Путь + "\WINSETUP\5.lst", My.Resources._5)
            IO.File.WriteAllText(Путь + "\WINSETUP\6.lst", My.Resources._6)
            IO.File.WriteAllText(Путь + "\WINSETUP\7.lst", My.Resources._7)
            IO.File.WriteAllText(Путь + "\WINSETUP\8.lst", My.Resources._8)
        End If

        ' The same image is written under both the grldr and ntldr names.
        Select Case Версия_GRUB4DOS
            Case Версия.v_0_4_4
                IO.File.WriteAllBytes(Путь + "\grldr", My.Resources.Resource1.grldr_0_4_4)
                IO.File.WriteAllBytes(Путь + "\ntldr", My.Resources.Resource1.grldr_0_4_4)
            Case Версия.v_0_4_5_b
                IO.File.WriteAllBytes(Путь + "\grldr", My.Resources.Resource1.grldr_0_4_5b)
                IO.File.WriteAllBytes(Путь + "\ntldr", My.Resources.Resource1.grldr_0_4_5b)
            Case Версия.v_0_4_6_a
                IO.File.WriteAllBytes(Путь + "\grldr", My.Resources.Resource1.grldr)
                IO.File.WriteAllBytes(Путь + "\ntldr", My.Resources.Resource1.grldr)
            ' Values outside the enum get the same image as v_0_4_6_a.
            Case Else
                IO.File.WriteAllBytes(Путь + "\grldr", My.Resources.Resource1.grldr)
                IO.File.WriteAllBytes(Путь + "\ntldr", My.Resources.Resource1.grldr)
        End Select
        ' These files are overwritten on every call regardless of what already exists.
        IO.File.WriteAllBytes(Путь + "\grldr.mbr", My.Resources.Resource1.grldr1)
        IO.File.WriteAllBytes(Путь + "\bootmgr", My.Resources.Resource1.bootmgr)
        IO.File.WriteAllText(Путь + "\AUTORUN.INF", My.Resources.Resource1.AUTORUN)
        IO.File.WriteAllBytes(Путь + "\MobaLiveUSB_0.2.exe", My.Resources.Resource1.MobaLiveUSB_0_2)

        ' CreateDirectory creates both root and root\fonts in one step, and it does nothing if
        ' they already exist.
        IO.Directory.CreateDirectory(Путь + "\root\fonts")
        IO.File.WriteAllBytes(Путь + "\root\Icon.ico", My.Resources.Resource1.Icon1)
        IO.File.WriteAllBytes(Путь + "\root\bcd", My.Resources.Resource1.bcd)
        ' СтрокаNT maps this image as (fd0).
        IO.File.WriteAllBytes(Путь + "\root\firadisk.IMA", My.Resources.Resource1.firadisk)
        IO.File.WriteAllBytes(Путь + "\root\fonts\8x16_866.psf", My.Resources.Resource1._8x16_866)
        IO.File.WriteAllBytes(Путь + "\root\fonts\textfont", My.Resources.Resource1.textfont)

        ' File.Create returns an open stream. Closing it releases the handle and leaves an empty
        ' marker file, truncating any existing one.
        IO.File.Create(Путь + "\liveusb").Close()

        ' Without a theme, menu.lst is encoded in code page 866. With a theme, the theme bytes go
        ' to root\gfx and the menu is written with the WriteAllText default encoding instead.
        If Тема_оформления_меню Is Nothing Then
            IO.File.WriteAllText(Путь + "\menu.lst", Текст_меню, _
                                        System.Text.Encoding.GetEncoding(866))
        Else
            IO.File.WriteAllBytes(Путь + "\root\gfx", Тема_оформления_меню)
            IO.File.WriteAllText(Путь + "\menu.lst", Текст_меню)
        End If
    End Sub
    ''' <summary>
    ''' Compares the input against each member's ToString name and returns the first match, so the
    ''' strings it accepts are exactly the enum member names.
    ''' </summary>
    Function ОпределитьТип(ByVal Значение As String) As Тип
        Select Case Значение
            Case Тип.WindowsNT_F.ToString
                Return Тип.WindowsNT_F
            Case Тип.WindowsRT_F.ToString
                Return Тип.WindowsRT_F
            Case Тип.WindowsNT_ISO.ToString
                Return Тип.WindowsNT_ISO
            Case Тип.WindowsRT_ISO.ToString
                Return Тип.WindowsRT_ISO
            Case Тип.WindowsNT_UDF.ToString
                Return Тип.WindowsNT_UDF
            Case Тип.WindowsRT_UDF.ToString
                Return Тип.WindowsRT_UDF
            Case Тип.KRD.ToString
                Return Тип.KRD
            Case Тип.Command_Line.ToString
                Return Тип.Command_Line
            Case Тип.Reboot.ToString
                Return Тип.Reboot
            Case Тип.OFF.ToString
                Return Тип.OFF
            Case Тип.CD_DVD.ToString
                Return Тип.CD_DVD
            Case Тип.Hard_Disk.ToString
                Return Тип.Hard_Disk
            Case Тип.Alkid_ISO.ToString
                Return Тип.Alkid_ISO
            Case Тип.Alkid_UDF.ToString
                Return Тип.Alkid_UDF
            Case Тип.BuildNT.ToString
                Return Тип.BuildNT
            Case Тип.Linux.ToString
                Return Тип.Linux
            Case Тип.Live_ISO.ToString
                Return Тип.Live_ISO
            Case Тип.Live_UDF.ToString
                Return Тип.Live_UDF
            Case Тип.Eset.ToString
                Return Тип.Eset
            Case Тип.Нет.ToString
                Return Тип.Нет
            ' Unrecognised strings become Нет, which Создание_текста_меню then renders with the
            ' liveCD.iso script.
            Case Else
                Return Тип.Нет
        End Select
    End Function
End Class
