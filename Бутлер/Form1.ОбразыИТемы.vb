' Drives the image and theme controls of the form. Обзор_образа_Click reads the chosen ISO into
' the path, name and тип_образа fields and rejects types that are not allowed. Добавить2_Click and
' Добавить3_Click then append a numbered row to Список and advance КоличествоПунктов. The delete
' handlers remove the selected row, reset the group flag for its type and renumber the remaining
' rows. The add and delete handlers finish with Заполненность and ОчисткаПолей. The other handlers
' switch panels and show theme names and pictures.
Imports System.Data.OleDb
Imports Microsoft.Win32
Imports System.Management
Imports DiscUtils.Iso9660
Imports System.Threading.Thread
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The type is stored as an enum name string from ТипСистемы_Образ, so later checks compare it
    ''' with Тип members through ToString. On cancel all three fields are emptied, and an empty
    ''' тип_образа matches no Case below.
    ''' </summary>
    Private Sub Обзор_образа_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Обзор_образа.Click
        OpenFileDialog1.Filter = ТС.ПолучитьТекст(24) + " (*.ISO)|*.ISO"
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Путь_к_образу.Text = OpenFileDialog1.FileName
            Название_образа.Text = Тип_дистрибутива.НазваниеСистемы_Образ(Путь_к_образу.Text)
            тип_образа = Тип_дистрибутива.ТипСистемы_Образ(Путь_к_образу.Text).ToString
        Else
            Путь_к_образу.Text = ""
            Название_образа.Text = ""
            тип_образа = ""
        End If

        ' Select Case True runs only the first Case whose condition holds. A refused image has its
        ' path and name cleared, which also leaves Название_образа empty for ЗаполненностьШапки1.
        Select Case True
            ' An image of type Нет is always refused, whatever the list holds.
            Case тип_образа = mlst.Меню_загрузчика.Тип.Нет.ToString
                Путь_к_образу.Text = ""
                Название_образа.Text = ""
                MsgBox(ТС.ПолучитьТекст(96), vbCritical)
            ' A WindowsRT image, whether ISO or UDF, is refused while флагвиста is set, meaning
            ' such a row already sits in Список. Both variants show message 95.
            Case (флагвиста And тип_образа = mlst.Меню_загрузчика.Тип.WindowsRT_ISO.ToString)
                Путь_к_образу.Text = ""
                Название_образа.Text = ""
                MsgBox(ТС.ПолучитьТекст(95), vbCritical)
            Case (флагвиста And тип_образа = mlst.Меню_загрузчика.Тип.WindowsRT_UDF.ToString)
                Путь_к_образу.Text = ""
                Название_образа.Text = ""
                MsgBox(ТС.ПолучитьТекст(95), vbCritical)
            ' The Alkid check mirrors the WindowsRT one through флагAlkid, and both variants show
            ' message 98.
            Case (флагAlkid And тип_образа = mlst.Меню_загрузчика.Тип.Alkid_ISO.ToString)
                Путь_к_образу.Text = ""
                Название_образа.Text = ""
                MsgBox(ТС.ПолучитьТекст(98), vbCritical)
            Case (флагAlkid And тип_образа = mlst.Меню_загрузчика.Тип.Alkid_UDF.ToString)
                Путь_к_образу.Text = ""
                Название_образа.Text = ""
                MsgBox(ТС.ПолучитьТекст(98), vbCritical)
        End Select
    End Sub

    ''' <summary>
    ''' The row text is the 1-based position КоличествоПунктов + 1, and the three subitems fill
    ''' columns 1 to 3 with name, path and type. Because КоличествоПунктов equals the row count,
    ''' Items(КоличествоПунктов) addresses the row just added. For example, with 2 rows the new one
    ''' is labelled 3 and sits at index 2.
    ''' </summary>
    Private Sub Добавить2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Добавить2.Click
        ' Once set, these flags make Обзор_образа_Click refuse later images of the same group.
        ' WindowsRT_ISO and WindowsRT_UDF share one flag, and Alkid_ISO and Alkid_UDF share the other.
        If тип_образа = mlst.Меню_загрузчика.Тип.WindowsRT_ISO.ToString Then
            флагвиста = True
        End If

        If тип_образа = mlst.Меню_загрузчика.Тип.WindowsRT_UDF.ToString Then
            флагвиста = True
        End If

        If тип_образа = mlst.Меню_загрузчика.Тип.Alkid_ISO.ToString Then
            флагAlkid = True
        End If

        If тип_образа = mlst.Меню_загрузчика.Тип.Alkid_UDF.ToString Then
            флагAlkid = True
        End If

        Список.Items.Add(КоличествоПунктов + 1)
        Список.Items(КоличествоПунктов).SubItems.Add(Название_образа.Text)
        Список.Items(КоличествоПунктов).SubItems.Add(Путь_к_образу.Text)
        Список.Items(КоличествоПунктов).SubItems.Add(тип_образа)
        КоличествоПунктов += 1
        Заполненность()
        ОчисткаПолей()
    End Sub
    ''' <summary>
    ''' Each edit of the image name re-evaluates the header state through ЗаполненностьШапки1.
    ''' </summary>
    Private Sub Название_образа_TextChanged(sender As Object, e As System.EventArgs) Handles Название_образа.TextChanged
        ЗаполненностьШапки1()
    End Sub

    Private Sub Удалить2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Удалить2.Click

        Dim itemNode As ListViewItem

        ' Only the first selected row is handled, even if several are selected.
        If Список.SelectedItems.Count > 0 Then
            itemNode = Список.SelectedItems(0)
            ' Decremented only when a row is selected, so КоличествоПунктов keeps pace with the row
            ' count.
            КоличествоПунктов -= 1
        Else
            itemNode = Nothing
        End If

        Select Case True
            ' Column 3 holds the type name. Removing its entry clears the matching flag, so that
            ' type can be added again. WindowsRT_F also clears флагвиста.
            Case (itemNode.SubItems(3).Text = mlst.Меню_загрузчика.Тип.WindowsRT_F.ToString) : флагвиста = False
            Case (itemNode.SubItems(3).Text = mlst.Меню_загрузчика.Тип.WindowsRT_ISO.ToString) : флагвиста = False
            Case (itemNode.SubItems(3).Text = mlst.Меню_загрузчика.Тип.WindowsRT_UDF.ToString) : флагвиста = False
            Case (itemNode.SubItems(3).Text = mlst.Меню_загрузчика.Тип.KRD.ToString) : флагKRD = False
            Case (itemNode.SubItems(3).Text = mlst.Меню_загрузчика.Тип.Alkid_ISO.ToString) : флагAlkid = False
            Case (itemNode.SubItems(3).Text = mlst.Меню_загрузчика.Тип.Alkid_UDF.ToString) : флагAlkid = False
        End Select

        Список.Items.Remove(itemNode)

        КолЭл = Список.Items.Count
        ' Each remaining row is relabelled with its 1-based index, so numbering stays contiguous.
        ' Deleting row 2 of 4 leaves rows labelled 1, 2, 3.
        For i As Integer = 1 To КолЭл
            Список.Items(i - 1).Text = i
        Next

        Заполненность()
        ОчисткаПолей()
    End Sub
    ''' <summary>
    ''' Each edit of the command name re-evaluates the second header through ЗаполненностьШапки2.
    ''' </summary>
    Private Sub Название_команды_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Название_команды.TextChanged
        ЗаполненностьШапки2()
    End Sub

    ''' <summary>
    ''' Command rows use text 100 in the path column and тип_команды as the type, so they never
    ''' match a loader type on removal.
    ''' </summary>
    Private Sub Добавить3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Добавить3.Click
        Список.Items.Add(КоличествоПунктов + 1)
        Список.Items(КоличествоПунктов).SubItems.Add(Название_команды.Text)
        Список.Items(КоличествоПунктов).SubItems.Add(ТС.ПолучитьТекст(100))
        Список.Items(КоличествоПунктов).SubItems.Add(тип_команды)
        КоличествоПунктов += 1
        Заполненность()
        ОчисткаПолей()
    End Sub

    ''' <summary>
    ''' Follows the same steps as Удалить2_Click: decrement the count, clear the flag for the row's
    ''' type, remove the row and renumber. Command rows carry тип_команды in column 3, so their
    ''' removal clears a flag only if that string equals one of the listed type names.
    ''' </summary>
    Private Sub Удалить3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Удалить3.Click

        Dim itemNode As ListViewItem

        If Список.SelectedItems.Count > 0 Then
            itemNode = Список.SelectedItems(0)
            КоличествоПунктов -= 1
        Else
            itemNode = Nothing
        End If

        Select Case True
            Case (itemNode.SubItems(3).Text = mlst.Меню_загрузчика.Тип.WindowsRT_F.ToString) : флагвиста = False
            Case (itemNode.SubItems(3).Text = mlst.Меню_загрузчика.Тип.WindowsRT_ISO.ToString) : флагвиста = False
            Case (itemNode.SubItems(3).Text = mlst.Меню_загрузчика.Тип.WindowsRT_UDF.ToString) : флагвиста = False
            Case (itemNode.SubItems(3).Text = mlst.Меню_загрузчика.Тип.KRD.ToString) : флагKRD = False
            Case (itemNode.SubItems(3).Text = mlst.Меню_загрузчика.Тип.Alkid_ISO.ToString) : флагAlkid = False
            Case (itemNode.SubItems(3).Text = mlst.Меню_загрузчика.Тип.Alkid_UDF.ToString) : флагAlkid = False
        End Select

        Список.Items.Remove(itemNode)

        КолЭл = Список.Items.Count
        For i As Integer = 1 To КолЭл
            Список.Items(i - 1).Text = i
        Next

        Заполненность()
        ОчисткаПолей()
    End Sub

    ''' <summary>
    ''' Both a click and a selection change on Список_дисков recompute Заполненность, so the state
    ''' is refreshed even when a click leaves the selection unchanged.
    ''' </summary>
    Private Sub Список_дисков_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Список_дисков.MouseClick

        Заполненность()
    End Sub

    Private Sub Список_дисков_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Список_дисков.SelectedIndexChanged

        Заполненность()
    End Sub

    ''' <summary>
    ''' Button8 is enabled only while CheckBox1 is checked, and it starts the run through СтартX.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button8.Click


        СтартX()

    End Sub

    ''' <summary>
    ''' Panel1 becomes the only visible and enabled panel and is docked to fill its container.
    ''' Panel2 and Panel3 are both hidden and disabled.
    ''' </summary>
    Private Sub ButtonX2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonX2.Click
        Panel1.Visible = True
        Panel1.Enabled = True
        Panel2.Visible = False
        Panel3.Visible = False
        Panel2.Enabled = False
        Panel3.Enabled = False
        Panel1.Dock = System.Windows.Forms.DockStyle.Fill
    End Sub

    ''' <summary>
    ''' CheckBox1 switches between the theme list and Button8: checked disables Темочки and enables
    ''' Button8, unchecked does the reverse. Label15 is cleared in both cases.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged

        Label15.Text = ""
        Темочки.Enabled = Not CheckBox1.Checked
        Button8.Enabled = CheckBox1.Checked

    End Sub

    ''' <summary>
    ''' A new gfxbutler is created on each click, and the first selected item's index chooses the
    ''' theme name. This needs at least one selected item.
    ''' </summary>
    Private Sub Темочки_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Темочки.Click

        Dim gfxbutler As New gfxbut.gfxbutler
        Label15.Text = gfxbutler.НазваниеТемы(Темочки.SelectedItems.Item(0).Index)

    End Sub
    ''' <summary>
    ''' The picture for the selected index becomes the background of the gfx form, which is then
    ''' shown, and a double-click on gfx closes it again.
    ''' </summary>
    Private Sub Темочки_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles Темочки.MouseDoubleClick

        Dim xgfx As New gfxbut.gfximg
        gfx.BackgroundImage = xgfx.ПолучитьКартинку(Темочки.SelectedItems.Item(0).Index)
        gfx.Show()
    End Sub
    ''' <summary>
    ''' The theme state is recomputed first, then the name label is blanked when nothing is
    ''' selected.
    ''' </summary>
    Private Sub Темочки_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles Темочки.SelectedIndexChanged
        ЗаполненностьТем()
        If Темочки.SelectedItems.Count = 0 Then Label15.Text = ""
    End Sub

    ''' <summary>
    ''' Closes this form.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
