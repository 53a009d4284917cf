Partial Class EstHead
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer
    Friend WithEvents txtCust_Id, txtPhone, txtCompany, txtAddr1, txtAddr2, txtCity, txtProvince, txtPostalCode, txtPstNo, txtRemarks As System.Windows.Forms.TextBox
    Friend WithEvents txtMake, txtModel, txtUnitNo, txtPlateNo, txtVeh_Id, txtSixId, txtRegNo, txtPoNum, txtClaimNo, txtOfficerName, txtBadgeNo As System.Windows.Forms.TextBox
    Friend WithEvents NudYear, NudMileage As System.Windows.Forms.NumericUpDown
    Friend WithEvents CmbKmMp As System.Windows.Forms.ComboBox
    Friend WithEvents DtpEstDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents ChkChgPst, ChkSupYn, ChkRoadOfficer As System.Windows.Forms.CheckBox
    Friend WithEvents lblEstNum As System.Windows.Forms.Label
    Friend WithEvents btnSave, btnCancel As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        Me.lblEstNum = New System.Windows.Forms.Label()
        Me.lblEstNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblEstNum.Location = New System.Drawing.Point(12, 9)
        Me.lblEstNum.Size = New System.Drawing.Size(300, 20)
        Me.Controls.Add(Me.lblEstNum)
        Me.txtCust_Id = AddText("Customer Code:", 0, 0, 20)
        Me.txtPhone = AddText("Telephone #:", 0, 1, 14)
        Me.txtCompany = AddText("Name:", 0, 2, 50)
        Me.txtAddr1 = AddText("Address:", 0, 3, 40)
        Me.txtAddr2 = AddText("", 0, 4, 40)
        Me.txtCity = AddText("City:", 0, 5, 25)
        Me.txtProvince = AddText("Province/State:", 0, 6, 2)
        Me.txtPostalCode = AddText("Postal/Zip Code:", 0, 7, 11)
        Me.txtPstNo = AddText("P.S.T #:", 0, 8, 15)
        Me.txtPoNum = AddText("P.O. #:", 0, 9, 15)
        Me.txtClaimNo = AddText("Claim #:", 0, 10, 15)
        Me.txtRemarks = AddText("Remarks:", 0, 11, 60)
        Me.DtpEstDate = New System.Windows.Forms.DateTimePicker()
        AddCtl("Estimate Date:", Me.DtpEstDate, 1, 0)
        Me.NudYear = New System.Windows.Forms.NumericUpDown()
        Me.NudYear.Maximum = 2100
        AddCtl("Year:", Me.NudYear, 1, 1)
        Me.txtMake = AddText("Make:", 1, 2, 20)
        Me.txtModel = AddText("Model:", 1, 3, 20)
        Me.txtUnitNo = AddText("Unit #:", 1, 4, 15)
        Me.txtPlateNo = AddText("Plate #:", 1, 5, 15)
        Me.txtVeh_Id = AddText("VIN:", 1, 6, 20)
        Me.txtSixId = AddText("Last 6/8 of VIN:", 1, 7, 8)
        Me.txtRegNo = AddText("Registration #:", 1, 8, 15)
        Me.NudMileage = New System.Windows.Forms.NumericUpDown()
        Me.NudMileage.Maximum = 99999999
        AddCtl("Mileage:", Me.NudMileage, 1, 9)
        Me.CmbKmMp = New System.Windows.Forms.ComboBox()
        Me.CmbKmMp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbKmMp.Items.AddRange(New Object() {"KM", "M"})
        AddCtl("KM/Miles:", Me.CmbKmMp, 1, 10)
        Me.txtOfficerName = AddText("Officer Name:", 1, 11, 30)
        Me.txtBadgeNo = AddText("Badge #:", 1, 12, 15)
        Me.ChkChgPst = New System.Windows.Forms.CheckBox()
        Me.ChkChgPst.Text = "Charge PST"
        AddCtl("", Me.ChkChgPst, 0, 12)
        Me.ChkSupYn = New System.Windows.Forms.CheckBox()
        Me.ChkSupYn.Text = "Calculate Shop Supplies"
        AddCtl("", Me.ChkSupYn, 0, 13)
        Me.ChkRoadOfficer = New System.Windows.Forms.CheckBox()
        Me.ChkRoadOfficer.Text = "Road Officer"
        AddCtl("", Me.ChkRoadOfficer, 1, 13)
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnSave.Location = New System.Drawing.Point(556, 430)
        Me.btnSave.Size = New System.Drawing.Size(75, 25)
        Me.btnSave.Text = "&Save"
        Me.btnSave.TabIndex = 100
        Me.Controls.Add(Me.btnSave)
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnCancel.Location = New System.Drawing.Point(637, 430)
        Me.btnCancel.Size = New System.Drawing.Size(75, 25)
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.TabIndex = 101
        Me.Controls.Add(Me.btnCancel)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(724, 465)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EstHead"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Estimate Header"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    ' Places a caption and its control in column nCol (0 or 1), row nRow.
    Private Sub AddCtl(ByVal cCap As String, ByVal ctl As System.Windows.Forms.Control, ByVal nCol As Integer, ByVal nRow As Integer)
        Dim lbl As New System.Windows.Forms.Label()
        lbl.Text = cCap
        lbl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        lbl.Location = New System.Drawing.Point(12 + nCol * 360, 38 + nRow * 28)
        lbl.Size = New System.Drawing.Size(100, 20)
        ctl.Location = New System.Drawing.Point(116 + nCol * 360, 38 + nRow * 28)
        ctl.Size = New System.Drawing.Size(230, 20)
        ctl.TabIndex = nCol * 20 + nRow
        Me.Controls.Add(lbl)
        Me.Controls.Add(ctl)
    End Sub

    Private Function AddText(ByVal cCap As String, ByVal nCol As Integer, ByVal nRow As Integer, ByVal nLen As Integer) As System.Windows.Forms.TextBox
        Dim txt As New System.Windows.Forms.TextBox()
        txt.MaxLength = nLen
        AddCtl(cCap, txt, nCol, nRow)
        Return txt
    End Function
End Class
