Partial Class PartEdit
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPartNo As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtDescript As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtFactPartNo As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtBarCode As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtCatCode As System.Windows.Forms.TextBox
    Friend WithEvents btnCat As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtVendor As System.Windows.Forms.TextBox
    Friend WithEvents btnVendor As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtMake As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtUnit As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtLocation As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtQty As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtReOrdQty As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtCost As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtPrice As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtPrice2 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtPrice3 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtFleetPrice As System.Windows.Forms.TextBox
    Friend WithEvents ChkActive As System.Windows.Forms.CheckBox
    Friend WithEvents ChkReOrder As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCorePart As System.Windows.Forms.CheckBox
    Friend WithEvents ChkOverrideTax As System.Windows.Forms.CheckBox
    Friend WithEvents ChkChgGst As System.Windows.Forms.CheckBox
    Friend WithEvents ChkChgPst As System.Windows.Forms.CheckBox
    Friend WithEvents ChkChgOtherTax1 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkChgOtherTax2 As System.Windows.Forms.CheckBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label1 = New System.Windows.Forms.Label With {.Name = "Label1", .Location = New System.Drawing.Point(10, 12), .Size = New System.Drawing.Size(120, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight, .Text = "Part Code:"}
        Me.txtPartNo = New System.Windows.Forms.TextBox With {.Name = "txtPartNo", .Location = New System.Drawing.Point(135, 12), .Size = New System.Drawing.Size(200, 21), .TabIndex = 0, .MaxLength = 20, .CharacterCasing = System.Windows.Forms.CharacterCasing.Upper}
        Me.Label2 = New System.Windows.Forms.Label With {.Name = "Label2", .Location = New System.Drawing.Point(10, 38), .Size = New System.Drawing.Size(120, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight, .Text = "Description:"}
        Me.txtDescript = New System.Windows.Forms.TextBox With {.Name = "txtDescript", .Location = New System.Drawing.Point(135, 38), .Size = New System.Drawing.Size(640, 21), .TabIndex = 1, .MaxLength = 200}
        Me.Label3 = New System.Windows.Forms.Label With {.Name = "Label3", .Location = New System.Drawing.Point(10, 64), .Size = New System.Drawing.Size(120, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight, .Text = "Manufacturer Part #:"}
        Me.txtFactPartNo = New System.Windows.Forms.TextBox With {.Name = "txtFactPartNo", .Location = New System.Drawing.Point(135, 64), .Size = New System.Drawing.Size(200, 21), .TabIndex = 2, .MaxLength = 20, .CharacterCasing = System.Windows.Forms.CharacterCasing.Upper}
        Me.Label4 = New System.Windows.Forms.Label With {.Name = "Label4", .Location = New System.Drawing.Point(10, 90), .Size = New System.Drawing.Size(120, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight, .Text = "Barcode:"}
        Me.txtBarCode = New System.Windows.Forms.TextBox With {.Name = "txtBarCode", .Location = New System.Drawing.Point(135, 90), .Size = New System.Drawing.Size(200, 21), .TabIndex = 3, .MaxLength = 25}
        Me.Label5 = New System.Windows.Forms.Label With {.Name = "Label5", .Location = New System.Drawing.Point(10, 116), .Size = New System.Drawing.Size(120, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight, .Text = "Category:"}
        Me.txtCatCode = New System.Windows.Forms.TextBox With {.Name = "txtCatCode", .Location = New System.Drawing.Point(135, 116), .Size = New System.Drawing.Size(200, 21), .TabIndex = 4, .MaxLength = 20, .CharacterCasing = System.Windows.Forms.CharacterCasing.Upper}
        Me.btnCat = New System.Windows.Forms.Button With {.Name = "btnCat", .Location = New System.Drawing.Point(340, 115), .Size = New System.Drawing.Size(30, 27), .TabIndex = 5, .Text = "..."}
        Me.Label6 = New System.Windows.Forms.Label With {.Name = "Label6", .Location = New System.Drawing.Point(10, 142), .Size = New System.Drawing.Size(120, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight, .Text = "Vendor:"}
        Me.txtVendor = New System.Windows.Forms.TextBox With {.Name = "txtVendor", .Location = New System.Drawing.Point(135, 142), .Size = New System.Drawing.Size(200, 21), .TabIndex = 6, .MaxLength = 20, .CharacterCasing = System.Windows.Forms.CharacterCasing.Upper}
        Me.btnVendor = New System.Windows.Forms.Button With {.Name = "btnVendor", .Location = New System.Drawing.Point(340, 141), .Size = New System.Drawing.Size(30, 27), .TabIndex = 7, .Text = "..."}
        Me.Label7 = New System.Windows.Forms.Label With {.Name = "Label7", .Location = New System.Drawing.Point(10, 168), .Size = New System.Drawing.Size(120, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight, .Text = "Make:"}
        Me.txtMake = New System.Windows.Forms.TextBox With {.Name = "txtMake", .Location = New System.Drawing.Point(135, 168), .Size = New System.Drawing.Size(200, 21), .TabIndex = 8, .MaxLength = 30}
        Me.Label8 = New System.Windows.Forms.Label With {.Name = "Label8", .Location = New System.Drawing.Point(10, 194), .Size = New System.Drawing.Size(120, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight, .Text = "Unit:"}
        Me.txtUnit = New System.Windows.Forms.TextBox With {.Name = "txtUnit", .Location = New System.Drawing.Point(135, 194), .Size = New System.Drawing.Size(60, 21), .TabIndex = 9, .MaxLength = 5, .CharacterCasing = System.Windows.Forms.CharacterCasing.Upper}
        Me.Label9 = New System.Windows.Forms.Label With {.Name = "Label9", .Location = New System.Drawing.Point(10, 220), .Size = New System.Drawing.Size(120, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight, .Text = "Location:"}
        Me.txtLocation = New System.Windows.Forms.TextBox With {.Name = "txtLocation", .Location = New System.Drawing.Point(135, 220), .Size = New System.Drawing.Size(200, 21), .TabIndex = 10, .MaxLength = 20}
        Me.Label10 = New System.Windows.Forms.Label With {.Name = "Label10", .Location = New System.Drawing.Point(10, 246), .Size = New System.Drawing.Size(120, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight, .Text = "Quantity on Hand:"}
        Me.txtQty = New System.Windows.Forms.TextBox With {.Name = "txtQty", .Location = New System.Drawing.Point(135, 246), .Size = New System.Drawing.Size(90, 21), .TabIndex = 11, .MaxLength = 10}
        Me.Label11 = New System.Windows.Forms.Label With {.Name = "Label11", .Location = New System.Drawing.Point(10, 272), .Size = New System.Drawing.Size(120, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight, .Text = "Re-Order Quantity:"}
        Me.txtReOrdQty = New System.Windows.Forms.TextBox With {.Name = "txtReOrdQty", .Location = New System.Drawing.Point(135, 272), .Size = New System.Drawing.Size(90, 21), .TabIndex = 12, .MaxLength = 10}
        Me.Label12 = New System.Windows.Forms.Label With {.Name = "Label12", .Location = New System.Drawing.Point(420, 64), .Size = New System.Drawing.Size(120, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight, .Text = "Cost:"}
        Me.txtCost = New System.Windows.Forms.TextBox With {.Name = "txtCost", .Location = New System.Drawing.Point(545, 64), .Size = New System.Drawing.Size(100, 21), .TabIndex = 13, .MaxLength = 12}
        Me.Label13 = New System.Windows.Forms.Label With {.Name = "Label13", .Location = New System.Drawing.Point(420, 90), .Size = New System.Drawing.Size(120, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight, .Text = "Selling Price:"}
        Me.txtPrice = New System.Windows.Forms.TextBox With {.Name = "txtPrice", .Location = New System.Drawing.Point(545, 90), .Size = New System.Drawing.Size(100, 21), .TabIndex = 14, .MaxLength = 12}
        Me.Label14 = New System.Windows.Forms.Label With {.Name = "Label14", .Location = New System.Drawing.Point(420, 116), .Size = New System.Drawing.Size(120, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight, .Text = "Price 2:"}
        Me.txtPrice2 = New System.Windows.Forms.TextBox With {.Name = "txtPrice2", .Location = New System.Drawing.Point(545, 116), .Size = New System.Drawing.Size(100, 21), .TabIndex = 15, .MaxLength = 12}
        Me.Label15 = New System.Windows.Forms.Label With {.Name = "Label15", .Location = New System.Drawing.Point(420, 142), .Size = New System.Drawing.Size(120, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight, .Text = "Price 3:"}
        Me.txtPrice3 = New System.Windows.Forms.TextBox With {.Name = "txtPrice3", .Location = New System.Drawing.Point(545, 142), .Size = New System.Drawing.Size(100, 21), .TabIndex = 16, .MaxLength = 12}
        Me.Label16 = New System.Windows.Forms.Label With {.Name = "Label16", .Location = New System.Drawing.Point(420, 168), .Size = New System.Drawing.Size(120, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight, .Text = "Fleet Price:"}
        Me.txtFleetPrice = New System.Windows.Forms.TextBox With {.Name = "txtFleetPrice", .Location = New System.Drawing.Point(545, 168), .Size = New System.Drawing.Size(100, 21), .TabIndex = 17, .MaxLength = 12}
        Me.ChkActive = New System.Windows.Forms.CheckBox With {.Name = "ChkActive", .Location = New System.Drawing.Point(545, 194), .Size = New System.Drawing.Size(200, 20), .TabIndex = 18, .Text = "Active (Current Item)"}
        Me.ChkReOrder = New System.Windows.Forms.CheckBox With {.Name = "ChkReOrder", .Location = New System.Drawing.Point(545, 216), .Size = New System.Drawing.Size(150, 20), .TabIndex = 19, .Text = "Re-Order"}
        Me.ChkCorePart = New System.Windows.Forms.CheckBox With {.Name = "ChkCorePart", .Location = New System.Drawing.Point(545, 238), .Size = New System.Drawing.Size(200, 20), .TabIndex = 20, .Text = "Core Inventory Part"}
        Me.ChkOverrideTax = New System.Windows.Forms.CheckBox With {.Name = "ChkOverrideTax", .Location = New System.Drawing.Point(545, 260), .Size = New System.Drawing.Size(150, 20), .TabIndex = 21, .Text = "Override Tax"}
        Me.ChkChgGst = New System.Windows.Forms.CheckBox With {.Name = "ChkChgGst", .Location = New System.Drawing.Point(135, 305), .Size = New System.Drawing.Size(120, 20), .TabIndex = 22, .Text = "Charge GST"}
        Me.ChkChgPst = New System.Windows.Forms.CheckBox With {.Name = "ChkChgPst", .Location = New System.Drawing.Point(260, 305), .Size = New System.Drawing.Size(120, 20), .TabIndex = 23, .Text = "Charge PST"}
        Me.ChkChgOtherTax1 = New System.Windows.Forms.CheckBox With {.Name = "ChkChgOtherTax1", .Location = New System.Drawing.Point(385, 305), .Size = New System.Drawing.Size(150, 20), .TabIndex = 24, .Text = "Charge Other Tax 1"}
        Me.ChkChgOtherTax2 = New System.Windows.Forms.CheckBox With {.Name = "ChkChgOtherTax2", .Location = New System.Drawing.Point(540, 305), .Size = New System.Drawing.Size(150, 20), .TabIndex = 25, .Text = "Charge Other Tax 2"}
        Me.btnSave = New System.Windows.Forms.Button With {.Name = "btnSave", .Location = New System.Drawing.Point(285, 350), .Size = New System.Drawing.Size(85, 27), .TabIndex = 26, .Text = "&Save"}
        Me.btnCancel = New System.Windows.Forms.Button With {.Name = "btnCancel", .Location = New System.Drawing.Point(435, 350), .Size = New System.Drawing.Size(85, 27), .TabIndex = 27, .Text = "&Cancel"}
        Me.SuspendLayout()
        Me.ClientSize = New System.Drawing.Size(800, 400)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.txtPartNo, Me.Label2, Me.txtDescript, Me.Label3, Me.txtFactPartNo, Me.Label4, Me.txtBarCode, Me.Label5, Me.txtCatCode, Me.btnCat, Me.Label6, Me.txtVendor, Me.btnVendor, Me.Label7, Me.txtMake, Me.Label8, Me.txtUnit, Me.Label9, Me.txtLocation, Me.Label10, Me.txtQty, Me.Label11, Me.txtReOrdQty, Me.Label12, Me.txtCost, Me.Label13, Me.txtPrice, Me.Label14, Me.txtPrice2, Me.Label15, Me.txtPrice3, Me.Label16, Me.txtFleetPrice, Me.ChkActive, Me.ChkReOrder, Me.ChkCorePart, Me.ChkOverrideTax, Me.ChkChgGst, Me.ChkChgPst, Me.ChkChgOtherTax1, Me.ChkChgOtherTax2, Me.btnSave, Me.btnCancel})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "PartEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Parts Inventory Record"
        Me.ResumeLayout(False)
    End Sub
End Class
