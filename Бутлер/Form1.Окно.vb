' Handles the main window's panel switching, closing and keyboard shortcuts. Closing is checked
' against the background worker ОтдельныйПоток, so a running write is stopped only if the user
' confirms. Ctrl saves a picture of the window. Delete removes the selected list entry, clears the
' flag for its type, renumbers the remaining entries and refreshes dependent state through
' Заполненность and ОчисткаПолей.
Imports Stimulsoft

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Shared КоличествоПунктов As Integer = 0
    Private Shared КоличествоСтрокДисков As Integer = 0
    Private Shared r As Integer = 0
    Private Shared s As Integer = 0

    ''' <summary>
    ''' Makes Panel3 the only visible and enabled panel, filling the form, then clears the input
    ''' fields through ОчисткаПолей.
    ''' </summary>
    Public Sub ДалееX()
        Panel1.Visible = False                                         ' Hides Panel1
        Panel2.Visible = False                                         ' Hides Panel2
        Panel3.Visible = True                                          ' Показывает панель 3
        Panel3.Enabled = True
        Panel3.Dock = DockStyle.Fill
        Panel1.Enabled = False                                         ' Disables Panel1 so controls on it cannot be selected using Tab key
        Panel2.Enabled = False                                         ' Disables Panel2 so controls on it cannot be selected using Tab key

        ОчисткаПолей()
    End Sub

    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If ОтдельныйПоток.IsBusy Then
            ' Cancelling first means the form stays open unless the user explicitly agrees to
            ' abort.
            e.Cancel = True
            If MsgBox("Идет операция записи файлов." & vbNewLine & _
                      "Вы действительно хотите прервать операцию?", MsgBoxStyle.YesNo, _
                      "Внимание") = MsgBoxResult.Yes Then
                ОтдельныйПоток.CancelAsync()
                ' CancelAsync only requests cancellation, and the form then closes without waiting
                ' for the worker to stop.
                e.Cancel = False
            Else
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.ControlKey Then
            ' This local r hides the Shared field of the same name inside this handler.
            Dim b As New Bitmap(Me.Width, Me.Height)

            ' Next(1000000, 9999999) excludes the upper bound, so names are always seven digits.
            Dim r As New Random()
            Me.DrawToBitmap(b, New Rectangle(0, 0, Me.Width, Me.Height))
            ' The folder is created on first use so that Save has a target directory.
            If Not My.Computer.FileSystem.DirectoryExists(My.Computer.FileSystem.SpecialDirectories.MyPictures & "\BOUTLER") Then
                My.Computer.FileSystem.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.MyPictures & "\BOUTLER")
            End If
            b.Save(IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyPictures, "BOUTLER", r.Next(1000000, 9999999) & ".jpg"), System.Drawing.Imaging.ImageFormat.Bmp)
            b.Dispose()
        End If

        If e.KeyCode = Keys.Delete Then
            Dim M As System.Windows.Forms.ListViewItem
            ' With nothing selected, Delete does nothing.
            If Список.SelectedItems.Count > 0 Then
                M = Список.SelectedItems(0)
                КоличествоПунктов -= 1
                ' Sub-item 3 holds the entry's type, and each type tag resets the flag that marks
                ' that kind as already added.
                If M.SubItems(3).Text = "WindowsRT_F" Then
                    флагвиста = False
                ElseIf M.SubItems(3).Text = "WindowsRT_ISO" Then
                    флагвиста = False
                ElseIf M.SubItems(3).Text = "WindowsRT_UDF" Then
                    флагвиста = False
                ElseIf M.SubItems(3).Text = "KRD" Then
                    флагKRD = False
                ElseIf M.SubItems(3).Text = "Alkid_ISO" Then
                    флагAlkid = False
                ElseIf M.SubItems(3).Text = "Alkid_UDF" Then
                    флагAlkid = False

                End If

                Список.Items.Remove(M)
                КолЭл = Список.Items.Count
                ' Rewrites the visible numbers in list order, so removing the second of four
                ' entries turns 1,3,4 into 1,2,3; an empty list skips the loop.
                For i As Integer = 1 To КолЭл
                    Список.Items(i - 1).Text = i
                Next i

                Заполненность()
                ОчисткаПолей()
            End If
        End If
    End Sub

End Class
