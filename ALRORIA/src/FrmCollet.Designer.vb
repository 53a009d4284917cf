<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCollet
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmCollet))
        Me.btnFirst = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.C1NOutStanding = New C1.Win.C1Input.C1NumericEdit()
        Me.btnDel = New System.Windows.Forms.Button()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.gbHorvRule = New System.Windows.Forms.GroupBox()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.C1DFirstLetterDate = New C1.Win.C1Input.C1DateEdit()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.C1DSecondLetterDate = New C1.Win.C1Input.C1DateEdit()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.C1DThirdLetterDate = New C1.Win.C1Input.C1DateEdit()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnSecond = New System.Windows.Forms.Button()
        Me.btnThird = New System.Windows.Forms.Button()
        Me.lblCust = New System.Windows.Forms.Label()
        Me.DbGColl = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider()
        CType(Me.C1NOutStanding, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DFirstLetterDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DSecondLetterDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DThirdLetterDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DbGColl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnFirst
        '
        Me.btnFirst.AccessibleDescription = ""
        Me.btnFirst.AccessibleName = ""
        Me.btnFirst.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnFirst.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnFirst, "Invoicing_Form_FrmCollet.htm#FrmCollet_btnFirst")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnFirst, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnFirst.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnFirst.Location = New System.Drawing.Point(697, 126)
        Me.btnFirst.Name = "btnFirst"
        Me.CNetHelpProvider.SetShowHelp(Me.btnFirst, True)
        Me.btnFirst.Size = New System.Drawing.Size(99, 26)
        Me.btnFirst.TabIndex = 10
        Me.btnFirst.Text = "&First Letter"
        Me.btnFirst.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox2, "Invoicing_Form_FrmCollet.htm#FrmCollet_GroupBox2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox2, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox2.Location = New System.Drawing.Point(653, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox2, True)
        Me.GroupBox2.Size = New System.Drawing.Size(2, 527)
        Me.GroupBox2.TabIndex = 236
        Me.GroupBox2.TabStop = False
        '
        'btnSave
        '
        Me.btnSave.AccessibleDescription = ""
        Me.btnSave.AccessibleName = ""
        Me.btnSave.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnSave, "Invoicing_Form_FrmCollet.htm#FrmCollet_btnSave")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnSave, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSave.Location = New System.Drawing.Point(378, 475)
        Me.btnSave.Name = "btnSave"
        Me.CNetHelpProvider.SetShowHelp(Me.btnSave, True)
        Me.btnSave.Size = New System.Drawing.Size(80, 26)
        Me.btnSave.TabIndex = 8
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleDescription = ""
        Me.btnCancel.AccessibleName = ""
        Me.btnCancel.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnCancel, "Invoicing_Form_FrmCollet.htm#FrmCollet_btnCancel")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnCancel, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(509, 475)
        Me.btnCancel.Name = "btnCancel"
        Me.CNetHelpProvider.SetShowHelp(Me.btnCancel, True)
        Me.btnCancel.Size = New System.Drawing.Size(80, 26)
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.GroupBox1, "Invoicing_Form_FrmCollet.htm#FrmCollet_GroupBox1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GroupBox1, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 369)
        Me.GroupBox1.Name = "GroupBox1"
        Me.CNetHelpProvider.SetShowHelp(Me.GroupBox1, True)
        Me.GroupBox1.Size = New System.Drawing.Size(653, 2)
        Me.GroupBox1.TabIndex = 225
        Me.GroupBox1.TabStop = False
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label6, "Invoicing_Form_FrmCollet.htm#FrmCollet_Label6")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label6, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label6.Location = New System.Drawing.Point(324, 404)
        Me.Label6.Name = "Label6"
        Me.CNetHelpProvider.SetShowHelp(Me.Label6, True)
        Me.Label6.Size = New System.Drawing.Size(109, 18)
        Me.Label6.TabIndex = 234
        Me.Label6.Text = "Outstanding:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtnExit
        '
        Me.BtnExit.AccessibleDescription = ""
        Me.BtnExit.AccessibleName = ""
        Me.BtnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.BtnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.BtnExit, "Invoicing_Form_FrmCollet.htm#FrmCollet_BtnExit")
        Me.CNetHelpProvider.SetHelpNavigator(Me.BtnExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.BtnExit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnExit.Location = New System.Drawing.Point(697, 350)
        Me.BtnExit.Name = "BtnExit"
        Me.CNetHelpProvider.SetShowHelp(Me.BtnExit, True)
        Me.BtnExit.Size = New System.Drawing.Size(99, 26)
        Me.BtnExit.TabIndex = 13
        Me.BtnExit.Text = "E&xit"
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'C1NOutStanding
        '
        Me.C1NOutStanding.BackColor = System.Drawing.Color.White
        Me.C1NOutStanding.DataType = GetType(Double)
        Me.C1NOutStanding.Enabled = False
        Me.C1NOutStanding.FormatType = C1.Win.C1Input.FormatTypeEnum.Currency
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1NOutStanding, "Invoicing_Form_FrmCollet.htm#FrmCollet_C1NOutStanding")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1NOutStanding, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1NOutStanding.Location = New System.Drawing.Point(435, 404)
        Me.C1NOutStanding.Name = "C1NOutStanding"
        Me.CNetHelpProvider.SetShowHelp(Me.C1NOutStanding, True)
        Me.C1NOutStanding.Size = New System.Drawing.Size(173, 20)
        Me.C1NOutStanding.TabIndex = 7
        Me.C1NOutStanding.Tag = Nothing
        Me.C1NOutStanding.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnDel
        '
        Me.btnDel.AccessibleDescription = ""
        Me.btnDel.AccessibleName = ""
        Me.btnDel.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnDel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnDel, "Invoicing_Form_FrmCollet.htm#FrmCollet_btnDel")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnDel, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnDel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDel.Location = New System.Drawing.Point(476, 337)
        Me.btnDel.Name = "btnDel"
        Me.CNetHelpProvider.SetShowHelp(Me.btnDel, True)
        Me.btnDel.Size = New System.Drawing.Size(80, 26)
        Me.btnDel.TabIndex = 3
        Me.btnDel.Text = "&Delete"
        Me.btnDel.UseVisualStyleBackColor = False
        '
        'btnEdit
        '
        Me.btnEdit.AccessibleDescription = ""
        Me.btnEdit.AccessibleName = ""
        Me.btnEdit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnEdit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnEdit, "Invoicing_Form_FrmCollet.htm#FrmCollet_btnEdit")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnEdit, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnEdit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnEdit.Location = New System.Drawing.Point(92, 337)
        Me.btnEdit.Name = "btnEdit"
        Me.CNetHelpProvider.SetShowHelp(Me.btnEdit, True)
        Me.btnEdit.Size = New System.Drawing.Size(80, 26)
        Me.btnEdit.TabIndex = 1
        Me.btnEdit.Text = "&Edit"
        Me.btnEdit.UseVisualStyleBackColor = False
        '
        'btnAdd
        '
        Me.btnAdd.AccessibleDescription = ""
        Me.btnAdd.AccessibleName = ""
        Me.btnAdd.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnAdd, "Invoicing_Form_FrmCollet.htm#FrmCollet_btnAdd")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnAdd, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnAdd.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnAdd.Location = New System.Drawing.Point(284, 337)
        Me.btnAdd.Name = "btnAdd"
        Me.CNetHelpProvider.SetShowHelp(Me.btnAdd, True)
        Me.btnAdd.Size = New System.Drawing.Size(80, 26)
        Me.btnAdd.TabIndex = 2
        Me.btnAdd.Text = "&Add"
        Me.btnAdd.UseVisualStyleBackColor = False
        '
        'gbHorvRule
        '
        Me.gbHorvRule.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.gbHorvRule, "Invoicing_Form_FrmCollet.htm#FrmCollet_gbHorvRule")
        Me.CNetHelpProvider.SetHelpNavigator(Me.gbHorvRule, System.Windows.Forms.HelpNavigator.Topic)
        Me.gbHorvRule.Location = New System.Drawing.Point(0, 329)
        Me.gbHorvRule.Name = "gbHorvRule"
        Me.CNetHelpProvider.SetShowHelp(Me.gbHorvRule, True)
        Me.gbHorvRule.Size = New System.Drawing.Size(653, 2)
        Me.gbHorvRule.TabIndex = 223
        Me.gbHorvRule.TabStop = False
        '
        'C1DFirstLetterDate
        '
        Me.C1DFirstLetterDate.BackColor = System.Drawing.Color.White
        Me.C1DFirstLetterDate.Calendar.DayNameLength = 1
        Me.C1DFirstLetterDate.Calendar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DFirstLetterDate.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.C1DFirstLetterDate.EmptyAsNull = True
        Me.C1DFirstLetterDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.C1DFirstLetterDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1DFirstLetterDate, "Invoicing_Form_FrmCollet.htm#FrmCollet_C1DFirstLetterDate")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1DFirstLetterDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1DFirstLetterDate.Location = New System.Drawing.Point(177, 406)
        Me.C1DFirstLetterDate.Name = "C1DFirstLetterDate"
        Me.CNetHelpProvider.SetShowHelp(Me.C1DFirstLetterDate, True)
        Me.C1DFirstLetterDate.Size = New System.Drawing.Size(141, 20)
        Me.C1DFirstLetterDate.TabIndex = 4
        Me.C1DFirstLetterDate.Tag = Nothing
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label1, "Invoicing_Form_FrmCollet.htm#FrmCollet_Label1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label1.Location = New System.Drawing.Point(25, 406)
        Me.Label1.Name = "Label1"
        Me.CNetHelpProvider.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(150, 18)
        Me.Label1.TabIndex = 238
        Me.Label1.Text = "First Letter Date:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1DSecondLetterDate
        '
        Me.C1DSecondLetterDate.BackColor = System.Drawing.Color.White
        Me.C1DSecondLetterDate.Calendar.DayNameLength = 1
        Me.C1DSecondLetterDate.Calendar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DSecondLetterDate.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.C1DSecondLetterDate.EmptyAsNull = True
        Me.C1DSecondLetterDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.C1DSecondLetterDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1DSecondLetterDate, "Invoicing_Form_FrmCollet.htm#FrmCollet_C1DSecondLetterDate")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1DSecondLetterDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1DSecondLetterDate.Location = New System.Drawing.Point(177, 444)
        Me.C1DSecondLetterDate.Name = "C1DSecondLetterDate"
        Me.CNetHelpProvider.SetShowHelp(Me.C1DSecondLetterDate, True)
        Me.C1DSecondLetterDate.Size = New System.Drawing.Size(141, 20)
        Me.C1DSecondLetterDate.TabIndex = 5
        Me.C1DSecondLetterDate.Tag = Nothing
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label2, "Invoicing_Form_FrmCollet.htm#FrmCollet_Label2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label2, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label2.Location = New System.Drawing.Point(25, 444)
        Me.Label2.Name = "Label2"
        Me.CNetHelpProvider.SetShowHelp(Me.Label2, True)
        Me.Label2.Size = New System.Drawing.Size(150, 18)
        Me.Label2.TabIndex = 240
        Me.Label2.Text = "Second Letter Date:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1DThirdLetterDate
        '
        Me.C1DThirdLetterDate.BackColor = System.Drawing.Color.White
        Me.C1DThirdLetterDate.Calendar.DayNameLength = 1
        Me.C1DThirdLetterDate.Calendar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DThirdLetterDate.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.C1DThirdLetterDate.EmptyAsNull = True
        Me.C1DThirdLetterDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.C1DThirdLetterDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
        Me.CNetHelpProvider.SetHelpKeyword(Me.C1DThirdLetterDate, "Invoicing_Form_FrmCollet.htm#FrmCollet_C1DThirdLetterDate")
        Me.CNetHelpProvider.SetHelpNavigator(Me.C1DThirdLetterDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.C1DThirdLetterDate.Location = New System.Drawing.Point(177, 484)
        Me.C1DThirdLetterDate.Name = "C1DThirdLetterDate"
        Me.CNetHelpProvider.SetShowHelp(Me.C1DThirdLetterDate, True)
        Me.C1DThirdLetterDate.Size = New System.Drawing.Size(141, 20)
        Me.C1DThirdLetterDate.TabIndex = 6
        Me.C1DThirdLetterDate.Tag = Nothing
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label3, "Invoicing_Form_FrmCollet.htm#FrmCollet_Label3")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label3, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label3.Location = New System.Drawing.Point(25, 484)
        Me.Label3.Name = "Label3"
        Me.CNetHelpProvider.SetShowHelp(Me.Label3, True)
        Me.Label3.Size = New System.Drawing.Size(150, 18)
        Me.Label3.TabIndex = 242
        Me.Label3.Text = "Third Letter Date:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnSecond
        '
        Me.btnSecond.AccessibleDescription = ""
        Me.btnSecond.AccessibleName = ""
        Me.btnSecond.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnSecond.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnSecond, "Invoicing_Form_FrmCollet.htm#FrmCollet_btnSecond")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnSecond, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnSecond.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSecond.Location = New System.Drawing.Point(697, 195)
        Me.btnSecond.Name = "btnSecond"
        Me.CNetHelpProvider.SetShowHelp(Me.btnSecond, True)
        Me.btnSecond.Size = New System.Drawing.Size(99, 26)
        Me.btnSecond.TabIndex = 11
        Me.btnSecond.Text = "&Second Letter"
        Me.btnSecond.UseVisualStyleBackColor = False
        '
        'btnThird
        '
        Me.btnThird.AccessibleDescription = ""
        Me.btnThird.AccessibleName = ""
        Me.btnThird.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnThird.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnThird, "Invoicing_Form_FrmCollet.htm#FrmCollet_btnThird")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnThird, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnThird.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnThird.Location = New System.Drawing.Point(697, 267)
        Me.btnThird.Name = "btnThird"
        Me.CNetHelpProvider.SetShowHelp(Me.btnThird, True)
        Me.btnThird.Size = New System.Drawing.Size(99, 26)
        Me.btnThird.TabIndex = 12
        Me.btnThird.Text = "&Third Letter"
        Me.btnThird.UseVisualStyleBackColor = False
        '
        'lblCust
        '
        Me.lblCust.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCust.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblCust, "Invoicing_Form_FrmCollet.htm#FrmCollet_lblCust")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblCust, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblCust.Location = New System.Drawing.Point(28, 9)
        Me.lblCust.Name = "lblCust"
        Me.CNetHelpProvider.SetShowHelp(Me.lblCust, True)
        Me.lblCust.Size = New System.Drawing.Size(600, 20)
        Me.lblCust.TabIndex = 245
        Me.lblCust.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DbGColl
        '
        Me.DbGColl.AllowUpdate = False
        Me.DbGColl.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DbGColl.Caption = "Customer Collection Letter List"
        Me.DbGColl.CaptionHeight = 17
        Me.DbGColl.Cursor = System.Windows.Forms.Cursors.Default
        Me.DbGColl.ForeColor = System.Drawing.Color.Red
        Me.CNetHelpProvider.SetHelpKeyword(Me.DbGColl, "Invoicing_Form_FrmCollet.htm#FrmCollet_DbGColl")
        Me.CNetHelpProvider.SetHelpNavigator(Me.DbGColl, System.Windows.Forms.HelpNavigator.Topic)
        Me.DbGColl.Images.Add(CType(resources.GetObject("DbGColl.Images"), System.Drawing.Image))
        Me.DbGColl.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DbGColl.Location = New System.Drawing.Point(14, 43)
        Me.DbGColl.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.HighlightRow
        Me.DbGColl.Name = "DbGColl"
        Me.DbGColl.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.DbGColl.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.DbGColl.PreviewInfo.ZoomFactor = 75.0R
        Me.DbGColl.PrintInfo.PageSettings = CType(resources.GetObject("DbGColl.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.DbGColl.PropBag = resources.GetString("DbGColl.PropBag")
        Me.DbGColl.RowHeight = 18
        Me.DbGColl.RowSubDividerColor = System.Drawing.Color.White
        Me.CNetHelpProvider.SetShowHelp(Me.DbGColl, True)
        Me.DbGColl.Size = New System.Drawing.Size(631, 275)
        Me.DbGColl.TabIndex = 0
        Me.DbGColl.Text = "Customer Collection Letter List"
        Me.DbGColl.VisualStyle = C1.Win.C1TrueDBGrid.VisualStyle.Office2010Blue
        '
        'FrmCollet
        '
        Me.CNetHelpProvider.HelpNamespace = "Invoicing.chm"
        Me.C1SLight.SetAutoResize(Me, True)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(830, 523)
        Me.Controls.Add(Me.lblCust)
        Me.Controls.Add(Me.btnThird)
        Me.Controls.Add(Me.btnSecond)
        Me.Controls.Add(Me.C1DThirdLetterDate)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.C1DSecondLetterDate)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.C1DFirstLetterDate)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnFirst)
        Me.Controls.Add(Me.DbGColl)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.C1NOutStanding)
        Me.Controls.Add(Me.btnDel)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.gbHorvRule)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me, "Invoicing_Form_FrmCollet.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(685, 0)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmCollet"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Collection Letters"
        CType(Me.C1NOutStanding, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DFirstLetterDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DSecondLetterDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DThirdLetterDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DbGColl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnFirst As System.Windows.Forms.Button
    Friend WithEvents DbGColl As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents C1NOutStanding As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents btnDel As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents gbHorvRule As System.Windows.Forms.GroupBox
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents C1DFirstLetterDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents C1DSecondLetterDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents C1DThirdLetterDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnSecond As System.Windows.Forms.Button
    Friend WithEvents btnThird As System.Windows.Forms.Button
    Friend WithEvents lblCust As System.Windows.Forms.Label
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider
End Class
