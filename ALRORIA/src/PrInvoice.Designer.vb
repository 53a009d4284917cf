Partial Class PrInvoice
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents Pdoc As C1.C1Preview.C1PrintDocument
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents ChkPrintNotes As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Private components As System.ComponentModel.IContainer
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnPreview As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents GBLine As System.Windows.Forms.GroupBox
    Friend WithEvents ChkMech As System.Windows.Forms.CheckBox
    Friend WithEvents ChkOutstanding As System.Windows.Forms.CheckBox
    Friend WithEvents ChkAccounting As System.Windows.Forms.CheckBox
    Friend WithEvents ChkOffice As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCustomer As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents btnEMail As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PrInvoice))
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnPreview = New System.Windows.Forms.Button
        Me.BtnExit = New System.Windows.Forms.Button
        Me.GBLine = New System.Windows.Forms.GroupBox
        Me.ChkMech = New System.Windows.Forms.CheckBox
        Me.ChkOutstanding = New System.Windows.Forms.CheckBox
        Me.ChkAccounting = New System.Windows.Forms.CheckBox
        Me.ChkOffice = New System.Windows.Forms.CheckBox
        Me.ChkCustomer = New System.Windows.Forms.CheckBox
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnEMail = New System.Windows.Forms.Button
        Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider
        Me.ChkPrintNotes = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Pdoc = New C1.C1Preview.C1PrintDocument
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pdoc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnPrint
        '
        Me.btnPrint.AccessibleDescription = ""
        Me.btnPrint.AccessibleName = ""
        Me.btnPrint.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnPrint, "Invoicing_Form_PrInvoice.htm#PrInvoice_btnPrint")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnPrint, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnPrint.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnPrint.Location = New System.Drawing.Point(61, 299)
        Me.btnPrint.Name = "btnPrint"
        Me.CNetHelpProvider.SetShowHelp(Me.btnPrint, True)
        Me.btnPrint.Size = New System.Drawing.Size(80, 27)
        Me.btnPrint.TabIndex = 7
        Me.btnPrint.Text = "&Print"
        Me.btnPrint.UseVisualStyleBackColor = False
        '
        'btnPreview
        '
        Me.btnPreview.AccessibleDescription = ""
        Me.btnPreview.AccessibleName = ""
        Me.btnPreview.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnPreview, "Invoicing_Form_PrInvoice.htm#PrInvoice_btnPreview")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnPreview, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnPreview.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnPreview.Location = New System.Drawing.Point(202, 299)
        Me.btnPreview.Name = "btnPreview"
        Me.CNetHelpProvider.SetShowHelp(Me.btnPreview, True)
        Me.btnPreview.Size = New System.Drawing.Size(80, 27)
        Me.btnPreview.TabIndex = 8
        Me.btnPreview.Text = "P&review"
        Me.btnPreview.UseVisualStyleBackColor = False
        '
        'BtnExit
        '
        Me.BtnExit.AccessibleDescription = ""
        Me.BtnExit.AccessibleName = ""
        Me.BtnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.BtnExit, "Invoicing_Form_PrInvoice.htm#PrInvoice_BtnExit")
        Me.CNetHelpProvider.SetHelpNavigator(Me.BtnExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.BtnExit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnExit.Location = New System.Drawing.Point(523, 299)
        Me.BtnExit.Name = "BtnExit"
        Me.CNetHelpProvider.SetShowHelp(Me.BtnExit, True)
        Me.BtnExit.Size = New System.Drawing.Size(80, 27)
        Me.BtnExit.TabIndex = 10
        Me.BtnExit.Text = "E&xit"
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'GBLine
        '
        Me.GBLine.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.GBLine, "Invoicing_Form_PrInvoice.htm#PrInvoice_GBLine")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GBLine, System.Windows.Forms.HelpNavigator.Topic)
        Me.GBLine.Location = New System.Drawing.Point(0, 291)
        Me.GBLine.Name = "GBLine"
        Me.CNetHelpProvider.SetShowHelp(Me.GBLine, True)
        Me.GBLine.Size = New System.Drawing.Size(675, 2)
        Me.GBLine.TabIndex = 89
        Me.GBLine.TabStop = False
        '
        'ChkMech
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkMech, "Invoicing_Form_PrInvoice.htm#PrInvoice_ChkMech")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkMech, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkMech.Location = New System.Drawing.Point(144, 125)
        Me.ChkMech.Name = "ChkMech"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkMech, True)
        Me.ChkMech.Size = New System.Drawing.Size(263, 19)
        Me.ChkMech.TabIndex = 4
        Me.ChkMech.Text = "Print Serviced by Technicians "
        '
        'ChkOutstanding
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkOutstanding, "Invoicing_Form_PrInvoice.htm#PrInvoice_ChkOutstanding")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkOutstanding, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkOutstanding.Location = New System.Drawing.Point(144, 93)
        Me.ChkOutstanding.Name = "ChkOutstanding"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkOutstanding, True)
        Me.ChkOutstanding.Size = New System.Drawing.Size(328, 19)
        Me.ChkOutstanding.TabIndex = 3
        Me.ChkOutstanding.Text = "Print Total Outstanding Balance for Customer"
        '
        'ChkAccounting
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkAccounting, "Invoicing_Form_PrInvoice.htm#PrInvoice_ChkAccounting")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkAccounting, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkAccounting.Location = New System.Drawing.Point(144, 69)
        Me.ChkAccounting.Name = "ChkAccounting"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkAccounting, True)
        Me.ChkAccounting.Size = New System.Drawing.Size(208, 19)
        Me.ChkAccounting.TabIndex = 2
        Me.ChkAccounting.Text = "Accounting Copy"
        '
        'ChkOffice
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkOffice, "Invoicing_Form_PrInvoice.htm#PrInvoice_ChkOffice")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkOffice, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkOffice.Location = New System.Drawing.Point(144, 45)
        Me.ChkOffice.Name = "ChkOffice"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkOffice, True)
        Me.ChkOffice.Size = New System.Drawing.Size(208, 19)
        Me.ChkOffice.TabIndex = 1
        Me.ChkOffice.Text = "Office Copy"
        '
        'ChkCustomer
        '
        Me.ChkCustomer.Checked = True
        Me.ChkCustomer.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkCustomer, "Invoicing_Form_PrInvoice.htm#PrInvoice_ChkCustomer")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkCustomer, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkCustomer.Location = New System.Drawing.Point(144, 21)
        Me.ChkCustomer.Name = "ChkCustomer"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkCustomer, True)
        Me.ChkCustomer.Size = New System.Drawing.Size(208, 19)
        Me.ChkCustomer.TabIndex = 0
        Me.ChkCustomer.Text = "Customer Copy"
        '
        'btnEMail
        '
        Me.btnEMail.AccessibleDescription = ""
        Me.btnEMail.AccessibleName = ""
        Me.btnEMail.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnEMail, "Invoicing_Form_PrInvoice.htm#PrInvoice_btnEMail")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnEMail, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnEMail.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnEMail.Location = New System.Drawing.Point(365, 299)
        Me.btnEMail.Name = "btnEMail"
        Me.CNetHelpProvider.SetShowHelp(Me.btnEMail, True)
        Me.btnEMail.Size = New System.Drawing.Size(80, 27)
        Me.btnEMail.TabIndex = 9
        Me.btnEMail.Text = "E-&Mail"
        Me.btnEMail.UseVisualStyleBackColor = False
        '
        'txtNotes
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtNotes, "Invoicing_Form_PrInvoice.htm#PrInvoice_txtNotes")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtNotes, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtNotes.Location = New System.Drawing.Point(144, 208)
        Me.txtNotes.MaxLength = 200
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.CNetHelpProvider.SetShowHelp(Me.txtNotes, True)
        Me.txtNotes.Size = New System.Drawing.Size(503, 77)
        Me.txtNotes.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label2, "Invoicing_Form_PrInvoice.htm#PrInvoice_Label2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label2, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label2.Location = New System.Drawing.Point(54, 236)
        Me.Label2.Name = "Label2"
        Me.CNetHelpProvider.SetShowHelp(Me.Label2, True)
        Me.Label2.Size = New System.Drawing.Size(84, 18)
        Me.Label2.TabIndex = 92
        Me.Label2.Text = "Notes:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CNetHelpProvider
        '
        Me.CNetHelpProvider.HelpNamespace = "Invoicing.chm"
        '
        'ChkPrintNotes
        '
        Me.ChkPrintNotes.Checked = True
        Me.ChkPrintNotes.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkPrintNotes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkPrintNotes, "")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkPrintNotes, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkPrintNotes.Location = New System.Drawing.Point(144, 159)
        Me.ChkPrintNotes.Name = "ChkPrintNotes"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkPrintNotes, True)
        Me.ChkPrintNotes.Size = New System.Drawing.Size(263, 19)
        Me.ChkPrintNotes.TabIndex = 5
        Me.ChkPrintNotes.Text = "Print Notes"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox1, "Invoicing_Form_PrInvoice.htm#PrInvoice_GBLine")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox1, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 195)
        Me.GroupBox1.Name = "GroupBox1"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox1, True)
        Me.GroupBox1.Size = New System.Drawing.Size(675, 2)
        Me.GroupBox1.TabIndex = 94
        Me.GroupBox1.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox2, "Invoicing_Form_PrInvoice.htm#PrInvoice_GBLine")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox2, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox2.Location = New System.Drawing.Point(0, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox2, True)
        Me.GroupBox2.Size = New System.Drawing.Size(675, 2)
        Me.GroupBox2.TabIndex = 95
        Me.GroupBox2.TabStop = False
        '
        'Pdoc
        '
        Me.Pdoc.DocumentInfo.Creator = "C1Reports Engine version 2.6.20112.54405"
        '
        'PrInvoice
        '
        Me.C1SLight.SetAutoResize(Me, True)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightBlue
        Me.ClientSize = New System.Drawing.Size(671, 337)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ChkPrintNotes)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.btnEMail)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnPreview)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.GBLine)
        Me.Controls.Add(Me.ChkMech)
        Me.Controls.Add(Me.ChkOutstanding)
        Me.Controls.Add(Me.ChkAccounting)
        Me.Controls.Add(Me.ChkOffice)
        Me.Controls.Add(Me.ChkCustomer)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.CNetHelpProvider.SetHelpKeyword(Me, "Invoicing_Form_PrInvoice.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PrInvoice"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Print Invoice"
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pdoc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
