Partial Class CoreAdj
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblPart As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtpAdjDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtVendor As System.Windows.Forms.TextBox
    Friend WithEvents btnVendor As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtQty As System.Windows.Forms.TextBox
    Friend WithEvents DbGCore As System.Windows.Forms.DataGridView
    Friend WithEvents lblOut As System.Windows.Forms.Label
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnReturned As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblPart = New System.Windows.Forms.Label With {.Name = "lblPart", .Location = New System.Drawing.Point(10, 10), .Size = New System.Drawing.Size(600, 18), .Text = "", .TextAlign = System.Drawing.ContentAlignment.MiddleLeft}
        Me.Label1 = New System.Windows.Forms.Label With {.Name = "Label1", .Location = New System.Drawing.Point(10, 36), .Size = New System.Drawing.Size(60, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight, .Text = "Date:"}
        Me.dtpAdjDate = New System.Windows.Forms.DateTimePicker With {.Name = "dtpAdjDate", .Location = New System.Drawing.Point(75, 36), .Size = New System.Drawing.Size(120, 21), .TabIndex = 0, .Format = System.Windows.Forms.DateTimePickerFormat.Short}
        Me.Label2 = New System.Windows.Forms.Label With {.Name = "Label2", .Location = New System.Drawing.Point(200, 36), .Size = New System.Drawing.Size(60, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight, .Text = "Vendor:"}
        Me.txtVendor = New System.Windows.Forms.TextBox With {.Name = "txtVendor", .Location = New System.Drawing.Point(265, 36), .Size = New System.Drawing.Size(160, 21), .TabIndex = 1, .MaxLength = 20, .CharacterCasing = System.Windows.Forms.CharacterCasing.Upper}
        Me.btnVendor = New System.Windows.Forms.Button With {.Name = "btnVendor", .Location = New System.Drawing.Point(430, 35), .Size = New System.Drawing.Size(30, 27), .TabIndex = 2, .Text = "..."}
        Me.Label3 = New System.Windows.Forms.Label With {.Name = "Label3", .Location = New System.Drawing.Point(465, 36), .Size = New System.Drawing.Size(50, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight, .Text = "Cores:"}
        Me.txtQty = New System.Windows.Forms.TextBox With {.Name = "txtQty", .Location = New System.Drawing.Point(520, 36), .Size = New System.Drawing.Size(50, 21), .TabIndex = 3, .MaxLength = 5}
        Me.DbGCore = New System.Windows.Forms.DataGridView With {.Name = "DbGCore", .Location = New System.Drawing.Point(10, 68), .Size = New System.Drawing.Size(620, 290), .TabIndex = 4, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False, .SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect, .Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, .ReadOnly = True}
        Me.lblOut = New System.Windows.Forms.Label With {.Name = "lblOut", .Location = New System.Drawing.Point(400, 364), .Size = New System.Drawing.Size(230, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight, .Text = "", .Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right}
        Me.btnAdd = New System.Windows.Forms.Button With {.Name = "btnAdd", .Location = New System.Drawing.Point(10, 390), .Size = New System.Drawing.Size(110, 27), .TabIndex = 5, .Text = "&Add Cores", .Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left}
        Me.btnReturned = New System.Windows.Forms.Button With {.Name = "btnReturned", .Location = New System.Drawing.Point(130, 390), .Size = New System.Drawing.Size(110, 27), .TabIndex = 6, .Text = "Core &Returned", .Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left}
        Me.BtnExit = New System.Windows.Forms.Button With {.Name = "BtnExit", .Location = New System.Drawing.Point(250, 390), .Size = New System.Drawing.Size(85, 27), .TabIndex = 7, .Text = "E&xit", .Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left}
        Me.SuspendLayout()
        Me.ClientSize = New System.Drawing.Size(640, 430)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblPart, Me.Label1, Me.dtpAdjDate, Me.Label2, Me.txtVendor, Me.btnVendor, Me.Label3, Me.txtQty, Me.DbGCore, Me.lblOut, Me.btnAdd, Me.btnReturned, Me.BtnExit})
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "CoreAdj"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Parts Core Inventory Adjustments"
        Me.ResumeLayout(False)
    End Sub
End Class
