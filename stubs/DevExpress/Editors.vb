' Stand-in for DevExpress for this project (WindowsApp1): only the types and members its window
' and the Obredex libraries use, built on Windows Forms. Styling members are plain fields.
Namespace DevExpress.Utils
    Public Enum DefaultBoolean : [Default] : [True] : [False] : End Enum
    Public Enum HorzAlignment : [Default] : Near : Center : Far : End Enum
    Public Enum FormatType : None : Numeric : DateTime : Custom : End Enum
    Public Enum GroupStyle : [Default] : Title : Card : End Enum
    Public Enum GroupElementLocation : [Default] : BeforeText : AfterText : End Enum

    ''' <summary>A collection with AddRange that tells its owner when it changes.</summary>
    Public Class ItemList(Of T)
        Inherits ObjectModel.Collection(Of T)
        Friend Changed As Action
        Public Sub AddRange(items As IEnumerable(Of T))
            For Each i In items : Add(i) : Next
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As T)
            MyBase.InsertItem(index, item) : Changed?.Invoke()
        End Sub
        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index) : Changed?.Invoke()
        End Sub
        Protected Overrides Sub ClearItems()
            MyBase.ClearItems() : Changed?.Invoke()
        End Sub
    End Class

    Public Class Initializable
        Inherits Component
        Implements ISupportInitialize
        Public Name As String
        Public Overridable Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Overridable Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class ImageOptions
        Public Image, LargeImage As Image
    End Class
    Public Class AppearanceOptions
        Public UseFont, UseForeColor, UseBackColor, UseTextOptions As Boolean
    End Class
    Public Class TextOptions
        Public HAlignment As HorzAlignment
    End Class
    Public Class AppearanceObject
        Public Font As Font, ForeColor, BackColor As Color
        Public ReadOnly Options As New AppearanceOptions, TextOptions As New TextOptions
    End Class
    Public Class FormatInfo
        Public FormatString As String, FormatType As FormatType
    End Class
End Namespace

Namespace DevExpress.LookAndFeel
    Public Class DXSkinColors
        Public Class ForeColors
            ''' <summary>
            ''' These colors are fixed here; in DevExpress they come from the active skin.
            ''' </summary>
            Public Shared ReadOnly Question As Color = Color.SteelBlue, WindowText As Color = SystemColors.WindowText
        End Class
    End Class
End Namespace

Namespace DevExpress.Data
    Public Enum SummaryItemType : None : Count : End Enum
End Namespace
Namespace DevExpress.Data.Mask
    Public Class NumericMaskManager
    End Class
End Namespace

