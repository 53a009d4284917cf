<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PrFaxCover
    Inherits PrLetterH

    Friend WithEvents lblTo As System.Windows.Forms.Label
    Friend WithEvents lblFaxNo As System.Windows.Forms.Label
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents lblPages As System.Windows.Forms.Label
    Friend WithEvents lblRe As System.Windows.Forms.Label
    Friend WithEvents txtTo As System.Windows.Forms.TextBox
    Friend WithEvents txtFaxNo As System.Windows.Forms.TextBox
    Friend WithEvents txtFrom As System.Windows.Forms.TextBox
    Friend WithEvents txtPages As System.Windows.Forms.TextBox
    Friend WithEvents txtRe As System.Windows.Forms.TextBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblTo = New System.Windows.Forms.Label()
        Me.lblFaxNo = New System.Windows.Forms.Label()
        Me.lblFrom = New System.Windows.Forms.Label()
        Me.lblPages = New System.Windows.Forms.Label()
        Me.lblRe = New System.Windows.Forms.Label()
        Me.txtTo = New System.Windows.Forms.TextBox()
        Me.txtFaxNo = New System.Windows.Forms.TextBox()
        Me.txtFrom = New System.Windows.Forms.TextBox()
        Me.txtPages = New System.Windows.Forms.TextBox()
        Me.txtRe = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        Me.lblTo.Location = New System.Drawing.Point(12, 36)
        Me.lblTo.Size = New System.Drawing.Size(60, 19)
        Me.lblTo.Text = "To:"
        Me.txtTo.Location = New System.Drawing.Point(80, 34)
        Me.txtTo.Name = "txtTo"
        Me.txtTo.Size = New System.Drawing.Size(380, 20)
        Me.txtTo.TabIndex = 0
        Me.lblFaxNo.Location = New System.Drawing.Point(480, 36)
        Me.lblFaxNo.Size = New System.Drawing.Size(60, 19)
        Me.lblFaxNo.Text = "Fax #:"
        Me.txtFaxNo.Location = New System.Drawing.Point(550, 34)
        Me.txtFaxNo.Name = "txtFaxNo"
        Me.txtFaxNo.Size = New System.Drawing.Size(200, 20)
        Me.txtFaxNo.TabIndex = 1
        Me.lblFrom.Location = New System.Drawing.Point(12, 62)
        Me.lblFrom.Size = New System.Drawing.Size(60, 19)
        Me.lblFrom.Text = "From:"
        Me.txtFrom.Location = New System.Drawing.Point(80, 60)
        Me.txtFrom.Name = "txtFrom"
        Me.txtFrom.Size = New System.Drawing.Size(380, 20)
        Me.txtFrom.TabIndex = 2
        Me.lblPages.Location = New System.Drawing.Point(480, 62)
        Me.lblPages.Size = New System.Drawing.Size(60, 19)
        Me.lblPages.Text = "Pages:"
        Me.txtPages.Location = New System.Drawing.Point(550, 60)
        Me.txtPages.Name = "txtPages"
        Me.txtPages.Size = New System.Drawing.Size(60, 20)
        Me.txtPages.TabIndex = 3
        Me.lblRe.Location = New System.Drawing.Point(12, 88)
        Me.lblRe.Size = New System.Drawing.Size(60, 19)
        Me.lblRe.Text = "Re:"
        Me.txtRe.Location = New System.Drawing.Point(80, 86)
        Me.txtRe.Name = "txtRe"
        Me.txtRe.Size = New System.Drawing.Size(670, 20)
        Me.txtRe.TabIndex = 4
        Me.RLetter.Location = New System.Drawing.Point(12, 116)
        Me.RLetter.Size = New System.Drawing.Size(927, 452)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTo, Me.txtTo, Me.lblFaxNo, Me.txtFaxNo, Me.lblFrom, Me.txtFrom, Me.lblPages, Me.txtPages, Me.lblRe, Me.txtRe})
        Me.Name = "PrFaxCover"
        Me.Text = "Fax Cover Sheet"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
