Partial Class EditPartCat
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCatCode As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCatDesc As System.Windows.Forms.TextBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label1 = New System.Windows.Forms.Label With {.Name = "Label1", .Location = New System.Drawing.Point(10, 15), .Size = New System.Drawing.Size(120, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight, .Text = "Category Code:"}
        Me.txtCatCode = New System.Windows.Forms.TextBox With {.Name = "txtCatCode", .Location = New System.Drawing.Point(135, 15), .Size = New System.Drawing.Size(200, 21), .TabIndex = 0, .MaxLength = 20, .CharacterCasing = System.Windows.Forms.CharacterCasing.Upper}
        Me.Label2 = New System.Windows.Forms.Label With {.Name = "Label2", .Location = New System.Drawing.Point(10, 41), .Size = New System.Drawing.Size(120, 18), .TextAlign = System.Drawing.ContentAlignment.MiddleRight, .Text = "Description:"}
        Me.txtCatDesc = New System.Windows.Forms.TextBox With {.Name = "txtCatDesc", .Location = New System.Drawing.Point(135, 41), .Size = New System.Drawing.Size(330, 21), .TabIndex = 1, .MaxLength = 40}
        Me.btnSave = New System.Windows.Forms.Button With {.Name = "btnSave", .Location = New System.Drawing.Point(135, 80), .Size = New System.Drawing.Size(85, 27), .TabIndex = 2, .Text = "&Save"}
        Me.btnCancel = New System.Windows.Forms.Button With {.Name = "btnCancel", .Location = New System.Drawing.Point(250, 80), .Size = New System.Drawing.Size(85, 27), .TabIndex = 3, .Text = "&Cancel"}
        Me.SuspendLayout()
        Me.ClientSize = New System.Drawing.Size(480, 120)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.txtCatCode, Me.Label2, Me.txtCatDesc, Me.btnSave, Me.btnCancel})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "EditPartCat"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Parts Category"
        Me.ResumeLayout(False)
    End Sub
End Class
