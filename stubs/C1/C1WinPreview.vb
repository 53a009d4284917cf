' Stand-in for the ComponentOne preview control (namespace C1.Win.C1Preview): C1PrintPreviewControl, a
' toolbar and a pane showing the pages of a C1PrintDocument (or any PrintDocument).
Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Windows.Forms

Namespace C1.Win.C1Preview

    Public Enum ImageSetEnum
        Classic
    End Enum
    Public Enum ZoomModeEnum
        ActualSize = 0
        PageWidth = 1
        WholePage = 2
    End Enum

    ''' Shows the pages itself (Mono's print preview shows none where the machine has no printer):
    ''' one page at a time from StartPage, at the zoom, or fitted to the pane.
    Public Class PreviewPane
        Inherits Control
        Implements ISupportInitialize
        Private _doc As Object
        Private _print As PrintDocument
        Private _plain As New List(Of Image)
        Private _start As Integer
        Private _zoom As Double = 1
        Private _shown As Image, _shownKey As String
        Public Property IntegrateExternalTools As Boolean
        Public Property BorderStyle As BorderStyle
        Public Property AutoZoom As Boolean = True
        Public Sub New()
            DoubleBuffered = True
            BackColor = SystemColors.AppWorkspace
        End Sub
        ''' <summary>
        ''' Setting PageWidth turns on the same fit-to-pane drawing as WholePage, and the getter
        ''' then reads back WholePage. This stub therefore has no page-width fit, while the
        ''' ComponentOne pane scales the page to the pane's width in that mode.
        ''' </summary>
        Public Property ZoomMode As ZoomModeEnum
            Get
                Return If(AutoZoom, ZoomModeEnum.WholePage, ZoomModeEnum.ActualSize)
            End Get
            Set(v As ZoomModeEnum)
                AutoZoom = v <> ZoomModeEnum.ActualSize
                If v = ZoomModeEnum.ActualSize Then _zoom = 1
                Invalidate()
            End Set
        End Property
        Public Property Zoom As Double
            Get
                Return _zoom
            End Get
            Set(v As Double)
                _zoom = Math.Max(0.1, Math.Min(v, 8))
                AutoZoom = False
                Invalidate()
            End Set
        End Property
        Public Property StartPage As Integer
            Get
                Return _start
            End Get
            Set(v As Integer)
                _start = Math.Max(0, Math.Min(v, PageCount - 1))
                Invalidate()
            End Set
        End Property
        Public ReadOnly Property PageCount As Integer
            Get
                Dim c1 = TryCast(_doc, C1.C1Preview.C1PrintDocument)
                Return If(c1 IsNot Nothing, c1.PageCount, _plain.Count)
            End Get
        End Property
        ''' A C1PrintDocument or a PrintDocument (Nothing clears the pane).
        Public Property Document As Object
            Get
                Return _doc
            End Get
            Set(v As Object)
                _doc = v
                _start = 0
                _shownKey = Nothing
                _plain = New List(Of Image)
                Dim c1 = TryCast(v, C1.C1Preview.C1PrintDocument)
                _print = If(c1 IsNot Nothing, c1.MakePrintDocument(), TryCast(v, PrintDocument))
                If c1 Is Nothing AndAlso _print IsNot Nothing Then
                    Dim pc As New PageImages
                    Dim keep = _print.PrintController
                    _print.PrintController = pc
                    Try
                        _print.Print()
                    Catch ex As Exception
                    End Try
                    _print.PrintController = keep
                    _plain = pc.Pages
                End If
                Invalidate()
            End Set
        End Property
        Public ReadOnly Property PrintDocument As PrintDocument
            Get
                Return _print
            End Get
        End Property
        ''' Page i as an image at the pane's zoom.
        Public Function PageImage(i As Integer) As Image
            Dim c1 = TryCast(_doc, C1.C1Preview.C1PrintDocument)
            Dim img As Image = If(c1 Is Nothing, _plain(i), Nothing)
            Dim sz As SizeF = If(c1 IsNot Nothing, c1.Pages(i).Layout.PageSettings.PageSize, New SizeF(img.Width / 100.0F, img.Height / 100.0F))
            Dim dpi = Math.Max(10, If(AutoZoom, Math.Min((Width - 20) / sz.Width, (Height - 20) / sz.Height), 96 * _zoom))
            Dim key = i & "/" & CInt(dpi)
            If key <> _shownKey Then
                _shown = If(c1 IsNot Nothing, c1.RenderPage(i, CInt(dpi)), New Bitmap(img, CInt(sz.Width * dpi), CInt(sz.Height * dpi)))
                _shownKey = key
            End If
            Return _shown
        End Function
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If PageCount > 0 Then e.Graphics.DrawImageUnscaled(PageImage(Math.Min(_start, PageCount - 1)), 10, 10)
        End Sub
        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e)
            Invalidate()
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ''' Collects the pages of a plain PrintDocument as images at 100 dpi.
        Private Class PageImages
            Inherits PrintController
            Public ReadOnly Pages As New List(Of Image)
            Public Overrides Function OnStartPage(document As PrintDocument, e As PrintPageEventArgs) As Graphics
                Dim b As New Bitmap(Math.Max(1, e.PageBounds.Width), Math.Max(1, e.PageBounds.Height))
                b.SetResolution(100, 100)
                Pages.Add(b)
                Dim g = Graphics.FromImage(b)
                g.Clear(Color.White)
                Return g
            End Function
            Public Overrides Sub OnEndPage(document As PrintDocument, e As PrintPageEventArgs)
                e.Graphics.Dispose()
            End Sub
        End Class
    End Class

    ''' <summary>
    ''' An empty control that draws no outline, and LineColor is only stored. The ComponentOne
    ''' outline view lists the document's outline entries.
    ''' </summary>
    Public Class PreviewOutlineView
        Inherits Control
        Public Property LineColor As Color
    End Class
    Public Class PreviewTextSearchPanel
        Inherits Control
    End Class
    ''' <summary>
    ''' Draws no thumbnails, and UseImageAsThumbnail is only stored. The ComponentOne thumbnail view
    ''' shows small images of the pages.
    ''' </summary>
    Public Class PreviewThumbnailView
        Inherits Control
        Public Property UseImageAsThumbnail As Boolean
    End Class

    Public Class FileToolBar
        Public ReadOnly Property Open As New ToolStripButton
        Public ReadOnly Property PageSetup As New ToolStripButton
        Public ReadOnly Property Print As New ToolStripButton
        Public ReadOnly Property Reflow As New ToolStripButton
        Public ReadOnly Property Save As New ToolStripButton
    End Class
    Public Class NavigationToolBar
        Public ReadOnly Property GoFirst As New ToolStripButton
        Public ReadOnly Property GoLast As New ToolStripButton
        Public ReadOnly Property GoNext As New ToolStripButton
        Public ReadOnly Property GoPrev As New ToolStripButton
        Public ReadOnly Property HistoryNext As New ToolStripButton
        Public ReadOnly Property HistoryPrev As New ToolStripButton
        Public Property ToolTipPageNo As String
    End Class
    Public Class PageToolBar
        Public ReadOnly Property Continuous As New ToolStripButton
        Public ReadOnly Property Facing As New ToolStripButton
        Public ReadOnly Property FacingContinuous As New ToolStripButton
        Public ReadOnly Property [Single] As New ToolStripButton
    End Class
    Public Class TextToolBar
        Public ReadOnly Property Find As New ToolStripButton
        Public ReadOnly Property Hand As New ToolStripButton
        Public ReadOnly Property SelectText As New ToolStripButton
    End Class
    Public Class ZoomToolBar
        Public ReadOnly Property ZoomIn As New ToolStripButton
        Public ReadOnly Property ZoomOut As New ToolStripButton
        Public ReadOnly Property ZoomTool As New ToolStripDropDownButton
        Public ReadOnly Property ZoomInTool As New ToolStripMenuItem
        Public ReadOnly Property ZoomOutTool As New ToolStripMenuItem
        Public Property ToolTipZoomFactor As String
    End Class
    Public Class ToolBars
        Public ReadOnly Property File As New FileToolBar
        Public ReadOnly Property Navigation As New NavigationToolBar
        Public ReadOnly Property Page As New PageToolBar
        Public ReadOnly Property Text As New TextToolBar
        Public ReadOnly Property Zoom As New ZoomToolBar
    End Class

    Public Class C1PrintPreviewControl
        Inherits Panel
        Implements ISupportInitialize

        Private ReadOnly _strip As New ToolStrip With {.Dock = DockStyle.Top}
        Public ReadOnly Property ToolBars As New ToolBars
        Public ReadOnly Property PreviewPane As New PreviewPane With {.Dock = DockStyle.Fill}
        ''' <summary>
        ''' These three views are never added to Controls, so making one visible shows nothing in
        ''' this stub. The ComponentOne control lays them out beside the preview pane.
        ''' </summary>
        Public ReadOnly Property PreviewOutlineView As New PreviewOutlineView With {.Visible = False}
        Public ReadOnly Property PreviewTextSearchPanel As New PreviewTextSearchPanel With {.Visible = False}
        Public ReadOnly Property PreviewThumbnailView As New PreviewThumbnailView With {.Visible = False}
        Public Property ImageSet As ImageSetEnum

        Public Sub New()
            Dim f = ToolBars.File, n = ToolBars.Navigation, z = ToolBars.Zoom
            _strip.Items.AddRange(New ToolStripItem() {f.Print, f.PageSetup, New ToolStripSeparator, n.GoFirst, n.GoPrev, n.GoNext, n.GoLast, New ToolStripSeparator, z.ZoomIn, z.ZoomOut})
            For Each t In {Tuple.Create(f.Print, "Print"), Tuple.Create(f.PageSetup, "Page Setup"), Tuple.Create(n.GoFirst, "|<"), Tuple.Create(n.GoPrev, "<"), Tuple.Create(n.GoNext, ">"), Tuple.Create(n.GoLast, ">|"), Tuple.Create(z.ZoomIn, "+"), Tuple.Create(z.ZoomOut, "-")}
                t.Item1.Text = t.Item2
                t.Item1.DisplayStyle = ToolStripItemDisplayStyle.Text
            Next
            ' Only the eight buttons put on the strip get handlers. Every other toolbar button
            ' (Open, Save, Reflow, Find, the page-layout and history buttons, the zoom menu) does
            ' nothing when clicked here, unlike the built-in toolbars of the ComponentOne control.
            AddHandler f.Print.Click, Sub() PrintDoc()
            AddHandler f.PageSetup.Click, Sub()
                                              If PreviewPane.PrintDocument Is Nothing Then Return
                                              Using d As New PageSetupDialog With {.Document = PreviewPane.PrintDocument}
                                                  d.ShowDialog(Me)
                                              End Using
                                          End Sub
            AddHandler n.GoFirst.Click, Sub() PreviewPane.StartPage = 0
            AddHandler n.GoPrev.Click, Sub() PreviewPane.StartPage = Math.Max(0, PreviewPane.StartPage - 1)
            AddHandler n.GoNext.Click, Sub() PreviewPane.StartPage += 1
            AddHandler n.GoLast.Click, Sub() PreviewPane.StartPage = Integer.MaxValue \ 2
            AddHandler z.ZoomIn.Click, Sub() PreviewPane.Zoom *= 1.25
            AddHandler z.ZoomOut.Click, Sub() PreviewPane.Zoom /= 1.25
            Controls.Add(PreviewPane)
            Controls.Add(_strip)
        End Sub

        Public Property Document As Object
            Get
                Return PreviewPane.Document
            End Get
            Set(v As Object)
                PreviewPane.Document = v
            End Set
        End Property

        ' Prints the shown document to the default printer; returns when printing is done.
        Private Sub PrintDoc()
            Dim pd = PreviewPane.PrintDocument
            If pd Is Nothing Then Return
            pd.PrintController = New StandardPrintController
            Try
                pd.Print()
            Catch ex As InvalidPrinterException
                MessageBox.Show(ex.Message, "Print")
            End Try
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
