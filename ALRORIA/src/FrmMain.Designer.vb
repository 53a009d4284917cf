Partial Class FrmMain
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "

    Friend WithEvents mnuReportsTableVendor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PartsReportsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReportsPartsInventory As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReportsPartsPurchasebyVendor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReportsPartsTransaction As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReportsPartsReorderList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuReportsPartsPOList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuReportsMisc As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReportsMiscLetterHead As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReportsMiscFaxCover As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPayables As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPayablesInvoices As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPayablesPayments As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuPayablesType As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuPayablesReverse As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuPayablesReports As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPayablesReportsOutstandingList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPayablesReportsOutDueList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPayablesReportListbyInvDate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPayablesReportsListbyAcctype As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPayablesReportsPaidList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGlobal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGlobalChangeCustCode As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGlobalChangePartsCode As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGlobalChangeLabourCode As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGlobalChangeVendor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGlobalChangeEmployeeCode As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuGlobalChangeMergeCust As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGlobalChangeMergePart As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEstimates As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuInspection As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSystem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSystemUser As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSystemChangePassword As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuSystemSysDefaults As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSystemEstimatesDefault As System.Windows.Forms.ToolStripMenuItem

#End Region
End Class
