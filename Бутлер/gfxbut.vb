Namespace gfxbut
    ''' <summary>
    ''' The 15 themes of the boot menu, items 0–14 of Темочки, kept as resources: each has a gfxboot
    ''' archive (written to root\gfx) and a picture.
    ''' </summary>
    Public Class gfxbutler
        Friend Shared ReadOnly Темы As String() = {"anvir_fantas_ru", "anvir_fraktl_ru", "anvir_sea_ru", "dos_fraktl_ru", "dos_sea_ru",
            "gfxbootdasha", "glavn_fantas_ru", "glavn_sea_ru", "insektoid", "linuxlive_3dhum_ru", "linuxlive_fraktl_ru", "linuxlive_sea_ru",
            "LostEmpire", "machingun", "muha"}
        Friend Shared ReadOnly Ресурсы As New Resources.ResourceManager("Бутлер.gfxbut", GetType(gfxbutler).Assembly)

        Public Function НазваниеТемы(ByVal Индекс As Integer) As String
            Return Темы(Индекс)
        End Function

        ''' <summary>The theme's gfxboot archive.</summary>
        Public Function ПолучитьТему(ByVal Индекс As Integer) As Byte()
            Return Ресурсы.GetObject(Темы(Индекс))
        End Function
    End Class

    Public Class gfximg
        ''' <summary>The theme's picture.</summary>
        Public Function ПолучитьКартинку(ByVal Индекс As Integer) As Image
            Return gfxbutler.Ресурсы.GetObject(gfxbutler.Темы(Индекс) & "_png")
        End Function
    End Class
End Namespace
