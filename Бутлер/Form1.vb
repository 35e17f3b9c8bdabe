' Declares a Windows Forms window and everything it holds. WithEvents fields hold the form's
' buttons, text boxes, list views, ribbon tabs, dock sites, dialogs, a tray icon, a timer and a
' background worker, all built from Windows Forms and the Stimulsoft DotNetBar control set.
' Private fields below them hold state shared between the form's methods: strings, counters, a
' byte array and a stored item-collection reference. The Dispose override releases the components
' container before the base form cleans up its own handles and child controls.
Imports System.Security.Cryptography
Imports System.ComponentModel
Imports Stimulsoft.Controls.Win.DotNetBar
Imports System.Management
Imports Stimulsoft.Controls.Win.DotNetBar.Ribbon

#Const Lang = "UKR"
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally guarantees that MyBase.Dispose runs even if disposing the container throws,
        ' so the window handle and child controls are still released on that path.
        Try
            ' Disposing is False when the call comes from the finalizer, and other managed objects
            ' must not be touched then. Components stays Nothing when nothing was ever added to
            ' the container, so both checks are needed before the call.
            If disposing AndAlso components IsNot Nothing Then
                ' Disposing the container disposes every component registered in it. Controls
                ' parented to the form are disposed by the base class instead.
                components.Dispose()
            End If
        Finally
            ' This call is placed last so the base form tears itself down only after the
            ' components it may still reference are gone.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets any Handles clause in the class bind to these fields. Assigning a new
    ''' instance to one moves its handlers from the old object to the new one.
    ''' </summary>
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    ''' <summary>
    ''' A BackgroundWorker runs its DoWork handler on a thread-pool thread. Code there should reach
    ''' the form's controls only through ReportProgress, RunWorkerCompleted or Invoke.
    ''' </summary>
    Friend WithEvents ОтдельныйПоток As System.ComponentModel.BackgroundWorker
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A NotifyIcon stays in the notification area until it is hidden or disposed.
    ''' </summary>
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handler can update controls
    ''' directly.
    ''' </summary>
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents ImageList32 As System.Windows.Forms.ImageList
    Friend WithEvents ImageList3 As System.Windows.Forms.ImageList
    Friend WithEvents ImageList4 As System.Windows.Forms.ImageList
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Структура1 As Бутлер.Структура
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Отмена As System.Windows.Forms.Button
    Friend WithEvents Далее As System.Windows.Forms.Button
    Friend WithEvents PanelEx1 As Stimulsoft.Controls.Win.DotNetBar.PanelEx
    ''' <summary>
    ''' Список and Список_дисков are DotNetBar ListViewEx controls, unlike Темочки below, which is a
    ''' plain Windows Forms ListView.
    ''' </summary>
    Friend WithEvents Список As Stimulsoft.Controls.Win.DotNetBar.Controls.ListViewEx
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Список_дисков As Stimulsoft.Controls.Win.DotNetBar.Controls.ListViewEx
    Friend WithEvents BalloonTip1 As Stimulsoft.Controls.Win.DotNetBar.BalloonTip
    Friend WithEvents CheckBox1 As Stimulsoft.Controls.Win.DotNetBar.Controls.CheckBoxX
    Friend WithEvents Button8 As Stimulsoft.Controls.Win.DotNetBar.ButtonX
    Friend WithEvents ButtonX2 As Stimulsoft.Controls.Win.DotNetBar.ButtonX
    Friend WithEvents Button1 As Stimulsoft.Controls.Win.DotNetBar.ButtonX
    Friend WithEvents Label11 As Stimulsoft.Controls.Win.DotNetBar.LabelX
    Friend WithEvents Label10 As Stimulsoft.Controls.Win.DotNetBar.LabelX
    Friend WithEvents Label14 As Stimulsoft.Controls.Win.DotNetBar.LabelX
    Friend WithEvents Label9 As Stimulsoft.Controls.Win.DotNetBar.LabelX
    Friend WithEvents Label12 As Stimulsoft.Controls.Win.DotNetBar.LabelX
    Friend WithEvents Label13 As Stimulsoft.Controls.Win.DotNetBar.LabelX
    Friend WithEvents ProgressBar2 As Stimulsoft.Controls.Win.DotNetBar.Controls.ProgressBarX
    Friend WithEvents ProgressBar1 As Stimulsoft.Controls.Win.DotNetBar.Controls.ProgressBarX
    Friend WithEvents ButtonItem1 As Stimulsoft.Controls.Win.DotNetBar.ButtonItem
    Friend WithEvents LabelItem1 As Stimulsoft.Controls.Win.DotNetBar.LabelItem
    Friend WithEvents Label8 As Stimulsoft.Controls.Win.DotNetBar.LabelX
    Friend WithEvents DockContainerItem1 As Stimulsoft.Controls.Win.DotNetBar.DockContainerItem
    Friend WithEvents PanelDockContainer1 As Stimulsoft.Controls.Win.DotNetBar.PanelDockContainer
    Friend WithEvents DockSite6 As Stimulsoft.Controls.Win.DotNetBar.DockSite
    Friend WithEvents DockSite5 As Stimulsoft.Controls.Win.DotNetBar.DockSite
    Friend WithEvents DockSite8 As Stimulsoft.Controls.Win.DotNetBar.DockSite
    Friend WithEvents DockSite7 As Stimulsoft.Controls.Win.DotNetBar.DockSite
    Friend WithEvents DockSite2 As Stimulsoft.Controls.Win.DotNetBar.DockSite
    Friend WithEvents DockSite1 As Stimulsoft.Controls.Win.DotNetBar.DockSite
    Friend WithEvents Bar1 As Stimulsoft.Controls.Win.DotNetBar.Bar
    Friend WithEvents DockSite4 As Stimulsoft.Controls.Win.DotNetBar.DockSite
    Friend WithEvents DockSite3 As Stimulsoft.Controls.Win.DotNetBar.DockSite
    Friend WithEvents DotNetBarManager1 As Stimulsoft.Controls.Win.DotNetBar.DotNetBarManager
    Friend WithEvents Bar2 As Stimulsoft.Controls.Win.DotNetBar.Bar
    ''' <summary>
    ''' Despite its name, TabControl1 is a DotNetBar RibbonControl. TabPage1 through TabPage3 are
    ''' its RibbonTabItem tabs, and each RibbonPanel holds one tab's content.
    ''' </summary>
    Friend WithEvents TabControl1 As Stimulsoft.Controls.Win.DotNetBar.RibbonControl
    Friend WithEvents RibbonPanel3 As Stimulsoft.Controls.Win.DotNetBar.RibbonPanel
    Friend WithEvents Название2 As Stimulsoft.Controls.Win.DotNetBar.LabelX
    Friend WithEvents Название_образа As Stimulsoft.Controls.Win.DotNetBar.Controls.TextBoxX
    Friend WithEvents Обзор_образа As System.Windows.Forms.Button
    Friend WithEvents Путь_к_образу As Stimulsoft.Controls.Win.DotNetBar.Controls.TextBoxX
    Friend WithEvents Удалить2 As System.Windows.Forms.Button
    Friend WithEvents Добавить2 As System.Windows.Forms.Button
    Friend WithEvents RibbonPanel1 As Stimulsoft.Controls.Win.DotNetBar.RibbonPanel
    Friend WithEvents Название1 As Stimulsoft.Controls.Win.DotNetBar.LabelX
    Friend WithEvents Название_папки As Stimulsoft.Controls.Win.DotNetBar.Controls.TextBoxX
    Friend WithEvents Удалить1 As System.Windows.Forms.Button
    Friend WithEvents Добавить1 As System.Windows.Forms.Button
    Friend WithEvents Путь_к_папке As Stimulsoft.Controls.Win.DotNetBar.Controls.TextBoxX
    Friend WithEvents Обзор_папки As System.Windows.Forms.Button
    Friend WithEvents TabPage3 As Stimulsoft.Controls.Win.DotNetBar.RibbonTabItem
    Friend WithEvents TabPage2 As Stimulsoft.Controls.Win.DotNetBar.RibbonTabItem
    Friend WithEvents TabPage1 As Stimulsoft.Controls.Win.DotNetBar.RibbonTabItem
    Friend WithEvents QatCustomizeItem1 As Stimulsoft.Controls.Win.DotNetBar.QatCustomizeItem
    Friend WithEvents Office2007StartButton1 As Stimulsoft.Controls.Win.DotNetBar.Office2007StartButton
    Friend WithEvents ItemContainer1 As Stimulsoft.Controls.Win.DotNetBar.ItemContainer
    Friend WithEvents ItemContainer2 As Stimulsoft.Controls.Win.DotNetBar.ItemContainer
    Friend WithEvents ItemContainer3 As Stimulsoft.Controls.Win.DotNetBar.ItemContainer
    Friend WithEvents ButtonItem4 As Stimulsoft.Controls.Win.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem5 As Stimulsoft.Controls.Win.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem6 As Stimulsoft.Controls.Win.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem7 As Stimulsoft.Controls.Win.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem8 As Stimulsoft.Controls.Win.DotNetBar.ButtonItem
    Friend WithEvents GalleryContainer1 As Stimulsoft.Controls.Win.DotNetBar.GalleryContainer
    Friend WithEvents labelItem8 As Stimulsoft.Controls.Win.DotNetBar.LabelItem
    Friend WithEvents ButtonItem9 As Stimulsoft.Controls.Win.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem10 As Stimulsoft.Controls.Win.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem11 As Stimulsoft.Controls.Win.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem12 As Stimulsoft.Controls.Win.DotNetBar.ButtonItem
    Friend WithEvents ItemContainer4 As Stimulsoft.Controls.Win.DotNetBar.ItemContainer
    Friend WithEvents ButtonItem13 As Stimulsoft.Controls.Win.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem14 As Stimulsoft.Controls.Win.DotNetBar.ButtonItem
    Friend WithEvents PanelEx2 As Stimulsoft.Controls.Win.DotNetBar.PanelEx
    Friend WithEvents RibbonTabItemGroup1 As Stimulsoft.Controls.Win.DotNetBar.RibbonTabItemGroup
    Friend WithEvents RibbonTabItemGroup2 As Stimulsoft.Controls.Win.DotNetBar.RibbonTabItemGroup
    Friend WithEvents RibbonTabItemGroup3 As Stimulsoft.Controls.Win.DotNetBar.RibbonTabItemGroup
    Friend WithEvents RibbonPanel2 As Stimulsoft.Controls.Win.DotNetBar.RibbonPanel
    Friend WithEvents Название3 As Stimulsoft.Controls.Win.DotNetBar.LabelX
    Friend WithEvents Выключение As Stimulsoft.Controls.Win.DotNetBar.ButtonX
    Friend WithEvents Перезагрузка As Stimulsoft.Controls.Win.DotNetBar.ButtonX
    Friend WithEvents Консоль As Stimulsoft.Controls.Win.DotNetBar.ButtonX
    Friend WithEvents Запуск_CD As Stimulsoft.Controls.Win.DotNetBar.ButtonX
    Friend WithEvents Запуск_HDD As Stimulsoft.Controls.Win.DotNetBar.ButtonX
    Friend WithEvents Название_команды As Stimulsoft.Controls.Win.DotNetBar.Controls.TextBoxX
    Friend WithEvents Добавить3 As System.Windows.Forms.Button
    Friend WithEvents Удалить3 As System.Windows.Forms.Button
    Friend WithEvents PanelEx3 As Stimulsoft.Controls.Win.DotNetBar.PanelEx
    Friend WithEvents Темочки As System.Windows.Forms.ListView

    ''' <summary>
    ''' Class-level Dim fields are Private to the class. Strings start as Nothing and Integers start
    ''' at 0 until code assigns them.
    ''' </summary>
    Dim НазваниеТемы As String
    Dim Приемник As String
    ''' <summary>
    ''' This field holds a reference to an item collection, not a list of its own, and it is Nothing
    ''' until assigned.
    ''' </summary>
    Dim КоллекцияЗагрузок As ListView.ListViewItemCollection
    Dim КоличествоЗагрузок As Integer
    ''' <summary>
    ''' The trailing $ is the String type character, so this field is a String that starts as
    ''' Nothing.
    ''' </summary>
    Dim Строка_общего_состояния$
    ''' <summary>
    ''' This field is a 64-bit Long, so it holds values above Integer.MaxValue (2,147,483,647). For
    ''' example, 3 × 1,073,741,824 = 3,221,225,472 fits here but would overflow an Integer.
    ''' </summary>
    Dim ОбщийРазмерФайлов As Long
    Dim КолЭл As Integer
    ''' <summary>
    ''' In a Dim list the final As String applies to every name before it, so all five of these
    ''' fields are Strings.
    ''' </summary>
    Dim тип_брошенного, тип_папки, тип_образа, тип_команды, ТекстМеню As String
    ''' <summary>
    ''' This Boolean starts as False.
    ''' </summary>
    Dim состпрогресса As Boolean
    ''' <summary>
    ''' This byte array has no size and is Nothing until an array is assigned, so its Length can
    ''' only be read after assignment.
    ''' </summary>
    Dim фон() As Byte
    ''' <summary>
    ''' Both counters on this line are Long and both start at 0.
    ''' </summary>
    Dim КоличествоДисков As Long, КоличествоCD As Long
End Class
