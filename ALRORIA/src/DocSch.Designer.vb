Partial Class DocSch
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer
    Friend WithEvents lblBy As System.Windows.Forms.Label
    Friend WithEvents CmbBy As System.Windows.Forms.ComboBox
    Friend WithEvents txtSch As System.Windows.Forms.TextBox
    Friend WithEvents btnFind As System.Windows.Forms.Button
    Friend WithEvents DgvSch As System.Windows.Forms.DataGridView
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblBy = New System.Windows.Forms.Label()
        Me.CmbBy = New System.Windows.Forms.ComboBox()
        Me.txtSch = New System.Windows.Forms.TextBox()
        Me.btnFind = New System.Windows.Forms.Button()
        Me.DgvSch = New System.Windows.Forms.DataGridView()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.DgvSch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblBy
        '
        Me.lblBy.Location = New System.Drawing.Point(12, 12)
        Me.lblBy.Name = "lblBy"
        Me.lblBy.Size = New System.Drawing.Size(70, 21)
        Me.lblBy.Text = "Search by:"
        Me.lblBy.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbBy
        '
        Me.CmbBy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbBy.Items.AddRange(New Object() {"Number", "Customer Code", "Customer Name", "Telephone #"})
        Me.CmbBy.Location = New System.Drawing.Point(88, 12)
        Me.CmbBy.Name = "CmbBy"
        Me.CmbBy.Size = New System.Drawing.Size(140, 21)
        Me.CmbBy.TabIndex = 0
        '
        'txtSch
        '
        Me.txtSch.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSch.Location = New System.Drawing.Point(236, 12)
        Me.txtSch.Name = "txtSch"
        Me.txtSch.Size = New System.Drawing.Size(220, 20)
        Me.txtSch.TabIndex = 1
        '
        'btnFind
        '
        Me.btnFind.Location = New System.Drawing.Point(464, 10)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Size = New System.Drawing.Size(75, 25)
        Me.btnFind.TabIndex = 2
        Me.btnFind.Text = "&Find"
        '
        'DgvSch
        '
        Me.DgvSch.AllowUserToAddRows = False
        Me.DgvSch.AllowUserToDeleteRows = False
        Me.DgvSch.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DgvSch.Location = New System.Drawing.Point(12, 44)
        Me.DgvSch.MultiSelect = False
        Me.DgvSch.Name = "DgvSch"
        Me.DgvSch.ReadOnly = True
        Me.DgvSch.RowHeadersVisible = False
        Me.DgvSch.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DgvSch.Size = New System.Drawing.Size(760, 330)
        Me.DgvSch.TabIndex = 3
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(616, 382)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 25)
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "&OK"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(697, 382)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 25)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "E&xit"
        '
        'DocSch
        '
        Me.AcceptButton = Me.btnFind
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(784, 417)
        Me.Controls.Add(Me.lblBy)
        Me.Controls.Add(Me.CmbBy)
        Me.Controls.Add(Me.txtSch)
        Me.Controls.Add(Me.btnFind)
        Me.Controls.Add(Me.DgvSch)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.MinimizeBox = False
        Me.Name = "DocSch"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        CType(Me.DgvSch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
