' Stand-in for the ComponentOne report designer control (namespace C1.Win.C1ReportDesigner): a plain
' panel holding a report, with no editing (nothing to cut, paste, undo or redo).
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
        Public Property Report As C1.C1Report.C1Report
        Public ReadOnly Property SelectedFields As Object() = {}
        Public ReadOnly Property SelectedSection As Object
        Public ReadOnly Property ClipboardHandler As New ClipboardHandler
        Public ReadOnly Property UndoStack As New UndoStack
        Public Property ForeColorGroup As Drawing.Color
        Public Property ZoomFactor As Single = 1
        Public Event ValuesChanged As EventHandler
        Public Event SelectionChanged As EventHandler
    End Class

End Namespace
