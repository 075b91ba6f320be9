' Stand-in for the DevExpress grid (GridControl, GridView, GridColumn and their settings), written
' from the program's calls. A GridControl shows its DataTable in a WinForms DataGridView; a row
' handle is the row's position in the table's DefaultView (columns are not sortable by the user).
Imports System.Globalization
Imports DevExpress.Utils
Imports DevExpress.LookAndFeel
Imports DevExpress.Data
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid

Namespace DevExpress.XtraGrid

    ''' <summary>
    ''' A GridControl here hosts a WinForms DataGridView, and only its MainView is bound, and only
    ''' when that view is a ColumnView. DevExpress draws its own grid and can show detail levels,
    ''' which LevelTree and ViewCollection merely hold here. ColumnView.Bind turns the view's
    ''' columns into DataGridView columns, hooks the grid's events and tracks the focused row
    ''' handle. GridControl calls Bind when MainView or DataSource is set or when initialization
    ''' ends. Grouping, filtering and most options are kept as settings only. Cell editors are the
    ''' grid's own TextBox with an added button, a context menu for combo items and a MonthCalendar
    ''' for dates.
    ''' </summary>
    Public Enum ColumnFilterMode
        Value
        DisplayText
    End Enum

    Public Enum ColumnGroupInterval
        [Default]
        Value
    End Enum

    Public Enum ColumnSortMode
        [Default]
        Value
        DisplayText
    End Enum

    ''' <summary>The grid on the form: a DataGridView with a caption panel above and a footer below.</summary>
    Public Class GridControl
        Inherits UserControl
        Implements ISupportInitialize

        Friend ReadOnly Grid As New InnerGrid
        Friend ReadOnly GroupPanel As New Label With {.Dock = DockStyle.Top, .Height = 22, .Visible = False, .TextAlign = ContentAlignment.MiddleLeft}
        Friend ReadOnly Footer As New Label With {.Dock = DockStyle.Bottom, .Height = 22, .Visible = False, .TextAlign = ContentAlignment.MiddleRight}
        Private mMainView As BaseView
        Private mDataSource As Object
        Private mInit As Integer

        Public Sub New()
            Grid.Dock = DockStyle.Fill
            Controls.Add(Grid)
            Controls.Add(GroupPanel)
            Controls.Add(Footer)
        End Sub

        Public Property AllowRestoreSelectionAndFocusedRow As DefaultBoolean = DefaultBoolean.Default
        Public ReadOnly Property EmbeddedNavigator As New ControlNavigator
        Public ReadOnly Property LevelTree As New GridLevelTree
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel
        Public ReadOnly Property RepositoryItems As New RepositoryItemCollection
        Public ReadOnly Property ViewCollection As New ViewRepositoryCollection

        ''' <summary>The view that shows the data.</summary>
        Public Property MainView As BaseView
            Get
                Return mMainView
            End Get
            Set(value As BaseView)
                mMainView = value
                If value IsNot Nothing AndAlso value.GridControl Is Nothing Then value.GridControl = Me
                Bind()
            End Set
        End Property

        ''' <summary>The data shown: a DataTable (or a DataView).</summary>
        Public Property DataSource As Object
            Get
                Return mDataSource
            End Get
            Set(value As Object)
                mDataSource = value
                Bind()
            End Set
        End Property

        Friend ReadOnly Property Initializing As Boolean
            Get
                Return mInit > 0
            End Get
        End Property

        Private Sub Bind()
            Dim view = TryCast(mMainView, ColumnView)
            If view IsNot Nothing Then view.Bind()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            mInit += 1
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            mInit -= 1
            If mInit = 0 Then Bind()
        End Sub
    End Class

    ''' <summary>The DataGridView inside a GridControl; hands keys to its view first.</summary>
    Friend Class InnerGrid
        Inherits DataGridView

        Friend View As ColumnView

        Public Sub New()
            AutoGenerateColumns = False
            AllowUserToAddRows = False
            AllowUserToDeleteRows = False
            AllowUserToOrderColumns = False
            MultiSelect = False
            SelectionMode = DataGridViewSelectionMode.FullRowSelect
            EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2
            AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            BackgroundColor = SystemColors.Window
        End Sub

        ' Called for every key pressed in the grid or in its cell editor.
        Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
            If View IsNot Nothing AndAlso View.ProcessKey(keyData) Then Return True
            Return MyBase.ProcessCmdKey(msg, keyData)
        End Function
    End Class

    Public Class ControlNavigator
        Public Property AllowHtmlTextInToolTip As DefaultBoolean = DefaultBoolean.Default
        Public ReadOnly Property Appearance As New AppearanceObject
        Public Property ButtonStyle As BorderStyles
        Public Property TextLocation As NavigatorButtonsTextLocation
        Public Property ToolTipIconType As ToolTipIconType
    End Class

    Public Class GridLevelNode
        Public Property RelationName As String = ""
    End Class

    Public Class GridLevelNodeCollection
        Inherits System.Collections.ObjectModel.Collection(Of GridLevelNode)

        Public Sub AddRange(nodes As GridLevelNode())
            For Each n In nodes
                Add(n)
            Next
        End Sub
    End Class

    Public Class GridLevelTree
        Public ReadOnly Property Nodes As New GridLevelNodeCollection
    End Class

    Public Class ViewRepositoryCollection
        Inherits System.Collections.ObjectModel.Collection(Of BaseView)

        Public Sub AddRange(views As BaseView())
            For Each v In views
                Add(v)
            Next
        End Sub
    End Class

    ''' <summary>A summary over the rows of a column (only Sum and Count are computed).</summary>
    Public Class GridSummaryItem
        Friend Column As GridColumn

        Public Sub New(summaryType As SummaryItemType, fieldName As String, displayFormat As String)
            Me.SummaryType = summaryType
            Me.FieldName = fieldName
            Me.DisplayFormat = displayFormat
        End Sub

        Public Property SummaryType As SummaryItemType
        Public Property FieldName As String
        Public Property DisplayFormat As String

        ''' <summary>The summary of the column's values over the rows the view shows.</summary>
        Public ReadOnly Property SummaryValue As Object
            Get
                Dim field = If(String.IsNullOrEmpty(FieldName) AndAlso Column IsNot Nothing, Column.FieldName, FieldName)
                Dim rows = If(Column Is Nothing OrElse Column.View Is Nothing, Nothing, Column.View.Rows)
                Dim total As Decimal = 0D
                Dim count As Integer = 0
                If rows IsNot Nothing AndAlso rows.Table.Columns.Contains(field) Then
                    For Each r As DataRowView In rows
                        Dim v = r(field)
                        If IsDBNull(v) OrElse Not IsNumeric(v) Then Continue For
                        total += CDec(v)
                        count += 1
                    Next
                End If
                ' Count here counts only the rows whose field holds a number. Any other type,
                ' Average, Min and Max among them, returns the sum. In DevExpress, Count counts
                ' the rows and each type is computed as named.
                If SummaryType = SummaryItemType.Count Then Return count
                Return total
            End Get
        End Property

        Friend Function DisplayText() As String
            Dim v = SummaryValue
            If String.IsNullOrEmpty(DisplayFormat) Then Return v.ToString()
            If DisplayFormat.Contains("{") Then Return String.Format(DisplayFormat, v)
            Return CDec(v).ToString(DisplayFormat)
        End Function
    End Class

    Public Class GridColumnSummaryItem
        Inherits GridSummaryItem

        Public Sub New(summaryType As SummaryItemType)
            MyBase.New(summaryType, "", "")
        End Sub

        Public Sub New(summaryType As SummaryItemType, fieldName As String, displayFormat As String)
            MyBase.New(summaryType, fieldName, displayFormat)
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Columns

    Public Enum AutoFilterCondition
        [Default]
        [Like]
        Equals
    End Enum

    Public Enum FilterPopupMode
        [Default]
        List
    End Enum

    Public Enum FixedStyle
        None
        Left
        Right
    End Enum

    Public Class OptionsColumn
        Public Property AllowEdit As Boolean = True
        Public Property AllowFocus As Boolean = True
        Public Property AllowGroup As DefaultBoolean = DefaultBoolean.Default
        Public Property AllowMerge As DefaultBoolean = DefaultBoolean.Default
        Public Property AllowSort As DefaultBoolean = DefaultBoolean.Default
        Public Property FixedWidth As Boolean
        Public Property [ReadOnly] As Boolean
    End Class

    Public Class OptionsColumnFilter
        Public Property AllowAutoFilter As Boolean = True
        Public Property AllowFilter As Boolean = True
        Public Property AutoFilterCondition As AutoFilterCondition
        Public Property FilterPopupMode As FilterPopupMode
        Public Property ImmediateUpdatePopupDateFilterOnCheck As DefaultBoolean = DefaultBoolean.Default
        Public Property ImmediateUpdatePopupDateFilterOnDateChange As DefaultBoolean = DefaultBoolean.Default
    End Class

    ''' <summary>A column of a view, bound to the data field FieldName.</summary>
    Public Class GridColumn
        Inherits Component

        Private mCaption As String = ""
        Private mVisible As Boolean
        Private mVisibleIndex As Integer = -1
        Private mWidth As Integer = 75
        Friend View As ColumnView
        Friend GridColumnOnScreen As DataGridViewColumn

        Public Sub New()
            Summary = New GridColumnSummaryItemCollection(Me)
        End Sub

        Public Property Name As String = ""
        Public Property FieldName As String = ""
        Public Property ColumnEdit As RepositoryItem
        Public Property UnboundType As UnboundColumnType = UnboundColumnType.Bound
        Public ReadOnly Property AppearanceCell As New AppearanceObjectEx
        Public ReadOnly Property AppearanceHeader As New AppearanceObjectEx
        Public ReadOnly Property DisplayFormat As New FormatInfo
        Public ReadOnly Property OptionsColumn As New OptionsColumn
        Public ReadOnly Property OptionsFilter As New OptionsColumnFilter
        Public ReadOnly Property Summary As GridColumnSummaryItemCollection
        Public Property FilterMode As ColumnFilterMode
        Public Property Fixed As FixedStyle
        Public Property GroupInterval As ColumnGroupInterval
        Public Property ImageAlignment As StringAlignment
        Public Property ShowButtonMode As ShowButtonModeEnum
        Public Property SortMode As ColumnSortMode

        ''' <summary>The first summary of the column (an empty one when it has none).</summary>
        Public ReadOnly Property SummaryItem As GridColumnSummaryItem
            Get
                If Summary.Count = 0 Then Summary.Add(New GridColumnSummaryItem(SummaryItemType.None))
                Return CType(Summary(0), GridColumnSummaryItem)
            End Get
        End Property

        Public Property Caption As String
            Get
                Return mCaption
            End Get
            Set(value As String)
                mCaption = value
                If GridColumnOnScreen IsNot Nothing Then GridColumnOnScreen.HeaderText = value
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return mVisible
            End Get
            Set(value As Boolean)
                mVisible = value
                If Not value Then mVisibleIndex = -1
                If View IsNot Nothing Then View.ColumnsChanged()
            End Set
        End Property

        Public Property VisibleIndex As Integer
            Get
                Return mVisibleIndex
            End Get
            Set(value As Integer)
                mVisibleIndex = value
                mVisible = value >= 0
                If View IsNot Nothing Then View.ColumnsChanged()
            End Set
        End Property

        Public Property Width As Integer
            Get
                Return mWidth
            End Get
            Set(value As Integer)
                mWidth = value
                If GridColumnOnScreen IsNot Nothing Then GridColumnOnScreen.FillWeight = Math.Max(value, 1)
            End Set
        End Property

        Friend ReadOnly Property CanEdit As Boolean
            Get
                Return OptionsColumn.AllowEdit AndAlso OptionsColumn.AllowFocus AndAlso Not OptionsColumn.ReadOnly AndAlso
                    (View Is Nothing OrElse View.ViewEditable)
            End Get
        End Property

        ''' <summary>The button editor whose button the cells show, if any.</summary>
        Friend ReadOnly Property ButtonItem As RepositoryItemButtonEdit
            Get
                ' CalcEdit and TimeEdit cells get no button here, while in DevExpress their
                ' editors show a drop-down button or spin buttons.
                If TypeOf ColumnEdit Is RepositoryItemCalcEdit OrElse TypeOf ColumnEdit Is RepositoryItemTimeEdit OrElse Not CanEdit Then Return Nothing
                Return TryCast(ColumnEdit, RepositoryItemButtonEdit)
            End Get
        End Property

        ''' <summary>The format that turns cell values into text.</summary>
        Friend ReadOnly Property Format As FormatInfo
            Get
                If DisplayFormat.FormatType <> FormatType.None OrElse ColumnEdit Is Nothing Then Return DisplayFormat
                Return ColumnEdit.DisplayFormat
            End Get
        End Property

        ''' <summary>Makes the DataGridView column that shows this column.</summary>
        Friend Function CreateOnScreen() As DataGridViewColumn
            Dim col As DataGridViewColumn
            If TypeOf ColumnEdit Is RepositoryItemPictureEdit Then
                col = New DataGridViewImageColumn With {.ImageLayout = DataGridViewImageCellLayout.Zoom}
                col.DefaultCellStyle.NullValue = Nothing
            Else
                col = New DataGridViewTextBoxColumn
                If TypeOf ColumnEdit Is RepositoryItemCalcEdit Then col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End If
            col.Name = Name
            col.HeaderText = mCaption
            col.DataPropertyName = If(UnboundType = UnboundColumnType.Bound, FieldName, "")
            col.SortMode = DataGridViewColumnSortMode.NotSortable
            col.FillWeight = Math.Max(mWidth, 1)
            col.MinimumWidth = 20
            ' A check cell is drawn and toggled by the view, never typed in.
            col.ReadOnly = Not CanEdit OrElse TypeOf ColumnEdit Is RepositoryItemCheckEdit
            col.Tag = Me
            GridColumnOnScreen = col
            Return col
        End Function
    End Class

    ''' <summary>The columns of a view; Item(fieldName) finds one by its FieldName.</summary>
    Public Class GridColumnCollection
        Inherits System.Collections.ObjectModel.Collection(Of GridColumn)

        Private ReadOnly mView As ColumnView

        Friend Sub New(view As ColumnView)
            mView = view
        End Sub

        ''' <summary>The column bound to the field; Nothing when the view has none.</summary>
        Default Public Overloads ReadOnly Property Item(fieldName As String) As GridColumn
            Get
                For Each c In Me
                    If String.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase) Then Return c
                Next
                Return Nothing
            End Get
        End Property

        Public Sub AddRange(columns As GridColumn())
            For Each c In columns
                Add(c)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As GridColumn)
            MyBase.InsertItem(index, item)
            item.View = mView
            mView.ColumnsChanged()
        End Sub
    End Class

    Public Class GridColumnSummaryItemCollection
        Inherits System.Collections.ObjectModel.Collection(Of GridSummaryItem)

        Private ReadOnly mColumn As GridColumn

        Friend Sub New(column As GridColumn)
            mColumn = column
        End Sub

        Public Sub AddRange(items As GridSummaryItem())
            For Each i In items
                Add(i)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As GridSummaryItem)
            MyBase.InsertItem(index, item)
            item.Column = mColumn
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Base

    Public Enum GridAnimationType
        [Default]
        NeverAnimate
        AnimateAllContent
    End Enum

    Public Enum ScrollVisibility
        Never
        Always
        Auto
    End Enum

    Public Enum ShowButtonModeEnum
        [Default]
        ShowAlways
        ShowForFocusedCell
        ShowForFocusedRow
        ShowOnlyInEditor
    End Enum

    Public Enum ShowFilterPanelMode
        [Default]
        ShowAlways
        Never
    End Enum

    Public Delegate Sub CellValueChangedEventHandler(sender As Object, e As CellValueChangedEventArgs)

    Public Class CellValueChangedEventArgs
        Inherits EventArgs

        Public Sub New(rowHandle As Integer, column As GridColumn, value As Object)
            Me.RowHandle = rowHandle
            Me.Column = column
            Me.Value = value
        End Sub

        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property Value As Object
    End Class

    Public Delegate Sub CustomColumnDataEventHandler(sender As Object, e As CustomColumnDataEventArgs)

    ''' <summary>Asks for the value of an unbound column's cell.</summary>
    Public Class CustomColumnDataEventArgs
        Inherits EventArgs

        Public Sub New(column As GridColumn, rowHandle As Integer)
            Me.Column = column
            Me.RowHandle = rowHandle
        End Sub

        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property RowHandle As Integer
        Public Property Value As Object
    End Class

    Public Delegate Sub RowCellCustomDrawEventHandler(sender As Object, e As RowCellCustomDrawEventArgs)

    Public Class RowCellCustomDrawEventArgs
        Inherits EventArgs

        Public Sub New(graphics As Graphics, bounds As Rectangle, rowHandle As Integer, column As GridColumn, appearance As AppearanceObject)
            Me.Graphics = graphics
            Me.Bounds = bounds
            Me.RowHandle = rowHandle
            Me.Column = column
            Me.Appearance = appearance
        End Sub

        Public ReadOnly Property Graphics As Graphics
        Public ReadOnly Property Bounds As Rectangle
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property Appearance As AppearanceObject
        ''' <summary>True when the handler drew the cell itself.</summary>
        Public Property Handled As Boolean
    End Class

    Public Class ColumnViewAppearances
        Public ReadOnly Property FilterCloseButton As New AppearanceObject
        Public ReadOnly Property FilterPanel As New AppearanceObject
    End Class

    ''' <summary>A view of a GridControl: its events and settings.</summary>
    Public Class BaseView
        Inherits Component
        Implements ISupportInitialize

        Private mGridControl As GridControl
        Protected InitCount As Integer

        Public Property Name As String = ""
        Public Property PaintStyleName As String = ""
        Public Property BorderStyle As BorderStyles
        Public Property DetailTabHeaderLocation As XtraTab.TabHeaderLocation
        Public Property SynchronizeClones As Boolean = True

        Public Event Click As EventHandler
        Public Event DoubleClick As EventHandler
        Public Event GotFocus As EventHandler
        Public Event LostFocus As EventHandler
        Public Event KeyDown As KeyEventHandler

        ''' <summary>The grid that shows this view.</summary>
        Public Property GridControl As GridControl
            Get
                Return mGridControl
            End Get
            Set(value As GridControl)
                mGridControl = value
                Attach()
            End Set
        End Property

        Friend Overridable Sub Attach()
        End Sub

        Public Sub Focus()
            If mGridControl IsNot Nothing Then mGridControl.Grid.Focus()
        End Sub

        Protected Sub OnClick()
            RaiseEvent Click(Me, EventArgs.Empty)
        End Sub

        Protected Sub OnDoubleClick()
            RaiseEvent DoubleClick(Me, EventArgs.Empty)
        End Sub

        Protected Sub OnGotFocus()
            RaiseEvent GotFocus(Me, EventArgs.Empty)
        End Sub

        Protected Sub OnLostFocus()
            RaiseEvent LostFocus(Me, EventArgs.Empty)
        End Sub

        Protected Sub OnKeyDown(e As KeyEventArgs)
            RaiseEvent KeyDown(Me, e)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            InitCount += 1
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            InitCount -= 1
            If InitCount = 0 Then Attach()
        End Sub
    End Class

    ''' <summary>
    ''' The data side of a view. A row handle is the position of a row in the bound DataView (the
    ''' DataTable's DefaultView); the grid's rows are in the same order. Values set through the
    ''' view raise CellValueChanged like values the user types.
    ''' </summary>
    Public Class ColumnView
        Inherits BaseView

        Friend Const InvalidRowHandle As Integer = Integer.MinValue

        Private mFocused As Integer = InvalidRowHandle
        Private mFocusedColumn As GridColumn
        Private mBoundGrid As InnerGrid
        Private mRows As DataView
        Private mColumnsDirty As Boolean = True
        Private mSyncing As Boolean
        Private mSetting As Boolean
        Private mInGridEvent As Integer
        Private mMoves As Integer
        Private mHasFocus As Boolean
        Private mBuilding As Boolean

        Public Sub New()
            Columns = New GridColumnCollection(Me)
        End Sub

        Public ReadOnly Property Columns As GridColumnCollection

        ''' <summary>Raised when a cell's value changes, typed by the user or set by the code.</summary>
        Public Event CellValueChanged As CellValueChangedEventHandler

        ''' <summary>Raised to get the values of unbound columns.</summary>
        Public Event CustomUnboundColumnData As CustomColumnDataEventHandler

        Friend Overridable ReadOnly Property ViewEditable As Boolean
            Get
                Return True
            End Get
        End Property

        Friend Overridable ReadOnly Property AutoPopulate As Boolean
            Get
                Return True
            End Get
        End Property

        ''' <summary>The rows shown, in row-handle order; Nothing without data.</summary>
        Friend ReadOnly Property Rows As DataView
            Get
                Return mRows
            End Get
        End Property

        Private ReadOnly Property IsMain As Boolean
            Get
                Return GridControl IsNot Nothing AndAlso GridControl.MainView Is Me
            End Get
        End Property

        Friend Overrides Sub Attach()
            If GridControl IsNot Nothing AndAlso GridControl.MainView Is Me Then Bind()
        End Sub

        Friend Sub ColumnsChanged()
            mColumnsDirty = True
            If mBuilding Then Return
            If mBoundGrid IsNot Nothing AndAlso InitCount = 0 AndAlso Not GridControl.Initializing Then Bind()
        End Sub

        ''' <summary>Shows the grid's DataSource with this view's columns.</summary>
        Friend Sub Bind()
            If Not IsMain OrElse InitCount > 0 OrElse GridControl.Initializing Then Return
            Dim g = GridControl.Grid
            If mBoundGrid IsNot g Then HookGrid(g)
            Dim source = GridControl.DataSource
            ' Only a DataTable or DataView gets row handles. Another source is still handed to the
            ' DataGridView, but RowCount stays 0, whereas DevExpress works with any list source.
            Dim rows As DataView = If(TryCast(source, DataView), If(TryCast(source, DataTable) Is Nothing, Nothing, CType(source, DataTable).DefaultView))
            mSyncing = True
            Try
                If mColumnsDirty OrElse (rows IsNot mRows AndAlso Columns.Count = 0) Then
                    g.DataSource = Nothing
                    BuildColumns(g, rows)
                End If
                If mRows IsNot Nothing Then RemoveHandler mRows.ListChanged, AddressOf RowsChanged
                mRows = rows
                If mRows IsNot Nothing Then AddHandler mRows.ListChanged, AddressOf RowsChanged
                If g.DataSource IsNot source Then g.DataSource = source
            Finally
                mSyncing = False
            End Try
            mFocused = If(RowCount > 0, 0, InvalidRowHandle)
            ShowFocus()
            LayoutChanged()
        End Sub

        Private Sub BuildColumns(g As InnerGrid, rows As DataView)
            mBuilding = True
            g.Columns.Clear()
            If Columns.Count = 0 AndAlso AutoPopulate AndAlso rows IsNot Nothing Then
                For Each dc As DataColumn In rows.Table.Columns
                    Columns.Add(New GridColumn With {.Name = dc.ColumnName, .FieldName = dc.ColumnName, .Caption = dc.ColumnName, .VisibleIndex = dc.Ordinal})
                Next
            End If
            For Each c In Columns
                c.GridColumnOnScreen = Nothing
            Next
            Dim shown = Columns.Where(Function(c) c.Visible).OrderBy(Function(c) If(c.VisibleIndex < 0, Integer.MaxValue, c.VisibleIndex)).ToList()
            For Each c In shown
                g.Columns.Add(c.CreateOnScreen())
            Next
            ApplyOptions(g)
            mColumnsDirty = False
            mBuilding = False
        End Sub

        ''' <summary>Puts the view's settings on the grid (GridView adds its own).</summary>
        Friend Overridable Sub ApplyOptions(g As InnerGrid)
        End Sub

        ''' <summary>Refreshes what the GridControl shows around the rows (GridView: caption, footer).</summary>
        Friend Overridable Sub LayoutChanged()
        End Sub

        Private Sub HookGrid(g As InnerGrid)
            mBoundGrid = g
            g.View = Me
            AddHandler g.CurrentCellChanged, AddressOf GridCurrentCellChanged
            AddHandler g.CellValueChanged, AddressOf GridCellValueChanged
            AddHandler g.CellFormatting, AddressOf GridCellFormatting
            AddHandler g.CellParsing, AddressOf GridCellParsing
            AddHandler g.CellPainting, AddressOf GridCellPainting
            AddHandler g.CellMouseClick, AddressOf GridCellMouseClick
            AddHandler g.CellClick, Sub(s, e) If e.RowIndex >= 0 Then OnClick()
            AddHandler g.CellDoubleClick, Sub(s, e) If e.RowIndex >= 0 Then OnDoubleClick()
            ' A double-click below the rows (an empty grid) is the view's too.
            AddHandler g.DoubleClick, Sub(s, e)
                                          Dim p As Point = g.PointToClient(Control.MousePosition)
                                          If g.HitTest(p.X, p.Y).Type = DataGridViewHitTestType.None Then OnDoubleClick()
                                      End Sub
            AddHandler g.Enter, AddressOf GridEnter
            AddHandler g.Leave, AddressOf GridLeave
            ' Values the grid cannot store are not reported to the user, whereas DevExpress tells
            ' the user about an invalid value by default.
            AddHandler g.DataError, Sub(s, e) e.ThrowException = False
            AddHandler g.DataBindingComplete, Sub(s, e) ShowFocus()
            AddHandler g.EditingControlShowing, AddressOf GridEditingControlShowing
        End Sub

        ' Focus moving between the grid and its cell editor is not a focus change of the view.
        Private Sub GridEnter(sender As Object, e As EventArgs)
            If mHasFocus Then Return
            mHasFocus = True
            OnGotFocus()
        End Sub

        Private Sub GridLeave(sender As Object, e As EventArgs)
            If Not mHasFocus Then Return
            mHasFocus = False
            OnLostFocus()
        End Sub

        Private Sub RowsChanged(sender As Object, e As ComponentModel.ListChangedEventArgs)
            If RowCount = 0 Then
                mFocused = InvalidRowHandle
            ElseIf mFocused < 0 Then
                mFocused = 0
            ElseIf mFocused >= RowCount Then
                mFocused = RowCount - 1
            End If
            LayoutChanged()
        End Sub

        ' --- rows and focus ---

        ''' <summary>The number of rows shown (rows added by AddNewRow included).</summary>
        Public ReadOnly Property RowCount As Integer
            Get
                If mRows Is Nothing Then Return 0
                Return mRows.Count
            End Get
        End Property

        Private Function IsValid(rowHandle As Integer) As Boolean
            Return rowHandle >= 0 AndAlso rowHandle < RowCount
        End Function

        ''' <summary>The handle of the focused row; Integer.MinValue when there are no rows.</summary>
        Public Property FocusedRowHandle As Integer
            Get
                Return If(IsValid(mFocused), mFocused, InvalidRowHandle)
            End Get
            Set(value As Integer)
                FocusRow(value)
            End Set
        End Property

        ''' <summary>The column of the focused cell.</summary>
        Public Property FocusedColumn As GridColumn
            Get
                Return mFocusedColumn
            End Get
            Set(value As GridColumn)
                PostEditor()
                mFocusedColumn = value
                ShowFocus()
            End Set
        End Property

        Private Sub FocusRow(rowHandle As Integer)
            PostEditor()
            If RowCount = 0 Then
                mFocused = InvalidRowHandle
                Return
            End If
            mFocused = Math.Max(0, Math.Min(rowHandle, RowCount - 1))
            ShowFocus()
        End Sub

        ''' <summary>Moves the grid's current cell to the focused row and column.</summary>
        Private Sub ShowFocus()
            Dim g = mBoundGrid
            If g Is Nothing OrElse Not IsMain OrElse mSyncing OrElse Not IsValid(mFocused) OrElse mFocused >= g.Rows.Count OrElse g.Columns.Count = 0 Then Return
            Dim col As DataGridViewColumn = Nothing
            If mFocusedColumn IsNot Nothing AndAlso mFocusedColumn.GridColumnOnScreen IsNot Nothing AndAlso g.Columns.Contains(mFocusedColumn.GridColumnOnScreen) Then
                col = mFocusedColumn.GridColumnOnScreen
            ElseIf g.CurrentCell IsNot Nothing Then
                col = g.Columns(g.CurrentCell.ColumnIndex)
            Else
                col = g.Columns.Cast(Of DataGridViewColumn).FirstOrDefault(Function(c) Not c.ReadOnly)
                If col Is Nothing Then col = g.Columns(0)
            End If
            If g.CurrentCell IsNot Nothing AndAlso g.CurrentCell.RowIndex = mFocused AndAlso g.CurrentCell.ColumnIndex = col.Index Then Return
            mSyncing = True
            Try
                g.CurrentCell = g(col.Index, mFocused)
            Catch ex As InvalidOperationException
            Finally
                mSyncing = False
            End Try
        End Sub

        Private Sub GridCurrentCellChanged(sender As Object, e As EventArgs)
            mMoves += 1
            If mSyncing Then Return
            Dim g = mBoundGrid
            If g.CurrentCell Is Nothing Then Return
            mFocused = g.CurrentCell.RowIndex
            mFocusedColumn = TryCast(g.Columns(g.CurrentCell.ColumnIndex).Tag, GridColumn)
        End Sub

        Public Sub MoveFirst()
            FocusRow(0)
        End Sub

        Public Sub MoveNext()
            FocusRow(If(IsValid(mFocused), mFocused + 1, 0))
        End Sub

        Public Sub MoveLast()
            FocusRow(RowCount - 1)
        End Sub

        ''' <summary>Adds an empty row at the end of the table and focuses it.</summary>
        Public Sub AddNewRow()
            If mRows Is Nothing Then Return
            PostEditor()
            Dim row = mRows.Table.NewRow()
            mRows.Table.Rows.Add(row)
            For i = RowCount - 1 To 0 Step -1
                If mRows(i).Row Is row Then
                    FocusRow(i)
                    Return
                End If
            Next
        End Sub

        ''' <summary>Deletes the row from the table; the row after it takes its handle.</summary>
        Public Sub DeleteRow(rowHandle As Integer)
            If Not IsValid(rowHandle) Then Return
            PostEditor()
            mRows(rowHandle).Delete()
            FocusRow(rowHandle)
        End Sub

        ''' <summary>Opens the focused cell for typing.</summary>
        Public Sub ShowEditor()
            Dim g = mBoundGrid
            If g Is Nothing OrElse Not IsMain Then Return
            ShowFocus()
            If g.CurrentCell Is Nothing OrElse g.CurrentCell.ReadOnly Then Return
            Try
                g.BeginEdit(True)
            Catch ex As InvalidOperationException
            End Try
        End Sub

        ''' <summary>Stores what is typed in the open cell editor in the row.</summary>
        Private Sub PostEditor()
            Dim g = mBoundGrid
            If g Is Nothing OrElse mInGridEvent > 0 OrElse Not IsMain Then Return
            Try
                If g.IsCurrentCellInEditMode Then g.EndEdit()
                If g.DataSource IsNot Nothing AndAlso g.BindingContext IsNot Nothing AndAlso g.CurrentCell IsNot Nothing Then
                    g.BindingContext(g.DataSource).EndCurrentEdit()
                End If
            Catch ex As Exception
            End Try
        End Sub

        ' --- values ---

        ''' <summary>The value of a field (any field of the data, shown or not) in a row; Nothing without one.</summary>
        Public Function GetRowCellValue(rowHandle As Integer, fieldName As String) As Object
            PostEditor()
            If Not IsValid(rowHandle) Then Return Nothing
            If mRows.Table.Columns.Contains(fieldName) Then Return mRows(rowHandle)(fieldName)
            Dim col = Columns(fieldName)
            If col IsNot Nothing AndAlso col.UnboundType <> UnboundColumnType.Bound Then Return GetUnboundValue(rowHandle, col)
            Return Nothing
        End Function

        Public Function GetFocusedRowCellValue(fieldName As String) As Object
            Return GetRowCellValue(FocusedRowHandle, fieldName)
        End Function

        ''' <summary>Sets a field of a row and raises CellValueChanged for its column.</summary>
        Public Sub SetRowCellValue(rowHandle As Integer, fieldName As String, value As Object)
            If Not IsValid(rowHandle) OrElse Not mRows.Table.Columns.Contains(fieldName) Then Return
            PostEditor()
            Dim dc = mRows.Table.Columns(fieldName)
            Dim stored = value
            If stored Is Nothing OrElse (dc.DataType IsNot GetType(String) AndAlso TypeOf stored Is String AndAlso CStr(stored).Trim() = "") Then stored = DBNull.Value
            mSetting = True
            Try
                mRows(rowHandle)(fieldName) = stored
            Finally
                mSetting = False
            End Try
            Dim col = Columns(fieldName)
            If col IsNot Nothing Then RaiseEvent CellValueChanged(Me, New CellValueChangedEventArgs(rowHandle, col, If(value, DBNull.Value)))
        End Sub

        ''' <summary>Sets the column's field in the focused row; does nothing for a missing column.</summary>
        Public Sub SetFocusedRowCellValue(column As GridColumn, value As Object)
            If column Is Nothing Then Return
            SetRowCellValue(FocusedRowHandle, column.FieldName, value)
        End Sub

        Private Function GetUnboundValue(rowHandle As Integer, col As GridColumn) As Object
            Dim e As New CustomColumnDataEventArgs(col, rowHandle)
            ' Values are only read through this event. An edited cell of an unbound column is
            ' never written back this way, unlike DevExpress, which raises the event with
            ' IsSetData for that.
            RaiseEvent CustomUnboundColumnData(Me, e)
            Return e.Value
        End Function

        ' --- the grid on screen ---

        Private Function ColumnAt(columnIndex As Integer) As GridColumn
            If columnIndex < 0 OrElse mBoundGrid Is Nothing OrElse columnIndex >= mBoundGrid.Columns.Count Then Return Nothing
            Return TryCast(mBoundGrid.Columns(columnIndex).Tag, GridColumn)
        End Function

        Private Sub GridCellValueChanged(sender As Object, e As DataGridViewCellEventArgs)
            If mSetting OrElse mSyncing OrElse e.RowIndex < 0 Then Return
            Dim col = ColumnAt(e.ColumnIndex)
            If col Is Nothing OrElse Not IsValid(e.RowIndex) Then Return
            mInGridEvent += 1
            Try
                Dim value = If(mRows.Table.Columns.Contains(col.FieldName), mRows(e.RowIndex)(col.FieldName), mBoundGrid(e.ColumnIndex, e.RowIndex).Value)
                RaiseEvent CellValueChanged(Me, New CellValueChangedEventArgs(e.RowIndex, col, value))
            Finally
                mInGridEvent -= 1
            End Try
        End Sub

        Private Sub GridCellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs)
            Dim col = ColumnAt(e.ColumnIndex)
            If col Is Nothing OrElse e.RowIndex < 0 OrElse Not IsValid(e.RowIndex) Then Return
            ' Handlers raised while the grid draws read values without closing the open editor.
            mInGridEvent += 1
            Try
                If col.UnboundType <> UnboundColumnType.Bound Then
                    e.Value = GetUnboundValue(e.RowIndex, col)
                    e.FormattingApplied = True
                    Return
                End If
                If TypeOf mBoundGrid.Columns(e.ColumnIndex) IsNot DataGridViewTextBoxColumn OrElse TypeOf col.ColumnEdit Is RepositoryItemCheckEdit Then Return
                Dim text = DisplayText(col, e.Value)
                Dim textEdit = TryCast(col.ColumnEdit, RepositoryItemTextEdit)
                If textEdit IsNot Nothing AndAlso textEdit.HasCustomDisplayText Then text = textEdit.GetCustomDisplayText(textEdit, e.Value, text)
                e.Value = text
                e.FormattingApplied = True
            Catch ex As Exception
                e.FormattingApplied = False
            Finally
                mInGridEvent -= 1
            End Try
        End Sub

        Private Shared Function DisplayText(col As GridColumn, value As Object) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return ""
            Dim f = col.Format
            If f.FormatType <> FormatType.None AndAlso f.FormatString <> "" Then Return f.GetDisplayText(value)
            If TypeOf value Is Date Then
                Dim d = CDate(value)
                Return If(d.TimeOfDay = TimeSpan.Zero, d.ToString("d"), d.ToString("g"))
            End If
            Return value.ToString()
        End Function

        ' Typed text goes into the row as the field's type; empty text clears a non-text field.
        Private Sub GridCellParsing(sender As Object, e As DataGridViewCellParsingEventArgs)
            Dim text = TryCast(e.Value, String)
            If text Is Nothing OrElse e.DesiredType Is Nothing OrElse e.DesiredType Is GetType(String) OrElse e.DesiredType Is GetType(Object) Then Return
            If text.Trim() = "" Then
                e.Value = DBNull.Value
                e.ParsingApplied = True
                Return
            End If
            Dim d As Decimal, dt As Date
            If e.DesiredType Is GetType(Date) AndAlso Date.TryParse(text, CultureInfo.CurrentCulture, DateTimeStyles.None, dt) Then
                e.Value = dt
                e.ParsingApplied = True
            ElseIf e.DesiredType IsNot GetType(Date) AndAlso e.DesiredType IsNot GetType(Boolean) AndAlso Decimal.TryParse(text, NumberStyles.Number, CultureInfo.CurrentCulture, d) Then
                Try
                    e.Value = Convert.ChangeType(d, e.DesiredType)
                    e.ParsingApplied = True
                Catch ex As Exception
                End Try
            End If
        End Sub

        Private Shared Function ButtonBounds(cell As Rectangle) As Rectangle
            Return New Rectangle(cell.Right - 19, cell.Top + 1, 17, cell.Height - 3)
        End Function

        Private Sub GridCellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs)
            If e.RowIndex < 0 Then Return
            Dim col = ColumnAt(e.ColumnIndex)
            If col Is Nothing Then Return
            mInGridEvent += 1
            Try
                If DrawCell(e, col) Then
                    e.Handled = True
                    Return
                End If
            Finally
                mInGridEvent -= 1
            End Try
            Dim check = TryCast(col.ColumnEdit, RepositoryItemCheckEdit)
            If check IsNot Nothing Then
                e.Paint(e.ClipBounds, DataGridViewPaintParts.All And Not DataGridViewPaintParts.ContentForeground)
                Dim box As New Rectangle(e.CellBounds.X + (e.CellBounds.Width - 13) \ 2, e.CellBounds.Y + (e.CellBounds.Height - 13) \ 2, 13, 13)
                ControlPaint.DrawCheckBox(e.Graphics, box, If(IsChecked(check, e.Value), ButtonState.Checked, ButtonState.Normal) Or ButtonState.Flat)
                e.Handled = True
                Return
            End If
            If col.ButtonItem Is Nothing Then Return
            e.Paint(e.ClipBounds, DataGridViewPaintParts.All)
            Dim r = ButtonBounds(e.CellBounds)
            ControlPaint.DrawButton(e.Graphics, r, ButtonState.Normal)
            TextRenderer.DrawText(e.Graphics, ButtonText(col.ButtonItem), mBoundGrid.Font, r, SystemColors.ControlText, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
            e.Handled = True
        End Sub

        ''' <summary>Lets the program draw a cell (GridView.CustomDrawCell); True when it did.</summary>
        Friend Overridable Function DrawCell(e As DataGridViewCellPaintingEventArgs, col As GridColumn) As Boolean
            Return False
        End Function

        Private Shared Function ButtonText(item As RepositoryItemButtonEdit) As String
            If TypeOf item Is RepositoryItemPopupBase Then Return "▼"
            Return "..."
        End Function

        Private Shared Function IsChecked(check As RepositoryItemCheckEdit, value As Object) As Boolean
            Return value IsNot Nothing AndAlso Not IsDBNull(value) AndAlso Object.Equals(Convert.ToString(value), Convert.ToString(check.ValueChecked))
        End Function

        ''' <summary>Flips a check cell between ValueChecked and ValueUnchecked, as a user edit.</summary>
        Private Sub ToggleCheck(rowHandle As Integer, col As GridColumn)
            Dim check = TryCast(col.ColumnEdit, RepositoryItemCheckEdit)
            If check Is Nothing OrElse Not col.CanEdit OrElse Not IsValid(rowHandle) Then Return
            SetRowCellValue(rowHandle, col.FieldName, If(IsChecked(check, GetRowCellValue(rowHandle, col.FieldName)), check.ValueUnchecked, check.ValueChecked))
        End Sub

        Private Sub GridCellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs)
            If e.RowIndex < 0 OrElse e.Button <> MouseButtons.Left Then Return
            If TypeOf ColumnAt(e.ColumnIndex)?.ColumnEdit Is RepositoryItemCheckEdit Then ToggleCheck(e.RowIndex, ColumnAt(e.ColumnIndex))
            Dim col = ColumnAt(e.ColumnIndex)
            If col Is Nothing OrElse col.ButtonItem Is Nothing OrElse mBoundGrid.IsCurrentCellInEditMode Then Return
            Dim cell = mBoundGrid.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False)
            If Not ButtonBounds(New Rectangle(0, 0, cell.Width, cell.Height)).Contains(e.X, e.Y) Then Return
            mFocused = e.RowIndex
            mFocusedColumn = col
            ShowFocus()
            If TypeOf col.ButtonItem Is RepositoryItemPopupBase Then
                ShowEditor()
                Dim editor = TryCast(mBoundGrid.EditingControl, TextBox)
                If editor IsNot Nothing Then CellButtonPressed(editor, col)
            Else
                PressButton(col)
            End If
        End Sub

        Private Sub PressButton(col As GridColumn)
            PostEditor()
            ' The event's sender is the view, while DevExpress passes the in-place ButtonEdit
            ' editor, so a handler cannot reach the editor through sender here.
            col.ButtonItem.RaiseButtonClick(Me)
        End Sub

        ' The cell editor is the grid's TextBox, with a button for button, combo and date editors.
        Private Sub GridEditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs)
            Dim editor = TryCast(e.Control, TextBox)
            Dim col = ColumnAt(mBoundGrid.CurrentCell.ColumnIndex)
            If editor Is Nothing OrElse col Is Nothing Then Return
            Dim textEdit = TryCast(col.ColumnEdit, RepositoryItemTextEdit)
            editor.CharacterCasing = If(textEdit Is Nothing, CharacterCasing.Normal, textEdit.CharacterCasing)
            Dim value = mBoundGrid.CurrentCell.Value
            If TypeOf value Is Date Then
                editor.Text = DisplayText(col, value)
            ElseIf value IsNot Nothing AndAlso Not IsDBNull(value) AndAlso col.ColumnEdit IsNot Nothing AndAlso col.ColumnEdit.EditFormat.FormatString <> "" Then
                editor.Text = col.ColumnEdit.EditFormat.GetDisplayText(value)
            ElseIf value IsNot Nothing AndAlso Not IsDBNull(value) AndAlso Not (TypeOf value Is String) Then
                editor.Text = Convert.ToString(value, CultureInfo.CurrentCulture)
            End If
            Dim button = editor.Controls.OfType(Of CellButton).FirstOrDefault()
            If button Is Nothing Then
                button = New CellButton With {.Dock = DockStyle.Right, .Width = 18, .TabStop = False}
                AddHandler button.Click, Sub(s, a) CellButtonPressed(editor, TryCast(button.Tag, GridColumn))
                editor.Controls.Add(button)
            End If
            button.Tag = col
            button.Visible = col.ButtonItem IsNot Nothing
            If button.Visible Then button.Text = ButtonText(col.ButtonItem)
        End Sub

        Private Sub CellButtonPressed(editor As TextBox, col As GridColumn)
            If col Is Nothing OrElse col.ButtonItem Is Nothing Then Return
            If TypeOf col.ButtonItem Is RepositoryItemComboBox Then
                Dim menu As New ContextMenuStrip
                For Each i In CType(col.ButtonItem, RepositoryItemComboBox).Items
                    Dim text = Convert.ToString(i)
                    menu.Items.Add(text, Nothing, Sub(s, a) PickText(editor, text))
                Next
                menu.Show(editor, New Point(0, editor.Height))
            ElseIf TypeOf col.ButtonItem Is RepositoryItemDateEdit Then
                Dim calendar As New MonthCalendar With {.MaxSelectionCount = 1}
                Dim dropDown As New ToolStripDropDown With {.Padding = Padding.Empty}
                dropDown.Items.Add(New ToolStripControlHost(calendar) With {.Margin = Padding.Empty, .Padding = Padding.Empty})
                AddHandler calendar.DateSelected, Sub(s, a)
                                                      dropDown.Close()
                                                      PickText(editor, a.Start.ToString("d"))
                                                  End Sub
                dropDown.Show(editor, New Point(0, editor.Height))
            Else
                PressButton(col)
            End If
        End Sub

        Private Sub PickText(editor As TextBox, text As String)
            editor.Text = text
            mBoundGrid.NotifyCurrentCellDirty(True)
            PostEditor()
        End Sub

        ''' <summary>
        ''' Keys pressed in the grid or its cell editor: KeyDown first; then Tab and Enter move to the
        ''' next cell that takes focus (leaving the grid after the last one), unless a KeyDown handler
        ''' already moved the focus.
        ''' </summary>
        Friend Function ProcessKey(keyData As Keys) As Boolean
            Dim e As New KeyEventArgs(keyData)
            Dim moves = mMoves
            OnKeyDown(e)
            If e.Handled OrElse e.SuppressKeyPress OrElse mMoves <> moves Then Return True
            Select Case keyData
                Case Keys.Space
                    Dim col = If(mBoundGrid.CurrentCell Is Nothing, Nothing, ColumnAt(mBoundGrid.CurrentCell.ColumnIndex))
                    If col Is Nothing OrElse TypeOf col.ColumnEdit IsNot RepositoryItemCheckEdit Then Return False
                    ToggleCheck(mFocused, col)
                    Return True
                ' Enter moves to the next cell, and Tab ignores OptionsBehavior.FocusLeaveOnTab.
                ' In DevExpress, Enter opens or closes the cell editor, and FocusLeaveOnTab set to
                ' True sends Tab on to the next control.
                Case Keys.Tab, Keys.Enter
                    Return MoveCell(True)
                Case Keys.Shift Or Keys.Tab
                    Return MoveCell(False)
            End Select
            Return False
        End Function

        Private Function MoveCell(forward As Boolean) As Boolean
            Dim g = mBoundGrid
            If g Is Nothing OrElse g.CurrentCell Is Nothing Then Return False
            Dim cols = g.Columns.Cast(Of DataGridViewColumn).Where(Function(c) c.Visible AndAlso TypeOf c.Tag Is GridColumn AndAlso CType(c.Tag, GridColumn).OptionsColumn.AllowFocus).OrderBy(Function(c) c.DisplayIndex).ToList()
            If cols.Count = 0 Then Return False
            Dim row = g.CurrentCell.RowIndex
            Dim pos = cols.FindIndex(Function(c) c.Index = g.CurrentCell.ColumnIndex)
            pos += If(forward, 1, -1)
            If pos >= cols.Count Then pos = 0 : row += 1
            If pos < 0 Then pos = cols.Count - 1 : row -= 1
            If row < 0 OrElse row >= g.Rows.Count Then
                PostEditor()
                Dim form = g.FindForm()
                If form IsNot Nothing Then form.SelectNextControl(GridControl, forward, True, True, True)
                Return True
            End If
            PostEditor()
            mFocused = row
            mFocusedColumn = CType(cols(pos).Tag, GridColumn)
            ShowFocus()
            Return True
        End Function
    End Class

    ''' <summary>The button inside a cell editor.</summary>
    Friend Class CellButton
        Inherits Button

        Public Sub New()
            Cursor = Cursors.Default
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Grid

    Public Enum DetailExpandButtonMode
        [Default]
        AlwaysEnabled
        CheckAllDetails
    End Enum

    Public Enum DrawFocusRectStyle
        None
        CellFocus
        RowFocus
    End Enum

    Public Enum GridMultiSelectMode
        RowSelect
        CellSelect
    End Enum

    Public Enum GroupDrawMode
        [Default]
        Standard
    End Enum

    Public Enum GroupFooterShowMode
        Hidden
        VisibleIfExpanded
        VisibleAlways
    End Enum

    Public Enum NewItemRowPosition
        None
        Top
        Bottom
    End Enum

    Public Class GridOptionsBehavior
        Public Property AllowAddRows As DefaultBoolean = DefaultBoolean.Default
        Public Property AllowDeleteRows As DefaultBoolean = DefaultBoolean.Default
        Public Property AllowPartialRedrawOnScrolling As Boolean = True
        Public Property AutoPopulateColumns As Boolean = True
        Public Property AutoSelectAllInEditor As Boolean = True
        Public Property CacheValuesOnRowUpdating As CacheRowValuesMode
        Public Property Editable As Boolean = True
        Public Property EditorShowMode As EditorShowMode
        Public Property FocusLeaveOnTab As Boolean
    End Class

    Public Class GridOptionsCustomization
        Public Property AllowColumnMoving As Boolean = True
        Public Property AllowColumnResizing As Boolean = True
        Public Property AllowFilter As Boolean = True
        Public Property AllowGroup As Boolean = True
        Public Property AllowRowSizing As Boolean
        Public Property AllowSort As Boolean = True
    End Class

    Public Class GridOptionsDetail
        Public Property SmartDetailExpandButtonMode As DetailExpandButtonMode
    End Class

    Public Class GridOptionsNavigation
        Public Property AutoFocusNewRow As Boolean
    End Class

    Public Class GridOptionsSelection
        Public Property MultiSelectMode As GridMultiSelectMode
        Public Property UseIndicatorForSelection As Boolean = True
    End Class

    Public Class GridOptionsView
        Public Property AnimationType As GridAnimationType
        Public Property EnableAppearanceEvenRow As Boolean
        Public Property EnableAppearanceOddRow As Boolean
        Public Property GroupDrawMode As GroupDrawMode
        Public Property HeaderFilterButtonShowMode As FilterButtonShowMode
        Public Property NewItemRowPosition As NewItemRowPosition
        Public Property ShowDetailButtons As Boolean = True
        Public Property ShowFilterPanelMode As ShowFilterPanelMode
        Public Property ShowFooter As Boolean
        Public Property ShowGroupPanel As Boolean = True
        Public Property ShowIndicator As Boolean = True
        Public Property ShowVerticalLines As DefaultBoolean = DefaultBoolean.Default
    End Class

    Public Class GridViewAppearances
        Inherits ColumnViewAppearances

        Public ReadOnly Property ColumnFilterButton As New AppearanceObject
        Public ReadOnly Property ColumnFilterButtonActive As New AppearanceObject
        Public ReadOnly Property CustomizationFormHint As New AppearanceObject
        Public ReadOnly Property DetailTip As New AppearanceObject
        Public ReadOnly Property Empty As New AppearanceObject
        Public ReadOnly Property EvenRow As New AppearanceObject
        Public ReadOnly Property FixedLine As New AppearanceObject
        Public ReadOnly Property FocusedCell As New AppearanceObject
        Public ReadOnly Property FocusedRow As New AppearanceObject
        Public ReadOnly Property FooterPanel As New AppearanceObject
        Public ReadOnly Property GroupButton As New AppearanceObject
        Public ReadOnly Property GroupFooter As New AppearanceObject
        Public ReadOnly Property GroupPanel As New AppearanceObject
        Public ReadOnly Property GroupRow As New AppearanceObject
        Public ReadOnly Property HeaderPanel As New AppearanceObject
        Public ReadOnly Property HideSelectionRow As New AppearanceObject
        Public ReadOnly Property HorzLine As New AppearanceObject
        Public ReadOnly Property OddRow As New AppearanceObject
        Public ReadOnly Property Preview As New AppearanceObject
        Public ReadOnly Property Row As New AppearanceObject
        Public ReadOnly Property RowSeparator As New AppearanceObject
        Public ReadOnly Property SelectedRow As New AppearanceObject
        Public ReadOnly Property TopNewRow As New AppearanceObject
        Public ReadOnly Property VertLine As New AppearanceObject
        Public ReadOnly Property ViewCaption As New AppearanceObject
    End Class

    Public Class GridViewPrintAppearances
        Public ReadOnly Property EvenRow As New AppearanceObject
        Public ReadOnly Property FilterPanel As New AppearanceObject
        Public ReadOnly Property FooterPanel As New AppearanceObject
        Public ReadOnly Property GroupFooter As New AppearanceObject
        Public ReadOnly Property GroupRow As New AppearanceObject
        Public ReadOnly Property HeaderPanel As New AppearanceObject
        Public ReadOnly Property Lines As New AppearanceObject
        Public ReadOnly Property OddRow As New AppearanceObject
        Public ReadOnly Property Preview As New AppearanceObject
        Public ReadOnly Property Row As New AppearanceObject
    End Class

    ''' <summary>The table view of a GridControl: settings, caption panel, footer and custom drawing.</summary>
    Public Class GridView
        Inherits ColumnView

        Private mGroupPanelText As String = ""
        Private mRowHeight As Integer = -1

        Public ReadOnly Property Appearance As New GridViewAppearances
        Public ReadOnly Property AppearancePrint As New GridViewPrintAppearances
        Public ReadOnly Property OptionsBehavior As New GridOptionsBehavior
        Public ReadOnly Property OptionsCustomization As New GridOptionsCustomization
        Public ReadOnly Property OptionsDetail As New GridOptionsDetail
        Public ReadOnly Property OptionsNavigation As New GridOptionsNavigation
        Public ReadOnly Property OptionsSelection As New GridOptionsSelection
        Public ReadOnly Property OptionsView As New GridOptionsView
        Public Property CustomizationFormBounds As Rectangle
        Public Property FocusRectStyle As DrawFocusRectStyle
        Public Property GroupFooterShowMode As GroupFooterShowMode
        Public Property HorzScrollVisibility As ScrollVisibility
        Public Property VertScrollVisibility As ScrollVisibility
        Public Property ShowButtonMode As ShowButtonModeEnum

        ''' <summary>Raised for each cell before it is drawn; Handled = True skips the default drawing.</summary>
        Public Event CustomDrawCell As RowCellCustomDrawEventHandler

        Public Property RowHeight As Integer
            Get
                Return mRowHeight
            End Get
            Set(value As Integer)
                mRowHeight = value
                If GridControl IsNot Nothing AndAlso value > 0 Then GridControl.Grid.RowTemplate.Height = value
            End Set
        End Property

        ''' <summary>The caption shown above the rows (when the group panel is shown).</summary>
        Public Property GroupPanelText As String
            Get
                Return mGroupPanelText
            End Get
            Set(value As String)
                mGroupPanelText = value
                LayoutChanged()
            End Set
        End Property

        ''' <summary>Recomputes the column summaries shown in the footer.</summary>
        Public Sub UpdateTotalSummary()
            LayoutChanged()
        End Sub

        Friend Overrides ReadOnly Property ViewEditable As Boolean
            Get
                Return OptionsBehavior.Editable
            End Get
        End Property

        Friend Overrides ReadOnly Property AutoPopulate As Boolean
            Get
                Return OptionsBehavior.AutoPopulateColumns
            End Get
        End Property

        ''' <summary>
        ''' Only ShowIndicator, Editable, RowHeight and MultiSelectMode reach the DataGridView. The
        ''' other view options, such as sorting, filtering, grouping, column resizing, row adding
        ''' and even-row colors, are stored with no effect, where DevExpress applies them.
        ''' </summary>
        Friend Overrides Sub ApplyOptions(g As InnerGrid)
            g.RowHeadersVisible = OptionsView.ShowIndicator
            g.ReadOnly = Not OptionsBehavior.Editable
            If mRowHeight > 0 Then g.RowTemplate.Height = mRowHeight
            g.SelectionMode = If(OptionsSelection.MultiSelectMode = GridMultiSelectMode.CellSelect, DataGridViewSelectionMode.CellSelect, DataGridViewSelectionMode.FullRowSelect)
        End Sub

        Friend Overrides Sub LayoutChanged()
            If GridControl Is Nothing OrElse GridControl.MainView IsNot Me Then Return
            GridControl.GroupPanel.Text = mGroupPanelText
            ' The panel appears only when GroupPanelText is set, and it is a plain caption.
            ' DevExpress shows its group panel with a default hint text and lets columns be
            ' dragged there to group by them.
            GridControl.GroupPanel.Visible = OptionsView.ShowGroupPanel AndAlso mGroupPanelText <> ""
            GridControl.Footer.Visible = OptionsView.ShowFooter
            If Not OptionsView.ShowFooter Then Return
            Dim sums As New List(Of String)
            For Each c In Columns
                For Each s In c.Summary
                    If s.SummaryType <> SummaryItemType.None Then sums.Add(c.Caption & ": " & s.DisplayText())
                Next
            Next
            ' All summaries go into one right-aligned label as "Caption: value" pairs, not under
            ' their own columns as in the DevExpress footer.
            GridControl.Footer.Text = String.Join("    ", sums)
        End Sub

        Friend Overrides Function DrawCell(e As DataGridViewCellPaintingEventArgs, col As GridColumn) As Boolean
            If CustomDrawCellEvent Is Nothing Then Return False
            ' Appearance is a fresh object handed to the handler. Changes made to it without
            ' setting Handled do not alter the default drawing, as they do in DevExpress.
            Dim appearance As New AppearanceObject With {.Font = e.CellStyle.Font}
            Dim args As New RowCellCustomDrawEventArgs(e.Graphics, e.CellBounds, e.RowIndex, col, appearance)
            RaiseEvent CustomDrawCell(Me, args)
            Return args.Handled
        End Function
    End Class

End Namespace
