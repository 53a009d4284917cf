Partial Class FrmPO
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPONum As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtpPoDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtVendor As System.Windows.Forms.TextBox
    Friend WithEvents btnVendor As System.Windows.Forms.Button
    Friend WithEvents lblVendName As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents DbGPODet As System.Windows.Forms.DataGridView
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label1 = New System.Windows.Forms.Label With {.Name = "Label1", .Location = New System.Drawing.Point(10, 12), .Size = New System.Drawing.Size(90, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight, .Text = "P.O. #:"}
        Me.txtPONum = New System.Windows.Forms.TextBox With {.Name = "txtPONum", .Location = New System.Drawing.Point(105, 12), .Size = New System.Drawing.Size(100, 21), .TabIndex = 0, .MaxLength = 9}
        Me.Label2 = New System.Windows.Forms.Label With {.Name = "Label2", .Location = New System.Drawing.Point(220, 12), .Size = New System.Drawing.Size(90, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight, .Text = "P.O. Date:"}
        Me.dtpPoDate = New System.Windows.Forms.DateTimePicker With {.Name = "dtpPoDate", .Location = New System.Drawing.Point(315, 12), .Size = New System.Drawing.Size(120, 21), .TabIndex = 1, .Format = System.Windows.Forms.DateTimePickerFormat.Short}
        Me.Label3 = New System.Windows.Forms.Label With {.Name = "Label3", .Location = New System.Drawing.Point(10, 38), .Size = New System.Drawing.Size(90, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight, .Text = "Vendor:"}
        Me.txtVendor = New System.Windows.Forms.TextBox With {.Name = "txtVendor", .Location = New System.Drawing.Point(105, 38), .Size = New System.Drawing.Size(200, 21), .TabIndex = 2, .MaxLength = 20, .CharacterCasing = System.Windows.Forms.CharacterCasing.Upper}
        Me.btnVendor = New System.Windows.Forms.Button With {.Name = "btnVendor", .Location = New System.Drawing.Point(310, 37), .Size = New System.Drawing.Size(30, 27), .TabIndex = 3, .Text = "..."}
        Me.lblVendName = New System.Windows.Forms.Label With {.Name = "lblVendName", .Location = New System.Drawing.Point(345, 38), .Size = New System.Drawing.Size(300, 18), .Text = "", .TextAlign = System.Drawing.ContentAlignment.MiddleLeft}
        Me.Label4 = New System.Windows.Forms.Label With {.Name = "Label4", .Location = New System.Drawing.Point(10, 64), .Size = New System.Drawing.Size(90, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight, .Text = "Notes:"}
        Me.txtNotes = New System.Windows.Forms.TextBox With {.Name = "txtNotes", .Location = New System.Drawing.Point(105, 64), .Size = New System.Drawing.Size(640, 21), .TabIndex = 4, .MaxLength = 1000, .Multiline = True, .Height = 48, .AcceptsReturn = False}
        Me.DbGPODet = New System.Windows.Forms.DataGridView With {.Name = "DbGPODet", .Location = New System.Drawing.Point(10, 120), .Size = New System.Drawing.Size(735, 300), .TabIndex = 5, .Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, .AllowUserToAddRows = True, .AllowUserToDeleteRows = True, .SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect}
        Me.lblTotal = New System.Windows.Forms.Label With {.Name = "lblTotal", .Location = New System.Drawing.Point(545, 428), .Size = New System.Drawing.Size(200, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight, .Text = "", .Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right}
        Me.btnNew = New System.Windows.Forms.Button With {.Name = "btnNew", .Location = New System.Drawing.Point(10, 445), .Size = New System.Drawing.Size(85, 27), .TabIndex = 6, .Text = "&New P.O.", .Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left}
        Me.btnSave = New System.Windows.Forms.Button With {.Name = "btnSave", .Location = New System.Drawing.Point(105, 445), .Size = New System.Drawing.Size(85, 27), .TabIndex = 7, .Text = "&Save", .Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left}
        Me.btnPrint = New System.Windows.Forms.Button With {.Name = "btnPrint", .Location = New System.Drawing.Point(200, 445), .Size = New System.Drawing.Size(85, 27), .TabIndex = 8, .Text = "&Print", .Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left}
        Me.BtnExit = New System.Windows.Forms.Button With {.Name = "BtnExit", .Location = New System.Drawing.Point(295, 445), .Size = New System.Drawing.Size(85, 27), .TabIndex = 9, .Text = "E&xit", .Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left}
        Me.SuspendLayout()
        Me.ClientSize = New System.Drawing.Size(760, 480)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.txtPONum, Me.Label2, Me.dtpPoDate, Me.Label3, Me.txtVendor, Me.btnVendor, Me.lblVendName, Me.Label4, Me.txtNotes, Me.DbGPODet, Me.lblTotal, Me.btnNew, Me.btnSave, Me.btnPrint, Me.BtnExit})
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "FrmPO"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Parts Purchase Orders (P.O #)"
        Me.ResumeLayout(False)
    End Sub
End Class
