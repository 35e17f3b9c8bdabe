Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions

Namespace ts
    ''' <summary>
    ''' The TXTSETUP.SIF that an XP entry's boot image WIN.ISO carries: the source file with the
    ''' [SetupData] keys that make setup read its files from the entry's folder on the drive.
    ''' </summary>
    Public Class TXTSETUP
        ''' <summary>The source TXTSETUP.SIF.</summary>
        Public Property ПутьКФайлу As String
        ''' <summary>SetupSourcePath, the entry's setup folder, such as "\3\WIN\".</summary>
        Public Property КаталогУстановщика As String
        ''' <summary>BootPath, the folder of the setup files, such as "\3\WIN\I386\".</summary>
        Public Property КаталогОсновной As String
        Public Property Индекс As Long
        Public Property Сложный As Boolean

        ''' <summary>
        ''' The file's text, read with Encoding.Default, with SetupSourcePath and BootPath of
        ''' [SetupData] set: replaced where they stand, added after the section's header where
        ''' missing, and the section added at the end where the file has none. Every other line stays.
        ''' </summary>
        Public Function СценарийУстановки() As String
            Dim Текст As String = File.ReadAllText(ПутьКФайлу, Encoding.Default)
            Dim Раздел As Match = Regex.Match(Текст, "^\[SetupData\][^\r\n]*", RegexOptions.Multiline Or RegexOptions.IgnoreCase)
            If Not Раздел.Success Then Return Текст & vbCrLf & "[SetupData]" & Задать(Задать("", "BootPath", КаталогОсновной), "SetupSourcePath", КаталогУстановщика) & vbCrLf
            Dim Начало As Integer = Раздел.Index + Раздел.Length
            Dim Следующий As Match = Regex.Match(Текст.Substring(Начало), "^\[", RegexOptions.Multiline)
            Dim Длина As Integer = If(Следующий.Success, Следующий.Index, Текст.Length - Начало)
            Dim Тело As String = Задать(Задать(Текст.Substring(Начало, Длина), "BootPath", КаталогОсновной), "SetupSourcePath", КаталогУстановщика)
            Return Текст.Substring(0, Начало) & Тело & Текст.Substring(Начало + Длина)
        End Function

        ''' <summary>Clears the members for the next entry.</summary>
        Public Sub Сброс()
            ПутьКФайлу = Nothing
            КаталогУстановщика = Nothing
            КаталогОсновной = Nothing
            Индекс = 0
            Сложный = False
        End Sub

        Private Shared Function Задать(ByVal Тело As String, ByVal Ключ As String, ByVal Значение As String) As String
            Dim Строка As String = Ключ & " = """ & Значение & """"
            Dim Шаблон As New Regex("^[ \t]*" & Ключ & "[ \t]*=[^\r\n]*", RegexOptions.Multiline Or RegexOptions.IgnoreCase)
            If Шаблон.IsMatch(Тело) Then Return Шаблон.Replace(Тело, Function(Найдено) Строка)
            Return vbCrLf & Строка & Тело
        End Function
    End Class
End Namespace
