Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>What the tests share: test data, Form1's private members, message boxes.</summary>
Module Помощь
    Public Const Ключ As String = "HKEY_CURRENT_USER\Software\valvivia\boutler_v2\SETTINGS"

    Function НоваяПапка() As String
        Dim Путь As String = Path.Combine(Path.GetTempPath(), "boutler-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Путь)
        Return Путь & Path.DirectorySeparatorChar
    End Function

    Sub Файл(ByVal Путь As String, ByVal Текст As String)
        Directory.CreateDirectory(Path.GetDirectoryName(Путь))
        File.WriteAllText(Путь, Текст)
    End Sub

    Public Const TxtSetup As String = "[Strings]" & vbCrLf & "productname = ""Windows XP Professional""" & vbCrLf & "[SetupData]" & vbCrLf & "SetupSourcePath = ""\""" & vbCrLf & "ProductType = 0" & vbCrLf

    ''' <summary>
    ''' An XP setup tree: i386 with TXTSETUP.SIF, SETUPLDR.BIN, NTDETECT.COM, NTDLL.dll. Paths are
    ''' case-sensitive here, and mtype and WindowsNT spell these names differently: both spellings.
    ''' </summary>
    Function ПапкаXP() As String
        Dim Папка As String = НоваяПапка()
        For Each Имя As String In {"TXTSETUP.SIF", "txtsetup.sif"}
            Файл(Папка & "i386/" & Имя, TxtSetup)
        Next
        For Each Имя As String In {"SETUPLDR.BIN", "setupldr.bin", "NTDETECT.COM", "ntdetect.com", "NTDLL.dll", "setup.ex_"}
            Файл(Папка & "i386/" & Имя, Имя)
        Next
        Return Папка
    End Function

    ''' <summary>An Alkid Live tree: A386 with TXTSETUP.SIF that names it, SETUPLDR.BIN, NTDETECT.COM.</summary>
    Function ПапкаAlkid() As String
        Dim Папка As String = НоваяПапка()
        Файл(Папка & "A386/TXTSETUP.SIF", "Starting Alkid Live CD")
        Файл(Папка & "A386/SETUPLDR.BIN", "ldr")
        Файл(Папка & "A386/NTDETECT.COM", "ntdetect")
        Return Папка
    End Function

    ''' <summary>A Vista-or-later setup tree whose sources\install.wim is a real WIM named Имя.</summary>
    Function ПапкаVista(ByVal Имя As String) As String
        Dim Папка As String = НоваяПапка()
        Файл(Папка & "boot/BCD", "bcd")
        Файл(Папка & "bootmgr", "bootmgr")
        Файл(Папка & "sources/boot.wim", "boot")
        Dim Содержимое As String = НоваяПапка()
        Файл(Содержимое & "readme.txt", "image")
        Dim Процесс As Process = Process.Start(New ProcessStartInfo("wimcapture", """" & Содержимое & """ """ & Папка & "sources/install.wim"" """ & Имя & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Процесс.StandardOutput.ReadToEnd()
        Процесс.WaitForExit()
        Assert.Equal(0, Процесс.ExitCode)
        Return Папка
    End Function

    ''' <summary>An ISO image (Joliet; UDF too when asked) of a folder tree, made by genisoimage.</summary>
    Function Образ(ByVal Папка As String, Optional ByVal Загрузочный As Boolean = False, Optional ByVal UDF As Boolean = False) As String
        Dim Файл As String = Папка.TrimEnd(Path.DirectorySeparatorChar) & ".iso"
        Dim Параметры As String = "-quiet -J -r" & If(UDF, " -udf", "") & " -o """ & Файл & """ "
        If Загрузочный Then
            File.WriteAllBytes(Папка & "boot.img", New Byte(2047) {})
            Параметры &= "-b boot.img -no-emul-boot -boot-load-size 4 "
        End If
        Dim Процесс As Process = Process.Start(New ProcessStartInfo("genisoimage", Параметры & """" & Папка & """") With {.UseShellExecute = False})
        Процесс.WaitForExit()
        Assert.Equal(0, Процесс.ExitCode)
        Return Файл
    End Function

    Private ReadOnly Тип As New mtype.ТипДистрибутива

    ''' <summary>What Обзор папки and Добавить do: detect the folder's type and name, then add it.</summary>

    Sub ДобавитьПапку(ByVal Форма As Бутлер.Form1, ByVal Путь As String)
        Форма.Путь_к_папке.Text = Путь
        Форма.Название_папки.Text = Тип.НазваниеСистемы_Папка(Путь)
        Задать(Форма, "тип_папки", Тип.ТипСистемы_Папка(Путь).ToString)
        Вызвать(Форма, "Добавить1_Click")
    End Sub

    ''' <summary>What Обзор образа and Добавить do for an image.</summary>
    Sub ДобавитьОбраз(ByVal Форма As Бутлер.Form1, ByVal Путь As String)
        Форма.Путь_к_образу.Text = Путь
        Форма.Название_образа.Text = Тип.НазваниеСистемы_Образ(Путь)
        Задать(Форма, "тип_образа", Тип.ТипСистемы_Образ(Путь).ToString)
        Вызвать(Форма, "Добавить2_Click")
    End Sub

    ''' <summary>
    ''' The drive's \DosDevices value under HKLM\SYSTEM\MountedDevices, which WindowsNT reads by the
    ''' first two characters of the target (the registry lives in files under Mono).
    ''' </summary>
    Sub ЗаписатьДиск(ByVal Флешка As String, ByVal Байты As Byte())
        Microsoft.Win32.Registry.SetValue("HKEY_LOCAL_MACHINE\SYSTEM\MountedDevices", "\DosDevices\" & Microsoft.VisualBasic.Left(Флешка, 2), Байты, Microsoft.Win32.RegistryValueKind.Binary)
    End Sub

    Function Поле(ByVal Объект As Object, ByVal Имя As String) As Object
        Return Объект.GetType().GetField(Имя, BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Public).GetValue(Объект)
    End Function

    Sub Задать(ByVal Объект As Object, ByVal Имя As String, ByVal Значение As Object)
        Объект.GetType().GetField(Имя, BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Static).SetValue(Объект, Значение)
    End Sub

    Sub Вызвать(ByVal Объект As Object, ByVal Имя As String, ParamArray ByVal Аргументы As Object())
        If Аргументы.Length = 0 Then Аргументы = {Nothing, EventArgs.Empty}
        Объект.GetType().GetMethod(Имя, BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Public).Invoke(Объект, Аргументы)
    End Sub

    ''' <summary>Drops a file or folder on the boot list.</summary>
    Sub Бросить(ByVal Форма As Бутлер.Form1, ByVal Путь As String)
        Dim Данные As New DataObject(DataFormats.FileDrop, New String() {Путь.TrimEnd(Path.DirectorySeparatorChar)})
        Вызвать(Форма, "Список_DragDrop", Nothing, New DragEventArgs(Данные, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
    End Sub

    ''' <summary>A fresh main form, made the way the program makes it, with the settings given.</summary>
    Function НоваяФорма(Optional ByVal SelectTheme As Boolean = False, Optional ByVal ShowDrive As Boolean = False) As Бутлер.Form1
        Microsoft.Win32.Registry.SetValue(Ключ, "SelectTheme", SelectTheme.ToString)
        Microsoft.Win32.Registry.SetValue(Ключ, "ShowDrive", ShowDrive.ToString)
        Microsoft.Win32.Registry.SetValue(Ключ, "Grub", "3")
        Бутлер.My.MyProject.Forms.Form1 = Nothing
        Dim Форма As Бутлер.Form1 = Бутлер.My.MyProject.Forms.Form1
        Задать(Форма, "КоличествоПунктов", 0)
        Форма.Show()
        Application.DoEvents()
        Return Форма
    End Function

    ''' <summary>Runs Действие and closes each message box it shows; returns their texts.</summary>
    Function Сообщения(ByVal Действие As Action) As List(Of String)
        Dim Тексты As New List(Of String)
        Dim Таймер As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler Таймер.Tick, Sub()
                                    For Each Окно As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                        If Окно.GetType().Name = "MessageBoxForm" Then
                                            Тексты.Add(CStr(Окно.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Окно)))
                                            Окно.BeginInvoke(New Action(AddressOf Окно.Close))
                                        End If
                                    Next
                                End Sub
        Таймер.Start()
        Try
            Действие()
            Dim Срок As Date = Date.Now.AddSeconds(2)
            While Date.Now < Срок
                Application.DoEvents()
                Thread.Sleep(20)
            End While
        Finally
            Таймер.Stop()
        End Try
        Return Тексты
    End Function
End Module
