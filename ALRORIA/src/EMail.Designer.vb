<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EMail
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
    Friend WithEvents txtEMailTo As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtFrom As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtSubject As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtAttach As System.Windows.Forms.TextBox
    Friend WithEvents btnEmail As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents GBLine As System.Windows.Forms.GroupBox
    Friend WithEvents txtMessage As System.Windows.Forms.TextBox
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EMail))
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtEMailTo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtFrom = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtSubject = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtMessage = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtAttach = New System.Windows.Forms.TextBox()
        Me.btnEmail = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.GBLine = New System.Windows.Forms.GroupBox()
        Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtCc1 = New System.Windows.Forms.TextBox()
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtEMailTo
        '
        Me.txtEMailTo.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtEMailTo, "Invoicing_Form_EMail.htm#EMail_txtEMailTo")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtEMailTo, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtEMailTo.Location = New System.Drawing.Point(176, 16)
        Me.txtEMailTo.MaxLength = 80
        Me.txtEMailTo.Name = "txtEMailTo"
        Me.CNetHelpProvider.SetShowHelp(Me.txtEMailTo, True)
        Me.txtEMailTo.Size = New System.Drawing.Size(400, 21)
        Me.txtEMailTo.TabIndex = 0
        '
        'Label1
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label1, "Invoicing_Form_EMail.htm#EMail_Label1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label1.Location = New System.Drawing.Point(24, 16)
        Me.Label1.Name = "Label1"
        Me.CNetHelpProvider.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(152, 18)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "E-Mail To:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label2, "Invoicing_Form_EMail.htm#EMail_Label2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label2, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label2.Location = New System.Drawing.Point(24, 102)
        Me.Label2.Name = "Label2"
        Me.CNetHelpProvider.SetShowHelp(Me.Label2, True)
        Me.Label2.Size = New System.Drawing.Size(152, 18)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "From E-Mail Address:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFrom
        '
        Me.txtFrom.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtFrom, "Invoicing_Form_EMail.htm#EMail_txtFrom")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtFrom, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtFrom.Location = New System.Drawing.Point(176, 102)
        Me.txtFrom.MaxLength = 80
        Me.txtFrom.Name = "txtFrom"
        Me.CNetHelpProvider.SetShowHelp(Me.txtFrom, True)
        Me.txtFrom.Size = New System.Drawing.Size(400, 21)
        Me.txtFrom.TabIndex = 2
        '
        'Label3
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label3, "Invoicing_Form_EMail.htm#EMail_Label3")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label3, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label3.Location = New System.Drawing.Point(48, 174)
        Me.Label3.Name = "Label3"
        Me.CNetHelpProvider.SetShowHelp(Me.Label3, True)
        Me.Label3.Size = New System.Drawing.Size(128, 18)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Subject:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSubject
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtSubject, "Invoicing_Form_EMail.htm#EMail_txtSubject")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtSubject, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtSubject.Location = New System.Drawing.Point(176, 174)
        Me.txtSubject.MaxLength = 100
        Me.txtSubject.Name = "txtSubject"
        Me.CNetHelpProvider.SetShowHelp(Me.txtSubject, True)
        Me.txtSubject.Size = New System.Drawing.Size(520, 21)
        Me.txtSubject.TabIndex = 4
        '
        'Label4
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label4, "Invoicing_Form_EMail.htm#EMail_Label4")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label4, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label4.Location = New System.Drawing.Point(48, 206)
        Me.Label4.Name = "Label4"
        Me.CNetHelpProvider.SetShowHelp(Me.Label4, True)
        Me.Label4.Size = New System.Drawing.Size(128, 20)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Message:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMessage
        '
        Me.txtMessage.AcceptsReturn = True
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtMessage, "Invoicing_Form_EMail.htm#EMail_txtMessage")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtMessage, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtMessage.Location = New System.Drawing.Point(176, 206)
        Me.txtMessage.Multiline = True
        Me.txtMessage.Name = "txtMessage"
        Me.txtMessage.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.CNetHelpProvider.SetShowHelp(Me.txtMessage, True)
        Me.txtMessage.Size = New System.Drawing.Size(608, 280)
        Me.txtMessage.TabIndex = 5
        '
        'Label5
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label5, "Invoicing_Form_EMail.htm#EMail_Label5")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label5, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label5.Location = New System.Drawing.Point(24, 142)
        Me.Label5.Name = "Label5"
        Me.CNetHelpProvider.SetShowHelp(Me.Label5, True)
        Me.Label5.Size = New System.Drawing.Size(152, 18)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Attachment:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAttach
        '
        Me.txtAttach.BackColor = System.Drawing.Color.White
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtAttach, "Invoicing_Form_EMail.htm#EMail_txtAttach")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtAttach, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtAttach.Location = New System.Drawing.Point(176, 142)
        Me.txtAttach.MaxLength = 80
        Me.txtAttach.Name = "txtAttach"
        Me.txtAttach.ReadOnly = True
        Me.CNetHelpProvider.SetShowHelp(Me.txtAttach, True)
        Me.txtAttach.Size = New System.Drawing.Size(400, 21)
        Me.txtAttach.TabIndex = 3
        '
        'btnEmail
        '
        Me.btnEmail.AccessibleDescription = ""
        Me.btnEmail.AccessibleName = ""
        Me.btnEmail.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnEmail, "Invoicing_Form_EMail.htm#EMail_btnEmail")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnEmail, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnEmail.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnEmail.Location = New System.Drawing.Point(245, 505)
        Me.btnEmail.Name = "btnEmail"
        Me.CNetHelpProvider.SetShowHelp(Me.btnEmail, True)
        Me.btnEmail.Size = New System.Drawing.Size(85, 27)
        Me.btnEmail.TabIndex = 6
        Me.btnEmail.Text = "&Send"
        Me.btnEmail.UseVisualStyleBackColor = False
        '
        'BtnExit
        '
        Me.BtnExit.AccessibleDescription = ""
        Me.BtnExit.AccessibleName = ""
        Me.BtnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.BtnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.BtnExit, "Invoicing_Form_EMail.htm#EMail_BtnExit")
        Me.CNetHelpProvider.SetHelpNavigator(Me.BtnExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.BtnExit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnExit.Location = New System.Drawing.Point(448, 505)
        Me.BtnExit.Name = "BtnExit"
        Me.CNetHelpProvider.SetShowHelp(Me.BtnExit, True)
        Me.BtnExit.Size = New System.Drawing.Size(85, 27)
        Me.BtnExit.TabIndex = 7
        Me.BtnExit.Text = "E&xit"
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'GBLine
        '
        Me.GBLine.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.GBLine, "Invoicing_Form_EMail.htm#EMail_GBLine")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GBLine, System.Windows.Forms.HelpNavigator.Topic)
        Me.GBLine.Location = New System.Drawing.Point(0, 494)
        Me.GBLine.Name = "GBLine"
        Me.CNetHelpProvider.SetShowHelp(Me.GBLine, True)
        Me.GBLine.Size = New System.Drawing.Size(798, 2)
        Me.GBLine.TabIndex = 93
        Me.GBLine.TabStop = False
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.LightBlue
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label6, "Invoicing_Form_EMail.htm#EMail_Label6")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label6, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label6.Location = New System.Drawing.Point(24, 43)
        Me.Label6.Name = "Label6"
        Me.CNetHelpProvider.SetShowHelp(Me.Label6, True)
        Me.Label6.Size = New System.Drawing.Size(152, 18)
        Me.Label6.TabIndex = 95
        Me.Label6.Text = "Cc:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCc1
        '
        Me.txtCc1.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtCc1, "Invoicing_Form_EMail.htm#EMail_txtCc1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtCc1, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtCc1.Location = New System.Drawing.Point(176, 43)
        Me.txtCc1.MaxLength = 200
        Me.txtCc1.Multiline = True
        Me.txtCc1.Name = "txtCc1"
        Me.CNetHelpProvider.SetShowHelp(Me.txtCc1, True)
        Me.txtCc1.Size = New System.Drawing.Size(606, 53)
        Me.txtCc1.TabIndex = 1
        '
        'CNetHelpProvider
        '
        Me.CNetHelpProvider.HelpNamespace = "Invoicing.chm"
        '
        'EMail
        '
        Me.C1SLight.SetAutoResize(Me, True)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightBlue
        Me.ClientSize = New System.Drawing.Size(794, 539)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtCc1)
        Me.Controls.Add(Me.btnEmail)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.GBLine)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtAttach)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtMessage)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtSubject)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtFrom)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtEMailTo)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.CNetHelpProvider.SetHelpKeyword(Me, "Invoicing_Form_EMail.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EMail"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "E-Mail"
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtCc1 As System.Windows.Forms.TextBox
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider
End Class
