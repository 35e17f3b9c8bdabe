''' <summary>
''' The drive's log, written to root\list.xml: one Оглавление row for the drive and one Меню row
''' per entry.
''' </summary>
Public Class Структура
    Inherits DataSet
    ''' <summary>
    ''' Builds a typed DataSet by hand: each table adds its columns in its constructor, and each row
    ''' class wraps those columns in typed properties. Each table overrides NewRowFromBuilder, so
    ''' its NewRow hands back its own row class, and callers cast that row to reach the properties.
    ''' Every property reads and writes its column by name, so a column name and its property must
    ''' stay the same, or the access throws.
    ''' </summary>
    Public ReadOnly Оглавление As New ОглавлениеDataTable
    Public ReadOnly Меню As New МенюDataTable

    ''' <summary>
    ''' DataSetName becomes the root element name when the set is written as XML, and adding the
    ''' tables here puts both tables inside that document.
    ''' </summary>
    Public Sub New()
        DataSetName = "Структура"
        Tables.Add(Оглавление)
        Tables.Add(Меню)
    End Sub

    Public Class ОглавлениеDataTable
        Inherits DataTable

        Public Sub New()
            MyBase.New("Оглавление")
            ' Дата comes first here, but in Меню it comes after the string columns, so the two
            ' tables do not share a column order.
            Columns.Add("Дата", GetType(Date))
            For Each Имя As String In {"Тема", "Загрузчик", "MBR", "Версия_Бутлера", "Файловая_Система", "ОС"}
                Columns.Add(Имя, GetType(String))
            Next
        End Sub

        ''' <summary>
        ''' DataTable.NewRow calls this method. Without it the table would give back plain DataRow
        ''' objects, and casting them to ОглавлениеRow would fail.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New ОглавлениеRow(builder)
        End Function
    End Class

    Public Class МенюDataTable
        Inherits DataTable

        Public Sub New()
            MyBase.New("Меню")
            For Each Имя As String In {"Тип", "Название", "Папка", "Команда", "Формат_Исходника"}
                Columns.Add(Имя, GetType(String))
            Next
            Columns.Add("Дата", GetType(Date))
            ' indexz is the only Integer column, and its setter and getter rely on that type.
            Columns.Add("indexz", GetType(Integer))
        End Sub

        ''' <summary>
        ''' Same rule as in ОглавлениеDataTable: NewRow must give back a МенюRow for the typed
        ''' properties to be reachable.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New МенюRow(builder)
        End Function
    End Class

    Public Class ОглавлениеRow
        Inherits DataRow

        ''' <summary>
        ''' The constructor is Friend and takes the builder the table supplies, so rows come only
        ''' from a table's NewRow.
        ''' </summary>
        Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        Public Property Дата As Date
            Get
                ' A column that was never set holds DBNull. Converting DBNull to Date throws
                ' InvalidCastException, so a row must have Дата set before it is read.
                Return Me("Дата")
            End Get
            Set(ByVal value As Date)
                Me("Дата") = value
            End Set
        End Property

        Public Property Тема As String
            Get
                ' The same applies to the String properties: VB's conversion of DBNull to String
                ' throws rather than returning Nothing.
                Return Me("Тема")
            End Get
            Set(ByVal value As String)
                Me("Тема") = value
            End Set
        End Property

        Public Property Загрузчик As String
            Get
                Return Me("Загрузчик")
            End Get
            Set(ByVal value As String)
                Me("Загрузчик") = value
            End Set
        End Property

        Public Property MBR As String
            Get
                Return Me("MBR")
            End Get
            Set(ByVal value As String)
                Me("MBR") = value
            End Set
        End Property

        Public Property Версия_Бутлера As String
            Get
                Return Me("Версия_Бутлера")
            End Get
            Set(ByVal value As String)
                Me("Версия_Бутлера") = value
            End Set
        End Property

        Public Property Файловая_Система As String
            Get
                Return Me("Файловая_Система")
            End Get
            Set(ByVal value As String)
                Me("Файловая_Система") = value
            End Set
        End Property

        Public Property ОС As String
            Get
                Return Me("ОС")
            End Get
            Set(ByVal value As String)
                Me("ОС") = value
            End Set
        End Property
    End Class

    Public Class МенюRow
        Inherits DataRow

        ''' <summary>
        ''' Like ОглавлениеRow, this row is only built by its table's NewRowFromBuilder.
        ''' </summary>
        Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        Public Property Тип As String
            Get
                Return Me("Тип")
            End Get
            Set(ByVal value As String)
                Me("Тип") = value
            End Set
        End Property

        Public Property Название As String
            Get
                Return Me("Название")
            End Get
            Set(ByVal value As String)
                Me("Название") = value
            End Set
        End Property

        Public Property Папка As String
            Get
                Return Me("Папка")
            End Get
            Set(ByVal value As String)
                Me("Папка") = value
            End Set
        End Property

        Public Property Команда As String
            Get
                Return Me("Команда")
            End Get
            Set(ByVal value As String)
                Me("Команда") = value
            End Set
        End Property

        Public Property Формат_Исходника As String
            Get
                Return Me("Формат_Исходника")
            End Get
            Set(ByVal value As String)
                Me("Формат_Исходника") = value
            End Set
        End Property

        Public Property Дата As Date
            Get
                Return Me("Дата")
            End Get
            Set(ByVal value As Date)
                Me("Дата") = value
            End Set
        End Property

        Public Property indexz As Integer
            Get
                ' Reading indexz before it is set throws, as with the other columns, because
                ' DBNull cannot be converted to Integer.
                Return Me("indexz")
            End Get
            Set(ByVal value As Integer)
                Me("indexz") = value
            End Set
        End Property
    End Class
End Class
