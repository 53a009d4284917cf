Partial Class FrmInv
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmInv))
        Me.lblHoursDue = New System.Windows.Forms.Label()
        Me.lblDueDate = New System.Windows.Forms.Label()
        Me.lblKmMpDue = New System.Windows.Forms.Label()
        Me.lblMileageDue = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.lblServiceDue = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.lblOrderNum = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.lblBadDebt = New System.Windows.Forms.Label()
        Me.lblMech = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.lblVoid = New System.Windows.Forms.Label()
        Me.ChkSupYn = New System.Windows.Forms.CheckBox()
        Me.ChkAcct = New System.Windows.Forms.CheckBox()
        Me.lblAmt_Paid = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblInterest = New System.Windows.Forms.Label()
        Me.lblOtherTax2Text = New System.Windows.Forms.Label()
        Me.lblOtherTax2 = New System.Windows.Forms.Label()
        Me.lblOtherTax1Text = New System.Windows.Forms.Label()
        Me.lblOtherTax1 = New System.Windows.Forms.Label()
        Me.lblPstText = New System.Windows.Forms.Label()
        Me.lblPst = New System.Windows.Forms.Label()
        Me.lblGstText = New System.Windows.Forms.Label()
        Me.lblGst = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.lblSubTot = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.lblDisCount = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.lblSupplies = New System.Windows.Forms.Label()
        Me.lblLabourCap = New System.Windows.Forms.Label()
        Me.lblLabour = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.lblMVDate = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.lblPstNo = New System.Windows.Forms.Label()
        Me.lblPstNoText = New System.Windows.Forms.Label()
        Me.lblHours = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.lblKmMp = New System.Windows.Forms.Label()
        Me.lblMileage = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.lblPoNum = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.lblRegNo = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.lblVeh_Id = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.lblMake = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.lblYear = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.lblDecal = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.lblUnitNo = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lblPlateNo = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.lblCellNo = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.lblParts = New System.Windows.Forms.Label()
        Me.lblOutStand = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.lblFax = New System.Windows.Forms.Label()
        Me.lblPostalCode = New System.Windows.Forms.Label()
        Me.lblRemarks = New System.Windows.Forms.Label()
        Me.lblPhone = New System.Windows.Forms.Label()
        Me.lblProvince = New System.Windows.Forms.Label()
        Me.lblCity = New System.Windows.Forms.Label()
        Me.lblAddr2 = New System.Windows.Forms.Label()
        Me.lblAddr1 = New System.Windows.Forms.Label()
        Me.lblCompany = New System.Windows.Forms.Label()
        Me.lblContact = New System.Windows.Forms.Label()
        Me.lblCust_Id = New System.Windows.Forms.Label()
        Me.lblPosted = New System.Windows.Forms.Label()
        Me.lblInvoice = New System.Windows.Forms.Label()
        Me.lblInvDate = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ChkChgPst = New System.Windows.Forms.CheckBox()
        Me.lblFaxCap = New System.Windows.Forms.Label()
        Me.lblPhoneCap = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lblSixId = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.lblModel = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.TSFind = New System.Windows.Forms.ToolStripButton()
        Me.TSFindQS = New System.Windows.Forms.ToolStripButton()
        Me.TSFindDetail = New System.Windows.Forms.ToolStripButton()
        Me.TSNew = New System.Windows.Forms.ToolStripButton()
        Me.TSParts = New System.Windows.Forms.ToolStripButton()
        Me.TSLabour = New System.Windows.Forms.ToolStripButton()
        Me.TSPartsPO = New System.Windows.Forms.ToolStripButton()
        Me.TSPrevious = New System.Windows.Forms.ToolStripButton()
        Me.TSNext = New System.Windows.Forms.ToolStripButton()
        Me.TSNOTES = New System.Windows.Forms.ToolStripButton()
        Me.TSSubLet = New System.Windows.Forms.ToolStripButton()
        Me.TSClose = New System.Windows.Forms.ToolStripButton()
        Me.TSPrint = New System.Windows.Forms.ToolStripButton()
        Me.TSDiscount = New System.Windows.Forms.ToolStripButton()
        Me.TSReminder = New System.Windows.Forms.ToolStripButton()
        Me.TSSMSText = New System.Windows.Forms.ToolStripButton()
        Me.TSExit = New System.Windows.Forms.ToolStripButton()
        Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.MSInvMenu = New System.Windows.Forms.MenuStrip()
        Me.mnuInvFind = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInvFindInvSch = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInvFindQuickSearch = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInvFindSearchByDetail = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuInvFindSearchByLabourCode = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInvFindSearchByPartCode = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInvNew = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInvEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInvEditInvoiceHeader = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInvEditInvoicePartsDetail = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInvEditInvoiceLabourDetail = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuInvEditShopSupplies = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInvEditDiscount = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuInvEditCustomer = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInvParts = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInvLabour = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInvPartPO = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInvPrevious = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInvNext = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInvNotes = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInvNotesEnterEditNotes = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInvNotesDeleteNotes = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInvHours = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInvSubLet = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInvView = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInvViewInvoiceHeader = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInvViewPartsDetail = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInvViewLabourDetail = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInvViewInvoiceNotes = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInvViewWorkOrderDetail = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuInvViewCustomerInformation = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuInvViewVehicleInvoiceHistory = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInvStatus = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInvStatusCloseDisplayedInvoice = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInvStatusReOpenClosedInvoice = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuInvStatusVOIDInvoiceDisplayed = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuInvStatusMarkRemoveInvoiseDisplayedAsBadDebt = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInvPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInvPrintInvoice = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInvPrintWorkOrder = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuInvPrintAddressOnEnvelope = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuInvPrintAllOutstanding = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInvPayment = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInvPaymentOnAccountCustomers = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInvPaymentOnAccountPaymentOnInvoice = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuInvPaymentOnAccountReceipts = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuInvPaymentOnAccountOverdueChargesApply = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuInvPaymentOnAccountCCForm = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInvPaymentCashCustomers = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInvPaymentCashCustomersPayment = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInvPaymentCashCustomersReversePayment = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuInvPaymentAllTransactions = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuInvPaymentCustomerTotalOutstanding = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuInvPaymentCustomerTotalCostMargin = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInvDeductible = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInvDeductibleInsured = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuInvDeductiblePayment = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuInvDeductiblePrintDeductibleInvoice = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInvAppointment = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInvVehicle = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInvVehicleLienHolders = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuInvVehicleReminder = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuInvVehicleDocuments = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInvSMSText = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInvExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblWarrantyDate = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.lblFleet = New System.Windows.Forms.Label()
        Me.llEMail = New System.Windows.Forms.LinkLabel()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.lblEngineSerial = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.lblBodyStyle = New System.Windows.Forms.Label()
        Me.SyraLioHelpProvider = New System.Windows.Forms.HelpProvider()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.lblConf = New System.Windows.Forms.Label()
        Me.lblCustBal = New System.Windows.Forms.Label()
        Me.lblChg = New System.Windows.Forms.Label()
        Me.lblCustRef = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.lblGlCode = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.lblCostCenter = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.lblCredit = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.lblDebit = New System.Windows.Forms.Label()
        Me.ToolStrip.SuspendLayout()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MSInvMenu.SuspendLayout()
        Me.SuspendLayout()
        'lblHoursDue
        Me.lblHoursDue.BackColor = System.Drawing.Color.White
        Me.lblHoursDue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHoursDue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHoursDue.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblHoursDue, "Invoicing_Form_FrmInv.htm#FrmInv_lblHoursDue")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblHoursDue, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblHoursDue.Location = New System.Drawing.Point(1007, 355)
        Me.lblHoursDue.Name = "lblHoursDue"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblHoursDue, True)
        Me.lblHoursDue.Size = New System.Drawing.Size(78, 18)
        Me.lblHoursDue.TabIndex = 241
        Me.lblHoursDue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblDueDate
        Me.lblDueDate.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDueDate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDueDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDueDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblDueDate, "Invoicing_Form_FrmInv.htm#FrmInv_lblDueDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblDueDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblDueDate.Location = New System.Drawing.Point(856, 83)
        Me.lblDueDate.Name = "lblDueDate"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblDueDate, True)
        Me.lblDueDate.Size = New System.Drawing.Size(288, 19)
        Me.lblDueDate.TabIndex = 239
        Me.lblDueDate.Text = "Due Date:"
        Me.lblDueDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'lblKmMpDue
        Me.lblKmMpDue.BackColor = System.Drawing.Color.White
        Me.lblKmMpDue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblKmMpDue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKmMpDue.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblKmMpDue, "Invoicing_Form_FrmInv.htm#FrmInv_lblKmMpDue")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblKmMpDue, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblKmMpDue.Location = New System.Drawing.Point(1007, 310)
        Me.lblKmMpDue.Name = "lblKmMpDue"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblKmMpDue, True)
        Me.lblKmMpDue.Size = New System.Drawing.Size(40, 18)
        Me.lblKmMpDue.TabIndex = 238
        Me.lblKmMpDue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lblMileageDue
        Me.lblMileageDue.BackColor = System.Drawing.Color.White
        Me.lblMileageDue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMileageDue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMileageDue.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblMileageDue, "Invoicing_Form_FrmInv.htm#FrmInv_lblMileageDue")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblMileageDue, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblMileageDue.Location = New System.Drawing.Point(897, 310)
        Me.lblMileageDue.Name = "lblMileageDue"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblMileageDue, True)
        Me.lblMileageDue.Size = New System.Drawing.Size(101, 18)
        Me.lblMileageDue.TabIndex = 237
        Me.lblMileageDue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label36
        Me.Label36.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label36, "Invoicing_Form_FrmInv.htm#FrmInv_Label36")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label36, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label36.Location = New System.Drawing.Point(742, 310)
        Me.Label36.Name = "Label36"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label36, True)
        Me.Label36.Size = New System.Drawing.Size(152, 18)
        Me.Label36.TabIndex = 236
        Me.Label36.Text = "Service Due:"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblServiceDue
        Me.lblServiceDue.BackColor = System.Drawing.Color.White
        Me.lblServiceDue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblServiceDue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblServiceDue.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblServiceDue, "Invoicing_Form_FrmInv.htm#FrmInv_lblServiceDue")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblServiceDue, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblServiceDue.Location = New System.Drawing.Point(897, 333)
        Me.lblServiceDue.Name = "lblServiceDue"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblServiceDue, True)
        Me.lblServiceDue.Size = New System.Drawing.Size(117, 18)
        Me.lblServiceDue.TabIndex = 235
        Me.lblServiceDue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label34
        Me.Label34.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label34, "Invoicing_Form_FrmInv.htm#FrmInv_Label34")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label34, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label34.Location = New System.Drawing.Point(742, 333)
        Me.Label34.Name = "Label34"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label34, True)
        Me.Label34.Size = New System.Drawing.Size(152, 18)
        Me.Label34.TabIndex = 234
        Me.Label34.Text = "Next Service Date:"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblOrderNum
        Me.lblOrderNum.BackColor = System.Drawing.Color.White
        Me.lblOrderNum.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOrderNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrderNum.ForeColor = System.Drawing.Color.Red
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblOrderNum, "Invoicing_Form_FrmInv.htm#FrmInv_lblOrderNum")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblOrderNum, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblOrderNum.Location = New System.Drawing.Point(897, 244)
        Me.lblOrderNum.Name = "lblOrderNum"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblOrderNum, True)
        Me.lblOrderNum.Size = New System.Drawing.Size(142, 18)
        Me.lblOrderNum.TabIndex = 233
        Me.lblOrderNum.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label33
        Me.Label33.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label33, "Invoicing_Form_FrmInv.htm#FrmInv_Label33")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label33, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label33.Location = New System.Drawing.Point(746, 244)
        Me.Label33.Name = "Label33"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label33, True)
        Me.Label33.Size = New System.Drawing.Size(150, 18)
        Me.Label33.TabIndex = 232
        Me.Label33.Text = "Work Order Number:"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblBadDebt
        Me.lblBadDebt.BackColor = System.Drawing.Color.Silver
        Me.lblBadDebt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBadDebt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBadDebt.ForeColor = System.Drawing.Color.Red
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblBadDebt, "Invoicing_Form_FrmInv.htm#FrmInv_lblBadDebt")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblBadDebt, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblBadDebt.Location = New System.Drawing.Point(1063, 222)
        Me.lblBadDebt.Name = "lblBadDebt"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblBadDebt, True)
        Me.lblBadDebt.Size = New System.Drawing.Size(100, 21)
        Me.lblBadDebt.TabIndex = 231
        Me.lblBadDebt.Text = "Bad Debt"
        Me.lblBadDebt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'lblMech
        Me.lblMech.BackColor = System.Drawing.Color.White
        Me.lblMech.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMech.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMech.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblMech, "Invoicing_Form_FrmInv.htm#FrmInv_lblMech")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblMech, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblMech.Location = New System.Drawing.Point(119, 455)
        Me.lblMech.Name = "lblMech"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblMech, True)
        Me.lblMech.Size = New System.Drawing.Size(646, 18)
        Me.lblMech.TabIndex = 230
        Me.lblMech.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMech.UseMnemonic = False
        'Label31
        Me.Label31.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label31, "Invoicing_Form_FrmInv.htm#FrmInv_Label31")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label31, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label31.Location = New System.Drawing.Point(14, 455)
        Me.Label31.Name = "Label31"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label31, True)
        Me.Label31.Size = New System.Drawing.Size(104, 18)
        Me.Label31.TabIndex = 229
        Me.Label31.Text = "Service Technician:"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblVoid
        Me.lblVoid.BackColor = System.Drawing.Color.Silver
        Me.lblVoid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblVoid.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVoid.ForeColor = System.Drawing.Color.Red
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblVoid, "Invoicing_Form_FrmInv.htm#FrmInv_lblVoid")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblVoid, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblVoid.Location = New System.Drawing.Point(1049, 188)
        Me.lblVoid.Name = "lblVoid"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblVoid, True)
        Me.lblVoid.Size = New System.Drawing.Size(124, 19)
        Me.lblVoid.TabIndex = 228
        Me.lblVoid.Text = "VOID"
        Me.lblVoid.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'ChkSupYn
        Me.ChkSupYn.BackColor = System.Drawing.Color.Transparent
        Me.ChkSupYn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.ChkSupYn, "Invoicing_Form_FrmInv.htm#FrmInv_ChkSupYn")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.ChkSupYn, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkSupYn.Location = New System.Drawing.Point(660, 577)
        Me.ChkSupYn.Name = "ChkSupYn"
        Me.SyraLioHelpProvider.SetShowHelp(Me.ChkSupYn, True)
        Me.ChkSupYn.Size = New System.Drawing.Size(197, 19)
        Me.ChkSupYn.TabIndex = 227
        Me.ChkSupYn.Tag = "SUPYN"
        Me.ChkSupYn.Text = "Calculate Shop Supplies $$ Automatically"
        Me.ChkSupYn.UseVisualStyleBackColor = False
        'ChkAcct
        Me.ChkAcct.BackColor = System.Drawing.Color.Transparent
        Me.ChkAcct.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.ChkAcct, "Invoicing_Form_FrmInv.htm#FrmInv_ChkAcct")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.ChkAcct, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkAcct.Location = New System.Drawing.Point(660, 532)
        Me.ChkAcct.Name = "ChkAcct"
        Me.SyraLioHelpProvider.SetShowHelp(Me.ChkAcct, True)
        Me.ChkAcct.Size = New System.Drawing.Size(152, 19)
        Me.ChkAcct.TabIndex = 226
        Me.ChkAcct.Tag = "ACCT"
        Me.ChkAcct.Text = "ON Account"
        Me.ChkAcct.UseVisualStyleBackColor = False
        'lblAmt_Paid
        Me.lblAmt_Paid.BackColor = System.Drawing.Color.PowderBlue
        Me.lblAmt_Paid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAmt_Paid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAmt_Paid.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblAmt_Paid, "Invoicing_Form_FrmInv.htm#FrmInv_lblAmt_Paid")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblAmt_Paid, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblAmt_Paid.Location = New System.Drawing.Point(1026, 611)
        Me.lblAmt_Paid.Name = "lblAmt_Paid"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblAmt_Paid, True)
        Me.lblAmt_Paid.Size = New System.Drawing.Size(150, 18)
        Me.lblAmt_Paid.TabIndex = 225
        Me.lblAmt_Paid.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label32
        Me.Label32.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label32, "Invoicing_Form_FrmInv.htm#FrmInv_Label32")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label32, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label32.Location = New System.Drawing.Point(852, 611)
        Me.Label32.Name = "Label32"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label32, True)
        Me.Label32.Size = New System.Drawing.Size(173, 18)
        Me.Label32.TabIndex = 224
        Me.Label32.Text = "Amount Paid:"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label8
        Me.Label8.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label8, "Invoicing_Form_FrmInv.htm#FrmInv_Label8")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label8, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label8.Location = New System.Drawing.Point(354, 632)
        Me.Label8.Name = "Label8"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label8, True)
        Me.Label8.Size = New System.Drawing.Size(140, 18)
        Me.Label8.TabIndex = 223
        Me.Label8.Text = "Overdue Interest:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblInterest
        Me.lblInterest.BackColor = System.Drawing.Color.White
        Me.lblInterest.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblInterest.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInterest.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblInterest, "Invoicing_Form_FrmInv.htm#FrmInv_lblInterest")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblInterest, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblInterest.Location = New System.Drawing.Point(495, 632)
        Me.lblInterest.Name = "lblInterest"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblInterest, True)
        Me.lblInterest.Size = New System.Drawing.Size(117, 18)
        Me.lblInterest.TabIndex = 222
        Me.lblInterest.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblOtherTax2Text
        Me.lblOtherTax2Text.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblOtherTax2Text.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblOtherTax2Text, "Invoicing_Form_FrmInv.htm#FrmInv_lblOtherTax2Text")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblOtherTax2Text, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblOtherTax2Text.Location = New System.Drawing.Point(346, 599)
        Me.lblOtherTax2Text.Name = "lblOtherTax2Text"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblOtherTax2Text, True)
        Me.lblOtherTax2Text.Size = New System.Drawing.Size(148, 18)
        Me.lblOtherTax2Text.TabIndex = 221
        Me.lblOtherTax2Text.Text = "Other Tax / Fees 2:"
        Me.lblOtherTax2Text.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblOtherTax2
        Me.lblOtherTax2.BackColor = System.Drawing.Color.White
        Me.lblOtherTax2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOtherTax2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOtherTax2.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblOtherTax2, "Invoicing_Form_FrmInv.htm#FrmInv_lblOtherTax2")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblOtherTax2, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblOtherTax2.Location = New System.Drawing.Point(495, 599)
        Me.lblOtherTax2.Name = "lblOtherTax2"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblOtherTax2, True)
        Me.lblOtherTax2.Size = New System.Drawing.Size(117, 18)
        Me.lblOtherTax2.TabIndex = 220
        Me.lblOtherTax2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblOtherTax1Text
        Me.lblOtherTax1Text.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblOtherTax1Text.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblOtherTax1Text, "Invoicing_Form_FrmInv.htm#FrmInv_lblOtherTax1Text")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblOtherTax1Text, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblOtherTax1Text.Location = New System.Drawing.Point(346, 576)
        Me.lblOtherTax1Text.Name = "lblOtherTax1Text"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblOtherTax1Text, True)
        Me.lblOtherTax1Text.Size = New System.Drawing.Size(148, 18)
        Me.lblOtherTax1Text.TabIndex = 219
        Me.lblOtherTax1Text.Text = "Other Tax / Fees 1:"
        Me.lblOtherTax1Text.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblOtherTax1
        Me.lblOtherTax1.BackColor = System.Drawing.Color.White
        Me.lblOtherTax1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOtherTax1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOtherTax1.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblOtherTax1, "Invoicing_Form_FrmInv.htm#FrmInv_lblOtherTax1")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblOtherTax1, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblOtherTax1.Location = New System.Drawing.Point(495, 576)
        Me.lblOtherTax1.Name = "lblOtherTax1"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblOtherTax1, True)
        Me.lblOtherTax1.Size = New System.Drawing.Size(117, 18)
        Me.lblOtherTax1.TabIndex = 218
        Me.lblOtherTax1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblPstText
        Me.lblPstText.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblPstText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblPstText, "Invoicing_Form_FrmInv.htm#FrmInv_lblPstText")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblPstText, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPstText.Location = New System.Drawing.Point(354, 553)
        Me.lblPstText.Name = "lblPstText"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblPstText, True)
        Me.lblPstText.Size = New System.Drawing.Size(140, 18)
        Me.lblPstText.TabIndex = 217
        Me.lblPstText.Text = "PST:"
        Me.lblPstText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblPst
        Me.lblPst.BackColor = System.Drawing.Color.White
        Me.lblPst.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPst.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPst.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblPst, "Invoicing_Form_FrmInv.htm#FrmInv_lblPst")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblPst, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPst.Location = New System.Drawing.Point(495, 553)
        Me.lblPst.Name = "lblPst"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblPst, True)
        Me.lblPst.Size = New System.Drawing.Size(117, 18)
        Me.lblPst.TabIndex = 216
        Me.lblPst.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblGstText
        Me.lblGstText.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblGstText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblGstText, "Invoicing_Form_FrmInv.htm#FrmInv_lblGstText")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblGstText, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblGstText.Location = New System.Drawing.Point(354, 531)
        Me.lblGstText.Name = "lblGstText"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblGstText, True)
        Me.lblGstText.Size = New System.Drawing.Size(140, 18)
        Me.lblGstText.TabIndex = 215
        Me.lblGstText.Text = "GST:"
        Me.lblGstText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblGst
        Me.lblGst.BackColor = System.Drawing.Color.White
        Me.lblGst.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblGst.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGst.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblGst, "Invoicing_Form_FrmInv.htm#FrmInv_lblGst")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblGst, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblGst.Location = New System.Drawing.Point(495, 531)
        Me.lblGst.Name = "lblGst"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblGst, True)
        Me.lblGst.Size = New System.Drawing.Size(117, 18)
        Me.lblGst.TabIndex = 214
        Me.lblGst.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label30
        Me.Label30.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label30, "Invoicing_Form_FrmInv.htm#FrmInv_Label30")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label30, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label30.Location = New System.Drawing.Point(12, 632)
        Me.Label30.Name = "Label30"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label30, True)
        Me.Label30.Size = New System.Drawing.Size(104, 18)
        Me.Label30.TabIndex = 213
        Me.Label30.Text = "Sub-Total:"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblSubTot
        Me.lblSubTot.BackColor = System.Drawing.Color.White
        Me.lblSubTot.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSubTot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubTot.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblSubTot, "Invoicing_Form_FrmInv.htm#FrmInv_lblSubTot")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblSubTot, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblSubTot.Location = New System.Drawing.Point(119, 632)
        Me.lblSubTot.Name = "lblSubTot"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblSubTot, True)
        Me.lblSubTot.Size = New System.Drawing.Size(143, 18)
        Me.lblSubTot.TabIndex = 212
        Me.lblSubTot.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'GroupBox4
        Me.GroupBox4.BackColor = System.Drawing.Color.LightSteelBlue
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox4, "Invoicing_Form_FrmInv.htm#FrmInv_GroupBox4")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox4, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox4.Location = New System.Drawing.Point(20, 629)
        Me.GroupBox4.Name = "GroupBox4"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox4, True)
        Me.GroupBox4.Size = New System.Drawing.Size(242, 0)
        Me.GroupBox4.TabIndex = 211
        Me.GroupBox4.TabStop = False
        'Label29
        Me.Label29.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label29, "Invoicing_Form_FrmInv.htm#FrmInv_Label29")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label29, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label29.Location = New System.Drawing.Point(11, 599)
        Me.Label29.Name = "Label29"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label29, True)
        Me.Label29.Size = New System.Drawing.Size(104, 18)
        Me.Label29.TabIndex = 210
        Me.Label29.Text = "- Discount $$:"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblDisCount
        Me.lblDisCount.BackColor = System.Drawing.Color.White
        Me.lblDisCount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDisCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDisCount.ForeColor = System.Drawing.Color.Red
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblDisCount, "Invoicing_Form_FrmInv.htm#FrmInv_lblDisCount")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblDisCount, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblDisCount.Location = New System.Drawing.Point(118, 599)
        Me.lblDisCount.Name = "lblDisCount"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblDisCount, True)
        Me.lblDisCount.Size = New System.Drawing.Size(143, 18)
        Me.lblDisCount.TabIndex = 209
        Me.lblDisCount.Text = "0.00"
        Me.lblDisCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label28
        Me.Label28.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label28, "Invoicing_Form_FrmInv.htm#FrmInv_Label28")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label28, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label28.Location = New System.Drawing.Point(11, 576)
        Me.Label28.Name = "Label28"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label28, True)
        Me.Label28.Size = New System.Drawing.Size(104, 18)
        Me.Label28.TabIndex = 208
        Me.Label28.Text = "Shop Supplies:"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblSupplies
        Me.lblSupplies.BackColor = System.Drawing.Color.White
        Me.lblSupplies.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSupplies.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSupplies.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblSupplies, "Invoicing_Form_FrmInv.htm#FrmInv_lblSupplies")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblSupplies, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblSupplies.Location = New System.Drawing.Point(118, 576)
        Me.lblSupplies.Name = "lblSupplies"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblSupplies, True)
        Me.lblSupplies.Size = New System.Drawing.Size(143, 18)
        Me.lblSupplies.TabIndex = 207
        Me.lblSupplies.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblLabourCap
        Me.lblLabourCap.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblLabourCap.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblLabourCap, "Invoicing_Form_FrmInv.htm#FrmInv_Label15")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblLabourCap, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblLabourCap.Location = New System.Drawing.Point(11, 553)
        Me.lblLabourCap.Name = "lblLabourCap"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblLabourCap, True)
        Me.lblLabourCap.Size = New System.Drawing.Size(104, 18)
        Me.lblLabourCap.TabIndex = 206
        Me.lblLabourCap.Text = "Labour:"
        Me.lblLabourCap.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblLabour
        Me.lblLabour.BackColor = System.Drawing.Color.White
        Me.lblLabour.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLabour.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLabour.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblLabour, "Invoicing_Form_FrmInv.htm#FrmInv_lblLabour")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblLabour, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblLabour.Location = New System.Drawing.Point(118, 553)
        Me.lblLabour.Name = "lblLabour"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblLabour, True)
        Me.lblLabour.Size = New System.Drawing.Size(143, 18)
        Me.lblLabour.TabIndex = 205
        Me.lblLabour.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label11
        Me.Label11.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label11, "Invoicing_Form_FrmInv.htm#FrmInv_Label11")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label11, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label11.Location = New System.Drawing.Point(12, 531)
        Me.Label11.Name = "Label11"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label11, True)
        Me.Label11.Size = New System.Drawing.Size(104, 18)
        Me.Label11.TabIndex = 204
        Me.Label11.Text = "Parts:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'GroupBox3
        Me.GroupBox3.BackColor = System.Drawing.Color.Gray
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox3, "Invoicing_Form_FrmInv.htm#FrmInv_GroupBox3")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox3, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox3.Location = New System.Drawing.Point(0, 515)
        Me.GroupBox3.Name = "GroupBox3"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox3, True)
        Me.GroupBox3.Size = New System.Drawing.Size(1215, 2)
        Me.GroupBox3.TabIndex = 203
        Me.GroupBox3.TabStop = False
        'lblMVDate
        Me.lblMVDate.BackColor = System.Drawing.Color.White
        Me.lblMVDate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMVDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMVDate.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblMVDate, "Invoicing_Form_FrmInv.htm#FrmInv_lblMVDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblMVDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblMVDate.Location = New System.Drawing.Point(897, 379)
        Me.lblMVDate.Name = "lblMVDate"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblMVDate, True)
        Me.lblMVDate.Size = New System.Drawing.Size(122, 18)
        Me.lblMVDate.TabIndex = 202
        Me.lblMVDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label27
        Me.Label27.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label27, "Invoicing_Form_FrmInv.htm#FrmInv_Label27")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label27, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label27.Location = New System.Drawing.Point(742, 379)
        Me.Label27.Name = "Label27"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label27, True)
        Me.Label27.Size = New System.Drawing.Size(152, 18)
        Me.Label27.TabIndex = 201
        Me.Label27.Text = "Decal Expiry Date:"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblPstNo
        Me.lblPstNo.BackColor = System.Drawing.Color.White
        Me.lblPstNo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPstNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPstNo.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblPstNo, "Invoicing_Form_FrmInv.htm#FrmInv_lblPstNo")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblPstNo, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPstNo.Location = New System.Drawing.Point(897, 222)
        Me.lblPstNo.Name = "lblPstNo"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblPstNo, True)
        Me.lblPstNo.Size = New System.Drawing.Size(142, 18)
        Me.lblPstNo.TabIndex = 200
        Me.lblPstNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lblPstNoText
        Me.lblPstNoText.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblPstNoText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblPstNoText, "Invoicing_Form_FrmInv.htm#FrmInv_lblPstNoText")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblPstNoText, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPstNoText.Location = New System.Drawing.Point(746, 222)
        Me.lblPstNoText.Name = "lblPstNoText"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblPstNoText, True)
        Me.lblPstNoText.Size = New System.Drawing.Size(150, 18)
        Me.lblPstNoText.TabIndex = 199
        Me.lblPstNoText.Text = "P.S.T #:"
        Me.lblPstNoText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblHours
        Me.lblHours.BackColor = System.Drawing.Color.White
        Me.lblHours.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHours.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHours.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblHours, "Invoicing_Form_FrmInv.htm#FrmInv_lblHours")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblHours, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblHours.Location = New System.Drawing.Point(897, 355)
        Me.lblHours.Name = "lblHours"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblHours, True)
        Me.lblHours.Size = New System.Drawing.Size(93, 18)
        Me.lblHours.TabIndex = 198
        Me.lblHours.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label26
        Me.Label26.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label26, "Invoicing_Form_FrmInv.htm#FrmInv_Label26")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label26, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label26.Location = New System.Drawing.Point(742, 355)
        Me.Label26.Name = "Label26"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label26, True)
        Me.Label26.Size = New System.Drawing.Size(152, 18)
        Me.Label26.TabIndex = 197
        Me.Label26.Text = "Hours:"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblKmMp
        Me.lblKmMp.BackColor = System.Drawing.Color.White
        Me.lblKmMp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblKmMp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKmMp.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblKmMp, "Invoicing_Form_FrmInv.htm#FrmInv_lblKmMp")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblKmMp, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblKmMp.Location = New System.Drawing.Point(1007, 286)
        Me.lblKmMp.Name = "lblKmMp"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblKmMp, True)
        Me.lblKmMp.Size = New System.Drawing.Size(40, 19)
        Me.lblKmMp.TabIndex = 196
        Me.lblKmMp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lblMileage
        Me.lblMileage.BackColor = System.Drawing.Color.White
        Me.lblMileage.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMileage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMileage.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblMileage, "Invoicing_Form_FrmInv.htm#FrmInv_lblMileage")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblMileage, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblMileage.Location = New System.Drawing.Point(897, 286)
        Me.lblMileage.Name = "lblMileage"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblMileage, True)
        Me.lblMileage.Size = New System.Drawing.Size(101, 19)
        Me.lblMileage.TabIndex = 195
        Me.lblMileage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label25
        Me.Label25.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label25, "Invoicing_Form_FrmInv.htm#FrmInv_Label25")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label25, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label25.Location = New System.Drawing.Point(742, 286)
        Me.Label25.Name = "Label25"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label25, True)
        Me.Label25.Size = New System.Drawing.Size(152, 19)
        Me.Label25.TabIndex = 194
        Me.Label25.Text = "Mileage:"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblPoNum
        Me.lblPoNum.BackColor = System.Drawing.Color.White
        Me.lblPoNum.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPoNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPoNum.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblPoNum, "Invoicing_Form_FrmInv.htm#FrmInv_lblPoNum")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblPoNum, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPoNum.Location = New System.Drawing.Point(119, 428)
        Me.lblPoNum.Name = "lblPoNum"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblPoNum, True)
        Me.lblPoNum.Size = New System.Drawing.Size(176, 18)
        Me.lblPoNum.TabIndex = 193
        Me.lblPoNum.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPoNum.UseMnemonic = False
        'Label24
        Me.Label24.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label24, "Invoicing_Form_FrmInv.htm#FrmInv_Label24")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label24, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label24.Location = New System.Drawing.Point(14, 428)
        Me.Label24.Name = "Label24"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label24, True)
        Me.Label24.Size = New System.Drawing.Size(104, 18)
        Me.Label24.TabIndex = 192
        Me.Label24.Text = "P.O. #:"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblRegNo
        Me.lblRegNo.BackColor = System.Drawing.Color.White
        Me.lblRegNo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRegNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRegNo.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblRegNo, "Invoicing_Form_FrmInv.htm#FrmInv_lblRegNo")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblRegNo, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblRegNo.Location = New System.Drawing.Point(119, 358)
        Me.lblRegNo.Name = "lblRegNo"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblRegNo, True)
        Me.lblRegNo.Size = New System.Drawing.Size(176, 18)
        Me.lblRegNo.TabIndex = 191
        Me.lblRegNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblRegNo.UseMnemonic = False
        'Label23
        Me.Label23.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label23, "Invoicing_Form_FrmInv.htm#FrmInv_Label23")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label23, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label23.Location = New System.Drawing.Point(14, 358)
        Me.Label23.Name = "Label23"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label23, True)
        Me.Label23.Size = New System.Drawing.Size(104, 18)
        Me.Label23.TabIndex = 190
        Me.Label23.Text = "Reg. No.:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblVeh_Id
        Me.lblVeh_Id.BackColor = System.Drawing.Color.White
        Me.lblVeh_Id.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblVeh_Id.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVeh_Id.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblVeh_Id, "Invoicing_Form_FrmInv.htm#FrmInv_lblVeh_Id")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblVeh_Id, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblVeh_Id.Location = New System.Drawing.Point(119, 334)
        Me.lblVeh_Id.Name = "lblVeh_Id"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblVeh_Id, True)
        Me.lblVeh_Id.Size = New System.Drawing.Size(227, 20)
        Me.lblVeh_Id.TabIndex = 189
        Me.lblVeh_Id.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblVeh_Id.UseMnemonic = False
        'Label22
        Me.Label22.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label22, "Invoicing_Form_FrmInv.htm#FrmInv_Label22")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label22, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label22.Location = New System.Drawing.Point(14, 334)
        Me.Label22.Name = "Label22"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label22, True)
        Me.Label22.Size = New System.Drawing.Size(104, 20)
        Me.Label22.TabIndex = 188
        Me.Label22.Text = "Vehicle ID:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblMake
        Me.lblMake.BackColor = System.Drawing.Color.White
        Me.lblMake.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMake.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMake.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblMake, "Invoicing_Form_FrmInv.htm#FrmInv_lblMake")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblMake, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblMake.Location = New System.Drawing.Point(428, 289)
        Me.lblMake.Name = "lblMake"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblMake, True)
        Me.lblMake.Size = New System.Drawing.Size(258, 19)
        Me.lblMake.TabIndex = 187
        Me.lblMake.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMake.UseMnemonic = False
        'Label21
        Me.Label21.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label21, "Invoicing_Form_FrmInv.htm#FrmInv_Label21")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label21, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label21.Location = New System.Drawing.Point(323, 289)
        Me.Label21.Name = "Label21"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label21, True)
        Me.Label21.Size = New System.Drawing.Size(104, 19)
        Me.Label21.TabIndex = 186
        Me.Label21.Text = "Make:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblYear
        Me.lblYear.BackColor = System.Drawing.Color.White
        Me.lblYear.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblYear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblYear.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblYear, "Invoicing_Form_FrmInv.htm#FrmInv_lblYear")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblYear, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblYear.Location = New System.Drawing.Point(428, 358)
        Me.lblYear.Name = "lblYear"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblYear, True)
        Me.lblYear.Size = New System.Drawing.Size(52, 18)
        Me.lblYear.TabIndex = 185
        Me.lblYear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label20
        Me.Label20.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label20, "Invoicing_Form_FrmInv.htm#FrmInv_Label20")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label20, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label20.Location = New System.Drawing.Point(323, 358)
        Me.Label20.Name = "Label20"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label20, True)
        Me.Label20.Size = New System.Drawing.Size(104, 18)
        Me.Label20.TabIndex = 184
        Me.Label20.Text = "Model Year:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblDecal
        Me.lblDecal.BackColor = System.Drawing.Color.White
        Me.lblDecal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDecal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDecal.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblDecal, "Invoicing_Form_FrmInv.htm#FrmInv_lblDecal")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblDecal, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblDecal.Location = New System.Drawing.Point(428, 379)
        Me.lblDecal.Name = "lblDecal"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblDecal, True)
        Me.lblDecal.Size = New System.Drawing.Size(151, 18)
        Me.lblDecal.TabIndex = 183
        Me.lblDecal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label19
        Me.Label19.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label19, "Invoicing_Form_FrmInv.htm#FrmInv_Label19")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label19, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label19.Location = New System.Drawing.Point(323, 379)
        Me.Label19.Name = "Label19"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label19, True)
        Me.Label19.Size = New System.Drawing.Size(104, 18)
        Me.Label19.TabIndex = 182
        Me.Label19.Text = "Decal No.:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblUnitNo
        Me.lblUnitNo.BackColor = System.Drawing.Color.White
        Me.lblUnitNo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblUnitNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUnitNo.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblUnitNo, "Invoicing_Form_FrmInv.htm#FrmInv_lblUnitNo")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblUnitNo, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblUnitNo.Location = New System.Drawing.Point(119, 311)
        Me.lblUnitNo.Name = "lblUnitNo"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblUnitNo, True)
        Me.lblUnitNo.Size = New System.Drawing.Size(151, 20)
        Me.lblUnitNo.TabIndex = 181
        Me.lblUnitNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblUnitNo.UseMnemonic = False
        'Label16
        Me.Label16.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label16, "Invoicing_Form_FrmInv.htm#FrmInv_Label16")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label16, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label16.Location = New System.Drawing.Point(14, 311)
        Me.Label16.Name = "Label16"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label16, True)
        Me.Label16.Size = New System.Drawing.Size(104, 20)
        Me.Label16.TabIndex = 180
        Me.Label16.Text = "Unit No.:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblPlateNo
        Me.lblPlateNo.BackColor = System.Drawing.Color.White
        Me.lblPlateNo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPlateNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlateNo.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblPlateNo, "Invoicing_Form_FrmInv.htm#FrmInv_lblPlateNo")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblPlateNo, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPlateNo.Location = New System.Drawing.Point(119, 289)
        Me.lblPlateNo.Name = "lblPlateNo"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblPlateNo, True)
        Me.lblPlateNo.Size = New System.Drawing.Size(151, 19)
        Me.lblPlateNo.TabIndex = 179
        Me.lblPlateNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPlateNo.UseMnemonic = False
        'Label18
        Me.Label18.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label18, "Invoicing_Form_FrmInv.htm#FrmInv_Label18")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label18, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label18.Location = New System.Drawing.Point(14, 289)
        Me.Label18.Name = "Label18"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label18, True)
        Me.Label18.Size = New System.Drawing.Size(104, 19)
        Me.Label18.TabIndex = 178
        Me.Label18.Text = "Plate No.:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblCellNo
        Me.lblCellNo.BackColor = System.Drawing.Color.White
        Me.lblCellNo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCellNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCellNo.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblCellNo, "Invoicing_Form_FrmInv.htm#FrmInv_lblCellNo")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblCellNo, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblCellNo.Location = New System.Drawing.Point(897, 176)
        Me.lblCellNo.Name = "lblCellNo"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblCellNo, True)
        Me.lblCellNo.Size = New System.Drawing.Size(125, 18)
        Me.lblCellNo.TabIndex = 177
        Me.lblCellNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label17
        Me.Label17.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label17, "Invoicing_Form_FrmInv.htm#FrmInv_Label17")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label17, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label17.Location = New System.Drawing.Point(746, 176)
        Me.Label17.Name = "Label17"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label17, True)
        Me.Label17.Size = New System.Drawing.Size(150, 18)
        Me.Label17.TabIndex = 176
        Me.Label17.Text = "Cellular #:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblParts
        Me.lblParts.BackColor = System.Drawing.Color.White
        Me.lblParts.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblParts.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblParts.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblParts, "Invoicing_Form_FrmInv.htm#FrmInv_lblParts")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblParts, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblParts.Location = New System.Drawing.Point(119, 531)
        Me.lblParts.Name = "lblParts"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblParts, True)
        Me.lblParts.Size = New System.Drawing.Size(143, 18)
        Me.lblParts.TabIndex = 175
        Me.lblParts.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblOutStand
        Me.lblOutStand.BackColor = System.Drawing.Color.PowderBlue
        Me.lblOutStand.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOutStand.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOutStand.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblOutStand, "Invoicing_Form_FrmInv.htm#FrmInv_lblOutStand")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblOutStand, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblOutStand.Location = New System.Drawing.Point(1026, 634)
        Me.lblOutStand.Name = "lblOutStand"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblOutStand, True)
        Me.lblOutStand.Size = New System.Drawing.Size(150, 18)
        Me.lblOutStand.TabIndex = 173
        Me.lblOutStand.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label14
        Me.Label14.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label14, "Invoicing_Form_FrmInv.htm#FrmInv_Label14")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label14, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label14.Location = New System.Drawing.Point(852, 634)
        Me.Label14.Name = "Label14"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label14, True)
        Me.Label14.Size = New System.Drawing.Size(173, 18)
        Me.Label14.TabIndex = 172
        Me.Label14.Text = "Total Outstanding:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblTotal
        Me.lblTotal.BackColor = System.Drawing.Color.PowderBlue
        Me.lblTotal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblTotal, "Invoicing_Form_FrmInv.htm#FrmInv_lblTotal")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblTotal, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblTotal.Location = New System.Drawing.Point(1026, 533)
        Me.lblTotal.Name = "lblTotal"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblTotal, True)
        Me.lblTotal.Size = New System.Drawing.Size(150, 18)
        Me.lblTotal.TabIndex = 171
        Me.lblTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblFax
        Me.lblFax.BackColor = System.Drawing.Color.White
        Me.lblFax.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFax.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblFax, "Invoicing_Form_FrmInv.htm#FrmInv_lblFax")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblFax, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblFax.Location = New System.Drawing.Point(897, 199)
        Me.lblFax.Name = "lblFax"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblFax, True)
        Me.lblFax.Size = New System.Drawing.Size(125, 18)
        Me.lblFax.TabIndex = 168
        Me.lblFax.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lblPostalCode
        Me.lblPostalCode.BackColor = System.Drawing.Color.White
        Me.lblPostalCode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPostalCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPostalCode.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblPostalCode, "Invoicing_Form_FrmInv.htm#FrmInv_lblPostalCode")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblPostalCode, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPostalCode.Location = New System.Drawing.Point(283, 244)
        Me.lblPostalCode.Name = "lblPostalCode"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblPostalCode, True)
        Me.lblPostalCode.Size = New System.Drawing.Size(132, 18)
        Me.lblPostalCode.TabIndex = 166
        Me.lblPostalCode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lblRemarks
        Me.lblRemarks.BackColor = System.Drawing.Color.White
        Me.lblRemarks.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRemarks.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemarks.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblRemarks, "Invoicing_Form_FrmInv.htm#FrmInv_lblRemarks")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblRemarks, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblRemarks.Location = New System.Drawing.Point(118, 483)
        Me.lblRemarks.Name = "lblRemarks"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblRemarks, True)
        Me.lblRemarks.Size = New System.Drawing.Size(751, 18)
        Me.lblRemarks.TabIndex = 164
        Me.lblRemarks.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblRemarks.UseMnemonic = False
        'lblPhone
        Me.lblPhone.BackColor = System.Drawing.Color.White
        Me.lblPhone.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPhone.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPhone.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblPhone, "Invoicing_Form_FrmInv.htm#FrmInv_lblPhone")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblPhone, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPhone.Location = New System.Drawing.Point(897, 154)
        Me.lblPhone.Name = "lblPhone"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblPhone, True)
        Me.lblPhone.Size = New System.Drawing.Size(125, 18)
        Me.lblPhone.TabIndex = 163
        Me.lblPhone.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lblProvince
        Me.lblProvince.BackColor = System.Drawing.Color.White
        Me.lblProvince.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblProvince.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProvince.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblProvince, "Invoicing_Form_FrmInv.htm#FrmInv_lblProvince")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblProvince, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblProvince.Location = New System.Drawing.Point(119, 244)
        Me.lblProvince.Name = "lblProvince"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblProvince, True)
        Me.lblProvince.Size = New System.Drawing.Size(52, 18)
        Me.lblProvince.TabIndex = 162
        Me.lblProvince.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lblCity
        Me.lblCity.BackColor = System.Drawing.Color.White
        Me.lblCity.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCity.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblCity, "Invoicing_Form_FrmInv.htm#FrmInv_lblCity")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblCity, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblCity.Location = New System.Drawing.Point(119, 222)
        Me.lblCity.Name = "lblCity"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblCity, True)
        Me.lblCity.Size = New System.Drawing.Size(260, 18)
        Me.lblCity.TabIndex = 161
        Me.lblCity.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCity.UseMnemonic = False
        'lblAddr2
        Me.lblAddr2.BackColor = System.Drawing.Color.White
        Me.lblAddr2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAddr2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddr2.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblAddr2, "Invoicing_Form_FrmInv.htm#FrmInv_lblAddr2")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblAddr2, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblAddr2.Location = New System.Drawing.Point(119, 199)
        Me.lblAddr2.Name = "lblAddr2"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblAddr2, True)
        Me.lblAddr2.Size = New System.Drawing.Size(368, 18)
        Me.lblAddr2.TabIndex = 160
        Me.lblAddr2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAddr2.UseMnemonic = False
        'lblAddr1
        Me.lblAddr1.BackColor = System.Drawing.Color.White
        Me.lblAddr1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAddr1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddr1.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblAddr1, "Invoicing_Form_FrmInv.htm#FrmInv_lblAddr1")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblAddr1, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblAddr1.Location = New System.Drawing.Point(119, 176)
        Me.lblAddr1.Name = "lblAddr1"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblAddr1, True)
        Me.lblAddr1.Size = New System.Drawing.Size(368, 18)
        Me.lblAddr1.TabIndex = 159
        Me.lblAddr1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAddr1.UseMnemonic = False
        'lblCompany
        Me.lblCompany.BackColor = System.Drawing.Color.White
        Me.lblCompany.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompany.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblCompany, "Invoicing_Form_FrmInv.htm#FrmInv_lblCompany")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblCompany, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblCompany.Location = New System.Drawing.Point(119, 154)
        Me.lblCompany.Name = "lblCompany"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblCompany, True)
        Me.lblCompany.Size = New System.Drawing.Size(483, 18)
        Me.lblCompany.TabIndex = 158
        Me.lblCompany.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCompany.UseMnemonic = False
        'lblContact
        Me.lblContact.BackColor = System.Drawing.Color.White
        Me.lblContact.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblContact.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContact.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblContact, "Invoicing_Form_FrmInv.htm#FrmInv_lblContact")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblContact, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblContact.Location = New System.Drawing.Point(700, 133)
        Me.lblContact.Name = "lblContact"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblContact, True)
        Me.lblContact.Size = New System.Drawing.Size(334, 18)
        Me.lblContact.TabIndex = 157
        Me.lblContact.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblContact.UseMnemonic = False
        'lblCust_Id
        Me.lblCust_Id.BackColor = System.Drawing.Color.White
        Me.lblCust_Id.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCust_Id.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCust_Id.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblCust_Id, "Invoicing_Form_FrmInv.htm#FrmInv_lblCust_Id")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblCust_Id, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblCust_Id.Location = New System.Drawing.Point(119, 133)
        Me.lblCust_Id.Name = "lblCust_Id"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblCust_Id, True)
        Me.lblCust_Id.Size = New System.Drawing.Size(235, 18)
        Me.lblCust_Id.TabIndex = 156
        Me.lblCust_Id.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCust_Id.UseMnemonic = False
        'lblPosted
        Me.lblPosted.BackColor = System.Drawing.Color.Silver
        Me.lblPosted.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPosted.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPosted.ForeColor = System.Drawing.Color.Red
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblPosted, "Invoicing_Form_FrmInv.htm#FrmInv_lblPosted")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblPosted, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPosted.Location = New System.Drawing.Point(1049, 154)
        Me.lblPosted.Name = "lblPosted"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblPosted, True)
        Me.lblPosted.Size = New System.Drawing.Size(124, 19)
        Me.lblPosted.TabIndex = 152
        Me.lblPosted.Text = "Posted"
        Me.lblPosted.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'lblInvoice
        Me.lblInvoice.BackColor = System.Drawing.Color.LightGray
        Me.lblInvoice.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblInvoice.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblInvoice.Font = New System.Drawing.Font("Times New Roman", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInvoice.ForeColor = System.Drawing.Color.Red
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblInvoice, "Invoicing_Form_FrmInv.htm#FrmInv_lblInvoice")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblInvoice, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblInvoice.Location = New System.Drawing.Point(510, 79)
        Me.lblInvoice.Name = "lblInvoice"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblInvoice, True)
        Me.lblInvoice.Size = New System.Drawing.Size(164, 23)
        Me.lblInvoice.TabIndex = 149
        Me.lblInvoice.Text = "Invoice Number"
        Me.lblInvoice.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'lblInvDate
        Me.lblInvDate.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblInvDate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblInvDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInvDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblInvDate, "Invoicing_Form_FrmInv.htm#FrmInv_lblInvDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblInvDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblInvDate.Location = New System.Drawing.Point(91, 83)
        Me.lblInvDate.Name = "lblInvDate"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblInvDate, True)
        Me.lblInvDate.Size = New System.Drawing.Size(288, 19)
        Me.lblInvDate.TabIndex = 148
        Me.lblInvDate.Text = "Invoice Date:"
        Me.lblInvDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label9
        Me.Label9.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label9, "Invoicing_Form_FrmInv.htm#FrmInv_Label9")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label9, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label9.Location = New System.Drawing.Point(852, 533)
        Me.Label9.Name = "Label9"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label9, True)
        Me.Label9.Size = New System.Drawing.Size(173, 18)
        Me.Label9.TabIndex = 142
        Me.Label9.Text = "Invoice Total:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'ChkChgPst
        Me.ChkChgPst.BackColor = System.Drawing.Color.Transparent
        Me.ChkChgPst.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.ChkChgPst, "Invoicing_Form_FrmInv.htm#FrmInv_ChkChgPst")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.ChkChgPst, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkChgPst.Location = New System.Drawing.Point(660, 557)
        Me.ChkChgPst.Name = "ChkChgPst"
        Me.SyraLioHelpProvider.SetShowHelp(Me.ChkChgPst, True)
        Me.ChkChgPst.Size = New System.Drawing.Size(183, 19)
        Me.ChkChgPst.TabIndex = 12
        Me.ChkChgPst.Tag = "CHGPST"
        Me.ChkChgPst.Text = "Charge PST"
        Me.ChkChgPst.UseVisualStyleBackColor = False
        'lblFaxCap
        Me.lblFaxCap.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblFaxCap.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblFaxCap, "Invoicing_Form_FrmInv.htm#FrmInv_lblFaxCap")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblFaxCap, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblFaxCap.Location = New System.Drawing.Point(746, 199)
        Me.lblFaxCap.Name = "lblFaxCap"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblFaxCap, True)
        Me.lblFaxCap.Size = New System.Drawing.Size(150, 18)
        Me.lblFaxCap.TabIndex = 132
        Me.lblFaxCap.Text = "FAX #:"
        Me.lblFaxCap.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblPhoneCap
        Me.lblPhoneCap.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblPhoneCap.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblPhoneCap, "Invoicing_Form_FrmInv.htm#FrmInv_lblPhoneCap")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblPhoneCap, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPhoneCap.Location = New System.Drawing.Point(746, 154)
        Me.lblPhoneCap.Name = "lblPhoneCap"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblPhoneCap, True)
        Me.lblPhoneCap.Size = New System.Drawing.Size(150, 18)
        Me.lblPhoneCap.TabIndex = 131
        Me.lblPhoneCap.Text = "Telephone #:"
        Me.lblPhoneCap.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label12
        Me.Label12.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label12, "Invoicing_Form_FrmInv.htm#FrmInv_Label12")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label12, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label12.Location = New System.Drawing.Point(13, 483)
        Me.Label12.Name = "Label12"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label12, True)
        Me.Label12.Size = New System.Drawing.Size(104, 18)
        Me.Label12.TabIndex = 136
        Me.Label12.Text = "Remarks:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'GroupBox1
        Me.GroupBox1.BackColor = System.Drawing.Color.Gray
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox1, "Invoicing_Form_FrmInv.htm#FrmInv_GroupBox1")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox1, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 117)
        Me.GroupBox1.Name = "GroupBox1"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox1, True)
        Me.GroupBox1.Size = New System.Drawing.Size(1215, 2)
        Me.GroupBox1.TabIndex = 135
        Me.GroupBox1.TabStop = False
        'Label10
        Me.Label10.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label10, "Invoicing_Form_FrmInv.htm#FrmInv_Label10")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label10, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label10.Location = New System.Drawing.Point(592, 133)
        Me.Label10.Name = "Label10"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label10, True)
        Me.Label10.Size = New System.Drawing.Size(107, 18)
        Me.Label10.TabIndex = 133
        Me.Label10.Text = "Contact:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label7
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label7, "Invoicing_Form_FrmInv.htm#FrmInv_Label7")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label7, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label7.Location = New System.Drawing.Point(178, 244)
        Me.Label7.Name = "Label7"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label7, True)
        Me.Label7.Size = New System.Drawing.Size(104, 18)
        Me.Label7.TabIndex = 124
        Me.Label7.Text = "Postal /Zip Code:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label6
        Me.Label6.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label6, "Invoicing_Form_FrmInv.htm#FrmInv_Label6")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label6, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label6.Location = New System.Drawing.Point(14, 244)
        Me.Label6.Name = "Label6"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label6, True)
        Me.Label6.Size = New System.Drawing.Size(104, 18)
        Me.Label6.TabIndex = 130
        Me.Label6.Text = "Province / State:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label5
        Me.Label5.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label5, "Invoicing_Form_FrmInv.htm#FrmInv_Label5")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label5, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label5.Location = New System.Drawing.Point(14, 222)
        Me.Label5.Name = "Label5"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label5, True)
        Me.Label5.Size = New System.Drawing.Size(104, 18)
        Me.Label5.TabIndex = 129
        Me.Label5.Text = "City:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label4
        Me.Label4.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label4, "Invoicing_Form_FrmInv.htm#FrmInv_Label4")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label4, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label4.Location = New System.Drawing.Point(14, 199)
        Me.Label4.Name = "Label4"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label4, True)
        Me.Label4.Size = New System.Drawing.Size(104, 18)
        Me.Label4.TabIndex = 128
        Me.Label4.Text = "Address Line 2:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label3
        Me.Label3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label3, "Invoicing_Form_FrmInv.htm#FrmInv_Label3")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label3, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label3.Location = New System.Drawing.Point(14, 176)
        Me.Label3.Name = "Label3"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label3, True)
        Me.Label3.Size = New System.Drawing.Size(104, 18)
        Me.Label3.TabIndex = 127
        Me.Label3.Text = "Address Line 1:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label2
        Me.Label2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label2, "Invoicing_Form_FrmInv.htm#FrmInv_Label2")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label2, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label2.Location = New System.Drawing.Point(14, 154)
        Me.Label2.Name = "Label2"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label2, True)
        Me.Label2.Size = New System.Drawing.Size(104, 18)
        Me.Label2.TabIndex = 126
        Me.Label2.Text = "Customer Name:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label1
        Me.Label1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label1, "Invoicing_Form_FrmInv.htm#FrmInv_Label1")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label1.Location = New System.Drawing.Point(14, 133)
        Me.Label1.Name = "Label1"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(104, 18)
        Me.Label1.TabIndex = 125
        Me.Label1.Text = "Customer Code:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'GroupBox5
        Me.GroupBox5.BackColor = System.Drawing.Color.Gray
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox5, "Invoicing_Form_FrmInv.htm#FrmInv_GroupBox5")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox5, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox5.Location = New System.Drawing.Point(0, 276)
        Me.GroupBox5.Name = "GroupBox5"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox5, True)
        Me.GroupBox5.Size = New System.Drawing.Size(1215, 2)
        Me.GroupBox5.TabIndex = 242
        Me.GroupBox5.TabStop = False
        'Label13
        Me.Label13.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label13, "Invoicing_Form_FrmInv.htm#FrmInv_Label13")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label13, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label13.Location = New System.Drawing.Point(0, 379)
        Me.Label13.Name = "Label13"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label13, True)
        Me.Label13.Size = New System.Drawing.Size(118, 18)
        Me.Label13.TabIndex = 243
        Me.Label13.Text = "Last 6/8 Digits of VIN:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblSixId
        Me.lblSixId.BackColor = System.Drawing.Color.White
        Me.lblSixId.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSixId.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSixId.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblSixId, "Invoicing_Form_FrmInv.htm#FrmInv_lblSixId")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblSixId, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblSixId.Location = New System.Drawing.Point(119, 379)
        Me.lblSixId.Name = "lblSixId"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblSixId, True)
        Me.lblSixId.Size = New System.Drawing.Size(107, 18)
        Me.lblSixId.TabIndex = 244
        Me.lblSixId.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblSixId.UseMnemonic = False
        'Label35
        Me.Label35.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label35, "Invoicing_Form_FrmInv.htm#FrmInv_Label35")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label35, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label35.Location = New System.Drawing.Point(323, 312)
        Me.Label35.Name = "Label35"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label35, True)
        Me.Label35.Size = New System.Drawing.Size(104, 19)
        Me.Label35.TabIndex = 245
        Me.Label35.Text = "Model:"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblModel
        Me.lblModel.BackColor = System.Drawing.Color.White
        Me.lblModel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblModel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblModel.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblModel, "Invoicing_Form_FrmInv.htm#FrmInv_lblModel")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblModel, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblModel.Location = New System.Drawing.Point(428, 312)
        Me.lblModel.Name = "lblModel"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblModel, True)
        Me.lblModel.Size = New System.Drawing.Size(258, 19)
        Me.lblModel.TabIndex = 246
        Me.lblModel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblModel.UseMnemonic = False
        'GroupBox6
        Me.GroupBox6.BackColor = System.Drawing.Color.Gray
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox6, "Invoicing_Form_FrmInv.htm#FrmInv_GroupBox6")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox6, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox6.Location = New System.Drawing.Point(118, 623)
        Me.GroupBox6.Name = "GroupBox6"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox6, True)
        Me.GroupBox6.Size = New System.Drawing.Size(143, 3)
        Me.GroupBox6.TabIndex = 247
        Me.GroupBox6.TabStop = False
        'ToolStrip
        Me.ToolStrip.BackColor = System.Drawing.Color.LightGray
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.ToolStrip, "Invoicing_Form_FrmInv.htm#FrmInv_ToolStrip")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.ToolStrip, System.Windows.Forms.HelpNavigator.Topic)
        Me.ToolStrip.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSFind, Me.TSFindQS, Me.TSFindDetail, Me.TSNew, Me.TSParts, Me.TSLabour, Me.TSPartsPO, Me.TSPrevious, Me.TSNext, Me.TSNOTES, Me.TSSubLet, Me.TSClose, Me.TSPrint, Me.TSDiscount, Me.TSReminder, Me.TSSMSText, Me.TSExit})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip.Name = "ToolStrip"
        Me.SyraLioHelpProvider.SetShowHelp(Me.ToolStrip, True)
        Me.ToolStrip.Size = New System.Drawing.Size(1209, 27)
        Me.ToolStrip.TabIndex = 248
        'TSFind
        Me.TSFind.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSFind.Image = CType(resources.GetObject("TSFind.Image"), System.Drawing.Image)
        Me.TSFind.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSFind.Name = "TSFind"
        Me.TSFind.Size = New System.Drawing.Size(24, 24)
        Me.TSFind.Text = "Find"
        Me.TSFind.ToolTipText = "Search Invoice"
        'TSFindQS
        Me.TSFindQS.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSFindQS.Image = CType(resources.GetObject("TSFindQS.Image"), System.Drawing.Image)
        Me.TSFindQS.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSFindQS.Name = "TSFindQS"
        Me.TSFindQS.Size = New System.Drawing.Size(24, 24)
        Me.TSFindQS.Text = "Quick Search"
        Me.TSFindQS.ToolTipText = "Quick Invoice Search by Invoice Number or Work Order Number"
        'TSFindDetail
        Me.TSFindDetail.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSFindDetail.Image = CType(resources.GetObject("TSFindDetail.Image"), System.Drawing.Image)
        Me.TSFindDetail.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSFindDetail.Name = "TSFindDetail"
        Me.TSFindDetail.Size = New System.Drawing.Size(24, 24)
        Me.TSFindDetail.Text = "Search Detail"
        Me.TSFindDetail.ToolTipText = "Search Detail"
        'TSNew
        Me.TSNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSNew.Image = CType(resources.GetObject("TSNew.Image"), System.Drawing.Image)
        Me.TSNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSNew.Name = "TSNew"
        Me.TSNew.Size = New System.Drawing.Size(24, 24)
        Me.TSNew.Text = "New"
        Me.TSNew.ToolTipText = "New Invoice"
        'TSParts
        Me.TSParts.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSParts.Image = CType(resources.GetObject("TSParts.Image"), System.Drawing.Image)
        Me.TSParts.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSParts.Name = "TSParts"
        Me.TSParts.Size = New System.Drawing.Size(24, 24)
        Me.TSParts.Text = "Parts"
        Me.TSParts.ToolTipText = "Invoice Parts"
        'TSLabour
        Me.TSLabour.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSLabour.Image = CType(resources.GetObject("TSLabour.Image"), System.Drawing.Image)
        Me.TSLabour.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSLabour.Name = "TSLabour"
        Me.TSLabour.Size = New System.Drawing.Size(24, 24)
        Me.TSLabour.Text = "Labour"
        Me.TSLabour.ToolTipText = "Invoice Labour"
        'TSPartsPO
        Me.TSPartsPO.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSPartsPO.Image = CType(resources.GetObject("TSPartsPO.Image"), System.Drawing.Image)
        Me.TSPartsPO.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSPartsPO.Name = "TSPartsPO"
        Me.TSPartsPO.Size = New System.Drawing.Size(24, 24)
        Me.TSPartsPO.Text = "Part P/O"
        Me.TSPartsPO.ToolTipText = "Enter Parts Purchase Order"
        'TSPrevious
        Me.TSPrevious.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSPrevious.Image = CType(resources.GetObject("TSPrevious.Image"), System.Drawing.Image)
        Me.TSPrevious.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSPrevious.Name = "TSPrevious"
        Me.TSPrevious.Size = New System.Drawing.Size(24, 24)
        Me.TSPrevious.Text = "Previous"
        Me.TSPrevious.ToolTipText = "Move to Previous Invoice"
        'TSNext
        Me.TSNext.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSNext.Image = CType(resources.GetObject("TSNext.Image"), System.Drawing.Image)
        Me.TSNext.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSNext.Name = "TSNext"
        Me.TSNext.Size = New System.Drawing.Size(24, 24)
        Me.TSNext.Text = "Next"
        Me.TSNext.ToolTipText = "Move to Next Invoice"
        'TSNOTES
        Me.TSNOTES.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSNOTES.Image = CType(resources.GetObject("TSNOTES.Image"), System.Drawing.Image)
        Me.TSNOTES.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSNOTES.Name = "TSNOTES"
        Me.TSNOTES.Size = New System.Drawing.Size(24, 24)
        Me.TSNOTES.Text = "Notes"
        'TSSubLet
        Me.TSSubLet.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSSubLet.Image = CType(resources.GetObject("TSSubLet.Image"), System.Drawing.Image)
        Me.TSSubLet.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSSubLet.Name = "TSSubLet"
        Me.TSSubLet.Size = New System.Drawing.Size(24, 24)
        Me.TSSubLet.Text = "Sublet"
        Me.TSSubLet.ToolTipText = "Invoice Sublet Job Request"
        'TSClose
        Me.TSClose.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSClose.Image = CType(resources.GetObject("TSClose.Image"), System.Drawing.Image)
        Me.TSClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSClose.Name = "TSClose"
        Me.TSClose.Size = New System.Drawing.Size(24, 24)
        Me.TSClose.Text = "Post"
        Me.TSClose.ToolTipText = "Close and Post Invoice"
        'TSPrint
        Me.TSPrint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSPrint.Image = CType(resources.GetObject("TSPrint.Image"), System.Drawing.Image)
        Me.TSPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSPrint.Name = "TSPrint"
        Me.TSPrint.Size = New System.Drawing.Size(24, 24)
        Me.TSPrint.Text = "Print"
        Me.TSPrint.ToolTipText = "Print Invoice"
        'TSDiscount
        Me.TSDiscount.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSDiscount.Image = CType(resources.GetObject("TSDiscount.Image"), System.Drawing.Image)
        Me.TSDiscount.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSDiscount.Name = "TSDiscount"
        Me.TSDiscount.Size = New System.Drawing.Size(24, 24)
        Me.TSDiscount.Text = "Discount"
        Me.TSDiscount.ToolTipText = "Discount on Invoice"
        'TSReminder
        Me.TSReminder.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSReminder.Image = CType(resources.GetObject("TSReminder.Image"), System.Drawing.Image)
        Me.TSReminder.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSReminder.Name = "TSReminder"
        Me.TSReminder.Size = New System.Drawing.Size(24, 24)
        Me.TSReminder.Text = "Reminder"
        Me.TSReminder.ToolTipText = "Next Service Due Reminder"
        'TSSMSText
        Me.TSSMSText.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSSMSText.Image = CType(resources.GetObject("TSSMSText.Image"), System.Drawing.Image)
        Me.TSSMSText.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSSMSText.Name = "TSSMSText"
        Me.TSSMSText.Size = New System.Drawing.Size(24, 24)
        Me.TSSMSText.Text = "SMS Text"
        'TSExit
        Me.TSExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSExit.Image = CType(resources.GetObject("TSExit.Image"), System.Drawing.Image)
        Me.TSExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSExit.Name = "TSExit"
        Me.TSExit.Size = New System.Drawing.Size(24, 24)
        Me.TSExit.Text = "Exit"
        Me.TSExit.ToolTipText = "Close and Exit Invoice Screen"
        'GroupBox7
        Me.GroupBox7.BackColor = System.Drawing.Color.Gray
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox7, "Invoicing_Form_FrmInv.htm#FrmInv_GroupBox7")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox7, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox7.Location = New System.Drawing.Point(0, 54)
        Me.GroupBox7.Name = "GroupBox7"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox7, True)
        Me.GroupBox7.Size = New System.Drawing.Size(1215, 2)
        Me.GroupBox7.TabIndex = 249
        Me.GroupBox7.TabStop = False
        'MSInvMenu
        Me.MSInvMenu.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.MSInvMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuInvFind, Me.mnuInvNew, Me.mnuInvEdit, Me.mnuInvParts, Me.mnuInvLabour, Me.mnuInvPartPO, Me.mnuInvPrevious, Me.mnuInvNext, Me.mnuInvNotes, Me.mnuInvHours, Me.mnuInvSubLet, Me.mnuInvView, Me.mnuInvStatus, Me.mnuInvPrint, Me.mnuInvPayment, Me.mnuInvDeductible, Me.mnuInvAppointment, Me.mnuInvVehicle, Me.mnuInvSMSText, Me.mnuInvExit})
        Me.MSInvMenu.Location = New System.Drawing.Point(0, 0)
        Me.MSInvMenu.Name = "MSInvMenu"
        Me.MSInvMenu.Size = New System.Drawing.Size(1209, 24)
        Me.MSInvMenu.TabIndex = 250
        Me.MSInvMenu.Text = "MenuStrip1"
        'mnuInvFind
        Me.mnuInvFind.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuInvFindInvSch, Me.mnuInvFindQuickSearch, Me.mnuInvFindSearchByDetail, Me.ToolStripSeparator11, Me.mnuInvFindSearchByLabourCode, Me.mnuInvFindSearchByPartCode})
        Me.mnuInvFind.Name = "mnuInvFind"
        Me.mnuInvFind.Size = New System.Drawing.Size(42, 20)
        Me.mnuInvFind.Text = "&Find"
        Me.mnuInvFind.ToolTipText = "Search Previously created Invoices"
        'mnuInvFindInvSch
        Me.mnuInvFindInvSch.Name = "mnuInvFindInvSch"
        Me.mnuInvFindInvSch.Size = New System.Drawing.Size(317, 22)
        Me.mnuInvFindInvSch.Text = "&Search Invoice by Customer / Invoice Number"
        Me.mnuInvFindInvSch.ToolTipText = "Search Invoice by Customer and Invoice Number"
        'mnuInvFindQuickSearch
        Me.mnuInvFindQuickSearch.Name = "mnuInvFindQuickSearch"
        Me.mnuInvFindQuickSearch.Size = New System.Drawing.Size(317, 22)
        Me.mnuInvFindQuickSearch.Text = "&Quick Search"
        Me.mnuInvFindQuickSearch.ToolTipText = "Search Invoice by Invoice Number or Work Order Number"
        'mnuInvFindSearchByDetail
        Me.mnuInvFindSearchByDetail.Name = "mnuInvFindSearchByDetail"
        Me.mnuInvFindSearchByDetail.Size = New System.Drawing.Size(317, 22)
        Me.mnuInvFindSearchByDetail.Text = "Search &Detail Search of Invoice"
        Me.mnuInvFindSearchByDetail.ToolTipText = "Search Invoice by Vehicle Information"
        'ToolStripSeparator11
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(314, 6)
        'mnuInvFindSearchByLabourCode
        Me.mnuInvFindSearchByLabourCode.Name = "mnuInvFindSearchByLabourCode"
        Me.mnuInvFindSearchByLabourCode.Size = New System.Drawing.Size(317, 22)
        Me.mnuInvFindSearchByLabourCode.Text = "Search Invoice by &Labour Code"
        'mnuInvFindSearchByPartCode
        Me.mnuInvFindSearchByPartCode.Name = "mnuInvFindSearchByPartCode"
        Me.mnuInvFindSearchByPartCode.Size = New System.Drawing.Size(317, 22)
        Me.mnuInvFindSearchByPartCode.Text = "Search Invoice by &Part Code"
        'mnuInvNew
        Me.mnuInvNew.Name = "mnuInvNew"
        Me.mnuInvNew.Size = New System.Drawing.Size(43, 20)
        Me.mnuInvNew.Text = "&New"
        Me.mnuInvNew.ToolTipText = "Create A New Invoice"
        'mnuInvEdit
        Me.mnuInvEdit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuInvEditInvoiceHeader, Me.mnuInvEditInvoicePartsDetail, Me.mnuInvEditInvoiceLabourDetail, Me.ToolStripSeparator2, Me.mnuInvEditShopSupplies, Me.mnuInvEditDiscount, Me.ToolStripSeparator1, Me.mnuInvEditCustomer})
        Me.mnuInvEdit.Name = "mnuInvEdit"
        Me.mnuInvEdit.Size = New System.Drawing.Size(39, 20)
        Me.mnuInvEdit.Text = "&Edit"
        Me.mnuInvEdit.ToolTipText = "Edit (Change) Invoice"
        'mnuInvEditInvoiceHeader
        Me.mnuInvEditInvoiceHeader.Name = "mnuInvEditInvoiceHeader"
        Me.mnuInvEditInvoiceHeader.Size = New System.Drawing.Size(185, 22)
        Me.mnuInvEditInvoiceHeader.Text = "&Invoice Header"
        Me.mnuInvEditInvoiceHeader.ToolTipText = "Edit (Modify) Customer / Vehicle information on the Invoice"
        'mnuInvEditInvoicePartsDetail
        Me.mnuInvEditInvoicePartsDetail.Name = "mnuInvEditInvoicePartsDetail"
        Me.mnuInvEditInvoicePartsDetail.Size = New System.Drawing.Size(185, 22)
        Me.mnuInvEditInvoicePartsDetail.Text = "Invoice &Parts Detail"
        Me.mnuInvEditInvoicePartsDetail.ToolTipText = "Change (Modify) Invoiced Parts"
        'mnuInvEditInvoiceLabourDetail
        Me.mnuInvEditInvoiceLabourDetail.Name = "mnuInvEditInvoiceLabourDetail"
        Me.mnuInvEditInvoiceLabourDetail.Size = New System.Drawing.Size(185, 22)
        Me.mnuInvEditInvoiceLabourDetail.Text = "Invoice &Labour Detail"
        Me.mnuInvEditInvoiceLabourDetail.ToolTipText = "Change (Modify) Invoice Labour "
        'ToolStripSeparator2
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(182, 6)
        'mnuInvEditShopSupplies
        Me.mnuInvEditShopSupplies.Name = "mnuInvEditShopSupplies"
        Me.mnuInvEditShopSupplies.Size = New System.Drawing.Size(185, 22)
        Me.mnuInvEditShopSupplies.Text = "S&hop Supplies"
        Me.mnuInvEditShopSupplies.ToolTipText = "Manually Enter Shop Supplies amount"
        'mnuInvEditDiscount
        Me.mnuInvEditDiscount.Name = "mnuInvEditDiscount"
        Me.mnuInvEditDiscount.Size = New System.Drawing.Size(185, 22)
        Me.mnuInvEditDiscount.Text = "&Discount"
        Me.mnuInvEditDiscount.ToolTipText = "Enter Discount on the displayed Invoice"
        'ToolStripSeparator1
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(182, 6)
        'mnuInvEditCustomer
        Me.mnuInvEditCustomer.Name = "mnuInvEditCustomer"
        Me.mnuInvEditCustomer.Size = New System.Drawing.Size(185, 22)
        Me.mnuInvEditCustomer.Text = "&Customer"
        Me.mnuInvEditCustomer.ToolTipText = "Change (Modify) on account Customer Profile"
        'mnuInvParts
        Me.mnuInvParts.Name = "mnuInvParts"
        Me.mnuInvParts.Size = New System.Drawing.Size(45, 20)
        Me.mnuInvParts.Text = "&Parts"
        Me.mnuInvParts.ToolTipText = "Invoice Parts"
        'mnuInvLabour
        Me.mnuInvLabour.Name = "mnuInvLabour"
        Me.mnuInvLabour.Size = New System.Drawing.Size(56, 20)
        Me.mnuInvLabour.Text = "&Labour"
        Me.mnuInvLabour.ToolTipText = "Invoice Labour"
        'mnuInvPartPO
        Me.mnuInvPartPO.Name = "mnuInvPartPO"
        Me.mnuInvPartPO.Size = New System.Drawing.Size(69, 20)
        Me.mnuInvPartPO.Text = "P&arts P/O"
        'mnuInvPrevious
        Me.mnuInvPrevious.Name = "mnuInvPrevious"
        Me.mnuInvPrevious.Size = New System.Drawing.Size(64, 20)
        Me.mnuInvPrevious.Text = "Pre&vious"
        Me.mnuInvPrevious.ToolTipText = "Move to Previous Invoice"
        'mnuInvNext
        Me.mnuInvNext.Name = "mnuInvNext"
        Me.mnuInvNext.Size = New System.Drawing.Size(43, 20)
        Me.mnuInvNext.Text = "Nex&t"
        Me.mnuInvNext.ToolTipText = "Move to Next Invoice"
        'mnuInvNotes
        Me.mnuInvNotes.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuInvNotesEnterEditNotes, Me.mnuInvNotesDeleteNotes})
        Me.mnuInvNotes.Name = "mnuInvNotes"
        Me.mnuInvNotes.Size = New System.Drawing.Size(50, 20)
        Me.mnuInvNotes.Text = "N&otes"
        Me.mnuInvNotes.ToolTipText = "Notes to be attached to the Invoice"
        'mnuInvNotesEnterEditNotes
        Me.mnuInvNotesEnterEditNotes.Name = "mnuInvNotesEnterEditNotes"
        Me.mnuInvNotesEnterEditNotes.Size = New System.Drawing.Size(166, 22)
        Me.mnuInvNotesEnterEditNotes.Text = "Enter / &Edit Notes"
        Me.mnuInvNotesEnterEditNotes.ToolTipText = "Enter / Modify notes to be attached and printed to the displayed invoice"
        'mnuInvNotesDeleteNotes
        Me.mnuInvNotesDeleteNotes.Name = "mnuInvNotesDeleteNotes"
        Me.mnuInvNotesDeleteNotes.Size = New System.Drawing.Size(166, 22)
        Me.mnuInvNotesDeleteNotes.Text = "&Delete Notes"
        Me.mnuInvNotesDeleteNotes.ToolTipText = "Delete (Remove) Notes previously entered"
        'mnuInvHours
        Me.mnuInvHours.Name = "mnuInvHours"
        Me.mnuInvHours.Size = New System.Drawing.Size(51, 20)
        Me.mnuInvHours.Text = "&Hours"
        'mnuInvSubLet
        Me.mnuInvSubLet.Name = "mnuInvSubLet"
        Me.mnuInvSubLet.Overflow = System.Windows.Forms.ToolStripItemOverflow.AsNeeded
        Me.mnuInvSubLet.Size = New System.Drawing.Size(52, 20)
        Me.mnuInvSubLet.Text = "Su&blet"
        'mnuInvView
        Me.mnuInvView.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuInvViewInvoiceHeader, Me.mnuInvViewPartsDetail, Me.mnuInvViewLabourDetail, Me.mnuInvViewInvoiceNotes, Me.mnuInvViewWorkOrderDetail, Me.ToolStripSeparator3, Me.mnuInvViewCustomerInformation, Me.ToolStripSeparator4, Me.mnuInvViewVehicleInvoiceHistory})
        Me.mnuInvView.Name = "mnuInvView"
        Me.mnuInvView.Overflow = System.Windows.Forms.ToolStripItemOverflow.AsNeeded
        Me.mnuInvView.Size = New System.Drawing.Size(44, 20)
        Me.mnuInvView.Text = "&View"
        Me.mnuInvView.ToolTipText = "View Invoice and related links"
        'mnuInvViewInvoiceHeader
        Me.mnuInvViewInvoiceHeader.Name = "mnuInvViewInvoiceHeader"
        Me.mnuInvViewInvoiceHeader.Size = New System.Drawing.Size(194, 22)
        Me.mnuInvViewInvoiceHeader.Text = "Invoice &Header"
        Me.mnuInvViewInvoiceHeader.ToolTipText = "View Invoice Header (Customer and Vehicle information)"
        'mnuInvViewPartsDetail
        Me.mnuInvViewPartsDetail.Name = "mnuInvViewPartsDetail"
        Me.mnuInvViewPartsDetail.Size = New System.Drawing.Size(194, 22)
        Me.mnuInvViewPartsDetail.Text = "&Parts Detail"
        Me.mnuInvViewPartsDetail.ToolTipText = "View Invoice Parts detail"
        'mnuInvViewLabourDetail
        Me.mnuInvViewLabourDetail.Name = "mnuInvViewLabourDetail"
        Me.mnuInvViewLabourDetail.Size = New System.Drawing.Size(194, 22)
        Me.mnuInvViewLabourDetail.Text = "&Labour Detail"
        Me.mnuInvViewLabourDetail.ToolTipText = "View Invoice Labour Detail"
        'mnuInvViewInvoiceNotes
        Me.mnuInvViewInvoiceNotes.Name = "mnuInvViewInvoiceNotes"
        Me.mnuInvViewInvoiceNotes.Size = New System.Drawing.Size(194, 22)
        Me.mnuInvViewInvoiceNotes.Text = "Invoice &Notes"
        Me.mnuInvViewInvoiceNotes.ToolTipText = "View Invoice Notes"
        'mnuInvViewWorkOrderDetail
        Me.mnuInvViewWorkOrderDetail.Name = "mnuInvViewWorkOrderDetail"
        Me.mnuInvViewWorkOrderDetail.Size = New System.Drawing.Size(194, 22)
        Me.mnuInvViewWorkOrderDetail.Text = "&Work Order Detail"
        Me.mnuInvViewWorkOrderDetail.ToolTipText = "View Work Order Detail attached to the displayed Invoice"
        'ToolStripSeparator3
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(191, 6)
        'mnuInvViewCustomerInformation
        Me.mnuInvViewCustomerInformation.Name = "mnuInvViewCustomerInformation"
        Me.mnuInvViewCustomerInformation.Size = New System.Drawing.Size(194, 22)
        Me.mnuInvViewCustomerInformation.Text = "&Customer Information"
        Me.mnuInvViewCustomerInformation.ToolTipText = "View Customer Profile"
        'ToolStripSeparator4
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(191, 6)
        'mnuInvViewVehicleInvoiceHistory
        Me.mnuInvViewVehicleInvoiceHistory.Name = "mnuInvViewVehicleInvoiceHistory"
        Me.mnuInvViewVehicleInvoiceHistory.Size = New System.Drawing.Size(194, 22)
        Me.mnuInvViewVehicleInvoiceHistory.Text = "Vehic&le Invoice History"
        Me.mnuInvViewVehicleInvoiceHistory.ToolTipText = "View Vehicle Invoice history on Displayed Invoice "
        'mnuInvStatus
        Me.mnuInvStatus.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuInvStatusCloseDisplayedInvoice, Me.mnuInvStatusReOpenClosedInvoice, Me.ToolStripSeparator5, Me.mnuInvStatusVOIDInvoiceDisplayed, Me.ToolStripSeparator6, Me.mnuInvStatusMarkRemoveInvoiseDisplayedAsBadDebt})
        Me.mnuInvStatus.Name = "mnuInvStatus"
        Me.mnuInvStatus.Overflow = System.Windows.Forms.ToolStripItemOverflow.AsNeeded
        Me.mnuInvStatus.Size = New System.Drawing.Size(51, 20)
        Me.mnuInvStatus.Text = "Stat&us"
        Me.mnuInvStatus.ToolTipText = "Invoice Status (Open, Closed, Void, Bad Debt)"
        'mnuInvStatusCloseDisplayedInvoice
        Me.mnuInvStatusCloseDisplayedInvoice.Name = "mnuInvStatusCloseDisplayedInvoice"
        Me.mnuInvStatusCloseDisplayedInvoice.Size = New System.Drawing.Size(309, 22)
        Me.mnuInvStatusCloseDisplayedInvoice.Text = "Close &Displayed Invoice"
        Me.mnuInvStatusCloseDisplayedInvoice.ToolTipText = "Close (Post) Invoice so no additions or changes will be allowed"
        'mnuInvStatusReOpenClosedInvoice
        Me.mnuInvStatusReOpenClosedInvoice.Name = "mnuInvStatusReOpenClosedInvoice"
        Me.mnuInvStatusReOpenClosedInvoice.Size = New System.Drawing.Size(309, 22)
        Me.mnuInvStatusReOpenClosedInvoice.Text = "&Re-Open Closed Invoice"
        Me.mnuInvStatusReOpenClosedInvoice.ToolTipText = "Re-Open Invoice to modify/ change invoice data"
        'ToolStripSeparator5
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(306, 6)
        'mnuInvStatusVOIDInvoiceDisplayed
        Me.mnuInvStatusVOIDInvoiceDisplayed.Name = "mnuInvStatusVOIDInvoiceDisplayed"
        Me.mnuInvStatusVOIDInvoiceDisplayed.Size = New System.Drawing.Size(309, 22)
        Me.mnuInvStatusVOIDInvoiceDisplayed.Text = "&VOID Invoice Displayed"
        Me.mnuInvStatusVOIDInvoiceDisplayed.ToolTipText = "Mark Invoice as VOID - Once marked as Void Invoice # cannot be used again"
        'ToolStripSeparator6
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(306, 6)
        'mnuInvStatusMarkRemoveInvoiseDisplayedAsBadDebt
        Me.mnuInvStatusMarkRemoveInvoiseDisplayedAsBadDebt.Name = "mnuInvStatusMarkRemoveInvoiseDisplayedAsBadDebt"
        Me.mnuInvStatusMarkRemoveInvoiseDisplayedAsBadDebt.Size = New System.Drawing.Size(309, 22)
        Me.mnuInvStatusMarkRemoveInvoiseDisplayedAsBadDebt.Text = "&Mark/Remove Invoice Displayed as Bad Debt"
        Me.mnuInvStatusMarkRemoveInvoiseDisplayedAsBadDebt.ToolTipText = "Mark/Remove displayed Invoice as Bad Debt"
        'mnuInvPrint
        Me.mnuInvPrint.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuInvPrintInvoice, Me.mnuInvPrintWorkOrder, Me.ToolStripSeparator12, Me.mnuInvPrintAddressOnEnvelope, Me.ToolStripSeparator14, Me.mnuInvPrintAllOutstanding})
        Me.mnuInvPrint.Name = "mnuInvPrint"
        Me.mnuInvPrint.Overflow = System.Windows.Forms.ToolStripItemOverflow.AsNeeded
        Me.mnuInvPrint.Size = New System.Drawing.Size(44, 20)
        Me.mnuInvPrint.Text = "P&rint"
        Me.mnuInvPrint.ToolTipText = "Print Invoice / Envelopes"
        'mnuInvPrintInvoice
        Me.mnuInvPrintInvoice.Name = "mnuInvPrintInvoice"
        Me.mnuInvPrintInvoice.Size = New System.Drawing.Size(416, 22)
        Me.mnuInvPrintInvoice.Text = "&Invoice"
        Me.mnuInvPrintInvoice.ToolTipText = "Print Invoice Displayed"
        'mnuInvPrintWorkOrder
        Me.mnuInvPrintWorkOrder.Name = "mnuInvPrintWorkOrder"
        Me.mnuInvPrintWorkOrder.Size = New System.Drawing.Size(416, 22)
        Me.mnuInvPrintWorkOrder.Text = "&Work Order"
        'ToolStripSeparator12
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(413, 6)
        'mnuInvPrintAddressOnEnvelope
        Me.mnuInvPrintAddressOnEnvelope.Name = "mnuInvPrintAddressOnEnvelope"
        Me.mnuInvPrintAddressOnEnvelope.Size = New System.Drawing.Size(416, 22)
        Me.mnuInvPrintAddressOnEnvelope.Text = "&Address on Envelope"
        Me.mnuInvPrintAddressOnEnvelope.ToolTipText = "Print Customer address displayed  on Envelope"
        'ToolStripSeparator14
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(413, 6)
        'mnuInvPrintAllOutstanding
        Me.mnuInvPrintAllOutstanding.Name = "mnuInvPrintAllOutstanding"
        Me.mnuInvPrintAllOutstanding.Size = New System.Drawing.Size(416, 22)
        Me.mnuInvPrintAllOutstanding.Text = "Print All &Outstanding Invoice of On Account Customer Displayed"
        'mnuInvPayment
        Me.mnuInvPayment.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuInvPaymentOnAccountCustomers, Me.mnuInvPaymentCashCustomers, Me.ToolStripSeparator7, Me.mnuInvPaymentAllTransactions, Me.ToolStripSeparator8, Me.mnuInvPaymentCustomerTotalOutstanding, Me.ToolStripSeparator13, Me.mnuInvPaymentCustomerTotalCostMargin})
        Me.mnuInvPayment.Name = "mnuInvPayment"
        Me.mnuInvPayment.Overflow = System.Windows.Forms.ToolStripItemOverflow.AsNeeded
        Me.mnuInvPayment.Size = New System.Drawing.Size(66, 20)
        Me.mnuInvPayment.Text = "Pa&yment"
        Me.mnuInvPayment.ToolTipText = "Payment (Receipts) on Invoice Displayed"
        'mnuInvPaymentOnAccountCustomers
        Me.mnuInvPaymentOnAccountCustomers.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuInvPaymentOnAccountPaymentOnInvoice, Me.ToolStripSeparator17, Me.mnuInvPaymentOnAccountReceipts, Me.ToolStripSeparator16, Me.mnuInvPaymentOnAccountOverdueChargesApply, Me.ToolStripSeparator15, Me.mnuInvPaymentOnAccountCCForm})
        Me.mnuInvPaymentOnAccountCustomers.Name = "mnuInvPaymentOnAccountCustomers"
        Me.mnuInvPaymentOnAccountCustomers.Size = New System.Drawing.Size(310, 22)
        Me.mnuInvPaymentOnAccountCustomers.Text = "&On Account Customers"
        Me.mnuInvPaymentOnAccountCustomers.ToolTipText = "Applies to On-Account Customers "
        'mnuInvPaymentOnAccountPaymentOnInvoice
        Me.mnuInvPaymentOnAccountPaymentOnInvoice.Name = "mnuInvPaymentOnAccountPaymentOnInvoice"
        Me.mnuInvPaymentOnAccountPaymentOnInvoice.Size = New System.Drawing.Size(268, 22)
        Me.mnuInvPaymentOnAccountPaymentOnInvoice.Text = "Enter Payment on &Invoice Displayed"
        Me.mnuInvPaymentOnAccountPaymentOnInvoice.ToolTipText = "Enter payment (Receipt) on Invoice Displayed"
        'ToolStripSeparator17
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(265, 6)
        'mnuInvPaymentOnAccountReceipts
        Me.mnuInvPaymentOnAccountReceipts.Name = "mnuInvPaymentOnAccountReceipts"
        Me.mnuInvPaymentOnAccountReceipts.Size = New System.Drawing.Size(268, 22)
        Me.mnuInvPaymentOnAccountReceipts.Text = "Enter &Receipts - Payments"
        'ToolStripSeparator16
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(265, 6)
        'mnuInvPaymentOnAccountOverdueChargesApply
        Me.mnuInvPaymentOnAccountOverdueChargesApply.Name = "mnuInvPaymentOnAccountOverdueChargesApply"
        Me.mnuInvPaymentOnAccountOverdueChargesApply.Size = New System.Drawing.Size(268, 22)
        Me.mnuInvPaymentOnAccountOverdueChargesApply.Text = "&Overdue Charges (Apply Interest)"
        Me.mnuInvPaymentOnAccountOverdueChargesApply.ToolTipText = "Apply Overdue charges (Interest charges) on Invoice Displayed"
        'ToolStripSeparator15
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(265, 6)
        'mnuInvPaymentOnAccountCCForm
        Me.mnuInvPaymentOnAccountCCForm.Name = "mnuInvPaymentOnAccountCCForm"
        Me.mnuInvPaymentOnAccountCCForm.Size = New System.Drawing.Size(268, 22)
        Me.mnuInvPaymentOnAccountCCForm.Text = "Print &Credit Card Authorization Form"
        'mnuInvPaymentCashCustomers
        Me.mnuInvPaymentCashCustomers.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuInvPaymentCashCustomersPayment, Me.mnuInvPaymentCashCustomersReversePayment})
        Me.mnuInvPaymentCashCustomers.Name = "mnuInvPaymentCashCustomers"
        Me.mnuInvPaymentCashCustomers.Size = New System.Drawing.Size(310, 22)
        Me.mnuInvPaymentCashCustomers.Text = "&Cash Customers"
        Me.mnuInvPaymentCashCustomers.ToolTipText = "Cash Customer (One-Time)"
        'mnuInvPaymentCashCustomersPayment
        Me.mnuInvPaymentCashCustomersPayment.Name = "mnuInvPaymentCashCustomersPayment"
        Me.mnuInvPaymentCashCustomersPayment.Size = New System.Drawing.Size(263, 22)
        Me.mnuInvPaymentCashCustomersPayment.Text = "Enter Payment on &Invoice Displayed"
        Me.mnuInvPaymentCashCustomersPayment.ToolTipText = "Receive Payment on Invoice Displayed"
        'mnuInvPaymentCashCustomersReversePayment
        Me.mnuInvPaymentCashCustomersReversePayment.Name = "mnuInvPaymentCashCustomersReversePayment"
        Me.mnuInvPaymentCashCustomersReversePayment.Size = New System.Drawing.Size(263, 22)
        Me.mnuInvPaymentCashCustomersReversePayment.Text = "&Reverse Payment on Invoice"
        Me.mnuInvPaymentCashCustomersReversePayment.ToolTipText = "Reverse payment on Invoice Displayed"
        'ToolStripSeparator7
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(307, 6)
        'mnuInvPaymentAllTransactions
        Me.mnuInvPaymentAllTransactions.Name = "mnuInvPaymentAllTransactions"
        Me.mnuInvPaymentAllTransactions.Size = New System.Drawing.Size(310, 22)
        Me.mnuInvPaymentAllTransactions.Text = "Display All &Transactions on Invoice"
        Me.mnuInvPaymentAllTransactions.ToolTipText = "Display Invoice Postings and paymnets received transactions"
        'ToolStripSeparator8
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(307, 6)
        'mnuInvPaymentCustomerTotalOutstanding
        Me.mnuInvPaymentCustomerTotalOutstanding.Name = "mnuInvPaymentCustomerTotalOutstanding"
        Me.mnuInvPaymentCustomerTotalOutstanding.Size = New System.Drawing.Size(310, 22)
        Me.mnuInvPaymentCustomerTotalOutstanding.Text = "Display Customer Total O&utstanding Balance"
        Me.mnuInvPaymentCustomerTotalOutstanding.ToolTipText = "Display outstanding Balance on all invoices for Customer - On-Account Customers o" & _
            "nly"
        'ToolStripSeparator13
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(307, 6)
        'mnuInvPaymentCustomerTotalCostMargin
        Me.mnuInvPaymentCustomerTotalCostMargin.Name = "mnuInvPaymentCustomerTotalCostMargin"
        Me.mnuInvPaymentCustomerTotalCostMargin.Size = New System.Drawing.Size(310, 22)
        Me.mnuInvPaymentCustomerTotalCostMargin.Text = "Display In&voice Cost/Sales Breakdown "
        'mnuInvDeductible
        Me.mnuInvDeductible.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuInvDeductibleInsured, Me.ToolStripSeparator9, Me.mnuInvDeductiblePayment, Me.ToolStripSeparator10, Me.mnuInvDeductiblePrintDeductibleInvoice})
        Me.mnuInvDeductible.Name = "mnuInvDeductible"
        Me.mnuInvDeductible.Overflow = System.Windows.Forms.ToolStripItemOverflow.AsNeeded
        Me.mnuInvDeductible.Size = New System.Drawing.Size(76, 20)
        Me.mnuInvDeductible.Text = "&Deductible"
        Me.mnuInvDeductible.ToolTipText = "Applies to Insurance Claim Invoices only"
        'mnuInvDeductibleInsured
        Me.mnuInvDeductibleInsured.Name = "mnuInvDeductibleInsured"
        Me.mnuInvDeductibleInsured.Size = New System.Drawing.Size(265, 22)
        Me.mnuInvDeductibleInsured.Text = "Deductible and  Insured Information"
        Me.mnuInvDeductibleInsured.ToolTipText = "Enter deductible amount and Insured information"
        'ToolStripSeparator9
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(262, 6)
        'mnuInvDeductiblePayment
        Me.mnuInvDeductiblePayment.Name = "mnuInvDeductiblePayment"
        Me.mnuInvDeductiblePayment.Size = New System.Drawing.Size(265, 22)
        Me.mnuInvDeductiblePayment.Text = "Deductible &Payment"
        Me.mnuInvDeductiblePayment.ToolTipText = "Receive Deductible payment from the Insured"
        'ToolStripSeparator10
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(262, 6)
        'mnuInvDeductiblePrintDeductibleInvoice
        Me.mnuInvDeductiblePrintDeductibleInvoice.Name = "mnuInvDeductiblePrintDeductibleInvoice"
        Me.mnuInvDeductiblePrintDeductibleInvoice.Size = New System.Drawing.Size(265, 22)
        Me.mnuInvDeductiblePrintDeductibleInvoice.Text = "Print &Deductible Invoice"
        Me.mnuInvDeductiblePrintDeductibleInvoice.ToolTipText = "Print Deductible Invoice"
        'mnuInvAppointment
        Me.mnuInvAppointment.Name = "mnuInvAppointment"
        Me.mnuInvAppointment.Overflow = System.Windows.Forms.ToolStripItemOverflow.AsNeeded
        Me.mnuInvAppointment.Size = New System.Drawing.Size(90, 20)
        Me.mnuInvAppointment.Text = "Appoint&ment"
        'mnuInvVehicle
        Me.mnuInvVehicle.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuInvVehicleLienHolders, Me.ToolStripSeparator18, Me.mnuInvVehicleReminder, Me.ToolStripSeparator19, Me.mnuInvVehicleDocuments})
        Me.mnuInvVehicle.Name = "mnuInvVehicle"
        Me.mnuInvVehicle.Overflow = System.Windows.Forms.ToolStripItemOverflow.AsNeeded
        Me.mnuInvVehicle.Size = New System.Drawing.Size(57, 20)
        Me.mnuInvVehicle.Text = "&Vehicle"
        'mnuInvVehicleLienHolders
        Me.mnuInvVehicleLienHolders.Name = "mnuInvVehicleLienHolders"
        Me.mnuInvVehicleLienHolders.Size = New System.Drawing.Size(140, 22)
        Me.mnuInvVehicleLienHolders.Text = "&Lien Holders"
        'ToolStripSeparator18
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(137, 6)
        'mnuInvVehicleReminder
        Me.mnuInvVehicleReminder.Name = "mnuInvVehicleReminder"
        Me.mnuInvVehicleReminder.Size = New System.Drawing.Size(140, 22)
        Me.mnuInvVehicleReminder.Text = "&Reminder"
        'ToolStripSeparator19
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(137, 6)
        'mnuInvVehicleDocuments
        Me.mnuInvVehicleDocuments.Name = "mnuInvVehicleDocuments"
        Me.mnuInvVehicleDocuments.Size = New System.Drawing.Size(140, 22)
        Me.mnuInvVehicleDocuments.Text = "&Documents"
        'mnuInvSMSText
        Me.mnuInvSMSText.Name = "mnuInvSMSText"
        Me.mnuInvSMSText.Size = New System.Drawing.Size(67, 20)
        Me.mnuInvSMSText.Text = "&SMS Text"
        'mnuInvExit
        Me.mnuInvExit.Name = "mnuInvExit"
        Me.mnuInvExit.Overflow = System.Windows.Forms.ToolStripItemOverflow.AsNeeded
        Me.mnuInvExit.Size = New System.Drawing.Size(37, 20)
        Me.mnuInvExit.Text = "E&xit"
        Me.mnuInvExit.ToolTipText = "Cloase and Exit Invoice Screen"
        'lblWarrantyDate
        Me.lblWarrantyDate.BackColor = System.Drawing.Color.White
        Me.lblWarrantyDate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblWarrantyDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWarrantyDate.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblWarrantyDate, "Invoicing_Form_FrmInv.htm#FrmInv_lblWarrantyDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblWarrantyDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblWarrantyDate.Location = New System.Drawing.Point(897, 425)
        Me.lblWarrantyDate.Name = "lblWarrantyDate"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblWarrantyDate, True)
        Me.lblWarrantyDate.Size = New System.Drawing.Size(122, 18)
        Me.lblWarrantyDate.TabIndex = 252
        Me.lblWarrantyDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label38
        Me.Label38.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label38, "Invoicing_Form_FrmInv.htm#FrmInv_Label38")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label38, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label38.Location = New System.Drawing.Point(742, 425)
        Me.Label38.Name = "Label38"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label38, True)
        Me.Label38.Size = New System.Drawing.Size(152, 18)
        Me.Label38.TabIndex = 251
        Me.Label38.Text = "Warranty Expiry Date:"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblFleet
        Me.lblFleet.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblFleet.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFleet.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFleet.ForeColor = System.Drawing.Color.Blue
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblFleet, "Invoicing_Form_FrmInv.htm#FrmInv_lblFleet")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblFleet, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblFleet.Location = New System.Drawing.Point(551, 199)
        Me.lblFleet.Name = "lblFleet"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblFleet, True)
        Me.lblFleet.Size = New System.Drawing.Size(152, 19)
        Me.lblFleet.TabIndex = 279
        Me.lblFleet.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'llEMail
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.llEMail, "Invoicing_Form_FrmInv.htm#FrmInv_llEMail")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.llEMail, System.Windows.Forms.HelpNavigator.Topic)
        Me.llEMail.Location = New System.Drawing.Point(678, 59)
        Me.llEMail.Name = "llEMail"
        Me.SyraLioHelpProvider.SetShowHelp(Me.llEMail, True)
        Me.llEMail.Size = New System.Drawing.Size(368, 18)
        Me.llEMail.TabIndex = 280
        Me.llEMail.TabStop = True
        Me.llEMail.Text = "E-Mail"
        'Label37
        Me.Label37.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label37, "Invoicing_Form_FrmInv.htm#FrmInv_Label37")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label37, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label37.Location = New System.Drawing.Point(323, 428)
        Me.Label37.Name = "Label37"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label37, True)
        Me.Label37.Size = New System.Drawing.Size(104, 20)
        Me.Label37.TabIndex = 281
        Me.Label37.Text = "Engine Serial #:"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblEngineSerial
        Me.lblEngineSerial.BackColor = System.Drawing.Color.White
        Me.lblEngineSerial.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblEngineSerial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEngineSerial.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblEngineSerial, "Invoicing_Form_FrmInv.htm#FrmInv_lblEngineSerial")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblEngineSerial, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblEngineSerial.Location = New System.Drawing.Point(428, 428)
        Me.lblEngineSerial.Name = "lblEngineSerial"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblEngineSerial, True)
        Me.lblEngineSerial.Size = New System.Drawing.Size(227, 20)
        Me.lblEngineSerial.TabIndex = 282
        Me.lblEngineSerial.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblEngineSerial.UseMnemonic = False
        'Label39
        Me.Label39.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label39, "Invoicing_Form_FrmInv.htm#FrmInv_Label39")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label39, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label39.Location = New System.Drawing.Point(352, 334)
        Me.Label39.Name = "Label39"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label39, True)
        Me.Label39.Size = New System.Drawing.Size(75, 19)
        Me.Label39.TabIndex = 283
        Me.Label39.Text = "Body Style:"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblBodyStyle
        Me.lblBodyStyle.BackColor = System.Drawing.Color.White
        Me.lblBodyStyle.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBodyStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBodyStyle.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblBodyStyle, "Invoicing_Form_FrmInv.htm#FrmInv_lblBodyStyle")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblBodyStyle, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblBodyStyle.Location = New System.Drawing.Point(428, 334)
        Me.lblBodyStyle.Name = "lblBodyStyle"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblBodyStyle, True)
        Me.lblBodyStyle.Size = New System.Drawing.Size(258, 19)
        Me.lblBodyStyle.TabIndex = 284
        Me.lblBodyStyle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblBodyStyle.UseMnemonic = False
        'SyraLioHelpProvider
        Me.SyraLioHelpProvider.HelpNamespace = "Invoicing.chm"
        'Label40
        Me.Label40.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label40, "Invoicing_Form_FrmInv.htm#FrmInv_Label19")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label40, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label40.Location = New System.Drawing.Point(290, 403)
        Me.Label40.Name = "Label40"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label40, True)
        Me.Label40.Size = New System.Drawing.Size(137, 18)
        Me.Label40.TabIndex = 285
        Me.Label40.Text = "Decal Confirmation #:"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblConf
        Me.lblConf.BackColor = System.Drawing.Color.White
        Me.lblConf.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblConf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConf.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblConf, "Invoicing_Form_FrmInv.htm#FrmInv_lblDecal")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblConf, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblConf.Location = New System.Drawing.Point(428, 403)
        Me.lblConf.Name = "lblConf"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblConf, True)
        Me.lblConf.Size = New System.Drawing.Size(227, 18)
        Me.lblConf.TabIndex = 286
        Me.lblConf.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lblCustBal
        Me.lblCustBal.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblCustBal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCustBal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustBal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblCustBal, "Invoicing_Form_FrmInv.htm#FrmInv_lblDueDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblCustBal, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblCustBal.Location = New System.Drawing.Point(267, 657)
        Me.lblCustBal.Name = "lblCustBal"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblCustBal, True)
        Me.lblCustBal.Size = New System.Drawing.Size(638, 19)
        Me.lblCustBal.TabIndex = 287
        Me.lblCustBal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'lblChg
        Me.lblChg.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblChg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblChg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChg.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblChg, "Invoicing_Form_FrmInv.htm#FrmInv_lblInvDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblChg, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblChg.Location = New System.Drawing.Point(793, 454)
        Me.lblChg.Name = "lblChg"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblChg, True)
        Me.lblChg.Size = New System.Drawing.Size(370, 19)
        Me.lblChg.TabIndex = 409
        Me.lblChg.Text = "Updated by:"
        Me.lblChg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'lblCustRef
        Me.lblCustRef.BackColor = System.Drawing.Color.White
        Me.lblCustRef.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCustRef.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustRef.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblCustRef, "Invoicing_Form_FrmInv.htm#FrmInv_lblWarrantyDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblCustRef, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblCustRef.Location = New System.Drawing.Point(564, 244)
        Me.lblCustRef.Name = "lblCustRef"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblCustRef, True)
        Me.lblCustRef.Size = New System.Drawing.Size(176, 18)
        Me.lblCustRef.TabIndex = 411
        Me.lblCustRef.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label44
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label44, "Invoicing_Form_FrmInv.htm#FrmInv_Label38")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label44, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label44.Location = New System.Drawing.Point(441, 244)
        Me.Label44.Name = "Label44"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label44, True)
        Me.Label44.Size = New System.Drawing.Size(119, 18)
        Me.Label44.TabIndex = 410
        Me.Label44.Text = "Customer Reference:"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblGlCode
        Me.lblGlCode.BackColor = System.Drawing.Color.White
        Me.lblGlCode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblGlCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGlCode.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblGlCode, "Invoicing_Form_FrmWO.htm#FrmWO_lblMVDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblGlCode, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblGlCode.Location = New System.Drawing.Point(897, 403)
        Me.lblGlCode.Name = "lblGlCode"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblGlCode, True)
        Me.lblGlCode.Size = New System.Drawing.Size(122, 18)
        Me.lblGlCode.TabIndex = 418
        Me.lblGlCode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label43
        Me.Label43.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label43, "")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label43, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label43.Location = New System.Drawing.Point(742, 403)
        Me.Label43.Name = "Label43"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label43, True)
        Me.Label43.Size = New System.Drawing.Size(152, 18)
        Me.Label43.TabIndex = 417
        Me.Label43.Text = "GL Code:"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblCostCenter
        Me.lblCostCenter.BackColor = System.Drawing.Color.White
        Me.lblCostCenter.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCostCenter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCostCenter.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblCostCenter, "Invoicing_Form_FrmInv.htm#FrmInv_lblWarrantyDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblCostCenter, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblCostCenter.Location = New System.Drawing.Point(1007, 483)
        Me.lblCostCenter.Name = "lblCostCenter"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblCostCenter, True)
        Me.lblCostCenter.Size = New System.Drawing.Size(107, 18)
        Me.lblCostCenter.TabIndex = 420
        Me.lblCostCenter.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label45
        Me.Label45.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label45, "Invoicing_Form_FrmInv.htm#FrmInv_Label38")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label45, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label45.Location = New System.Drawing.Point(888, 483)
        Me.Label45.Name = "Label45"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label45, True)
        Me.Label45.Size = New System.Drawing.Size(118, 18)
        Me.Label45.TabIndex = 419
        Me.Label45.Text = "Cost Center:"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label41
        Me.Label41.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(885, 578)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(140, 18)
        Me.Label41.TabIndex = 408
        Me.Label41.Text = "Credit Note:"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblCredit
        Me.lblCredit.BackColor = System.Drawing.Color.White
        Me.lblCredit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCredit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCredit.ForeColor = System.Drawing.Color.Black
        Me.lblCredit.Location = New System.Drawing.Point(1026, 578)
        Me.lblCredit.Name = "lblCredit"
        Me.lblCredit.Size = New System.Drawing.Size(137, 18)
        Me.lblCredit.TabIndex = 407
        Me.lblCredit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label42
        Me.Label42.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(885, 556)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(140, 18)
        Me.Label42.TabIndex = 406
        Me.Label42.Text = "Debit Note:"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblDebit
        Me.lblDebit.BackColor = System.Drawing.Color.White
        Me.lblDebit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDebit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDebit.ForeColor = System.Drawing.Color.Black
        Me.lblDebit.Location = New System.Drawing.Point(1026, 556)
        Me.lblDebit.Name = "lblDebit"
        Me.lblDebit.Size = New System.Drawing.Size(137, 18)
        Me.lblDebit.TabIndex = 405
        Me.lblDebit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'C1SLight
        Me.C1SLight.SetAutoResize(Me, True)
        'FrmInv
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(1209, 685)
        Me.Controls.Add(Me.lblCostCenter)
        Me.Controls.Add(Me.Label45)
        Me.Controls.Add(Me.lblGlCode)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.lblCustRef)
        Me.Controls.Add(Me.Label44)
        Me.Controls.Add(Me.lblChg)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.lblCredit)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.lblDebit)
        Me.Controls.Add(Me.lblCustBal)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.lblConf)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.lblBodyStyle)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.lblEngineSerial)
        Me.Controls.Add(Me.llEMail)
        Me.Controls.Add(Me.lblFleet)
        Me.Controls.Add(Me.lblWarrantyDate)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.MSInvMenu)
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
        Me.Controls.Add(Me.ChkSupYn)
        Me.Controls.Add(Me.lblDueDate)
        Me.Controls.Add(Me.ChkAcct)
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
        Me.Controls.Add(Me.lblBadDebt)
        Me.Controls.Add(Me.lblSubTot)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.lblMech)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.lblDisCount)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblSupplies)
        Me.Controls.Add(Me.lblVoid)
        Me.Controls.Add(Me.lblLabourCap)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.lblLabour)
        Me.Controls.Add(Me.lblPhoneCap)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.lblFaxCap)
        Me.Controls.Add(Me.lblInvDate)
        Me.Controls.Add(Me.lblParts)
        Me.Controls.Add(Me.lblInvoice)
        Me.Controls.Add(Me.lblOutStand)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.lblPosted)
        Me.Controls.Add(Me.lblTotal)
        Me.Controls.Add(Me.lblCust_Id)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lblContact)
        Me.Controls.Add(Me.ChkChgPst)
        Me.Controls.Add(Me.lblCompany)
        Me.Controls.Add(Me.lblAddr1)
        Me.Controls.Add(Me.lblAddr2)
        Me.Controls.Add(Me.lblCity)
        Me.Controls.Add(Me.lblProvince)
        Me.Controls.Add(Me.lblPhone)
        Me.Controls.Add(Me.lblRemarks)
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
        Me.SyraLioHelpProvider.SetHelpKeyword(Me, "Invoicing_Form_FrmInv.htm")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MSInvMenu
        Me.Name = "FrmInv"
        Me.SyraLioHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Invoice"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MSInvMenu.ResumeLayout(False)
        Me.MSInvMenu.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
