Partial Class FrmPartList
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblHelp As System.Windows.Forms.Label
    Friend WithEvents DbGParts As System.Windows.Forms.DataGridView
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblHelp = New System.Windows.Forms.Label With {.Name = "lblHelp", .Location = New System.Drawing.Point(10, 8), .Size = New System.Drawing.Size(790, 18), .Text = "", .TextAlign = System.Drawing.ContentAlignment.MiddleLeft}
        Me.DbGParts = New System.Windows.Forms.DataGridView With {.Name = "DbGParts", .Location = New System.Drawing.Point(10, 30), .Size = New System.Drawing.Size(800, 420), .TabIndex = 0, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False, .SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect, .Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right}
        Me.btnSave = New System.Windows.Forms.Button With {.Name = "btnSave", .Location = New System.Drawing.Point(10, 462), .Size = New System.Drawing.Size(85, 27), .TabIndex = 1, .Text = "&Save", .Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left}
        Me.BtnExit = New System.Windows.Forms.Button With {.Name = "BtnExit", .Location = New System.Drawing.Point(110, 462), .Size = New System.Drawing.Size(85, 27), .TabIndex = 2, .Text = "E&xit", .Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left}
        Me.SuspendLayout()
        Me.ClientSize = New System.Drawing.Size(820, 500)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblHelp, Me.DbGParts, Me.btnSave, Me.BtnExit})
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "FrmPartList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Parts Inventory List"
        Me.ResumeLayout(False)
    End Sub
End Class
