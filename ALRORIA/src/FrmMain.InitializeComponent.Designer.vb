Partial Class FrmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMain))
        Me.StatBar = New System.Windows.Forms.StatusBar()
        Me.StatBarPan1 = New System.Windows.Forms.StatusBarPanel()
        Me.StatBarPan2 = New System.Windows.Forms.StatusBarPanel()
        Me.MSMainMenu = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileOpenExisting = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileCreateNew = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFileReIndex = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFileBackup = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFileExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAppointments = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWorkOrder = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInvoicing = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCustomer = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuParts = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPartsInventory = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator23 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuPartsPO = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPartsReceiveInAdj = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator37 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuPartsCategory = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator24 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuPartsReturnsCore = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator27 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuPartsInventoryZero = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator28 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuPartsInventoryInActive = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReciepts = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReceiptsApplyPayments = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuReceiptsDBCR = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuReceiptsRevPayment = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMVDecal = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDecalPurchase = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator31 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuDecalAssignDecal = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator30 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuDecaltoExpire = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator49 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuDecalExpiryRange = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTables = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTablesCustomer = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTablesPartsInventory = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTablesLabourRates = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuTablesVendor = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuTablesPaymentType = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator42 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuTablesEmployee = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator45 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuTablesGLCode = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator47 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuTablesVehicleMake = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator48 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuTablesCellProvider = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTablesTxtMessages = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrintInvoice = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReports = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsStatements = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsInvListClosed = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsInvListClosedInvNum = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsInvoiceListOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsInvoiceListDueDate = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsInvoiceListByCustomerUnit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsInvoiceListByGLCode = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsInvoicePaidListByCustomer = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator33 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuReportsAgedAr = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator26 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuReportsSalesSummary = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsOutInvoicebyCust = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsOutStandingbyCust = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsCashCustomerSalesOutstanding = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsBadDebtListbyCust = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuReportsHoursList = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsHoursCost = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator43 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuReportsSubLetJobs = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsInvoiceCostProfit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuReportsSalesSummaryTaxes = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator44 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuReportsRecieptsList = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsReceiptsSummary = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsDeposits = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator41 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuReportsInvLabCode = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator34 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuReportsWorkOrder = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsWorkOrderList = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsWorkOrderDetailList = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsQWOList = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuReportsTablesList = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsTableCustomer = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsTableLabour = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsTableVendor = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.PartsReportsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsPartsInventory = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsPartsPurchasebyVendor = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsPartsTransaction = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsPartsCategory = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsPartsLocation = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator38 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuReportsPartsReorderList = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsPartsCostList = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsPartsSalesList = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuReportsPartsPOList = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator25 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuReportsPartsCoreList = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsPartsCoreTrans = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsPartsOutstandingCore = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuReportsDecal = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsMVExpiry = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsDecalInspection = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsDecalExpiryFromVehicle = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator32 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuReportsVehicleLeinHolders = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator39 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuReportsScheduleMaint = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuReportsMisc = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsMiscLetterHead = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsMiscFaxCover = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPayables = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPayablesInvoices = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPayablesPayments = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuPayablesType = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuPayablesReverse = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuPayablesReports = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPayablesReportsOutstandingList = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPayablesReportsOutDueList = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPayablesReportListbyInvDate = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPayablesReportsListbyAcctype = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPayablesReportsPaidList = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGlobal = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGlobalChangeCustCode = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGlobalChangePartsCode = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGlobalChangeLabourCode = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGlobalChangeVendor = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGlobalChangeEmployeeCode = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuGlobalChangeMergeCust = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGlobalChangeMergePart = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGlobalChangeMergeUnitNo = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator29 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuGlobalChangeChangeInspectionDefinition = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator46 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuGlobalChangePartCat = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator36 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuGlobalChangePartPrice = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEstimates = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReminder = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInspection = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInspectionUserDefinedInspection = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInspectionInspectionDefinition = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSystem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSystemUser = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSystemChangePassword = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSystemSysDefaults = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSystemSalesTax = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSystemPostingPeriod = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSystemLogo = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator40 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSystemPartsDefault = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSystemEstimatesDefault = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSystemWODefault = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSystemEMailDef = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSystemChequelayout = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSystemGridLayout = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator35 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSystemScheduler = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSystemSchedulerRemove = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSystemDataIntegrity = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSystemLicense = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSystemAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSystemTeamViewer = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSystemVehUpdate = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSystemFileUpdate = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSystemTruckIDUpdate = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSystemSPPartsImport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMenu = New System.Windows.Forms.ToolStrip()
        Me.TSMenuAppointment = New System.Windows.Forms.ToolStripButton()
        Me.TSMenuWorkOrder = New System.Windows.Forms.ToolStripButton()
        Me.TSMenuInvoice = New System.Windows.Forms.ToolStripButton()
        Me.TSMenuReceipts = New System.Windows.Forms.ToolStripButton()
        Me.TSMenuCustomer = New System.Windows.Forms.ToolStripButton()
        Me.TSMenuLabour = New System.Windows.Forms.ToolStripButton()
        Me.TSMenuParts = New System.Windows.Forms.ToolStripButton()
        Me.TSMenuPayables = New System.Windows.Forms.ToolStripButton()
        Me.TSMenuEstimates = New System.Windows.Forms.ToolStripButton()
        Me.TSMenuExit = New System.Windows.Forms.ToolStripButton()
        Me.lblCopyRight = New System.Windows.Forms.Label()
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider()
        Me.DbGCust = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.C1SizerL = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        CType(Me.StatBarPan1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatBarPan2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MSMainMenu.SuspendLayout()
        Me.TSMenu.SuspendLayout()
        CType(Me.DbGCust, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SizerL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StatBar
        '
        Me.StatBar.Location = New System.Drawing.Point(0, 800)
        Me.StatBar.Name = "StatBar"
        Me.StatBar.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatBarPan1, Me.StatBarPan2})
        Me.StatBar.ShowPanels = True
        Me.StatBar.Size = New System.Drawing.Size(1375, 24)
        Me.StatBar.TabIndex = 1
        Me.StatBar.Text = "Truck Repair Shop Invoicing System"
        '
        'StatBarPan1
        '
        Me.StatBarPan1.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.StatBarPan1.Name = "StatBarPan1"
        Me.StatBarPan1.Text = "Truck Repair Shop Invoicing System"
        Me.StatBarPan1.Width = 1158
        '
        'StatBarPan2
        '
        Me.StatBarPan2.Name = "StatBarPan2"
        Me.StatBarPan2.Width = 200
        '
        'MSMainMenu
        '
        Me.MSMainMenu.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.MSMainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuAppointments, Me.mnuWorkOrder, Me.mnuInvoicing, Me.mnuCustomer, Me.mnuParts, Me.mnuReciepts, Me.mnuMVDecal, Me.mnuTables, Me.mnuPrintInvoice, Me.mnuReports, Me.mnuPayables, Me.mnuGlobal, Me.mnuEstimates, Me.mnuReminder, Me.mnuInspection, Me.mnuSystem, Me.mnuHelpFile})
        Me.MSMainMenu.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.MSMainMenu.Location = New System.Drawing.Point(0, 0)
        Me.MSMainMenu.Name = "MSMainMenu"
        Me.MSMainMenu.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.MSMainMenu.ShowItemToolTips = True
        Me.MSMainMenu.Size = New System.Drawing.Size(1375, 24)
        Me.MSMainMenu.TabIndex = 2
        Me.MSMainMenu.Text = "Main Menu"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileOpenExisting, Me.mnuFileCreateNew, Me.ToolStripSeparator1, Me.mnuFileReIndex, Me.ToolStripSeparator2, Me.mnuFileBackup, Me.ToolStripSeparator3, Me.mnuFileExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(37, 20)
        Me.mnuFile.Text = "&File"
        '
        'mnuFileOpenExisting
        '
        Me.mnuFileOpenExisting.Name = "mnuFileOpenExisting"
        Me.mnuFileOpenExisting.Size = New System.Drawing.Size(265, 22)
        Me.mnuFileOpenExisting.Text = "&Open an Existing Company Data File"
        '
        'mnuFileCreateNew
        '
        Me.mnuFileCreateNew.Name = "mnuFileCreateNew"
        Me.mnuFileCreateNew.Size = New System.Drawing.Size(265, 22)
        Me.mnuFileCreateNew.Text = "Create a &New Company Data File"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(262, 6)
        '
        'mnuFileReIndex
        '
        Me.mnuFileReIndex.Name = "mnuFileReIndex"
        Me.mnuFileReIndex.Size = New System.Drawing.Size(265, 22)
        Me.mnuFileReIndex.Text = "&Re-Index Data File"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(262, 6)
        '
        'mnuFileBackup
        '
        Me.mnuFileBackup.Name = "mnuFileBackup"
        Me.mnuFileBackup.Size = New System.Drawing.Size(265, 22)
        Me.mnuFileBackup.Text = "&Backup Data File"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(262, 6)
        '
        'mnuFileExit
        '
        Me.mnuFileExit.Name = "mnuFileExit"
        Me.mnuFileExit.Size = New System.Drawing.Size(265, 22)
        Me.mnuFileExit.Text = "&Exit"
        '
        'mnuAppointments
        '
        Me.mnuAppointments.Name = "mnuAppointments"
        Me.mnuAppointments.Size = New System.Drawing.Size(95, 20)
        Me.mnuAppointments.Text = "Appointme&nts"
        '
        'mnuWorkOrder
        '
        Me.mnuWorkOrder.Name = "mnuWorkOrder"
        Me.mnuWorkOrder.Size = New System.Drawing.Size(80, 20)
        Me.mnuWorkOrder.Text = "&Work Order"
        '
        'mnuInvoicing
        '
        Me.mnuInvoicing.Name = "mnuInvoicing"
        Me.mnuInvoicing.Size = New System.Drawing.Size(57, 20)
        Me.mnuInvoicing.Text = "&Invoice"
        '
        'mnuCustomer
        '
        Me.mnuCustomer.Name = "mnuCustomer"
        Me.mnuCustomer.Size = New System.Drawing.Size(71, 20)
        Me.mnuCustomer.Text = "&Customer"
        '
        'mnuParts
        '
        Me.mnuParts.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPartsInventory, Me.ToolStripSeparator23, Me.mnuPartsPO, Me.mnuPartsReceiveInAdj, Me.ToolStripSeparator37, Me.mnuPartsCategory, Me.ToolStripSeparator24, Me.mnuPartsReturnsCore, Me.ToolStripSeparator27, Me.mnuPartsInventoryZero, Me.ToolStripSeparator28, Me.mnuPartsInventoryInActive})
        Me.mnuParts.Name = "mnuParts"
        Me.mnuParts.Size = New System.Drawing.Size(45, 20)
        Me.mnuParts.Text = "&Parts"
        '
        'mnuPartsInventory
        '
        Me.mnuPartsInventory.Name = "mnuPartsInventory"
        Me.mnuPartsInventory.Size = New System.Drawing.Size(282, 22)
        Me.mnuPartsInventory.Text = "&Parts Inventory"
        '
        'ToolStripSeparator23
        '
        Me.ToolStripSeparator23.Name = "ToolStripSeparator23"
        Me.ToolStripSeparator23.Size = New System.Drawing.Size(279, 6)
        '
        'mnuPartsPO
        '
        Me.mnuPartsPO.Name = "mnuPartsPO"
        Me.mnuPartsPO.Size = New System.Drawing.Size(282, 22)
        Me.mnuPartsPO.Text = "Parts Purchase &Orders (P.O #'s)"
        '
        'mnuPartsReceiveInAdj
        '
        Me.mnuPartsReceiveInAdj.Name = "mnuPartsReceiveInAdj"
        Me.mnuPartsReceiveInAdj.Size = New System.Drawing.Size(282, 22)
        Me.mnuPartsReceiveInAdj.Text = "&Receive Parts Inventory"
        '
        'ToolStripSeparator37
        '
        Me.ToolStripSeparator37.Name = "ToolStripSeparator37"
        Me.ToolStripSeparator37.Size = New System.Drawing.Size(279, 6)
        '
        'mnuPartsCategory
        '
        Me.mnuPartsCategory.Name = "mnuPartsCategory"
        Me.mnuPartsCategory.Size = New System.Drawing.Size(282, 22)
        Me.mnuPartsCategory.Text = "Parts Cate&gory"
        '
        'ToolStripSeparator24
        '
        Me.ToolStripSeparator24.Name = "ToolStripSeparator24"
        Me.ToolStripSeparator24.Size = New System.Drawing.Size(279, 6)
        '
        'mnuPartsReturnsCore
        '
        Me.mnuPartsReturnsCore.Name = "mnuPartsReturnsCore"
        Me.mnuPartsReturnsCore.Size = New System.Drawing.Size(282, 22)
        Me.mnuPartsReturnsCore.Text = "Parts Returns / &Core Returns"
        '
        'ToolStripSeparator27
        '
        Me.ToolStripSeparator27.Name = "ToolStripSeparator27"
        Me.ToolStripSeparator27.Size = New System.Drawing.Size(279, 6)
        '
        'mnuPartsInventoryZero
        '
        Me.mnuPartsInventoryZero.Name = "mnuPartsInventoryZero"
        Me.mnuPartsInventoryZero.Size = New System.Drawing.Size(282, 22)
        Me.mnuPartsInventoryZero.Text = "&Set All Inventory Items Quantity to Zero"
        '
        'ToolStripSeparator28
        '
        Me.ToolStripSeparator28.Name = "ToolStripSeparator28"
        Me.ToolStripSeparator28.Size = New System.Drawing.Size(279, 6)
        '
        'mnuPartsInventoryInActive
        '
        Me.mnuPartsInventoryInActive.Name = "mnuPartsInventoryInActive"
        Me.mnuPartsInventoryInActive.Size = New System.Drawing.Size(282, 22)
        Me.mnuPartsInventoryInActive.Text = "Mark Inventory Items as In-&Active"
        '
        'mnuReciepts
        '
        Me.mnuReciepts.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuReceiptsApplyPayments, Me.ToolStripSeparator4, Me.mnuReceiptsDBCR, Me.ToolStripSeparator18, Me.mnuReceiptsRevPayment})
        Me.mnuReciepts.Name = "mnuReciepts"
        Me.mnuReciepts.Size = New System.Drawing.Size(63, 20)
        Me.mnuReciepts.Text = "&Receipts"
        '
        'mnuReceiptsApplyPayments
        '
        Me.mnuReceiptsApplyPayments.Name = "mnuReceiptsApplyPayments"
        Me.mnuReceiptsApplyPayments.Size = New System.Drawing.Size(215, 22)
        Me.mnuReceiptsApplyPayments.Text = "&Apply Payments (Receipts)"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(212, 6)
        '
        'mnuReceiptsDBCR
        '
        Me.mnuReceiptsDBCR.Name = "mnuReceiptsDBCR"
        Me.mnuReceiptsDBCR.Size = New System.Drawing.Size(215, 22)
        Me.mnuReceiptsDBCR.Text = "&Debit / Credit Note"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(212, 6)
        '
        'mnuReceiptsRevPayment
        '
        Me.mnuReceiptsRevPayment.Name = "mnuReceiptsRevPayment"
        Me.mnuReceiptsRevPayment.Size = New System.Drawing.Size(215, 22)
        Me.mnuReceiptsRevPayment.Text = "&Reverse Payment"
        '
        'mnuMVDecal
        '
        Me.mnuMVDecal.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDecalPurchase, Me.ToolStripSeparator31, Me.mnuDecalAssignDecal, Me.ToolStripSeparator30, Me.mnuDecaltoExpire, Me.ToolStripSeparator49, Me.mnuDecalExpiryRange})
        Me.mnuMVDecal.Name = "mnuMVDecal"
        Me.mnuMVDecal.Size = New System.Drawing.Size(48, 20)
        Me.mnuMVDecal.Text = "&Decal"
        '
        'mnuDecalPurchase
        '
        Me.mnuDecalPurchase.Name = "mnuDecalPurchase"
        Me.mnuDecalPurchase.Size = New System.Drawing.Size(399, 22)
        Me.mnuDecalPurchase.Text = "&Purchase Decal"
        '
        'ToolStripSeparator31
        '
        Me.ToolStripSeparator31.Name = "ToolStripSeparator31"
        Me.ToolStripSeparator31.Size = New System.Drawing.Size(396, 6)
        '
        'mnuDecalAssignDecal
        '
        Me.mnuDecalAssignDecal.Name = "mnuDecalAssignDecal"
        Me.mnuDecalAssignDecal.Size = New System.Drawing.Size(399, 22)
        Me.mnuDecalAssignDecal.Text = "&Assign Decal (Inspection)"
        '
        'ToolStripSeparator30
        '
        Me.ToolStripSeparator30.Name = "ToolStripSeparator30"
        Me.ToolStripSeparator30.Size = New System.Drawing.Size(396, 6)
        '
        'mnuDecaltoExpire
        '
        Me.mnuDecaltoExpire.Name = "mnuDecaltoExpire"
        Me.mnuDecaltoExpire.Size = New System.Drawing.Size(399, 22)
        Me.mnuDecaltoExpire.Text = "Display Decals to &Expire"
        '
        'ToolStripSeparator49
        '
        Me.ToolStripSeparator49.Name = "ToolStripSeparator49"
        Me.ToolStripSeparator49.Size = New System.Drawing.Size(396, 6)
        '
        'mnuDecalExpiryRange
        '
        Me.mnuDecalExpiryRange.Name = "mnuDecalExpiryRange"
        Me.mnuDecalExpiryRange.Size = New System.Drawing.Size(399, 22)
        Me.mnuDecalExpiryRange.Text = "Display Decals Expiring by E&xpiry Date Range and or Customer"
        '
        'mnuTables
        '
        Me.mnuTables.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTablesCustomer, Me.mnuTablesPartsInventory, Me.mnuTablesLabourRates, Me.ToolStripSeparator5, Me.mnuTablesVendor, Me.ToolStripSeparator6, Me.mnuTablesPaymentType, Me.ToolStripSeparator42, Me.mnuTablesEmployee, Me.ToolStripSeparator45, Me.mnuTablesGLCode, Me.ToolStripSeparator47, Me.mnuTablesVehicleMake, Me.ToolStripSeparator48, Me.mnuTablesCellProvider, Me.mnuTablesTxtMessages})
        Me.mnuTables.Name = "mnuTables"
        Me.mnuTables.Size = New System.Drawing.Size(53, 20)
        Me.mnuTables.Text = "&Tables"
        '
        'mnuTablesCustomer
        '
        Me.mnuTablesCustomer.Name = "mnuTablesCustomer"
        Me.mnuTablesCustomer.Size = New System.Drawing.Size(182, 22)
        Me.mnuTablesCustomer.Text = "&Customer"
        '
        'mnuTablesPartsInventory
        '
        Me.mnuTablesPartsInventory.Name = "mnuTablesPartsInventory"
        Me.mnuTablesPartsInventory.Size = New System.Drawing.Size(182, 22)
        Me.mnuTablesPartsInventory.Text = "&Parts Inventory"
        '
        'mnuTablesLabourRates
        '
        Me.mnuTablesLabourRates.Name = "mnuTablesLabourRates"
        Me.mnuTablesLabourRates.Size = New System.Drawing.Size(182, 22)
        Me.mnuTablesLabourRates.Text = "&Labour Rates Table"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(179, 6)
        '
        'mnuTablesVendor
        '
        Me.mnuTablesVendor.Name = "mnuTablesVendor"
        Me.mnuTablesVendor.Size = New System.Drawing.Size(182, 22)
        Me.mnuTablesVendor.Text = "&Vendor (Supplier)"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(179, 6)
        '
        'mnuTablesPaymentType
        '
        Me.mnuTablesPaymentType.Name = "mnuTablesPaymentType"
        Me.mnuTablesPaymentType.Size = New System.Drawing.Size(182, 22)
        Me.mnuTablesPaymentType.Text = "&Payment Type"
        '
        'ToolStripSeparator42
        '
        Me.ToolStripSeparator42.Name = "ToolStripSeparator42"
        Me.ToolStripSeparator42.Size = New System.Drawing.Size(179, 6)
        '
        'mnuTablesEmployee
        '
        Me.mnuTablesEmployee.Name = "mnuTablesEmployee"
        Me.mnuTablesEmployee.Size = New System.Drawing.Size(182, 22)
        Me.mnuTablesEmployee.Text = "Emp&loyee"
        '
        'ToolStripSeparator45
        '
        Me.ToolStripSeparator45.Name = "ToolStripSeparator45"
        Me.ToolStripSeparator45.Size = New System.Drawing.Size(179, 6)
        '
        'mnuTablesGLCode
        '
        Me.mnuTablesGLCode.Name = "mnuTablesGLCode"
        Me.mnuTablesGLCode.Size = New System.Drawing.Size(182, 22)
        Me.mnuTablesGLCode.Text = "&GL Code"
        '
        'ToolStripSeparator47
        '
        Me.ToolStripSeparator47.Name = "ToolStripSeparator47"
        Me.ToolStripSeparator47.Size = New System.Drawing.Size(179, 6)
        '
        'mnuTablesVehicleMake
        '
        Me.mnuTablesVehicleMake.Name = "mnuTablesVehicleMake"
        Me.mnuTablesVehicleMake.Size = New System.Drawing.Size(182, 22)
        Me.mnuTablesVehicleMake.Text = "Ve&hicle Make List"
        '
        'ToolStripSeparator48
        '
        Me.ToolStripSeparator48.Name = "ToolStripSeparator48"
        Me.ToolStripSeparator48.Size = New System.Drawing.Size(179, 6)
        '
        'mnuTablesCellProvider
        '
        Me.mnuTablesCellProvider.Name = "mnuTablesCellProvider"
        Me.mnuTablesCellProvider.Size = New System.Drawing.Size(182, 22)
        Me.mnuTablesCellProvider.Text = "Cellular Pro&vider List"
        '
        'mnuTablesTxtMessages
        '
        Me.mnuTablesTxtMessages.Name = "mnuTablesTxtMessages"
        Me.mnuTablesTxtMessages.Size = New System.Drawing.Size(182, 22)
        Me.mnuTablesTxtMessages.Text = "SMS (text) &Messages"
        '
        'mnuPrintInvoice
        '
        Me.mnuPrintInvoice.Name = "mnuPrintInvoice"
        Me.mnuPrintInvoice.Overflow = System.Windows.Forms.ToolStripItemOverflow.AsNeeded
        Me.mnuPrintInvoice.Size = New System.Drawing.Size(85, 20)
        Me.mnuPrintInvoice.Text = "Print Inv&oice"
        '
        'mnuReports
        '
        Me.mnuReports.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuReportsStatements, Me.mnuReportsInvListClosed, Me.mnuReportsInvListClosedInvNum, Me.mnuReportsInvoiceListOpen, Me.mnuReportsInvoiceListDueDate, Me.mnuReportsInvoiceListByCustomerUnit, Me.mnuReportsInvoiceListByGLCode, Me.mnuReportsInvoicePaidListByCustomer, Me.ToolStripSeparator33, Me.mnuReportsAgedAr, Me.ToolStripSeparator26, Me.mnuReportsSalesSummary, Me.mnuReportsOutInvoicebyCust, Me.mnuReportsOutStandingbyCust, Me.mnuReportsCashCustomerSalesOutstanding, Me.mnuReportsBadDebtListbyCust, Me.ToolStripSeparator21, Me.mnuReportsHoursList, Me.mnuReportsHoursCost, Me.ToolStripSeparator43, Me.mnuReportsSubLetJobs, Me.mnuReportsInvoiceCostProfit, Me.ToolStripSeparator7, Me.mnuReportsSalesSummaryTaxes, Me.ToolStripSeparator44, Me.mnuReportsRecieptsList, Me.mnuReportsReceiptsSummary, Me.mnuReportsDeposits, Me.ToolStripSeparator41, Me.mnuReportsInvLabCode, Me.ToolStripSeparator34, Me.mnuReportsWorkOrder, Me.ToolStripSeparator8, Me.mnuReportsTablesList, Me.ToolStripSeparator9, Me.PartsReportsToolStripMenuItem, Me.ToolStripSeparator11, Me.mnuReportsDecal, Me.ToolStripSeparator32, Me.mnuReportsVehicleLeinHolders, Me.ToolStripSeparator39, Me.mnuReportsScheduleMaint, Me.ToolStripSeparator12, Me.mnuReportsMisc})
        Me.mnuReports.Name = "mnuReports"
        Me.mnuReports.Overflow = System.Windows.Forms.ToolStripItemOverflow.AsNeeded
        Me.mnuReports.Size = New System.Drawing.Size(59, 20)
        Me.mnuReports.Text = "R&eports"
        '
        'mnuReportsStatements
        '
        Me.mnuReportsStatements.Name = "mnuReportsStatements"
        Me.mnuReportsStatements.Size = New System.Drawing.Size(480, 22)
        Me.mnuReportsStatements.Text = "Print &Statements"
        '
        'mnuReportsInvListClosed
        '
        Me.mnuReportsInvListClosed.Name = "mnuReportsInvListClosed"
        Me.mnuReportsInvListClosed.Size = New System.Drawing.Size(480, 22)
        Me.mnuReportsInvListClosed.Text = "Print Invoice &List (Closed Invoices) by Invoice Date Order by Customer"
        '
        'mnuReportsInvListClosedInvNum
        '
        Me.mnuReportsInvListClosedInvNum.Name = "mnuReportsInvListClosedInvNum"
        Me.mnuReportsInvListClosedInvNum.Size = New System.Drawing.Size(480, 22)
        Me.mnuReportsInvListClosedInvNum.Text = "Print Invoices List (Closed Invoices) by Invoice Date Order By Invoice N&umber"
        '
        'mnuReportsInvoiceListOpen
        '
        Me.mnuReportsInvoiceListOpen.Name = "mnuReportsInvoiceListOpen"
        Me.mnuReportsInvoiceListOpen.Size = New System.Drawing.Size(480, 22)
        Me.mnuReportsInvoiceListOpen.Text = "Print Invoice List (&Open Invoices) by Invoice Date"
        '
        'mnuReportsInvoiceListDueDate
        '
        Me.mnuReportsInvoiceListDueDate.Name = "mnuReportsInvoiceListDueDate"
        Me.mnuReportsInvoiceListDueDate.Size = New System.Drawing.Size(480, 22)
        Me.mnuReportsInvoiceListDueDate.Text = "Print Invoice List b&y Invoice Due Date"
        '
        'mnuReportsInvoiceListByCustomerUnit
        '
        Me.mnuReportsInvoiceListByCustomerUnit.Name = "mnuReportsInvoiceListByCustomerUnit"
        Me.mnuReportsInvoiceListByCustomerUnit.Size = New System.Drawing.Size(480, 22)
        Me.mnuReportsInvoiceListByCustomerUnit.Text = "Print Invoice List by Customer and &Unit Number"
        '
        'mnuReportsInvoiceListByGLCode
        '
        Me.mnuReportsInvoiceListByGLCode.Name = "mnuReportsInvoiceListByGLCode"
        Me.mnuReportsInvoiceListByGLCode.Size = New System.Drawing.Size(480, 22)
        Me.mnuReportsInvoiceListByGLCode.Text = "Print Invoice List by &GL Code"
        '
        'mnuReportsInvoicePaidListByCustomer
        '
        Me.mnuReportsInvoicePaidListByCustomer.Name = "mnuReportsInvoicePaidListByCustomer"
        Me.mnuReportsInvoicePaidListByCustomer.Size = New System.Drawing.Size(480, 22)
        Me.mnuReportsInvoicePaidListByCustomer.Text = "Print Paid Invoice List by C&ustomer"
        '
        'ToolStripSeparator33
        '
        Me.ToolStripSeparator33.Name = "ToolStripSeparator33"
        Me.ToolStripSeparator33.Size = New System.Drawing.Size(477, 6)
        '
        'mnuReportsAgedAr
        '
        Me.mnuReportsAgedAr.Name = "mnuReportsAgedAr"
        Me.mnuReportsAgedAr.Size = New System.Drawing.Size(480, 22)
        Me.mnuReportsAgedAr.Text = "Print A/R &Aging List"
        '
        'ToolStripSeparator26
        '
        Me.ToolStripSeparator26.Name = "ToolStripSeparator26"
        Me.ToolStripSeparator26.Size = New System.Drawing.Size(477, 6)
        '
        'mnuReportsSalesSummary
        '
        Me.mnuReportsSalesSummary.Name = "mnuReportsSalesSummary"
        Me.mnuReportsSalesSummary.Size = New System.Drawing.Size(480, 22)
        Me.mnuReportsSalesSummary.Text = "Print Sales Su&mmary by Customer and Invoice Date"
        '
        'mnuReportsOutInvoicebyCust
        '
        Me.mnuReportsOutInvoicebyCust.Name = "mnuReportsOutInvoicebyCust"
        Me.mnuReportsOutInvoicebyCust.Size = New System.Drawing.Size(480, 22)
        Me.mnuReportsOutInvoicebyCust.Text = "Print Customer Outstanding In&voice List"
        '
        'mnuReportsOutStandingbyCust
        '
        Me.mnuReportsOutStandingbyCust.Name = "mnuReportsOutStandingbyCust"
        Me.mnuReportsOutStandingbyCust.Size = New System.Drawing.Size(480, 22)
        Me.mnuReportsOutStandingbyCust.Text = "Print O&utstanding Summary List by Customer"
        '
        'mnuReportsCashCustomerSalesOutstanding
        '
        Me.mnuReportsCashCustomerSalesOutstanding.Name = "mnuReportsCashCustomerSalesOutstanding"
        Me.mnuReportsCashCustomerSalesOutstanding.Size = New System.Drawing.Size(480, 22)
        Me.mnuReportsCashCustomerSalesOutstanding.Text = "Print Cash Customer (One-Time) Outstan&ding Invoice List"
        '
        'mnuReportsBadDebtListbyCust
        '
        Me.mnuReportsBadDebtListbyCust.Name = "mnuReportsBadDebtListbyCust"
        Me.mnuReportsBadDebtListbyCust.Size = New System.Drawing.Size(480, 22)
        Me.mnuReportsBadDebtListbyCust.Text = "Print Bad De&bt List by Customer"
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        Me.ToolStripSeparator21.Size = New System.Drawing.Size(477, 6)
        '
        'mnuReportsHoursList
        '
        Me.mnuReportsHoursList.Name = "mnuReportsHoursList"
        Me.mnuReportsHoursList.Size = New System.Drawing.Size(480, 22)
        Me.mnuReportsHoursList.Text = "Print Technicians &Hours List by Invoice"
        '
        'mnuReportsHoursCost
        '
        Me.mnuReportsHoursCost.Name = "mnuReportsHoursCost"
        Me.mnuReportsHoursCost.Size = New System.Drawing.Size(480, 22)
        Me.mnuReportsHoursCost.Text = "Print Employee Hours (&Cost) by Invoice"
        '
        'ToolStripSeparator43
        '
        Me.ToolStripSeparator43.Name = "ToolStripSeparator43"
        Me.ToolStripSeparator43.Size = New System.Drawing.Size(477, 6)
        '
        'mnuReportsSubLetJobs
        '
        Me.mnuReportsSubLetJobs.Name = "mnuReportsSubLetJobs"
        Me.mnuReportsSubLetJobs.Size = New System.Drawing.Size(480, 22)
        Me.mnuReportsSubLetJobs.Text = "Print Sublet &Jobs Request List"
        '
        'mnuReportsInvoiceCostProfit
        '
        Me.mnuReportsInvoiceCostProfit.Name = "mnuReportsInvoiceCostProfit"
        Me.mnuReportsInvoiceCostProfit.Size = New System.Drawing.Size(480, 22)
        Me.mnuReportsInvoiceCostProfit.Text = "Print Invoice Cost/Pro&fit List"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(477, 6)
        '
        'mnuReportsSalesSummaryTaxes
        '
        Me.mnuReportsSalesSummaryTaxes.Name = "mnuReportsSalesSummaryTaxes"
        Me.mnuReportsSalesSummaryTaxes.Size = New System.Drawing.Size(480, 22)
        Me.mnuReportsSalesSummaryTaxes.Text = "Print Sales Tax Submission by &Transaction Date Range"
        '
        'ToolStripSeparator44
        '
        Me.ToolStripSeparator44.Name = "ToolStripSeparator44"
        Me.ToolStripSeparator44.Size = New System.Drawing.Size(477, 6)
        '
        'mnuReportsRecieptsList
        '
        Me.mnuReportsRecieptsList.Name = "mnuReportsRecieptsList"
        Me.mnuReportsRecieptsList.Size = New System.Drawing.Size(480, 22)
        Me.mnuReportsRecieptsList.Text = "Print &Reciepts List (Detail)"
        '
        'mnuReportsReceiptsSummary
        '
        Me.mnuReportsReceiptsSummary.Name = "mnuReportsReceiptsSummary"
        Me.mnuReportsReceiptsSummary.Size = New System.Drawing.Size(480, 22)
        Me.mnuReportsReceiptsSummary.Text = "Print Receipts Sum&mary List"
        '
        'mnuReportsDeposits
        '
        Me.mnuReportsDeposits.Name = "mnuReportsDeposits"
        Me.mnuReportsDeposits.Size = New System.Drawing.Size(480, 22)
        Me.mnuReportsDeposits.Text = "Print Pre-Payments / Dep&osits on File List"
        '
        'ToolStripSeparator41
        '
        Me.ToolStripSeparator41.Name = "ToolStripSeparator41"
        Me.ToolStripSeparator41.Size = New System.Drawing.Size(477, 6)
        '
        'mnuReportsInvLabCode
        '
        Me.mnuReportsInvLabCode.Name = "mnuReportsInvLabCode"
        Me.mnuReportsInvLabCode.Size = New System.Drawing.Size(480, 22)
        Me.mnuReportsInvLabCode.Text = "Print Invoice Detail by Labo&ur Code"
        '
        'ToolStripSeparator34
        '
        Me.ToolStripSeparator34.Name = "ToolStripSeparator34"
        Me.ToolStripSeparator34.Size = New System.Drawing.Size(477, 6)
        '
        'mnuReportsWorkOrder
        '
        Me.mnuReportsWorkOrder.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuReportsWorkOrderList, Me.mnuReportsWorkOrderDetailList, Me.mnuReportsQWOList})
        Me.mnuReportsWorkOrder.Name = "mnuReportsWorkOrder"
        Me.mnuReportsWorkOrder.Size = New System.Drawing.Size(480, 22)
        Me.mnuReportsWorkOrder.Text = "&Work Order Reports"
        '
        'mnuReportsWorkOrderList
        '
        Me.mnuReportsWorkOrderList.Name = "mnuReportsWorkOrderList"
        Me.mnuReportsWorkOrderList.Size = New System.Drawing.Size(402, 22)
        Me.mnuReportsWorkOrderList.Text = "Print &Work Order Summary List"
        '
        'mnuReportsWorkOrderDetailList
        '
        Me.mnuReportsWorkOrderDetailList.Name = "mnuReportsWorkOrderDetailList"
        Me.mnuReportsWorkOrderDetailList.Size = New System.Drawing.Size(402, 22)
        Me.mnuReportsWorkOrderDetailList.Text = "Print W&ork Order Detail List By Customer and Work Or&der Date"
        '
        'mnuReportsQWOList
        '
        Me.mnuReportsQWOList.Name = "mnuReportsQWOList"
        Me.mnuReportsQWOList.Size = New System.Drawing.Size(402, 22)
        Me.mnuReportsQWOList.Text = "Print Quick Work Order &List"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(477, 6)
        '
        'mnuReportsTablesList
        '
        Me.mnuReportsTablesList.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuReportsTableCustomer, Me.mnuReportsTableLabour, Me.mnuReportsTableVendor})
        Me.mnuReportsTablesList.Name = "mnuReportsTablesList"
        Me.mnuReportsTablesList.Size = New System.Drawing.Size(480, 22)
        Me.mnuReportsTablesList.Text = "Ta&ble List"
        '
        'mnuReportsTableCustomer
        '
        Me.mnuReportsTableCustomer.Name = "mnuReportsTableCustomer"
        Me.mnuReportsTableCustomer.Size = New System.Drawing.Size(175, 22)
        Me.mnuReportsTableCustomer.Text = "Print Customer &List"
        '
        'mnuReportsTableLabour
        '
        Me.mnuReportsTableLabour.Name = "mnuReportsTableLabour"
        Me.mnuReportsTableLabour.Size = New System.Drawing.Size(175, 22)
        Me.mnuReportsTableLabour.Text = "Print &Labour  List"
        '
        'mnuReportsTableVendor
        '
        Me.mnuReportsTableVendor.Name = "mnuReportsTableVendor"
        Me.mnuReportsTableVendor.Size = New System.Drawing.Size(175, 22)
        Me.mnuReportsTableVendor.Text = "Print &Vendor List"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(477, 6)
        '
        'PartsReportsToolStripMenuItem
        '
        Me.PartsReportsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuReportsPartsInventory, Me.mnuReportsPartsPurchasebyVendor, Me.mnuReportsPartsTransaction, Me.mnuReportsPartsCategory, Me.mnuReportsPartsLocation, Me.ToolStripSeparator38, Me.mnuReportsPartsReorderList, Me.mnuReportsPartsCostList, Me.mnuReportsPartsSalesList, Me.ToolStripSeparator10, Me.mnuReportsPartsPOList, Me.ToolStripSeparator25, Me.mnuReportsPartsCoreList, Me.mnuReportsPartsCoreTrans, Me.mnuReportsPartsOutstandingCore})
        Me.PartsReportsToolStripMenuItem.Name = "PartsReportsToolStripMenuItem"
        Me.PartsReportsToolStripMenuItem.Size = New System.Drawing.Size(480, 22)
        Me.PartsReportsToolStripMenuItem.Text = "P&arts Reports"
        '
        'mnuReportsPartsInventory
        '
        Me.mnuReportsPartsInventory.Name = "mnuReportsPartsInventory"
        Me.mnuReportsPartsInventory.Size = New System.Drawing.Size(279, 22)
        Me.mnuReportsPartsInventory.Text = "Print Parts &Inventory List"
        '
        'mnuReportsPartsPurchasebyVendor
        '
        Me.mnuReportsPartsPurchasebyVendor.Name = "mnuReportsPartsPurchasebyVendor"
        Me.mnuReportsPartsPurchasebyVendor.Size = New System.Drawing.Size(279, 22)
        Me.mnuReportsPartsPurchasebyVendor.Text = "Print Parts &Purchase List by Vendor"
        '
        'mnuReportsPartsTransaction
        '
        Me.mnuReportsPartsTransaction.Name = "mnuReportsPartsTransaction"
        Me.mnuReportsPartsTransaction.Size = New System.Drawing.Size(279, 22)
        Me.mnuReportsPartsTransaction.Text = "Print Parts Transactions &List"
        '
        'mnuReportsPartsCategory
        '
        Me.mnuReportsPartsCategory.Name = "mnuReportsPartsCategory"
        Me.mnuReportsPartsCategory.Size = New System.Drawing.Size(279, 22)
        Me.mnuReportsPartsCategory.Text = "Parts List by Parts &Category"
        '
        'mnuReportsPartsLocation
        '
        Me.mnuReportsPartsLocation.Name = "mnuReportsPartsLocation"
        Me.mnuReportsPartsLocation.Size = New System.Drawing.Size(279, 22)
        Me.mnuReportsPartsLocation.Text = "Print Parts Inventory List &by Location"
        '
        'ToolStripSeparator38
        '
        Me.ToolStripSeparator38.Name = "ToolStripSeparator38"
        Me.ToolStripSeparator38.Size = New System.Drawing.Size(276, 6)
        '
        'mnuReportsPartsReorderList
        '
        Me.mnuReportsPartsReorderList.Name = "mnuReportsPartsReorderList"
        Me.mnuReportsPartsReorderList.Size = New System.Drawing.Size(279, 22)
        Me.mnuReportsPartsReorderList.Text = "Print Parts &Re-Order List"
        '
        'mnuReportsPartsCostList
        '
        Me.mnuReportsPartsCostList.Name = "mnuReportsPartsCostList"
        Me.mnuReportsPartsCostList.Size = New System.Drawing.Size(279, 22)
        Me.mnuReportsPartsCostList.Text = "Print Parts Inventory Co&st List"
        '
        'mnuReportsPartsSalesList
        '
        Me.mnuReportsPartsSalesList.Name = "mnuReportsPartsSalesList"
        Me.mnuReportsPartsSalesList.Size = New System.Drawing.Size(279, 22)
        Me.mnuReportsPartsSalesList.Text = "Print Parts Sales List by Custo&mer"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(276, 6)
        '
        'mnuReportsPartsPOList
        '
        Me.mnuReportsPartsPOList.Name = "mnuReportsPartsPOList"
        Me.mnuReportsPartsPOList.Size = New System.Drawing.Size(279, 22)
        Me.mnuReportsPartsPOList.Text = "Print Purchase Order (P.&O) List"
        '
        'ToolStripSeparator25
        '
        Me.ToolStripSeparator25.Name = "ToolStripSeparator25"
        Me.ToolStripSeparator25.Size = New System.Drawing.Size(276, 6)
        '
        'mnuReportsPartsCoreList
        '
        Me.mnuReportsPartsCoreList.Name = "mnuReportsPartsCoreList"
        Me.mnuReportsPartsCoreList.Size = New System.Drawing.Size(279, 22)
        Me.mnuReportsPartsCoreList.Text = "Parts &Core Inventory List"
        '
        'mnuReportsPartsCoreTrans
        '
        Me.mnuReportsPartsCoreTrans.Name = "mnuReportsPartsCoreTrans"
        Me.mnuReportsPartsCoreTrans.Size = New System.Drawing.Size(279, 22)
        Me.mnuReportsPartsCoreTrans.Text = "Print P&arts Core Inventory Transactions"
        '
        'mnuReportsPartsOutstandingCore
        '
        Me.mnuReportsPartsOutstandingCore.Name = "mnuReportsPartsOutstandingCore"
        Me.mnuReportsPartsOutstandingCore.Size = New System.Drawing.Size(279, 22)
        Me.mnuReportsPartsOutstandingCore.Text = "Print O&utstanding Parts Core List"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(477, 6)
        '
        'mnuReportsDecal
        '
        Me.mnuReportsDecal.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuReportsMVExpiry, Me.mnuReportsDecalInspection, Me.mnuReportsDecalExpiryFromVehicle})
        Me.mnuReportsDecal.Name = "mnuReportsDecal"
        Me.mnuReportsDecal.Size = New System.Drawing.Size(480, 22)
        Me.mnuReportsDecal.Text = "Decal Rep&orts"
        '
        'mnuReportsMVExpiry
        '
        Me.mnuReportsMVExpiry.Name = "mnuReportsMVExpiry"
        Me.mnuReportsMVExpiry.Size = New System.Drawing.Size(287, 22)
        Me.mnuReportsMVExpiry.Text = "Print Decal E&xpiry List"
        '
        'mnuReportsDecalInspection
        '
        Me.mnuReportsDecalInspection.Name = "mnuReportsDecalInspection"
        Me.mnuReportsDecalInspection.Size = New System.Drawing.Size(287, 22)
        Me.mnuReportsDecalInspection.Text = "Print Decal List by Inspecti&on Date"
        '
        'mnuReportsDecalExpiryFromVehicle
        '
        Me.mnuReportsDecalExpiryFromVehicle.Name = "mnuReportsDecalExpiryFromVehicle"
        Me.mnuReportsDecalExpiryFromVehicle.Size = New System.Drawing.Size(287, 22)
        Me.mnuReportsDecalExpiryFromVehicle.Text = "Print Decal Expiry List - From &Vehicle List"
        '
        'ToolStripSeparator32
        '
        Me.ToolStripSeparator32.Name = "ToolStripSeparator32"
        Me.ToolStripSeparator32.Size = New System.Drawing.Size(477, 6)
        '
        'mnuReportsVehicleLeinHolders
        '
        Me.mnuReportsVehicleLeinHolders.Name = "mnuReportsVehicleLeinHolders"
        Me.mnuReportsVehicleLeinHolders.Size = New System.Drawing.Size(480, 22)
        Me.mnuReportsVehicleLeinHolders.Text = "Print Vehi&cle Lien Holders List"
        '
        'ToolStripSeparator39
        '
        Me.ToolStripSeparator39.Name = "ToolStripSeparator39"
        Me.ToolStripSeparator39.Size = New System.Drawing.Size(477, 6)
        '
        'mnuReportsScheduleMaint
        '
        Me.mnuReportsScheduleMaint.Name = "mnuReportsScheduleMaint"
        Me.mnuReportsScheduleMaint.Size = New System.Drawing.Size(480, 22)
        Me.mnuReportsScheduleMaint.Text = "Schedu&led Maintenance List"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(477, 6)
        '
        'mnuReportsMisc
        '
        Me.mnuReportsMisc.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuReportsMiscLetterHead, Me.mnuReportsMiscFaxCover})
        Me.mnuReportsMisc.Name = "mnuReportsMisc"
        Me.mnuReportsMisc.Size = New System.Drawing.Size(480, 22)
        Me.mnuReportsMisc.Text = "&Miscellaneous"
        '
        'mnuReportsMiscLetterHead
        '
        Me.mnuReportsMiscLetterHead.Name = "mnuReportsMiscLetterHead"
        Me.mnuReportsMiscLetterHead.Size = New System.Drawing.Size(185, 22)
        Me.mnuReportsMiscLetterHead.Text = "Print &Letterhead"
        '
        'mnuReportsMiscFaxCover
        '
        Me.mnuReportsMiscFaxCover.Name = "mnuReportsMiscFaxCover"
        Me.mnuReportsMiscFaxCover.Size = New System.Drawing.Size(185, 22)
        Me.mnuReportsMiscFaxCover.Text = "Print &Fax Cover Sheet"
        '
        'mnuPayables
        '
        Me.mnuPayables.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPayablesInvoices, Me.mnuPayablesPayments, Me.ToolStripSeparator13, Me.mnuPayablesType, Me.ToolStripSeparator14, Me.mnuPayablesReverse, Me.ToolStripSeparator15, Me.mnuPayablesReports})
        Me.mnuPayables.Name = "mnuPayables"
        Me.mnuPayables.Overflow = System.Windows.Forms.ToolStripItemOverflow.AsNeeded
        Me.mnuPayables.Size = New System.Drawing.Size(65, 20)
        Me.mnuPayables.Text = "Pa&yables"
        '
        'mnuPayablesInvoices
        '
        Me.mnuPayablesInvoices.Name = "mnuPayablesInvoices"
        Me.mnuPayablesInvoices.Size = New System.Drawing.Size(218, 22)
        Me.mnuPayablesInvoices.Text = "Payables &Invoices"
        '
        'mnuPayablesPayments
        '
        Me.mnuPayablesPayments.Name = "mnuPayablesPayments"
        Me.mnuPayablesPayments.Size = New System.Drawing.Size(218, 22)
        Me.mnuPayablesPayments.Text = "Enter Payables &Payments"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(215, 6)
        '
        'mnuPayablesType
        '
        Me.mnuPayablesType.Name = "mnuPayablesType"
        Me.mnuPayablesType.Size = New System.Drawing.Size(218, 22)
        Me.mnuPayablesType.Text = "Payables T&ype Table"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(215, 6)
        '
        'mnuPayablesReverse
        '
        Me.mnuPayablesReverse.Name = "mnuPayablesReverse"
        Me.mnuPayablesReverse.Size = New System.Drawing.Size(218, 22)
        Me.mnuPayablesReverse.Text = "&Reverse Payables Payments"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(215, 6)
        '
        'mnuPayablesReports
        '
        Me.mnuPayablesReports.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPayablesReportsOutstandingList, Me.mnuPayablesReportsOutDueList, Me.mnuPayablesReportListbyInvDate, Me.mnuPayablesReportsListbyAcctype, Me.mnuPayablesReportsPaidList})
        Me.mnuPayablesReports.Name = "mnuPayablesReports"
        Me.mnuPayablesReports.Size = New System.Drawing.Size(218, 22)
        Me.mnuPayablesReports.Text = "Payables Repor&ts"
        '
        'mnuPayablesReportsOutstandingList
        '
        Me.mnuPayablesReportsOutstandingList.Name = "mnuPayablesReportsOutstandingList"
        Me.mnuPayablesReportsOutstandingList.Size = New System.Drawing.Size(305, 22)
        Me.mnuPayablesReportsOutstandingList.Text = "Payables &Aging List (Outstanding)"
        '
        'mnuPayablesReportsOutDueList
        '
        Me.mnuPayablesReportsOutDueList.Name = "mnuPayablesReportsOutDueList"
        Me.mnuPayablesReportsOutDueList.Size = New System.Drawing.Size(305, 22)
        Me.mnuPayablesReportsOutDueList.Text = "Print &Outstanding Payables List by Due Date"
        '
        'mnuPayablesReportListbyInvDate
        '
        Me.mnuPayablesReportListbyInvDate.Name = "mnuPayablesReportListbyInvDate"
        Me.mnuPayablesReportListbyInvDate.Size = New System.Drawing.Size(305, 22)
        Me.mnuPayablesReportListbyInvDate.Text = "Print Payables List by &Invoice Date"
        '
        'mnuPayablesReportsListbyAcctype
        '
        Me.mnuPayablesReportsListbyAcctype.Name = "mnuPayablesReportsListbyAcctype"
        Me.mnuPayablesReportsListbyAcctype.Size = New System.Drawing.Size(305, 22)
        Me.mnuPayablesReportsListbyAcctype.Text = "Print Payables by Payables  Account &Type"
        '
        'mnuPayablesReportsPaidList
        '
        Me.mnuPayablesReportsPaidList.Name = "mnuPayablesReportsPaidList"
        Me.mnuPayablesReportsPaidList.Size = New System.Drawing.Size(305, 22)
        Me.mnuPayablesReportsPaidList.Text = "Print Payables P&aid List by Date Paid"
        '
        'mnuGlobal
        '
        Me.mnuGlobal.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuGlobalChangeCustCode, Me.mnuGlobalChangePartsCode, Me.mnuGlobalChangeLabourCode, Me.mnuGlobalChangeVendor, Me.mnuGlobalChangeEmployeeCode, Me.ToolStripSeparator16, Me.mnuGlobalChangeMergeCust, Me.mnuGlobalChangeMergePart, Me.mnuGlobalChangeMergeUnitNo, Me.ToolStripSeparator29, Me.mnuGlobalChangeChangeInspectionDefinition, Me.ToolStripSeparator46, Me.mnuGlobalChangePartCat, Me.ToolStripSeparator36, Me.mnuGlobalChangePartPrice})
        Me.mnuGlobal.Name = "mnuGlobal"
        Me.mnuGlobal.Overflow = System.Windows.Forms.ToolStripItemOverflow.AsNeeded
        Me.mnuGlobal.Size = New System.Drawing.Size(53, 20)
        Me.mnuGlobal.Text = "&Global"
        '
        'mnuGlobalChangeCustCode
        '
        Me.mnuGlobalChangeCustCode.Name = "mnuGlobalChangeCustCode"
        Me.mnuGlobalChangeCustCode.Size = New System.Drawing.Size(269, 22)
        Me.mnuGlobalChangeCustCode.Text = "Change &Customer Code"
        '
        'mnuGlobalChangePartsCode
        '
        Me.mnuGlobalChangePartsCode.Name = "mnuGlobalChangePartsCode"
        Me.mnuGlobalChangePartsCode.Size = New System.Drawing.Size(269, 22)
        Me.mnuGlobalChangePartsCode.Text = "Change &Parts Code"
        '
        'mnuGlobalChangeLabourCode
        '
        Me.mnuGlobalChangeLabourCode.Name = "mnuGlobalChangeLabourCode"
        Me.mnuGlobalChangeLabourCode.Size = New System.Drawing.Size(269, 22)
        Me.mnuGlobalChangeLabourCode.Text = "Change &Labour Code"
        '
        'mnuGlobalChangeVendor
        '
        Me.mnuGlobalChangeVendor.Name = "mnuGlobalChangeVendor"
        Me.mnuGlobalChangeVendor.Size = New System.Drawing.Size(269, 22)
        Me.mnuGlobalChangeVendor.Text = "Change &Vendor Code"
        '
        'mnuGlobalChangeEmployeeCode
        '
        Me.mnuGlobalChangeEmployeeCode.Name = "mnuGlobalChangeEmployeeCode"
        Me.mnuGlobalChangeEmployeeCode.Size = New System.Drawing.Size(269, 22)
        Me.mnuGlobalChangeEmployeeCode.Text = "Change E&mployee ID"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(266, 6)
        '
        'mnuGlobalChangeMergeCust
        '
        Me.mnuGlobalChangeMergeCust.Name = "mnuGlobalChangeMergeCust"
        Me.mnuGlobalChangeMergeCust.Size = New System.Drawing.Size(269, 22)
        Me.mnuGlobalChangeMergeCust.Text = "Merge Cu&stomer Code"
        '
        'mnuGlobalChangeMergePart
        '
        Me.mnuGlobalChangeMergePart.Name = "mnuGlobalChangeMergePart"
        Me.mnuGlobalChangeMergePart.Size = New System.Drawing.Size(269, 22)
        Me.mnuGlobalChangeMergePart.Text = "&Merge Inventory Part Code"
        '
        'mnuGlobalChangeMergeUnitNo
        '
        Me.mnuGlobalChangeMergeUnitNo.Name = "mnuGlobalChangeMergeUnitNo"
        Me.mnuGlobalChangeMergeUnitNo.Size = New System.Drawing.Size(269, 22)
        Me.mnuGlobalChangeMergeUnitNo.Text = "Merge Ve&hicle Unit Numbers"
        '
        'ToolStripSeparator29
        '
        Me.ToolStripSeparator29.Name = "ToolStripSeparator29"
        Me.ToolStripSeparator29.Size = New System.Drawing.Size(266, 6)
        '
        'mnuGlobalChangeChangeInspectionDefinition
        '
        Me.mnuGlobalChangeChangeInspectionDefinition.Name = "mnuGlobalChangeChangeInspectionDefinition"
        Me.mnuGlobalChangeChangeInspectionDefinition.Size = New System.Drawing.Size(269, 22)
        Me.mnuGlobalChangeChangeInspectionDefinition.Text = "Change &Inspection Definition"
        '
        'ToolStripSeparator46
        '
        Me.ToolStripSeparator46.Name = "ToolStripSeparator46"
        Me.ToolStripSeparator46.Size = New System.Drawing.Size(266, 6)
        '
        'mnuGlobalChangePartCat
        '
        Me.mnuGlobalChangePartCat.Name = "mnuGlobalChangePartCat"
        Me.mnuGlobalChangePartCat.Size = New System.Drawing.Size(269, 22)
        Me.mnuGlobalChangePartCat.Text = "Change Parts Cate&gory Code"
        '
        'ToolStripSeparator36
        '
        Me.ToolStripSeparator36.Name = "ToolStripSeparator36"
        Me.ToolStripSeparator36.Size = New System.Drawing.Size(266, 6)
        '
        'mnuGlobalChangePartPrice
        '
        Me.mnuGlobalChangePartPrice.Name = "mnuGlobalChangePartPrice"
        Me.mnuGlobalChangePartPrice.Size = New System.Drawing.Size(269, 22)
        Me.mnuGlobalChangePartPrice.Text = "Update Inventory Items &Selling Prices"
        '
        'mnuEstimates
        '
        Me.mnuEstimates.Name = "mnuEstimates"
        Me.mnuEstimates.Overflow = System.Windows.Forms.ToolStripItemOverflow.AsNeeded
        Me.mnuEstimates.Size = New System.Drawing.Size(69, 20)
        Me.mnuEstimates.Text = "Esti&mates"
        '
        'mnuReminder
        '
        Me.mnuReminder.Name = "mnuReminder"
        Me.mnuReminder.Overflow = System.Windows.Forms.ToolStripItemOverflow.AsNeeded
        Me.mnuReminder.Size = New System.Drawing.Size(110, 20)
        Me.mnuReminder.Text = "Service Remi&nder"
        '
        'mnuInspection
        '
        Me.mnuInspection.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuInspectionUserDefinedInspection, Me.mnuInspectionInspectionDefinition})
        Me.mnuInspection.Name = "mnuInspection"
        Me.mnuInspection.Overflow = System.Windows.Forms.ToolStripItemOverflow.AsNeeded
        Me.mnuInspection.Size = New System.Drawing.Size(74, 20)
        Me.mnuInspection.Text = "Inspecti&on"
        '
        'mnuInspectionUserDefinedInspection
        '
        Me.mnuInspectionUserDefinedInspection.Name = "mnuInspectionUserDefinedInspection"
        Me.mnuInspectionUserDefinedInspection.Size = New System.Drawing.Size(199, 22)
        Me.mnuInspectionUserDefinedInspection.Text = "&User Defined Inspection"
        '
        'mnuInspectionInspectionDefinition
        '
        Me.mnuInspectionInspectionDefinition.Name = "mnuInspectionInspectionDefinition"
        Me.mnuInspectionInspectionDefinition.Size = New System.Drawing.Size(199, 22)
        Me.mnuInspectionInspectionDefinition.Text = "&Inspection Definition"
        '
        'mnuSystem
        '
        Me.mnuSystem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSystemUser, Me.mnuSystemChangePassword, Me.ToolStripSeparator17, Me.mnuSystemSysDefaults, Me.mnuSystemSalesTax, Me.mnuSystemPostingPeriod, Me.mnuSystemLogo, Me.ToolStripSeparator40, Me.mnuSystemPartsDefault, Me.mnuSystemEstimatesDefault, Me.mnuSystemWODefault, Me.mnuSystemEMailDef, Me.ToolStripSeparator19, Me.mnuSystemChequelayout, Me.mnuSystemGridLayout, Me.ToolStripSeparator35, Me.mnuSystemScheduler, Me.mnuSystemSchedulerRemove, Me.ToolStripSeparator20, Me.mnuSystemDataIntegrity, Me.ToolStripSeparator22, Me.mnuSystemLicense, Me.mnuSystemTeamViewer, Me.mnuSystemAbout, Me.mnuSystemVehUpdate, Me.mnuSystemFileUpdate, Me.mnuSystemTruckIDUpdate, Me.mnuSystemSPPartsImport})
        Me.mnuSystem.Name = "mnuSystem"
        Me.mnuSystem.Overflow = System.Windows.Forms.ToolStripItemOverflow.AsNeeded
        Me.mnuSystem.Size = New System.Drawing.Size(57, 20)
        Me.mnuSystem.Text = "&System"
        '
        'mnuSystemUser
        '
        Me.mnuSystemUser.Name = "mnuSystemUser"
        Me.mnuSystemUser.Size = New System.Drawing.Size(299, 22)
        Me.mnuSystemUser.Text = "&User Maintenance"
        '
        'mnuSystemChangePassword
        '
        Me.mnuSystemChangePassword.Name = "mnuSystemChangePassword"
        Me.mnuSystemChangePassword.Size = New System.Drawing.Size(299, 22)
        Me.mnuSystemChangePassword.Text = "Change &Password"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(296, 6)
        '
        'mnuSystemSysDefaults
        '
        Me.mnuSystemSysDefaults.Name = "mnuSystemSysDefaults"
        Me.mnuSystemSysDefaults.Size = New System.Drawing.Size(299, 22)
        Me.mnuSystemSysDefaults.Text = "&Company and Invoice Defaults"
        '
        'mnuSystemSalesTax
        '
        Me.mnuSystemSalesTax.Name = "mnuSystemSalesTax"
        Me.mnuSystemSalesTax.Size = New System.Drawing.Size(299, 22)
        Me.mnuSystemSalesTax.Text = "Sales &Tax Defaults"
        '
        'mnuSystemPostingPeriod
        '
        Me.mnuSystemPostingPeriod.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuSystemPostingPeriod.Name = "mnuSystemPostingPeriod"
        Me.mnuSystemPostingPeriod.Size = New System.Drawing.Size(299, 22)
        Me.mnuSystemPostingPeriod.Text = "Set Transactions Posting Per&iod"
        '
        'mnuSystemLogo
        '
        Me.mnuSystemLogo.Name = "mnuSystemLogo"
        Me.mnuSystemLogo.Size = New System.Drawing.Size(299, 22)
        Me.mnuSystemLogo.Text = "Select &Logo File"
        '
        'ToolStripSeparator40
        '
        Me.ToolStripSeparator40.Name = "ToolStripSeparator40"
        Me.ToolStripSeparator40.Size = New System.Drawing.Size(296, 6)
        '
        'mnuSystemPartsDefault
        '
        Me.mnuSystemPartsDefault.Name = "mnuSystemPartsDefault"
        Me.mnuSystemPartsDefault.Size = New System.Drawing.Size(299, 22)
        Me.mnuSystemPartsDefault.Text = "&Parts Inventory Defaults "
        '
        'mnuSystemEstimatesDefault
        '
        Me.mnuSystemEstimatesDefault.Name = "mnuSystemEstimatesDefault"
        Me.mnuSystemEstimatesDefault.Size = New System.Drawing.Size(299, 22)
        Me.mnuSystemEstimatesDefault.Text = "&Estimates Defaults"
        '
        'mnuSystemWODefault
        '
        Me.mnuSystemWODefault.Name = "mnuSystemWODefault"
        Me.mnuSystemWODefault.Size = New System.Drawing.Size(299, 22)
        Me.mnuSystemWODefault.Text = "&Work Order Defaults"
        '
        'mnuSystemEMailDef
        '
        Me.mnuSystemEMailDef.Name = "mnuSystemEMailDef"
        Me.mnuSystemEMailDef.Size = New System.Drawing.Size(299, 22)
        Me.mnuSystemEMailDef.Text = "Set E-&Mail Defaults"
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(296, 6)
        '
        'mnuSystemChequelayout
        '
        Me.mnuSystemChequelayout.Name = "mnuSystemChequelayout"
        Me.mnuSystemChequelayout.Size = New System.Drawing.Size(299, 22)
        Me.mnuSystemChequelayout.Text = "Cheque &Layout Designer"
        '
        'mnuSystemGridLayout
        '
        Me.mnuSystemGridLayout.Name = "mnuSystemGridLayout"
        Me.mnuSystemGridLayout.Size = New System.Drawing.Size(299, 22)
        Me.mnuSystemGridLayout.Text = "Reset all Grid Layout to Defa&ult Settings"
        '
        'ToolStripSeparator35
        '
        Me.ToolStripSeparator35.Name = "ToolStripSeparator35"
        Me.ToolStripSeparator35.Size = New System.Drawing.Size(296, 6)
        '
        'mnuSystemScheduler
        '
        Me.mnuSystemScheduler.Name = "mnuSystemScheduler"
        Me.mnuSystemScheduler.Size = New System.Drawing.Size(299, 22)
        Me.mnuSystemScheduler.Text = "Appointment Sched&uler"
        '
        'mnuSystemSchedulerRemove
        '
        Me.mnuSystemSchedulerRemove.Name = "mnuSystemSchedulerRemove"
        Me.mnuSystemSchedulerRemove.Size = New System.Drawing.Size(299, 22)
        Me.mnuSystemSchedulerRemove.Text = "&Remove Appointments"
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        Me.ToolStripSeparator20.Size = New System.Drawing.Size(296, 6)
        '
        'mnuSystemDataIntegrity
        '
        Me.mnuSystemDataIntegrity.Name = "mnuSystemDataIntegrity"
        Me.mnuSystemDataIntegrity.Size = New System.Drawing.Size(299, 22)
        Me.mnuSystemDataIntegrity.Text = "Data Inte&grity Check"
        '
        'ToolStripSeparator22
        '
        Me.ToolStripSeparator22.Name = "ToolStripSeparator22"
        Me.ToolStripSeparator22.Size = New System.Drawing.Size(296, 6)
        '
        'mnuSystemLicense
        '
        Me.mnuSystemLicense.Name = "mnuSystemLicense"
        Me.mnuSystemLicense.Size = New System.Drawing.Size(299, 22)
        Me.mnuSystemLicense.Text = "License Key Co&de"
        '
        'mnuSystemAbout
        '
        Me.mnuSystemAbout.Name = "mnuSystemAbout"
        Me.mnuSystemAbout.Size = New System.Drawing.Size(299, 22)
        Me.mnuSystemAbout.Text = "&About Truck Repair Shop Invoicing System"
        '
        'mnuSystemTeamViewer
        '
        Me.mnuSystemTeamViewer.Name = "mnuSystemTeamViewer"
        Me.mnuSystemTeamViewer.Size = New System.Drawing.Size(299, 22)
        Me.mnuSystemTeamViewer.Text = "&Remote Support"
        '
        'mnuSystemVehUpdate
        '
        Me.mnuSystemVehUpdate.Name = "mnuSystemVehUpdate"
        Me.mnuSystemVehUpdate.Size = New System.Drawing.Size(299, 22)
        Me.mnuSystemVehUpdate.Text = "Vehicle Information Update"
        '
        'mnuSystemFileUpdate
        '
        Me.mnuSystemFileUpdate.Name = "mnuSystemFileUpdate"
        Me.mnuSystemFileUpdate.Size = New System.Drawing.Size(299, 22)
        Me.mnuSystemFileUpdate.Text = "File Update"
        '
        'mnuSystemTruckIDUpdate
        '
        Me.mnuSystemTruckIDUpdate.Name = "mnuSystemTruckIDUpdate"
        Me.mnuSystemTruckIDUpdate.Size = New System.Drawing.Size(299, 22)
        Me.mnuSystemTruckIDUpdate.Text = "Vehicle ID Update"
        '
        'mnuSystemSPPartsImport
        '
        Me.mnuSystemSPPartsImport.Name = "mnuSystemSPPartsImport"
        Me.mnuSystemSPPartsImport.Size = New System.Drawing.Size(299, 22)
        Me.mnuSystemSPPartsImport.Text = "Import Parts List from E&xcel File"
        '
        'mnuHelpFile
        '
        Me.mnuHelpFile.Name = "mnuHelpFile"
        Me.mnuHelpFile.Overflow = System.Windows.Forms.ToolStripItemOverflow.AsNeeded
        Me.mnuHelpFile.Size = New System.Drawing.Size(44, 20)
        Me.mnuHelpFile.Text = "&Help"
        '
        'TSMenu
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.TSMenu, "Invoicing_Form_FrmMain.htm#FrmMain_TSMenu")
        Me.CNetHelpProvider.SetHelpNavigator(Me.TSMenu, System.Windows.Forms.HelpNavigator.Topic)
        Me.TSMenu.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.TSMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMenuAppointment, Me.TSMenuWorkOrder, Me.TSMenuInvoice, Me.TSMenuReceipts, Me.TSMenuCustomer, Me.TSMenuLabour, Me.TSMenuParts, Me.TSMenuPayables, Me.TSMenuEstimates, Me.TSMenuExit})
        Me.TSMenu.Location = New System.Drawing.Point(0, 24)
        Me.TSMenu.Name = "TSMenu"
        Me.TSMenu.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.CNetHelpProvider.SetShowHelp(Me.TSMenu, True)
        Me.TSMenu.Size = New System.Drawing.Size(1375, 27)
        Me.TSMenu.Stretch = True
        Me.TSMenu.TabIndex = 3
        '
        'TSMenuAppointment
        '
        Me.TSMenuAppointment.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSMenuAppointment.Image = CType(resources.GetObject("TSMenuAppointment.Image"), System.Drawing.Image)
        Me.TSMenuAppointment.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSMenuAppointment.Name = "TSMenuAppointment"
        Me.TSMenuAppointment.Size = New System.Drawing.Size(24, 24)
        Me.TSMenuAppointment.Text = "Appointments"
        Me.TSMenuAppointment.ToolTipText = "Schedule Appointemnts"
        '
        'TSMenuWorkOrder
        '
        Me.TSMenuWorkOrder.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSMenuWorkOrder.Image = CType(resources.GetObject("TSMenuWorkOrder.Image"), System.Drawing.Image)
        Me.TSMenuWorkOrder.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSMenuWorkOrder.Name = "TSMenuWorkOrder"
        Me.TSMenuWorkOrder.Size = New System.Drawing.Size(24, 24)
        Me.TSMenuWorkOrder.Text = "Work Order"
        Me.TSMenuWorkOrder.ToolTipText = "Work Order"
        '
        'TSMenuInvoice
        '
        Me.TSMenuInvoice.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSMenuInvoice.Image = CType(resources.GetObject("TSMenuInvoice.Image"), System.Drawing.Image)
        Me.TSMenuInvoice.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSMenuInvoice.Name = "TSMenuInvoice"
        Me.TSMenuInvoice.Size = New System.Drawing.Size(24, 24)
        Me.TSMenuInvoice.Text = "Invoice"
        '
        'TSMenuReceipts
        '
        Me.TSMenuReceipts.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSMenuReceipts.Image = CType(resources.GetObject("TSMenuReceipts.Image"), System.Drawing.Image)
        Me.TSMenuReceipts.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSMenuReceipts.Name = "TSMenuReceipts"
        Me.TSMenuReceipts.Size = New System.Drawing.Size(24, 24)
        Me.TSMenuReceipts.Text = "Receipts"
        Me.TSMenuReceipts.ToolTipText = "Receipts (Receive Payments)"
        '
        'TSMenuCustomer
        '
        Me.TSMenuCustomer.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSMenuCustomer.Image = CType(resources.GetObject("TSMenuCustomer.Image"), System.Drawing.Image)
        Me.TSMenuCustomer.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSMenuCustomer.Name = "TSMenuCustomer"
        Me.TSMenuCustomer.Size = New System.Drawing.Size(24, 24)
        Me.TSMenuCustomer.Text = "Customer"
        Me.TSMenuCustomer.ToolTipText = "Customer Profile Maintenance"
        '
        'TSMenuLabour
        '
        Me.TSMenuLabour.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSMenuLabour.Image = CType(resources.GetObject("TSMenuLabour.Image"), System.Drawing.Image)
        Me.TSMenuLabour.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSMenuLabour.Name = "TSMenuLabour"
        Me.TSMenuLabour.Size = New System.Drawing.Size(24, 24)
        Me.TSMenuLabour.Text = "Labour"
        Me.TSMenuLabour.ToolTipText = "Labour Rates Definitions List"
        '
        'TSMenuParts
        '
        Me.TSMenuParts.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSMenuParts.Image = CType(resources.GetObject("TSMenuParts.Image"), System.Drawing.Image)
        Me.TSMenuParts.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSMenuParts.Name = "TSMenuParts"
        Me.TSMenuParts.Size = New System.Drawing.Size(24, 24)
        Me.TSMenuParts.Text = "Parts"
        '
        'TSMenuPayables
        '
        Me.TSMenuPayables.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSMenuPayables.Image = CType(resources.GetObject("TSMenuPayables.Image"), System.Drawing.Image)
        Me.TSMenuPayables.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSMenuPayables.Name = "TSMenuPayables"
        Me.TSMenuPayables.Size = New System.Drawing.Size(24, 24)
        Me.TSMenuPayables.Text = "Payables"
        Me.TSMenuPayables.ToolTipText = "Payables Invoice"
        '
        'TSMenuEstimates
        '
        Me.TSMenuEstimates.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSMenuEstimates.Image = CType(resources.GetObject("TSMenuEstimates.Image"), System.Drawing.Image)
        Me.TSMenuEstimates.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSMenuEstimates.Name = "TSMenuEstimates"
        Me.TSMenuEstimates.Size = New System.Drawing.Size(24, 24)
        Me.TSMenuEstimates.Text = "Estimate"
        '
        'TSMenuExit
        '
        Me.TSMenuExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSMenuExit.Image = CType(resources.GetObject("TSMenuExit.Image"), System.Drawing.Image)
        Me.TSMenuExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSMenuExit.Name = "TSMenuExit"
        Me.TSMenuExit.Size = New System.Drawing.Size(24, 24)
        Me.TSMenuExit.Text = "Exit"
        Me.TSMenuExit.ToolTipText = "Close Truck Repair Shop Invoicing System"
        '
        'lblCopyRight
        '
        Me.lblCopyRight.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblCopyRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblCopyRight, "Invoicing_Form_FrmMain.htm#FrmMain_Label1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblCopyRight, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblCopyRight.Location = New System.Drawing.Point(0, 779)
        Me.lblCopyRight.Name = "lblCopyRight"
        Me.CNetHelpProvider.SetShowHelp(Me.lblCopyRight, True)
        Me.lblCopyRight.Size = New System.Drawing.Size(1375, 22)
        Me.lblCopyRight.TabIndex = 4
        Me.lblCopyRight.Text = resources.GetString("lblCopyRight.Text")
        Me.lblCopyRight.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblCopyRight.UseMnemonic = False
        '
        'CNetHelpProvider
        '
        Me.CNetHelpProvider.HelpNamespace = "Invoicing.chm"
        '
        'DbGCust
        '
        Me.DbGCust.AllowUpdate = False
        Me.DbGCust.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DbGCust.Caption = "Customers with Outstanding Balance "
        Me.DbGCust.Cursor = System.Windows.Forms.Cursors.Default
        Me.DbGCust.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DbGCust.ForeColor = System.Drawing.Color.Red
        Me.DbGCust.GroupByCaption = "Drag a column header here to group by that column"
        Me.CNetHelpProvider.SetHelpKeyword(Me.DbGCust, "")
        Me.CNetHelpProvider.SetHelpNavigator(Me.DbGCust, System.Windows.Forms.HelpNavigator.Topic)
        Me.DbGCust.Images.Add(CType(resources.GetObject("DbGCust.Images"), System.Drawing.Image))
        Me.DbGCust.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DbGCust.Location = New System.Drawing.Point(764, 54)
        Me.DbGCust.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.HighlightRow
        Me.DbGCust.Name = "DbGCust"
        Me.DbGCust.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.DbGCust.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.DbGCust.PreviewInfo.ZoomFactor = 75.0R
        Me.DbGCust.PrintInfo.PageSettings = CType(resources.GetObject("DbGCust.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.DbGCust.PropBag = resources.GetString("DbGCust.PropBag")
        Me.DbGCust.RowHeight = 18
        Me.DbGCust.RowSubDividerColor = System.Drawing.Color.White
        Me.CNetHelpProvider.SetShowHelp(Me.DbGCust, True)
        Me.DbGCust.Size = New System.Drawing.Size(611, 722)
        Me.DbGCust.TabIndex = 5
        Me.DbGCust.Text = "Customers with Outstanding Balance "
        Me.DbGCust.Visible = False
        Me.DbGCust.VisualStyle = C1.Win.C1TrueDBGrid.VisualStyle.Office2010Blue
        '
        'C1SizerL
        '
        Me.C1SizerL.SetAutoResize(Me, True)
        '
        'FrmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1375, 824)
        Me.Controls.Add(Me.DbGCust)
        Me.Controls.Add(Me.lblCopyRight)
        Me.Controls.Add(Me.TSMenu)
        Me.Controls.Add(Me.StatBar)
        Me.Controls.Add(Me.MSMainMenu)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me, "Invoicing_Form_FrmMain.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MSMainMenu
        Me.Name = "FrmMain"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Truck Repair Shop Invoicing System"
        CType(Me.StatBarPan1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatBarPan2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MSMainMenu.ResumeLayout(False)
        Me.MSMainMenu.PerformLayout()
        Me.TSMenu.ResumeLayout(False)
        Me.TSMenu.PerformLayout()
        CType(Me.DbGCust, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SizerL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
