<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PrInspect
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PrInspect))
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnPreview = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.DbGInspect = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.btnRemove = New System.Windows.Forms.Button()
        Me.DBGSel = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.btnMove = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.btnEMail = New System.Windows.Forms.Button()
        Me.Pdoc = New C1.C1Preview.C1PrintDocument()
        CType(Me.DbGInspect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DBGSel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnPrint
        '
        Me.btnPrint.AccessibleDescription = ""
        Me.btnPrint.AccessibleName = ""
        Me.btnPrint.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnPrint.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnPrint.Location = New System.Drawing.Point(973, 379)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(85, 27)
        Me.btnPrint.TabIndex = 4
        Me.btnPrint.Text = "&Print"
        Me.btnPrint.UseVisualStyleBackColor = False
        '
        'btnPreview
        '
        Me.btnPreview.AccessibleDescription = ""
        Me.btnPreview.AccessibleName = ""
        Me.btnPreview.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnPreview.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnPreview.Location = New System.Drawing.Point(973, 436)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(85, 27)
        Me.btnPreview.TabIndex = 5
        Me.btnPreview.Text = "P&review"
        Me.btnPreview.UseVisualStyleBackColor = False
        '
        'BtnExit
        '
        Me.BtnExit.AccessibleDescription = ""
        Me.BtnExit.AccessibleName = ""
        Me.BtnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.BtnExit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnExit.Location = New System.Drawing.Point(973, 541)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(85, 27)
        Me.BtnExit.TabIndex = 7
        Me.BtnExit.Text = "E&xit"
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'DbGInspect
        '
        Me.DbGInspect.AllowUpdate = False
        Me.DbGInspect.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DbGInspect.Caption = "Vehicle Inspection List"
        Me.DbGInspect.CaptionHeight = 17
        Me.DbGInspect.Cursor = System.Windows.Forms.Cursors.Default
        Me.DbGInspect.ForeColor = System.Drawing.Color.Red
        Me.DbGInspect.GroupByCaption = "Drag a column header here to group by that column"
        Me.DbGInspect.Images.Add(CType(resources.GetObject("DbGInspect.Images"), System.Drawing.Image))
        Me.DbGInspect.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DbGInspect.Location = New System.Drawing.Point(1, 12)
        Me.DbGInspect.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.HighlightRow
        Me.DbGInspect.Name = "DbGInspect"
        Me.DbGInspect.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.DbGInspect.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.DbGInspect.PreviewInfo.ZoomFactor = 75.0R
        Me.DbGInspect.PrintInfo.PageSettings = CType(resources.GetObject("DbGInspect.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.DbGInspect.RowHeight = 18
        Me.DbGInspect.RowSubDividerColor = System.Drawing.Color.White
        Me.DbGInspect.Size = New System.Drawing.Size(1095, 278)
        Me.DbGInspect.TabIndex = 0
        Me.DbGInspect.Text = "Vehicle Inspection List"
        Me.DbGInspect.PropBag = resources.GetString("DbGInspect.PropBag")
        '
        'btnRemove
        '
        Me.btnRemove.Location = New System.Drawing.Point(350, 617)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(137, 28)
        Me.btnRemove.TabIndex = 3
        Me.btnRemove.Text = "&Remove Selected"
        Me.btnRemove.UseVisualStyleBackColor = True
        '
        'DBGSel
        '
        Me.DBGSel.AllowDelete = True
        Me.DBGSel.AllowUpdate = False
        Me.DBGSel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DBGSel.Caption = "Inspection Print List"
        Me.DBGSel.CaptionHeight = 17
        Me.DBGSel.Cursor = System.Windows.Forms.Cursors.Default
        Me.DBGSel.ForeColor = System.Drawing.Color.Red
        Me.DBGSel.GroupByCaption = "Drag a column header here to group by that column"
        Me.DBGSel.Images.Add(CType(resources.GetObject("DBGSel.Images"), System.Drawing.Image))
        Me.DBGSel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DBGSel.Location = New System.Drawing.Point(12, 345)
        Me.DBGSel.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.HighlightRow
        Me.DBGSel.Name = "DBGSel"
        Me.DBGSel.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.DBGSel.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.DBGSel.PreviewInfo.ZoomFactor = 75.0R
        Me.DBGSel.PrintInfo.PageSettings = CType(resources.GetObject("DBGSel.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.DBGSel.RowHeight = 18
        Me.DBGSel.RowSubDividerColor = System.Drawing.Color.White
        Me.DBGSel.Size = New System.Drawing.Size(880, 266)
        Me.DBGSel.TabIndex = 2
        Me.DBGSel.Text = "Inspection Print List"
        Me.DBGSel.PropBag = resources.GetString("DBGSel.PropBag")
        '
        'btnMove
        '
        Me.btnMove.Location = New System.Drawing.Point(441, 294)
        Me.btnMove.Name = "btnMove"
        Me.btnMove.Size = New System.Drawing.Size(136, 27)
        Me.btnMove.TabIndex = 1
        Me.btnMove.Text = "&Move Selected"
        Me.btnMove.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Gray
        Me.GroupBox1.Location = New System.Drawing.Point(0, 325)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1103, 2)
        Me.GroupBox1.TabIndex = 171
        Me.GroupBox1.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Gray
        Me.GroupBox2.Location = New System.Drawing.Point(0, 659)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1103, 2)
        Me.GroupBox2.TabIndex = 172
        Me.GroupBox2.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Gray
        Me.GroupBox3.Location = New System.Drawing.Point(898, 325)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(2, 335)
        Me.GroupBox3.TabIndex = 173
        Me.GroupBox3.TabStop = False
        '
        'btnEMail
        '
        Me.btnEMail.AccessibleDescription = ""
        Me.btnEMail.AccessibleName = ""
        Me.btnEMail.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnEMail.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnEMail.Location = New System.Drawing.Point(973, 491)
        Me.btnEMail.Name = "btnEMail"
        Me.btnEMail.Size = New System.Drawing.Size(85, 27)
        Me.btnEMail.TabIndex = 6
        Me.btnEMail.Text = "E-&Mail"
        Me.btnEMail.UseVisualStyleBackColor = False
        '
        'Pdoc
        '
        Me.Pdoc.DocumentInfo.Creator = "C1Reports Engine version 2.6.20111.54306"
        Me.Pdoc.PageLayouts.Default.PageSettings = New C1.C1Preview.C1PageSettings(False, System.Drawing.Printing.PaperKind.Letter, False, "1in", "1in", "1in", "1in", System.Drawing.Printing.PaperSourceKind.Upper, 0, Nothing, System.Drawing.Printing.PrinterResolutionKind.Custom, 0, 0)
        Me.Pdoc.TagsInputDialogClass = Nothing
        '
        'PrInspect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1100, 674)
        Me.Controls.Add(Me.btnEMail)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnMove)
        Me.Controls.Add(Me.btnRemove)
        Me.Controls.Add(Me.DBGSel)
        Me.Controls.Add(Me.DbGInspect)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnPreview)
        Me.Controls.Add(Me.BtnExit)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PrInspect"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Print User Defined Vehicle Inspection"
        CType(Me.DbGInspect, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DBGSel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnPreview As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents DbGInspect As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents btnRemove As System.Windows.Forms.Button
    Friend WithEvents DBGSel As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents btnMove As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents btnEMail As System.Windows.Forms.Button
    Friend WithEvents Pdoc As C1.C1Preview.C1PrintDocument
End Class
