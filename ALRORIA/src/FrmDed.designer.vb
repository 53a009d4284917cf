Partial Class FrmDed
    Inherits System.Windows.Forms.Form

    Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents ChkIncPst As System.Windows.Forms.CheckBox
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmDed))
        Me.txtClaimNo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ChkIncGst = New System.Windows.Forms.CheckBox()
        Me.TdbInsPhone = New C1.Win.C1Input.C1TextBox()
        Me.lblPhone = New System.Windows.Forms.Label()
        Me.C1NDeductible = New C1.Win.C1Input.C1NumericEdit()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lblInvoice = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblDeductible = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtInsPostalCode = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtInsProvince = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtInsCity = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtInsAddr2 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtInsAddr1 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtInsured = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.ChkIncPst = New System.Windows.Forms.CheckBox()
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider()
        CType(Me.TdbInsPhone,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.C1NDeductible,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.C1SLight,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'txtClaimNo
        '
        Me.txtClaimNo.BackColor = System.Drawing.Color.White
        Me.txtClaimNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtClaimNo.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtClaimNo, "Invoicing_Form_FrmDed.htm#FrmDed_txtClaimNo")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtClaimNo, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtClaimNo.Location = New System.Drawing.Point(539, 119)
        Me.txtClaimNo.MaxLength = 15
        Me.txtClaimNo.Name = "txtClaimNo"
        Me.CNetHelpProvider.SetShowHelp(Me.txtClaimNo, true)
        Me.txtClaimNo.Size = New System.Drawing.Size(125, 21)
        Me.txtClaimNo.TabIndex = 3
        Me.txtClaimNo.Tag = "CLAIMNO"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label1, "Invoicing_Form_FrmDed.htm#FrmDed_Label1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label1.Location = New System.Drawing.Point(411, 119)
        Me.Label1.Name = "Label1"
        Me.CNetHelpProvider.SetShowHelp(Me.Label1, true)
        Me.Label1.Size = New System.Drawing.Size(127, 18)
        Me.Label1.TabIndex = 260
        Me.Label1.Text = "Claim Number:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ChkIncGst
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkIncGst, "Invoicing_Form_FrmDed.htm#FrmDed_ChkIncGst")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkIncGst, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkIncGst.Location = New System.Drawing.Point(539, 64)
        Me.ChkIncGst.Name = "ChkIncGst"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkIncGst, true)
        Me.ChkIncGst.Size = New System.Drawing.Size(262, 20)
        Me.ChkIncGst.TabIndex = 1
        Me.ChkIncGst.Text = "GST Registrant"
        '
        'TdbInsPhone
        '
        Me.TdbInsPhone.BackColor = System.Drawing.Color.White
        Me.TdbInsPhone.DisplayFormat.CustomFormat = "(999) 999-9999"
        Me.TdbInsPhone.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.CustomFormat
        Me.TdbInsPhone.DisplayFormat.Inherit = C1.Win.C1Input.FormatInfoInheritFlags.None
        Me.TdbInsPhone.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.TdbInsPhone, "Invoicing_Form_FrmDed.htm#FrmDed_TdbInsPhone")
        Me.CNetHelpProvider.SetHelpNavigator(Me.TdbInsPhone, System.Windows.Forms.HelpNavigator.Topic)
        Me.TdbInsPhone.Label = Me.lblPhone
        Me.TdbInsPhone.Location = New System.Drawing.Point(665, 233)
        Me.TdbInsPhone.Name = "TdbInsPhone"
        Me.CNetHelpProvider.SetShowHelp(Me.TdbInsPhone, true)
        Me.TdbInsPhone.Size = New System.Drawing.Size(153, 19)
        Me.TdbInsPhone.TabIndex = 10
        Me.TdbInsPhone.Tag = "INSPHONE"
        '
        'lblPhone
        '
        Me.lblPhone.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblPhone, "Invoicing_Form_FrmDed.htm#FrmDed_lblPhone")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblPhone, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPhone.Location = New System.Drawing.Point(539, 233)
        Me.lblPhone.Name = "lblPhone"
        Me.CNetHelpProvider.SetShowHelp(Me.lblPhone, true)
        Me.lblPhone.Size = New System.Drawing.Size(125, 18)
        Me.lblPhone.TabIndex = 258
        Me.lblPhone.Text = "Telephone #:"
        Me.lblPhone.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NDeductible
        '
        Me.C1NDeductible.BackColor = System.Drawing.Color.White
        Me.C1NDeductible.DataType = GetType(Double)
        Me.C1NDeductible.FormatType = C1.Win.C1Input.FormatTypeEnum.Currency
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1NDeductible, "Invoicing_Form_FrmDed.htm#FrmDed_C1NDeductible")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1NDeductible, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NDeductible.ImagePadding = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.C1NDeductible.Location = New System.Drawing.Point(155, 64)
        Me.C1NDeductible.Name = "C1NDeductible"
        Me.CNetHelpProvider.SetShowHelp(Me.C1NDeductible, true)
        Me.C1NDeductible.Size = New System.Drawing.Size(150, 18)
        Me.C1NDeductible.TabIndex = 0
        Me.C1NDeductible.Tag = "DEDUCTIBLE"
        Me.C1NDeductible.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.DarkGray
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox2, "Invoicing_Form_FrmDed.htm#FrmDed_GroupBox2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox2, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox2.Location = New System.Drawing.Point(0, 41)
        Me.GroupBox2.Name = "GroupBox2"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox2, true)
        Me.GroupBox2.Size = New System.Drawing.Size(830, 2)
        Me.GroupBox2.TabIndex = 163
        Me.GroupBox2.TabStop = false
        '
        'lblInvoice
        '
        Me.lblInvoice.BackColor = System.Drawing.Color.SkyBlue
        Me.lblInvoice.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblInvoice.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblInvoice.ForeColor = System.Drawing.Color.Blue
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblInvoice, "Invoicing_Form_FrmDed.htm#FrmDed_lblInvoice")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblInvoice, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblInvoice.Location = New System.Drawing.Point(315, 9)
        Me.lblInvoice.Name = "lblInvoice"
        Me.CNetHelpProvider.SetShowHelp(Me.lblInvoice, true)
        Me.lblInvoice.Size = New System.Drawing.Size(152, 18)
        Me.lblInvoice.TabIndex = 162
        Me.lblInvoice.Text = "Invoice Number"
        Me.lblInvoice.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.SkyBlue
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label12.ForeColor = System.Drawing.Color.RoyalBlue
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label12, "Invoicing_Form_FrmDed.htm#FrmDed_Label12")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label12, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label12.Location = New System.Drawing.Point(155, 140)
        Me.Label12.Name = "Label12"
        Me.CNetHelpProvider.SetShowHelp(Me.Label12, true)
        Me.Label12.Size = New System.Drawing.Size(167, 18)
        Me.Label12.TabIndex = 161
        Me.Label12.Text = "Insured Information"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDeductible
        '
        Me.lblDeductible.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblDeductible, "Invoicing_Form_FrmDed.htm#FrmDed_lblDeductible")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblDeductible, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblDeductible.Location = New System.Drawing.Point(27, 64)
        Me.lblDeductible.Name = "lblDeductible"
        Me.CNetHelpProvider.SetShowHelp(Me.lblDeductible, true)
        Me.lblDeductible.Size = New System.Drawing.Size(125, 18)
        Me.lblDeductible.TabIndex = 131
        Me.lblDeductible.Text = "Deductible Amount:"
        Me.lblDeductible.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnSave
        '
        Me.btnSave.AccessibleDescription = ""
        Me.btnSave.AccessibleName = ""
        Me.btnSave.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnSave, "Invoicing_Form_FrmDed.htm#FrmDed_btnSave")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnSave, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSave.Location = New System.Drawing.Point(269, 281)
        Me.btnSave.Name = "btnSave"
        Me.CNetHelpProvider.SetShowHelp(Me.btnSave, true)
        Me.btnSave.Size = New System.Drawing.Size(85, 27)
        Me.btnSave.TabIndex = 11
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = false
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleDescription = ""
        Me.btnCancel.AccessibleName = ""
        Me.btnCancel.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnCancel, "Invoicing_Form_FrmDed.htm#FrmDed_btnCancel")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnCancel, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(437, 281)
        Me.btnCancel.Name = "btnCancel"
        Me.CNetHelpProvider.SetShowHelp(Me.btnCancel, true)
        Me.btnCancel.Size = New System.Drawing.Size(85, 27)
        Me.btnCancel.TabIndex = 12
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = false
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox1, "Invoicing_Form_FrmDed.htm#FrmDed_GroupBox1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox1, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 265)
        Me.GroupBox1.Name = "GroupBox1"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox1, true)
        Me.GroupBox1.Size = New System.Drawing.Size(830, 2)
        Me.GroupBox1.TabIndex = 135
        Me.GroupBox1.TabStop = false
        '
        'txtInsPostalCode
        '
        Me.txtInsPostalCode.BackColor = System.Drawing.Color.White
        Me.txtInsPostalCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtInsPostalCode.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtInsPostalCode, "Invoicing_Form_FrmDed.htm#FrmDed_txtInsPostalCode")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtInsPostalCode, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtInsPostalCode.Location = New System.Drawing.Point(665, 209)
        Me.txtInsPostalCode.MaxLength = 11
        Me.txtInsPostalCode.Name = "txtInsPostalCode"
        Me.CNetHelpProvider.SetShowHelp(Me.txtInsPostalCode, true)
        Me.txtInsPostalCode.Size = New System.Drawing.Size(136, 21)
        Me.txtInsPostalCode.TabIndex = 9
        Me.txtInsPostalCode.Tag = "POSTALCODE"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label7, "Invoicing_Form_FrmDed.htm#FrmDed_Label7")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label7, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label7.Location = New System.Drawing.Point(539, 209)
        Me.Label7.Name = "Label7"
        Me.CNetHelpProvider.SetShowHelp(Me.Label7, true)
        Me.Label7.Size = New System.Drawing.Size(125, 18)
        Me.Label7.TabIndex = 124
        Me.Label7.Text = "Postal /Zip Code:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtInsProvince
        '
        Me.txtInsProvince.BackColor = System.Drawing.Color.White
        Me.txtInsProvince.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtInsProvince.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtInsProvince, "Invoicing_Form_FrmDed.htm#FrmDed_txtInsProvince")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtInsProvince, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtInsProvince.Location = New System.Drawing.Point(665, 185)
        Me.txtInsProvince.MaxLength = 2
        Me.txtInsProvince.Name = "txtInsProvince"
        Me.CNetHelpProvider.SetShowHelp(Me.txtInsProvince, true)
        Me.txtInsProvince.Size = New System.Drawing.Size(46, 21)
        Me.txtInsProvince.TabIndex = 8
        Me.txtInsProvince.Tag = "INSPROVINCE"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label6, "Invoicing_Form_FrmDed.htm#FrmDed_Label6")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label6, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label6.Location = New System.Drawing.Point(539, 185)
        Me.Label6.Name = "Label6"
        Me.CNetHelpProvider.SetShowHelp(Me.Label6, true)
        Me.Label6.Size = New System.Drawing.Size(125, 18)
        Me.Label6.TabIndex = 130
        Me.Label6.Text = "Province / State:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtInsCity
        '
        Me.txtInsCity.BackColor = System.Drawing.Color.White
        Me.txtInsCity.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtInsCity, "Invoicing_Form_FrmDed.htm#FrmDed_txtInsCity")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtInsCity, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtInsCity.Location = New System.Drawing.Point(155, 233)
        Me.txtInsCity.MaxLength = 25
        Me.txtInsCity.Name = "txtInsCity"
        Me.CNetHelpProvider.SetShowHelp(Me.txtInsCity, true)
        Me.txtInsCity.Size = New System.Drawing.Size(238, 21)
        Me.txtInsCity.TabIndex = 7
        Me.txtInsCity.Tag = "INSCITY"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label5, "Invoicing_Form_FrmDed.htm#FrmDed_Label5")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label5, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label5.Location = New System.Drawing.Point(27, 233)
        Me.Label5.Name = "Label5"
        Me.CNetHelpProvider.SetShowHelp(Me.Label5, true)
        Me.Label5.Size = New System.Drawing.Size(125, 18)
        Me.Label5.TabIndex = 129
        Me.Label5.Text = "City:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtInsAddr2
        '
        Me.txtInsAddr2.BackColor = System.Drawing.Color.White
        Me.txtInsAddr2.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtInsAddr2, "Invoicing_Form_FrmDed.htm#FrmDed_txtInsAddr2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtInsAddr2, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtInsAddr2.Location = New System.Drawing.Point(155, 209)
        Me.txtInsAddr2.MaxLength = 40
        Me.txtInsAddr2.Name = "txtInsAddr2"
        Me.CNetHelpProvider.SetShowHelp(Me.txtInsAddr2, true)
        Me.txtInsAddr2.Size = New System.Drawing.Size(372, 21)
        Me.txtInsAddr2.TabIndex = 6
        Me.txtInsAddr2.Tag = "INSADDR2"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label4, "Invoicing_Form_FrmDed.htm#FrmDed_Label4")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label4, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label4.Location = New System.Drawing.Point(27, 209)
        Me.Label4.Name = "Label4"
        Me.CNetHelpProvider.SetShowHelp(Me.Label4, true)
        Me.Label4.Size = New System.Drawing.Size(125, 18)
        Me.Label4.TabIndex = 128
        Me.Label4.Text = "Address Line 2:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtInsAddr1
        '
        Me.txtInsAddr1.BackColor = System.Drawing.Color.White
        Me.txtInsAddr1.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtInsAddr1, "Invoicing_Form_FrmDed.htm#FrmDed_txtInsAddr1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtInsAddr1, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtInsAddr1.Location = New System.Drawing.Point(155, 185)
        Me.txtInsAddr1.MaxLength = 40
        Me.txtInsAddr1.Name = "txtInsAddr1"
        Me.CNetHelpProvider.SetShowHelp(Me.txtInsAddr1, true)
        Me.txtInsAddr1.Size = New System.Drawing.Size(372, 21)
        Me.txtInsAddr1.TabIndex = 5
        Me.txtInsAddr1.Tag = "INSADDR1"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label3, "Invoicing_Form_FrmDed.htm#FrmDed_Label3")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label3, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label3.Location = New System.Drawing.Point(27, 185)
        Me.Label3.Name = "Label3"
        Me.CNetHelpProvider.SetShowHelp(Me.Label3, true)
        Me.Label3.Size = New System.Drawing.Size(125, 18)
        Me.Label3.TabIndex = 127
        Me.Label3.Text = "Address Line 1:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtInsured
        '
        Me.txtInsured.BackColor = System.Drawing.Color.White
        Me.txtInsured.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtInsured, "Invoicing_Form_FrmDed.htm#FrmDed_txtInsured")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtInsured, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtInsured.Location = New System.Drawing.Point(155, 161)
        Me.txtInsured.MaxLength = 50
        Me.txtInsured.Name = "txtInsured"
        Me.CNetHelpProvider.SetShowHelp(Me.txtInsured, true)
        Me.txtInsured.Size = New System.Drawing.Size(499, 21)
        Me.txtInsured.TabIndex = 4
        Me.txtInsured.Tag = "INSURED"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label2, "Invoicing_Form_FrmDed.htm#FrmDed_Label2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label2, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label2.Location = New System.Drawing.Point(27, 161)
        Me.Label2.Name = "Label2"
        Me.CNetHelpProvider.SetShowHelp(Me.Label2, true)
        Me.Label2.Size = New System.Drawing.Size(125, 18)
        Me.Label2.TabIndex = 126
        Me.Label2.Text = "Insured Name:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ChkIncPst
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkIncPst, "Invoicing_Form_FrmDed.htm#FrmDed_ChkIncPst")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkIncPst, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkIncPst.Location = New System.Drawing.Point(539, 90)
        Me.ChkIncPst.Name = "ChkIncPst"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkIncPst, true)
        Me.ChkIncPst.Size = New System.Drawing.Size(262, 20)
        Me.ChkIncPst.TabIndex = 2
        Me.ChkIncPst.Text = "Include PST"
        '
        'CNetHelpProvider
        '
        Me.CNetHelpProvider.HelpNamespace = "Invoicing.chm"
        '
        'C1SLight
        '
        Me.C1SLight.SetAutoResize(Me, true)
        '
        'FrmDed
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8!, 15!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(828, 320)
        Me.Controls.Add(Me.ChkIncPst)
        Me.Controls.Add(Me.txtClaimNo)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.ChkIncGst)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TdbInsPhone)
        Me.Controls.Add(Me.txtInsured)
        Me.Controls.Add(Me.lblPhone)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.C1NDeductible)
        Me.Controls.Add(Me.txtInsAddr1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblInvoice)
        Me.Controls.Add(Me.txtInsAddr2)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblDeductible)
        Me.Controls.Add(Me.txtInsCity)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtInsProvince)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtInsPostalCode)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.CNetHelpProvider.SetHelpKeyword(Me, "Invoicing_Form_FrmDed.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.KeyPreview = true
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "FrmDed"
        Me.CNetHelpProvider.SetShowHelp(Me, true)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Insurance Deductible Information"
        CType(Me.TdbInsPhone,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.C1NDeductible,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.C1SLight,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblInvoice As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblDeductible As System.Windows.Forms.Label
    Friend WithEvents txtInsPostalCode As System.Windows.Forms.TextBox
    Friend WithEvents txtInsProvince As System.Windows.Forms.TextBox
    Friend WithEvents txtInsCity As System.Windows.Forms.TextBox
    Friend WithEvents txtInsAddr2 As System.Windows.Forms.TextBox
    Friend WithEvents txtInsAddr1 As System.Windows.Forms.TextBox
    Friend WithEvents txtInsured As System.Windows.Forms.TextBox
    Friend WithEvents C1NDeductible As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents TdbInsPhone As C1.Win.C1Input.C1TextBox
    Friend WithEvents lblPhone As System.Windows.Forms.Label
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents ChkIncGst As System.Windows.Forms.CheckBox
    Friend WithEvents txtClaimNo As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
