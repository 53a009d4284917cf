<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDesign
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmDesign))
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me._c1r = New C1.C1Report.C1Report
        Me._imgList = New System.Windows.Forms.ImageList(Me.components)
        Me._btnUndo = New System.Windows.Forms.ToolBarButton
        Me._c1rd = New C1.Win.C1ReportDesigner.C1ReportDesigner
        Me._btnSep4 = New System.Windows.Forms.ToolBarButton
        Me._btnRedo = New System.Windows.Forms.ToolBarButton
        Me.panel2 = New System.Windows.Forms.Panel
        Me._c1ppv = New C1.Win.C1Preview.C1PrintPreviewControl
        Me._btnPaste = New System.Windows.Forms.ToolBarButton
        Me.splitter1 = New System.Windows.Forms.Splitter
        Me._btnCopy = New System.Windows.Forms.ToolBarButton
        Me.panel1 = New System.Windows.Forms.Panel
        Me._ppg = New System.Windows.Forms.PropertyGrid
        Me._lblPropGrid = New System.Windows.Forms.Label
        Me.splitter2 = New System.Windows.Forms.Splitter
        Me._list = New System.Windows.Forms.ListBox
        Me.label1 = New System.Windows.Forms.Label
        Me._btnCut = New System.Windows.Forms.ToolBarButton
        Me._btnPreview = New System.Windows.Forms.ToolBarButton
        Me._btnSep = New System.Windows.Forms.ToolBarButton
        Me._btnSep2 = New System.Windows.Forms.ToolBarButton
        Me._btnOpen = New System.Windows.Forms.ToolBarButton
        Me._btnSave = New System.Windows.Forms.ToolBarButton
        Me._btnDesign = New System.Windows.Forms.ToolBarButton
        Me._tb = New System.Windows.Forms.ToolBar
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._c1r, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panel2.SuspendLayout()
        CType(Me._c1ppv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._c1ppv.PreviewPane, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._c1ppv.SuspendLayout()
        Me.panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        '_c1r
        '
        Me._c1r.DisposeC1Document = True
        Me._c1r.ReportDefinition = resources.GetString("_c1r.ReportDefinition")
        Me._c1r.ReportName = "c1Report1"
        '
        '_imgList
        '
        Me._imgList.ImageStream = CType(resources.GetObject("_imgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me._imgList.TransparentColor = System.Drawing.Color.Red
        Me._imgList.Images.SetKeyName(0, "")
        Me._imgList.Images.SetKeyName(1, "")
        Me._imgList.Images.SetKeyName(2, "")
        Me._imgList.Images.SetKeyName(3, "")
        Me._imgList.Images.SetKeyName(4, "")
        Me._imgList.Images.SetKeyName(5, "")
        Me._imgList.Images.SetKeyName(6, "")
        Me._imgList.Images.SetKeyName(7, "")
        Me._imgList.Images.SetKeyName(8, "")
        Me._imgList.Images.SetKeyName(9, "")
        Me._imgList.Images.SetKeyName(10, "")
        Me._imgList.Images.SetKeyName(11, "")
        Me._imgList.Images.SetKeyName(12, "")
        Me._imgList.Images.SetKeyName(13, "")
        Me._imgList.Images.SetKeyName(14, "")
        Me._imgList.Images.SetKeyName(15, "")
        Me._imgList.Images.SetKeyName(16, "Color_fillHL.bmp")
        Me._imgList.Images.SetKeyName(17, "PrintPreviewHL.bmp")
        Me._imgList.Images.SetKeyName(18, "NewDocument_32x32.png")
        Me._imgList.Images.SetKeyName(19, "OpenPH.bmp")
        Me._imgList.Images.SetKeyName(20, "SaveFormDesignHH.bmp")
        Me._imgList.Images.SetKeyName(21, "AddTableHH.bmp")
        '
        '_btnUndo
        '
        Me._btnUndo.ImageIndex = 7
        Me._btnUndo.Name = "_btnUndo"
        Me._btnUndo.ToolTipText = "Undo"
        '
        '_c1rd
        '
        Me._c1rd.Dock = System.Windows.Forms.DockStyle.Fill
        Me._c1rd.ForeColorGroup = System.Drawing.SystemColors.Highlight
        Me._c1rd.Location = New System.Drawing.Point(0, 0)
        Me._c1rd.Name = "_c1rd"
        Me._c1rd.Size = New System.Drawing.Size(1115, 651)
        Me._c1rd.TabIndex = 1
        Me._c1rd.Text = "c1ReportDesigner1"
        Me._c1rd.ZoomFactor = 1.0!
        '
        '_btnSep4
        '
        Me._btnSep4.Name = "_btnSep4"
        Me._btnSep4.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        '_btnRedo
        '
        Me._btnRedo.ImageIndex = 8
        Me._btnRedo.Name = "_btnRedo"
        Me._btnRedo.ToolTipText = "Redo"
        '
        'panel2
        '
        Me.panel2.Controls.Add(Me._c1rd)
        Me.panel2.Controls.Add(Me._c1ppv)
        Me.panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panel2.Location = New System.Drawing.Point(177, 27)
        Me.panel2.Name = "panel2"
        Me.panel2.Size = New System.Drawing.Size(1115, 651)
        Me.panel2.TabIndex = 10
        '
        '_c1ppv
        '
        Me._c1ppv.Dock = System.Windows.Forms.DockStyle.Fill
        Me._c1ppv.Location = New System.Drawing.Point(0, 0)
        Me._c1ppv.Name = "_c1ppv"
        '
        '_c1ppv.PreviewOutlineView
        '
        Me._c1ppv.PreviewOutlineView.Dock = System.Windows.Forms.DockStyle.Fill
        Me._c1ppv.PreviewOutlineView.Location = New System.Drawing.Point(0, 0)
        Me._c1ppv.PreviewOutlineView.Name = "OutlineView"
        Me._c1ppv.PreviewOutlineView.Size = New System.Drawing.Size(165, 578)
        Me._c1ppv.PreviewOutlineView.TabIndex = 0
        '
        '_c1ppv.PreviewPane
        '
        Me._c1ppv.PreviewPane.IntegrateExternalTools = True
        Me._c1ppv.PreviewPane.TabIndex = 0
        '
        '_c1ppv.PreviewTextSearchPanel
        '
        Me._c1ppv.PreviewTextSearchPanel.Dock = System.Windows.Forms.DockStyle.Right
        Me._c1ppv.PreviewTextSearchPanel.Location = New System.Drawing.Point(442, 0)
        Me._c1ppv.PreviewTextSearchPanel.MinimumSize = New System.Drawing.Size(200, 240)
        Me._c1ppv.PreviewTextSearchPanel.Name = "PreviewTextSearchPanel"
        Me._c1ppv.PreviewTextSearchPanel.Size = New System.Drawing.Size(200, 393)
        Me._c1ppv.PreviewTextSearchPanel.TabIndex = 0
        Me._c1ppv.PreviewTextSearchPanel.Visible = False
        '
        '_c1ppv.PreviewThumbnailView
        '
        Me._c1ppv.PreviewThumbnailView.Dock = System.Windows.Forms.DockStyle.Fill
        Me._c1ppv.PreviewThumbnailView.Location = New System.Drawing.Point(0, 0)
        Me._c1ppv.PreviewThumbnailView.Name = "ThumbnailView"
        Me._c1ppv.PreviewThumbnailView.Size = New System.Drawing.Size(165, 578)
        Me._c1ppv.PreviewThumbnailView.TabIndex = 0
        Me._c1ppv.PreviewThumbnailView.UseImageAsThumbnail = False
        Me._c1ppv.Size = New System.Drawing.Size(1115, 651)
        Me._c1ppv.TabIndex = 2
        Me._c1ppv.Visible = False
        '
        '_btnPaste
        '
        Me._btnPaste.ImageIndex = 9
        Me._btnPaste.Name = "_btnPaste"
        Me._btnPaste.ToolTipText = "Paste"
        '
        'splitter1
        '
        Me.splitter1.Location = New System.Drawing.Point(171, 27)
        Me.splitter1.Name = "splitter1"
        Me.splitter1.Size = New System.Drawing.Size(6, 651)
        Me.splitter1.TabIndex = 9
        Me.splitter1.TabStop = False
        '
        '_btnCopy
        '
        Me._btnCopy.ImageIndex = 10
        Me._btnCopy.Name = "_btnCopy"
        Me._btnCopy.ToolTipText = "Copy"
        '
        'panel1
        '
        Me.panel1.Controls.Add(Me._ppg)
        Me.panel1.Controls.Add(Me._lblPropGrid)
        Me.panel1.Controls.Add(Me.splitter2)
        Me.panel1.Controls.Add(Me._list)
        Me.panel1.Controls.Add(Me.label1)
        Me.panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.panel1.Location = New System.Drawing.Point(0, 27)
        Me.panel1.Name = "panel1"
        Me.panel1.Size = New System.Drawing.Size(171, 651)
        Me.panel1.TabIndex = 8
        '
        '_ppg
        '
        Me._ppg.Dock = System.Windows.Forms.DockStyle.Fill
        Me._ppg.HelpVisible = False
        Me._ppg.LineColor = System.Drawing.SystemColors.ScrollBar
        Me._ppg.Location = New System.Drawing.Point(0, 165)
        Me._ppg.Name = "_ppg"
        Me._ppg.Size = New System.Drawing.Size(171, 486)
        Me._ppg.TabIndex = 3
        Me._ppg.ToolbarVisible = False
        '
        '_lblPropGrid
        '
        Me._lblPropGrid.BackColor = System.Drawing.SystemColors.Control
        Me._lblPropGrid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblPropGrid.Dock = System.Windows.Forms.DockStyle.Top
        Me._lblPropGrid.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblPropGrid.Location = New System.Drawing.Point(0, 146)
        Me._lblPropGrid.Name = "_lblPropGrid"
        Me._lblPropGrid.Size = New System.Drawing.Size(171, 19)
        Me._lblPropGrid.TabIndex = 2
        Me._lblPropGrid.Text = "Properties"
        Me._lblPropGrid.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'splitter2
        '
        Me.splitter2.Dock = System.Windows.Forms.DockStyle.Top
        Me.splitter2.Location = New System.Drawing.Point(0, 139)
        Me.splitter2.Name = "splitter2"
        Me.splitter2.Size = New System.Drawing.Size(171, 7)
        Me.splitter2.TabIndex = 4
        Me.splitter2.TabStop = False
        '
        '_list
        '
        Me._list.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me._list.Dock = System.Windows.Forms.DockStyle.Top
        Me._list.IntegralHeight = False
        Me._list.Location = New System.Drawing.Point(0, 19)
        Me._list.Name = "_list"
        Me._list.Size = New System.Drawing.Size(171, 120)
        Me._list.TabIndex = 1
        '
        'label1
        '
        Me.label1.BackColor = System.Drawing.SystemColors.Control
        Me.label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.label1.Location = New System.Drawing.Point(0, 0)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(171, 19)
        Me.label1.TabIndex = 0
        Me.label1.Text = "Reports"
        Me.label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_btnCut
        '
        Me._btnCut.ImageIndex = 11
        Me._btnCut.Name = "_btnCut"
        Me._btnCut.ToolTipText = "Cut"
        '
        '_btnPreview
        '
        Me._btnPreview.ImageIndex = 17
        Me._btnPreview.Name = "_btnPreview"
        Me._btnPreview.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me._btnPreview.ToolTipText = "Preview Mode"
        '
        '_btnSep
        '
        Me._btnSep.Name = "_btnSep"
        Me._btnSep.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        '_btnSep2
        '
        Me._btnSep2.Name = "_btnSep2"
        Me._btnSep2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        '_btnOpen
        '
        Me._btnOpen.ImageIndex = 19
        Me._btnOpen.Name = "_btnOpen"
        Me._btnOpen.ToolTipText = "Open File"
        '
        '_btnSave
        '
        Me._btnSave.ImageIndex = 20
        Me._btnSave.Name = "_btnSave"
        Me._btnSave.ToolTipText = "Save File"
        '
        '_btnDesign
        '
        Me._btnDesign.ImageIndex = 5
        Me._btnDesign.Name = "_btnDesign"
        Me._btnDesign.Pushed = True
        Me._btnDesign.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me._btnDesign.ToolTipText = "Design Mode"
        '
        '_tb
        '
        Me._tb.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me._tb.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me._btnDesign, Me._btnPreview, Me._btnSep, Me._btnOpen, Me._btnSave, Me._btnSep2, Me._btnCut, Me._btnCopy, Me._btnPaste, Me._btnSep4, Me._btnUndo, Me._btnRedo})
        Me._tb.DropDownArrows = True
        Me._tb.ImageList = Me._imgList
        Me._tb.Location = New System.Drawing.Point(0, 0)
        Me._tb.Name = "_tb"
        Me._tb.ShowToolTips = True
        Me._tb.Size = New System.Drawing.Size(1292, 27)
        Me._tb.TabIndex = 11
        '
        'C1SLight
        '
        Me.C1SLight.SetAutoResize(Me, True)
        '
        'FrmDesign
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1292, 678)
        Me.Controls.Add(Me.panel2)
        Me.Controls.Add(Me.splitter1)
        Me.Controls.Add(Me.panel1)
        Me.Controls.Add(Me._tb)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmDesign"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Template"
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._c1r, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panel2.ResumeLayout(False)
        CType(Me._c1ppv.PreviewPane, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._c1ppv, System.ComponentModel.ISupportInitialize).EndInit()
        Me._c1ppv.ResumeLayout(False)
        Me._c1ppv.PerformLayout()
        Me.panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents _c1r As C1.C1Report.C1Report
    Friend WithEvents _imgList As System.Windows.Forms.ImageList
    Friend WithEvents _btnUndo As System.Windows.Forms.ToolBarButton
    Friend WithEvents _c1rd As C1.Win.C1ReportDesigner.C1ReportDesigner
    Friend WithEvents _btnSep4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents _btnRedo As System.Windows.Forms.ToolBarButton
    Friend WithEvents panel2 As System.Windows.Forms.Panel
    Friend WithEvents _c1ppv As C1.Win.C1Preview.C1PrintPreviewControl
    Friend WithEvents _btnPaste As System.Windows.Forms.ToolBarButton
    Friend WithEvents splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents _btnCopy As System.Windows.Forms.ToolBarButton
    Friend WithEvents panel1 As System.Windows.Forms.Panel
    Friend WithEvents _ppg As System.Windows.Forms.PropertyGrid
    Friend WithEvents _lblPropGrid As System.Windows.Forms.Label
    Friend WithEvents splitter2 As System.Windows.Forms.Splitter
    Friend WithEvents _list As System.Windows.Forms.ListBox
    Friend WithEvents label1 As System.Windows.Forms.Label
    Friend WithEvents _btnCut As System.Windows.Forms.ToolBarButton
    Friend WithEvents _btnPreview As System.Windows.Forms.ToolBarButton
    Friend WithEvents _btnSep As System.Windows.Forms.ToolBarButton
    Friend WithEvents _btnSep2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents _btnOpen As System.Windows.Forms.ToolBarButton
    Friend WithEvents _btnSave As System.Windows.Forms.ToolBarButton
    Friend WithEvents _btnDesign As System.Windows.Forms.ToolBarButton
    Friend WithEvents _tb As System.Windows.Forms.ToolBar
End Class
