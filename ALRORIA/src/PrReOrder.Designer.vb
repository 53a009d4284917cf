<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PrReOrder
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PrReOrder))
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.btnPreview = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.gbLine = New System.Windows.Forms.GroupBox()
        Me.C1SLight = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.Pdoc = New C1.C1Preview.C1PrintDocument()
        Me.lblVendor1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtVendor1 = New System.Windows.Forms.TextBox()
        Me.lblVendor2 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtVendor2 = New System.Windows.Forms.TextBox()
        Me.lblVendor3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtVendor3 = New System.Windows.Forms.TextBox()
        Me.lblVendor4 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtVendor4 = New System.Windows.Forms.TextBox()
        Me.lblVendor5 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtVendor5 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pdoc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnPrint
        '
        Me.btnPrint.AccessibleDescription = ""
        Me.btnPrint.AccessibleName = ""
        Me.btnPrint.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnPrint.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnPrint.Location = New System.Drawing.Point(339, 214)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(80, 27)
        Me.btnPrint.TabIndex = 6
        Me.btnPrint.Text = "&Print"
        Me.btnPrint.UseVisualStyleBackColor = False
        '
        'lblMsg
        '
        Me.lblMsg.BackColor = System.Drawing.Color.SkyBlue
        Me.lblMsg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMsg.ForeColor = System.Drawing.Color.Red
        Me.lblMsg.Location = New System.Drawing.Point(393, 30)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(280, 22)
        Me.lblMsg.TabIndex = 247
        Me.lblMsg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblMsg.Visible = False
        '
        'btnPreview
        '
        Me.btnPreview.AccessibleDescription = ""
        Me.btnPreview.AccessibleName = ""
        Me.btnPreview.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnPreview.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnPreview.Location = New System.Drawing.Point(137, 214)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(80, 27)
        Me.btnPreview.TabIndex = 5
        Me.btnPreview.Text = "P&review"
        Me.btnPreview.UseVisualStyleBackColor = False
        '
        'btnExit
        '
        Me.btnExit.AccessibleDescription = ""
        Me.btnExit.AccessibleName = ""
        Me.btnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnExit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnExit.Location = New System.Drawing.Point(567, 214)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(80, 27)
        Me.btnExit.TabIndex = 7
        Me.btnExit.Text = "E&xit"
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'gbLine
        '
        Me.gbLine.BackColor = System.Drawing.Color.Gray
        Me.gbLine.Location = New System.Drawing.Point(0, 206)
        Me.gbLine.Name = "gbLine"
        Me.gbLine.Size = New System.Drawing.Size(780, 2)
        Me.gbLine.TabIndex = 243
        Me.gbLine.TabStop = False
        '
        'lblVendor1
        '
        Me.lblVendor1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVendor1.Location = New System.Drawing.Point(347, 71)
        Me.lblVendor1.Name = "lblVendor1"
        Me.lblVendor1.Size = New System.Drawing.Size(424, 19)
        Me.lblVendor1.TabIndex = 250
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.Point(24, 71)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(112, 18)
        Me.Label3.TabIndex = 249
        Me.Label3.Text = "Vendor Code 1:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtVendor1
        '
        Me.txtVendor1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtVendor1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtVendor1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtVendor1.Location = New System.Drawing.Point(137, 71)
        Me.txtVendor1.MaxLength = 20
        Me.txtVendor1.Name = "txtVendor1"
        Me.txtVendor1.Size = New System.Drawing.Size(206, 20)
        Me.txtVendor1.TabIndex = 0
        Me.txtVendor1.Tag = ""
        '
        'lblVendor2
        '
        Me.lblVendor2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVendor2.Location = New System.Drawing.Point(347, 97)
        Me.lblVendor2.Name = "lblVendor2"
        Me.lblVendor2.Size = New System.Drawing.Size(424, 19)
        Me.lblVendor2.TabIndex = 253
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(24, 97)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(112, 18)
        Me.Label2.TabIndex = 252
        Me.Label2.Text = "Vendor Code 2:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtVendor2
        '
        Me.txtVendor2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtVendor2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtVendor2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtVendor2.Location = New System.Drawing.Point(137, 97)
        Me.txtVendor2.MaxLength = 20
        Me.txtVendor2.Name = "txtVendor2"
        Me.txtVendor2.Size = New System.Drawing.Size(206, 20)
        Me.txtVendor2.TabIndex = 1
        Me.txtVendor2.Tag = ""
        '
        'lblVendor3
        '
        Me.lblVendor3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVendor3.Location = New System.Drawing.Point(347, 123)
        Me.lblVendor3.Name = "lblVendor3"
        Me.lblVendor3.Size = New System.Drawing.Size(424, 19)
        Me.lblVendor3.TabIndex = 256
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label5.Location = New System.Drawing.Point(24, 123)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(112, 18)
        Me.Label5.TabIndex = 255
        Me.Label5.Text = "Vendor Code 3:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtVendor3
        '
        Me.txtVendor3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtVendor3.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtVendor3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtVendor3.Location = New System.Drawing.Point(137, 123)
        Me.txtVendor3.MaxLength = 20
        Me.txtVendor3.Name = "txtVendor3"
        Me.txtVendor3.Size = New System.Drawing.Size(206, 20)
        Me.txtVendor3.TabIndex = 2
        Me.txtVendor3.Tag = ""
        '
        'lblVendor4
        '
        Me.lblVendor4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVendor4.Location = New System.Drawing.Point(347, 149)
        Me.lblVendor4.Name = "lblVendor4"
        Me.lblVendor4.Size = New System.Drawing.Size(424, 19)
        Me.lblVendor4.TabIndex = 259
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label7.Location = New System.Drawing.Point(24, 149)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(112, 18)
        Me.Label7.TabIndex = 258
        Me.Label7.Text = "Vendor Code 4:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtVendor4
        '
        Me.txtVendor4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtVendor4.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtVendor4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtVendor4.Location = New System.Drawing.Point(137, 149)
        Me.txtVendor4.MaxLength = 20
        Me.txtVendor4.Name = "txtVendor4"
        Me.txtVendor4.Size = New System.Drawing.Size(206, 20)
        Me.txtVendor4.TabIndex = 3
        Me.txtVendor4.Tag = ""
        '
        'lblVendor5
        '
        Me.lblVendor5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVendor5.Location = New System.Drawing.Point(347, 175)
        Me.lblVendor5.Name = "lblVendor5"
        Me.lblVendor5.Size = New System.Drawing.Size(424, 19)
        Me.lblVendor5.TabIndex = 262
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label9.Location = New System.Drawing.Point(24, 175)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(112, 18)
        Me.Label9.TabIndex = 261
        Me.Label9.Text = "Vendor Code 5:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtVendor5
        '
        Me.txtVendor5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtVendor5.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtVendor5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtVendor5.Location = New System.Drawing.Point(137, 175)
        Me.txtVendor5.MaxLength = 20
        Me.txtVendor5.Name = "txtVendor5"
        Me.txtVendor5.Size = New System.Drawing.Size(206, 20)
        Me.txtVendor5.TabIndex = 4
        Me.txtVendor5.Tag = ""
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.SkyBlue
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(63, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(280, 43)
        Me.Label1.TabIndex = 263
        Me.Label1.Text = "Select last 5 Vendors Parts ordered from. Leave blank for a complete re-order list."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label1.Visible = False
        '
        'C1SLight
        '
        Me.C1SLight.SetAutoResize(Me, True)
        '
        'PrReOrder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(778, 252)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblVendor5)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtVendor5)
        Me.Controls.Add(Me.lblVendor4)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtVendor4)
        Me.Controls.Add(Me.lblVendor3)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtVendor3)
        Me.Controls.Add(Me.lblVendor2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtVendor2)
        Me.Controls.Add(Me.lblVendor1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtVendor1)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.lblMsg)
        Me.Controls.Add(Me.btnPreview)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.gbLine)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PrReOrder"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Print Parts Re-Order List"
        CType(Me.C1SLight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pdoc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents btnPreview As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents Pdoc As C1.C1Preview.C1PrintDocument
    Friend WithEvents lblVendor1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtVendor1 As System.Windows.Forms.TextBox
    Friend WithEvents lblVendor2 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtVendor2 As System.Windows.Forms.TextBox
    Friend WithEvents lblVendor3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtVendor3 As System.Windows.Forms.TextBox
    Friend WithEvents lblVendor4 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtVendor4 As System.Windows.Forms.TextBox
    Friend WithEvents lblVendor5 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtVendor5 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents gbLine As System.Windows.Forms.GroupBox
End Class
