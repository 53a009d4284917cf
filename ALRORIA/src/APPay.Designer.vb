<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class APPay
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Pdoc As C1.C1Preview.C1PrintDocument
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents C1RepCheq As C1.C1Report.C1Report

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(APPay))
        Me.C1DDueDate = New C1.Win.C1Input.C1DateEdit()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btnCheque = New System.Windows.Forms.Button()
        Me.btnDistribute = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lblApplied = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblApply = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LblOwe = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.C1NAmount = New C1.Win.C1Input.C1NumericEdit()
        Me.C1DPayDate = New C1.Win.C1Input.C1DateEdit()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.C1DCheqDate = New C1.Win.C1Input.C1DateEdit()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CmbPayType = New System.Windows.Forms.ComboBox()
        Me.lblVendor = New System.Windows.Forms.Label()
        Me.DbGPay = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.txtCheqNo = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.btnPost = New System.Windows.Forms.Button()
        Me.btnPayOne = New System.Windows.Forms.Button()
        Me.btnPayAll = New System.Windows.Forms.Button()
        Me.txtVendor = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.gbHorvRule = New System.Windows.Forms.GroupBox()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Pdoc = New C1.C1Preview.C1PrintDocument()
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider()
        Me.C1RepCheq = New C1.C1Report.C1Report()
        CType(Me.C1DDueDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DPayDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DCheqDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DbGPay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pdoc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1RepCheq, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'C1DDueDate
        '
        Me.C1DDueDate.AllowSpinLoop = False
        Me.C1DDueDate.BackColor = System.Drawing.Color.White
        Me.C1DDueDate.Calendar.CurrentCulture = New System.Globalization.CultureInfo("en-CA")
        Me.C1DDueDate.Calendar.DayNameLength = 1
        Me.C1DDueDate.Calendar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DDueDate.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.C1DDueDate.EmptyAsNull = True
        Me.C1DDueDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.C1DDueDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1DDueDate, "Invoicing_Form_APPay.htm#APPay_C1DDueDate")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1DDueDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1DDueDate.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1DDueDate.Location = New System.Drawing.Point(132, 24)
        Me.C1DDueDate.Name = "C1DDueDate"
        Me.CNetHelpProvider.SetShowHelp(Me.C1DDueDate, True)
        Me.C1DDueDate.Size = New System.Drawing.Size(144, 18)
        Me.C1DDueDate.TabIndex = 0
        Me.C1DDueDate.Tag = "DUEDATE"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label9, "Invoicing_Form_APPay.htm#APPay_Label9")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label9, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label9.Location = New System.Drawing.Point(6, 24)
        Me.Label9.Name = "Label9"
        Me.CNetHelpProvider.SetShowHelp(Me.Label9, True)
        Me.Label9.Size = New System.Drawing.Size(126, 18)
        Me.Label9.TabIndex = 110
        Me.Label9.Text = "To Due Date:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnCheque
        '
        Me.btnCheque.AccessibleDescription = ""
        Me.btnCheque.AccessibleName = ""
        Me.btnCheque.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnCheque, "Invoicing_Form_APPay.htm#APPay_btnCheque")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnCheque, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnCheque.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCheque.Location = New System.Drawing.Point(12, 447)
        Me.btnCheque.Name = "btnCheque"
        Me.CNetHelpProvider.SetShowHelp(Me.btnCheque, True)
        Me.btnCheque.Size = New System.Drawing.Size(90, 26)
        Me.btnCheque.TabIndex = 13
        Me.btnCheque.Text = "Print C&heque"
        Me.btnCheque.UseVisualStyleBackColor = False
        '
        'btnDistribute
        '
        Me.btnDistribute.AccessibleDescription = ""
        Me.btnDistribute.AccessibleName = ""
        Me.btnDistribute.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnDistribute, "Invoicing_Form_APPay.htm#APPay_btnDistribute")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnDistribute, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnDistribute.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDistribute.Location = New System.Drawing.Point(728, 123)
        Me.btnDistribute.Name = "btnDistribute"
        Me.CNetHelpProvider.SetShowHelp(Me.btnDistribute, True)
        Me.btnDistribute.Size = New System.Drawing.Size(125, 27)
        Me.btnDistribute.TabIndex = 8
        Me.btnDistribute.Text = "&Distribute Payment"
        Me.btnDistribute.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox1, "Invoicing_Form_APPay.htm#APPay_GroupBox1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox1, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 209)
        Me.GroupBox1.Name = "GroupBox1"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox1, True)
        Me.GroupBox1.Size = New System.Drawing.Size(952, 2)
        Me.GroupBox1.TabIndex = 102
        Me.GroupBox1.TabStop = False
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleDescription = ""
        Me.btnCancel.AccessibleName = ""
        Me.btnCancel.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnCancel, "Invoicing_Form_APPay.htm#APPay_btnCancel")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnCancel, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(12, 396)
        Me.btnCancel.Name = "btnCancel"
        Me.CNetHelpProvider.SetShowHelp(Me.btnCancel, True)
        Me.btnCancel.Size = New System.Drawing.Size(90, 26)
        Me.btnCancel.TabIndex = 12
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'lblApplied
        '
        Me.lblApplied.BackColor = System.Drawing.Color.FromArgb(192, 255, 255)
        Me.lblApplied.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblApplied.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblApplied.ForeColor = System.Drawing.Color.Red
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblApplied, "Invoicing_Form_APPay.htm#APPay_lblApplied")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblApplied, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblApplied.Location = New System.Drawing.Point(586, 225)
        Me.lblApplied.Name = "lblApplied"
        Me.CNetHelpProvider.SetShowHelp(Me.lblApplied, True)
        Me.lblApplied.Size = New System.Drawing.Size(226, 21)
        Me.lblApplied.TabIndex = 96
        Me.lblApplied.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label10, "Invoicing_Form_APPay.htm#APPay_Label10")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label10, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label10.Location = New System.Drawing.Point(495, 225)
        Me.Label10.Name = "Label10"
        Me.CNetHelpProvider.SetShowHelp(Me.Label10, True)
        Me.Label10.Size = New System.Drawing.Size(89, 21)
        Me.Label10.TabIndex = 95
        Me.Label10.Text = "Applied:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblApply
        '
        Me.lblApply.BackColor = System.Drawing.Color.FromArgb(192, 255, 255)
        Me.lblApply.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblApply.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblApply.ForeColor = System.Drawing.Color.Red
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblApply, "Invoicing_Form_APPay.htm#APPay_lblApply")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblApply, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblApply.Location = New System.Drawing.Point(270, 225)
        Me.lblApply.Name = "lblApply"
        Me.CNetHelpProvider.SetShowHelp(Me.lblApply, True)
        Me.lblApply.Size = New System.Drawing.Size(198, 21)
        Me.lblApply.TabIndex = 94
        Me.lblApply.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label8, "Invoicing_Form_APPay.htm#APPay_Label8")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label8, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label8.Location = New System.Drawing.Point(130, 225)
        Me.Label8.Name = "Label8"
        Me.CNetHelpProvider.SetShowHelp(Me.Label8, True)
        Me.Label8.Size = New System.Drawing.Size(138, 21)
        Me.Label8.TabIndex = 93
        Me.Label8.Text = "To Apply:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblOwe
        '
        Me.LblOwe.BackColor = System.Drawing.Color.SkyBlue
        Me.LblOwe.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblOwe.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblOwe.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.LblOwe, "Invoicing_Form_APPay.htm#APPay_LblOwe")
        Me.CNetHelpProvider.SetHelpNavigator(Me.LblOwe, System.Windows.Forms.HelpNavigator.Topic)
        Me.LblOwe.Location = New System.Drawing.Point(430, 73)
        Me.LblOwe.Name = "LblOwe"
        Me.CNetHelpProvider.SetShowHelp(Me.LblOwe, True)
        Me.LblOwe.Size = New System.Drawing.Size(510, 24)
        Me.LblOwe.TabIndex = 92
        Me.LblOwe.Text = "Total Outstanding:"
        Me.LblOwe.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label7, "Invoicing_Form_APPay.htm#APPay_Label7")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label7, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label7.Location = New System.Drawing.Point(6, 178)
        Me.Label7.Name = "Label7"
        Me.CNetHelpProvider.SetShowHelp(Me.Label7, True)
        Me.Label7.Size = New System.Drawing.Size(126, 18)
        Me.Label7.TabIndex = 91
        Me.Label7.Text = "Notes:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNotes
        '
        Me.txtNotes.BackColor = System.Drawing.Color.White
        Me.txtNotes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtNotes.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtNotes, "Invoicing_Form_APPay.htm#APPay_txtNotes")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtNotes, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtNotes.Location = New System.Drawing.Point(132, 178)
        Me.txtNotes.MaxLength = 60
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.CNetHelpProvider.SetShowHelp(Me.txtNotes, True)
        Me.txtNotes.Size = New System.Drawing.Size(763, 28)
        Me.txtNotes.TabIndex = 7
        Me.txtNotes.Tag = "DESCRIPT"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label6, "Invoicing_Form_APPay.htm#APPay_Label6")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label6, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label6.Location = New System.Drawing.Point(6, 151)
        Me.Label6.Name = "Label6"
        Me.CNetHelpProvider.SetShowHelp(Me.Label6, True)
        Me.Label6.Size = New System.Drawing.Size(126, 18)
        Me.Label6.TabIndex = 89
        Me.Label6.Text = "Payment Amount:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NAmount
        '
        Me.C1NAmount.BackColor = System.Drawing.Color.White
        Me.C1NAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.C1NAmount.FormatType = C1.Win.C1Input.FormatTypeEnum.Currency
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1NAmount, "Invoicing_Form_APPay.htm#APPay_C1NAmount")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1NAmount, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NAmount.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1NAmount.Location = New System.Drawing.Point(132, 151)
        Me.C1NAmount.Name = "C1NAmount"
        Me.CNetHelpProvider.SetShowHelp(Me.C1NAmount, True)
        Me.C1NAmount.Size = New System.Drawing.Size(174, 18)
        Me.C1NAmount.TabIndex = 6
        Me.C1NAmount.Tag = "AMOUNT"
        Me.C1NAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'C1DPayDate
        '
        Me.C1DPayDate.AllowSpinLoop = False
        Me.C1DPayDate.BackColor = System.Drawing.Color.White
        Me.C1DPayDate.Calendar.CurrentCulture = New System.Globalization.CultureInfo("en-CA")
        Me.C1DPayDate.Calendar.DayNameLength = 1
        Me.C1DPayDate.Calendar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DPayDate.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.C1DPayDate.EmptyAsNull = True
        Me.C1DPayDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.C1DPayDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1DPayDate, "Invoicing_Form_APPay.htm#APPay_C1DPayDate")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1DPayDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1DPayDate.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1DPayDate.Location = New System.Drawing.Point(430, 123)
        Me.C1DPayDate.Name = "C1DPayDate"
        Me.CNetHelpProvider.SetShowHelp(Me.C1DPayDate, True)
        Me.C1DPayDate.Size = New System.Drawing.Size(140, 18)
        Me.C1DPayDate.TabIndex = 5
        Me.C1DPayDate.Tag = "SERVICEDATE"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label5, "Invoicing_Form_APPay.htm#APPay_Label5")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label5, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label5.Location = New System.Drawing.Point(6, 123)
        Me.Label5.Name = "Label5"
        Me.CNetHelpProvider.SetShowHelp(Me.Label5, True)
        Me.Label5.Size = New System.Drawing.Size(126, 18)
        Me.Label5.TabIndex = 86
        Me.Label5.Text = "Cheque Date:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label4, "Invoicing_Form_APPay.htm#APPay_Label4")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label4, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label4.Location = New System.Drawing.Point(6, 99)
        Me.Label4.Name = "Label4"
        Me.CNetHelpProvider.SetShowHelp(Me.Label4, True)
        Me.Label4.Size = New System.Drawing.Size(126, 18)
        Me.Label4.TabIndex = 85
        Me.Label4.Text = "Cheque / Ref. #:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1DCheqDate
        '
        Me.C1DCheqDate.AllowSpinLoop = False
        Me.C1DCheqDate.BackColor = System.Drawing.Color.White
        Me.C1DCheqDate.Calendar.CurrentCulture = New System.Globalization.CultureInfo("en-CA")
        Me.C1DCheqDate.Calendar.DayNameLength = 1
        Me.C1DCheqDate.Calendar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DCheqDate.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.C1DCheqDate.EmptyAsNull = True
        Me.C1DCheqDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.C1DCheqDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1DCheqDate, "Invoicing_Form_APPay.htm#APPay_C1DCheqDate")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1DCheqDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1DCheqDate.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.C1DCheqDate.Location = New System.Drawing.Point(132, 123)
        Me.C1DCheqDate.Name = "C1DCheqDate"
        Me.CNetHelpProvider.SetShowHelp(Me.C1DCheqDate, True)
        Me.C1DCheqDate.Size = New System.Drawing.Size(144, 18)
        Me.C1DCheqDate.TabIndex = 4
        Me.C1DCheqDate.Tag = Nothing
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label3, "Invoicing_Form_APPay.htm#APPay_Label3")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label3, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label3.Location = New System.Drawing.Point(6, 73)
        Me.Label3.Name = "Label3"
        Me.CNetHelpProvider.SetShowHelp(Me.Label3, True)
        Me.Label3.Size = New System.Drawing.Size(126, 18)
        Me.Label3.TabIndex = 83
        Me.Label3.Text = "Payment Type:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbPayType
        '
        Me.CmbPayType.BackColor = System.Drawing.Color.White
        Me.CmbPayType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CNetHelpProvider.SetHelpKeyword(Me.CmbPayType, "Invoicing_Form_APPay.htm#APPay_CmbPayType")
        Me.CNetHelpProvider.SetHelpNavigator(Me.CmbPayType, System.Windows.Forms.HelpNavigator.Topic)
        Me.CmbPayType.Location = New System.Drawing.Point(132, 73)
        Me.CmbPayType.Name = "CmbPayType"
        Me.CNetHelpProvider.SetShowHelp(Me.CmbPayType, True)
        Me.CmbPayType.Size = New System.Drawing.Size(284, 21)
        Me.CmbPayType.TabIndex = 2
        '
        'lblVendor
        '
        Me.lblVendor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblVendor, "Invoicing_Form_APPay.htm#APPay_lblVendor")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblVendor, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblVendor.Location = New System.Drawing.Point(347, 48)
        Me.lblVendor.Name = "lblVendor"
        Me.CNetHelpProvider.SetShowHelp(Me.lblVendor, True)
        Me.lblVendor.Size = New System.Drawing.Size(491, 21)
        Me.lblVendor.TabIndex = 81
        '
        'DbGPay
        '
        Me.DbGPay.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DbGPay.Caption = "Outstanding Payable Invoices"
        Me.DbGPay.Cursor = System.Windows.Forms.Cursors.Default
        Me.DbGPay.ForeColor = System.Drawing.Color.Red
        Me.DbGPay.GroupByCaption = "Drag a column header here to group by that column"
        Me.CNetHelpProvider.SetHelpKeyword(Me.DbGPay, "Invoicing_Form_APPay.htm#APPay_DbGPay")
        Me.CNetHelpProvider.SetHelpNavigator(Me.DbGPay, System.Windows.Forms.HelpNavigator.Topic)
        Me.DbGPay.Images.Add(CType(resources.GetObject("DbGPay.Images"), System.Drawing.Image))
        Me.DbGPay.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DbGPay.Location = New System.Drawing.Point(153, 277)
        Me.DbGPay.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.HighlightCell
        Me.DbGPay.Name = "DbGPay"
        Me.DbGPay.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.DbGPay.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.DbGPay.PreviewInfo.ZoomFactor = 75.0R
        Me.DbGPay.PrintInfo.PageSettings = CType(resources.GetObject("DbGPay.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.DbGPay.PropBag = resources.GetString("DbGPay.PropBag")
        Me.DbGPay.RowHeight = 18
        Me.DbGPay.RowSubDividerColor = System.Drawing.Color.White
        Me.CNetHelpProvider.SetShowHelp(Me.DbGPay, True)
        Me.DbGPay.Size = New System.Drawing.Size(775, 367)
        Me.DbGPay.TabIndex = 9
        Me.DbGPay.Text = "Outstanding Payable Invoices"
        Me.DbGPay.VisualStyle = C1.Win.C1TrueDBGrid.VisualStyle.Office2010Blue
        '
        'txtCheqNo
        '
        Me.txtCheqNo.BackColor = System.Drawing.Color.White
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtCheqNo, "Invoicing_Form_APPay.htm#APPay_txtCheqNo")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtCheqNo, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtCheqNo.Location = New System.Drawing.Point(132, 99)
        Me.txtCheqNo.MaxLength = 20
        Me.txtCheqNo.Name = "txtCheqNo"
        Me.CNetHelpProvider.SetShowHelp(Me.txtCheqNo, True)
        Me.txtCheqNo.Size = New System.Drawing.Size(202, 20)
        Me.txtCheqNo.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label2, "Invoicing_Form_APPay.htm#APPay_Label2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label2, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label2.Location = New System.Drawing.Point(310, 123)
        Me.Label2.Name = "Label2"
        Me.CNetHelpProvider.SetShowHelp(Me.Label2, True)
        Me.Label2.Size = New System.Drawing.Size(116, 18)
        Me.Label2.TabIndex = 78
        Me.Label2.Text = "Payment Date:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtnExit
        '
        Me.BtnExit.AccessibleDescription = ""
        Me.BtnExit.AccessibleName = ""
        Me.BtnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.BtnExit, "Invoicing_Form_APPay.htm#APPay_BtnExit")
        Me.CNetHelpProvider.SetHelpNavigator(Me.BtnExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.BtnExit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnExit.Location = New System.Drawing.Point(12, 573)
        Me.BtnExit.Name = "BtnExit"
        Me.CNetHelpProvider.SetShowHelp(Me.BtnExit, True)
        Me.BtnExit.Size = New System.Drawing.Size(90, 26)
        Me.BtnExit.TabIndex = 15
        Me.BtnExit.Text = "E&xit"
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'btnPost
        '
        Me.btnPost.AccessibleDescription = ""
        Me.btnPost.AccessibleName = ""
        Me.btnPost.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnPost, "Invoicing_Form_APPay.htm#APPay_btnPost")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnPost, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnPost.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnPost.Location = New System.Drawing.Point(12, 494)
        Me.btnPost.Name = "btnPost"
        Me.CNetHelpProvider.SetShowHelp(Me.btnPost, True)
        Me.btnPost.Size = New System.Drawing.Size(90, 26)
        Me.btnPost.TabIndex = 14
        Me.btnPost.Text = "Pos&t"
        Me.btnPost.UseVisualStyleBackColor = False
        '
        'btnPayOne
        '
        Me.btnPayOne.AccessibleDescription = ""
        Me.btnPayOne.AccessibleName = ""
        Me.btnPayOne.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnPayOne, "Invoicing_Form_APPay.htm#APPay_btnPayOne")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnPayOne, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnPayOne.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnPayOne.Location = New System.Drawing.Point(12, 294)
        Me.btnPayOne.Name = "btnPayOne"
        Me.CNetHelpProvider.SetShowHelp(Me.btnPayOne, True)
        Me.btnPayOne.Size = New System.Drawing.Size(90, 26)
        Me.btnPayOne.TabIndex = 10
        Me.btnPayOne.Text = "&Pay Selected"
        Me.btnPayOne.UseVisualStyleBackColor = False
        '
        'btnPayAll
        '
        Me.btnPayAll.AccessibleDescription = ""
        Me.btnPayAll.AccessibleName = ""
        Me.btnPayAll.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnPayAll, "Invoicing_Form_APPay.htm#APPay_btnPayAll")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnPayAll, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnPayAll.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnPayAll.Location = New System.Drawing.Point(12, 345)
        Me.btnPayAll.Name = "btnPayAll"
        Me.CNetHelpProvider.SetShowHelp(Me.btnPayAll, True)
        Me.btnPayAll.Size = New System.Drawing.Size(90, 26)
        Me.btnPayAll.TabIndex = 11
        Me.btnPayAll.Text = "Pay &All"
        Me.btnPayAll.UseVisualStyleBackColor = False
        '
        'txtVendor
        '
        Me.txtVendor.BackColor = System.Drawing.Color.FromArgb(192, 255, 255)
        Me.txtVendor.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtVendor, "Invoicing_Form_APPay.htm#APPay_txtVendor")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtVendor, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtVendor.Location = New System.Drawing.Point(132, 48)
        Me.txtVendor.MaxLength = 20
        Me.txtVendor.Name = "txtVendor"
        Me.CNetHelpProvider.SetShowHelp(Me.txtVendor, True)
        Me.txtVendor.Size = New System.Drawing.Size(211, 20)
        Me.txtVendor.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label1, "Invoicing_Form_APPay.htm#APPay_Label1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label1.Location = New System.Drawing.Point(6, 48)
        Me.Label1.Name = "Label1"
        Me.CNetHelpProvider.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(126, 18)
        Me.Label1.TabIndex = 77
        Me.Label1.Text = "Vendor Code:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'gbHorvRule
        '
        Me.gbHorvRule.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.gbHorvRule, "Invoicing_Form_APPay.htm#APPay_gbHorvRule")
        Me.CNetHelpProvider.SetHelpNavigator(Me.gbHorvRule, System.Windows.Forms.HelpNavigator.Topic)
        Me.gbHorvRule.Location = New System.Drawing.Point(0, 258)
        Me.gbHorvRule.Name = "gbHorvRule"
        Me.CNetHelpProvider.SetShowHelp(Me.gbHorvRule, True)
        Me.gbHorvRule.Size = New System.Drawing.Size(952, 2)
        Me.gbHorvRule.TabIndex = 76
        Me.gbHorvRule.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox2, "Invoicing_Form_APPay.htm#APPay_GroupBox2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox2, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox2.Location = New System.Drawing.Point(129, 258)
        Me.GroupBox2.Name = "GroupBox2"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox2, True)
        Me.GroupBox2.Size = New System.Drawing.Size(2, 396)
        Me.GroupBox2.TabIndex = 111
        Me.GroupBox2.TabStop = False
        '
        'Pdoc
        '
        Me.Pdoc.DocumentInfo.Creator = "C1Reports Engine version 2.6.20101.54005"
        '
        'CNetHelpProvider
        '
        Me.CNetHelpProvider.HelpNamespace = "Invoicing.chm"
        '
        'C1RepCheq
        '
        Me.C1RepCheq.ReportDefinition = resources.GetString("C1RepCheq.ReportDefinition")
        Me.C1RepCheq.ReportName = "C1Report1"
        '
        'C1SLight
        '
        Me.C1SLight.SetAutoResize(Me, True)
        '
        'APPay
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(952, 649)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.C1DDueDate)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.btnCheque)
        Me.Controls.Add(Me.btnDistribute)
        Me.Controls.Add(Me.btnPost)
        Me.Controls.Add(Me.LblOwe)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.lblApplied)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.C1NAmount)
        Me.Controls.Add(Me.btnPayAll)
        Me.Controls.Add(Me.C1DPayDate)
        Me.Controls.Add(Me.lblApply)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.btnPayOne)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.C1DCheqDate)
        Me.Controls.Add(Me.gbHorvRule)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.DbGPay)
        Me.Controls.Add(Me.CmbPayType)
        Me.Controls.Add(Me.lblVendor)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtCheqNo)
        Me.Controls.Add(Me.txtVendor)
        Me.Controls.Add(Me.Label2)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me, "Invoicing_Form_APPay.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "APPay"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pay Payables Invoices"
        CType(Me.C1DDueDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DPayDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DCheqDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DbGPay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pdoc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1RepCheq, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnDistribute As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblApplied As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblApply As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents LblOwe As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents C1NAmount As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents C1DPayDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents C1DCheqDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CmbPayType As System.Windows.Forms.ComboBox
    Friend WithEvents lblVendor As System.Windows.Forms.Label
    Friend WithEvents DbGPay As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents txtCheqNo As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents btnPost As System.Windows.Forms.Button
    Friend WithEvents btnPayOne As System.Windows.Forms.Button
    Friend WithEvents btnPayAll As System.Windows.Forms.Button
    Friend WithEvents txtVendor As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents gbHorvRule As System.Windows.Forms.GroupBox
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents btnCheque As System.Windows.Forms.Button
    Friend WithEvents C1DDueDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Label9 As System.Windows.Forms.Label
End Class
