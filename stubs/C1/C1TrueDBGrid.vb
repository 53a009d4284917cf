' Stand-in for the ComponentOne data grid (namespace C1.Win.C1TrueDBGrid): C1TrueDBGrid on a Windows Forms
' DataGridView bound to a DataSet table, with the (row, col) indexer, Bookmark/Row, a filter bar,
' multi-row selection, a designed layout (PropBag), saved layouts and the events the program handles.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace C1.Win.C1TrueDBGrid

    Public Enum MarqueeEnum
        DottedCellBorder
        SolidCellBorder
        HighlightCell
        HighlightRow
    End Enum

    Public Enum VisualStyle
        Custom
        System
        Office2007Blue
        Office2010Blue
    End Enum

    Public Enum PointAtEnum
        NotInGrid = 0
        AtCaption = 1
        AtColumnHeader = 2
        AtFilterBar = 3
        AtRowSelect = 4
        ''' A data cell: the data area.
        AtDataArea = 5
        InCell = 5
    End Enum

    Public Class RowColChangeEventArgs : Inherits EventArgs
        Public Property LastRow As Integer
        Public Property LastCol As Integer
    End Class
    Public Class FilterEventArgs : Inherits EventArgs
    End Class
    Public Class CancelEventArgs : Inherits System.ComponentModel.CancelEventArgs
    End Class
    Public Class BeforeColEditEventArgs : Inherits System.ComponentModel.CancelEventArgs
    End Class
    ''' <summary>
    ''' ColMove and ColResize carry no column index and no Cancel in this stub, unlike
    ''' ComponentOne's arguments, so a handler can neither tell which column changed nor undo the
    ''' change.
    ''' </summary>
    Public Class ColMoveEventArgs : Inherits EventArgs
    End Class
    Public Class ColResizeEventArgs : Inherits EventArgs
    End Class
    Public Class ErrorEventArgs : Inherits EventArgs
        Public Property Exception As Exception
        Public Property Handled As Boolean
    End Class
    Public Class FormatTextEventArgs : Inherits EventArgs
        Public Property ColIndex As Integer
        Public Property Row As Integer
        Public Property Value As String
    End Class
    Public Class BeforeColUpdateEventArgs : Inherits EventArgs
        Public Property OldValue As Object
        Public Property Column As C1DisplayColumn
        Public Property Cancel As Boolean
    End Class

    ''' A data column: the bound field, its caption and its value in the current row.
    Public Class C1DataColumn
        Friend Grid As C1TrueDBGrid
        Friend Index As Integer
        Friend NewValue As Object
        Friend Editing As Boolean
        Public Property FilterText As String
            Get
                Return Grid.FilterBox(Index).Text
            End Get
            Set(v As String)
                Grid.FilterBox(Index).Text = v
            End Set
        End Property
        Public Property Caption As String
            Get
                Return Grid.GridColumn(Index).HeaderText
            End Get
            Set(v As String)
                Grid.GridColumn(Index).HeaderText = v
            End Set
        End Property
        Public ReadOnly Property DataField As String
            Get
                Return Grid.GridColumn(Index).DataPropertyName
            End Get
        End Property
        Public Property Value As Object
            Get
                ' Editing is set only on the column that OnCellValidating hands to
                ' BeforeColUpdate, so e.Column.DataColumn.Value gives the parsed pending value. A
                ' column got anew from Columns still reads the stored cell, unlike ComponentOne's
                ' grid, where the column's Value during BeforeColUpdate is the edited value.
                If Editing Then Return NewValue
                Return Grid(Grid.Bookmark, Index)
            End Get
            Set(v As Object)
                Grid(Grid.Bookmark, Index) = v
            End Set
        End Property
        Public ReadOnly Property Text As String
            Get
                Return CellText(Grid.Bookmark)
            End Get
        End Property
        Public Function CellText(row As Integer) As String
            If row < 0 OrElse row >= Grid.Rows.Count Then Return ""
            Return Convert.ToString(Grid.Rows(row).Cells(Index).FormattedValue)
        End Function
    End Class

    Public Class C1DisplayColumn
        Friend Grid As C1TrueDBGrid
        Friend Index As Integer
        Friend Edited As C1DataColumn
        Public ReadOnly Property DataColumn As C1DataColumn
            Get
                Return If(Edited, Grid.Columns(Index))
            End Get
        End Property
        Public Property Width As Integer
            Get
                Return Grid.GridColumn(Index).Width
            End Get
            Set(v As Integer)
                Grid.GridColumn(Index).Width = v
            End Set
        End Property
        Public Property Visible As Boolean
            Get
                Return Grid.GridColumn(Index).Visible
            End Get
            Set(v As Boolean)
                Grid.GridColumn(Index).Visible = v
            End Set
        End Property
    End Class

    Public Class C1DataColumnCollection
        Implements IEnumerable(Of C1DataColumn)
        Friend Grid As C1TrueDBGrid
        Public Function GetEnumerator() As IEnumerator(Of C1DataColumn) Implements IEnumerable(Of C1DataColumn).GetEnumerator
            Return Enumerable.Range(0, Count).Select(Function(i) Item(i)).GetEnumerator()
        End Function
        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
        Default Public ReadOnly Property Item(i As Integer) As C1DataColumn
            Get
                Return New C1DataColumn With {.Grid = Grid, .Index = i}
            End Get
        End Property
        Default Public ReadOnly Property Item(name As String) As C1DataColumn
            Get
                Return Item(Grid.GridColumn(name).Index)
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return Grid.BaseColumns.Count
            End Get
        End Property
    End Class

    Public Class SplitRows
        Friend Grid As DataGridView
        Public ReadOnly Property Count As Integer
            Get
                Return Grid.Rows.Count
            End Get
        End Property
    End Class

    Public Class Split
        Friend Grid As C1TrueDBGrid
        Public ReadOnly Property Rows As SplitRows
            Get
                Return New SplitRows With {.Grid = Grid}
            End Get
        End Property
        Public ReadOnly Property DisplayColumns(i As Integer) As C1DisplayColumn
            Get
                Return New C1DisplayColumn With {.Grid = Grid, .Index = i}
            End Get
        End Property
    End Class

    ''' The selected rows as row indexes; adding or removing selects or deselects the grid row.
    Public Class SelectedRowCollection
        Implements IEnumerable
        Friend Grid As DataGridView
        Private Function List() As List(Of Integer)
            Return Grid.SelectedRows.Cast(Of DataGridViewRow).Select(Function(r) r.Index).OrderBy(Function(i) i).ToList()
        End Function
        Public ReadOnly Property Count As Integer
            Get
                Return Grid.SelectedRows.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(i As Integer) As Integer
            Get
                Return List()(i)
            End Get
        End Property
        Public Function IndexOf(row As Integer) As Integer
            Return List().IndexOf(row)
        End Function
        Public Function Add(row As Integer) As Integer
            Grid.Rows(row).Selected = True
            Return IndexOf(row)
        End Function
        Public Sub RemoveAt(i As Integer)
            Grid.Rows(List()(i)).Selected = False
        End Sub
        Public Sub Clear()
            Grid.ClearSelection()
        End Sub
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return List().GetEnumerator()
        End Function
    End Class

    Public Class PreviewInfo
        Public Property Location As Point
        Public Property Size As Size
        Public Property ZoomFactor As Double
    End Class

    Public Class PrintInfo
        Public Property PageSettings As System.Drawing.Printing.PageSettings
    End Class

    ''' <summary>
    ''' Built on DataGridView rather than on ComponentOne's own grid control, so every public
    ''' DataGridView member is reachable as well. Columns, SelectedRows, Update, Item and the Error
    ''' event are shadowed with this grid's own shapes.
    ''' </summary>
    Public Class C1TrueDBGrid
        Inherits DataGridView

        Private _filterBar As Boolean
        Private ReadOnly _filters As New List(Of TextBox)
        Private _lastRow As Integer = -1
        Private _noEvents As Boolean
        Private _propBag As String
        Private _held As String()
        Private _pressedCol As Integer = -1

        Public Event RowColChange As EventHandler(Of RowColChangeEventArgs)
        Public Event AfterFilter As EventHandler(Of FilterEventArgs)
        Public Event AfterSort As EventHandler(Of FilterEventArgs)
        Public Event BeforeColUpdate As EventHandler(Of BeforeColUpdateEventArgs)
        Public Event BeforeColEdit As EventHandler(Of BeforeColEditEventArgs)
        Public Shadows Event [Error] As EventHandler(Of ErrorEventArgs)
        Public Event FormatText As EventHandler(Of FormatTextEventArgs)
        Public Event ColMove As EventHandler(Of ColMoveEventArgs)
        Public Event ColResize As EventHandler(Of ColResizeEventArgs)

        ''' <summary>
        ''' Caption, CaptionHeight, GroupByCaption, Images, RowSubDividerColor and VisualStyle are
        ''' only stored, and nothing is drawn from them. ComponentOne's grid shows a caption bar and
        ''' applies the style, and PointAt here never returns AtCaption.
        ''' </summary>
        Public Property Caption As String
        Public Property CaptionHeight As Integer
        Public Property GroupByCaption As String
        Public ReadOnly Property Images As New List(Of Image)
        ''' <summary>
        ''' There is no printing or print preview in this stub, so PreviewInfo and PrintInfo only
        ''' hold values.
        ''' </summary>
        Public ReadOnly Property PreviewInfo As New PreviewInfo
        Public ReadOnly Property PrintInfo As New PrintInfo
        ''' The designed layout: one line per column, "field|caption", shown bound to that field of the
        ''' table; none (as most grids have) leaves the columns to come from the bound table.
        Public Property PropBag As String
            Get
                Return _propBag
            End Get
            Set(v As String)
                _propBag = v
                ' ComponentOne's PropBag is the designer's XML layout; this stub reads only
                ' field|caption lines and skips the rest. For example, Amount|Total adds a text
                ' column bound to Amount and headed Total, and it turns AutoGenerateColumns off,
                ' so Item then looks values up by field name. Columns already present are kept, so
                ' each value with such lines appends columns.
                For Each line In If(v, "").Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries)
                    Dim p = line.Split("|"c)
                    If p.Length <> 2 Then Continue For
                    AutoGenerateColumns = False
                    MyBase.Columns.Add(New DataGridViewTextBoxColumn With {.DataPropertyName = p(0).Trim, .HeaderText = p(1).Trim})
                Next
            End Set
        End Property
        Public Property RowSubDividerColor As Color
        Public Property VisualStyle As VisualStyle

        Public Sub New()
            AllowUserToAddRows = False
            AllowUserToDeleteRows = False
            AllowUserToOrderColumns = True
            AutoGenerateColumns = True
            RowHeadersWidth = 24
            SelectionMode = DataGridViewSelectionMode.FullRowSelect
            EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2
        End Sub

        Friend ReadOnly Property BaseColumns As DataGridViewColumnCollection
            Get
                Return MyBase.Columns
            End Get
        End Property
        Friend Function GridColumn(i As Integer) As DataGridViewColumn
            Return MyBase.Columns(i)
        End Function
        Friend Function GridColumn(name As String) As DataGridViewColumn
            Return MyBase.Columns.Cast(Of DataGridViewColumn).First(Function(c) String.Equals(c.DataPropertyName, name, StringComparison.OrdinalIgnoreCase) OrElse c.HeaderText = name)
        End Function

        Public Shadows ReadOnly Property Columns As C1DataColumnCollection
            Get
                Return New C1DataColumnCollection With {.Grid = Me}
            End Get
        End Property

        ''' <summary>
        ''' The index is ignored: this stub has a single split, whereas ComponentOne's grid may hold
        ''' several.
        ''' </summary>
        Public ReadOnly Property Splits(i As Integer) As Split
            Get
                Return New Split With {.Grid = Me}
            End Get
        End Property

        Public Shadows ReadOnly Property SelectedRows As SelectedRowCollection
            Get
                Return New SelectedRowCollection With {.Grid = Me}
            End Get
        End Property

        Public Property AllowUpdate As Boolean
            Get
                Return Not [ReadOnly]
            End Get
            Set(v As Boolean)
                [ReadOnly] = Not v
            End Set
        End Property
        Public Property AllowDelete As Boolean
            Get
                Return AllowUserToDeleteRows
            End Get
            Set(v As Boolean)
                AllowUserToDeleteRows = v
            End Set
        End Property
        Public Property RowHeight As Integer
            Get
                Return RowTemplate.Height
            End Get
            Set(v As Integer)
                RowTemplate.Height = v
            End Set
        End Property
        ''' <summary>
        ''' Only HighlightRow survives being set and read back. DottedCellBorder, SolidCellBorder
        ''' and HighlightCell all switch to cell selection and read back as HighlightCell, whereas
        ''' ComponentOne's grid returns the style that was set.
        ''' </summary>
        Public Property MarqueeStyle As MarqueeEnum
            Get
                Return If(SelectionMode = DataGridViewSelectionMode.FullRowSelect, MarqueeEnum.HighlightRow, MarqueeEnum.HighlightCell)
            End Get
            Set(v As MarqueeEnum)
                SelectionMode = If(v = MarqueeEnum.HighlightRow, DataGridViewSelectionMode.FullRowSelect, DataGridViewSelectionMode.CellSelect)
            End Set
        End Property

        Public Sub SetDataBinding(source As Object, member As String, holdFields As Boolean)
            _noEvents = True
            ' Holding the fields keeps the columns' layout, or the one loaded before the first binding.
            If MyBase.Columns.Count > 0 Then _held = LayoutLines()
            DataSource = Nothing
            DataSource = source
            DataMember = If(member, "")
            If holdFields Then ApplyLayout()
            _noEvents = False
            _lastRow = Bookmark
            LayoutFilters()
        End Sub

        Private ReadOnly Property View As DataView
            Get
                If DataSource Is Nothing Then Return Nothing
                Return TryCast(DirectCast(BindingContext(DataSource, DataMember), CurrencyManager).List, DataView)
            End Get
        End Property

        Private Function RowView(row As Integer) As DataRowView
            Return DirectCast(Rows(row).DataBoundItem, DataRowView)
        End Function

        ''' The value at a row (as displayed) and a column: of the bound table, or of the designed layout
        ''' (its field).
        Default Public Shadows Property Item(row As Integer, col As Integer) As Object
            Get
                If AutoGenerateColumns Then Return RowView(row)(col)
                Return RowView(row)(MyBase.Columns(col).DataPropertyName)
            End Get
            Set(v As Object)
                Dim rv = RowView(row)
                rv.BeginEdit()
                If AutoGenerateColumns Then rv(col) = v Else rv(MyBase.Columns(col).DataPropertyName) = v
                rv.EndEdit()
            End Set
        End Property

        Public ReadOnly Property Bookmark As Integer
            Get
                Return If(CurrentCell Is Nothing, -1, CurrentCell.RowIndex)
            End Get
        End Property

        Public Property Row As Integer
            Get
                Return Bookmark
            End Get
            Set(v As Integer)
                If v < 0 OrElse v >= Rows.Count Then Return
                Dim c = If(CurrentCell Is Nothing OrElse Not CurrentCell.Visible, FirstDisplayedColumn(), CurrentCell.ColumnIndex)
                If c >= 0 Then CurrentCell = Rows(v).Cells(c)
            End Set
        End Property

        Private Function FirstDisplayedColumn() As Integer
            Dim c = MyBase.Columns.GetFirstColumn(DataGridViewElementStates.Visible)
            Return If(c Is Nothing, -1, c.Index)
        End Function

        ''' Commits a pending edit to the bound row.
        Public Shadows Sub Update()
            EndEdit()
            If DataSource IsNot Nothing Then BindingContext(DataSource, DataMember).EndCurrentEdit()
            MyBase.Update()
        End Sub

        Public Sub Delete(row As Integer)
            RowView(row).Delete()
        End Sub

        Public Function PointAt(x As Integer, y As Integer) As PointAtEnum
            Dim h = HitTest(x, y)
            Select Case h.Type
                Case DataGridViewHitTestType.Cell : Return PointAtEnum.InCell
                ' The filter bar has no row of its own here, as it has in ComponentOne's grid. A
                ' point in the lower half of the header row counts as AtFilterBar; for example,
                ' with the 44-pixel header set by FilterBar, y = 30 is past 22.
                Case DataGridViewHitTestType.ColumnHeader : Return If(_filterBar AndAlso y > ColumnHeadersHeight \ 2, PointAtEnum.AtFilterBar, PointAtEnum.AtColumnHeader)
                Case DataGridViewHitTestType.RowHeader : Return PointAtEnum.AtRowSelect
                Case Else : Return PointAtEnum.NotInGrid
            End Select
        End Function

        Public Function RowContaining(y As Integer) As Integer
            Return HitTest(RowHeadersWidth + 1, y).RowIndex
        End Function

        ' ---- filter bar: one text box per column under the headers, filtering the bound view ----
        Public Property FilterBar As Boolean
            Get
                Return _filterBar
            End Get
            Set(v As Boolean)
                If v = _filterBar Then Return
                _filterBar = v
                ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
                ColumnHeadersHeight = If(v, 44, 23)
                LayoutFilters()
            End Set
        End Property

        Friend Function FilterBox(i As Integer) As TextBox
            LayoutFilters()
            Return _filters(i)
        End Function

        Private Sub LayoutFilters()
            Do While _filters.Count < MyBase.Columns.Count
                Dim t As New TextBox With {.BorderStyle = BorderStyle.FixedSingle, .Visible = False}
                AddHandler t.TextChanged, AddressOf ApplyFilter
                _filters.Add(t)
                Controls.Add(t)
            Loop
            For i = 0 To _filters.Count - 1
                Dim t = _filters(i)
                ' Where the column's header is (a column is Displayed only once painted).
                Dim r = If(i < MyBase.Columns.Count, GetCellDisplayRectangle(i, -1, True), Rectangle.Empty)
                t.Visible = _filterBar AndAlso r.Width > 0
                If t.Visible Then
                    t.Bounds = New Rectangle(r.X, r.Y + ColumnHeadersHeight \ 2, r.Width - 1, ColumnHeadersHeight \ 2)
                End If
            Next
        End Sub

        Private Sub ApplyFilter(sender As Object, e As EventArgs)
            Dim v = View
            If v Is Nothing Then Return
            Dim parts As New List(Of String)
            For i = 0 To Math.Min(_filters.Count, MyBase.Columns.Count) - 1
                Dim f = _filters(i).Text, col = MyBase.Columns(i).DataPropertyName
                If f <> "" AndAlso col <> "" Then parts.Add(String.Format("CONVERT([{0}], 'System.String') LIKE '{1}*'", col, f.Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]")))
            Next
            v.RowFilter = String.Join(" AND ", parts)
            RaiseEvent AfterFilter(Me, New FilterEventArgs)
        End Sub

        Protected Overrides Sub OnColumnWidthChanged(e As DataGridViewColumnEventArgs)
            MyBase.OnColumnWidthChanged(e)
            LayoutFilters()
            If Not _noEvents Then RaiseEvent ColResize(Me, New ColResizeEventArgs)
        End Sub
        Protected Overrides Sub OnColumnDisplayIndexChanged(e As DataGridViewColumnEventArgs)
            MyBase.OnColumnDisplayIndexChanged(e)
            LayoutFilters()
            If Not _noEvents Then RaiseEvent ColMove(Me, New ColMoveEventArgs)
        End Sub
        Protected Overrides Sub OnScroll(e As ScrollEventArgs)
            MyBase.OnScroll(e)
            LayoutFilters()
        End Sub
        ' A column header dragged onto another moves its column there; a click on one sorts.
        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            Dim h = HitTest(e.X, e.Y)
            _pressedCol = If(h.Type = DataGridViewHitTestType.ColumnHeader, h.ColumnIndex, -1)
            MyBase.OnMouseDown(e)
        End Sub
        Protected Overrides Sub OnColumnHeaderMouseClick(e As DataGridViewCellMouseEventArgs)
            If _pressedCol < 0 OrElse _pressedCol = e.ColumnIndex Then MyBase.OnColumnHeaderMouseClick(e) : Return
            Dim order = MyBase.Columns.Cast(Of DataGridViewColumn).OrderBy(Function(c) c.DisplayIndex).ToList()
            order.Remove(MyBase.Columns(_pressedCol))
            order.Insert(MyBase.Columns(e.ColumnIndex).DisplayIndex, MyBase.Columns(_pressedCol))
            Reorder(order)
        End Sub
        ' Mono's DataGridView sorts the columns by a DisplayIndex set and numbers them anew, moving none aside:
        ' each column, in the order wanted, is put last by a DisplayIndex past them all.
        Private Sub Reorder(order As IEnumerable(Of DataGridViewColumn))
            For Each c In order.ToList()
                c.DisplayIndex = MyBase.Columns.Count
            Next
        End Sub
        Protected Overrides Sub OnSizeChanged(e As EventArgs)
            MyBase.OnSizeChanged(e)
            LayoutFilters()
        End Sub
        Protected Overrides Sub OnDataBindingComplete(e As DataGridViewBindingCompleteEventArgs)
            MyBase.OnDataBindingComplete(e)
            LayoutFilters()
        End Sub
        Protected Overrides Sub OnSorted(e As EventArgs)
            MyBase.OnSorted(e)
            RaiseEvent AfterSort(Me, New FilterEventArgs)
        End Sub

        Protected Overrides Sub OnCurrentCellChanged(e As EventArgs)
            MyBase.OnCurrentCellChanged(e)
            ' In this stub RowColChange is raised only when the row changes, and LastCol stays 0.
            ' ComponentOne's grid also raises it when only the column changes, and it fills
            ' LastCol.
            If _noEvents OrElse Bookmark = _lastRow Then Return
            Dim last = _lastRow
            _lastRow = Bookmark
            RaiseEvent RowColChange(Me, New RowColChangeEventArgs With {.LastRow = last})
        End Sub

        ''' <summary>
        ''' FormatText is raised for every data cell in this stub, while ComponentOne's grid raises
        ''' it only for columns whose NumberFormat is set to FormatText Event. A handler's text is
        ''' applied only when it differs from the value's own text.
        ''' </summary>
        Protected Overrides Sub OnCellFormatting(e As DataGridViewCellFormattingEventArgs)
            MyBase.OnCellFormatting(e)
            If e.RowIndex < 0 Then Return
            Dim a As New FormatTextEventArgs With {.ColIndex = e.ColumnIndex, .Row = e.RowIndex, .Value = Convert.ToString(e.Value)}
            RaiseEvent FormatText(Me, a)
            If a.Value <> Convert.ToString(e.Value) Then e.Value = a.Value : e.FormattingApplied = True
        End Sub

        Protected Overrides Sub OnCellBeginEdit(e As DataGridViewCellCancelEventArgs)
            ' BeforeColEdit gets no column index or key here, only Cancel, unlike ComponentOne's
            ' arguments.
            Dim a As New BeforeColEditEventArgs
            RaiseEvent BeforeColEdit(Me, a)
            e.Cancel = a.Cancel
            MyBase.OnCellBeginEdit(e)
        End Sub

        ' An edited cell: parse the new text, let BeforeColUpdate see old and new value and cancel.
        Protected Overrides Sub OnCellValidating(e As DataGridViewCellValidatingEventArgs)
            MyBase.OnCellValidating(e)
            If Not IsCurrentCellInEditMode OrElse e.RowIndex < 0 Then Return
            Dim old = Rows(e.RowIndex).Cells(e.ColumnIndex).Value
            Dim typ = MyBase.Columns(e.ColumnIndex).ValueType, nv As Object = e.FormattedValue
            Try
                If Convert.ToString(nv) = "" Then
                    nv = DBNull.Value
                ElseIf typ IsNot Nothing Then
                    nv = Convert.ChangeType(Double.Parse(Convert.ToString(nv).Replace("$", ""), Globalization.NumberStyles.Any), typ)
                End If
            Catch ex As Exception
                If typ IsNot GetType(String) AndAlso typ IsNot GetType(Date) Then
                    Dim er As New ErrorEventArgs With {.Exception = ex}
                    RaiseEvent [Error](Me, er)
                    If Not er.Handled Then MessageBox.Show(ex.Message)
                    e.Cancel = True
                    Return
                End If
            End Try
            Dim col = Columns(e.ColumnIndex)
            col.Editing = True : col.NewValue = nv
            Dim a As New BeforeColUpdateEventArgs With {.OldValue = old, .Column = New C1DisplayColumn With {.Grid = Me, .Index = e.ColumnIndex, .Edited = col}}
            RaiseEvent BeforeColUpdate(Me, a)
            If a.Cancel Then CancelEdit() : EndEdit()
        End Sub

        Protected Overrides Sub OnDataError(displayErrorDialogIfNoHandler As Boolean, e As DataGridViewDataErrorEventArgs)
            Dim er As New ErrorEventArgs With {.Exception = e.Exception}
            RaiseEvent [Error](Me, er)
            e.ThrowException = False
            If Not er.Handled Then MessageBox.Show(e.Exception.Message)
        End Sub

        ' ---- layout: one line per column "name|displayIndex|width|visible" ----
        Public Sub SaveLayout(path As String)
            ' ComponentOne's SaveLayout writes an XML layout, not these plain lines.
            IO.File.WriteAllLines(path, LayoutLines())
        End Sub
        Private Function LayoutLines() As String()
            Return MyBase.Columns.Cast(Of DataGridViewColumn).Select(Function(c) String.Join("|", c.DataPropertyName, c.DisplayIndex, c.Width, c.Visible)).ToArray()
        End Function

        Public Sub LoadLayout(path As String)
            If Not IO.File.Exists(path) Then Return
            _noEvents = True
            Try
                _held = IO.File.ReadAllLines(path)
                ApplyLayout()
            Catch ex As Exception When TypeOf ex Is IO.IOException OrElse TypeOf ex Is InvalidOperationException
            Finally
                _noEvents = False
            End Try
        End Sub

        ' Line i to column i where its field is the same (a designed layout may show one field twice), else by field.
        Private Sub ApplyLayout()
            Dim want As New Dictionary(Of DataGridViewColumn, Integer)
            For i = 0 To If(_held, {}).Length - 1
                Dim p = _held(i).Split("|"c)
                If p.Length <> 4 Then Continue For
                Dim c = If(i < MyBase.Columns.Count AndAlso MyBase.Columns(i).DataPropertyName = p(0), MyBase.Columns(i), MyBase.Columns.Cast(Of DataGridViewColumn).FirstOrDefault(Function(x) x.DataPropertyName = p(0)))
                Dim di, w As Integer, vis As Boolean
                If c Is Nothing OrElse Not Integer.TryParse(p(1), di) OrElse Not Integer.TryParse(p(2), w) OrElse Not Boolean.TryParse(p(3), vis) Then Continue For
                want(c) = di
                c.Width = Math.Max(w, 5) : c.Visible = vis
            Next
            Reorder(MyBase.Columns.Cast(Of DataGridViewColumn).OrderBy(Function(c) If(want.ContainsKey(c), want(c), MyBase.Columns.Count + c.DisplayIndex)))
        End Sub
    End Class

End Namespace
