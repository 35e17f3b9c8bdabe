''' <summary>
''' The About box of the tray menu: product name, version, copyright and description from the
''' assembly info.
''' </summary>
Public Class About
    Inherits System.Windows.Forms.Form

    Public Sub New()
        ' The four parts are separated by blank lines; text 52 is a format that takes the version.
        Dim Сведения As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter,
            .Text = String.Join(vbCrLf & vbCrLf, My.Application.Info.ProductName, String.Format(ТС.ПолучитьТекст(52), My.Application.Info.Version),
                                My.Application.Info.Copyright, My.Application.Info.Description)}
        Dim Закрыть As New Button With {.Dock = DockStyle.Bottom, .Text = ТС.ПолучитьТекст(22)}
        AddHandler Закрыть.Click, Sub() Close()
        Text = String.Format(ТС.ПолучитьТекст(15), My.Application.Info.ProductName)
        ClientSize = New Size(360, 220)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterScreen
        ' The Fill label must be added before the Bottom button: docking lays out controls from
        ' the last added backward, so the button takes the bottom strip first and the label fills
        ' the rest.
        Controls.Add(Сведения)
        Controls.Add(Закрыть)
        ' Enter also closes the box.
        AcceptButton = Закрыть
    End Sub
End Class
