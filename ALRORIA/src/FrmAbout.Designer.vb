<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbout
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents pbIcon As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents lblCopyright As System.Windows.Forms.Label
    Friend WithEvents lblCodebase As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(frmAbout))
        Me.pbIcon = New System.Windows.Forms.PictureBox()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.lblCopyright = New System.Windows.Forms.Label()
        Me.lblCodebase = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider()
        Me.llEMail = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        CType(Me.pbIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pbIcon
        '
        Me.pbIcon.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CNetHelpProvider.SetHelpKeyword(Me.pbIcon, "Invoicing_Form_frmAbout.htm#frmAbout_pbIcon")
        Me.CNetHelpProvider.SetHelpNavigator(Me.pbIcon, System.Windows.Forms.HelpNavigator.Topic)
        Me.pbIcon.Image = CType(resources.GetObject("pbIcon.Image"), System.Drawing.Image)
        Me.pbIcon.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.pbIcon.InitialImage = CType(resources.GetObject("pbIcon.InitialImage"), System.Drawing.Image)
        Me.pbIcon.Location = New System.Drawing.Point(12, 16)
        Me.pbIcon.Name = "pbIcon"
        Me.CNetHelpProvider.SetShowHelp(Me.pbIcon, True)
        Me.pbIcon.Size = New System.Drawing.Size(168, 141)
        Me.pbIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbIcon.TabIndex = 0
        Me.pbIcon.TabStop = False
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.Linen
        Me.lblTitle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblTitle, "Invoicing_Form_frmAbout.htm#frmAbout_lblTitle")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblTitle, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblTitle.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTitle.Location = New System.Drawing.Point(200, 16)
        Me.lblTitle.Name = "lblTitle"
        Me.CNetHelpProvider.SetShowHelp(Me.lblTitle, True)
        Me.lblTitle.Size = New System.Drawing.Size(360, 23)
        Me.lblTitle.TabIndex = 1
        Me.lblTitle.Text = "Application Title"
        Me.lblTitle.UseMnemonic = False
        '
        'lblVersion
        '
        Me.lblVersion.BackColor = System.Drawing.Color.Linen
        Me.lblVersion.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblVersion, "Invoicing_Form_frmAbout.htm#frmAbout_lblVersion")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblVersion, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblVersion.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblVersion.Location = New System.Drawing.Point(200, 40)
        Me.lblVersion.Name = "lblVersion"
        Me.CNetHelpProvider.SetShowHelp(Me.lblVersion, True)
        Me.lblVersion.Size = New System.Drawing.Size(360, 23)
        Me.lblVersion.TabIndex = 2
        Me.lblVersion.Text = "Application Version"
        Me.lblVersion.UseMnemonic = False
        '
        'lblDescription
        '
        Me.lblDescription.BackColor = System.Drawing.Color.Linen
        Me.lblDescription.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblDescription, "Invoicing_Form_frmAbout.htm#frmAbout_lblDescription")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblDescription, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblDescription.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDescription.Location = New System.Drawing.Point(200, 96)
        Me.lblDescription.Name = "lblDescription"
        Me.CNetHelpProvider.SetShowHelp(Me.lblDescription, True)
        Me.lblDescription.Size = New System.Drawing.Size(360, 46)
        Me.lblDescription.TabIndex = 3
        Me.lblDescription.Text = "Application Description"
        Me.lblDescription.UseMnemonic = False
        '
        'cmdOK
        '
        Me.cmdOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.CNetHelpProvider.SetHelpKeyword(Me.cmdOK, "Invoicing_Form_frmAbout.htm#frmAbout_cmdOK")
        Me.CNetHelpProvider.SetHelpNavigator(Me.cmdOK, System.Windows.Forms.HelpNavigator.Topic)
        Me.cmdOK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdOK.Location = New System.Drawing.Point(592, 120)
        Me.cmdOK.Name = "cmdOK"
        Me.CNetHelpProvider.SetShowHelp(Me.cmdOK, True)
        Me.cmdOK.Size = New System.Drawing.Size(75, 23)
        Me.cmdOK.TabIndex = 4
        Me.cmdOK.Text = "OK"
        '
        'lblCopyright
        '
        Me.lblCopyright.BackColor = System.Drawing.Color.Linen
        Me.lblCopyright.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblCopyright, "Invoicing_Form_frmAbout.htm#frmAbout_lblCopyright")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblCopyright, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblCopyright.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblCopyright.Location = New System.Drawing.Point(200, 64)
        Me.lblCopyright.Name = "lblCopyright"
        Me.CNetHelpProvider.SetShowHelp(Me.lblCopyright, True)
        Me.lblCopyright.Size = New System.Drawing.Size(360, 32)
        Me.lblCopyright.TabIndex = 5
        Me.lblCopyright.Text = "Application Copyright"
        Me.lblCopyright.UseMnemonic = False
        '
        'lblCodebase
        '
        Me.lblCodebase.BackColor = System.Drawing.Color.Linen
        Me.lblCodebase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblCodebase, "Invoicing_Form_frmAbout.htm#frmAbout_lblCodebase")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblCodebase, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblCodebase.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblCodebase.Location = New System.Drawing.Point(200, 152)
        Me.lblCodebase.Name = "lblCodebase"
        Me.CNetHelpProvider.SetShowHelp(Me.lblCodebase, True)
        Me.lblCodebase.Size = New System.Drawing.Size(360, 40)
        Me.lblCodebase.TabIndex = 6
        Me.lblCodebase.Text = "Application Codebase"
        Me.lblCodebase.UseMnemonic = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label1, "Invoicing_Form_frmAbout.htm#frmAbout_Label1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label1.Location = New System.Drawing.Point(12, 192)
        Me.Label1.Name = "Label1"
        Me.CNetHelpProvider.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(706, 61)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = resources.GetString("Label1.Text")
        Me.Label1.UseMnemonic = False
        '
        'CNetHelpProvider
        '
        Me.CNetHelpProvider.HelpNamespace = "Invoicing.chm"
        '
        'llEMail
        '
        Me.llEMail.AutoSize = True
        Me.llEMail.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.llEMail, "Invoicing_Form_FrmInv.htm#FrmInv_llEMail")
        Me.CNetHelpProvider.SetHelpNavigator(Me.llEMail, System.Windows.Forms.HelpNavigator.Topic)
        Me.llEMail.Location = New System.Drawing.Point(97, 263)
        Me.llEMail.Name = "llEMail"
        Me.CNetHelpProvider.SetShowHelp(Me.llEMail, True)
        Me.llEMail.Size = New System.Drawing.Size(219, 16)
        Me.llEMail.TabIndex = 281
        Me.llEMail.TabStop = True
        Me.llEMail.Text = "support@vendor.example"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.LinkLabel1, "Invoicing_Form_FrmInv.htm#FrmInv_llEMail")
        Me.CNetHelpProvider.SetHelpNavigator(Me.LinkLabel1, System.Windows.Forms.HelpNavigator.Topic)
        Me.LinkLabel1.Location = New System.Drawing.Point(341, 263)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.CNetHelpProvider.SetShowHelp(Me.LinkLabel1, True)
        Me.LinkLabel1.Size = New System.Drawing.Size(222, 16)
        Me.LinkLabel1.TabIndex = 282
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "http://www.vendor.example"
        '
        'frmAbout
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.CancelButton = Me.cmdOK
        Me.ClientSize = New System.Drawing.Size(734, 297)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.llEMail)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblCodebase)
        Me.Controls.Add(Me.lblCopyright)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.pbIcon)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.CNetHelpProvider.SetHelpKeyword(Me, "Invoicing_Form_frmAbout.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAbout"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "About Truck Repair Shop Invoicing System ..."
        CType(Me.pbIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents llEMail As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label1 As System.Windows.Forms.Label

End Class
