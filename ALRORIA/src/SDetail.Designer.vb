<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SDetail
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SDetail))
        Me.tpEnd = New System.Windows.Forms.DateTimePicker()
        Me.tpStart = New System.Windows.Forms.DateTimePicker()
        Me.dpEnd = New System.Windows.Forms.DateTimePicker()
        Me.dpStart = New System.Windows.Forms.DateTimePicker()
        Me.lblEnd = New System.Windows.Forms.Label()
        Me.lblStart = New System.Windows.Forms.Label()
        Me.gbHorvRule = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCustId = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtUnitNo = New System.Windows.Forms.TextBox()
        Me.lblCustName = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.SyraLioHelpProvider = New System.Windows.Forms.HelpProvider()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tpEnd
        '
        Me.tpEnd.CustomFormat = "hh:mm:tt"
        Me.tpEnd.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.tpEnd, "Invoicing_Form_SDetail.htm#SDetail_tpEnd")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.tpEnd, System.Windows.Forms.HelpNavigator.Topic)
        Me.tpEnd.Location = New System.Drawing.Point(273, 39)
        Me.tpEnd.Name = "tpEnd"
        Me.SyraLioHelpProvider.SetShowHelp(Me.tpEnd, True)
        Me.tpEnd.ShowUpDown = True
        Me.tpEnd.Size = New System.Drawing.Size(88, 20)
        Me.tpEnd.TabIndex = 3
        Me.tpEnd.Value = New Date(2010, 11, 9, 0, 0, 0, 0)
        '
        'tpStart
        '
        Me.tpStart.CustomFormat = "hh:mm:tt"
        Me.tpStart.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.tpStart, "Invoicing_Form_SDetail.htm#SDetail_tpStart")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.tpStart, System.Windows.Forms.HelpNavigator.Topic)
        Me.tpStart.Location = New System.Drawing.Point(273, 12)
        Me.tpStart.Name = "tpStart"
        Me.SyraLioHelpProvider.SetShowHelp(Me.tpStart, True)
        Me.tpStart.ShowUpDown = True
        Me.tpStart.Size = New System.Drawing.Size(88, 20)
        Me.tpStart.TabIndex = 1
        Me.tpStart.Value = New Date(2010, 11, 9, 0, 0, 0, 0)
        '
        'dpEnd
        '
        Me.dpEnd.CustomFormat = "MM/dd/yyy"
        Me.dpEnd.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.dpEnd, "Invoicing_Form_SDetail.htm#SDetail_dpEnd")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.dpEnd, System.Windows.Forms.HelpNavigator.Topic)
        Me.dpEnd.Location = New System.Drawing.Point(116, 39)
        Me.dpEnd.Name = "dpEnd"
        Me.SyraLioHelpProvider.SetShowHelp(Me.dpEnd, True)
        Me.dpEnd.Size = New System.Drawing.Size(151, 20)
        Me.dpEnd.TabIndex = 2
        '
        'dpStart
        '
        Me.dpStart.CustomFormat = "MM/dd/yyy"
        Me.dpStart.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.dpStart, "Invoicing_Form_SDetail.htm#SDetail_dpStart")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.dpStart, System.Windows.Forms.HelpNavigator.Topic)
        Me.dpStart.Location = New System.Drawing.Point(116, 12)
        Me.dpStart.Name = "dpStart"
        Me.SyraLioHelpProvider.SetShowHelp(Me.dpStart, True)
        Me.dpStart.Size = New System.Drawing.Size(151, 20)
        Me.dpStart.TabIndex = 0
        '
        'lblEnd
        '
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblEnd, "Invoicing_Form_SDetail.htm#SDetail_lblEnd")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblEnd, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblEnd.Location = New System.Drawing.Point(30, 39)
        Me.lblEnd.Name = "lblEnd"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblEnd, True)
        Me.lblEnd.Size = New System.Drawing.Size(84, 18)
        Me.lblEnd.TabIndex = 9
        Me.lblEnd.Text = "End Time:"
        Me.lblEnd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblStart
        '
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblStart, "Invoicing_Form_SDetail.htm#SDetail_lblStart")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblStart, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblStart.Location = New System.Drawing.Point(30, 12)
        Me.lblStart.Name = "lblStart"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblStart, True)
        Me.lblStart.Size = New System.Drawing.Size(84, 18)
        Me.lblStart.TabIndex = 6
        Me.lblStart.Text = "Start Time:"
        Me.lblStart.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'gbHorvRule
        '
        Me.gbHorvRule.BackColor = System.Drawing.Color.Gray
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.gbHorvRule, "Invoicing_Form_SDetail.htm#SDetail_gbHorvRule")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.gbHorvRule, System.Windows.Forms.HelpNavigator.Topic)
        Me.gbHorvRule.Location = New System.Drawing.Point(0, 65)
        Me.gbHorvRule.Name = "gbHorvRule"
        Me.SyraLioHelpProvider.SetShowHelp(Me.gbHorvRule, True)
        Me.gbHorvRule.Size = New System.Drawing.Size(752, 2)
        Me.gbHorvRule.TabIndex = 77
        Me.gbHorvRule.TabStop = False
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label4, "Invoicing_Form_SDetail.htm#SDetail_Label4")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label4, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label4.Location = New System.Drawing.Point(8, 122)
        Me.Label4.Name = "Label4"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label4, True)
        Me.Label4.Size = New System.Drawing.Size(108, 18)
        Me.Label4.TabIndex = 177
        Me.Label4.Text = "Description:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDescription
        '
        Me.txtDescription.AcceptsReturn = True
        Me.txtDescription.BackColor = System.Drawing.Color.White
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtDescription, "Invoicing_Form_SDetail.htm#SDetail_txtDescription")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtDescription, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtDescription.Location = New System.Drawing.Point(116, 73)
        Me.txtDescription.MaxLength = 500
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtDescription, True)
        Me.txtDescription.Size = New System.Drawing.Size(622, 182)
        Me.txtDescription.TabIndex = 4
        Me.txtDescription.Tag = "DESCRIPTION"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label1, "Invoicing_Form_SDetail.htm#SDetail_Label1")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label1.Location = New System.Drawing.Point(7, 271)
        Me.Label1.Name = "Label1"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(108, 18)
        Me.Label1.TabIndex = 181
        Me.Label1.Text = "Customer Code:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCustId
        '
        Me.txtCustId.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtCustId.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCustId.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtCustId, "Invoicing_Form_SDetail.htm#SDetail_txtCustId")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtCustId, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtCustId.Location = New System.Drawing.Point(116, 271)
        Me.txtCustId.MaxLength = 20
        Me.txtCustId.Name = "txtCustId"
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtCustId, True)
        Me.txtCustId.Size = New System.Drawing.Size(208, 20)
        Me.txtCustId.TabIndex = 5
        Me.txtCustId.Tag = "CUSTID"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label2, "Invoicing_Form_SDetail.htm#SDetail_Label2")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label2, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label2.Location = New System.Drawing.Point(7, 297)
        Me.Label2.Name = "Label2"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label2, True)
        Me.Label2.Size = New System.Drawing.Size(108, 18)
        Me.Label2.TabIndex = 183
        Me.Label2.Text = "Unit Number:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUnitNo
        '
        Me.txtUnitNo.BackColor = System.Drawing.Color.White
        Me.txtUnitNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUnitNo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtUnitNo, "Invoicing_Form_SDetail.htm#SDetail_txtUnitNo")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtUnitNo, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtUnitNo.Location = New System.Drawing.Point(116, 297)
        Me.txtUnitNo.MaxLength = 15
        Me.txtUnitNo.Name = "txtUnitNo"
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtUnitNo, True)
        Me.txtUnitNo.Size = New System.Drawing.Size(151, 20)
        Me.txtUnitNo.TabIndex = 6
        Me.txtUnitNo.Tag = "UNITNO"
        '
        'lblCustName
        '
        Me.lblCustName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCustName.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblCustName, "Invoicing_Form_SDetail.htm#SDetail_lblCustName")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblCustName, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblCustName.Location = New System.Drawing.Point(330, 271)
        Me.lblCustName.Name = "lblCustName"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblCustName, True)
        Me.lblCustName.Size = New System.Drawing.Size(416, 20)
        Me.lblCustName.TabIndex = 202
        Me.lblCustName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCustName.UseMnemonic = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Gray
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox1, "Invoicing_Form_SDetail.htm#SDetail_GroupBox1")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox1, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 323)
        Me.GroupBox1.Name = "GroupBox1"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox1, True)
        Me.GroupBox1.Size = New System.Drawing.Size(752, 2)
        Me.GroupBox1.TabIndex = 203
        Me.GroupBox1.TabStop = False
        '
        'btnDelete
        '
        Me.btnDelete.AccessibleDescription = ""
        Me.btnDelete.AccessibleName = ""
        Me.btnDelete.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnDelete, "Invoicing_Form_SDetail.htm#SDetail_btnDelete")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnDelete, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnDelete.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDelete.Location = New System.Drawing.Point(342, 335)
        Me.btnDelete.Name = "btnDelete"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnDelete, True)
        Me.btnDelete.Size = New System.Drawing.Size(85, 27)
        Me.btnDelete.TabIndex = 8
        Me.btnDelete.Text = "&Delete"
        Me.btnDelete.UseVisualStyleBackColor = False
        '
        'btnSave
        '
        Me.btnSave.AccessibleDescription = ""
        Me.btnSave.AccessibleName = ""
        Me.btnSave.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnSave, "Invoicing_Form_SDetail.htm#SDetail_btnSave")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnSave, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSave.Location = New System.Drawing.Point(142, 335)
        Me.btnSave.Name = "btnSave"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnSave, True)
        Me.btnSave.Size = New System.Drawing.Size(85, 27)
        Me.btnSave.TabIndex = 7
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'btnExit
        '
        Me.btnExit.AccessibleDescription = ""
        Me.btnExit.AccessibleName = ""
        Me.btnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnExit, "Invoicing_Form_SDetail.htm#SDetail_btnExit")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnExit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnExit.Location = New System.Drawing.Point(550, 335)
        Me.btnExit.Name = "btnExit"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnExit, True)
        Me.btnExit.Size = New System.Drawing.Size(85, 27)
        Me.btnExit.TabIndex = 9
        Me.btnExit.Text = "E&xit"
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'SyraLioHelpProvider
        '
        Me.SyraLioHelpProvider.HelpNamespace = "Invoicing.chm"
        '
        'SDetail
        '
        Me.C1SLight.SetAutoResize(Me, True)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(750, 373)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblCustName)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtUnitNo)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtCustId)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.gbHorvRule)
        Me.Controls.Add(Me.tpEnd)
        Me.Controls.Add(Me.tpStart)
        Me.Controls.Add(Me.dpEnd)
        Me.Controls.Add(Me.dpStart)
        Me.Controls.Add(Me.lblEnd)
        Me.Controls.Add(Me.lblStart)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.SyraLioHelpProvider.SetHelpKeyword(Me, "Invoicing_Form_SDetail.htm")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "SDetail"
        Me.SyraLioHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Appointment Detail"
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents tpEnd As System.Windows.Forms.DateTimePicker
    Private WithEvents tpStart As System.Windows.Forms.DateTimePicker
    Private WithEvents dpEnd As System.Windows.Forms.DateTimePicker
    Private WithEvents dpStart As System.Windows.Forms.DateTimePicker
    Private WithEvents lblEnd As System.Windows.Forms.Label
    Private WithEvents lblStart As System.Windows.Forms.Label
    Friend WithEvents gbHorvRule As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCustId As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtUnitNo As System.Windows.Forms.TextBox
    Friend WithEvents lblCustName As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents SyraLioHelpProvider As System.Windows.Forms.HelpProvider

End Class
