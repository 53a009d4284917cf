Partial Class EditWD
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EditWD))
        Me.lblOrderNum = New System.Windows.Forms.Label()
        Me.txtMech = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.CmbKmMp = New System.Windows.Forms.ComboBox()
        Me.txtPoNum = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.C1NMileage = New C1.Win.C1Input.C1NumericEdit()
        Me.txtSixId = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtRegNo = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.C1DMVDate = New C1.Win.C1Input.C1DateEdit()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtVeh_Id = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.C1NHours = New C1.Win.C1Input.C1NumericEdit()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.C1NYear = New C1.Win.C1Input.C1NumericEdit()
        Me.ChkSupYn = New System.Windows.Forms.CheckBox()
        Me.ChkChgPst = New System.Windows.Forms.CheckBox()
        Me.chkAcct = New System.Windows.Forms.CheckBox()
        Me.C1DOrdDate = New C1.Win.C1Input.C1DateEdit()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lblInvoice = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtUnitNo = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtPstNo = New System.Windows.Forms.TextBox()
        Me.lblPstNo = New System.Windows.Forms.Label()
        Me.txtDecal = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtComp2 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TdbPhone = New C1.Win.C1Input.C1TextBox()
        Me.lblPhone = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtPlateNo = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtContact = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtPostalCode = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtProvince = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtCity = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtAddr2 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtAddr1 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtCompany = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtCust_Id = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.txtModel = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.lblFleet = New System.Windows.Forms.Label()
        Me.txtEngineSerial = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtBodyStyle = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider()
        Me.txtRemarks = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.ChkInsInv = New System.Windows.Forms.CheckBox()
        Me.lblStart = New System.Windows.Forms.Label()
        Me.C1DPickupDate = New C1.Win.C1Input.C1DateEdit()
        Me.lblBal = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtCustRef = New System.Windows.Forms.TextBox()
        Me.C1CGLCode = New C1.Win.C1List.C1Combo()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.txtCostCenter = New System.Windows.Forms.TextBox()
        Me.C1CMake = New C1.Win.C1List.C1Combo()
        Me.btnMake = New System.Windows.Forms.Button()
        CType(Me.C1NMileage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DMVDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NHours, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NYear, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DOrdDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TdbPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DPickupDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1CGLCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1CMake, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblOrderNum
        '
        Me.lblOrderNum.BackColor = System.Drawing.Color.SkyBlue
        Me.lblOrderNum.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOrderNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrderNum.ForeColor = System.Drawing.Color.Blue
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblOrderNum, "Invoicing_Form_EditWD.htm#EditWD_lblOrderNum")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblOrderNum, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblOrderNum.Location = New System.Drawing.Point(390, 9)
        Me.lblOrderNum.Name = "lblOrderNum"
        Me.CNetHelpProvider.SetShowHelp(Me.lblOrderNum, True)
        Me.lblOrderNum.Size = New System.Drawing.Size(150, 21)
        Me.lblOrderNum.TabIndex = 254
        Me.lblOrderNum.Text = "Order Number"
        Me.lblOrderNum.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtMech
        '
        Me.txtMech.BackColor = System.Drawing.Color.White
        Me.txtMech.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtMech, "Invoicing_Form_EditWD.htm#EditWD_txtMech")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtMech, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtMech.Location = New System.Drawing.Point(152, 538)
        Me.txtMech.MaxLength = 60
        Me.txtMech.Name = "txtMech"
        Me.CNetHelpProvider.SetShowHelp(Me.txtMech, True)
        Me.txtMech.Size = New System.Drawing.Size(556, 21)
        Me.txtMech.TabIndex = 37
        Me.txtMech.Tag = "MECH"
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label26, "Invoicing_Form_EditWD.htm#EditWD_Label26")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label26, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label26.Location = New System.Drawing.Point(25, 538)
        Me.Label26.Name = "Label26"
        Me.CNetHelpProvider.SetShowHelp(Me.Label26, True)
        Me.Label26.Size = New System.Drawing.Size(126, 18)
        Me.Label26.TabIndex = 253
        Me.Label26.Text = "Work to be Done by:"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label24, "Invoicing_Form_EditWD.htm#EditWD_Label24")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label24, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label24.Location = New System.Drawing.Point(636, 369)
        Me.Label24.Name = "Label24"
        Me.CNetHelpProvider.SetShowHelp(Me.Label24, True)
        Me.Label24.Size = New System.Drawing.Size(115, 18)
        Me.Label24.TabIndex = 249
        Me.Label24.Text = "KM/Miles:"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbKmMp
        '
        Me.CmbKmMp.BackColor = System.Drawing.Color.White
        Me.CmbKmMp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CNetHelpProvider.SetHelpKeyword(Me.CmbKmMp, "Invoicing_Form_EditWD.htm#EditWD_CmbKmMp")
        Me.CNetHelpProvider.SetHelpNavigator(Me.CmbKmMp, System.Windows.Forms.HelpNavigator.Topic)
        Me.CmbKmMp.Items.AddRange(New Object() {"KM", "M"})
        Me.CmbKmMp.Location = New System.Drawing.Point(752, 367)
        Me.CmbKmMp.Name = "CmbKmMp"
        Me.CNetHelpProvider.SetShowHelp(Me.CmbKmMp, True)
        Me.CmbKmMp.Size = New System.Drawing.Size(87, 23)
        Me.CmbKmMp.TabIndex = 28
        Me.CmbKmMp.Tag = "KMMP"
        '
        'txtPoNum
        '
        Me.txtPoNum.BackColor = System.Drawing.Color.White
        Me.txtPoNum.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPoNum.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtPoNum, "Invoicing_Form_EditWD.htm#EditWD_txtPoNum")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtPoNum, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtPoNum.Location = New System.Drawing.Point(478, 427)
        Me.txtPoNum.MaxLength = 15
        Me.txtPoNum.Name = "txtPoNum"
        Me.CNetHelpProvider.SetShowHelp(Me.txtPoNum, True)
        Me.txtPoNum.Size = New System.Drawing.Size(148, 21)
        Me.txtPoNum.TabIndex = 30
        Me.txtPoNum.Tag = "PONUM"
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label23, "Invoicing_Form_EditWD.htm#EditWD_Label23")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label23, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label23.Location = New System.Drawing.Point(415, 427)
        Me.Label23.Name = "Label23"
        Me.CNetHelpProvider.SetShowHelp(Me.Label23, True)
        Me.Label23.Size = New System.Drawing.Size(62, 18)
        Me.Label23.TabIndex = 247
        Me.Label23.Text = "P.O. #:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label22, "Invoicing_Form_EditWD.htm#EditWD_Label22")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label22, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label22.Location = New System.Drawing.Point(353, 367)
        Me.Label22.Name = "Label22"
        Me.CNetHelpProvider.SetShowHelp(Me.Label22, True)
        Me.Label22.Size = New System.Drawing.Size(124, 18)
        Me.Label22.TabIndex = 245
        Me.Label22.Text = "Mileage:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NMileage
        '
        Me.C1NMileage.BackColor = System.Drawing.Color.White
        Me.C1NMileage.DataType = GetType(Double)
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1NMileage, "Invoicing_Form_EditWD.htm#EditWD_C1NMileage")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1NMileage, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NMileage.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NMileage.Location = New System.Drawing.Point(478, 367)
        Me.C1NMileage.Name = "C1NMileage"
        Me.CNetHelpProvider.SetShowHelp(Me.C1NMileage, True)
        Me.C1NMileage.Size = New System.Drawing.Size(150, 18)
        Me.C1NMileage.TabIndex = 27
        Me.C1NMileage.Tag = "MILEAGE"
        '
        'txtSixId
        '
        Me.txtSixId.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtSixId.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSixId.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtSixId, "Invoicing_Form_EditWD.htm#EditWD_txtSixId")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtSixId, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtSixId.Location = New System.Drawing.Point(152, 367)
        Me.txtSixId.MaxLength = 8
        Me.txtSixId.Name = "txtSixId"
        Me.CNetHelpProvider.SetShowHelp(Me.txtSixId, True)
        Me.txtSixId.Size = New System.Drawing.Size(110, 21)
        Me.txtSixId.TabIndex = 19
        Me.txtSixId.Tag = "SIXID"
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label21, "Invoicing_Form_EditWD.htm#EditWD_Label21")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label21, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label21.Location = New System.Drawing.Point(12, 367)
        Me.Label21.Name = "Label21"
        Me.CNetHelpProvider.SetShowHelp(Me.Label21, True)
        Me.Label21.Size = New System.Drawing.Size(139, 18)
        Me.Label21.TabIndex = 243
        Me.Label21.Text = "Last 6/ 8 Digits of VIN:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRegNo
        '
        Me.txtRegNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtRegNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRegNo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtRegNo, "Invoicing_Form_EditWD.htm#EditWD_txtRegNo")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtRegNo, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtRegNo.Location = New System.Drawing.Point(152, 344)
        Me.txtRegNo.MaxLength = 15
        Me.txtRegNo.Name = "txtRegNo"
        Me.CNetHelpProvider.SetShowHelp(Me.txtRegNo, True)
        Me.txtRegNo.Size = New System.Drawing.Size(185, 21)
        Me.txtRegNo.TabIndex = 18
        Me.txtRegNo.Tag = "REGNO"
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label20, "Invoicing_Form_EditWD.htm#EditWD_Label20")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label20, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label20.Location = New System.Drawing.Point(27, 344)
        Me.Label20.Name = "Label20"
        Me.CNetHelpProvider.SetShowHelp(Me.Label20, True)
        Me.Label20.Size = New System.Drawing.Size(124, 18)
        Me.Label20.TabIndex = 241
        Me.Label20.Text = "Reg. Number:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1DMVDate
        '
        Me.C1DMVDate.AllowSpinLoop = False
        Me.C1DMVDate.BackColor = System.Drawing.Color.White
        Me.C1DMVDate.Calendar.CurrentCulture = New System.Globalization.CultureInfo("en-CA")
        Me.C1DMVDate.Calendar.DayNameLength = 1
        Me.C1DMVDate.Calendar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DMVDate.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.C1DMVDate.EmptyAsNull = True
        Me.C1DMVDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DMVDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1DMVDate, "Invoicing_Form_EditWD.htm#EditWD_C1DMVDate")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1DMVDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1DMVDate.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1DMVDate.Location = New System.Drawing.Point(752, 343)
        Me.C1DMVDate.Name = "C1DMVDate"
        Me.CNetHelpProvider.SetShowHelp(Me.C1DMVDate, True)
        Me.C1DMVDate.Size = New System.Drawing.Size(140, 19)
        Me.C1DMVDate.TabIndex = 26
        Me.C1DMVDate.Tag = "MVDATE"
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label18, "Invoicing_Form_EditWD.htm#EditWD_Label18")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label18, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label18.Location = New System.Drawing.Point(627, 343)
        Me.Label18.Name = "Label18"
        Me.CNetHelpProvider.SetShowHelp(Me.Label18, True)
        Me.Label18.Size = New System.Drawing.Size(124, 18)
        Me.Label18.TabIndex = 239
        Me.Label18.Text = "Decal Expiry Date:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtVeh_Id
        '
        Me.txtVeh_Id.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtVeh_Id.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtVeh_Id, "Invoicing_Form_EditWD.htm#EditWD_txtVeh_Id")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtVeh_Id, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtVeh_Id.Location = New System.Drawing.Point(152, 321)
        Me.txtVeh_Id.MaxLength = 20
        Me.txtVeh_Id.Name = "txtVeh_Id"
        Me.CNetHelpProvider.SetShowHelp(Me.txtVeh_Id, True)
        Me.txtVeh_Id.Size = New System.Drawing.Size(235, 21)
        Me.txtVeh_Id.TabIndex = 17
        Me.txtVeh_Id.Tag = "VEH_ID"
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label17, "Invoicing_Form_EditWD.htm#EditWD_Label17")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label17, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label17.Location = New System.Drawing.Point(27, 321)
        Me.Label17.Name = "Label17"
        Me.CNetHelpProvider.SetShowHelp(Me.Label17, True)
        Me.Label17.Size = New System.Drawing.Size(124, 18)
        Me.Label17.TabIndex = 237
        Me.Label17.Text = "Vehicle ID (VIN):"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label15, "Invoicing_Form_EditWD.htm#EditWD_Label15")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label15, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label15.Location = New System.Drawing.Point(353, 276)
        Me.Label15.Name = "Label15"
        Me.CNetHelpProvider.SetShowHelp(Me.Label15, True)
        Me.Label15.Size = New System.Drawing.Size(124, 18)
        Me.Label15.TabIndex = 235
        Me.Label15.Text = "Make:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label14, "Invoicing_Form_EditWD.htm#EditWD_Label14")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label14, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label14.Location = New System.Drawing.Point(352, 394)
        Me.Label14.Name = "Label14"
        Me.CNetHelpProvider.SetShowHelp(Me.Label14, True)
        Me.Label14.Size = New System.Drawing.Size(126, 18)
        Me.Label14.TabIndex = 233
        Me.Label14.Text = "Hours:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NHours
        '
        Me.C1NHours.BackColor = System.Drawing.Color.White
        Me.C1NHours.DataType = GetType(Double)
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1NHours, "Invoicing_Form_EditWD.htm#EditWD_C1NHours")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1NHours, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NHours.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NHours.Location = New System.Drawing.Point(479, 394)
        Me.C1NHours.Name = "C1NHours"
        Me.CNetHelpProvider.SetShowHelp(Me.C1NHours, True)
        Me.C1NHours.Size = New System.Drawing.Size(149, 18)
        Me.C1NHours.TabIndex = 29
        Me.C1NHours.Tag = "HOURS"
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label13, "Invoicing_Form_EditWD.htm#EditWD_Label13")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label13, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label13.Location = New System.Drawing.Point(390, 320)
        Me.Label13.Name = "Label13"
        Me.CNetHelpProvider.SetShowHelp(Me.Label13, True)
        Me.Label13.Size = New System.Drawing.Size(87, 18)
        Me.Label13.TabIndex = 231
        Me.Label13.Text = "Model Year:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NYear
        '
        Me.C1NYear.BackColor = System.Drawing.Color.White
        Me.C1NYear.DataType = GetType(Integer)
        Me.C1NYear.FormatType = C1.Win.C1Input.FormatTypeEnum.[Integer]
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1NYear, "Invoicing_Form_EditWD.htm#EditWD_C1NYear")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1NYear, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NYear.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NYear.Location = New System.Drawing.Point(478, 320)
        Me.C1NYear.Name = "C1NYear"
        Me.CNetHelpProvider.SetShowHelp(Me.C1NYear, True)
        Me.C1NYear.Size = New System.Drawing.Size(102, 18)
        Me.C1NYear.TabIndex = 24
        Me.C1NYear.Tag = "YEAR"
        '
        'ChkSupYn
        '
        Me.ChkSupYn.BackColor = System.Drawing.Color.Transparent
        Me.ChkSupYn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkSupYn, "Invoicing_Form_EditWD.htm#EditWD_ChkSupYn")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkSupYn, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkSupYn.Location = New System.Drawing.Point(661, 212)
        Me.ChkSupYn.Name = "ChkSupYn"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkSupYn, True)
        Me.ChkSupYn.Size = New System.Drawing.Size(266, 23)
        Me.ChkSupYn.TabIndex = 13
        Me.ChkSupYn.Tag = "SUPYN"
        Me.ChkSupYn.Text = "Calculate Shop Supplies $$ Automatically"
        Me.ChkSupYn.UseVisualStyleBackColor = False
        '
        'ChkChgPst
        '
        Me.ChkChgPst.BackColor = System.Drawing.Color.Transparent
        Me.ChkChgPst.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkChgPst, "Invoicing_Form_EditWD.htm#EditWD_ChkChgPst")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkChgPst, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkChgPst.Location = New System.Drawing.Point(466, 212)
        Me.ChkChgPst.Name = "ChkChgPst"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkChgPst, True)
        Me.ChkChgPst.Size = New System.Drawing.Size(172, 23)
        Me.ChkChgPst.TabIndex = 12
        Me.ChkChgPst.Tag = "CHGPST"
        Me.ChkChgPst.Text = "Charge PST"
        Me.ChkChgPst.UseVisualStyleBackColor = False
        '
        'chkAcct
        '
        Me.chkAcct.BackColor = System.Drawing.Color.Transparent
        Me.chkAcct.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.chkAcct, "Invoicing_Form_EditWD.htm#EditWD_chkAcct")
        Me.CNetHelpProvider.SetHelpNavigator(Me.chkAcct, System.Windows.Forms.HelpNavigator.Topic)
        Me.chkAcct.Location = New System.Drawing.Point(332, 212)
        Me.chkAcct.Name = "chkAcct"
        Me.CNetHelpProvider.SetShowHelp(Me.chkAcct, True)
        Me.chkAcct.Size = New System.Drawing.Size(101, 23)
        Me.chkAcct.TabIndex = 11
        Me.chkAcct.Tag = "ACCT"
        Me.chkAcct.Text = "ON Account"
        Me.chkAcct.UseVisualStyleBackColor = False
        '
        'C1DOrdDate
        '
        Me.C1DOrdDate.AllowSpinLoop = False
        Me.C1DOrdDate.BackColor = System.Drawing.Color.White
        Me.C1DOrdDate.Calendar.CurrentCulture = New System.Globalization.CultureInfo("en-CA")
        Me.C1DOrdDate.Calendar.DayNameLength = 1
        Me.C1DOrdDate.Calendar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DOrdDate.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.C1DOrdDate.EditFormat.Inherit = CType(214, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.C1DOrdDate.EditFormat.NullText = " "
        Me.C1DOrdDate.EmptyAsNull = True
        Me.C1DOrdDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DOrdDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1DOrdDate, "Invoicing_Form_EditWD.htm#EditWD_C1DOrdDate")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1DOrdDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1DOrdDate.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1DOrdDate.Location = New System.Drawing.Point(152, 212)
        Me.C1DOrdDate.Name = "C1DOrdDate"
        Me.C1DOrdDate.NullText = " "
        Me.CNetHelpProvider.SetShowHelp(Me.C1DOrdDate, True)
        Me.C1DOrdDate.Size = New System.Drawing.Size(138, 19)
        Me.C1DOrdDate.TabIndex = 10
        Me.C1DOrdDate.Tag = "ORDDATE"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label8, "Invoicing_Form_EditWD.htm#EditWD_Label8")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label8, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label8.Location = New System.Drawing.Point(25, 212)
        Me.Label8.Name = "Label8"
        Me.CNetHelpProvider.SetShowHelp(Me.Label8, True)
        Me.Label8.Size = New System.Drawing.Size(126, 18)
        Me.Label8.TabIndex = 170
        Me.Label8.Text = "Work Order Date:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.LightGray
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox4, "Invoicing_Form_EditWD.htm#EditWD_GroupBox4")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox4, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox4.Location = New System.Drawing.Point(0, 267)
        Me.GroupBox4.Name = "GroupBox4"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox4, True)
        Me.GroupBox4.Size = New System.Drawing.Size(935, 3)
        Me.GroupBox4.TabIndex = 166
        Me.GroupBox4.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.LightGray
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox3, "Invoicing_Form_EditWD.htm#EditWD_GroupBox3")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox3, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox3.Location = New System.Drawing.Point(0, 203)
        Me.GroupBox3.Name = "GroupBox3"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox3, True)
        Me.GroupBox3.Size = New System.Drawing.Size(935, 3)
        Me.GroupBox3.TabIndex = 165
        Me.GroupBox3.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Gainsboro
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox2, "Invoicing_Form_EditWD.htm#EditWD_GroupBox2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox2, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox2.Location = New System.Drawing.Point(0, 36)
        Me.GroupBox2.Name = "GroupBox2"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox2, True)
        Me.GroupBox2.Size = New System.Drawing.Size(935, 3)
        Me.GroupBox2.TabIndex = 163
        Me.GroupBox2.TabStop = False
        '
        'lblInvoice
        '
        Me.lblInvoice.BackColor = System.Drawing.Color.SkyBlue
        Me.lblInvoice.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblInvoice.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInvoice.ForeColor = System.Drawing.Color.Blue
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblInvoice, "Invoicing_Form_EditWD.htm#EditWD_lblInvoice")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblInvoice, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblInvoice.Location = New System.Drawing.Point(709, 9)
        Me.lblInvoice.Name = "lblInvoice"
        Me.CNetHelpProvider.SetShowHelp(Me.lblInvoice, True)
        Me.lblInvoice.Size = New System.Drawing.Size(150, 21)
        Me.lblInvoice.TabIndex = 162
        Me.lblInvoice.Text = "Invoice Number"
        Me.lblInvoice.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.SkyBlue
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Red
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label12, "Invoicing_Form_EditWD.htm#EditWD_Label12")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label12, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label12.Location = New System.Drawing.Point(97, 9)
        Me.Label12.Name = "Label12"
        Me.CNetHelpProvider.SetShowHelp(Me.Label12, True)
        Me.Label12.Size = New System.Drawing.Size(164, 21)
        Me.Label12.TabIndex = 161
        Me.Label12.Text = "Work Order"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtUnitNo
        '
        Me.txtUnitNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtUnitNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUnitNo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtUnitNo, "Invoicing_Form_EditWD.htm#EditWD_txtUnitNo")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtUnitNo, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtUnitNo.Location = New System.Drawing.Point(152, 298)
        Me.txtUnitNo.MaxLength = 15
        Me.txtUnitNo.Name = "txtUnitNo"
        Me.CNetHelpProvider.SetShowHelp(Me.txtUnitNo, True)
        Me.txtUnitNo.Size = New System.Drawing.Size(146, 21)
        Me.txtUnitNo.TabIndex = 16
        Me.txtUnitNo.Tag = "UNITNO"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label9, "Invoicing_Form_EditWD.htm#EditWD_Label9")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label9, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label9.Location = New System.Drawing.Point(25, 298)
        Me.Label9.Name = "Label9"
        Me.CNetHelpProvider.SetShowHelp(Me.Label9, True)
        Me.Label9.Size = New System.Drawing.Size(126, 18)
        Me.Label9.TabIndex = 160
        Me.Label9.Text = "UNIT Number:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPstNo
        '
        Me.txtPstNo.BackColor = System.Drawing.Color.White
        Me.txtPstNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPstNo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtPstNo, "Invoicing_Form_EditWD.htm#EditWD_txtPstNo")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtPstNo, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtPstNo.Location = New System.Drawing.Point(478, 454)
        Me.txtPstNo.MaxLength = 15
        Me.txtPstNo.Name = "txtPstNo"
        Me.CNetHelpProvider.SetShowHelp(Me.txtPstNo, True)
        Me.txtPstNo.Size = New System.Drawing.Size(148, 21)
        Me.txtPstNo.TabIndex = 32
        Me.txtPstNo.Tag = "PSTNO"
        '
        'lblPstNo
        '
        Me.lblPstNo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblPstNo, "Invoicing_Form_EditWD.htm#EditWD_lblPstNo")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblPstNo, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPstNo.Location = New System.Drawing.Point(313, 454)
        Me.lblPstNo.Name = "lblPstNo"
        Me.CNetHelpProvider.SetShowHelp(Me.lblPstNo, True)
        Me.lblPstNo.Size = New System.Drawing.Size(164, 18)
        Me.lblPstNo.TabIndex = 158
        Me.lblPstNo.Text = "PST #:"
        Me.lblPstNo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDecal
        '
        Me.txtDecal.BackColor = System.Drawing.Color.White
        Me.txtDecal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDecal.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtDecal, "Invoicing_Form_EditWD.htm#EditWD_txtDecal")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtDecal, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtDecal.Location = New System.Drawing.Point(478, 344)
        Me.txtDecal.MaxLength = 15
        Me.txtDecal.Name = "txtDecal"
        Me.CNetHelpProvider.SetShowHelp(Me.txtDecal, True)
        Me.txtDecal.Size = New System.Drawing.Size(146, 21)
        Me.txtDecal.TabIndex = 25
        Me.txtDecal.Tag = "DECAL"
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label19, "Invoicing_Form_EditWD.htm#EditWD_Label19")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label19, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label19.Location = New System.Drawing.Point(351, 344)
        Me.Label19.Name = "Label19"
        Me.CNetHelpProvider.SetShowHelp(Me.Label19, True)
        Me.Label19.Size = New System.Drawing.Size(126, 18)
        Me.Label19.TabIndex = 156
        Me.Label19.Text = "Decal Number:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtComp2
        '
        Me.txtComp2.BackColor = System.Drawing.Color.White
        Me.txtComp2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtComp2, "Invoicing_Form_EditWD.htm#EditWD_txtComp2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtComp2, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtComp2.Location = New System.Drawing.Point(152, 103)
        Me.txtComp2.MaxLength = 50
        Me.txtComp2.Name = "txtComp2"
        Me.CNetHelpProvider.SetShowHelp(Me.txtComp2, True)
        Me.txtComp2.Size = New System.Drawing.Size(491, 21)
        Me.txtComp2.TabIndex = 3
        Me.txtComp2.Tag = "COMP2"
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label16, "Invoicing_Form_EditWD.htm#EditWD_Label16")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label16, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label16.Location = New System.Drawing.Point(25, 103)
        Me.Label16.Name = "Label16"
        Me.CNetHelpProvider.SetShowHelp(Me.Label16, True)
        Me.Label16.Size = New System.Drawing.Size(126, 18)
        Me.Label16.TabIndex = 152
        Me.Label16.Text = "Name Line 2:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TdbPhone
        '
        Me.TdbPhone.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TdbPhone.DisplayFormat.CustomFormat = "(999) 999-9999"
        Me.TdbPhone.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.CustomFormat
        Me.TdbPhone.DisplayFormat.Inherit = C1.Win.C1Input.FormatInfoInheritFlags.None
        Me.TdbPhone.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.TdbPhone, "Invoicing_Form_EditWD.htm#EditWD_TdbPhone")
        Me.CNetHelpProvider.SetHelpNavigator(Me.TdbPhone, System.Windows.Forms.HelpNavigator.Topic)
        Me.TdbPhone.Label = Me.lblPhone
        Me.TdbPhone.Location = New System.Drawing.Point(152, 53)
        Me.TdbPhone.Name = "TdbPhone"
        Me.CNetHelpProvider.SetShowHelp(Me.TdbPhone, True)
        Me.TdbPhone.Size = New System.Drawing.Size(146, 19)
        Me.TdbPhone.TabIndex = 0
        Me.TdbPhone.Tag = "PHONE"
        '
        'lblPhone
        '
        Me.lblPhone.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblPhone, "Invoicing_Form_EditWD.htm#EditWD_lblPhone")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblPhone, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPhone.Location = New System.Drawing.Point(25, 53)
        Me.lblPhone.Name = "lblPhone"
        Me.CNetHelpProvider.SetShowHelp(Me.lblPhone, True)
        Me.lblPhone.Size = New System.Drawing.Size(126, 18)
        Me.lblPhone.TabIndex = 131
        Me.lblPhone.Text = "Telephone #:"
        Me.lblPhone.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnSave
        '
        Me.btnSave.AccessibleDescription = ""
        Me.btnSave.AccessibleName = ""
        Me.btnSave.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnSave, "Invoicing_Form_EditWD.htm#EditWD_btnSave")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnSave, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSave.Location = New System.Drawing.Point(348, 573)
        Me.btnSave.Name = "btnSave"
        Me.CNetHelpProvider.SetShowHelp(Me.btnSave, True)
        Me.btnSave.Size = New System.Drawing.Size(85, 27)
        Me.btnSave.TabIndex = 38
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleDescription = ""
        Me.btnCancel.AccessibleName = ""
        Me.btnCancel.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnCancel, "Invoicing_Form_EditWD.htm#EditWD_btnCancel")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnCancel, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(513, 573)
        Me.btnCancel.Name = "btnCancel"
        Me.CNetHelpProvider.SetShowHelp(Me.btnCancel, True)
        Me.btnCancel.Size = New System.Drawing.Size(85, 27)
        Me.btnCancel.TabIndex = 39
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox1, "Invoicing_Form_EditWD.htm#EditWD_GroupBox1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox1, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 565)
        Me.GroupBox1.Name = "GroupBox1"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox1, True)
        Me.GroupBox1.Size = New System.Drawing.Size(935, 2)
        Me.GroupBox1.TabIndex = 135
        Me.GroupBox1.TabStop = False
        '
        'txtPlateNo
        '
        Me.txtPlateNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtPlateNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPlateNo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtPlateNo, "Invoicing_Form_EditWD.htm#EditWD_txtPlateNo")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtPlateNo, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtPlateNo.Location = New System.Drawing.Point(152, 276)
        Me.txtPlateNo.MaxLength = 15
        Me.txtPlateNo.Name = "txtPlateNo"
        Me.CNetHelpProvider.SetShowHelp(Me.txtPlateNo, True)
        Me.txtPlateNo.Size = New System.Drawing.Size(146, 21)
        Me.txtPlateNo.TabIndex = 15
        Me.txtPlateNo.Tag = "MAKE"
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label11, "Invoicing_Form_EditWD.htm#EditWD_Label11")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label11, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label11.Location = New System.Drawing.Point(25, 276)
        Me.Label11.Name = "Label11"
        Me.CNetHelpProvider.SetShowHelp(Me.Label11, True)
        Me.Label11.Size = New System.Drawing.Size(126, 18)
        Me.Label11.TabIndex = 134
        Me.Label11.Text = "Plate Number:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtContact
        '
        Me.txtContact.BackColor = System.Drawing.Color.White
        Me.txtContact.Enabled = False
        Me.txtContact.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtContact, "Invoicing_Form_EditWD.htm#EditWD_txtContact")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtContact, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtContact.Location = New System.Drawing.Point(513, 172)
        Me.txtContact.MaxLength = 30
        Me.txtContact.Name = "txtContact"
        Me.CNetHelpProvider.SetShowHelp(Me.txtContact, True)
        Me.txtContact.Size = New System.Drawing.Size(297, 21)
        Me.txtContact.TabIndex = 9
        Me.txtContact.Tag = "CONTACT"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label10, "Invoicing_Form_EditWD.htm#EditWD_Label10")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label10, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label10.Location = New System.Drawing.Point(387, 172)
        Me.Label10.Name = "Label10"
        Me.CNetHelpProvider.SetShowHelp(Me.Label10, True)
        Me.Label10.Size = New System.Drawing.Size(125, 18)
        Me.Label10.TabIndex = 133
        Me.Label10.Text = "Contact:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPostalCode
        '
        Me.txtPostalCode.BackColor = System.Drawing.Color.White
        Me.txtPostalCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPostalCode.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtPostalCode, "Invoicing_Form_EditWD.htm#EditWD_txtPostalCode")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtPostalCode, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtPostalCode.Location = New System.Drawing.Point(769, 149)
        Me.txtPostalCode.MaxLength = 11
        Me.txtPostalCode.Name = "txtPostalCode"
        Me.CNetHelpProvider.SetShowHelp(Me.txtPostalCode, True)
        Me.txtPostalCode.Size = New System.Drawing.Size(132, 21)
        Me.txtPostalCode.TabIndex = 8
        Me.txtPostalCode.Tag = "POSTALCODE"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label7, "Invoicing_Form_EditWD.htm#EditWD_Label7")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label7, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label7.Location = New System.Drawing.Point(644, 149)
        Me.Label7.Name = "Label7"
        Me.CNetHelpProvider.SetShowHelp(Me.Label7, True)
        Me.Label7.Size = New System.Drawing.Size(124, 18)
        Me.Label7.TabIndex = 124
        Me.Label7.Text = "Postal /Zip Code:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtProvince
        '
        Me.txtProvince.BackColor = System.Drawing.Color.White
        Me.txtProvince.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtProvince.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtProvince, "Invoicing_Form_EditWD.htm#EditWD_txtProvince")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtProvince, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtProvince.Location = New System.Drawing.Point(769, 126)
        Me.txtProvince.MaxLength = 2
        Me.txtProvince.Name = "txtProvince"
        Me.CNetHelpProvider.SetShowHelp(Me.txtProvince, True)
        Me.txtProvince.Size = New System.Drawing.Size(43, 21)
        Me.txtProvince.TabIndex = 7
        Me.txtProvince.Tag = "PROVINCE"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label6, "Invoicing_Form_EditWD.htm#EditWD_Label6")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label6, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label6.Location = New System.Drawing.Point(644, 126)
        Me.Label6.Name = "Label6"
        Me.CNetHelpProvider.SetShowHelp(Me.Label6, True)
        Me.Label6.Size = New System.Drawing.Size(124, 18)
        Me.Label6.TabIndex = 130
        Me.Label6.Text = "Province / State:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCity
        '
        Me.txtCity.BackColor = System.Drawing.Color.White
        Me.txtCity.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtCity, "Invoicing_Form_EditWD.htm#EditWD_txtCity")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtCity, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtCity.Location = New System.Drawing.Point(152, 172)
        Me.txtCity.MaxLength = 25
        Me.txtCity.Name = "txtCity"
        Me.CNetHelpProvider.SetShowHelp(Me.txtCity, True)
        Me.txtCity.Size = New System.Drawing.Size(234, 21)
        Me.txtCity.TabIndex = 6
        Me.txtCity.Tag = "CITY"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label5, "Invoicing_Form_EditWD.htm#EditWD_Label5")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label5, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label5.Location = New System.Drawing.Point(25, 172)
        Me.Label5.Name = "Label5"
        Me.CNetHelpProvider.SetShowHelp(Me.Label5, True)
        Me.Label5.Size = New System.Drawing.Size(126, 18)
        Me.Label5.TabIndex = 129
        Me.Label5.Text = "City:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAddr2
        '
        Me.txtAddr2.BackColor = System.Drawing.Color.White
        Me.txtAddr2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtAddr2, "Invoicing_Form_EditWD.htm#EditWD_txtAddr2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtAddr2, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtAddr2.Location = New System.Drawing.Point(152, 149)
        Me.txtAddr2.MaxLength = 40
        Me.txtAddr2.Name = "txtAddr2"
        Me.CNetHelpProvider.SetShowHelp(Me.txtAddr2, True)
        Me.txtAddr2.Size = New System.Drawing.Size(366, 21)
        Me.txtAddr2.TabIndex = 5
        Me.txtAddr2.Tag = "ADDR2"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label4, "Invoicing_Form_EditWD.htm#EditWD_Label4")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label4, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label4.Location = New System.Drawing.Point(25, 149)
        Me.Label4.Name = "Label4"
        Me.CNetHelpProvider.SetShowHelp(Me.Label4, True)
        Me.Label4.Size = New System.Drawing.Size(126, 18)
        Me.Label4.TabIndex = 128
        Me.Label4.Text = "Address Line 2:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAddr1
        '
        Me.txtAddr1.BackColor = System.Drawing.Color.White
        Me.txtAddr1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtAddr1, "Invoicing_Form_EditWD.htm#EditWD_txtAddr1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtAddr1, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtAddr1.Location = New System.Drawing.Point(152, 126)
        Me.txtAddr1.MaxLength = 40
        Me.txtAddr1.Name = "txtAddr1"
        Me.CNetHelpProvider.SetShowHelp(Me.txtAddr1, True)
        Me.txtAddr1.Size = New System.Drawing.Size(366, 21)
        Me.txtAddr1.TabIndex = 4
        Me.txtAddr1.Tag = "ADDR1"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label3, "Invoicing_Form_EditWD.htm#EditWD_Label3")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label3, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label3.Location = New System.Drawing.Point(25, 126)
        Me.Label3.Name = "Label3"
        Me.CNetHelpProvider.SetShowHelp(Me.Label3, True)
        Me.Label3.Size = New System.Drawing.Size(126, 18)
        Me.Label3.TabIndex = 127
        Me.Label3.Text = "Address Line 1:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCompany
        '
        Me.txtCompany.BackColor = System.Drawing.Color.White
        Me.txtCompany.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtCompany, "Invoicing_Form_EditWD.htm#EditWD_txtCompany")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtCompany, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtCompany.Location = New System.Drawing.Point(152, 80)
        Me.txtCompany.MaxLength = 50
        Me.txtCompany.Name = "txtCompany"
        Me.CNetHelpProvider.SetShowHelp(Me.txtCompany, True)
        Me.txtCompany.Size = New System.Drawing.Size(491, 21)
        Me.txtCompany.TabIndex = 2
        Me.txtCompany.Tag = "COMPANY"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label2, "Invoicing_Form_EditWD.htm#EditWD_Label2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label2, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label2.Location = New System.Drawing.Point(25, 80)
        Me.Label2.Name = "Label2"
        Me.CNetHelpProvider.SetShowHelp(Me.Label2, True)
        Me.Label2.Size = New System.Drawing.Size(126, 18)
        Me.Label2.TabIndex = 126
        Me.Label2.Text = "Customer Name:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCust_Id
        '
        Me.txtCust_Id.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtCust_Id.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCust_Id.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtCust_Id, "Invoicing_Form_EditWD.htm#EditWD_txtCust_Id")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtCust_Id, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtCust_Id.Location = New System.Drawing.Point(513, 53)
        Me.txtCust_Id.MaxLength = 20
        Me.txtCust_Id.Name = "txtCust_Id"
        Me.CNetHelpProvider.SetShowHelp(Me.txtCust_Id, True)
        Me.txtCust_Id.Size = New System.Drawing.Size(200, 21)
        Me.txtCust_Id.TabIndex = 1
        Me.txtCust_Id.Tag = "CUST_ID"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label1, "Invoicing_Form_EditWD.htm#EditWD_Label1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label1.Location = New System.Drawing.Point(360, 53)
        Me.Label1.Name = "Label1"
        Me.CNetHelpProvider.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(152, 18)
        Me.Label1.TabIndex = 125
        Me.Label1.Text = "Customer Code:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtModel
        '
        Me.txtModel.BackColor = System.Drawing.Color.White
        Me.txtModel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtModel, "Invoicing_Form_EditWD.htm#EditWD_txtModel")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtModel, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtModel.Location = New System.Drawing.Point(478, 298)
        Me.txtModel.MaxLength = 20
        Me.txtModel.Name = "txtModel"
        Me.CNetHelpProvider.SetShowHelp(Me.txtModel, True)
        Me.txtModel.Size = New System.Drawing.Size(254, 21)
        Me.txtModel.TabIndex = 23
        Me.txtModel.Tag = "MODEL"
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label27, "Invoicing_Form_EditWD.htm#EditWD_Label27")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label27, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label27.Location = New System.Drawing.Point(351, 298)
        Me.Label27.Name = "Label27"
        Me.CNetHelpProvider.SetShowHelp(Me.Label27, True)
        Me.Label27.Size = New System.Drawing.Size(126, 18)
        Me.Label27.TabIndex = 275
        Me.Label27.Text = "Model:"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFleet
        '
        Me.lblFleet.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblFleet.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFleet.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFleet.ForeColor = System.Drawing.Color.Blue
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblFleet, "Invoicing_Form_EditWD.htm#EditWD_lblFleet")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblFleet, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblFleet.Location = New System.Drawing.Point(749, 278)
        Me.lblFleet.Name = "lblFleet"
        Me.CNetHelpProvider.SetShowHelp(Me.lblFleet, True)
        Me.lblFleet.Size = New System.Drawing.Size(152, 19)
        Me.lblFleet.TabIndex = 277
        Me.lblFleet.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtEngineSerial
        '
        Me.txtEngineSerial.BackColor = System.Drawing.Color.White
        Me.txtEngineSerial.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtEngineSerial.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtEngineSerial, "Invoicing_Form_EditWD.htm#EditWD_txtEngineSerial")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtEngineSerial, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtEngineSerial.Location = New System.Drawing.Point(152, 393)
        Me.txtEngineSerial.MaxLength = 20
        Me.txtEngineSerial.Name = "txtEngineSerial"
        Me.CNetHelpProvider.SetShowHelp(Me.txtEngineSerial, True)
        Me.txtEngineSerial.Size = New System.Drawing.Size(244, 21)
        Me.txtEngineSerial.TabIndex = 20
        Me.txtEngineSerial.Tag = "ENGINESERIAL"
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label28, "Invoicing_Form_EditWD.htm#EditWD_Label28")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label28, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label28.Location = New System.Drawing.Point(25, 393)
        Me.Label28.Name = "Label28"
        Me.CNetHelpProvider.SetShowHelp(Me.Label28, True)
        Me.Label28.Size = New System.Drawing.Size(126, 18)
        Me.Label28.TabIndex = 335
        Me.Label28.Text = "Engine Serial #:"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBodyStyle
        '
        Me.txtBodyStyle.BackColor = System.Drawing.Color.White
        Me.txtBodyStyle.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtBodyStyle.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtBodyStyle, "Invoicing_Form_EditWD.htm#EditWD_txtBodyStyle")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtBodyStyle, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtBodyStyle.Location = New System.Drawing.Point(152, 420)
        Me.txtBodyStyle.MaxLength = 20
        Me.txtBodyStyle.Name = "txtBodyStyle"
        Me.CNetHelpProvider.SetShowHelp(Me.txtBodyStyle, True)
        Me.txtBodyStyle.Size = New System.Drawing.Size(244, 21)
        Me.txtBodyStyle.TabIndex = 21
        Me.txtBodyStyle.Tag = "BODYSTYLE"
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label29, "Invoicing_Form_EditWD.htm#EditWD_Label29")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label29, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label29.Location = New System.Drawing.Point(25, 420)
        Me.Label29.Name = "Label29"
        Me.CNetHelpProvider.SetShowHelp(Me.Label29, True)
        Me.Label29.Size = New System.Drawing.Size(126, 18)
        Me.Label29.TabIndex = 337
        Me.Label29.Text = "Body Style:"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CNetHelpProvider
        '
        Me.CNetHelpProvider.HelpNamespace = "Invoicing.chm"
        '
        'txtRemarks
        '
        Me.txtRemarks.BackColor = System.Drawing.Color.White
        Me.txtRemarks.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtRemarks, "")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtRemarks, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtRemarks.Location = New System.Drawing.Point(152, 511)
        Me.txtRemarks.MaxLength = 60
        Me.txtRemarks.Name = "txtRemarks"
        Me.CNetHelpProvider.SetShowHelp(Me.txtRemarks, True)
        Me.txtRemarks.Size = New System.Drawing.Size(556, 21)
        Me.txtRemarks.TabIndex = 36
        Me.txtRemarks.Tag = "REMARKS"
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label25, "Invoicing_Form_EditWD.htm#EditWD_Label26")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label25, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label25.Location = New System.Drawing.Point(25, 511)
        Me.Label25.Name = "Label25"
        Me.CNetHelpProvider.SetShowHelp(Me.Label25, True)
        Me.Label25.Size = New System.Drawing.Size(126, 18)
        Me.Label25.TabIndex = 339
        Me.Label25.Text = "Remarks:"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ChkInsInv
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkInsInv, "Invoicing_Form_InvHead.htm#InvHead_ChkInsInv")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkInsInv, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkInsInv.Location = New System.Drawing.Point(682, 450)
        Me.ChkInsInv.Name = "ChkInsInv"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkInsInv, True)
        Me.ChkInsInv.Size = New System.Drawing.Size(210, 19)
        Me.ChkInsInv.TabIndex = 33
        Me.ChkInsInv.Text = "Insurance Claim Work Order"
        '
        'lblStart
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblStart, "Invoicing_Form_SDetail.htm#SDetail_lblStart")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblStart, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblStart.Location = New System.Drawing.Point(0, 484)
        Me.lblStart.Name = "lblStart"
        Me.CNetHelpProvider.SetShowHelp(Me.lblStart, True)
        Me.lblStart.Size = New System.Drawing.Size(151, 18)
        Me.lblStart.TabIndex = 342
        Me.lblStart.Text = "Pick-Up Date & Time:"
        Me.lblStart.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblStart.UseMnemonic = False
        '
        'C1DPickupDate
        '
        Me.C1DPickupDate.AllowSpinLoop = False
        Me.C1DPickupDate.BackColor = System.Drawing.Color.White
        Me.C1DPickupDate.Calendar.CurrentCulture = New System.Globalization.CultureInfo("en-CA")
        Me.C1DPickupDate.Calendar.DayNameLength = 1
        Me.C1DPickupDate.Calendar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DPickupDate.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.C1DPickupDate.EmptyAsNull = True
        Me.C1DPickupDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DPickupDate.FormatType = C1.Win.C1Input.FormatTypeEnum.LongDateShortTime
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1DPickupDate, "")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1DPickupDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1DPickupDate.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1DPickupDate.Location = New System.Drawing.Point(152, 484)
        Me.C1DPickupDate.Name = "C1DPickupDate"
        Me.CNetHelpProvider.SetShowHelp(Me.C1DPickupDate, True)
        Me.C1DPickupDate.Size = New System.Drawing.Size(193, 19)
        Me.C1DPickupDate.TabIndex = 34
        Me.C1DPickupDate.Tag = "PICKUPDATE"
        '
        'lblBal
        '
        Me.lblBal.BackColor = System.Drawing.Color.SkyBlue
        Me.lblBal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBal.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblBal, "Invoicing_Form_InvHead.htm#InvHead_lblBal")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblBal, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblBal.Location = New System.Drawing.Point(661, 81)
        Me.lblBal.Name = "lblBal"
        Me.CNetHelpProvider.SetShowHelp(Me.lblBal, True)
        Me.lblBal.Size = New System.Drawing.Size(268, 20)
        Me.lblBal.TabIndex = 343
        Me.lblBal.Text = "Total Outstanding:"
        Me.lblBal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label30, "Invoicing_Form_InvHead.htm#InvHead_Label10")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label30, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label30.Location = New System.Drawing.Point(538, 484)
        Me.Label30.Name = "Label30"
        Me.CNetHelpProvider.SetShowHelp(Me.Label30, True)
        Me.Label30.Size = New System.Drawing.Size(143, 18)
        Me.Label30.TabIndex = 345
        Me.Label30.Text = "Customer Reference:"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCustRef
        '
        Me.txtCustRef.BackColor = System.Drawing.Color.White
        Me.txtCustRef.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtCustRef, "Invoicing_Form_InvHead.htm#InvHead_txtContact")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtCustRef, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtCustRef.Location = New System.Drawing.Point(682, 484)
        Me.txtCustRef.MaxLength = 20
        Me.txtCustRef.Name = "txtCustRef"
        Me.CNetHelpProvider.SetShowHelp(Me.txtCustRef, True)
        Me.txtCustRef.Size = New System.Drawing.Size(240, 21)
        Me.txtCustRef.TabIndex = 35
        Me.txtCustRef.Tag = "CUSTREF"
        '
        'C1CGLCode
        '
        Me.C1CGLCode.AddItemSeparator = Global.Microsoft.VisualBasic.ChrW(59)
        Me.C1CGLCode.Caption = ""
        Me.C1CGLCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.C1CGLCode.ComboStyle = C1.Win.C1List.ComboStyleEnum.DropdownList
        Me.C1CGLCode.DataMode = C1.Win.C1List.DataModeEnum.AddItem
        Me.C1CGLCode.DeadAreaBackColor = System.Drawing.Color.Empty
        Me.C1CGLCode.EditorBackColor = System.Drawing.SystemColors.Window
        Me.C1CGLCode.EditorFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1CGLCode.EditorForeColor = System.Drawing.SystemColors.WindowText
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1CGLCode, "")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1CGLCode, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1CGLCode.Images.Add(CType(resources.GetObject("C1CGLCode.Images"), System.Drawing.Image))
        Me.C1CGLCode.Location = New System.Drawing.Point(152, 239)
        Me.C1CGLCode.MatchEntryTimeout = CType(2000, Long)
        Me.C1CGLCode.MaxDropDownItems = CType(5, Short)
        Me.C1CGLCode.MaxLength = 32767
        Me.C1CGLCode.MouseCursor = System.Windows.Forms.Cursors.Default
        Me.C1CGLCode.Name = "C1CGLCode"
        Me.C1CGLCode.PropBag = resources.GetString("C1CGLCode.PropBag")
        Me.C1CGLCode.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None
        Me.C1CGLCode.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.CNetHelpProvider.SetShowHelp(Me.C1CGLCode, True)
        Me.C1CGLCode.Size = New System.Drawing.Size(269, 21)
        Me.C1CGLCode.TabIndex = 14
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label31, "Invoicing_Form_Payable.htm#Payable_Label12")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label31, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label31.Location = New System.Drawing.Point(39, 239)
        Me.Label31.Name = "Label31"
        Me.CNetHelpProvider.SetShowHelp(Me.Label31, True)
        Me.Label31.Size = New System.Drawing.Size(112, 18)
        Me.Label31.TabIndex = 347
        Me.Label31.Text = "GL Code:"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label38, "Invoicing_Form_InvHead.htm#InvHead_Label19")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label38, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label38.Location = New System.Drawing.Point(647, 427)
        Me.Label38.Name = "Label38"
        Me.CNetHelpProvider.SetShowHelp(Me.Label38, True)
        Me.Label38.Size = New System.Drawing.Size(104, 18)
        Me.Label38.TabIndex = 353
        Me.Label38.Text = "Cost Center:"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCostCenter
        '
        Me.txtCostCenter.BackColor = System.Drawing.Color.White
        Me.txtCostCenter.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCostCenter.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtCostCenter, "")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtCostCenter, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtCostCenter.Location = New System.Drawing.Point(752, 427)
        Me.txtCostCenter.MaxLength = 10
        Me.txtCostCenter.Name = "txtCostCenter"
        Me.CNetHelpProvider.SetShowHelp(Me.txtCostCenter, True)
        Me.txtCostCenter.Size = New System.Drawing.Size(120, 21)
        Me.txtCostCenter.TabIndex = 31
        Me.txtCostCenter.Tag = "COSTCENTER"
        '
        'C1CMake
        '
        Me.C1CMake.AddItemSeparator = Global.Microsoft.VisualBasic.ChrW(59)
        Me.C1CMake.Caption = ""
        Me.C1CMake.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.C1CMake.ComboStyle = C1.Win.C1List.ComboStyleEnum.DropdownList
        Me.C1CMake.DataMode = C1.Win.C1List.DataModeEnum.AddItem
        Me.C1CMake.DeadAreaBackColor = System.Drawing.Color.Empty
        Me.C1CMake.EditorBackColor = System.Drawing.SystemColors.Window
        Me.C1CMake.EditorFont = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.C1CMake.EditorForeColor = System.Drawing.SystemColors.WindowText
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1CMake, "")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1CMake, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1CMake.Images.Add(CType(resources.GetObject("C1CMake.Images"), System.Drawing.Image))
        Me.C1CMake.Location = New System.Drawing.Point(478, 276)
        Me.C1CMake.MatchEntryTimeout = CType(2000, Long)
        Me.C1CMake.MaxDropDownItems = CType(5, Short)
        Me.C1CMake.MaxLength = 32767
        Me.C1CMake.MouseCursor = System.Windows.Forms.Cursors.Default
        Me.C1CMake.Name = "C1CMake"
        Me.C1CMake.PropBag = resources.GetString("C1CMake.PropBag")
        Me.C1CMake.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None
        Me.C1CMake.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.CNetHelpProvider.SetShowHelp(Me.C1CMake, True)
        Me.C1CMake.Size = New System.Drawing.Size(202, 22)
        Me.C1CMake.TabIndex = 22
        '
        'btnMake
        '
        Me.btnMake.AccessibleDescription = ""
        Me.btnMake.AccessibleName = ""
        Me.btnMake.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnMake.Image = CType(resources.GetObject("btnMake.Image"), System.Drawing.Image)
        Me.btnMake.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnMake.Location = New System.Drawing.Point(686, 275)
        Me.btnMake.Name = "btnMake"
        Me.btnMake.Size = New System.Drawing.Size(28, 22)
        Me.btnMake.TabIndex = 450
        Me.btnMake.UseVisualStyleBackColor = False
        '
        'EditWD
        '
        Me.C1SLight.SetAutoResize(Me, True)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(935, 612)
        Me.Controls.Add(Me.btnMake)
        Me.Controls.Add(Me.C1CMake)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.txtCostCenter)
        Me.Controls.Add(Me.C1CGLCode)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.txtCustRef)
        Me.Controls.Add(Me.lblBal)
        Me.Controls.Add(Me.C1DPickupDate)
        Me.Controls.Add(Me.lblStart)
        Me.Controls.Add(Me.ChkInsInv)
        Me.Controls.Add(Me.txtRemarks)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.txtBodyStyle)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.txtEngineSerial)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.lblFleet)
        Me.Controls.Add(Me.txtModel)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.txtMech)
        Me.Controls.Add(Me.lblOrderNum)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.CmbKmMp)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtPoNum)
        Me.Controls.Add(Me.txtCust_Id)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.txtCompany)
        Me.Controls.Add(Me.C1NMileage)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtSixId)
        Me.Controls.Add(Me.txtAddr1)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtRegNo)
        Me.Controls.Add(Me.txtAddr2)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.C1DMVDate)
        Me.Controls.Add(Me.txtCity)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtVeh_Id)
        Me.Controls.Add(Me.txtProvince)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtPostalCode)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtContact)
        Me.Controls.Add(Me.C1NHours)
        Me.Controls.Add(Me.lblPhone)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.TdbPhone)
        Me.Controls.Add(Me.C1NYear)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.ChkSupYn)
        Me.Controls.Add(Me.txtComp2)
        Me.Controls.Add(Me.ChkChgPst)
        Me.Controls.Add(Me.lblInvoice)
        Me.Controls.Add(Me.chkAcct)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.C1DOrdDate)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.txtPlateNo)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtUnitNo)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.txtPstNo)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.lblPstNo)
        Me.Controls.Add(Me.txtDecal)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.CNetHelpProvider.SetHelpKeyword(Me, "Invoicing_Form_EditWD.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EditWD"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Work Order Header"
        CType(Me.C1NMileage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DMVDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NHours, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NYear, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DOrdDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TdbPhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DPickupDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1CGLCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1CMake, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
