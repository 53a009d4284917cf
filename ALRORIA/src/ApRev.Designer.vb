<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ApRev
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnView As System.Windows.Forms.Button
    Friend WithEvents lblVendor As System.Windows.Forms.Label
    Friend WithEvents DbGPayCash As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents btnReverse As System.Windows.Forms.Button
    Friend WithEvents txtSchVendor As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents gbHorvRule As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ApRev))
        Me.btnView = New System.Windows.Forms.Button
        Me.lblVendor = New System.Windows.Forms.Label
        Me.DbGPayCash = New C1.Win.C1TrueDBGrid.C1TrueDBGrid
        Me.BtnExit = New System.Windows.Forms.Button
        Me.btnReverse = New System.Windows.Forms.Button
        Me.txtSchVendor = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.gbHorvRule = New System.Windows.Forms.GroupBox
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider
        Me.btnPrint = New System.Windows.Forms.Button
        CType(Me.DbGPayCash, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnView
        '
        Me.btnView.AccessibleDescription = ""
        Me.btnView.AccessibleName = ""
        Me.btnView.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnView, "Invoicing_Form_ApRev.htm#ApRev_btnView")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnView, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnView.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnView.Location = New System.Drawing.Point(340, 494)
        Me.btnView.Name = "btnView"
        Me.CNetHelpProvider.SetShowHelp(Me.btnView, True)
        Me.btnView.Size = New System.Drawing.Size(100, 27)
        Me.btnView.TabIndex = 3
        Me.btnView.Text = "&View Detail"
        Me.btnView.UseVisualStyleBackColor = False
        '
        'lblVendor
        '
        Me.lblVendor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblVendor, "Invoicing_Form_ApRev.htm#ApRev_lblVendor")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblVendor, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblVendor.Location = New System.Drawing.Point(386, 18)
        Me.lblVendor.Name = "lblVendor"
        Me.CNetHelpProvider.SetShowHelp(Me.lblVendor, True)
        Me.lblVendor.Size = New System.Drawing.Size(475, 20)
        Me.lblVendor.TabIndex = 81
        '
        'DbGPayCash
        '
        Me.DbGPayCash.AllowUpdate = False
        Me.DbGPayCash.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DbGPayCash.Caption = "Payable Payment List"
        Me.DbGPayCash.CaptionHeight = 17
        Me.DbGPayCash.Cursor = System.Windows.Forms.Cursors.Default
        Me.DbGPayCash.ForeColor = System.Drawing.Color.Red
        Me.CNetHelpProvider.SetHelpKeyword(Me.DbGPayCash, "Invoicing_Form_ApRev.htm#ApRev_DbGPayCash")
        Me.CNetHelpProvider.SetHelpNavigator(Me.DbGPayCash, System.Windows.Forms.HelpNavigator.Topic)
        Me.DbGPayCash.Images.Add(CType(resources.GetObject("DbGPayCash.Images"), System.Drawing.Image))
        Me.DbGPayCash.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DbGPayCash.Location = New System.Drawing.Point(12, 70)
        Me.DbGPayCash.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.HighlightRow
        Me.DbGPayCash.Name = "DbGPayCash"
        Me.DbGPayCash.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.DbGPayCash.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.DbGPayCash.PreviewInfo.ZoomFactor = 75
        Me.DbGPayCash.PrintInfo.PageSettings = CType(resources.GetObject("DbGPayCash.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.DbGPayCash.PropBag = resources.GetString("DbGPayCash.PropBag")
        Me.DbGPayCash.RowHeight = 18
        Me.DbGPayCash.RowSubDividerColor = System.Drawing.Color.White
        Me.CNetHelpProvider.SetShowHelp(Me.DbGPayCash, True)
        Me.DbGPayCash.Size = New System.Drawing.Size(896, 409)
        Me.DbGPayCash.TabIndex = 1
        Me.DbGPayCash.Text = "Payable Payment List"
        Me.DbGPayCash.VisualStyle = C1.Win.C1TrueDBGrid.VisualStyle.Office2010Blue
        '
        'BtnExit
        '
        Me.BtnExit.AccessibleDescription = ""
        Me.BtnExit.AccessibleName = ""
        Me.BtnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.BtnExit, "Invoicing_Form_ApRev.htm#ApRev_BtnExit")
        Me.CNetHelpProvider.SetHelpNavigator(Me.BtnExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.BtnExit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnExit.Location = New System.Drawing.Point(714, 494)
        Me.BtnExit.Name = "BtnExit"
        Me.CNetHelpProvider.SetShowHelp(Me.BtnExit, True)
        Me.BtnExit.Size = New System.Drawing.Size(100, 27)
        Me.BtnExit.TabIndex = 5
        Me.BtnExit.Text = "E&xit"
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'btnReverse
        '
        Me.btnReverse.AccessibleDescription = ""
        Me.btnReverse.AccessibleName = ""
        Me.btnReverse.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnReverse, "Invoicing_Form_ApRev.htm#ApRev_btnReverse")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnReverse, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnReverse.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnReverse.Location = New System.Drawing.Point(126, 494)
        Me.btnReverse.Name = "btnReverse"
        Me.CNetHelpProvider.SetShowHelp(Me.btnReverse, True)
        Me.btnReverse.Size = New System.Drawing.Size(135, 27)
        Me.btnReverse.TabIndex = 2
        Me.btnReverse.Text = "&Reverse Highlighted"
        Me.btnReverse.UseVisualStyleBackColor = False
        '
        'txtSchVendor
        '
        Me.txtSchVendor.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtSchVendor, "Invoicing_Form_ApRev.htm#ApRev_txtSchVendor")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtSchVendor, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtSchVendor.Location = New System.Drawing.Point(182, 18)
        Me.txtSchVendor.MaxLength = 20
        Me.txtSchVendor.Name = "txtSchVendor"
        Me.CNetHelpProvider.SetShowHelp(Me.txtSchVendor, True)
        Me.txtSchVendor.Size = New System.Drawing.Size(200, 20)
        Me.txtSchVendor.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label1, "Invoicing_Form_ApRev.htm#ApRev_Label1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label1.Location = New System.Drawing.Point(53, 18)
        Me.Label1.Name = "Label1"
        Me.CNetHelpProvider.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(128, 18)
        Me.Label1.TabIndex = 77
        Me.Label1.Text = "Vendor Code:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'gbHorvRule
        '
        Me.gbHorvRule.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.gbHorvRule, "Invoicing_Form_ApRev.htm#ApRev_gbHorvRule")
        Me.CNetHelpProvider.SetHelpNavigator(Me.gbHorvRule, System.Windows.Forms.HelpNavigator.Topic)
        Me.gbHorvRule.Location = New System.Drawing.Point(0, 55)
        Me.gbHorvRule.Name = "gbHorvRule"
        Me.CNetHelpProvider.SetShowHelp(Me.gbHorvRule, True)
        Me.gbHorvRule.Size = New System.Drawing.Size(916, 2)
        Me.gbHorvRule.TabIndex = 76
        Me.gbHorvRule.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox1, "Invoicing_Form_ApRev.htm#ApRev_GroupBox1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox1, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 485)
        Me.GroupBox1.Name = "GroupBox1"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox1, True)
        Me.GroupBox1.Size = New System.Drawing.Size(916, 2)
        Me.GroupBox1.TabIndex = 82
        Me.GroupBox1.TabStop = False
        '
        'CNetHelpProvider
        '
        Me.CNetHelpProvider.HelpNamespace = "Invoicing.chm"
        '
        'btnPrint
        '
        Me.btnPrint.AccessibleDescription = ""
        Me.btnPrint.AccessibleName = ""
        Me.btnPrint.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnPrint, "Invoicing_Form_ApRev.htm#ApRev_btnView")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnPrint, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnPrint.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnPrint.Location = New System.Drawing.Point(510, 494)
        Me.btnPrint.Name = "btnPrint"
        Me.CNetHelpProvider.SetShowHelp(Me.btnPrint, True)
        Me.btnPrint.Size = New System.Drawing.Size(100, 27)
        Me.btnPrint.TabIndex = 4
        Me.btnPrint.Text = "&Print Paid List"
        Me.btnPrint.UseVisualStyleBackColor = False
        '
        'C1SLight
        '
        Me.C1SLight.SetAutoResize(Me, True)
        '
        'ApRev
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(915, 532)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblVendor)
        Me.Controls.Add(Me.btnView)
        Me.Controls.Add(Me.DbGPayCash)
        Me.Controls.Add(Me.txtSchVendor)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.gbHorvRule)
        Me.Controls.Add(Me.btnReverse)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me, "Invoicing_Form_ApRev.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "ApRev"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Reverse Payable Payment"
        CType(Me.DbGPayCash, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents btnPrint As System.Windows.Forms.Button
End Class
