<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InvTot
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InvTot))
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.lblAmt_Paid = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblInterest = New System.Windows.Forms.Label()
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
        Me.Label29 = New System.Windows.Forms.Label()
        Me.lblDisCount = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.lblSupplies = New System.Windows.Forms.Label()
        Me.lblLabourCap = New System.Windows.Forms.Label()
        Me.lblLabour = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblParts = New System.Windows.Forms.Label()
        Me.lblOutStand = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.lblCredit = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.lblDebit = New System.Windows.Forms.Label()
        Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox6
        '
        Me.GroupBox6.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox6, "Invoicing_Form_InvTot.htm#InvTot_GroupBox6")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox6, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox6.Location = New System.Drawing.Point(-151, 257)
        Me.GroupBox6.Name = "GroupBox6"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox6, True)
        Me.GroupBox6.Size = New System.Drawing.Size(143, 3)
        Me.GroupBox6.TabIndex = 278
        Me.GroupBox6.TabStop = False
        '
        'lblAmt_Paid
        '
        Me.lblAmt_Paid.BackColor = System.Drawing.Color.PowderBlue
        Me.lblAmt_Paid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAmt_Paid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAmt_Paid.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblAmt_Paid, "Invoicing_Form_InvTot.htm#InvTot_lblAmt_Paid")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblAmt_Paid, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblAmt_Paid.Location = New System.Drawing.Point(816, 108)
        Me.lblAmt_Paid.Name = "lblAmt_Paid"
        Me.CNetHelpProvider.SetShowHelp(Me.lblAmt_Paid, True)
        Me.lblAmt_Paid.Size = New System.Drawing.Size(150, 18)
        Me.lblAmt_Paid.TabIndex = 275
        Me.lblAmt_Paid.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label32, "Invoicing_Form_InvTot.htm#InvTot_Label32")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label32, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label32.Location = New System.Drawing.Point(667, 108)
        Me.Label32.Name = "Label32"
        Me.CNetHelpProvider.SetShowHelp(Me.Label32, True)
        Me.Label32.Size = New System.Drawing.Size(148, 18)
        Me.Label32.TabIndex = 274
        Me.Label32.Text = "Amount Paid:"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label8, "Invoicing_Form_InvTot.htm#InvTot_Label8")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label8, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label8.Location = New System.Drawing.Point(629, 9)
        Me.Label8.Name = "Label8"
        Me.CNetHelpProvider.SetShowHelp(Me.Label8, True)
        Me.Label8.Size = New System.Drawing.Size(148, 18)
        Me.Label8.TabIndex = 273
        Me.Label8.Text = "Overdue Interest:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblInterest
        '
        Me.lblInterest.BackColor = System.Drawing.Color.White
        Me.lblInterest.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblInterest.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInterest.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblInterest, "Invoicing_Form_InvTot.htm#InvTot_lblInterest")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblInterest, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblInterest.Location = New System.Drawing.Point(778, 9)
        Me.lblInterest.Name = "lblInterest"
        Me.CNetHelpProvider.SetShowHelp(Me.lblInterest, True)
        Me.lblInterest.Size = New System.Drawing.Size(128, 18)
        Me.lblInterest.TabIndex = 272
        Me.lblInterest.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblOtherTax2Text
        '
        Me.lblOtherTax2Text.BackColor = System.Drawing.Color.Transparent
        Me.lblOtherTax2Text.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblOtherTax2Text, "Invoicing_Form_InvTot.htm#InvTot_lblOtherTax2Text")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblOtherTax2Text, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblOtherTax2Text.Location = New System.Drawing.Point(311, 77)
        Me.lblOtherTax2Text.Name = "lblOtherTax2Text"
        Me.CNetHelpProvider.SetShowHelp(Me.lblOtherTax2Text, True)
        Me.lblOtherTax2Text.Size = New System.Drawing.Size(148, 18)
        Me.lblOtherTax2Text.TabIndex = 271
        Me.lblOtherTax2Text.Text = "Other Tax 2:"
        Me.lblOtherTax2Text.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblOtherTax2
        '
        Me.lblOtherTax2.BackColor = System.Drawing.Color.White
        Me.lblOtherTax2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOtherTax2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOtherTax2.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblOtherTax2, "Invoicing_Form_InvTot.htm#InvTot_lblOtherTax2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblOtherTax2, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblOtherTax2.Location = New System.Drawing.Point(460, 77)
        Me.lblOtherTax2.Name = "lblOtherTax2"
        Me.CNetHelpProvider.SetShowHelp(Me.lblOtherTax2, True)
        Me.lblOtherTax2.Size = New System.Drawing.Size(128, 18)
        Me.lblOtherTax2.TabIndex = 270
        Me.lblOtherTax2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblOtherTax1Text
        '
        Me.lblOtherTax1Text.BackColor = System.Drawing.Color.Transparent
        Me.lblOtherTax1Text.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblOtherTax1Text, "Invoicing_Form_InvTot.htm#InvTot_lblOtherTax1Text")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblOtherTax1Text, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblOtherTax1Text.Location = New System.Drawing.Point(311, 54)
        Me.lblOtherTax1Text.Name = "lblOtherTax1Text"
        Me.CNetHelpProvider.SetShowHelp(Me.lblOtherTax1Text, True)
        Me.lblOtherTax1Text.Size = New System.Drawing.Size(148, 18)
        Me.lblOtherTax1Text.TabIndex = 269
        Me.lblOtherTax1Text.Text = "Other Tax 1:"
        Me.lblOtherTax1Text.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblOtherTax1
        '
        Me.lblOtherTax1.BackColor = System.Drawing.Color.White
        Me.lblOtherTax1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOtherTax1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOtherTax1.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblOtherTax1, "Invoicing_Form_InvTot.htm#InvTot_lblOtherTax1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblOtherTax1, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblOtherTax1.Location = New System.Drawing.Point(460, 54)
        Me.lblOtherTax1.Name = "lblOtherTax1"
        Me.CNetHelpProvider.SetShowHelp(Me.lblOtherTax1, True)
        Me.lblOtherTax1.Size = New System.Drawing.Size(128, 18)
        Me.lblOtherTax1.TabIndex = 268
        Me.lblOtherTax1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPstText
        '
        Me.lblPstText.BackColor = System.Drawing.Color.Transparent
        Me.lblPstText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblPstText, "Invoicing_Form_InvTot.htm#InvTot_lblPstText")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblPstText, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPstText.Location = New System.Drawing.Point(311, 31)
        Me.lblPstText.Name = "lblPstText"
        Me.CNetHelpProvider.SetShowHelp(Me.lblPstText, True)
        Me.lblPstText.Size = New System.Drawing.Size(148, 18)
        Me.lblPstText.TabIndex = 267
        Me.lblPstText.Text = "PST:"
        Me.lblPstText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPst
        '
        Me.lblPst.BackColor = System.Drawing.Color.White
        Me.lblPst.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPst.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPst.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblPst, "Invoicing_Form_InvTot.htm#InvTot_lblPst")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblPst, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPst.Location = New System.Drawing.Point(460, 31)
        Me.lblPst.Name = "lblPst"
        Me.CNetHelpProvider.SetShowHelp(Me.lblPst, True)
        Me.lblPst.Size = New System.Drawing.Size(128, 18)
        Me.lblPst.TabIndex = 266
        Me.lblPst.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblGstText
        '
        Me.lblGstText.BackColor = System.Drawing.Color.Transparent
        Me.lblGstText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblGstText, "Invoicing_Form_InvTot.htm#InvTot_lblGstText")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblGstText, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblGstText.Location = New System.Drawing.Point(311, 9)
        Me.lblGstText.Name = "lblGstText"
        Me.CNetHelpProvider.SetShowHelp(Me.lblGstText, True)
        Me.lblGstText.Size = New System.Drawing.Size(148, 18)
        Me.lblGstText.TabIndex = 265
        Me.lblGstText.Text = "GST:"
        Me.lblGstText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblGst
        '
        Me.lblGst.BackColor = System.Drawing.Color.White
        Me.lblGst.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblGst.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGst.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblGst, "Invoicing_Form_InvTot.htm#InvTot_lblGst")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblGst, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblGst.Location = New System.Drawing.Point(460, 9)
        Me.lblGst.Name = "lblGst"
        Me.CNetHelpProvider.SetShowHelp(Me.lblGst, True)
        Me.lblGst.Size = New System.Drawing.Size(128, 18)
        Me.lblGst.TabIndex = 264
        Me.lblGst.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label30, "Invoicing_Form_InvTot.htm#InvTot_Label30")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label30, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label30.Location = New System.Drawing.Point(46, 111)
        Me.Label30.Name = "Label30"
        Me.CNetHelpProvider.SetShowHelp(Me.Label30, True)
        Me.Label30.Size = New System.Drawing.Size(104, 18)
        Me.Label30.TabIndex = 263
        Me.Label30.Text = "Sub-Total:"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSubTot
        '
        Me.lblSubTot.BackColor = System.Drawing.Color.White
        Me.lblSubTot.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSubTot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubTot.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblSubTot, "Invoicing_Form_InvTot.htm#InvTot_lblSubTot")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblSubTot, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblSubTot.Location = New System.Drawing.Point(151, 111)
        Me.lblSubTot.Name = "lblSubTot"
        Me.CNetHelpProvider.SetShowHelp(Me.lblSubTot, True)
        Me.lblSubTot.Size = New System.Drawing.Size(143, 18)
        Me.lblSubTot.TabIndex = 262
        Me.lblSubTot.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox4, "Invoicing_Form_InvTot.htm#InvTot_GroupBox4")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox4, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox4.Location = New System.Drawing.Point(-249, 263)
        Me.GroupBox4.Name = "GroupBox4"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox4, True)
        Me.GroupBox4.Size = New System.Drawing.Size(242, 0)
        Me.GroupBox4.TabIndex = 261
        Me.GroupBox4.TabStop = False
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label29, "Invoicing_Form_InvTot.htm#InvTot_Label29")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label29, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label29.Location = New System.Drawing.Point(46, 77)
        Me.Label29.Name = "Label29"
        Me.CNetHelpProvider.SetShowHelp(Me.Label29, True)
        Me.Label29.Size = New System.Drawing.Size(104, 18)
        Me.Label29.TabIndex = 260
        Me.Label29.Text = "- Discount $$:"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDisCount
        '
        Me.lblDisCount.BackColor = System.Drawing.Color.White
        Me.lblDisCount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDisCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDisCount.ForeColor = System.Drawing.Color.Red
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblDisCount, "Invoicing_Form_InvTot.htm#InvTot_lblDisCount")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblDisCount, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblDisCount.Location = New System.Drawing.Point(151, 77)
        Me.lblDisCount.Name = "lblDisCount"
        Me.CNetHelpProvider.SetShowHelp(Me.lblDisCount, True)
        Me.lblDisCount.Size = New System.Drawing.Size(143, 18)
        Me.lblDisCount.TabIndex = 259
        Me.lblDisCount.Text = "0.00"
        Me.lblDisCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label28, "Invoicing_Form_InvTot.htm#InvTot_Label28")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label28, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label28.Location = New System.Drawing.Point(46, 54)
        Me.Label28.Name = "Label28"
        Me.CNetHelpProvider.SetShowHelp(Me.Label28, True)
        Me.Label28.Size = New System.Drawing.Size(104, 18)
        Me.Label28.TabIndex = 258
        Me.Label28.Text = "Shop Supplies:"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSupplies
        '
        Me.lblSupplies.BackColor = System.Drawing.Color.White
        Me.lblSupplies.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSupplies.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSupplies.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblSupplies, "Invoicing_Form_InvTot.htm#InvTot_lblSupplies")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblSupplies, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblSupplies.Location = New System.Drawing.Point(151, 54)
        Me.lblSupplies.Name = "lblSupplies"
        Me.CNetHelpProvider.SetShowHelp(Me.lblSupplies, True)
        Me.lblSupplies.Size = New System.Drawing.Size(143, 18)
        Me.lblSupplies.TabIndex = 257
        Me.lblSupplies.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLabourCap
        '
        Me.lblLabourCap.BackColor = System.Drawing.Color.Transparent
        Me.lblLabourCap.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblLabourCap, "Invoicing_Form_InvTot.htm#InvTot_Label15")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblLabourCap, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblLabourCap.Location = New System.Drawing.Point(46, 31)
        Me.lblLabourCap.Name = "lblLabourCap"
        Me.CNetHelpProvider.SetShowHelp(Me.lblLabourCap, True)
        Me.lblLabourCap.Size = New System.Drawing.Size(104, 18)
        Me.lblLabourCap.TabIndex = 256
        Me.lblLabourCap.Text = "Labour:"
        Me.lblLabourCap.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLabour
        '
        Me.lblLabour.BackColor = System.Drawing.Color.White
        Me.lblLabour.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLabour.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLabour.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblLabour, "Invoicing_Form_InvTot.htm#InvTot_lblLabour")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblLabour, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblLabour.Location = New System.Drawing.Point(151, 31)
        Me.lblLabour.Name = "lblLabour"
        Me.CNetHelpProvider.SetShowHelp(Me.lblLabour, True)
        Me.lblLabour.Size = New System.Drawing.Size(143, 18)
        Me.lblLabour.TabIndex = 255
        Me.lblLabour.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label11, "Invoicing_Form_InvTot.htm#InvTot_Label11")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label11, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label11.Location = New System.Drawing.Point(46, 9)
        Me.Label11.Name = "Label11"
        Me.CNetHelpProvider.SetShowHelp(Me.Label11, True)
        Me.Label11.Size = New System.Drawing.Size(104, 18)
        Me.Label11.TabIndex = 254
        Me.Label11.Text = "Parts:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblParts
        '
        Me.lblParts.BackColor = System.Drawing.Color.White
        Me.lblParts.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblParts.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblParts.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblParts, "Invoicing_Form_InvTot.htm#InvTot_lblParts")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblParts, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblParts.Location = New System.Drawing.Point(151, 9)
        Me.lblParts.Name = "lblParts"
        Me.CNetHelpProvider.SetShowHelp(Me.lblParts, True)
        Me.lblParts.Size = New System.Drawing.Size(143, 18)
        Me.lblParts.TabIndex = 253
        Me.lblParts.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblOutStand
        '
        Me.lblOutStand.BackColor = System.Drawing.Color.PowderBlue
        Me.lblOutStand.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOutStand.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOutStand.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblOutStand, "Invoicing_Form_InvTot.htm#InvTot_lblOutStand")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblOutStand, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblOutStand.Location = New System.Drawing.Point(816, 131)
        Me.lblOutStand.Name = "lblOutStand"
        Me.CNetHelpProvider.SetShowHelp(Me.lblOutStand, True)
        Me.lblOutStand.Size = New System.Drawing.Size(150, 18)
        Me.lblOutStand.TabIndex = 252
        Me.lblOutStand.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label14, "Invoicing_Form_InvTot.htm#InvTot_Label14")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label14, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label14.Location = New System.Drawing.Point(667, 131)
        Me.Label14.Name = "Label14"
        Me.CNetHelpProvider.SetShowHelp(Me.Label14, True)
        Me.Label14.Size = New System.Drawing.Size(148, 18)
        Me.Label14.TabIndex = 251
        Me.Label14.Text = "Total Outstanding:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotal
        '
        Me.lblTotal.BackColor = System.Drawing.Color.PowderBlue
        Me.lblTotal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblTotal, "Invoicing_Form_InvTot.htm#InvTot_lblTotal")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblTotal, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblTotal.Location = New System.Drawing.Point(816, 86)
        Me.lblTotal.Name = "lblTotal"
        Me.CNetHelpProvider.SetShowHelp(Me.lblTotal, True)
        Me.lblTotal.Size = New System.Drawing.Size(150, 18)
        Me.lblTotal.TabIndex = 250
        Me.lblTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label9, "Invoicing_Form_InvTot.htm#InvTot_Label9")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label9, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label9.Location = New System.Drawing.Point(667, 86)
        Me.Label9.Name = "Label9"
        Me.CNetHelpProvider.SetShowHelp(Me.Label9, True)
        Me.Label9.Size = New System.Drawing.Size(148, 18)
        Me.Label9.TabIndex = 249
        Me.Label9.Text = "Invoice Total:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CNetHelpProvider
        '
        Me.CNetHelpProvider.HelpNamespace = "Invoicing.chm"
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(319, 133)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(140, 18)
        Me.Label41.TabIndex = 412
        Me.Label41.Text = "Credit Note:"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCredit
        '
        Me.lblCredit.BackColor = System.Drawing.Color.White
        Me.lblCredit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCredit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCredit.ForeColor = System.Drawing.Color.Black
        Me.lblCredit.Location = New System.Drawing.Point(460, 133)
        Me.lblCredit.Name = "lblCredit"
        Me.lblCredit.Size = New System.Drawing.Size(128, 18)
        Me.lblCredit.TabIndex = 411
        Me.lblCredit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.Transparent
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(319, 111)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(140, 18)
        Me.Label42.TabIndex = 410
        Me.Label42.Text = "Debit Note:"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDebit
        '
        Me.lblDebit.BackColor = System.Drawing.Color.White
        Me.lblDebit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDebit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDebit.ForeColor = System.Drawing.Color.Black
        Me.lblDebit.Location = New System.Drawing.Point(460, 111)
        Me.lblDebit.Name = "lblDebit"
        Me.lblDebit.Size = New System.Drawing.Size(128, 18)
        Me.lblDebit.TabIndex = 409
        Me.lblDebit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1SLight
        '
        Me.C1SLight.SetAutoResize(Me, True)
        '
        'InvTot
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(978, 166)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.lblCredit)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.lblDebit)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.lblAmt_Paid)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.lblInterest)
        Me.Controls.Add(Me.lblOtherTax2Text)
        Me.Controls.Add(Me.lblOtherTax2)
        Me.Controls.Add(Me.lblOtherTax1Text)
        Me.Controls.Add(Me.lblOtherTax1)
        Me.Controls.Add(Me.lblPstText)
        Me.Controls.Add(Me.lblPst)
        Me.Controls.Add(Me.lblGstText)
        Me.Controls.Add(Me.lblGst)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.lblSubTot)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.lblDisCount)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.lblSupplies)
        Me.Controls.Add(Me.lblLabourCap)
        Me.Controls.Add(Me.lblLabour)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.lblParts)
        Me.Controls.Add(Me.lblOutStand)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.lblTotal)
        Me.Controls.Add(Me.Label9)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.CNetHelpProvider.SetHelpKeyword(Me, "Invoicing_Form_InvTot.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "InvTot"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.Text = "Invoice Totals"
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents lblAmt_Paid As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblInterest As System.Windows.Forms.Label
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
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents lblDisCount As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents lblSupplies As System.Windows.Forms.Label
    Friend WithEvents lblLabourCap As System.Windows.Forms.Label
    Friend WithEvents lblLabour As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblParts As System.Windows.Forms.Label
    Friend WithEvents lblOutStand As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents lblCredit As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents lblDebit As System.Windows.Forms.Label
    Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight
End Class
