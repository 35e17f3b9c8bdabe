Namespace My
    ''' <summary>The start: Form1 is the main form.</summary>
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Бутлер.Form1
        End Sub
    End Class
End Namespace
