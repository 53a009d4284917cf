<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PrScreen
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PrScreen))
        Me.btnExit = New System.Windows.Forms.Button()
        Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.PBox = New System.Windows.Forms.PictureBox()
        Me.C1PInv = New C1.Win.C1Preview.C1PrintPreviewControl()
        Me.Pdoc = New C1.C1Preview.C1PrintDocument()
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1PInv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1PInv.PreviewPane, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1PInv.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnExit
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnExit, "Invoicing_Form_PrScreen.htm#PrScreen_btnExit")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnExit.Location = New System.Drawing.Point(707, 3)
        Me.btnExit.Name = "btnExit"
        Me.CNetHelpProvider.SetShowHelp(Me.btnExit, True)
        Me.btnExit.Size = New System.Drawing.Size(109, 24)
        Me.btnExit.TabIndex = 1
        Me.btnExit.Text = "&Close Preview"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'C1SLight
        '
        '
        'PBox
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.PBox, "Invoicing_Form_PrScreen.htm#PrScreen_PBox")
        Me.CNetHelpProvider.SetHelpNavigator(Me.PBox, System.Windows.Forms.HelpNavigator.Topic)
        Me.PBox.Location = New System.Drawing.Point(447, 3)
        Me.PBox.Name = "PBox"
        Me.CNetHelpProvider.SetShowHelp(Me.PBox, True)
        Me.PBox.Size = New System.Drawing.Size(114, 33)
        Me.PBox.TabIndex = 437
        Me.PBox.TabStop = False
        Me.PBox.Visible = False
        '
        'C1PInv
        '
        Me.C1PInv.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1PInv, "Invoicing_Form_PrScreen.htm#PrScreen_C1PInv")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1PInv, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1PInv.Location = New System.Drawing.Point(0, 3)
        Me.C1PInv.Name = "C1PInv"
        '
        '
        '
        Me.C1PInv.PreviewOutlineView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1PInv.PreviewOutlineView, "Invoicing_Form_PrScreen.htm#PrScreen_outline")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1PInv.PreviewOutlineView, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1PInv.PreviewOutlineView.LineColor = System.Drawing.Color.Empty
        Me.C1PInv.PreviewOutlineView.Location = New System.Drawing.Point(0, 0)
        Me.C1PInv.PreviewOutlineView.Name = "OutlineView"
        Me.CNetHelpProvider.SetShowHelp(Me.C1PInv.PreviewOutlineView, True)
        Me.C1PInv.PreviewOutlineView.Size = New System.Drawing.Size(165, 648)
        Me.C1PInv.PreviewOutlineView.TabIndex = 0
        '
        '
        '
        Me.C1PInv.PreviewPane.Document = Me.Pdoc
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1PInv.PreviewPane, "Invoicing_Form_PrScreen.htm#PrScreen_previewPane")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1PInv.PreviewPane, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1PInv.PreviewPane.IntegrateExternalTools = True
        Me.CNetHelpProvider.SetShowHelp(Me.C1PInv.PreviewPane, True)
        Me.C1PInv.PreviewPane.TabIndex = 0
        Me.C1PInv.PreviewPane.ZoomMode = C1.Win.C1Preview.ZoomModeEnum.ActualSize
        '
        '
        '
        Me.C1PInv.PreviewTextSearchPanel.Dock = System.Windows.Forms.DockStyle.Right
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1PInv.PreviewTextSearchPanel, "Invoicing_Form_PrScreen.htm#PrScreen_textSearchPanel")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1PInv.PreviewTextSearchPanel, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1PInv.PreviewTextSearchPanel.Location = New System.Drawing.Point(530, 0)
        Me.C1PInv.PreviewTextSearchPanel.MinimumSize = New System.Drawing.Size(200, 240)
        Me.C1PInv.PreviewTextSearchPanel.Name = "PreviewTextSearchPanel"
        Me.CNetHelpProvider.SetShowHelp(Me.C1PInv.PreviewTextSearchPanel, True)
        Me.C1PInv.PreviewTextSearchPanel.Size = New System.Drawing.Size(200, 453)
        Me.C1PInv.PreviewTextSearchPanel.TabIndex = 0
        Me.C1PInv.PreviewTextSearchPanel.Visible = False
        '
        '
        '
        Me.C1PInv.PreviewThumbnailView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1PInv.PreviewThumbnailView, "Invoicing_Form_PrScreen.htm#PrScreen_thumbnails")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1PInv.PreviewThumbnailView, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1PInv.PreviewThumbnailView.Location = New System.Drawing.Point(0, 0)
        Me.C1PInv.PreviewThumbnailView.Name = "ThumbnailView"
        Me.CNetHelpProvider.SetShowHelp(Me.C1PInv.PreviewThumbnailView, True)
        Me.C1PInv.PreviewThumbnailView.Size = New System.Drawing.Size(165, 646)
        Me.C1PInv.PreviewThumbnailView.TabIndex = 0
        Me.C1PInv.PreviewThumbnailView.UseImageAsThumbnail = False
        Me.CNetHelpProvider.SetShowHelp(Me.C1PInv, True)
        Me.C1PInv.Size = New System.Drawing.Size(1136, 721)
        Me.C1PInv.TabIndex = 438
        Me.C1PInv.Text = "Preview"
        '
        'Pdoc
        '
        Me.Pdoc.FontHandling = C1.C1Preview.FontHandling.ConvertToOutlines
        Me.Pdoc.PageLayouts.Default.PageSettings = New C1.C1Preview.C1PageSettings(False, System.Drawing.Printing.PaperKind.Letter, False, "1in", "1in", "1in", "1in")
        '
        'CNetHelpProvider
        '
        Me.CNetHelpProvider.HelpNamespace = "Invoicing.chm"
        '
        'PrScreen
        '
        Me.C1SLight.SetAutoResize(Me, True)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1136, 724)
        Me.Controls.Add(Me.C1PInv)
        Me.Controls.Add(Me.PBox)
        Me.Controls.Add(Me.btnExit)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.CNetHelpProvider.SetHelpKeyword(Me, "Invoicing_Form_PrScreen.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PrScreen"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.WindowsDefaultBounds
        Me.Text = "Print Screen"
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1PInv.PreviewPane, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1PInv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1PInv.ResumeLayout(False)
        Me.C1PInv.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents PBox As System.Windows.Forms.PictureBox
    Friend WithEvents C1PInv As C1.Win.C1Preview.C1PrintPreviewControl
    Friend WithEvents Pdoc As C1.C1Preview.C1PrintDocument
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider
End Class
