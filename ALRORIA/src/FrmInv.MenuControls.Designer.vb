Partial Class FrmInv
    Inherits System.Windows.Forms.Form

    Friend WithEvents TSNext As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSPrevious As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSDiscount As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSNOTES As System.Windows.Forms.ToolStripButton
    Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents MSInvMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuInvFind As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuInvFindInvSch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuInvFindQuickSearch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuInvFindSearchByDetail As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuInvNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuInvEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuInvEditInvoiceHeader As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuInvEditInvoicePartsDetail As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuInvEditInvoiceLabourDetail As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuInvEditDiscount As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuInvEditCustomer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuInvParts As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuInvLabour As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuInvEditShopSupplies As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuInvNext As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuInvPrevious As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuInvNotes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuInvNotesEnterEditNotes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuInvNotesDeleteNotes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuInvView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuInvViewInvoiceHeader As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuInvViewPartsDetail As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuInvViewLabourDetail As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuInvViewInvoiceNotes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuInvViewWorkOrderDetail As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuInvViewCustomerInformation As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuInvViewVehicleInvoiceHistory As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuInvStatus As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuInvStatusCloseDisplayedInvoice As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuInvStatusReOpenClosedInvoice As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuInvStatusVOIDInvoiceDisplayed As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator

End Class
