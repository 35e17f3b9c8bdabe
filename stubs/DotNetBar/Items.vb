' Stand-in for Stimulsoft's DotNetBar (not served by any registry): the items of bars and of the
' ribbon. Only RibbonTabItem does anything: its Checked and Panel drive the RibbonControl.
Imports System.Collections.ObjectModel
Imports System.ComponentModel

Namespace Stimulsoft.Controls.Win.DotNetBar
    Public Class BaseItem
        Inherits Component
        Public Property Name As String
        Public Overridable Property Text As String
        Public Property BeginGroup As Boolean
        Public Property Stretch As Boolean
        Public Property CanCustomize As Boolean = True
        ''' <summary>
        ''' Each item's own SubItems has no owning RibbonControl, so adding to it only stores the
        ''' item. In the library, adding to an item's SubItems makes that item the parent of what is
        ''' added; this stub does not track that.
        ''' </summary>
        Public ReadOnly Property SubItems As New SubItemsCollection(Nothing)
    End Class

    ''' <summary>Items of a container; each item added learns the RibbonControl that holds it.</summary>
    Public Class SubItemsCollection
        Inherits Collection(Of BaseItem)
        Private ReadOnly Хозяин As RibbonControl

        Public Sub New(ByVal owner As RibbonControl)
            Хозяин = owner
        End Sub

        Public Sub AddRange(ByVal items As BaseItem())
            For Each Элемент As BaseItem In items
                Add(Элемент)
            Next
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As BaseItem)
            MyBase.InsertItem(index, item)
            If Хозяин IsNot Nothing Then Хозяин.ПоказатьВкладку()
        End Sub
    End Class

    Public Class ButtonItem
        Inherits BaseItem
        Public Property ButtonStyle As eButtonStyle
        Public Property ColorTable As eButtonColor
        Public Property ImageListSizeSelection As eButtonImageListSelection
        Public Property ImagePaddingHorizontal As Integer
        Public Property ImagePaddingVertical As Integer
        Public Property PopupPositionAdjusted As Boolean
        Public Property SubItemsExpandWidth As Integer
        Public Property HotTrackingStyle As eHotTrackingStyle
        Public Property AutoExpandOnClick As Boolean
        Public Property ShowSubItems As Boolean = True
    End Class

    Public Class Office2007StartButton
        Inherits ButtonItem
    End Class

    Public Class QatCustomizeItem
        Inherits ButtonItem
    End Class

    ''' <summary>A ribbon tab: checking it shows its Panel in the RibbonControl and hides the others.</summary>
    Public Class RibbonTabItem
        Inherits ButtonItem
        Friend Отмечен As Boolean
        Private Панель As Control
        Friend Хозяин As RibbonControl

        Public Property Checked As Boolean
            Get
                Return Отмечен
            End Get
            Set(ByVal value As Boolean)
                Отмечен = value
                If Хозяин IsNot Nothing Then Хозяин.ПоказатьВкладку(If(value, Me, Nothing))
            End Set
        End Property

        Public Property Panel As Control
            Get
                Return Панель
            End Get
            Set(ByVal value As Control)
                Панель = value
                If Хозяин IsNot Nothing Then Хозяин.ПоказатьВкладку()
            End Set
        End Property

        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(ByVal value As String)
                MyBase.Text = value
                If Хозяин IsNot Nothing Then Хозяин.Invalidate()
            End Set
        End Property
    End Class

    Public Class RibbonTabItemGroup
        Inherits BaseItem
        Public Property GroupTitle As String
    End Class

    Public Class LabelItem
        Inherits BaseItem
        Public Property BorderSide As eBorderSide
        Public Property BorderType As eBorderType
        Public Property PaddingBottom As Integer
        Public Property PaddingTop As Integer
    End Class

    Public Class ItemContainer
        Inherits BaseItem
        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public Property HorizontalItemAlignment As eHorizontalItemsAlignment
        Public Property ItemSpacing As Integer
        Public Property LayoutOrientation As eOrientation
        Public Property MinimumSize As Size
    End Class

    Public Class GalleryContainer
        Inherits ItemContainer
        Public Property EnableGalleryPopup As Boolean
        Public Property MultiLine As Boolean
        Public Property PopupUsesStandardScrollbars As Boolean
    End Class

    Public Class DockContainerItem
        Inherits BaseItem
        Public Property Control As Control
    End Class
End Namespace
