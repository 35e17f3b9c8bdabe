Imports Бутлер

''' <summary>The boot list: adding folders, images and commands, drops, refusals, removals, themes.</summary>
Public Class СписокТесты
    ''' <summary>
    ''' Joins number, name and type (columns 0, 1 and 3) of each row as "number|name|type", leaving
    ''' out column 2, the file or folder column, so the expected arrays hold no temporary paths.
    ''' </summary>
    Private Shared Function Строки(ByVal Форма As Form1) As String()
        Return Форма.Список.Items.Cast(Of ListViewItem)().Select(Function(Строка) Строка.Text & "|" & Строка.SubItems(1).Text & "|" & Строка.SubItems(3).Text).ToArray()
    End Function

    <Fact>
    Sub Папка_и_образ_добавляются_с_типом_и_названием()
        Dim Форма As Form1 = НоваяФорма()
        Dim XP As String = ПапкаXP()
        ДобавитьПапку(Форма, XP.TrimEnd(Path.DirectorySeparatorChar))
        Dim Путь As String = Образ(XP)
        ДобавитьОбраз(Форма, Путь)
        ' Opening the image exclusively throws if the form still holds a handle to it, so this
        ' checks that adding an image leaves the file unlocked.
        File.Open(Путь, FileMode.Open, FileAccess.ReadWrite, FileShare.None).Close()
        ' A folder and an image of the same system get the same name but the types _F and _ISO,
        ' numbered in adding order.
        Assert.Equal({"1|Установка Windows XP Professional|WindowsNT_F", "2|Установка Windows XP Professional|WindowsNT_ISO"}, Строки(Форма))
        Assert.Equal("", Форма.Путь_к_образу.Text)
        Assert.False(Форма.Добавить2.Enabled)
        Форма.Close()
    End Sub

    <Fact>
    Sub Команды_добавляются_со_своими_типами()
        Dim Форма As Form1 = НоваяФорма()
        ' Each command button enables Добавить3, and the row appears on the Добавить3 click, so
        ' the loop order sets the numbers 1 to 5.
        For Each Кнопка As String In {"Запуск_HDD_Click", "Запуск_CD_Click", "Консоль_Click", "Перезагрузка_Click", "Выключение_Click"}
            Вызвать(Форма, Кнопка)
            Assert.True(Форма.Добавить3.Enabled)
            Вызвать(Форма, "Добавить3_Click")
        Next
        Assert.Equal({"1|Запуск с жесткого диска|Hard_Disk", "2|Запуск дисковода СD/DVD|CD_DVD", "3|Командная строка|Command_Line", "4|Перезагрузка|Reboot", "5|Выключение|OFF"}, Строки(Форма))
        Assert.Equal("Не нужен", Форма.Список.Items(0).SubItems(2).Text)
        Форма.Close()
    End Sub

    <Fact>
    Sub Брошенное_определяется_второе_и_неизвестное_отклоняются_до_удаления()
        Dim Форма As Form1 = НоваяФорма()
        Dim Alkid As String = ПапкаAlkid()
        Dim Kasper As String = НоваяПапка()
        Файл(Kasper & "Rescue/KRD.VERSION", "10")
        Dim Пусто As String = НоваяПапка()
        Dim Vista As String = ПапкаVista("Windows 8 Pro")
        Бросить(Форма, Vista)
        Бросить(Форма, Образ(Alkid))
        Бросить(Форма, Образ(Kasper))
        Assert.Equal({"1|Установка Windows 8 Pro|WindowsRT_F", "2|Запуск Alkid Live CD|Alkid_ISO", "3|Kaspersky Rescue Disc|KRD"}, Строки(Форма))

        ' A second item of a kind already listed is refused with one message each: 95 for the
        ' Windows 8 folder, 98 for Alkid and 97 for KRD; an empty folder gets 96.
        Assert.Equal({ТС.ПолучитьТекст(95)}, Сообщения(Sub() Бросить(Форма, Vista)))
        Assert.Equal({ТС.ПолучитьТекст(98)}, Сообщения(Sub() Бросить(Форма, Образ(Alkid))))
        Assert.Equal({ТС.ПолучитьТекст(97)}, Сообщения(Sub() Бросить(Форма, Образ(Kasper))))
        Assert.Equal({ТС.ПолучитьТекст(96)}, Сообщения(Sub() Бросить(Форма, Пусто)))
        Assert.Equal(3, Форма.Список.Items.Count)

        Форма.Список.Items(0).Selected = True
        Вызвать(Форма, "Удалить1_Click")
        Форма.Список.Items(1).Selected = True
        Вызвать(Форма, "Form1_KeyDown", Nothing, New KeyEventArgs(Keys.Delete))
        Assert.Equal({"1|Запуск Alkid Live CD|Alkid_ISO"}, Строки(Форма))
        ' Once their rows are gone, the same folder and image are accepted again without messages
        ' and are appended after the remaining row, numbered 2 and 3.
        Assert.Empty(Сообщения(Sub()
                                   Бросить(Форма, Vista)
                                   Бросить(Форма, Образ(Kasper))
                               End Sub))
        Assert.Equal({"1|Запуск Alkid Live CD|Alkid_ISO", "2|Установка Windows 8 Pro|WindowsRT_F", "3|Kaspersky Rescue Disc|KRD"}, Строки(Форма))
        Форма.Close()
    End Sub

    <Fact>
    Sub Удаление_кнопками_снимает_флаги_Alkid_и_KRD_и_перенумеровывает()
        Dim Форма As Form1 = НоваяФорма()
        Dim Alkid As String = ПапкаAlkid()
        Вызвать(Форма, "Консоль_Click")
        Вызвать(Форма, "Добавить3_Click")
        ДобавитьОбраз(Форма, Образ(Alkid))
        Dim Kasper As String = НоваяПапка()
        Файл(Kasper & "Rescue/KRD.VERSION", "10")
        Бросить(Форма, Образ(Kasper))
        ' Rows are now command line (0), Alkid (1) and KRD (2).
        Assert.True(CBool(Поле(Форма, "флагAlkid")))
        Форма.Список.Items(1).Selected = True
        Assert.True(Форма.Удалить2.Enabled)
        Вызвать(Форма, "Удалить2_Click")
        Assert.False(CBool(Поле(Форма, "флагAlkid")))
        Форма.Список.Items(1).Selected = True
        Вызвать(Форма, "Удалить1_Click")
        Assert.False(CBool(Поле(Форма, "флагKRD")))
        Форма.Список.Items(0).Selected = True
        Вызвать(Форма, "Удалить3_Click")
        Assert.Empty(Форма.Список.Items)
        ' An empty list leaves Далее disabled.
        Assert.False(Форма.Далее.Enabled)
        Форма.Close()
    End Sub

    <Fact>
    Sub Шаг_тем_показывает_название_картинку_и_текстовый_режим()
        Dim Форма As Form1 = НоваяФорма(SelectTheme:=True, ShowDrive:=True)
        Assert.Equal(ТС.ПолучитьТекст(32), Форма.Далее.Text)
        Вызвать(Форма, "Консоль_Click")
        Вызвать(Форма, "Добавить3_Click")
        Форма.Список_дисков.Items(0).Selected = True
        ' One row and a selected drive are enough to enable Далее.
        Assert.True(Форма.Далее.Enabled)
        Dim Место As Drawing.Rectangle = Форма.Panel1.Bounds
        Вызвать(Форма, "Далее_Click")
        Assert.True(Форма.Panel3.Visible)
        ' Panel3 takes the exact place of Panel1.
        Assert.Equal(Место, Форма.Panel3.Bounds)
        Assert.Equal(15, Форма.Темочки.Items.Count)
        Форма.Темочки.Items(2).Selected = True
        Вызвать(Форма, "Темочки_Click")
        Assert.Equal("anvir_sea_ru", Форма.Label15.Text)
        Вызвать(Форма, "Темочки_MouseDoubleClick", Nothing, New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0))
        ' Double-clicking opens a gfx window with the theme picture; Single fails unless exactly
        ' one is open.
        Dim Картинка As Form = Application.OpenForms.Cast(Of Form)().Single(Function(Окно) TypeOf Окно Is gfx)
        Assert.NotNull(Картинка.BackgroundImage)
        Вызвать(Картинка, "gfx_DoubleClick", Nothing, Nothing)
        Assert.True(Картинка.IsDisposed)
        Форма.CheckBox1.Checked = True
        ' Checking CheckBox1 (text mode) disables the theme list and enables Button8.
        Assert.False(Форма.Темочки.Enabled)
        Assert.True(Форма.Button8.Enabled)
        Вызвать(Форма, "ButtonX2_Click")
        ' ButtonX2 goes back from the theme step to Panel1.
        Assert.True(Форма.Panel1.Visible)
        Assert.False(Форма.Panel3.Visible)
        Форма.Close()
    End Sub
End Class
