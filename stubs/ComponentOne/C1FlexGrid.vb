' Stand-in for ComponentOne's C1FlexGrid, built on a DataGridView: grid row 0 is the fixed header
' row (the DataGridView's column headers), so grid row n is the DataGridView's row n - 1. The
' designer's styling properties are plain properties.

Namespace Win.C1FlexGrid

    Public Enum AutoSearchEnum
        None
        FromTop
        FromCursor
    End Enum

    Public Enum KeyActionEnum
        None
        MoveDown
        MoveAcross
    End Enum

    <Flags()> Public Enum ScrollFlags
        None = 0
        DelayedScroll = 1
    End Enum

    Public Enum SelectionModeEnum
        [Default]
        Cell
        Row
        ListBox
    End Enum

    <Flags()> Public Enum ClearFlags
        Content = 1
        Style = 2
        UserData = 4
        All = 7
    End Enum

    Public Enum VisualStyle
        Custom
        System
        Office2007Blue
    End Enum

    Public Class C1FlexGrid
        Inherits DataGridView

        Public Sub New()
            AllowUserToAddRows = False
            AllowUserToDeleteRows = False
            RowHeadersVisible = False
            SelectionMode = SelectionModeEnum.ListBox
            _Rows = New RowCollection(Me)
            _Cols = New ColumnCollection(Me)
        End Sub

        Public Shadows ReadOnly Property Rows As RowCollection
        Public ReadOnly Property Cols As ColumnCollection

        ''' <summary>
        ''' AutoSearch and KeyActionTab only store their values here, while in C1FlexGrid they turn
        ''' on searching a column as the user types and choose where the Tab key moves.
        ''' </summary>
        Public Property AutoSearch As AutoSearchEnum
        Public Property ColumnInfo As String
        Public Property StyleInfo As String
        Public Property KeyActionTab As KeyActionEnum
        Public Property ScrollOptions As ScrollFlags
        Public Property ShowCellLabels As Boolean
        Public Property VisualStyle As VisualStyle

        ''' <summary>
        ''' ListBox selects whole rows, several at a time.
        ''' </summary>
        Public Shadows Property SelectionMode As SelectionModeEnum
            Get
                Return m_selectionMode
            End Get
            Set(ByVal value As SelectionModeEnum)
                m_selectionMode = value
                MyBase.SelectionMode = If(value = SelectionModeEnum.Cell, DataGridViewSelectionMode.CellSelect, DataGridViewSelectionMode.FullRowSelect)
                MultiSelect = value = SelectionModeEnum.ListBox
            End Set
        End Property
        Private m_selectionMode As SelectionModeEnum

        ''' <summary>
        ''' The last column takes the rest of the width.
        ''' </summary>
        Public Property ExtendLastCol As Boolean
            Get
                Return m_extendLastCol
            End Get
            Set(ByVal value As Boolean)
                m_extendLastCol = value
                ' Only the column that is last when this is set gets Fill, and setting False
                ' leaves its Fill mode, while C1FlexGrid keeps whichever column is currently last
                ' stretched as columns change.
                If value AndAlso Columns.Count > 0 Then Columns(Columns.Count - 1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End Set
        End Property
        Private m_extendLastCol As Boolean

        ''' <summary>
        ''' The cell of grid row (0 is the header row) and column.
        ''' </summary>
        Default Public Overloads Property Item(ByVal row As Integer, ByVal col As Integer) As Object
            Get
                If row < Rows.Fixed Then Return Columns(col).HeaderText
                Return MyBase.Rows(row - Rows.Fixed).Cells(col).Value
            End Get
            Set(ByVal value As Object)
                If row < Rows.Fixed Then
                    Columns(col).HeaderText = CStr(value)
                Else
                    MyBase.Rows(row - Rows.Fixed).Cells(col).Value = value
                End If
            End Set
        End Property

        ''' <summary>
        ''' The grid row of the current row.
        ''' </summary>
        Public ReadOnly Property RowSel As Integer
            Get
                If CurrentRow Is Nothing Then Return -1
                Return CurrentRow.Index + Rows.Fixed
            End Get
        End Property

        ''' <summary>
        ''' The flags are ignored and only the cell values of the data rows are cleared, while
        ''' C1FlexGrid clears just what the flags name, styles and user data included.
        ''' </summary>
        Public Sub Clear(ByVal flags As ClearFlags)
            For Each gridRow As DataGridViewRow In MyBase.Rows
                For Each cell As DataGridViewCell In gridRow.Cells
                    cell.Value = Nothing
                Next
            Next
        End Sub

        Public Sub AutoSizeRows()
            AutoResizeRows()
        End Sub

        ''' <summary>
        ''' The column is ignored and only vertical scrolling happens, while C1FlexGrid also scrolls
        ''' the column into view.
        ''' </summary>
        Public Sub ShowCell(ByVal row As Integer, ByVal col As Integer)
            If row >= Rows.Fixed AndAlso row - Rows.Fixed < MyBase.Rows.Count Then FirstDisplayedScrollingRowIndex = row - Rows.Fixed
        End Sub
    End Class

    Public Class Row
        Private ReadOnly m_row As DataGridViewRow

        Friend Sub New(ByVal gridRow As DataGridViewRow)
            m_row = gridRow
        End Sub

        Default Public Property Item(ByVal col As Integer) As Object
            Get
                Return m_row.Cells(col).Value
            End Get
            Set(ByVal value As Object)
                m_row.Cells(col).Value = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' The grid's rows, the fixed header rows included in Count.
    ''' </summary>
    Public Class RowCollection
        Private ReadOnly m_grid As C1FlexGrid
        Private ReadOnly m_rows As List(Of Row)

        Friend Sub New(ByVal grid As C1FlexGrid)
            m_grid = grid
        End Sub

        Friend Sub New(ByVal rows As IEnumerable(Of Row))
            m_rows = rows.ToList()
        End Sub

        Public Property Fixed As Integer = 1

        Public Property Count As Integer
            Get
                If m_rows IsNot Nothing Then Return m_rows.Count
                Return m_grid.RowCount + Fixed
            End Get
            Set(ByVal value As Integer)
                m_grid.RowCount = Math.Max(0, value - Fixed)
            End Set
        End Property

        Public Property DefaultSize As Integer
            Get
                Return m_grid.RowTemplate.Height
            End Get
            Set(ByVal value As Integer)
                m_grid.RowTemplate.Height = value
            End Set
        End Property

        ''' <summary>
        ''' The selected rows, top first.
        ''' </summary>
        Public ReadOnly Property Selected As RowCollection
            Get
                Return New RowCollection(m_grid.SelectedRows.Cast(Of DataGridViewRow)().OrderBy(Function(r) r.Index).Select(Function(r) New Row(r)))
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As Row
            Get
                If m_rows IsNot Nothing Then Return m_rows(index)
                Return New Row(CType(m_grid, DataGridView).Rows(index - Fixed))
            End Get
        End Property
    End Class

    Public Class Column
        Private ReadOnly m_column As DataGridViewColumn

        Friend Sub New(ByVal gridColumn As DataGridViewColumn)
            m_column = gridColumn
        End Sub

        Public Property Caption As String
            Get
                Return m_column.HeaderText
            End Get
            Set(ByVal value As String)
                m_column.HeaderText = value
            End Set
        End Property

        Public Property Name As String
            Get
                Return m_column.Name
            End Get
            Set(ByVal value As String)
                m_column.Name = value
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return m_column.Visible
            End Get
            Set(ByVal value As Boolean)
                m_column.Visible = value
            End Set
        End Property

        Public Property DataType As Type
            Get
                Return m_column.ValueType
            End Get
            Set(ByVal value As Type)
                m_column.ValueType = value
            End Set
        End Property

        Public Property Width As Integer
            Get
                Return m_column.Width
            End Get
            Set(ByVal value As Integer)
                m_column.Width = value
            End Set
        End Property

        Public Property AllowEditing As Boolean
            Get
                Return Not m_column.ReadOnly
            End Get
            Set(ByVal value As Boolean)
                m_column.ReadOnly = Not value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' There are no fixed columns here, so column 0 is the first data column, while C1FlexGrid
    ''' counts its fixed columns (one by default) in Cols.
    ''' </summary>
    Public Class ColumnCollection
        Private ReadOnly m_grid As C1FlexGrid

        Friend Sub New(ByVal grid As C1FlexGrid)
            m_grid = grid
        End Sub

        Public Property Count As Integer
            Get
                Return m_grid.ColumnCount
            End Get
            Set(ByVal value As Integer)
                m_grid.ColumnCount = value
            End Set
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As Column
            Get
                Return New Column(m_grid.Columns(index))
            End Get
        End Property
    End Class

End Namespace
