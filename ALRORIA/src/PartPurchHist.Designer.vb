Partial Class PartPurchHist
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblPart As System.Windows.Forms.Label
    Friend WithEvents DbGHist As System.Windows.Forms.DataGridView
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblPart = New System.Windows.Forms.Label With {.Name = "lblPart", .Location = New System.Drawing.Point(10, 10), .Size = New System.Drawing.Size(600, 18), .Text = "", .TextAlign = System.Drawing.ContentAlignment.MiddleLeft}
        Me.DbGHist = New System.Windows.Forms.DataGridView With {.Name = "DbGHist", .Location = New System.Drawing.Point(10, 35), .Size = New System.Drawing.Size(680, 340), .TabIndex = 0, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False, .SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect, .Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, .ReadOnly = True}
        Me.BtnExit = New System.Windows.Forms.Button With {.Name = "BtnExit", .Location = New System.Drawing.Point(300, 385), .Size = New System.Drawing.Size(85, 27), .TabIndex = 1, .Text = "E&xit", .Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left}
        Me.SuspendLayout()
        Me.ClientSize = New System.Drawing.Size(700, 420)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblPart, Me.DbGHist, Me.BtnExit})
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "PartPurchHist"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Part Purchase History"
        Me.ResumeLayout(False)
    End Sub
End Class
