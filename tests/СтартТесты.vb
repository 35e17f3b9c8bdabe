Imports Бутлер

Public Class СтартТесты
    <Fact>
    Sub Главное_окно_с_текстами_программы()
        Dim Форма As Form1 = НоваяФорма()
        Assert.Equal("Бутлер 2.0.0.0", Форма.Text)
        Assert.Equal({"Папка", "Образ диска", "Команды"}, {Форма.TabPage1.Text, Форма.TabPage2.Text, Форма.TabPage3.Text})
        Assert.Equal({"№", "Название", "Файл/Папка", "Тип"}, Форма.Список.Columns.Cast(Of ColumnHeader)().Select(Function(c) c.Text).ToArray())
        Assert.Equal("Добавить", Форма.Добавить1.Text)
        Assert.True(Форма.NotifyIcon1.Visible)
        Форма.Close()
    End Sub
End Class
