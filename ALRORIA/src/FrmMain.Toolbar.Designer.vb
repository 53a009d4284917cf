Partial Class FrmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents mnuSystemWODefault As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSystemSalesTax As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSystemLogo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator19 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuSystemGridLayout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator20 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuSystemDataIntegrity As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator22 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuSystemLicense As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSystemAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSystemVehUpdate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMenu As System.Windows.Forms.ToolStrip
    Friend WithEvents TSMenuWorkOrder As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSMenuInvoice As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSMenuReceipts As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSMenuCustomer As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSMenuLabour As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSMenuParts As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSMenuPayables As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSMenuEstimates As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSMenuExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator23 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator24 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuPartsReturnsCore As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator21 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuReportsHoursList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReportsSubLetJobs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReportsInvoiceCostProfit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator25 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuReportsPartsCoreList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReportsPartsCoreTrans As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents mnuReportsInvoiceListDueDate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator26 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuReportsPartsOutstandingCore As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMVDecal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblCopyRight As System.Windows.Forms.Label
    Friend WithEvents mnuSystemFileUpdate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator27 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuPartsInventoryZero As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator28 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuPartsInventoryInActive As Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReportsPartsCostList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuInspectionUserDefinedInspection As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuInspectionInspectionDefinition As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator29 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuGlobalChangeChangeInspectionDefinition As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSystemTruckIDUpdate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDecalPurchase As System.Windows.Forms.ToolStripMenuItem
End Class
