Partial Class InvHead
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InvHead))
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider
        Me.C1CMake = New C1.Win.C1List.C1Combo
        Me.Label38 = New System.Windows.Forms.Label
        Me.txtCostCenter = New System.Windows.Forms.TextBox
        Me.C1CGLCode = New C1.Win.C1List.C1Combo
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.txtCustRef = New System.Windows.Forms.TextBox
        Me.lblBal = New System.Windows.Forms.Label
        Me.txtBodyStyle = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.txtEngineSerial = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.C1DWarrantyDate = New C1.Win.C1Input.C1DateEdit
        Me.Label36 = New System.Windows.Forms.Label
        Me.lblFleet = New System.Windows.Forms.Label
        Me.lblWONUM = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.txtModel = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.ChkInsInv = New System.Windows.Forms.CheckBox
        Me.C1DServiceDue = New C1.Win.C1Input.C1DateEdit
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.lblInvoice = New System.Windows.Forms.Label
        Me.C1NHoursDue = New C1.Win.C1Input.C1NumericEdit
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.C1DDueDate = New C1.Win.C1Input.C1DateEdit
        Me.CmbKmMpDue = New System.Windows.Forms.ComboBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtMech = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.txtRemarks = New System.Windows.Forms.TextBox
        Me.C1NMileageDue = New C1.Win.C1Input.C1NumericEdit
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnSave = New System.Windows.Forms.Button
        Me.txtCust_Id = New System.Windows.Forms.TextBox
        Me.btnCancel = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtCompany = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtAddr1 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtAddr2 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtPoNum = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtCity = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.C1NHours = New C1.Win.C1Input.C1NumericEdit
        Me.txtProvince = New System.Windows.Forms.TextBox
        Me.txtPstNo = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.lblPstNo = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.txtPostalCode = New System.Windows.Forms.TextBox
        Me.CmbKmMp = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtContact = New System.Windows.Forms.TextBox
        Me.lblPhone = New System.Windows.Forms.Label
        Me.txtRegNo = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.TdbPhone = New C1.Win.C1Input.C1TextBox
        Me.C1DMVDate = New C1.Win.C1Input.C1DateEdit
        Me.C1NMileage = New C1.Win.C1Input.C1NumericEdit
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtVeh_Id = New System.Windows.Forms.TextBox
        Me.txtSixId = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtComp2 = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.lblInvStat = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.C1DInvDate = New C1.Win.C1Input.C1DateEdit
        Me.chkAcct = New System.Windows.Forms.CheckBox
        Me.ChkChgPst = New System.Windows.Forms.CheckBox
        Me.ChkSupYn = New System.Windows.Forms.CheckBox
        Me.txtPlateNo = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtDecal = New System.Windows.Forms.TextBox
        Me.C1NYear = New C1.Win.C1Input.C1NumericEdit
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtUnitNo = New System.Windows.Forms.TextBox
        Me.btnMake = New System.Windows.Forms.Button
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1CMake, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1CGLCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DWarrantyDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DServiceDue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NHoursDue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DDueDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NMileageDue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NHours, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TdbPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DMVDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NMileage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DInvDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NYear, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CNetHelpProvider
        '
        Me.CNetHelpProvider.HelpNamespace = "Invoicing.chm"
        '
        'C1CMake
        '
        Me.C1CMake.AddItemSeparator = Global.Microsoft.VisualBasic.ChrW(59)
        Me.C1CMake.Caption = ""
        Me.C1CMake.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.C1CMake.ComboStyle = C1.Win.C1List.ComboStyleEnum.DropDownList
        Me.C1CMake.DataMode = C1.Win.C1List.DataModeEnum.[AddItem]
        Me.C1CMake.DeadAreaBackColor = System.Drawing.Color.Empty
        Me.C1CMake.EditorBackColor = System.Drawing.SystemColors.Window
        Me.C1CMake.EditorFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1CMake.EditorForeColor = System.Drawing.SystemColors.WindowText
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1CMake, "")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1CMake, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1CMake.Images.Add(CType(resources.GetObject("C1CMake.Images"), System.Drawing.Image))
        Me.C1CMake.Location = New System.Drawing.Point(498, 344)
        Me.C1CMake.MatchEntryTimeout = CType(2000, Long)
        Me.C1CMake.MaxDropDownItems = CType(5, Short)
        Me.C1CMake.MaxLength = 32767
        Me.C1CMake.MouseCursor = System.Windows.Forms.Cursors.Default
        Me.C1CMake.Name = "C1CMake"
        Me.C1CMake.PropBag = resources.GetString("C1CMake.PropBag")
        Me.C1CMake.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None
        Me.C1CMake.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.CNetHelpProvider.SetShowHelp(Me.C1CMake, True)
        Me.C1CMake.Size = New System.Drawing.Size(202, 21)
        Me.C1CMake.TabIndex = 25
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label38, "Invoicing_Form_InvHead.htm#InvHead_Label19")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label38, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label38.Location = New System.Drawing.Point(591, 599)
        Me.Label38.Name = "Label38"
        Me.CNetHelpProvider.SetShowHelp(Me.Label38, True)
        Me.Label38.Size = New System.Drawing.Size(126, 18)
        Me.Label38.TabIndex = 447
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
        Me.txtCostCenter.Location = New System.Drawing.Point(718, 599)
        Me.txtCostCenter.MaxLength = 10
        Me.txtCostCenter.Name = "txtCostCenter"
        Me.CNetHelpProvider.SetShowHelp(Me.txtCostCenter, True)
        Me.txtCostCenter.Size = New System.Drawing.Size(120, 21)
        Me.txtCostCenter.TabIndex = 40
        Me.txtCostCenter.Tag = "COSTCENTER"
        '
        'C1CGLCode
        '
        Me.C1CGLCode.AddItemSeparator = Global.Microsoft.VisualBasic.ChrW(59)
        Me.C1CGLCode.Caption = ""
        Me.C1CGLCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.C1CGLCode.ComboStyle = C1.Win.C1List.ComboStyleEnum.DropDownList
        Me.C1CGLCode.DataMode = C1.Win.C1List.DataModeEnum.[AddItem]
        Me.C1CGLCode.DeadAreaBackColor = System.Drawing.Color.Empty
        Me.C1CGLCode.EditorBackColor = System.Drawing.SystemColors.Window
        Me.C1CGLCode.EditorFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1CGLCode.EditorForeColor = System.Drawing.SystemColors.WindowText
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1CGLCode, "")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1CGLCode, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1CGLCode.Images.Add(CType(resources.GetObject("C1CGLCode.Images"), System.Drawing.Image))
        Me.C1CGLCode.Location = New System.Drawing.Point(155, 307)
        Me.C1CGLCode.MatchEntryTimeout = CType(2000, Long)
        Me.C1CGLCode.MaxDropDownItems = CType(5, Short)
        Me.C1CGLCode.MaxLength = 32767
        Me.C1CGLCode.MouseCursor = System.Windows.Forms.Cursors.Default
        Me.C1CGLCode.Name = "C1CGLCode"
        Me.C1CGLCode.PropBag = resources.GetString("C1CGLCode.PropBag")
        Me.C1CGLCode.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None
        Me.C1CGLCode.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.CNetHelpProvider.SetShowHelp(Me.C1CGLCode, True)
        Me.C1CGLCode.Size = New System.Drawing.Size(327, 21)
        Me.C1CGLCode.TabIndex = 13
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label37, "Invoicing_Form_Payable.htm#Payable_Label12")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label37, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label37.Location = New System.Drawing.Point(42, 307)
        Me.Label37.Name = "Label37"
        Me.CNetHelpProvider.SetShowHelp(Me.Label37, True)
        Me.Label37.Size = New System.Drawing.Size(112, 18)
        Me.Label37.TabIndex = 446
        Me.Label37.Text = "GL Code:"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label30, "Invoicing_Form_InvHead.htm#InvHead_Label10")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label30, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label30.Location = New System.Drawing.Point(512, 202)
        Me.Label30.Name = "Label30"
        Me.CNetHelpProvider.SetShowHelp(Me.Label30, True)
        Me.Label30.Size = New System.Drawing.Size(143, 18)
        Me.Label30.TabIndex = 445
        Me.Label30.Text = "Customer Reference:"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCustRef
        '
        Me.txtCustRef.BackColor = System.Drawing.Color.White
        Me.txtCustRef.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtCustRef, "Invoicing_Form_InvHead.htm#InvHead_txtContact")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtCustRef, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtCustRef.Location = New System.Drawing.Point(656, 202)
        Me.txtCustRef.MaxLength = 20
        Me.txtCustRef.Name = "txtCustRef"
        Me.CNetHelpProvider.SetShowHelp(Me.txtCustRef, True)
        Me.txtCustRef.Size = New System.Drawing.Size(240, 21)
        Me.txtCustRef.TabIndex = 10
        Me.txtCustRef.Tag = "CUSTREF"
        '
        'lblBal
        '
        Me.lblBal.BackColor = System.Drawing.Color.SkyBlue
        Me.lblBal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBal.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblBal, "Invoicing_Form_InvHead.htm#InvHead_lblBal")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblBal, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblBal.Location = New System.Drawing.Point(684, 11)
        Me.lblBal.Name = "lblBal"
        Me.CNetHelpProvider.SetShowHelp(Me.lblBal, True)
        Me.lblBal.Size = New System.Drawing.Size(268, 20)
        Me.lblBal.TabIndex = 444
        Me.lblBal.Text = "Total Outstanding:"
        Me.lblBal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtBodyStyle
        '
        Me.txtBodyStyle.BackColor = System.Drawing.Color.White
        Me.txtBodyStyle.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtBodyStyle.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtBodyStyle, "Invoicing_Form_InvHead.htm#InvHead_txtBodyStyle")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtBodyStyle, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtBodyStyle.Location = New System.Drawing.Point(155, 493)
        Me.txtBodyStyle.MaxLength = 20
        Me.txtBodyStyle.Name = "txtBodyStyle"
        Me.CNetHelpProvider.SetShowHelp(Me.txtBodyStyle, True)
        Me.txtBodyStyle.Size = New System.Drawing.Size(244, 21)
        Me.txtBodyStyle.TabIndex = 24
        Me.txtBodyStyle.Tag = "BODYSTYLE"
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label29, "Invoicing_Form_InvHead.htm#InvHead_Label29")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label29, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label29.Location = New System.Drawing.Point(28, 493)
        Me.Label29.Name = "Label29"
        Me.CNetHelpProvider.SetShowHelp(Me.Label29, True)
        Me.Label29.Size = New System.Drawing.Size(126, 18)
        Me.Label29.TabIndex = 443
        Me.Label29.Text = "Body Style:"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtEngineSerial
        '
        Me.txtEngineSerial.BackColor = System.Drawing.Color.White
        Me.txtEngineSerial.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtEngineSerial.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtEngineSerial, "Invoicing_Form_InvHead.htm#InvHead_txtEngineSerial")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtEngineSerial, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtEngineSerial.Location = New System.Drawing.Point(155, 468)
        Me.txtEngineSerial.MaxLength = 20
        Me.txtEngineSerial.Name = "txtEngineSerial"
        Me.CNetHelpProvider.SetShowHelp(Me.txtEngineSerial, True)
        Me.txtEngineSerial.Size = New System.Drawing.Size(244, 21)
        Me.txtEngineSerial.TabIndex = 23
        Me.txtEngineSerial.Tag = "ENGINESERIAL"
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label28, "Invoicing_Form_InvHead.htm#InvHead_Label28")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label28, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label28.Location = New System.Drawing.Point(28, 468)
        Me.Label28.Name = "Label28"
        Me.CNetHelpProvider.SetShowHelp(Me.Label28, True)
        Me.Label28.Size = New System.Drawing.Size(126, 18)
        Me.Label28.TabIndex = 442
        Me.Label28.Text = "Engine Serial #:"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1DWarrantyDate
        '
        Me.C1DWarrantyDate.AllowSpinLoop = False
        Me.C1DWarrantyDate.BackColor = System.Drawing.Color.White
        Me.C1DWarrantyDate.Calendar.CurrentCulture = New System.Globalization.CultureInfo("en-CA")
        Me.C1DWarrantyDate.Calendar.DayNameLength = 1
        Me.C1DWarrantyDate.Calendar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DWarrantyDate.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.C1DWarrantyDate.EmptyAsNull = True
        Me.C1DWarrantyDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DWarrantyDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1DWarrantyDate, "Invoicing_Form_InvHead.htm#InvHead_C1DWarrantyDate")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1DWarrantyDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1DWarrantyDate.ImagePadding = New System.Windows.Forms.padding(0)
        Me.C1DWarrantyDate.Location = New System.Drawing.Point(804, 519)
        Me.C1DWarrantyDate.Name = "C1DWarrantyDate"
        Me.CNetHelpProvider.SetShowHelp(Me.C1DWarrantyDate, True)
        Me.C1DWarrantyDate.Size = New System.Drawing.Size(143, 19)
        Me.C1DWarrantyDate.TabIndex = 35
        Me.C1DWarrantyDate.Tag = "WARRANTYDATE"
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label36, "Invoicing_Form_InvHead.htm#InvHead_Label36")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label36, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label36.Location = New System.Drawing.Point(647, 519)
        Me.Label36.Name = "Label36"
        Me.CNetHelpProvider.SetShowHelp(Me.Label36, True)
        Me.Label36.Size = New System.Drawing.Size(156, 18)
        Me.Label36.TabIndex = 441
        Me.Label36.Text = "Warranty Expiry Date:"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFleet
        '
        Me.lblFleet.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblFleet.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFleet.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFleet.ForeColor = System.Drawing.Color.Blue
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblFleet, "Invoicing_Form_InvHead.htm#InvHead_lblFleet")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblFleet, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblFleet.Location = New System.Drawing.Point(783, 345)
        Me.lblFleet.Name = "lblFleet"
        Me.CNetHelpProvider.SetShowHelp(Me.lblFleet, True)
        Me.lblFleet.Size = New System.Drawing.Size(152, 19)
        Me.lblFleet.TabIndex = 440
        Me.lblFleet.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWONUM
        '
        Me.lblWONUM.BackColor = System.Drawing.Color.SkyBlue
        Me.lblWONUM.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblWONUM.ForeColor = System.Drawing.Color.RoyalBlue
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblWONUM, "Invoicing_Form_InvHead.htm#InvHead_lblWONUM")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblWONUM, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblWONUM.Location = New System.Drawing.Point(684, 41)
        Me.lblWONUM.Name = "lblWONUM"
        Me.CNetHelpProvider.SetShowHelp(Me.lblWONUM, True)
        Me.lblWONUM.Size = New System.Drawing.Size(268, 20)
        Me.lblWONUM.TabIndex = 439
        Me.lblWONUM.Text = "Work Order #:"
        Me.lblWONUM.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.Firebrick
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox5, "Invoicing_Form_InvHead.htm#InvHead_GroupBox5")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox5, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox5.Location = New System.Drawing.Point(-1, 555)
        Me.GroupBox5.Name = "GroupBox5"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox5, True)
        Me.GroupBox5.Size = New System.Drawing.Size(966, 2)
        Me.GroupBox5.TabIndex = 438
        Me.GroupBox5.TabStop = False
        '
        'txtModel
        '
        Me.txtModel.BackColor = System.Drawing.Color.White
        Me.txtModel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtModel, "Invoicing_Form_InvHead.htm#InvHead_txtModel")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtModel, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtModel.Location = New System.Drawing.Point(498, 368)
        Me.txtModel.MaxLength = 20
        Me.txtModel.Name = "txtModel"
        Me.CNetHelpProvider.SetShowHelp(Me.txtModel, True)
        Me.txtModel.Size = New System.Drawing.Size(231, 21)
        Me.txtModel.TabIndex = 26
        Me.txtModel.Tag = "MODEL"
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label27, "Invoicing_Form_InvHead.htm#InvHead_Label27")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label27, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label27.Location = New System.Drawing.Point(371, 368)
        Me.Label27.Name = "Label27"
        Me.CNetHelpProvider.SetShowHelp(Me.Label27, True)
        Me.Label27.Size = New System.Drawing.Size(126, 18)
        Me.Label27.TabIndex = 437
        Me.Label27.Text = "Model:"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ChkInsInv
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkInsInv, "Invoicing_Form_InvHead.htm#InvHead_ChkInsInv")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkInsInv, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkInsInv.Location = New System.Drawing.Point(663, 282)
        Me.ChkInsInv.Name = "ChkInsInv"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkInsInv, True)
        Me.ChkInsInv.Size = New System.Drawing.Size(210, 19)
        Me.ChkInsInv.TabIndex = 17
        Me.ChkInsInv.Text = "Insurance Claim Invoice"
        '
        'C1DServiceDue
        '
        Me.C1DServiceDue.AllowSpinLoop = False
        Me.C1DServiceDue.BackColor = System.Drawing.Color.White
        Me.C1DServiceDue.Calendar.CurrentCulture = New System.Globalization.CultureInfo("en-CA")
        Me.C1DServiceDue.Calendar.DayNameLength = 1
        Me.C1DServiceDue.Calendar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DServiceDue.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.C1DServiceDue.EmptyAsNull = True
        Me.C1DServiceDue.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DServiceDue.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1DServiceDue, "Invoicing_Form_InvHead.htm#InvHead_C1DServiceDue")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1DServiceDue, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1DServiceDue.ImagePadding = New System.Windows.Forms.padding(0)
        Me.C1DServiceDue.Location = New System.Drawing.Point(718, 573)
        Me.C1DServiceDue.Name = "C1DServiceDue"
        Me.CNetHelpProvider.SetShowHelp(Me.C1DServiceDue, True)
        Me.C1DServiceDue.Size = New System.Drawing.Size(142, 19)
        Me.C1DServiceDue.TabIndex = 38
        Me.C1DServiceDue.Tag = "SERVICEDUE"
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label35, "Invoicing_Form_InvHead.htm#InvHead_Label35")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label35, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label35.Location = New System.Drawing.Point(8, 600)
        Me.Label35.Name = "Label35"
        Me.CNetHelpProvider.SetShowHelp(Me.Label35, True)
        Me.Label35.Size = New System.Drawing.Size(222, 18)
        Me.Label35.TabIndex = 436
        Me.Label35.Text = "Next Service Due on # of Hours:"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label31, "Invoicing_Form_InvHead.htm#InvHead_Label31")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label31, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label31.Location = New System.Drawing.Point(590, 573)
        Me.Label31.Name = "Label31"
        Me.CNetHelpProvider.SetShowHelp(Me.Label31, True)
        Me.Label31.Size = New System.Drawing.Size(127, 18)
        Me.Label31.TabIndex = 432
        Me.Label31.Text = "Next Service Date:"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblInvoice
        '
        Me.lblInvoice.BackColor = System.Drawing.Color.SkyBlue
        Me.lblInvoice.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblInvoice.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInvoice.ForeColor = System.Drawing.Color.RoyalBlue
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblInvoice, "Invoicing_Form_InvHead.htm#InvHead_lblInvoice")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblInvoice, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblInvoice.Location = New System.Drawing.Point(370, 11)
        Me.lblInvoice.Name = "lblInvoice"
        Me.CNetHelpProvider.SetShowHelp(Me.lblInvoice, True)
        Me.lblInvoice.Size = New System.Drawing.Size(153, 20)
        Me.lblInvoice.TabIndex = 414
        Me.lblInvoice.Text = "Invoice Number"
        Me.lblInvoice.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'C1NHoursDue
        '
        Me.C1NHoursDue.BackColor = System.Drawing.Color.White
        Me.C1NHoursDue.DataType = GetType(Double)
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1NHoursDue, "Invoicing_Form_InvHead.htm#InvHead_C1NHoursDue")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1NHoursDue, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NHoursDue.ImagePadding = New System.Windows.Forms.padding(0)
        Me.C1NHoursDue.Location = New System.Drawing.Point(231, 600)
        Me.C1NHoursDue.Name = "C1NHoursDue"
        Me.CNetHelpProvider.SetShowHelp(Me.C1NHoursDue, True)
        Me.C1NHoursDue.Size = New System.Drawing.Size(135, 18)
        Me.C1NHoursDue.TabIndex = 39
        Me.C1NHoursDue.Tag = "HOURS"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.SkyBlue
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label12.ForeColor = System.Drawing.Color.RoyalBlue
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label12, "Invoicing_Form_InvHead.htm#InvHead_Label12")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label12, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label12.Location = New System.Drawing.Point(155, 42)
        Me.Label12.Name = "Label12"
        Me.CNetHelpProvider.SetShowHelp(Me.Label12, True)
        Me.Label12.Size = New System.Drawing.Size(168, 20)
        Me.Label12.TabIndex = 413
        Me.Label12.Text = "Bill To"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label32, "Invoicing_Form_InvHead.htm#InvHead_Label32")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label32, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label32.Location = New System.Drawing.Point(397, 573)
        Me.Label32.Name = "Label32"
        Me.CNetHelpProvider.SetShowHelp(Me.Label32, True)
        Me.Label32.Size = New System.Drawing.Size(63, 20)
        Me.Label32.TabIndex = 434
        Me.Label32.Text = "KM/Miles:"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1DDueDate
        '
        Me.C1DDueDate.AllowSpinLoop = False
        Me.C1DDueDate.BackColor = System.Drawing.Color.White
        Me.C1DDueDate.Calendar.CurrentCulture = New System.Globalization.CultureInfo("en-CA")
        Me.C1DDueDate.Calendar.DayNameLength = 1
        Me.C1DDueDate.Calendar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DDueDate.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.C1DDueDate.EmptyAsNull = True
        Me.C1DDueDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DDueDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1DDueDate, "Invoicing_Form_InvHead.htm#InvHead_C1DDueDate")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1DDueDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1DDueDate.ImagePadding = New System.Windows.Forms.padding(0)
        Me.C1DDueDate.Location = New System.Drawing.Point(155, 283)
        Me.C1DDueDate.Name = "C1DDueDate"
        Me.CNetHelpProvider.SetShowHelp(Me.C1DDueDate, True)
        Me.C1DDueDate.Size = New System.Drawing.Size(143, 19)
        Me.C1DDueDate.TabIndex = 12
        Me.C1DDueDate.Tag = "DUEDATE"
        '
        'CmbKmMpDue
        '
        Me.CmbKmMpDue.BackColor = System.Drawing.Color.White
        Me.CmbKmMpDue.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CNetHelpProvider.SetHelpKeyword(Me.CmbKmMpDue, "Invoicing_Form_InvHead.htm#InvHead_CmbKmMpDue")
        Me.CNetHelpProvider.SetHelpNavigator(Me.CmbKmMpDue, System.Windows.Forms.HelpNavigator.Topic)
        Me.CmbKmMpDue.Items.AddRange(New Object() {"KM", "M"})
        Me.CmbKmMpDue.Location = New System.Drawing.Point(462, 573)
        Me.CmbKmMpDue.Name = "CmbKmMpDue"
        Me.CNetHelpProvider.SetShowHelp(Me.CmbKmMpDue, True)
        Me.CmbKmMpDue.Size = New System.Drawing.Size(95, 23)
        Me.CmbKmMpDue.TabIndex = 37
        Me.CmbKmMpDue.Tag = "KMMP"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Firebrick
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox2, "Invoicing_Form_InvHead.htm#InvHead_GroupBox2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox2, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox2.Location = New System.Drawing.Point(-1, 35)
        Me.GroupBox2.Name = "GroupBox2"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox2, True)
        Me.GroupBox2.Size = New System.Drawing.Size(966, 2)
        Me.GroupBox2.TabIndex = 415
        Me.GroupBox2.TabStop = False
        '
        'txtMech
        '
        Me.txtMech.BackColor = System.Drawing.Color.White
        Me.txtMech.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtMech, "Invoicing_Form_InvHead.htm#InvHead_txtMech")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtMech, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtMech.Location = New System.Drawing.Point(231, 627)
        Me.txtMech.MaxLength = 60
        Me.txtMech.Name = "txtMech"
        Me.CNetHelpProvider.SetShowHelp(Me.txtMech, True)
        Me.txtMech.Size = New System.Drawing.Size(570, 21)
        Me.txtMech.TabIndex = 41
        Me.txtMech.Tag = "MECH"
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label33, "Invoicing_Form_InvHead.htm#InvHead_Label33")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label33, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label33.Location = New System.Drawing.Point(20, 573)
        Me.Label33.Name = "Label33"
        Me.CNetHelpProvider.SetShowHelp(Me.Label33, True)
        Me.Label33.Size = New System.Drawing.Size(210, 18)
        Me.Label33.TabIndex = 433
        Me.Label33.Text = "Next Service Due on Mileage:"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label26, "Invoicing_Form_InvHead.htm#InvHead_Label26")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label26, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label26.Location = New System.Drawing.Point(104, 627)
        Me.Label26.Name = "Label26"
        Me.CNetHelpProvider.SetShowHelp(Me.Label26, True)
        Me.Label26.Size = New System.Drawing.Size(126, 18)
        Me.Label26.TabIndex = 431
        Me.Label26.Text = "Service Technicians:"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label34, "Invoicing_Form_InvHead.htm#InvHead_Label34")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label34, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label34.Location = New System.Drawing.Point(28, 283)
        Me.Label34.Name = "Label34"
        Me.CNetHelpProvider.SetShowHelp(Me.Label34, True)
        Me.Label34.Size = New System.Drawing.Size(126, 18)
        Me.Label34.TabIndex = 435
        Me.Label34.Text = "Due Date:"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRemarks
        '
        Me.txtRemarks.BackColor = System.Drawing.Color.White
        Me.txtRemarks.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtRemarks, "Invoicing_Form_InvHead.htm#InvHead_txtRemarks")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtRemarks, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtRemarks.Location = New System.Drawing.Point(231, 654)
        Me.txtRemarks.MaxLength = 60
        Me.txtRemarks.Name = "txtRemarks"
        Me.CNetHelpProvider.SetShowHelp(Me.txtRemarks, True)
        Me.txtRemarks.Size = New System.Drawing.Size(666, 21)
        Me.txtRemarks.TabIndex = 42
        Me.txtRemarks.Tag = "REMARKS"
        '
        'C1NMileageDue
        '
        Me.C1NMileageDue.BackColor = System.Drawing.Color.White
        Me.C1NMileageDue.DataType = GetType(Double)
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1NMileageDue, "Invoicing_Form_InvHead.htm#InvHead_C1NMileageDue")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1NMileageDue, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NMileageDue.ImagePadding = New System.Windows.Forms.padding(0)
        Me.C1NMileageDue.Location = New System.Drawing.Point(231, 573)
        Me.C1NMileageDue.Name = "C1NMileageDue"
        Me.CNetHelpProvider.SetShowHelp(Me.C1NMileageDue, True)
        Me.C1NMileageDue.Size = New System.Drawing.Size(154, 18)
        Me.C1NMileageDue.TabIndex = 36
        Me.C1NMileageDue.Tag = "MILEAGE"
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label25, "Invoicing_Form_InvHead.htm#InvHead_Label25")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label25, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label25.Location = New System.Drawing.Point(104, 654)
        Me.Label25.Name = "Label25"
        Me.CNetHelpProvider.SetShowHelp(Me.Label25, True)
        Me.Label25.Size = New System.Drawing.Size(126, 18)
        Me.Label25.TabIndex = 430
        Me.Label25.Text = "Remarks:"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label1, "Invoicing_Form_InvHead.htm#InvHead_Label1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label1.Location = New System.Drawing.Point(364, 74)
        Me.Label1.Name = "Label1"
        Me.CNetHelpProvider.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(155, 18)
        Me.Label1.TabIndex = 399
        Me.Label1.Text = "Customer Code:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnSave
        '
        Me.btnSave.AccessibleDescription = ""
        Me.btnSave.AccessibleName = ""
        Me.btnSave.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnSave, "Invoicing_Form_InvHead.htm#InvHead_btnSave")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnSave, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSave.Location = New System.Drawing.Point(356, 701)
        Me.btnSave.Name = "btnSave"
        Me.CNetHelpProvider.SetShowHelp(Me.btnSave, True)
        Me.btnSave.Size = New System.Drawing.Size(85, 27)
        Me.btnSave.TabIndex = 43
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'txtCust_Id
        '
        Me.txtCust_Id.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtCust_Id.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtCust_Id.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCust_Id.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtCust_Id, "Invoicing_Form_InvHead.htm#InvHead_txtCust_Id")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtCust_Id, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtCust_Id.Location = New System.Drawing.Point(524, 74)
        Me.txtCust_Id.MaxLength = 20
        Me.txtCust_Id.Name = "txtCust_Id"
        Me.CNetHelpProvider.SetShowHelp(Me.txtCust_Id, True)
        Me.txtCust_Id.Size = New System.Drawing.Size(205, 21)
        Me.txtCust_Id.TabIndex = 1
        Me.txtCust_Id.Tag = "CUST_ID"
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleDescription = ""
        Me.btnCancel.AccessibleName = ""
        Me.btnCancel.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnCancel, "Invoicing_Form_InvHead.htm#InvHead_btnCancel")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnCancel, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(524, 701)
        Me.btnCancel.Name = "btnCancel"
        Me.CNetHelpProvider.SetShowHelp(Me.btnCancel, True)
        Me.btnCancel.Size = New System.Drawing.Size(85, 27)
        Me.btnCancel.TabIndex = 44
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox1, "Invoicing_Form_InvHead.htm#InvHead_GroupBox1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox1, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox1.Location = New System.Drawing.Point(-1, 690)
        Me.GroupBox1.Name = "GroupBox1"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox1, True)
        Me.GroupBox1.Size = New System.Drawing.Size(966, 2)
        Me.GroupBox1.TabIndex = 408
        Me.GroupBox1.TabStop = False
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label2, "Invoicing_Form_InvHead.htm#InvHead_Label2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label2, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label2.Location = New System.Drawing.Point(28, 106)
        Me.Label2.Name = "Label2"
        Me.CNetHelpProvider.SetShowHelp(Me.Label2, True)
        Me.Label2.Size = New System.Drawing.Size(126, 18)
        Me.Label2.TabIndex = 400
        Me.Label2.Text = "Customer Name:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCompany
        '
        Me.txtCompany.BackColor = System.Drawing.Color.White
        Me.txtCompany.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtCompany, "Invoicing_Form_InvHead.htm#InvHead_txtCompany")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtCompany, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtCompany.Location = New System.Drawing.Point(155, 106)
        Me.txtCompany.MaxLength = 50
        Me.txtCompany.Name = "txtCompany"
        Me.CNetHelpProvider.SetShowHelp(Me.txtCompany, True)
        Me.txtCompany.Size = New System.Drawing.Size(504, 21)
        Me.txtCompany.TabIndex = 2
        Me.txtCompany.Tag = "COMPANY"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label3, "Invoicing_Form_InvHead.htm#InvHead_Label3")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label3, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label3.Location = New System.Drawing.Point(28, 154)
        Me.Label3.Name = "Label3"
        Me.CNetHelpProvider.SetShowHelp(Me.Label3, True)
        Me.Label3.Size = New System.Drawing.Size(126, 18)
        Me.Label3.TabIndex = 401
        Me.Label3.Text = "Address Line 1:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAddr1
        '
        Me.txtAddr1.BackColor = System.Drawing.Color.White
        Me.txtAddr1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtAddr1, "Invoicing_Form_InvHead.htm#InvHead_txtAddr1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtAddr1, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtAddr1.Location = New System.Drawing.Point(155, 154)
        Me.txtAddr1.MaxLength = 40
        Me.txtAddr1.Name = "txtAddr1"
        Me.CNetHelpProvider.SetShowHelp(Me.txtAddr1, True)
        Me.txtAddr1.Size = New System.Drawing.Size(375, 21)
        Me.txtAddr1.TabIndex = 4
        Me.txtAddr1.Tag = "ADDR1"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label4, "Invoicing_Form_InvHead.htm#InvHead_Label4")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label4, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label4.Location = New System.Drawing.Point(28, 178)
        Me.Label4.Name = "Label4"
        Me.CNetHelpProvider.SetShowHelp(Me.Label4, True)
        Me.Label4.Size = New System.Drawing.Size(126, 18)
        Me.Label4.TabIndex = 402
        Me.Label4.Text = "Address Line 2:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAddr2
        '
        Me.txtAddr2.BackColor = System.Drawing.Color.White
        Me.txtAddr2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtAddr2, "Invoicing_Form_InvHead.htm#InvHead_txtAddr2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtAddr2, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtAddr2.Location = New System.Drawing.Point(155, 178)
        Me.txtAddr2.MaxLength = 40
        Me.txtAddr2.Name = "txtAddr2"
        Me.CNetHelpProvider.SetShowHelp(Me.txtAddr2, True)
        Me.txtAddr2.Size = New System.Drawing.Size(375, 21)
        Me.txtAddr2.TabIndex = 5
        Me.txtAddr2.Tag = "ADDR2"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label5, "Invoicing_Form_InvHead.htm#InvHead_Label5")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label5, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label5.Location = New System.Drawing.Point(28, 202)
        Me.Label5.Name = "Label5"
        Me.CNetHelpProvider.SetShowHelp(Me.Label5, True)
        Me.Label5.Size = New System.Drawing.Size(126, 18)
        Me.Label5.TabIndex = 403
        Me.Label5.Text = "City:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPoNum
        '
        Me.txtPoNum.BackColor = System.Drawing.Color.White
        Me.txtPoNum.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPoNum.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtPoNum, "Invoicing_Form_InvHead.htm#InvHead_txtPoNum")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtPoNum, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtPoNum.Location = New System.Drawing.Point(804, 440)
        Me.txtPoNum.MaxLength = 15
        Me.txtPoNum.Name = "txtPoNum"
        Me.CNetHelpProvider.SetShowHelp(Me.txtPoNum, True)
        Me.txtPoNum.Size = New System.Drawing.Size(153, 21)
        Me.txtPoNum.TabIndex = 32
        Me.txtPoNum.Tag = "PONUM"
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label23, "Invoicing_Form_InvHead.htm#InvHead_Label23")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label23, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label23.Location = New System.Drawing.Point(741, 440)
        Me.Label23.Name = "Label23"
        Me.CNetHelpProvider.SetShowHelp(Me.Label23, True)
        Me.Label23.Size = New System.Drawing.Size(62, 18)
        Me.Label23.TabIndex = 428
        Me.Label23.Text = "P.O. #:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCity
        '
        Me.txtCity.BackColor = System.Drawing.Color.White
        Me.txtCity.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtCity, "Invoicing_Form_InvHead.htm#InvHead_txtCity")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtCity, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtCity.Location = New System.Drawing.Point(155, 202)
        Me.txtCity.MaxLength = 25
        Me.txtCity.Name = "txtCity"
        Me.CNetHelpProvider.SetShowHelp(Me.txtCity, True)
        Me.txtCity.Size = New System.Drawing.Size(240, 21)
        Me.txtCity.TabIndex = 6
        Me.txtCity.Tag = "CITY"
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label14, "Invoicing_Form_InvHead.htm#InvHead_Label14")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label14, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label14.Location = New System.Drawing.Point(371, 441)
        Me.Label14.Name = "Label14"
        Me.CNetHelpProvider.SetShowHelp(Me.Label14, True)
        Me.Label14.Size = New System.Drawing.Size(126, 18)
        Me.Label14.TabIndex = 421
        Me.Label14.Text = "Hours:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label6, "Invoicing_Form_InvHead.htm#InvHead_Label6")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label6, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label6.Location = New System.Drawing.Point(29, 227)
        Me.Label6.Name = "Label6"
        Me.CNetHelpProvider.SetShowHelp(Me.Label6, True)
        Me.Label6.Size = New System.Drawing.Size(126, 18)
        Me.Label6.TabIndex = 404
        Me.Label6.Text = "Province / State:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NHours
        '
        Me.C1NHours.BackColor = System.Drawing.Color.White
        Me.C1NHours.DataType = GetType(Double)
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1NHours, "Invoicing_Form_InvHead.htm#InvHead_C1NHours")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1NHours, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NHours.ImagePadding = New System.Windows.Forms.padding(0)
        Me.C1NHours.Location = New System.Drawing.Point(498, 441)
        Me.C1NHours.Name = "C1NHours"
        Me.CNetHelpProvider.SetShowHelp(Me.C1NHours, True)
        Me.C1NHours.Size = New System.Drawing.Size(135, 18)
        Me.C1NHours.TabIndex = 31
        Me.C1NHours.Tag = "HOURS"
        '
        'txtProvince
        '
        Me.txtProvince.BackColor = System.Drawing.Color.White
        Me.txtProvince.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtProvince.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtProvince, "Invoicing_Form_InvHead.htm#InvHead_txtProvince")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtProvince, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtProvince.Location = New System.Drawing.Point(156, 227)
        Me.txtProvince.MaxLength = 2
        Me.txtProvince.Name = "txtProvince"
        Me.CNetHelpProvider.SetShowHelp(Me.txtProvince, True)
        Me.txtProvince.Size = New System.Drawing.Size(44, 21)
        Me.txtProvince.TabIndex = 7
        Me.txtProvince.Tag = "PROVINCE"
        '
        'txtPstNo
        '
        Me.txtPstNo.BackColor = System.Drawing.Color.White
        Me.txtPstNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPstNo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtPstNo, "Invoicing_Form_InvHead.htm#InvHead_txtPstNo")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtPstNo, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtPstNo.Location = New System.Drawing.Point(803, 391)
        Me.txtPstNo.MaxLength = 15
        Me.txtPstNo.Name = "txtPstNo"
        Me.CNetHelpProvider.SetShowHelp(Me.txtPstNo, True)
        Me.txtPstNo.Size = New System.Drawing.Size(153, 21)
        Me.txtPstNo.TabIndex = 28
        Me.txtPstNo.Tag = "PSTNO"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label7, "Invoicing_Form_InvHead.htm#InvHead_Label7")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label7, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label7.Location = New System.Drawing.Point(212, 227)
        Me.Label7.Name = "Label7"
        Me.CNetHelpProvider.SetShowHelp(Me.Label7, True)
        Me.Label7.Size = New System.Drawing.Size(126, 18)
        Me.Label7.TabIndex = 398
        Me.Label7.Text = "Postal /Zip Code:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPstNo
        '
        Me.lblPstNo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblPstNo, "Invoicing_Form_InvHead.htm#InvHead_lblPstNo")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblPstNo, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPstNo.Location = New System.Drawing.Point(636, 391)
        Me.lblPstNo.Name = "lblPstNo"
        Me.CNetHelpProvider.SetShowHelp(Me.lblPstNo, True)
        Me.lblPstNo.Size = New System.Drawing.Size(166, 18)
        Me.lblPstNo.TabIndex = 411
        Me.lblPstNo.Text = "PST #:"
        Me.lblPstNo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label24, "Invoicing_Form_InvHead.htm#InvHead_Label24")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label24, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label24.Location = New System.Drawing.Point(653, 418)
        Me.Label24.Name = "Label24"
        Me.CNetHelpProvider.SetShowHelp(Me.Label24, True)
        Me.Label24.Size = New System.Drawing.Size(77, 18)
        Me.Label24.TabIndex = 429
        Me.Label24.Text = "KM/Miles:"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPostalCode
        '
        Me.txtPostalCode.BackColor = System.Drawing.Color.White
        Me.txtPostalCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPostalCode.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtPostalCode, "Invoicing_Form_InvHead.htm#InvHead_txtPostalCode")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtPostalCode, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtPostalCode.Location = New System.Drawing.Point(339, 227)
        Me.txtPostalCode.MaxLength = 11
        Me.txtPostalCode.Name = "txtPostalCode"
        Me.CNetHelpProvider.SetShowHelp(Me.txtPostalCode, True)
        Me.txtPostalCode.Size = New System.Drawing.Size(135, 21)
        Me.txtPostalCode.TabIndex = 8
        Me.txtPostalCode.Tag = "POSTALCODE"
        '
        'CmbKmMp
        '
        Me.CmbKmMp.BackColor = System.Drawing.Color.White
        Me.CmbKmMp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CNetHelpProvider.SetHelpKeyword(Me.CmbKmMp, "Invoicing_Form_InvHead.htm#InvHead_CmbKmMp")
        Me.CNetHelpProvider.SetHelpNavigator(Me.CmbKmMp, System.Windows.Forms.HelpNavigator.Topic)
        Me.CmbKmMp.Items.AddRange(New Object() {"KM", "M"})
        Me.CmbKmMp.Location = New System.Drawing.Point(730, 415)
        Me.CmbKmMp.Name = "CmbKmMp"
        Me.CNetHelpProvider.SetShowHelp(Me.CmbKmMp, True)
        Me.CmbKmMp.Size = New System.Drawing.Size(88, 23)
        Me.CmbKmMp.TabIndex = 30
        Me.CmbKmMp.Tag = "KMMP"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label10, "Invoicing_Form_InvHead.htm#InvHead_Label10")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label10, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label10.Location = New System.Drawing.Point(555, 153)
        Me.Label10.Name = "Label10"
        Me.CNetHelpProvider.SetShowHelp(Me.Label10, True)
        Me.Label10.Size = New System.Drawing.Size(100, 18)
        Me.Label10.TabIndex = 406
        Me.Label10.Text = "Contact:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtContact
        '
        Me.txtContact.BackColor = System.Drawing.Color.White
        Me.txtContact.Enabled = False
        Me.txtContact.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtContact, "Invoicing_Form_InvHead.htm#InvHead_txtContact")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtContact, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtContact.Location = New System.Drawing.Point(656, 153)
        Me.txtContact.MaxLength = 30
        Me.txtContact.Name = "txtContact"
        Me.CNetHelpProvider.SetShowHelp(Me.txtContact, True)
        Me.txtContact.Size = New System.Drawing.Size(304, 21)
        Me.txtContact.TabIndex = 9
        Me.txtContact.Tag = "CONTACT"
        '
        'lblPhone
        '
        Me.lblPhone.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblPhone, "Invoicing_Form_InvHead.htm#InvHead_lblPhone")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblPhone, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPhone.Location = New System.Drawing.Point(28, 74)
        Me.lblPhone.Name = "lblPhone"
        Me.CNetHelpProvider.SetShowHelp(Me.lblPhone, True)
        Me.lblPhone.Size = New System.Drawing.Size(126, 18)
        Me.lblPhone.TabIndex = 405
        Me.lblPhone.Text = "Telephone #:"
        Me.lblPhone.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRegNo
        '
        Me.txtRegNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtRegNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRegNo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtRegNo, "Invoicing_Form_InvHead.htm#InvHead_txtRegNo")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtRegNo, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtRegNo.Location = New System.Drawing.Point(155, 417)
        Me.txtRegNo.MaxLength = 15
        Me.txtRegNo.Name = "txtRegNo"
        Me.CNetHelpProvider.SetShowHelp(Me.txtRegNo, True)
        Me.txtRegNo.Size = New System.Drawing.Size(153, 21)
        Me.txtRegNo.TabIndex = 21
        Me.txtRegNo.Tag = "REGNO"
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label22, "Invoicing_Form_InvHead.htm#InvHead_Label22")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label22, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label22.Location = New System.Drawing.Point(371, 417)
        Me.Label22.Name = "Label22"
        Me.CNetHelpProvider.SetShowHelp(Me.Label22, True)
        Me.Label22.Size = New System.Drawing.Size(126, 18)
        Me.Label22.TabIndex = 427
        Me.Label22.Text = "Mileage:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label20, "Invoicing_Form_InvHead.htm#InvHead_Label20")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label20, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label20.Location = New System.Drawing.Point(28, 417)
        Me.Label20.Name = "Label20"
        Me.CNetHelpProvider.SetShowHelp(Me.Label20, True)
        Me.Label20.Size = New System.Drawing.Size(126, 18)
        Me.Label20.TabIndex = 425
        Me.Label20.Text = "Reg. Number:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TdbPhone
        '
        Me.TdbPhone.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.TdbPhone.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TdbPhone.DisplayFormat.CustomFormat = "(999) 999-9999"
        Me.TdbPhone.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.CustomFormat
        Me.TdbPhone.DisplayFormat.Inherit = C1.Win.C1Input.FormatInfoInheritFlags.None
        Me.TdbPhone.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.TdbPhone, "Invoicing_Form_InvHead.htm#InvHead_TdbPhone")
        Me.CNetHelpProvider.SetHelpNavigator(Me.TdbPhone, System.Windows.Forms.HelpNavigator.Topic)
        Me.TdbPhone.Label = Me.lblPhone
        Me.TdbPhone.Location = New System.Drawing.Point(155, 74)
        Me.TdbPhone.Name = "TdbPhone"
        Me.CNetHelpProvider.SetShowHelp(Me.TdbPhone, True)
        Me.TdbPhone.Size = New System.Drawing.Size(151, 19)
        Me.TdbPhone.TabIndex = 0
        Me.TdbPhone.Tag = "PHONE"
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
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1DMVDate, "Invoicing_Form_InvHead.htm#InvHead_C1DMVDate")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1DMVDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1DMVDate.ImagePadding = New System.Windows.Forms.padding(0)
        Me.C1DMVDate.Location = New System.Drawing.Point(498, 519)
        Me.C1DMVDate.Name = "C1DMVDate"
        Me.CNetHelpProvider.SetShowHelp(Me.C1DMVDate, True)
        Me.C1DMVDate.Size = New System.Drawing.Size(143, 19)
        Me.C1DMVDate.TabIndex = 34
        Me.C1DMVDate.Tag = "MVDATE"
        '
        'C1NMileage
        '
        Me.C1NMileage.BackColor = System.Drawing.Color.White
        Me.C1NMileage.DataType = GetType(Double)
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1NMileage, "Invoicing_Form_InvHead.htm#InvHead_C1NMileage")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1NMileage, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NMileage.ImagePadding = New System.Windows.Forms.padding(0)
        Me.C1NMileage.Location = New System.Drawing.Point(498, 417)
        Me.C1NMileage.Name = "C1NMileage"
        Me.CNetHelpProvider.SetShowHelp(Me.C1NMileage, True)
        Me.C1NMileage.Size = New System.Drawing.Size(154, 18)
        Me.C1NMileage.TabIndex = 29
        Me.C1NMileage.Tag = "MILEAGE"
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label18, "Invoicing_Form_InvHead.htm#InvHead_Label18")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label18, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label18.Location = New System.Drawing.Point(377, 519)
        Me.Label18.Name = "Label18"
        Me.CNetHelpProvider.SetShowHelp(Me.Label18, True)
        Me.Label18.Size = New System.Drawing.Size(120, 18)
        Me.Label18.TabIndex = 424
        Me.Label18.Text = "Decal Expiry Date:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label16, "Invoicing_Form_InvHead.htm#InvHead_Label16")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label16, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label16.Location = New System.Drawing.Point(28, 130)
        Me.Label16.Name = "Label16"
        Me.CNetHelpProvider.SetShowHelp(Me.Label16, True)
        Me.Label16.Size = New System.Drawing.Size(126, 18)
        Me.Label16.TabIndex = 409
        Me.Label16.Text = "Name Line 2:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtVeh_Id
        '
        Me.txtVeh_Id.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtVeh_Id.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtVeh_Id.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtVeh_Id, "Invoicing_Form_InvHead.htm#InvHead_txtVeh_Id")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtVeh_Id, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtVeh_Id.Location = New System.Drawing.Point(155, 393)
        Me.txtVeh_Id.MaxLength = 20
        Me.txtVeh_Id.Name = "txtVeh_Id"
        Me.CNetHelpProvider.SetShowHelp(Me.txtVeh_Id, True)
        Me.txtVeh_Id.Size = New System.Drawing.Size(231, 21)
        Me.txtVeh_Id.TabIndex = 20
        Me.txtVeh_Id.Tag = "VEH_ID"
        '
        'txtSixId
        '
        Me.txtSixId.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtSixId.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSixId.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtSixId, "Invoicing_Form_InvHead.htm#InvHead_txtSixId")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtSixId, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtSixId.Location = New System.Drawing.Point(155, 441)
        Me.txtSixId.MaxLength = 8
        Me.txtSixId.Name = "txtSixId"
        Me.CNetHelpProvider.SetShowHelp(Me.txtSixId, True)
        Me.txtSixId.Size = New System.Drawing.Size(106, 21)
        Me.txtSixId.TabIndex = 22
        Me.txtSixId.Tag = "SIXID"
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label17, "Invoicing_Form_InvHead.htm#InvHead_Label17")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label17, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label17.Location = New System.Drawing.Point(28, 393)
        Me.Label17.Name = "Label17"
        Me.CNetHelpProvider.SetShowHelp(Me.Label17, True)
        Me.Label17.Size = New System.Drawing.Size(126, 18)
        Me.Label17.TabIndex = 423
        Me.Label17.Text = "Vehicle ID (VIN):"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtComp2
        '
        Me.txtComp2.BackColor = System.Drawing.Color.White
        Me.txtComp2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtComp2, "Invoicing_Form_InvHead.htm#InvHead_txtComp2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtComp2, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtComp2.Location = New System.Drawing.Point(155, 130)
        Me.txtComp2.MaxLength = 50
        Me.txtComp2.Name = "txtComp2"
        Me.CNetHelpProvider.SetShowHelp(Me.txtComp2, True)
        Me.txtComp2.Size = New System.Drawing.Size(504, 21)
        Me.txtComp2.TabIndex = 3
        Me.txtComp2.Tag = "COMP2"
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label15, "Invoicing_Form_InvHead.htm#InvHead_Label15")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label15, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label15.Location = New System.Drawing.Point(371, 344)
        Me.Label15.Name = "Label15"
        Me.CNetHelpProvider.SetShowHelp(Me.Label15, True)
        Me.Label15.Size = New System.Drawing.Size(126, 18)
        Me.Label15.TabIndex = 422
        Me.Label15.Text = "Make:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label21, "Invoicing_Form_InvHead.htm#InvHead_Label21")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label21, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label21.Location = New System.Drawing.Point(28, 441)
        Me.Label21.Name = "Label21"
        Me.CNetHelpProvider.SetShowHelp(Me.Label21, True)
        Me.Label21.Size = New System.Drawing.Size(126, 18)
        Me.Label21.TabIndex = 426
        Me.Label21.Text = "Last 8 Digits of VIN:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblInvStat
        '
        Me.lblInvStat.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblInvStat.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblInvStat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInvStat.ForeColor = System.Drawing.Color.Blue
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblInvStat, "Invoicing_Form_InvHead.htm#InvHead_lblInvStat")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblInvStat, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblInvStat.Location = New System.Drawing.Point(783, 76)
        Me.lblInvStat.Name = "lblInvStat"
        Me.CNetHelpProvider.SetShowHelp(Me.lblInvStat, True)
        Me.lblInvStat.Size = New System.Drawing.Size(152, 19)
        Me.lblInvStat.TabIndex = 416
        Me.lblInvStat.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Firebrick
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox3, "Invoicing_Form_InvHead.htm#InvHead_GroupBox3")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox3, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox3.Location = New System.Drawing.Point(-1, 251)
        Me.GroupBox3.Name = "GroupBox3"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox3, True)
        Me.GroupBox3.Size = New System.Drawing.Size(966, 2)
        Me.GroupBox3.TabIndex = 417
        Me.GroupBox3.TabStop = False
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.Firebrick
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox4, "Invoicing_Form_InvHead.htm#InvHead_GroupBox4")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox4, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox4.Location = New System.Drawing.Point(-1, 334)
        Me.GroupBox4.Name = "GroupBox4"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox4, True)
        Me.GroupBox4.Size = New System.Drawing.Size(966, 2)
        Me.GroupBox4.TabIndex = 418
        Me.GroupBox4.TabStop = False
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label8, "Invoicing_Form_InvHead.htm#InvHead_Label8")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label8, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label8.Location = New System.Drawing.Point(28, 259)
        Me.Label8.Name = "Label8"
        Me.CNetHelpProvider.SetShowHelp(Me.Label8, True)
        Me.Label8.Size = New System.Drawing.Size(126, 18)
        Me.Label8.TabIndex = 419
        Me.Label8.Text = "Invoice Date:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1DInvDate
        '
        Me.C1DInvDate.AllowSpinLoop = False
        Me.C1DInvDate.BackColor = System.Drawing.Color.White
        Me.C1DInvDate.Calendar.CurrentCulture = New System.Globalization.CultureInfo("en-CA")
        Me.C1DInvDate.Calendar.DayNameLength = 1
        Me.C1DInvDate.Calendar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DInvDate.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.C1DInvDate.EmptyAsNull = True
        Me.C1DInvDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DInvDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1DInvDate, "Invoicing_Form_InvHead.htm#InvHead_C1DInvDate")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1DInvDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1DInvDate.ImagePadding = New System.Windows.Forms.padding(0)
        Me.C1DInvDate.Location = New System.Drawing.Point(155, 259)
        Me.C1DInvDate.Name = "C1DInvDate"
        Me.CNetHelpProvider.SetShowHelp(Me.C1DInvDate, True)
        Me.C1DInvDate.Size = New System.Drawing.Size(143, 19)
        Me.C1DInvDate.TabIndex = 11
        Me.C1DInvDate.Tag = "INVDATE"
        '
        'chkAcct
        '
        Me.chkAcct.BackColor = System.Drawing.Color.Transparent
        Me.chkAcct.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.chkAcct, "Invoicing_Form_InvHead.htm#InvHead_chkAcct")
        Me.CNetHelpProvider.SetHelpNavigator(Me.chkAcct, System.Windows.Forms.HelpNavigator.Topic)
        Me.chkAcct.Location = New System.Drawing.Point(444, 259)
        Me.chkAcct.Name = "chkAcct"
        Me.CNetHelpProvider.SetShowHelp(Me.chkAcct, True)
        Me.chkAcct.Size = New System.Drawing.Size(103, 19)
        Me.chkAcct.TabIndex = 14
        Me.chkAcct.Tag = "ACCT"
        Me.chkAcct.Text = "ON Account"
        Me.chkAcct.UseVisualStyleBackColor = False
        '
        'ChkChgPst
        '
        Me.ChkChgPst.BackColor = System.Drawing.Color.Transparent
        Me.ChkChgPst.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkChgPst, "Invoicing_Form_InvHead.htm#InvHead_ChkChgPst")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkChgPst, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkChgPst.Location = New System.Drawing.Point(444, 282)
        Me.ChkChgPst.Name = "ChkChgPst"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkChgPst, True)
        Me.ChkChgPst.Size = New System.Drawing.Size(176, 19)
        Me.ChkChgPst.TabIndex = 15
        Me.ChkChgPst.Tag = "CHGPST"
        Me.ChkChgPst.Text = "Charge PST"
        Me.ChkChgPst.UseVisualStyleBackColor = False
        '
        'ChkSupYn
        '
        Me.ChkSupYn.BackColor = System.Drawing.Color.Transparent
        Me.ChkSupYn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkSupYn, "Invoicing_Form_InvHead.htm#InvHead_ChkSupYn")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkSupYn, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkSupYn.Location = New System.Drawing.Point(663, 261)
        Me.ChkSupYn.Name = "ChkSupYn"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkSupYn, True)
        Me.ChkSupYn.Size = New System.Drawing.Size(272, 19)
        Me.ChkSupYn.TabIndex = 16
        Me.ChkSupYn.Tag = "SUPYN"
        Me.ChkSupYn.Text = "Calculate Shop Supplies $$ Automatically"
        Me.ChkSupYn.UseVisualStyleBackColor = False
        '
        'txtPlateNo
        '
        Me.txtPlateNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtPlateNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPlateNo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtPlateNo, "Invoicing_Form_InvHead.htm#InvHead_txtPlateNo")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtPlateNo, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtPlateNo.Location = New System.Drawing.Point(155, 344)
        Me.txtPlateNo.MaxLength = 15
        Me.txtPlateNo.Name = "txtPlateNo"
        Me.CNetHelpProvider.SetShowHelp(Me.txtPlateNo, True)
        Me.txtPlateNo.Size = New System.Drawing.Size(151, 21)
        Me.txtPlateNo.TabIndex = 18
        Me.txtPlateNo.Tag = "MAKE"
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label11, "Invoicing_Form_InvHead.htm#InvHead_Label11")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label11, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label11.Location = New System.Drawing.Point(28, 344)
        Me.Label11.Name = "Label11"
        Me.CNetHelpProvider.SetShowHelp(Me.Label11, True)
        Me.Label11.Size = New System.Drawing.Size(126, 18)
        Me.Label11.TabIndex = 407
        Me.Label11.Text = "Plate Number:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label19, "Invoicing_Form_InvHead.htm#InvHead_Label19")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label19, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label19.Location = New System.Drawing.Point(29, 518)
        Me.Label19.Name = "Label19"
        Me.CNetHelpProvider.SetShowHelp(Me.Label19, True)
        Me.Label19.Size = New System.Drawing.Size(126, 18)
        Me.Label19.TabIndex = 410
        Me.Label19.Text = "Decal Number:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label13, "Invoicing_Form_InvHead.htm#InvHead_Label13")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label13, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label13.Location = New System.Drawing.Point(371, 393)
        Me.Label13.Name = "Label13"
        Me.CNetHelpProvider.SetShowHelp(Me.Label13, True)
        Me.Label13.Size = New System.Drawing.Size(126, 18)
        Me.Label13.TabIndex = 420
        Me.Label13.Text = "Model Year:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDecal
        '
        Me.txtDecal.BackColor = System.Drawing.Color.White
        Me.txtDecal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDecal.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtDecal, "Invoicing_Form_InvHead.htm#InvHead_txtDecal")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtDecal, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtDecal.Location = New System.Drawing.Point(156, 518)
        Me.txtDecal.MaxLength = 15
        Me.txtDecal.Name = "txtDecal"
        Me.CNetHelpProvider.SetShowHelp(Me.txtDecal, True)
        Me.txtDecal.Size = New System.Drawing.Size(138, 21)
        Me.txtDecal.TabIndex = 33
        Me.txtDecal.Tag = "DECAL"
        '
        'C1NYear
        '
        Me.C1NYear.BackColor = System.Drawing.Color.White
        Me.C1NYear.DataType = GetType(Integer)
        Me.C1NYear.FormatType = C1.Win.C1Input.FormatTypeEnum.NumericGeneralNumber
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1NYear, "Invoicing_Form_InvHead.htm#InvHead_C1NYear")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1NYear, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NYear.ImagePadding = New System.Windows.Forms.padding(0)
        Me.C1NYear.Location = New System.Drawing.Point(498, 393)
        Me.C1NYear.Name = "C1NYear"
        Me.CNetHelpProvider.SetShowHelp(Me.C1NYear, True)
        Me.C1NYear.Size = New System.Drawing.Size(106, 18)
        Me.C1NYear.TabIndex = 27
        Me.C1NYear.Tag = "YEAR"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label9, "Invoicing_Form_InvHead.htm#InvHead_Label9")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label9, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label9.Location = New System.Drawing.Point(28, 368)
        Me.Label9.Name = "Label9"
        Me.CNetHelpProvider.SetShowHelp(Me.Label9, True)
        Me.Label9.Size = New System.Drawing.Size(126, 18)
        Me.Label9.TabIndex = 412
        Me.Label9.Text = "UNIT Number:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUnitNo
        '
        Me.txtUnitNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtUnitNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUnitNo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtUnitNo, "Invoicing_Form_InvHead.htm#InvHead_txtUnitNo")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtUnitNo, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtUnitNo.Location = New System.Drawing.Point(155, 368)
        Me.txtUnitNo.MaxLength = 15
        Me.txtUnitNo.Name = "txtUnitNo"
        Me.CNetHelpProvider.SetShowHelp(Me.txtUnitNo, True)
        Me.txtUnitNo.Size = New System.Drawing.Size(151, 21)
        Me.txtUnitNo.TabIndex = 19
        Me.txtUnitNo.Tag = "UNITNO"
        '
        'btnMake
        '
        Me.btnMake.AccessibleDescription = ""
        Me.btnMake.AccessibleName = ""
        Me.btnMake.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnMake.Image = CType(resources.GetObject("btnMake.Image"), System.Drawing.Image)
        Me.btnMake.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnMake.Location = New System.Drawing.Point(706, 344)
        Me.btnMake.Name = "btnMake"
        Me.btnMake.Size = New System.Drawing.Size(28, 22)
        Me.btnMake.TabIndex = 448
        Me.btnMake.UseVisualStyleBackColor = False
        '
        'C1SLight
        '
        Me.C1SLight.SetAutoResize(Me, True)
        '
        'InvHead
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(965, 738)
        Me.Controls.Add(Me.btnMake)
        Me.Controls.Add(Me.C1CMake)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.txtCostCenter)
        Me.Controls.Add(Me.C1CGLCode)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.txtCustRef)
        Me.Controls.Add(Me.lblBal)
        Me.Controls.Add(Me.txtBodyStyle)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.txtEngineSerial)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.C1DWarrantyDate)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.lblFleet)
        Me.Controls.Add(Me.lblWONUM)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.txtModel)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.ChkInsInv)
        Me.Controls.Add(Me.C1DServiceDue)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.lblInvoice)
        Me.Controls.Add(Me.C1NHoursDue)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.C1DDueDate)
        Me.Controls.Add(Me.CmbKmMpDue)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.txtMech)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.txtRemarks)
        Me.Controls.Add(Me.C1NMileageDue)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.txtCust_Id)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtCompany)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtAddr1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtAddr2)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtPoNum)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.txtCity)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.C1NHours)
        Me.Controls.Add(Me.txtProvince)
        Me.Controls.Add(Me.txtPstNo)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lblPstNo)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.txtPostalCode)
        Me.Controls.Add(Me.CmbKmMp)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtContact)
        Me.Controls.Add(Me.lblPhone)
        Me.Controls.Add(Me.txtRegNo)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.TdbPhone)
        Me.Controls.Add(Me.C1DMVDate)
        Me.Controls.Add(Me.C1NMileage)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.txtVeh_Id)
        Me.Controls.Add(Me.txtSixId)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.txtComp2)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.lblInvStat)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.C1DInvDate)
        Me.Controls.Add(Me.chkAcct)
        Me.Controls.Add(Me.ChkChgPst)
        Me.Controls.Add(Me.ChkSupYn)
        Me.Controls.Add(Me.txtPlateNo)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtDecal)
        Me.Controls.Add(Me.C1NYear)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtUnitNo)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me, "Invoicing_Form_InvHead.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.padding(4, 3, 4, 3)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "InvHead"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Invoice Header"
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1CMake, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1CGLCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DWarrantyDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DServiceDue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NHoursDue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DDueDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NMileageDue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NHours, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TdbPhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DMVDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NMileage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DInvDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NYear, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
