Partial Class FrmPVOpen
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents DbGOpen As System.Windows.Forms.DataGridView
    Friend WithEvents lblSel As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtpInvDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtpDueDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtApCode As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtGst As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtPst As System.Windows.Forms.TextBox
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents btnPost As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.DbGOpen = New System.Windows.Forms.DataGridView With {.Name = "DbGOpen", .Location = New System.Drawing.Point(10, 10), .Size = New System.Drawing.Size(400, 340), .TabIndex = 0, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False, .SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect, .Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, .ReadOnly = True}
        Me.lblSel = New System.Windows.Forms.Label With {.Name = "lblSel", .Location = New System.Drawing.Point(420, 10), .Size = New System.Drawing.Size(330, 36), .Text = "", .TextAlign = System.Drawing.ContentAlignment.MiddleLeft}
        Me.Label1 = New System.Windows.Forms.Label With {.Name = "Label1", .Location = New System.Drawing.Point(420, 52), .Size = New System.Drawing.Size(95, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight, .Text = "Invoice Date:"}
        Me.dtpInvDate = New System.Windows.Forms.DateTimePicker With {.Name = "dtpInvDate", .Location = New System.Drawing.Point(520, 52), .Size = New System.Drawing.Size(120, 21), .TabIndex = 1, .Format = System.Windows.Forms.DateTimePickerFormat.Short}
        Me.Label2 = New System.Windows.Forms.Label With {.Name = "Label2", .Location = New System.Drawing.Point(420, 78), .Size = New System.Drawing.Size(95, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight, .Text = "Due Date:"}
        Me.dtpDueDate = New System.Windows.Forms.DateTimePicker With {.Name = "dtpDueDate", .Location = New System.Drawing.Point(520, 78), .Size = New System.Drawing.Size(120, 21), .TabIndex = 2, .Format = System.Windows.Forms.DateTimePickerFormat.Short}
        Me.Label3 = New System.Windows.Forms.Label With {.Name = "Label3", .Location = New System.Drawing.Point(420, 104), .Size = New System.Drawing.Size(95, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight, .Text = "Payable Type:"}
        Me.txtApCode = New System.Windows.Forms.TextBox With {.Name = "txtApCode", .Location = New System.Drawing.Point(520, 104), .Size = New System.Drawing.Size(160, 21), .TabIndex = 3, .MaxLength = 20, .CharacterCasing = System.Windows.Forms.CharacterCasing.Upper}
        Me.Label4 = New System.Windows.Forms.Label With {.Name = "Label4", .Location = New System.Drawing.Point(420, 130), .Size = New System.Drawing.Size(95, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight, .Text = "GST:"}
        Me.txtGst = New System.Windows.Forms.TextBox With {.Name = "txtGst", .Location = New System.Drawing.Point(520, 130), .Size = New System.Drawing.Size(90, 21), .TabIndex = 4, .MaxLength = 12}
        Me.Label5 = New System.Windows.Forms.Label With {.Name = "Label5", .Location = New System.Drawing.Point(420, 156), .Size = New System.Drawing.Size(95, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight, .Text = "PST:"}
        Me.txtPst = New System.Windows.Forms.TextBox With {.Name = "txtPst", .Location = New System.Drawing.Point(520, 156), .Size = New System.Drawing.Size(90, 21), .TabIndex = 5, .MaxLength = 12}
        Me.lblTotal = New System.Windows.Forms.Label With {.Name = "lblTotal", .Location = New System.Drawing.Point(420, 186), .Size = New System.Drawing.Size(330, 18), .Text = "", .TextAlign = System.Drawing.ContentAlignment.MiddleLeft}
        Me.btnPost = New System.Windows.Forms.Button With {.Name = "btnPost", .Location = New System.Drawing.Point(520, 215), .Size = New System.Drawing.Size(130, 27), .TabIndex = 6, .Text = "&Post to Payables"}
        Me.BtnExit = New System.Windows.Forms.Button With {.Name = "BtnExit", .Location = New System.Drawing.Point(10, 360), .Size = New System.Drawing.Size(85, 27), .TabIndex = 7, .Text = "E&xit", .Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left}
        Me.SuspendLayout()
        Me.ClientSize = New System.Drawing.Size(760, 400)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.DbGOpen, Me.lblSel, Me.Label1, Me.dtpInvDate, Me.Label2, Me.dtpDueDate, Me.Label3, Me.txtApCode, Me.Label4, Me.txtGst, Me.Label5, Me.txtPst, Me.lblTotal, Me.btnPost, Me.BtnExit})
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "FrmPVOpen"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Vendor Open Invoices from Parts Received"
        Me.ResumeLayout(False)
    End Sub
End Class
