' Stand-in for DevExpress for this project (WindowsApp1): bars shown as ToolStrips in their
' StandaloneBarDockControl; item shortcuts work while the XtraForm is active.
Namespace DevExpress.XtraBars
    Public Enum BarDockStyle : None : Top : End Enum
    Public Enum BarLinkUserDefines : None : PaintStyle : End Enum
    Public Enum BarItemPaintStyle : Standard : CaptionInMenu : End Enum

    Public Class BarShortcut
        Public ReadOnly Key As Keys
        Sub New(k As Keys)
            Key = k
        End Sub
    End Class
    Public Class ItemClickEventArgs
        Inherits EventArgs
        Public ReadOnly Item As BarItem
        Sub New(i As BarItem)
            Item = i
        End Sub
    End Class

    Public Class BarItem
        Inherits Initializable
        Public Caption As String, Id As Integer, ItemShortcut As BarShortcut
        Public ReadOnly ImageOptions As New ImageOptions
        Friend ReadOnly Btns As New List(Of ToolStripButton)
        Private en As Boolean = True
        Public Event ItemClick(sender As Object, e As ItemClickEventArgs)
        Public Property Enabled As Boolean
            Get
                Return en
            End Get
            Set(v As Boolean)
                en = v : Btns.ForEach(Sub(b) b.Enabled = v)
            End Set
        End Property
        ''' <summary>Raises ItemClick, as a click on its button does, unless disabled.</summary>
        Public Sub PerformClick()
            If en Then RaiseEvent ItemClick(Me, New ItemClickEventArgs(Me))
        End Sub
    End Class
    Public Class BarButtonItem
        Inherits BarItem
    End Class

    Public Class LinkPersistInfo
        Public Item As BarItem, BeginGroup As Boolean
        Sub New(item As BarItem, Optional beginGroup As Boolean = False)
            Me.Item = item : Me.BeginGroup = beginGroup
        End Sub
        ''' <summary>
        ''' Only item and beginGroup are kept. The caption, visibility, width and paint style given
        ''' here are ignored, while DevExpress applies them to the link.
        ''' </summary>
        Sub New(userDefine As BarLinkUserDefines, item As BarItem, caption As String, visible As Boolean, beginGroup As Boolean,
                mostRecentlyUsed As Boolean, width As Integer, glyph As Object, paintStyle As BarItemPaintStyle)
            Me.New(item, beginGroup)
        End Sub
    End Class
    Public Class BarOptions
        Public AllowQuickCustomization, DrawDragBorder, DrawBorder, MultiLine, UseWholeRow As Boolean
    End Class
    Public Class Bar
        Public BarName, Text As String, DockCol, DockRow As Integer, DockStyle As BarDockStyle, FloatLocation As Point,
            StandaloneBarDockControl As StandaloneBarDockControl
        Public ReadOnly LinksPersistInfo As New ItemList(Of LinkPersistInfo), OptionsBar As New BarOptions
    End Class

    Public Class BarDockControl
        Inherits Panel
        Public Manager As BarManager
    End Class
    Public Class StandaloneBarDockControl
        Inherits BarDockControl
    End Class

    Public Class BarManager
        Inherits Initializable
        Public ReadOnly Bars As New ItemList(Of Bar), DockControls As New ItemList(Of BarDockControl), Items As New ItemList(Of BarItem)
        Public MainMenu As Bar, MaxItemId As Integer
        Private f As Control
        Sub New(Optional container As IContainer = Nothing)
            container?.Add(Me)
        End Sub
        Public Property Form As Control
            Get
                Return f
            End Get
            Set(v As Control)
                f = v : If TypeOf v Is XtraForm Then CType(v, XtraForm).Bars = Me
            End Set
        End Property
        ''' <summary>Puts in each bar's StandaloneBarDockControl a ToolStrip of its links' buttons.</summary>
        Public Overrides Sub EndInit()
            ' Only bars that have a StandaloneBarDockControl are built, each as a ToolStrip of
            ' plain buttons. A bar docked by DockStyle alone, and the MainMenu, show nowhere here,
            ' while DevExpress docks such bars on the form. Later Caption or image changes are not
            ' shown.
            For Each b In Bars.Where(Function(x) x.StandaloneBarDockControl IsNot Nothing)
                Dim ts As New ToolStrip With {.Dock = DockStyle.Fill, .GripStyle = ToolStripGripStyle.Hidden}
                For Each l In b.LinksPersistInfo
                    Dim it = l.Item
                    If l.BeginGroup AndAlso ts.Items.Count > 0 Then ts.Items.Add(New ToolStripSeparator)
                    Dim x As New ToolStripButton(it.Caption, it.ImageOptions.Image) With {.Enabled = it.Enabled}
                    AddHandler x.Click, Sub() it.PerformClick()
                    it.Btns.Add(x) : ts.Items.Add(x)
                Next
                b.StandaloneBarDockControl.Controls.Add(ts)
            Next
        End Sub
        Friend Function Shortcut(k As Keys) As Boolean
            Dim it = Items.FirstOrDefault(Function(i) i.Enabled AndAlso i.ItemShortcut IsNot Nothing AndAlso i.ItemShortcut.Key = k)
            it?.PerformClick()
            Return it IsNot Nothing
        End Function
    End Class
End Namespace

Namespace DevExpress.XtraBars.Docking2010
    Public Enum ButtonStyle : PushButton : CheckButton : End Enum
    Public Class BaseButtonEventArgs
        Inherits EventArgs
        Public ReadOnly Button As XtraEditors.ButtonPanel.IBaseButton
        Sub New(b As XtraEditors.ButtonPanel.IBaseButton)
            Button = b
        End Sub
    End Class
End Namespace
