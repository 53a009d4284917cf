<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PayInv
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents CmbYear As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents CmbMonth As System.Windows.Forms.ComboBox
    Friend WithEvents txtCCNumber As System.Windows.Forms.TextBox
    Friend WithEvents btnCard As System.Windows.Forms.Button
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents C1CCardList As C1.Win.C1List.C1Combo
    Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PayInv))
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtPaidBy = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtCustName = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.tdbPhone = New C1.Win.C1Input.C1TextBox
        Me.btnDistribute = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.C1NDep = New C1.Win.C1Input.C1NumericEdit
        Me.Label9 = New System.Windows.Forms.Label
        Me.C1NDepInc = New C1.Win.C1Input.C1NumericEdit
        Me.ChkBadDebt = New System.Windows.Forms.CheckBox
        Me.btnCancel = New System.Windows.Forms.Button
        Me.lblApplied = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.lblApply = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.LblOwe = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.C1NAmount = New C1.Win.C1Input.C1NumericEdit
        Me.C1DTransDate = New C1.Win.C1Input.C1DateEdit
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.C1DChequeDate = New C1.Win.C1Input.C1DateEdit
        Me.Label3 = New System.Windows.Forms.Label
        Me.CmbPayType = New System.Windows.Forms.ComboBox
        Me.DbGPay = New C1.Win.C1TrueDBGrid.C1TrueDBGrid
        Me.txtCheqNo = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.BtnExit = New System.Windows.Forms.Button
        Me.btnPost = New System.Windows.Forms.Button
        Me.btnPayOne = New System.Windows.Forms.Button
        Me.btnPayAll = New System.Windows.Forms.Button
        Me.txtSchCustCode = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.gbHorvRule = New System.Windows.Forms.GroupBox
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.CmbYear = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.CmbMonth = New System.Windows.Forms.ComboBox
        Me.txtCCNumber = New System.Windows.Forms.TextBox
        Me.btnCard = New System.Windows.Forms.Button
        Me.Label18 = New System.Windows.Forms.Label
        Me.C1CCardList = New C1.Win.C1List.C1Combo
        Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider
        Me.lblTot = New System.Windows.Forms.Label
        Me.btnRecHist = New System.Windows.Forms.Button
        CType(Me.tdbPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NDep, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NDepInc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DTransDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DChequeDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DbGPay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1CCardList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label14, "Invoicing_Form_PayInv.htm#PayInv_Label14")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label14, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label14.Location = New System.Drawing.Point(7, 282)
        Me.Label14.Name = "Label14"
        Me.CNetHelpProvider.SetShowHelp(Me.Label14, True)
        Me.Label14.Size = New System.Drawing.Size(135, 18)
        Me.Label14.TabIndex = 108
        Me.Label14.Text = "Paid By:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPaidBy
        '
        Me.txtPaidBy.BackColor = System.Drawing.Color.White
        Me.txtPaidBy.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtPaidBy.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtPaidBy, "Invoicing_Form_PayInv.htm#PayInv_txtPaidBy")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtPaidBy, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtPaidBy.Location = New System.Drawing.Point(142, 282)
        Me.txtPaidBy.MaxLength = 50
        Me.txtPaidBy.Multiline = True
        Me.txtPaidBy.Name = "txtPaidBy"
        Me.CNetHelpProvider.SetShowHelp(Me.txtPaidBy, True)
        Me.txtPaidBy.Size = New System.Drawing.Size(523, 20)
        Me.txtPaidBy.TabIndex = 16
        Me.txtPaidBy.Tag = "PAIDBY"
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label13, "Invoicing_Form_PayInv.htm#PayInv_Label13")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label13, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label13.Location = New System.Drawing.Point(625, 12)
        Me.Label13.Name = "Label13"
        Me.CNetHelpProvider.SetShowHelp(Me.Label13, True)
        Me.Label13.Size = New System.Drawing.Size(128, 18)
        Me.Label13.TabIndex = 106
        Me.Label13.Text = "Telephone #:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCustName
        '
        Me.txtCustName.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtCustName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtCustName, "Invoicing_Form_PayInv.htm#PayInv_txtCustName")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtCustName, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtCustName.Location = New System.Drawing.Point(142, 12)
        Me.txtCustName.MaxLength = 50
        Me.txtCustName.Name = "txtCustName"
        Me.CNetHelpProvider.SetShowHelp(Me.txtCustName, True)
        Me.txtCustName.Size = New System.Drawing.Size(460, 20)
        Me.txtCustName.TabIndex = 0
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label12, "Invoicing_Form_PayInv.htm#PayInv_Label12")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label12, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label12.Location = New System.Drawing.Point(7, 12)
        Me.Label12.Name = "Label12"
        Me.CNetHelpProvider.SetShowHelp(Me.Label12, True)
        Me.Label12.Size = New System.Drawing.Size(135, 18)
        Me.Label12.TabIndex = 104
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
        Me.CNetHelpProvider.SetHelpKeyword(Me.tdbPhone, "Invoicing_Form_PayInv.htm#PayInv_tdbPhone")
        Me.CNetHelpProvider.SetHelpNavigator(Me.tdbPhone, System.Windows.Forms.HelpNavigator.Topic)
        Me.tdbPhone.Location = New System.Drawing.Point(754, 12)
        Me.tdbPhone.Name = "tdbPhone"
        Me.tdbPhone.PreValidation.Inherit = CType(193, C1.Win.C1Input.PreValidationInheritFlags)
        Me.CNetHelpProvider.SetShowHelp(Me.tdbPhone, True)
        Me.tdbPhone.Size = New System.Drawing.Size(145, 18)
        Me.tdbPhone.TabIndex = 1
        Me.tdbPhone.Tag = Nothing
        '
        'btnDistribute
        '
        Me.btnDistribute.AccessibleDescription = ""
        Me.btnDistribute.AccessibleName = ""
        Me.btnDistribute.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnDistribute, "Invoicing_Form_PayInv.htm#PayInv_btnDistribute")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnDistribute, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnDistribute.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDistribute.Location = New System.Drawing.Point(308, 308)
        Me.btnDistribute.Name = "btnDistribute"
        Me.CNetHelpProvider.SetShowHelp(Me.btnDistribute, True)
        Me.btnDistribute.Size = New System.Drawing.Size(125, 27)
        Me.btnDistribute.TabIndex = 17
        Me.btnDistribute.Text = "&Distribute Payment"
        Me.btnDistribute.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox1, "Invoicing_Form_PayInv.htm#PayInv_GroupBox1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox1, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 350)
        Me.GroupBox1.Name = "GroupBox1"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox1, True)
        Me.GroupBox1.Size = New System.Drawing.Size(944, 2)
        Me.GroupBox1.TabIndex = 102
        Me.GroupBox1.TabStop = False
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label11, "Invoicing_Form_PayInv.htm#PayInv_Label11")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label11, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label11.Location = New System.Drawing.Point(569, 204)
        Me.Label11.Name = "Label11"
        Me.CNetHelpProvider.SetShowHelp(Me.Label11, True)
        Me.Label11.Size = New System.Drawing.Size(192, 18)
        Me.Label11.TabIndex = 101
        Me.Label11.Text = "Include Pre-Payment/Deposit:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NDep
        '
        Me.C1NDep.BackColor = System.Drawing.Color.White
        Me.C1NDep.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.C1NDep.FormatType = C1.Win.C1Input.FormatTypeEnum.Currency
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1NDep, "Invoicing_Form_PayInv.htm#PayInv_C1NDep")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1NDep, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NDep.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NDep.Location = New System.Drawing.Point(762, 204)
        Me.C1NDep.Name = "C1NDep"
        Me.CNetHelpProvider.SetShowHelp(Me.C1NDep, True)
        Me.C1NDep.Size = New System.Drawing.Size(164, 18)
        Me.C1NDep.TabIndex = 14
        Me.C1NDep.Tag = Nothing
        Me.C1NDep.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label9, "Invoicing_Form_PayInv.htm#PayInv_Label9")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label9, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label9.Location = New System.Drawing.Point(569, 180)
        Me.Label9.Name = "Label9"
        Me.CNetHelpProvider.SetShowHelp(Me.Label9, True)
        Me.Label9.Size = New System.Drawing.Size(192, 18)
        Me.Label9.TabIndex = 99
        Me.Label9.Text = "Pre-Payment (Deposit) on File:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NDepInc
        '
        Me.C1NDepInc.BackColor = System.Drawing.Color.White
        Me.C1NDepInc.Enabled = False
        Me.C1NDepInc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.C1NDepInc.FormatType = C1.Win.C1Input.FormatTypeEnum.Currency
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1NDepInc, "Invoicing_Form_PayInv.htm#PayInv_C1NDepInc")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1NDepInc, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NDepInc.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NDepInc.Location = New System.Drawing.Point(762, 180)
        Me.C1NDepInc.Name = "C1NDepInc"
        Me.CNetHelpProvider.SetShowHelp(Me.C1NDepInc, True)
        Me.C1NDepInc.Size = New System.Drawing.Size(164, 18)
        Me.C1NDepInc.TabIndex = 13
        Me.C1NDepInc.Tag = Nothing
        Me.C1NDepInc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ChkBadDebt
        '
        Me.ChkBadDebt.Checked = True
        Me.ChkBadDebt.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkBadDebt, "Invoicing_Form_PayInv.htm#PayInv_ChkBadDebt")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkBadDebt, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkBadDebt.Location = New System.Drawing.Point(754, 34)
        Me.ChkBadDebt.Name = "ChkBadDebt"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkBadDebt, True)
        Me.ChkBadDebt.Size = New System.Drawing.Size(172, 18)
        Me.ChkBadDebt.TabIndex = 3
        Me.ChkBadDebt.Text = "Include Bad Debt Invoices"
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleDescription = ""
        Me.btnCancel.AccessibleName = ""
        Me.btnCancel.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnCancel, "Invoicing_Form_PayInv.htm#PayInv_btnCancel")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnCancel, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(25, 633)
        Me.btnCancel.Name = "btnCancel"
        Me.CNetHelpProvider.SetShowHelp(Me.btnCancel, True)
        Me.btnCancel.Size = New System.Drawing.Size(94, 27)
        Me.btnCancel.TabIndex = 22
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'lblApplied
        '
        Me.lblApplied.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblApplied.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblApplied.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblApplied.ForeColor = System.Drawing.Color.Red
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblApplied, "Invoicing_Form_PayInv.htm#PayInv_lblApplied")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblApplied, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblApplied.Location = New System.Drawing.Point(561, 358)
        Me.lblApplied.Name = "lblApplied"
        Me.CNetHelpProvider.SetShowHelp(Me.lblApplied, True)
        Me.lblApplied.Size = New System.Drawing.Size(224, 20)
        Me.lblApplied.TabIndex = 96
        Me.lblApplied.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label10, "Invoicing_Form_PayInv.htm#PayInv_Label10")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label10, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label10.Location = New System.Drawing.Point(482, 358)
        Me.Label10.Name = "Label10"
        Me.CNetHelpProvider.SetShowHelp(Me.Label10, True)
        Me.Label10.Size = New System.Drawing.Size(79, 20)
        Me.Label10.TabIndex = 95
        Me.Label10.Text = "Applied:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblApply
        '
        Me.lblApply.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblApply.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblApply.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblApply.ForeColor = System.Drawing.Color.Red
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblApply, "Invoicing_Form_PayInv.htm#PayInv_lblApply")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblApply, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblApply.Location = New System.Drawing.Point(253, 358)
        Me.lblApply.Name = "lblApply"
        Me.CNetHelpProvider.SetShowHelp(Me.lblApply, True)
        Me.lblApply.Size = New System.Drawing.Size(188, 20)
        Me.lblApply.TabIndex = 94
        Me.lblApply.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label8, "Invoicing_Form_PayInv.htm#PayInv_Label8")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label8, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label8.Location = New System.Drawing.Point(121, 358)
        Me.Label8.Name = "Label8"
        Me.CNetHelpProvider.SetShowHelp(Me.Label8, True)
        Me.Label8.Size = New System.Drawing.Size(132, 20)
        Me.Label8.TabIndex = 93
        Me.Label8.Text = "To Apply:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblOwe
        '
        Me.LblOwe.BackColor = System.Drawing.Color.SkyBlue
        Me.LblOwe.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblOwe.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblOwe.ForeColor = System.Drawing.Color.Red
        Me.CNetHelpProvider.SetHelpKeyword(Me.LblOwe, "Invoicing_Form_PayInv.htm#PayInv_LblOwe")
        Me.CNetHelpProvider.SetHelpNavigator(Me.LblOwe, System.Windows.Forms.HelpNavigator.Topic)
        Me.LblOwe.Location = New System.Drawing.Point(430, 69)
        Me.LblOwe.Name = "LblOwe"
        Me.CNetHelpProvider.SetShowHelp(Me.LblOwe, True)
        Me.LblOwe.Size = New System.Drawing.Size(477, 20)
        Me.LblOwe.TabIndex = 92
        Me.LblOwe.Text = "Total Outstanding:"
        Me.LblOwe.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label7, "Invoicing_Form_PayInv.htm#PayInv_Label7")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label7, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label7.Location = New System.Drawing.Point(7, 260)
        Me.Label7.Name = "Label7"
        Me.CNetHelpProvider.SetShowHelp(Me.Label7, True)
        Me.Label7.Size = New System.Drawing.Size(135, 18)
        Me.Label7.TabIndex = 91
        Me.Label7.Text = "Notes:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNotes
        '
        Me.txtNotes.BackColor = System.Drawing.Color.White
        Me.txtNotes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtNotes.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtNotes, "Invoicing_Form_PayInv.htm#PayInv_txtNotes")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtNotes, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtNotes.Location = New System.Drawing.Point(142, 260)
        Me.txtNotes.MaxLength = 60
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.CNetHelpProvider.SetShowHelp(Me.txtNotes, True)
        Me.txtNotes.Size = New System.Drawing.Size(740, 20)
        Me.txtNotes.TabIndex = 15
        Me.txtNotes.Tag = "DESCRIPT"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label6, "Invoicing_Form_PayInv.htm#PayInv_Label6")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label6, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label6.Location = New System.Drawing.Point(7, 204)
        Me.Label6.Name = "Label6"
        Me.CNetHelpProvider.SetShowHelp(Me.Label6, True)
        Me.Label6.Size = New System.Drawing.Size(135, 18)
        Me.Label6.TabIndex = 89
        Me.Label6.Text = "Payment Amount:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NAmount
        '
        Me.C1NAmount.BackColor = System.Drawing.Color.White
        Me.C1NAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.C1NAmount.FormatType = C1.Win.C1Input.FormatTypeEnum.Currency
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1NAmount, "Invoicing_Form_PayInv.htm#PayInv_C1NAmount")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1NAmount, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NAmount.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NAmount.Location = New System.Drawing.Point(142, 204)
        Me.C1NAmount.Name = "C1NAmount"
        Me.CNetHelpProvider.SetShowHelp(Me.C1NAmount, True)
        Me.C1NAmount.Size = New System.Drawing.Size(168, 18)
        Me.C1NAmount.TabIndex = 12
        Me.C1NAmount.Tag = "AMOUNT"
        Me.C1NAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'C1DTransDate
        '
        Me.C1DTransDate.AllowSpinLoop = False
        Me.C1DTransDate.BackColor = System.Drawing.Color.White
        Me.C1DTransDate.Calendar.CurrentCulture = New System.Globalization.CultureInfo("en-CA")
        Me.C1DTransDate.Calendar.DayNameLength = 1
        Me.C1DTransDate.Calendar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DTransDate.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.C1DTransDate.EmptyAsNull = True
        Me.C1DTransDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.C1DTransDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1DTransDate, "Invoicing_Form_PayInv.htm#PayInv_C1DTransDate")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1DTransDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1DTransDate.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1DTransDate.Location = New System.Drawing.Point(430, 180)
        Me.C1DTransDate.Name = "C1DTransDate"
        Me.CNetHelpProvider.SetShowHelp(Me.C1DTransDate, True)
        Me.C1DTransDate.Size = New System.Drawing.Size(132, 18)
        Me.C1DTransDate.TabIndex = 11
        Me.C1DTransDate.Tag = "TRANSDATE"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label5, "Invoicing_Form_PayInv.htm#PayInv_Label5")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label5, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label5.Location = New System.Drawing.Point(7, 180)
        Me.Label5.Name = "Label5"
        Me.CNetHelpProvider.SetShowHelp(Me.Label5, True)
        Me.Label5.Size = New System.Drawing.Size(135, 18)
        Me.Label5.TabIndex = 86
        Me.Label5.Text = "Cheque Date:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label4, "Invoicing_Form_PayInv.htm#PayInv_Label4")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label4, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label4.Location = New System.Drawing.Point(7, 91)
        Me.Label4.Name = "Label4"
        Me.CNetHelpProvider.SetShowHelp(Me.Label4, True)
        Me.Label4.Size = New System.Drawing.Size(135, 20)
        Me.Label4.TabIndex = 85
        Me.Label4.Text = "Cheque / Ref. #:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1DChequeDate
        '
        Me.C1DChequeDate.AllowSpinLoop = False
        Me.C1DChequeDate.BackColor = System.Drawing.Color.White
        Me.C1DChequeDate.Calendar.CurrentCulture = New System.Globalization.CultureInfo("en-CA")
        Me.C1DChequeDate.Calendar.DayNameLength = 1
        Me.C1DChequeDate.Calendar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DChequeDate.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.C1DChequeDate.EmptyAsNull = True
        Me.C1DChequeDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.C1DChequeDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1DChequeDate, "Invoicing_Form_PayInv.htm#PayInv_C1DChequeDate")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1DChequeDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1DChequeDate.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1DChequeDate.Location = New System.Drawing.Point(142, 180)
        Me.C1DChequeDate.Name = "C1DChequeDate"
        Me.CNetHelpProvider.SetShowHelp(Me.C1DChequeDate, True)
        Me.C1DChequeDate.Size = New System.Drawing.Size(124, 18)
        Me.C1DChequeDate.TabIndex = 10
        Me.C1DChequeDate.Tag = "CHEQUEDATE"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label3, "Invoicing_Form_PayInv.htm#PayInv_Label3")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label3, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label3.Location = New System.Drawing.Point(7, 69)
        Me.Label3.Name = "Label3"
        Me.CNetHelpProvider.SetShowHelp(Me.Label3, True)
        Me.Label3.Size = New System.Drawing.Size(135, 18)
        Me.Label3.TabIndex = 83
        Me.Label3.Text = "Payment Type:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbPayType
        '
        Me.CmbPayType.BackColor = System.Drawing.Color.White
        Me.CmbPayType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CNetHelpProvider.SetHelpKeyword(Me.CmbPayType, "Invoicing_Form_PayInv.htm#PayInv_CmbPayType")
        Me.CNetHelpProvider.SetHelpNavigator(Me.CmbPayType, System.Windows.Forms.HelpNavigator.Topic)
        Me.CmbPayType.Location = New System.Drawing.Point(142, 69)
        Me.CmbPayType.Name = "CmbPayType"
        Me.CNetHelpProvider.SetShowHelp(Me.CmbPayType, True)
        Me.CmbPayType.Size = New System.Drawing.Size(276, 21)
        Me.CmbPayType.TabIndex = 4
        '
        'DbGPay
        '
        Me.DbGPay.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DbGPay.Caption = "Outstanding Invoices"
        Me.DbGPay.CaptionHeight = 17
        Me.DbGPay.Cursor = System.Windows.Forms.Cursors.Default
        Me.DbGPay.ForeColor = System.Drawing.Color.Red
        Me.DbGPay.GroupByCaption = "Drag a column header here to group by that column"
        Me.CNetHelpProvider.SetHelpKeyword(Me.DbGPay, "Invoicing_Form_PayInv.htm#PayInv_DbGPay")
        Me.CNetHelpProvider.SetHelpNavigator(Me.DbGPay, System.Windows.Forms.HelpNavigator.Topic)
        Me.DbGPay.Images.Add(CType(resources.GetObject("DbGPay.Images"), System.Drawing.Image))
        Me.DbGPay.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DbGPay.Location = New System.Drawing.Point(193, 399)
        Me.DbGPay.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.HighlightCell
        Me.DbGPay.Name = "DbGPay"
        Me.DbGPay.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.DbGPay.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.DbGPay.PreviewInfo.ZoomFactor = 75
        Me.DbGPay.PrintInfo.PageSettings = CType(resources.GetObject("DbGPay.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.DbGPay.PropBag = resources.GetString("DbGPay.PropBag")
        Me.DbGPay.RowHeight = 18
        Me.DbGPay.RowSubDividerColor = System.Drawing.Color.White
        Me.CNetHelpProvider.SetShowHelp(Me.DbGPay, True)
        Me.DbGPay.Size = New System.Drawing.Size(689, 326)
        Me.DbGPay.TabIndex = 23
        Me.DbGPay.Text = "Outstanding Invoices"
        Me.DbGPay.VisualStyle = C1.Win.C1TrueDBGrid.VisualStyle.Office2010Blue
        '
        'txtCheqNo
        '
        Me.txtCheqNo.BackColor = System.Drawing.Color.White
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtCheqNo, "Invoicing_Form_PayInv.htm#PayInv_txtCheqNo")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtCheqNo, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtCheqNo.Location = New System.Drawing.Point(142, 91)
        Me.txtCheqNo.MaxLength = 20
        Me.txtCheqNo.Name = "txtCheqNo"
        Me.CNetHelpProvider.SetShowHelp(Me.txtCheqNo, True)
        Me.txtCheqNo.Size = New System.Drawing.Size(222, 20)
        Me.txtCheqNo.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label2, "Invoicing_Form_PayInv.htm#PayInv_Label2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label2, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label2.Location = New System.Drawing.Point(300, 180)
        Me.Label2.Name = "Label2"
        Me.CNetHelpProvider.SetShowHelp(Me.Label2, True)
        Me.Label2.Size = New System.Drawing.Size(127, 18)
        Me.Label2.TabIndex = 78
        Me.Label2.Text = "Transaction Date:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtnExit
        '
        Me.BtnExit.AccessibleDescription = ""
        Me.BtnExit.AccessibleName = ""
        Me.BtnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.BtnExit, "Invoicing_Form_PayInv.htm#PayInv_BtnExit")
        Me.CNetHelpProvider.SetHelpNavigator(Me.BtnExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.BtnExit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnExit.Location = New System.Drawing.Point(540, 308)
        Me.BtnExit.Name = "BtnExit"
        Me.CNetHelpProvider.SetShowHelp(Me.BtnExit, True)
        Me.BtnExit.Size = New System.Drawing.Size(125, 27)
        Me.BtnExit.TabIndex = 18
        Me.BtnExit.Text = "E&xit"
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'btnPost
        '
        Me.btnPost.AccessibleDescription = ""
        Me.btnPost.AccessibleName = ""
        Me.btnPost.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnPost, "Invoicing_Form_PayInv.htm#PayInv_btnPost")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnPost, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnPost.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnPost.Location = New System.Drawing.Point(25, 552)
        Me.btnPost.Name = "btnPost"
        Me.CNetHelpProvider.SetShowHelp(Me.btnPost, True)
        Me.btnPost.Size = New System.Drawing.Size(94, 27)
        Me.btnPost.TabIndex = 21
        Me.btnPost.Text = "Pos&t"
        Me.btnPost.UseVisualStyleBackColor = False
        '
        'btnPayOne
        '
        Me.btnPayOne.AccessibleDescription = ""
        Me.btnPayOne.AccessibleName = ""
        Me.btnPayOne.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnPayOne, "Invoicing_Form_PayInv.htm#PayInv_btnPayOne")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnPayOne, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnPayOne.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnPayOne.Location = New System.Drawing.Point(25, 420)
        Me.btnPayOne.Name = "btnPayOne"
        Me.CNetHelpProvider.SetShowHelp(Me.btnPayOne, True)
        Me.btnPayOne.Size = New System.Drawing.Size(94, 27)
        Me.btnPayOne.TabIndex = 19
        Me.btnPayOne.Text = "&Pay Selected"
        Me.btnPayOne.UseVisualStyleBackColor = False
        '
        'btnPayAll
        '
        Me.btnPayAll.AccessibleDescription = ""
        Me.btnPayAll.AccessibleName = ""
        Me.btnPayAll.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnPayAll, "Invoicing_Form_PayInv.htm#PayInv_btnPayAll")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnPayAll, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnPayAll.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnPayAll.Location = New System.Drawing.Point(25, 484)
        Me.btnPayAll.Name = "btnPayAll"
        Me.CNetHelpProvider.SetShowHelp(Me.btnPayAll, True)
        Me.btnPayAll.Size = New System.Drawing.Size(94, 27)
        Me.btnPayAll.TabIndex = 20
        Me.btnPayAll.Text = "Pay &All"
        Me.btnPayAll.UseVisualStyleBackColor = False
        '
        'txtSchCustCode
        '
        Me.txtSchCustCode.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtSchCustCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtSchCustCode, "Invoicing_Form_PayInv.htm#PayInv_txtSchCustCode")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtSchCustCode, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtSchCustCode.Location = New System.Drawing.Point(142, 34)
        Me.txtSchCustCode.MaxLength = 20
        Me.txtSchCustCode.Name = "txtSchCustCode"
        Me.CNetHelpProvider.SetShowHelp(Me.txtSchCustCode, True)
        Me.txtSchCustCode.Size = New System.Drawing.Size(208, 20)
        Me.txtSchCustCode.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label1, "Invoicing_Form_PayInv.htm#PayInv_Label1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label1.Location = New System.Drawing.Point(7, 34)
        Me.Label1.Name = "Label1"
        Me.CNetHelpProvider.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(135, 18)
        Me.Label1.TabIndex = 77
        Me.Label1.Text = "Customer Code:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'gbHorvRule
        '
        Me.gbHorvRule.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.gbHorvRule, "Invoicing_Form_PayInv.htm#PayInv_gbHorvRule")
        Me.CNetHelpProvider.SetHelpNavigator(Me.gbHorvRule, System.Windows.Forms.HelpNavigator.Topic)
        Me.gbHorvRule.Location = New System.Drawing.Point(0, 390)
        Me.gbHorvRule.Name = "gbHorvRule"
        Me.CNetHelpProvider.SetShowHelp(Me.gbHorvRule, True)
        Me.gbHorvRule.Size = New System.Drawing.Size(944, 2)
        Me.gbHorvRule.TabIndex = 76
        Me.gbHorvRule.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox2, "Invoicing_Form_PayInv.htm#PayInv_GroupBox2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox2, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox2.Location = New System.Drawing.Point(0, 60)
        Me.GroupBox2.Name = "GroupBox2"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox2, True)
        Me.GroupBox2.Size = New System.Drawing.Size(944, 2)
        Me.GroupBox2.TabIndex = 109
        Me.GroupBox2.TabStop = False
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label15, "Invoicing_Form_PayInv.htm#PayInv_Label15")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label15, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label15.Location = New System.Drawing.Point(7, 144)
        Me.Label15.Name = "Label15"
        Me.CNetHelpProvider.SetShowHelp(Me.Label15, True)
        Me.Label15.Size = New System.Drawing.Size(135, 18)
        Me.Label15.TabIndex = 149
        Me.Label15.Text = "Card Number:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label16, "Invoicing_Form_PayInv.htm#PayInv_Label16")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label16, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label16.Location = New System.Drawing.Point(607, 144)
        Me.Label16.Name = "Label16"
        Me.CNetHelpProvider.SetShowHelp(Me.Label16, True)
        Me.Label16.Size = New System.Drawing.Size(120, 18)
        Me.Label16.TabIndex = 148
        Me.Label16.Text = "Expiry Date: YYYY:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbYear
        '
        Me.CmbYear.BackColor = System.Drawing.Color.White
        Me.CmbYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CNetHelpProvider.SetHelpKeyword(Me.CmbYear, "Invoicing_Form_PayInv.htm#PayInv_CmbYear")
        Me.CNetHelpProvider.SetHelpNavigator(Me.CmbYear, System.Windows.Forms.HelpNavigator.Topic)
        Me.CmbYear.Location = New System.Drawing.Point(727, 144)
        Me.CmbYear.Name = "CmbYear"
        Me.CNetHelpProvider.SetShowHelp(Me.CmbYear, True)
        Me.CmbYear.Size = New System.Drawing.Size(93, 21)
        Me.CmbYear.TabIndex = 9
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label17, "Invoicing_Form_PayInv.htm#PayInv_Label17")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label17, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label17.Location = New System.Drawing.Point(411, 144)
        Me.Label17.Name = "Label17"
        Me.CNetHelpProvider.SetShowHelp(Me.Label17, True)
        Me.Label17.Size = New System.Drawing.Size(120, 18)
        Me.Label17.TabIndex = 147
        Me.Label17.Text = "Expiry Date: MM:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbMonth
        '
        Me.CmbMonth.BackColor = System.Drawing.Color.White
        Me.CmbMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CNetHelpProvider.SetHelpKeyword(Me.CmbMonth, "Invoicing_Form_PayInv.htm#PayInv_CmbMonth")
        Me.CNetHelpProvider.SetHelpNavigator(Me.CmbMonth, System.Windows.Forms.HelpNavigator.Topic)
        Me.CmbMonth.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.CmbMonth.Location = New System.Drawing.Point(531, 144)
        Me.CmbMonth.Name = "CmbMonth"
        Me.CNetHelpProvider.SetShowHelp(Me.CmbMonth, True)
        Me.CmbMonth.Size = New System.Drawing.Size(63, 21)
        Me.CmbMonth.TabIndex = 8
        '
        'txtCCNumber
        '
        Me.txtCCNumber.BackColor = System.Drawing.Color.White
        Me.txtCCNumber.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCCNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtCCNumber.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtCCNumber, "Invoicing_Form_PayInv.htm#PayInv_txtCCNumber")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtCCNumber, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtCCNumber.Location = New System.Drawing.Point(142, 144)
        Me.txtCCNumber.MaxLength = 20
        Me.txtCCNumber.Multiline = True
        Me.txtCCNumber.Name = "txtCCNumber"
        Me.CNetHelpProvider.SetShowHelp(Me.txtCCNumber, True)
        Me.txtCCNumber.Size = New System.Drawing.Size(257, 20)
        Me.txtCCNumber.TabIndex = 7
        Me.txtCCNumber.Tag = "CCNUMBER"
        '
        'btnCard
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnCard, "Invoicing_Form_PayInv.htm#PayInv_btnCard")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnCard, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnCard.Location = New System.Drawing.Point(502, 117)
        Me.btnCard.Name = "btnCard"
        Me.CNetHelpProvider.SetShowHelp(Me.btnCard, True)
        Me.btnCard.Size = New System.Drawing.Size(92, 22)
        Me.btnCard.TabIndex = 110
        Me.btnCard.Text = "&Add Card #"
        Me.btnCard.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label18, "Invoicing_Form_PayInv.htm#PayInv_Label18")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label18, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label18.Location = New System.Drawing.Point(7, 117)
        Me.Label18.Name = "Label18"
        Me.CNetHelpProvider.SetShowHelp(Me.Label18, True)
        Me.Label18.Size = New System.Drawing.Size(135, 18)
        Me.Label18.TabIndex = 145
        Me.Label18.Text = "Customer Cards List:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1CCardList
        '
        Me.C1CCardList.AddItemSeparator = Global.Microsoft.VisualBasic.ChrW(59)
        Me.C1CCardList.Caption = ""
        Me.C1CCardList.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.C1CCardList.ComboStyle = C1.Win.C1List.ComboStyleEnum.DropdownList
        Me.C1CCardList.DataMode = C1.Win.C1List.DataModeEnum.AddItem
        Me.C1CCardList.DeadAreaBackColor = System.Drawing.Color.Empty
        Me.C1CCardList.EditorBackColor = System.Drawing.SystemColors.Window
        Me.C1CCardList.EditorFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1CCardList.EditorForeColor = System.Drawing.SystemColors.WindowText
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1CCardList, "Invoicing_Form_PayInv.htm#PayInv_C1CCardList")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1CCardList, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1CCardList.Images.Add(CType(resources.GetObject("C1CCardList.Images"), System.Drawing.Image))
        Me.C1CCardList.Location = New System.Drawing.Point(142, 117)
        Me.C1CCardList.MatchEntryTimeout = CType(2000, Long)
        Me.C1CCardList.MaxDropDownItems = CType(5, Short)
        Me.C1CCardList.MaxLength = 32767
        Me.C1CCardList.MouseCursor = System.Windows.Forms.Cursors.Default
        Me.C1CCardList.Name = "C1CCardList"
        Me.C1CCardList.PropBag = resources.GetString("C1CCardList.PropBag")
        Me.C1CCardList.RowDivider.Style = C1.Win.C1List.LineStyleEnum.[None]
        Me.C1CCardList.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.CNetHelpProvider.SetShowHelp(Me.C1CCardList, True)
        Me.C1CCardList.Size = New System.Drawing.Size(348, 21)
        Me.C1CCardList.TabIndex = 6
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox3, "Invoicing_Form_PayInv.htm#PayInv_GroupBox3")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox3, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox3.Location = New System.Drawing.Point(142, 390)
        Me.GroupBox3.Name = "GroupBox3"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox3, True)
        Me.GroupBox3.Size = New System.Drawing.Size(2, 350)
        Me.GroupBox3.TabIndex = 150
        Me.GroupBox3.TabStop = False
        '
        'CNetHelpProvider
        '
        Me.CNetHelpProvider.HelpNamespace = "Invoicing.chm"
        '
        'lblTot
        '
        Me.lblTot.AutoSize = True
        Me.lblTot.Location = New System.Drawing.Point(142, 235)
        Me.lblTot.Name = "lblTot"
        Me.lblTot.Size = New System.Drawing.Size(0, 13)
        Me.lblTot.TabIndex = 151
        '
        'btnRecHist
        '
        Me.btnRecHist.AccessibleDescription = ""
        Me.btnRecHist.AccessibleName = ""
        Me.btnRecHist.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnRecHist, "Invoicing_Form_PayInv.htm#PayInv_btnDistribute")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnRecHist, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnRecHist.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnRecHist.Location = New System.Drawing.Point(782, 308)
        Me.btnRecHist.Name = "btnRecHist"
        Me.CNetHelpProvider.SetShowHelp(Me.btnRecHist, True)
        Me.btnRecHist.Size = New System.Drawing.Size(150, 27)
        Me.btnRecHist.TabIndex = 23
        Me.btnRecHist.Text = "&View Payment History"
        Me.btnRecHist.UseVisualStyleBackColor = False
        '
        'PayInv
        '
        Me.C1SLight.SetAutoResize(Me, True)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(944, 738)
        Me.Controls.Add(Me.btnRecHist)
        Me.Controls.Add(Me.lblTot)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.CmbYear)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.CmbMonth)
        Me.Controls.Add(Me.txtCCNumber)
        Me.Controls.Add(Me.btnCard)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.C1CCardList)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtCustName)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.tdbPhone)
        Me.Controls.Add(Me.txtPaidBy)
        Me.Controls.Add(Me.ChkBadDebt)
        Me.Controls.Add(Me.btnPost)
        Me.Controls.Add(Me.txtSchCustCode)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnPayAll)
        Me.Controls.Add(Me.btnPayOne)
        Me.Controls.Add(Me.DbGPay)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.btnDistribute)
        Me.Controls.Add(Me.C1NDep)
        Me.Controls.Add(Me.gbHorvRule)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.C1NDepInc)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.lblApply)
        Me.Controls.Add(Me.LblOwe)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lblApplied)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.CmbPayType)
        Me.Controls.Add(Me.C1NAmount)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.C1DTransDate)
        Me.Controls.Add(Me.txtCheqNo)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.C1DChequeDate)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me, "Invoicing_Form_PayInv.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "PayInv"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Invoice Payments (Receipts)"
        CType(Me.tdbPhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NDep, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NDepInc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DTransDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DChequeDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DbGPay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1CCardList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents gbHorvRule As System.Windows.Forms.GroupBox
    Friend WithEvents txtSchCustCode As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents txtCheqNo As System.Windows.Forms.TextBox
    Friend WithEvents CmbPayType As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents C1DChequeDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents C1DTransDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents C1NAmount As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents LblOwe As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblApply As System.Windows.Forms.Label
    Friend WithEvents lblApplied As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents DbGPay As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents btnPost As System.Windows.Forms.Button
    Friend WithEvents btnPayOne As System.Windows.Forms.Button
    Friend WithEvents btnPayAll As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents ChkBadDebt As System.Windows.Forms.CheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents C1NDepInc As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents C1NDep As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnDistribute As System.Windows.Forms.Button
    Friend WithEvents tdbPhone As C1.Win.C1Input.C1TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtCustName As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtPaidBy As System.Windows.Forms.TextBox
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents lblTot As System.Windows.Forms.Label
    Friend WithEvents btnRecHist As System.Windows.Forms.Button
End Class
