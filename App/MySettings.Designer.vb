Option Strict On
Option Explicit On


Namespace My
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "10.0.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
        
#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
    Private Shared addedHandler As Boolean

    Private Shared addedHandlerLockObject As New Object

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
        If My.Application.SaveMySettingsOnExit Then
            My.Settings.Save()
        End If
    End Sub
#End If
#End Region
        
        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                
#If _MyType = "WindowsForms" Then
               If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
#End If
                Return defaultInstance
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Установка")>  _
        Public Property S001() As String
            Get
                Return CType(Me("S001"),String)
            End Get
            Set
                Me("S001") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Неизвестный")>  _
        Public Property S002() As String
            Get
                Return CType(Me("S002"),String)
            End Get
            Set
                Me("S002") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Запуск")>  _
        Public Property S003() As String
            Get
                Return CType(Me("S003"),String)
            End Get
            Set
                Me("S003") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Неизвестный образ")>  _
        Public Property S004() As String
            Get
                Return CType(Me("S004"),String)
            End Get
            Set
                Me("S004") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Копирование файла")>  _
        Public Property S005() As String
            Get
                Return CType(Me("S005"),String)
            End Get
            Set
                Me("S005") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Создание загрузочных файлов Windows")>  _
        Public Property S006() As String
            Get
                Return CType(Me("S006"),String)
            End Get
            Set
                Me("S006") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Создание файла ...\migrate.inf")>  _
        Public Property S007() As String
            Get
                Return CType(Me("S007"),String)
            End Get
            Set
                Me("S007") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Создание файла ...\WINNT.SIF")>  _
        Public Property S008() As String
            Get
                Return CType(Me("S008"),String)
            End Get
            Set
                Me("S008") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Создание файла ...\setup.ex_")>  _
        Public Property S009() As String
            Get
                Return CType(Me("S009"),String)
            End Get
            Set
                Me("S009") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Создание файла ...\TXTSETUP.SIF")>  _
        Public Property S010() As String
            Get
                Return CType(Me("S010"),String)
            End Get
            Set
                Me("S010") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Создание загрузочного образа WIN.ISO")>  _
        Public Property S011() As String
            Get
                Return CType(Me("S011"),String)
            End Get
            Set
                Me("S011") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Имя продукта")>  _
        Public Property S012() As String
            Get
                Return CType(Me("S012"),String)
            End Get
            Set
                Me("S012") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Версия")>  _
        Public Property S013() As String
            Get
                Return CType(Me("S013"),String)
            End Get
            Set
                Me("S013") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Авторские права")>  _
        Public Property S014() As String
            Get
                Return CType(Me("S014"),String)
            End Get
            Set
                Me("S014") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("О программе {0}")>  _
        Public Property S015() As String
            Get
                Return CType(Me("S015"),String)
            End Get
            Set
                Me("S015") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Выберите образ")>  _
        Public Property S016() As String
            Get
                Return CType(Me("S016"),String)
            End Get
            Set
                Me("S016") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Бутлер")>  _
        Public Property S017() As String
            Get
                Return CType(Me("S017"),String)
            End Get
            Set
                Me("S017") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Меню")>  _
        Public Property S018() As String
            Get
                Return CType(Me("S018"),String)
            End Get
            Set
                Me("S018") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Показывать HDD")>  _
        Public Property S019() As String
            Get
                Return CType(Me("S019"),String)
            End Get
            Set
                Me("S019") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("О программе")>  _
        Public Property S020() As String
            Get
                Return CType(Me("S020"),String)
            End Get
            Set
                Me("S020") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Сайт")>  _
        Public Property S021() As String
            Get
                Return CType(Me("S021"),String)
            End Get
            Set
                Me("S021") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Закрыть")>  _
        Public Property S022() As String
            Get
                Return CType(Me("S022"),String)
            End Get
            Set
                Me("S022") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Папка")>  _
        Public Property S023() As String
            Get
                Return CType(Me("S023"),String)
            End Get
            Set
                Me("S023") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Образ диска")>  _
        Public Property S024() As String
            Get
                Return CType(Me("S024"),String)
            End Get
            Set
                Me("S024") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Команды")>  _
        Public Property S025() As String
            Get
                Return CType(Me("S025"),String)
            End Get
            Set
                Me("S025") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Обзор папок")>  _
        Public Property S026() As String
            Get
                Return CType(Me("S026"),String)
            End Get
            Set
                Me("S026") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Добавить")>  _
        Public Property S027() As String
            Get
                Return CType(Me("S027"),String)
            End Get
            Set
                Me("S027") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Удалить")>  _
        Public Property S028() As String
            Get
                Return CType(Me("S028"),String)
            End Get
            Set
                Me("S028") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Название")>  _
        Public Property S029() As String
            Get
                Return CType(Me("S029"),String)
            End Get
            Set
                Me("S029") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Редактируемое поле")>  _
        Public Property S030() As String
            Get
                Return CType(Me("S030"),String)
            End Get
            Set
                Me("S030") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Список пунктов загрузки:")>  _
        Public Property S031() As String
            Get
                Return CType(Me("S031"),String)
            End Get
            Set
                Me("S031") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Д&алее")>  _
        Public Property S032() As String
            Get
                Return CType(Me("S032"),String)
            End Get
            Set
                Me("S032") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Отмена")>  _
        Public Property S033() As String
            Get
                Return CType(Me("S033"),String)
            End Get
            Set
                Me("S033") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Выберите одним щелчком мыши нужный носитель")>  _
        Public Property S034() As String
            Get
                Return CType(Me("S034"),String)
            End Get
            Set
                Me("S034") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Обзор файлов")>  _
        Public Property S035() As String
            Get
                Return CType(Me("S035"),String)
            End Get
            Set
                Me("S035") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Запуск HDD")>  _
        Public Property S036() As String
            Get
                Return CType(Me("S036"),String)
            End Get
            Set
                Me("S036") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Запуск CD")>  _
        Public Property S037() As String
            Get
                Return CType(Me("S037"),String)
            End Get
            Set
                Me("S037") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Консоль")>  _
        Public Property S038() As String
            Get
                Return CType(Me("S038"),String)
            End Get
            Set
                Me("S038") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Перезагрузка")>  _
        Public Property S039() As String
            Get
                Return CType(Me("S039"),String)
            End Get
            Set
                Me("S039") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Выключение")>  _
        Public Property S040() As String
            Get
                Return CType(Me("S040"),String)
            End Get
            Set
                Me("S040") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Локальный диск")>  _
        Public Property S041() As String
            Get
                Return CType(Me("S041"),String)
            End Get
            Set
                Me("S041") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Съемный диск")>  _
        Public Property S042() As String
            Get
                Return CType(Me("S042"),String)
            End Get
            Set
                Me("S042") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Название:")>  _
        Public Property S043() As String
            Get
                Return CType(Me("S043"),String)
            End Get
            Set
                Me("S043") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Файл/Папка")>  _
        Public Property S044() As String
            Get
                Return CType(Me("S044"),String)
            End Get
            Set
                Me("S044") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Тип")>  _
        Public Property S045() As String
            Get
                Return CType(Me("S045"),String)
            End Get
            Set
                Me("S045") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Запуск дисковода СD/DVD")>  _
        Public Property S046() As String
            Get
                Return CType(Me("S046"),String)
            End Get
            Set
                Me("S046") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Командная строка")>  _
        Public Property S047() As String
            Get
                Return CType(Me("S047"),String)
            End Get
            Set
                Me("S047") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("WindowsVista, Windows 7, Windows server 2008")>  _
        Public Property S048() As String
            Get
                Return CType(Me("S048"),String)
            End Get
            Set
                Me("S048") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Windows XP, Windows Server 2003")>  _
        Public Property S049() As String
            Get
                Return CType(Me("S049"),String)
            End Get
            Set
                Me("S049") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Подготовка к копированию файлов систем")>  _
        Public Property S050() As String
            Get
                Return CType(Me("S050"),String)
            End Get
            Set
                Me("S050") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Копирование образа файла")>  _
        Public Property S051() As String
            Get
                Return CType(Me("S051"),String)
            End Get
            Set
                Me("S051") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Версия {0}")>  _
        Public Property S052() As String
            Get
                Return CType(Me("S052"),String)
            End Get
            Set
                Me("S052") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Создание загрузочной флешки завершено!")>  _
        Public Property S053() As String
            Get
                Return CType(Me("S053"),String)
            End Get
            Set
                Me("S053") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Создание файла")>  _
        Public Property S054() As String
            Get
                Return CType(Me("S054"),String)
            End Get
            Set
                Me("S054") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Источник")>  _
        Public Property S055() As String
            Get
                Return CType(Me("S055"),String)
            End Get
            Set
                Me("S055") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Тип:")>  _
        Public Property S056() As String
            Get
                Return CType(Me("S056"),String)
            End Get
            Set
                Me("S056") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Внимание! Выбранный носитель должен быть отформатирован в формате NTFS!!! " & _ 
            " Продолжить?")>  _
        Public Property S057() As String
            Get
                Return CType(Me("S057"),String)
            End Get
            Set
                Me("S057") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Название")>  _
        Public Property S058() As String
            Get
                Return CType(Me("S058"),String)
            End Get
            Set
                Me("S058") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Выберите тип носителя:")>  _
        Public Property S059() As String
            Get
                Return CType(Me("S059"),String)
            End Get
            Set
                Me("S059") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Создание")>  _
        Public Property S060() As String
            Get
                Return CType(Me("S060"),String)
            End Get
            Set
                Me("S060") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Флешка")>  _
        Public Property S061() As String
            Get
                Return CType(Me("S061"),String)
            End Get
            Set
                Me("S061") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Предупреждение!")>  _
        Public Property S062() As String
            Get
                Return CType(Me("S062"),String)
            End Get
            Set
                Me("S062") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Жёсткий диск")>  _
        Public Property S063() As String
            Get
                Return CType(Me("S063"),String)
            End Get
            Set
                Me("S063") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Выберите носитель:")>  _
        Public Property S064() As String
            Get
                Return CType(Me("S064"),String)
            End Get
            Set
                Me("S064") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Форматирование")>  _
        Public Property S065() As String
            Get
                Return CType(Me("S065"),String)
            End Get
            Set
                Me("S065") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Обновить")>  _
        Public Property S066() As String
            Get
                Return CType(Me("S066"),String)
            End Get
            Set
                Me("S066") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Сайт поддержки")>  _
        Public Property S067() As String
            Get
                Return CType(Me("S067"),String)
            End Get
            Set
                Me("S067") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("&Закрыть")>  _
        Public Property S068() As String
            Get
                Return CType(Me("S068"),String)
            End Get
            Set
                Me("S068") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Процесс создания загрузочного носителя. Подождите...")>  _
        Public Property S069() As String
            Get
                Return CType(Me("S069"),String)
            End Get
            Set
                Me("S069") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Вычисление конфигурации создаваемых загрузок")>  _
        Public Property S070() As String
            Get
                Return CType(Me("S070"),String)
            End Get
            Set
                Me("S070") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Готово")>  _
        Public Property S071() As String
            Get
                Return CType(Me("S071"),String)
            End Get
            Set
                Me("S071") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Процесс создания загрузочного носителя. Готово!")>  _
        Public Property S072() As String
            Get
                Return CType(Me("S072"),String)
            End Get
            Set
                Me("S072") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Установка Grub")>  _
        Public Property S073() As String
            Get
                Return CType(Me("S073"),String)
            End Get
            Set
                Me("S073") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Ошибка! Отсутствует файл grubinst.exe в папке с программой")>  _
        Public Property S074() As String
            Get
                Return CType(Me("S074"),String)
            End Get
            Set
                Me("S074") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Ошибка! Отсутствует файл HPUSBFW.EXE в папке с программой")>  _
        Public Property S075() As String
            Get
                Return CType(Me("S075"),String)
            End Get
            Set
                Me("S075") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("КБайт")>  _
        Public Property S076() As String
            Get
                Return CType(Me("S076"),String)
            End Get
            Set
                Me("S076") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Назад")>  _
        Public Property S077() As String
            Get
                Return CType(Me("S077"),String)
            End Get
            Set
                Me("S077") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Старт")>  _
        Public Property S078() As String
            Get
                Return CType(Me("S078"),String)
            End Get
            Set
                Me("S078") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Выберите двойным щелчком мыши тему для предварительного просмотра.")>  _
        Public Property S079() As String
            Get
                Return CType(Me("S079"),String)
            End Get
            Set
                Me("S079") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Копирование установочных файлов с Windows NT.")>  _
        Public Property S080() As String
            Get
                Return CType(Me("S080"),String)
            End Get
            Set
                Me("S080") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Копирование установочных файлов с Windows.")>  _
        Public Property S081() As String
            Get
                Return CType(Me("S081"),String)
            End Get
            Set
                Me("S081") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Копирование файлов образа Kaspersky Rescue Disk")>  _
        Public Property S082() As String
            Get
                Return CType(Me("S082"),String)
            End Get
            Set
                Me("S082") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Копирование файлов загрузочного образа")>  _
        Public Property S083() As String
            Get
                Return CType(Me("S083"),String)
            End Get
            Set
                Me("S083") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Извлечение файлов  из образа")>  _
        Public Property S084() As String
            Get
                Return CType(Me("S084"),String)
            End Get
            Set
                Me("S084") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Извлечение файлов  из образа")>  _
        Public Property S085() As String
            Get
                Return CType(Me("S085"),String)
            End Get
            Set
                Me("S085") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Копирование файлов загрузочного образа")>  _
        Public Property S086() As String
            Get
                Return CType(Me("S086"),String)
            End Get
            Set
                Me("S086") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Извлечение файлов Alkid Live CD из образа")>  _
        Public Property S087() As String
            Get
                Return CType(Me("S087"),String)
            End Get
            Set
                Me("S087") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Извлечение файлов Alkid Live DVD из образа")>  _
        Public Property S088() As String
            Get
                Return CType(Me("S088"),String)
            End Get
            Set
                Me("S088") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Копирование файлов загрузочного образа")>  _
        Public Property S089() As String
            Get
                Return CType(Me("S089"),String)
            End Get
            Set
                Me("S089") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Ошибка!")>  _
        Public Property S090() As String
            Get
                Return CType(Me("S090"),String)
            End Get
            Set
                Me("S090") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Недостаточно места на носителе!")>  _
        Public Property S091() As String
            Get
                Return CType(Me("S091"),String)
            End Get
            Set
                Me("S091") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Ошибка grubinst.exe")>  _
        Public Property S092() As String
            Get
                Return CType(Me("S092"),String)
            End Get
            Set
                Me("S092") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Неизвестный")>  _
        Public Property S093() As String
            Get
                Return CType(Me("S093"),String)
            End Get
            Set
                Me("S093") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Выбранный каталог не содержит установочные файлы Windows. Выберите другой катал"& _ 
            "ог")>  _
        Public Property S094() As String
            Get
                Return CType(Me("S094"),String)
            End Get
            Set
                Me("S094") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Данный образ не может быть добавлен, так как не является загрузочным.")>  _
        Public Property S096() As String
            Get
                Return CType(Me("S096"),String)
            End Get
            Set
                Me("S096") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Вы не можете добавлять несколько образов Kaspersky Rescue Disc")>  _
        Public Property S097() As String
            Get
                Return CType(Me("S097"),String)
            End Get
            Set
                Me("S097") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Вы не можете добавлять несколько образов Alkid Live CD/DVD")>  _
        Public Property S098() As String
            Get
                Return CType(Me("S098"),String)
            End Get
            Set
                Me("S098") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Вы не можете добавлять несколько образов Alkid Live CD/DVD")>  _
        Public Property S099() As String
            Get
                Return CType(Me("S099"),String)
            End Get
            Set
                Me("S099") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Не нужен")>  _
        Public Property S100() As String
            Get
                Return CType(Me("S100"),String)
            End Get
            Set
                Me("S100") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Запуск с жесткого диска")>  _
        Public Property S101() As String
            Get
                Return CType(Me("S101"),String)
            End Get
            Set
                Me("S101") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Выберите каталог с операционной системой")>  _
        Public Property S102() As String
            Get
                Return CType(Me("S102"),String)
            End Get
            Set
                Me("S102") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Создание пунктов меню начального загрузчика")>  _
        Public Property S103() As String
            Get
                Return CType(Me("S103"),String)
            End Get
            Set
                Me("S103") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Вычисление общего размера файлов")>  _
        Public Property S104() As String
            Get
                Return CType(Me("S104"),String)
            End Get
            Set
                Me("S104") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Создание файла меню загрузчика")>  _
        Public Property S105() As String
            Get
                Return CType(Me("S105"),String)
            End Get
            Set
                Me("S105") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Текстовый")>  _
        Public Property S106() As String
            Get
                Return CType(Me("S106"),String)
            End Get
            Set
                Me("S106") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Установочные файлы не могут быть добавленны. Вы не можете добавлять несколько ус"& _ 
            "тановочных образов Windows версии 6.0 и выше. Программа поддерживает добавление"& _ 
            " нескольких устоновачных образов Windows ниже версии 6.0")>  _
        Public Property S095() As String
            Get
                Return CType(Me("S095"),String)
            End Get
            Set
                Me("S095") = value
            End Set
        End Property
    End Class
End Namespace
