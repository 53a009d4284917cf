<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EditSubLet
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EditSubLet))
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtJobDesc = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtVendorInv = New System.Windows.Forms.TextBox()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lblInvoice = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.C1NSubTotal = New C1.Win.C1Input.C1NumericEdit()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.C1DSubDate = New C1.Win.C1Input.C1DateEdit()
        Me.C1NHours = New C1.Win.C1Input.C1NumericEdit()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblVendor = New System.Windows.Forms.Label()
        Me.C1NPerHour = New C1.Win.C1Input.C1NumericEdit()
        Me.txtVendor = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ChkChgGst = New System.Windows.Forms.CheckBox()
        Me.ChkChgPst = New System.Windows.Forms.CheckBox()
        Me.LblGst = New System.Windows.Forms.Label()
        Me.C1NGST = New C1.Win.C1Input.C1NumericEdit()
        Me.C1NPst = New C1.Win.C1Input.C1NumericEdit()
        Me.lblPst = New System.Windows.Forms.Label()
        Me.C1NTotal = New C1.Win.C1Input.C1NumericEdit()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider()
        CType(Me.C1NSubTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DSubDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NHours, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NPerHour, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NGST, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NPst, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label12, "Invoicing_Form_EditSubLet.htm#EditSubLet_Label12")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label12, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label12.Location = New System.Drawing.Point(8, 126)
        Me.Label12.Name = "Label12"
        Me.CNetHelpProvider.SetShowHelp(Me.Label12, True)
        Me.Label12.Size = New System.Drawing.Size(127, 18)
        Me.Label12.TabIndex = 244
        Me.Label12.Text = "Job Description:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtJobDesc
        '
        Me.txtJobDesc.BackColor = System.Drawing.Color.White
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtJobDesc, "Invoicing_Form_EditSubLet.htm#EditSubLet_txtJobDesc")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtJobDesc, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtJobDesc.Location = New System.Drawing.Point(136, 126)
        Me.txtJobDesc.MaxLength = 500
        Me.txtJobDesc.Multiline = True
        Me.txtJobDesc.Name = "txtJobDesc"
        Me.txtJobDesc.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.CNetHelpProvider.SetShowHelp(Me.txtJobDesc, True)
        Me.txtJobDesc.Size = New System.Drawing.Size(751, 149)
        Me.txtJobDesc.TabIndex = 3
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label10, "Invoicing_Form_EditSubLet.htm#EditSubLet_Label10")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label10, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label10.Location = New System.Drawing.Point(7, 99)
        Me.Label10.Name = "Label10"
        Me.CNetHelpProvider.SetShowHelp(Me.Label10, True)
        Me.Label10.Size = New System.Drawing.Size(127, 18)
        Me.Label10.TabIndex = 241
        Me.Label10.Text = "Vendor Invoice #:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtVendorInv
        '
        Me.txtVendorInv.BackColor = System.Drawing.Color.White
        Me.txtVendorInv.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtVendorInv, "Invoicing_Form_EditSubLet.htm#EditSubLet_txtVendorInv")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtVendorInv, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtVendorInv.Location = New System.Drawing.Point(135, 99)
        Me.txtVendorInv.MaxLength = 15
        Me.txtVendorInv.Name = "txtVendorInv"
        Me.CNetHelpProvider.SetShowHelp(Me.txtVendorInv, True)
        Me.txtVendorInv.Size = New System.Drawing.Size(154, 21)
        Me.txtVendorInv.TabIndex = 2
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleDescription = ""
        Me.btnCancel.AccessibleName = ""
        Me.btnCancel.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnCancel, "Invoicing_Form_EditSubLet.htm#EditSubLet_btnCancel")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnCancel, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(475, 444)
        Me.btnCancel.Name = "btnCancel"
        Me.CNetHelpProvider.SetShowHelp(Me.btnCancel, True)
        Me.btnCancel.Size = New System.Drawing.Size(85, 27)
        Me.btnCancel.TabIndex = 13
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'lblInvoice
        '
        Me.lblInvoice.BackColor = System.Drawing.Color.Ivory
        Me.lblInvoice.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblInvoice.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInvoice.ForeColor = System.Drawing.Color.Red
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblInvoice, "Invoicing_Form_EditSubLet.htm#EditSubLet_lblInvoice")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblInvoice, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblInvoice.Location = New System.Drawing.Point(376, 9)
        Me.lblInvoice.Name = "lblInvoice"
        Me.CNetHelpProvider.SetShowHelp(Me.lblInvoice, True)
        Me.lblInvoice.Size = New System.Drawing.Size(168, 24)
        Me.lblInvoice.TabIndex = 240
        Me.lblInvoice.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox1, "Invoicing_Form_EditSubLet.htm#EditSubLet_GroupBox1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox1, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 428)
        Me.GroupBox1.Name = "GroupBox1"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox1, True)
        Me.GroupBox1.Size = New System.Drawing.Size(902, 2)
        Me.GroupBox1.TabIndex = 231
        Me.GroupBox1.TabStop = False
        '
        'btnSave
        '
        Me.btnSave.AccessibleDescription = ""
        Me.btnSave.AccessibleName = ""
        Me.btnSave.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnSave, "Invoicing_Form_EditSubLet.htm#EditSubLet_btnSave")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnSave, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSave.Location = New System.Drawing.Point(315, 444)
        Me.btnSave.Name = "btnSave"
        Me.CNetHelpProvider.SetShowHelp(Me.btnSave, True)
        Me.btnSave.Size = New System.Drawing.Size(85, 27)
        Me.btnSave.TabIndex = 12
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'C1NSubTotal
        '
        Me.C1NSubTotal.BackColor = System.Drawing.Color.White
        Me.C1NSubTotal.DataType = GetType(Double)
        Me.C1NSubTotal.FormatType = CType(4, C1.Win.C1Input.FormatTypeEnum)
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1NSubTotal, "Invoicing_Form_EditSubLet.htm#EditSubLet_C1NSubTotal")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1NSubTotal, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NSubTotal.Location = New System.Drawing.Point(136, 381)
        Me.C1NSubTotal.Name = "C1NSubTotal"
        Me.CNetHelpProvider.SetShowHelp(Me.C1NSubTotal, True)
        Me.C1NSubTotal.Size = New System.Drawing.Size(149, 21)
        Me.C1NSubTotal.TabIndex = 8
        Me.C1NSubTotal.Tag = "SUBTOTAL"
        Me.C1NSubTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label3, "Invoicing_Form_EditSubLet.htm#EditSubLet_Label3")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label3, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label3.Location = New System.Drawing.Point(32, 381)
        Me.Label3.Name = "Label3"
        Me.CNetHelpProvider.SetShowHelp(Me.Label3, True)
        Me.Label3.Size = New System.Drawing.Size(103, 18)
        Me.Label3.TabIndex = 232
        Me.Label3.Text = "Sub-Total:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox2, "Invoicing_Form_EditSubLet.htm#EditSubLet_GroupBox2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox2, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox2.Location = New System.Drawing.Point(0, 281)
        Me.GroupBox2.Name = "GroupBox2"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox2, True)
        Me.GroupBox2.Size = New System.Drawing.Size(902, 2)
        Me.GroupBox2.TabIndex = 233
        Me.GroupBox2.TabStop = False
        '
        'C1DSubDate
        '
        Me.C1DSubDate.BackColor = System.Drawing.Color.White
        Me.C1DSubDate.Calendar.DayNameLength = 1
        Me.C1DSubDate.Calendar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DSubDate.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.C1DSubDate.EmptyAsNull = True
        Me.C1DSubDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DSubDate.FormatType = CType(18, C1.Win.C1Input.FormatTypeEnum)
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1DSubDate, "Invoicing_Form_EditSubLet.htm#EditSubLet_C1DSubDate")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1DSubDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1DSubDate.Location = New System.Drawing.Point(136, 72)
        Me.C1DSubDate.Name = "C1DSubDate"
        Me.C1DSubDate.ReadOnly = True
        Me.CNetHelpProvider.SetShowHelp(Me.C1DSubDate, True)
        Me.C1DSubDate.Size = New System.Drawing.Size(153, 21)
        Me.C1DSubDate.TabIndex = 1
        Me.C1DSubDate.Tag = "SUBDATE"
        '
        'C1NHours
        '
        Me.C1NHours.BackColor = System.Drawing.Color.White
        Me.C1NHours.DataType = GetType(Double)
        Me.C1NHours.FormatType = CType(3, C1.Win.C1Input.FormatTypeEnum)
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1NHours, "Invoicing_Form_EditSubLet.htm#EditSubLet_C1NHours")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1NHours, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NHours.Location = New System.Drawing.Point(136, 327)
        Me.C1NHours.Name = "C1NHours"
        Me.CNetHelpProvider.SetShowHelp(Me.C1NHours, True)
        Me.C1NHours.Size = New System.Drawing.Size(142, 21)
        Me.C1NHours.TabIndex = 6
        Me.C1NHours.Tag = Nothing
        Me.C1NHours.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label1, "Invoicing_Form_EditSubLet.htm#EditSubLet_Label1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label1.Location = New System.Drawing.Point(8, 72)
        Me.Label1.Name = "Label1"
        Me.CNetHelpProvider.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(127, 18)
        Me.Label1.TabIndex = 239
        Me.Label1.Text = "Job  Date:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label9, "Invoicing_Form_EditSubLet.htm#EditSubLet_Label9")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label9, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label9.Location = New System.Drawing.Point(8, 327)
        Me.Label9.Name = "Label9"
        Me.CNetHelpProvider.SetShowHelp(Me.Label9, True)
        Me.Label9.Size = New System.Drawing.Size(127, 18)
        Me.Label9.TabIndex = 234
        Me.Label9.Text = "Hours:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblVendor
        '
        Me.lblVendor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblVendor, "Invoicing_Form_EditSubLet.htm#EditSubLet_lblVendor")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblVendor, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblVendor.Location = New System.Drawing.Point(376, 48)
        Me.lblVendor.Name = "lblVendor"
        Me.CNetHelpProvider.SetShowHelp(Me.lblVendor, True)
        Me.lblVendor.Size = New System.Drawing.Size(518, 20)
        Me.lblVendor.TabIndex = 238
        '
        'C1NPerHour
        '
        Me.C1NPerHour.BackColor = System.Drawing.Color.White
        Me.C1NPerHour.DataType = GetType(Double)
        Me.C1NPerHour.FormatType = CType(4, C1.Win.C1Input.FormatTypeEnum)
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1NPerHour, "Invoicing_Form_EditSubLet.htm#EditSubLet_C1NPerHour")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1NPerHour, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NPerHour.Location = New System.Drawing.Point(136, 354)
        Me.C1NPerHour.Name = "C1NPerHour"
        Me.CNetHelpProvider.SetShowHelp(Me.C1NPerHour, True)
        Me.C1NPerHour.Size = New System.Drawing.Size(149, 21)
        Me.C1NPerHour.TabIndex = 7
        Me.C1NPerHour.Tag = "PERHOUR"
        Me.C1NPerHour.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtVendor
        '
        Me.txtVendor.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtVendor.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtVendor.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtVendor, "Invoicing_Form_EditSubLet.htm#EditSubLet_txtVendor")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtVendor, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtVendor.Location = New System.Drawing.Point(136, 48)
        Me.txtVendor.MaxLength = 20
        Me.txtVendor.Name = "txtVendor"
        Me.txtVendor.ReadOnly = True
        Me.CNetHelpProvider.SetShowHelp(Me.txtVendor, True)
        Me.txtVendor.Size = New System.Drawing.Size(229, 21)
        Me.txtVendor.TabIndex = 0
        Me.txtVendor.Tag = "VENDOR"
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label13, "Invoicing_Form_EditSubLet.htm#EditSubLet_Label13")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label13, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label13.Location = New System.Drawing.Point(8, 354)
        Me.Label13.Name = "Label13"
        Me.CNetHelpProvider.SetShowHelp(Me.Label13, True)
        Me.Label13.Size = New System.Drawing.Size(127, 18)
        Me.Label13.TabIndex = 235
        Me.Label13.Text = "Per Hour:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label4, "Invoicing_Form_EditSubLet.htm#EditSubLet_Label4")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label4, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label4.Location = New System.Drawing.Point(8, 48)
        Me.Label4.Name = "Label4"
        Me.CNetHelpProvider.SetShowHelp(Me.Label4, True)
        Me.Label4.Size = New System.Drawing.Size(127, 18)
        Me.Label4.TabIndex = 237
        Me.Label4.Text = "Vendor Code:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ChkChgGst
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkChgGst, "Invoicing_Form_EditSubLet.htm#EditSubLet_ChkChgGst")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkChgGst, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkChgGst.Location = New System.Drawing.Point(136, 290)
        Me.ChkChgGst.Name = "ChkChgGst"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkChgGst, True)
        Me.ChkChgGst.Size = New System.Drawing.Size(264, 20)
        Me.ChkChgGst.TabIndex = 4
        Me.ChkChgGst.Text = "Charge GST"
        '
        'ChkChgPst
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkChgPst, "Invoicing_Form_EditSubLet.htm#EditSubLet_ChkChgPst")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkChgPst, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkChgPst.Location = New System.Drawing.Point(540, 290)
        Me.ChkChgPst.Name = "ChkChgPst"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkChgPst, True)
        Me.ChkChgPst.Size = New System.Drawing.Size(284, 20)
        Me.ChkChgPst.TabIndex = 5
        Me.ChkChgPst.Text = "Charge PST"
        '
        'LblGst
        '
        Me.LblGst.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.LblGst, "Invoicing_Form_EditSubLet.htm#EditSubLet_LblGst")
        Me.CNetHelpProvider.SetHelpNavigator(Me.LblGst, System.Windows.Forms.HelpNavigator.Topic)
        Me.LblGst.Location = New System.Drawing.Point(357, 327)
        Me.LblGst.Name = "LblGst"
        Me.CNetHelpProvider.SetShowHelp(Me.LblGst, True)
        Me.LblGst.Size = New System.Drawing.Size(182, 18)
        Me.LblGst.TabIndex = 250
        Me.LblGst.Text = "GST:"
        Me.LblGst.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NGST
        '
        Me.C1NGST.BackColor = System.Drawing.Color.White
        Me.C1NGST.DataType = GetType(Double)
        Me.C1NGST.FormatType = CType(4, C1.Win.C1Input.FormatTypeEnum)
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1NGST, "Invoicing_Form_EditSubLet.htm#EditSubLet_C1NGST")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1NGST, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NGST.Location = New System.Drawing.Point(540, 327)
        Me.C1NGST.Name = "C1NGST"
        Me.CNetHelpProvider.SetShowHelp(Me.C1NGST, True)
        Me.C1NGST.Size = New System.Drawing.Size(147, 21)
        Me.C1NGST.TabIndex = 9
        Me.C1NGST.Tag = "GST"
        Me.C1NGST.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'C1NPst
        '
        Me.C1NPst.BackColor = System.Drawing.Color.White
        Me.C1NPst.DataType = GetType(Double)
        Me.C1NPst.FormatType = CType(4, C1.Win.C1Input.FormatTypeEnum)
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1NPst, "Invoicing_Form_EditSubLet.htm#EditSubLet_C1NPst")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1NPst, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NPst.Location = New System.Drawing.Point(540, 354)
        Me.C1NPst.Name = "C1NPst"
        Me.CNetHelpProvider.SetShowHelp(Me.C1NPst, True)
        Me.C1NPst.Size = New System.Drawing.Size(147, 21)
        Me.C1NPst.TabIndex = 10
        Me.C1NPst.Tag = "PST"
        Me.C1NPst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblPst
        '
        Me.lblPst.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblPst, "Invoicing_Form_EditSubLet.htm#EditSubLet_lblPst")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblPst, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPst.Location = New System.Drawing.Point(361, 354)
        Me.lblPst.Name = "lblPst"
        Me.CNetHelpProvider.SetShowHelp(Me.lblPst, True)
        Me.lblPst.Size = New System.Drawing.Size(179, 18)
        Me.lblPst.TabIndex = 249
        Me.lblPst.Text = "PST:"
        Me.lblPst.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NTotal
        '
        Me.C1NTotal.BackColor = System.Drawing.Color.White
        Me.C1NTotal.DataType = GetType(Double)
        Me.C1NTotal.FormatType = CType(4, C1.Win.C1Input.FormatTypeEnum)
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1NTotal, "Invoicing_Form_EditSubLet.htm#EditSubLet_C1NTotal")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1NTotal, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NTotal.Location = New System.Drawing.Point(540, 381)
        Me.C1NTotal.Name = "C1NTotal"
        Me.CNetHelpProvider.SetShowHelp(Me.C1NTotal, True)
        Me.C1NTotal.Size = New System.Drawing.Size(149, 21)
        Me.C1NTotal.TabIndex = 11
        Me.C1NTotal.Tag = "TOTAL"
        Me.C1NTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label2, "Invoicing_Form_EditSubLet.htm#EditSubLet_Label2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label2, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label2.Location = New System.Drawing.Point(436, 381)
        Me.Label2.Name = "Label2"
        Me.CNetHelpProvider.SetShowHelp(Me.Label2, True)
        Me.Label2.Size = New System.Drawing.Size(103, 18)
        Me.Label2.TabIndex = 252
        Me.Label2.Text = "Total:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CNetHelpProvider
        '
        Me.CNetHelpProvider.HelpNamespace = "Invoicing.chm"
        '
        'EditSubLet
        '
        Me.C1SLight.SetAutoResize(Me, True)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(899, 491)
        Me.Controls.Add(Me.C1NTotal)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.LblGst)
        Me.Controls.Add(Me.C1NGST)
        Me.Controls.Add(Me.C1NPst)
        Me.Controls.Add(Me.lblPst)
        Me.Controls.Add(Me.ChkChgGst)
        Me.Controls.Add(Me.ChkChgPst)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtJobDesc)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtVendorInv)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblInvoice)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.C1NSubTotal)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.C1DSubDate)
        Me.Controls.Add(Me.C1NHours)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lblVendor)
        Me.Controls.Add(Me.C1NPerHour)
        Me.Controls.Add(Me.txtVendor)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label4)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.CNetHelpProvider.SetHelpKeyword(Me, "Invoicing_Form_EditSubLet.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EditSubLet"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Invoice Sublet Job "
        CType(Me.C1NSubTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DSubDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NHours, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NPerHour, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NGST, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NPst, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NTotal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtJobDesc As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtVendorInv As System.Windows.Forms.TextBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblInvoice As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents C1NSubTotal As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents C1DSubDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents C1NHours As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblVendor As System.Windows.Forms.Label
    Friend WithEvents C1NPerHour As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents txtVendor As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents ChkChgGst As System.Windows.Forms.CheckBox
    Friend WithEvents ChkChgPst As System.Windows.Forms.CheckBox
    Friend WithEvents LblGst As System.Windows.Forms.Label
    Friend WithEvents C1NGST As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents C1NPst As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents lblPst As System.Windows.Forms.Label
    Friend WithEvents C1NTotal As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider
End Class