Namespace DevExpress.XtraEditors.Controls
    Public Enum BorderStyles : [Default] : NoBorder : End Enum
    Public Enum ButtonPredefines : Ellipsis : Combo : End Enum
    Public Enum CameraMenuItemVisibility : [Auto] : End Enum
    Public Class EditorButton
        Public Kind As ButtonPredefines
        Sub New(Optional k As ButtonPredefines = ButtonPredefines.Ellipsis)
            Kind = k
        End Sub
    End Class
    Public Class ButtonPressedEventArgs
        Inherits EventArgs
        Public ReadOnly Button As EditorButton
        Sub New(b As EditorButton)
            Button = b
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraEditors.Repository
    Public Class MaskSettings
        Friend Numeric As Boolean
        Public Sub [Set](name As String, value As Object)
            ' Only the mask manager type is read, and a numeric one just blocks typed non-digit
            ' keys. The mask string and other settings are ignored, unlike DevExpress, where the
            ' mask decides what may be typed and how the value is shown.
            If name = "MaskManagerType" Then Numeric = value Is GetType(Mask.NumericMaskManager)
        End Sub
    End Class

    ''' <summary>The settings of one editor; edits raise no events between BeginInit and EndInit.</summary>
    Public Class RepositoryItem
        Inherits Initializable
        Friend Owner As BaseEdit, Loading As Boolean
        ''' <summary>
        ''' Only Appearance font and colors, MaxLength, a NoBorder style, Buttons, Items and the
        ''' toggle texts reach a control, and only when Apply runs, as on EndInit or a change to
        ''' Buttons or Items. A field assigned later shows nothing, while DevExpress applies such
        ''' changes at once. NullText, DisplayFormat, AutoHeight and the rest have no effect.
        ''' </summary>
        Public ReadOnly Appearance As New AppearanceObject, DisplayFormat As New FormatInfo, EditFormat As New FormatInfo,
            MaskSettings As New MaskSettings, Buttons As New ItemList(Of EditorButton), Items As New ItemList(Of Object)
        Public MaxLength As Integer, AutoHeight As Boolean = True, NullText As String, BorderStyle As BorderStyles,
            BeepOnError, UseMaskAsDisplayFormat As Boolean, OnText As String = "On", OffText As String = "Off",
            GlyphAlignment As HorzAlignment, ShowCameraMenuItem As CameraMenuItemVisibility
        Sub New()
            Buttons.Changed = AddressOf Upd : Items.Changed = AddressOf Upd
        End Sub
        Private Sub Upd()
            If Not Loading Then Owner?.Apply()
        End Sub
        Public Overrides Sub BeginInit()
            Loading = True
        End Sub
        Public Overrides Sub EndInit()
            Loading = False : Upd()
        End Sub
    End Class
    Public Class RepositoryItemToggleSwitch
        Inherits RepositoryItem
    End Class
End Namespace

Namespace DevExpress.XtraEditors
    Public Enum SplitCollapsePanel : None : Panel1 : Panel2 : End Enum
    Public Enum ImageAlignToText : None : RightCenter : End Enum

    Public Class XtraForm
        Inherits Form
        Public ReadOnly IconOptions As New ImageOptions
        Friend Bars As BarManager
        Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
            Return (Bars IsNot Nothing AndAlso Bars.Shortcut(keyData)) OrElse MyBase.ProcessCmdKey(msg, keyData)
        End Function
    End Class

    ''' <summary>An editor: a Windows Forms control (Inner) filling it.</summary>
    Public Class BaseEdit
        Inherits Control
        Public ReadOnly Properties As RepositoryItem
        ''' <summary>
        ''' This is stored only: Enter does not move focus to the next control here, as it does in
        ''' DevExpress when this is True.
        ''' </summary>
        Public EnterMoveNextControl As Boolean
        Protected ReadOnly Inner As Control
        Sub New(c As Control, Optional p As RepositoryItem = Nothing)
            Inner = c : c.Dock = DockStyle.Fill : Controls.Add(c) : SetStyle(ControlStyles.Selectable, False)
            Properties = If(p, New RepositoryItem) : Properties.Owner = Me
            AddHandler c.TextChanged, Sub(s, e) If Not Properties.Loading Then OnTextChanged(e)
        End Sub
        Public Overrides Property Text As String
            Get
                Return Inner?.Text
            End Get
            Set(v As String)
                Inner.Text = v
            End Set
        End Property
        Public Overridable Property EditValue As Object
            Get
                Return Text
            End Get
            Set(v As Object)
                Text = Convert.ToString(v)
            End Set
        End Property
        Public Shadows Function Focus() As Boolean
            Return Inner.Focus()
        End Function
        Friend Overridable Sub Apply()
            Dim a = Properties.Appearance
            If a.Font IsNot Nothing Then Inner.Font = a.Font
            If Not a.ForeColor.IsEmpty Then Inner.ForeColor = a.ForeColor
            Try
                If Not a.BackColor.IsEmpty Then Inner.BackColor = a.BackColor
            Catch
            End Try
        End Sub
    End Class

    Public Class TextEdit
        Inherits BaseEdit
        Protected ReadOnly Box As TextBox
        Sub New()
            MyBase.New(New TextBox)
            Box = Inner
            AddHandler Box.KeyPress, Sub(s, e) e.Handled = Properties.MaskSettings.Numeric AndAlso Not Char.IsDigit(e.KeyChar) AndAlso Not Char.IsControl(e.KeyChar)
        End Sub
        ''' <summary>With a numeric mask: the Integer typed, or Nothing when empty.</summary>
        Public Overrides Property EditValue As Object
            Get
                Dim n As Integer
                If Not Properties.MaskSettings.Numeric Then Return Text
                If Integer.TryParse(Text.Trim, n) Then Return n
                Return Nothing
            End Get
            Set(v As Object)
                MyBase.EditValue = v
            End Set
        End Property
        Friend Overrides Sub Apply()
            MyBase.Apply()
            If Properties.MaxLength > 0 Then Box.MaxLength = Properties.MaxLength
            If Properties.BorderStyle = BorderStyles.NoBorder Then Box.BorderStyle = BorderStyle.None
        End Sub
    End Class

    Public Class MemoEdit
        Inherits TextEdit
        Sub New()
            Box.Multiline = True : Box.AcceptsReturn = True : Box.ScrollBars = ScrollBars.Vertical
        End Sub
    End Class

    Public Class ButtonEdit
        Inherits TextEdit
        Public Event ButtonClick(sender As Object, e As ButtonPressedEventArgs)
        Friend Overrides Sub Apply()
            MyBase.Apply()
            For Each b In Controls.OfType(Of Button).ToList : Controls.Remove(b) : Next
            For Each eb In Properties.Buttons
                ' Every button shows "..." whatever its Kind, and a new ButtonEdit has no button
                ' until Buttons gets one. In DevExpress a Combo button draws a drop-down arrow,
                ' and a new ButtonEdit starts with one ellipsis button.
                Dim b As New Button With {.Text = "...", .Width = 22, .Dock = DockStyle.Right}
                AddHandler b.Click, Sub() RaiseEvent ButtonClick(Me, New ButtonPressedEventArgs(eb))
                Controls.Add(b)
            Next
        End Sub
    End Class

    ''' <summary>EditValue, SelectedItem: the value typed or picked; SelectedIndex -1 clears it.</summary>
    Public Class ComboBoxEdit
        Inherits BaseEdit
        Private v As Object
        Sub New()
            MyBase.New(New ComboBox)
            AddHandler Inner.TextChanged, Sub() v = If(Cb.SelectedIndex >= 0, Cb.SelectedItem, If(Cb.Text = "", Nothing, Cb.Text))
        End Sub
        Private ReadOnly Property Cb As ComboBox
            Get
                Return Inner
            End Get
        End Property
        Public Overrides Property EditValue As Object
            Get
                Return v
            End Get
            Set(x As Object)
                Text = Convert.ToString(x) : v = x
            End Set
        End Property
        Public Property SelectedItem As Object
            Get
                Return v
            End Get
            Set(x As Object)
                EditValue = x
            End Set
        End Property
        Public Property SelectedIndex As Integer
            Get
                Return Properties.Items.IndexOf(v)
            End Get
            Set(i As Integer)
                EditValue = If(i < 0, Nothing, Properties.Items(i))
            End Set
        End Property
        Friend Overrides Sub Apply()
            MyBase.Apply()
            Cb.Items.Clear() : Cb.Items.AddRange(Properties.Items.ToArray)
        End Sub
    End Class

    ''' <summary>A check box showing OnText or OffText; Toggled is raised when IsOn changes.</summary>
    Public Class ToggleSwitch
        Inherits BaseEdit
        Public Event Toggled As EventHandler
        Sub New()
            MyBase.New(New CheckBox, New RepositoryItemToggleSwitch)
            AddHandler CType(Inner, CheckBox).CheckedChanged,
                Sub()
                    Apply()
                    If Not Properties.Loading Then RaiseEvent Toggled(Me, EventArgs.Empty)
                End Sub
        End Sub
        Public Property IsOn As Boolean
            Get
                Return CType(Inner, CheckBox).Checked
            End Get
            Set(x As Boolean)
                CType(Inner, CheckBox).Checked = x
            End Set
        End Property
        Public Overrides Property EditValue As Object
            Get
                Return IsOn
            End Get
            Set(x As Object)
                IsOn = x IsNot Nothing AndAlso Not IsDBNull(x) AndAlso CBool(x)
            End Set
        End Property
        Friend Overrides Sub Apply()
            MyBase.Apply() : Inner.Text = If(IsOn, Properties.OnText, Properties.OffText)
        End Sub
    End Class

    Public Class PictureEdit
        Inherits BaseEdit
        Sub New()
            MyBase.New(New PictureBox)
        End Sub
        Public Overrides Property EditValue As Object
            Get
                Return CType(Inner, PictureBox).Image
            End Get
            Set(x As Object)
                ' Only an Image is shown; a byte array, which DevExpress's PictureEdit decodes
                ' into a picture, leaves the box empty here.
                CType(Inner, PictureBox).Image = TryCast(x, Image)
            End Set
        End Property
    End Class

    ''' <summary>Shows its Text; with AllowHtmlString, tags such as &lt;b&gt; are left out.</summary>
    Public Class LabelControl
        Inherits Label
        Public AllowHtmlString As Boolean, ImageAlignToText As ImageAlignToText
        Public ReadOnly Appearance As New AppearanceObject, ImageOptions As New ImageOptions
        Sub New()
            AutoSize = True
        End Sub
        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            If Appearance.Font IsNot Nothing Then Font = Appearance.Font
            MyBase.OnHandleCreated(e)
        End Sub
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            ' With AllowHtmlString the tags are dropped and their text is drawn plain, where
            ' DevExpress renders them as bold, italic and the like. Appearance colors and
            ' ImageOptions are not drawn, and Appearance.Font is taken only when the handle is
            ' created.
            Dim t = If(AllowHtmlString, System.Text.RegularExpressions.Regex.Replace(Text, "<[^>]*>", ""), Text)
            TextRenderer.DrawText(e.Graphics, t, Font, ClientRectangle, ForeColor)
        End Sub
    End Class

    ''' <summary>A container whose controls keep their own Location and Size.</summary>
    Public Class PanelControl
        Inherits Panel
        Implements ISupportInitialize
        Public Shadows BorderStyle As BorderStyles
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
    Public Class SplitGroupPanel
        Inherits PanelControl
    End Class

    ''' <summary>Panel1 (SplitterPosition wide, or high when not Horizontal), a splitter, Panel2.</summary>
    Public Class SplitContainerControl
        Inherits PanelControl
        Public ReadOnly Panel1 As New SplitGroupPanel, Panel2 As New SplitGroupPanel
        Public CollapsePanel As SplitCollapsePanel
        Private ReadOnly sp As New Splitter
        Private h As Boolean = True
        Sub New()
            Panel2.Dock = DockStyle.Fill
            Controls.AddRange(New Control() {Panel2, sp, Panel1})
            Arrange(200)
        End Sub
        Public Property Horizontal As Boolean
            Get
                Return h
            End Get
            Set(v As Boolean)
                Dim p = SplitterPosition : h = v : Arrange(p)
            End Set
        End Property
        Public Property SplitterPosition As Integer
            Get
                Return If(h, Panel1.Width, Panel1.Height)
            End Get
            Set(v As Integer)
                Arrange(v)
            End Set
        End Property
        Private Sub Arrange(p As Integer)
            Panel1.Dock = If(h, DockStyle.Left, DockStyle.Top) : sp.Dock = Panel1.Dock
            If h Then Panel1.Width = p : sp.Width = 5 Else Panel1.Height = p : sp.Height = 5
        End Sub
    End Class

    ''' <summary>A caption (image, Text, header buttons) over its controls.</summary>
    Public Class GroupControl
        Inherits PanelControl
        Public ReadOnly CaptionImageOptions As New ImageOptions, CustomHeaderButtons As New ItemList(Of ButtonPanel.IBaseButton)
        Public CustomHeaderButtonsLocation As GroupElementLocation, GroupStyle As GroupStyle
        Public Event CustomButtonClick(sender As Object, e As XtraBars.Docking2010.BaseButtonEventArgs)
        Private ReadOnly hb As New List(Of Button)
        Sub New()
            ResizeRedraw = True
            CustomHeaderButtons.Changed =
                Sub()
                    For Each b In hb : Controls.Remove(b) : Next
                    hb.Clear()
                    For Each x In CustomHeaderButtons.OfType(Of ButtonsPanelControl.GroupBoxButton)
                        Dim b As New Button With {.Text = x.Caption, .Image = x.ImageOptions?.Image, .Height = 20,
                            .TextImageRelation = TextImageRelation.ImageBeforeText, .Width = TextRenderer.MeasureText(x.Caption, Font).Width + 30}
                        AddHandler b.Click, Sub() RaiseEvent CustomButtonClick(Me, New XtraBars.Docking2010.BaseButtonEventArgs(x))
                        hb.Add(b) : Controls.Add(b)
                    Next
                    PerformLayout()
                End Sub
        End Sub
        Public Overrides ReadOnly Property DisplayRectangle As Rectangle
            Get
                Dim r = MyBase.DisplayRectangle
                ' The caption band is a fixed 22 pixels whatever the font. GroupStyle and
                ' CustomHeaderButtonsLocation are ignored, so the header buttons always follow the
                ' caption text, unlike DevExpress.
                Return New Rectangle(r.X + 2, r.Y + 22, r.Width - 4, r.Height - 24)
            End Get
        End Property
        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            MyBase.OnLayout(e)
            Dim x = If(CaptionImageOptions.Image Is Nothing, 12, 32) + TextRenderer.MeasureText(Text, Font).Width
            For Each b In hb : b.Location = New Point(x, 1) : x += b.Width + 2 : Next
        End Sub
        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e) : Invalidate() : PerformLayout()
        End Sub
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g = e.Graphics, img = CaptionImageOptions.Image
            g.FillRectangle(SystemBrushes.ControlLight, 0, 0, Width, 22)
            g.DrawRectangle(SystemPens.ControlDark, 0, 0, Width - 1, Height - 1)
            If img IsNot Nothing Then g.DrawImage(img, 4, 3, 16, 16)
            TextRenderer.DrawText(g, Text, Font, New Point(If(img Is Nothing, 4, 24), 4), ForeColor)
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraEditors.ButtonPanel
    Public Interface IBaseButton
    End Interface
End Namespace

Namespace DevExpress.XtraEditors.ButtonsPanelControl
    Public Class ButtonImageOptions
        Inherits ImageOptions
    End Class
    Public Class GroupBoxButton
        Implements ButtonPanel.IBaseButton
        Public Caption As String, ImageOptions As ButtonImageOptions
        Sub New(caption As String, useCaption As Boolean, imageOptions As ButtonImageOptions, style As XtraBars.Docking2010.ButtonStyle,
                toolTip As String, visibleIndex As Integer, enabled As Boolean, superTip As Object, useImage As Boolean,
                checked As Boolean, visible As Boolean, tag As Object, groupIndex As Integer)
            ' Only the caption and image are kept; enabled, visible, checked, tool tip and the
            ' other arguments are ignored, while DevExpress applies them to the header button.
            Me.Caption = caption : Me.ImageOptions = imageOptions
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraLayout
    Public Enum SizeConstraintsType : [Default] : Custom : End Enum
    ''' <summary>
    ''' This arranges nothing: Root and its items' Location, Size and Control are only stored, so
    ''' each control keeps its own bounds. DevExpress's LayoutControl sizes and places each item's
    ''' control.
    ''' </summary>
    Public Class LayoutControl
        Inherits PanelControl
        Public Root As LayoutControlGroup
    End Class
    Public Class BaseLayoutItem
        Inherits Initializable
        Public Location As Point, Size, TextSize, MaxSize, MinSize As Size, TextVisible As Boolean, Control As Control,
            SizeConstraintsType As SizeConstraintsType
    End Class
    Public Class LayoutControlItem
        Inherits BaseLayoutItem
    End Class
    Public Class LayoutControlGroup
        Inherits BaseLayoutItem
        Public ReadOnly Items As New ItemList(Of BaseLayoutItem)
        Public EnableIndentsWithoutBorders As DefaultBoolean, GroupBordersVisible As Boolean, Padding As Utils.Padding
    End Class
End Namespace
Namespace DevExpress.XtraLayout.Utils
    Public Class Padding
        Sub New(left As Integer, top As Integer, right As Integer, bottom As Integer)
        End Sub
    End Class
End Namespace
