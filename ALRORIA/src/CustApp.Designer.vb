Partial Class CustApp
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent ()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CustApp))
        Me.CustTab = New System.Windows.Forms.TabControl()
        Me.CustTabCredit = New System.Windows.Forms.TabPage()
        Me.C1NCrLimit = New C1.Win.C1Input.C1NumericEdit()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.btnPrint1 = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.C1DAppDate = New C1.Win.C1Input.C1DateEdit()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtPurchaseName = New System.Windows.Forms.TextBox()
        Me.txtGstNo = New System.Windows.Forms.TextBox()
        Me.lblGstNo = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.txtBankAcc = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.C1TBankPhone = New C1.Win.C1Input.C1TextBox()
        Me.txtBankAddr1 = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.txtBankAddr2 = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.txtBankCity = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.txtBankProvince = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.txtBankPostalCode = New System.Windows.Forms.TextBox()
        Me.txtBank = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.C1TTrade3Phone = New C1.Win.C1Input.C1TextBox()
        Me.txtTradeName3 = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.C1TTrade2Phone = New C1.Win.C1Input.C1TextBox()
        Me.txtTradeName2 = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.C1TTrade1Phone = New C1.Win.C1Input.C1TextBox()
        Me.txtTradeName1 = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.C1TEmployerPhone = New C1.Win.C1Input.C1TextBox()
        Me.txtEmployerAddr1 = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtEmployerAddr2 = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtEmployerCity = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtEmployerProvince = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtEmployerPostalCode = New System.Windows.Forms.TextBox()
        Me.txtEmployer = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.C1TPrincipalPhone = New C1.Win.C1Input.C1TextBox()
        Me.txtPrincipalAddr1 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtPrincipalAddr2 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtPrincipalCity = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtPrincipalProvince = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtPrincipalPostalCode = New System.Windows.Forms.TextBox()
        Me.C1TSinNo = New C1.Win.C1Input.C1TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.C1DDOB = New C1.Win.C1Input.C1DateEdit()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tdbCellNo = New C1.Win.C1Input.C1TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtCompany = New System.Windows.Forms.TextBox()
        Me.txtDlNum = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtAddr1 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtAddr2 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ChkPORequired = New System.Windows.Forms.CheckBox()
        Me.txtCity = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtPstNo = New System.Windows.Forms.TextBox()
        Me.txtProvince = New System.Windows.Forms.TextBox()
        Me.lblPstNo = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtPostalCode = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ChkPstExempt = New System.Windows.Forms.CheckBox()
        Me.txtEMail = New System.Windows.Forms.TextBox()
        Me.lblPhone = New System.Windows.Forms.Label()
        Me.txtPrincipalName = New System.Windows.Forms.TextBox()
        Me.TdbPhone = New C1.Win.C1Input.C1TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.tdbFax = New C1.Win.C1Input.C1TextBox()
        Me.lblFax = New System.Windows.Forms.Label()
        Me.CustTabLegal = New System.Windows.Forms.TabPage()
        Me.btnPrint2 = New System.Windows.Forms.Button()
        Me.btnFont = New System.Windows.Forms.Button()
        Me.btnSave1 = New System.Windows.Forms.Button()
        Me.btnCancel1 = New System.Windows.Forms.Button()
        Me.RichLegalText = New System.Windows.Forms.RichTextBox()
        Me.FontDialog = New System.Windows.Forms.FontDialog()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider()
        Me.CustTab.SuspendLayout()
        Me.CustTabCredit.SuspendLayout()
        CType(Me.C1NCrLimit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DAppDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1TBankPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1TTrade3Phone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1TTrade2Phone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1TTrade1Phone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1TEmployerPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1TPrincipalPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1TSinNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DDOB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tdbCellNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TdbPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tdbFax, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CustTabLegal.SuspendLayout()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CustTab
        '
        Me.CustTab.Controls.Add(Me.CustTabCredit)
        Me.CustTab.Controls.Add(Me.CustTabLegal)
        Me.CNetHelpProvider.SetHelpKeyword(Me.CustTab, "Invoicing_Form_CustApp.htm#CustApp_CustTab")
        Me.CNetHelpProvider.SetHelpNavigator(Me.CustTab, System.Windows.Forms.HelpNavigator.Topic)
        Me.CustTab.Location = New System.Drawing.Point(4, 12)
        Me.CustTab.Name = "CustTab"
        Me.CustTab.SelectedIndex = 0
        Me.CNetHelpProvider.SetShowHelp(Me.CustTab, True)
        Me.CustTab.Size = New System.Drawing.Size(1131, 693)
        Me.CustTab.TabIndex = 0
        '
        'CustTabCredit
        '
        Me.CustTabCredit.BackColor = System.Drawing.SystemColors.Control
        Me.CustTabCredit.Controls.Add(Me.C1NCrLimit)
        Me.CustTabCredit.Controls.Add(Me.Label20)
        Me.CustTabCredit.Controls.Add(Me.btnPrint1)
        Me.CustTabCredit.Controls.Add(Me.btnSave)
        Me.CustTabCredit.Controls.Add(Me.btnCancel)
        Me.CustTabCredit.Controls.Add(Me.GroupBox3)
        Me.CustTabCredit.Controls.Add(Me.Label18)
        Me.CustTabCredit.Controls.Add(Me.C1DAppDate)
        Me.CustTabCredit.Controls.Add(Me.Label14)
        Me.CustTabCredit.Controls.Add(Me.txtPurchaseName)
        Me.CustTabCredit.Controls.Add(Me.txtGstNo)
        Me.CustTabCredit.Controls.Add(Me.lblGstNo)
        Me.CustTabCredit.Controls.Add(Me.GroupBox6)
        Me.CustTabCredit.Controls.Add(Me.Label43)
        Me.CustTabCredit.Controls.Add(Me.txtBankAcc)
        Me.CustTabCredit.Controls.Add(Me.Label36)
        Me.CustTabCredit.Controls.Add(Me.C1TBankPhone)
        Me.CustTabCredit.Controls.Add(Me.txtBankAddr1)
        Me.CustTabCredit.Controls.Add(Me.Label37)
        Me.CustTabCredit.Controls.Add(Me.Label38)
        Me.CustTabCredit.Controls.Add(Me.txtBankAddr2)
        Me.CustTabCredit.Controls.Add(Me.Label39)
        Me.CustTabCredit.Controls.Add(Me.txtBankCity)
        Me.CustTabCredit.Controls.Add(Me.Label40)
        Me.CustTabCredit.Controls.Add(Me.txtBankProvince)
        Me.CustTabCredit.Controls.Add(Me.Label41)
        Me.CustTabCredit.Controls.Add(Me.txtBankPostalCode)
        Me.CustTabCredit.Controls.Add(Me.txtBank)
        Me.CustTabCredit.Controls.Add(Me.Label42)
        Me.CustTabCredit.Controls.Add(Me.GroupBox5)
        Me.CustTabCredit.Controls.Add(Me.Label19)
        Me.CustTabCredit.Controls.Add(Me.C1TTrade3Phone)
        Me.CustTabCredit.Controls.Add(Me.txtTradeName3)
        Me.CustTabCredit.Controls.Add(Me.Label35)
        Me.CustTabCredit.Controls.Add(Me.Label33)
        Me.CustTabCredit.Controls.Add(Me.C1TTrade2Phone)
        Me.CustTabCredit.Controls.Add(Me.txtTradeName2)
        Me.CustTabCredit.Controls.Add(Me.Label34)
        Me.CustTabCredit.Controls.Add(Me.Label31)
        Me.CustTabCredit.Controls.Add(Me.Label29)
        Me.CustTabCredit.Controls.Add(Me.C1TTrade1Phone)
        Me.CustTabCredit.Controls.Add(Me.txtTradeName1)
        Me.CustTabCredit.Controls.Add(Me.Label30)
        Me.CustTabCredit.Controls.Add(Me.GroupBox4)
        Me.CustTabCredit.Controls.Add(Me.Label23)
        Me.CustTabCredit.Controls.Add(Me.C1TEmployerPhone)
        Me.CustTabCredit.Controls.Add(Me.txtEmployerAddr1)
        Me.CustTabCredit.Controls.Add(Me.Label24)
        Me.CustTabCredit.Controls.Add(Me.Label25)
        Me.CustTabCredit.Controls.Add(Me.txtEmployerAddr2)
        Me.CustTabCredit.Controls.Add(Me.Label26)
        Me.CustTabCredit.Controls.Add(Me.txtEmployerCity)
        Me.CustTabCredit.Controls.Add(Me.Label27)
        Me.CustTabCredit.Controls.Add(Me.txtEmployerProvince)
        Me.CustTabCredit.Controls.Add(Me.Label28)
        Me.CustTabCredit.Controls.Add(Me.txtEmployerPostalCode)
        Me.CustTabCredit.Controls.Add(Me.txtEmployer)
        Me.CustTabCredit.Controls.Add(Me.Label32)
        Me.CustTabCredit.Controls.Add(Me.GroupBox1)
        Me.CustTabCredit.Controls.Add(Me.Label22)
        Me.CustTabCredit.Controls.Add(Me.C1TPrincipalPhone)
        Me.CustTabCredit.Controls.Add(Me.txtPrincipalAddr1)
        Me.CustTabCredit.Controls.Add(Me.Label12)
        Me.CustTabCredit.Controls.Add(Me.Label13)
        Me.CustTabCredit.Controls.Add(Me.txtPrincipalAddr2)
        Me.CustTabCredit.Controls.Add(Me.Label15)
        Me.CustTabCredit.Controls.Add(Me.txtPrincipalCity)
        Me.CustTabCredit.Controls.Add(Me.Label16)
        Me.CustTabCredit.Controls.Add(Me.txtPrincipalProvince)
        Me.CustTabCredit.Controls.Add(Me.Label21)
        Me.CustTabCredit.Controls.Add(Me.txtPrincipalPostalCode)
        Me.CustTabCredit.Controls.Add(Me.C1TSinNo)
        Me.CustTabCredit.Controls.Add(Me.Label9)
        Me.CustTabCredit.Controls.Add(Me.Label1)
        Me.CustTabCredit.Controls.Add(Me.C1DDOB)
        Me.CustTabCredit.Controls.Add(Me.GroupBox2)
        Me.CustTabCredit.Controls.Add(Me.Label8)
        Me.CustTabCredit.Controls.Add(Me.tdbCellNo)
        Me.CustTabCredit.Controls.Add(Me.Label2)
        Me.CustTabCredit.Controls.Add(Me.txtCompany)
        Me.CustTabCredit.Controls.Add(Me.txtDlNum)
        Me.CustTabCredit.Controls.Add(Me.Label17)
        Me.CustTabCredit.Controls.Add(Me.txtAddr1)
        Me.CustTabCredit.Controls.Add(Me.Label3)
        Me.CustTabCredit.Controls.Add(Me.Label4)
        Me.CustTabCredit.Controls.Add(Me.txtAddr2)
        Me.CustTabCredit.Controls.Add(Me.Label5)
        Me.CustTabCredit.Controls.Add(Me.ChkPORequired)
        Me.CustTabCredit.Controls.Add(Me.txtCity)
        Me.CustTabCredit.Controls.Add(Me.Label6)
        Me.CustTabCredit.Controls.Add(Me.txtPstNo)
        Me.CustTabCredit.Controls.Add(Me.txtProvince)
        Me.CustTabCredit.Controls.Add(Me.lblPstNo)
        Me.CustTabCredit.Controls.Add(Me.Label7)
        Me.CustTabCredit.Controls.Add(Me.txtPostalCode)
        Me.CustTabCredit.Controls.Add(Me.Label11)
        Me.CustTabCredit.Controls.Add(Me.ChkPstExempt)
        Me.CustTabCredit.Controls.Add(Me.txtEMail)
        Me.CustTabCredit.Controls.Add(Me.lblPhone)
        Me.CustTabCredit.Controls.Add(Me.txtPrincipalName)
        Me.CustTabCredit.Controls.Add(Me.TdbPhone)
        Me.CustTabCredit.Controls.Add(Me.Label10)
        Me.CustTabCredit.Controls.Add(Me.tdbFax)
        Me.CustTabCredit.Controls.Add(Me.lblFax)
        Me.CNetHelpProvider.SetHelpKeyword(Me.CustTabCredit, "Invoicing_Form_CustApp.htm#CustApp_CustTabCredit_0")
        Me.CNetHelpProvider.SetHelpNavigator(Me.CustTabCredit, System.Windows.Forms.HelpNavigator.Topic)
        Me.CustTabCredit.Location = New System.Drawing.Point(4, 24)
        Me.CustTabCredit.Name = "CustTabCredit"
        Me.CustTabCredit.Padding = New System.Windows.Forms.Padding(3)
        Me.CNetHelpProvider.SetShowHelp(Me.CustTabCredit, True)
        Me.CustTabCredit.Size = New System.Drawing.Size(1123, 665)
        Me.CustTabCredit.TabIndex = 0
        Me.CustTabCredit.Text = "Credit Information"
        '
        'C1NCrLimit
        '
        Me.C1NCrLimit.BackColor = System.Drawing.Color.White
        Me.C1NCrLimit.DataType = GetType(Double)
        Me.C1NCrLimit.FormatType = CType(4, C1.Win.C1Input.FormatTypeEnum)
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1NCrLimit, "Invoicing_Form_InvLab.htm#InvLab_C1NEach")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1NCrLimit, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NCrLimit.Location = New System.Drawing.Point(748, 513)
        Me.C1NCrLimit.Name = "C1NCrLimit"
        Me.CNetHelpProvider.SetShowHelp(Me.C1NCrLimit, True)
        Me.C1NCrLimit.Size = New System.Drawing.Size(159, 21)
        Me.C1NCrLimit.TabIndex = 43
        Me.C1NCrLimit.Tag = "CRLIMIT"
        Me.C1NCrLimit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label20, "Invoicing_Form_InvLab.htm#InvLab_Label2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label20, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label20.Location = New System.Drawing.Point(562, 513)
        Me.Label20.Name = "Label20"
        Me.CNetHelpProvider.SetShowHelp(Me.Label20, True)
        Me.Label20.Size = New System.Drawing.Size(185, 18)
        Me.Label20.TabIndex = 337
        Me.Label20.Text = "Credit Limit:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnPrint1
        '
        Me.btnPrint1.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnPrint1.Enabled = False
        Me.btnPrint1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnPrint1, "Invoicing_Form_CustApp.htm#CustApp_btnPrint1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnPrint1, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnPrint1.Location = New System.Drawing.Point(786, 626)
        Me.btnPrint1.Name = "btnPrint1"
        Me.CNetHelpProvider.SetShowHelp(Me.btnPrint1, True)
        Me.btnPrint1.Size = New System.Drawing.Size(85, 26)
        Me.btnPrint1.TabIndex = 335
        Me.btnPrint1.Text = "&Print"
        Me.btnPrint1.UseVisualStyleBackColor = False
        '
        'btnSave
        '
        Me.btnSave.AccessibleDescription = ""
        Me.btnSave.AccessibleName = ""
        Me.btnSave.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnSave, "Invoicing_Form_CustApp.htm#CustApp_btnSave")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnSave, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSave.Location = New System.Drawing.Point(421, 626)
        Me.btnSave.Name = "btnSave"
        Me.CNetHelpProvider.SetShowHelp(Me.btnSave, True)
        Me.btnSave.Size = New System.Drawing.Size(85, 26)
        Me.btnSave.TabIndex = 333
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleDescription = ""
        Me.btnCancel.AccessibleName = ""
        Me.btnCancel.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnCancel, "Invoicing_Form_CustApp.htm#CustApp_btnCancel")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnCancel, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(597, 626)
        Me.btnCancel.Name = "btnCancel"
        Me.CNetHelpProvider.SetShowHelp(Me.btnCancel, True)
        Me.btnCancel.Size = New System.Drawing.Size(85, 26)
        Me.btnCancel.TabIndex = 334
        Me.btnCancel.Text = "E&xit"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox3, "Invoicing_Form_CustApp.htm#CustApp_GroupBox3")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox3, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox3.Location = New System.Drawing.Point(0, 606)
        Me.GroupBox3.Name = "GroupBox3"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox3, True)
        Me.GroupBox3.Size = New System.Drawing.Size(1122, 2)
        Me.GroupBox3.TabIndex = 332
        Me.GroupBox3.TabStop = False
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label18, "Invoicing_Form_CustApp.htm#CustApp_Label18")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label18, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label18.Location = New System.Drawing.Point(858, 7)
        Me.Label18.Name = "Label18"
        Me.CNetHelpProvider.SetShowHelp(Me.Label18, True)
        Me.Label18.Size = New System.Drawing.Size(113, 18)
        Me.Label18.TabIndex = 331
        Me.Label18.Text = "Application Date:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1DAppDate
        '
        Me.C1DAppDate.BackColor = System.Drawing.Color.White
        Me.C1DAppDate.Calendar.DayNameLength = 1
        Me.C1DAppDate.Calendar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DAppDate.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.C1DAppDate.EmptyAsNull = True
        Me.C1DAppDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.C1DAppDate.FormatType = CType(18, C1.Win.C1Input.FormatTypeEnum)
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1DAppDate, "Invoicing_Form_CustApp.htm#CustApp_C1DAppDate")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1DAppDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1DAppDate.Location = New System.Drawing.Point(972, 7)
        Me.C1DAppDate.Name = "C1DAppDate"
        Me.CNetHelpProvider.SetShowHelp(Me.C1DAppDate, True)
        Me.C1DAppDate.Size = New System.Drawing.Size(132, 20)
        Me.C1DAppDate.TabIndex = 2
        Me.C1DAppDate.Tag = "APPDATE"
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label14, "Invoicing_Form_CustApp.htm#CustApp_Label14")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label14, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label14.Location = New System.Drawing.Point(418, 579)
        Me.Label14.Name = "Label14"
        Me.CNetHelpProvider.SetShowHelp(Me.Label14, True)
        Me.Label14.Size = New System.Drawing.Size(272, 18)
        Me.Label14.TabIndex = 329
        Me.Label14.Text = "Persons authorized to make purchase:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPurchaseName
        '
        Me.txtPurchaseName.BackColor = System.Drawing.Color.White
        Me.txtPurchaseName.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtPurchaseName, "Invoicing_Form_CustApp.htm#CustApp_txtPurchaseName")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtPurchaseName, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtPurchaseName.Location = New System.Drawing.Point(691, 579)
        Me.txtPurchaseName.MaxLength = 40
        Me.txtPurchaseName.Name = "txtPurchaseName"
        Me.CNetHelpProvider.SetShowHelp(Me.txtPurchaseName, True)
        Me.txtPurchaseName.Size = New System.Drawing.Size(402, 21)
        Me.txtPurchaseName.TabIndex = 48
        Me.txtPurchaseName.Tag = "PURCHASENAME"
        '
        'txtGstNo
        '
        Me.txtGstNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtGstNo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtGstNo, "Invoicing_Form_CustApp.htm#CustApp_txtGstNo")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtGstNo, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtGstNo.Location = New System.Drawing.Point(172, 579)
        Me.txtGstNo.MaxLength = 20
        Me.txtGstNo.Name = "txtGstNo"
        Me.CNetHelpProvider.SetShowHelp(Me.txtGstNo, True)
        Me.txtGstNo.Size = New System.Drawing.Size(240, 21)
        Me.txtGstNo.TabIndex = 47
        Me.txtGstNo.Tag = "PSTNO"
        '
        'lblGstNo
        '
        Me.lblGstNo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblGstNo, "Invoicing_Form_CustApp.htm#CustApp_lblGstNo")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblGstNo, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblGstNo.Location = New System.Drawing.Point(5, 579)
        Me.lblGstNo.Name = "lblGstNo"
        Me.CNetHelpProvider.SetShowHelp(Me.lblGstNo, True)
        Me.lblGstNo.Size = New System.Drawing.Size(166, 18)
        Me.lblGstNo.TabIndex = 327
        Me.lblGstNo.Text = "GST #:"
        Me.lblGstNo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox6
        '
        Me.GroupBox6.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox6, "Invoicing_Form_CustApp.htm#CustApp_GroupBox6")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox6, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox6.Location = New System.Drawing.Point(1, 543)
        Me.GroupBox6.Name = "GroupBox6"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox6, True)
        Me.GroupBox6.Size = New System.Drawing.Size(1122, 2)
        Me.GroupBox6.TabIndex = 325
        Me.GroupBox6.TabStop = False
        '
        'Label43
        '
        Me.Label43.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label43, "Invoicing_Form_CustApp.htm#CustApp_Label43")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label43, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label43.Location = New System.Drawing.Point(6, 516)
        Me.Label43.Name = "Label43"
        Me.CNetHelpProvider.SetShowHelp(Me.Label43, True)
        Me.Label43.Size = New System.Drawing.Size(165, 18)
        Me.Label43.TabIndex = 324
        Me.Label43.Text = "Account Number:"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBankAcc
        '
        Me.txtBankAcc.BackColor = System.Drawing.Color.White
        Me.txtBankAcc.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtBankAcc, "Invoicing_Form_CustApp.htm#CustApp_txtBankAcc")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtBankAcc, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtBankAcc.Location = New System.Drawing.Point(172, 516)
        Me.txtBankAcc.MaxLength = 25
        Me.txtBankAcc.Name = "txtBankAcc"
        Me.CNetHelpProvider.SetShowHelp(Me.txtBankAcc, True)
        Me.txtBankAcc.Size = New System.Drawing.Size(240, 21)
        Me.txtBankAcc.TabIndex = 42
        Me.txtBankAcc.Tag = "BANKACC"
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label36, "Invoicing_Form_CustApp.htm#CustApp_Label36")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label36, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label36.Location = New System.Drawing.Point(874, 432)
        Me.Label36.Name = "Label36"
        Me.CNetHelpProvider.SetShowHelp(Me.Label36, True)
        Me.Label36.Size = New System.Drawing.Size(96, 18)
        Me.Label36.TabIndex = 322
        Me.Label36.Text = "Telephone #:"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1TBankPhone
        '
        Me.C1TBankPhone.BackColor = System.Drawing.Color.White
        Me.C1TBankPhone.DisplayFormat.CustomFormat = "(999) 999-9999"
        Me.C1TBankPhone.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.CustomFormat
        Me.C1TBankPhone.DisplayFormat.Inherit = CType(0, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.C1TBankPhone.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1TBankPhone, "Invoicing_Form_CustApp.htm#CustApp_C1TBankPhone")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1TBankPhone, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1TBankPhone.Label = Me.Label36
        Me.C1TBankPhone.Location = New System.Drawing.Point(971, 432)
        Me.C1TBankPhone.Name = "C1TBankPhone"
        Me.CNetHelpProvider.SetShowHelp(Me.C1TBankPhone, True)
        Me.C1TBankPhone.Size = New System.Drawing.Size(146, 21)
        Me.C1TBankPhone.TabIndex = 36
        Me.C1TBankPhone.Tag = "BANKPHONE"
        '
        'txtBankAddr1
        '
        Me.txtBankAddr1.BackColor = System.Drawing.Color.White
        Me.txtBankAddr1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtBankAddr1, "Invoicing_Form_CustApp.htm#CustApp_txtBankAddr1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtBankAddr1, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtBankAddr1.Location = New System.Drawing.Point(172, 459)
        Me.txtBankAddr1.MaxLength = 40
        Me.txtBankAddr1.Name = "txtBankAddr1"
        Me.CNetHelpProvider.SetShowHelp(Me.txtBankAddr1, True)
        Me.txtBankAddr1.Size = New System.Drawing.Size(402, 21)
        Me.txtBankAddr1.TabIndex = 37
        Me.txtBankAddr1.Tag = "BANKADDR1"
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label37, "Invoicing_Form_CustApp.htm#CustApp_Label37")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label37, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label37.Location = New System.Drawing.Point(6, 459)
        Me.Label37.Name = "Label37"
        Me.CNetHelpProvider.SetShowHelp(Me.Label37, True)
        Me.Label37.Size = New System.Drawing.Size(165, 18)
        Me.Label37.TabIndex = 317
        Me.Label37.Text = "Address Line 1:"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label38, "Invoicing_Form_CustApp.htm#CustApp_Label38")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label38, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label38.Location = New System.Drawing.Point(6, 483)
        Me.Label38.Name = "Label38"
        Me.CNetHelpProvider.SetShowHelp(Me.Label38, True)
        Me.Label38.Size = New System.Drawing.Size(165, 18)
        Me.Label38.TabIndex = 318
        Me.Label38.Text = "Address Line 2:"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBankAddr2
        '
        Me.txtBankAddr2.BackColor = System.Drawing.Color.White
        Me.txtBankAddr2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtBankAddr2, "Invoicing_Form_CustApp.htm#CustApp_txtBankAddr2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtBankAddr2, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtBankAddr2.Location = New System.Drawing.Point(172, 483)
        Me.txtBankAddr2.MaxLength = 40
        Me.txtBankAddr2.Name = "txtBankAddr2"
        Me.CNetHelpProvider.SetShowHelp(Me.txtBankAddr2, True)
        Me.txtBankAddr2.Size = New System.Drawing.Size(402, 21)
        Me.txtBankAddr2.TabIndex = 38
        Me.txtBankAddr2.Tag = "BANKADDR2"
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label39, "Invoicing_Form_CustApp.htm#CustApp_Label39")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label39, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label39.Location = New System.Drawing.Point(582, 458)
        Me.Label39.Name = "Label39"
        Me.CNetHelpProvider.SetShowHelp(Me.Label39, True)
        Me.Label39.Size = New System.Drawing.Size(165, 18)
        Me.Label39.TabIndex = 319
        Me.Label39.Text = "City:"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBankCity
        '
        Me.txtBankCity.BackColor = System.Drawing.Color.White
        Me.txtBankCity.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtBankCity, "Invoicing_Form_CustApp.htm#CustApp_txtBankCity")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtBankCity, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtBankCity.Location = New System.Drawing.Point(748, 458)
        Me.txtBankCity.MaxLength = 25
        Me.txtBankCity.Name = "txtBankCity"
        Me.CNetHelpProvider.SetShowHelp(Me.txtBankCity, True)
        Me.txtBankCity.Size = New System.Drawing.Size(259, 21)
        Me.txtBankCity.TabIndex = 39
        Me.txtBankCity.Tag = "BANKCITY"
        '
        'Label40
        '
        Me.Label40.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label40, "Invoicing_Form_CustApp.htm#CustApp_Label40")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label40, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label40.Location = New System.Drawing.Point(582, 482)
        Me.Label40.Name = "Label40"
        Me.CNetHelpProvider.SetShowHelp(Me.Label40, True)
        Me.Label40.Size = New System.Drawing.Size(165, 18)
        Me.Label40.TabIndex = 320
        Me.Label40.Text = "Province / State:"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBankProvince
        '
        Me.txtBankProvince.BackColor = System.Drawing.Color.White
        Me.txtBankProvince.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtBankProvince.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtBankProvince, "Invoicing_Form_CustApp.htm#CustApp_txtBankProvince")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtBankProvince, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtBankProvince.Location = New System.Drawing.Point(748, 482)
        Me.txtBankProvince.MaxLength = 2
        Me.txtBankProvince.Name = "txtBankProvince"
        Me.CNetHelpProvider.SetShowHelp(Me.txtBankProvince, True)
        Me.txtBankProvince.Size = New System.Drawing.Size(47, 21)
        Me.txtBankProvince.TabIndex = 40
        Me.txtBankProvince.Tag = "BANKPROVINCE"
        '
        'Label41
        '
        Me.Label41.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label41, "Invoicing_Form_CustApp.htm#CustApp_Label41")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label41, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label41.Location = New System.Drawing.Point(804, 482)
        Me.Label41.Name = "Label41"
        Me.CNetHelpProvider.SetShowHelp(Me.Label41, True)
        Me.Label41.Size = New System.Drawing.Size(166, 18)
        Me.Label41.TabIndex = 316
        Me.Label41.Text = "Postal /Zip Code:"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBankPostalCode
        '
        Me.txtBankPostalCode.BackColor = System.Drawing.Color.White
        Me.txtBankPostalCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtBankPostalCode.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtBankPostalCode, "Invoicing_Form_CustApp.htm#CustApp_txtBankPostalCode")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtBankPostalCode, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtBankPostalCode.Location = New System.Drawing.Point(971, 482)
        Me.txtBankPostalCode.MaxLength = 11
        Me.txtBankPostalCode.Name = "txtBankPostalCode"
        Me.CNetHelpProvider.SetShowHelp(Me.txtBankPostalCode, True)
        Me.txtBankPostalCode.Size = New System.Drawing.Size(143, 21)
        Me.txtBankPostalCode.TabIndex = 41
        Me.txtBankPostalCode.Tag = "BANKPOSTALCODE"
        '
        'txtBank
        '
        Me.txtBank.BackColor = System.Drawing.Color.White
        Me.txtBank.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtBank, "Invoicing_Form_CustApp.htm#CustApp_txtBank")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtBank, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtBank.Location = New System.Drawing.Point(171, 432)
        Me.txtBank.MaxLength = 70
        Me.txtBank.Name = "txtBank"
        Me.CNetHelpProvider.SetShowHelp(Me.txtBank, True)
        Me.txtBank.Size = New System.Drawing.Size(681, 21)
        Me.txtBank.TabIndex = 35
        Me.txtBank.Tag = "BANK"
        '
        'Label42
        '
        Me.Label42.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label42, "Invoicing_Form_CustApp.htm#CustApp_Label42")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label42, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label42.Location = New System.Drawing.Point(3, 432)
        Me.Label42.Name = "Label42"
        Me.CNetHelpProvider.SetShowHelp(Me.Label42, True)
        Me.Label42.Size = New System.Drawing.Size(167, 18)
        Me.Label42.TabIndex = 310
        Me.Label42.Text = "Bank:"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox5, "Invoicing_Form_CustApp.htm#CustApp_GroupBox5")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox5, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox5.Location = New System.Drawing.Point(0, 423)
        Me.GroupBox5.Name = "GroupBox5"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox5, True)
        Me.GroupBox5.Size = New System.Drawing.Size(1122, 2)
        Me.GroupBox5.TabIndex = 308
        Me.GroupBox5.TabStop = False
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label19, "Invoicing_Form_CustApp.htm#CustApp_Label19")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label19, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label19.Location = New System.Drawing.Point(875, 396)
        Me.Label19.Name = "Label19"
        Me.CNetHelpProvider.SetShowHelp(Me.Label19, True)
        Me.Label19.Size = New System.Drawing.Size(96, 18)
        Me.Label19.TabIndex = 307
        Me.Label19.Text = "Telephone #:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1TTrade3Phone
        '
        Me.C1TTrade3Phone.BackColor = System.Drawing.Color.White
        Me.C1TTrade3Phone.DisplayFormat.CustomFormat = "(999) 999-9999"
        Me.C1TTrade3Phone.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.CustomFormat
        Me.C1TTrade3Phone.DisplayFormat.Inherit = CType(0, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.C1TTrade3Phone.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1TTrade3Phone, "Invoicing_Form_CustApp.htm#CustApp_C1TTrade3Phone")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1TTrade3Phone, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1TTrade3Phone.Label = Me.Label19
        Me.C1TTrade3Phone.Location = New System.Drawing.Point(972, 396)
        Me.C1TTrade3Phone.Name = "C1TTrade3Phone"
        Me.CNetHelpProvider.SetShowHelp(Me.C1TTrade3Phone, True)
        Me.C1TTrade3Phone.Size = New System.Drawing.Size(146, 21)
        Me.C1TTrade3Phone.TabIndex = 34
        Me.C1TTrade3Phone.Tag = "TRADE3PHONE"
        '
        'txtTradeName3
        '
        Me.txtTradeName3.BackColor = System.Drawing.Color.White
        Me.txtTradeName3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtTradeName3, "Invoicing_Form_CustApp.htm#CustApp_txtTradeName3")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtTradeName3, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtTradeName3.Location = New System.Drawing.Point(172, 396)
        Me.txtTradeName3.MaxLength = 70
        Me.txtTradeName3.Name = "txtTradeName3"
        Me.CNetHelpProvider.SetShowHelp(Me.txtTradeName3, True)
        Me.txtTradeName3.Size = New System.Drawing.Size(681, 21)
        Me.txtTradeName3.TabIndex = 33
        Me.txtTradeName3.Tag = "TRADENAME3"
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label35, "Invoicing_Form_CustApp.htm#CustApp_Label35")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label35, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label35.Location = New System.Drawing.Point(4, 396)
        Me.Label35.Name = "Label35"
        Me.CNetHelpProvider.SetShowHelp(Me.Label35, True)
        Me.Label35.Size = New System.Drawing.Size(167, 18)
        Me.Label35.TabIndex = 305
        Me.Label35.Text = "Name:"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label33, "Invoicing_Form_CustApp.htm#CustApp_Label33")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label33, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label33.Location = New System.Drawing.Point(875, 369)
        Me.Label33.Name = "Label33"
        Me.CNetHelpProvider.SetShowHelp(Me.Label33, True)
        Me.Label33.Size = New System.Drawing.Size(96, 18)
        Me.Label33.TabIndex = 303
        Me.Label33.Text = "Telephone #:"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1TTrade2Phone
        '
        Me.C1TTrade2Phone.BackColor = System.Drawing.Color.White
        Me.C1TTrade2Phone.DisplayFormat.CustomFormat = "(999) 999-9999"
        Me.C1TTrade2Phone.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.CustomFormat
        Me.C1TTrade2Phone.DisplayFormat.Inherit = CType(0, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.C1TTrade2Phone.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1TTrade2Phone, "Invoicing_Form_CustApp.htm#CustApp_C1TTrade2Phone")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1TTrade2Phone, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1TTrade2Phone.Label = Me.Label33
        Me.C1TTrade2Phone.Location = New System.Drawing.Point(972, 369)
        Me.C1TTrade2Phone.Name = "C1TTrade2Phone"
        Me.CNetHelpProvider.SetShowHelp(Me.C1TTrade2Phone, True)
        Me.C1TTrade2Phone.Size = New System.Drawing.Size(146, 21)
        Me.C1TTrade2Phone.TabIndex = 32
        Me.C1TTrade2Phone.Tag = "TRADE2PHONE"
        '
        'txtTradeName2
        '
        Me.txtTradeName2.BackColor = System.Drawing.Color.White
        Me.txtTradeName2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtTradeName2, "Invoicing_Form_CustApp.htm#CustApp_txtTradeName2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtTradeName2, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtTradeName2.Location = New System.Drawing.Point(172, 369)
        Me.txtTradeName2.MaxLength = 70
        Me.txtTradeName2.Name = "txtTradeName2"
        Me.CNetHelpProvider.SetShowHelp(Me.txtTradeName2, True)
        Me.txtTradeName2.Size = New System.Drawing.Size(681, 21)
        Me.txtTradeName2.TabIndex = 31
        Me.txtTradeName2.Tag = "TRADENAME2"
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label34, "Invoicing_Form_CustApp.htm#CustApp_Label34")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label34, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label34.Location = New System.Drawing.Point(4, 369)
        Me.Label34.Name = "Label34"
        Me.CNetHelpProvider.SetShowHelp(Me.Label34, True)
        Me.Label34.Size = New System.Drawing.Size(167, 18)
        Me.Label34.TabIndex = 301
        Me.Label34.Text = "Name:"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label31
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label31, "Invoicing_Form_CustApp.htm#CustApp_Label31")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label31, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label31.Location = New System.Drawing.Point(169, 315)
        Me.Label31.Name = "Label31"
        Me.CNetHelpProvider.SetShowHelp(Me.Label31, True)
        Me.Label31.Size = New System.Drawing.Size(179, 20)
        Me.Label31.TabIndex = 299
        Me.Label31.Text = "TRADE REFERENCE"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label29, "Invoicing_Form_CustApp.htm#CustApp_Label29")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label29, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label29.Location = New System.Drawing.Point(875, 342)
        Me.Label29.Name = "Label29"
        Me.CNetHelpProvider.SetShowHelp(Me.Label29, True)
        Me.Label29.Size = New System.Drawing.Size(96, 18)
        Me.Label29.TabIndex = 298
        Me.Label29.Text = "Telephone #:"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1TTrade1Phone
        '
        Me.C1TTrade1Phone.BackColor = System.Drawing.Color.White
        Me.C1TTrade1Phone.DisplayFormat.CustomFormat = "(999) 999-9999"
        Me.C1TTrade1Phone.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.CustomFormat
        Me.C1TTrade1Phone.DisplayFormat.Inherit = CType(0, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.C1TTrade1Phone.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1TTrade1Phone, "Invoicing_Form_CustApp.htm#CustApp_C1TTrade1Phone")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1TTrade1Phone, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1TTrade1Phone.Label = Me.Label29
        Me.C1TTrade1Phone.Location = New System.Drawing.Point(972, 342)
        Me.C1TTrade1Phone.Name = "C1TTrade1Phone"
        Me.CNetHelpProvider.SetShowHelp(Me.C1TTrade1Phone, True)
        Me.C1TTrade1Phone.Size = New System.Drawing.Size(146, 21)
        Me.C1TTrade1Phone.TabIndex = 30
        Me.C1TTrade1Phone.Tag = "TRADE1PHONE"
        '
        'txtTradeName1
        '
        Me.txtTradeName1.BackColor = System.Drawing.Color.White
        Me.txtTradeName1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtTradeName1, "Invoicing_Form_CustApp.htm#CustApp_txtTradeName1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtTradeName1, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtTradeName1.Location = New System.Drawing.Point(172, 342)
        Me.txtTradeName1.MaxLength = 70
        Me.txtTradeName1.Name = "txtTradeName1"
        Me.CNetHelpProvider.SetShowHelp(Me.txtTradeName1, True)
        Me.txtTradeName1.Size = New System.Drawing.Size(681, 21)
        Me.txtTradeName1.TabIndex = 29
        Me.txtTradeName1.Tag = "TRADENAME1"
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label30, "Invoicing_Form_CustApp.htm#CustApp_Label30")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label30, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label30.Location = New System.Drawing.Point(4, 342)
        Me.Label30.Name = "Label30"
        Me.CNetHelpProvider.SetShowHelp(Me.Label30, True)
        Me.Label30.Size = New System.Drawing.Size(167, 18)
        Me.Label30.TabIndex = 296
        Me.Label30.Text = "Name:"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox4, "Invoicing_Form_CustApp.htm#CustApp_GroupBox4")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox4, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox4.Location = New System.Drawing.Point(0, 310)
        Me.GroupBox4.Name = "GroupBox4"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox4, True)
        Me.GroupBox4.Size = New System.Drawing.Size(1122, 2)
        Me.GroupBox4.TabIndex = 294
        Me.GroupBox4.TabStop = False
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label23, "Invoicing_Form_CustApp.htm#CustApp_Label23")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label23, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label23.Location = New System.Drawing.Point(874, 232)
        Me.Label23.Name = "Label23"
        Me.CNetHelpProvider.SetShowHelp(Me.Label23, True)
        Me.Label23.Size = New System.Drawing.Size(96, 18)
        Me.Label23.TabIndex = 293
        Me.Label23.Text = "Telephone #:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1TEmployerPhone
        '
        Me.C1TEmployerPhone.BackColor = System.Drawing.Color.White
        Me.C1TEmployerPhone.DisplayFormat.CustomFormat = "(999) 999-9999"
        Me.C1TEmployerPhone.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.CustomFormat
        Me.C1TEmployerPhone.DisplayFormat.Inherit = CType(0, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.C1TEmployerPhone.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1TEmployerPhone, "Invoicing_Form_CustApp.htm#CustApp_C1TEmployerPhone")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1TEmployerPhone, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1TEmployerPhone.Label = Me.Label23
        Me.C1TEmployerPhone.Location = New System.Drawing.Point(971, 232)
        Me.C1TEmployerPhone.Name = "C1TEmployerPhone"
        Me.CNetHelpProvider.SetShowHelp(Me.C1TEmployerPhone, True)
        Me.C1TEmployerPhone.Size = New System.Drawing.Size(146, 21)
        Me.C1TEmployerPhone.TabIndex = 23
        Me.C1TEmployerPhone.Tag = "EMPLOYERPHONE"
        '
        'txtEmployerAddr1
        '
        Me.txtEmployerAddr1.BackColor = System.Drawing.Color.White
        Me.txtEmployerAddr1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtEmployerAddr1, "Invoicing_Form_CustApp.htm#CustApp_txtEmployerAddr1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtEmployerAddr1, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtEmployerAddr1.Location = New System.Drawing.Point(172, 259)
        Me.txtEmployerAddr1.MaxLength = 40
        Me.txtEmployerAddr1.Name = "txtEmployerAddr1"
        Me.CNetHelpProvider.SetShowHelp(Me.txtEmployerAddr1, True)
        Me.txtEmployerAddr1.Size = New System.Drawing.Size(402, 21)
        Me.txtEmployerAddr1.TabIndex = 24
        Me.txtEmployerAddr1.Tag = "EMPLOYERADDR1"
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label24, "Invoicing_Form_CustApp.htm#CustApp_Label24")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label24, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label24.Location = New System.Drawing.Point(6, 259)
        Me.Label24.Name = "Label24"
        Me.CNetHelpProvider.SetShowHelp(Me.Label24, True)
        Me.Label24.Size = New System.Drawing.Size(165, 18)
        Me.Label24.TabIndex = 288
        Me.Label24.Text = "Address Line 1:"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label25, "Invoicing_Form_CustApp.htm#CustApp_Label25")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label25, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label25.Location = New System.Drawing.Point(6, 283)
        Me.Label25.Name = "Label25"
        Me.CNetHelpProvider.SetShowHelp(Me.Label25, True)
        Me.Label25.Size = New System.Drawing.Size(165, 18)
        Me.Label25.TabIndex = 289
        Me.Label25.Text = "Address Line 2:"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtEmployerAddr2
        '
        Me.txtEmployerAddr2.BackColor = System.Drawing.Color.White
        Me.txtEmployerAddr2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtEmployerAddr2, "Invoicing_Form_CustApp.htm#CustApp_txtEmployerAddr2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtEmployerAddr2, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtEmployerAddr2.Location = New System.Drawing.Point(172, 283)
        Me.txtEmployerAddr2.MaxLength = 40
        Me.txtEmployerAddr2.Name = "txtEmployerAddr2"
        Me.CNetHelpProvider.SetShowHelp(Me.txtEmployerAddr2, True)
        Me.txtEmployerAddr2.Size = New System.Drawing.Size(402, 21)
        Me.txtEmployerAddr2.TabIndex = 25
        Me.txtEmployerAddr2.Tag = "EMPLOYERADDR2"
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label26, "Invoicing_Form_CustApp.htm#CustApp_Label26")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label26, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label26.Location = New System.Drawing.Point(582, 258)
        Me.Label26.Name = "Label26"
        Me.CNetHelpProvider.SetShowHelp(Me.Label26, True)
        Me.Label26.Size = New System.Drawing.Size(165, 18)
        Me.Label26.TabIndex = 290
        Me.Label26.Text = "City:"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtEmployerCity
        '
        Me.txtEmployerCity.BackColor = System.Drawing.Color.White
        Me.txtEmployerCity.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtEmployerCity, "Invoicing_Form_CustApp.htm#CustApp_txtEmployerCity")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtEmployerCity, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtEmployerCity.Location = New System.Drawing.Point(748, 258)
        Me.txtEmployerCity.MaxLength = 25
        Me.txtEmployerCity.Name = "txtEmployerCity"
        Me.CNetHelpProvider.SetShowHelp(Me.txtEmployerCity, True)
        Me.txtEmployerCity.Size = New System.Drawing.Size(259, 21)
        Me.txtEmployerCity.TabIndex = 26
        Me.txtEmployerCity.Tag = "EMPLOYERCITY"
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label27, "Invoicing_Form_CustApp.htm#CustApp_Label27")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label27, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label27.Location = New System.Drawing.Point(582, 282)
        Me.Label27.Name = "Label27"
        Me.CNetHelpProvider.SetShowHelp(Me.Label27, True)
        Me.Label27.Size = New System.Drawing.Size(165, 18)
        Me.Label27.TabIndex = 291
        Me.Label27.Text = "Province / State:"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtEmployerProvince
        '
        Me.txtEmployerProvince.BackColor = System.Drawing.Color.White
        Me.txtEmployerProvince.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtEmployerProvince.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtEmployerProvince, "Invoicing_Form_CustApp.htm#CustApp_txtEmployerProvince")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtEmployerProvince, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtEmployerProvince.Location = New System.Drawing.Point(748, 282)
        Me.txtEmployerProvince.MaxLength = 2
        Me.txtEmployerProvince.Name = "txtEmployerProvince"
        Me.CNetHelpProvider.SetShowHelp(Me.txtEmployerProvince, True)
        Me.txtEmployerProvince.Size = New System.Drawing.Size(47, 21)
        Me.txtEmployerProvince.TabIndex = 27
        Me.txtEmployerProvince.Tag = "EMPLOYERPROVINCE"
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label28, "Invoicing_Form_CustApp.htm#CustApp_Label28")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label28, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label28.Location = New System.Drawing.Point(804, 282)
        Me.Label28.Name = "Label28"
        Me.CNetHelpProvider.SetShowHelp(Me.Label28, True)
        Me.Label28.Size = New System.Drawing.Size(166, 18)
        Me.Label28.TabIndex = 287
        Me.Label28.Text = "Postal /Zip Code:"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtEmployerPostalCode
        '
        Me.txtEmployerPostalCode.BackColor = System.Drawing.Color.White
        Me.txtEmployerPostalCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtEmployerPostalCode.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtEmployerPostalCode, "Invoicing_Form_CustApp.htm#CustApp_txtEmployerPostalCode")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtEmployerPostalCode, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtEmployerPostalCode.Location = New System.Drawing.Point(971, 282)
        Me.txtEmployerPostalCode.MaxLength = 11
        Me.txtEmployerPostalCode.Name = "txtEmployerPostalCode"
        Me.CNetHelpProvider.SetShowHelp(Me.txtEmployerPostalCode, True)
        Me.txtEmployerPostalCode.Size = New System.Drawing.Size(143, 21)
        Me.txtEmployerPostalCode.TabIndex = 28
        Me.txtEmployerPostalCode.Tag = "EMPLOYERPOSTALCODE"
        '
        'txtEmployer
        '
        Me.txtEmployer.BackColor = System.Drawing.Color.White
        Me.txtEmployer.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtEmployer, "Invoicing_Form_CustApp.htm#CustApp_txtEmployer")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtEmployer, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtEmployer.Location = New System.Drawing.Point(171, 232)
        Me.txtEmployer.MaxLength = 70
        Me.txtEmployer.Name = "txtEmployer"
        Me.CNetHelpProvider.SetShowHelp(Me.txtEmployer, True)
        Me.txtEmployer.Size = New System.Drawing.Size(681, 21)
        Me.txtEmployer.TabIndex = 22
        Me.txtEmployer.Tag = "PRINCIPALNAME"
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label32, "Invoicing_Form_CustApp.htm#CustApp_Label32")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label32, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label32.Location = New System.Drawing.Point(3, 232)
        Me.Label32.Name = "Label32"
        Me.CNetHelpProvider.SetShowHelp(Me.Label32, True)
        Me.Label32.Size = New System.Drawing.Size(167, 18)
        Me.Label32.TabIndex = 276
        Me.Label32.Text = "Employer/Contracted To:"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox1, "Invoicing_Form_CustApp.htm#CustApp_GroupBox1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox1, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 224)
        Me.GroupBox1.Name = "GroupBox1"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox1, True)
        Me.GroupBox1.Size = New System.Drawing.Size(1122, 2)
        Me.GroupBox1.TabIndex = 273
        Me.GroupBox1.TabStop = False
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label22, "Invoicing_Form_CustApp.htm#CustApp_Label22")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label22, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label22.Location = New System.Drawing.Point(618, 146)
        Me.Label22.Name = "Label22"
        Me.CNetHelpProvider.SetShowHelp(Me.Label22, True)
        Me.Label22.Size = New System.Drawing.Size(129, 18)
        Me.Label22.TabIndex = 272
        Me.Label22.Text = "Telephone #:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1TPrincipalPhone
        '
        Me.C1TPrincipalPhone.BackColor = System.Drawing.Color.White
        Me.C1TPrincipalPhone.DisplayFormat.CustomFormat = "(999) 999-9999"
        Me.C1TPrincipalPhone.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.CustomFormat
        Me.C1TPrincipalPhone.DisplayFormat.Inherit = CType(0, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.C1TPrincipalPhone.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1TPrincipalPhone, "Invoicing_Form_CustApp.htm#CustApp_C1TPrincipalPhone")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1TPrincipalPhone, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1TPrincipalPhone.Label = Me.Label22
        Me.C1TPrincipalPhone.Location = New System.Drawing.Point(748, 146)
        Me.C1TPrincipalPhone.Name = "C1TPrincipalPhone"
        Me.CNetHelpProvider.SetShowHelp(Me.C1TPrincipalPhone, True)
        Me.C1TPrincipalPhone.Size = New System.Drawing.Size(138, 21)
        Me.C1TPrincipalPhone.TabIndex = 15
        Me.C1TPrincipalPhone.Tag = "PRINCIPALPHONE"
        '
        'txtPrincipalAddr1
        '
        Me.txtPrincipalAddr1.BackColor = System.Drawing.Color.White
        Me.txtPrincipalAddr1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtPrincipalAddr1, "Invoicing_Form_CustApp.htm#CustApp_txtPrincipalAddr1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtPrincipalAddr1, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtPrincipalAddr1.Location = New System.Drawing.Point(172, 173)
        Me.txtPrincipalAddr1.MaxLength = 40
        Me.txtPrincipalAddr1.Name = "txtPrincipalAddr1"
        Me.CNetHelpProvider.SetShowHelp(Me.txtPrincipalAddr1, True)
        Me.txtPrincipalAddr1.Size = New System.Drawing.Size(402, 21)
        Me.txtPrincipalAddr1.TabIndex = 17
        Me.txtPrincipalAddr1.Tag = "PRINCIPALADDR1"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label12, "Invoicing_Form_CustApp.htm#CustApp_Label12")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label12, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label12.Location = New System.Drawing.Point(6, 173)
        Me.Label12.Name = "Label12"
        Me.CNetHelpProvider.SetShowHelp(Me.Label12, True)
        Me.Label12.Size = New System.Drawing.Size(165, 18)
        Me.Label12.TabIndex = 267
        Me.Label12.Text = "Address Line 1:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label13, "Invoicing_Form_CustApp.htm#CustApp_Label13")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label13, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label13.Location = New System.Drawing.Point(6, 197)
        Me.Label13.Name = "Label13"
        Me.CNetHelpProvider.SetShowHelp(Me.Label13, True)
        Me.Label13.Size = New System.Drawing.Size(165, 18)
        Me.Label13.TabIndex = 268
        Me.Label13.Text = "Address Line 2:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPrincipalAddr2
        '
        Me.txtPrincipalAddr2.BackColor = System.Drawing.Color.White
        Me.txtPrincipalAddr2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtPrincipalAddr2, "Invoicing_Form_CustApp.htm#CustApp_txtPrincipalAddr2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtPrincipalAddr2, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtPrincipalAddr2.Location = New System.Drawing.Point(172, 197)
        Me.txtPrincipalAddr2.MaxLength = 40
        Me.txtPrincipalAddr2.Name = "txtPrincipalAddr2"
        Me.CNetHelpProvider.SetShowHelp(Me.txtPrincipalAddr2, True)
        Me.txtPrincipalAddr2.Size = New System.Drawing.Size(402, 21)
        Me.txtPrincipalAddr2.TabIndex = 18
        Me.txtPrincipalAddr2.Tag = "PRINCIPALADDR2"
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label15, "Invoicing_Form_CustApp.htm#CustApp_Label15")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label15, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label15.Location = New System.Drawing.Point(582, 172)
        Me.Label15.Name = "Label15"
        Me.CNetHelpProvider.SetShowHelp(Me.Label15, True)
        Me.Label15.Size = New System.Drawing.Size(165, 18)
        Me.Label15.TabIndex = 269
        Me.Label15.Text = "City:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPrincipalCity
        '
        Me.txtPrincipalCity.BackColor = System.Drawing.Color.White
        Me.txtPrincipalCity.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtPrincipalCity, "Invoicing_Form_CustApp.htm#CustApp_txtPrincipalCity")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtPrincipalCity, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtPrincipalCity.Location = New System.Drawing.Point(748, 172)
        Me.txtPrincipalCity.MaxLength = 25
        Me.txtPrincipalCity.Name = "txtPrincipalCity"
        Me.CNetHelpProvider.SetShowHelp(Me.txtPrincipalCity, True)
        Me.txtPrincipalCity.Size = New System.Drawing.Size(259, 21)
        Me.txtPrincipalCity.TabIndex = 19
        Me.txtPrincipalCity.Tag = "CITY"
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label16, "Invoicing_Form_CustApp.htm#CustApp_Label16")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label16, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label16.Location = New System.Drawing.Point(582, 196)
        Me.Label16.Name = "Label16"
        Me.CNetHelpProvider.SetShowHelp(Me.Label16, True)
        Me.Label16.Size = New System.Drawing.Size(165, 18)
        Me.Label16.TabIndex = 270
        Me.Label16.Text = "Province / State:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPrincipalProvince
        '
        Me.txtPrincipalProvince.BackColor = System.Drawing.Color.White
        Me.txtPrincipalProvince.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPrincipalProvince.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtPrincipalProvince, "Invoicing_Form_CustApp.htm#CustApp_txtPrincipalProvince")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtPrincipalProvince, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtPrincipalProvince.Location = New System.Drawing.Point(748, 196)
        Me.txtPrincipalProvince.MaxLength = 2
        Me.txtPrincipalProvince.Name = "txtPrincipalProvince"
        Me.CNetHelpProvider.SetShowHelp(Me.txtPrincipalProvince, True)
        Me.txtPrincipalProvince.Size = New System.Drawing.Size(47, 21)
        Me.txtPrincipalProvince.TabIndex = 20
        Me.txtPrincipalProvince.Tag = "PROVINCE"
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label21, "Invoicing_Form_CustApp.htm#CustApp_Label21")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label21, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label21.Location = New System.Drawing.Point(804, 196)
        Me.Label21.Name = "Label21"
        Me.CNetHelpProvider.SetShowHelp(Me.Label21, True)
        Me.Label21.Size = New System.Drawing.Size(166, 18)
        Me.Label21.TabIndex = 266
        Me.Label21.Text = "Postal /Zip Code:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPrincipalPostalCode
        '
        Me.txtPrincipalPostalCode.BackColor = System.Drawing.Color.White
        Me.txtPrincipalPostalCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPrincipalPostalCode.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtPrincipalPostalCode, "Invoicing_Form_CustApp.htm#CustApp_txtPrincipalPostalCode")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtPrincipalPostalCode, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtPrincipalPostalCode.Location = New System.Drawing.Point(971, 196)
        Me.txtPrincipalPostalCode.MaxLength = 11
        Me.txtPrincipalPostalCode.Name = "txtPrincipalPostalCode"
        Me.CNetHelpProvider.SetShowHelp(Me.txtPrincipalPostalCode, True)
        Me.txtPrincipalPostalCode.Size = New System.Drawing.Size(143, 21)
        Me.txtPrincipalPostalCode.TabIndex = 21
        Me.txtPrincipalPostalCode.Tag = "POSTALCODE"
        '
        'C1TSinNo
        '
        Me.C1TSinNo.BackColor = System.Drawing.Color.White
        Me.C1TSinNo.DisplayFormat.CustomFormat = "999-999-999"
        Me.C1TSinNo.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.CustomFormat
        Me.C1TSinNo.DisplayFormat.Inherit = CType(0, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.C1TSinNo.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.CustomFormat
        Me.C1TSinNo.EditFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.C1TSinNo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1TSinNo, "Invoicing_Form_CustApp.htm#CustApp_C1TSinNo")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1TSinNo, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1TSinNo.Label = Me.Label9
        Me.C1TSinNo.Location = New System.Drawing.Point(971, 120)
        Me.C1TSinNo.Name = "C1TSinNo"
        Me.CNetHelpProvider.SetShowHelp(Me.C1TSinNo, True)
        Me.C1TSinNo.Size = New System.Drawing.Size(146, 21)
        Me.C1TSinNo.TabIndex = 13
        Me.C1TSinNo.Tag = "SINNO"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label9, "Invoicing_Form_CustApp.htm#CustApp_Label9")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label9, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label9.Location = New System.Drawing.Point(899, 120)
        Me.Label9.Name = "Label9"
        Me.CNetHelpProvider.SetShowHelp(Me.Label9, True)
        Me.Label9.Size = New System.Drawing.Size(71, 18)
        Me.Label9.TabIndex = 260
        Me.Label9.Text = "S.I.N:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label1, "Invoicing_Form_CustApp.htm#CustApp_Label1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label1.Location = New System.Drawing.Point(605, 120)
        Me.Label1.Name = "Label1"
        Me.CNetHelpProvider.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(142, 18)
        Me.Label1.TabIndex = 258
        Me.Label1.Text = "D.O.B (Date of Birth):"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1DDOB
        '
        Me.C1DDOB.BackColor = System.Drawing.Color.White
        Me.C1DDOB.Calendar.DayNameLength = 1
        Me.C1DDOB.Calendar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DDOB.Calendar.MinDate = System.Windows.Forms.DateTimePicker.MinimumDateTime
        Me.C1DDOB.EmptyAsNull = True
        Me.C1DDOB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.C1DDOB.FormatType = CType(18, C1.Win.C1Input.FormatTypeEnum)
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1DDOB, "Invoicing_Form_CustApp.htm#CustApp_C1DDOB")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1DDOB, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1DDOB.Location = New System.Drawing.Point(748, 120)
        Me.C1DDOB.Name = "C1DDOB"
        Me.CNetHelpProvider.SetShowHelp(Me.C1DDOB, True)
        Me.C1DDOB.Size = New System.Drawing.Size(132, 20)
        Me.C1DDOB.TabIndex = 12
        Me.C1DDOB.Tag = "DOB"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox2, "Invoicing_Form_CustApp.htm#CustApp_GroupBox2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox2, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox2.Location = New System.Drawing.Point(0, 111)
        Me.GroupBox2.Name = "GroupBox2"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox2, True)
        Me.GroupBox2.Size = New System.Drawing.Size(1122, 2)
        Me.GroupBox2.TabIndex = 253
        Me.GroupBox2.TabStop = False
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label8, "Invoicing_Form_CustApp.htm#CustApp_Label8")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label8, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label8.Location = New System.Drawing.Point(6, 84)
        Me.Label8.Name = "Label8"
        Me.CNetHelpProvider.SetShowHelp(Me.Label8, True)
        Me.Label8.Size = New System.Drawing.Size(165, 18)
        Me.Label8.TabIndex = 244
        Me.Label8.Text = "Cellular #:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tdbCellNo
        '
        Me.tdbCellNo.BackColor = System.Drawing.Color.White
        Me.tdbCellNo.DisplayFormat.CustomFormat = "(999) 999-9999"
        Me.tdbCellNo.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.CustomFormat
        Me.tdbCellNo.DisplayFormat.Inherit = CType(0, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.tdbCellNo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.tdbCellNo, "Invoicing_Form_CustApp.htm#CustApp_tdbCellNo")
        Me.CNetHelpProvider.SetHelpNavigator(Me.tdbCellNo, System.Windows.Forms.HelpNavigator.Topic)
        Me.tdbCellNo.Label = Me.Label8
        Me.tdbCellNo.Location = New System.Drawing.Point(172, 84)
        Me.tdbCellNo.Name = "tdbCellNo"
        Me.CNetHelpProvider.SetShowHelp(Me.tdbCellNo, True)
        Me.tdbCellNo.Size = New System.Drawing.Size(160, 21)
        Me.tdbCellNo.TabIndex = 8
        Me.tdbCellNo.Tag = "CELLNO"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label2, "Invoicing_Form_CustApp.htm#CustApp_Label2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label2, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label2.Location = New System.Drawing.Point(5, 6)
        Me.Label2.Name = "Label2"
        Me.CNetHelpProvider.SetShowHelp(Me.Label2, True)
        Me.Label2.Size = New System.Drawing.Size(165, 18)
        Me.Label2.TabIndex = 233
        Me.Label2.Text = "Legal Business Name:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCompany
        '
        Me.txtCompany.BackColor = System.Drawing.Color.White
        Me.txtCompany.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtCompany, "Invoicing_Form_CustApp.htm#CustApp_txtCompany")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtCompany, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtCompany.Location = New System.Drawing.Point(171, 6)
        Me.txtCompany.MaxLength = 70
        Me.txtCompany.Name = "txtCompany"
        Me.CNetHelpProvider.SetShowHelp(Me.txtCompany, True)
        Me.txtCompany.Size = New System.Drawing.Size(681, 21)
        Me.txtCompany.TabIndex = 1
        Me.txtCompany.Tag = "COMPANY"
        '
        'txtDlNum
        '
        Me.txtDlNum.BackColor = System.Drawing.Color.White
        Me.txtDlNum.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDlNum.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtDlNum, "Invoicing_Form_CustApp.htm#CustApp_txtDlNum")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtDlNum, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtDlNum.Location = New System.Drawing.Point(971, 147)
        Me.txtDlNum.MaxLength = 15
        Me.txtDlNum.Name = "txtDlNum"
        Me.CNetHelpProvider.SetShowHelp(Me.txtDlNum, True)
        Me.txtDlNum.Size = New System.Drawing.Size(146, 21)
        Me.txtDlNum.TabIndex = 16
        Me.txtDlNum.Tag = "DLNUM"
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label17, "Invoicing_Form_CustApp.htm#CustApp_Label17")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label17, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label17.Location = New System.Drawing.Point(904, 147)
        Me.Label17.Name = "Label17"
        Me.CNetHelpProvider.SetShowHelp(Me.Label17, True)
        Me.Label17.Size = New System.Drawing.Size(66, 18)
        Me.Label17.TabIndex = 249
        Me.Label17.Text = "D/L #:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAddr1
        '
        Me.txtAddr1.BackColor = System.Drawing.Color.White
        Me.txtAddr1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtAddr1, "Invoicing_Form_CustApp.htm#CustApp_txtAddr1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtAddr1, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtAddr1.Location = New System.Drawing.Point(172, 33)
        Me.txtAddr1.MaxLength = 40
        Me.txtAddr1.Name = "txtAddr1"
        Me.CNetHelpProvider.SetShowHelp(Me.txtAddr1, True)
        Me.txtAddr1.Size = New System.Drawing.Size(402, 21)
        Me.txtAddr1.TabIndex = 3
        Me.txtAddr1.Tag = "ADDR1"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label3, "Invoicing_Form_CustApp.htm#CustApp_Label3")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label3, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label3.Location = New System.Drawing.Point(6, 33)
        Me.Label3.Name = "Label3"
        Me.CNetHelpProvider.SetShowHelp(Me.Label3, True)
        Me.Label3.Size = New System.Drawing.Size(165, 18)
        Me.Label3.TabIndex = 234
        Me.Label3.Text = "Address Line 1:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label4, "Invoicing_Form_CustApp.htm#CustApp_Label4")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label4, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label4.Location = New System.Drawing.Point(6, 57)
        Me.Label4.Name = "Label4"
        Me.CNetHelpProvider.SetShowHelp(Me.Label4, True)
        Me.Label4.Size = New System.Drawing.Size(165, 18)
        Me.Label4.TabIndex = 235
        Me.Label4.Text = "Address Line 2:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAddr2
        '
        Me.txtAddr2.BackColor = System.Drawing.Color.White
        Me.txtAddr2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtAddr2, "Invoicing_Form_CustApp.htm#CustApp_txtAddr2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtAddr2, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtAddr2.Location = New System.Drawing.Point(172, 57)
        Me.txtAddr2.MaxLength = 40
        Me.txtAddr2.Name = "txtAddr2"
        Me.CNetHelpProvider.SetShowHelp(Me.txtAddr2, True)
        Me.txtAddr2.Size = New System.Drawing.Size(402, 21)
        Me.txtAddr2.TabIndex = 4
        Me.txtAddr2.Tag = "ADDR2"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label5, "Invoicing_Form_CustApp.htm#CustApp_Label5")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label5, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label5.Location = New System.Drawing.Point(582, 32)
        Me.Label5.Name = "Label5"
        Me.CNetHelpProvider.SetShowHelp(Me.Label5, True)
        Me.Label5.Size = New System.Drawing.Size(165, 18)
        Me.Label5.TabIndex = 236
        Me.Label5.Text = "City:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ChkPORequired
        '
        Me.ChkPORequired.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkPORequired, "Invoicing_Form_CustApp.htm#CustApp_ChkPORequired")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkPORequired, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkPORequired.Location = New System.Drawing.Point(691, 554)
        Me.ChkPORequired.Name = "ChkPORequired"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkPORequired, True)
        Me.ChkPORequired.Size = New System.Drawing.Size(180, 18)
        Me.ChkPORequired.TabIndex = 46
        Me.ChkPORequired.Tag = "POREQUIRED"
        Me.ChkPORequired.Text = "P.O. Required"
        '
        'txtCity
        '
        Me.txtCity.BackColor = System.Drawing.Color.White
        Me.txtCity.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtCity, "Invoicing_Form_CustApp.htm#CustApp_txtCity")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtCity, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtCity.Location = New System.Drawing.Point(748, 32)
        Me.txtCity.MaxLength = 25
        Me.txtCity.Name = "txtCity"
        Me.CNetHelpProvider.SetShowHelp(Me.txtCity, True)
        Me.txtCity.Size = New System.Drawing.Size(259, 21)
        Me.txtCity.TabIndex = 5
        Me.txtCity.Tag = "CITY"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label6, "Invoicing_Form_CustApp.htm#CustApp_Label6")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label6, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label6.Location = New System.Drawing.Point(582, 56)
        Me.Label6.Name = "Label6"
        Me.CNetHelpProvider.SetShowHelp(Me.Label6, True)
        Me.Label6.Size = New System.Drawing.Size(165, 18)
        Me.Label6.TabIndex = 237
        Me.Label6.Text = "Province / State:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPstNo
        '
        Me.txtPstNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPstNo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtPstNo, "Invoicing_Form_CustApp.htm#CustApp_txtPstNo")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtPstNo, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtPstNo.Location = New System.Drawing.Point(172, 552)
        Me.txtPstNo.MaxLength = 15
        Me.txtPstNo.Name = "txtPstNo"
        Me.CNetHelpProvider.SetShowHelp(Me.txtPstNo, True)
        Me.txtPstNo.Size = New System.Drawing.Size(160, 21)
        Me.txtPstNo.TabIndex = 44
        Me.txtPstNo.Tag = "PSTNO"
        '
        'txtProvince
        '
        Me.txtProvince.BackColor = System.Drawing.Color.White
        Me.txtProvince.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtProvince.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtProvince, "Invoicing_Form_CustApp.htm#CustApp_txtProvince")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtProvince, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtProvince.Location = New System.Drawing.Point(748, 56)
        Me.txtProvince.MaxLength = 2
        Me.txtProvince.Name = "txtProvince"
        Me.CNetHelpProvider.SetShowHelp(Me.txtProvince, True)
        Me.txtProvince.Size = New System.Drawing.Size(47, 21)
        Me.txtProvince.TabIndex = 6
        Me.txtProvince.Tag = "PROVINCE"
        '
        'lblPstNo
        '
        Me.lblPstNo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblPstNo, "Invoicing_Form_CustApp.htm#CustApp_lblPstNo")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblPstNo, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPstNo.Location = New System.Drawing.Point(5, 552)
        Me.lblPstNo.Name = "lblPstNo"
        Me.CNetHelpProvider.SetShowHelp(Me.lblPstNo, True)
        Me.lblPstNo.Size = New System.Drawing.Size(166, 18)
        Me.lblPstNo.TabIndex = 246
        Me.lblPstNo.Text = "PST #:"
        Me.lblPstNo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label7, "Invoicing_Form_CustApp.htm#CustApp_Label7")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label7, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label7.Location = New System.Drawing.Point(804, 56)
        Me.Label7.Name = "Label7"
        Me.CNetHelpProvider.SetShowHelp(Me.Label7, True)
        Me.Label7.Size = New System.Drawing.Size(166, 18)
        Me.Label7.TabIndex = 231
        Me.Label7.Text = "Postal /Zip Code:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPostalCode
        '
        Me.txtPostalCode.BackColor = System.Drawing.Color.White
        Me.txtPostalCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPostalCode.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtPostalCode, "Invoicing_Form_CustApp.htm#CustApp_txtPostalCode")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtPostalCode, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtPostalCode.Location = New System.Drawing.Point(971, 56)
        Me.txtPostalCode.MaxLength = 11
        Me.txtPostalCode.Name = "txtPostalCode"
        Me.CNetHelpProvider.SetShowHelp(Me.txtPostalCode, True)
        Me.txtPostalCode.Size = New System.Drawing.Size(143, 21)
        Me.txtPostalCode.TabIndex = 7
        Me.txtPostalCode.Tag = "POSTALCODE"
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label11, "Invoicing_Form_CustApp.htm#CustApp_Label11")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label11, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label11.Location = New System.Drawing.Point(6, 146)
        Me.Label11.Name = "Label11"
        Me.CNetHelpProvider.SetShowHelp(Me.Label11, True)
        Me.Label11.Size = New System.Drawing.Size(165, 18)
        Me.Label11.TabIndex = 241
        Me.Label11.Text = "E-Mail Address:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ChkPstExempt
        '
        Me.ChkPstExempt.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkPstExempt, "Invoicing_Form_CustApp.htm#CustApp_ChkPstExempt")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkPstExempt, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkPstExempt.Location = New System.Drawing.Point(377, 555)
        Me.ChkPstExempt.Name = "ChkPstExempt"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkPstExempt, True)
        Me.ChkPstExempt.Size = New System.Drawing.Size(216, 18)
        Me.ChkPstExempt.TabIndex = 45
        Me.ChkPstExempt.Tag = "PSTEXEMPT"
        Me.ChkPstExempt.Text = "PST EXEMPT"
        '
        'txtEMail
        '
        Me.txtEMail.BackColor = System.Drawing.Color.White
        Me.txtEMail.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtEMail, "Invoicing_Form_CustApp.htm#CustApp_txtEMail")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtEMail, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtEMail.Location = New System.Drawing.Point(172, 146)
        Me.txtEMail.MaxLength = 40
        Me.txtEMail.Name = "txtEMail"
        Me.CNetHelpProvider.SetShowHelp(Me.txtEMail, True)
        Me.txtEMail.Size = New System.Drawing.Size(440, 21)
        Me.txtEMail.TabIndex = 14
        Me.txtEMail.Tag = "EMAIL"
        '
        'lblPhone
        '
        Me.lblPhone.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblPhone, "Invoicing_Form_CustApp.htm#CustApp_lblPhone")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblPhone, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPhone.Location = New System.Drawing.Point(353, 84)
        Me.lblPhone.Name = "lblPhone"
        Me.CNetHelpProvider.SetShowHelp(Me.lblPhone, True)
        Me.lblPhone.Size = New System.Drawing.Size(138, 18)
        Me.lblPhone.TabIndex = 238
        Me.lblPhone.Text = "Telephone #:"
        Me.lblPhone.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPrincipalName
        '
        Me.txtPrincipalName.BackColor = System.Drawing.Color.White
        Me.txtPrincipalName.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtPrincipalName, "Invoicing_Form_CustApp.htm#CustApp_txtPrincipalName")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtPrincipalName, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtPrincipalName.Location = New System.Drawing.Point(171, 119)
        Me.txtPrincipalName.MaxLength = 40
        Me.txtPrincipalName.Name = "txtPrincipalName"
        Me.CNetHelpProvider.SetShowHelp(Me.txtPrincipalName, True)
        Me.txtPrincipalName.Size = New System.Drawing.Size(403, 21)
        Me.txtPrincipalName.TabIndex = 11
        Me.txtPrincipalName.Tag = "PRINCIPALNAME"
        '
        'TdbPhone
        '
        Me.TdbPhone.BackColor = System.Drawing.Color.White
        Me.TdbPhone.DisplayFormat.CustomFormat = "(999) 999-9999"
        Me.TdbPhone.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.CustomFormat
        Me.TdbPhone.DisplayFormat.Inherit = CType(0, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.TdbPhone.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.TdbPhone, "Invoicing_Form_CustApp.htm#CustApp_TdbPhone")
        Me.CNetHelpProvider.SetHelpNavigator(Me.TdbPhone, System.Windows.Forms.HelpNavigator.Topic)
        Me.TdbPhone.Label = Me.lblPhone
        Me.TdbPhone.Location = New System.Drawing.Point(492, 84)
        Me.TdbPhone.Name = "TdbPhone"
        Me.CNetHelpProvider.SetShowHelp(Me.TdbPhone, True)
        Me.TdbPhone.Size = New System.Drawing.Size(162, 21)
        Me.TdbPhone.TabIndex = 9
        Me.TdbPhone.Tag = "PHONE"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label10, "Invoicing_Form_CustApp.htm#CustApp_Label10")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label10, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label10.Location = New System.Drawing.Point(3, 119)
        Me.Label10.Name = "Label10"
        Me.CNetHelpProvider.SetShowHelp(Me.Label10, True)
        Me.Label10.Size = New System.Drawing.Size(167, 18)
        Me.Label10.TabIndex = 240
        Me.Label10.Text = "Principal's Name:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tdbFax
        '
        Me.tdbFax.BackColor = System.Drawing.Color.White
        Me.tdbFax.DisplayFormat.CustomFormat = "(999) 999-9999"
        Me.tdbFax.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.CustomFormat
        Me.tdbFax.DisplayFormat.Inherit = CType(0, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.tdbFax.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.tdbFax, "Invoicing_Form_CustApp.htm#CustApp_tdbFax")
        Me.CNetHelpProvider.SetHelpNavigator(Me.tdbFax, System.Windows.Forms.HelpNavigator.Topic)
        Me.tdbFax.Label = Me.lblFax
        Me.tdbFax.Location = New System.Drawing.Point(748, 84)
        Me.tdbFax.Name = "tdbFax"
        Me.CNetHelpProvider.SetShowHelp(Me.tdbFax, True)
        Me.tdbFax.Size = New System.Drawing.Size(159, 21)
        Me.tdbFax.TabIndex = 10
        Me.tdbFax.Tag = "FAX"
        '
        'lblFax
        '
        Me.lblFax.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblFax, "Invoicing_Form_CustApp.htm#CustApp_lblFax")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblFax, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblFax.Location = New System.Drawing.Point(667, 84)
        Me.lblFax.Name = "lblFax"
        Me.CNetHelpProvider.SetShowHelp(Me.lblFax, True)
        Me.lblFax.Size = New System.Drawing.Size(80, 18)
        Me.lblFax.TabIndex = 239
        Me.lblFax.Text = "FAX:"
        Me.lblFax.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CustTabLegal
        '
        Me.CustTabLegal.BackColor = System.Drawing.SystemColors.Control
        Me.CustTabLegal.Controls.Add(Me.btnPrint2)
        Me.CustTabLegal.Controls.Add(Me.btnFont)
        Me.CustTabLegal.Controls.Add(Me.btnSave1)
        Me.CustTabLegal.Controls.Add(Me.btnCancel1)
        Me.CustTabLegal.Controls.Add(Me.RichLegalText)
        Me.CNetHelpProvider.SetHelpKeyword(Me.CustTabLegal, "Invoicing_Form_CustApp.htm#CustApp_CustTabLegal_1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.CustTabLegal, System.Windows.Forms.HelpNavigator.Topic)
        Me.CustTabLegal.Location = New System.Drawing.Point(4, 24)
        Me.CustTabLegal.Name = "CustTabLegal"
        Me.CustTabLegal.Padding = New System.Windows.Forms.Padding(3)
        Me.CNetHelpProvider.SetShowHelp(Me.CustTabLegal, True)
        Me.CustTabLegal.Size = New System.Drawing.Size(1123, 665)
        Me.CustTabLegal.TabIndex = 1
        Me.CustTabLegal.Text = "Legal Text"
        '
        'btnPrint2
        '
        Me.btnPrint2.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnPrint2.Enabled = False
        Me.btnPrint2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnPrint2, "Invoicing_Form_CustApp.htm#CustApp_btnPrint2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnPrint2, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnPrint2.Location = New System.Drawing.Point(824, 624)
        Me.btnPrint2.Name = "btnPrint2"
        Me.CNetHelpProvider.SetShowHelp(Me.btnPrint2, True)
        Me.btnPrint2.Size = New System.Drawing.Size(80, 27)
        Me.btnPrint2.TabIndex = 338
        Me.btnPrint2.Text = "&Print"
        Me.btnPrint2.UseVisualStyleBackColor = False
        '
        'btnFont
        '
        Me.btnFont.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnFont, "Invoicing_Form_CustApp.htm#CustApp_btnFont")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnFont, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnFont.Image = CType(resources.GetObject("btnFont.Image"), System.Drawing.Image)
        Me.btnFont.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnFont.Location = New System.Drawing.Point(501, 3)
        Me.btnFont.Name = "btnFont"
        Me.CNetHelpProvider.SetShowHelp(Me.btnFont, True)
        Me.btnFont.Size = New System.Drawing.Size(62, 26)
        Me.btnFont.TabIndex = 337
        Me.btnFont.Text = "&Font"
        Me.btnFont.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFont.UseVisualStyleBackColor = True
        '
        'btnSave1
        '
        Me.btnSave1.AccessibleDescription = ""
        Me.btnSave1.AccessibleName = ""
        Me.btnSave1.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnSave1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnSave1, "Invoicing_Form_CustApp.htm#CustApp_btnSave1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnSave1, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnSave1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSave1.Location = New System.Drawing.Point(435, 624)
        Me.btnSave1.Name = "btnSave1"
        Me.CNetHelpProvider.SetShowHelp(Me.btnSave1, True)
        Me.btnSave1.Size = New System.Drawing.Size(80, 27)
        Me.btnSave1.TabIndex = 49
        Me.btnSave1.Text = "&Save"
        Me.btnSave1.UseVisualStyleBackColor = False
        '
        'btnCancel1
        '
        Me.btnCancel1.AccessibleDescription = ""
        Me.btnCancel1.AccessibleName = ""
        Me.btnCancel1.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnCancel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnCancel1, "Invoicing_Form_CustApp.htm#CustApp_btnCancel1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnCancel1, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnCancel1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel1.Location = New System.Drawing.Point(611, 624)
        Me.btnCancel1.Name = "btnCancel1"
        Me.CNetHelpProvider.SetShowHelp(Me.btnCancel1, True)
        Me.btnCancel1.Size = New System.Drawing.Size(80, 27)
        Me.btnCancel1.TabIndex = 50
        Me.btnCancel1.Text = "E&xit"
        Me.btnCancel1.UseVisualStyleBackColor = False
        '
        'RichLegalText
        '
        Me.RichLegalText.AcceptsTab = True
        Me.CNetHelpProvider.SetHelpKeyword(Me.RichLegalText, "Invoicing_Form_CustApp.htm#CustApp_RichLegalText")
        Me.CNetHelpProvider.SetHelpNavigator(Me.RichLegalText, System.Windows.Forms.HelpNavigator.Topic)
        Me.RichLegalText.Location = New System.Drawing.Point(6, 33)
        Me.RichLegalText.Name = "RichLegalText"
        Me.CNetHelpProvider.SetShowHelp(Me.RichLegalText, True)
        Me.RichLegalText.Size = New System.Drawing.Size(1111, 574)
        Me.RichLegalText.TabIndex = 49
        Me.RichLegalText.Text = ""
        '
        'CNetHelpProvider
        '
        Me.CNetHelpProvider.HelpNamespace = "Invoicing.chm"
        '
        'C1SLight
        '
        Me.C1SLight.SetAutoResize(Me, True)
        '
        'CustApp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1139, 717)
        Me.Controls.Add(Me.CustTab)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.CNetHelpProvider.SetHelpKeyword(Me, "Invoicing_Form_CustApp.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CustApp"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Customer Credit Application"
        Me.CustTab.ResumeLayout(False)
        Me.CustTabCredit.ResumeLayout(False)
        Me.CustTabCredit.PerformLayout()
        CType(Me.C1NCrLimit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DAppDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1TBankPhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1TTrade3Phone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1TTrade2Phone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1TTrade1Phone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1TEmployerPhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1TPrincipalPhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1TSinNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DDOB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tdbCellNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TdbPhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tdbFax, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CustTabLegal.ResumeLayout(False)
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
