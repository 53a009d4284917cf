<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmParts
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents btnDel As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents txtSchCode As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents gbHorvRule As System.Windows.Forms.GroupBox
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtSchFactPartNo As System.Windows.Forms.TextBox
    Friend WithEvents btnAdj As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents DbGPart As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmParts))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnAdj = New System.Windows.Forms.Button()
        Me.txtSchFactPartNo = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.btnDel = New System.Windows.Forms.Button()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.txtSchCode = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.gbHorvRule = New System.Windows.Forms.GroupBox()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.btnCore = New System.Windows.Forms.Button()
        Me.ChkActive = New System.Windows.Forms.CheckBox()
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider()
        Me.txtBarCode = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TBarPart = New System.Windows.Forms.ToolStrip()
        Me.TBRecieveParts = New System.Windows.Forms.ToolStripButton()
        Me.TBCoreAdjustments = New System.Windows.Forms.ToolStripButton()
        Me.TDPurchaseHistory = New System.Windows.Forms.ToolStripButton()
        Me.TBSalesHistory = New System.Windows.Forms.ToolStripButton()
        Me.TBOpenInvoices = New System.Windows.Forms.ToolStripButton()
        Me.TBExit = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnCrossRef = New System.Windows.Forms.Button()
        Me.DBGCrossPart = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.DbGPart = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.btnEditCrossRef = New System.Windows.Forms.Button()
        Me.MSPartMenu = New System.Windows.Forms.MenuStrip()
        Me.mnuReceiveAdjust = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCoreAdjustment = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPurchaseHistory = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSalesHistory = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuVendorInvoice = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.C1CPartCat = New C1.Win.C1List.C1Combo()
        Me.Label23 = New System.Windows.Forms.Label()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TBarPart.SuspendLayout()
        CType(Me.DBGCrossPart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DbGPart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MSPartMenu.SuspendLayout()
        CType(Me.C1CPartCat, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox1, "Invoicing_Form_FrmParts.htm#FrmParts_GroupBox1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox1, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 120)
        Me.GroupBox1.Name = "GroupBox1"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox1, True)
        Me.GroupBox1.Size = New System.Drawing.Size(1309, 2)
        Me.GroupBox1.TabIndex = 84
        Me.GroupBox1.TabStop = False
        '
        'btnAdj
        '
        Me.btnAdj.AccessibleDescription = ""
        Me.btnAdj.AccessibleName = ""
        Me.btnAdj.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnAdj.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnAdj, "Invoicing_Form_FrmParts.htm#FrmParts_btnAdj")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnAdj, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnAdj.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnAdj.Location = New System.Drawing.Point(591, 576)
        Me.btnAdj.Name = "btnAdj"
        Me.CNetHelpProvider.SetShowHelp(Me.btnAdj, True)
        Me.btnAdj.Size = New System.Drawing.Size(141, 27)
        Me.btnAdj.TabIndex = 8
        Me.btnAdj.Text = "&Part Adjustments"
        Me.btnAdj.UseVisualStyleBackColor = False
        '
        'txtSchFactPartNo
        '
        Me.txtSchFactPartNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtSchFactPartNo, "Invoicing_Form_FrmParts.htm#FrmParts_txtSchFactPartNo")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtSchFactPartNo, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtSchFactPartNo.Location = New System.Drawing.Point(827, 66)
        Me.txtSchFactPartNo.MaxLength = 20
        Me.txtSchFactPartNo.Name = "txtSchFactPartNo"
        Me.CNetHelpProvider.SetShowHelp(Me.txtSchFactPartNo, True)
        Me.txtSchFactPartNo.Size = New System.Drawing.Size(245, 21)
        Me.txtSchFactPartNo.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label2, "Invoicing_Form_FrmParts.htm#FrmParts_Label2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label2, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label2.Location = New System.Drawing.Point(643, 66)
        Me.Label2.Name = "Label2"
        Me.CNetHelpProvider.SetShowHelp(Me.Label2, True)
        Me.Label2.Size = New System.Drawing.Size(185, 18)
        Me.Label2.TabIndex = 80
        Me.Label2.Text = "Manufacturer Part #:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnBrowse
        '
        Me.btnBrowse.AccessibleDescription = ""
        Me.btnBrowse.AccessibleName = ""
        Me.btnBrowse.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnBrowse.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnBrowse, "Invoicing_Form_FrmParts.htm#FrmParts_btnBrowse")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnBrowse, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnBrowse.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnBrowse.Location = New System.Drawing.Point(1114, 576)
        Me.btnBrowse.Name = "btnBrowse"
        Me.CNetHelpProvider.SetShowHelp(Me.btnBrowse, True)
        Me.btnBrowse.Size = New System.Drawing.Size(100, 27)
        Me.btnBrowse.TabIndex = 11
        Me.btnBrowse.Text = "&View All"
        Me.btnBrowse.UseVisualStyleBackColor = False
        '
        'BtnExit
        '
        Me.BtnExit.AccessibleDescription = ""
        Me.BtnExit.AccessibleName = ""
        Me.BtnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.BtnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.BtnExit, "Invoicing_Form_FrmParts.htm#FrmParts_BtnExit")
        Me.CNetHelpProvider.SetHelpNavigator(Me.BtnExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.BtnExit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnExit.Location = New System.Drawing.Point(941, 576)
        Me.BtnExit.Name = "BtnExit"
        Me.CNetHelpProvider.SetShowHelp(Me.BtnExit, True)
        Me.BtnExit.Size = New System.Drawing.Size(100, 27)
        Me.BtnExit.TabIndex = 10
        Me.BtnExit.Text = "E&xit"
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'btnDel
        '
        Me.btnDel.AccessibleDescription = ""
        Me.btnDel.AccessibleName = ""
        Me.btnDel.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnDel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnDel, "Invoicing_Form_FrmParts.htm#FrmParts_btnDel")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnDel, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnDel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDel.Location = New System.Drawing.Point(384, 576)
        Me.btnDel.Name = "btnDel"
        Me.CNetHelpProvider.SetShowHelp(Me.btnDel, True)
        Me.btnDel.Size = New System.Drawing.Size(100, 27)
        Me.btnDel.TabIndex = 7
        Me.btnDel.Text = "&Delete"
        Me.btnDel.UseVisualStyleBackColor = False
        '
        'btnEdit
        '
        Me.btnEdit.AccessibleDescription = ""
        Me.btnEdit.AccessibleName = ""
        Me.btnEdit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnEdit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnEdit, "Invoicing_Form_FrmParts.htm#FrmParts_btnEdit")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnEdit, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnEdit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnEdit.Location = New System.Drawing.Point(83, 576)
        Me.btnEdit.Name = "btnEdit"
        Me.CNetHelpProvider.SetShowHelp(Me.btnEdit, True)
        Me.btnEdit.Size = New System.Drawing.Size(100, 27)
        Me.btnEdit.TabIndex = 5
        Me.btnEdit.Text = "&Edit"
        Me.btnEdit.UseVisualStyleBackColor = False
        '
        'btnAdd
        '
        Me.btnAdd.AccessibleDescription = ""
        Me.btnAdd.AccessibleName = ""
        Me.btnAdd.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnAdd, "Invoicing_Form_FrmParts.htm#FrmParts_btnAdd")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnAdd, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnAdd.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnAdd.Location = New System.Drawing.Point(220, 576)
        Me.btnAdd.Name = "btnAdd"
        Me.CNetHelpProvider.SetShowHelp(Me.btnAdd, True)
        Me.btnAdd.Size = New System.Drawing.Size(100, 27)
        Me.btnAdd.TabIndex = 6
        Me.btnAdd.Text = "&Add"
        Me.btnAdd.UseVisualStyleBackColor = False
        '
        'txtSchCode
        '
        Me.txtSchCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtSchCode, "Invoicing_Form_FrmParts.htm#FrmParts_txtSchCode")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtSchCode, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtSchCode.Location = New System.Drawing.Point(220, 93)
        Me.txtSchCode.MaxLength = 20
        Me.txtSchCode.Name = "txtSchCode"
        Me.CNetHelpProvider.SetShowHelp(Me.txtSchCode, True)
        Me.txtSchCode.Size = New System.Drawing.Size(220, 21)
        Me.txtSchCode.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label1, "Invoicing_Form_FrmParts.htm#FrmParts_Label1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label1.Location = New System.Drawing.Point(19, 93)
        Me.Label1.Name = "Label1"
        Me.CNetHelpProvider.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(201, 18)
        Me.Label1.TabIndex = 77
        Me.Label1.Text = "Search by Part Code:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'gbHorvRule
        '
        Me.gbHorvRule.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.gbHorvRule, "Invoicing_Form_FrmParts.htm#FrmParts_gbHorvRule")
        Me.CNetHelpProvider.SetHelpNavigator(Me.gbHorvRule, System.Windows.Forms.HelpNavigator.Topic)
        Me.gbHorvRule.Location = New System.Drawing.Point(0, 568)
        Me.gbHorvRule.Name = "gbHorvRule"
        Me.CNetHelpProvider.SetShowHelp(Me.gbHorvRule, True)
        Me.gbHorvRule.Size = New System.Drawing.Size(1309, 2)
        Me.gbHorvRule.TabIndex = 76
        Me.gbHorvRule.TabStop = False
        '
        'btnCore
        '
        Me.btnCore.AccessibleDescription = ""
        Me.btnCore.AccessibleName = ""
        Me.btnCore.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnCore.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnCore, "Invoicing_Form_FrmParts.htm#FrmParts_btnCore")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnCore, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnCore.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCore.Location = New System.Drawing.Point(771, 576)
        Me.btnCore.Name = "btnCore"
        Me.CNetHelpProvider.SetShowHelp(Me.btnCore, True)
        Me.btnCore.Size = New System.Drawing.Size(141, 27)
        Me.btnCore.TabIndex = 9
        Me.btnCore.Text = "&Core Adjustments"
        Me.btnCore.UseVisualStyleBackColor = False
        '
        'ChkActive
        '
        Me.ChkActive.AutoSize = True
        Me.ChkActive.Checked = True
        Me.ChkActive.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkActive, "Invoicing_Form_FrmParts.htm#FrmParts_ChkActive")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkActive, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkActive.Location = New System.Drawing.Point(1125, 81)
        Me.ChkActive.Name = "ChkActive"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkActive, True)
        Me.ChkActive.Size = New System.Drawing.Size(144, 19)
        Me.ChkActive.TabIndex = 85
        Me.ChkActive.Text = "Current Items Only"
        Me.ChkActive.UseVisualStyleBackColor = True
        '
        'CNetHelpProvider
        '
        Me.CNetHelpProvider.HelpNamespace = "Invoicing.chm"
        '
        'txtBarCode
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtBarCode, "Invoicing_Form_FrmParts.htm#FrmParts_txtSchCode")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtBarCode, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtBarCode.Location = New System.Drawing.Point(827, 93)
        Me.txtBarCode.MaxLength = 25
        Me.txtBarCode.Name = "txtBarCode"
        Me.CNetHelpProvider.SetShowHelp(Me.txtBarCode, True)
        Me.txtBarCode.Size = New System.Drawing.Size(245, 21)
        Me.txtBarCode.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label3, "Invoicing_Form_FrmParts.htm#FrmParts_Label1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label3, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label3.Location = New System.Drawing.Point(626, 93)
        Me.Label3.Name = "Label3"
        Me.CNetHelpProvider.SetShowHelp(Me.Label3, True)
        Me.Label3.Size = New System.Drawing.Size(201, 18)
        Me.Label3.TabIndex = 87
        Me.Label3.Text = "Search by Barcode:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TBarPart
        '
        Me.TBarPart.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CNetHelpProvider.SetHelpKeyword(Me.TBarPart, "")
        Me.CNetHelpProvider.SetHelpNavigator(Me.TBarPart, System.Windows.Forms.HelpNavigator.Topic)
        Me.TBarPart.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.TBarPart.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TBRecieveParts, Me.TBCoreAdjustments, Me.TDPurchaseHistory, Me.TBSalesHistory, Me.TBOpenInvoices, Me.TBExit})
        Me.TBarPart.Location = New System.Drawing.Point(0, 24)
        Me.TBarPart.Name = "TBarPart"
        Me.CNetHelpProvider.SetShowHelp(Me.TBarPart, True)
        Me.TBarPart.Size = New System.Drawing.Size(1305, 27)
        Me.TBarPart.TabIndex = 194
        '
        'TBRecieveParts
        '
        Me.TBRecieveParts.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TBRecieveParts.Image = CType(resources.GetObject("TBRecieveParts.Image"), System.Drawing.Image)
        Me.TBRecieveParts.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TBRecieveParts.Name = "TBRecieveParts"
        Me.TBRecieveParts.Size = New System.Drawing.Size(24, 24)
        Me.TBRecieveParts.Text = "Receive / Adjust"
        Me.TBRecieveParts.ToolTipText = "Receive / Adjust Parts"
        '
        'TBCoreAdjustments
        '
        Me.TBCoreAdjustments.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TBCoreAdjustments.Image = CType(resources.GetObject("TBCoreAdjustments.Image"), System.Drawing.Image)
        Me.TBCoreAdjustments.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TBCoreAdjustments.Name = "TBCoreAdjustments"
        Me.TBCoreAdjustments.Size = New System.Drawing.Size(24, 24)
        Me.TBCoreAdjustments.Text = "Core"
        Me.TBCoreAdjustments.ToolTipText = "Core Adjustments"
        '
        'TDPurchaseHistory
        '
        Me.TDPurchaseHistory.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TDPurchaseHistory.Image = CType(resources.GetObject("TDPurchaseHistory.Image"), System.Drawing.Image)
        Me.TDPurchaseHistory.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TDPurchaseHistory.Name = "TDPurchaseHistory"
        Me.TDPurchaseHistory.Size = New System.Drawing.Size(24, 24)
        Me.TDPurchaseHistory.Text = "Purchase"
        Me.TDPurchaseHistory.ToolTipText = "Parts Purchase History"
        '
        'TBSalesHistory
        '
        Me.TBSalesHistory.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TBSalesHistory.Image = CType(resources.GetObject("TBSalesHistory.Image"), System.Drawing.Image)
        Me.TBSalesHistory.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TBSalesHistory.Name = "TBSalesHistory"
        Me.TBSalesHistory.Size = New System.Drawing.Size(24, 24)
        Me.TBSalesHistory.Text = "Sales History"
        Me.TBSalesHistory.ToolTipText = "Parts Sales History"
        '
        'TBOpenInvoices
        '
        Me.TBOpenInvoices.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TBOpenInvoices.Image = CType(resources.GetObject("TBOpenInvoices.Image"), System.Drawing.Image)
        Me.TBOpenInvoices.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TBOpenInvoices.Name = "TBOpenInvoices"
        Me.TBOpenInvoices.Size = New System.Drawing.Size(24, 24)
        Me.TBOpenInvoices.Text = "Parts Vendor Parts Open Invoices"
        '
        'TBExit
        '
        Me.TBExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TBExit.Image = CType(resources.GetObject("TBExit.Image"), System.Drawing.Image)
        Me.TBExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TBExit.Name = "TBExit"
        Me.TBExit.Size = New System.Drawing.Size(24, 24)
        Me.TBExit.Text = "Exit"
        Me.TBExit.ToolTipText = "Close and Exit Parts Inventory Screen"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox2, "Invoicing_Form_FrmParts.htm#FrmParts_gbHorvRule")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox2, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox2.Location = New System.Drawing.Point(0, 609)
        Me.GroupBox2.Name = "GroupBox2"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox2, True)
        Me.GroupBox2.Size = New System.Drawing.Size(1309, 2)
        Me.GroupBox2.TabIndex = 195
        Me.GroupBox2.TabStop = False
        '
        'btnCrossRef
        '
        Me.btnCrossRef.AccessibleDescription = ""
        Me.btnCrossRef.AccessibleName = ""
        Me.btnCrossRef.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnCrossRef.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnCrossRef, "")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnCrossRef, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnCrossRef.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCrossRef.Location = New System.Drawing.Point(1114, 700)
        Me.btnCrossRef.Name = "btnCrossRef"
        Me.CNetHelpProvider.SetShowHelp(Me.btnCrossRef, True)
        Me.btnCrossRef.Size = New System.Drawing.Size(174, 27)
        Me.btnCrossRef.TabIndex = 13
        Me.btnCrossRef.Text = "Cr&oss Re&ference"
        Me.btnCrossRef.UseVisualStyleBackColor = False
        '
        'DBGCrossPart
        '
        Me.DBGCrossPart.AllowUpdate = False
        Me.DBGCrossPart.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DBGCrossPart.Caption = "Cross Reference Part"
        Me.DBGCrossPart.CaptionHeight = 17
        Me.DBGCrossPart.CausesValidation = False
        Me.DBGCrossPart.Cursor = System.Windows.Forms.Cursors.Default
        Me.DBGCrossPart.ForeColor = System.Drawing.Color.Red
        Me.DBGCrossPart.GroupByCaption = "Drag a column header here to group by that column"
        Me.CNetHelpProvider.SetHelpKeyword(Me.DBGCrossPart, "Invoicing_Form_FrmParts.htm#FrmParts_DbGPart")
        Me.CNetHelpProvider.SetHelpNavigator(Me.DBGCrossPart, System.Windows.Forms.HelpNavigator.Topic)
        Me.DBGCrossPart.Images.Add(CType(resources.GetObject("DBGCrossPart.Images"), System.Drawing.Image))
        Me.DBGCrossPart.Location = New System.Drawing.Point(25, 617)
        Me.DBGCrossPart.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.HighlightRow
        Me.DBGCrossPart.Name = "DBGCrossPart"
        Me.DBGCrossPart.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.DBGCrossPart.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.DBGCrossPart.PreviewInfo.ZoomFactor = 75.0R
        Me.DBGCrossPart.PrintInfo.PageSettings = CType(resources.GetObject("DBGCrossPart.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.DBGCrossPart.PropBag = resources.GetString("DBGCrossPart.PropBag")
        Me.DBGCrossPart.RowHeight = 18
        Me.DBGCrossPart.RowSubDividerColor = System.Drawing.Color.White
        Me.CNetHelpProvider.SetShowHelp(Me.DBGCrossPart, True)
        Me.DBGCrossPart.Size = New System.Drawing.Size(1057, 177)
        Me.DBGCrossPart.TabIndex = 12
        Me.DBGCrossPart.Text = "Parts Inventory List"
        Me.DBGCrossPart.VisualStyle = C1.Win.C1TrueDBGrid.VisualStyle.Office2010Blue
        '
        'DbGPart
        '
        Me.DbGPart.AllowUpdate = False
        Me.DbGPart.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DbGPart.Caption = "Parts Inventory List"
        Me.DbGPart.CaptionHeight = 17
        Me.DbGPart.CausesValidation = False
        Me.DbGPart.Cursor = System.Windows.Forms.Cursors.Default
        Me.DbGPart.ForeColor = System.Drawing.Color.Red
        Me.DbGPart.GroupByCaption = "Drag a column header here to group by that column"
        Me.CNetHelpProvider.SetHelpKeyword(Me.DbGPart, "Invoicing_Form_FrmParts.htm#FrmParts_DbGPart")
        Me.CNetHelpProvider.SetHelpNavigator(Me.DbGPart, System.Windows.Forms.HelpNavigator.Topic)
        Me.DbGPart.Images.Add(CType(resources.GetObject("DbGPart.Images"), System.Drawing.Image))
        Me.DbGPart.Location = New System.Drawing.Point(11, 128)
        Me.DbGPart.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.HighlightRow
        Me.DbGPart.Name = "DbGPart"
        Me.DbGPart.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.DbGPart.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.DbGPart.PreviewInfo.ZoomFactor = 75.0R
        Me.DbGPart.PrintInfo.PageSettings = CType(resources.GetObject("DbGPart.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.DbGPart.PropBag = resources.GetString("DbGPart.PropBag")
        Me.DbGPart.RowHeight = 18
        Me.DbGPart.RowSubDividerColor = System.Drawing.Color.White
        Me.CNetHelpProvider.SetShowHelp(Me.DbGPart, True)
        Me.DbGPart.Size = New System.Drawing.Size(1283, 431)
        Me.DbGPart.TabIndex = 4
        Me.DbGPart.Text = "Parts Inventory List"
        Me.DbGPart.VisualStyle = C1.Win.C1TrueDBGrid.VisualStyle.Office2010Blue
        '
        'btnEditCrossRef
        '
        Me.btnEditCrossRef.AccessibleDescription = ""
        Me.btnEditCrossRef.AccessibleName = ""
        Me.btnEditCrossRef.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnEditCrossRef.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnEditCrossRef, "")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnEditCrossRef, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnEditCrossRef.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnEditCrossRef.Location = New System.Drawing.Point(1114, 750)
        Me.btnEditCrossRef.Name = "btnEditCrossRef"
        Me.CNetHelpProvider.SetShowHelp(Me.btnEditCrossRef, True)
        Me.btnEditCrossRef.Size = New System.Drawing.Size(174, 27)
        Me.btnEditCrossRef.TabIndex = 14
        Me.btnEditCrossRef.Text = "Ed&it Cross Reference Part"
        Me.btnEditCrossRef.UseVisualStyleBackColor = False
        '
        'MSPartMenu
        '
        Me.MSPartMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuReceiveAdjust, Me.mnuCoreAdjustment, Me.mnuPurchaseHistory, Me.mnuSalesHistory, Me.mnuVendorInvoice, Me.mnuExit})
        Me.MSPartMenu.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.MSPartMenu.Location = New System.Drawing.Point(0, 0)
        Me.MSPartMenu.Name = "MSPartMenu"
        Me.MSPartMenu.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.MSPartMenu.ShowItemToolTips = True
        Me.MSPartMenu.Size = New System.Drawing.Size(1305, 24)
        Me.MSPartMenu.TabIndex = 193
        Me.MSPartMenu.Text = "Parts Menu"
        '
        'mnuReceiveAdjust
        '
        Me.mnuReceiveAdjust.Name = "mnuReceiveAdjust"
        Me.mnuReceiveAdjust.Size = New System.Drawing.Size(98, 20)
        Me.mnuReceiveAdjust.Text = "&Receive/Adjust"
        '
        'mnuCoreAdjustment
        '
        Me.mnuCoreAdjustment.Name = "mnuCoreAdjustment"
        Me.mnuCoreAdjustment.Size = New System.Drawing.Size(114, 20)
        Me.mnuCoreAdjustment.Text = "&Core Adjustments"
        '
        'mnuPurchaseHistory
        '
        Me.mnuPurchaseHistory.Name = "mnuPurchaseHistory"
        Me.mnuPurchaseHistory.Size = New System.Drawing.Size(108, 20)
        Me.mnuPurchaseHistory.Text = "&Purchase History"
        '
        'mnuSalesHistory
        '
        Me.mnuSalesHistory.Name = "mnuSalesHistory"
        Me.mnuSalesHistory.Size = New System.Drawing.Size(86, 20)
        Me.mnuSalesHistory.Text = "&Sales History"
        '
        'mnuVendorInvoice
        '
        Me.mnuVendorInvoice.Name = "mnuVendorInvoice"
        Me.mnuVendorInvoice.Size = New System.Drawing.Size(130, 20)
        Me.mnuVendorInvoice.Text = "&Vendor Open Invoice"
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Overflow = System.Windows.Forms.ToolStripItemOverflow.AsNeeded
        Me.mnuExit.Size = New System.Drawing.Size(37, 20)
        Me.mnuExit.Text = "E&xit"
        '
        'C1CPartCat
        '
        Me.C1CPartCat.AddItemSeparator = Global.Microsoft.VisualBasic.ChrW(59)
        Me.C1CPartCat.Caption = ""
        Me.C1CPartCat.CaptionHeight = 17
        Me.C1CPartCat.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.C1CPartCat.ColumnCaptionHeight = 17
        Me.C1CPartCat.ColumnFooterHeight = 17
        Me.C1CPartCat.ComboStyle = C1.Win.C1List.ComboStyleEnum.DropdownList
        Me.C1CPartCat.DataMode = C1.Win.C1List.DataModeEnum.AddItem
        Me.C1CPartCat.DeadAreaBackColor = System.Drawing.Color.Empty
        Me.C1CPartCat.EditorBackColor = System.Drawing.SystemColors.Window
        Me.C1CPartCat.EditorFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1CPartCat.EditorForeColor = System.Drawing.SystemColors.WindowText
        Me.C1CPartCat.ExtendRightColumn = True
        Me.C1CPartCat.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.C1CPartCat.Images.Add(CType(resources.GetObject("C1CPartCat.Images"), System.Drawing.Image))
        Me.C1CPartCat.ItemHeight = 15
        Me.C1CPartCat.Location = New System.Drawing.Point(220, 66)
        Me.C1CPartCat.MatchEntry = C1.Win.C1List.MatchEntryEnum.Extended
        Me.C1CPartCat.MatchEntryTimeout = CType(2000, Long)
        Me.C1CPartCat.MaxDropDownItems = CType(10, Short)
        Me.C1CPartCat.MaxLength = 32767
        Me.C1CPartCat.MouseCursor = System.Windows.Forms.Cursors.Default
        Me.C1CPartCat.Name = "C1CPartCat"
        Me.C1CPartCat.PropBag = resources.GetString("C1CPartCat.PropBag")
        Me.C1CPartCat.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None
        Me.C1CPartCat.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.C1CPartCat.Size = New System.Drawing.Size(341, 21)
        Me.C1CPartCat.TabIndex = 0
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label23.Location = New System.Drawing.Point(17, 66)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(201, 18)
        Me.Label23.TabIndex = 218
        Me.Label23.Text = "Part Category Code:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FrmParts
        '
        Me.C1SLight.SetAutoResize(Me, True)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1305, 798)
        Me.Controls.Add(Me.C1CPartCat)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.btnEditCrossRef)
        Me.Controls.Add(Me.btnCrossRef)
        Me.Controls.Add(Me.DBGCrossPart)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.TBarPart)
        Me.Controls.Add(Me.MSPartMenu)
        Me.Controls.Add(Me.txtBarCode)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ChkActive)
        Me.Controls.Add(Me.btnCore)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtSchFactPartNo)
        Me.Controls.Add(Me.btnAdj)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnDel)
        Me.Controls.Add(Me.DbGPart)
        Me.Controls.Add(Me.txtSchCode)
        Me.Controls.Add(Me.gbHorvRule)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnBrowse)
        Me.Controls.Add(Me.BtnExit)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me, "Invoicing_Form_FrmParts.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "FrmParts"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Parts Inventory"
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TBarPart.ResumeLayout(False)
        Me.TBarPart.PerformLayout()
        CType(Me.DBGCrossPart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DbGPart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MSPartMenu.ResumeLayout(False)
        Me.MSPartMenu.PerformLayout()
        CType(Me.C1CPartCat, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCore As System.Windows.Forms.Button
    Friend WithEvents ChkActive As System.Windows.Forms.CheckBox
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents txtBarCode As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents MSPartMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuReceiveAdjust As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCoreAdjustment As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPurchaseHistory As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSalesHistory As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TBarPart As System.Windows.Forms.ToolStrip
    Friend WithEvents TBRecieveParts As System.Windows.Forms.ToolStripButton
    Friend WithEvents TBCoreAdjustments As System.Windows.Forms.ToolStripButton
    Friend WithEvents TDPurchaseHistory As System.Windows.Forms.ToolStripButton
    Friend WithEvents TBSalesHistory As System.Windows.Forms.ToolStripButton
    Friend WithEvents TBExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuVendorInvoice As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TBOpenInvoices As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents DBGCrossPart As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents btnCrossRef As System.Windows.Forms.Button
    Friend WithEvents btnEditCrossRef As System.Windows.Forms.Button
    Friend WithEvents C1CPartCat As C1.Win.C1List.C1Combo
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight
End Class
