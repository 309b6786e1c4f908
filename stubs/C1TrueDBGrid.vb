' Stand-in for ComponentOne C1TrueDBGrid (C1.Win.C1TrueDBGrid), written from its callers in src/.

Namespace C1.Win.C1TrueDBGrid

    ''' <summary>
    ''' Holds only Floating; ComponentOne's CellTipEnum also has values such as NoCellTips and
    ''' Anchored.
    ''' </summary>
    Public Enum CellTipEnum
        Floating
    End Enum

    ''' <summary>
    ''' Holds only ColumnNavigation; ComponentOne's TabActionEnum also has ControlNavigation and
    ''' GridNavigation.
    ''' </summary>
    Public Enum TabActionEnum
        ColumnNavigation
    End Enum

    Public Class PrintInfo
        Public Property PageSettings As System.Drawing.Printing.PageSettings
    End Class

    Public Class PreviewInfo
        Public Property Location As Point
        Public Property Size As Size
        Public Property ZoomFactor As Double
    End Class

    ''' <summary>A column of the grid, found by its data column name or index.</summary>
    Public Class GridColumn
        Private ReadOnly _grid As C1TrueDBGrid
        Private ReadOnly _column As DataGridViewColumn

        Friend Sub New(grid As C1TrueDBGrid, column As DataGridViewColumn)
            _grid = grid
            _column = column
        End Sub

        ''' <summary>The header text.</summary>
        Public Property Caption As String
            Get
                Return _column.HeaderText
            End Get
            Set(value As String)
                _column.HeaderText = value
                _grid.Captions(_column.DataPropertyName) = value
            End Set
        End Property

        ''' <summary>The cell of the current row (the first row when none is current).</summary>
        Public ReadOnly Property Value As Object
            Get
                Dim row As Integer = If(_grid.CurrentCell Is Nothing, 0, _grid.CurrentCell.RowIndex)
                Return CellValue(row)
            End Get
        End Property

        Public Function CellValue(row As Integer) As Object
            Return _grid.Rows(row).Cells(_column.Index).Value
        End Function
    End Class

    Public Class GridColumnCollection
        Private ReadOnly _grid As C1TrueDBGrid

        Friend Sub New(grid As C1TrueDBGrid)
            _grid = grid
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As GridColumn
            Get
                Return New GridColumn(_grid, _grid.GridColumns(index))
            End Get
        End Property

        ''' <summary>Column names are matched ignoring case.</summary>
        Default Public ReadOnly Property Item(name As String) As GridColumn
            Get
                For Each c As DataGridViewColumn In _grid.GridColumns
                    If String.Compare(c.DataPropertyName, name, True) = 0 OrElse String.Compare(c.Name, name, True) = 0 Then Return New GridColumn(_grid, c)
                Next
                Throw New ArgumentException("No column " & name)
            End Get
        End Property
    End Class

    ''' <summary>The indexes of the selected rows.</summary>
    Public Class SelectedRowCollection
        Private ReadOnly _rows As New List(Of Integer)

        Friend Sub New(grid As C1TrueDBGrid)
            For Each r As DataGridViewRow In grid.GridSelectedRows
                _rows.Add(r.Index)
            Next
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _rows.Count
            End Get
        End Property

        Public ReadOnly Property Item(index As Integer) As Integer
            Get
                Return _rows(index)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' A grid showing its DataSource table. A DataMember naming that table is kept and changes
    ''' nothing.
    ''' </summary>
    Public Class C1TrueDBGrid
        Inherits DataGridView

        Public Sub New()
            Columns = New GridColumnCollection(Me)
            SelectionMode = DataGridViewSelectionMode.FullRowSelect
            AllowUserToAddRows = False
            AllowUserToDeleteRows = False
        End Sub

        Public Shadows ReadOnly Property Columns As GridColumnCollection
        Public Shadows Property DataMember As String
        ''' <summary>
        ''' These properties only store their value in this stub and change nothing shown, unlike
        ''' ComponentOne's grid, where they style alternating rows, fire row-style events, show a
        ''' filter bar or set the group-by caption.
        ''' </summary>
        Public Property AlternatingRows As Boolean
        Public Property CellTips As CellTipEnum
        Public Property FetchRowStyles As Boolean
        Public Property FilterBar As Boolean
        Public Property GroupByCaption As String
        Public ReadOnly Property Images As New List(Of Image)
        Public ReadOnly Property PreviewInfo As New PreviewInfo
        Public ReadOnly Property PrintInfo As New PrintInfo
        Public Property PropBag As String
        Public Property TabAction As TabActionEnum

        Public Shadows ReadOnly Property SelectedRows As SelectedRowCollection
            Get
                Return New SelectedRowCollection(Me)
            End Get
        End Property

        ' Captions set since the last DataSource, kept for columns the grid makes again.
        Friend ReadOnly Captions As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

        Protected Overrides Sub OnDataSourceChanged(e As EventArgs)
            Captions.Clear()
            MyBase.OnDataSourceChanged(e)
        End Sub

        Protected Overrides Sub OnColumnAdded(e As DataGridViewColumnEventArgs)
            MyBase.OnColumnAdded(e)
            If Captions.ContainsKey(e.Column.DataPropertyName) Then e.Column.HeaderText = Captions(e.Column.DataPropertyName)
        End Sub

        ' A right-click on a selected row keeps the selection for the context menu.
        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            Dim row As Integer = HitTest(e.X, e.Y).RowIndex
            If e.Button = MouseButtons.Right AndAlso row >= 0 AndAlso Rows(row).Selected Then Return
            MyBase.OnMouseDown(e)
        End Sub

        Friend ReadOnly Property GridColumns As DataGridViewColumnCollection
            Get
                Return MyBase.Columns
            End Get
        End Property

        Friend ReadOnly Property GridSelectedRows As DataGridViewSelectedRowCollection
            Get
                Return MyBase.SelectedRows
            End Get
        End Property
    End Class

End Namespace
