' Stand-in for the ComponentOne report designer control (namespace C1.Win.C1ReportDesigner): a panel
' drawing the report's fields on its page at the zoom; a click selects a field, a drag moves it.
' Nothing to cut, paste, undo or redo.
Imports System.Drawing
Imports System.Windows.Forms

Namespace C1.Win.C1ReportDesigner

    Public Class ClipboardHandler
        Public ReadOnly Property CanCut As Boolean = False
        Public ReadOnly Property CanPaste As Boolean = False
        Public Sub Cut()
        End Sub
        Public Sub Copy()
        End Sub
        Public Sub Paste()
        End Sub
    End Class

    Public Class UndoStack
        Public ReadOnly Property CanUndo As Boolean = False
        Public ReadOnly Property CanRedo As Boolean = False
        Public Sub SaveState()
        End Sub
        Public Sub Undo()
        End Sub
        Public Sub Redo()
        End Sub
    End Class

    Public Class C1ReportDesigner
        Inherits Panel
        Private _report As C1.C1Report.C1Report
        Private _down As Point
        ''' The report shown; setting it clears the selection.
        Public Property Report As C1.C1Report.C1Report
            Get
                Return _report
            End Get
            Set(value As C1.C1Report.C1Report)
                _report = value
                _SelectedFields = {}
                Invalidate()
                RaiseEvent SelectionChanged(Me, EventArgs.Empty)
            End Set
        End Property
        Public ReadOnly Property SelectedFields As Object() = {}
        Public ReadOnly Property SelectedSection As Object
        Public ReadOnly Property ClipboardHandler As New ClipboardHandler
        Public ReadOnly Property UndoStack As New UndoStack
        Public Property ForeColorGroup As Drawing.Color
        Public Property ZoomFactor As Single = 1
        Public Event ValuesChanged As EventHandler
        Public Event SelectionChanged As EventHandler

        Public Sub New()
            DoubleBuffered = True
        End Sub

        ' A box in screen pixels at the zoom, from its position and size in twips from the page corner.
        Private Function Box(l As Double, t As Double, w As Double, h As Double) As RectangleF
            Using g = CreateGraphics()
                Dim kx = g.DpiX * ZoomFactor / 1440, ky = g.DpiY * ZoomFactor / 1440
                Return New RectangleF(CSng(l * kx), CSng(t * ky), CSng(w * kx), CSng(h * ky))
            End Using
        End Function

        ' The page, then each field's box and text.
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If _report Is Nothing Then Exit Sub
            e.Graphics.FillRectangle(Brushes.White, Box(0, 0, _report.PaperWidth, _report.PaperHeight))
            For Each f In _report.Fields
                Dim r = Box(f.Left, f.Top, f.Width, f.Height), sel = SelectedFields.Contains(f)
                Using p As New Pen(If(sel, SystemColors.Highlight, Color.Gray), If(sel, 2, 1)), fn = f.Font.ToFont(), zf As New Font(fn.FontFamily, fn.Size * ZoomFactor, fn.Style), b As New SolidBrush(f.ForeColor)
                    e.Graphics.DrawRectangle(p, r.X, r.Y, r.Width, r.Height)
                    e.Graphics.DrawString(f.Text, zf, b, r)
                End Using
            Next
        End Sub

        ' A click selects the topmost field under the mouse, or none.
        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If _report Is Nothing Then Exit Sub
            Dim f = _report.Fields.LastOrDefault(Function(c) Box(c.Left, c.Top, c.Width, c.Height).Contains(e.Location))
            _SelectedFields = If(f Is Nothing, {}, {f})
            _down = e.Location
            Invalidate()
            RaiseEvent SelectionChanged(Me, EventArgs.Empty)
        End Sub

        ' Releasing the mouse elsewhere moves the selected field by as much; the selection is given
        ' again so that its properties show the move.
        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            If SelectedFields.Length = 0 OrElse e.Location = _down Then Exit Sub
            Dim inch = Box(0, 0, 1440, 1440), f = CType(SelectedFields(0), C1.C1Report.Field)
            f.Left += Math.Round((e.X - _down.X) * 1440 / inch.Width) : f.Top += Math.Round((e.Y - _down.Y) * 1440 / inch.Height)
            Invalidate()
            RaiseEvent ValuesChanged(Me, EventArgs.Empty)
            RaiseEvent SelectionChanged(Me, EventArgs.Empty)
        End Sub
    End Class

End Namespace
