' Stand-in for Stimulsoft's DotNetBar (not served by any registry): its controls, each on the
' WinForms control underneath, so that the program's handlers work unchanged. RibbonControl draws
' a header for each tab and shows the panel of the checked one; BalloonTip shows its text as a
' tooltip; LabelX aligns and wraps its text. The rest only holds what the designer sets.
Imports System.ComponentModel

Namespace Stimulsoft.Controls.Win.DotNetBar
    ''' <summary>Tab headers across the top, the checked tab's panel below them.</summary>
    Public Class RibbonControl
        Inherits Panel
        Private Const ВысотаЗаголовка As Integer = 25
        Public ReadOnly Property Items As SubItemsCollection
        Public Property KeyTipsFont As Font
        Public Property Style As eDotNetBarStyle
        Public Property TabGroupHeight As Integer

        Public Sub New()
            Items = New SubItemsCollection(Me)
        End Sub

        Public Overrides ReadOnly Property DisplayRectangle As Rectangle
            Get
                Return New Rectangle(0, ВысотаЗаголовка, ClientSize.Width, Math.Max(0, ClientSize.Height - ВысотаЗаголовка))
            End Get
        End Property

        ''' <summary>Checks Выбрана (when given) and shows only the panel of the checked tab.</summary>
        Friend Sub ПоказатьВкладку(Optional ByVal Выбрана As RibbonTabItem = Nothing)
            For Each Вкладка As RibbonTabItem In Items.OfType(Of RibbonTabItem)()
                Вкладка.Хозяин = Me
                If Выбрана IsNot Nothing Then Вкладка.Отмечен = Вкладка Is Выбрана
                If Вкладка.Panel IsNot Nothing Then Вкладка.Panel.Visible = Вкладка.Отмечен
            Next
            Invalidate()
        End Sub

        Private Function Заголовки() As List(Of KeyValuePair(Of RibbonTabItem, Rectangle))
            Dim Список As New List(Of KeyValuePair(Of RibbonTabItem, Rectangle))
            Dim x As Integer = 4
            For Each Вкладка As RibbonTabItem In Items.OfType(Of RibbonTabItem)()
                Dim Ширина As Integer = TextRenderer.MeasureText(If(Вкладка.Text, ""), Font).Width + 20
                Список.Add(New KeyValuePair(Of RibbonTabItem, Rectangle)(Вкладка, New Rectangle(x, 2, Ширина, ВысотаЗаголовка - 3)))
                x += Ширина + 2
            Next
            Return Список
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            For Each Заголовок In Заголовки()
                If Заголовок.Key.Checked Then e.Graphics.FillRectangle(SystemBrushes.Window, Заголовок.Value)
                e.Graphics.DrawRectangle(SystemPens.ControlDark, Заголовок.Value)
                TextRenderer.DrawText(e.Graphics, Заголовок.Key.Text, Font, Заголовок.Value, ForeColor)
            Next
        End Sub

        Protected Overrides Sub OnMouseClick(ByVal e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            For Each Заголовок In Заголовки()
                If Заголовок.Value.Contains(e.Location) Then Заголовок.Key.Checked = True
            Next
        End Sub
    End Class

    Public Class RibbonPanel
        Inherits Panel
        Public Property ColorSchemeStyle As eDotNetBarStyle
    End Class

    Public Class PanelEx
        Inherits Panel
        Public Property CanvasColor As Color
        Public ReadOnly Property Style As New ItemStyle
    End Class

    Public Class PanelDockContainer
        Inherits PanelEx
    End Class

    Public Class DockSite
        Inherits Panel
        Public Property DocumentDockContainer As DocumentDockContainer
    End Class

    Public Class Bar
        Inherits Panel
        Implements ISupportInitialize
        Public Property AutoSyncBarCaption As Boolean
        Public Property CloseSingleTab As Boolean
        Public Property DockSide As eDockSide
        Public Property GrabHandleStyle As eGrabHandleStyle
        Public Property LayoutType As eLayoutType
        Public Property Stretch As Boolean
        Public Property Style As eDotNetBarStyle

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class DotNetBarManager
        Inherits Component
        Public ReadOnly Property AutoDispatchShortcuts As New List(Of eShortcut)
        Public Property BottomDockSite As DockSite
        Public Property LeftDockSite As DockSite
        Public Property RightDockSite As DockSite
        Public Property TopDockSite As DockSite
        Public Property ToolbarBottomDockSite As DockSite
        Public Property ToolbarLeftDockSite As DockSite
        Public Property ToolbarRightDockSite As DockSite
        Public Property ToolbarTopDockSite As DockSite
        Public Property DefinitionName As String
        Public Property EnableFullSizeDock As Boolean
        Public Property ParentForm As Form
        Public Property Style As eDotNetBarStyle

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub
    End Class

    Public Class ButtonX
        Inherits Button
        Public Property ColorTable As eButtonColor
        Public Property Shape As RoundRectangleShapeDescriptor
    End Class

    ''' <summary>A label whose text is aligned by TextAlignment and wrapped only with WordWrap.</summary>
    Public Class LabelX
        Inherits Label
        Private Выравнивание As StringAlignment
        Private Перенос As Boolean

        Public Property TextAlignment As StringAlignment
            Get
                Return Выравнивание
            End Get
            Set(ByVal value As StringAlignment)
                Выравнивание = value
                Invalidate()
            End Set
        End Property

        Public Property WordWrap As Boolean
            Get
                Return Перенос
            End Get
            Set(ByVal value As Boolean)
                Перенос = value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim Флаги As TextFormatFlags = TextFormatFlags.VerticalCenter Or
                If(Выравнивание = StringAlignment.Far, TextFormatFlags.Right, If(Выравнивание = StringAlignment.Center, TextFormatFlags.HorizontalCenter, TextFormatFlags.Left)) Or
                If(Перенос, TextFormatFlags.WordBreak, TextFormatFlags.SingleLine Or TextFormatFlags.EndEllipsis)
            TextRenderer.DrawText(e.Graphics, Text, Font, ClientRectangle, If(Enabled, ForeColor, SystemColors.GrayText), Флаги)
        End Sub
    End Class

    ''' <summary>Shows the text given for a control as a tooltip while the pointer rests on it.</summary>
    Public Class BalloonTip
        Inherits Component
        Private ReadOnly Подсказка As New ToolTip

        ''' <summary>
        ''' The control argument is ignored here, and one title is set on the shared tooltip, so the
        ''' last caption given shows for every control; the library's BalloonTip keeps a separate
        ''' caption for each control.
        ''' </summary>
        Public Sub SetBalloonCaption(ByVal control As Control, ByVal caption As String)
            Подсказка.ToolTipTitle = If(caption, "")
        End Sub

        Public Sub SetBalloonText(ByVal control As Control, ByVal text As String)
            Подсказка.SetToolTip(control, text)
        End Sub
    End Class
End Namespace

Namespace Stimulsoft.Controls.Win.DotNetBar.Controls
    ''' <summary>A check box; with CheckBoxStyle RadioButton it acts as a radio button among its siblings.</summary>
    Public Class CheckBoxX
        Inherits CheckBox
        Private Стиль As eCheckBoxStyle
        Public Property CheckValue As Object

        Public Property CheckBoxStyle As eCheckBoxStyle
            Get
                Return Стиль
            End Get
            Set(ByVal value As eCheckBoxStyle)
                Стиль = value
                AutoCheck = value <> eCheckBoxStyle.RadioButton
            End Set
        End Property

        Public Property TextColor As Color
            Get
                Return ForeColor
            End Get
            Set(ByVal value As Color)
                ForeColor = value
            End Set
        End Property

        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            If Стиль = eCheckBoxStyle.RadioButton Then Checked = True
            MyBase.OnClick(e)
        End Sub

        Protected Overrides Sub OnCheckedChanged(ByVal e As EventArgs)
            If Стиль = eCheckBoxStyle.RadioButton AndAlso Checked AndAlso Parent IsNot Nothing Then
                For Each Соседний As CheckBoxX In Parent.Controls.OfType(Of CheckBoxX)()
                    If Соседний IsNot Me AndAlso Соседний.CheckBoxStyle = eCheckBoxStyle.RadioButton Then Соседний.Checked = False
                Next
            End If
            MyBase.OnCheckedChanged(e)
        End Sub
    End Class

    ''' <summary>A combo box that also draws its items by their text when DrawMode is owner-drawn.</summary>
    Public Class ComboBoxEx
        Inherits ComboBox

        Protected Overrides Sub OnDrawItem(ByVal e As DrawItemEventArgs)
            e.DrawBackground()
            If e.Index >= 0 Then TextRenderer.DrawText(e.Graphics, GetItemText(Items(e.Index)), e.Font, e.Bounds, e.ForeColor, TextFormatFlags.Left Or TextFormatFlags.VerticalCenter)
            e.DrawFocusRectangle()
            MyBase.OnDrawItem(e)
        End Sub
    End Class

    Public Class ListViewEx
        Inherits ListView
        Public ReadOnly Property Border As New ElementStyle
    End Class

    Public Class ProgressBarX
        Inherits ProgressBar
    End Class

    Public Class TextBoxX
        Inherits TextBox
        Public ReadOnly Property Border As New ElementStyle
        Public Property FocusHighlightEnabled As Boolean
    End Class

    ''' <summary>A panel with a border and its Text as a caption; its children move below the caption.</summary>
    Public Class GroupPanel
        Inherits Panel
        Private Const ВысотаЗаголовка As Integer = 18
        Private Сдвинуты As Boolean
        Public Property CanvasColor As Color
        Public Property ColorSchemeStyle As eDotNetBarStyle
        Public ReadOnly Property Style As New ElementStyle

        Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
            MyBase.OnHandleCreated(e)
            If Сдвинуты Then Return
            Сдвинуты = True
            For Each Элемент As Control In Controls
                Элемент.Top += ВысотаЗаголовка
            Next
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            e.Graphics.DrawRectangle(SystemPens.ControlDark, 0, 0, Width - 1, Height - 1)
            TextRenderer.DrawText(e.Graphics, Text, Font, New Rectangle(0, 0, Width, ВысотаЗаголовка), ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
        End Sub
    End Class
End Namespace

Namespace Stimulsoft.Controls.Win.Editors
    ''' <summary>An item of ComboBoxEx, listed by its Text.</summary>
    Public Class ComboItem
        Public Property Text As String

        Public Overrides Function ToString() As String
            Return Text
        End Function
    End Class
End Namespace
