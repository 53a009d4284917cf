<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDecInvent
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmDecInvent))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.gbHorvRule = New System.Windows.Forms.GroupBox()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.btnDel = New System.Windows.Forms.Button()
        Me.txtSchDecal = New System.Windows.Forms.TextBox()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DbGDecals = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtCustName = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.tdbPhone = New C1.Win.C1Input.C1TextBox()
        Me.ChkUnUsed = New System.Windows.Forms.CheckBox()
        Me.txtSchCustCode = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider()
        CType(Me.DbGDecals, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tdbPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox1, "Invoicing_Form_FrmDecInvent.htm#FrmDecInvent_GroupBox1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox1, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 107)
        Me.GroupBox1.Name = "GroupBox1"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox1, True)
        Me.GroupBox1.Size = New System.Drawing.Size(1117, 2)
        Me.GroupBox1.TabIndex = 195
        Me.GroupBox1.TabStop = False
        '
        'gbHorvRule
        '
        Me.gbHorvRule.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.gbHorvRule, "Invoicing_Form_FrmDecInvent.htm#FrmDecInvent_gbHorvRule")
        Me.CNetHelpProvider.SetHelpNavigator(Me.gbHorvRule, System.Windows.Forms.HelpNavigator.Topic)
        Me.gbHorvRule.Location = New System.Drawing.Point(0, 565)
        Me.gbHorvRule.Name = "gbHorvRule"
        Me.CNetHelpProvider.SetShowHelp(Me.gbHorvRule, True)
        Me.gbHorvRule.Size = New System.Drawing.Size(1117, 2)
        Me.gbHorvRule.TabIndex = 192
        Me.gbHorvRule.TabStop = False
        '
        'btnBrowse
        '
        Me.btnBrowse.AccessibleDescription = ""
        Me.btnBrowse.AccessibleName = ""
        Me.btnBrowse.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnBrowse.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnBrowse, "Invoicing_Form_FrmDecInvent.htm#FrmDecInvent_btnBrowse")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnBrowse, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnBrowse.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnBrowse.Location = New System.Drawing.Point(916, 573)
        Me.btnBrowse.Name = "btnBrowse"
        Me.CNetHelpProvider.SetShowHelp(Me.btnBrowse, True)
        Me.btnBrowse.Size = New System.Drawing.Size(85, 27)
        Me.btnBrowse.TabIndex = 10
        Me.btnBrowse.Text = "&View All"
        Me.btnBrowse.UseVisualStyleBackColor = False
        '
        'BtnExit
        '
        Me.BtnExit.AccessibleDescription = ""
        Me.BtnExit.AccessibleName = ""
        Me.BtnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.BtnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.BtnExit, "Invoicing_Form_FrmDecInvent.htm#FrmDecInvent_BtnExit")
        Me.CNetHelpProvider.SetHelpNavigator(Me.BtnExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.BtnExit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnExit.Location = New System.Drawing.Point(726, 573)
        Me.BtnExit.Name = "BtnExit"
        Me.CNetHelpProvider.SetShowHelp(Me.BtnExit, True)
        Me.BtnExit.Size = New System.Drawing.Size(85, 27)
        Me.BtnExit.TabIndex = 9
        Me.BtnExit.Text = "E&xit"
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'btnDel
        '
        Me.btnDel.AccessibleDescription = ""
        Me.btnDel.AccessibleName = ""
        Me.btnDel.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnDel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnDel, "Invoicing_Form_FrmDecInvent.htm#FrmDecInvent_btnDel")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnDel, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnDel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDel.Location = New System.Drawing.Point(527, 573)
        Me.btnDel.Name = "btnDel"
        Me.CNetHelpProvider.SetShowHelp(Me.btnDel, True)
        Me.btnDel.Size = New System.Drawing.Size(85, 27)
        Me.btnDel.TabIndex = 8
        Me.btnDel.Text = "&Delete"
        Me.btnDel.UseVisualStyleBackColor = False
        '
        'txtSchDecal
        '
        Me.txtSchDecal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtSchDecal, "Invoicing_Form_FrmDecInvent.htm#FrmDecInvent_txtSchDecal")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtSchDecal, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtSchDecal.Location = New System.Drawing.Point(838, 21)
        Me.txtSchDecal.MaxLength = 15
        Me.txtSchDecal.Name = "txtSchDecal"
        Me.CNetHelpProvider.SetShowHelp(Me.txtSchDecal, True)
        Me.txtSchDecal.Size = New System.Drawing.Size(150, 20)
        Me.txtSchDecal.TabIndex = 3
        '
        'btnAdd
        '
        Me.btnAdd.AccessibleDescription = ""
        Me.btnAdd.AccessibleName = ""
        Me.btnAdd.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnAdd, "Invoicing_Form_FrmDecInvent.htm#FrmDecInvent_btnAdd")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnAdd, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnAdd.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnAdd.Location = New System.Drawing.Point(299, 573)
        Me.btnAdd.Name = "btnAdd"
        Me.CNetHelpProvider.SetShowHelp(Me.btnAdd, True)
        Me.btnAdd.Size = New System.Drawing.Size(85, 27)
        Me.btnAdd.TabIndex = 7
        Me.btnAdd.Text = "&Add"
        Me.btnAdd.UseVisualStyleBackColor = False
        '
        'btnEdit
        '
        Me.btnEdit.AccessibleDescription = ""
        Me.btnEdit.AccessibleName = ""
        Me.btnEdit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnEdit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnEdit, "Invoicing_Form_FrmDecInvent.htm#FrmDecInvent_btnEdit")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnEdit, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnEdit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnEdit.Location = New System.Drawing.Point(163, 573)
        Me.btnEdit.Name = "btnEdit"
        Me.CNetHelpProvider.SetShowHelp(Me.btnEdit, True)
        Me.btnEdit.Size = New System.Drawing.Size(85, 27)
        Me.btnEdit.TabIndex = 6
        Me.btnEdit.Text = "&Edit"
        Me.btnEdit.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label2, "Invoicing_Form_FrmDecInvent.htm#FrmDecInvent_Label2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label2, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label2.Location = New System.Drawing.Point(691, 21)
        Me.Label2.Name = "Label2"
        Me.CNetHelpProvider.SetShowHelp(Me.Label2, True)
        Me.Label2.Size = New System.Drawing.Size(146, 18)
        Me.Label2.TabIndex = 194
        Me.Label2.Text = "Decal Number:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DbGDecals
        '
        Me.DbGDecals.AllowUpdate = False
        Me.DbGDecals.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DbGDecals.Caption = "Decal List"
        Me.DbGDecals.CaptionHeight = 17
        Me.DbGDecals.Cursor = System.Windows.Forms.Cursors.Default
        Me.DbGDecals.ForeColor = System.Drawing.Color.Red
        Me.CNetHelpProvider.SetHelpKeyword(Me.DbGDecals, "Invoicing_Form_FrmDecInvent.htm#FrmDecInvent_DbGDecals")
        Me.CNetHelpProvider.SetHelpNavigator(Me.DbGDecals, System.Windows.Forms.HelpNavigator.Topic)
        Me.DbGDecals.Images.Add(CType(resources.GetObject("DbGDecals.Images"), System.Drawing.Image))
        Me.DbGDecals.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DbGDecals.Location = New System.Drawing.Point(12, 117)
        Me.DbGDecals.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.HighlightRow
        Me.DbGDecals.Name = "DbGDecals"
        Me.DbGDecals.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.DbGDecals.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.DbGDecals.PreviewInfo.ZoomFactor = 75.0R
        Me.DbGDecals.PrintInfo.PageSettings = CType(resources.GetObject("DbGDecals.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.DbGDecals.PropBag = resources.GetString("DbGDecals.PropBag")
        Me.DbGDecals.RowHeight = 18
        Me.DbGDecals.RowSubDividerColor = System.Drawing.Color.White
        Me.CNetHelpProvider.SetShowHelp(Me.DbGDecals, True)
        Me.DbGDecals.Size = New System.Drawing.Size(1090, 442)
        Me.DbGDecals.TabIndex = 5
        Me.DbGDecals.Text = "Decal List"
        Me.DbGDecals.VisualStyle = C1.Win.C1TrueDBGrid.VisualStyle.Office2010Blue
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label13, "Invoicing_Form_FrmDecInvent.htm#FrmDecInvent_Label13")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label13, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label13.Location = New System.Drawing.Point(67, 69)
        Me.Label13.Name = "Label13"
        Me.CNetHelpProvider.SetShowHelp(Me.Label13, True)
        Me.Label13.Size = New System.Drawing.Size(128, 18)
        Me.Label13.TabIndex = 202
        Me.Label13.Text = "Telephone #:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCustName
        '
        Me.txtCustName.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtCustName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtCustName, "Invoicing_Form_FrmDecInvent.htm#FrmDecInvent_txtCustName")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtCustName, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtCustName.Location = New System.Drawing.Point(196, 21)
        Me.txtCustName.MaxLength = 50
        Me.txtCustName.Name = "txtCustName"
        Me.CNetHelpProvider.SetShowHelp(Me.txtCustName, True)
        Me.txtCustName.Size = New System.Drawing.Size(460, 20)
        Me.txtCustName.TabIndex = 0
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label12, "Invoicing_Form_FrmDecInvent.htm#FrmDecInvent_Label12")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label12, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label12.Location = New System.Drawing.Point(61, 21)
        Me.Label12.Name = "Label12"
        Me.CNetHelpProvider.SetShowHelp(Me.Label12, True)
        Me.Label12.Size = New System.Drawing.Size(135, 18)
        Me.Label12.TabIndex = 201
        Me.Label12.Text = "Customer Name:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tdbPhone
        '
        Me.tdbPhone.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.tdbPhone.DisplayFormat.CustomFormat = "(999) 999-9999"
        Me.tdbPhone.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.CustomFormat
        Me.tdbPhone.DisplayFormat.Inherit = CType(0, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.tdbPhone.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.tdbPhone, "Invoicing_Form_FrmDecInvent.htm#FrmDecInvent_tdbPhone")
        Me.CNetHelpProvider.SetHelpNavigator(Me.tdbPhone, System.Windows.Forms.HelpNavigator.Topic)
        Me.tdbPhone.Location = New System.Drawing.Point(196, 69)
        Me.tdbPhone.Name = "tdbPhone"
        Me.tdbPhone.PreValidation.Inherit = CType(193, C1.Win.C1Input.PreValidationInheritFlags)
        Me.CNetHelpProvider.SetShowHelp(Me.tdbPhone, True)
        Me.tdbPhone.Size = New System.Drawing.Size(145, 20)
        Me.tdbPhone.TabIndex = 2
        Me.tdbPhone.Tag = Nothing
        '
        'ChkUnUsed
        '
        Me.ChkUnUsed.Checked = True
        Me.ChkUnUsed.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkUnUsed, "Invoicing_Form_FrmDecInvent.htm#FrmDecInvent_ChkUnUsed")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkUnUsed, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkUnUsed.Location = New System.Drawing.Point(838, 69)
        Me.ChkUnUsed.Name = "ChkUnUsed"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkUnUsed, True)
        Me.ChkUnUsed.Size = New System.Drawing.Size(206, 18)
        Me.ChkUnUsed.TabIndex = 4
        Me.ChkUnUsed.Text = "Unused Decals Only"
        '
        'txtSchCustCode
        '
        Me.txtSchCustCode.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtSchCustCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtSchCustCode, "Invoicing_Form_FrmDecInvent.htm#FrmDecInvent_txtSchCustCode")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtSchCustCode, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtSchCustCode.Location = New System.Drawing.Point(196, 43)
        Me.txtSchCustCode.MaxLength = 20
        Me.txtSchCustCode.Name = "txtSchCustCode"
        Me.CNetHelpProvider.SetShowHelp(Me.txtSchCustCode, True)
        Me.txtSchCustCode.Size = New System.Drawing.Size(208, 20)
        Me.txtSchCustCode.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label3, "Invoicing_Form_FrmDecInvent.htm#FrmDecInvent_Label3")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label3, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label3.Location = New System.Drawing.Point(61, 43)
        Me.Label3.Name = "Label3"
        Me.CNetHelpProvider.SetShowHelp(Me.Label3, True)
        Me.Label3.Size = New System.Drawing.Size(135, 18)
        Me.Label3.TabIndex = 200
        Me.Label3.Text = "Customer Code:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CNetHelpProvider
        '
        Me.CNetHelpProvider.HelpNamespace = "Invoicing.chm"
        '
        'C1SLight
        '
        Me.C1SLight.SetAutoResize(Me, True)
        '
        'FrmDecInvent
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1114, 613)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtCustName)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.tdbPhone)
        Me.Controls.Add(Me.ChkUnUsed)
        Me.Controls.Add(Me.txtSchCustCode)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.gbHorvRule)
        Me.Controls.Add(Me.btnBrowse)
        Me.Controls.Add(Me.DbGDecals)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.btnDel)
        Me.Controls.Add(Me.txtSchDecal)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.Label2)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.CNetHelpProvider.SetHelpKeyword(Me, "Invoicing_Form_FrmDecInvent.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "FrmDecInvent"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Decal Inventory"
        CType(Me.DbGDecals, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tdbPhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents gbHorvRule As System.Windows.Forms.GroupBox
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents DbGDecals As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents btnDel As System.Windows.Forms.Button
    Friend WithEvents txtSchDecal As System.Windows.Forms.TextBox
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtCustName As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents tdbPhone As C1.Win.C1Input.C1TextBox
    Friend WithEvents ChkUnUsed As System.Windows.Forms.CheckBox
    Friend WithEvents txtSchCustCode As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider
End Class
