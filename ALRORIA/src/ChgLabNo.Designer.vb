<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ChgLabNo
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents btnMerge As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents gbHorvRule As System.Windows.Forms.GroupBox
    Friend WithEvents txtToLabNo As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtFromLabNo As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents lblFromLabNo As System.Windows.Forms.Label
    'Required by Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ChgLabNo))
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.btnMerge = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.gbHorvRule = New System.Windows.Forms.GroupBox()
        Me.txtToLabNo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtFromLabNo = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblFromLabNo = New System.Windows.Forms.Label()
        Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblMsg
        '
        Me.lblMsg.BackColor = System.Drawing.Color.SkyBlue
        Me.lblMsg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMsg.ForeColor = System.Drawing.Color.Red
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblMsg, "Invoicing_Form_ChgLabNo.htm#ChgLabNo_lblMsg")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblMsg, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblMsg.Location = New System.Drawing.Point(440, 40)
        Me.lblMsg.Name = "lblMsg"
        Me.CNetHelpProvider.SetShowHelp(Me.lblMsg, True)
        Me.lblMsg.Size = New System.Drawing.Size(416, 24)
        Me.lblMsg.TabIndex = 237
        Me.lblMsg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblMsg.Visible = False
        '
        'btnMerge
        '
        Me.btnMerge.AccessibleDescription = ""
        Me.btnMerge.AccessibleName = ""
        Me.btnMerge.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnMerge, "Invoicing_Form_ChgLabNo.htm#ChgLabNo_btnMerge")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnMerge, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnMerge.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnMerge.Location = New System.Drawing.Point(245, 81)
        Me.btnMerge.Name = "btnMerge"
        Me.CNetHelpProvider.SetShowHelp(Me.btnMerge, True)
        Me.btnMerge.Size = New System.Drawing.Size(140, 27)
        Me.btnMerge.TabIndex = 2
        Me.btnMerge.Text = "&Change Labour Code"
        Me.btnMerge.UseVisualStyleBackColor = False
        '
        'btnExit
        '
        Me.btnExit.AccessibleDescription = ""
        Me.btnExit.AccessibleName = ""
        Me.btnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnExit, "Invoicing_Form_ChgLabNo.htm#ChgLabNo_btnExit")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnExit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnExit.Location = New System.Drawing.Point(477, 81)
        Me.btnExit.Name = "btnExit"
        Me.CNetHelpProvider.SetShowHelp(Me.btnExit, True)
        Me.btnExit.Size = New System.Drawing.Size(140, 27)
        Me.btnExit.TabIndex = 3
        Me.btnExit.Text = "E&xit"
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'gbHorvRule
        '
        Me.gbHorvRule.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.gbHorvRule, "Invoicing_Form_ChgLabNo.htm#ChgLabNo_gbHorvRule")
        Me.CNetHelpProvider.SetHelpNavigator(Me.gbHorvRule, System.Windows.Forms.HelpNavigator.Topic)
        Me.gbHorvRule.Location = New System.Drawing.Point(0, 72)
        Me.gbHorvRule.Name = "gbHorvRule"
        Me.CNetHelpProvider.SetShowHelp(Me.gbHorvRule, True)
        Me.gbHorvRule.Size = New System.Drawing.Size(866, 2)
        Me.gbHorvRule.TabIndex = 236
        Me.gbHorvRule.TabStop = False
        '
        'txtToLabNo
        '
        Me.txtToLabNo.BackColor = System.Drawing.Color.White
        Me.txtToLabNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtToLabNo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtToLabNo, "Invoicing_Form_ChgLabNo.htm#ChgLabNo_txtToLabNo")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtToLabNo, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtToLabNo.Location = New System.Drawing.Point(208, 40)
        Me.txtToLabNo.MaxLength = 20
        Me.txtToLabNo.Name = "txtToLabNo"
        Me.CNetHelpProvider.SetShowHelp(Me.txtToLabNo, True)
        Me.txtToLabNo.Size = New System.Drawing.Size(224, 21)
        Me.txtToLabNo.TabIndex = 1
        Me.txtToLabNo.Tag = ""
        '
        'Label1
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label1, "Invoicing_Form_ChgLabNo.htm#ChgLabNo_Label1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label1.Location = New System.Drawing.Point(32, 40)
        Me.Label1.Name = "Label1"
        Me.CNetHelpProvider.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(176, 18)
        Me.Label1.TabIndex = 235
        Me.Label1.Text = "To Labour Code:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFromLabNo
        '
        Me.txtFromLabNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtFromLabNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFromLabNo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtFromLabNo, "Invoicing_Form_ChgLabNo.htm#ChgLabNo_txtFromLabNo")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtFromLabNo, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtFromLabNo.Location = New System.Drawing.Point(208, 8)
        Me.txtFromLabNo.MaxLength = 20
        Me.txtFromLabNo.Name = "txtFromLabNo"
        Me.CNetHelpProvider.SetShowHelp(Me.txtFromLabNo, True)
        Me.txtFromLabNo.Size = New System.Drawing.Size(224, 21)
        Me.txtFromLabNo.TabIndex = 0
        Me.txtFromLabNo.Tag = ""
        '
        'Label3
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label3, "Invoicing_Form_ChgLabNo.htm#ChgLabNo_Label3")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label3, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label3.Location = New System.Drawing.Point(32, 8)
        Me.Label3.Name = "Label3"
        Me.CNetHelpProvider.SetShowHelp(Me.Label3, True)
        Me.Label3.Size = New System.Drawing.Size(176, 18)
        Me.Label3.TabIndex = 234
        Me.Label3.Text = "From Labour Code:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFromLabNo
        '
        Me.lblFromLabNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFromLabNo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblFromLabNo, "Invoicing_Form_ChgLabNo.htm#ChgLabNo_lblFromLabNo")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblFromLabNo, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblFromLabNo.Location = New System.Drawing.Point(440, 8)
        Me.lblFromLabNo.Name = "lblFromLabNo"
        Me.CNetHelpProvider.SetShowHelp(Me.lblFromLabNo, True)
        Me.lblFromLabNo.Size = New System.Drawing.Size(416, 20)
        Me.lblFromLabNo.TabIndex = 233
        Me.lblFromLabNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblFromLabNo.UseMnemonic = False
        '
        'CNetHelpProvider
        '
        Me.CNetHelpProvider.HelpNamespace = "Invoicing.chm"
        '
        'C1SLight
        '
        Me.C1SLight.SetAutoResize(Me, True)
        '
        'ChgLabNo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(866, 119)
        Me.Controls.Add(Me.lblMsg)
        Me.Controls.Add(Me.btnMerge)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.gbHorvRule)
        Me.Controls.Add(Me.txtToLabNo)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtFromLabNo)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblFromLabNo)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.CNetHelpProvider.SetHelpKeyword(Me, "Invoicing_Form_ChgLabNo.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ChgLabNo"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Change Labour Code"
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
