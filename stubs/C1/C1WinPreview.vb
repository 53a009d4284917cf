' Stand-in for the ComponentOne preview control (namespace C1.Win.C1Preview): C1PrintPreviewControl, a
' toolbar and a PrintPreviewControl showing the pages of a C1PrintDocument (or any PrintDocument).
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

    Public Class PreviewPane
        Inherits PrintPreviewControl
        Implements ISupportInitialize
        Private _doc As Object
        Public Property IntegrateExternalTools As Boolean
        Public Property BorderStyle As BorderStyle
        Public Property ZoomMode As ZoomModeEnum
            Get
                Return If(AutoZoom, ZoomModeEnum.WholePage, ZoomModeEnum.ActualSize)
            End Get
            Set(v As ZoomModeEnum)
                AutoZoom = v <> ZoomModeEnum.ActualSize
                If v = ZoomModeEnum.ActualSize Then Zoom = 1
            End Set
        End Property
        ''' A C1PrintDocument or a PrintDocument (Nothing clears the pane).
        Public Shadows Property Document As Object
            Get
                Return _doc
            End Get
            Set(v As Object)
                _doc = v
                Dim c1 = TryCast(v, C1.C1Preview.C1PrintDocument)
                MyBase.Document = If(c1 IsNot Nothing, c1.MakePrintDocument(), TryCast(v, PrintDocument))
                InvalidatePreview()
            End Set
        End Property
        Public ReadOnly Property PrintDocument As PrintDocument
            Get
                Return MyBase.Document
            End Get
        End Property
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class PreviewOutlineView
        Inherits Control
        Public Property LineColor As Color
    End Class
    Public Class PreviewTextSearchPanel
        Inherits Control
    End Class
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
            pd.Print()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
