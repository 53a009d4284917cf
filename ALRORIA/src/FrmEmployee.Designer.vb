<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEmployee
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtSchName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents btnDel As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents txtSchCode As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents gbHorvRule As System.Windows.Forms.GroupBox
    Friend WithEvents DbGEmp As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents btnNotes As System.Windows.Forms.Button
    Friend WithEvents EmpMenu As System.Windows.Forms.MainMenu
    Friend WithEvents mnuEmpPrintNotes As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEmpExit As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEmpHours As System.Windows.Forms.MenuItem
    Friend WithEvents TBarSEmp As System.Windows.Forms.ToolStrip
    Friend WithEvents TBNotes As System.Windows.Forms.ToolStripButton
    Friend WithEvents TBPRINTNOTES As System.Windows.Forms.ToolStripButton
    Friend WithEvents TBHOURS As System.Windows.Forms.ToolStripButton
    Friend WithEvents TBExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuEmpNotes As System.Windows.Forms.MenuItem
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmEmployee))
        Me.btnNotes = New System.Windows.Forms.Button()
        Me.txtSchName = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DbGEmp = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.btnDel = New System.Windows.Forms.Button()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.txtSchCode = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.gbHorvRule = New System.Windows.Forms.GroupBox()
        Me.EmpMenu = New System.Windows.Forms.MainMenu(Me.components)
        Me.mnuEmpNotes = New System.Windows.Forms.MenuItem()
        Me.mnuEmpPrintNotes = New System.Windows.Forms.MenuItem()
        Me.mnuEmpHours = New System.Windows.Forms.MenuItem()
        Me.mnuEmpTime = New System.Windows.Forms.MenuItem()
        Me.mnuEmpExit = New System.Windows.Forms.MenuItem()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.TBarSEmp = New System.Windows.Forms.ToolStrip()
        Me.TBNotes = New System.Windows.Forms.ToolStripButton()
        Me.TBPRINTNOTES = New System.Windows.Forms.ToolStripButton()
        Me.TBHOURS = New System.Windows.Forms.ToolStripButton()
        Me.TBExit = New System.Windows.Forms.ToolStripButton()
        Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider()
        CType(Me.DbGEmp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TBarSEmp.SuspendLayout()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnNotes
        '
        Me.btnNotes.AccessibleDescription = ""
        Me.btnNotes.AccessibleName = ""
        Me.btnNotes.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnNotes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnNotes, "Invoicing_Form_FrmEmployee.htm#FrmEmployee_btnNotes")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnNotes, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnNotes.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnNotes.Location = New System.Drawing.Point(525, 461)
        Me.btnNotes.Name = "btnNotes"
        Me.CNetHelpProvider.SetShowHelp(Me.btnNotes, True)
        Me.btnNotes.Size = New System.Drawing.Size(85, 27)
        Me.btnNotes.TabIndex = 6
        Me.btnNotes.Text = "&Notes"
        Me.btnNotes.UseVisualStyleBackColor = False
        '
        'txtSchName
        '
        Me.txtSchName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtSchName, "Invoicing_Form_FrmEmployee.htm#FrmEmployee_txtSchName")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtSchName, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtSchName.Location = New System.Drawing.Point(598, 48)
        Me.txtSchName.MaxLength = 40
        Me.txtSchName.Name = "txtSchName"
        Me.CNetHelpProvider.SetShowHelp(Me.txtSchName, True)
        Me.txtSchName.Size = New System.Drawing.Size(310, 21)
        Me.txtSchName.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label2, "Invoicing_Form_FrmEmployee.htm#FrmEmployee_Label2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label2, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label2.Location = New System.Drawing.Point(437, 50)
        Me.Label2.Name = "Label2"
        Me.CNetHelpProvider.SetShowHelp(Me.Label2, True)
        Me.Label2.Size = New System.Drawing.Size(165, 18)
        Me.Label2.TabIndex = 80
        Me.Label2.Text = "Search by Last Name:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DbGEmp
        '
        Me.DbGEmp.AllowUpdate = False
        Me.DbGEmp.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DbGEmp.Caption = "Employee List"
        Me.DbGEmp.CaptionHeight = 17
        Me.DbGEmp.Cursor = System.Windows.Forms.Cursors.Default
        Me.DbGEmp.ForeColor = System.Drawing.Color.Red
        Me.CNetHelpProvider.SetHelpKeyword(Me.DbGEmp, "Invoicing_Form_FrmEmployee.htm#FrmEmployee_DbGEmp")
        Me.CNetHelpProvider.SetHelpNavigator(Me.DbGEmp, System.Windows.Forms.HelpNavigator.Topic)
        Me.DbGEmp.Images.Add(CType(resources.GetObject("DbGEmp.Images"), System.Drawing.Image))
        Me.DbGEmp.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DbGEmp.Location = New System.Drawing.Point(9, 91)
        Me.DbGEmp.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.HighlightRow
        Me.DbGEmp.Name = "DbGEmp"
        Me.DbGEmp.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.DbGEmp.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.DbGEmp.PreviewInfo.ZoomFactor = 75.0R
        Me.DbGEmp.PrintInfo.PageSettings = CType(resources.GetObject("DbGEmp.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.DbGEmp.PropBag = resources.GetString("DbGEmp.PropBag")
        Me.DbGEmp.RowHeight = 18
        Me.DbGEmp.RowSubDividerColor = System.Drawing.Color.White
        Me.CNetHelpProvider.SetShowHelp(Me.DbGEmp, True)
        Me.DbGEmp.Size = New System.Drawing.Size(940, 348)
        Me.DbGEmp.TabIndex = 2
        Me.DbGEmp.Text = "Employee List"
        Me.DbGEmp.VisualStyle = C1.Win.C1TrueDBGrid.VisualStyle.Office2010Blue
        '
        'btnBrowse
        '
        Me.btnBrowse.AccessibleDescription = ""
        Me.btnBrowse.AccessibleName = ""
        Me.btnBrowse.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnBrowse.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnBrowse, "Invoicing_Form_FrmEmployee.htm#FrmEmployee_btnBrowse")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnBrowse, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnBrowse.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnBrowse.Location = New System.Drawing.Point(829, 461)
        Me.btnBrowse.Name = "btnBrowse"
        Me.CNetHelpProvider.SetShowHelp(Me.btnBrowse, True)
        Me.btnBrowse.Size = New System.Drawing.Size(85, 27)
        Me.btnBrowse.TabIndex = 8
        Me.btnBrowse.Text = "&View All"
        Me.btnBrowse.UseVisualStyleBackColor = False
        '
        'BtnExit
        '
        Me.BtnExit.AccessibleDescription = ""
        Me.BtnExit.AccessibleName = ""
        Me.BtnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.BtnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.BtnExit, "Invoicing_Form_FrmEmployee.htm#FrmEmployee_BtnExit")
        Me.CNetHelpProvider.SetHelpNavigator(Me.BtnExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.BtnExit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnExit.Location = New System.Drawing.Point(667, 461)
        Me.BtnExit.Name = "BtnExit"
        Me.CNetHelpProvider.SetShowHelp(Me.BtnExit, True)
        Me.BtnExit.Size = New System.Drawing.Size(85, 27)
        Me.BtnExit.TabIndex = 7
        Me.BtnExit.Text = "E&xit"
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'btnDel
        '
        Me.btnDel.AccessibleDescription = ""
        Me.btnDel.AccessibleName = ""
        Me.btnDel.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnDel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnDel, "Invoicing_Form_FrmEmployee.htm#FrmEmployee_btnDel")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnDel, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnDel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDel.Location = New System.Drawing.Point(382, 461)
        Me.btnDel.Name = "btnDel"
        Me.CNetHelpProvider.SetShowHelp(Me.btnDel, True)
        Me.btnDel.Size = New System.Drawing.Size(85, 27)
        Me.btnDel.TabIndex = 5
        Me.btnDel.Text = "&Delete"
        Me.btnDel.UseVisualStyleBackColor = False
        '
        'btnEdit
        '
        Me.btnEdit.AccessibleDescription = ""
        Me.btnEdit.AccessibleName = ""
        Me.btnEdit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnEdit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnEdit, "Invoicing_Form_FrmEmployee.htm#FrmEmployee_btnEdit")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnEdit, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnEdit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnEdit.Location = New System.Drawing.Point(51, 461)
        Me.btnEdit.Name = "btnEdit"
        Me.CNetHelpProvider.SetShowHelp(Me.btnEdit, True)
        Me.btnEdit.Size = New System.Drawing.Size(85, 27)
        Me.btnEdit.TabIndex = 3
        Me.btnEdit.Text = "&Edit"
        Me.btnEdit.UseVisualStyleBackColor = False
        '
        'btnAdd
        '
        Me.btnAdd.AccessibleDescription = ""
        Me.btnAdd.AccessibleName = ""
        Me.btnAdd.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnAdd, "Invoicing_Form_FrmEmployee.htm#FrmEmployee_btnAdd")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnAdd, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnAdd.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnAdd.Location = New System.Drawing.Point(181, 461)
        Me.btnAdd.Name = "btnAdd"
        Me.CNetHelpProvider.SetShowHelp(Me.btnAdd, True)
        Me.btnAdd.Size = New System.Drawing.Size(85, 27)
        Me.btnAdd.TabIndex = 4
        Me.btnAdd.Text = "&Add"
        Me.btnAdd.UseVisualStyleBackColor = False
        '
        'txtSchCode
        '
        Me.txtSchCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtSchCode, "Invoicing_Form_FrmEmployee.htm#FrmEmployee_txtSchCode")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtSchCode, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtSchCode.Location = New System.Drawing.Point(190, 48)
        Me.txtSchCode.MaxLength = 20
        Me.txtSchCode.Name = "txtSchCode"
        Me.CNetHelpProvider.SetShowHelp(Me.txtSchCode, True)
        Me.txtSchCode.Size = New System.Drawing.Size(220, 21)
        Me.txtSchCode.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label1, "Invoicing_Form_FrmEmployee.htm#FrmEmployee_Label1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label1.Location = New System.Drawing.Point(6, 50)
        Me.Label1.Name = "Label1"
        Me.CNetHelpProvider.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(187, 18)
        Me.Label1.TabIndex = 77
        Me.Label1.Text = "Search by Employee ID:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'gbHorvRule
        '
        Me.gbHorvRule.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.gbHorvRule, "Invoicing_Form_FrmEmployee.htm#FrmEmployee_gbHorvRule")
        Me.CNetHelpProvider.SetHelpNavigator(Me.gbHorvRule, System.Windows.Forms.HelpNavigator.Topic)
        Me.gbHorvRule.Location = New System.Drawing.Point(0, 450)
        Me.gbHorvRule.Name = "gbHorvRule"
        Me.CNetHelpProvider.SetShowHelp(Me.gbHorvRule, True)
        Me.gbHorvRule.Size = New System.Drawing.Size(958, 2)
        Me.gbHorvRule.TabIndex = 76
        Me.gbHorvRule.TabStop = False
        '
        'EmpMenu
        '
        Me.EmpMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuEmpNotes, Me.mnuEmpPrintNotes, Me.mnuEmpHours, Me.mnuEmpTime, Me.mnuEmpExit})
        '
        'mnuEmpNotes
        '
        Me.mnuEmpNotes.Index = 0
        Me.mnuEmpNotes.Text = "&Notes"
        '
        'mnuEmpPrintNotes
        '
        Me.mnuEmpPrintNotes.Index = 1
        Me.mnuEmpPrintNotes.Text = "&Print Notes"
        '
        'mnuEmpHours
        '
        Me.mnuEmpHours.Index = 2
        Me.mnuEmpHours.Text = "&View Hours"
        '
        'mnuEmpTime
        '
        Me.mnuEmpTime.Index = 3
        Me.mnuEmpTime.Text = "Employee &Hours"
        '
        'mnuEmpExit
        '
        Me.mnuEmpExit.Index = 4
        Me.mnuEmpExit.Text = "E&xit"
        '
        'TBarSEmp
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.TBarSEmp, "Invoicing_Form_FrmEmployee.htm#FrmEmployee_TBarSEmp")
        Me.CNetHelpProvider.SetHelpNavigator(Me.TBarSEmp, System.Windows.Forms.HelpNavigator.Topic)
        Me.TBarSEmp.ImageScalingSize = New System.Drawing.Size(22, 22)
        Me.TBarSEmp.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TBNotes, Me.TBPRINTNOTES, Me.TBHOURS, Me.TBExit})
        Me.TBarSEmp.Location = New System.Drawing.Point(0, 0)
        Me.TBarSEmp.Name = "TBarSEmp"
        Me.CNetHelpProvider.SetShowHelp(Me.TBarSEmp, True)
        Me.TBarSEmp.Size = New System.Drawing.Size(952, 29)
        Me.TBarSEmp.TabIndex = 171
        '
        'TBNotes
        '
        Me.TBNotes.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TBNotes.Image = CType(resources.GetObject("TBNotes.Image"), System.Drawing.Image)
        Me.TBNotes.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TBNotes.Name = "TBNotes"
        Me.TBNotes.Size = New System.Drawing.Size(26, 26)
        Me.TBNotes.Text = "Notes"
        Me.TBNotes.ToolTipText = "Employee Notes"
        '
        'TBPRINTNOTES
        '
        Me.TBPRINTNOTES.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TBPRINTNOTES.Image = CType(resources.GetObject("TBPRINTNOTES.Image"), System.Drawing.Image)
        Me.TBPRINTNOTES.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TBPRINTNOTES.Name = "TBPRINTNOTES"
        Me.TBPRINTNOTES.Size = New System.Drawing.Size(26, 26)
        Me.TBPRINTNOTES.Text = "Print Notes"
        Me.TBPRINTNOTES.ToolTipText = "Print Notes"
        '
        'TBHOURS
        '
        Me.TBHOURS.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TBHOURS.Image = CType(resources.GetObject("TBHOURS.Image"), System.Drawing.Image)
        Me.TBHOURS.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TBHOURS.Name = "TBHOURS"
        Me.TBHOURS.Size = New System.Drawing.Size(26, 26)
        Me.TBHOURS.Text = "Hours"
        Me.TBHOURS.ToolTipText = "View Hours"
        '
        'TBExit
        '
        Me.TBExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TBExit.Image = CType(resources.GetObject("TBExit.Image"), System.Drawing.Image)
        Me.TBExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TBExit.Name = "TBExit"
        Me.TBExit.Size = New System.Drawing.Size(26, 26)
        Me.TBExit.Text = "Exit"
        Me.TBExit.ToolTipText = "Close and Exit Customer Screen"
        '
        'CNetHelpProvider
        '
        Me.CNetHelpProvider.HelpNamespace = "Invoicing.chm"
        '
        'FrmEmployee
        '
        Me.C1SLight.SetAutoResize(Me, True)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(952, 503)
        Me.Controls.Add(Me.TBarSEmp)
        Me.Controls.Add(Me.txtSchName)
        Me.Controls.Add(Me.btnNotes)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.DbGEmp)
        Me.Controls.Add(Me.txtSchCode)
        Me.Controls.Add(Me.gbHorvRule)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnBrowse)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.btnDel)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me, "Invoicing_Form_FrmEmployee.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Menu = Me.EmpMenu
        Me.Name = "FrmEmployee"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Employees (Staff)"
        CType(Me.DbGEmp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TBarSEmp.ResumeLayout(False)
        Me.TBarSEmp.PerformLayout()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents mnuEmpTime As System.Windows.Forms.MenuItem
End Class
