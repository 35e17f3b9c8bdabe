''' <summary>
''' Adds time-stamped rows to the Оглавление and Меню tables of the shared dataset Form1.Структура1
''' and saves that whole dataset as XML; the rows stay in memory until Запись runs.
''' </summary>
Public Class БазаДанных
    Sub СозданиеОглавления(ByVal Тема$, ByVal Загрузчик$, ByVal MBR$, ByVal Версия$, ByVal ПутьКФлешке$)
        Dim ИзменениеОглавления As Структура.ОглавлениеRow = Form1.Структура1.Оглавление.NewRow()
        ИзменениеОглавления.Дата = Date.Now
        ИзменениеОглавления.Тема = Тема
        ИзменениеОглавления.Загрузчик = Загрузчик
        ИзменениеОглавления.MBR = MBR
        ИзменениеОглавления.Версия_Бутлера = Версия
        ИзменениеОглавления.Файловая_Система = My.Computer.FileSystem.GetDriveInfo(ПутьКФлешке).DriveFormat
        ИзменениеОглавления.ОС = My.Computer.Info.OSFullName
        Form1.Структура1.Оглавление.Rows.Add(ИзменениеОглавления)
    End Sub

    Sub СозданиеМеню(ByVal indexz%, ByVal Тип$, ByVal Название$, ByVal Папка$, ByVal Команда$, ByVal Формат_Исходника$)
        Dim ИзменениеМеню As Структура.МенюRow = Form1.Структура1.Меню.NewRow()
        ИзменениеМеню.Тип = Тип
        ИзменениеМеню.Название = Название
        ИзменениеМеню.Папка = Папка
        ИзменениеМеню.Команда = Команда
        ИзменениеМеню.Дата = Date.Now
        ИзменениеМеню.Формат_Исходника = Формат_Исходника
        ИзменениеМеню.indexz = indexz
        Form1.Структура1.Меню.Rows.Add(ИзменениеМеню)
    End Sub

    Sub УдалениеМеню()
        ' Removes all menu rows, so the next Запись holds only menu rows added after this call.
        Form1.Структура1.Меню.Clear()
    End Sub

    Sub Запись(ByVal Путь$)
        ' Writes every table to Путь, replacing any existing file.
        Form1.Структура1.WriteXml(Путь)
    End Sub

End Class
