Partial Class PrCustList
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents ChkPhone As System.Windows.Forms.CheckBox
    Friend WithEvents ChkName As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCustId As System.Windows.Forms.CheckBox
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents btnPreview As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents gbLine As System.Windows.Forms.GroupBox
    Friend WithEvents ChkDetail As System.Windows.Forms.CheckBox
    Friend WithEvents GBLine2 As System.Windows.Forms.GroupBox
    Friend WithEvents Pdoc As C1.C1Preview.C1PrintDocument
    Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents ChkActive As System.Windows.Forms.CheckBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PrCustList))
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ChkPhone = New System.Windows.Forms.CheckBox()
        Me.ChkName = New System.Windows.Forms.CheckBox()
        Me.ChkCustId = New System.Windows.Forms.CheckBox()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.btnPreview = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.gbLine = New System.Windows.Forms.GroupBox()
        Me.GBLine2 = New System.Windows.Forms.GroupBox()
        Me.ChkDetail = New System.Windows.Forms.CheckBox()
        Me.ChkActive = New System.Windows.Forms.CheckBox()
        Me.Pdoc = New C1.C1Preview.C1PrintDocument()
        Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider()
        CType(Me.Pdoc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ChkPhone
        '
        Me.ChkPhone.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkPhone, "Invoicing_Form_PrCustList.htm#PrCustList_ChkPhone")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkPhone, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkPhone.Location = New System.Drawing.Point(160, 64)
        Me.ChkPhone.Name = "ChkPhone"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkPhone, True)
        Me.ChkPhone.Size = New System.Drawing.Size(256, 19)
        Me.ChkPhone.TabIndex = 2
        Me.ChkPhone.Text = "Sort by Customer Telephone Number"
        '
        'ChkName
        '
        Me.ChkName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkName, "Invoicing_Form_PrCustList.htm#PrCustList_ChkName")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkName, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkName.Location = New System.Drawing.Point(160, 40)
        Me.ChkName.Name = "ChkName"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkName, True)
        Me.ChkName.Size = New System.Drawing.Size(256, 19)
        Me.ChkName.TabIndex = 1
        Me.ChkName.Text = "Sort by Customer Name"
        '
        'ChkCustId
        '
        Me.ChkCustId.Checked = True
        Me.ChkCustId.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkCustId.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkCustId, "Invoicing_Form_PrCustList.htm#PrCustList_ChkCustId")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkCustId, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkCustId.Location = New System.Drawing.Point(160, 16)
        Me.ChkCustId.Name = "ChkCustId"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkCustId, True)
        Me.ChkCustId.Size = New System.Drawing.Size(256, 19)
        Me.ChkCustId.TabIndex = 0
        Me.ChkCustId.Text = "Sort by Customer Code"
        '
        'btnPrint
        '
        Me.btnPrint.AccessibleDescription = ""
        Me.btnPrint.AccessibleName = ""
        Me.btnPrint.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnPrint, "Invoicing_Form_PrCustList.htm#PrCustList_btnPrint")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnPrint, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnPrint.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnPrint.Location = New System.Drawing.Point(272, 136)
        Me.btnPrint.Name = "btnPrint"
        Me.CNetHelpProvider.SetShowHelp(Me.btnPrint, True)
        Me.btnPrint.Size = New System.Drawing.Size(85, 27)
        Me.btnPrint.TabIndex = 6
        Me.btnPrint.Text = "&Print"
        Me.btnPrint.UseVisualStyleBackColor = False
        '
        'lblMsg
        '
        Me.lblMsg.BackColor = System.Drawing.Color.SkyBlue
        Me.lblMsg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMsg.ForeColor = System.Drawing.Color.Red
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblMsg, "Invoicing_Form_PrCustList.htm#PrCustList_lblMsg")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblMsg, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblMsg.Location = New System.Drawing.Point(416, 28)
        Me.lblMsg.Name = "lblMsg"
        Me.CNetHelpProvider.SetShowHelp(Me.lblMsg, True)
        Me.lblMsg.Size = New System.Drawing.Size(208, 40)
        Me.lblMsg.TabIndex = 240
        Me.lblMsg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblMsg.Visible = False
        '
        'btnPreview
        '
        Me.btnPreview.AccessibleDescription = ""
        Me.btnPreview.AccessibleName = ""
        Me.btnPreview.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnPreview, "Invoicing_Form_PrCustList.htm#PrCustList_btnPreview")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnPreview, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnPreview.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnPreview.Location = New System.Drawing.Point(87, 136)
        Me.btnPreview.Name = "btnPreview"
        Me.CNetHelpProvider.SetShowHelp(Me.btnPreview, True)
        Me.btnPreview.Size = New System.Drawing.Size(85, 27)
        Me.btnPreview.TabIndex = 5
        Me.btnPreview.Text = "P&review"
        Me.btnPreview.UseVisualStyleBackColor = False
        '
        'btnExit
        '
        Me.btnExit.AccessibleDescription = ""
        Me.btnExit.AccessibleName = ""
        Me.btnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnExit, "Invoicing_Form_PrCustList.htm#PrCustList_btnExit")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnExit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnExit.Location = New System.Drawing.Point(465, 136)
        Me.btnExit.Name = "btnExit"
        Me.CNetHelpProvider.SetShowHelp(Me.btnExit, True)
        Me.btnExit.Size = New System.Drawing.Size(85, 27)
        Me.btnExit.TabIndex = 7
        Me.btnExit.Text = "E&xit"
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'gbLine
        '
        Me.gbLine.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.gbLine, "Invoicing_Form_PrCustList.htm#PrCustList_gbLine")
        Me.CNetHelpProvider.SetHelpNavigator(Me.gbLine, System.Windows.Forms.HelpNavigator.Topic)
        Me.gbLine.Location = New System.Drawing.Point(0, 128)
        Me.gbLine.Name = "gbLine"
        Me.CNetHelpProvider.SetShowHelp(Me.gbLine, True)
        Me.gbLine.Size = New System.Drawing.Size(635, 2)
        Me.gbLine.TabIndex = 239
        Me.gbLine.TabStop = False
        '
        'GBLine2
        '
        Me.GBLine2.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.GBLine2, "Invoicing_Form_PrCustList.htm#PrCustList_GBLine2")
        Me.CNetHelpProvider.SetHelpNavigator(Me.GBLine2, System.Windows.Forms.HelpNavigator.Topic)
        Me.GBLine2.Location = New System.Drawing.Point(0, 88)
        Me.GBLine2.Name = "GBLine2"
        Me.CNetHelpProvider.SetShowHelp(Me.GBLine2, True)
        Me.GBLine2.Size = New System.Drawing.Size(635, 2)
        Me.GBLine2.TabIndex = 241
        Me.GBLine2.TabStop = False
        '
        'ChkDetail
        '
        Me.ChkDetail.BackColor = System.Drawing.SystemColors.Control
        Me.ChkDetail.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkDetail.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkDetail, "Invoicing_Form_PrCustList.htm#PrCustList_ChkDetail")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkDetail, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkDetail.Location = New System.Drawing.Point(160, 104)
        Me.ChkDetail.Name = "ChkDetail"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkDetail, True)
        Me.ChkDetail.Size = New System.Drawing.Size(164, 20)
        Me.ChkDetail.TabIndex = 3
        Me.ChkDetail.Text = "Print Detail List"
        Me.ChkDetail.UseVisualStyleBackColor = False
        '
        'ChkActive
        '
        Me.ChkActive.BackColor = System.Drawing.SystemColors.Control
        Me.ChkActive.Checked = True
        Me.ChkActive.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkActive.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkActive.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CNetHelpProvider.SetHelpKeyword(Me.ChkActive, "Invoicing_Form_PrCustList.htm#PrCustList_ChkActive")
        Me.CNetHelpProvider.SetHelpNavigator(Me.ChkActive, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkActive.Location = New System.Drawing.Point(400, 104)
        Me.ChkActive.Name = "ChkActive"
        Me.CNetHelpProvider.SetShowHelp(Me.ChkActive, True)
        Me.ChkActive.Size = New System.Drawing.Size(235, 20)
        Me.ChkActive.TabIndex = 4
        Me.ChkActive.Text = "Print Active Customers Only"
        Me.ChkActive.UseVisualStyleBackColor = False
        '
        'CNetHelpProvider
        '
        Me.CNetHelpProvider.HelpNamespace = "Invoicing.chm"
        '
        'C1SLight
        '
        Me.C1SLight.SetAutoResize(Me, True)
        '
        'PrCustList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(634, 171)
        Me.Controls.Add(Me.ChkActive)
        Me.Controls.Add(Me.ChkDetail)
        Me.Controls.Add(Me.GBLine2)
        Me.Controls.Add(Me.ChkPhone)
        Me.Controls.Add(Me.ChkName)
        Me.Controls.Add(Me.ChkCustId)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.lblMsg)
        Me.Controls.Add(Me.btnPreview)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.gbLine)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.CNetHelpProvider.SetHelpKeyword(Me, "Invoicing_Form_PrCustList.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PrCustList"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Print Customer List"
        CType(Me.Pdoc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region

End Class
