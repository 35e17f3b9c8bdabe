' Stand-in for DiscUtils' WIM reader, which DiscUtils 0.16 on NuGet does not have.
' It reads only what mtype asks for: the XML manifest that the WIM header points to.
Imports System.IO
Imports System.Text

Namespace DiscUtils.Wim
    Public Class WimFile
        Private ReadOnly Поток As Stream

        Public Sub New(ByVal stream As Stream)
            Поток = stream
        End Sub

        ''' <summary>
        ''' The XML data resource, as text. The header (208 bytes, tag "MSWIM") holds at offset 72
        ''' its resource header: size in the low 7 bytes of the first 8, then the offset.
        ''' </summary>
        Public ReadOnly Property Manifest As String
            Get
                Dim Заголовок(207) As Byte
                Поток.Position = 0
                ЧитатьВсё(Заголовок)
                If Encoding.ASCII.GetString(Заголовок, 0, 5) <> "MSWIM" Then Throw New IOException("Not a WIM file")
                Dim Размер As Long = BitConverter.ToInt64(Заголовок, 72) And &HFFFFFFFFFFFFFFL
                Dim Данные(CInt(Размер) - 1) As Byte
                Поток.Position = BitConverter.ToInt64(Заголовок, 80)
                ЧитатьВсё(Данные)
                Return Encoding.Unicode.GetString(Данные).TrimStart(ChrW(&HFEFF))
            End Get
        End Property

        Private Sub ЧитатьВсё(ByVal Буфер As Byte())
            Dim Прочитано As Integer = 0
            While Прочитано < Буфер.Length
                Dim n As Integer = Поток.Read(Буфер, Прочитано, Буфер.Length - Прочитано)
                If n = 0 Then Throw New EndOfStreamException()
                Прочитано += n
            End While
        End Sub
    End Class
End Namespace
