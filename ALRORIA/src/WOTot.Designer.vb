<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WOTot
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblOtherTax2Text = New System.Windows.Forms.Label()
        Me.lblOtherTax2 = New System.Windows.Forms.Label()
        Me.lblOtherTax1Text = New System.Windows.Forms.Label()
        Me.lblOtherTax1 = New System.Windows.Forms.Label()
        Me.lblPstText = New System.Windows.Forms.Label()
        Me.lblPst = New System.Windows.Forms.Label()
        Me.lblGstText = New System.Windows.Forms.Label()
        Me.lblGst = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.lblSubTot = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.lblDisCount = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.lblSupplies = New System.Windows.Forms.Label()
        Me.lblLabouCap = New System.Windows.Forms.Label()
        Me.lblLabour = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblParts = New System.Windows.Forms.Label()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblOtherTax2Text
        '
        Me.lblOtherTax2Text.BackColor = System.Drawing.Color.Transparent
        Me.lblOtherTax2Text.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOtherTax2Text.Location = New System.Drawing.Point(294, 80)
        Me.lblOtherTax2Text.Name = "lblOtherTax2Text"
        Me.lblOtherTax2Text.Size = New System.Drawing.Size(148, 18)
        Me.lblOtherTax2Text.TabIndex = 434
        Me.lblOtherTax2Text.Text = "Other Tax 2:"
        Me.lblOtherTax2Text.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblOtherTax2
        '
        Me.lblOtherTax2.BackColor = System.Drawing.Color.White
        Me.lblOtherTax2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOtherTax2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOtherTax2.ForeColor = System.Drawing.Color.Black
        Me.lblOtherTax2.Location = New System.Drawing.Point(443, 80)
        Me.lblOtherTax2.Name = "lblOtherTax2"
        Me.lblOtherTax2.Size = New System.Drawing.Size(128, 18)
        Me.lblOtherTax2.TabIndex = 433
        Me.lblOtherTax2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblOtherTax1Text
        '
        Me.lblOtherTax1Text.BackColor = System.Drawing.Color.Transparent
        Me.lblOtherTax1Text.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOtherTax1Text.Location = New System.Drawing.Point(294, 57)
        Me.lblOtherTax1Text.Name = "lblOtherTax1Text"
        Me.lblOtherTax1Text.Size = New System.Drawing.Size(148, 18)
        Me.lblOtherTax1Text.TabIndex = 432
        Me.lblOtherTax1Text.Text = "Other Tax 1:"
        Me.lblOtherTax1Text.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblOtherTax1
        '
        Me.lblOtherTax1.BackColor = System.Drawing.Color.White
        Me.lblOtherTax1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOtherTax1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOtherTax1.ForeColor = System.Drawing.Color.Black
        Me.lblOtherTax1.Location = New System.Drawing.Point(443, 57)
        Me.lblOtherTax1.Name = "lblOtherTax1"
        Me.lblOtherTax1.Size = New System.Drawing.Size(128, 18)
        Me.lblOtherTax1.TabIndex = 431
        Me.lblOtherTax1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPstText
        '
        Me.lblPstText.BackColor = System.Drawing.Color.Transparent
        Me.lblPstText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPstText.Location = New System.Drawing.Point(294, 34)
        Me.lblPstText.Name = "lblPstText"
        Me.lblPstText.Size = New System.Drawing.Size(148, 18)
        Me.lblPstText.TabIndex = 430
        Me.lblPstText.Text = "PST:"
        Me.lblPstText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPst
        '
        Me.lblPst.BackColor = System.Drawing.Color.White
        Me.lblPst.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPst.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPst.ForeColor = System.Drawing.Color.Black
        Me.lblPst.Location = New System.Drawing.Point(443, 34)
        Me.lblPst.Name = "lblPst"
        Me.lblPst.Size = New System.Drawing.Size(128, 18)
        Me.lblPst.TabIndex = 429
        Me.lblPst.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblGstText
        '
        Me.lblGstText.BackColor = System.Drawing.Color.Transparent
        Me.lblGstText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGstText.Location = New System.Drawing.Point(294, 12)
        Me.lblGstText.Name = "lblGstText"
        Me.lblGstText.Size = New System.Drawing.Size(148, 18)
        Me.lblGstText.TabIndex = 428
        Me.lblGstText.Text = "GST:"
        Me.lblGstText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblGst
        '
        Me.lblGst.BackColor = System.Drawing.Color.White
        Me.lblGst.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblGst.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGst.ForeColor = System.Drawing.Color.Black
        Me.lblGst.Location = New System.Drawing.Point(443, 12)
        Me.lblGst.Name = "lblGst"
        Me.lblGst.Size = New System.Drawing.Size(128, 18)
        Me.lblGst.TabIndex = 427
        Me.lblGst.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(29, 114)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(104, 18)
        Me.Label30.TabIndex = 426
        Me.Label30.Text = "Sub-Total:"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSubTot
        '
        Me.lblSubTot.BackColor = System.Drawing.Color.White
        Me.lblSubTot.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSubTot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubTot.ForeColor = System.Drawing.Color.Black
        Me.lblSubTot.Location = New System.Drawing.Point(134, 114)
        Me.lblSubTot.Name = "lblSubTot"
        Me.lblSubTot.Size = New System.Drawing.Size(143, 18)
        Me.lblSubTot.TabIndex = 425
        Me.lblSubTot.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(29, 80)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(104, 18)
        Me.Label29.TabIndex = 424
        Me.Label29.Text = "- Discount $$:"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDisCount
        '
        Me.lblDisCount.BackColor = System.Drawing.Color.White
        Me.lblDisCount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDisCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDisCount.ForeColor = System.Drawing.Color.Red
        Me.lblDisCount.Location = New System.Drawing.Point(134, 80)
        Me.lblDisCount.Name = "lblDisCount"
        Me.lblDisCount.Size = New System.Drawing.Size(143, 18)
        Me.lblDisCount.TabIndex = 423
        Me.lblDisCount.Text = "0.00"
        Me.lblDisCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(29, 57)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(104, 18)
        Me.Label28.TabIndex = 422
        Me.Label28.Text = "Shop Supplies:"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSupplies
        '
        Me.lblSupplies.BackColor = System.Drawing.Color.White
        Me.lblSupplies.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSupplies.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSupplies.ForeColor = System.Drawing.Color.Black
        Me.lblSupplies.Location = New System.Drawing.Point(134, 57)
        Me.lblSupplies.Name = "lblSupplies"
        Me.lblSupplies.Size = New System.Drawing.Size(143, 18)
        Me.lblSupplies.TabIndex = 421
        Me.lblSupplies.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLabouCap
        '
        Me.lblLabouCap.BackColor = System.Drawing.Color.Transparent
        Me.lblLabouCap.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLabouCap.Location = New System.Drawing.Point(29, 34)
        Me.lblLabouCap.Name = "lblLabouCap"
        Me.lblLabouCap.Size = New System.Drawing.Size(104, 18)
        Me.lblLabouCap.TabIndex = 420
        Me.lblLabouCap.Text = "Labour:"
        Me.lblLabouCap.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLabour
        '
        Me.lblLabour.BackColor = System.Drawing.Color.White
        Me.lblLabour.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLabour.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLabour.ForeColor = System.Drawing.Color.Black
        Me.lblLabour.Location = New System.Drawing.Point(134, 34)
        Me.lblLabour.Name = "lblLabour"
        Me.lblLabour.Size = New System.Drawing.Size(143, 18)
        Me.lblLabour.TabIndex = 419
        Me.lblLabour.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(29, 12)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(104, 18)
        Me.Label11.TabIndex = 418
        Me.Label11.Text = "Parts:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblParts
        '
        Me.lblParts.BackColor = System.Drawing.Color.White
        Me.lblParts.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblParts.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblParts.ForeColor = System.Drawing.Color.Black
        Me.lblParts.Location = New System.Drawing.Point(134, 12)
        Me.lblParts.Name = "lblParts"
        Me.lblParts.Size = New System.Drawing.Size(143, 18)
        Me.lblParts.TabIndex = 417
        Me.lblParts.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotal
        '
        Me.lblTotal.BackColor = System.Drawing.Color.PowderBlue
        Me.lblTotal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.ForeColor = System.Drawing.Color.Black
        Me.lblTotal.Location = New System.Drawing.Point(443, 114)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(150, 18)
        Me.lblTotal.TabIndex = 414
        Me.lblTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(294, 114)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(148, 18)
        Me.Label9.TabIndex = 413
        Me.Label9.Text = "Work Order Total:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'WOTot
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(674, 150)
        Me.Controls.Add(Me.lblOtherTax2Text)
        Me.Controls.Add(Me.lblOtherTax2)
        Me.Controls.Add(Me.lblOtherTax1Text)
        Me.Controls.Add(Me.lblOtherTax1)
        Me.Controls.Add(Me.lblPstText)
        Me.Controls.Add(Me.lblPst)
        Me.Controls.Add(Me.lblGstText)
        Me.Controls.Add(Me.lblGst)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.lblSubTot)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.lblDisCount)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.lblSupplies)
        Me.Controls.Add(Me.lblLabouCap)
        Me.Controls.Add(Me.lblLabour)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.lblParts)
        Me.Controls.Add(Me.lblTotal)
        Me.Controls.Add(Me.Label9)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "WOTot"
        Me.Text = "Work Order Totals"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblOtherTax2Text As System.Windows.Forms.Label
    Friend WithEvents lblOtherTax2 As System.Windows.Forms.Label
    Friend WithEvents lblOtherTax1Text As System.Windows.Forms.Label
    Friend WithEvents lblOtherTax1 As System.Windows.Forms.Label
    Friend WithEvents lblPstText As System.Windows.Forms.Label
    Friend WithEvents lblPst As System.Windows.Forms.Label
    Friend WithEvents lblGstText As System.Windows.Forms.Label
    Friend WithEvents lblGst As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents lblSubTot As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents lblDisCount As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents lblSupplies As System.Windows.Forms.Label
    Friend WithEvents lblLabouCap As System.Windows.Forms.Label
    Friend WithEvents lblLabour As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblParts As System.Windows.Forms.Label
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
End Class
