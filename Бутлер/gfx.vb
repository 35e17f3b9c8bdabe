''' <summary>
''' Shows a theme picture; double-clicking anywhere closes the window.
''' </summary>
Public Class gfx
    Private Sub gfx_DoubleClick(sender As Object, e As System.EventArgs) Handles MyBase.DoubleClick
        Me.Close()
    End Sub
End Class
