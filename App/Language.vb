Namespace lang
    ''' <summary>
    ''' The program's texts. Text n is the setting S001–S106 of that number: 1 gives S001, 76 gives
    ''' S076.
    ''' </summary>
    Public Class Language
        Public Function ПолучитьТекст(ByVal Номер As Integer) As String
            Return My.MySettings.Default("S" & Номер.ToString("000"))
        End Function
    End Class
End Namespace
