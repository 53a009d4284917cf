Partial Class DCInvDet
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DCInvDet))
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.Label40 = New System.Windows.Forms.Label
        Me.lblConf = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.lblBodyStyle = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.lblEngineSerial = New System.Windows.Forms.Label
        Me.lblFleet = New System.Windows.Forms.Label
        Me.lblWarrantyDate = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.lblModel = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.lblSixId = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.lblServiceDue = New System.Windows.Forms.Label
        Me.lblHoursDue = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.lblDueDate = New System.Windows.Forms.Label
        Me.lblKmMpDue = New System.Windows.Forms.Label
        Me.lblAmt_Paid = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.lblMileageDue = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblInterest = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.lblOtherTax2Text = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblOtherTax2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblOtherTax1Text = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblOtherTax1 = New System.Windows.Forms.Label
        Me.lblPstText = New System.Windows.Forms.Label
        Me.lblOrderNum = New System.Windows.Forms.Label
        Me.lblPst = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblGstText = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.lblGst = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.lblSubTot = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.lblDisCount = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblSupplies = New System.Windows.Forms.Label
        Me.lblLabourCap = New System.Windows.Forms.Label
        Me.lblLabour = New System.Windows.Forms.Label
        Me.lblPhoneCap = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.lblFaxCap = New System.Windows.Forms.Label
        Me.lblInvDate = New System.Windows.Forms.Label
        Me.lblParts = New System.Windows.Forms.Label
        Me.lblInvoice = New System.Windows.Forms.Label
        Me.lblOutStand = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.lblTotal = New System.Windows.Forms.Label
        Me.lblCust_Id = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.lblContact = New System.Windows.Forms.Label
        Me.lblCompany = New System.Windows.Forms.Label
        Me.lblAddr1 = New System.Windows.Forms.Label
        Me.lblAddr2 = New System.Windows.Forms.Label
        Me.lblCity = New System.Windows.Forms.Label
        Me.lblProvince = New System.Windows.Forms.Label
        Me.lblPhone = New System.Windows.Forms.Label
        Me.lblPostalCode = New System.Windows.Forms.Label
        Me.lblFax = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.lblCellNo = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.lblPlateNo = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.lblUnitNo = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.lblDecal = New System.Windows.Forms.Label
        Me.lblMVDate = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.lblYear = New System.Windows.Forms.Label
        Me.lblPstNo = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.lblPstNoText = New System.Windows.Forms.Label
        Me.lblMake = New System.Windows.Forms.Label
        Me.lblHours = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.lblVeh_Id = New System.Windows.Forms.Label
        Me.lblKmMp = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.lblMileage = New System.Windows.Forms.Label
        Me.lblRegNo = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.lblPoNum = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.lblCredit = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.lblDebit = New System.Windows.Forms.Label
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.btnSave = New System.Windows.Forms.Button
        Me.Label31 = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.C1NTotAdj = New C1.Win.C1Input.C1NumericEdit
        Me.C1NPstAdj = New C1.Win.C1Input.C1NumericEdit
        Me.C1NGstAdj = New C1.Win.C1Input.C1NumericEdit
        Me.Label42 = New System.Windows.Forms.Label
        Me.lblGSTADJ = New System.Windows.Forms.Label
        Me.C1NPartsAdj = New C1.Win.C1Input.C1NumericEdit
        Me.C1DTransDate = New C1.Win.C1Input.C1DateEdit
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.lblPstAdj = New System.Windows.Forms.Label
        Me.C1NLabourAdj = New C1.Win.C1Input.C1NumericEdit
        Me.lblLabourAdjCap = New System.Windows.Forms.Label
        Me.C1NSuppliesAdj = New C1.Win.C1Input.C1NumericEdit
        Me.Label48 = New System.Windows.Forms.Label
        Me.C1NOTax1Adj = New C1.Win.C1Input.C1NumericEdit
        Me.lblOTax1Adj = New System.Windows.Forms.Label
        Me.C1NOTax2Adj = New C1.Win.C1Input.C1NumericEdit
        Me.lblOTax2Adj = New System.Windows.Forms.Label
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NTotAdj, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NPstAdj, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NGstAdj, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NPartsAdj, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DTransDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NLabourAdj, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NSuppliesAdj, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NOTax1Adj, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NOTax2Adj, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolTip
        '
        '
        'C1SLight
        '
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.Transparent
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(289, 307)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(137, 18)
        Me.Label40.TabIndex = 398
        Me.Label40.Text = "Decal Confirmation #:"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblConf
        '
        Me.lblConf.BackColor = System.Drawing.Color.White
        Me.lblConf.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblConf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConf.ForeColor = System.Drawing.Color.Black
        Me.lblConf.Location = New System.Drawing.Point(427, 307)
        Me.lblConf.Name = "lblConf"
        Me.lblConf.Size = New System.Drawing.Size(227, 18)
        Me.lblConf.TabIndex = 399
        Me.lblConf.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(351, 238)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(75, 19)
        Me.Label39.TabIndex = 396
        Me.Label39.Text = "Body Style:"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBodyStyle
        '
        Me.lblBodyStyle.BackColor = System.Drawing.Color.White
        Me.lblBodyStyle.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBodyStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBodyStyle.ForeColor = System.Drawing.Color.Black
        Me.lblBodyStyle.Location = New System.Drawing.Point(427, 238)
        Me.lblBodyStyle.Name = "lblBodyStyle"
        Me.lblBodyStyle.Size = New System.Drawing.Size(258, 19)
        Me.lblBodyStyle.TabIndex = 397
        Me.lblBodyStyle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblBodyStyle.UseMnemonic = False
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(322, 332)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(104, 20)
        Me.Label37.TabIndex = 394
        Me.Label37.Text = "Engine Serial #:"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEngineSerial
        '
        Me.lblEngineSerial.BackColor = System.Drawing.Color.White
        Me.lblEngineSerial.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblEngineSerial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEngineSerial.ForeColor = System.Drawing.Color.Black
        Me.lblEngineSerial.Location = New System.Drawing.Point(427, 332)
        Me.lblEngineSerial.Name = "lblEngineSerial"
        Me.lblEngineSerial.Size = New System.Drawing.Size(227, 20)
        Me.lblEngineSerial.TabIndex = 395
        Me.lblEngineSerial.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblEngineSerial.UseMnemonic = False
        '
        'lblFleet
        '
        Me.lblFleet.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblFleet.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFleet.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFleet.ForeColor = System.Drawing.Color.Blue
        Me.lblFleet.Location = New System.Drawing.Point(478, 140)
        Me.lblFleet.Name = "lblFleet"
        Me.lblFleet.Size = New System.Drawing.Size(152, 19)
        Me.lblFleet.TabIndex = 393
        Me.lblFleet.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWarrantyDate
        '
        Me.lblWarrantyDate.BackColor = System.Drawing.Color.White
        Me.lblWarrantyDate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblWarrantyDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWarrantyDate.ForeColor = System.Drawing.Color.Black
        Me.lblWarrantyDate.Location = New System.Drawing.Point(833, 332)
        Me.lblWarrantyDate.Name = "lblWarrantyDate"
        Me.lblWarrantyDate.Size = New System.Drawing.Size(122, 18)
        Me.lblWarrantyDate.TabIndex = 392
        Me.lblWarrantyDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(677, 332)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(152, 18)
        Me.Label38.TabIndex = 391
        Me.Label38.Text = "Warranty Expiry Date:"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox6
        '
        Me.GroupBox6.BackColor = System.Drawing.Color.Gray
        Me.GroupBox6.Location = New System.Drawing.Point(117, 457)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(143, 3)
        Me.GroupBox6.TabIndex = 390
        Me.GroupBox6.TabStop = False
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(322, 216)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(104, 19)
        Me.Label35.TabIndex = 388
        Me.Label35.Text = "Model:"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblModel
        '
        Me.lblModel.BackColor = System.Drawing.Color.White
        Me.lblModel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblModel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblModel.ForeColor = System.Drawing.Color.Black
        Me.lblModel.Location = New System.Drawing.Point(427, 216)
        Me.lblModel.Name = "lblModel"
        Me.lblModel.Size = New System.Drawing.Size(258, 19)
        Me.lblModel.TabIndex = 389
        Me.lblModel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblModel.UseMnemonic = False
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(-1, 283)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(118, 18)
        Me.Label13.TabIndex = 386
        Me.Label13.Text = "Last 6/8 Digits of VIN:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSixId
        '
        Me.lblSixId.BackColor = System.Drawing.Color.White
        Me.lblSixId.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSixId.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSixId.ForeColor = System.Drawing.Color.Black
        Me.lblSixId.Location = New System.Drawing.Point(118, 283)
        Me.lblSixId.Name = "lblSixId"
        Me.lblSixId.Size = New System.Drawing.Size(107, 18)
        Me.lblSixId.TabIndex = 387
        Me.lblSixId.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblSixId.UseMnemonic = False
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.Gray
        Me.GroupBox5.Location = New System.Drawing.Point(0, 188)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(1055, 2)
        Me.GroupBox5.TabIndex = 385
        Me.GroupBox5.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Gray
        Me.GroupBox3.Location = New System.Drawing.Point(0, 360)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(1055, 2)
        Me.GroupBox3.TabIndex = 347
        Me.GroupBox3.TabStop = False
        '
        'lblServiceDue
        '
        Me.lblServiceDue.BackColor = System.Drawing.Color.White
        Me.lblServiceDue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblServiceDue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblServiceDue.ForeColor = System.Drawing.Color.Black
        Me.lblServiceDue.Location = New System.Drawing.Point(833, 240)
        Me.lblServiceDue.Name = "lblServiceDue"
        Me.lblServiceDue.Size = New System.Drawing.Size(117, 18)
        Me.lblServiceDue.TabIndex = 379
        Me.lblServiceDue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHoursDue
        '
        Me.lblHoursDue.BackColor = System.Drawing.Color.White
        Me.lblHoursDue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHoursDue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHoursDue.ForeColor = System.Drawing.Color.Black
        Me.lblHoursDue.Location = New System.Drawing.Point(943, 262)
        Me.lblHoursDue.Name = "lblHoursDue"
        Me.lblHoursDue.Size = New System.Drawing.Size(78, 18)
        Me.lblHoursDue.TabIndex = 384
        Me.lblHoursDue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(684, 240)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(148, 18)
        Me.Label34.TabIndex = 378
        Me.Label34.Text = "Next Service Date:"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDueDate
        '
        Me.lblDueDate.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDueDate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDueDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDueDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDueDate.Location = New System.Drawing.Point(679, 9)
        Me.lblDueDate.Name = "lblDueDate"
        Me.lblDueDate.Size = New System.Drawing.Size(288, 19)
        Me.lblDueDate.TabIndex = 383
        Me.lblDueDate.Text = "Due Date:"
        Me.lblDueDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKmMpDue
        '
        Me.lblKmMpDue.BackColor = System.Drawing.Color.White
        Me.lblKmMpDue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblKmMpDue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKmMpDue.ForeColor = System.Drawing.Color.Black
        Me.lblKmMpDue.Location = New System.Drawing.Point(943, 217)
        Me.lblKmMpDue.Name = "lblKmMpDue"
        Me.lblKmMpDue.Size = New System.Drawing.Size(40, 18)
        Me.lblKmMpDue.TabIndex = 382
        Me.lblKmMpDue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAmt_Paid
        '
        Me.lblAmt_Paid.BackColor = System.Drawing.Color.PowderBlue
        Me.lblAmt_Paid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAmt_Paid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAmt_Paid.ForeColor = System.Drawing.Color.Black
        Me.lblAmt_Paid.Location = New System.Drawing.Point(871, 432)
        Me.lblAmt_Paid.Name = "lblAmt_Paid"
        Me.lblAmt_Paid.Size = New System.Drawing.Size(150, 18)
        Me.lblAmt_Paid.TabIndex = 369
        Me.lblAmt_Paid.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label32.Location = New System.Drawing.Point(697, 432)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(173, 18)
        Me.Label32.TabIndex = 368
        Me.Label32.Text = "Amount Paid:"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMileageDue
        '
        Me.lblMileageDue.BackColor = System.Drawing.Color.White
        Me.lblMileageDue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMileageDue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMileageDue.ForeColor = System.Drawing.Color.Black
        Me.lblMileageDue.Location = New System.Drawing.Point(833, 217)
        Me.lblMileageDue.Name = "lblMileageDue"
        Me.lblMileageDue.Size = New System.Drawing.Size(101, 18)
        Me.lblMileageDue.TabIndex = 381
        Me.lblMileageDue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(324, 466)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(140, 18)
        Me.Label8.TabIndex = 367
        Me.Label8.Text = "Overdue Interest:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(13, 51)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 18)
        Me.Label1.TabIndex = 289
        Me.Label1.Text = "Customer Code:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblInterest
        '
        Me.lblInterest.BackColor = System.Drawing.Color.White
        Me.lblInterest.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblInterest.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInterest.ForeColor = System.Drawing.Color.Black
        Me.lblInterest.Location = New System.Drawing.Point(465, 466)
        Me.lblInterest.Name = "lblInterest"
        Me.lblInterest.Size = New System.Drawing.Size(117, 18)
        Me.lblInterest.TabIndex = 366
        Me.lblInterest.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(726, 217)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(106, 18)
        Me.Label36.TabIndex = 380
        Me.Label36.Text = "Service Due:"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblOtherTax2Text
        '
        Me.lblOtherTax2Text.BackColor = System.Drawing.Color.Transparent
        Me.lblOtherTax2Text.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOtherTax2Text.Location = New System.Drawing.Point(316, 433)
        Me.lblOtherTax2Text.Name = "lblOtherTax2Text"
        Me.lblOtherTax2Text.Size = New System.Drawing.Size(148, 18)
        Me.lblOtherTax2Text.TabIndex = 365
        Me.lblOtherTax2Text.Text = "Other Tax / Fees 2:"
        Me.lblOtherTax2Text.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(13, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(104, 18)
        Me.Label2.TabIndex = 290
        Me.Label2.Text = "Customer Name:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblOtherTax2
        '
        Me.lblOtherTax2.BackColor = System.Drawing.Color.White
        Me.lblOtherTax2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOtherTax2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOtherTax2.ForeColor = System.Drawing.Color.Black
        Me.lblOtherTax2.Location = New System.Drawing.Point(465, 433)
        Me.lblOtherTax2.Name = "lblOtherTax2"
        Me.lblOtherTax2.Size = New System.Drawing.Size(117, 18)
        Me.lblOtherTax2.TabIndex = 364
        Me.lblOtherTax2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(13, 94)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(104, 18)
        Me.Label3.TabIndex = 291
        Me.Label3.Text = "Address Line 1:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblOtherTax1Text
        '
        Me.lblOtherTax1Text.BackColor = System.Drawing.Color.Transparent
        Me.lblOtherTax1Text.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOtherTax1Text.Location = New System.Drawing.Point(316, 410)
        Me.lblOtherTax1Text.Name = "lblOtherTax1Text"
        Me.lblOtherTax1Text.Size = New System.Drawing.Size(148, 18)
        Me.lblOtherTax1Text.TabIndex = 363
        Me.lblOtherTax1Text.Text = "Other Tax / Fees 1:"
        Me.lblOtherTax1Text.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(13, 117)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(104, 18)
        Me.Label4.TabIndex = 292
        Me.Label4.Text = "Address Line 2:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblOtherTax1
        '
        Me.lblOtherTax1.BackColor = System.Drawing.Color.White
        Me.lblOtherTax1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOtherTax1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOtherTax1.ForeColor = System.Drawing.Color.Black
        Me.lblOtherTax1.Location = New System.Drawing.Point(465, 410)
        Me.lblOtherTax1.Name = "lblOtherTax1"
        Me.lblOtherTax1.Size = New System.Drawing.Size(117, 18)
        Me.lblOtherTax1.TabIndex = 362
        Me.lblOtherTax1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPstText
        '
        Me.lblPstText.BackColor = System.Drawing.Color.Transparent
        Me.lblPstText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPstText.Location = New System.Drawing.Point(324, 387)
        Me.lblPstText.Name = "lblPstText"
        Me.lblPstText.Size = New System.Drawing.Size(140, 18)
        Me.lblPstText.TabIndex = 361
        Me.lblPstText.Text = "PST:"
        Me.lblPstText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblOrderNum
        '
        Me.lblOrderNum.BackColor = System.Drawing.Color.White
        Me.lblOrderNum.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOrderNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrderNum.ForeColor = System.Drawing.Color.Red
        Me.lblOrderNum.Location = New System.Drawing.Point(767, 162)
        Me.lblOrderNum.Name = "lblOrderNum"
        Me.lblOrderNum.Size = New System.Drawing.Size(142, 18)
        Me.lblOrderNum.TabIndex = 377
        Me.lblOrderNum.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPst
        '
        Me.lblPst.BackColor = System.Drawing.Color.White
        Me.lblPst.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPst.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPst.ForeColor = System.Drawing.Color.Black
        Me.lblPst.Location = New System.Drawing.Point(465, 387)
        Me.lblPst.Name = "lblPst"
        Me.lblPst.Size = New System.Drawing.Size(117, 18)
        Me.lblPst.TabIndex = 360
        Me.lblPst.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(13, 140)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(104, 18)
        Me.Label5.TabIndex = 293
        Me.Label5.Text = "City:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblGstText
        '
        Me.lblGstText.BackColor = System.Drawing.Color.Transparent
        Me.lblGstText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGstText.Location = New System.Drawing.Point(324, 365)
        Me.lblGstText.Name = "lblGstText"
        Me.lblGstText.Size = New System.Drawing.Size(140, 18)
        Me.lblGstText.TabIndex = 359
        Me.lblGstText.Text = "GST:"
        Me.lblGstText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(616, 162)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(150, 18)
        Me.Label33.TabIndex = 376
        Me.Label33.Text = "Work Order Number:"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblGst
        '
        Me.lblGst.BackColor = System.Drawing.Color.White
        Me.lblGst.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblGst.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGst.ForeColor = System.Drawing.Color.Black
        Me.lblGst.Location = New System.Drawing.Point(465, 365)
        Me.lblGst.Name = "lblGst"
        Me.lblGst.Size = New System.Drawing.Size(117, 18)
        Me.lblGst.TabIndex = 358
        Me.lblGst.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(13, 162)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(104, 18)
        Me.Label6.TabIndex = 294
        Me.Label6.Text = "Province / State:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(11, 466)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(104, 18)
        Me.Label30.TabIndex = 357
        Me.Label30.Text = "Sub-Total:"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSubTot
        '
        Me.lblSubTot.BackColor = System.Drawing.Color.White
        Me.lblSubTot.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSubTot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubTot.ForeColor = System.Drawing.Color.Black
        Me.lblSubTot.Location = New System.Drawing.Point(118, 466)
        Me.lblSubTot.Name = "lblSubTot"
        Me.lblSubTot.Size = New System.Drawing.Size(143, 18)
        Me.lblSubTot.TabIndex = 356
        Me.lblSubTot.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(296, 162)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(130, 18)
        Me.Label7.TabIndex = 288
        Me.Label7.Text = "Postal /Zip Code:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.Black
        Me.GroupBox4.Location = New System.Drawing.Point(19, 463)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(242, 0)
        Me.GroupBox4.TabIndex = 355
        Me.GroupBox4.TabStop = False
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(10, 433)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(104, 18)
        Me.Label29.TabIndex = 354
        Me.Label29.Text = "- Discount $$:"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(475, 51)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(107, 18)
        Me.Label10.TabIndex = 297
        Me.Label10.Text = "Contact:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDisCount
        '
        Me.lblDisCount.BackColor = System.Drawing.Color.White
        Me.lblDisCount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDisCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDisCount.ForeColor = System.Drawing.Color.Red
        Me.lblDisCount.Location = New System.Drawing.Point(117, 433)
        Me.lblDisCount.Name = "lblDisCount"
        Me.lblDisCount.Size = New System.Drawing.Size(143, 18)
        Me.lblDisCount.TabIndex = 353
        Me.lblDisCount.Text = "0.00"
        Me.lblDisCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(10, 410)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(104, 18)
        Me.Label28.TabIndex = 352
        Me.Label28.Text = "Shop Supplies:"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Gray
        Me.GroupBox1.Location = New System.Drawing.Point(0, 35)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1057, 2)
        Me.GroupBox1.TabIndex = 298
        Me.GroupBox1.TabStop = False
        '
        'lblSupplies
        '
        Me.lblSupplies.BackColor = System.Drawing.Color.White
        Me.lblSupplies.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSupplies.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSupplies.ForeColor = System.Drawing.Color.Black
        Me.lblSupplies.Location = New System.Drawing.Point(117, 410)
        Me.lblSupplies.Name = "lblSupplies"
        Me.lblSupplies.Size = New System.Drawing.Size(143, 18)
        Me.lblSupplies.TabIndex = 351
        Me.lblSupplies.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLabourCap
        '
        Me.lblLabourCap.BackColor = System.Drawing.Color.Transparent
        Me.lblLabourCap.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLabourCap.Location = New System.Drawing.Point(10, 387)
        Me.lblLabourCap.Name = "lblLabourCap"
        Me.lblLabourCap.Size = New System.Drawing.Size(104, 18)
        Me.lblLabourCap.TabIndex = 350
        Me.lblLabourCap.Text = "Labour:"
        Me.lblLabourCap.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLabour
        '
        Me.lblLabour.BackColor = System.Drawing.Color.White
        Me.lblLabour.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLabour.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLabour.ForeColor = System.Drawing.Color.Black
        Me.lblLabour.Location = New System.Drawing.Point(117, 387)
        Me.lblLabour.Name = "lblLabour"
        Me.lblLabour.Size = New System.Drawing.Size(143, 18)
        Me.lblLabour.TabIndex = 349
        Me.lblLabour.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPhoneCap
        '
        Me.lblPhoneCap.BackColor = System.Drawing.Color.Transparent
        Me.lblPhoneCap.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPhoneCap.Location = New System.Drawing.Point(616, 72)
        Me.lblPhoneCap.Name = "lblPhoneCap"
        Me.lblPhoneCap.Size = New System.Drawing.Size(150, 18)
        Me.lblPhoneCap.TabIndex = 295
        Me.lblPhoneCap.Text = "Telephone #:"
        Me.lblPhoneCap.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(11, 365)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(104, 18)
        Me.Label11.TabIndex = 348
        Me.Label11.Text = "Parts:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFaxCap
        '
        Me.lblFaxCap.BackColor = System.Drawing.Color.Transparent
        Me.lblFaxCap.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFaxCap.Location = New System.Drawing.Point(616, 117)
        Me.lblFaxCap.Name = "lblFaxCap"
        Me.lblFaxCap.Size = New System.Drawing.Size(150, 18)
        Me.lblFaxCap.TabIndex = 296
        Me.lblFaxCap.Text = "FAX #:"
        Me.lblFaxCap.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblInvDate
        '
        Me.lblInvDate.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblInvDate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblInvDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInvDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblInvDate.Location = New System.Drawing.Point(89, 9)
        Me.lblInvDate.Name = "lblInvDate"
        Me.lblInvDate.Size = New System.Drawing.Size(288, 19)
        Me.lblInvDate.TabIndex = 301
        Me.lblInvDate.Text = "Invoice Date:"
        Me.lblInvDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblParts
        '
        Me.lblParts.BackColor = System.Drawing.Color.White
        Me.lblParts.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblParts.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblParts.ForeColor = System.Drawing.Color.Black
        Me.lblParts.Location = New System.Drawing.Point(118, 365)
        Me.lblParts.Name = "lblParts"
        Me.lblParts.Size = New System.Drawing.Size(143, 18)
        Me.lblParts.TabIndex = 319
        Me.lblParts.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblInvoice
        '
        Me.lblInvoice.BackColor = System.Drawing.Color.LightGray
        Me.lblInvoice.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblInvoice.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblInvoice.Font = New System.Drawing.Font("Times New Roman", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInvoice.ForeColor = System.Drawing.Color.Red
        Me.lblInvoice.Location = New System.Drawing.Point(446, 5)
        Me.lblInvoice.Name = "lblInvoice"
        Me.lblInvoice.Size = New System.Drawing.Size(164, 23)
        Me.lblInvoice.TabIndex = 302
        Me.lblInvoice.Text = "Invoice Number"
        Me.lblInvoice.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOutStand
        '
        Me.lblOutStand.BackColor = System.Drawing.Color.PowderBlue
        Me.lblOutStand.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOutStand.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOutStand.ForeColor = System.Drawing.Color.Black
        Me.lblOutStand.Location = New System.Drawing.Point(871, 455)
        Me.lblOutStand.Name = "lblOutStand"
        Me.lblOutStand.Size = New System.Drawing.Size(150, 18)
        Me.lblOutStand.TabIndex = 318
        Me.lblOutStand.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Red
        Me.GroupBox2.Location = New System.Drawing.Point(-1, 193)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(969, 0)
        Me.GroupBox2.TabIndex = 303
        Me.GroupBox2.TabStop = False
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(697, 455)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(173, 18)
        Me.Label14.TabIndex = 317
        Me.Label14.Text = "Total Outstanding:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotal
        '
        Me.lblTotal.BackColor = System.Drawing.Color.PowderBlue
        Me.lblTotal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.ForeColor = System.Drawing.Color.Black
        Me.lblTotal.Location = New System.Drawing.Point(871, 365)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(150, 18)
        Me.lblTotal.TabIndex = 316
        Me.lblTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCust_Id
        '
        Me.lblCust_Id.BackColor = System.Drawing.Color.White
        Me.lblCust_Id.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCust_Id.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCust_Id.ForeColor = System.Drawing.Color.Black
        Me.lblCust_Id.Location = New System.Drawing.Point(118, 51)
        Me.lblCust_Id.Name = "lblCust_Id"
        Me.lblCust_Id.Size = New System.Drawing.Size(235, 18)
        Me.lblCust_Id.TabIndex = 305
        Me.lblCust_Id.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCust_Id.UseMnemonic = False
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(697, 365)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(173, 18)
        Me.Label9.TabIndex = 300
        Me.Label9.Text = "Invoice Total:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblContact
        '
        Me.lblContact.BackColor = System.Drawing.Color.White
        Me.lblContact.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblContact.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContact.ForeColor = System.Drawing.Color.Black
        Me.lblContact.Location = New System.Drawing.Point(583, 51)
        Me.lblContact.Name = "lblContact"
        Me.lblContact.Size = New System.Drawing.Size(334, 18)
        Me.lblContact.TabIndex = 306
        Me.lblContact.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblContact.UseMnemonic = False
        '
        'lblCompany
        '
        Me.lblCompany.BackColor = System.Drawing.Color.White
        Me.lblCompany.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompany.ForeColor = System.Drawing.Color.Black
        Me.lblCompany.Location = New System.Drawing.Point(118, 72)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Size = New System.Drawing.Size(483, 18)
        Me.lblCompany.TabIndex = 307
        Me.lblCompany.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCompany.UseMnemonic = False
        '
        'lblAddr1
        '
        Me.lblAddr1.BackColor = System.Drawing.Color.White
        Me.lblAddr1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAddr1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddr1.ForeColor = System.Drawing.Color.Black
        Me.lblAddr1.Location = New System.Drawing.Point(118, 94)
        Me.lblAddr1.Name = "lblAddr1"
        Me.lblAddr1.Size = New System.Drawing.Size(368, 18)
        Me.lblAddr1.TabIndex = 308
        Me.lblAddr1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAddr1.UseMnemonic = False
        '
        'lblAddr2
        '
        Me.lblAddr2.BackColor = System.Drawing.Color.White
        Me.lblAddr2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAddr2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddr2.ForeColor = System.Drawing.Color.Black
        Me.lblAddr2.Location = New System.Drawing.Point(118, 117)
        Me.lblAddr2.Name = "lblAddr2"
        Me.lblAddr2.Size = New System.Drawing.Size(368, 18)
        Me.lblAddr2.TabIndex = 309
        Me.lblAddr2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAddr2.UseMnemonic = False
        '
        'lblCity
        '
        Me.lblCity.BackColor = System.Drawing.Color.White
        Me.lblCity.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCity.ForeColor = System.Drawing.Color.Black
        Me.lblCity.Location = New System.Drawing.Point(118, 140)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(260, 18)
        Me.lblCity.TabIndex = 310
        Me.lblCity.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCity.UseMnemonic = False
        '
        'lblProvince
        '
        Me.lblProvince.BackColor = System.Drawing.Color.White
        Me.lblProvince.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblProvince.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProvince.ForeColor = System.Drawing.Color.Black
        Me.lblProvince.Location = New System.Drawing.Point(118, 162)
        Me.lblProvince.Name = "lblProvince"
        Me.lblProvince.Size = New System.Drawing.Size(52, 18)
        Me.lblProvince.TabIndex = 311
        Me.lblProvince.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPhone
        '
        Me.lblPhone.BackColor = System.Drawing.Color.White
        Me.lblPhone.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPhone.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPhone.ForeColor = System.Drawing.Color.Black
        Me.lblPhone.Location = New System.Drawing.Point(767, 72)
        Me.lblPhone.Name = "lblPhone"
        Me.lblPhone.Size = New System.Drawing.Size(125, 18)
        Me.lblPhone.TabIndex = 312
        Me.lblPhone.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPostalCode
        '
        Me.lblPostalCode.BackColor = System.Drawing.Color.White
        Me.lblPostalCode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPostalCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPostalCode.ForeColor = System.Drawing.Color.Black
        Me.lblPostalCode.Location = New System.Drawing.Point(427, 162)
        Me.lblPostalCode.Name = "lblPostalCode"
        Me.lblPostalCode.Size = New System.Drawing.Size(132, 18)
        Me.lblPostalCode.TabIndex = 314
        Me.lblPostalCode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFax
        '
        Me.lblFax.BackColor = System.Drawing.Color.White
        Me.lblFax.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFax.ForeColor = System.Drawing.Color.Black
        Me.lblFax.Location = New System.Drawing.Point(767, 117)
        Me.lblFax.Name = "lblFax"
        Me.lblFax.Size = New System.Drawing.Size(125, 18)
        Me.lblFax.TabIndex = 315
        Me.lblFax.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(616, 94)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(150, 18)
        Me.Label17.TabIndex = 320
        Me.Label17.Text = "Cellular #:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCellNo
        '
        Me.lblCellNo.BackColor = System.Drawing.Color.White
        Me.lblCellNo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCellNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCellNo.ForeColor = System.Drawing.Color.Black
        Me.lblCellNo.Location = New System.Drawing.Point(767, 94)
        Me.lblCellNo.Name = "lblCellNo"
        Me.lblCellNo.Size = New System.Drawing.Size(125, 18)
        Me.lblCellNo.TabIndex = 321
        Me.lblCellNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(13, 193)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(104, 19)
        Me.Label18.TabIndex = 322
        Me.Label18.Text = "Plate No.:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPlateNo
        '
        Me.lblPlateNo.BackColor = System.Drawing.Color.White
        Me.lblPlateNo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPlateNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlateNo.ForeColor = System.Drawing.Color.Black
        Me.lblPlateNo.Location = New System.Drawing.Point(118, 193)
        Me.lblPlateNo.Name = "lblPlateNo"
        Me.lblPlateNo.Size = New System.Drawing.Size(151, 19)
        Me.lblPlateNo.TabIndex = 323
        Me.lblPlateNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPlateNo.UseMnemonic = False
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(13, 215)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(104, 20)
        Me.Label16.TabIndex = 324
        Me.Label16.Text = "Unit No.:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUnitNo
        '
        Me.lblUnitNo.BackColor = System.Drawing.Color.White
        Me.lblUnitNo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblUnitNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUnitNo.ForeColor = System.Drawing.Color.Black
        Me.lblUnitNo.Location = New System.Drawing.Point(118, 215)
        Me.lblUnitNo.Name = "lblUnitNo"
        Me.lblUnitNo.Size = New System.Drawing.Size(151, 20)
        Me.lblUnitNo.TabIndex = 325
        Me.lblUnitNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblUnitNo.UseMnemonic = False
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(322, 283)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(104, 18)
        Me.Label19.TabIndex = 326
        Me.Label19.Text = "Decal No.:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDecal
        '
        Me.lblDecal.BackColor = System.Drawing.Color.White
        Me.lblDecal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDecal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDecal.ForeColor = System.Drawing.Color.Black
        Me.lblDecal.Location = New System.Drawing.Point(427, 283)
        Me.lblDecal.Name = "lblDecal"
        Me.lblDecal.Size = New System.Drawing.Size(151, 18)
        Me.lblDecal.TabIndex = 327
        Me.lblDecal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMVDate
        '
        Me.lblMVDate.BackColor = System.Drawing.Color.White
        Me.lblMVDate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMVDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMVDate.ForeColor = System.Drawing.Color.Black
        Me.lblMVDate.Location = New System.Drawing.Point(833, 286)
        Me.lblMVDate.Name = "lblMVDate"
        Me.lblMVDate.Size = New System.Drawing.Size(122, 18)
        Me.lblMVDate.TabIndex = 346
        Me.lblMVDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(322, 262)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(104, 18)
        Me.Label20.TabIndex = 328
        Me.Label20.Text = "Model Year:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(677, 286)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(152, 18)
        Me.Label27.TabIndex = 345
        Me.Label27.Text = "Decal Expiry Date:"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblYear
        '
        Me.lblYear.BackColor = System.Drawing.Color.White
        Me.lblYear.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblYear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblYear.ForeColor = System.Drawing.Color.Black
        Me.lblYear.Location = New System.Drawing.Point(427, 262)
        Me.lblYear.Name = "lblYear"
        Me.lblYear.Size = New System.Drawing.Size(52, 18)
        Me.lblYear.TabIndex = 329
        Me.lblYear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPstNo
        '
        Me.lblPstNo.BackColor = System.Drawing.Color.White
        Me.lblPstNo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPstNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPstNo.ForeColor = System.Drawing.Color.Black
        Me.lblPstNo.Location = New System.Drawing.Point(767, 140)
        Me.lblPstNo.Name = "lblPstNo"
        Me.lblPstNo.Size = New System.Drawing.Size(142, 18)
        Me.lblPstNo.TabIndex = 344
        Me.lblPstNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(322, 193)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(104, 19)
        Me.Label21.TabIndex = 330
        Me.Label21.Text = "Make:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPstNoText
        '
        Me.lblPstNoText.BackColor = System.Drawing.Color.Transparent
        Me.lblPstNoText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPstNoText.Location = New System.Drawing.Point(616, 140)
        Me.lblPstNoText.Name = "lblPstNoText"
        Me.lblPstNoText.Size = New System.Drawing.Size(150, 18)
        Me.lblPstNoText.TabIndex = 343
        Me.lblPstNoText.Text = "P.S.T #:"
        Me.lblPstNoText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMake
        '
        Me.lblMake.BackColor = System.Drawing.Color.White
        Me.lblMake.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMake.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMake.ForeColor = System.Drawing.Color.Black
        Me.lblMake.Location = New System.Drawing.Point(427, 193)
        Me.lblMake.Name = "lblMake"
        Me.lblMake.Size = New System.Drawing.Size(258, 19)
        Me.lblMake.TabIndex = 331
        Me.lblMake.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMake.UseMnemonic = False
        '
        'lblHours
        '
        Me.lblHours.BackColor = System.Drawing.Color.White
        Me.lblHours.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHours.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHours.ForeColor = System.Drawing.Color.Black
        Me.lblHours.Location = New System.Drawing.Point(833, 262)
        Me.lblHours.Name = "lblHours"
        Me.lblHours.Size = New System.Drawing.Size(93, 18)
        Me.lblHours.TabIndex = 342
        Me.lblHours.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(13, 238)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(104, 20)
        Me.Label22.TabIndex = 332
        Me.Label22.Text = "Vehicle ID:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(741, 262)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(91, 18)
        Me.Label26.TabIndex = 341
        Me.Label26.Text = "Hours:"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblVeh_Id
        '
        Me.lblVeh_Id.BackColor = System.Drawing.Color.White
        Me.lblVeh_Id.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblVeh_Id.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVeh_Id.ForeColor = System.Drawing.Color.Black
        Me.lblVeh_Id.Location = New System.Drawing.Point(118, 238)
        Me.lblVeh_Id.Name = "lblVeh_Id"
        Me.lblVeh_Id.Size = New System.Drawing.Size(227, 20)
        Me.lblVeh_Id.TabIndex = 333
        Me.lblVeh_Id.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblVeh_Id.UseMnemonic = False
        '
        'lblKmMp
        '
        Me.lblKmMp.BackColor = System.Drawing.Color.White
        Me.lblKmMp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblKmMp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKmMp.ForeColor = System.Drawing.Color.Black
        Me.lblKmMp.Location = New System.Drawing.Point(943, 193)
        Me.lblKmMp.Name = "lblKmMp"
        Me.lblKmMp.Size = New System.Drawing.Size(40, 19)
        Me.lblKmMp.TabIndex = 340
        Me.lblKmMp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(13, 262)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(104, 18)
        Me.Label23.TabIndex = 334
        Me.Label23.Text = "Reg. No.:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMileage
        '
        Me.lblMileage.BackColor = System.Drawing.Color.White
        Me.lblMileage.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMileage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMileage.ForeColor = System.Drawing.Color.Black
        Me.lblMileage.Location = New System.Drawing.Point(833, 193)
        Me.lblMileage.Name = "lblMileage"
        Me.lblMileage.Size = New System.Drawing.Size(101, 19)
        Me.lblMileage.TabIndex = 339
        Me.lblMileage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRegNo
        '
        Me.lblRegNo.BackColor = System.Drawing.Color.White
        Me.lblRegNo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRegNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRegNo.ForeColor = System.Drawing.Color.Black
        Me.lblRegNo.Location = New System.Drawing.Point(118, 262)
        Me.lblRegNo.Name = "lblRegNo"
        Me.lblRegNo.Size = New System.Drawing.Size(176, 18)
        Me.lblRegNo.TabIndex = 335
        Me.lblRegNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblRegNo.UseMnemonic = False
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(741, 193)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(91, 19)
        Me.Label25.TabIndex = 338
        Me.Label25.Text = "Mileage:"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(728, 307)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(104, 18)
        Me.Label24.TabIndex = 336
        Me.Label24.Text = "P.O. #:"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPoNum
        '
        Me.lblPoNum.BackColor = System.Drawing.Color.White
        Me.lblPoNum.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPoNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPoNum.ForeColor = System.Drawing.Color.Black
        Me.lblPoNum.Location = New System.Drawing.Point(833, 307)
        Me.lblPoNum.Name = "lblPoNum"
        Me.lblPoNum.Size = New System.Drawing.Size(176, 18)
        Me.lblPoNum.TabIndex = 337
        Me.lblPoNum.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPoNum.UseMnemonic = False
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(730, 409)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(140, 18)
        Me.Label12.TabIndex = 404
        Me.Label12.Text = "Credit Note:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCredit
        '
        Me.lblCredit.BackColor = System.Drawing.Color.White
        Me.lblCredit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCredit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCredit.ForeColor = System.Drawing.Color.Black
        Me.lblCredit.Location = New System.Drawing.Point(871, 409)
        Me.lblCredit.Name = "lblCredit"
        Me.lblCredit.Size = New System.Drawing.Size(117, 18)
        Me.lblCredit.TabIndex = 403
        Me.lblCredit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(730, 387)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(140, 18)
        Me.Label41.TabIndex = 402
        Me.Label41.Text = "Debit Note:"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDebit
        '
        Me.lblDebit.BackColor = System.Drawing.Color.White
        Me.lblDebit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDebit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDebit.ForeColor = System.Drawing.Color.Black
        Me.lblDebit.Location = New System.Drawing.Point(871, 387)
        Me.lblDebit.Name = "lblDebit"
        Me.lblDebit.Size = New System.Drawing.Size(117, 18)
        Me.lblDebit.TabIndex = 401
        Me.lblDebit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox8
        '
        Me.GroupBox8.BackColor = System.Drawing.Color.Blue
        Me.GroupBox8.Location = New System.Drawing.Point(0, 645)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(1055, 2)
        Me.GroupBox8.TabIndex = 422
        Me.GroupBox8.TabStop = False
        '
        'GroupBox9
        '
        Me.GroupBox9.BackColor = System.Drawing.Color.Blue
        Me.GroupBox9.Location = New System.Drawing.Point(0, 492)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(1055, 2)
        Me.GroupBox9.TabIndex = 421
        Me.GroupBox9.TabStop = False
        '
        'txtNotes
        '
        Me.txtNotes.BackColor = System.Drawing.Color.White
        Me.txtNotes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotes.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNotes.Location = New System.Drawing.Point(162, 605)
        Me.txtNotes.MaxLength = 100
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtNotes.Size = New System.Drawing.Size(878, 32)
        Me.txtNotes.TabIndex = 9
        Me.txtNotes.Tag = ""
        '
        'btnSave
        '
        Me.btnSave.AccessibleDescription = ""
        Me.btnSave.AccessibleName = ""
        Me.btnSave.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSave.Location = New System.Drawing.Point(369, 653)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(85, 27)
        Me.btnSave.TabIndex = 10
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(12, 606)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(143, 18)
        Me.Label31.TabIndex = 417
        Me.Label31.Text = "Transaction Notes:"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleDescription = ""
        Me.btnCancel.AccessibleName = ""
        Me.btnCancel.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(545, 653)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(85, 27)
        Me.btnCancel.TabIndex = 11
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'C1NTotAdj
        '
        Me.C1NTotAdj.BackColor = System.Drawing.Color.White
        Me.C1NTotAdj.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NTotAdj.FormatType = C1.Win.C1Input.FormatTypeEnum.Currency
        Me.C1NTotAdj.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NTotAdj.Location = New System.Drawing.Point(162, 501)
        Me.C1NTotAdj.Name = "C1NTotAdj"
        Me.C1NTotAdj.Size = New System.Drawing.Size(153, 19)
        Me.C1NTotAdj.TabIndex = 0
        Me.C1NTotAdj.Tag = Nothing
        Me.C1NTotAdj.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1NTotAdj.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'C1NPstAdj
        '
        Me.C1NPstAdj.BackColor = System.Drawing.Color.White
        Me.C1NPstAdj.Enabled = False
        Me.C1NPstAdj.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NPstAdj.FormatType = C1.Win.C1Input.FormatTypeEnum.Currency
        Me.C1NPstAdj.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NPstAdj.Location = New System.Drawing.Point(871, 527)
        Me.C1NPstAdj.Name = "C1NPstAdj"
        Me.C1NPstAdj.Size = New System.Drawing.Size(131, 19)
        Me.C1NPstAdj.TabIndex = 4
        Me.C1NPstAdj.Tag = Nothing
        Me.C1NPstAdj.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1NPstAdj.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'C1NGstAdj
        '
        Me.C1NGstAdj.BackColor = System.Drawing.Color.White
        Me.C1NGstAdj.Enabled = False
        Me.C1NGstAdj.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NGstAdj.FormatType = C1.Win.C1Input.FormatTypeEnum.Currency
        Me.C1NGstAdj.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NGstAdj.Location = New System.Drawing.Point(871, 500)
        Me.C1NGstAdj.Name = "C1NGstAdj"
        Me.C1NGstAdj.Size = New System.Drawing.Size(131, 19)
        Me.C1NGstAdj.TabIndex = 3
        Me.C1NGstAdj.Tag = Nothing
        Me.C1NGstAdj.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1NGstAdj.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label42
        '
        Me.Label42.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(18, 526)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(143, 18)
        Me.Label42.TabIndex = 418
        Me.Label42.Text = "Post Transaction Date:"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblGSTADJ
        '
        Me.lblGSTADJ.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGSTADJ.Location = New System.Drawing.Point(671, 500)
        Me.lblGSTADJ.Name = "lblGSTADJ"
        Me.lblGSTADJ.Size = New System.Drawing.Size(198, 18)
        Me.lblGSTADJ.TabIndex = 415
        Me.lblGSTADJ.Text = "GST Adjustment:"
        Me.lblGSTADJ.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NPartsAdj
        '
        Me.C1NPartsAdj.BackColor = System.Drawing.Color.White
        Me.C1NPartsAdj.Enabled = False
        Me.C1NPartsAdj.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NPartsAdj.FormatType = C1.Win.C1Input.FormatTypeEnum.Currency
        Me.C1NPartsAdj.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NPartsAdj.Location = New System.Drawing.Point(510, 501)
        Me.C1NPartsAdj.Name = "C1NPartsAdj"
        Me.C1NPartsAdj.Size = New System.Drawing.Size(152, 19)
        Me.C1NPartsAdj.TabIndex = 0
        Me.C1NPartsAdj.Tag = Nothing
        Me.C1NPartsAdj.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1NPartsAdj.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'C1DTransDate
        '
        Me.C1DTransDate.AllowSpinLoop = False
        Me.C1DTransDate.BackColor = System.Drawing.Color.White
        Me.C1DTransDate.Calendar.CurrentCulture = New System.Globalization.CultureInfo("en-CA")
        Me.C1DTransDate.Calendar.DayNameLength = 1
        Me.C1DTransDate.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.C1DTransDate.EmptyAsNull = True
        Me.C1DTransDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DTransDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
        Me.C1DTransDate.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1DTransDate.Location = New System.Drawing.Point(162, 526)
        Me.C1DTransDate.Name = "C1DTransDate"
        Me.C1DTransDate.Size = New System.Drawing.Size(143, 19)
        Me.C1DTransDate.TabIndex = 1
        Me.C1DTransDate.Tag = Nothing
        '
        'Label44
        '
        Me.Label44.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(56, 501)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(106, 18)
        Me.Label44.TabIndex = 416
        Me.Label44.Text = "Total Adjustment:"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label45
        '
        Me.Label45.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(342, 501)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(167, 18)
        Me.Label45.TabIndex = 414
        Me.Label45.Text = "Parts Adjustment:"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPstAdj
        '
        Me.lblPstAdj.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPstAdj.Location = New System.Drawing.Point(674, 527)
        Me.lblPstAdj.Name = "lblPstAdj"
        Me.lblPstAdj.Size = New System.Drawing.Size(196, 18)
        Me.lblPstAdj.TabIndex = 420
        Me.lblPstAdj.Text = "PST Adjustment:"
        Me.lblPstAdj.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NLabourAdj
        '
        Me.C1NLabourAdj.BackColor = System.Drawing.Color.White
        Me.C1NLabourAdj.Enabled = False
        Me.C1NLabourAdj.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NLabourAdj.FormatType = C1.Win.C1Input.FormatTypeEnum.Currency
        Me.C1NLabourAdj.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NLabourAdj.Location = New System.Drawing.Point(510, 528)
        Me.C1NLabourAdj.Name = "C1NLabourAdj"
        Me.C1NLabourAdj.Size = New System.Drawing.Size(152, 19)
        Me.C1NLabourAdj.TabIndex = 1
        Me.C1NLabourAdj.Tag = Nothing
        Me.C1NLabourAdj.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1NLabourAdj.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'lblLabourAdjCap
        '
        Me.lblLabourAdjCap.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLabourAdjCap.Location = New System.Drawing.Point(339, 528)
        Me.lblLabourAdjCap.Name = "lblLabourAdjCap"
        Me.lblLabourAdjCap.Size = New System.Drawing.Size(170, 18)
        Me.lblLabourAdjCap.TabIndex = 424
        Me.lblLabourAdjCap.Text = "Labour Adjustment:"
        Me.lblLabourAdjCap.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NSuppliesAdj
        '
        Me.C1NSuppliesAdj.BackColor = System.Drawing.Color.White
        Me.C1NSuppliesAdj.Enabled = False
        Me.C1NSuppliesAdj.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NSuppliesAdj.FormatType = C1.Win.C1Input.FormatTypeEnum.Currency
        Me.C1NSuppliesAdj.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NSuppliesAdj.Location = New System.Drawing.Point(510, 555)
        Me.C1NSuppliesAdj.Name = "C1NSuppliesAdj"
        Me.C1NSuppliesAdj.Size = New System.Drawing.Size(152, 19)
        Me.C1NSuppliesAdj.TabIndex = 2
        Me.C1NSuppliesAdj.Tag = Nothing
        Me.C1NSuppliesAdj.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1NSuppliesAdj.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label48
        '
        Me.Label48.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(336, 555)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(173, 18)
        Me.Label48.TabIndex = 426
        Me.Label48.Text = "Supplies Adjustment:"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NOTax1Adj
        '
        Me.C1NOTax1Adj.BackColor = System.Drawing.Color.White
        Me.C1NOTax1Adj.Enabled = False
        Me.C1NOTax1Adj.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NOTax1Adj.FormatType = C1.Win.C1Input.FormatTypeEnum.Currency
        Me.C1NOTax1Adj.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NOTax1Adj.Location = New System.Drawing.Point(871, 552)
        Me.C1NOTax1Adj.Name = "C1NOTax1Adj"
        Me.C1NOTax1Adj.Size = New System.Drawing.Size(131, 19)
        Me.C1NOTax1Adj.TabIndex = 5
        Me.C1NOTax1Adj.Tag = Nothing
        Me.C1NOTax1Adj.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1NOTax1Adj.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'lblOTax1Adj
        '
        Me.lblOTax1Adj.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOTax1Adj.Location = New System.Drawing.Point(674, 552)
        Me.lblOTax1Adj.Name = "lblOTax1Adj"
        Me.lblOTax1Adj.Size = New System.Drawing.Size(196, 18)
        Me.lblOTax1Adj.TabIndex = 428
        Me.lblOTax1Adj.Text = "Other Tax / Fees 1:"
        Me.lblOTax1Adj.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NOTax2Adj
        '
        Me.C1NOTax2Adj.BackColor = System.Drawing.Color.White
        Me.C1NOTax2Adj.Enabled = False
        Me.C1NOTax2Adj.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NOTax2Adj.FormatType = C1.Win.C1Input.FormatTypeEnum.Currency
        Me.C1NOTax2Adj.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NOTax2Adj.Location = New System.Drawing.Point(871, 579)
        Me.C1NOTax2Adj.Name = "C1NOTax2Adj"
        Me.C1NOTax2Adj.Size = New System.Drawing.Size(131, 19)
        Me.C1NOTax2Adj.TabIndex = 6
        Me.C1NOTax2Adj.Tag = Nothing
        Me.C1NOTax2Adj.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1NOTax2Adj.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'lblOTax2Adj
        '
        Me.lblOTax2Adj.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOTax2Adj.Location = New System.Drawing.Point(674, 579)
        Me.lblOTax2Adj.Name = "lblOTax2Adj"
        Me.lblOTax2Adj.Size = New System.Drawing.Size(196, 18)
        Me.lblOTax2Adj.TabIndex = 430
        Me.lblOTax2Adj.Text = "Other Tax / Fees 2:"
        Me.lblOTax2Adj.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DCInvDet
        '
        Me.C1SLight.SetAutoResize(Me, True)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1051, 687)
        Me.Controls.Add(Me.C1NOTax2Adj)
        Me.Controls.Add(Me.lblOTax2Adj)
        Me.Controls.Add(Me.C1NOTax1Adj)
        Me.Controls.Add(Me.lblOTax1Adj)
        Me.Controls.Add(Me.C1NSuppliesAdj)
        Me.Controls.Add(Me.Label48)
        Me.Controls.Add(Me.C1NLabourAdj)
        Me.Controls.Add(Me.lblLabourAdjCap)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.GroupBox9)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.C1NTotAdj)
        Me.Controls.Add(Me.C1NPstAdj)
        Me.Controls.Add(Me.C1NGstAdj)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.lblGSTADJ)
        Me.Controls.Add(Me.C1NPartsAdj)
        Me.Controls.Add(Me.C1DTransDate)
        Me.Controls.Add(Me.Label44)
        Me.Controls.Add(Me.Label45)
        Me.Controls.Add(Me.lblPstAdj)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.lblCredit)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.lblDebit)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.lblConf)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.lblBodyStyle)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.lblEngineSerial)
        Me.Controls.Add(Me.lblFleet)
        Me.Controls.Add(Me.lblWarrantyDate)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.lblModel)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.lblSixId)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.lblServiceDue)
        Me.Controls.Add(Me.lblHoursDue)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.lblDueDate)
        Me.Controls.Add(Me.lblKmMpDue)
        Me.Controls.Add(Me.lblAmt_Paid)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.lblMileageDue)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblInterest)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.lblOtherTax2Text)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblOtherTax2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblOtherTax1Text)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblOtherTax1)
        Me.Controls.Add(Me.lblPstText)
        Me.Controls.Add(Me.lblOrderNum)
        Me.Controls.Add(Me.lblPst)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblGstText)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.lblGst)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.lblSubTot)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.lblDisCount)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblSupplies)
        Me.Controls.Add(Me.lblLabourCap)
        Me.Controls.Add(Me.lblLabour)
        Me.Controls.Add(Me.lblPhoneCap)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.lblFaxCap)
        Me.Controls.Add(Me.lblInvDate)
        Me.Controls.Add(Me.lblParts)
        Me.Controls.Add(Me.lblInvoice)
        Me.Controls.Add(Me.lblOutStand)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.lblTotal)
        Me.Controls.Add(Me.lblCust_Id)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lblContact)
        Me.Controls.Add(Me.lblCompany)
        Me.Controls.Add(Me.lblAddr1)
        Me.Controls.Add(Me.lblAddr2)
        Me.Controls.Add(Me.lblCity)
        Me.Controls.Add(Me.lblProvince)
        Me.Controls.Add(Me.lblPhone)
        Me.Controls.Add(Me.lblPostalCode)
        Me.Controls.Add(Me.lblFax)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.lblCellNo)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.lblPlateNo)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.lblUnitNo)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.lblDecal)
        Me.Controls.Add(Me.lblMVDate)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.lblYear)
        Me.Controls.Add(Me.lblPstNo)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.lblPstNoText)
        Me.Controls.Add(Me.lblMake)
        Me.Controls.Add(Me.lblHours)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.lblVeh_Id)
        Me.Controls.Add(Me.lblKmMp)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.lblMileage)
        Me.Controls.Add(Me.lblRegNo)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.lblPoNum)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DCInvDet"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Debit / Credit Note"
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NTotAdj, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NPstAdj, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NGstAdj, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NPartsAdj, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DTransDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NLabourAdj, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NSuppliesAdj, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NOTax1Adj, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NOTax2Adj, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
