' Stand-in for FarPoint Spread's FpSpread control: a working replacement built on DataGridView; only
' the members this program calls. The active sheet (SheetView) is the model; the grid is redrawn from
' it, and edits in the grid are written back into it.

Imports System.ComponentModel
Imports CT = FarPoint.Win.Spread.CellType

Namespace FarPoint.Win.Spread

    ''' <summary>The sheet's cell that an event is about.</summary>
    Public MustInherit Class CellEventArgs
        Inherits EventArgs
        Public ReadOnly View As FpSpread
        Public ReadOnly Row As Integer
        Public ReadOnly Column As Integer
        Protected Sub New(ByVal view As FpSpread, ByVal row As Integer, ByVal column As Integer)
            Me.View = view
            Me.Row = row
            Me.Column = column
        End Sub
    End Class

    Public Class CellClickEventArgs
        Inherits CellEventArgs
        Public Sub New(ByVal view As FpSpread, ByVal row As Integer, ByVal column As Integer)
            MyBase.New(view, row, column)
        End Sub
    End Class

    Public Class EnterCellEventArgs
        Inherits CellEventArgs
        Public Sub New(ByVal view As FpSpread, ByVal row As Integer, ByVal column As Integer)
            MyBase.New(view, row, column)
        End Sub
    End Class

    Public Class EditorNotifyEventArgs
        Inherits CellEventArgs
        Public Sub New(ByVal view As FpSpread, ByVal row As Integer, ByVal column As Integer)
            MyBase.New(view, row, column)
        End Sub
    End Class

    Public Class SheetViewCollection
        Private ReadOnly _owner As FpSpread
        Private ReadOnly _list As New List(Of SheetView)

        Friend Sub New(ByVal owner As FpSpread)
            _owner = owner
        End Sub

        Public Sub AddRange(ByVal sheets() As SheetView)
            For Each s As SheetView In sheets
                s.Owner = _owner
                _list.Add(s)
            Next
            _owner.SheetChanged(_owner.ActiveSheet, True, -1, -1)
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Integer) As SheetView
            Get
                Return _list(index)
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return _list.Count
            End Get
        End Property
    End Class

    Friend Class SpreadGrid
        Inherits DataGridView

        Private ReadOnly _owner As FpSpread

        Public Sub New(ByVal owner As FpSpread)
            _owner = owner
            AllowUserToAddRows = False
            AllowUserToDeleteRows = False
            AllowUserToOrderColumns = False
            AllowUserToResizeRows = False
            MultiSelect = False
            EnableHeadersVisualStyles = False
            ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
            ' Row headers are fixed at 40 pixels wide, and _grid_RowPostPaint always draws the
            ' 1-based row number in them. Spread's own row header column widths and label text are
            ' not used here.
            RowHeadersWidth = 40
            EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2
            Dock = DockStyle.Fill
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            _owner.PaintColumnHeader(e.Graphics)
        End Sub

        ''' <summary>Single-line text is clipped at the cell's edge, not cut with an ellipsis.</summary>
        Protected Overrides Sub OnCellPainting(ByVal e As DataGridViewCellPaintingEventArgs)
            If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 AndAlso e.CellStyle.WrapMode <> DataGridViewTriState.True AndAlso TypeOf Rows(e.RowIndex).Cells(e.ColumnIndex) Is DataGridViewTextBoxCell Then
                e.Paint(e.ClipBounds, e.PaintParts And Not DataGridViewPaintParts.ContentForeground)
                Dim selected As Boolean = (e.State And DataGridViewElementStates.Selected) <> 0
                Dim fore As Color = If(selected, e.CellStyle.SelectionForeColor, e.CellStyle.ForeColor)
                Dim a As String = e.CellStyle.Alignment.ToString()
                Dim flags As TextFormatFlags = TextFormatFlags.SingleLine Or TextFormatFlags.NoPrefix Or TextFormatFlags.VerticalCenter
                If a.EndsWith("Center") Then flags = flags Or TextFormatFlags.HorizontalCenter
                If a.EndsWith("Right") Then flags = flags Or TextFormatFlags.Right
                Dim rect As Rectangle = e.CellBounds
                rect.Inflate(-1, 0)
                TextRenderer.DrawText(e.Graphics, CStr(e.FormattedValue), e.CellStyle.Font, rect, fore, flags)
                e.Handled = True
            End If
            MyBase.OnCellPainting(e)
        End Sub

        Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
            If (keyData And Keys.KeyCode) = Keys.Enter AndAlso (keyData And Keys.Modifiers) = Keys.None AndAlso _owner.EnterKeyMovesToNextCell Then
                _owner.MoveToNextCell()
                Return True
            End If
            Return MyBase.ProcessDialogKey(keyData)
        End Function

        Protected Overrides Function ProcessDataGridViewKey(ByVal e As KeyEventArgs) As Boolean
            If e.KeyCode = Keys.Enter AndAlso e.Modifiers = Keys.None AndAlso _owner.EnterKeyMovesToNextCell Then
                _owner.MoveToNextCell()
                Return True
            End If
            Return MyBase.ProcessDataGridViewKey(e)
        End Function
    End Class

    Partial Public Class FpSpread
        Inherits Control
        Implements ISupportInitialize

        Private Const HeaderRowHeight As Integer = 22

        Private WithEvents _grid As SpreadGrid
        Private ReadOnly _sheets As SheetViewCollection
        Private _initCount As Integer
        Private _dirty As Boolean
        Private _queued As Boolean
        Private _rendering As Boolean
        Private _combo As ComboBox

        Public Event CellClick As EventHandler(Of CellClickEventArgs)
        Public Event EnterCell As EventHandler(Of EnterCellEventArgs)
        Public Event ButtonClicked As EventHandler(Of EditorNotifyEventArgs)
        Public Event ComboCloseUp As EventHandler(Of EditorNotifyEventArgs)

        Public Sub New()
            _sheets = New SheetViewCollection(Me)
            _grid = New SpreadGrid(Me)
            Controls.Add(_grid)
        End Sub

        ''' <summary>When a cell starts editing, its text is selected so typing replaces it.</summary>
        Public Property EditModeReplace As Boolean

        ''' <summary>Enter moves to the next cell (to the right, then the next row); set by c_func_fps.</summary>
        Public Property EnterKeyMovesToNextCell As Boolean

        Public Property BorderStyle() As BorderStyle
            Get
                Return _grid.BorderStyle
            End Get
            Set(ByVal value As BorderStyle)
                _grid.BorderStyle = value
            End Set
        End Property

        ''' <summary>Set by the designers, before the grid is first drawn.</summary>
        Public Property HorizontalScrollBarPolicy As ScrollBarPolicy
        Public Property VerticalScrollBarPolicy As ScrollBarPolicy

        Public ReadOnly Property Sheets() As SheetViewCollection
            Get
                Return _sheets
            End Get
        End Property

        ''' <summary>The first sheet is the active one; nothing here picks another.</summary>
        Public ReadOnly Property ActiveSheetIndex() As Integer
            Get
                Return 0
            End Get
        End Property

        Public ReadOnly Property ActiveSheet() As SheetView
            Get
                If _sheets.Count = 0 Then Return Nothing
                Return _sheets(0)
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _initCount += 1
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If _initCount > 0 Then _initCount -= 1
            If _dirty Then ScheduleRender()
        End Sub

        ''' <summary>Starts editing the active cell (after the current event has finished).</summary>
        Public Sub StartCellEditing(ByVal e As EventArgs, ByVal selectAll As Boolean)
            ' Both arguments are ignored. Whether the cell's text gets selected comes from
            ' EditModeReplace, not from selectAll as it does in Spread. Before the control has a
            ' window handle the call does nothing at all.
            If Not IsHandleCreated Then Return
            BeginInvoke(New MethodInvoker(AddressOf BeginEditNow))
        End Sub

        Private Sub BeginEditNow()
            If _grid.CurrentCell Is Nothing OrElse _grid.CurrentCell.ReadOnly OrElse _grid.IsCurrentCellInEditMode Then Return
            _grid.BeginEdit(EditModeReplace)
        End Sub

        ' ---- model to grid ----

        Friend Sub SheetChanged(ByVal sheet As SheetView, ByVal structural As Boolean, ByVal row As Integer, ByVal column As Integer)
            If sheet Is Nothing OrElse sheet IsNot ActiveSheet Then Return
            If structural OrElse _dirty OrElse row < 0 OrElse column < 0 Then
                ScheduleRender()
            Else
                UpdateCell(sheet, row, column)
            End If
        End Sub

        Private Sub ScheduleRender()
            _dirty = True
            If _initCount > 0 OrElse _queued OrElse Not IsHandleCreated Then Return
            _queued = True
            BeginInvoke(New MethodInvoker(AddressOf RenderIfDirty))
        End Sub

        Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
            MyBase.OnHandleCreated(e)
            If _dirty Then
                _queued = False
                ScheduleRender()
            End If
        End Sub

        Private Sub RenderIfDirty()
            _queued = False
            If _dirty Then Render()
        End Sub

        Private Sub Render()
            Dim sh As SheetView = ActiveSheet
            If _grid.IsCurrentCellInEditMode Then _grid.EndEdit()
            If sh IsNot Nothing Then sh.Sync()
            ' Under Mono a combo cell's first edit creates the form's BindingContext, which rebinds
            ' the grid and ends that edit; creating it here first avoids that.
            Dim bc As BindingContext = _grid.BindingContext
            _dirty = False
            _rendering = True
            Try
                Dim firstRow As Integer = _grid.FirstDisplayedScrollingRowIndex
                _grid.Rows.Clear()
                _grid.Columns.Clear()
                If sh Is Nothing Then Return

                _grid.SelectionMode = If(sh.OperationMode = OperationMode.RowMode, DataGridViewSelectionMode.FullRowSelect, DataGridViewSelectionMode.CellSelect)
                ' Only Never is told apart. AsNeeded and Always both become a DataGridView scroll
                ' bar that appears only when rows or columns overflow, so Always does not keep a
                ' bar showing as it does in Spread.
                _grid.ScrollBars = ScrollBarsFor(HorizontalScrollBarPolicy, VerticalScrollBarPolicy)
                ' Grid lines keep DataGridView's own colour and width. Of each GridLine, only
                ' whether its type is None is read, whereas Spread draws the lines in the
                ' GridLine's colour.
                _grid.CellBorderStyle = BorderFor(sh.HorizontalGridLine, sh.VerticalGridLine)
                If Not sh.DefaultStyle.BackColor.IsEmpty Then _grid.DefaultCellStyle.BackColor = sh.DefaultStyle.BackColor
                If Not sh.DefaultStyle.ForeColor.IsEmpty Then _grid.DefaultCellStyle.ForeColor = sh.DefaultStyle.ForeColor
                ApplyHeaderStyle(_grid.RowHeadersDefaultCellStyle, sh.RowHeader.DefaultStyle)
                _grid.ColumnHeadersVisible = sh.ColumnHeader.Visible AndAlso sh.ColumnHeader.RowCount > 0
                ' Every column header row is 22 pixels high here. The heights that Spread lets
                ' each column header row have are not read.
                If _grid.ColumnHeadersVisible Then _grid.ColumnHeadersHeight = HeaderRowHeight * sh.ColumnHeader.RowCount
                _grid.RowHeadersVisible = sh.RowHeader.Visible AndAlso sh.RowHeader.ColumnCount > 0

                Dim ncol As Integer = sh.ColumnCount
                For c As Integer = 0 To ncol - 1
                    Dim col As Column = sh.Columns(c)
                    Dim gc As New DataGridViewTextBoxColumn()
                    gc.SortMode = DataGridViewColumnSortMode.NotSortable
                    gc.HeaderText = col.Label
                    gc.Width = Math.Max(2, CInt(col.Width))
                    gc.Visible = col.Visible
                    _grid.Columns.Add(gc)
                Next
                If ncol = 0 Then Return

                Dim nrow As Integer = sh.RowCount
                Dim list As New List(Of DataGridViewRow)
                For r As Integer = 0 To nrow - 1
                    Dim gr As New DataGridViewRow()
                    For c As Integer = 0 To ncol - 1
                        gr.Cells.Add(MakeCell(sh.CellTypeAt(r, c)))
                    Next
                    gr.Height = Math.Max(MinRowHeight(sh, r), CInt(sh.Rows(r).Height))
                    list.Add(gr)
                Next
                If list.Count > 0 Then _grid.Rows.AddRange(list.ToArray())
                For r As Integer = 0 To nrow - 1
                    For c As Integer = 0 To ncol - 1
                        ApplyCell(sh, r, c)
                    Next
                Next

                SetCurrentCell(sh)
                If firstRow > 0 AndAlso firstRow < nrow Then
                    Try
                        _grid.FirstDisplayedScrollingRowIndex = firstRow
                    Catch ex As Exception
                    End Try
                End If
            Finally
                _rendering = False
                _grid.Invalidate()
            End Try
        End Sub

        ''' <summary>Mono's grid draws no text in a row lower than its font's line, so such a row is made just high enough.</summary>
        Private Function MinRowHeight(ByVal sh As SheetView, ByVal r As Integer) As Integer
            Dim h As Integer = 3
            For c As Integer = 0 To sh.ColumnCount - 1
                If sh.Columns(c).Visible Then h = Math.Max(h, If(sh.StyleAt(r, c).Font, _grid.Font).Height + 6)
            Next
            Return h
        End Function

        Private Shared Function MakeCell(ByVal ct As CT.BaseCellType) As DataGridViewCell
            If TypeOf ct Is CT.ButtonCellType Then Return New DataGridViewButtonCell()
            If TypeOf ct Is CT.ComboBoxCellType Then
                Dim cb As New DataGridViewComboBoxCell()
                cb.Items.AddRange(DirectCast(ct, CT.ComboBoxCellType).Items)
                Return cb
            End If
            Dim tb As New DataGridViewTextBoxCell()
            If TypeOf ct Is CT.TextCellType Then tb.MaxInputLength = DirectCast(ct, CT.TextCellType).MaxLength
            Return tb
        End Function

        ''' <summary>Shows one cell's value, lock and style from the model.</summary>
        Private Sub ApplyCell(ByVal sh As SheetView, ByVal r As Integer, ByVal c As Integer)
            Dim gc As DataGridViewCell = _grid.Rows(r).Cells(c)
            Dim ct As CT.BaseCellType = sh.CellTypeAt(r, c)
            If Not gc.IsInEditMode Then
                If TypeOf ct Is CT.ButtonCellType Then
                    gc.Value = DirectCast(ct, CT.ButtonCellType).Text
                ElseIf TypeOf ct Is CT.ComboBoxCellType Then
                    Dim t As String = sh.TextAt(r, c)
                    If Array.IndexOf(DirectCast(ct, CT.ComboBoxCellType).Items, t) >= 0 Then gc.Value = t Else gc.Value = Nothing
                Else
                    gc.Value = sh.TextAt(r, c)
                End If
            End If
            gc.ReadOnly = sh.LockedAt(r, c)
            Dim st As DataGridViewCellStyle = gc.Style
            Dim s As StyleInfo = sh.StyleAt(r, c)
            If s.Font IsNot Nothing Then st.Font = s.Font
            If Not s.BackColor.IsEmpty Then st.BackColor = s.BackColor
            Dim fore As Color = s.ForeColor
            If Not fore.IsEmpty Then st.ForeColor = fore
            st.Alignment = If(s.HorizontalAlignment = CellHorizontalAlignment.Center, DataGridViewContentAlignment.MiddleCenter, If(s.HorizontalAlignment = CellHorizontalAlignment.Right, DataGridViewContentAlignment.MiddleRight, DataGridViewContentAlignment.MiddleLeft))
            If ct IsNot Nothing AndAlso ct.WordWrap Then st.WrapMode = DataGridViewTriState.True
            If TypeOf ct Is CT.TextCellType AndAlso DirectCast(ct, CT.TextCellType).Multiline Then st.WrapMode = DataGridViewTriState.True
            If TypeOf ct Is CT.ButtonCellType Then
                Dim bc As Color = DirectCast(ct, CT.ButtonCellType).ButtonColor
                If Not bc.IsEmpty Then
                    st.BackColor = bc
                    st.SelectionBackColor = bc
                    st.SelectionForeColor = If(fore.IsEmpty, SystemColors.ControlText, fore)
                    DirectCast(gc, DataGridViewButtonCell).FlatStyle = FlatStyle.Flat
                End If
            End If
        End Sub

        Private Sub UpdateCell(ByVal sh As SheetView, ByVal r As Integer, ByVal c As Integer)
            If r >= _grid.RowCount OrElse c >= _grid.ColumnCount Then Return
            _rendering = True
            Try
                ApplyCell(sh, r, c)
            Finally
                _rendering = False
            End Try
        End Sub

        ''' <summary>Shows every cell again from the model (button colours, values written by event handlers).</summary>
        Private Sub UpdateAll()
            Dim sh As SheetView = ActiveSheet
            If sh Is Nothing OrElse _dirty Then Return
            If _grid.RowCount <> sh.RowCount OrElse _grid.ColumnCount <> sh.ColumnCount Then
                ScheduleRender()
                Return
            End If
            For r As Integer = 0 To _grid.RowCount - 1
                For c As Integer = 0 To _grid.ColumnCount - 1
                    UpdateCell(sh, r, c)
                Next
            Next
        End Sub

        Friend Sub ShowActiveCell(ByVal sheet As SheetView)
            If sheet IsNot ActiveSheet OrElse _dirty Then Return
            _rendering = True
            Try
                SetCurrentCell(sheet)
            Finally
                _rendering = False
            End Try
        End Sub

        Private Sub SetCurrentCell(ByVal sh As SheetView)
            If _grid.RowCount = 0 OrElse _grid.ColumnCount = 0 Then Return
            Dim r As Integer = Math.Min(sh.ActiveRowIndex, _grid.RowCount - 1)
            Dim c As Integer = Math.Min(sh.ActiveColumnIndex, _grid.ColumnCount - 1)
            If Not _grid.Columns(c).Visible Then
                c = -1
                For i As Integer = 0 To _grid.ColumnCount - 1
                    If _grid.Columns(i).Visible Then
                        c = i
                        Exit For
                    End If
                Next
                If c < 0 Then Return
            End If
            Try
                _grid.CurrentCell = _grid.Rows(r).Cells(c)
            Catch ex As Exception
            End Try
        End Sub

        Private Shared Function ScrollBarsFor(ByVal h As ScrollBarPolicy, ByVal v As ScrollBarPolicy) As ScrollBars
            If h = ScrollBarPolicy.Never AndAlso v = ScrollBarPolicy.Never Then Return ScrollBars.None
            If h = ScrollBarPolicy.Never Then Return ScrollBars.Vertical
            If v = ScrollBarPolicy.Never Then Return ScrollBars.Horizontal
            Return ScrollBars.Both
        End Function

        Private Shared Function BorderFor(ByVal h As GridLine, ByVal v As GridLine) As DataGridViewCellBorderStyle
            Dim noH As Boolean = h IsNot Nothing AndAlso h.Type = GridLineType.None
            Dim noV As Boolean = v IsNot Nothing AndAlso v.Type = GridLineType.None
            If noH AndAlso noV Then Return DataGridViewCellBorderStyle.None
            If noH Then Return DataGridViewCellBorderStyle.SingleVertical
            If noV Then Return DataGridViewCellBorderStyle.SingleHorizontal
            Return DataGridViewCellBorderStyle.Single
        End Function

        Private Shared Sub ApplyHeaderStyle(ByVal st As DataGridViewCellStyle, ByVal s As StyleInfo)
            If Not s.BackColor.IsEmpty Then st.BackColor = s.BackColor
            If Not s.ForeColor.IsEmpty Then st.ForeColor = s.ForeColor
            If s.Font IsNot Nothing Then st.Font = s.Font
        End Sub

        ' ---- drawing the column header (several rows, spans) and row numbers ----

        Friend Sub PaintColumnHeader(ByVal g As Graphics)
            Dim sh As SheetView = ActiveSheet
            If sh Is Nothing OrElse _dirty OrElse Not _grid.ColumnHeadersVisible OrElse _grid.ColumnCount = 0 Then Return
            Dim hdr As SheetColumnHeader = sh.ColumnHeader
            Dim ncol As Integer = _grid.ColumnCount
            Dim border As Integer = If(_grid.BorderStyle = BorderStyle.None, 0, If(_grid.BorderStyle = BorderStyle.Fixed3D, 2, 1))
            Dim x0 As Integer = border + If(_grid.RowHeadersVisible, _grid.RowHeadersWidth, 0)
            Dim lefts(ncol) As Integer
            Dim x As Integer = x0 - Math.Max(0, _grid.FirstDisplayedScrollingColumnHiddenWidth)
            For c As Integer = 0 To _grid.FirstDisplayedScrollingColumnIndex - 1
                If _grid.Columns(c).Visible Then x -= _grid.Columns(c).Width
            Next
            For c As Integer = 0 To ncol - 1
                lefts(c) = x
                If _grid.Columns(c).Visible Then x += _grid.Columns(c).Width
            Next
            lefts(ncol) = x
            Dim h As Single = CSng(_grid.ColumnHeadersHeight) / hdr.RowCount
            Dim style As StyleInfo = hdr.DefaultStyle
            Dim back As Color = If(style.BackColor.IsEmpty, SystemColors.Control, style.BackColor)
            Dim fore As Color = If(style.ForeColor.IsEmpty, SystemColors.ControlText, style.ForeColor)
            Dim font As Font = If(style.Font, _grid.Font)
            If _grid.RowHeadersVisible Then
                Dim cornerBack As Color = If(sh.SheetCornerStyle.BackColor.IsEmpty, back, sh.SheetCornerStyle.BackColor)
                Using b As New SolidBrush(cornerBack)
                    g.FillRectangle(b, border, border, _grid.RowHeadersWidth, _grid.ColumnHeadersHeight)
                End Using
            End If
            g.SetClip(New Rectangle(x0, border, Math.Max(0, _grid.ClientSize.Width - x0), _grid.ColumnHeadersHeight))
            Using fmt As New StringFormat(), bb As New SolidBrush(back), fb As New SolidBrush(fore), pen As New Pen(SystemColors.ControlDark)
                fmt.Alignment = StringAlignment.Center
                fmt.LineAlignment = StringAlignment.Center
                For Each s As Tuple(Of HeaderCell, Rectangle) In hdr.Spans(ncol)
                    Dim sp As Rectangle = s.Item2
                    Dim rect As New RectangleF(lefts(sp.Left), border + sp.Top * h, lefts(sp.Right) - lefts(sp.Left), sp.Height * h)
                    If rect.Width <= 0 Then Continue For
                    g.FillRectangle(bb, rect)
                    g.DrawRectangle(pen, rect.X, rect.Y, rect.Width - 1, rect.Height - 1)
                    If s.Item1 IsNot Nothing AndAlso s.Item1.Text <> "" Then g.DrawString(s.Item1.Text, font, fb, rect, fmt)
                Next
            End Using
            g.ResetClip()
        End Sub

        Private Sub _grid_RowPostPaint(ByVal sender As Object, ByVal e As DataGridViewRowPostPaintEventArgs) Handles _grid.RowPostPaint
            If Not _grid.RowHeadersVisible Then Return
            Dim st As DataGridViewCellStyle = _grid.RowHeadersDefaultCellStyle
            Dim rect As New Rectangle(e.RowBounds.Left, e.RowBounds.Top, _grid.RowHeadersWidth, e.RowBounds.Height)
            Using fmt As New StringFormat(), b As New SolidBrush(If(st.ForeColor.IsEmpty, SystemColors.ControlText, st.ForeColor)), bb As New SolidBrush(If(st.BackColor.IsEmpty, SystemColors.Control, st.BackColor))
                fmt.Alignment = StringAlignment.Center
                fmt.LineAlignment = StringAlignment.Center
                e.Graphics.FillRectangle(bb, rect.X + 1, rect.Y + 1, rect.Width - 2, rect.Height - 2)
                e.Graphics.DrawString((e.RowIndex + 1).ToString(), If(st.Font, _grid.Font), b, rect, fmt)
            End Using
        End Sub

        ' ---- grid to model, and the events ----

        Private Sub _grid_CurrentCellChanged(ByVal sender As Object, ByVal e As EventArgs) Handles _grid.CurrentCellChanged
            If _rendering OrElse _grid.CurrentCell Is Nothing OrElse ActiveSheet Is Nothing Then Return
            Dim r As Integer = _grid.CurrentCell.RowIndex
            Dim c As Integer = _grid.CurrentCell.ColumnIndex
            ActiveSheet.SetActiveFromView(r, c)
            RaiseEvent EnterCell(Me, New EnterCellEventArgs(Me, r, c))
        End Sub

        Private Sub _grid_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles _grid.CellClick
            Dim sh As SheetView = ActiveSheet
            If _rendering OrElse sh Is Nothing OrElse e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            sh.SetActiveFromView(e.RowIndex, e.ColumnIndex)
            Dim isButton As Boolean = TypeOf sh.CellTypeAt(e.RowIndex, e.ColumnIndex) Is CT.ButtonCellType
            RaiseEvent CellClick(Me, New CellClickEventArgs(Me, e.RowIndex, e.ColumnIndex))
            If isButton Then RaiseEvent ButtonClicked(Me, New EditorNotifyEventArgs(Me, e.RowIndex, e.ColumnIndex))
            UpdateAll()
            ' A click on a combo cell opens its list, as in Spread.
            If TypeOf sh.CellTypeAt(e.RowIndex, e.ColumnIndex) Is CT.ComboBoxCellType AndAlso Not _grid.CurrentCell.ReadOnly AndAlso _grid.BeginEdit(False) AndAlso _combo IsNot Nothing Then _combo.DroppedDown = True
        End Sub

        Private Sub _grid_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles _grid.CellValueChanged
            Dim sh As SheetView = ActiveSheet
            If _rendering OrElse _dirty OrElse sh Is Nothing OrElse e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            If TypeOf sh.CellTypeAt(e.RowIndex, e.ColumnIndex) Is CT.ButtonCellType Then Return
            Dim v As Object = _grid.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
            Try
                sh.Cells(e.RowIndex, e.ColumnIndex).Text = If(v Is Nothing, "", v.ToString())
            Catch ex As Exception
                UpdateCell(sh, e.RowIndex, e.ColumnIndex)
            End Try
        End Sub

        Private Sub _grid_EditingControlShowing(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs) Handles _grid.EditingControlShowing
            If _combo IsNot Nothing Then
                RemoveHandler _combo.SelectionChangeCommitted, AddressOf ComboCommitted
                RemoveHandler _combo.DropDownClosed, AddressOf ComboClosed
            End If
            _combo = TryCast(e.Control, ComboBox)
            If _combo IsNot Nothing Then
                AddHandler _combo.SelectionChangeCommitted, AddressOf ComboCommitted
                AddHandler _combo.DropDownClosed, AddressOf ComboClosed
            End If
        End Sub

        ''' <summary>The model takes the item chosen in a combo cell's list.</summary>
        Private Sub ComboCommitted(ByVal sender As Object, ByVal e As EventArgs)
            Dim sh As SheetView = ActiveSheet
            Dim cc As DataGridViewCell = _grid.CurrentCell
            Dim cb As ComboBox = DirectCast(sender, ComboBox)
            If sh Is Nothing OrElse cc Is Nothing OrElse _dirty OrElse cb.SelectedIndex < 0 Then Return
            sh.Cells(cc.RowIndex, cc.ColumnIndex).Text = CStr(cb.SelectedItem)
        End Sub

        ''' <summary>The list closed: the choice (made by mouse or keys) goes to the model, then ComboCloseUp.</summary>
        Private Sub ComboClosed(ByVal sender As Object, ByVal e As EventArgs)
            Dim cc As DataGridViewCell = _grid.CurrentCell
            If cc Is Nothing OrElse ActiveSheet Is Nothing OrElse _dirty Then Return
            ComboCommitted(sender, e)
            RaiseEvent ComboCloseUp(Me, New EditorNotifyEventArgs(Me, cc.RowIndex, cc.ColumnIndex))
        End Sub

        Private Sub _grid_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles _grid.DataError
            e.ThrowException = False
        End Sub

        Friend Sub MoveToNextCell()
            Dim cc As DataGridViewCell = _grid.CurrentCell
            If cc Is Nothing Then Return
            If _grid.IsCurrentCellInEditMode Then _grid.EndEdit()
            Dim r As Integer = cc.RowIndex
            Dim c As Integer = cc.ColumnIndex
            Do
                c += 1
                If c >= _grid.ColumnCount Then
                    c = 0
                    r += 1
                End If
                If r >= _grid.RowCount Then Return
                If _grid.Columns(c).Visible Then Exit Do
            Loop
            _grid.CurrentCell = _grid.Rows(r).Cells(c)
        End Sub
    End Class

End Namespace
