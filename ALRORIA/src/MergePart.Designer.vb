<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MergePart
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

    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents btnMerge As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents gbHorvRule As System.Windows.Forms.GroupBox
    Friend WithEvents txtToPartNo As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtFromPartNo As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblFromPartNo As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents lblToPartCode As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MergePart))
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.btnMerge = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.gbHorvRule = New System.Windows.Forms.GroupBox()
        Me.txtToPartNo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtFromPartNo = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblFromPartNo = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblToPartCode = New System.Windows.Forms.Label()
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
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblMsg, "Invoicing_Form_MergePart.htm#MergePart_lblMsg")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblMsg, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblMsg.Location = New System.Drawing.Point(648, 160)
        Me.lblMsg.Name = "lblMsg"
        Me.CNetHelpProvider.SetShowHelp(Me.lblMsg, True)
        Me.lblMsg.Size = New System.Drawing.Size(216, 40)
        Me.lblMsg.TabIndex = 237
        Me.lblMsg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblMsg.Visible = False
        '
        'btnMerge
        '
        Me.btnMerge.AccessibleDescription = ""
        Me.btnMerge.AccessibleName = ""
        Me.btnMerge.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnMerge, "Invoicing_Form_MergePart.htm#MergePart_btnMerge")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnMerge, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnMerge.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnMerge.Location = New System.Drawing.Point(232, 160)
        Me.btnMerge.Name = "btnMerge"
        Me.CNetHelpProvider.SetShowHelp(Me.btnMerge, True)
        Me.btnMerge.Size = New System.Drawing.Size(120, 27)
        Me.btnMerge.TabIndex = 2
        Me.btnMerge.Text = "&Merge Part Code"
        Me.btnMerge.UseVisualStyleBackColor = False
        '
        'btnExit
        '
        Me.btnExit.AccessibleDescription = ""
        Me.btnExit.AccessibleName = ""
        Me.btnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnExit, "Invoicing_Form_MergePart.htm#MergePart_btnExit")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnExit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnExit.Location = New System.Drawing.Point(464, 160)
        Me.btnExit.Name = "btnExit"
        Me.CNetHelpProvider.SetShowHelp(Me.btnExit, True)
        Me.btnExit.Size = New System.Drawing.Size(120, 27)
        Me.btnExit.TabIndex = 3
        Me.btnExit.Text = "E&xit"
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'gbHorvRule
        '
        Me.gbHorvRule.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.gbHorvRule, "Invoicing_Form_MergePart.htm#MergePart_gbHorvRule")
        Me.CNetHelpProvider.SetHelpNavigator(Me.gbHorvRule, System.Windows.Forms.HelpNavigator.Topic)
        Me.gbHorvRule.Location = New System.Drawing.Point(0, 144)
        Me.gbHorvRule.Name = "gbHorvRule"
        Me.CNetHelpProvider.SetShowHelp(Me.gbHorvRule, True)
        Me.gbHorvRule.Size = New System.Drawing.Size(874, 2)
        Me.gbHorvRule.TabIndex = 236
        Me.gbHorvRule.TabStop = False
        '
        'txtToPartNo
        '
        Me.txtToPartNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtToPartNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtToPartNo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtToPartNo, "Invoicing_Form_MergePart.htm#MergePart_txtToPartNo")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtToPartNo, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtToPartNo.Location = New System.Drawing.Point(192, 112)
        Me.txtToPartNo.MaxLength = 20
        Me.txtToPartNo.Name = "txtToPartNo"
        Me.CNetHelpProvider.SetShowHelp(Me.txtToPartNo, True)
        Me.txtToPartNo.Size = New System.Drawing.Size(224, 21)
        Me.txtToPartNo.TabIndex = 1
        Me.txtToPartNo.Tag = ""
        '
        'Label1
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label1, "Invoicing_Form_MergePart.htm#MergePart_Label1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label1.Location = New System.Drawing.Point(16, 112)
        Me.Label1.Name = "Label1"
        Me.CNetHelpProvider.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(176, 22)
        Me.Label1.TabIndex = 235
        Me.Label1.Text = "Merge To Part Code:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFromPartNo
        '
        Me.txtFromPartNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtFromPartNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFromPartNo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtFromPartNo, "Invoicing_Form_MergePart.htm#MergePart_txtFromPartNo")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtFromPartNo, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtFromPartNo.Location = New System.Drawing.Point(192, 80)
        Me.txtFromPartNo.MaxLength = 20
        Me.txtFromPartNo.Name = "txtFromPartNo"
        Me.CNetHelpProvider.SetShowHelp(Me.txtFromPartNo, True)
        Me.txtFromPartNo.Size = New System.Drawing.Size(224, 21)
        Me.txtFromPartNo.TabIndex = 0
        Me.txtFromPartNo.Tag = ""
        '
        'Label3
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label3, "Invoicing_Form_MergePart.htm#MergePart_Label3")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label3, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label3.Location = New System.Drawing.Point(16, 80)
        Me.Label3.Name = "Label3"
        Me.CNetHelpProvider.SetShowHelp(Me.Label3, True)
        Me.Label3.Size = New System.Drawing.Size(176, 22)
        Me.Label3.TabIndex = 234
        Me.Label3.Text = "From Part Code:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFromPartNo
        '
        Me.lblFromPartNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFromPartNo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblFromPartNo, "Invoicing_Form_MergePart.htm#MergePart_lblFromPartNo")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblFromPartNo, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblFromPartNo.Location = New System.Drawing.Point(424, 80)
        Me.lblFromPartNo.Name = "lblFromPartNo"
        Me.CNetHelpProvider.SetShowHelp(Me.lblFromPartNo, True)
        Me.lblFromPartNo.Size = New System.Drawing.Size(416, 20)
        Me.lblFromPartNo.TabIndex = 233
        Me.lblFromPartNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblFromPartNo.UseMnemonic = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.SkyBlue
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label2, "Invoicing_Form_MergePart.htm#MergePart_Label2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label2, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label2.Location = New System.Drawing.Point(48, 8)
        Me.Label2.Name = "Label2"
        Me.CNetHelpProvider.SetShowHelp(Me.Label2, True)
        Me.Label2.Size = New System.Drawing.Size(768, 56)
        Me.Label2.TabIndex = 238
        Me.Label2.Text = resources.GetString("Label2.Text")
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblToPartCode
        '
        Me.lblToPartCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblToPartCode.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblToPartCode, "Invoicing_Form_MergePart.htm#MergePart_lblToPartCode")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblToPartCode, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblToPartCode.Location = New System.Drawing.Point(424, 112)
        Me.lblToPartCode.Name = "lblToPartCode"
        Me.CNetHelpProvider.SetShowHelp(Me.lblToPartCode, True)
        Me.lblToPartCode.Size = New System.Drawing.Size(416, 20)
        Me.lblToPartCode.TabIndex = 239
        Me.lblToPartCode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblToPartCode.UseMnemonic = False
        '
        'C1SLight
        '
        Me.CNetHelpProvider.HelpNamespace = "Invoicing.chm"
        Me.C1SLight.SetAutoResize(Me, True)
        '
        'MergePart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(874, 207)
        Me.Controls.Add(Me.lblToPartCode)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblMsg)
        Me.Controls.Add(Me.btnMerge)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.gbHorvRule)
        Me.Controls.Add(Me.txtToPartNo)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtFromPartNo)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblFromPartNo)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.CNetHelpProvider.SetHelpKeyword(Me, "Invoicing_Form_MergePart.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "MergePart"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Merge Inventory Part Records"
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
