' Holds the main window's state: six private Boolean flags and a menu strip with its menus, menu
' items and separators. Every menu entry is a Friend WithEvents field, so any method of the class
' can bind to its Click and other events with a Handles clause, and any code in the same assembly
' can reach it. Being Partial, the class may be declared in several pieces that compile into one
' Form subclass.
Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' No initializer is needed: each Boolean field is False from the moment the form is
    ''' constructed until some code assigns it.
    ''' </summary>
    Private lDataPathSet As Boolean
    Private lByExit As Boolean
    Private lReminder As Boolean
    Private lArDueList As Boolean
    ''' <summary>
    ''' Because the field is WithEvents, assigning a different MenuStrip to it moves handlers bound
    ''' with Handles from the old object to the new one, and setting it to Nothing leaves no handler
    ''' bound.
    ''' </summary>
    Friend WithEvents MSMainMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Separators cannot be selected and only draw a dividing line between neighbouring items in a
    ''' drop-down, so they add layout but no behaviour.
    ''' </summary>
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuFileCreateNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileOpenExisting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileReIndex As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuFileBackup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuFileExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuWorkOrder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuInvoicing As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCustomer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuParts As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPartsInventory As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPartsPO As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPartsReceiveInAdj As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReciepts As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReceiptsApplyPayments As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuReceiptsRevPayment As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTables As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTablesCustomer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTablesPartsInventory As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTablesLabourRates As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuTablesVendor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuTablesPaymentType As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrintInvoice As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReports As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReportsStatements As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReportsInvListClosed As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReportsInvoiceListOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReportsAgedAr As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReportsSalesSummary As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReportsOutStandingbyCust As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReportsCashCustomerSalesOutstanding As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReportsBadDebtListbyCust As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReportsRecieptsList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReportsReceiptsSummary As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReportsDeposits As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuReportsTablesList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReportsTableCustomer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReportsTableLabour As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Private fields such as this one are reachable only inside FrmMain, unlike the Friend menu
    ''' fields, which any code in the assembly can read or replace.
    ''' </summary>
    Private lOpenFirst As Boolean
    Private lCloseFiles As Boolean
End Class
