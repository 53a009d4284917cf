<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PrPayRec
	Inherits System.Windows.Forms.Form

	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	Friend WithEvents Pdoc As C1.C1Preview.C1PrintDocument
	Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight
	Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider
	Private components As System.ComponentModel.IContainer
	Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
	Friend WithEvents PBox As System.Windows.Forms.PictureBox
	Friend WithEvents btnPrint As System.Windows.Forms.Button
	Friend WithEvents btnPreview As System.Windows.Forms.Button
	Friend WithEvents BtnExit As System.Windows.Forms.Button
	Friend WithEvents btnEMail As System.Windows.Forms.Button

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PrPayRec))
		Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
		Me.PBox = New System.Windows.Forms.PictureBox
		Me.btnPrint = New System.Windows.Forms.Button
		Me.btnPreview = New System.Windows.Forms.Button
		Me.BtnExit = New System.Windows.Forms.Button
		Me.btnEMail = New System.Windows.Forms.Button
		Me.Pdoc = New C1.C1Preview.C1PrintDocument
		Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
		Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider
		CType(Me.PBox, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Pdoc, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'PBox
		'
		Me.CNetHelpProvider.SetHelpKeyword(Me.PBox, "Invoicing_Form_PrPayRec.htm#PrPayRec_PBox")
		Me.CNetHelpProvider.SetHelpNavigator(Me.PBox, System.Windows.Forms.HelpNavigator.Topic)
		Me.PBox.Location = New System.Drawing.Point(8, 128)
		Me.PBox.Name = "PBox"
		Me.CNetHelpProvider.SetShowHelp(Me.PBox, True)
		Me.PBox.Size = New System.Drawing.Size(40, 32)
		Me.PBox.TabIndex = 102
		Me.PBox.TabStop = False
		Me.PBox.Visible = False
		'
		'btnPrint
		'
		Me.btnPrint.AccessibleDescription = ""
		Me.btnPrint.AccessibleName = ""
		Me.btnPrint.BackColor = System.Drawing.SystemColors.ButtonHighlight
		Me.btnPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CNetHelpProvider.SetHelpKeyword(Me.btnPrint, "Invoicing_Form_PrPayRec.htm#PrPayRec_btnPrint")
		Me.CNetHelpProvider.SetHelpNavigator(Me.btnPrint, System.Windows.Forms.HelpNavigator.Topic)
		Me.btnPrint.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.btnPrint.Location = New System.Drawing.Point(42, 5)
		Me.btnPrint.Name = "btnPrint"
		Me.CNetHelpProvider.SetShowHelp(Me.btnPrint, True)
		Me.btnPrint.Size = New System.Drawing.Size(75, 27)
		Me.btnPrint.TabIndex = 0
		Me.btnPrint.Text = "&Print"
		Me.btnPrint.UseVisualStyleBackColor = False
		'
		'btnPreview
		'
		Me.btnPreview.AccessibleDescription = ""
		Me.btnPreview.AccessibleName = ""
		Me.btnPreview.BackColor = System.Drawing.SystemColors.ButtonHighlight
		Me.btnPreview.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CNetHelpProvider.SetHelpKeyword(Me.btnPreview, "Invoicing_Form_PrPayRec.htm#PrPayRec_btnPreview")
		Me.CNetHelpProvider.SetHelpNavigator(Me.btnPreview, System.Windows.Forms.HelpNavigator.Topic)
		Me.btnPreview.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.btnPreview.Location = New System.Drawing.Point(42, 49)
		Me.btnPreview.Name = "btnPreview"
		Me.CNetHelpProvider.SetShowHelp(Me.btnPreview, True)
		Me.btnPreview.Size = New System.Drawing.Size(75, 27)
		Me.btnPreview.TabIndex = 1
		Me.btnPreview.Text = "P&review"
		Me.btnPreview.UseVisualStyleBackColor = False
		'
		'BtnExit
		'
		Me.BtnExit.AccessibleDescription = ""
		Me.BtnExit.AccessibleName = ""
		Me.BtnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
		Me.BtnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CNetHelpProvider.SetHelpKeyword(Me.BtnExit, "Invoicing_Form_PrPayRec.htm#PrPayRec_BtnExit")
		Me.CNetHelpProvider.SetHelpNavigator(Me.BtnExit, System.Windows.Forms.HelpNavigator.Topic)
		Me.BtnExit.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.BtnExit.Location = New System.Drawing.Point(42, 133)
		Me.BtnExit.Name = "BtnExit"
		Me.CNetHelpProvider.SetShowHelp(Me.BtnExit, True)
		Me.BtnExit.Size = New System.Drawing.Size(75, 27)
		Me.BtnExit.TabIndex = 3
		Me.BtnExit.Text = "E&xit"
		Me.BtnExit.UseVisualStyleBackColor = False
		'
		'btnEMail
		'
		Me.btnEMail.AccessibleDescription = ""
		Me.btnEMail.AccessibleName = ""
		Me.btnEMail.BackColor = System.Drawing.SystemColors.ButtonHighlight
		Me.btnEMail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CNetHelpProvider.SetHelpKeyword(Me.btnEMail, "Invoicing_Form_PrPayRec.htm#PrPayRec_btnEMail")
		Me.CNetHelpProvider.SetHelpNavigator(Me.btnEMail, System.Windows.Forms.HelpNavigator.Topic)
		Me.btnEMail.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.btnEMail.Location = New System.Drawing.Point(42, 91)
		Me.btnEMail.Name = "btnEMail"
		Me.CNetHelpProvider.SetShowHelp(Me.btnEMail, True)
		Me.btnEMail.Size = New System.Drawing.Size(75, 27)
		Me.btnEMail.TabIndex = 2
		Me.btnEMail.Text = "E-&Mail"
		Me.btnEMail.UseVisualStyleBackColor = False
		'
		'CNetHelpProvider
		'
		Me.CNetHelpProvider.HelpNamespace = "Invoicing.chm"
		'
		'C1SLight
		'
		Me.C1SLight.SetAutoResize(Me, True)
		'
		'PrPayRec
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.Color.LightBlue
		Me.ClientSize = New System.Drawing.Size(161, 172)
		Me.Controls.Add(Me.btnEMail)
		Me.Controls.Add(Me.PBox)
		Me.Controls.Add(Me.btnPrint)
		Me.Controls.Add(Me.btnPreview)
		Me.Controls.Add(Me.BtnExit)
		Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
		Me.CNetHelpProvider.SetHelpKeyword(Me, "Invoicing_Form_PrPayRec.htm")
		Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.KeyPreview = True
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "PrPayRec"
		Me.CNetHelpProvider.SetShowHelp(Me, True)
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Print Payment Receipt"
		CType(Me.PBox, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Pdoc, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub

End Class
