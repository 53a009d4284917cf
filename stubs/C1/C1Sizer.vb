' Stand-in for the ComponentOne sizer (namespace C1.Win.C1Sizer): C1SizerLight, a component that
' scales a form's child controls and fonts in proportion when the form is resized.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace C1.Win.C1Sizer

    Public Class C1SizerLight
        Inherits Component
        Implements ISupportInitialize

        Private _form As Form
        Private _size As Size
        Private ReadOnly _bounds As New Dictionary(Of Control, Tuple(Of Rectangle, Single))

        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public Sub SetAutoResize(f As Form, autoResize As Boolean)
            If _form IsNot Nothing Then RemoveHandler _form.Resize, AddressOf OnResize : RemoveHandler _form.Load, AddressOf OnLoad
            _form = If(autoResize, f, Nothing)
            If _form Is Nothing Then Return
            AddHandler _form.Load, AddressOf OnLoad
            AddHandler _form.Resize, AddressOf OnResize
        End Sub

        ' Remembers the layout as designed (once loaded).
        Private Sub OnLoad(sender As Object, e As EventArgs)
            _bounds.Clear()
            _size = _form.ClientSize
            Record(_form)
        End Sub

        Private Sub Record(parent As Control)
            For Each c As Control In parent.Controls
                _bounds(c) = Tuple.Create(c.Bounds, c.Font.Size)
                Record(c)
            Next
        End Sub

        Private Sub OnResize(sender As Object, e As EventArgs)
            If _bounds.Count = 0 OrElse _size.Width = 0 OrElse _size.Height = 0 OrElse _form.WindowState = FormWindowState.Minimized Then Return
            Dim fx = _form.ClientSize.Width / _size.Width, fy = _form.ClientSize.Height / _size.Height
            _form.SuspendLayout()
            For Each kv In _bounds
                Dim r = kv.Value.Item1, c = kv.Key
                If c.Dock = DockStyle.None Then c.Bounds = New Rectangle(CInt(r.X * fx), CInt(r.Y * fy), CInt(r.Width * fx), CInt(r.Height * fy))
                Dim fs = CSng(kv.Value.Item2 * Math.Min(fx, fy))
                If fs > 1 AndAlso Math.Abs(c.Font.Size - fs) > 0.1 Then c.Font = New Font(c.Font.FontFamily, fs, c.Font.Style, c.Font.Unit)
            Next
            _form.ResumeLayout()
        End Sub
    End Class

End Namespace
