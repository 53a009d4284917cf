Partial Class ReIndex
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReIndex))
        Me.ChkInvoice = New System.Windows.Forms.CheckBox()
        Me.txtInvoiceDate = New System.Windows.Forms.TextBox()
        Me.txtInvoiceUser = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ChkInvPart = New System.Windows.Forms.CheckBox()
        Me.chkCustomer = New System.Windows.Forms.CheckBox()
        Me.ChkInvLab = New System.Windows.Forms.CheckBox()
        Me.ChkCashCust = New System.Windows.Forms.CheckBox()
        Me.ChkLabour = New System.Windows.Forms.CheckBox()
        Me.ChkParts = New System.Windows.Forms.CheckBox()
        Me.ChkEstimate = New System.Windows.Forms.CheckBox()
        Me.ChkEstPart = New System.Windows.Forms.CheckBox()
        Me.ChkEstLab = New System.Windows.Forms.CheckBox()
        Me.ChkStaff = New System.Windows.Forms.CheckBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.ChkInAdj = New System.Windows.Forms.CheckBox()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.ChkTrans = New System.Windows.Forms.CheckBox()
        Me.TxtTransDate = New System.Windows.Forms.TextBox()
        Me.txtTransUser = New System.Windows.Forms.TextBox()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.ChkCash = New System.Windows.Forms.CheckBox()
        Me.ChkPaytype = New System.Windows.Forms.CheckBox()
        Me.ChkPassWd = New System.Windows.Forms.CheckBox()
        Me.txtInvPartUser = New System.Windows.Forms.TextBox()
        Me.txtCustomerUser = New System.Windows.Forms.TextBox()
        Me.txtInvLabUser = New System.Windows.Forms.TextBox()
        Me.txtCashCustUser = New System.Windows.Forms.TextBox()
        Me.txtLabourUser = New System.Windows.Forms.TextBox()
        Me.txtPartsUser = New System.Windows.Forms.TextBox()
        Me.txtEstimateUser = New System.Windows.Forms.TextBox()
        Me.txtEstPartUser = New System.Windows.Forms.TextBox()
        Me.txtEstLabUser = New System.Windows.Forms.TextBox()
        Me.txtInAdjUser = New System.Windows.Forms.TextBox()
        Me.txtStaffUser = New System.Windows.Forms.TextBox()
        Me.txtCashUser = New System.Windows.Forms.TextBox()
        Me.txtPayTypeUser = New System.Windows.Forms.TextBox()
        Me.TxtPasswdUser = New System.Windows.Forms.TextBox()
        Me.TxtInvPartDate = New System.Windows.Forms.TextBox()
        Me.txtCustomerDate = New System.Windows.Forms.TextBox()
        Me.txtInvLabDate = New System.Windows.Forms.TextBox()
        Me.txtCashCustDate = New System.Windows.Forms.TextBox()
        Me.txtLabourDate = New System.Windows.Forms.TextBox()
        Me.txtPartsDate = New System.Windows.Forms.TextBox()
        Me.txtEstimateDate = New System.Windows.Forms.TextBox()
        Me.txtEstPartDate = New System.Windows.Forms.TextBox()
        Me.txtEstLabDate = New System.Windows.Forms.TextBox()
        Me.txtInAdjDate = New System.Windows.Forms.TextBox()
        Me.txtStaffDate = New System.Windows.Forms.TextBox()
        Me.txtCashDate = New System.Windows.Forms.TextBox()
        Me.txtPayTypeDate = New System.Windows.Forms.TextBox()
        Me.txtPassWdDate = New System.Windows.Forms.TextBox()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.btnIndex = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.PBar = New System.Windows.Forms.ProgressBar()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ChkDeposit = New System.Windows.Forms.CheckBox()
        Me.txtDepositDate = New System.Windows.Forms.TextBox()
        Me.txtDepositUser = New System.Windows.Forms.TextBox()
        Me.ChkVendor = New System.Windows.Forms.CheckBox()
        Me.txtVendorDate = New System.Windows.Forms.TextBox()
        Me.txtVendorUser = New System.Windows.Forms.TextBox()
        Me.ChkPayable = New System.Windows.Forms.CheckBox()
        Me.txtPayableDate = New System.Windows.Forms.TextBox()
        Me.txtPayableUser = New System.Windows.Forms.TextBox()
        Me.ChkPayCash = New System.Windows.Forms.CheckBox()
        Me.ChkApType = New System.Windows.Forms.CheckBox()
        Me.txtPayCashDate = New System.Windows.Forms.TextBox()
        Me.txtApTypeDate = New System.Windows.Forms.TextBox()
        Me.txtPayCashUser = New System.Windows.Forms.TextBox()
        Me.txtApTypeUser = New System.Windows.Forms.TextBox()
        Me.ChkWorder = New System.Windows.Forms.CheckBox()
        Me.txtWorderDate = New System.Windows.Forms.TextBox()
        Me.txtWorderUser = New System.Windows.Forms.TextBox()
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.GroupBox20 = New System.Windows.Forms.GroupBox()
        Me.ChkPO = New System.Windows.Forms.CheckBox()
        Me.txtPODate = New System.Windows.Forms.TextBox()
        Me.txtPOUser = New System.Windows.Forms.TextBox()
        Me.ChkIns = New System.Windows.Forms.CheckBox()
        Me.txtInsDate = New System.Windows.Forms.TextBox()
        Me.txtInsUser = New System.Windows.Forms.TextBox()
        Me.ChkPartRet = New System.Windows.Forms.CheckBox()
        Me.txtPartRetDate = New System.Windows.Forms.TextBox()
        Me.txtPartRetUser = New System.Windows.Forms.TextBox()
        Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.SyraLioHelpProvider = New System.Windows.Forms.HelpProvider()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ChkInvoice
        '
        Me.ChkInvoice.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ChkInvoice.Checked = True
        Me.ChkInvoice.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkInvoice.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.ChkInvoice, "Invoicing_Form_ReIndex.htm#ReIndex_ChkInvoice")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.ChkInvoice, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkInvoice.Location = New System.Drawing.Point(8, 24)
        Me.ChkInvoice.Name = "ChkInvoice"
        Me.SyraLioHelpProvider.SetShowHelp(Me.ChkInvoice, True)
        Me.ChkInvoice.Size = New System.Drawing.Size(176, 22)
        Me.ChkInvoice.TabIndex = 0
        Me.ChkInvoice.Text = "Invoice Header File"
        Me.ChkInvoice.UseVisualStyleBackColor = False
        '
        'txtInvoiceDate
        '
        Me.txtInvoiceDate.BackColor = System.Drawing.Color.White
        Me.txtInvoiceDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtInvoiceDate, "Invoicing_Form_ReIndex.htm#ReIndex_txtInvoiceDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtInvoiceDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtInvoiceDate.Location = New System.Drawing.Point(208, 24)
        Me.txtInvoiceDate.Name = "txtInvoiceDate"
        Me.txtInvoiceDate.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtInvoiceDate, True)
        Me.txtInvoiceDate.Size = New System.Drawing.Size(120, 22)
        Me.txtInvoiceDate.TabIndex = 1
        '
        'txtInvoiceUser
        '
        Me.txtInvoiceUser.BackColor = System.Drawing.Color.White
        Me.txtInvoiceUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtInvoiceUser, "Invoicing_Form_ReIndex.htm#ReIndex_txtInvoiceUser")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtInvoiceUser, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtInvoiceUser.Location = New System.Drawing.Point(352, 24)
        Me.txtInvoiceUser.Name = "txtInvoiceUser"
        Me.txtInvoiceUser.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtInvoiceUser, True)
        Me.txtInvoiceUser.Size = New System.Drawing.Size(112, 22)
        Me.txtInvoiceUser.TabIndex = 2
        '
        'GroupBox2
        '
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox2, "Invoicing_Form_ReIndex.htm#ReIndex_GroupBox2")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox2, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox2.Location = New System.Drawing.Point(0, 48)
        Me.GroupBox2.Name = "GroupBox2"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox2, True)
        Me.GroupBox2.Size = New System.Drawing.Size(952, 8)
        Me.GroupBox2.TabIndex = 68
        Me.GroupBox2.TabStop = False
        '
        'GroupBox1
        '
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox1, "Invoicing_Form_ReIndex.htm#ReIndex_GroupBox1")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox1, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox1, True)
        Me.GroupBox1.Size = New System.Drawing.Size(952, 8)
        Me.GroupBox1.TabIndex = 69
        Me.GroupBox1.TabStop = False
        '
        'ChkInvPart
        '
        Me.ChkInvPart.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ChkInvPart.Checked = True
        Me.ChkInvPart.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkInvPart.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.ChkInvPart, "Invoicing_Form_ReIndex.htm#ReIndex_ChkInvPart")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.ChkInvPart, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkInvPart.Location = New System.Drawing.Point(8, 64)
        Me.ChkInvPart.Name = "ChkInvPart"
        Me.SyraLioHelpProvider.SetShowHelp(Me.ChkInvPart, True)
        Me.ChkInvPart.Size = New System.Drawing.Size(176, 22)
        Me.ChkInvPart.TabIndex = 1
        Me.ChkInvPart.Text = "Invoice Detail - Parts"
        Me.ChkInvPart.UseVisualStyleBackColor = False
        '
        'chkCustomer
        '
        Me.chkCustomer.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.chkCustomer.Checked = True
        Me.chkCustomer.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCustomer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.chkCustomer, "Invoicing_Form_ReIndex.htm#ReIndex_chkCustomer")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.chkCustomer, System.Windows.Forms.HelpNavigator.Topic)
        Me.chkCustomer.Location = New System.Drawing.Point(8, 104)
        Me.chkCustomer.Name = "chkCustomer"
        Me.SyraLioHelpProvider.SetShowHelp(Me.chkCustomer, True)
        Me.chkCustomer.Size = New System.Drawing.Size(176, 22)
        Me.chkCustomer.TabIndex = 2
        Me.chkCustomer.Text = "Customer File"
        Me.chkCustomer.UseVisualStyleBackColor = False
        '
        'ChkInvLab
        '
        Me.ChkInvLab.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ChkInvLab.Checked = True
        Me.ChkInvLab.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkInvLab.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.ChkInvLab, "Invoicing_Form_ReIndex.htm#ReIndex_ChkInvLab")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.ChkInvLab, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkInvLab.Location = New System.Drawing.Point(8, 144)
        Me.ChkInvLab.Name = "ChkInvLab"
        Me.SyraLioHelpProvider.SetShowHelp(Me.ChkInvLab, True)
        Me.ChkInvLab.Size = New System.Drawing.Size(176, 22)
        Me.ChkInvLab.TabIndex = 3
        Me.ChkInvLab.Text = "Invoice Detail - Labour"
        Me.ChkInvLab.UseVisualStyleBackColor = False
        '
        'ChkCashCust
        '
        Me.ChkCashCust.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ChkCashCust.Checked = True
        Me.ChkCashCust.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkCashCust.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.ChkCashCust, "Invoicing_Form_ReIndex.htm#ReIndex_ChkCashCust")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.ChkCashCust, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkCashCust.Location = New System.Drawing.Point(8, 184)
        Me.ChkCashCust.Name = "ChkCashCust"
        Me.SyraLioHelpProvider.SetShowHelp(Me.ChkCashCust, True)
        Me.ChkCashCust.Size = New System.Drawing.Size(176, 22)
        Me.ChkCashCust.TabIndex = 4
        Me.ChkCashCust.Text = "Cash Customer File"
        Me.ChkCashCust.UseVisualStyleBackColor = False
        '
        'ChkLabour
        '
        Me.ChkLabour.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ChkLabour.Checked = True
        Me.ChkLabour.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkLabour.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.ChkLabour, "Invoicing_Form_ReIndex.htm#ReIndex_ChkLabour")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.ChkLabour, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkLabour.Location = New System.Drawing.Point(8, 224)
        Me.ChkLabour.Name = "ChkLabour"
        Me.SyraLioHelpProvider.SetShowHelp(Me.ChkLabour, True)
        Me.ChkLabour.Size = New System.Drawing.Size(176, 22)
        Me.ChkLabour.TabIndex = 5
        Me.ChkLabour.Text = "Labour File"
        Me.ChkLabour.UseVisualStyleBackColor = False
        '
        'ChkParts
        '
        Me.ChkParts.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ChkParts.Checked = True
        Me.ChkParts.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkParts.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.ChkParts, "Invoicing_Form_ReIndex.htm#ReIndex_ChkParts")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.ChkParts, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkParts.Location = New System.Drawing.Point(8, 264)
        Me.ChkParts.Name = "ChkParts"
        Me.SyraLioHelpProvider.SetShowHelp(Me.ChkParts, True)
        Me.ChkParts.Size = New System.Drawing.Size(176, 22)
        Me.ChkParts.TabIndex = 6
        Me.ChkParts.Text = "Parts Inventory File"
        Me.ChkParts.UseVisualStyleBackColor = False
        '
        'ChkEstimate
        '
        Me.ChkEstimate.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ChkEstimate.Checked = True
        Me.ChkEstimate.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkEstimate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.ChkEstimate, "Invoicing_Form_ReIndex.htm#ReIndex_ChkEstimate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.ChkEstimate, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkEstimate.Location = New System.Drawing.Point(8, 304)
        Me.ChkEstimate.Name = "ChkEstimate"
        Me.SyraLioHelpProvider.SetShowHelp(Me.ChkEstimate, True)
        Me.ChkEstimate.Size = New System.Drawing.Size(176, 22)
        Me.ChkEstimate.TabIndex = 7
        Me.ChkEstimate.Text = "Estimates Header File"
        Me.ChkEstimate.UseVisualStyleBackColor = False
        '
        'ChkEstPart
        '
        Me.ChkEstPart.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ChkEstPart.Checked = True
        Me.ChkEstPart.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkEstPart.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.ChkEstPart, "Invoicing_Form_ReIndex.htm#ReIndex_ChkEstPart")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.ChkEstPart, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkEstPart.Location = New System.Drawing.Point(8, 344)
        Me.ChkEstPart.Name = "ChkEstPart"
        Me.SyraLioHelpProvider.SetShowHelp(Me.ChkEstPart, True)
        Me.ChkEstPart.Size = New System.Drawing.Size(176, 22)
        Me.ChkEstPart.TabIndex = 8
        Me.ChkEstPart.Text = "Estimates Parts File"
        Me.ChkEstPart.UseVisualStyleBackColor = False
        '
        'ChkEstLab
        '
        Me.ChkEstLab.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ChkEstLab.Checked = True
        Me.ChkEstLab.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkEstLab.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.ChkEstLab, "Invoicing_Form_ReIndex.htm#ReIndex_ChkEstLab")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.ChkEstLab, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkEstLab.Location = New System.Drawing.Point(8, 384)
        Me.ChkEstLab.Name = "ChkEstLab"
        Me.SyraLioHelpProvider.SetShowHelp(Me.ChkEstLab, True)
        Me.ChkEstLab.Size = New System.Drawing.Size(176, 22)
        Me.ChkEstLab.TabIndex = 9
        Me.ChkEstLab.Text = "Estimates Labour File"
        Me.ChkEstLab.UseVisualStyleBackColor = False
        '
        'ChkStaff
        '
        Me.ChkStaff.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ChkStaff.Checked = True
        Me.ChkStaff.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkStaff.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.ChkStaff, "Invoicing_Form_ReIndex.htm#ReIndex_ChkStaff")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.ChkStaff, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkStaff.Location = New System.Drawing.Point(8, 464)
        Me.ChkStaff.Name = "ChkStaff"
        Me.SyraLioHelpProvider.SetShowHelp(Me.ChkStaff, True)
        Me.ChkStaff.Size = New System.Drawing.Size(176, 22)
        Me.ChkStaff.TabIndex = 11
        Me.ChkStaff.Text = "Employee File"
        Me.ChkStaff.UseVisualStyleBackColor = False
        '
        'GroupBox5
        '
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox5, "Invoicing_Form_ReIndex.htm#ReIndex_GroupBox5")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox5, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox5.Location = New System.Drawing.Point(0, 88)
        Me.GroupBox5.Name = "GroupBox5"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox5, True)
        Me.GroupBox5.Size = New System.Drawing.Size(952, 8)
        Me.GroupBox5.TabIndex = 82
        Me.GroupBox5.TabStop = False
        '
        'GroupBox3
        '
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox3, "Invoicing_Form_ReIndex.htm#ReIndex_GroupBox3")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox3, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox3.Location = New System.Drawing.Point(0, 128)
        Me.GroupBox3.Name = "GroupBox3"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox3, True)
        Me.GroupBox3.Size = New System.Drawing.Size(952, 8)
        Me.GroupBox3.TabIndex = 83
        Me.GroupBox3.TabStop = False
        '
        'GroupBox4
        '
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox4, "Invoicing_Form_ReIndex.htm#ReIndex_GroupBox4")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox4, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox4.Location = New System.Drawing.Point(0, 168)
        Me.GroupBox4.Name = "GroupBox4"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox4, True)
        Me.GroupBox4.Size = New System.Drawing.Size(952, 8)
        Me.GroupBox4.TabIndex = 84
        Me.GroupBox4.TabStop = False
        '
        'GroupBox6
        '
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox6, "Invoicing_Form_ReIndex.htm#ReIndex_GroupBox6")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox6, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox6.Location = New System.Drawing.Point(0, 208)
        Me.GroupBox6.Name = "GroupBox6"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox6, True)
        Me.GroupBox6.Size = New System.Drawing.Size(944, 8)
        Me.GroupBox6.TabIndex = 85
        Me.GroupBox6.TabStop = False
        '
        'GroupBox7
        '
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox7, "Invoicing_Form_ReIndex.htm#ReIndex_GroupBox7")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox7, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox7.Location = New System.Drawing.Point(0, 248)
        Me.GroupBox7.Name = "GroupBox7"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox7, True)
        Me.GroupBox7.Size = New System.Drawing.Size(944, 8)
        Me.GroupBox7.TabIndex = 86
        Me.GroupBox7.TabStop = False
        '
        'GroupBox8
        '
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox8, "Invoicing_Form_ReIndex.htm#ReIndex_GroupBox8")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox8, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox8.Location = New System.Drawing.Point(0, 288)
        Me.GroupBox8.Name = "GroupBox8"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox8, True)
        Me.GroupBox8.Size = New System.Drawing.Size(944, 8)
        Me.GroupBox8.TabIndex = 87
        Me.GroupBox8.TabStop = False
        '
        'GroupBox9
        '
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox9, "Invoicing_Form_ReIndex.htm#ReIndex_GroupBox9")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox9, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox9.Location = New System.Drawing.Point(0, 328)
        Me.GroupBox9.Name = "GroupBox9"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox9, True)
        Me.GroupBox9.Size = New System.Drawing.Size(944, 8)
        Me.GroupBox9.TabIndex = 88
        Me.GroupBox9.TabStop = False
        '
        'GroupBox10
        '
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox10, "Invoicing_Form_ReIndex.htm#ReIndex_GroupBox10")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox10, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox10.Location = New System.Drawing.Point(0, 368)
        Me.GroupBox10.Name = "GroupBox10"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox10, True)
        Me.GroupBox10.Size = New System.Drawing.Size(944, 8)
        Me.GroupBox10.TabIndex = 89
        Me.GroupBox10.TabStop = False
        '
        'GroupBox11
        '
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox11, "Invoicing_Form_ReIndex.htm#ReIndex_GroupBox11")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox11, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox11.Location = New System.Drawing.Point(0, 408)
        Me.GroupBox11.Name = "GroupBox11"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox11, True)
        Me.GroupBox11.Size = New System.Drawing.Size(944, 8)
        Me.GroupBox11.TabIndex = 90
        Me.GroupBox11.TabStop = False
        '
        'ChkInAdj
        '
        Me.ChkInAdj.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ChkInAdj.Checked = True
        Me.ChkInAdj.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkInAdj.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.ChkInAdj, "Invoicing_Form_ReIndex.htm#ReIndex_ChkInAdj")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.ChkInAdj, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkInAdj.Location = New System.Drawing.Point(8, 424)
        Me.ChkInAdj.Name = "ChkInAdj"
        Me.SyraLioHelpProvider.SetShowHelp(Me.ChkInAdj, True)
        Me.ChkInAdj.Size = New System.Drawing.Size(176, 22)
        Me.ChkInAdj.TabIndex = 10
        Me.ChkInAdj.Text = "Parts Adjustment File"
        Me.ChkInAdj.UseVisualStyleBackColor = False
        '
        'GroupBox12
        '
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox12, "Invoicing_Form_ReIndex.htm#ReIndex_GroupBox12")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox12, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox12.Location = New System.Drawing.Point(0, 448)
        Me.GroupBox12.Name = "GroupBox12"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox12, True)
        Me.GroupBox12.Size = New System.Drawing.Size(948, 8)
        Me.GroupBox12.TabIndex = 92
        Me.GroupBox12.TabStop = False
        '
        'GroupBox13
        '
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox13, "Invoicing_Form_ReIndex.htm#ReIndex_GroupBox13")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox13, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox13.Location = New System.Drawing.Point(0, 496)
        Me.GroupBox13.Name = "GroupBox13"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox13, True)
        Me.GroupBox13.Size = New System.Drawing.Size(480, 8)
        Me.GroupBox13.TabIndex = 93
        Me.GroupBox13.TabStop = False
        '
        'GroupBox14
        '
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox14, "Invoicing_Form_ReIndex.htm#ReIndex_GroupBox14")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox14, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox14.Location = New System.Drawing.Point(192, 8)
        Me.GroupBox14.Name = "GroupBox14"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox14, True)
        Me.GroupBox14.Size = New System.Drawing.Size(8, 572)
        Me.GroupBox14.TabIndex = 94
        Me.GroupBox14.TabStop = False
        '
        'GroupBox15
        '
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox15, "Invoicing_Form_ReIndex.htm#ReIndex_GroupBox15")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox15, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox15.Location = New System.Drawing.Point(336, 8)
        Me.GroupBox15.Name = "GroupBox15"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox15, True)
        Me.GroupBox15.Size = New System.Drawing.Size(8, 572)
        Me.GroupBox15.TabIndex = 95
        Me.GroupBox15.TabStop = False
        '
        'GroupBox16
        '
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox16, "Invoicing_Form_ReIndex.htm#ReIndex_GroupBox16")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox16, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox16.Location = New System.Drawing.Point(474, 8)
        Me.GroupBox16.Name = "GroupBox16"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox16, True)
        Me.GroupBox16.Size = New System.Drawing.Size(6, 572)
        Me.GroupBox16.TabIndex = 96
        Me.GroupBox16.TabStop = False
        '
        'ChkTrans
        '
        Me.ChkTrans.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ChkTrans.Checked = True
        Me.ChkTrans.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkTrans.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.ChkTrans, "Invoicing_Form_ReIndex.htm#ReIndex_ChkTrans")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.ChkTrans, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkTrans.Location = New System.Drawing.Point(488, 24)
        Me.ChkTrans.Name = "ChkTrans"
        Me.SyraLioHelpProvider.SetShowHelp(Me.ChkTrans, True)
        Me.ChkTrans.Size = New System.Drawing.Size(176, 22)
        Me.ChkTrans.TabIndex = 14
        Me.ChkTrans.Text = "A/R Transaction File"
        Me.ChkTrans.UseVisualStyleBackColor = False
        '
        'TxtTransDate
        '
        Me.TxtTransDate.BackColor = System.Drawing.Color.White
        Me.TxtTransDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.TxtTransDate, "Invoicing_Form_ReIndex.htm#ReIndex_TxtTransDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.TxtTransDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.TxtTransDate.Location = New System.Drawing.Point(688, 24)
        Me.TxtTransDate.Name = "TxtTransDate"
        Me.TxtTransDate.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.TxtTransDate, True)
        Me.TxtTransDate.Size = New System.Drawing.Size(120, 22)
        Me.TxtTransDate.TabIndex = 98
        '
        'txtTransUser
        '
        Me.txtTransUser.BackColor = System.Drawing.Color.White
        Me.txtTransUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtTransUser, "Invoicing_Form_ReIndex.htm#ReIndex_txtTransUser")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtTransUser, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtTransUser.Location = New System.Drawing.Point(832, 24)
        Me.txtTransUser.Name = "txtTransUser"
        Me.txtTransUser.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtTransUser, True)
        Me.txtTransUser.Size = New System.Drawing.Size(112, 22)
        Me.txtTransUser.TabIndex = 99
        '
        'GroupBox17
        '
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox17, "Invoicing_Form_ReIndex.htm#ReIndex_GroupBox17")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox17, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox17.Location = New System.Drawing.Point(672, 8)
        Me.GroupBox17.Name = "GroupBox17"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox17, True)
        Me.GroupBox17.Size = New System.Drawing.Size(8, 448)
        Me.GroupBox17.TabIndex = 100
        Me.GroupBox17.TabStop = False
        '
        'GroupBox18
        '
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox18, "Invoicing_Form_ReIndex.htm#ReIndex_GroupBox18")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox18, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox18.Location = New System.Drawing.Point(816, 8)
        Me.GroupBox18.Name = "GroupBox18"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox18, True)
        Me.GroupBox18.Size = New System.Drawing.Size(8, 448)
        Me.GroupBox18.TabIndex = 101
        Me.GroupBox18.TabStop = False
        '
        'ChkCash
        '
        Me.ChkCash.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ChkCash.Checked = True
        Me.ChkCash.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkCash.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.ChkCash, "Invoicing_Form_ReIndex.htm#ReIndex_ChkCash")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.ChkCash, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkCash.Location = New System.Drawing.Point(488, 64)
        Me.ChkCash.Name = "ChkCash"
        Me.SyraLioHelpProvider.SetShowHelp(Me.ChkCash, True)
        Me.ChkCash.Size = New System.Drawing.Size(176, 22)
        Me.ChkCash.TabIndex = 15
        Me.ChkCash.Text = "A/R Receipts File"
        Me.ChkCash.UseVisualStyleBackColor = False
        '
        'ChkPaytype
        '
        Me.ChkPaytype.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ChkPaytype.Checked = True
        Me.ChkPaytype.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkPaytype.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.ChkPaytype, "Invoicing_Form_ReIndex.htm#ReIndex_ChkPaytype")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.ChkPaytype, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkPaytype.Location = New System.Drawing.Point(488, 104)
        Me.ChkPaytype.Name = "ChkPaytype"
        Me.SyraLioHelpProvider.SetShowHelp(Me.ChkPaytype, True)
        Me.ChkPaytype.Size = New System.Drawing.Size(176, 22)
        Me.ChkPaytype.TabIndex = 16
        Me.ChkPaytype.Text = "Payment Type File"
        Me.ChkPaytype.UseVisualStyleBackColor = False
        '
        'ChkPassWd
        '
        Me.ChkPassWd.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ChkPassWd.Checked = True
        Me.ChkPassWd.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkPassWd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.ChkPassWd, "Invoicing_Form_ReIndex.htm#ReIndex_ChkPassWd")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.ChkPassWd, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkPassWd.Location = New System.Drawing.Point(488, 424)
        Me.ChkPassWd.Name = "ChkPassWd"
        Me.SyraLioHelpProvider.SetShowHelp(Me.ChkPassWd, True)
        Me.ChkPassWd.Size = New System.Drawing.Size(176, 22)
        Me.ChkPassWd.TabIndex = 24
        Me.ChkPassWd.Text = "System User File"
        Me.ChkPassWd.UseVisualStyleBackColor = False
        '
        'txtInvPartUser
        '
        Me.txtInvPartUser.BackColor = System.Drawing.Color.White
        Me.txtInvPartUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtInvPartUser, "Invoicing_Form_ReIndex.htm#ReIndex_txtInvPartUser")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtInvPartUser, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtInvPartUser.Location = New System.Drawing.Point(352, 64)
        Me.txtInvPartUser.Name = "txtInvPartUser"
        Me.txtInvPartUser.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtInvPartUser, True)
        Me.txtInvPartUser.Size = New System.Drawing.Size(112, 22)
        Me.txtInvPartUser.TabIndex = 105
        '
        'txtCustomerUser
        '
        Me.txtCustomerUser.BackColor = System.Drawing.Color.White
        Me.txtCustomerUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtCustomerUser, "Invoicing_Form_ReIndex.htm#ReIndex_txtCustomerUser")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtCustomerUser, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtCustomerUser.Location = New System.Drawing.Point(352, 104)
        Me.txtCustomerUser.Name = "txtCustomerUser"
        Me.txtCustomerUser.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtCustomerUser, True)
        Me.txtCustomerUser.Size = New System.Drawing.Size(112, 22)
        Me.txtCustomerUser.TabIndex = 106
        '
        'txtInvLabUser
        '
        Me.txtInvLabUser.BackColor = System.Drawing.Color.White
        Me.txtInvLabUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtInvLabUser, "Invoicing_Form_ReIndex.htm#ReIndex_txtInvLabUser")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtInvLabUser, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtInvLabUser.Location = New System.Drawing.Point(352, 144)
        Me.txtInvLabUser.Name = "txtInvLabUser"
        Me.txtInvLabUser.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtInvLabUser, True)
        Me.txtInvLabUser.Size = New System.Drawing.Size(112, 22)
        Me.txtInvLabUser.TabIndex = 107
        '
        'txtCashCustUser
        '
        Me.txtCashCustUser.BackColor = System.Drawing.Color.White
        Me.txtCashCustUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtCashCustUser, "Invoicing_Form_ReIndex.htm#ReIndex_txtCashCustUser")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtCashCustUser, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtCashCustUser.Location = New System.Drawing.Point(352, 184)
        Me.txtCashCustUser.Name = "txtCashCustUser"
        Me.txtCashCustUser.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtCashCustUser, True)
        Me.txtCashCustUser.Size = New System.Drawing.Size(112, 22)
        Me.txtCashCustUser.TabIndex = 108
        '
        'txtLabourUser
        '
        Me.txtLabourUser.BackColor = System.Drawing.Color.White
        Me.txtLabourUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtLabourUser, "Invoicing_Form_ReIndex.htm#ReIndex_txtLabourUser")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtLabourUser, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtLabourUser.Location = New System.Drawing.Point(352, 224)
        Me.txtLabourUser.Name = "txtLabourUser"
        Me.txtLabourUser.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtLabourUser, True)
        Me.txtLabourUser.Size = New System.Drawing.Size(112, 22)
        Me.txtLabourUser.TabIndex = 109
        '
        'txtPartsUser
        '
        Me.txtPartsUser.BackColor = System.Drawing.Color.White
        Me.txtPartsUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtPartsUser, "Invoicing_Form_ReIndex.htm#ReIndex_txtPartsUser")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtPartsUser, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtPartsUser.Location = New System.Drawing.Point(352, 264)
        Me.txtPartsUser.Name = "txtPartsUser"
        Me.txtPartsUser.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtPartsUser, True)
        Me.txtPartsUser.Size = New System.Drawing.Size(112, 22)
        Me.txtPartsUser.TabIndex = 110
        '
        'txtEstimateUser
        '
        Me.txtEstimateUser.BackColor = System.Drawing.Color.White
        Me.txtEstimateUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtEstimateUser, "Invoicing_Form_ReIndex.htm#ReIndex_txtEstimateUser")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtEstimateUser, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtEstimateUser.Location = New System.Drawing.Point(352, 304)
        Me.txtEstimateUser.Name = "txtEstimateUser"
        Me.txtEstimateUser.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtEstimateUser, True)
        Me.txtEstimateUser.Size = New System.Drawing.Size(112, 22)
        Me.txtEstimateUser.TabIndex = 111
        '
        'txtEstPartUser
        '
        Me.txtEstPartUser.BackColor = System.Drawing.Color.White
        Me.txtEstPartUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtEstPartUser, "Invoicing_Form_ReIndex.htm#ReIndex_txtEstPartUser")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtEstPartUser, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtEstPartUser.Location = New System.Drawing.Point(352, 344)
        Me.txtEstPartUser.Name = "txtEstPartUser"
        Me.txtEstPartUser.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtEstPartUser, True)
        Me.txtEstPartUser.Size = New System.Drawing.Size(112, 22)
        Me.txtEstPartUser.TabIndex = 112
        '
        'txtEstLabUser
        '
        Me.txtEstLabUser.BackColor = System.Drawing.Color.White
        Me.txtEstLabUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtEstLabUser, "Invoicing_Form_ReIndex.htm#ReIndex_txtEstLabUser")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtEstLabUser, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtEstLabUser.Location = New System.Drawing.Point(352, 384)
        Me.txtEstLabUser.Name = "txtEstLabUser"
        Me.txtEstLabUser.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtEstLabUser, True)
        Me.txtEstLabUser.Size = New System.Drawing.Size(112, 22)
        Me.txtEstLabUser.TabIndex = 113
        '
        'txtInAdjUser
        '
        Me.txtInAdjUser.BackColor = System.Drawing.Color.White
        Me.txtInAdjUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtInAdjUser, "Invoicing_Form_ReIndex.htm#ReIndex_txtInAdjUser")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtInAdjUser, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtInAdjUser.Location = New System.Drawing.Point(352, 424)
        Me.txtInAdjUser.Name = "txtInAdjUser"
        Me.txtInAdjUser.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtInAdjUser, True)
        Me.txtInAdjUser.Size = New System.Drawing.Size(112, 22)
        Me.txtInAdjUser.TabIndex = 114
        '
        'txtStaffUser
        '
        Me.txtStaffUser.BackColor = System.Drawing.Color.White
        Me.txtStaffUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtStaffUser, "Invoicing_Form_ReIndex.htm#ReIndex_txtStaffUser")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtStaffUser, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtStaffUser.Location = New System.Drawing.Point(352, 464)
        Me.txtStaffUser.Name = "txtStaffUser"
        Me.txtStaffUser.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtStaffUser, True)
        Me.txtStaffUser.Size = New System.Drawing.Size(112, 22)
        Me.txtStaffUser.TabIndex = 115
        '
        'txtCashUser
        '
        Me.txtCashUser.BackColor = System.Drawing.Color.White
        Me.txtCashUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtCashUser, "Invoicing_Form_ReIndex.htm#ReIndex_txtCashUser")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtCashUser, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtCashUser.Location = New System.Drawing.Point(832, 64)
        Me.txtCashUser.Name = "txtCashUser"
        Me.txtCashUser.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtCashUser, True)
        Me.txtCashUser.Size = New System.Drawing.Size(112, 22)
        Me.txtCashUser.TabIndex = 116
        '
        'txtPayTypeUser
        '
        Me.txtPayTypeUser.BackColor = System.Drawing.Color.White
        Me.txtPayTypeUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtPayTypeUser, "Invoicing_Form_ReIndex.htm#ReIndex_txtPayTypeUser")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtPayTypeUser, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtPayTypeUser.Location = New System.Drawing.Point(832, 104)
        Me.txtPayTypeUser.Name = "txtPayTypeUser"
        Me.txtPayTypeUser.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtPayTypeUser, True)
        Me.txtPayTypeUser.Size = New System.Drawing.Size(112, 22)
        Me.txtPayTypeUser.TabIndex = 117
        '
        'TxtPasswdUser
        '
        Me.TxtPasswdUser.BackColor = System.Drawing.Color.White
        Me.TxtPasswdUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.TxtPasswdUser, "Invoicing_Form_ReIndex.htm#ReIndex_TxtPasswdUser")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.TxtPasswdUser, System.Windows.Forms.HelpNavigator.Topic)
        Me.TxtPasswdUser.Location = New System.Drawing.Point(832, 424)
        Me.TxtPasswdUser.Name = "TxtPasswdUser"
        Me.TxtPasswdUser.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.TxtPasswdUser, True)
        Me.TxtPasswdUser.Size = New System.Drawing.Size(112, 22)
        Me.TxtPasswdUser.TabIndex = 118
        '
        'TxtInvPartDate
        '
        Me.TxtInvPartDate.BackColor = System.Drawing.Color.White
        Me.TxtInvPartDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.TxtInvPartDate, "Invoicing_Form_ReIndex.htm#ReIndex_TxtInvPartDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.TxtInvPartDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.TxtInvPartDate.Location = New System.Drawing.Point(208, 64)
        Me.TxtInvPartDate.Name = "TxtInvPartDate"
        Me.TxtInvPartDate.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.TxtInvPartDate, True)
        Me.TxtInvPartDate.Size = New System.Drawing.Size(120, 22)
        Me.TxtInvPartDate.TabIndex = 119
        '
        'txtCustomerDate
        '
        Me.txtCustomerDate.BackColor = System.Drawing.Color.White
        Me.txtCustomerDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtCustomerDate, "Invoicing_Form_ReIndex.htm#ReIndex_txtCustomerDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtCustomerDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtCustomerDate.Location = New System.Drawing.Point(208, 104)
        Me.txtCustomerDate.Name = "txtCustomerDate"
        Me.txtCustomerDate.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtCustomerDate, True)
        Me.txtCustomerDate.Size = New System.Drawing.Size(120, 22)
        Me.txtCustomerDate.TabIndex = 120
        '
        'txtInvLabDate
        '
        Me.txtInvLabDate.BackColor = System.Drawing.Color.White
        Me.txtInvLabDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtInvLabDate, "Invoicing_Form_ReIndex.htm#ReIndex_txtInvLabDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtInvLabDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtInvLabDate.Location = New System.Drawing.Point(208, 144)
        Me.txtInvLabDate.Name = "txtInvLabDate"
        Me.txtInvLabDate.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtInvLabDate, True)
        Me.txtInvLabDate.Size = New System.Drawing.Size(120, 22)
        Me.txtInvLabDate.TabIndex = 121
        '
        'txtCashCustDate
        '
        Me.txtCashCustDate.BackColor = System.Drawing.Color.White
        Me.txtCashCustDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtCashCustDate, "Invoicing_Form_ReIndex.htm#ReIndex_txtCashCustDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtCashCustDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtCashCustDate.Location = New System.Drawing.Point(208, 184)
        Me.txtCashCustDate.Name = "txtCashCustDate"
        Me.txtCashCustDate.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtCashCustDate, True)
        Me.txtCashCustDate.Size = New System.Drawing.Size(120, 22)
        Me.txtCashCustDate.TabIndex = 122
        '
        'txtLabourDate
        '
        Me.txtLabourDate.BackColor = System.Drawing.Color.White
        Me.txtLabourDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtLabourDate, "Invoicing_Form_ReIndex.htm#ReIndex_txtLabourDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtLabourDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtLabourDate.Location = New System.Drawing.Point(208, 224)
        Me.txtLabourDate.Name = "txtLabourDate"
        Me.txtLabourDate.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtLabourDate, True)
        Me.txtLabourDate.Size = New System.Drawing.Size(120, 22)
        Me.txtLabourDate.TabIndex = 123
        '
        'txtPartsDate
        '
        Me.txtPartsDate.BackColor = System.Drawing.Color.White
        Me.txtPartsDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtPartsDate, "Invoicing_Form_ReIndex.htm#ReIndex_txtPartsDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtPartsDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtPartsDate.Location = New System.Drawing.Point(208, 264)
        Me.txtPartsDate.Name = "txtPartsDate"
        Me.txtPartsDate.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtPartsDate, True)
        Me.txtPartsDate.Size = New System.Drawing.Size(120, 22)
        Me.txtPartsDate.TabIndex = 124
        '
        'txtEstimateDate
        '
        Me.txtEstimateDate.BackColor = System.Drawing.Color.White
        Me.txtEstimateDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtEstimateDate, "Invoicing_Form_ReIndex.htm#ReIndex_txtEstimateDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtEstimateDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtEstimateDate.Location = New System.Drawing.Point(208, 304)
        Me.txtEstimateDate.Name = "txtEstimateDate"
        Me.txtEstimateDate.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtEstimateDate, True)
        Me.txtEstimateDate.Size = New System.Drawing.Size(120, 22)
        Me.txtEstimateDate.TabIndex = 125
        '
        'txtEstPartDate
        '
        Me.txtEstPartDate.BackColor = System.Drawing.Color.White
        Me.txtEstPartDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtEstPartDate, "Invoicing_Form_ReIndex.htm#ReIndex_txtEstPartDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtEstPartDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtEstPartDate.Location = New System.Drawing.Point(208, 344)
        Me.txtEstPartDate.Name = "txtEstPartDate"
        Me.txtEstPartDate.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtEstPartDate, True)
        Me.txtEstPartDate.Size = New System.Drawing.Size(120, 22)
        Me.txtEstPartDate.TabIndex = 126
        '
        'txtEstLabDate
        '
        Me.txtEstLabDate.BackColor = System.Drawing.Color.White
        Me.txtEstLabDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtEstLabDate, "Invoicing_Form_ReIndex.htm#ReIndex_txtEstLabDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtEstLabDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtEstLabDate.Location = New System.Drawing.Point(208, 384)
        Me.txtEstLabDate.Name = "txtEstLabDate"
        Me.txtEstLabDate.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtEstLabDate, True)
        Me.txtEstLabDate.Size = New System.Drawing.Size(120, 22)
        Me.txtEstLabDate.TabIndex = 127
        '
        'txtInAdjDate
        '
        Me.txtInAdjDate.BackColor = System.Drawing.Color.White
        Me.txtInAdjDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtInAdjDate, "Invoicing_Form_ReIndex.htm#ReIndex_txtInAdjDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtInAdjDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtInAdjDate.Location = New System.Drawing.Point(208, 424)
        Me.txtInAdjDate.Name = "txtInAdjDate"
        Me.txtInAdjDate.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtInAdjDate, True)
        Me.txtInAdjDate.Size = New System.Drawing.Size(120, 22)
        Me.txtInAdjDate.TabIndex = 128
        '
        'txtStaffDate
        '
        Me.txtStaffDate.BackColor = System.Drawing.Color.White
        Me.txtStaffDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtStaffDate, "Invoicing_Form_ReIndex.htm#ReIndex_txtStaffDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtStaffDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtStaffDate.Location = New System.Drawing.Point(208, 464)
        Me.txtStaffDate.Name = "txtStaffDate"
        Me.txtStaffDate.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtStaffDate, True)
        Me.txtStaffDate.Size = New System.Drawing.Size(120, 22)
        Me.txtStaffDate.TabIndex = 129
        '
        'txtCashDate
        '
        Me.txtCashDate.BackColor = System.Drawing.Color.White
        Me.txtCashDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtCashDate, "Invoicing_Form_ReIndex.htm#ReIndex_txtCashDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtCashDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtCashDate.Location = New System.Drawing.Point(688, 64)
        Me.txtCashDate.Name = "txtCashDate"
        Me.txtCashDate.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtCashDate, True)
        Me.txtCashDate.Size = New System.Drawing.Size(120, 22)
        Me.txtCashDate.TabIndex = 130
        '
        'txtPayTypeDate
        '
        Me.txtPayTypeDate.BackColor = System.Drawing.Color.White
        Me.txtPayTypeDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtPayTypeDate, "Invoicing_Form_ReIndex.htm#ReIndex_txtPayTypeDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtPayTypeDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtPayTypeDate.Location = New System.Drawing.Point(688, 104)
        Me.txtPayTypeDate.Name = "txtPayTypeDate"
        Me.txtPayTypeDate.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtPayTypeDate, True)
        Me.txtPayTypeDate.Size = New System.Drawing.Size(120, 22)
        Me.txtPayTypeDate.TabIndex = 131
        '
        'txtPassWdDate
        '
        Me.txtPassWdDate.BackColor = System.Drawing.Color.White
        Me.txtPassWdDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtPassWdDate, "Invoicing_Form_ReIndex.htm#ReIndex_txtPassWdDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtPassWdDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtPassWdDate.Location = New System.Drawing.Point(688, 424)
        Me.txtPassWdDate.Name = "txtPassWdDate"
        Me.txtPassWdDate.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtPassWdDate, True)
        Me.txtPassWdDate.Size = New System.Drawing.Size(120, 22)
        Me.txtPassWdDate.TabIndex = 132
        '
        'lblMsg
        '
        Me.lblMsg.BackColor = System.Drawing.Color.SkyBlue
        Me.lblMsg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblMsg, "Invoicing_Form_ReIndex.htm#ReIndex_lblMsg")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblMsg, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblMsg.Location = New System.Drawing.Point(568, 464)
        Me.lblMsg.Name = "lblMsg"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblMsg, True)
        Me.lblMsg.Size = New System.Drawing.Size(328, 32)
        Me.lblMsg.TabIndex = 133
        Me.lblMsg.Text = "Index File in Progress"
        Me.lblMsg.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnIndex
        '
        Me.btnIndex.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnIndex.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnIndex, "Invoicing_Form_ReIndex.htm#ReIndex_btnIndex")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnIndex, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnIndex.Location = New System.Drawing.Point(284, 598)
        Me.btnIndex.Name = "btnIndex"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnIndex, True)
        Me.btnIndex.Size = New System.Drawing.Size(150, 27)
        Me.btnIndex.TabIndex = 25
        Me.btnIndex.Text = "Index &Files Selected"
        Me.btnIndex.UseVisualStyleBackColor = False
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnExit, "Invoicing_Form_ReIndex.htm#ReIndex_btnExit")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnExit.Location = New System.Drawing.Point(588, 598)
        Me.btnExit.Name = "btnExit"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnExit, True)
        Me.btnExit.Size = New System.Drawing.Size(150, 27)
        Me.btnExit.TabIndex = 26
        Me.btnExit.Text = "E&xit"
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'PBar
        '
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.PBar, "Invoicing_Form_ReIndex.htm#ReIndex_PBar")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.PBar, System.Windows.Forms.HelpNavigator.Topic)
        Me.PBar.Location = New System.Drawing.Point(618, 506)
        Me.PBar.Name = "PBar"
        Me.SyraLioHelpProvider.SetShowHelp(Me.PBar, True)
        Me.PBar.Size = New System.Drawing.Size(240, 24)
        Me.PBar.TabIndex = 134
        '
        'Label1
        '
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label1, "Invoicing_Form_ReIndex.htm#ReIndex_Label1")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label1.Location = New System.Drawing.Point(497, 509)
        Me.Label1.Name = "Label1"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(118, 19)
        Me.Label1.TabIndex = 135
        Me.Label1.Text = "Progress:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ChkDeposit
        '
        Me.ChkDeposit.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ChkDeposit.Checked = True
        Me.ChkDeposit.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkDeposit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.ChkDeposit, "Invoicing_Form_ReIndex.htm#ReIndex_ChkDeposit")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.ChkDeposit, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkDeposit.Location = New System.Drawing.Point(488, 144)
        Me.ChkDeposit.Name = "ChkDeposit"
        Me.SyraLioHelpProvider.SetShowHelp(Me.ChkDeposit, True)
        Me.ChkDeposit.Size = New System.Drawing.Size(176, 22)
        Me.ChkDeposit.TabIndex = 17
        Me.ChkDeposit.Text = "Over Payment  File"
        Me.ChkDeposit.UseVisualStyleBackColor = False
        '
        'txtDepositDate
        '
        Me.txtDepositDate.BackColor = System.Drawing.Color.White
        Me.txtDepositDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtDepositDate, "Invoicing_Form_ReIndex.htm#ReIndex_txtDepositDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtDepositDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtDepositDate.Location = New System.Drawing.Point(688, 144)
        Me.txtDepositDate.Name = "txtDepositDate"
        Me.txtDepositDate.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtDepositDate, True)
        Me.txtDepositDate.Size = New System.Drawing.Size(120, 22)
        Me.txtDepositDate.TabIndex = 137
        '
        'txtDepositUser
        '
        Me.txtDepositUser.BackColor = System.Drawing.Color.White
        Me.txtDepositUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtDepositUser, "Invoicing_Form_ReIndex.htm#ReIndex_txtDepositUser")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtDepositUser, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtDepositUser.Location = New System.Drawing.Point(832, 144)
        Me.txtDepositUser.Name = "txtDepositUser"
        Me.txtDepositUser.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtDepositUser, True)
        Me.txtDepositUser.Size = New System.Drawing.Size(112, 22)
        Me.txtDepositUser.TabIndex = 138
        '
        'ChkVendor
        '
        Me.ChkVendor.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ChkVendor.Checked = True
        Me.ChkVendor.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkVendor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.ChkVendor, "Invoicing_Form_ReIndex.htm#ReIndex_ChkVendor")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.ChkVendor, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkVendor.Location = New System.Drawing.Point(488, 184)
        Me.ChkVendor.Name = "ChkVendor"
        Me.SyraLioHelpProvider.SetShowHelp(Me.ChkVendor, True)
        Me.ChkVendor.Size = New System.Drawing.Size(176, 22)
        Me.ChkVendor.TabIndex = 18
        Me.ChkVendor.Text = "A/P Vendor  File"
        Me.ChkVendor.UseVisualStyleBackColor = False
        '
        'txtVendorDate
        '
        Me.txtVendorDate.BackColor = System.Drawing.Color.White
        Me.txtVendorDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtVendorDate, "Invoicing_Form_ReIndex.htm#ReIndex_txtVendorDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtVendorDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtVendorDate.Location = New System.Drawing.Point(688, 184)
        Me.txtVendorDate.Name = "txtVendorDate"
        Me.txtVendorDate.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtVendorDate, True)
        Me.txtVendorDate.Size = New System.Drawing.Size(120, 22)
        Me.txtVendorDate.TabIndex = 140
        '
        'txtVendorUser
        '
        Me.txtVendorUser.BackColor = System.Drawing.Color.White
        Me.txtVendorUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtVendorUser, "Invoicing_Form_ReIndex.htm#ReIndex_txtVendorUser")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtVendorUser, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtVendorUser.Location = New System.Drawing.Point(832, 184)
        Me.txtVendorUser.Name = "txtVendorUser"
        Me.txtVendorUser.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtVendorUser, True)
        Me.txtVendorUser.Size = New System.Drawing.Size(112, 22)
        Me.txtVendorUser.TabIndex = 141
        '
        'ChkPayable
        '
        Me.ChkPayable.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ChkPayable.Checked = True
        Me.ChkPayable.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkPayable.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.ChkPayable, "Invoicing_Form_ReIndex.htm#ReIndex_ChkPayable")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.ChkPayable, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkPayable.Location = New System.Drawing.Point(488, 224)
        Me.ChkPayable.Name = "ChkPayable"
        Me.SyraLioHelpProvider.SetShowHelp(Me.ChkPayable, True)
        Me.ChkPayable.Size = New System.Drawing.Size(176, 22)
        Me.ChkPayable.TabIndex = 19
        Me.ChkPayable.Text = "Payable Invoice File"
        Me.ChkPayable.UseVisualStyleBackColor = False
        '
        'txtPayableDate
        '
        Me.txtPayableDate.BackColor = System.Drawing.Color.White
        Me.txtPayableDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtPayableDate, "Invoicing_Form_ReIndex.htm#ReIndex_txtPayableDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtPayableDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtPayableDate.Location = New System.Drawing.Point(688, 224)
        Me.txtPayableDate.Name = "txtPayableDate"
        Me.txtPayableDate.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtPayableDate, True)
        Me.txtPayableDate.Size = New System.Drawing.Size(120, 22)
        Me.txtPayableDate.TabIndex = 143
        '
        'txtPayableUser
        '
        Me.txtPayableUser.BackColor = System.Drawing.Color.White
        Me.txtPayableUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtPayableUser, "Invoicing_Form_ReIndex.htm#ReIndex_txtPayableUser")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtPayableUser, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtPayableUser.Location = New System.Drawing.Point(832, 224)
        Me.txtPayableUser.Name = "txtPayableUser"
        Me.txtPayableUser.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtPayableUser, True)
        Me.txtPayableUser.Size = New System.Drawing.Size(112, 22)
        Me.txtPayableUser.TabIndex = 144
        '
        'ChkPayCash
        '
        Me.ChkPayCash.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ChkPayCash.Checked = True
        Me.ChkPayCash.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkPayCash.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.ChkPayCash, "Invoicing_Form_ReIndex.htm#ReIndex_ChkPayCash")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.ChkPayCash, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkPayCash.Location = New System.Drawing.Point(488, 264)
        Me.ChkPayCash.Name = "ChkPayCash"
        Me.SyraLioHelpProvider.SetShowHelp(Me.ChkPayCash, True)
        Me.ChkPayCash.Size = New System.Drawing.Size(176, 22)
        Me.ChkPayCash.TabIndex = 20
        Me.ChkPayCash.Text = "Payable Payments File"
        Me.ChkPayCash.UseVisualStyleBackColor = False
        '
        'ChkApType
        '
        Me.ChkApType.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ChkApType.Checked = True
        Me.ChkApType.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkApType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.ChkApType, "Invoicing_Form_ReIndex.htm#ReIndex_ChkApType")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.ChkApType, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkApType.Location = New System.Drawing.Point(488, 304)
        Me.ChkApType.Name = "ChkApType"
        Me.SyraLioHelpProvider.SetShowHelp(Me.ChkApType, True)
        Me.ChkApType.Size = New System.Drawing.Size(176, 22)
        Me.ChkApType.TabIndex = 21
        Me.ChkApType.Text = "Payable Type File"
        Me.ChkApType.UseVisualStyleBackColor = False
        '
        'txtPayCashDate
        '
        Me.txtPayCashDate.BackColor = System.Drawing.Color.White
        Me.txtPayCashDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtPayCashDate, "Invoicing_Form_ReIndex.htm#ReIndex_txtPayCashDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtPayCashDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtPayCashDate.Location = New System.Drawing.Point(688, 264)
        Me.txtPayCashDate.Name = "txtPayCashDate"
        Me.txtPayCashDate.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtPayCashDate, True)
        Me.txtPayCashDate.Size = New System.Drawing.Size(120, 22)
        Me.txtPayCashDate.TabIndex = 147
        '
        'txtApTypeDate
        '
        Me.txtApTypeDate.BackColor = System.Drawing.Color.White
        Me.txtApTypeDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtApTypeDate, "Invoicing_Form_ReIndex.htm#ReIndex_txtApTypeDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtApTypeDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtApTypeDate.Location = New System.Drawing.Point(688, 304)
        Me.txtApTypeDate.Name = "txtApTypeDate"
        Me.txtApTypeDate.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtApTypeDate, True)
        Me.txtApTypeDate.Size = New System.Drawing.Size(120, 22)
        Me.txtApTypeDate.TabIndex = 148
        '
        'txtPayCashUser
        '
        Me.txtPayCashUser.BackColor = System.Drawing.Color.White
        Me.txtPayCashUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtPayCashUser, "Invoicing_Form_ReIndex.htm#ReIndex_txtPayCashUser")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtPayCashUser, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtPayCashUser.Location = New System.Drawing.Point(832, 264)
        Me.txtPayCashUser.Name = "txtPayCashUser"
        Me.txtPayCashUser.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtPayCashUser, True)
        Me.txtPayCashUser.Size = New System.Drawing.Size(112, 22)
        Me.txtPayCashUser.TabIndex = 149
        '
        'txtApTypeUser
        '
        Me.txtApTypeUser.BackColor = System.Drawing.Color.White
        Me.txtApTypeUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtApTypeUser, "Invoicing_Form_ReIndex.htm#ReIndex_txtApTypeUser")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtApTypeUser, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtApTypeUser.Location = New System.Drawing.Point(832, 304)
        Me.txtApTypeUser.Name = "txtApTypeUser"
        Me.txtApTypeUser.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtApTypeUser, True)
        Me.txtApTypeUser.Size = New System.Drawing.Size(112, 22)
        Me.txtApTypeUser.TabIndex = 150
        '
        'ChkWorder
        '
        Me.ChkWorder.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ChkWorder.Checked = True
        Me.ChkWorder.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkWorder.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.ChkWorder, "Invoicing_Form_ReIndex.htm#ReIndex_ChkWorder")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.ChkWorder, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkWorder.Location = New System.Drawing.Point(488, 344)
        Me.ChkWorder.Name = "ChkWorder"
        Me.SyraLioHelpProvider.SetShowHelp(Me.ChkWorder, True)
        Me.ChkWorder.Size = New System.Drawing.Size(176, 22)
        Me.ChkWorder.TabIndex = 22
        Me.ChkWorder.Text = "Work Order Files"
        Me.ChkWorder.UseVisualStyleBackColor = False
        '
        'txtWorderDate
        '
        Me.txtWorderDate.BackColor = System.Drawing.Color.White
        Me.txtWorderDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtWorderDate, "Invoicing_Form_ReIndex.htm#ReIndex_txtWorderDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtWorderDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtWorderDate.Location = New System.Drawing.Point(688, 344)
        Me.txtWorderDate.Name = "txtWorderDate"
        Me.txtWorderDate.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtWorderDate, True)
        Me.txtWorderDate.Size = New System.Drawing.Size(120, 22)
        Me.txtWorderDate.TabIndex = 152
        '
        'txtWorderUser
        '
        Me.txtWorderUser.BackColor = System.Drawing.Color.White
        Me.txtWorderUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtWorderUser, "Invoicing_Form_ReIndex.htm#ReIndex_txtWorderUser")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtWorderUser, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtWorderUser.Location = New System.Drawing.Point(832, 344)
        Me.txtWorderUser.Name = "txtWorderUser"
        Me.txtWorderUser.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtWorderUser, True)
        Me.txtWorderUser.Size = New System.Drawing.Size(112, 22)
        Me.txtWorderUser.TabIndex = 153
        '
        'GroupBox19
        '
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox19, "Invoicing_Form_ReIndex.htm#ReIndex_GroupBox19")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox19, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox19.Location = New System.Drawing.Point(0, 536)
        Me.GroupBox19.Name = "GroupBox19"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox19, True)
        Me.GroupBox19.Size = New System.Drawing.Size(948, 8)
        Me.GroupBox19.TabIndex = 154
        Me.GroupBox19.TabStop = False
        '
        'GroupBox20
        '
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox20, "Invoicing_Form_ReIndex.htm#ReIndex_GroupBox20")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox20, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox20.Location = New System.Drawing.Point(0, 578)
        Me.GroupBox20.Name = "GroupBox20"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox20, True)
        Me.GroupBox20.Size = New System.Drawing.Size(948, 4)
        Me.GroupBox20.TabIndex = 161
        Me.GroupBox20.TabStop = False
        '
        'ChkPO
        '
        Me.ChkPO.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ChkPO.Checked = True
        Me.ChkPO.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkPO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.ChkPO, "Invoicing_Form_ReIndex.htm#ReIndex_ChkPO")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.ChkPO, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkPO.Location = New System.Drawing.Point(8, 512)
        Me.ChkPO.Name = "ChkPO"
        Me.SyraLioHelpProvider.SetShowHelp(Me.ChkPO, True)
        Me.ChkPO.Size = New System.Drawing.Size(176, 22)
        Me.ChkPO.TabIndex = 12
        Me.ChkPO.Text = "Parts P/O File"
        Me.ChkPO.UseVisualStyleBackColor = False
        '
        'txtPODate
        '
        Me.txtPODate.BackColor = System.Drawing.Color.White
        Me.txtPODate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtPODate, "Invoicing_Form_ReIndex.htm#ReIndex_txtPODate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtPODate, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtPODate.Location = New System.Drawing.Point(208, 512)
        Me.txtPODate.Name = "txtPODate"
        Me.txtPODate.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtPODate, True)
        Me.txtPODate.Size = New System.Drawing.Size(120, 22)
        Me.txtPODate.TabIndex = 156
        '
        'txtPOUser
        '
        Me.txtPOUser.BackColor = System.Drawing.Color.White
        Me.txtPOUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtPOUser, "Invoicing_Form_ReIndex.htm#ReIndex_txtPOUser")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtPOUser, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtPOUser.Location = New System.Drawing.Point(352, 512)
        Me.txtPOUser.Name = "txtPOUser"
        Me.txtPOUser.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtPOUser, True)
        Me.txtPOUser.Size = New System.Drawing.Size(112, 22)
        Me.txtPOUser.TabIndex = 157
        '
        'ChkIns
        '
        Me.ChkIns.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ChkIns.Checked = True
        Me.ChkIns.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkIns.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.ChkIns, "Invoicing_Form_ReIndex.htm#ReIndex_ChkIns")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.ChkIns, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkIns.Location = New System.Drawing.Point(488, 384)
        Me.ChkIns.Name = "ChkIns"
        Me.SyraLioHelpProvider.SetShowHelp(Me.ChkIns, True)
        Me.ChkIns.Size = New System.Drawing.Size(176, 22)
        Me.ChkIns.TabIndex = 23
        Me.ChkIns.Text = "Inspection Files"
        Me.ChkIns.UseVisualStyleBackColor = False
        '
        'txtInsDate
        '
        Me.txtInsDate.BackColor = System.Drawing.Color.White
        Me.txtInsDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtInsDate, "Invoicing_Form_ReIndex.htm#ReIndex_txtInsDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtInsDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtInsDate.Location = New System.Drawing.Point(688, 384)
        Me.txtInsDate.Name = "txtInsDate"
        Me.txtInsDate.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtInsDate, True)
        Me.txtInsDate.Size = New System.Drawing.Size(120, 22)
        Me.txtInsDate.TabIndex = 159
        '
        'txtInsUser
        '
        Me.txtInsUser.BackColor = System.Drawing.Color.White
        Me.txtInsUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtInsUser, "Invoicing_Form_ReIndex.htm#ReIndex_txtInsUser")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtInsUser, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtInsUser.Location = New System.Drawing.Point(832, 384)
        Me.txtInsUser.Name = "txtInsUser"
        Me.txtInsUser.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtInsUser, True)
        Me.txtInsUser.Size = New System.Drawing.Size(112, 22)
        Me.txtInsUser.TabIndex = 160
        '
        'ChkPartRet
        '
        Me.ChkPartRet.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ChkPartRet.Checked = True
        Me.ChkPartRet.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkPartRet.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.ChkPartRet, "Invoicing_Form_ReIndex.htm#ReIndex_ChkPartRet")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.ChkPartRet, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkPartRet.Location = New System.Drawing.Point(8, 550)
        Me.ChkPartRet.Name = "ChkPartRet"
        Me.SyraLioHelpProvider.SetShowHelp(Me.ChkPartRet, True)
        Me.ChkPartRet.Size = New System.Drawing.Size(176, 22)
        Me.ChkPartRet.TabIndex = 13
        Me.ChkPartRet.Text = "Parts Returns File"
        Me.ChkPartRet.UseVisualStyleBackColor = False
        '
        'txtPartRetDate
        '
        Me.txtPartRetDate.BackColor = System.Drawing.Color.White
        Me.txtPartRetDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtPartRetDate, "Invoicing_Form_ReIndex.htm#ReIndex_txtPartRetDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtPartRetDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtPartRetDate.Location = New System.Drawing.Point(208, 550)
        Me.txtPartRetDate.Name = "txtPartRetDate"
        Me.txtPartRetDate.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtPartRetDate, True)
        Me.txtPartRetDate.Size = New System.Drawing.Size(120, 22)
        Me.txtPartRetDate.TabIndex = 163
        '
        'txtPartRetUser
        '
        Me.txtPartRetUser.BackColor = System.Drawing.Color.White
        Me.txtPartRetUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtPartRetUser, "Invoicing_Form_ReIndex.htm#ReIndex_txtPartRetUser")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtPartRetUser, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtPartRetUser.Location = New System.Drawing.Point(352, 550)
        Me.txtPartRetUser.Name = "txtPartRetUser"
        Me.txtPartRetUser.ReadOnly = True
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtPartRetUser, True)
        Me.txtPartRetUser.Size = New System.Drawing.Size(112, 22)
        Me.txtPartRetUser.TabIndex = 164
        '
        'SyraLioHelpProvider
        '
        Me.SyraLioHelpProvider.HelpNamespace = "Invoicing.chm"
        '
        'C1SLight
        '
        Me.C1SLight.SetAutoResize(Me, True)
        '
        'ReIndex
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(947, 635)
        Me.Controls.Add(Me.txtPartRetUser)
        Me.Controls.Add(Me.txtPartRetDate)
        Me.Controls.Add(Me.ChkPartRet)
        Me.Controls.Add(Me.GroupBox20)
        Me.Controls.Add(Me.GroupBox16)
        Me.Controls.Add(Me.txtInsUser)
        Me.Controls.Add(Me.txtInsDate)
        Me.Controls.Add(Me.ChkIns)
        Me.Controls.Add(Me.txtPOUser)
        Me.Controls.Add(Me.txtPODate)
        Me.Controls.Add(Me.ChkPO)
        Me.Controls.Add(Me.GroupBox19)
        Me.Controls.Add(Me.txtWorderUser)
        Me.Controls.Add(Me.txtWorderDate)
        Me.Controls.Add(Me.ChkWorder)
        Me.Controls.Add(Me.txtApTypeUser)
        Me.Controls.Add(Me.txtPayCashUser)
        Me.Controls.Add(Me.txtApTypeDate)
        Me.Controls.Add(Me.txtPayCashDate)
        Me.Controls.Add(Me.ChkApType)
        Me.Controls.Add(Me.ChkPayCash)
        Me.Controls.Add(Me.txtPayableUser)
        Me.Controls.Add(Me.txtPayableDate)
        Me.Controls.Add(Me.ChkPayable)
        Me.Controls.Add(Me.txtVendorUser)
        Me.Controls.Add(Me.txtVendorDate)
        Me.Controls.Add(Me.ChkVendor)
        Me.Controls.Add(Me.txtDepositUser)
        Me.Controls.Add(Me.txtDepositDate)
        Me.Controls.Add(Me.ChkDeposit)
        Me.Controls.Add(Me.txtPassWdDate)
        Me.Controls.Add(Me.txtPayTypeDate)
        Me.Controls.Add(Me.txtCashDate)
        Me.Controls.Add(Me.txtStaffDate)
        Me.Controls.Add(Me.txtInAdjDate)
        Me.Controls.Add(Me.txtEstLabDate)
        Me.Controls.Add(Me.txtEstPartDate)
        Me.Controls.Add(Me.txtEstimateDate)
        Me.Controls.Add(Me.txtPartsDate)
        Me.Controls.Add(Me.txtLabourDate)
        Me.Controls.Add(Me.txtCashCustDate)
        Me.Controls.Add(Me.txtInvLabDate)
        Me.Controls.Add(Me.txtCustomerDate)
        Me.Controls.Add(Me.TxtInvPartDate)
        Me.Controls.Add(Me.TxtPasswdUser)
        Me.Controls.Add(Me.txtPayTypeUser)
        Me.Controls.Add(Me.txtCashUser)
        Me.Controls.Add(Me.txtStaffUser)
        Me.Controls.Add(Me.txtInAdjUser)
        Me.Controls.Add(Me.txtEstLabUser)
        Me.Controls.Add(Me.txtEstPartUser)
        Me.Controls.Add(Me.txtEstimateUser)
        Me.Controls.Add(Me.txtPartsUser)
        Me.Controls.Add(Me.txtLabourUser)
        Me.Controls.Add(Me.txtCashCustUser)
        Me.Controls.Add(Me.txtInvLabUser)
        Me.Controls.Add(Me.txtCustomerUser)
        Me.Controls.Add(Me.txtInvPartUser)
        Me.Controls.Add(Me.txtTransUser)
        Me.Controls.Add(Me.TxtTransDate)
        Me.Controls.Add(Me.txtInvoiceUser)
        Me.Controls.Add(Me.txtInvoiceDate)
        Me.Controls.Add(Me.ChkPassWd)
        Me.Controls.Add(Me.ChkPaytype)
        Me.Controls.Add(Me.ChkCash)
        Me.Controls.Add(Me.ChkTrans)
        Me.Controls.Add(Me.ChkInAdj)
        Me.Controls.Add(Me.ChkStaff)
        Me.Controls.Add(Me.ChkEstLab)
        Me.Controls.Add(Me.ChkEstPart)
        Me.Controls.Add(Me.ChkEstimate)
        Me.Controls.Add(Me.ChkParts)
        Me.Controls.Add(Me.ChkLabour)
        Me.Controls.Add(Me.ChkCashCust)
        Me.Controls.Add(Me.ChkInvLab)
        Me.Controls.Add(Me.chkCustomer)
        Me.Controls.Add(Me.ChkInvPart)
        Me.Controls.Add(Me.ChkInvoice)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PBar)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnIndex)
        Me.Controls.Add(Me.lblMsg)
        Me.Controls.Add(Me.GroupBox18)
        Me.Controls.Add(Me.GroupBox17)
        Me.Controls.Add(Me.GroupBox15)
        Me.Controls.Add(Me.GroupBox14)
        Me.Controls.Add(Me.GroupBox13)
        Me.Controls.Add(Me.GroupBox12)
        Me.Controls.Add(Me.GroupBox11)
        Me.Controls.Add(Me.GroupBox10)
        Me.Controls.Add(Me.GroupBox9)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me, "Invoicing_Form_ReIndex.htm")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ReIndex"
        Me.SyraLioHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Re-Index Truck Repair Shop Invoicing System Data files"
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout

End Sub
End Class
