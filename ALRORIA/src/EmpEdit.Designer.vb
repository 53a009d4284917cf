<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EmpEdit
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

    Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents C1NHourRate As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents C1NSalary As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tdbCellNo As C1.Win.C1Input.C1TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TdbPhone As C1.Win.C1Input.C1TextBox
    Friend WithEvents lblPhone As System.Windows.Forms.Label
    Friend WithEvents txtCountry As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtEMail As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtPostalCode As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtProvince As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtAddr2 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtAddr1 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtLastName As System.Windows.Forms.TextBox
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents txtId As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents tdbSinNo As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtPosition As System.Windows.Forms.TextBox
    Friend WithEvents C1DStartDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents C1DEndDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents C1DBirthDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents ChkActive As System.Windows.Forms.CheckBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EmpEdit))
        Me.ChkActive = New System.Windows.Forms.CheckBox()
        Me.C1DBirthDate = New C1.Win.C1Input.C1DateEdit()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.C1DEndDate = New C1.Win.C1Input.C1DateEdit()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.C1DStartDate = New C1.Win.C1Input.C1DateEdit()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.tdbSinNo = New C1.Win.C1Input.C1TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tdbCellNo = New C1.Win.C1Input.C1TextBox()
        Me.txtLastName = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TdbPhone = New C1.Win.C1Input.C1TextBox()
        Me.lblPhone = New System.Windows.Forms.Label()
        Me.txtCountry = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtEMail = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtPosition = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtPostalCode = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtProvince = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtCity = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtAddr2 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtAddr1 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtFirstName = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtId = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.C1NHourRate = New C1.Win.C1Input.C1NumericEdit()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.C1NSalary = New C1.Win.C1Input.C1NumericEdit()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider()
        CType(Me.C1DBirthDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DEndDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DStartDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tdbSinNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tdbCellNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TdbPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NHourRate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NSalary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ChkActive
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkActive, "Invoicing_Form_EmpEdit.htm#EmpEdit_ChkActive")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkActive, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkActive.Location = New System.Drawing.Point(490, 12)
        Me.ChkActive.Name = "ChkActive"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkActive, True)
        Me.ChkActive.Size = New System.Drawing.Size(219, 20)
        Me.ChkActive.TabIndex = 1
        Me.ChkActive.Text = "Active - Current Employee"
        '
        'C1DBirthDate
        '
        Me.C1DBirthDate.AllowSpinLoop = False
        Me.C1DBirthDate.BackColor = System.Drawing.Color.White
        Me.C1DBirthDate.Calendar.CurrentCulture = New System.Globalization.CultureInfo("en-CA")
        Me.C1DBirthDate.Calendar.DayNameLength = 1
        Me.C1DBirthDate.Calendar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DBirthDate.Calendar.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.C1DBirthDate.EmptyAsNull = True
        Me.C1DBirthDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DBirthDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1DBirthDate, "Invoicing_Form_EmpEdit.htm#EmpEdit_C1DBirthDate")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1DBirthDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1DBirthDate.ImagePadding = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.C1DBirthDate.Location = New System.Drawing.Point(521, 258)
        Me.C1DBirthDate.Name = "C1DBirthDate"
        Me.CNetHelpProvider.SetShowHelp(Me.C1DBirthDate, True)
        Me.C1DBirthDate.Size = New System.Drawing.Size(142, 19)
        Me.C1DBirthDate.TabIndex = 14
        Me.C1DBirthDate.Tag = "BIRTHDATE"
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label17, "Invoicing_Form_EmpEdit.htm#EmpEdit_Label17")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label17, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label17.Location = New System.Drawing.Point(366, 258)
        Me.Label17.Name = "Label17"
        Me.CNetHelpProvider.SetShowHelp(Me.Label17, True)
        Me.Label17.Size = New System.Drawing.Size(154, 18)
        Me.Label17.TabIndex = 172
        Me.Label17.Text = "Birth Date:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1DEndDate
        '
        Me.C1DEndDate.AllowSpinLoop = False
        Me.C1DEndDate.BackColor = System.Drawing.Color.White
        Me.C1DEndDate.Calendar.CurrentCulture = New System.Globalization.CultureInfo("en-CA")
        Me.C1DEndDate.Calendar.DayNameLength = 1
        Me.C1DEndDate.Calendar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DEndDate.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.C1DEndDate.EmptyAsNull = True
        Me.C1DEndDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DEndDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1DEndDate, "Invoicing_Form_EmpEdit.htm#EmpEdit_C1DEndDate")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1DEndDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1DEndDate.ImagePadding = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.C1DEndDate.Location = New System.Drawing.Point(521, 285)
        Me.C1DEndDate.Name = "C1DEndDate"
        Me.CNetHelpProvider.SetShowHelp(Me.C1DEndDate, True)
        Me.C1DEndDate.Size = New System.Drawing.Size(142, 19)
        Me.C1DEndDate.TabIndex = 16
        Me.C1DEndDate.Tag = "ENDDATE"
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label15, "Invoicing_Form_EmpEdit.htm#EmpEdit_Label15")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label15, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label15.Location = New System.Drawing.Point(366, 285)
        Me.Label15.Name = "Label15"
        Me.CNetHelpProvider.SetShowHelp(Me.Label15, True)
        Me.Label15.Size = New System.Drawing.Size(154, 18)
        Me.Label15.TabIndex = 170
        Me.Label15.Text = "Last Date Employed:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1DStartDate
        '
        Me.C1DStartDate.AllowSpinLoop = False
        Me.C1DStartDate.BackColor = System.Drawing.Color.White
        Me.C1DStartDate.Calendar.CurrentCulture = New System.Globalization.CultureInfo("en-CA")
        Me.C1DStartDate.Calendar.DayNameLength = 1
        Me.C1DStartDate.Calendar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DStartDate.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.C1DStartDate.EmptyAsNull = True
        Me.C1DStartDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DStartDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1DStartDate, "Invoicing_Form_EmpEdit.htm#EmpEdit_C1DStartDate")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1DStartDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1DStartDate.ImagePadding = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.C1DStartDate.Location = New System.Drawing.Point(203, 285)
        Me.C1DStartDate.Name = "C1DStartDate"
        Me.CNetHelpProvider.SetShowHelp(Me.C1DStartDate, True)
        Me.C1DStartDate.Size = New System.Drawing.Size(141, 19)
        Me.C1DStartDate.TabIndex = 15
        Me.C1DStartDate.Tag = "STARTDATE"
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label14, "Invoicing_Form_EmpEdit.htm#EmpEdit_Label14")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label14, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label14.Location = New System.Drawing.Point(48, 258)
        Me.Label14.Name = "Label14"
        Me.CNetHelpProvider.SetShowHelp(Me.Label14, True)
        Me.Label14.Size = New System.Drawing.Size(154, 18)
        Me.Label14.TabIndex = 163
        Me.Label14.Text = "Employee S.I.N/S.S.N:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tdbSinNo
        '
        Me.tdbSinNo.DisplayFormat.CustomFormat = "(999) 999-9999"
        Me.tdbSinNo.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.DefaultFormat
        Me.tdbSinNo.DisplayFormat.Inherit = CType(0, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.tdbSinNo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.tdbSinNo, "Invoicing_Form_EmpEdit.htm#EmpEdit_tdbSinNo")
        Me.CNetHelpProvider.SetHelpNavigator(Me.tdbSinNo, System.Windows.Forms.HelpNavigator.Topic)
        Me.tdbSinNo.Label = Me.Label14
        Me.tdbSinNo.Location = New System.Drawing.Point(203, 258)
        Me.tdbSinNo.Name = "tdbSinNo"
        Me.CNetHelpProvider.SetShowHelp(Me.tdbSinNo, True)
        Me.tdbSinNo.Size = New System.Drawing.Size(147, 19)
        Me.tdbSinNo.TabIndex = 13
        Me.tdbSinNo.Tag = "SINNO"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox2, "Invoicing_Form_EmpEdit.htm#EmpEdit_GroupBox2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox2, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox2.Location = New System.Drawing.Point(0, 249)
        Me.GroupBox2.Name = "GroupBox2"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox2, True)
        Me.GroupBox2.Size = New System.Drawing.Size(722, 2)
        Me.GroupBox2.TabIndex = 161
        Me.GroupBox2.TabStop = False
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label9, "Invoicing_Form_EmpEdit.htm#EmpEdit_Label9")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label9, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label9.Location = New System.Drawing.Point(48, 285)
        Me.Label9.Name = "Label9"
        Me.CNetHelpProvider.SetShowHelp(Me.Label9, True)
        Me.Label9.Size = New System.Drawing.Size(154, 18)
        Me.Label9.TabIndex = 160
        Me.Label9.Text = "Start Date:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label8, "Invoicing_Form_EmpEdit.htm#EmpEdit_Label8")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label8, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label8.Location = New System.Drawing.Point(383, 194)
        Me.Label8.Name = "Label8"
        Me.CNetHelpProvider.SetShowHelp(Me.Label8, True)
        Me.Label8.Size = New System.Drawing.Size(72, 18)
        Me.Label8.TabIndex = 154
        Me.Label8.Text = "Cellular #:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tdbCellNo
        '
        Me.tdbCellNo.DisplayFormat.CustomFormat = "(999) 999-9999"
        Me.tdbCellNo.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.CustomFormat
        Me.tdbCellNo.DisplayFormat.Inherit = CType(0, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.tdbCellNo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.tdbCellNo, "Invoicing_Form_EmpEdit.htm#EmpEdit_tdbCellNo")
        Me.CNetHelpProvider.SetHelpNavigator(Me.tdbCellNo, System.Windows.Forms.HelpNavigator.Topic)
        Me.tdbCellNo.Label = Me.Label8
        Me.tdbCellNo.Location = New System.Drawing.Point(456, 194)
        Me.tdbCellNo.Name = "tdbCellNo"
        Me.CNetHelpProvider.SetShowHelp(Me.tdbCellNo, True)
        Me.tdbCellNo.Size = New System.Drawing.Size(160, 19)
        Me.tdbCellNo.TabIndex = 11
        Me.tdbCellNo.Tag = "CELLNO"
        '
        'txtLastName
        '
        Me.txtLastName.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtLastName, "Invoicing_Form_EmpEdit.htm#EmpEdit_txtLastName")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtLastName, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtLastName.Location = New System.Drawing.Point(203, 61)
        Me.txtLastName.MaxLength = 30
        Me.txtLastName.Name = "txtLastName"
        Me.CNetHelpProvider.SetShowHelp(Me.txtLastName, True)
        Me.txtLastName.Size = New System.Drawing.Size(311, 21)
        Me.txtLastName.TabIndex = 3
        Me.txtLastName.Tag = "LASTNAME"
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label16, "Invoicing_Form_EmpEdit.htm#EmpEdit_Label16")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label16, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label16.Location = New System.Drawing.Point(48, 61)
        Me.Label16.Name = "Label16"
        Me.CNetHelpProvider.SetShowHelp(Me.Label16, True)
        Me.Label16.Size = New System.Drawing.Size(154, 18)
        Me.Label16.TabIndex = 152
        Me.Label16.Text = "Last Name:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TdbPhone
        '
        Me.TdbPhone.DisplayFormat.CustomFormat = "(999) 999-9999"
        Me.TdbPhone.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.CustomFormat
        Me.TdbPhone.DisplayFormat.Inherit = CType(0, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.TdbPhone.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.TdbPhone, "Invoicing_Form_EmpEdit.htm#EmpEdit_TdbPhone")
        Me.CNetHelpProvider.SetHelpNavigator(Me.TdbPhone, System.Windows.Forms.HelpNavigator.Topic)
        Me.TdbPhone.Label = Me.lblPhone
        Me.TdbPhone.Location = New System.Drawing.Point(203, 195)
        Me.TdbPhone.Name = "TdbPhone"
        Me.CNetHelpProvider.SetShowHelp(Me.TdbPhone, True)
        Me.TdbPhone.Size = New System.Drawing.Size(163, 19)
        Me.TdbPhone.TabIndex = 10
        Me.TdbPhone.Tag = "PHONE"
        '
        'lblPhone
        '
        Me.lblPhone.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblPhone, "Invoicing_Form_EmpEdit.htm#EmpEdit_lblPhone")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblPhone, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblPhone.Location = New System.Drawing.Point(48, 195)
        Me.lblPhone.Name = "lblPhone"
        Me.CNetHelpProvider.SetShowHelp(Me.lblPhone, True)
        Me.lblPhone.Size = New System.Drawing.Size(154, 18)
        Me.lblPhone.TabIndex = 131
        Me.lblPhone.Text = "Telephone #:"
        Me.lblPhone.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCountry
        '
        Me.txtCountry.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtCountry, "Invoicing_Form_EmpEdit.htm#EmpEdit_txtCountry")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtCountry, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtCountry.Location = New System.Drawing.Point(203, 173)
        Me.txtCountry.MaxLength = 25
        Me.txtCountry.Name = "txtCountry"
        Me.CNetHelpProvider.SetShowHelp(Me.txtCountry, True)
        Me.txtCountry.Size = New System.Drawing.Size(247, 21)
        Me.txtCountry.TabIndex = 9
        Me.txtCountry.Tag = "COUNTRY"
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label13, "Invoicing_Form_EmpEdit.htm#EmpEdit_Label13")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label13, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label13.Location = New System.Drawing.Point(48, 173)
        Me.Label13.Name = "Label13"
        Me.CNetHelpProvider.SetShowHelp(Me.Label13, True)
        Me.Label13.Size = New System.Drawing.Size(154, 18)
        Me.Label13.TabIndex = 137
        Me.Label13.Text = "Country:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnSave
        '
        Me.btnSave.AccessibleDescription = ""
        Me.btnSave.AccessibleName = ""
        Me.btnSave.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnSave, "Invoicing_Form_EmpEdit.htm#EmpEdit_btnSave")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnSave, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSave.Location = New System.Drawing.Point(241, 400)
        Me.btnSave.Name = "btnSave"
        Me.CNetHelpProvider.SetShowHelp(Me.btnSave, True)
        Me.btnSave.Size = New System.Drawing.Size(85, 27)
        Me.btnSave.TabIndex = 20
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleDescription = ""
        Me.btnCancel.AccessibleName = ""
        Me.btnCancel.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnCancel, "Invoicing_Form_EmpEdit.htm#EmpEdit_btnCancel")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnCancel, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(401, 400)
        Me.btnCancel.Name = "btnCancel"
        Me.CNetHelpProvider.SetShowHelp(Me.btnCancel, True)
        Me.btnCancel.Size = New System.Drawing.Size(85, 27)
        Me.btnCancel.TabIndex = 21
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox1, "Invoicing_Form_EmpEdit.htm#EmpEdit_GroupBox1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox1, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 380)
        Me.GroupBox1.Name = "GroupBox1"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox1, True)
        Me.GroupBox1.Size = New System.Drawing.Size(722, 2)
        Me.GroupBox1.TabIndex = 135
        Me.GroupBox1.TabStop = False
        '
        'txtEMail
        '
        Me.txtEMail.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtEMail, "Invoicing_Form_EmpEdit.htm#EmpEdit_txtEMail")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtEMail, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtEMail.Location = New System.Drawing.Point(203, 222)
        Me.txtEMail.MaxLength = 40
        Me.txtEMail.Name = "txtEMail"
        Me.CNetHelpProvider.SetShowHelp(Me.txtEMail, True)
        Me.txtEMail.Size = New System.Drawing.Size(405, 21)
        Me.txtEMail.TabIndex = 12
        Me.txtEMail.Tag = "EMAIL"
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label11, "Invoicing_Form_EmpEdit.htm#EmpEdit_Label11")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label11, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label11.Location = New System.Drawing.Point(48, 222)
        Me.Label11.Name = "Label11"
        Me.CNetHelpProvider.SetShowHelp(Me.Label11, True)
        Me.Label11.Size = New System.Drawing.Size(154, 18)
        Me.Label11.TabIndex = 134
        Me.Label11.Text = "E-Mail Address:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPosition
        '
        Me.txtPosition.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtPosition, "Invoicing_Form_EmpEdit.htm#EmpEdit_txtPosition")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtPosition, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtPosition.Location = New System.Drawing.Point(203, 312)
        Me.txtPosition.MaxLength = 20
        Me.txtPosition.Name = "txtPosition"
        Me.CNetHelpProvider.SetShowHelp(Me.txtPosition, True)
        Me.txtPosition.Size = New System.Drawing.Size(239, 21)
        Me.txtPosition.TabIndex = 17
        Me.txtPosition.Tag = "POSITION"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label10, "Invoicing_Form_EmpEdit.htm#EmpEdit_Label10")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label10, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label10.Location = New System.Drawing.Point(48, 312)
        Me.Label10.Name = "Label10"
        Me.CNetHelpProvider.SetShowHelp(Me.Label10, True)
        Me.Label10.Size = New System.Drawing.Size(154, 18)
        Me.Label10.TabIndex = 133
        Me.Label10.Text = "Position:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPostalCode
        '
        Me.txtPostalCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPostalCode.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtPostalCode, "Invoicing_Form_EmpEdit.htm#EmpEdit_txtPostalCode")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtPostalCode, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtPostalCode.Location = New System.Drawing.Point(434, 151)
        Me.txtPostalCode.MaxLength = 11
        Me.txtPostalCode.Name = "txtPostalCode"
        Me.CNetHelpProvider.SetShowHelp(Me.txtPostalCode, True)
        Me.txtPostalCode.Size = New System.Drawing.Size(132, 21)
        Me.txtPostalCode.TabIndex = 8
        Me.txtPostalCode.Tag = "POSTALCODE"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label7, "Invoicing_Form_EmpEdit.htm#EmpEdit_Label7")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label7, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label7.Location = New System.Drawing.Point(282, 151)
        Me.Label7.Name = "Label7"
        Me.CNetHelpProvider.SetShowHelp(Me.Label7, True)
        Me.Label7.Size = New System.Drawing.Size(151, 18)
        Me.Label7.TabIndex = 124
        Me.Label7.Text = "Postal /Zip Code:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtProvince
        '
        Me.txtProvince.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtProvince.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtProvince, "Invoicing_Form_EmpEdit.htm#EmpEdit_txtProvince")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtProvince, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtProvince.Location = New System.Drawing.Point(203, 151)
        Me.txtProvince.MaxLength = 2
        Me.txtProvince.Name = "txtProvince"
        Me.CNetHelpProvider.SetShowHelp(Me.txtProvince, True)
        Me.txtProvince.Size = New System.Drawing.Size(42, 21)
        Me.txtProvince.TabIndex = 7
        Me.txtProvince.Tag = "PROVINCE"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label6, "Invoicing_Form_EmpEdit.htm#EmpEdit_Label6")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label6, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label6.Location = New System.Drawing.Point(48, 151)
        Me.Label6.Name = "Label6"
        Me.CNetHelpProvider.SetShowHelp(Me.Label6, True)
        Me.Label6.Size = New System.Drawing.Size(154, 18)
        Me.Label6.TabIndex = 130
        Me.Label6.Text = "Province / State:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCity
        '
        Me.txtCity.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtCity, "Invoicing_Form_EmpEdit.htm#EmpEdit_txtCity")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtCity, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtCity.Location = New System.Drawing.Point(203, 129)
        Me.txtCity.MaxLength = 25
        Me.txtCity.Name = "txtCity"
        Me.CNetHelpProvider.SetShowHelp(Me.txtCity, True)
        Me.txtCity.Size = New System.Drawing.Size(237, 21)
        Me.txtCity.TabIndex = 6
        Me.txtCity.Tag = "CITY"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label5, "Invoicing_Form_EmpEdit.htm#EmpEdit_Label5")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label5, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label5.Location = New System.Drawing.Point(48, 129)
        Me.Label5.Name = "Label5"
        Me.CNetHelpProvider.SetShowHelp(Me.Label5, True)
        Me.Label5.Size = New System.Drawing.Size(154, 18)
        Me.Label5.TabIndex = 129
        Me.Label5.Text = "City:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAddr2
        '
        Me.txtAddr2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtAddr2, "Invoicing_Form_EmpEdit.htm#EmpEdit_txtAddr2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtAddr2, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtAddr2.Location = New System.Drawing.Point(203, 107)
        Me.txtAddr2.MaxLength = 40
        Me.txtAddr2.Name = "txtAddr2"
        Me.CNetHelpProvider.SetShowHelp(Me.txtAddr2, True)
        Me.txtAddr2.Size = New System.Drawing.Size(369, 21)
        Me.txtAddr2.TabIndex = 5
        Me.txtAddr2.Tag = "ADDR2"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label4, "Invoicing_Form_EmpEdit.htm#EmpEdit_Label4")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label4, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label4.Location = New System.Drawing.Point(48, 107)
        Me.Label4.Name = "Label4"
        Me.CNetHelpProvider.SetShowHelp(Me.Label4, True)
        Me.Label4.Size = New System.Drawing.Size(154, 18)
        Me.Label4.TabIndex = 128
        Me.Label4.Text = "Address Line 2:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAddr1
        '
        Me.txtAddr1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtAddr1, "Invoicing_Form_EmpEdit.htm#EmpEdit_txtAddr1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtAddr1, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtAddr1.Location = New System.Drawing.Point(203, 84)
        Me.txtAddr1.MaxLength = 40
        Me.txtAddr1.Name = "txtAddr1"
        Me.CNetHelpProvider.SetShowHelp(Me.txtAddr1, True)
        Me.txtAddr1.Size = New System.Drawing.Size(369, 21)
        Me.txtAddr1.TabIndex = 4
        Me.txtAddr1.Tag = "ADDR1"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label3, "Invoicing_Form_EmpEdit.htm#EmpEdit_Label3")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label3, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label3.Location = New System.Drawing.Point(48, 84)
        Me.Label3.Name = "Label3"
        Me.CNetHelpProvider.SetShowHelp(Me.Label3, True)
        Me.Label3.Size = New System.Drawing.Size(154, 18)
        Me.Label3.TabIndex = 127
        Me.Label3.Text = "Address Line 1:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFirstName
        '
        Me.txtFirstName.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtFirstName, "Invoicing_Form_EmpEdit.htm#EmpEdit_txtFirstName")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtFirstName, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtFirstName.Location = New System.Drawing.Point(203, 39)
        Me.txtFirstName.MaxLength = 25
        Me.txtFirstName.Name = "txtFirstName"
        Me.CNetHelpProvider.SetShowHelp(Me.txtFirstName, True)
        Me.txtFirstName.Size = New System.Drawing.Size(263, 21)
        Me.txtFirstName.TabIndex = 2
        Me.txtFirstName.Tag = "FIRSTNAME"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label2, "Invoicing_Form_EmpEdit.htm#EmpEdit_Label2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label2, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label2.Location = New System.Drawing.Point(48, 39)
        Me.Label2.Name = "Label2"
        Me.CNetHelpProvider.SetShowHelp(Me.Label2, True)
        Me.Label2.Size = New System.Drawing.Size(154, 18)
        Me.Label2.TabIndex = 126
        Me.Label2.Text = "First Name:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtId
        '
        Me.txtId.BackColor = System.Drawing.Color.White
        Me.txtId.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtId.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtId, "Invoicing_Form_EmpEdit.htm#EmpEdit_txtId")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtId, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtId.Location = New System.Drawing.Point(203, 12)
        Me.txtId.MaxLength = 20
        Me.txtId.Name = "txtId"
        Me.CNetHelpProvider.SetShowHelp(Me.txtId, True)
        Me.txtId.Size = New System.Drawing.Size(203, 21)
        Me.txtId.TabIndex = 0
        Me.txtId.Tag = "ID"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label1, "Invoicing_Form_EmpEdit.htm#EmpEdit_Label1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label1.Location = New System.Drawing.Point(48, 12)
        Me.Label1.Name = "Label1"
        Me.CNetHelpProvider.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(154, 18)
        Me.Label1.TabIndex = 125
        Me.Label1.Text = "Employee ID:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NHourRate
        '
        Me.C1NHourRate.BackColor = System.Drawing.Color.White
        Me.C1NHourRate.DataType = GetType(Double)
        Me.C1NHourRate.FormatType = C1.Win.C1Input.FormatTypeEnum.FixedPoint
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1NHourRate, "Invoicing_Form_EmpEdit.htm#EmpEdit_C1NHourRate")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1NHourRate, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NHourRate.ImagePadding = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.C1NHourRate.Location = New System.Drawing.Point(203, 339)
        Me.C1NHourRate.Name = "C1NHourRate"
        Me.CNetHelpProvider.SetShowHelp(Me.C1NHourRate, True)
        Me.C1NHourRate.Size = New System.Drawing.Size(150, 18)
        Me.C1NHourRate.TabIndex = 18
        Me.C1NHourRate.Tag = "HOURRATE"
        Me.C1NHourRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label12, "Invoicing_Form_EmpEdit.htm#EmpEdit_Label12")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label12, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label12.Location = New System.Drawing.Point(17, 339)
        Me.Label12.Name = "Label12"
        Me.CNetHelpProvider.SetShowHelp(Me.Label12, True)
        Me.Label12.Size = New System.Drawing.Size(187, 18)
        Me.Label12.TabIndex = 184
        Me.Label12.Text = "Pay - Hourly Rate:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NSalary
        '
        Me.C1NSalary.BackColor = System.Drawing.Color.White
        Me.C1NSalary.DataType = GetType(Double)
        Me.C1NSalary.FormatType = C1.Win.C1Input.FormatTypeEnum.FixedPoint
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1NSalary, "Invoicing_Form_EmpEdit.htm#EmpEdit_C1NSalary")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1NSalary, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NSalary.ImagePadding = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.C1NSalary.Location = New System.Drawing.Point(521, 339)
        Me.C1NSalary.Name = "C1NSalary"
        Me.CNetHelpProvider.SetShowHelp(Me.C1NSalary, True)
        Me.C1NSalary.Size = New System.Drawing.Size(150, 18)
        Me.C1NSalary.TabIndex = 19
        Me.C1NSalary.Tag = "SALARY"
        Me.C1NSalary.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label18, "Invoicing_Form_EmpEdit.htm#EmpEdit_Label18")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label18, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label18.Location = New System.Drawing.Point(361, 339)
        Me.Label18.Name = "Label18"
        Me.CNetHelpProvider.SetShowHelp(Me.Label18, True)
        Me.Label18.Size = New System.Drawing.Size(161, 18)
        Me.Label18.TabIndex = 186
        Me.Label18.Text = "Pay - Salary:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CNetHelpProvider
        '
        Me.CNetHelpProvider.HelpNamespace = "Invoicing.chm"
        '
        'EmpEdit
        '
        Me.C1SLight.SetAutoResize(Me, True)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(721, 438)
        Me.Controls.Add(Me.C1NSalary)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.C1NHourRate)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtLastName)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.ChkActive)
        Me.Controls.Add(Me.txtFirstName)
        Me.Controls.Add(Me.tdbCellNo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtId)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.C1DBirthDate)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.TdbPhone)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.lblPhone)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtCountry)
        Me.Controls.Add(Me.C1DEndDate)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtPosition)
        Me.Controls.Add(Me.txtEMail)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtPostalCode)
        Me.Controls.Add(Me.C1DStartDate)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.txtProvince)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtCity)
        Me.Controls.Add(Me.tdbSinNo)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.txtAddr2)
        Me.Controls.Add(Me.txtAddr1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me, "Invoicing_Form_EmpEdit.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EmpEdit"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Employee Information"
        CType(Me.C1DBirthDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DEndDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DStartDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tdbSinNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tdbCellNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TdbPhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NHourRate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NSalary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
