Partial Class FrmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents C1SizerL As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents ToolStripSeparator45 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuTablesGLCode As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator46 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuGlobalChangePartCat As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReportsPartsLocation As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReportsInvoiceListByGLCode As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReportsWorkOrder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReportsWorkOrderList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReportsWorkOrderDetailList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReportsDecal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReportsMVExpiry As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReportsDecalInspection As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReportsDecalExpiryFromVehicle As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReportsQWOList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator47 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuTablesVehicleMake As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator48 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuTablesCellProvider As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTablesTxtMessages As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSystemSPPartsImport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator49 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuDecalExpiryRange As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSystemTeamViewer As System.Windows.Forms.ToolStripMenuItem
#Region "Auto Generated"
    Private components As System.ComponentModel.IContainer

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
#End Region
    Friend WithEvents StatBar As System.Windows.Forms.StatusBar
    Friend WithEvents StatBarPan1 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatBarPan2 As System.Windows.Forms.StatusBarPanel
End Class
