' Stand-in for FarPoint Spread's sheet model: part of a working replacement built on DataGridView;
' only the members this program calls. The sheet keeps its own rows: a row is either bound to a
' DataRow (a cell's value is that row's field: the column's DataField, else the table column at the
' same index) or unbound (it holds its own values). The FpSpread control draws from this model.

Imports System.ComponentModel
Imports CT = FarPoint.Win.Spread.CellType

Namespace FarPoint.Win.Spread

    ''' <summary>A column or a cell: its style (plain values read when the sheet is drawn) and its
    ''' cell type, whose change redraws the sheet.</summary>
    Public MustInherit Class CellStyle
        Inherits StyleInfo
        Private _cellType As CT.BaseCellType

        Protected MustOverride Sub Changed(ByVal structural As Boolean)

        Public Property CellType() As CT.BaseCellType
            Get
                Return _cellType
            End Get
            Set(ByVal value As CT.BaseCellType)
                _cellType = value
                Changed(True)
            End Set
        End Property
    End Class

    ''' <summary>A column; a change of lock or visibility redraws the sheet.</summary>
    Public Class Column
        Inherits CellStyle
        Private ReadOnly _sheet As SheetView
        Friend Index As Integer
        Private _label As String = ""
        Private _locked As Boolean
        Private _visible As Boolean = True

        Friend Sub New(ByVal sheet As SheetView, ByVal index As Integer)
            _sheet = sheet
            Me.Index = index
        End Sub

        Protected Overrides Sub Changed(ByVal structural As Boolean)
            If _sheet IsNot Nothing Then _sheet.Changed(structural)
        End Sub

        Public Property Resizable As Boolean
        Public Property DataField As String = ""
        Public Property Width As Single = 60

        ''' <summary>The text of this column in the last column-header row.</summary>
        Public Property Label() As String
            Get
                If _sheet Is Nothing OrElse _sheet.ColumnHeader.RowCount <= 0 Then Return _label
                Return _sheet.ColumnHeader.Cells.Get(_sheet.ColumnHeader.RowCount - 1, Index).Text
            End Get
            Set(ByVal value As String)
                If _sheet Is Nothing OrElse _sheet.ColumnHeader.RowCount <= 0 Then
                    _label = If(value, "")
                Else
                    _sheet.ColumnHeader.Cells.Get(_sheet.ColumnHeader.RowCount - 1, Index).Text = value
                End If
            End Set
        End Property

        Public Property Locked() As Boolean
            Get
                Return _locked
            End Get
            Set(ByVal value As Boolean)
                _locked = value
                Changed(True)
            End Set
        End Property

        Public Property Visible() As Boolean
            Get
                Return _visible
            End Get
            Set(ByVal value As Boolean)
                _visible = value
                Changed(True)
            End Set
        End Property
    End Class

    Public Class Row
        Inherits StyleInfo
        Friend ReadOnly Sheet As SheetView
        Friend DataRow As DataRow
        Friend ReadOnly CellMap As New Dictionary(Of Integer, Cell)
        Private ReadOnly _isDefault As Boolean
        Private _height As Single = -1

        Friend Sub New(ByVal sheet As SheetView, ByVal dataRow As DataRow, Optional ByVal isDefault As Boolean = False)
            Me.Sheet = sheet
            Me.DataRow = dataRow
            _isDefault = isDefault
        End Sub

        Public Property Height() As Single
            Get
                If _height >= 0 Then Return _height
                If _isDefault OrElse Sheet Is Nothing Then Return 20
                Return Sheet.Rows.Default.Height
            End Get
            Set(ByVal value As Single)
                _height = value
                If Sheet IsNot Nothing Then Sheet.Changed(True)
            End Set
        End Property
    End Class

    Public Class Cell
        Inherits CellStyle
        Private ReadOnly _row As Row
        Private ReadOnly _col As Integer
        Private _value As Object
        Private _locked As Boolean?

        ''' <summary>row is Nothing for a cell outside the sheet: it holds its value but nothing shows it.</summary>
        Friend Sub New(ByVal row As Row, ByVal column As Integer)
            _row = row
            _col = column
        End Sub

        Protected Overrides Sub Changed(ByVal structural As Boolean)
            If _row IsNot Nothing AndAlso _row.Sheet IsNot Nothing Then _row.Sheet.CellChanged(_row, _col, structural)
        End Sub

        Public Property ParseFormatString As String

        ''' <summary>The cell's own lock, else its column's.</summary>
        Public Property Locked() As Boolean
            Get
                If _locked.HasValue Then Return _locked.Value
                If _row IsNot Nothing AndAlso _row.Sheet IsNot Nothing AndAlso _col < _row.Sheet.ColumnCount Then Return _row.Sheet.Columns(_col).Locked
                Return False
            End Get
            Set(ByVal value As Boolean)
                _locked = value
                Changed(False)
            End Set
        End Property

        Private Function BoundColumn() As DataColumn
            If _row Is Nothing OrElse _row.DataRow Is Nothing OrElse _row.Sheet Is Nothing Then Return Nothing
            Dim st As DataRowState = _row.DataRow.RowState
            If st = DataRowState.Deleted OrElse st = DataRowState.Detached Then Return Nothing
            Return _row.Sheet.DataColumnAt(_col)
        End Function

        ''' <summary>A bound cell reads and writes its DataRow's field (DBNull reads as Nothing).</summary>
        Public Property Value() As Object
            Get
                Dim dc As DataColumn = BoundColumn()
                If dc Is Nothing Then Return _value
                Dim v As Object = _row.DataRow(dc)
                If IsDBNull(v) Then Return Nothing
                Return v
            End Get
            Set(ByVal value As Object)
                Dim dc As DataColumn = BoundColumn()
                If dc Is Nothing Then
                    _value = value
                Else
                    Dim v As Object = value
                    If v Is Nothing OrElse IsDBNull(v) OrElse (TypeOf v Is String AndAlso CStr(v) = "" AndAlso dc.DataType IsNot GetType(String)) Then
                        v = DBNull.Value
                    ElseIf Not dc.DataType.IsInstanceOfType(v) Then
                        v = Convert.ChangeType(v, dc.DataType)
                    End If
                    If Not Object.Equals(_row.DataRow(dc), v) Then _row.DataRow(dc) = v
                End If
                Changed(False)
            End Set
        End Property

        ''' <summary>The shown text. On a combo cell whose EditorValue is Index, the value is the item's index.</summary>
        Public Property Text() As String
            Get
                Dim combo As CT.ComboBoxCellType = TryCast(EffectiveCellType(), CT.ComboBoxCellType)
                If combo IsNot Nothing AndAlso combo.EditorValue = CT.EditorValue.Index Then Return combo.ItemAt(Value)
                Return SheetView.FormatValue(Value)
            End Get
            Set(ByVal value As String)
                Dim combo As CT.ComboBoxCellType = TryCast(EffectiveCellType(), CT.ComboBoxCellType)
                If combo IsNot Nothing AndAlso combo.EditorValue = CT.EditorValue.Index Then
                    Me.Value = Array.IndexOf(combo.Items, value)
                ElseIf TypeOf EffectiveCellType() Is CT.DateTimeCellType AndAlso IsDate(value) Then
                    Me.Value = CDate(value)
                Else
                    Me.Value = value
                End If
            End Set
        End Property

        Friend Function EffectiveCellType() As CT.BaseCellType
            If CellType IsNot Nothing Then Return CellType
            If _row IsNot Nothing AndAlso _row.Sheet IsNot Nothing AndAlso _col < _row.Sheet.ColumnCount Then Return _row.Sheet.Columns(_col).CellType
            Return Nothing
        End Function
    End Class

    Public Class ColumnCollection
        Private ReadOnly _list As List(Of Column)
        Public ReadOnly Property [Default] As New Column(Nothing, -1)

        Friend Sub New(ByVal list As List(Of Column))
            _list = list
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Integer) As Column
            Get
                Return _list(index)
            End Get
        End Property

        Public Function [Get](ByVal index As Integer) As Column
            Return _list(index)
        End Function
    End Class

    Public Class RowCollection
        Private ReadOnly _sheet As SheetView
        Public ReadOnly Property [Default] As Row

        Friend Sub New(ByVal sheet As SheetView)
            _sheet = sheet
            [Default] = New Row(sheet, Nothing, True)
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Integer) As Row
            Get
                Return _sheet.RowAt(index)
            End Get
        End Property

        Public Function [Get](ByVal index As Integer) As Row
            Return _sheet.RowAt(index)
        End Function

        Public ReadOnly Property Count() As Integer
            Get
                Return _sheet.RowCount
            End Get
        End Property
    End Class

    Public Class CellCollection
        Private ReadOnly _sheet As SheetView

        Friend Sub New(ByVal sheet As SheetView)
            _sheet = sheet
        End Sub

        Default Public ReadOnly Property Item(ByVal row As Integer, ByVal column As Integer) As Cell
            Get
                Return _sheet.CellAt(row, column)
            End Get
        End Property

        Public Function [Get](ByVal row As Integer, ByVal column As Integer) As Cell
            Return _sheet.CellAt(row, column)
        End Function
    End Class

    Public Class HeaderCell
        Public Property Text As String = ""
        Public Property RowSpan As Integer = 1
        Public Property ColumnSpan As Integer = 1
    End Class

    Public Class HeaderCellCollection
        Private ReadOnly _map As New Dictionary(Of Point, HeaderCell)

        Public Function [Get](ByVal row As Integer, ByVal column As Integer) As HeaderCell
            Dim c As HeaderCell = Find(row, column)
            If c Is Nothing Then
                c = New HeaderCell
                _map(New Point(column, row)) = c
            End If
            Return c
        End Function

        Friend Function Find(ByVal row As Integer, ByVal column As Integer) As HeaderCell
            Dim c As HeaderCell = Nothing
            _map.TryGetValue(New Point(column, row), c)
            Return c
        End Function
    End Class

    Public Class SheetColumnHeader
        Public Property RowCount As Integer = 1
        Public Property Visible As Boolean = True
        Public ReadOnly Property Cells As New HeaderCellCollection
        Public ReadOnly Property DefaultStyle As New StyleInfo

        ''' <summary>The header's cells as drawn, row by row: each with its place (column, row, columns and rows
        ''' spanned, kept inside the header), none where an earlier cell spans; Nothing for a cell never set.</summary>
        Friend Iterator Function Spans(ByVal columnCount As Integer) As IEnumerable(Of Tuple(Of HeaderCell, Rectangle))
            Dim covered As New HashSet(Of Point)
            For r As Integer = 0 To RowCount - 1
                For c As Integer = 0 To columnCount - 1
                    If covered.Contains(New Point(c, r)) Then Continue For
                    Dim hc As HeaderCell = Cells.Find(r, c)
                    Dim sp As New Rectangle(c, r, 1, 1)
                    If hc IsNot Nothing Then
                        sp.Width = Math.Max(1, Math.Min(hc.ColumnSpan, columnCount - c))
                        sp.Height = Math.Max(1, Math.Min(hc.RowSpan, RowCount - r))
                    End If
                    For i As Integer = sp.Top To sp.Bottom - 1
                        For j As Integer = sp.Left To sp.Right - 1
                            covered.Add(New Point(j, i))
                        Next
                    Next
                    Yield Tuple.Create(hc, sp)
                Next
            Next
        End Function
    End Class

    Public Class SheetRowHeader
        Public Property ColumnCount As Integer = 1
        Public Property Visible As Boolean = True
        Public ReadOnly Property Columns As New ColumnCollection(New List(Of Column))
        Public ReadOnly Property DefaultStyle As New StyleInfo
    End Class

    Partial Public Class SheetView
        Implements ISupportInitialize

        Private _columns As New List(Of Column)
        Private _rows As New List(Of Row)
        Private _columnCollection As ColumnCollection
        Private _rowCollection As RowCollection
        Private _cellCollection As CellCollection
        Private _columnHeader As SheetColumnHeader
        Private _rowHeader As SheetRowHeader
        Private _source As Object
        Private _member As String = ""
        Private _table As DataTable
        Private _seenCount As Integer
        Private _stale As Boolean
        Private _activeRow As Integer
        Private _activeColumn As Integer
        Friend Owner As FpSpread

        Public Sub New()
            Reset()
        End Sub

        Public Property ReferenceStyle As Model.ReferenceStyle = Model.ReferenceStyle.A1
        Public Property SheetName As String = "Sheet1"
        Public Property DataAutoCellTypes As Boolean = True
        Public Property DataAutoSizeColumns As Boolean = True
        Public Property DataAutoHeadings As Boolean = True
        Public Property ActiveSkin As SheetSkin
        Public Property DefaultStyle As StyleInfo
        Public Property SheetCornerStyle As StyleInfo
        Public Property PrintInfo As PrintInfo
        ''' <summary>Set by the designers before EndInit, which redraws the sheet.</summary>
        Public Property HorizontalGridLine As GridLine
        Public Property VerticalGridLine As GridLine
        Public Property OperationMode As OperationMode

        ''' <summary>Back to an empty unbound sheet with default settings (the designers call it first).</summary>
        Public Sub Reset()
            Unbind()
            _source = Nothing
            _member = ""
            _columns = New List(Of Column)
            _rows = New List(Of Row)
            _columnCollection = New ColumnCollection(_columns)
            _rowCollection = New RowCollection(Me)
            _cellCollection = New CellCollection(Me)
            _columnHeader = New SheetColumnHeader
            _rowHeader = New SheetRowHeader
            DefaultStyle = New StyleInfo
            SheetCornerStyle = New StyleInfo
            HorizontalGridLine = Nothing
            VerticalGridLine = Nothing
            _activeRow = 0
            _activeColumn = 0
            PrintInfo = New PrintInfo
            Changed(True)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Changed(True)
        End Sub

        Public ReadOnly Property ColumnHeader() As SheetColumnHeader
            Get
                Return _columnHeader
            End Get
        End Property

        Public ReadOnly Property RowHeader() As SheetRowHeader
            Get
                Return _rowHeader
            End Get
        End Property

        Public ReadOnly Property Columns() As ColumnCollection
            Get
                Return _columnCollection
            End Get
        End Property

        Public ReadOnly Property Rows() As RowCollection
            Get
                Return _rowCollection
            End Get
        End Property

        Public ReadOnly Property Cells() As CellCollection
            Get
                Return _cellCollection
            End Get
        End Property

        Public Property ColumnCount() As Integer
            Get
                Return _columns.Count
            End Get
            Set(ByVal value As Integer)
                If value < 0 Then value = 0
                While _columns.Count < value
                    _columns.Add(New Column(Me, _columns.Count))
                End While
                If _columns.Count > value Then _columns.RemoveRange(value, _columns.Count - value)
                Changed(True)
            End Set
        End Property

        Public Property RowCount() As Integer
            Get
                Sync()
                Return _rows.Count
            End Get
            Set(ByVal value As Integer)
                Sync()
                If value < 0 Then value = 0
                While _rows.Count < value
                    _rows.Add(New Row(Me, Nothing))
                End While
                If _rows.Count > value Then _rows.RemoveRange(value, _rows.Count - value)
                ClampActive()
                Changed(True)
            End Set
        End Property

        Friend Function RowAt(ByVal index As Integer) As Row
            Sync()
            Return _rows(index)
        End Function

        Friend Function CellAt(ByVal row As Integer, ByVal column As Integer) As Cell
            Sync()
            If row < 0 OrElse row >= _rows.Count OrElse column < 0 Then Return New Cell(Nothing, column)
            Dim c As Cell = FindCell(row, column)
            If c Is Nothing Then
                c = New Cell(_rows(row), column)
                _rows(row).CellMap(column) = c
            End If
            Return c
        End Function

        ''' <summary>The cell if it was ever touched, else Nothing (used when drawing).</summary>
        Friend Function FindCell(ByVal row As Integer, ByVal column As Integer) As Cell
            Dim c As Cell = Nothing
            If row >= 0 AndAlso row < _rows.Count Then _rows(row).CellMap.TryGetValue(column, c)
            Return c
        End Function

        ' ---- binding ----

        Public Property DataSource() As Object
            Get
                Return _source
            End Get
            Set(ByVal value As Object)
                _source = value
                Rebind()
            End Set
        End Property

        Public Property DataMember() As String
            Get
                Return _member
            End Get
            Set(ByVal value As String)
                _member = If(value, "")
                If _source IsNot Nothing Then Rebind()
            End Set
        End Property

        ''' <summary>A view of the bound table; with refresh True the sheet is first bound again to the table's current rows.</summary>
        Public Function GetDataView(ByVal refresh As Boolean) As DataView
            If refresh Then Rebind()
            If _table Is Nothing Then Return Nothing
            Return New DataView(_table)
        End Function

        Private Function ResolveTable() As DataTable
            If TypeOf _source Is DataSet Then
                Dim ds As DataSet = DirectCast(_source, DataSet)
                If _member <> "" AndAlso ds.Tables.Contains(_member) Then Return ds.Tables(_member)
                If ds.Tables.Count > 0 Then Return ds.Tables(0)
            ElseIf TypeOf _source Is DataTable Then
                Return DirectCast(_source, DataTable)
            ElseIf TypeOf _source Is DataView Then
                Return DirectCast(_source, DataView).Table
            End If
            Return Nothing
        End Function

        Private Sub Unbind()
            If _table Is Nothing Then Return
            RemoveHandler _table.RowChanged, AddressOf TableRowChanged
            RemoveHandler _table.RowDeleted, AddressOf TableRowChanged
            RemoveHandler _table.TableCleared, AddressOf TableCleared
            _table = Nothing
        End Sub

        Private Sub Rebind()
            Unbind()
            _table = ResolveTable()
            _rows.Clear()
            If _table IsNot Nothing Then
                AddHandler _table.RowChanged, AddressOf TableRowChanged
                AddHandler _table.RowDeleted, AddressOf TableRowChanged
                AddHandler _table.TableCleared, AddressOf TableCleared
                If _columns.Count < _table.Columns.Count AndAlso Not _columns.Exists(Function(x) x.DataField <> "") Then
                    ColumnCount = _table.Columns.Count
                End If
                If DataAutoHeadings Then
                    For c As Integer = 0 To _columns.Count - 1
                        Dim dc As DataColumn = DataColumnAt(c)
                        If dc IsNot Nothing AndAlso _columns(c).Label = "" Then _columns(c).Label = dc.ColumnName
                    Next
                End If
                For Each dr As DataRow In _table.Rows
                    If dr.RowState <> DataRowState.Deleted Then _rows.Add(New Row(Me, dr))
                Next
                _seenCount = _table.Rows.Count
                _stale = False
            End If
            ClampActive()
            Changed(True)
        End Sub

        Private Sub TableRowChanged(ByVal sender As Object, ByVal e As DataRowChangeEventArgs)
            If e.Action = DataRowAction.Add OrElse e.Action = DataRowAction.Delete Then
                _stale = True
                Changed(True)
            End If
        End Sub

        Private Sub TableCleared(ByVal sender As Object, ByVal e As DataTableClearEventArgs)
            _stale = True
            Changed(True)
        End Sub

        ''' <summary>Takes in rows the bound table gained and drops rows it lost (the masters add rows to the table).</summary>
        Friend Sub Sync()
            If _table Is Nothing Then Return
            If Not _stale AndAlso _table.Rows.Count = _seenCount Then Return
            _stale = False
            _seenCount = _table.Rows.Count
            _rows.RemoveAll(Function(x) x.DataRow IsNot Nothing AndAlso (x.DataRow.RowState = DataRowState.Detached OrElse x.DataRow.RowState = DataRowState.Deleted))
            Dim have As New HashSet(Of DataRow)
            For Each x As Row In _rows
                If x.DataRow IsNot Nothing Then have.Add(x.DataRow)
            Next
            For Each dr As DataRow In _table.Rows
                If dr.RowState <> DataRowState.Deleted AndAlso Not have.Contains(dr) Then _rows.Add(New Row(Me, dr))
            Next
            ClampActive()
            Changed(True)
        End Sub

        Friend Function DataColumnAt(ByVal column As Integer) As DataColumn
            If _table Is Nothing OrElse column < 0 Then Return Nothing
            Dim field As String = If(column < _columns.Count, _columns(column).DataField, "")
            If field <> "" Then
                If _table.Columns.Contains(field) Then Return _table.Columns(field)
                Return Nothing
            End If
            If column < _table.Columns.Count Then Return _table.Columns(column)
            Return Nothing
        End Function

        ' ---- rows and the active cell ----

        ''' <summary>Inserts unbound rows at index; in a bound sheet they hold their own values.</summary>
        Public Sub AddRows(ByVal row As Integer, ByVal count As Integer)
            Sync()
            If row < 0 Then row = 0
            If row > _rows.Count Then row = _rows.Count
            For i As Integer = 1 To count
                _rows.Insert(row, New Row(Me, Nothing))
            Next
            Changed(True)
        End Sub

        ''' <summary>Removes rows; a bound row's DataRow is deleted, so the adapter's Update deletes it.</summary>
        Public Sub RemoveRows(ByVal row As Integer, ByVal count As Integer)
            Sync()
            For i As Integer = 1 To count
                If row < 0 OrElse row >= _rows.Count Then Exit For
                Dim r As Row = _rows(row)
                _rows.RemoveAt(row)
                If r.DataRow IsNot Nothing AndAlso r.DataRow.RowState <> DataRowState.Deleted AndAlso r.DataRow.RowState <> DataRowState.Detached Then
                    r.DataRow.Delete()
                End If
            Next
            ClampActive()
            Changed(True)
        End Sub

        Public ReadOnly Property ActiveRowIndex() As Integer
            Get
                Return _activeRow
            End Get
        End Property

        Public ReadOnly Property ActiveColumnIndex() As Integer
            Get
                Return _activeColumn
            End Get
        End Property

        Public Sub SetActiveCell(ByVal row As Integer, ByVal column As Integer)
            Sync()
            _activeRow = row
            _activeColumn = column
            ClampActive()
            If Owner IsNot Nothing Then Owner.ShowActiveCell(Me)
        End Sub

        ''' <summary>Set by the control when the user moves to a cell.</summary>
        Friend Sub SetActiveFromView(ByVal row As Integer, ByVal column As Integer)
            _activeRow = row
            _activeColumn = column
        End Sub

        Private Sub ClampActive()
            If _activeRow >= _rows.Count Then _activeRow = _rows.Count - 1
            If _activeRow < 0 Then _activeRow = 0
            If _activeColumn >= _columns.Count Then _activeColumn = _columns.Count - 1
            If _activeColumn < 0 Then _activeColumn = 0
        End Sub

        ' ---- what the control draws ----

        Friend Sub Changed(ByVal structural As Boolean)
            If Owner IsNot Nothing Then Owner.SheetChanged(Me, structural, -1, -1)
        End Sub

        Friend Sub CellChanged(ByVal row As Row, ByVal column As Integer, ByVal structural As Boolean)
            If Owner Is Nothing Then Return
            Owner.SheetChanged(Me, structural, _rows.IndexOf(row), column)
        End Sub

        Friend Function CellTypeAt(ByVal row As Integer, ByVal column As Integer) As CT.BaseCellType
            Dim c As Cell = FindCell(row, column)
            If c IsNot Nothing Then Return c.EffectiveCellType()
            Return _columns(column).CellType
        End Function

        Friend Function TextAt(ByVal row As Integer, ByVal column As Integer) As String
            Dim c As Cell = FindCell(row, column)
            If c Is Nothing Then c = New Cell(_rows(row), column)
            Return c.Text
        End Function

        Friend Function LockedAt(ByVal row As Integer, ByVal column As Integer) As Boolean
            Dim c As Cell = FindCell(row, column)
            If c IsNot Nothing Then Return c.Locked
            Return _columns(column).Locked
        End Function

        ''' <summary>The style a cell is drawn with: each setting the cell's own, else its row's, its column's or the sheet's.</summary>
        Friend Function StyleAt(ByVal row As Integer, ByVal column As Integer) As StyleInfo
            Dim s As New StyleInfo
            For Each o As StyleInfo In {FindCell(row, column), _rows(row), _columns(column), DefaultStyle}
                If o Is Nothing Then Continue For
                If s.BackColor.IsEmpty Then s.BackColor = o.BackColor
                If s.ForeColor.IsEmpty Then s.ForeColor = o.ForeColor
                If s.Font Is Nothing Then s.Font = o.Font
                If s.HorizontalAlignment = CellHorizontalAlignment.General Then s.HorizontalAlignment = o.HorizontalAlignment
            Next
            Return s
        End Function

        Friend Shared Function FormatValue(ByVal v As Object) As String
            If v Is Nothing OrElse IsDBNull(v) Then Return ""
            If TypeOf v Is Date Then
                Dim d As Date = DirectCast(v, Date)
                If d.TimeOfDay = TimeSpan.Zero Then Return d.ToShortDateString()
                Return d.ToString()
            End If
            Return Convert.ToString(v)
        End Function
    End Class

End Namespace
