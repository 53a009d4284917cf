<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PayHist
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtSchCustCode As System.Windows.Forms.TextBox
    Friend WithEvents lblCust As System.Windows.Forms.Label
    Friend WithEvents DbGCash As System.Windows.Forms.DataGridView
    Friend WithEvents btnView As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnReverse As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtSchCustCode = New System.Windows.Forms.TextBox
        Me.lblCust = New System.Windows.Forms.Label
        Me.DbGCash = New System.Windows.Forms.DataGridView
        Me.btnView = New System.Windows.Forms.Button
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnReverse = New System.Windows.Forms.Button
        Me.BtnExit = New System.Windows.Forms.Button
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.DbGCash, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Customer Code:"
        '
        'txtSchCustCode
        '
        Me.txtSchCustCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSchCustCode.Location = New System.Drawing.Point(110, 12)
        Me.txtSchCustCode.MaxLength = 20
        Me.txtSchCustCode.Name = "txtSchCustCode"
        Me.txtSchCustCode.Size = New System.Drawing.Size(160, 20)
        Me.txtSchCustCode.TabIndex = 0
        '
        'lblCust
        '
        Me.lblCust.AutoSize = True
        Me.lblCust.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblCust.Location = New System.Drawing.Point(280, 15)
        Me.lblCust.Name = "lblCust"
        '
        'DbGCash
        '
        Me.DbGCash.AllowUserToAddRows = False
        Me.DbGCash.AllowUserToDeleteRows = False
        Me.DbGCash.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DbGCash.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.DbGCash.Location = New System.Drawing.Point(12, 40)
        Me.DbGCash.MultiSelect = False
        Me.DbGCash.Name = "DbGCash"
        Me.DbGCash.ReadOnly = True
        Me.DbGCash.RowHeadersWidth = 24
        Me.DbGCash.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DbGCash.Size = New System.Drawing.Size(736, 370)
        Me.DbGCash.TabIndex = 1
        '
        'btnView
        '
        Me.btnView.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnView.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnView.Location = New System.Drawing.Point(12, 420)
        Me.btnView.Name = "btnView"
        Me.btnView.Size = New System.Drawing.Size(90, 27)
        Me.btnView.TabIndex = 2
        Me.btnView.Text = "&Details"
        Me.btnView.UseVisualStyleBackColor = False
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnPrint.Location = New System.Drawing.Point(110, 420)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(90, 27)
        Me.btnPrint.TabIndex = 3
        Me.btnPrint.Text = "&Print Receipt"
        Me.btnPrint.UseVisualStyleBackColor = False
        '
        'btnReverse
        '
        Me.btnReverse.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnReverse.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnReverse.Location = New System.Drawing.Point(208, 420)
        Me.btnReverse.Name = "btnReverse"
        Me.btnReverse.Size = New System.Drawing.Size(90, 27)
        Me.btnReverse.TabIndex = 4
        Me.btnReverse.Text = "&Reverse"
        Me.btnReverse.UseVisualStyleBackColor = False
        Me.btnReverse.Visible = False
        '
        'BtnExit
        '
        Me.BtnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.BtnExit.Location = New System.Drawing.Point(658, 420)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(90, 27)
        Me.BtnExit.TabIndex = 5
        Me.BtnExit.Text = "E&xit"
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'PayHist
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(760, 458)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtSchCustCode)
        Me.Controls.Add(Me.lblCust)
        Me.Controls.Add(Me.DbGCash)
        Me.Controls.Add(Me.btnView)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnReverse)
        Me.Controls.Add(Me.BtnExit)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "PayHist"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Customer Payment History"
        CType(Me.DbGCash, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
