<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InvCost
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InvCost))
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.lblLabourPercent = New System.Windows.Forms.Label
        Me.lblOtherTax2Text = New System.Windows.Forms.Label
        Me.lblLabourDiff = New System.Windows.Forms.Label
        Me.lblOtherTax1Text = New System.Windows.Forms.Label
        Me.lblPartDiff = New System.Windows.Forms.Label
        Me.lblPstText = New System.Windows.Forms.Label
        Me.lblSubLet = New System.Windows.Forms.Label
        Me.lblGstText = New System.Windows.Forms.Label
        Me.lblPartCost = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.lblSubTot = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.lblDisCount = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.lblSupplies = New System.Windows.Forms.Label
        Me.lblLabSaleCap = New System.Windows.Forms.Label
        Me.lblLabour = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.lblParts = New System.Windows.Forms.Label
        Me.BtnExit = New System.Windows.Forms.Button
        Me.lblInvDate = New System.Windows.Forms.Label
        Me.gbHorvRule = New System.Windows.Forms.GroupBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblLabCostCap = New System.Windows.Forms.Label
        Me.lblLabourCost = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblPartPercent = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblTotalCost = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblInvPercent = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.LblInvDiff = New System.Windows.Forms.Label
        Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox6
        '
        Me.GroupBox6.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox6, "Invoicing_Form_InvCost.htm#InvCost_GroupBox6")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox6, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox6.Location = New System.Drawing.Point(761, 104)
        Me.GroupBox6.Name = "GroupBox6"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox6, True)
        Me.GroupBox6.Size = New System.Drawing.Size(143, 3)
        Me.GroupBox6.TabIndex = 269
        Me.GroupBox6.TabStop = False
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label8, "Invoicing_Form_InvCost.htm#InvCost_Label8")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label8, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label8.Location = New System.Drawing.Point(351, 304)
        Me.Label8.Name = "Label8"
        Me.CNetHelpProvider.SetShowHelp(Me.Label8, True)
        Me.Label8.Size = New System.Drawing.Size(97, 18)
        Me.Label8.TabIndex = 268
        Me.Label8.Text = "% Margin:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLabourPercent
        '
        Me.lblLabourPercent.BackColor = System.Drawing.Color.White
        Me.lblLabourPercent.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLabourPercent.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblLabourPercent.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblLabourPercent, "Invoicing_Form_InvCost.htm#InvCost_lblLabourPercent")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblLabourPercent, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblLabourPercent.Location = New System.Drawing.Point(449, 304)
        Me.lblLabourPercent.Name = "lblLabourPercent"
        Me.CNetHelpProvider.SetShowHelp(Me.lblLabourPercent, True)
        Me.lblLabourPercent.Size = New System.Drawing.Size(143, 19)
        Me.lblLabourPercent.TabIndex = 267
        Me.lblLabourPercent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblOtherTax2Text
        '
        Me.lblOtherTax2Text.BackColor = System.Drawing.Color.Transparent
        Me.lblOtherTax2Text.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblOtherTax2Text, "Invoicing_Form_InvCost.htm#InvCost_lblOtherTax2Text")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblOtherTax2Text, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblOtherTax2Text.Location = New System.Drawing.Point(355, 273)
        Me.lblOtherTax2Text.Name = "lblOtherTax2Text"
        Me.CNetHelpProvider.SetShowHelp(Me.lblOtherTax2Text, True)
        Me.lblOtherTax2Text.Size = New System.Drawing.Size(93, 18)
        Me.lblOtherTax2Text.TabIndex = 266
        Me.lblOtherTax2Text.Text = "$$ Margin:"
        Me.lblOtherTax2Text.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLabourDiff
        '
        Me.lblLabourDiff.BackColor = System.Drawing.Color.White
        Me.lblLabourDiff.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLabourDiff.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblLabourDiff.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblLabourDiff, "Invoicing_Form_InvCost.htm#InvCost_lblLabourDiff")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblLabourDiff, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblLabourDiff.Location = New System.Drawing.Point(449, 273)
        Me.lblLabourDiff.Name = "lblLabourDiff"
        Me.CNetHelpProvider.SetShowHelp(Me.lblLabourDiff, True)
        Me.lblLabourDiff.Size = New System.Drawing.Size(143, 19)
        Me.lblLabourDiff.TabIndex = 265
        Me.lblLabourDiff.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblOtherTax1Text
        '
        Me.lblOtherTax1Text.BackColor = System.Drawing.Color.Transparent
        Me.lblOtherTax1Text.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblOtherTax1Text, "Invoicing_Form_InvCost.htm#InvCost_lblOtherTax1Text")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblOtherTax1Text, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblOtherTax1Text.Location = New System.Drawing.Point(6, 273)
        Me.lblOtherTax1Text.Name = "lblOtherTax1Text"
        Me.CNetHelpProvider.SetShowHelp(Me.lblOtherTax1Text, True)
        Me.lblOtherTax1Text.Size = New System.Drawing.Size(137, 18)
        Me.lblOtherTax1Text.TabIndex = 264
        Me.lblOtherTax1Text.Text = "$$ Margin:"
        Me.lblOtherTax1Text.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPartDiff
        '
        Me.lblPartDiff.BackColor = System.Drawing.Color.White
        Me.lblPartDiff.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPartDiff.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblPartDiff.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblPartDiff, "Invoicing_Form_InvCost.htm#InvCost_lblPartDiff")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblPartDiff, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPartDiff.Location = New System.Drawing.Point(144, 273)
        Me.lblPartDiff.Name = "lblPartDiff"
        Me.CNetHelpProvider.SetShowHelp(Me.lblPartDiff, True)
        Me.lblPartDiff.Size = New System.Drawing.Size(143, 19)
        Me.lblPartDiff.TabIndex = 263
        Me.lblPartDiff.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPstText
        '
        Me.lblPstText.BackColor = System.Drawing.Color.Transparent
        Me.lblPstText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblPstText, "Invoicing_Form_InvCost.htm#InvCost_lblPstText")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblPstText, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPstText.Location = New System.Drawing.Point(352, 225)
        Me.lblPstText.Name = "lblPstText"
        Me.CNetHelpProvider.SetShowHelp(Me.lblPstText, True)
        Me.lblPstText.Size = New System.Drawing.Size(96, 18)
        Me.lblPstText.TabIndex = 262
        Me.lblPstText.Text = "Sublet:"
        Me.lblPstText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSubLet
        '
        Me.lblSubLet.BackColor = System.Drawing.Color.White
        Me.lblSubLet.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSubLet.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblSubLet.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblSubLet, "Invoicing_Form_InvCost.htm#InvCost_lblSubLet")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblSubLet, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblSubLet.Location = New System.Drawing.Point(449, 225)
        Me.lblSubLet.Name = "lblSubLet"
        Me.CNetHelpProvider.SetShowHelp(Me.lblSubLet, True)
        Me.lblSubLet.Size = New System.Drawing.Size(143, 19)
        Me.lblSubLet.TabIndex = 261
        Me.lblSubLet.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblGstText
        '
        Me.lblGstText.BackColor = System.Drawing.Color.Transparent
        Me.lblGstText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblGstText, "Invoicing_Form_InvCost.htm#InvCost_lblGstText")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblGstText, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblGstText.Location = New System.Drawing.Point(3, 197)
        Me.lblGstText.Name = "lblGstText"
        Me.CNetHelpProvider.SetShowHelp(Me.lblGstText, True)
        Me.lblGstText.Size = New System.Drawing.Size(140, 18)
        Me.lblGstText.TabIndex = 260
        Me.lblGstText.Text = "Cost of Parts:"
        Me.lblGstText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPartCost
        '
        Me.lblPartCost.BackColor = System.Drawing.Color.White
        Me.lblPartCost.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPartCost.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblPartCost.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblPartCost, "Invoicing_Form_InvCost.htm#InvCost_lblPartCost")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblPartCost, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPartCost.Location = New System.Drawing.Point(144, 197)
        Me.lblPartCost.Name = "lblPartCost"
        Me.CNetHelpProvider.SetShowHelp(Me.lblPartCost, True)
        Me.lblPartCost.Size = New System.Drawing.Size(143, 19)
        Me.lblPartCost.TabIndex = 259
        Me.lblPartCost.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label30, "Invoicing_Form_InvCost.htm#InvCost_Label30")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label30, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label30.Location = New System.Drawing.Point(655, 113)
        Me.Label30.Name = "Label30"
        Me.CNetHelpProvider.SetShowHelp(Me.Label30, True)
        Me.Label30.Size = New System.Drawing.Size(104, 18)
        Me.Label30.TabIndex = 258
        Me.Label30.Text = "Sub-Total:"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSubTot
        '
        Me.lblSubTot.BackColor = System.Drawing.Color.White
        Me.lblSubTot.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSubTot.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblSubTot.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblSubTot, "Invoicing_Form_InvCost.htm#InvCost_lblSubTot")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblSubTot, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblSubTot.Location = New System.Drawing.Point(762, 113)
        Me.lblSubTot.Name = "lblSubTot"
        Me.CNetHelpProvider.SetShowHelp(Me.lblSubTot, True)
        Me.lblSubTot.Size = New System.Drawing.Size(143, 19)
        Me.lblSubTot.TabIndex = 257
        Me.lblSubTot.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox4, "Invoicing_Form_InvCost.htm#InvCost_GroupBox4")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox4, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox4.Location = New System.Drawing.Point(663, 110)
        Me.GroupBox4.Name = "GroupBox4"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox4, True)
        Me.GroupBox4.Size = New System.Drawing.Size(242, 0)
        Me.GroupBox4.TabIndex = 256
        Me.GroupBox4.TabStop = False
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label29, "Invoicing_Form_InvCost.htm#InvCost_Label29")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label29, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label29.Location = New System.Drawing.Point(654, 80)
        Me.Label29.Name = "Label29"
        Me.CNetHelpProvider.SetShowHelp(Me.Label29, True)
        Me.Label29.Size = New System.Drawing.Size(104, 18)
        Me.Label29.TabIndex = 255
        Me.Label29.Text = "- Discount $$:"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDisCount
        '
        Me.lblDisCount.BackColor = System.Drawing.Color.White
        Me.lblDisCount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDisCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblDisCount.ForeColor = System.Drawing.Color.Red
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblDisCount, "Invoicing_Form_InvCost.htm#InvCost_lblDisCount")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblDisCount, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblDisCount.Location = New System.Drawing.Point(761, 80)
        Me.lblDisCount.Name = "lblDisCount"
        Me.CNetHelpProvider.SetShowHelp(Me.lblDisCount, True)
        Me.lblDisCount.Size = New System.Drawing.Size(143, 19)
        Me.lblDisCount.TabIndex = 254
        Me.lblDisCount.Text = "0.00"
        Me.lblDisCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label28, "Invoicing_Form_InvCost.htm#InvCost_Label28")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label28, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label28.Location = New System.Drawing.Point(654, 57)
        Me.Label28.Name = "Label28"
        Me.CNetHelpProvider.SetShowHelp(Me.Label28, True)
        Me.Label28.Size = New System.Drawing.Size(104, 18)
        Me.Label28.TabIndex = 253
        Me.Label28.Text = "Shop Supplies:"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSupplies
        '
        Me.lblSupplies.BackColor = System.Drawing.Color.White
        Me.lblSupplies.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSupplies.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblSupplies.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblSupplies, "Invoicing_Form_InvCost.htm#InvCost_lblSupplies")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblSupplies, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblSupplies.Location = New System.Drawing.Point(761, 57)
        Me.lblSupplies.Name = "lblSupplies"
        Me.CNetHelpProvider.SetShowHelp(Me.lblSupplies, True)
        Me.lblSupplies.Size = New System.Drawing.Size(143, 19)
        Me.lblSupplies.TabIndex = 252
        Me.lblSupplies.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLabSaleCap
        '
        Me.lblLabSaleCap.BackColor = System.Drawing.Color.Transparent
        Me.lblLabSaleCap.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblLabSaleCap, "Invoicing_Form_InvCost.htm#InvCost_Label15")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblLabSaleCap, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblLabSaleCap.Location = New System.Drawing.Point(354, 57)
        Me.lblLabSaleCap.Name = "lblLabSaleCap"
        Me.CNetHelpProvider.SetShowHelp(Me.lblLabSaleCap, True)
        Me.lblLabSaleCap.Size = New System.Drawing.Size(92, 18)
        Me.lblLabSaleCap.TabIndex = 251
        Me.lblLabSaleCap.Text = "Labour:"
        Me.lblLabSaleCap.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLabour
        '
        Me.lblLabour.BackColor = System.Drawing.Color.White
        Me.lblLabour.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLabour.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblLabour.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblLabour, "Invoicing_Form_InvCost.htm#InvCost_lblLabour")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblLabour, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblLabour.Location = New System.Drawing.Point(449, 57)
        Me.lblLabour.Name = "lblLabour"
        Me.CNetHelpProvider.SetShowHelp(Me.lblLabour, True)
        Me.lblLabour.Size = New System.Drawing.Size(143, 19)
        Me.lblLabour.TabIndex = 250
        Me.lblLabour.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label11, "Invoicing_Form_InvCost.htm#InvCost_Label11")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label11, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label11.Location = New System.Drawing.Point(37, 57)
        Me.Label11.Name = "Label11"
        Me.CNetHelpProvider.SetShowHelp(Me.Label11, True)
        Me.Label11.Size = New System.Drawing.Size(104, 18)
        Me.Label11.TabIndex = 249
        Me.Label11.Text = "Parts:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblParts
        '
        Me.lblParts.BackColor = System.Drawing.Color.White
        Me.lblParts.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblParts.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblParts.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblParts, "Invoicing_Form_InvCost.htm#InvCost_lblParts")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblParts, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblParts.Location = New System.Drawing.Point(144, 57)
        Me.lblParts.Name = "lblParts"
        Me.CNetHelpProvider.SetShowHelp(Me.lblParts, True)
        Me.lblParts.Size = New System.Drawing.Size(143, 19)
        Me.lblParts.TabIndex = 248
        Me.lblParts.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtnExit
        '
        Me.BtnExit.AccessibleDescription = ""
        Me.BtnExit.AccessibleName = ""
        Me.BtnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.BtnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.BtnExit, "Invoicing_Form_InvCost.htm#InvCost_BtnExit")
        Me.CNetHelpProvider.SetHelpNavigator(Me.BtnExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.BtnExit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnExit.Location = New System.Drawing.Point(427, 372)
        Me.BtnExit.Name = "BtnExit"
        Me.CNetHelpProvider.SetShowHelp(Me.BtnExit, True)
        Me.BtnExit.Size = New System.Drawing.Size(85, 27)
        Me.BtnExit.TabIndex = 270
        Me.BtnExit.Text = "E&xit"
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'lblInvDate
        '
        Me.lblInvDate.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblInvDate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblInvDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInvDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblInvDate, "Invoicing_Form_InvCost.htm#InvCost_lblInvDate")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblInvDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblInvDate.Location = New System.Drawing.Point(144, 24)
        Me.lblInvDate.Name = "lblInvDate"
        Me.CNetHelpProvider.SetShowHelp(Me.lblInvDate, True)
        Me.lblInvDate.Size = New System.Drawing.Size(105, 19)
        Me.lblInvDate.TabIndex = 271
        Me.lblInvDate.Text = "Sales"
        Me.lblInvDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'gbHorvRule
        '
        Me.gbHorvRule.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.gbHorvRule, "Invoicing_Form_InvCost.htm#InvCost_gbHorvRule")
        Me.CNetHelpProvider.SetHelpNavigator(Me.gbHorvRule, System.Windows.Forms.HelpNavigator.Topic)
        Me.gbHorvRule.Location = New System.Drawing.Point(0, 149)
        Me.gbHorvRule.Name = "gbHorvRule"
        Me.CNetHelpProvider.SetShowHelp(Me.gbHorvRule, True)
        Me.gbHorvRule.Size = New System.Drawing.Size(958, 3)
        Me.gbHorvRule.TabIndex = 272
        Me.gbHorvRule.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox1, "Invoicing_Form_InvCost.htm#InvCost_GroupBox1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox1, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 352)
        Me.GroupBox1.Name = "GroupBox1"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox1, True)
        Me.GroupBox1.Size = New System.Drawing.Size(958, 3)
        Me.GroupBox1.TabIndex = 273
        Me.GroupBox1.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox2, "Invoicing_Form_InvCost.htm#InvCost_GroupBox2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox2, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox2.Location = New System.Drawing.Point(345, 50)
        Me.GroupBox2.Name = "GroupBox2"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox2, True)
        Me.GroupBox2.Size = New System.Drawing.Size(3, 303)
        Me.GroupBox2.TabIndex = 274
        Me.GroupBox2.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox3, "Invoicing_Form_InvCost.htm#InvCost_GroupBox3")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox3, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox3.Location = New System.Drawing.Point(0, 51)
        Me.GroupBox3.Name = "GroupBox3"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox3, True)
        Me.GroupBox3.Size = New System.Drawing.Size(958, 3)
        Me.GroupBox3.TabIndex = 275
        Me.GroupBox3.TabStop = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label1, "Invoicing_Form_InvCost.htm#InvCost_Label1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label1.Location = New System.Drawing.Point(144, 166)
        Me.Label1.Name = "Label1"
        Me.CNetHelpProvider.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(105, 19)
        Me.Label1.TabIndex = 276
        Me.Label1.Text = "Cost"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLabCostCap
        '
        Me.lblLabCostCap.BackColor = System.Drawing.Color.Transparent
        Me.lblLabCostCap.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblLabCostCap, "Invoicing_Form_InvCost.htm#InvCost_Label2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblLabCostCap, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblLabCostCap.Location = New System.Drawing.Point(349, 197)
        Me.lblLabCostCap.Name = "lblLabCostCap"
        Me.CNetHelpProvider.SetShowHelp(Me.lblLabCostCap, True)
        Me.lblLabCostCap.Size = New System.Drawing.Size(99, 18)
        Me.lblLabCostCap.TabIndex = 278
        Me.lblLabCostCap.Text = "Labour Cost:"
        Me.lblLabCostCap.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLabourCost
        '
        Me.lblLabourCost.BackColor = System.Drawing.Color.White
        Me.lblLabourCost.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLabourCost.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblLabourCost.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblLabourCost, "Invoicing_Form_InvCost.htm#InvCost_lblLabourCost")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblLabourCost, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblLabourCost.Location = New System.Drawing.Point(449, 197)
        Me.lblLabourCost.Name = "lblLabourCost"
        Me.CNetHelpProvider.SetShowHelp(Me.lblLabourCost, True)
        Me.lblLabourCost.Size = New System.Drawing.Size(143, 19)
        Me.lblLabourCost.TabIndex = 277
        Me.lblLabourCost.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox5, "Invoicing_Form_InvCost.htm#InvCost_GroupBox5")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox5, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox5.Location = New System.Drawing.Point(0, 256)
        Me.GroupBox5.Name = "GroupBox5"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox5, True)
        Me.GroupBox5.Size = New System.Drawing.Size(958, 3)
        Me.GroupBox5.TabIndex = 279
        Me.GroupBox5.TabStop = False
        '
        'GroupBox7
        '
        Me.GroupBox7.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox7, "Invoicing_Form_InvCost.htm#InvCost_GroupBox7")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox7, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox7.Location = New System.Drawing.Point(620, 50)
        Me.GroupBox7.Name = "GroupBox7"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox7, True)
        Me.GroupBox7.Size = New System.Drawing.Size(3, 303)
        Me.GroupBox7.TabIndex = 280
        Me.GroupBox7.TabStop = False
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label4, "Invoicing_Form_InvCost.htm#InvCost_Label4")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label4, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label4.Location = New System.Drawing.Point(6, 304)
        Me.Label4.Name = "Label4"
        Me.CNetHelpProvider.SetShowHelp(Me.Label4, True)
        Me.Label4.Size = New System.Drawing.Size(137, 18)
        Me.Label4.TabIndex = 282
        Me.Label4.Text = "% Margin:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPartPercent
        '
        Me.lblPartPercent.BackColor = System.Drawing.Color.White
        Me.lblPartPercent.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPartPercent.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblPartPercent.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblPartPercent, "Invoicing_Form_InvCost.htm#InvCost_lblPartPercent")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblPartPercent, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPartPercent.Location = New System.Drawing.Point(144, 304)
        Me.lblPartPercent.Name = "lblPartPercent"
        Me.CNetHelpProvider.SetShowHelp(Me.lblPartPercent, True)
        Me.lblPartPercent.Size = New System.Drawing.Size(143, 19)
        Me.lblPartPercent.TabIndex = 281
        Me.lblPartPercent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label5, "Invoicing_Form_InvCost.htm#InvCost_Label5")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label5, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label5.Location = New System.Drawing.Point(662, 213)
        Me.Label5.Name = "Label5"
        Me.CNetHelpProvider.SetShowHelp(Me.Label5, True)
        Me.Label5.Size = New System.Drawing.Size(99, 18)
        Me.Label5.TabIndex = 284
        Me.Label5.Text = "Total Cost:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalCost
        '
        Me.lblTotalCost.BackColor = System.Drawing.Color.White
        Me.lblTotalCost.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotalCost.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblTotalCost.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblTotalCost, "Invoicing_Form_InvCost.htm#InvCost_lblTotalCost")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblTotalCost, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblTotalCost.Location = New System.Drawing.Point(762, 213)
        Me.lblTotalCost.Name = "lblTotalCost"
        Me.CNetHelpProvider.SetShowHelp(Me.lblTotalCost, True)
        Me.lblTotalCost.Size = New System.Drawing.Size(143, 19)
        Me.lblTotalCost.TabIndex = 283
        Me.lblTotalCost.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label6, "Invoicing_Form_InvCost.htm#InvCost_Label6")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label6, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label6.Location = New System.Drawing.Point(664, 304)
        Me.Label6.Name = "Label6"
        Me.CNetHelpProvider.SetShowHelp(Me.Label6, True)
        Me.Label6.Size = New System.Drawing.Size(97, 18)
        Me.Label6.TabIndex = 288
        Me.Label6.Text = "Invoice % Margin:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblInvPercent
        '
        Me.lblInvPercent.BackColor = System.Drawing.Color.White
        Me.lblInvPercent.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblInvPercent.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblInvPercent.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblInvPercent, "Invoicing_Form_InvCost.htm#InvCost_lblInvPercent")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblInvPercent, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblInvPercent.Location = New System.Drawing.Point(762, 304)
        Me.lblInvPercent.Name = "lblInvPercent"
        Me.CNetHelpProvider.SetShowHelp(Me.lblInvPercent, True)
        Me.lblInvPercent.Size = New System.Drawing.Size(143, 19)
        Me.lblInvPercent.TabIndex = 287
        Me.lblInvPercent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label9, "Invoicing_Form_InvCost.htm#InvCost_Label9")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label9, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label9.Location = New System.Drawing.Point(644, 273)
        Me.Label9.Name = "Label9"
        Me.CNetHelpProvider.SetShowHelp(Me.Label9, True)
        Me.Label9.Size = New System.Drawing.Size(117, 18)
        Me.Label9.TabIndex = 286
        Me.Label9.Text = "Invoice $$ Margin:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblInvDiff
        '
        Me.LblInvDiff.BackColor = System.Drawing.Color.White
        Me.LblInvDiff.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblInvDiff.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LblInvDiff.ForeColor = System.Drawing.Color.Black
        Me.CNetHelpProvider.SetHelpKeyword(Me.LblInvDiff, "Invoicing_Form_InvCost.htm#InvCost_LblInvDiff")
        Me.CNetHelpProvider.SetHelpNavigator(Me.LblInvDiff, System.Windows.Forms.HelpNavigator.Topic)
        Me.LblInvDiff.Location = New System.Drawing.Point(762, 273)
        Me.LblInvDiff.Name = "LblInvDiff"
        Me.CNetHelpProvider.SetShowHelp(Me.LblInvDiff, True)
        Me.LblInvDiff.Size = New System.Drawing.Size(143, 19)
        Me.LblInvDiff.TabIndex = 285
        Me.LblInvDiff.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CNetHelpProvider
        '
        Me.CNetHelpProvider.HelpNamespace = "Invoicing.chm"
        '
        'InvCost
        '
        Me.C1SLight.SetAutoResize(Me, True)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(956, 412)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblInvPercent)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.LblInvDiff)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblTotalCost)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblPartPercent)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.lblLabCostCap)
        Me.Controls.Add(Me.lblLabourCost)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.gbHorvRule)
        Me.Controls.Add(Me.lblInvDate)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.lblLabourPercent)
        Me.Controls.Add(Me.lblOtherTax2Text)
        Me.Controls.Add(Me.lblLabourDiff)
        Me.Controls.Add(Me.lblOtherTax1Text)
        Me.Controls.Add(Me.lblPartDiff)
        Me.Controls.Add(Me.lblPstText)
        Me.Controls.Add(Me.lblSubLet)
        Me.Controls.Add(Me.lblGstText)
        Me.Controls.Add(Me.lblPartCost)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.lblSubTot)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.lblDisCount)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.lblSupplies)
        Me.Controls.Add(Me.lblLabSaleCap)
        Me.Controls.Add(Me.lblLabour)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.lblParts)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.CNetHelpProvider.SetHelpKeyword(Me, "Invoicing_Form_InvCost.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "InvCost"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Invoice Sales/Cost Breakdown"
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblLabourPercent As System.Windows.Forms.Label
    Friend WithEvents lblOtherTax2Text As System.Windows.Forms.Label
    Friend WithEvents lblLabourDiff As System.Windows.Forms.Label
    Friend WithEvents lblOtherTax1Text As System.Windows.Forms.Label
    Friend WithEvents lblPartDiff As System.Windows.Forms.Label
    Friend WithEvents lblPstText As System.Windows.Forms.Label
    Friend WithEvents lblSubLet As System.Windows.Forms.Label
    Friend WithEvents lblGstText As System.Windows.Forms.Label
    Friend WithEvents lblPartCost As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents lblSubTot As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents lblDisCount As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents lblSupplies As System.Windows.Forms.Label
    Friend WithEvents lblLabSaleCap As System.Windows.Forms.Label
    Friend WithEvents lblLabour As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblParts As System.Windows.Forms.Label
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents lblInvDate As System.Windows.Forms.Label
    Friend WithEvents gbHorvRule As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblLabCostCap As System.Windows.Forms.Label
    Friend WithEvents lblLabourCost As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblPartPercent As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblTotalCost As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblInvPercent As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents LblInvDiff As System.Windows.Forms.Label
    Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider
End Class
