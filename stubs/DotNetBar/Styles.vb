' Stand-in for Stimulsoft's DotNetBar (not served by any registry): the enums and style objects
' that the designer code sets. They only hold what is set; nothing draws with them.
Namespace Stimulsoft.Controls.Win.DotNetBar
    Public Enum eGrabHandleStyle : Caption : End Enum
    Public Enum eLayoutType : DockContainer : End Enum
    Public Enum eDotNetBarStyle : Office2003 : Office2007 : End Enum
    Public Enum eDockSide : Top : End Enum
    Public Enum eButtonColor : OrangeWithBackground : Office2007WithBackground : End Enum
    Public Enum eButtonImageListSelection : NotSet : End Enum
    Public Enum eButtonStyle : ImageAndText : End Enum
    Public Enum eOrientation : Horizontal : Vertical : End Enum
    Public Enum eShortcut : CtrlA : CtrlC : CtrlV : CtrlX : CtrlY : CtrlZ : Del : F1 : Ins : End Enum
    Public Enum eColorSchemePart : PanelBackground : PanelBackground2 : PanelBorder : PanelText : BarBackground : BarBackground2 : BarDockedBorder : ItemText : End Enum
    Public Enum eStyleBorderType : Solid : End Enum
    Public Enum eCornerType : Rounded : End Enum
    Public Enum eStyleTextAlignment : Near : Center : End Enum
    Public Enum eBorderType : SingleLine : Etched : End Enum
    Public Enum eBorderSide : Bottom : End Enum
    Public Enum eHotTrackingStyle : Image : End Enum
    Public Enum eHorizontalItemsAlignment : Far : End Enum
    Public Enum eCheckBoxStyle : CheckBox : RadioButton : End Enum

    Public Class ColorEx
        Public Property ColorSchemePart As eColorSchemePart
    End Class

    ''' <summary>The Style of PanelEx and PanelDockContainer.</summary>
    Public Class ItemStyle
        Public Property Alignment As StringAlignment
        Public ReadOnly Property BackColor1 As New ColorEx
        Public ReadOnly Property BackColor2 As New ColorEx
        Public ReadOnly Property BorderColor As New ColorEx
        Public ReadOnly Property ForeColor As New ColorEx
        Public Property Border As eBorderType
        Public Property GradientAngle As Integer
    End Class

    ''' <summary>The Style of GroupPanel, the Border of text boxes and lists, an item container's BackgroundStyle.</summary>
    Public Class ElementStyle
        Public Property [Class] As String
        Public Property BackColorSchemePart As eColorSchemePart
        Public Property BackColor2SchemePart As eColorSchemePart
        Public Property BackColorGradientAngle As Integer
        Public Property BorderColorSchemePart As eColorSchemePart
        Public Property TextColorSchemePart As eColorSchemePart
        Public Property BorderBottom As eStyleBorderType
        Public Property BorderLeft As eStyleBorderType
        Public Property BorderRight As eStyleBorderType
        Public Property BorderTop As eStyleBorderType
        Public Property BorderBottomWidth As Integer
        Public Property BorderLeftWidth As Integer
        Public Property BorderRightWidth As Integer
        Public Property BorderTopWidth As Integer
        Public Property CornerDiameter As Integer
        Public Property CornerType As eCornerType
        Public Property TextAlignment As eStyleTextAlignment
        Public Property TextLineAlignment As eStyleTextAlignment
    End Class

    Public Class RoundRectangleShapeDescriptor
        Public ReadOnly Property CornerSize As Integer
        Public Sub New(ByVal cornerSize As Integer)
            Me.CornerSize = cornerSize
        End Sub
    End Class

    Public Class DocumentBaseContainer
    End Class

    Public Class DocumentBarContainer
        Inherits DocumentBaseContainer
        Public ReadOnly Property Bar As Bar
        ''' <summary>
        ''' This stub ignores width and height, while the library uses them as the container's
        ''' layout size.
        ''' </summary>
        Public Sub New(ByVal bar As Bar, ByVal width As Integer, ByVal height As Integer)
            Me.Bar = bar
        End Sub
    End Class

    Public Class DocumentDockContainer
        Inherits DocumentBaseContainer
        Public ReadOnly Property Documents As New List(Of DocumentBaseContainer)
        Public Property Orientation As eOrientation
        Public Sub New()
        End Sub
        Public Sub New(ByVal documents As DocumentBaseContainer(), ByVal orientation As eOrientation)
            Me.Documents.AddRange(documents)
            Me.Orientation = orientation
        End Sub
    End Class
End Namespace
