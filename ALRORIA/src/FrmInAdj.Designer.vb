Partial Class FrmInAdj
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPartNo As System.Windows.Forms.TextBox
    Friend WithEvents btnPart As System.Windows.Forms.Button
    Friend WithEvents lblDesc As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbType As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dtpDateRec As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtVendor As System.Windows.Forms.TextBox
    Friend WithEvents btnVendor As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtPONum As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtPayInv As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtQty As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtCost As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtPrice As System.Windows.Forms.TextBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label1 = New System.Windows.Forms.Label With {.Name = "Label1", .Location = New System.Drawing.Point(10, 12), .Size = New System.Drawing.Size(130, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight, .Text = "Part Code:"}
        Me.txtPartNo = New System.Windows.Forms.TextBox With {.Name = "txtPartNo", .Location = New System.Drawing.Point(145, 12), .Size = New System.Drawing.Size(200, 21), .TabIndex = 0, .MaxLength = 20, .CharacterCasing = System.Windows.Forms.CharacterCasing.Upper}
        Me.btnPart = New System.Windows.Forms.Button With {.Name = "btnPart", .Location = New System.Drawing.Point(350, 11), .Size = New System.Drawing.Size(30, 27), .TabIndex = 1, .Text = "..."}
        Me.lblDesc = New System.Windows.Forms.Label With {.Name = "lblDesc", .Location = New System.Drawing.Point(145, 36), .Size = New System.Drawing.Size(400, 18), .Text = "", .TextAlign = System.Drawing.ContentAlignment.MiddleLeft}
        Me.Label2 = New System.Windows.Forms.Label With {.Name = "Label2", .Location = New System.Drawing.Point(10, 60), .Size = New System.Drawing.Size(130, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight, .Text = "Type:"}
        Me.cmbType = New System.Windows.Forms.ComboBox With {.Name = "cmbType", .Location = New System.Drawing.Point(145, 60), .Size = New System.Drawing.Size(150, 21), .TabIndex = 2, .DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList}
        Me.Label3 = New System.Windows.Forms.Label With {.Name = "Label3", .Location = New System.Drawing.Point(10, 86), .Size = New System.Drawing.Size(130, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight, .Text = "Date:"}
        Me.dtpDateRec = New System.Windows.Forms.DateTimePicker With {.Name = "dtpDateRec", .Location = New System.Drawing.Point(145, 86), .Size = New System.Drawing.Size(120, 21), .TabIndex = 3, .Format = System.Windows.Forms.DateTimePickerFormat.Short}
        Me.Label4 = New System.Windows.Forms.Label With {.Name = "Label4", .Location = New System.Drawing.Point(10, 112), .Size = New System.Drawing.Size(130, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight, .Text = "Vendor:"}
        Me.txtVendor = New System.Windows.Forms.TextBox With {.Name = "txtVendor", .Location = New System.Drawing.Point(145, 112), .Size = New System.Drawing.Size(200, 21), .TabIndex = 4, .MaxLength = 20, .CharacterCasing = System.Windows.Forms.CharacterCasing.Upper}
        Me.btnVendor = New System.Windows.Forms.Button With {.Name = "btnVendor", .Location = New System.Drawing.Point(350, 111), .Size = New System.Drawing.Size(30, 27), .TabIndex = 5, .Text = "..."}
        Me.Label5 = New System.Windows.Forms.Label With {.Name = "Label5", .Location = New System.Drawing.Point(10, 138), .Size = New System.Drawing.Size(130, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight, .Text = "P.O. #:"}
        Me.txtPONum = New System.Windows.Forms.TextBox With {.Name = "txtPONum", .Location = New System.Drawing.Point(145, 138), .Size = New System.Drawing.Size(100, 21), .TabIndex = 6, .MaxLength = 9}
        Me.Label6 = New System.Windows.Forms.Label With {.Name = "Label6", .Location = New System.Drawing.Point(10, 164), .Size = New System.Drawing.Size(130, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight, .Text = "Vendor Invoice #:"}
        Me.txtPayInv = New System.Windows.Forms.TextBox With {.Name = "txtPayInv", .Location = New System.Drawing.Point(145, 164), .Size = New System.Drawing.Size(150, 21), .TabIndex = 7, .MaxLength = 20, .CharacterCasing = System.Windows.Forms.CharacterCasing.Upper}
        Me.Label7 = New System.Windows.Forms.Label With {.Name = "Label7", .Location = New System.Drawing.Point(10, 190), .Size = New System.Drawing.Size(130, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight, .Text = "Quantity (+/-):"}
        Me.txtQty = New System.Windows.Forms.TextBox With {.Name = "txtQty", .Location = New System.Drawing.Point(145, 190), .Size = New System.Drawing.Size(90, 21), .TabIndex = 8, .MaxLength = 10}
        Me.Label8 = New System.Windows.Forms.Label With {.Name = "Label8", .Location = New System.Drawing.Point(10, 216), .Size = New System.Drawing.Size(130, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight, .Text = "Unit Cost:"}
        Me.txtCost = New System.Windows.Forms.TextBox With {.Name = "txtCost", .Location = New System.Drawing.Point(145, 216), .Size = New System.Drawing.Size(90, 21), .TabIndex = 9, .MaxLength = 12}
        Me.Label9 = New System.Windows.Forms.Label With {.Name = "Label9", .Location = New System.Drawing.Point(10, 242), .Size = New System.Drawing.Size(130, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight, .Text = "Selling Price:"}
        Me.txtPrice = New System.Windows.Forms.TextBox With {.Name = "txtPrice", .Location = New System.Drawing.Point(145, 242), .Size = New System.Drawing.Size(90, 21), .TabIndex = 10, .MaxLength = 12}
        Me.btnSave = New System.Windows.Forms.Button With {.Name = "btnSave", .Location = New System.Drawing.Point(165, 285), .Size = New System.Drawing.Size(85, 27), .TabIndex = 11, .Text = "&Save"}
        Me.BtnExit = New System.Windows.Forms.Button With {.Name = "BtnExit", .Location = New System.Drawing.Point(305, 285), .Size = New System.Drawing.Size(85, 27), .TabIndex = 12, .Text = "E&xit"}
        Me.SuspendLayout()
        Me.ClientSize = New System.Drawing.Size(560, 330)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.txtPartNo, Me.btnPart, Me.lblDesc, Me.Label2, Me.cmbType, Me.Label3, Me.dtpDateRec, Me.Label4, Me.txtVendor, Me.btnVendor, Me.Label5, Me.txtPONum, Me.Label6, Me.txtPayInv, Me.Label7, Me.txtQty, Me.Label8, Me.txtCost, Me.Label9, Me.txtPrice, Me.btnSave, Me.BtnExit})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "FrmInAdj"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Receive Parts Inventory / Adjustments"
        Me.ResumeLayout(False)
    End Sub
End Class
