Imports System.IO

''' <summary>
''' State shared by Form1 and the classes that write a drive (WindowsNT, Windows_6_7_8, AlkidLive),
''' and the helpers that copy files to the drive. Timer1 shows the counters while the worker runs.
''' </summary>
Public Module Общее
    Public ТС As New lang.Language
    ''' <summary>The status line that Timer1 shows.</summary>
    Public Строка_состояния As String
    ''' <summary>Bytes written in all.</summary>
    Public Общий_размер_загруженных_файлов As Long
    ''' <summary>Bytes written of the current entry.</summary>
    Public Текущий_размер_загруженных_файлов_дистрибутива As Long
    ''' <summary>Size of the current entry.</summary>
    Public ОбщийРазмерДистрибутива As Long
    ''' <summary>Size of each entry by its number from 1.</summary>
    Public Размер(500) As Long
    ''' <summary>The program's folder, where grubinst.exe and bootsect.exe are written.</summary>
    Public ДиректорияПрограммы As String
    ''' <summary>The drive's log, written to root\list.xml.</summary>
    Public ЖурналФлешки As New БазаДанных

    Private Const РазмерБлока As Integer = 1048576

    ''' <summary>Copies one file in chunks, adding each chunk to both byte counters.</summary>
    Public Sub Копирование_Одного_Файла(ByVal Источник As String, ByVal Приемник As String)
        Using Поток As Stream = File.OpenRead(Источник)
            ЗаписьПоБлокам(Поток, Приемник)
        End Using
    End Sub

    ''' <summary>Writes one file out of an ISO or UDF image; the callers add its size.</summary>
    Public Sub Извлечение_Файла_ISO(ByVal Образ As DiscFileSystem, ByVal Путь As String, ByVal Приемник As String)
        Using Поток As Stream = Образ.OpenFile(Путь, FileMode.Open), Файл As Stream = File.Create(Приемник)
            Поток.CopyTo(Файл)
        End Using
    End Sub

    Public Sub Извлечение_Файла_UDF(ByVal Образ As DiscFileSystem, ByVal Путь As String, ByVal Приемник As String)
        Извлечение_Файла_ISO(Образ, Путь, Приемник)
    End Sub

    ''' <summary>Writes one file out of an image in chunks, adding each chunk to both byte counters.</summary>
    Public Sub Извлечение_Большого_Файла(ByVal Образ As DiscFileSystem, ByVal Путь As String, ByVal Приемник As String)
        Using Поток As Stream = Образ.OpenFile(Путь, FileMode.Open)
            ЗаписьПоБлокам(Поток, Приемник)
        End Using
    End Sub

    Public Sub Извлечение_Большого_Файла_UDF(ByVal Образ As DiscFileSystem, ByVal Путь As String, ByVal Приемник As String)
        Извлечение_Большого_Файла(Образ, Путь, Приемник)
    End Sub

    Private Sub ЗаписьПоБлокам(ByVal Поток As Stream, ByVal Приемник As String)
        Dim Блок(РазмерБлока - 1) As Byte
        Using Файл As Stream = File.Create(Приемник)
            Dim Прочитано As Integer = Поток.Read(Блок, 0, Блок.Length)
            While Прочитано > 0
                Файл.Write(Блок, 0, Прочитано)
                Общий_размер_загруженных_файлов += Прочитано
                Текущий_размер_загруженных_файлов_дистрибутива += Прочитано
                Прочитано = Поток.Read(Блок, 0, Блок.Length)
            End While
        End Using
    End Sub
End Module
