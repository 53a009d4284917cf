Partial Class FrmWO
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmWO))
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.TSFind = New System.Windows.Forms.ToolStripButton()
        Me.TSFindQS = New System.Windows.Forms.ToolStripButton()
        Me.TSNew = New System.Windows.Forms.ToolStripButton()
        Me.TSRequest = New System.Windows.Forms.ToolStripButton()
        Me.TSParts = New System.Windows.Forms.ToolStripButton()
        Me.TSLabour = New System.Windows.Forms.ToolStripButton()
        Me.TSPartsPO = New System.Windows.Forms.ToolStripButton()
        Me.TSPrevious = New System.Windows.Forms.ToolStripButton()
        Me.TSNext = New System.Windows.Forms.ToolStripButton()
        Me.TSPrint = New System.Windows.Forms.ToolStripButton()
        Me.TSInvoice = New System.Windows.Forms.ToolStripButton()
        Me.TSReminder = New System.Windows.Forms.ToolStripButton()
        Me.TSExit = New System.Windows.Forms.ToolStripButton()
        Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.MSWOMenu = New System.Windows.Forms.MenuStrip()
        Me.mnuWOFind = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWOFindWOSch = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuWOFindQuickSearch = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWONew = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWOEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWOEditWOHeader = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuWOEditWORequest = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWOEditWOPartsDetail = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWOEditWOLabourDetail = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuWOEditShopSupplies = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuWOEditCustomer = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWOService = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWOParts = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWOLabour = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWOPartPO = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWOHours = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWOPrevious = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWONext = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWOView = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWOViewWOHeader = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWOViewWOSRequest = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWOViewPartsDetail = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWOViewLabourDetail = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuWOViewCustomerInformation = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWOPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWOPrintWORequest = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuWOPrintWorkOrder = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWODeductible = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWODeductibleInsured = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWOToInvoice = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWOAppointment = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWOReminder = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWOExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblCustBal = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.lblConf = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.lblBodyStyle = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.lblEngineSerial = New System.Windows.Forms.Label()
        Me.llEMail = New System.Windows.Forms.LinkLabel()
        Me.lblFleet = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.lblModel = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lblSixId = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.ChkSupYn = New System.Windows.Forms.CheckBox()
        Me.ChkAcct = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblOtherTax2Text = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblOtherTax2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblOtherTax1Text = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblOtherTax1 = New System.Windows.Forms.Label()
        Me.lblPstText = New System.Windows.Forms.Label()
        Me.lblInvoice = New System.Windows.Forms.Label()
        Me.lblPst = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblGstText = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.lblGst = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.lblSubTot = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.lblMech = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblSupplies = New System.Windows.Forms.Label()
        Me.lblLabCap = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblLabour = New System.Windows.Forms.Label()
        Me.lblPhoneCap = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblFaxCap = New System.Windows.Forms.Label()
        Me.lblOrdDate = New System.Windows.Forms.Label()
        Me.lblParts = New System.Windows.Forms.Label()
        Me.lblOrderNum = New System.Windows.Forms.Label()
        Me.lblInvoiced = New System.Windows.Forms.Label()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.lblCust_Id = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblContact = New System.Windows.Forms.Label()
        Me.ChkChgPst = New System.Windows.Forms.CheckBox()
        Me.lblCompany = New System.Windows.Forms.Label()
        Me.lblAddr1 = New System.Windows.Forms.Label()
        Me.lblAddr2 = New System.Windows.Forms.Label()
        Me.lblCity = New System.Windows.Forms.Label()
        Me.lblProvince = New System.Windows.Forms.Label()
        Me.lblPhone = New System.Windows.Forms.Label()
        Me.lblRemarks = New System.Windows.Forms.Label()
        Me.lblPostalCode = New System.Windows.Forms.Label()
        Me.lblFax = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.lblCellNo = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.lblPlateNo = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lblUnitNo = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.lblDecal = New System.Windows.Forms.Label()
        Me.lblMVDate = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.lblYear = New System.Windows.Forms.Label()
        Me.lblPstNo = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.lblPstNoText = New System.Windows.Forms.Label()
        Me.lblMake = New System.Windows.Forms.Label()
        Me.lblHours = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.lblVeh_Id = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.lblRegNo = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.lblPoNum = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.lblMileage = New System.Windows.Forms.Label()
        Me.lblKmMp = New System.Windows.Forms.Label()
        Me.SyraLioHelpProvider = New System.Windows.Forms.HelpProvider()
        Me.lblPickUpDate = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lblCustRef = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.lblChg = New System.Windows.Forms.Label()
        Me.lblGlCode = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.lblCostCenter = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.mnuWOSMSText = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSSMSText = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip.SuspendLayout()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MSWOMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        Me.ToolStrip.BackColor = System.Drawing.Color.Gainsboro
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.ToolStrip, "Invoicing_Form_FrmWO.htm#FrmWO_ToolStrip")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.ToolStrip, System.Windows.Forms.HelpNavigator.Topic)
        Me.ToolStrip.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSFind, Me.TSFindQS, Me.TSNew, Me.TSRequest, Me.TSParts, Me.TSLabour, Me.TSPartsPO, Me.TSPrevious, Me.TSNext, Me.TSPrint, Me.TSInvoice, Me.TSReminder, Me.TSSMSText, Me.TSExit})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip.Name = "ToolStrip"
        Me.SyraLioHelpProvider.SetShowHelp(Me.ToolStrip, True)
        Me.ToolStrip.Size = New System.Drawing.Size(1130, 27)
        Me.ToolStrip.TabIndex = 251
        '
        'TSFind
        '
        Me.TSFind.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSFind.Image = CType(resources.GetObject("TSFind.Image"), System.Drawing.Image)
        Me.TSFind.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSFind.Name = "TSFind"
        Me.TSFind.Size = New System.Drawing.Size(24, 24)
        Me.TSFind.Text = "Find"
        Me.TSFind.ToolTipText = "Search Work Order"
        '
        'TSFindQS
        '
        Me.TSFindQS.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSFindQS.Image = CType(resources.GetObject("TSFindQS.Image"), System.Drawing.Image)
        Me.TSFindQS.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSFindQS.Name = "TSFindQS"
        Me.TSFindQS.Size = New System.Drawing.Size(24, 24)
        Me.TSFindQS.Text = "Quick Search"
        Me.TSFindQS.ToolTipText = "Quick Work Order Search by Work Order Number or Work Order Number"
        '
        'TSNew
        '
        Me.TSNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSNew.Image = CType(resources.GetObject("TSNew.Image"), System.Drawing.Image)
        Me.TSNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSNew.Name = "TSNew"
        Me.TSNew.Size = New System.Drawing.Size(24, 24)
        Me.TSNew.Text = "New"
        Me.TSNew.ToolTipText = "New Work Order"
        '
        'TSRequest
        '
        Me.TSRequest.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSRequest.Image = CType(resources.GetObject("TSRequest.Image"), System.Drawing.Image)
        Me.TSRequest.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSRequest.Name = "TSRequest"
        Me.TSRequest.Size = New System.Drawing.Size(24, 24)
        Me.TSRequest.Text = "Request"
        Me.TSRequest.ToolTipText = "Work Request"
        '
        'TSParts
        '
        Me.TSParts.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSParts.Image = CType(resources.GetObject("TSParts.Image"), System.Drawing.Image)
        Me.TSParts.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSParts.Name = "TSParts"
        Me.TSParts.Size = New System.Drawing.Size(24, 24)
        Me.TSParts.Text = "Parts"
        Me.TSParts.ToolTipText = "Work Order Parts"
        '
        'TSLabour
        '
        Me.TSLabour.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSLabour.Image = CType(resources.GetObject("TSLabour.Image"), System.Drawing.Image)
        Me.TSLabour.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSLabour.Name = "TSLabour"
        Me.TSLabour.Size = New System.Drawing.Size(24, 24)
        Me.TSLabour.Text = "Labour"
        Me.TSLabour.ToolTipText = "Work Order Labour"
        '
        'TSPartsPO
        '
        Me.TSPartsPO.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSPartsPO.Image = CType(resources.GetObject("TSPartsPO.Image"), System.Drawing.Image)
        Me.TSPartsPO.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSPartsPO.Name = "TSPartsPO"
        Me.TSPartsPO.Size = New System.Drawing.Size(24, 24)
        Me.TSPartsPO.Text = "Part P/O"
        Me.TSPartsPO.ToolTipText = "Enter Parts Purchase Order"
        '
        'TSPrevious
        '
        Me.TSPrevious.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSPrevious.Image = CType(resources.GetObject("TSPrevious.Image"), System.Drawing.Image)
        Me.TSPrevious.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSPrevious.Name = "TSPrevious"
        Me.TSPrevious.Size = New System.Drawing.Size(24, 24)
        Me.TSPrevious.Text = "Previous"
        Me.TSPrevious.ToolTipText = "Move to Previous Work Order"
        '
        'TSNext
        '
        Me.TSNext.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSNext.Image = CType(resources.GetObject("TSNext.Image"), System.Drawing.Image)
        Me.TSNext.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSNext.Name = "TSNext"
        Me.TSNext.Size = New System.Drawing.Size(24, 24)
        Me.TSNext.Text = "Next"
        Me.TSNext.ToolTipText = "Move to Next Work Order"
        '
        'TSPrint
        '
        Me.TSPrint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSPrint.Image = CType(resources.GetObject("TSPrint.Image"), System.Drawing.Image)
        Me.TSPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSPrint.Name = "TSPrint"
        Me.TSPrint.Size = New System.Drawing.Size(24, 24)
        Me.TSPrint.Text = "Print"
        Me.TSPrint.ToolTipText = "Print Work Order"
        '
        'TSInvoice
        '
        Me.TSInvoice.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSInvoice.Image = CType(resources.GetObject("TSInvoice.Image"), System.Drawing.Image)
        Me.TSInvoice.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSInvoice.Name = "TSInvoice"
        Me.TSInvoice.Size = New System.Drawing.Size(24, 24)
        Me.TSInvoice.Text = "Invoice"
        Me.TSInvoice.ToolTipText = "Invoice Work Order"
        '
        'TSReminder
        '
        Me.TSReminder.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSReminder.Image = CType(resources.GetObject("TSReminder.Image"), System.Drawing.Image)
        Me.TSReminder.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSReminder.Name = "TSReminder"
        Me.TSReminder.Size = New System.Drawing.Size(24, 24)
        Me.TSReminder.Text = "Reminder"
        Me.TSReminder.ToolTipText = "Next Service Due Reminder"
        '
        'TSExit
        '
        Me.TSExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSExit.Image = CType(resources.GetObject("TSExit.Image"), System.Drawing.Image)
        Me.TSExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSExit.Name = "TSExit"
        Me.TSExit.Size = New System.Drawing.Size(24, 24)
        Me.TSExit.Text = "Exit"
        Me.TSExit.ToolTipText = "Close and Exit Work Order Screen"
        '
        'MSWOMenu
        '
        Me.MSWOMenu.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.MSWOMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuWOFind, Me.mnuWONew, Me.mnuWOEdit, Me.mnuWOService, Me.mnuWOParts, Me.mnuWOLabour, Me.mnuWOPartPO, Me.mnuWOHours, Me.mnuWOPrevious, Me.mnuWONext, Me.mnuWOView, Me.mnuWOPrint, Me.mnuWODeductible, Me.mnuWOToInvoice, Me.mnuWOAppointment, Me.mnuWOReminder, Me.mnuWOSMSText, Me.mnuWOExit})
        Me.MSWOMenu.Location = New System.Drawing.Point(0, 0)
        Me.MSWOMenu.Name = "MSWOMenu"
        Me.MSWOMenu.Size = New System.Drawing.Size(1130, 24)
        Me.MSWOMenu.TabIndex = 252
        Me.MSWOMenu.Text = "MenuStrip1"
        '
        'mnuWOFind
        '
        Me.mnuWOFind.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuWOFindWOSch, Me.ToolStripSeparator11, Me.mnuWOFindQuickSearch})
        Me.mnuWOFind.Name = "mnuWOFind"
        Me.mnuWOFind.Size = New System.Drawing.Size(82, 20)
        Me.mnuWOFind.Text = "&Find/Search"
        Me.mnuWOFind.ToolTipText = "Search Previously created Invoices"
        '
        'mnuWOFindWOSch
        '
        Me.mnuWOFindWOSch.Name = "mnuWOFindWOSch"
        Me.mnuWOFindWOSch.Size = New System.Drawing.Size(363, 22)
        Me.mnuWOFindWOSch.Text = "&Search Work Order by Customer / Work Order Number"
        Me.mnuWOFindWOSch.ToolTipText = "Search Work Order by Customer and Work Order Number"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(360, 6)
        '
        'mnuWOFindQuickSearch
        '
        Me.mnuWOFindQuickSearch.Name = "mnuWOFindQuickSearch"
        Me.mnuWOFindQuickSearch.Size = New System.Drawing.Size(363, 22)
        Me.mnuWOFindQuickSearch.Text = "&Quick Search"
        Me.mnuWOFindQuickSearch.ToolTipText = "Search Invoice by Invoice Number or Work Order Number"
        '
        'mnuWONew
        '
        Me.mnuWONew.Name = "mnuWONew"
        Me.mnuWONew.Size = New System.Drawing.Size(43, 20)
        Me.mnuWONew.Text = "&New"
        Me.mnuWONew.ToolTipText = "Create A New Invoice"
        '
        'mnuWOEdit
        '
        Me.mnuWOEdit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuWOEditWOHeader, Me.ToolStripSeparator6, Me.mnuWOEditWORequest, Me.mnuWOEditWOPartsDetail, Me.mnuWOEditWOLabourDetail, Me.ToolStripSeparator2, Me.mnuWOEditShopSupplies, Me.ToolStripSeparator1, Me.mnuWOEditCustomer})
        Me.mnuWOEdit.Name = "mnuWOEdit"
        Me.mnuWOEdit.Size = New System.Drawing.Size(39, 20)
        Me.mnuWOEdit.Text = "&Edit"
        Me.mnuWOEdit.ToolTipText = "Edit (Change) Invoice"
        '
        'mnuWOEditWOHeader
        '
        Me.mnuWOEditWOHeader.Name = "mnuWOEditWOHeader"
        Me.mnuWOEditWOHeader.Size = New System.Drawing.Size(220, 22)
        Me.mnuWOEditWOHeader.Text = "&Work Order Header"
        Me.mnuWOEditWOHeader.ToolTipText = "Edit (Modify) Customer / Vehicle information on the Work Order"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(217, 6)
        '
        'mnuWOEditWORequest
        '
        Me.mnuWOEditWORequest.Name = "mnuWOEditWORequest"
        Me.mnuWOEditWORequest.Size = New System.Drawing.Size(220, 22)
        Me.mnuWOEditWORequest.Text = "Work Order &Service Request"
        '
        'mnuWOEditWOPartsDetail
        '
        Me.mnuWOEditWOPartsDetail.Name = "mnuWOEditWOPartsDetail"
        Me.mnuWOEditWOPartsDetail.Size = New System.Drawing.Size(220, 22)
        Me.mnuWOEditWOPartsDetail.Text = "Work Order &Parts Detail"
        Me.mnuWOEditWOPartsDetail.ToolTipText = "Change (Modify) Work Order Parts"
        '
        'mnuWOEditWOLabourDetail
        '
        Me.mnuWOEditWOLabourDetail.Name = "mnuWOEditWOLabourDetail"
        Me.mnuWOEditWOLabourDetail.Size = New System.Drawing.Size(220, 22)
        Me.mnuWOEditWOLabourDetail.Text = "Work Order &Labour Detail"
        Me.mnuWOEditWOLabourDetail.ToolTipText = "Change (Modify) Work Order Labour "
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(217, 6)
        '
        'mnuWOEditShopSupplies
        '
        Me.mnuWOEditShopSupplies.Name = "mnuWOEditShopSupplies"
        Me.mnuWOEditShopSupplies.Size = New System.Drawing.Size(220, 22)
        Me.mnuWOEditShopSupplies.Text = "S&hop Supplies"
        Me.mnuWOEditShopSupplies.ToolTipText = "Manually Enter Shop Supplies amount"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(217, 6)
        '
        'mnuWOEditCustomer
        '
        Me.mnuWOEditCustomer.Name = "mnuWOEditCustomer"
        Me.mnuWOEditCustomer.Size = New System.Drawing.Size(220, 22)
        Me.mnuWOEditCustomer.Text = "&Customer"
        Me.mnuWOEditCustomer.ToolTipText = "Change (Modify) on account Customer Profile"
        '
        'mnuWOService
        '
        Me.mnuWOService.Name = "mnuWOService"
        Me.mnuWOService.Size = New System.Drawing.Size(61, 20)
        Me.mnuWOService.Text = "Re&quest"
        '
        'mnuWOParts
        '
        Me.mnuWOParts.Name = "mnuWOParts"
        Me.mnuWOParts.Size = New System.Drawing.Size(45, 20)
        Me.mnuWOParts.Text = "&Parts"
        Me.mnuWOParts.ToolTipText = "Work Order Parts"
        '
        'mnuWOLabour
        '
        Me.mnuWOLabour.Name = "mnuWOLabour"
        Me.mnuWOLabour.Size = New System.Drawing.Size(56, 20)
        Me.mnuWOLabour.Text = "&Labour"
        Me.mnuWOLabour.ToolTipText = "Work Order Labour"
        '
        'mnuWOPartPO
        '
        Me.mnuWOPartPO.Name = "mnuWOPartPO"
        Me.mnuWOPartPO.Size = New System.Drawing.Size(69, 20)
        Me.mnuWOPartPO.Text = "P&arts P/O"
        Me.mnuWOPartPO.ToolTipText = "Parts Purchase Orders"
        '
        'mnuWOHours
        '
        Me.mnuWOHours.Name = "mnuWOHours"
        Me.mnuWOHours.Size = New System.Drawing.Size(51, 20)
        Me.mnuWOHours.Text = "&Hours"
        '
        'mnuWOPrevious
        '
        Me.mnuWOPrevious.Name = "mnuWOPrevious"
        Me.mnuWOPrevious.Size = New System.Drawing.Size(64, 20)
        Me.mnuWOPrevious.Text = "Pre&vious"
        Me.mnuWOPrevious.ToolTipText = "Move to Previous Work Orders"
        '
        'mnuWONext
        '
        Me.mnuWONext.Name = "mnuWONext"
        Me.mnuWONext.Overflow = System.Windows.Forms.ToolStripItemOverflow.AsNeeded
        Me.mnuWONext.Size = New System.Drawing.Size(43, 20)
        Me.mnuWONext.Text = "Nex&t"
        Me.mnuWONext.ToolTipText = "Move to Next Work Orders"
        '
        'mnuWOView
        '
        Me.mnuWOView.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuWOViewWOHeader, Me.mnuWOViewWOSRequest, Me.mnuWOViewPartsDetail, Me.mnuWOViewLabourDetail, Me.ToolStripSeparator3, Me.mnuWOViewCustomerInformation})
        Me.mnuWOView.Name = "mnuWOView"
        Me.mnuWOView.Overflow = System.Windows.Forms.ToolStripItemOverflow.AsNeeded
        Me.mnuWOView.Size = New System.Drawing.Size(44, 20)
        Me.mnuWOView.Text = "&View"
        Me.mnuWOView.ToolTipText = "View Invoice and related links"
        '
        'mnuWOViewWOHeader
        '
        Me.mnuWOViewWOHeader.Name = "mnuWOViewWOHeader"
        Me.mnuWOViewWOHeader.Size = New System.Drawing.Size(220, 22)
        Me.mnuWOViewWOHeader.Text = "Work Order &Header"
        Me.mnuWOViewWOHeader.ToolTipText = "View Work Order Header (Customer and Vehicle information)"
        '
        'mnuWOViewWOSRequest
        '
        Me.mnuWOViewWOSRequest.Name = "mnuWOViewWOSRequest"
        Me.mnuWOViewWOSRequest.Size = New System.Drawing.Size(220, 22)
        Me.mnuWOViewWOSRequest.Text = "Work Order &Service Request"
        '
        'mnuWOViewPartsDetail
        '
        Me.mnuWOViewPartsDetail.Name = "mnuWOViewPartsDetail"
        Me.mnuWOViewPartsDetail.Size = New System.Drawing.Size(220, 22)
        Me.mnuWOViewPartsDetail.Text = "&Parts Detail"
        Me.mnuWOViewPartsDetail.ToolTipText = "View Work Order Parts detail"
        '
        'mnuWOViewLabourDetail
        '
        Me.mnuWOViewLabourDetail.Name = "mnuWOViewLabourDetail"
        Me.mnuWOViewLabourDetail.Size = New System.Drawing.Size(220, 22)
        Me.mnuWOViewLabourDetail.Text = "&Labour Detail"
        Me.mnuWOViewLabourDetail.ToolTipText = "View Work Order Labour Detail"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(217, 6)
        '
        'mnuWOViewCustomerInformation
        '
        Me.mnuWOViewCustomerInformation.Name = "mnuWOViewCustomerInformation"
        Me.mnuWOViewCustomerInformation.Size = New System.Drawing.Size(220, 22)
        Me.mnuWOViewCustomerInformation.Text = "&Customer Information"
        Me.mnuWOViewCustomerInformation.ToolTipText = "View Customer Profile"
        '
        'mnuWOPrint
        '
        Me.mnuWOPrint.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuWOPrintWORequest, Me.ToolStripSeparator5, Me.mnuWOPrintWorkOrder})
        Me.mnuWOPrint.Name = "mnuWOPrint"
        Me.mnuWOPrint.Overflow = System.Windows.Forms.ToolStripItemOverflow.AsNeeded
        Me.mnuWOPrint.Size = New System.Drawing.Size(44, 20)
        Me.mnuWOPrint.Text = "P&rint"
        Me.mnuWOPrint.ToolTipText = "Print Work Order - Request and Work Order"
        '
        'mnuWOPrintWORequest
        '
        Me.mnuWOPrintWORequest.Name = "mnuWOPrintWORequest"
        Me.mnuWOPrintWORequest.Size = New System.Drawing.Size(180, 22)
        Me.mnuWOPrintWORequest.Text = "&Work Order Request"
        Me.mnuWOPrintWORequest.ToolTipText = "Print Work Order Request Displayed"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(177, 6)
        '
        'mnuWOPrintWorkOrder
        '
        Me.mnuWOPrintWorkOrder.Name = "mnuWOPrintWorkOrder"
        Me.mnuWOPrintWorkOrder.Size = New System.Drawing.Size(180, 22)
        Me.mnuWOPrintWorkOrder.Text = "Work &Order"
        Me.mnuWOPrintWorkOrder.ToolTipText = "Print Work Order"
        '
        'mnuWODeductible
        '
        Me.mnuWODeductible.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuWODeductibleInsured})
        Me.mnuWODeductible.Name = "mnuWODeductible"
        Me.mnuWODeductible.Overflow = System.Windows.Forms.ToolStripItemOverflow.AsNeeded
        Me.mnuWODeductible.Size = New System.Drawing.Size(76, 20)
        Me.mnuWODeductible.Text = "&Deductible"
        Me.mnuWODeductible.ToolTipText = "Applies to Insurance Claim Work Order only"
        '
        'mnuWODeductibleInsured
        '
        Me.mnuWODeductibleInsured.Name = "mnuWODeductibleInsured"
        Me.mnuWODeductibleInsured.Size = New System.Drawing.Size(265, 22)
        Me.mnuWODeductibleInsured.Text = "Deductible and  Insured Information"
        Me.mnuWODeductibleInsured.ToolTipText = "Enter deductible amount and Insured information"
        '
        'mnuWOToInvoice
        '
        Me.mnuWOToInvoice.Name = "mnuWOToInvoice"
        Me.mnuWOToInvoice.Overflow = System.Windows.Forms.ToolStripItemOverflow.AsNeeded
        Me.mnuWOToInvoice.Size = New System.Drawing.Size(57, 20)
        Me.mnuWOToInvoice.Text = "&Invoice"
        '
        'mnuWOAppointment
        '
        Me.mnuWOAppointment.Name = "mnuWOAppointment"
        Me.mnuWOAppointment.Overflow = System.Windows.Forms.ToolStripItemOverflow.AsNeeded
        Me.mnuWOAppointment.Size = New System.Drawing.Size(90, 20)
        Me.mnuWOAppointment.Text = "Appoint&ment"
        '
        'mnuWOReminder
        '
        Me.mnuWOReminder.Name = "mnuWOReminder"
        Me.mnuWOReminder.Overflow = System.Windows.Forms.ToolStripItemOverflow.AsNeeded
        Me.mnuWOReminder.Size = New System.Drawing.Size(70, 20)
        Me.mnuWOReminder.Text = "Remi&nder"
        '
        'mnuWOExit
        '
        Me.mnuWOExit.Name = "mnuWOExit"
        Me.mnuWOExit.Overflow = System.Windows.Forms.ToolStripItemOverflow.AsNeeded
        Me.mnuWOExit.Size = New System.Drawing.Size(37, 20)
        Me.mnuWOExit.Text = "E&xit"
        Me.mnuWOExit.ToolTipText = "Cloase and Exit Work Order Screen"
        '
        'lblCustBal
        '
        Me.lblCustBal.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblCustBal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCustBal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustBal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblCustBal, "Invoicing_Form_FrmWO.htm#FrmWO_lblCustBal")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblCustBal, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblCustBal.Location = New System.Drawing.Point(360, 656)
        Me.lblCustBal.Name = "lblCustBal"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblCustBal, True)
        Me.lblCustBal.Size = New System.Drawing.Size(436, 19)
        Me.lblCustBal.TabIndex = 402
        Me.lblCustBal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.Transparent
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label40, "Invoicing_Form_FrmWO.htm#FrmWO_Label40")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label40, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label40.Location = New System.Drawing.Point(319, 395)
        Me.Label40.Name = "Label40"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label40, True)
        Me.Label40.Size = New System.Drawing.Size(137, 18)
        Me.Label40.TabIndex = 400
        Me.Label40.Text = "Decal Confirmation #:"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblConf
        '
        Me.lblConf.BackColor = System.Drawing.Color.White
        Me.lblConf.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblConf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConf.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblConf, "Invoicing_Form_FrmWO.htm#FrmWO_lblConf")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblConf, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblConf.Location = New System.Drawing.Point(457, 395)
        Me.lblConf.Name = "lblConf"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblConf, True)
        Me.lblConf.Size = New System.Drawing.Size(227, 18)
        Me.lblConf.TabIndex = 401
        Me.lblConf.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label39, "Invoicing_Form_FrmWO.htm#FrmWO_Label39")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label39, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label39.Location = New System.Drawing.Point(381, 326)
        Me.Label39.Name = "Label39"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label39, True)
        Me.Label39.Size = New System.Drawing.Size(75, 19)
        Me.Label39.TabIndex = 398
        Me.Label39.Text = "Body Style:"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBodyStyle
        '
        Me.lblBodyStyle.BackColor = System.Drawing.Color.White
        Me.lblBodyStyle.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBodyStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBodyStyle.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblBodyStyle, "Invoicing_Form_FrmWO.htm#FrmWO_lblBodyStyle")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblBodyStyle, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblBodyStyle.Location = New System.Drawing.Point(457, 326)
        Me.lblBodyStyle.Name = "lblBodyStyle"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblBodyStyle, True)
        Me.lblBodyStyle.Size = New System.Drawing.Size(258, 19)
        Me.lblBodyStyle.TabIndex = 399
        Me.lblBodyStyle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblBodyStyle.UseMnemonic = False
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label37, "Invoicing_Form_FrmWO.htm#FrmWO_Label37")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label37, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label37.Location = New System.Drawing.Point(352, 420)
        Me.Label37.Name = "Label37"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label37, True)
        Me.Label37.Size = New System.Drawing.Size(104, 20)
        Me.Label37.TabIndex = 396
        Me.Label37.Text = "Engine Serial #:"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEngineSerial
        '
        Me.lblEngineSerial.BackColor = System.Drawing.Color.White
        Me.lblEngineSerial.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblEngineSerial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEngineSerial.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblEngineSerial, "Invoicing_Form_FrmWO.htm#FrmWO_lblEngineSerial")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblEngineSerial, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblEngineSerial.Location = New System.Drawing.Point(457, 420)
        Me.lblEngineSerial.Name = "lblEngineSerial"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblEngineSerial, True)
        Me.lblEngineSerial.Size = New System.Drawing.Size(227, 20)
        Me.lblEngineSerial.TabIndex = 397
        Me.lblEngineSerial.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblEngineSerial.UseMnemonic = False
        '
        'llEMail
        '
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.llEMail, "Invoicing_Form_FrmWO.htm#FrmWO_llEMail")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.llEMail, System.Windows.Forms.HelpNavigator.Topic)
        Me.llEMail.Location = New System.Drawing.Point(714, 71)
        Me.llEMail.Name = "llEMail"
        Me.SyraLioHelpProvider.SetShowHelp(Me.llEMail, True)
        Me.llEMail.Size = New System.Drawing.Size(368, 18)
        Me.llEMail.TabIndex = 395
        Me.llEMail.TabStop = True
        Me.llEMail.Text = "E-Mail"
        '
        'lblFleet
        '
        Me.lblFleet.BackColor = System.Drawing.Color.LightGray
        Me.lblFleet.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFleet.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFleet.ForeColor = System.Drawing.Color.Blue
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblFleet, "Invoicing_Form_FrmWO.htm#FrmWO_lblFleet")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblFleet, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblFleet.Location = New System.Drawing.Point(508, 214)
        Me.lblFleet.Name = "lblFleet"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblFleet, True)
        Me.lblFleet.Size = New System.Drawing.Size(152, 19)
        Me.lblFleet.TabIndex = 394
        Me.lblFleet.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox6
        '
        Me.GroupBox6.BackColor = System.Drawing.Color.Gray
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox6, "Invoicing_Form_FrmWO.htm#FrmWO_GroupBox6")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox6, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox6.Location = New System.Drawing.Point(147, 594)
        Me.GroupBox6.Name = "GroupBox6"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox6, True)
        Me.GroupBox6.Size = New System.Drawing.Size(143, 3)
        Me.GroupBox6.TabIndex = 391
        Me.GroupBox6.TabStop = False
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label35, "Invoicing_Form_FrmWO.htm#FrmWO_Label35")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label35, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label35.Location = New System.Drawing.Point(352, 304)
        Me.Label35.Name = "Label35"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label35, True)
        Me.Label35.Size = New System.Drawing.Size(104, 19)
        Me.Label35.TabIndex = 389
        Me.Label35.Text = "Model:"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblModel
        '
        Me.lblModel.BackColor = System.Drawing.Color.White
        Me.lblModel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblModel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblModel.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblModel, "Invoicing_Form_FrmWO.htm#FrmWO_lblModel")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblModel, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblModel.Location = New System.Drawing.Point(457, 304)
        Me.lblModel.Name = "lblModel"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblModel, True)
        Me.lblModel.Size = New System.Drawing.Size(258, 19)
        Me.lblModel.TabIndex = 390
        Me.lblModel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblModel.UseMnemonic = False
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label13, "Invoicing_Form_FrmWO.htm#FrmWO_Label13")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label13, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label13.Location = New System.Drawing.Point(29, 371)
        Me.Label13.Name = "Label13"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label13, True)
        Me.Label13.Size = New System.Drawing.Size(118, 18)
        Me.Label13.TabIndex = 387
        Me.Label13.Text = "Last 6/8 Digits of VIN:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSixId
        '
        Me.lblSixId.BackColor = System.Drawing.Color.White
        Me.lblSixId.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSixId.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSixId.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblSixId, "Invoicing_Form_FrmWO.htm#FrmWO_lblSixId")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblSixId, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblSixId.Location = New System.Drawing.Point(148, 371)
        Me.lblSixId.Name = "lblSixId"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblSixId, True)
        Me.lblSixId.Size = New System.Drawing.Size(107, 18)
        Me.lblSixId.TabIndex = 388
        Me.lblSixId.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblSixId.UseMnemonic = False
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.Gray
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox5, "Invoicing_Form_FrmWO.htm#FrmWO_GroupBox5")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox5, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox5.Location = New System.Drawing.Point(0, 268)
        Me.GroupBox5.Name = "GroupBox5"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox5, True)
        Me.GroupBox5.Size = New System.Drawing.Size(1136, 2)
        Me.GroupBox5.TabIndex = 386
        Me.GroupBox5.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Gray
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox3, "Invoicing_Form_FrmWO.htm#FrmWO_GroupBox3")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox3, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox3.Location = New System.Drawing.Point(0, 507)
        Me.GroupBox3.Name = "GroupBox3"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox3, True)
        Me.GroupBox3.Size = New System.Drawing.Size(1136, 2)
        Me.GroupBox3.TabIndex = 348
        Me.GroupBox3.TabStop = False
        '
        'ChkSupYn
        '
        Me.ChkSupYn.BackColor = System.Drawing.Color.Transparent
        Me.ChkSupYn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.ChkSupYn, "Invoicing_Form_FrmWO.htm#FrmWO_ChkSupYn")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.ChkSupYn, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkSupYn.Location = New System.Drawing.Point(640, 627)
        Me.ChkSupYn.Name = "ChkSupYn"
        Me.SyraLioHelpProvider.SetShowHelp(Me.ChkSupYn, True)
        Me.ChkSupYn.Size = New System.Drawing.Size(258, 19)
        Me.ChkSupYn.TabIndex = 372
        Me.ChkSupYn.Tag = "SUPYN"
        Me.ChkSupYn.Text = "Calculate Shop Supplies $$ Automatically"
        Me.ChkSupYn.UseVisualStyleBackColor = False
        '
        'ChkAcct
        '
        Me.ChkAcct.BackColor = System.Drawing.Color.Transparent
        Me.ChkAcct.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.ChkAcct, "Invoicing_Form_FrmWO.htm#FrmWO_ChkAcct")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.ChkAcct, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkAcct.Location = New System.Drawing.Point(640, 602)
        Me.ChkAcct.Name = "ChkAcct"
        Me.SyraLioHelpProvider.SetShowHelp(Me.ChkAcct, True)
        Me.ChkAcct.Size = New System.Drawing.Size(152, 19)
        Me.ChkAcct.TabIndex = 371
        Me.ChkAcct.Tag = "ACCT"
        Me.ChkAcct.Text = "ON Account"
        Me.ChkAcct.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label1, "Invoicing_Form_FrmWO.htm#FrmWO_Label1")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label1.Location = New System.Drawing.Point(43, 125)
        Me.Label1.Name = "Label1"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(104, 18)
        Me.Label1.TabIndex = 290
        Me.Label1.Text = "Customer Code:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblOtherTax2Text
        '
        Me.lblOtherTax2Text.BackColor = System.Drawing.Color.Transparent
        Me.lblOtherTax2Text.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblOtherTax2Text, "Invoicing_Form_FrmWO.htm#FrmWO_lblOtherTax2Text")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblOtherTax2Text, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblOtherTax2Text.Location = New System.Drawing.Point(308, 591)
        Me.lblOtherTax2Text.Name = "lblOtherTax2Text"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblOtherTax2Text, True)
        Me.lblOtherTax2Text.Size = New System.Drawing.Size(148, 18)
        Me.lblOtherTax2Text.TabIndex = 366
        Me.lblOtherTax2Text.Text = "Other Tax 2:"
        Me.lblOtherTax2Text.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label2, "Invoicing_Form_FrmWO.htm#FrmWO_Label2")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label2, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label2.Location = New System.Drawing.Point(43, 146)
        Me.Label2.Name = "Label2"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label2, True)
        Me.Label2.Size = New System.Drawing.Size(104, 18)
        Me.Label2.TabIndex = 291
        Me.Label2.Text = "Customer Name:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblOtherTax2
        '
        Me.lblOtherTax2.BackColor = System.Drawing.Color.White
        Me.lblOtherTax2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOtherTax2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOtherTax2.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblOtherTax2, "Invoicing_Form_FrmWO.htm#FrmWO_lblOtherTax2")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblOtherTax2, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblOtherTax2.Location = New System.Drawing.Point(457, 591)
        Me.lblOtherTax2.Name = "lblOtherTax2"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblOtherTax2, True)
        Me.lblOtherTax2.Size = New System.Drawing.Size(117, 18)
        Me.lblOtherTax2.TabIndex = 365
        Me.lblOtherTax2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label3, "Invoicing_Form_FrmWO.htm#FrmWO_Label3")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label3, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label3.Location = New System.Drawing.Point(43, 168)
        Me.Label3.Name = "Label3"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label3, True)
        Me.Label3.Size = New System.Drawing.Size(104, 18)
        Me.Label3.TabIndex = 292
        Me.Label3.Text = "Address Line 1:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblOtherTax1Text
        '
        Me.lblOtherTax1Text.BackColor = System.Drawing.Color.Transparent
        Me.lblOtherTax1Text.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblOtherTax1Text, "Invoicing_Form_FrmWO.htm#FrmWO_lblOtherTax1Text")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblOtherTax1Text, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblOtherTax1Text.Location = New System.Drawing.Point(308, 568)
        Me.lblOtherTax1Text.Name = "lblOtherTax1Text"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblOtherTax1Text, True)
        Me.lblOtherTax1Text.Size = New System.Drawing.Size(148, 18)
        Me.lblOtherTax1Text.TabIndex = 364
        Me.lblOtherTax1Text.Text = "Other Tax 1:"
        Me.lblOtherTax1Text.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label4, "Invoicing_Form_FrmWO.htm#FrmWO_Label4")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label4, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label4.Location = New System.Drawing.Point(43, 191)
        Me.Label4.Name = "Label4"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label4, True)
        Me.Label4.Size = New System.Drawing.Size(104, 18)
        Me.Label4.TabIndex = 293
        Me.Label4.Text = "Address Line 2:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblOtherTax1
        '
        Me.lblOtherTax1.BackColor = System.Drawing.Color.White
        Me.lblOtherTax1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOtherTax1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOtherTax1.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblOtherTax1, "Invoicing_Form_FrmWO.htm#FrmWO_lblOtherTax1")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblOtherTax1, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblOtherTax1.Location = New System.Drawing.Point(457, 568)
        Me.lblOtherTax1.Name = "lblOtherTax1"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblOtherTax1, True)
        Me.lblOtherTax1.Size = New System.Drawing.Size(117, 18)
        Me.lblOtherTax1.TabIndex = 363
        Me.lblOtherTax1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPstText
        '
        Me.lblPstText.BackColor = System.Drawing.Color.Transparent
        Me.lblPstText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblPstText, "Invoicing_Form_FrmWO.htm#FrmWO_lblPstText")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblPstText, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPstText.Location = New System.Drawing.Point(316, 545)
        Me.lblPstText.Name = "lblPstText"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblPstText, True)
        Me.lblPstText.Size = New System.Drawing.Size(140, 18)
        Me.lblPstText.TabIndex = 362
        Me.lblPstText.Text = "PST:"
        Me.lblPstText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblInvoice
        '
        Me.lblInvoice.BackColor = System.Drawing.Color.White
        Me.lblInvoice.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblInvoice.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInvoice.ForeColor = System.Drawing.Color.Red
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblInvoice, "Invoicing_Form_FrmWO.htm#FrmWO_lblInvoice")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblInvoice, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblInvoice.Location = New System.Drawing.Point(797, 236)
        Me.lblInvoice.Name = "lblInvoice"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblInvoice, True)
        Me.lblInvoice.Size = New System.Drawing.Size(142, 18)
        Me.lblInvoice.TabIndex = 378
        Me.lblInvoice.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPst
        '
        Me.lblPst.BackColor = System.Drawing.Color.White
        Me.lblPst.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPst.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPst.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblPst, "Invoicing_Form_FrmWO.htm#FrmWO_lblPst")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblPst, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPst.Location = New System.Drawing.Point(457, 545)
        Me.lblPst.Name = "lblPst"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblPst, True)
        Me.lblPst.Size = New System.Drawing.Size(117, 18)
        Me.lblPst.TabIndex = 361
        Me.lblPst.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label5, "Invoicing_Form_FrmWO.htm#FrmWO_Label5")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label5, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label5.Location = New System.Drawing.Point(43, 214)
        Me.Label5.Name = "Label5"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label5, True)
        Me.Label5.Size = New System.Drawing.Size(104, 18)
        Me.Label5.TabIndex = 294
        Me.Label5.Text = "City:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblGstText
        '
        Me.lblGstText.BackColor = System.Drawing.Color.Transparent
        Me.lblGstText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblGstText, "Invoicing_Form_FrmWO.htm#FrmWO_lblGstText")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblGstText, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblGstText.Location = New System.Drawing.Point(316, 523)
        Me.lblGstText.Name = "lblGstText"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblGstText, True)
        Me.lblGstText.Size = New System.Drawing.Size(140, 18)
        Me.lblGstText.TabIndex = 360
        Me.lblGstText.Text = "GST:"
        Me.lblGstText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label33, "Invoicing_Form_FrmWO.htm#FrmWO_Label33")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label33, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label33.Location = New System.Drawing.Point(646, 236)
        Me.Label33.Name = "Label33"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label33, True)
        Me.Label33.Size = New System.Drawing.Size(150, 18)
        Me.Label33.TabIndex = 377
        Me.Label33.Text = "Invoice Number:"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblGst
        '
        Me.lblGst.BackColor = System.Drawing.Color.White
        Me.lblGst.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblGst.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGst.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblGst, "Invoicing_Form_FrmWO.htm#FrmWO_lblGst")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblGst, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblGst.Location = New System.Drawing.Point(457, 523)
        Me.lblGst.Name = "lblGst"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblGst, True)
        Me.lblGst.Size = New System.Drawing.Size(117, 18)
        Me.lblGst.TabIndex = 359
        Me.lblGst.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label6, "Invoicing_Form_FrmWO.htm#FrmWO_Label6")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label6, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label6.Location = New System.Drawing.Point(43, 236)
        Me.Label6.Name = "Label6"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label6, True)
        Me.Label6.Size = New System.Drawing.Size(104, 18)
        Me.Label6.TabIndex = 295
        Me.Label6.Text = "Province / State:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label30, "Invoicing_Form_FrmWO.htm#FrmWO_Label30")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label30, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label30.Location = New System.Drawing.Point(41, 603)
        Me.Label30.Name = "Label30"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label30, True)
        Me.Label30.Size = New System.Drawing.Size(104, 18)
        Me.Label30.TabIndex = 358
        Me.Label30.Text = "Sub-Total:"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSubTot
        '
        Me.lblSubTot.BackColor = System.Drawing.Color.White
        Me.lblSubTot.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSubTot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubTot.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblSubTot, "Invoicing_Form_FrmWO.htm#FrmWO_lblSubTot")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblSubTot, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblSubTot.Location = New System.Drawing.Point(148, 603)
        Me.lblSubTot.Name = "lblSubTot"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblSubTot, True)
        Me.lblSubTot.Size = New System.Drawing.Size(143, 18)
        Me.lblSubTot.TabIndex = 357
        Me.lblSubTot.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label7, "Invoicing_Form_FrmWO.htm#FrmWO_Label7")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label7, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label7.Location = New System.Drawing.Point(326, 236)
        Me.Label7.Name = "Label7"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label7, True)
        Me.Label7.Size = New System.Drawing.Size(130, 18)
        Me.Label7.TabIndex = 289
        Me.Label7.Text = "Postal /Zip Code:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox4, "Invoicing_Form_FrmWO.htm#FrmWO_GroupBox4")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox4, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox4.Location = New System.Drawing.Point(49, 600)
        Me.GroupBox4.Name = "GroupBox4"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox4, True)
        Me.GroupBox4.Size = New System.Drawing.Size(242, 0)
        Me.GroupBox4.TabIndex = 356
        Me.GroupBox4.TabStop = False
        '
        'lblMech
        '
        Me.lblMech.BackColor = System.Drawing.Color.White
        Me.lblMech.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMech.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMech.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblMech, "Invoicing_Form_FrmWO.htm#FrmWO_lblMech")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblMech, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblMech.Location = New System.Drawing.Point(148, 447)
        Me.lblMech.Name = "lblMech"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblMech, True)
        Me.lblMech.Size = New System.Drawing.Size(646, 18)
        Me.lblMech.TabIndex = 375
        Me.lblMech.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMech.UseMnemonic = False
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label10, "Invoicing_Form_FrmWO.htm#FrmWO_Label10")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label10, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label10.Location = New System.Drawing.Point(505, 125)
        Me.Label10.Name = "Label10"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label10, True)
        Me.Label10.Size = New System.Drawing.Size(107, 18)
        Me.Label10.TabIndex = 298
        Me.Label10.Text = "Contact:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label31, "Invoicing_Form_FrmWO.htm#FrmWO_Label31")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label31, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label31.Location = New System.Drawing.Point(43, 447)
        Me.Label31.Name = "Label31"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label31, True)
        Me.Label31.Size = New System.Drawing.Size(104, 18)
        Me.Label31.TabIndex = 374
        Me.Label31.Text = "Service Technician:"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label28, "Invoicing_Form_FrmWO.htm#FrmWO_Label28")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label28, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label28.Location = New System.Drawing.Point(40, 568)
        Me.Label28.Name = "Label28"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label28, True)
        Me.Label28.Size = New System.Drawing.Size(104, 18)
        Me.Label28.TabIndex = 353
        Me.Label28.Text = "Shop Supplies:"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Gray
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.GroupBox1, "Invoicing_Form_FrmWO.htm#FrmWO_GroupBox1")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.GroupBox1, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 109)
        Me.GroupBox1.Name = "GroupBox1"
        Me.SyraLioHelpProvider.SetShowHelp(Me.GroupBox1, True)
        Me.GroupBox1.Size = New System.Drawing.Size(1136, 2)
        Me.GroupBox1.TabIndex = 299
        Me.GroupBox1.TabStop = False
        '
        'lblSupplies
        '
        Me.lblSupplies.BackColor = System.Drawing.Color.White
        Me.lblSupplies.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSupplies.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSupplies.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblSupplies, "Invoicing_Form_FrmWO.htm#FrmWO_lblSupplies")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblSupplies, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblSupplies.Location = New System.Drawing.Point(147, 568)
        Me.lblSupplies.Name = "lblSupplies"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblSupplies, True)
        Me.lblSupplies.Size = New System.Drawing.Size(143, 18)
        Me.lblSupplies.TabIndex = 352
        Me.lblSupplies.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLabCap
        '
        Me.lblLabCap.BackColor = System.Drawing.Color.Transparent
        Me.lblLabCap.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblLabCap, "Invoicing_Form_FrmWO.htm#FrmWO_Label15")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblLabCap, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblLabCap.Location = New System.Drawing.Point(40, 545)
        Me.lblLabCap.Name = "lblLabCap"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblLabCap, True)
        Me.lblLabCap.Size = New System.Drawing.Size(104, 18)
        Me.lblLabCap.TabIndex = 351
        Me.lblLabCap.Text = "Labour:"
        Me.lblLabCap.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label12, "Invoicing_Form_FrmWO.htm#FrmWO_Label12")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label12, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label12.Location = New System.Drawing.Point(42, 475)
        Me.Label12.Name = "Label12"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label12, True)
        Me.Label12.Size = New System.Drawing.Size(104, 18)
        Me.Label12.TabIndex = 300
        Me.Label12.Text = "Remarks:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLabour
        '
        Me.lblLabour.BackColor = System.Drawing.Color.White
        Me.lblLabour.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLabour.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLabour.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblLabour, "Invoicing_Form_FrmWO.htm#FrmWO_lblLabour")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblLabour, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblLabour.Location = New System.Drawing.Point(147, 545)
        Me.lblLabour.Name = "lblLabour"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblLabour, True)
        Me.lblLabour.Size = New System.Drawing.Size(143, 18)
        Me.lblLabour.TabIndex = 350
        Me.lblLabour.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPhoneCap
        '
        Me.lblPhoneCap.BackColor = System.Drawing.Color.Transparent
        Me.lblPhoneCap.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblPhoneCap, "Invoicing_Form_FrmWO.htm#FrmWO_lblPhoneCap")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblPhoneCap, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPhoneCap.Location = New System.Drawing.Point(646, 146)
        Me.lblPhoneCap.Name = "lblPhoneCap"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblPhoneCap, True)
        Me.lblPhoneCap.Size = New System.Drawing.Size(150, 18)
        Me.lblPhoneCap.TabIndex = 296
        Me.lblPhoneCap.Text = "Telephone #:"
        Me.lblPhoneCap.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label11, "Invoicing_Form_FrmWO.htm#FrmWO_Label11")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label11, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label11.Location = New System.Drawing.Point(41, 523)
        Me.Label11.Name = "Label11"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label11, True)
        Me.Label11.Size = New System.Drawing.Size(104, 18)
        Me.Label11.TabIndex = 349
        Me.Label11.Text = "Parts:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFaxCap
        '
        Me.lblFaxCap.BackColor = System.Drawing.Color.Transparent
        Me.lblFaxCap.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblFaxCap, "Invoicing_Form_FrmWO.htm#FrmWO_lblFaxCap")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblFaxCap, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblFaxCap.Location = New System.Drawing.Point(646, 191)
        Me.lblFaxCap.Name = "lblFaxCap"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblFaxCap, True)
        Me.lblFaxCap.Size = New System.Drawing.Size(150, 18)
        Me.lblFaxCap.TabIndex = 297
        Me.lblFaxCap.Text = "FAX #:"
        Me.lblFaxCap.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblOrdDate
        '
        Me.lblOrdDate.BackColor = System.Drawing.Color.LightGray
        Me.lblOrdDate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOrdDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrdDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblOrdDate, "Invoicing_Form_FrmWO.htm#FrmWO_lblOrdDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblOrdDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblOrdDate.Location = New System.Drawing.Point(120, 75)
        Me.lblOrdDate.Name = "lblOrdDate"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblOrdDate, True)
        Me.lblOrdDate.Size = New System.Drawing.Size(288, 19)
        Me.lblOrdDate.TabIndex = 302
        Me.lblOrdDate.Text = "Work Order Date:"
        Me.lblOrdDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblParts
        '
        Me.lblParts.BackColor = System.Drawing.Color.White
        Me.lblParts.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblParts.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblParts.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblParts, "Invoicing_Form_FrmWO.htm#FrmWO_lblParts")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblParts, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblParts.Location = New System.Drawing.Point(148, 523)
        Me.lblParts.Name = "lblParts"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblParts, True)
        Me.lblParts.Size = New System.Drawing.Size(143, 18)
        Me.lblParts.TabIndex = 320
        Me.lblParts.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblOrderNum
        '
        Me.lblOrderNum.BackColor = System.Drawing.Color.LightGray
        Me.lblOrderNum.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOrderNum.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblOrderNum.Font = New System.Drawing.Font("Times New Roman", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrderNum.ForeColor = System.Drawing.Color.Red
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblOrderNum, "Invoicing_Form_FrmWO.htm#FrmWO_lblOrderNum")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblOrderNum, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblOrderNum.Location = New System.Drawing.Point(477, 71)
        Me.lblOrderNum.Name = "lblOrderNum"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblOrderNum, True)
        Me.lblOrderNum.Size = New System.Drawing.Size(164, 26)
        Me.lblOrderNum.TabIndex = 303
        Me.lblOrderNum.Text = "Order Number"
        Me.lblOrderNum.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblInvoiced
        '
        Me.lblInvoiced.BackColor = System.Drawing.Color.Silver
        Me.lblInvoiced.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblInvoiced.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInvoiced.ForeColor = System.Drawing.Color.Red
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblInvoiced, "Invoicing_Form_FrmWO.htm#FrmWO_lblInvoiced")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblInvoiced, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblInvoiced.Location = New System.Drawing.Point(994, 146)
        Me.lblInvoiced.Name = "lblInvoiced"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblInvoiced, True)
        Me.lblInvoiced.Size = New System.Drawing.Size(124, 19)
        Me.lblInvoiced.TabIndex = 305
        Me.lblInvoiced.Text = "TO INVOICE"
        Me.lblInvoiced.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTotal
        '
        Me.lblTotal.BackColor = System.Drawing.Color.PowderBlue
        Me.lblTotal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblTotal, "Invoicing_Form_FrmWO.htm#FrmWO_lblTotal")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblTotal, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblTotal.Location = New System.Drawing.Point(772, 545)
        Me.lblTotal.Name = "lblTotal"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblTotal, True)
        Me.lblTotal.Size = New System.Drawing.Size(150, 18)
        Me.lblTotal.TabIndex = 317
        Me.lblTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCust_Id
        '
        Me.lblCust_Id.BackColor = System.Drawing.Color.White
        Me.lblCust_Id.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCust_Id.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCust_Id.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblCust_Id, "Invoicing_Form_FrmWO.htm#FrmWO_lblCust_Id")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblCust_Id, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblCust_Id.Location = New System.Drawing.Point(148, 125)
        Me.lblCust_Id.Name = "lblCust_Id"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblCust_Id, True)
        Me.lblCust_Id.Size = New System.Drawing.Size(235, 18)
        Me.lblCust_Id.TabIndex = 306
        Me.lblCust_Id.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCust_Id.UseMnemonic = False
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label9, "Invoicing_Form_FrmWO.htm#FrmWO_Label9")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label9, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label9.Location = New System.Drawing.Point(598, 545)
        Me.Label9.Name = "Label9"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label9, True)
        Me.Label9.Size = New System.Drawing.Size(173, 18)
        Me.Label9.TabIndex = 301
        Me.Label9.Text = "Work Order Total:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblContact
        '
        Me.lblContact.BackColor = System.Drawing.Color.White
        Me.lblContact.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblContact.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContact.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblContact, "Invoicing_Form_FrmWO.htm#FrmWO_lblContact")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblContact, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblContact.Location = New System.Drawing.Point(613, 125)
        Me.lblContact.Name = "lblContact"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblContact, True)
        Me.lblContact.Size = New System.Drawing.Size(334, 18)
        Me.lblContact.TabIndex = 307
        Me.lblContact.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblContact.UseMnemonic = False
        '
        'ChkChgPst
        '
        Me.ChkChgPst.BackColor = System.Drawing.Color.Transparent
        Me.ChkChgPst.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.ChkChgPst, "Invoicing_Form_FrmWO.htm#FrmWO_ChkChgPst")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.ChkChgPst, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkChgPst.Location = New System.Drawing.Point(802, 602)
        Me.ChkChgPst.Name = "ChkChgPst"
        Me.SyraLioHelpProvider.SetShowHelp(Me.ChkChgPst, True)
        Me.ChkChgPst.Size = New System.Drawing.Size(183, 19)
        Me.ChkChgPst.TabIndex = 288
        Me.ChkChgPst.Tag = "CHGPST"
        Me.ChkChgPst.Text = "Charge PST"
        Me.ChkChgPst.UseVisualStyleBackColor = False
        '
        'lblCompany
        '
        Me.lblCompany.BackColor = System.Drawing.Color.White
        Me.lblCompany.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompany.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblCompany, "Invoicing_Form_FrmWO.htm#FrmWO_lblCompany")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblCompany, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblCompany.Location = New System.Drawing.Point(148, 146)
        Me.lblCompany.Name = "lblCompany"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblCompany, True)
        Me.lblCompany.Size = New System.Drawing.Size(483, 18)
        Me.lblCompany.TabIndex = 308
        Me.lblCompany.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCompany.UseMnemonic = False
        '
        'lblAddr1
        '
        Me.lblAddr1.BackColor = System.Drawing.Color.White
        Me.lblAddr1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAddr1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddr1.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblAddr1, "Invoicing_Form_FrmWO.htm#FrmWO_lblAddr1")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblAddr1, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblAddr1.Location = New System.Drawing.Point(148, 168)
        Me.lblAddr1.Name = "lblAddr1"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblAddr1, True)
        Me.lblAddr1.Size = New System.Drawing.Size(368, 18)
        Me.lblAddr1.TabIndex = 309
        Me.lblAddr1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAddr1.UseMnemonic = False
        '
        'lblAddr2
        '
        Me.lblAddr2.BackColor = System.Drawing.Color.White
        Me.lblAddr2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAddr2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddr2.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblAddr2, "Invoicing_Form_FrmWO.htm#FrmWO_lblAddr2")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblAddr2, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblAddr2.Location = New System.Drawing.Point(148, 191)
        Me.lblAddr2.Name = "lblAddr2"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblAddr2, True)
        Me.lblAddr2.Size = New System.Drawing.Size(368, 18)
        Me.lblAddr2.TabIndex = 310
        Me.lblAddr2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAddr2.UseMnemonic = False
        '
        'lblCity
        '
        Me.lblCity.BackColor = System.Drawing.Color.White
        Me.lblCity.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCity.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblCity, "Invoicing_Form_FrmWO.htm#FrmWO_lblCity")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblCity, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblCity.Location = New System.Drawing.Point(148, 214)
        Me.lblCity.Name = "lblCity"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblCity, True)
        Me.lblCity.Size = New System.Drawing.Size(260, 18)
        Me.lblCity.TabIndex = 311
        Me.lblCity.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCity.UseMnemonic = False
        '
        'lblProvince
        '
        Me.lblProvince.BackColor = System.Drawing.Color.White
        Me.lblProvince.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblProvince.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProvince.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblProvince, "Invoicing_Form_FrmWO.htm#FrmWO_lblProvince")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblProvince, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblProvince.Location = New System.Drawing.Point(148, 236)
        Me.lblProvince.Name = "lblProvince"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblProvince, True)
        Me.lblProvince.Size = New System.Drawing.Size(52, 18)
        Me.lblProvince.TabIndex = 312
        Me.lblProvince.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPhone
        '
        Me.lblPhone.BackColor = System.Drawing.Color.White
        Me.lblPhone.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPhone.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPhone.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblPhone, "Invoicing_Form_FrmWO.htm#FrmWO_lblPhone")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblPhone, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPhone.Location = New System.Drawing.Point(797, 146)
        Me.lblPhone.Name = "lblPhone"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblPhone, True)
        Me.lblPhone.Size = New System.Drawing.Size(125, 18)
        Me.lblPhone.TabIndex = 313
        Me.lblPhone.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRemarks
        '
        Me.lblRemarks.BackColor = System.Drawing.Color.White
        Me.lblRemarks.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRemarks.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemarks.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblRemarks, "Invoicing_Form_FrmWO.htm#FrmWO_lblRemarks")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblRemarks, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblRemarks.Location = New System.Drawing.Point(147, 475)
        Me.lblRemarks.Name = "lblRemarks"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblRemarks, True)
        Me.lblRemarks.Size = New System.Drawing.Size(751, 18)
        Me.lblRemarks.TabIndex = 314
        Me.lblRemarks.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblRemarks.UseMnemonic = False
        '
        'lblPostalCode
        '
        Me.lblPostalCode.BackColor = System.Drawing.Color.White
        Me.lblPostalCode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPostalCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPostalCode.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblPostalCode, "Invoicing_Form_FrmWO.htm#FrmWO_lblPostalCode")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblPostalCode, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPostalCode.Location = New System.Drawing.Point(457, 236)
        Me.lblPostalCode.Name = "lblPostalCode"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblPostalCode, True)
        Me.lblPostalCode.Size = New System.Drawing.Size(132, 18)
        Me.lblPostalCode.TabIndex = 315
        Me.lblPostalCode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFax
        '
        Me.lblFax.BackColor = System.Drawing.Color.White
        Me.lblFax.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFax.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblFax, "Invoicing_Form_FrmWO.htm#FrmWO_lblFax")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblFax, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblFax.Location = New System.Drawing.Point(797, 191)
        Me.lblFax.Name = "lblFax"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblFax, True)
        Me.lblFax.Size = New System.Drawing.Size(125, 18)
        Me.lblFax.TabIndex = 316
        Me.lblFax.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label17, "Invoicing_Form_FrmWO.htm#FrmWO_Label17")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label17, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label17.Location = New System.Drawing.Point(646, 168)
        Me.Label17.Name = "Label17"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label17, True)
        Me.Label17.Size = New System.Drawing.Size(150, 18)
        Me.Label17.TabIndex = 321
        Me.Label17.Text = "Cellular #:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCellNo
        '
        Me.lblCellNo.BackColor = System.Drawing.Color.White
        Me.lblCellNo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCellNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCellNo.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblCellNo, "Invoicing_Form_FrmWO.htm#FrmWO_lblCellNo")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblCellNo, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblCellNo.Location = New System.Drawing.Point(797, 168)
        Me.lblCellNo.Name = "lblCellNo"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblCellNo, True)
        Me.lblCellNo.Size = New System.Drawing.Size(125, 18)
        Me.lblCellNo.TabIndex = 322
        Me.lblCellNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label18, "Invoicing_Form_FrmWO.htm#FrmWO_Label18")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label18, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label18.Location = New System.Drawing.Point(43, 281)
        Me.Label18.Name = "Label18"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label18, True)
        Me.Label18.Size = New System.Drawing.Size(104, 19)
        Me.Label18.TabIndex = 323
        Me.Label18.Text = "Plate No.:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPlateNo
        '
        Me.lblPlateNo.BackColor = System.Drawing.Color.White
        Me.lblPlateNo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPlateNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlateNo.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblPlateNo, "Invoicing_Form_FrmWO.htm#FrmWO_lblPlateNo")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblPlateNo, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPlateNo.Location = New System.Drawing.Point(148, 281)
        Me.lblPlateNo.Name = "lblPlateNo"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblPlateNo, True)
        Me.lblPlateNo.Size = New System.Drawing.Size(151, 19)
        Me.lblPlateNo.TabIndex = 324
        Me.lblPlateNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPlateNo.UseMnemonic = False
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label16, "Invoicing_Form_FrmWO.htm#FrmWO_Label16")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label16, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label16.Location = New System.Drawing.Point(43, 303)
        Me.Label16.Name = "Label16"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label16, True)
        Me.Label16.Size = New System.Drawing.Size(104, 20)
        Me.Label16.TabIndex = 325
        Me.Label16.Text = "Unit No.:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUnitNo
        '
        Me.lblUnitNo.BackColor = System.Drawing.Color.White
        Me.lblUnitNo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblUnitNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUnitNo.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblUnitNo, "Invoicing_Form_FrmWO.htm#FrmWO_lblUnitNo")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblUnitNo, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblUnitNo.Location = New System.Drawing.Point(148, 303)
        Me.lblUnitNo.Name = "lblUnitNo"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblUnitNo, True)
        Me.lblUnitNo.Size = New System.Drawing.Size(151, 20)
        Me.lblUnitNo.TabIndex = 326
        Me.lblUnitNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblUnitNo.UseMnemonic = False
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label19, "Invoicing_Form_FrmWO.htm#FrmWO_Label19")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label19, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label19.Location = New System.Drawing.Point(352, 371)
        Me.Label19.Name = "Label19"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label19, True)
        Me.Label19.Size = New System.Drawing.Size(104, 18)
        Me.Label19.TabIndex = 327
        Me.Label19.Text = "Decal No.:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDecal
        '
        Me.lblDecal.BackColor = System.Drawing.Color.White
        Me.lblDecal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDecal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDecal.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblDecal, "Invoicing_Form_FrmWO.htm#FrmWO_lblDecal")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblDecal, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblDecal.Location = New System.Drawing.Point(457, 371)
        Me.lblDecal.Name = "lblDecal"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblDecal, True)
        Me.lblDecal.Size = New System.Drawing.Size(151, 18)
        Me.lblDecal.TabIndex = 328
        Me.lblDecal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMVDate
        '
        Me.lblMVDate.BackColor = System.Drawing.Color.White
        Me.lblMVDate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMVDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMVDate.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblMVDate, "Invoicing_Form_FrmWO.htm#FrmWO_lblMVDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblMVDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblMVDate.Location = New System.Drawing.Point(887, 374)
        Me.lblMVDate.Name = "lblMVDate"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblMVDate, True)
        Me.lblMVDate.Size = New System.Drawing.Size(122, 18)
        Me.lblMVDate.TabIndex = 347
        Me.lblMVDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label20, "Invoicing_Form_FrmWO.htm#FrmWO_Label20")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label20, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label20.Location = New System.Drawing.Point(352, 350)
        Me.Label20.Name = "Label20"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label20, True)
        Me.Label20.Size = New System.Drawing.Size(104, 18)
        Me.Label20.TabIndex = 329
        Me.Label20.Text = "Model Year:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label27, "Invoicing_Form_FrmWO.htm#FrmWO_Label27")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label27, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label27.Location = New System.Drawing.Point(734, 374)
        Me.Label27.Name = "Label27"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label27, True)
        Me.Label27.Size = New System.Drawing.Size(152, 18)
        Me.Label27.TabIndex = 346
        Me.Label27.Text = "Decal Expiry Date:"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblYear
        '
        Me.lblYear.BackColor = System.Drawing.Color.White
        Me.lblYear.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblYear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblYear.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblYear, "Invoicing_Form_FrmWO.htm#FrmWO_lblYear")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblYear, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblYear.Location = New System.Drawing.Point(457, 350)
        Me.lblYear.Name = "lblYear"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblYear, True)
        Me.lblYear.Size = New System.Drawing.Size(52, 18)
        Me.lblYear.TabIndex = 330
        Me.lblYear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPstNo
        '
        Me.lblPstNo.BackColor = System.Drawing.Color.White
        Me.lblPstNo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPstNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPstNo.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblPstNo, "Invoicing_Form_FrmWO.htm#FrmWO_lblPstNo")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblPstNo, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPstNo.Location = New System.Drawing.Point(797, 214)
        Me.lblPstNo.Name = "lblPstNo"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblPstNo, True)
        Me.lblPstNo.Size = New System.Drawing.Size(142, 18)
        Me.lblPstNo.TabIndex = 345
        Me.lblPstNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label21, "Invoicing_Form_FrmWO.htm#FrmWO_Label21")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label21, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label21.Location = New System.Drawing.Point(352, 281)
        Me.Label21.Name = "Label21"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label21, True)
        Me.Label21.Size = New System.Drawing.Size(104, 19)
        Me.Label21.TabIndex = 331
        Me.Label21.Text = "Make:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPstNoText
        '
        Me.lblPstNoText.BackColor = System.Drawing.Color.Transparent
        Me.lblPstNoText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblPstNoText, "Invoicing_Form_FrmWO.htm#FrmWO_lblPstNoText")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblPstNoText, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPstNoText.Location = New System.Drawing.Point(646, 214)
        Me.lblPstNoText.Name = "lblPstNoText"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblPstNoText, True)
        Me.lblPstNoText.Size = New System.Drawing.Size(150, 18)
        Me.lblPstNoText.TabIndex = 344
        Me.lblPstNoText.Text = "P.S.T #:"
        Me.lblPstNoText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMake
        '
        Me.lblMake.BackColor = System.Drawing.Color.White
        Me.lblMake.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMake.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMake.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblMake, "Invoicing_Form_FrmWO.htm#FrmWO_lblMake")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblMake, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblMake.Location = New System.Drawing.Point(457, 281)
        Me.lblMake.Name = "lblMake"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblMake, True)
        Me.lblMake.Size = New System.Drawing.Size(258, 19)
        Me.lblMake.TabIndex = 332
        Me.lblMake.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMake.UseMnemonic = False
        '
        'lblHours
        '
        Me.lblHours.BackColor = System.Drawing.Color.White
        Me.lblHours.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHours.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHours.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblHours, "Invoicing_Form_FrmWO.htm#FrmWO_lblHours")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblHours, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblHours.Location = New System.Drawing.Point(863, 305)
        Me.lblHours.Name = "lblHours"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblHours, True)
        Me.lblHours.Size = New System.Drawing.Size(101, 18)
        Me.lblHours.TabIndex = 343
        Me.lblHours.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label22, "Invoicing_Form_FrmWO.htm#FrmWO_Label22")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label22, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label22.Location = New System.Drawing.Point(43, 326)
        Me.Label22.Name = "Label22"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label22, True)
        Me.Label22.Size = New System.Drawing.Size(104, 20)
        Me.Label22.TabIndex = 333
        Me.Label22.Text = "Vehicle ID:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label26, "Invoicing_Form_FrmWO.htm#FrmWO_Label26")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label26, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label26.Location = New System.Drawing.Point(771, 305)
        Me.Label26.Name = "Label26"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label26, True)
        Me.Label26.Size = New System.Drawing.Size(91, 18)
        Me.Label26.TabIndex = 342
        Me.Label26.Text = "Hours:"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblVeh_Id
        '
        Me.lblVeh_Id.BackColor = System.Drawing.Color.White
        Me.lblVeh_Id.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblVeh_Id.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVeh_Id.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblVeh_Id, "Invoicing_Form_FrmWO.htm#FrmWO_lblVeh_Id")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblVeh_Id, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblVeh_Id.Location = New System.Drawing.Point(148, 326)
        Me.lblVeh_Id.Name = "lblVeh_Id"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblVeh_Id, True)
        Me.lblVeh_Id.Size = New System.Drawing.Size(227, 20)
        Me.lblVeh_Id.TabIndex = 334
        Me.lblVeh_Id.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblVeh_Id.UseMnemonic = False
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label23, "Invoicing_Form_FrmWO.htm#FrmWO_Label23")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label23, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label23.Location = New System.Drawing.Point(43, 350)
        Me.Label23.Name = "Label23"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label23, True)
        Me.Label23.Size = New System.Drawing.Size(104, 18)
        Me.Label23.TabIndex = 335
        Me.Label23.Text = "Reg. No.:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRegNo
        '
        Me.lblRegNo.BackColor = System.Drawing.Color.White
        Me.lblRegNo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRegNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRegNo.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblRegNo, "Invoicing_Form_FrmWO.htm#FrmWO_lblRegNo")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblRegNo, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblRegNo.Location = New System.Drawing.Point(148, 350)
        Me.lblRegNo.Name = "lblRegNo"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblRegNo, True)
        Me.lblRegNo.Size = New System.Drawing.Size(176, 18)
        Me.lblRegNo.TabIndex = 336
        Me.lblRegNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblRegNo.UseMnemonic = False
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label24, "Invoicing_Form_FrmWO.htm#FrmWO_Label24")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label24, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label24.Location = New System.Drawing.Point(43, 420)
        Me.Label24.Name = "Label24"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label24, True)
        Me.Label24.Size = New System.Drawing.Size(104, 18)
        Me.Label24.TabIndex = 337
        Me.Label24.Text = "P.O. #:"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPoNum
        '
        Me.lblPoNum.BackColor = System.Drawing.Color.White
        Me.lblPoNum.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPoNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPoNum.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblPoNum, "Invoicing_Form_FrmWO.htm#FrmWO_lblPoNum")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblPoNum, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPoNum.Location = New System.Drawing.Point(148, 420)
        Me.lblPoNum.Name = "lblPoNum"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblPoNum, True)
        Me.lblPoNum.Size = New System.Drawing.Size(176, 18)
        Me.lblPoNum.TabIndex = 338
        Me.lblPoNum.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPoNum.UseMnemonic = False
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label25, "Invoicing_Form_FrmWO.htm#FrmWO_Label25")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label25, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label25.Location = New System.Drawing.Point(771, 281)
        Me.Label25.Name = "Label25"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label25, True)
        Me.Label25.Size = New System.Drawing.Size(91, 19)
        Me.Label25.TabIndex = 339
        Me.Label25.Text = "Mileage:"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMileage
        '
        Me.lblMileage.BackColor = System.Drawing.Color.White
        Me.lblMileage.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMileage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMileage.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblMileage, "Invoicing_Form_FrmWO.htm#FrmWO_lblMileage")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblMileage, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblMileage.Location = New System.Drawing.Point(863, 281)
        Me.lblMileage.Name = "lblMileage"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblMileage, True)
        Me.lblMileage.Size = New System.Drawing.Size(101, 19)
        Me.lblMileage.TabIndex = 340
        Me.lblMileage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKmMp
        '
        Me.lblKmMp.BackColor = System.Drawing.Color.White
        Me.lblKmMp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblKmMp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKmMp.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblKmMp, "Invoicing_Form_FrmWO.htm#FrmWO_lblKmMp")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblKmMp, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblKmMp.Location = New System.Drawing.Point(973, 281)
        Me.lblKmMp.Name = "lblKmMp"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblKmMp, True)
        Me.lblKmMp.Size = New System.Drawing.Size(40, 19)
        Me.lblKmMp.TabIndex = 341
        Me.lblKmMp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SyraLioHelpProvider
        '
        Me.SyraLioHelpProvider.HelpNamespace = "Invoicing.chm"
        '
        'lblPickUpDate
        '
        Me.lblPickUpDate.BackColor = System.Drawing.Color.White
        Me.lblPickUpDate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPickUpDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPickUpDate.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblPickUpDate, "Invoicing_Form_FrmWO.htm#FrmWO_lblMVDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblPickUpDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPickUpDate.Location = New System.Drawing.Point(887, 420)
        Me.lblPickUpDate.Name = "lblPickUpDate"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblPickUpDate, True)
        Me.lblPickUpDate.Size = New System.Drawing.Size(183, 18)
        Me.lblPickUpDate.TabIndex = 404
        Me.lblPickUpDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label14, "Invoicing_Form_FrmWO.htm#FrmWO_Label27")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label14, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label14.Location = New System.Drawing.Point(734, 421)
        Me.Label14.Name = "Label14"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label14, True)
        Me.Label14.Size = New System.Drawing.Size(152, 18)
        Me.Label14.TabIndex = 403
        Me.Label14.Text = "Pick-Up Date and Time:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCustRef
        '
        Me.lblCustRef.BackColor = System.Drawing.Color.White
        Me.lblCustRef.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCustRef.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustRef.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblCustRef, "Invoicing_Form_FrmInv.htm#FrmInv_lblWarrantyDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblCustRef, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblCustRef.Location = New System.Drawing.Point(887, 350)
        Me.lblCustRef.Name = "lblCustRef"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblCustRef, True)
        Me.lblCustRef.Size = New System.Drawing.Size(176, 18)
        Me.lblCustRef.TabIndex = 413
        Me.lblCustRef.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label44, "Invoicing_Form_FrmInv.htm#FrmInv_Label38")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label44, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label44.Location = New System.Drawing.Point(767, 350)
        Me.Label44.Name = "Label44"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label44, True)
        Me.Label44.Size = New System.Drawing.Size(119, 18)
        Me.Label44.TabIndex = 412
        Me.Label44.Text = "Customer Reference:"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblChg
        '
        Me.lblChg.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblChg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblChg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChg.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblChg, "Invoicing_Form_FrmInv.htm#FrmInv_lblInvDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblChg, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblChg.Location = New System.Drawing.Point(703, 512)
        Me.lblChg.Name = "lblChg"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblChg, True)
        Me.lblChg.Size = New System.Drawing.Size(370, 19)
        Me.lblChg.TabIndex = 414
        Me.lblChg.Text = "Updated by:"
        Me.lblChg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGlCode
        '
        Me.lblGlCode.BackColor = System.Drawing.Color.White
        Me.lblGlCode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblGlCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGlCode.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblGlCode, "Invoicing_Form_FrmWO.htm#FrmWO_lblMVDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblGlCode, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblGlCode.Location = New System.Drawing.Point(887, 395)
        Me.lblGlCode.Name = "lblGlCode"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblGlCode, True)
        Me.lblGlCode.Size = New System.Drawing.Size(122, 18)
        Me.lblGlCode.TabIndex = 416
        Me.lblGlCode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label29, "")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label29, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label29.Location = New System.Drawing.Point(734, 396)
        Me.Label29.Name = "Label29"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label29, True)
        Me.Label29.Size = New System.Drawing.Size(152, 18)
        Me.Label29.TabIndex = 415
        Me.Label29.Text = "GL Code:"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCostCenter
        '
        Me.lblCostCenter.BackColor = System.Drawing.Color.White
        Me.lblCostCenter.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCostCenter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCostCenter.ForeColor = System.Drawing.Color.Black
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblCostCenter, "Invoicing_Form_FrmInv.htm#FrmInv_lblWarrantyDate")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblCostCenter, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblCostCenter.Location = New System.Drawing.Point(887, 447)
        Me.lblCostCenter.Name = "lblCostCenter"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblCostCenter, True)
        Me.lblCostCenter.Size = New System.Drawing.Size(107, 18)
        Me.lblCostCenter.TabIndex = 422
        Me.lblCostCenter.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.Color.Transparent
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label45, "Invoicing_Form_FrmInv.htm#FrmInv_Label38")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label45, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label45.Location = New System.Drawing.Point(800, 447)
        Me.Label45.Name = "Label45"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label45, True)
        Me.Label45.Size = New System.Drawing.Size(86, 18)
        Me.Label45.TabIndex = 421
        Me.Label45.Text = "Cost Center:"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'mnuWOSMSText
        '
        Me.mnuWOSMSText.Name = "mnuWOSMSText"
        Me.mnuWOSMSText.Size = New System.Drawing.Size(67, 20)
        Me.mnuWOSMSText.Text = "&SMS Text"
        '
        'TSSMSText
        '
        Me.TSSMSText.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSSMSText.Image = CType(resources.GetObject("TSSMSText.Image"), System.Drawing.Image)
        Me.TSSMSText.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSSMSText.Name = "TSSMSText"
        Me.TSSMSText.Size = New System.Drawing.Size(24, 24)
        Me.TSSMSText.Text = "SMS Text"
        '
        'C1SLight
        '
        Me.C1SLight.SetAutoResize(Me, True)
        '
        'FrmWO
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(1130, 692)
        Me.Controls.Add(Me.lblCostCenter)
        Me.Controls.Add(Me.Label45)
        Me.Controls.Add(Me.lblGlCode)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.lblChg)
        Me.Controls.Add(Me.lblCustRef)
        Me.Controls.Add(Me.Label44)
        Me.Controls.Add(Me.lblPickUpDate)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.lblCustBal)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.lblConf)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.lblBodyStyle)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.lblEngineSerial)
        Me.Controls.Add(Me.llEMail)
        Me.Controls.Add(Me.lblFleet)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.lblModel)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.lblSixId)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.ChkSupYn)
        Me.Controls.Add(Me.ChkAcct)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblOtherTax2Text)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblOtherTax2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblOtherTax1Text)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblOtherTax1)
        Me.Controls.Add(Me.lblPstText)
        Me.Controls.Add(Me.lblInvoice)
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
        Me.Controls.Add(Me.lblMech)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblSupplies)
        Me.Controls.Add(Me.lblLabCap)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.lblLabour)
        Me.Controls.Add(Me.lblPhoneCap)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.lblFaxCap)
        Me.Controls.Add(Me.lblOrdDate)
        Me.Controls.Add(Me.lblParts)
        Me.Controls.Add(Me.lblOrderNum)
        Me.Controls.Add(Me.lblInvoiced)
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
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.MSWOMenu)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me, "Invoicing_Form_FrmWO.htm")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "FrmWO"
        Me.SyraLioHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Work Order"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MSWOMenu.ResumeLayout(False)
        Me.MSWOMenu.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
