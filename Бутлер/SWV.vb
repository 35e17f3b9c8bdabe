' Copies a source folder tree into a target folder and totals folder sizes. NewWV resets the
' shared progress fields, then the recursive copier maps each source path into the target and adds
' copied bytes to ТекРазмерФ and m_oProgressBarValue. RazmVista returns CheckMemorySize's
' recursive byte total.
Imports System.IO

Public Class SWV
#Region "Шаблон"

    Public Sub NewWV(ByVal IsWXV As String, ByVal PrWXV As String, ByVal indexd As Long)
        m_oProgressBarMaximum = Размер(indexd)
        m_oProgressBarValue = 0

        ' Копирование
        КопированиеФайлов(IsWXV, PrWXV, IsWXV.Replace("\\", "\"))
        Состояние2 = My.Resources.String20 & " " & IsWXV & "\bootmgr"
    End Sub

    ''' <summary>
    ''' The target path comes from text replacement of the source prefix: with pathconct "D:\src"
    ''' and Цель "E:\dst", the file "D:\src\a\b.txt" becomes "E:\dst\a\b.txt".
    ''' </summary>
    Private Sub КопированиеФайлов(ByVal Path As String, ByVal Цель As String, ByVal pathconct As String)

        Dim dFiles As New IO.DirectoryInfo(Path)

        For Each oFile As IO.FileInfo In dFiles.GetFiles
            Состояние2 = My.Resources.String20 & " " & oFile.Name
            ' Files over 25000 bytes go to CopyFile; only the smaller ones are counted here.
            If oFile.Length > 25000 Then
                CopyFile(oFile.FullName, Replace(oFile.FullName, pathconct, Цель))
            Else

                My.Computer.FileSystem.CopyFile(oFile.FullName, Replace(oFile.FullName, pathconct, Цель))
                ТекРазмерФ = ТекРазмерФ + oFile.Length
                m_oProgressBarValue = m_oProgressBarValue + oFile.Length
            End If
        Next

        For Each oDir As IO.DirectoryInfo In dFiles.GetDirectories

            My.Computer.FileSystem.CreateDirectory(Replace(oDir.FullName, pathconct, Цель))
            КопированиеФайлов(oDir.FullName, Цель, pathconct)
        Next
    End Sub
    Public Function CheckMemorySize(ByVal Path As String) As Double

        ' Функция проверки размера но диске

        Dim d As Double = 0
        Dim dir As New DirectoryInfo(Path)

        For Each f As FileInfo In dir.GetFiles
            d = d + f.Length
        Next

        For Each dd As DirectoryInfo In dir.GetDirectories
            d = d + Me.CheckMemorySize(dd.FullName)
        Next

        Return d


    End Function

#End Region

    Public Function RazmVista(ByVal IsWXV As String) As Double
        ' Получаем размер на диске
        RazmVista = Me.CheckMemorySize(IsWXV)
    End Function
End Class
