' Declares, as one part of a designer-generated partial form class, the form's labels, menu items,
' separators, toolbar buttons and help provider, plus three private fields; each control field is
' WithEvents so Handles clauses can attach to it.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmWO
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents fields compile to properties, so assigning a new control to one moves any
    ''' Handles-bound event handlers onto the new instance.
    ''' </summary>
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents lblPoNum As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents lblMileage As System.Windows.Forms.Label
    Friend WithEvents lblKmMp As System.Windows.Forms.Label
    Friend WithEvents mnuWODeductible As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuWODeductibleInsured As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuWOEditWORequest As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuWOViewWOSRequest As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuWOService As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSRequest As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuWOToInvoice As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSInvoice As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' A HelpProvider adds help extender properties to the controls it is set up for, shown when
    ''' the user presses F1 on them.
    ''' </summary>
    Friend WithEvents SyraLioHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents lblPickUpDate As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents mnuWOReminder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSReminder As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblCustRef As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents lblChg As System.Windows.Forms.Label
    Friend WithEvents lblGlCode As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents mnuWOHours As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblCostCenter As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents TSSMSText As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuWOSMSText As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Dim at class level makes this private to the form, and it holds Nothing until assigned.
    ''' </summary>
    Dim cIndex As String
    ''' <summary>
    ''' In Visual Basic .NET both names take the Long type, and each starts at zero.
    ''' </summary>
    Dim nStartWO, nOrderNum As Long

End Class
