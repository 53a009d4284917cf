' Stand-in for the ComponentOne list controls (namespace C1.Win.C1List): C1Combo, an unbound multi-column
' combo box filled with AddItem on a Windows Forms ComboBox; its text is the first column of the chosen row.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace C1.Win.C1List

    Public Enum ComboStyleEnum
        DropdownCombo
        SimpleCombo
        DropdownList
    End Enum
    Public Enum DataModeEnum
        Normal
        [AddItem]
    End Enum
    Public Enum MatchEntryEnum
        None
        Standard
        Extended
    End Enum
    Public Enum LineStyleEnum
        [None]
        [Single]
    End Enum

    Public Class RowDivider
        Public Property Style As LineStyleEnum
    End Class

    Public Class ComboRow
        Public Cells As String()
        Public Overrides Function ToString() As String
            Return Cells(0)
        End Function
    End Class

    Public Class C1ComboColumn
        Friend Combo As C1Combo
        Friend Index As Integer
        Public Function CellText(row As Integer) As String
            If row < 0 OrElse row >= Combo.Items.Count Then Return ""
            Dim r = DirectCast(Combo.Items(row), ComboRow)
            Return If(Index < r.Cells.Length, r.Cells(Index), "")
        End Function
        Public Property Width As Integer
            Get
                Return Combo.ColWidth(Index)
            End Get
            Set(v As Integer)
                Combo.ColWidth(Index) = v
            End Set
        End Property
    End Class

    Public Class ComboSplit
        Friend Combo As C1Combo
        Public ReadOnly Property DisplayColumns(i As Integer) As C1ComboColumn
            Get
                Return New C1ComboColumn With {.Combo = Combo, .Index = i}
            End Get
        End Property
    End Class

    Public Class C1Combo
        Inherits ComboBox
        Implements ISupportInitialize

        Private _titles As String() = {}
        Private ReadOnly _widths As New Dictionary(Of Integer, Integer)

        Public Property AddItemSeparator As Char = ";"c
        Public Property Caption As String
        Public Property CaptionHeight As Integer
        Public Property CharacterCasing As CharacterCasing
        Public Property ColumnCaptionHeight As Integer
        Public Property ColumnFooterHeight As Integer
        Public Property ColumnWidth As Integer = 100
        Public Property DataMode As DataModeEnum
        Public Property DeadAreaBackColor As Color
        Public Property EditorBackColor As Color
        Public Property EditorFont As Font
        Public Property EditorForeColor As Color
        Public Property ExtendRightColumn As Boolean
        Public ReadOnly Property Images As New List(Of Image)
        ''' <summary>
        ''' MatchEntry and MatchEntryTimeout are only stored here; the ComponentOne combo uses them
        ''' to search the list incrementally as keys are typed.
        ''' </summary>
        Public Property MatchEntry As MatchEntryEnum
        Public Property MatchEntryTimeout As Long
        Public Property MouseCursor As Cursor
        Public Property PropBag As String
        Public ReadOnly Property RowDivider As New RowDivider
        Public Property RowSubDividerColor As Color

        Public Sub New()
            DropDownStyle = ComboBoxStyle.DropDownList
            DrawMode = DrawMode.OwnerDrawFixed
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public Property ComboStyle As ComboStyleEnum
            Get
                ' SimpleCombo is not kept: setting it gives an editable drop-down that reads back
                ' as DropdownCombo, whereas the ComponentOne combo has a simple style with its
                ' list always open.
                Return If(DropDownStyle = ComboBoxStyle.DropDownList, ComboStyleEnum.DropdownList, ComboStyleEnum.DropdownCombo)
            End Get
            Set(v As ComboStyleEnum)
                DropDownStyle = If(v = ComboStyleEnum.DropdownList, ComboBoxStyle.DropDownList, ComboBoxStyle.DropDown)
            End Set
        End Property

        Friend Property ColWidth(col As Integer) As Integer
            Get
                Dim w As Integer
                Return If(_widths.TryGetValue(col, w), w, ColumnWidth)
            End Get
            Set(v As Integer)
                _widths(col) = v
                DropDownWidth = Math.Max(MyBase.Width, Enumerable.Range(0, Math.Max(_titles.Length, 1)).Sum(Function(i) ColWidth(i)))
            End Set
        End Property

        Public Sub AddItemTitles(titles As String)
            _titles = titles.Split(AddItemSeparator)
            ColWidth(0) = ColWidth(0)
        End Sub

        Public Sub AddItem(row As String)
            Items.Add(New ComboRow With {.Cells = row.Split(AddItemSeparator)})
        End Sub

        Public Sub ClearItems()
            Items.Clear()
        End Sub

        Public ReadOnly Property ListCount As Integer
            Get
                Return Items.Count
            End Get
        End Property

        Public ReadOnly Property Columns(i As Integer) As C1ComboColumn
            Get
                Return New C1ComboColumn With {.Combo = Me, .Index = i}
            End Get
        End Property

        Public ReadOnly Property Splits(i As Integer) As ComboSplit
            Get
                ' The index is ignored, and each call gives a new view over the whole combo,
                ' whereas the ComponentOne combo keeps a collection of separate splits.
                Return New ComboSplit With {.Combo = Me}
            End Get
        End Property

        ' Mono's ComboBox raises TextChanged only from its edit box, which a drop-down list has not.
        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            If DropDownStyle = ComboBoxStyle.DropDownList Then OnTextChanged(EventArgs.Empty)
        End Sub

        ' The box shows the first column; the open list shows every column.
        Protected Overrides Sub OnDrawItem(e As DrawItemEventArgs)
            e.DrawBackground()
            If e.Index >= 0 Then
                Dim r = DirectCast(Items(e.Index), ComboRow), x = e.Bounds.X
                Dim n = If((e.State And DrawItemState.ComboBoxEdit) <> 0, 1, r.Cells.Length)
                For i = 0 To n - 1
                    Dim w = If(n = 1, e.Bounds.Width, ColWidth(i))
                    TextRenderer.DrawText(e.Graphics, r.Cells(i), e.Font, New Rectangle(x, e.Bounds.Y, w, e.Bounds.Height), e.ForeColor, TextFormatFlags.Left Or TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
                    x += w
                Next
            End If
            e.DrawFocusRectangle()
            MyBase.OnDrawItem(e)
        End Sub
    End Class

End Namespace
