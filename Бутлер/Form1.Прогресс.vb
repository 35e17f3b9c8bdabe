' Declares a panel and a timer on Form1, both WithEvents so Handles clauses can bind their events.
Imports mlst
Imports mtype

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private WithEvents Panel2 As System.Windows.Forms.Panel

    Private Sub Label10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Public, so code outside Form1 can reach this timer.
    ''' </summary>
    Public WithEvents Timer1 As System.Windows.Forms.Timer

End Class
