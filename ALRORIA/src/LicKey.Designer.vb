<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LicKey
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents txtLic1 As System.Windows.Forms.TextBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents gbHorvRule As System.Windows.Forms.GroupBox
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents txtLic2 As System.Windows.Forms.TextBox
    Friend WithEvents txtLic3 As System.Windows.Forms.TextBox
    Friend WithEvents txtLic4 As System.Windows.Forms.TextBox
    Friend WithEvents lblLic As System.Windows.Forms.Label
    Friend WithEvents lblKey As System.Windows.Forms.Label
    Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents lblCode As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LicKey))
        Me.txtLic1 = New System.Windows.Forms.TextBox
        Me.txtLic2 = New System.Windows.Forms.TextBox
        Me.txtLic3 = New System.Windows.Forms.TextBox
        Me.txtLic4 = New System.Windows.Forms.TextBox
        Me.lblCode = New System.Windows.Forms.Label
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.gbHorvRule = New System.Windows.Forms.GroupBox
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblLic = New System.Windows.Forms.Label
        Me.lblKey = New System.Windows.Forms.Label
        Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtLic1
        '
        Me.txtLic1.BackColor = System.Drawing.Color.White
        Me.txtLic1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtLic1, "Invoicing_Form_LicKey.htm#LicKey_txtLic1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtLic1, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtLic1.Location = New System.Drawing.Point(120, 80)
        Me.txtLic1.MaxLength = 4
        Me.txtLic1.Name = "txtLic1"
        Me.CNetHelpProvider.SetShowHelp(Me.txtLic1, True)
        Me.txtLic1.Size = New System.Drawing.Size(72, 20)
        Me.txtLic1.TabIndex = 0
        '
        'txtLic2
        '
        Me.txtLic2.BackColor = System.Drawing.Color.White
        Me.txtLic2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtLic2, "Invoicing_Form_LicKey.htm#LicKey_txtLic2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtLic2, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtLic2.Location = New System.Drawing.Point(200, 80)
        Me.txtLic2.MaxLength = 4
        Me.txtLic2.Name = "txtLic2"
        Me.CNetHelpProvider.SetShowHelp(Me.txtLic2, True)
        Me.txtLic2.Size = New System.Drawing.Size(72, 20)
        Me.txtLic2.TabIndex = 1
        '
        'txtLic3
        '
        Me.txtLic3.BackColor = System.Drawing.Color.White
        Me.txtLic3.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtLic3, "Invoicing_Form_LicKey.htm#LicKey_txtLic3")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtLic3, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtLic3.Location = New System.Drawing.Point(280, 80)
        Me.txtLic3.MaxLength = 4
        Me.txtLic3.Name = "txtLic3"
        Me.CNetHelpProvider.SetShowHelp(Me.txtLic3, True)
        Me.txtLic3.Size = New System.Drawing.Size(72, 20)
        Me.txtLic3.TabIndex = 2
        '
        'txtLic4
        '
        Me.txtLic4.BackColor = System.Drawing.Color.White
        Me.txtLic4.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtLic4, "Invoicing_Form_LicKey.htm#LicKey_txtLic4")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtLic4, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtLic4.Location = New System.Drawing.Point(360, 80)
        Me.txtLic4.MaxLength = 4
        Me.txtLic4.Name = "txtLic4"
        Me.CNetHelpProvider.SetShowHelp(Me.txtLic4, True)
        Me.txtLic4.Size = New System.Drawing.Size(72, 20)
        Me.txtLic4.TabIndex = 3
        '
        'lblCode
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblCode, "Invoicing_Form_LicKey.htm#LicKey_lblCode")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblCode, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblCode.Location = New System.Drawing.Point(0, 80)
        Me.lblCode.Name = "lblCode"
        Me.CNetHelpProvider.SetShowHelp(Me.lblCode, True)
        Me.lblCode.Size = New System.Drawing.Size(120, 16)
        Me.lblCode.TabIndex = 4
        Me.lblCode.Text = "License Key Code:"
        Me.lblCode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnSave
        '
        Me.btnSave.AccessibleDescription = ""
        Me.btnSave.AccessibleName = ""
        Me.btnSave.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnSave, "Invoicing_Form_LicKey.htm#LicKey_btnSave")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnSave, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSave.Location = New System.Drawing.Point(105, 115)
        Me.btnSave.Name = "btnSave"
        Me.CNetHelpProvider.SetShowHelp(Me.btnSave, True)
        Me.btnSave.Size = New System.Drawing.Size(85, 27)
        Me.btnSave.TabIndex = 4
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'btnExit
        '
        Me.btnExit.AccessibleDescription = ""
        Me.btnExit.AccessibleName = ""
        Me.btnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnExit, "Invoicing_Form_LicKey.htm#LicKey_btnExit")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnExit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnExit.Location = New System.Drawing.Point(289, 115)
        Me.btnExit.Name = "btnExit"
        Me.CNetHelpProvider.SetShowHelp(Me.btnExit, True)
        Me.btnExit.Size = New System.Drawing.Size(85, 27)
        Me.btnExit.TabIndex = 5
        Me.btnExit.Text = "E&xit"
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'gbHorvRule
        '
        Me.gbHorvRule.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.gbHorvRule, "Invoicing_Form_LicKey.htm#LicKey_gbHorvRule")
        Me.CNetHelpProvider.SetHelpNavigator(Me.gbHorvRule, System.Windows.Forms.HelpNavigator.Topic)
        Me.gbHorvRule.Location = New System.Drawing.Point(0, 104)
        Me.gbHorvRule.Name = "gbHorvRule"
        Me.CNetHelpProvider.SetShowHelp(Me.gbHorvRule, True)
        Me.gbHorvRule.Size = New System.Drawing.Size(480, 2)
        Me.gbHorvRule.TabIndex = 39
        Me.gbHorvRule.TabStop = False
        '
        'lblLic
        '
        Me.lblLic.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLic.Font = New System.Drawing.Font("Garamond", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLic.ForeColor = System.Drawing.Color.SteelBlue
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblLic, "Invoicing_Form_LicKey.htm#LicKey_lblLic")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblLic, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblLic.Location = New System.Drawing.Point(16, 8)
        Me.lblLic.Name = "lblLic"
        Me.CNetHelpProvider.SetShowHelp(Me.lblLic, True)
        Me.lblLic.Size = New System.Drawing.Size(456, 56)
        Me.lblLic.TabIndex = 40
        Me.lblLic.Text = "License"
        Me.lblLic.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblLic.UseMnemonic = False
        '
        'lblKey
        '
        Me.lblKey.BackColor = System.Drawing.Color.SkyBlue
        Me.lblKey.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblKey.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKey.ForeColor = System.Drawing.Color.Red
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblKey, "Invoicing_Form_LicKey.htm#LicKey_lblKey")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblKey, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblKey.Location = New System.Drawing.Point(144, 72)
        Me.lblKey.Name = "lblKey"
        Me.CNetHelpProvider.SetShowHelp(Me.lblKey, True)
        Me.lblKey.Size = New System.Drawing.Size(224, 24)
        Me.lblKey.TabIndex = 41
        Me.lblKey.Text = "Licensed Product"
        Me.lblKey.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblKey.UseMnemonic = False
        Me.lblKey.Visible = False
        '
        'C1SLight
        '
        Me.CNetHelpProvider.HelpNamespace = "Invoicing.chm"
        Me.C1SLight.SetAutoResize(Me, True)
        '
        'LicKey
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(480, 154)
        Me.Controls.Add(Me.lblKey)
        Me.Controls.Add(Me.lblLic)
        Me.Controls.Add(Me.gbHorvRule)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.lblCode)
        Me.Controls.Add(Me.txtLic4)
        Me.Controls.Add(Me.txtLic3)
        Me.Controls.Add(Me.txtLic2)
        Me.Controls.Add(Me.txtLic1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.CNetHelpProvider.SetHelpKeyword(Me, "Invoicing_Form_LicKey.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "LicKey"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "License Key"
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
