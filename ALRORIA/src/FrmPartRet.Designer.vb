Partial Class FrmPartRet
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtpRetDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblRetNum As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtVendor As System.Windows.Forms.TextBox
    Friend WithEvents btnVendor As System.Windows.Forms.Button
    Friend WithEvents lblVendName As System.Windows.Forms.Label
    Friend WithEvents DbGRet As System.Windows.Forms.DataGridView
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label1 = New System.Windows.Forms.Label With {.Name = "Label1", .Location = New System.Drawing.Point(10, 12), .Size = New System.Drawing.Size(90, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight, .Text = "Return Date:"}
        Me.dtpRetDate = New System.Windows.Forms.DateTimePicker With {.Name = "dtpRetDate", .Location = New System.Drawing.Point(105, 12), .Size = New System.Drawing.Size(120, 21), .TabIndex = 0, .Format = System.Windows.Forms.DateTimePickerFormat.Short}
        Me.lblRetNum = New System.Windows.Forms.Label With {.Name = "lblRetNum", .Location = New System.Drawing.Point(300, 12), .Size = New System.Drawing.Size(300, 18), .Text = "", .TextAlign = System.Drawing.ContentAlignment.MiddleLeft}
        Me.Label2 = New System.Windows.Forms.Label With {.Name = "Label2", .Location = New System.Drawing.Point(10, 38), .Size = New System.Drawing.Size(90, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight, .Text = "Vendor:"}
        Me.txtVendor = New System.Windows.Forms.TextBox With {.Name = "txtVendor", .Location = New System.Drawing.Point(105, 38), .Size = New System.Drawing.Size(200, 21), .TabIndex = 1, .MaxLength = 20, .CharacterCasing = System.Windows.Forms.CharacterCasing.Upper}
        Me.btnVendor = New System.Windows.Forms.Button With {.Name = "btnVendor", .Location = New System.Drawing.Point(310, 37), .Size = New System.Drawing.Size(30, 27), .TabIndex = 2, .Text = "..."}
        Me.lblVendName = New System.Windows.Forms.Label With {.Name = "lblVendName", .Location = New System.Drawing.Point(345, 38), .Size = New System.Drawing.Size(280, 18), .Text = "", .TextAlign = System.Drawing.ContentAlignment.MiddleLeft}
        Me.DbGRet = New System.Windows.Forms.DataGridView With {.Name = "DbGRet", .Location = New System.Drawing.Point(10, 70), .Size = New System.Drawing.Size(620, 300), .TabIndex = 3, .Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, .AllowUserToAddRows = True, .AllowUserToDeleteRows = True, .SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect}
        Me.btnSave = New System.Windows.Forms.Button With {.Name = "btnSave", .Location = New System.Drawing.Point(10, 380), .Size = New System.Drawing.Size(85, 27), .TabIndex = 4, .Text = "&Save", .Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left}
        Me.BtnExit = New System.Windows.Forms.Button With {.Name = "BtnExit", .Location = New System.Drawing.Point(110, 380), .Size = New System.Drawing.Size(85, 27), .TabIndex = 5, .Text = "E&xit", .Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left}
        Me.SuspendLayout()
        Me.ClientSize = New System.Drawing.Size(640, 420)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.dtpRetDate, Me.lblRetNum, Me.Label2, Me.txtVendor, Me.btnVendor, Me.lblVendName, Me.DbGRet, Me.btnSave, Me.BtnExit})
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "FrmPartRet"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Parts Returns / Core Returns"
        Me.ResumeLayout(False)
    End Sub
End Class
