<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEst
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents MMenu As System.Windows.Forms.MainMenu
    Friend WithEvents mnuFind As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEditCustomer As System.Windows.Forms.MenuItem
    Friend WithEvents mnuParts As System.Windows.Forms.MenuItem
    Friend WithEvents mnuLabour As System.Windows.Forms.MenuItem
    Friend WithEvents mnuNext As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPrevious As System.Windows.Forms.MenuItem
    Friend WithEvents mnuNewEstimate As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEditEstHeader As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEditEstParts As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEditEstLabour As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPrintEstimate As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEstimateExit As System.Windows.Forms.MenuItem
    Friend WithEvents lblOtherTax2Text As System.Windows.Forms.Label
    Friend WithEvents lblOtherTax2 As System.Windows.Forms.Label
    Friend WithEvents lblOtherTax1Text As System.Windows.Forms.Label
    Friend WithEvents lblOtherTax1 As System.Windows.Forms.Label
    Friend WithEvents lblPstText As System.Windows.Forms.Label
    Friend WithEvents lblPst As System.Windows.Forms.Label
    Friend WithEvents lblGstText As System.Windows.Forms.Label
    Friend WithEvents lblGst As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents lblSubTot As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents lblLabourCap As System.Windows.Forms.Label
    Friend WithEvents lblLabour As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents lblPstNo As System.Windows.Forms.Label
    Friend WithEvents lblPstNoText As System.Windows.Forms.Label
    Friend WithEvents lblKmMp As System.Windows.Forms.Label
    Friend WithEvents lblMileage As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents lblRegNo As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents lblVeh_Id As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents lblMake As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents lblYear As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents lblUnitNo As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents lblPlateNo As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents lblCellNo As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents lblParts As System.Windows.Forms.Label
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents lblFax As System.Windows.Forms.Label
    Friend WithEvents lblPostalCode As System.Windows.Forms.Label
    Friend WithEvents lblRemarks As System.Windows.Forms.Label
    Friend WithEvents lblPhone As System.Windows.Forms.Label
    Friend WithEvents lblProvince As System.Windows.Forms.Label
    Friend WithEvents lblCity As System.Windows.Forms.Label
    Friend WithEvents lblAddr2 As System.Windows.Forms.Label
    Friend WithEvents lblAddr1 As System.Windows.Forms.Label
    Friend WithEvents lblCompany As System.Windows.Forms.Label
    Friend WithEvents lblContact As System.Windows.Forms.Label
    Friend WithEvents lblCust_Id As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ChkChgPst As System.Windows.Forms.CheckBox
    Friend WithEvents lblFaxCap As System.Windows.Forms.Label
    Friend WithEvents lblPhoneCap As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblEstimate As System.Windows.Forms.Label
    Friend WithEvents lblEstDate As System.Windows.Forms.Label
    Friend WithEvents ChkSupYn As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblSupplies As System.Windows.Forms.Label
    Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents lblModel As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents lblSixId As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TSEstimate As System.Windows.Forms.ToolStrip
    Friend WithEvents TSFind As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSParts As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSLabour As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSNext As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSPrevious As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblFleet As System.Windows.Forms.Label
    Friend WithEvents lblClaimNo As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents lblPoNum As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents ChkRoadOfficer As System.Windows.Forms.CheckBox
    Friend WithEvents lblOfficerName As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents lblBadgeNo As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents mnuInvoiceEstimate As System.Windows.Forms.MenuItem

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmEst))
        Me.MMenu = New System.Windows.Forms.MainMenu(Me.components)
        Me.mnuFind = New System.Windows.Forms.MenuItem()
        Me.mnuNewEstimate = New System.Windows.Forms.MenuItem()
        Me.mnuEdit = New System.Windows.Forms.MenuItem()
        Me.mnuEditEstHeader = New System.Windows.Forms.MenuItem()
        Me.mnuEditEstParts = New System.Windows.Forms.MenuItem()
        Me.mnuEditEstLabour = New System.Windows.Forms.MenuItem()
        Me.MenuItem8 = New System.Windows.Forms.MenuItem()
        Me.mnuEditCustomer = New System.Windows.Forms.MenuItem()
        Me.mnuParts = New System.Windows.Forms.MenuItem()
        Me.mnuLabour = New System.Windows.Forms.MenuItem()
        Me.mnuNext = New System.Windows.Forms.MenuItem()
        Me.mnuPrevious = New System.Windows.Forms.MenuItem()
        Me.mnuPrintEstimate = New System.Windows.Forms.MenuItem()
        Me.mnuInvoiceEstimate = New System.Windows.Forms.MenuItem()
        Me.mnuEstimateExit = New System.Windows.Forms.MenuItem()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblSupplies = New System.Windows.Forms.Label()
        Me.ChkSupYn = New System.Windows.Forms.CheckBox()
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
        Me.lblLabourCap = New System.Windows.Forms.Label()
        Me.lblLabour = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.lblPstNo = New System.Windows.Forms.Label()
        Me.lblPstNoText = New System.Windows.Forms.Label()
        Me.lblKmMp = New System.Windows.Forms.Label()
        Me.lblMileage = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.lblRegNo = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.lblVeh_Id = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.lblMake = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.lblYear = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.lblUnitNo = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lblPlateNo = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.lblCellNo = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.lblParts = New System.Windows.Forms.Label()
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
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lblEstimate = New System.Windows.Forms.Label()
        Me.lblEstDate = New System.Windows.Forms.Label()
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
        Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.lblModel = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lblSixId = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TSEstimate = New System.Windows.Forms.ToolStrip()
        Me.TSFind = New System.Windows.Forms.ToolStripButton()
        Me.TSNew = New System.Windows.Forms.ToolStripButton()
        Me.TSParts = New System.Windows.Forms.ToolStripButton()
        Me.TSLabour = New System.Windows.Forms.ToolStripButton()
        Me.TSNext = New System.Windows.Forms.ToolStripButton()
        Me.TSPrevious = New System.Windows.Forms.ToolStripButton()
        Me.TSPrint = New System.Windows.Forms.ToolStripButton()
        Me.TSExit = New System.Windows.Forms.ToolStripButton()
        Me.lblFleet = New System.Windows.Forms.Label()
        Me.lblClaimNo = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.lblPoNum = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.ChkRoadOfficer = New System.Windows.Forms.CheckBox()
        Me.lblOfficerName = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.lblBadgeNo = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TSEstimate.SuspendLayout()
        Me.SuspendLayout()
        '
        'MMenu
        '
        Me.MMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFind, Me.mnuNewEstimate, Me.mnuEdit, Me.mnuParts, Me.mnuLabour, Me.mnuNext, Me.mnuPrevious, Me.mnuPrintEstimate, Me.mnuInvoiceEstimate, Me.mnuEstimateExit})
        Me.mnuFind.Index = 0
        Me.mnuFind.Text = "&Find"
        Me.mnuNewEstimate.Index = 1
        Me.mnuNewEstimate.Text = "&New Estimate"
        Me.mnuEdit.Index = 2
        Me.mnuEdit.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuEditEstHeader, Me.mnuEditEstParts, Me.mnuEditEstLabour, Me.MenuItem8, Me.mnuEditCustomer})
        Me.mnuEdit.Text = "&Edit"
        Me.mnuEditEstHeader.Index = 0
        Me.mnuEditEstHeader.Text = "Estimate &Header"
        Me.mnuEditEstParts.Index = 1
        Me.mnuEditEstParts.Text = "Estimate &Parts Detail"
        Me.mnuEditEstLabour.Index = 2
        Me.mnuEditEstLabour.Text = "Estimate &Labour Detail"
        Me.MenuItem8.Index = 3
        Me.MenuItem8.Text = "-"
        Me.mnuEditCustomer.Index = 4
        Me.mnuEditCustomer.Text = "&Customer"
        Me.mnuParts.Index = 3
        Me.mnuParts.Text = "P&arts"
        Me.mnuLabour.Index = 4
        Me.mnuLabour.Text = "&Labour"
        Me.mnuNext.Index = 5
        Me.mnuNext.Text = "Nex&t"
        Me.mnuPrevious.Index = 6
        Me.mnuPrevious.Text = "Pre&vious"
        Me.mnuPrintEstimate.Index = 7
        Me.mnuPrintEstimate.Text = "&Print Estimate"
        Me.mnuInvoiceEstimate.Index = 8
        Me.mnuInvoiceEstimate.Text = "&Invoice Estimate"
        Me.mnuEstimateExit.Index = 9
        Me.mnuEstimateExit.Text = "E&xit"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label8, "Invoicing_Form_FrmEst.htm#FrmEst_Label8")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label8, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label8.Location = New System.Drawing.Point(19, 539)
        Me.Label8.Name = "Label8"
        Me.CNetHelpProvider.SetShowHelp(Me.Label8, True)
        Me.Label8.Size = New System.Drawing.Size(102, 18)
        Me.Label8.TabIndex = 230
        Me.Label8.Text = "Shop Supplies:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSupplies
        '
        Me.lblSupplies.BackColor = System.Drawing.Color.White
        Me.lblSupplies.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSupplies.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSupplies.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblSupplies, "Invoicing_Form_FrmEst.htm#FrmEst_lblSupplies")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblSupplies, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblSupplies.Location = New System.Drawing.Point(122, 539)
        Me.lblSupplies.Name = "lblSupplies"
        Me.CNetHelpProvider.SetShowHelp(Me.lblSupplies, True)
        Me.lblSupplies.Size = New System.Drawing.Size(140, 20)
        Me.lblSupplies.TabIndex = 229
        Me.lblSupplies.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ChkSupYn
        '
        Me.ChkSupYn.BackColor = System.Drawing.Color.Transparent
        Me.ChkSupYn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkSupYn, "Invoicing_Form_FrmEst.htm#FrmEst_ChkSupYn")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkSupYn, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkSupYn.Location = New System.Drawing.Point(647, 513)
        Me.ChkSupYn.Name = "ChkSupYn"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkSupYn, True)
        Me.ChkSupYn.Size = New System.Drawing.Size(300, 19)
        Me.ChkSupYn.TabIndex = 228
        Me.ChkSupYn.Tag = "SUPYN"
        Me.ChkSupYn.Text = "Calculate Shop Supplies $$ Automatically"
        Me.ChkSupYn.UseVisualStyleBackColor = False
        '
        'lblOtherTax2Text
        '
        Me.lblOtherTax2Text.BackColor = System.Drawing.Color.Transparent
        Me.lblOtherTax2Text.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblOtherTax2Text, "Invoicing_Form_FrmEst.htm#FrmEst_lblOtherTax2Text")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblOtherTax2Text, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblOtherTax2Text.Location = New System.Drawing.Point(296, 572)
        Me.lblOtherTax2Text.Name = "lblOtherTax2Text"
        Me.CNetHelpProvider.SetShowHelp(Me.lblOtherTax2Text, True)
        Me.lblOtherTax2Text.Size = New System.Drawing.Size(146, 18)
        Me.lblOtherTax2Text.TabIndex = 221
        Me.lblOtherTax2Text.Text = "Other Tax 2:"
        Me.lblOtherTax2Text.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblOtherTax2
        '
        Me.lblOtherTax2.BackColor = System.Drawing.Color.White
        Me.lblOtherTax2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOtherTax2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOtherTax2.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblOtherTax2, "Invoicing_Form_FrmEst.htm#FrmEst_lblOtherTax2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblOtherTax2, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblOtherTax2.Location = New System.Drawing.Point(443, 570)
        Me.lblOtherTax2.Name = "lblOtherTax2"
        Me.CNetHelpProvider.SetShowHelp(Me.lblOtherTax2, True)
        Me.lblOtherTax2.Size = New System.Drawing.Size(115, 20)
        Me.lblOtherTax2.TabIndex = 220
        Me.lblOtherTax2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblOtherTax1Text
        '
        Me.lblOtherTax1Text.BackColor = System.Drawing.Color.Transparent
        Me.lblOtherTax1Text.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblOtherTax1Text, "Invoicing_Form_FrmEst.htm#FrmEst_lblOtherTax1Text")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblOtherTax1Text, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblOtherTax1Text.Location = New System.Drawing.Point(296, 539)
        Me.lblOtherTax1Text.Name = "lblOtherTax1Text"
        Me.CNetHelpProvider.SetShowHelp(Me.lblOtherTax1Text, True)
        Me.lblOtherTax1Text.Size = New System.Drawing.Size(146, 18)
        Me.lblOtherTax1Text.TabIndex = 219
        Me.lblOtherTax1Text.Text = "Other Tax 1:"
        Me.lblOtherTax1Text.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblOtherTax1
        '
        Me.lblOtherTax1.BackColor = System.Drawing.Color.White
        Me.lblOtherTax1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOtherTax1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOtherTax1.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblOtherTax1, "Invoicing_Form_FrmEst.htm#FrmEst_lblOtherTax1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblOtherTax1, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblOtherTax1.Location = New System.Drawing.Point(443, 539)
        Me.lblOtherTax1.Name = "lblOtherTax1"
        Me.CNetHelpProvider.SetShowHelp(Me.lblOtherTax1, True)
        Me.lblOtherTax1.Size = New System.Drawing.Size(115, 20)
        Me.lblOtherTax1.TabIndex = 218
        Me.lblOtherTax1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPstText
        '
        Me.lblPstText.BackColor = System.Drawing.Color.Transparent
        Me.lblPstText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblPstText, "Invoicing_Form_FrmEst.htm#FrmEst_lblPstText")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblPstText, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPstText.Location = New System.Drawing.Point(296, 513)
        Me.lblPstText.Name = "lblPstText"
        Me.CNetHelpProvider.SetShowHelp(Me.lblPstText, True)
        Me.lblPstText.Size = New System.Drawing.Size(146, 18)
        Me.lblPstText.TabIndex = 217
        Me.lblPstText.Text = "PST:"
        Me.lblPstText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPst
        '
        Me.lblPst.BackColor = System.Drawing.Color.White
        Me.lblPst.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPst.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPst.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblPst, "Invoicing_Form_FrmEst.htm#FrmEst_lblPst")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblPst, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPst.Location = New System.Drawing.Point(443, 513)
        Me.lblPst.Name = "lblPst"
        Me.CNetHelpProvider.SetShowHelp(Me.lblPst, True)
        Me.lblPst.Size = New System.Drawing.Size(115, 20)
        Me.lblPst.TabIndex = 216
        Me.lblPst.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblGstText
        '
        Me.lblGstText.BackColor = System.Drawing.Color.Transparent
        Me.lblGstText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblGstText, "Invoicing_Form_FrmEst.htm#FrmEst_lblGstText")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblGstText, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblGstText.Location = New System.Drawing.Point(296, 488)
        Me.lblGstText.Name = "lblGstText"
        Me.CNetHelpProvider.SetShowHelp(Me.lblGstText, True)
        Me.lblGstText.Size = New System.Drawing.Size(146, 18)
        Me.lblGstText.TabIndex = 215
        Me.lblGstText.Text = "GST:"
        Me.lblGstText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblGst
        '
        Me.lblGst.BackColor = System.Drawing.Color.White
        Me.lblGst.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblGst.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGst.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblGst, "Invoicing_Form_FrmEst.htm#FrmEst_lblGst")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblGst, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblGst.Location = New System.Drawing.Point(443, 488)
        Me.lblGst.Name = "lblGst"
        Me.CNetHelpProvider.SetShowHelp(Me.lblGst, True)
        Me.lblGst.Size = New System.Drawing.Size(115, 20)
        Me.lblGst.TabIndex = 214
        Me.lblGst.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label30, "Invoicing_Form_FrmEst.htm#FrmEst_Label30")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label30, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label30.Location = New System.Drawing.Point(19, 570)
        Me.Label30.Name = "Label30"
        Me.CNetHelpProvider.SetShowHelp(Me.Label30, True)
        Me.Label30.Size = New System.Drawing.Size(102, 18)
        Me.Label30.TabIndex = 213
        Me.Label30.Text = "Sub-Total:"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSubTot
        '
        Me.lblSubTot.BackColor = System.Drawing.Color.White
        Me.lblSubTot.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSubTot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubTot.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblSubTot, "Invoicing_Form_FrmEst.htm#FrmEst_lblSubTot")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblSubTot, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblSubTot.Location = New System.Drawing.Point(122, 570)
        Me.lblSubTot.Name = "lblSubTot"
        Me.CNetHelpProvider.SetShowHelp(Me.lblSubTot, True)
        Me.lblSubTot.Size = New System.Drawing.Size(140, 20)
        Me.lblSubTot.TabIndex = 212
        Me.lblSubTot.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox4, "Invoicing_Form_FrmEst.htm#FrmEst_GroupBox4")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox4, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox4.Location = New System.Drawing.Point(122, 564)
        Me.GroupBox4.Name = "GroupBox4"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox4, True)
        Me.GroupBox4.Size = New System.Drawing.Size(140, 3)
        Me.GroupBox4.TabIndex = 211
        Me.GroupBox4.TabStop = False
        '
        'lblLabourCap
        '
        Me.lblLabourCap.BackColor = System.Drawing.Color.Transparent
        Me.lblLabourCap.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblLabourCap, "Invoicing_Form_FrmEst.htm#FrmEst_Label15")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblLabourCap, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblLabourCap.Location = New System.Drawing.Point(19, 513)
        Me.lblLabourCap.Name = "lblLabourCap"
        Me.CNetHelpProvider.SetShowHelp(Me.lblLabourCap, True)
        Me.lblLabourCap.Size = New System.Drawing.Size(102, 18)
        Me.lblLabourCap.TabIndex = 206
        Me.lblLabourCap.Text = "Labour:"
        Me.lblLabourCap.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLabour
        '
        Me.lblLabour.BackColor = System.Drawing.Color.White
        Me.lblLabour.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLabour.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLabour.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblLabour, "Invoicing_Form_FrmEst.htm#FrmEst_lblLabour")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblLabour, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblLabour.Location = New System.Drawing.Point(122, 513)
        Me.lblLabour.Name = "lblLabour"
        Me.CNetHelpProvider.SetShowHelp(Me.lblLabour, True)
        Me.lblLabour.Size = New System.Drawing.Size(140, 20)
        Me.lblLabour.TabIndex = 205
        Me.lblLabour.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label11, "Invoicing_Form_FrmEst.htm#FrmEst_Label11")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label11, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label11.Location = New System.Drawing.Point(19, 488)
        Me.Label11.Name = "Label11"
        Me.CNetHelpProvider.SetShowHelp(Me.Label11, True)
        Me.Label11.Size = New System.Drawing.Size(102, 18)
        Me.Label11.TabIndex = 204
        Me.Label11.Text = "Parts:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.DarkGray
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox3, "Invoicing_Form_FrmEst.htm#FrmEst_GroupBox3")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox3, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox3.Location = New System.Drawing.Point(0, 472)
        Me.GroupBox3.Name = "GroupBox3"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox3, True)
        Me.GroupBox3.Size = New System.Drawing.Size(948, 2)
        Me.GroupBox3.TabIndex = 203
        Me.GroupBox3.TabStop = False
        '
        'lblPstNo
        '
        Me.lblPstNo.BackColor = System.Drawing.Color.White
        Me.lblPstNo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPstNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPstNo.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblPstNo, "Invoicing_Form_FrmEst.htm#FrmEst_lblPstNo")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblPstNo, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPstNo.Location = New System.Drawing.Point(760, 197)
        Me.lblPstNo.Name = "lblPstNo"
        Me.CNetHelpProvider.SetShowHelp(Me.lblPstNo, True)
        Me.lblPstNo.Size = New System.Drawing.Size(130, 20)
        Me.lblPstNo.TabIndex = 200
        Me.lblPstNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPstNoText
        '
        Me.lblPstNoText.BackColor = System.Drawing.Color.Transparent
        Me.lblPstNoText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblPstNoText, "Invoicing_Form_FrmEst.htm#FrmEst_lblPstNoText")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblPstNoText, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPstNoText.Location = New System.Drawing.Point(611, 197)
        Me.lblPstNoText.Name = "lblPstNoText"
        Me.CNetHelpProvider.SetShowHelp(Me.lblPstNoText, True)
        Me.lblPstNoText.Size = New System.Drawing.Size(148, 18)
        Me.lblPstNoText.TabIndex = 199
        Me.lblPstNoText.Text = "P.S.T #:"
        Me.lblPstNoText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKmMp
        '
        Me.lblKmMp.BackColor = System.Drawing.Color.White
        Me.lblKmMp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblKmMp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKmMp.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblKmMp, "Invoicing_Form_FrmEst.htm#FrmEst_lblKmMp")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblKmMp, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblKmMp.Location = New System.Drawing.Point(858, 262)
        Me.lblKmMp.Name = "lblKmMp"
        Me.CNetHelpProvider.SetShowHelp(Me.lblKmMp, True)
        Me.lblKmMp.Size = New System.Drawing.Size(40, 20)
        Me.lblKmMp.TabIndex = 196
        Me.lblKmMp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMileage
        '
        Me.lblMileage.BackColor = System.Drawing.Color.White
        Me.lblMileage.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMileage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMileage.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblMileage, "Invoicing_Form_FrmEst.htm#FrmEst_lblMileage")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblMileage, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblMileage.Location = New System.Drawing.Point(751, 262)
        Me.lblMileage.Name = "lblMileage"
        Me.CNetHelpProvider.SetShowHelp(Me.lblMileage, True)
        Me.lblMileage.Size = New System.Drawing.Size(98, 20)
        Me.lblMileage.TabIndex = 195
        Me.lblMileage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label25, "Invoicing_Form_FrmEst.htm#FrmEst_Label25")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label25, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label25.Location = New System.Drawing.Point(647, 262)
        Me.Label25.Name = "Label25"
        Me.CNetHelpProvider.SetShowHelp(Me.Label25, True)
        Me.Label25.Size = New System.Drawing.Size(103, 18)
        Me.Label25.TabIndex = 194
        Me.Label25.Text = "Mileage:"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRegNo
        '
        Me.lblRegNo.BackColor = System.Drawing.Color.White
        Me.lblRegNo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRegNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRegNo.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblRegNo, "Invoicing_Form_FrmEst.htm#FrmEst_lblRegNo")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblRegNo, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblRegNo.Location = New System.Drawing.Point(122, 334)
        Me.lblRegNo.Name = "lblRegNo"
        Me.CNetHelpProvider.SetShowHelp(Me.lblRegNo, True)
        Me.lblRegNo.Size = New System.Drawing.Size(172, 20)
        Me.lblRegNo.TabIndex = 191
        Me.lblRegNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label23, "Invoicing_Form_FrmEst.htm#FrmEst_Label23")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label23, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label23.Location = New System.Drawing.Point(19, 334)
        Me.Label23.Name = "Label23"
        Me.CNetHelpProvider.SetShowHelp(Me.Label23, True)
        Me.Label23.Size = New System.Drawing.Size(102, 18)
        Me.Label23.TabIndex = 190
        Me.Label23.Text = "Reg. No.:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblVeh_Id
        '
        Me.lblVeh_Id.BackColor = System.Drawing.Color.White
        Me.lblVeh_Id.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblVeh_Id.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVeh_Id.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblVeh_Id, "Invoicing_Form_FrmEst.htm#FrmEst_lblVeh_Id")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblVeh_Id, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblVeh_Id.Location = New System.Drawing.Point(122, 310)
        Me.lblVeh_Id.Name = "lblVeh_Id"
        Me.CNetHelpProvider.SetShowHelp(Me.lblVeh_Id, True)
        Me.lblVeh_Id.Size = New System.Drawing.Size(221, 20)
        Me.lblVeh_Id.TabIndex = 189
        Me.lblVeh_Id.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label22, "Invoicing_Form_FrmEst.htm#FrmEst_Label22")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label22, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label22.Location = New System.Drawing.Point(19, 310)
        Me.Label22.Name = "Label22"
        Me.CNetHelpProvider.SetShowHelp(Me.Label22, True)
        Me.Label22.Size = New System.Drawing.Size(102, 18)
        Me.Label22.TabIndex = 188
        Me.Label22.Text = "Vehicle ID:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMake
        '
        Me.lblMake.BackColor = System.Drawing.Color.White
        Me.lblMake.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMake.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMake.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblMake, "Invoicing_Form_FrmEst.htm#FrmEst_lblMake")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblMake, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblMake.Location = New System.Drawing.Point(401, 262)
        Me.lblMake.Name = "lblMake"
        Me.CNetHelpProvider.SetShowHelp(Me.lblMake, True)
        Me.lblMake.Size = New System.Drawing.Size(221, 20)
        Me.lblMake.TabIndex = 187
        Me.lblMake.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label21, "Invoicing_Form_FrmEst.htm#FrmEst_Label21")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label21, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label21.Location = New System.Drawing.Point(298, 262)
        Me.Label21.Name = "Label21"
        Me.CNetHelpProvider.SetShowHelp(Me.Label21, True)
        Me.Label21.Size = New System.Drawing.Size(102, 18)
        Me.Label21.TabIndex = 186
        Me.Label21.Text = "Make:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblYear
        '
        Me.lblYear.BackColor = System.Drawing.Color.White
        Me.lblYear.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblYear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblYear.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblYear, "Invoicing_Form_FrmEst.htm#FrmEst_lblYear")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblYear, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblYear.Location = New System.Drawing.Point(401, 332)
        Me.lblYear.Name = "lblYear"
        Me.CNetHelpProvider.SetShowHelp(Me.lblYear, True)
        Me.lblYear.Size = New System.Drawing.Size(51, 20)
        Me.lblYear.TabIndex = 185
        Me.lblYear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label20, "Invoicing_Form_FrmEst.htm#FrmEst_Label20")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label20, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label20.Location = New System.Drawing.Point(298, 332)
        Me.Label20.Name = "Label20"
        Me.CNetHelpProvider.SetShowHelp(Me.Label20, True)
        Me.Label20.Size = New System.Drawing.Size(102, 18)
        Me.Label20.TabIndex = 184
        Me.Label20.Text = "Model Year:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUnitNo
        '
        Me.lblUnitNo.BackColor = System.Drawing.Color.White
        Me.lblUnitNo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblUnitNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUnitNo.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblUnitNo, "Invoicing_Form_FrmEst.htm#FrmEst_lblUnitNo")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblUnitNo, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblUnitNo.Location = New System.Drawing.Point(122, 286)
        Me.lblUnitNo.Name = "lblUnitNo"
        Me.CNetHelpProvider.SetShowHelp(Me.lblUnitNo, True)
        Me.lblUnitNo.Size = New System.Drawing.Size(147, 20)
        Me.lblUnitNo.TabIndex = 181
        Me.lblUnitNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label16, "Invoicing_Form_FrmEst.htm#FrmEst_Label16")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label16, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label16.Location = New System.Drawing.Point(19, 286)
        Me.Label16.Name = "Label16"
        Me.CNetHelpProvider.SetShowHelp(Me.Label16, True)
        Me.Label16.Size = New System.Drawing.Size(102, 18)
        Me.Label16.TabIndex = 180
        Me.Label16.Text = "Unit No.:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPlateNo
        '
        Me.lblPlateNo.BackColor = System.Drawing.Color.White
        Me.lblPlateNo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPlateNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlateNo.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblPlateNo, "Invoicing_Form_FrmEst.htm#FrmEst_lblPlateNo")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblPlateNo, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPlateNo.Location = New System.Drawing.Point(122, 262)
        Me.lblPlateNo.Name = "lblPlateNo"
        Me.CNetHelpProvider.SetShowHelp(Me.lblPlateNo, True)
        Me.lblPlateNo.Size = New System.Drawing.Size(147, 20)
        Me.lblPlateNo.TabIndex = 179
        Me.lblPlateNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label18, "Invoicing_Form_FrmEst.htm#FrmEst_Label18")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label18, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label18.Location = New System.Drawing.Point(19, 262)
        Me.Label18.Name = "Label18"
        Me.CNetHelpProvider.SetShowHelp(Me.Label18, True)
        Me.Label18.Size = New System.Drawing.Size(102, 18)
        Me.Label18.TabIndex = 178
        Me.Label18.Text = "Plate No.:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCellNo
        '
        Me.lblCellNo.BackColor = System.Drawing.Color.White
        Me.lblCellNo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCellNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCellNo.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblCellNo, "Invoicing_Form_FrmEst.htm#FrmEst_lblCellNo")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblCellNo, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblCellNo.Location = New System.Drawing.Point(760, 148)
        Me.lblCellNo.Name = "lblCellNo"
        Me.CNetHelpProvider.SetShowHelp(Me.lblCellNo, True)
        Me.lblCellNo.Size = New System.Drawing.Size(122, 20)
        Me.lblCellNo.TabIndex = 177
        Me.lblCellNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label17, "Invoicing_Form_FrmEst.htm#FrmEst_Label17")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label17, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label17.Location = New System.Drawing.Point(611, 148)
        Me.Label17.Name = "Label17"
        Me.CNetHelpProvider.SetShowHelp(Me.Label17, True)
        Me.Label17.Size = New System.Drawing.Size(148, 18)
        Me.Label17.TabIndex = 176
        Me.Label17.Text = "Cellular #:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblParts
        '
        Me.lblParts.BackColor = System.Drawing.Color.White
        Me.lblParts.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblParts.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblParts.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblParts, "Invoicing_Form_FrmEst.htm#FrmEst_lblParts")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblParts, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblParts.Location = New System.Drawing.Point(122, 488)
        Me.lblParts.Name = "lblParts"
        Me.CNetHelpProvider.SetShowHelp(Me.lblParts, True)
        Me.lblParts.Size = New System.Drawing.Size(140, 20)
        Me.lblParts.TabIndex = 175
        Me.lblParts.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotal
        '
        Me.lblTotal.BackColor = System.Drawing.Color.FromArgb(192, 255, 255)
        Me.lblTotal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblTotal, "Invoicing_Form_FrmEst.htm#FrmEst_lblTotal")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblTotal, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblTotal.Location = New System.Drawing.Point(722, 572)
        Me.lblTotal.Name = "lblTotal"
        Me.CNetHelpProvider.SetShowHelp(Me.lblTotal, True)
        Me.lblTotal.Size = New System.Drawing.Size(147, 20)
        Me.lblTotal.TabIndex = 171
        Me.lblTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFax
        '
        Me.lblFax.BackColor = System.Drawing.Color.White
        Me.lblFax.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFax.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblFax, "Invoicing_Form_FrmEst.htm#FrmEst_lblFax")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblFax, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblFax.Location = New System.Drawing.Point(760, 172)
        Me.lblFax.Name = "lblFax"
        Me.CNetHelpProvider.SetShowHelp(Me.lblFax, True)
        Me.lblFax.Size = New System.Drawing.Size(122, 20)
        Me.lblFax.TabIndex = 168
        Me.lblFax.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPostalCode
        '
        Me.lblPostalCode.BackColor = System.Drawing.Color.White
        Me.lblPostalCode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPostalCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPostalCode.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblPostalCode, "Invoicing_Form_FrmEst.htm#FrmEst_lblPostalCode")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblPostalCode, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPostalCode.Location = New System.Drawing.Point(312, 220)
        Me.lblPostalCode.Name = "lblPostalCode"
        Me.CNetHelpProvider.SetShowHelp(Me.lblPostalCode, True)
        Me.lblPostalCode.Size = New System.Drawing.Size(130, 20)
        Me.lblPostalCode.TabIndex = 166
        Me.lblPostalCode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRemarks
        '
        Me.lblRemarks.BackColor = System.Drawing.Color.White
        Me.lblRemarks.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRemarks.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemarks.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblRemarks, "Invoicing_Form_FrmEst.htm#FrmEst_lblRemarks")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblRemarks, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblRemarks.Location = New System.Drawing.Point(122, 446)
        Me.lblRemarks.Name = "lblRemarks"
        Me.CNetHelpProvider.SetShowHelp(Me.lblRemarks, True)
        Me.lblRemarks.Size = New System.Drawing.Size(686, 20)
        Me.lblRemarks.TabIndex = 164
        Me.lblRemarks.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblRemarks.UseMnemonic = False
        '
        'lblPhone
        '
        Me.lblPhone.BackColor = System.Drawing.Color.White
        Me.lblPhone.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPhone.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPhone.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblPhone, "Invoicing_Form_FrmEst.htm#FrmEst_lblPhone")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblPhone, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPhone.Location = New System.Drawing.Point(760, 124)
        Me.lblPhone.Name = "lblPhone"
        Me.CNetHelpProvider.SetShowHelp(Me.lblPhone, True)
        Me.lblPhone.Size = New System.Drawing.Size(122, 20)
        Me.lblPhone.TabIndex = 163
        Me.lblPhone.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblProvince
        '
        Me.lblProvince.BackColor = System.Drawing.Color.White
        Me.lblProvince.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblProvince.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProvince.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblProvince, "Invoicing_Form_FrmEst.htm#FrmEst_lblProvince")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblProvince, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblProvince.Location = New System.Drawing.Point(122, 220)
        Me.lblProvince.Name = "lblProvince"
        Me.CNetHelpProvider.SetShowHelp(Me.lblProvince, True)
        Me.lblProvince.Size = New System.Drawing.Size(51, 20)
        Me.lblProvince.TabIndex = 162
        Me.lblProvince.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCity
        '
        Me.lblCity.BackColor = System.Drawing.Color.White
        Me.lblCity.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCity.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblCity, "Invoicing_Form_FrmEst.htm#FrmEst_lblCity")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblCity, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblCity.Location = New System.Drawing.Point(122, 197)
        Me.lblCity.Name = "lblCity"
        Me.CNetHelpProvider.SetShowHelp(Me.lblCity, True)
        Me.lblCity.Size = New System.Drawing.Size(254, 20)
        Me.lblCity.TabIndex = 161
        Me.lblCity.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAddr2
        '
        Me.lblAddr2.BackColor = System.Drawing.Color.White
        Me.lblAddr2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAddr2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddr2.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblAddr2, "Invoicing_Form_FrmEst.htm#FrmEst_lblAddr2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblAddr2, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblAddr2.Location = New System.Drawing.Point(122, 172)
        Me.lblAddr2.Name = "lblAddr2"
        Me.CNetHelpProvider.SetShowHelp(Me.lblAddr2, True)
        Me.lblAddr2.Size = New System.Drawing.Size(360, 20)
        Me.lblAddr2.TabIndex = 160
        Me.lblAddr2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAddr1
        '
        Me.lblAddr1.BackColor = System.Drawing.Color.White
        Me.lblAddr1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAddr1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddr1.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblAddr1, "Invoicing_Form_FrmEst.htm#FrmEst_lblAddr1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblAddr1, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblAddr1.Location = New System.Drawing.Point(122, 148)
        Me.lblAddr1.Name = "lblAddr1"
        Me.CNetHelpProvider.SetShowHelp(Me.lblAddr1, True)
        Me.lblAddr1.Size = New System.Drawing.Size(360, 20)
        Me.lblAddr1.TabIndex = 159
        Me.lblAddr1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCompany
        '
        Me.lblCompany.BackColor = System.Drawing.Color.White
        Me.lblCompany.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompany.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblCompany, "Invoicing_Form_FrmEst.htm#FrmEst_lblCompany")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblCompany, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblCompany.Location = New System.Drawing.Point(122, 124)
        Me.lblCompany.Name = "lblCompany"
        Me.CNetHelpProvider.SetShowHelp(Me.lblCompany, True)
        Me.lblCompany.Size = New System.Drawing.Size(474, 20)
        Me.lblCompany.TabIndex = 158
        Me.lblCompany.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblContact
        '
        Me.lblContact.BackColor = System.Drawing.Color.White
        Me.lblContact.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblContact.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContact.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblContact, "Invoicing_Form_FrmEst.htm#FrmEst_lblContact")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblContact, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblContact.Location = New System.Drawing.Point(597, 101)
        Me.lblContact.Name = "lblContact"
        Me.CNetHelpProvider.SetShowHelp(Me.lblContact, True)
        Me.lblContact.Size = New System.Drawing.Size(326, 20)
        Me.lblContact.TabIndex = 157
        Me.lblContact.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCust_Id
        '
        Me.lblCust_Id.BackColor = System.Drawing.Color.White
        Me.lblCust_Id.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCust_Id.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCust_Id.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblCust_Id, "Invoicing_Form_FrmEst.htm#FrmEst_lblCust_Id")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblCust_Id, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblCust_Id.Location = New System.Drawing.Point(122, 101)
        Me.lblCust_Id.Name = "lblCust_Id"
        Me.CNetHelpProvider.SetShowHelp(Me.lblCust_Id, True)
        Me.lblCust_Id.Size = New System.Drawing.Size(230, 20)
        Me.lblCust_Id.TabIndex = 156
        Me.lblCust_Id.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox2, "Invoicing_Form_FrmEst.htm#FrmEst_GroupBox2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox2, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox2.Location = New System.Drawing.Point(0, 256)
        Me.GroupBox2.Name = "GroupBox2"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox2, True)
        Me.GroupBox2.Size = New System.Drawing.Size(948, 2)
        Me.GroupBox2.TabIndex = 151
        Me.GroupBox2.TabStop = False
        '
        'lblEstimate
        '
        Me.lblEstimate.BackColor = System.Drawing.Color.SkyBlue
        Me.lblEstimate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblEstimate.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblEstimate.Font = New System.Drawing.Font("Times New Roman", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEstimate.ForeColor = System.Drawing.Color.Red
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblEstimate, "Invoicing_Form_FrmEst.htm#FrmEst_lblEstimate")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblEstimate, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblEstimate.Location = New System.Drawing.Point(389, 46)
        Me.lblEstimate.Name = "lblEstimate"
        Me.CNetHelpProvider.SetShowHelp(Me.lblEstimate, True)
        Me.lblEstimate.Size = New System.Drawing.Size(169, 23)
        Me.lblEstimate.TabIndex = 149
        Me.lblEstimate.Text = "Estimate Number"
        Me.lblEstimate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblEstDate
        '
        Me.lblEstDate.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
        Me.lblEstDate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblEstDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEstDate.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblEstDate, "Invoicing_Form_FrmEst.htm#FrmEst_lblEstDate")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblEstDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblEstDate.Location = New System.Drawing.Point(14, 46)
        Me.lblEstDate.Name = "lblEstDate"
        Me.CNetHelpProvider.SetShowHelp(Me.lblEstDate, True)
        Me.lblEstDate.Size = New System.Drawing.Size(243, 19)
        Me.lblEstDate.TabIndex = 148
        Me.lblEstDate.Text = "Estimate Date:"
        Me.lblEstDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label9, "Invoicing_Form_FrmEst.htm#FrmEst_Label9")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label9, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label9.Location = New System.Drawing.Point(590, 572)
        Me.Label9.Name = "Label9"
        Me.CNetHelpProvider.SetShowHelp(Me.Label9, True)
        Me.Label9.Size = New System.Drawing.Size(128, 18)
        Me.Label9.TabIndex = 142
        Me.Label9.Text = "Estimate Total:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ChkChgPst
        '
        Me.ChkChgPst.BackColor = System.Drawing.Color.Transparent
        Me.ChkChgPst.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkChgPst, "Invoicing_Form_FrmEst.htm#FrmEst_ChkChgPst")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkChgPst, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkChgPst.Location = New System.Drawing.Point(647, 488)
        Me.ChkChgPst.Name = "ChkChgPst"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkChgPst, True)
        Me.ChkChgPst.Size = New System.Drawing.Size(210, 19)
        Me.ChkChgPst.TabIndex = 12
        Me.ChkChgPst.Tag = "CHGPST"
        Me.ChkChgPst.Text = "Charge PST"
        Me.ChkChgPst.UseVisualStyleBackColor = False
        '
        'lblFaxCap
        '
        Me.lblFaxCap.BackColor = System.Drawing.Color.Transparent
        Me.lblFaxCap.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblFaxCap, "Invoicing_Form_FrmEst.htm#FrmEst_lblFaxCap")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblFaxCap, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblFaxCap.Location = New System.Drawing.Point(611, 172)
        Me.lblFaxCap.Name = "lblFaxCap"
        Me.CNetHelpProvider.SetShowHelp(Me.lblFaxCap, True)
        Me.lblFaxCap.Size = New System.Drawing.Size(148, 18)
        Me.lblFaxCap.TabIndex = 132
        Me.lblFaxCap.Text = "FAX #:"
        Me.lblFaxCap.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPhoneCap
        '
        Me.lblPhoneCap.BackColor = System.Drawing.Color.Transparent
        Me.lblPhoneCap.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblPhoneCap, "Invoicing_Form_FrmEst.htm#FrmEst_lblPhoneCap")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblPhoneCap, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPhoneCap.Location = New System.Drawing.Point(611, 124)
        Me.lblPhoneCap.Name = "lblPhoneCap"
        Me.CNetHelpProvider.SetShowHelp(Me.lblPhoneCap, True)
        Me.lblPhoneCap.Size = New System.Drawing.Size(148, 18)
        Me.lblPhoneCap.TabIndex = 131
        Me.lblPhoneCap.Text = "Telephone #:"
        Me.lblPhoneCap.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label12, "Invoicing_Form_FrmEst.htm#FrmEst_Label12")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label12, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label12.Location = New System.Drawing.Point(19, 446)
        Me.Label12.Name = "Label12"
        Me.CNetHelpProvider.SetShowHelp(Me.Label12, True)
        Me.Label12.Size = New System.Drawing.Size(102, 18)
        Me.Label12.TabIndex = 136
        Me.Label12.Text = "Remarks:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox1, "Invoicing_Form_FrmEst.htm#FrmEst_GroupBox1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox1, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 92)
        Me.GroupBox1.Name = "GroupBox1"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox1, True)
        Me.GroupBox1.Size = New System.Drawing.Size(948, 2)
        Me.GroupBox1.TabIndex = 135
        Me.GroupBox1.TabStop = False
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label10, "Invoicing_Form_FrmEst.htm#FrmEst_Label10")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label10, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label10.Location = New System.Drawing.Point(491, 101)
        Me.Label10.Name = "Label10"
        Me.CNetHelpProvider.SetShowHelp(Me.Label10, True)
        Me.Label10.Size = New System.Drawing.Size(105, 18)
        Me.Label10.TabIndex = 133
        Me.Label10.Text = "Contact:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label7, "Invoicing_Form_FrmEst.htm#FrmEst_Label7")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label7, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label7.Location = New System.Drawing.Point(182, 220)
        Me.Label7.Name = "Label7"
        Me.CNetHelpProvider.SetShowHelp(Me.Label7, True)
        Me.Label7.Size = New System.Drawing.Size(129, 18)
        Me.Label7.TabIndex = 124
        Me.Label7.Text = "Postal /Zip Code:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label6, "Invoicing_Form_FrmEst.htm#FrmEst_Label6")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label6, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label6.Location = New System.Drawing.Point(11, 220)
        Me.Label6.Name = "Label6"
        Me.CNetHelpProvider.SetShowHelp(Me.Label6, True)
        Me.Label6.Size = New System.Drawing.Size(110, 18)
        Me.Label6.TabIndex = 130
        Me.Label6.Text = "Province / State:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label5, "Invoicing_Form_FrmEst.htm#FrmEst_Label5")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label5, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label5.Location = New System.Drawing.Point(11, 197)
        Me.Label5.Name = "Label5"
        Me.CNetHelpProvider.SetShowHelp(Me.Label5, True)
        Me.Label5.Size = New System.Drawing.Size(110, 18)
        Me.Label5.TabIndex = 129
        Me.Label5.Text = "City:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label4, "Invoicing_Form_FrmEst.htm#FrmEst_Label4")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label4, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label4.Location = New System.Drawing.Point(11, 172)
        Me.Label4.Name = "Label4"
        Me.CNetHelpProvider.SetShowHelp(Me.Label4, True)
        Me.Label4.Size = New System.Drawing.Size(110, 18)
        Me.Label4.TabIndex = 128
        Me.Label4.Text = "Address Line 2:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label3, "Invoicing_Form_FrmEst.htm#FrmEst_Label3")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label3, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label3.Location = New System.Drawing.Point(11, 148)
        Me.Label3.Name = "Label3"
        Me.CNetHelpProvider.SetShowHelp(Me.Label3, True)
        Me.Label3.Size = New System.Drawing.Size(110, 18)
        Me.Label3.TabIndex = 127
        Me.Label3.Text = "Address Line 1:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label2, "Invoicing_Form_FrmEst.htm#FrmEst_Label2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label2, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label2.Location = New System.Drawing.Point(11, 124)
        Me.Label2.Name = "Label2"
        Me.CNetHelpProvider.SetShowHelp(Me.Label2, True)
        Me.Label2.Size = New System.Drawing.Size(110, 18)
        Me.Label2.TabIndex = 126
        Me.Label2.Text = "Customer Name:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label1, "Invoicing_Form_FrmEst.htm#FrmEst_Label1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label1.Location = New System.Drawing.Point(11, 101)
        Me.Label1.Name = "Label1"
        Me.CNetHelpProvider.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(110, 18)
        Me.Label1.TabIndex = 125
        Me.Label1.Text = "Customer Code:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblModel
        '
        Me.lblModel.BackColor = System.Drawing.Color.White
        Me.lblModel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblModel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblModel.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblModel, "Invoicing_Form_FrmEst.htm#FrmEst_lblModel")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblModel, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblModel.Location = New System.Drawing.Point(401, 286)
        Me.lblModel.Name = "lblModel"
        Me.CNetHelpProvider.SetShowHelp(Me.lblModel, True)
        Me.lblModel.Size = New System.Drawing.Size(221, 20)
        Me.lblModel.TabIndex = 232
        Me.lblModel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label14, "Invoicing_Form_FrmEst.htm#FrmEst_Label14")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label14, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label14.Location = New System.Drawing.Point(298, 286)
        Me.Label14.Name = "Label14"
        Me.CNetHelpProvider.SetShowHelp(Me.Label14, True)
        Me.Label14.Size = New System.Drawing.Size(102, 18)
        Me.Label14.TabIndex = 231
        Me.Label14.Text = "Model:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSixId
        '
        Me.lblSixId.BackColor = System.Drawing.Color.White
        Me.lblSixId.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSixId.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSixId.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblSixId, "Invoicing_Form_FrmEst.htm#FrmEst_lblSixId")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblSixId, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblSixId.Location = New System.Drawing.Point(122, 358)
        Me.lblSixId.Name = "lblSixId"
        Me.CNetHelpProvider.SetShowHelp(Me.lblSixId, True)
        Me.lblSixId.Size = New System.Drawing.Size(98, 20)
        Me.lblSixId.TabIndex = 234
        Me.lblSixId.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label19, "Invoicing_Form_FrmEst.htm#FrmEst_Label19")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label19, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label19.Location = New System.Drawing.Point(0, 358)
        Me.Label19.Name = "Label19"
        Me.CNetHelpProvider.SetShowHelp(Me.Label19, True)
        Me.Label19.Size = New System.Drawing.Size(121, 18)
        Me.Label19.TabIndex = 233
        Me.Label19.Text = "Last 6/8 Digits of VIN:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TSEstimate
        '
        Me.TSEstimate.BackColor = System.Drawing.Color.Silver
        Me.CNetHelpProvider.SetHelpKeyword(Me.TSEstimate, "Invoicing_Form_FrmEst.htm#FrmEst_TSEstimate")
        Me.CNetHelpProvider.SetHelpNavigator(Me.TSEstimate, System.Windows.Forms.HelpNavigator.Topic)
        Me.TSEstimate.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.TSEstimate.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSFind, Me.TSNew, Me.TSParts, Me.TSLabour, Me.TSNext, Me.TSPrevious, Me.TSPrint, Me.TSExit})
        Me.TSEstimate.Location = New System.Drawing.Point(0, 0)
        Me.TSEstimate.Name = "TSEstimate"
        Me.CNetHelpProvider.SetShowHelp(Me.TSEstimate, True)
        Me.TSEstimate.Size = New System.Drawing.Size(946, 27)
        Me.TSEstimate.TabIndex = 249
        '
        'TSFind
        '
        Me.TSFind.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSFind.Image = CType(resources.GetObject("TSFind.Image"), System.Drawing.Image)
        Me.TSFind.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSFind.Name = "TSFind"
        Me.TSFind.Size = New System.Drawing.Size(24, 24)
        Me.TSFind.Text = "Find"
        Me.TSFind.ToolTipText = "Search Estimate"
        '
        'TSNew
        '
        Me.TSNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSNew.Image = CType(resources.GetObject("TSNew.Image"), System.Drawing.Image)
        Me.TSNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSNew.Name = "TSNew"
        Me.TSNew.Size = New System.Drawing.Size(24, 24)
        Me.TSNew.Text = "New"
        Me.TSNew.ToolTipText = "New Estimate"
        '
        'TSParts
        '
        Me.TSParts.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSParts.Image = CType(resources.GetObject("TSParts.Image"), System.Drawing.Image)
        Me.TSParts.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSParts.Name = "TSParts"
        Me.TSParts.Size = New System.Drawing.Size(24, 24)
        Me.TSParts.Text = "Parts"
        Me.TSParts.ToolTipText = "Estimate Parts"
        '
        'TSLabour
        '
        Me.TSLabour.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSLabour.Image = CType(resources.GetObject("TSLabour.Image"), System.Drawing.Image)
        Me.TSLabour.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSLabour.Name = "TSLabour"
        Me.TSLabour.Size = New System.Drawing.Size(24, 24)
        Me.TSLabour.Text = "Labour"
        Me.TSLabour.ToolTipText = "Estimate Labour"
        '
        'TSNext
        '
        Me.TSNext.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSNext.Image = CType(resources.GetObject("TSNext.Image"), System.Drawing.Image)
        Me.TSNext.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSNext.Name = "TSNext"
        Me.TSNext.Size = New System.Drawing.Size(24, 24)
        Me.TSNext.Text = "Next"
        Me.TSNext.ToolTipText = "Move to Next Estimate"
        '
        'TSPrevious
        '
        Me.TSPrevious.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSPrevious.Image = CType(resources.GetObject("TSPrevious.Image"), System.Drawing.Image)
        Me.TSPrevious.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSPrevious.Name = "TSPrevious"
        Me.TSPrevious.Size = New System.Drawing.Size(24, 24)
        Me.TSPrevious.Text = "Previous"
        Me.TSPrevious.ToolTipText = "Move to Previous Estimate"
        '
        'TSPrint
        '
        Me.TSPrint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSPrint.Image = CType(resources.GetObject("TSPrint.Image"), System.Drawing.Image)
        Me.TSPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSPrint.Name = "TSPrint"
        Me.TSPrint.Size = New System.Drawing.Size(24, 24)
        Me.TSPrint.Text = "Print"
        Me.TSPrint.ToolTipText = "Print Estimate"
        '
        'TSExit
        '
        Me.TSExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSExit.Image = CType(resources.GetObject("TSExit.Image"), System.Drawing.Image)
        Me.TSExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSExit.Name = "TSExit"
        Me.TSExit.Size = New System.Drawing.Size(24, 24)
        Me.TSExit.Text = "Exit"
        Me.TSExit.ToolTipText = "Close and Exit Estimate Screen"
        '
        'lblFleet
        '
        Me.lblFleet.BackColor = System.Drawing.Color.FromArgb(255, 192, 192)
        Me.lblFleet.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFleet.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFleet.ForeColor = System.Drawing.Color.Blue
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblFleet, "Invoicing_Form_FrmEst.htm#FrmEst_lblFleet")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblFleet, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblFleet.Location = New System.Drawing.Point(494, 221)
        Me.lblFleet.Name = "lblFleet"
        Me.CNetHelpProvider.SetShowHelp(Me.lblFleet, True)
        Me.lblFleet.Size = New System.Drawing.Size(152, 19)
        Me.lblFleet.TabIndex = 278
        Me.lblFleet.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblClaimNo
        '
        Me.lblClaimNo.BackColor = System.Drawing.Color.White
        Me.lblClaimNo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblClaimNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClaimNo.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblClaimNo, "Invoicing_Form_FrmEst.htm#FrmEst_lblClaimNo")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblClaimNo, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblClaimNo.Location = New System.Drawing.Point(751, 332)
        Me.lblClaimNo.Name = "lblClaimNo"
        Me.CNetHelpProvider.SetShowHelp(Me.lblClaimNo, True)
        Me.lblClaimNo.Size = New System.Drawing.Size(157, 20)
        Me.lblClaimNo.TabIndex = 280
        Me.lblClaimNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label24, "Invoicing_Form_FrmEst.htm#FrmEst_Label24")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label24, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label24.Location = New System.Drawing.Point(648, 332)
        Me.Label24.Name = "Label24"
        Me.CNetHelpProvider.SetShowHelp(Me.Label24, True)
        Me.Label24.Size = New System.Drawing.Size(102, 18)
        Me.Label24.TabIndex = 279
        Me.Label24.Text = "Claim Number:"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPoNum
        '
        Me.lblPoNum.BackColor = System.Drawing.Color.White
        Me.lblPoNum.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPoNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPoNum.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblPoNum, "Invoicing_Form_FrmEst.htm#FrmEst_lblPoNum")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblPoNum, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPoNum.Location = New System.Drawing.Point(751, 308)
        Me.lblPoNum.Name = "lblPoNum"
        Me.CNetHelpProvider.SetShowHelp(Me.lblPoNum, True)
        Me.lblPoNum.Size = New System.Drawing.Size(131, 20)
        Me.lblPoNum.TabIndex = 282
        Me.lblPoNum.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label26, "Invoicing_Form_FrmEst.htm#FrmEst_Label26")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label26, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label26.Location = New System.Drawing.Point(648, 308)
        Me.Label26.Name = "Label26"
        Me.CNetHelpProvider.SetShowHelp(Me.Label26, True)
        Me.Label26.Size = New System.Drawing.Size(102, 18)
        Me.Label26.TabIndex = 281
        Me.Label26.Text = "P.O Number:"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ChkRoadOfficer
        '
        Me.ChkRoadOfficer.BackColor = System.Drawing.Color.Transparent
        Me.ChkRoadOfficer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkRoadOfficer, "Invoicing_Form_FrmEst.htm#FrmEst_ChkRoadOfficer")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkRoadOfficer, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkRoadOfficer.Location = New System.Drawing.Point(122, 390)
        Me.ChkRoadOfficer.Name = "ChkRoadOfficer"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkRoadOfficer, True)
        Me.ChkRoadOfficer.Size = New System.Drawing.Size(172, 19)
        Me.ChkRoadOfficer.TabIndex = 283
        Me.ChkRoadOfficer.Tag = "ROADOFFICER"
        Me.ChkRoadOfficer.Text = "Inspector Road Officer"
        Me.ChkRoadOfficer.UseVisualStyleBackColor = False
        '
        'lblOfficerName
        '
        Me.lblOfficerName.BackColor = System.Drawing.Color.White
        Me.lblOfficerName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOfficerName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOfficerName.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblOfficerName, "Invoicing_Form_FrmEst.htm#FrmEst_lblOfficerName")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblOfficerName, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblOfficerName.Location = New System.Drawing.Point(122, 412)
        Me.lblOfficerName.Name = "lblOfficerName"
        Me.CNetHelpProvider.SetShowHelp(Me.lblOfficerName, True)
        Me.lblOfficerName.Size = New System.Drawing.Size(278, 20)
        Me.lblOfficerName.TabIndex = 285
        Me.lblOfficerName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label27, "Invoicing_Form_FrmEst.htm#FrmEst_Label27")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label27, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label27.Location = New System.Drawing.Point(0, 412)
        Me.Label27.Name = "Label27"
        Me.CNetHelpProvider.SetShowHelp(Me.Label27, True)
        Me.Label27.Size = New System.Drawing.Size(121, 18)
        Me.Label27.TabIndex = 284
        Me.Label27.Text = "Road Officer Name:"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBadgeNo
        '
        Me.lblBadgeNo.BackColor = System.Drawing.Color.White
        Me.lblBadgeNo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBadgeNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBadgeNo.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblBadgeNo, "Invoicing_Form_FrmEst.htm#FrmEst_lblBadgeNo")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblBadgeNo, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblBadgeNo.Location = New System.Drawing.Point(751, 410)
        Me.lblBadgeNo.Name = "lblBadgeNo"
        Me.CNetHelpProvider.SetShowHelp(Me.lblBadgeNo, True)
        Me.lblBadgeNo.Size = New System.Drawing.Size(131, 20)
        Me.lblBadgeNo.TabIndex = 287
        Me.lblBadgeNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label28, "Invoicing_Form_FrmEst.htm#FrmEst_Label28")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label28, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label28.Location = New System.Drawing.Point(629, 410)
        Me.Label28.Name = "Label28"
        Me.CNetHelpProvider.SetShowHelp(Me.Label28, True)
        Me.Label28.Size = New System.Drawing.Size(121, 18)
        Me.Label28.TabIndex = 286
        Me.Label28.Text = "Road Officer Badge #:"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CNetHelpProvider
        '
        Me.CNetHelpProvider.HelpNamespace = "Invoicing.chm"
        '
        'C1SLight
        '
        Me.C1SLight.SetAutoResize(Me, True)
        '
        'FrmEst
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(946, 610)
        Me.Controls.Add(Me.lblBadgeNo)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.lblOfficerName)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.ChkRoadOfficer)
        Me.Controls.Add(Me.lblPoNum)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.lblClaimNo)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.lblFleet)
        Me.Controls.Add(Me.TSEstimate)
        Me.Controls.Add(Me.lblSixId)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.lblModel)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.lblSupplies)
        Me.Controls.Add(Me.ChkSupYn)
        Me.Controls.Add(Me.lblCust_Id)
        Me.Controls.Add(Me.lblOtherTax2Text)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblOtherTax2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblOtherTax1Text)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblOtherTax1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblPstText)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblPst)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblGstText)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lblGst)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblSubTot)
        Me.Controls.Add(Me.lblPhoneCap)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.lblFaxCap)
        Me.Controls.Add(Me.lblLabourCap)
        Me.Controls.Add(Me.lblEstDate)
        Me.Controls.Add(Me.lblLabour)
        Me.Controls.Add(Me.lblEstimate)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.lblContact)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.lblCompany)
        Me.Controls.Add(Me.lblKmMp)
        Me.Controls.Add(Me.lblPstNo)
        Me.Controls.Add(Me.lblMileage)
        Me.Controls.Add(Me.lblAddr1)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.lblPstNoText)
        Me.Controls.Add(Me.lblRegNo)
        Me.Controls.Add(Me.lblAddr2)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.lblCity)
        Me.Controls.Add(Me.lblVeh_Id)
        Me.Controls.Add(Me.lblProvince)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.lblPhone)
        Me.Controls.Add(Me.lblMake)
        Me.Controls.Add(Me.lblPostalCode)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.lblFax)
        Me.Controls.Add(Me.lblYear)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.lblCellNo)
        Me.Controls.Add(Me.lblUnitNo)
        Me.Controls.Add(Me.lblRemarks)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.lblPlateNo)
        Me.Controls.Add(Me.ChkChgPst)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lblParts)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.lblTotal)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me, "Invoicing_Form_FrmEst.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Menu = Me.MMenu
        Me.Name = "FrmEst"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Estimates"
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TSEstimate.ResumeLayout(False)
        Me.TSEstimate.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
