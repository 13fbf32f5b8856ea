' Stand-in for DevExpress for this project (WindowsApp1): the grid, shown by a read-only
' DataGridView bound to a DataView of the DataTable given as DataSource, with a footer label.
Namespace DevExpress.XtraGrid
    Public Class GridControl
        Inherits PanelControl
        Public ReadOnly RepositoryItems As New ItemList(Of RepositoryItem), ViewCollection As New ItemList(Of Views.Base.BaseView)
        Private mv As GridView, ds As Object
        Public Property MainView As GridView
            Get
                Return mv
            End Get
            Set(v As GridView)
                If v Is mv Then Return
                mv = v : Controls.Clear()
                If v Is Nothing Then Return
                Controls.Add(v.Grid) : Controls.Add(v.Footer)
                AddHandler v.Grid.DoubleClick, Sub(s, e) OnDoubleClick(e)
                v.GridControl = Me : v.SetData(ds)
            End Set
        End Property
        ''' <summary>A DataTable shows its rows; any other value shows none.</summary>
        Public Property DataSource As Object
            Get
                Return ds
            End Get
            Set(v As Object)
                ' Only a DataTable is shown, through a new DataView; a DataView, list or
                ' BindingSource, which DevExpress also binds, shows no rows here.
                ds = v : mv?.SetData(v)
            End Set
        End Property
    End Class

    Public Class GridSummaryItem
        Friend Col As GridColumn
        Private t As SummaryItemType, f As String
        Public FieldName As String
        Public Property SummaryType As SummaryItemType
            Get
                Return t
            End Get
            Set(v As SummaryItemType)
                t = v : Col?.View?.Foot()
            End Set
        End Property
        Public Property DisplayFormat As String
            Get
                Return f
            End Get
            Set(v As String)
                f = v : Col?.View?.Foot()
            End Set
        End Property
    End Class
    Public Class GridColumnSummaryItem
        Inherits GridSummaryItem
        Sub New()
        End Sub
        Sub New(type As SummaryItemType, field As String, format As String)
            SummaryType = type : FieldName = field : DisplayFormat = format
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Views.Base
    Public Enum ShowFilterPanelMode : [Default] : ShowAlways : End Enum
    Public Class BaseView
        Inherits Initializable
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Columns
    Public Enum AutoFilterCondition : [Default] : Contains : End Enum
    Public Class GridColumn
        Inherits Initializable
        ''' <summary>
        ''' Visible and VisibleIndex are separate here: a column shows when Visible is True and is
        ''' ordered by VisibleIndex, even at -1. Changing these fields after the column is added
        ''' does not rebuild the grid. In DevExpress the two stay in step and -1 hides the column.
        ''' </summary>
        Public Caption, FieldName As String, Visible As Boolean, VisibleIndex As Integer = -1, Width As Integer, ColumnEdit As RepositoryItem
        Public ReadOnly Summary As New ItemList(Of GridSummaryItem), OptionsFilter As New GridOptions
        Friend View As GridView
        Sub New()
            Summary.Changed =
                Sub()
                    For Each s In Summary : s.Col = Me : Next
                    View?.Foot()
                End Sub
        End Sub
        Public ReadOnly Property SummaryItem As GridColumnSummaryItem
            Get
                If Summary.Count = 0 Then Summary.Add(New GridColumnSummaryItem)
                Return Summary(0)
            End Get
        End Property
    End Class
    Public Class GridColumnCollection
        Inherits ItemList(Of GridColumn)
        Default Public Overloads ReadOnly Property Item(fieldName As String) As GridColumn
            Get
                Return Me.FirstOrDefault(Function(c) c.FieldName = fieldName)
            End Get
        End Property
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Views.Grid
    Public Enum DrawFocusRectStyle : [Default] : RowFocus : End Enum
    Public Class GridOptions
        Public Editable As Boolean = True, [ReadOnly], AllowFilterEditor, AllowFindPanel, ShowClearButton, ShowCloseButton, ShowFindButton,
            ShowSearchNavButtons, EnableColumnMenu, EnableGroupPanelMenu, ShowSplitItem, EnableAppearanceFocusedCell, AllowAutoFilter,
            AllowFilter As Boolean, AllowInHeaderSearch As DefaultBoolean
    End Class
    Public Class GridOptionsView
        Friend V As GridView
        Private h As Boolean = True, f As Boolean
        Public RowAutoHeight, ShowDetailButtons, ShowGroupPanel, ColumnAutoWidth As Boolean, ShowErrorPanel, ShowVerticalLines,
            ColumnHeaderAutoHeight As DefaultBoolean, ShowFilterPanelMode As Base.ShowFilterPanelMode
        Public Property ShowColumnHeaders As Boolean
            Get
                Return h
            End Get
            Set(x As Boolean)
                h = x : V.Grid.ColumnHeadersVisible = x
            End Set
        End Property
        Public Property ShowFooter As Boolean
            Get
                Return f
            End Get
            Set(x As Boolean)
                f = x : V.Foot()
            End Set
        End Property
    End Class
    Public Class ViewAppearance
        Public ReadOnly ViewCaption As New AppearanceObject, Row As New AppearanceObject
    End Class
    Public Class IndicatorInfo
        Public DisplayText As String = "", IsRowIndicator As Boolean
    End Class
    Public Class RowIndicatorCustomDrawEventArgs
        Inherits EventArgs
        Public ReadOnly RowHandle As Integer, Info As New IndicatorInfo
        Sub New(h As Integer)
            RowHandle = h : Info.IsRowIndicator = h >= 0
        End Sub
    End Class
    Public Delegate Sub RowIndicatorCustomDrawEventHandler(sender As Object, e As RowIndicatorCustomDrawEventArgs)

    ''' <summary>
    ''' Grid is the DataGridView that shows the rows, Footer the label under it with the summaries.
    ''' Row handles are indexes among the shown rows.
    ''' </summary>
    Public Class GridView
        Inherits Base.BaseView
        ''' <summary>
        ''' The grid stays read-only and selects one row at a time, whatever OptionsBehavior,
        ''' OptionsSelection and the other option sets hold, while a DevExpress grid is editable by
        ''' default.
        ''' </summary>
        Friend ReadOnly Grid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False,
            .AllowUserToDeleteRows = False, .AllowUserToResizeRows = False, .MultiSelect = False, .AutoGenerateColumns = False,
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .BackgroundColor = SystemColors.Window}
        Friend ReadOnly Footer As New Label With {.Dock = DockStyle.Bottom, .Height = 20, .Visible = False, .TextAlign = ContentAlignment.MiddleLeft}
        Public ReadOnly Columns As New GridColumnCollection, Appearance As New ViewAppearance, OptionsView As New GridOptionsView,
            OptionsBehavior As New GridOptions, OptionsFilter As New GridOptions, OptionsFind As New GridOptions,
            OptionsMenu As New GridOptions, OptionsSelection As New GridOptions
        Public FocusRectStyle As DrawFocusRectStyle, RowHeight, ViewCaptionHeight As Integer, ViewCaption As String
        Private gc As GridControl, dv As DataView, ind As RowIndicatorCustomDrawEventHandler, busy As Boolean
        Private ReadOnly flt As New Dictionary(Of String, String)
        Sub New()
            OptionsView.V = Me
            Columns.Changed =
                Sub()
                    For Each c In Columns : c.View = Me : Next
                    Build()
                End Sub
            AddHandler Grid.DataBindingComplete, Sub() Sync()
            AddHandler Grid.DataError, Sub(s, e) e.ThrowException = False
        End Sub
        Public Property GridControl As GridControl
            Get
                Return gc
            End Get
            Set(v As GridControl)
                If v Is gc Then Return
                gc = v : If v IsNot Nothing Then v.MainView = Me
            End Set
        End Property
        ''' <summary>Raised for every shown row (and, with a negative handle, the header) after data or filter change.</summary>
        Public Custom Event CustomDrawRowIndicator As RowIndicatorCustomDrawEventHandler
            AddHandler(h As RowIndicatorCustomDrawEventHandler)
                ind = [Delegate].Combine(ind, h) : Sync()
            End AddHandler
            RemoveHandler(h As RowIndicatorCustomDrawEventHandler)
                ind = [Delegate].Remove(ind, h)
            End RemoveHandler
            RaiseEvent(sender As Object, e As RowIndicatorCustomDrawEventArgs)
                ind?.Invoke(sender, e)
            End RaiseEvent
        End Event
        Public Property IndicatorWidth As Integer
            Get
                Return Grid.RowHeadersWidth
            End Get
            Set(v As Integer)
                ' DevExpress reads -1 as an automatic width; here any value below 20 gives 20.
                Grid.RowHeadersWidth = Math.Max(v, 20)
            End Set
        End Property
        Public ReadOnly Property RowCount As Integer
            Get
                Return If(dv Is Nothing, 0, dv.Count)
            End Get
        End Property
        Public Property FocusedRowHandle As Integer
            Get
                If RowCount = 0 Then Return -1
                Return If(Grid.CurrentRow Is Nothing, 0, Grid.CurrentRow.Index)
            End Get
            Set(v As Integer)
                Try
                    Grid.CurrentCell = Grid.Rows(v).Cells(0)
                Catch
                End Try
            End Set
        End Property
        Public Function GetFocusedRowCellValue(fieldName As String) As Object
            Dim h = FocusedRowHandle
            If h < 0 OrElse Not dv.Table.Columns.Contains(fieldName) Then Return Nothing
            Return dv(h)(fieldName)
        End Function
        ''' <summary>
        ''' The condition is ignored: every value filters as "contains", through Filter.
        ''' </summary>
        Public Sub SetAutoFilterValue(column As GridColumn, text As String, condition As AutoFilterCondition)
            flt(column.FieldName) = text : Filter()
        End Sub
        Public Sub ClearColumnsFilter()
            flt.Clear() : Filter()
        End Sub
        ''' <summary>
        ''' This does nothing, as the grid here has no find panel; in DevExpress it clears the find
        ''' panel's search text.
        ''' </summary>
        Public Sub ClearFindFilter()
        End Sub
        Public Sub BestFitColumns()
            Try
                Grid.AutoResizeColumns()
            Catch
            End Try
        End Sub
        Public Overrides Sub EndInit()
            Build()
        End Sub

        Friend Sub SetData(v As Object)
            dv = If(TypeOf v Is DataTable, New DataView(v), Nothing)
            If dv IsNot Nothing AndAlso Columns.Count = 0 Then
                busy = True
                For Each c As DataColumn In dv.Table.Columns
                    Columns.Add(New GridColumn With {.FieldName = c.ColumnName, .Visible = True, .VisibleIndex = Columns.Count})
                Next
                busy = False
            End If
            Build()
        End Sub
        Private Function Shown() As List(Of GridColumn)
            Return Columns.Where(Function(c) c.Visible).OrderBy(Function(c) c.VisibleIndex).ToList
        End Function
        Private Shared Function Cap(c As GridColumn) As String
            Return If(String.IsNullOrEmpty(c.Caption), c.FieldName, c.Caption)
        End Function
        Private Sub Build()
            If busy Then Return
            Grid.DataSource = Nothing : Grid.Columns.Clear()
            For Each c In Shown()
                Dim x As DataGridViewColumn = New DataGridViewTextBoxColumn
                If TypeOf c.ColumnEdit Is RepositoryItemToggleSwitch Then x = New DataGridViewCheckBoxColumn
                x.DataPropertyName = c.FieldName : x.HeaderText = Cap(c)
                If c.Width > 0 Then x.Width = c.Width
                Grid.Columns.Add(x)
            Next
            Filter()
            Grid.DataSource = dv
            Sync()
        End Sub
        ''' <summary>Each filter keeps the rows whose field contains its text, in any case.</summary>
        Private Sub Filter()
            If dv Is Nothing Then Return
            dv.RowFilter = String.Join(" AND ", From k In flt Where k.Value <> "" AndAlso dv.Table.Columns.Contains(k.Key)
                                                Select "[" & k.Key & "] LIKE '%" & String.Concat(k.Value.Select(
                                                    Function(ch) If("[]%*".Contains(ch), "[" & ch & "]", If(ch = "'", "''", ch.ToString)))) & "%'")
            Sync()
        End Sub
        Private Sub Sync()
            ' DevExpress raises CustomDrawRowIndicator as it paints each indicator. Here it is
            ' raised only when a handler is added or rows are bound or filtered, and only
            ' DisplayText is kept, written into the header cells.
            If ind IsNot Nothing Then
                Dim e As New RowIndicatorCustomDrawEventArgs(-1)
                ind(Me, e) : Grid.TopLeftHeaderCell.Value = e.Info.DisplayText
                For Each r As DataGridViewRow In Grid.Rows
                    e = New RowIndicatorCustomDrawEventArgs(r.Index) : ind(Me, e) : r.HeaderCell.Value = e.Info.DisplayText
                Next
            End If
            Foot()
        End Sub
        Friend Sub Foot()
            Footer.Visible = OptionsView.ShowFooter
            ' Only Count summaries of shown columns appear, joined in one label under the grid,
            ' each formatted with the number of rows the filters leave. DevExpress draws each
            ' summary in its own column's footer cell.
            Footer.Text = String.Join("   ", From c In Shown(), s In c.Summary Where s.SummaryType = SummaryItemType.Count
                                            Select String.Format(If(String.IsNullOrEmpty(s.DisplayFormat), "{0}", s.DisplayFormat), RowCount))
        End Sub

        ''' <summary>The shown columns' captions, then the shown rows, as text.</summary>
        Private Function Table() As List(Of String())
            Dim cs = Shown(), t As New List(Of String()) From {cs.Select(AddressOf Cap).ToArray}
            If dv IsNot Nothing Then
                For Each r As DataRowView In dv
                    t.Add(cs.Select(Function(c) If(dv.Table.Columns.Contains(c.FieldName), Convert.ToString(r(c.FieldName)), "")).ToArray)
                Next
            End If
            Return t
        End Function
        Public Sub ExportToCsv(path As String)
            IO.File.WriteAllLines(path, Table.Select(Function(a) String.Join(",", a.Select(
                Function(s) If(s.IndexOfAny(("," & """" & vbCrLf).ToCharArray) >= 0, """" & s.Replace("""", """""") & """", s)))))
        End Sub
        Public Sub ExportToHtml(path As String)
            IO.File.WriteAllText(path, "<html><head><meta charset=""utf-8""></head><body><table border=""1"">" & String.Concat(Table.Select(
                Function(a) "<tr>" & String.Concat(a.Select(Function(s) "<td>" & Net.WebUtility.HtmlEncode(s) & "</td>")) & "</tr>")) & "</table></body></html>")
        End Sub
    End Class
End Namespace
