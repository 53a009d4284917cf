''' <summary>
''' Estimate header (ESTIMATE). Mode "ADD" (estNum 0) numbers a new estimate from SYSVALUE.EstNum
''' and leaves it in SysVar.iEstimateNum; "EDIT" changes estimate estNum.
''' </summary>
Public Class EstHead
    Private nEstNum As Long
    Private cMode As String

    Public Sub New(ByVal estNum As Long, ByVal mode As String)
        InitializeComponent()
        nEstNum = estNum
        cMode = mode.ToString.Trim.ToUpper
    End Sub

    Private Sub EstHead_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(txtCust_Id, "Enter Customer Code. Press F5 or Double Click to Browse Customer File.")
        ToolTip.SetToolTip(txtPhone, "Enter a Customer Telephone Number. Press F5 or Double Click to Browse Customer File.")
        ToolTip.SetToolTip(txtCompany, "Enter Customer Billing Name")
        ToolTip.SetToolTip(DtpEstDate, "Enter Estimate Date")
        ToolTip.SetToolTip(ChkSupYn, "Check if System is to Automatically calculate shop supplies amount")
        ToolTip.SetToolTip(btnSave, "Save Estimate Header and Exit")
        ToolTip.SetToolTip(btnCancel, "Cancel and Exit Estimate Header - Changes and Additions will not be saved")
        If SysVar.iPstText.ToString.Trim.Length > 0 Then ChkChgPst.Text = "Charge " & SysVar.iPstText.ToString.Trim
        For Each txt As TextBox In New TextBox() {txtCust_Id, txtProvince, txtPostalCode, txtPstNo, txtUnitNo, txtPlateNo, txtVeh_Id, txtSixId, txtRegNo}
            txt.CharacterCasing = CharacterCasing.Upper
        Next
        CmbKmMp.SelectedIndex = 0
        ChkChgPst.Checked = True
        ChkSupYn.Checked = True
        DtpEstDate.Value = Now.Date
        If cMode = "ADD" OrElse Not SysVar.TEstimateTable.Find("ESTNUM:" & nEstNum, "ESTIMATE_ESTNUM", False, False) Then
            cMode = "ADD"
            lblEstNum.Text = "New Estimate"
        Else
            Dim t As VistaDB.DDA.IVistaDBTable = SysVar.TEstimateTable
            lblEstNum.Text = "Estimate: " & nEstNum
            txtCust_Id.Text = DBFOpen.GetStrData(t, "Cust_Id").ToString.Trim
            txtPhone.Text = DBFOpen.GetStrData(t, "Phone").ToString.Trim
            txtCompany.Text = DBFOpen.GetStrData(t, "Company").ToString.Trim
            txtAddr1.Text = DBFOpen.GetStrData(t, "Addr1").ToString.Trim
            txtAddr2.Text = DBFOpen.GetStrData(t, "Addr2").ToString.Trim
            txtCity.Text = DBFOpen.GetStrData(t, "City").ToString.Trim
            txtProvince.Text = DBFOpen.GetStrData(t, "Province").ToString.Trim
            txtPostalCode.Text = DBFOpen.GetStrData(t, "PostalCode").ToString.Trim
            txtPstNo.Text = DBFOpen.GetStrData(t, "PstNo").ToString.Trim
            txtPoNum.Text = DBFOpen.GetStrData(t, "PoNum").ToString.Trim
            txtClaimNo.Text = DBFOpen.GetStrData(t, "ClaimNo").ToString.Trim
            txtRemarks.Text = DBFOpen.GetStrData(t, "Remarks").ToString.Trim
            txtMake.Text = DBFOpen.GetStrData(t, "Make").ToString.Trim
            txtModel.Text = DBFOpen.GetStrData(t, "Model").ToString.Trim
            txtUnitNo.Text = DBFOpen.GetStrData(t, "UnitNo").ToString.Trim
            txtPlateNo.Text = DBFOpen.GetStrData(t, "PlateNo").ToString.Trim
            txtVeh_Id.Text = DBFOpen.GetStrData(t, "Veh_Id").ToString.Trim
            txtSixId.Text = DBFOpen.GetStrData(t, "SixId").ToString.Trim
            txtRegNo.Text = DBFOpen.GetStrData(t, "RegNo").ToString.Trim
            txtOfficerName.Text = DBFOpen.GetStrData(t, "OfficerName").ToString.Trim
            txtBadgeNo.Text = DBFOpen.GetStrData(t, "BadgeNo").ToString.Trim
            NudYear.Value = System.Math.Max(0, System.Math.Min(2100, DBFOpen.GetInt32Data(t, "Year")))
            NudMileage.Value = System.Math.Max(0, DBFOpen.GetDoubleData(t, "Mileage"))
            If DBFOpen.GetStrData(t, "KmMp").ToString.Trim = "M" Then CmbKmMp.SelectedIndex = 1
            If Not t.Get("EstDate").IsNull Then DtpEstDate.Value = CDate(t.Get("EstDate").Value)
            ChkChgPst.Checked = DBFOpen.GetBooleanData(t, "ChgPst")
            ChkSupYn.Checked = DBFOpen.GetBooleanData(t, "SupYn")
            ChkRoadOfficer.Checked = DBFOpen.GetBooleanData(t, "RoadOfficer")
        End If
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub EstHead_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    ''' <summary>
    ''' Copies name, address and tax number of customer cCust into the screen. False when the code
    ''' is not on file.
    ''' </summary>
    Private Function LoadCust(ByVal cCust As String) As Boolean
        cCust = cCust.ToString.Trim.ToUpper
        If Not SysVar.TCustomerTable.Find("CUST_ID:" & SysFunc.PrepareStr(SysFunc.FillInSpace(cCust, 20)), "CUSTOMER_CUSTID", False, False) Then Return False
        txtCust_Id.Text = cCust
        txtPhone.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Phone").ToString.Trim
        txtCompany.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim
        txtAddr1.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Addr1").ToString.Trim
        txtAddr2.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Addr2").ToString.Trim
        txtCity.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "City").ToString.Trim
        txtProvince.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Province").ToString.Trim
        txtPostalCode.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "PostalCode").ToString.Trim
        txtPstNo.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "PstNo").ToString.Trim
        Return True
    End Function

    Private Sub LookCustomer(ByVal cSeed As String, ByVal cBy As String)
        SysVar.iStrData = " "
        Dim CustFrm As New LookCust(cSeed, cBy)
        If CustFrm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            If cBy = "PHONE" Then
                If SysVar.TCustomerTable.Find("PHONE:" & SysFunc.PrepareStr(SysFunc.FillInSpace(SysVar.iStrData.ToString.Trim, 14)), "CUSTOMER_PHONE", False, False) Then LoadCust(DBFOpen.GetStrData(SysVar.TCustomerTable, "Cust_Id"))
            Else
                LoadCust(SysVar.iStrData)
            End If
        End If
        CustFrm.Dispose()
    End Sub

    Private Sub txtCust_Id_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCust_Id.KeyDown, txtPhone.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            If sender Is txtPhone Then LookCustomer(txtPhone.Text, "PHONE") Else LookCustomer(txtCust_Id.Text, "CUSTID")
        End If
    End Sub

    Private Sub txtCust_Id_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCust_Id.DoubleClick, txtPhone.DoubleClick
        If sender Is txtPhone Then LookCustomer(txtPhone.Text, "PHONE") Else LookCustomer(txtCust_Id.Text, "CUSTID")
    End Sub

    Private Sub txtCust_Id_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCust_Id.Leave
        If txtCust_Id.Text.Trim.Length > 0 And txtCompany.Text.Trim.Length = 0 Then LoadCust(txtCust_Id.Text)
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim t As VistaDB.DDA.IVistaDBTable = SysVar.TEstimateTable
        Dim cCust As String = txtCust_Id.Text.ToString.Trim.ToUpper
        Dim lFleet As Boolean = False
        If txtCompany.Text.Trim.Length = 0 Then
            MsgBox("Please Enter Customer Name.", MsgBoxStyle.Critical, "Estimate Header Record")
            txtCompany.Focus()
            Exit Sub
        End If
        If cCust.Length > 0 Then
            If Not SysVar.TCustomerTable.Find("CUST_ID:" & SysFunc.PrepareStr(SysFunc.FillInSpace(cCust, 20)), "CUSTOMER_CUSTID", False, False) Then
                MsgBox("Customer Code " & cCust & " Not on file.", MsgBoxStyle.Critical, "Estimate Header Record")
                txtCust_Id.Focus()
                Exit Sub
            End If
            lFleet = DBFOpen.GetBooleanData(SysVar.TCustomerTable, "FleetCust")
        End If
        If cMode = "ADD" Then
            ' The next number comes from SYSVALUE.EstNum, never at or below the last estimate.
            Dim nLast As Long = 0
            t.ActiveIndex = "ESTIMATE_ESTNUM"
            t.Last()
            If Not t.EndOfTable And Not t.StartOfTable Then nLast = DBFOpen.GetInt64Data(t, "EstNum")
            SysVar.TSysValueTable.First()
            If Not DBFOpen.LockRecord(SysVar.TSysValueTable, "System Values Record") Then Exit Sub
            nEstNum = System.Math.Max(DBFOpen.GetInt64Data(SysVar.TSysValueTable, "EstNum"), nLast + 1)
            SysVar.TSysValueTable.PutInt64("EstNum", nEstNum + 1)
            SysVar.TSysValueTable.Post()
            SysVar.TSysValueTable.Unlock(SysVar.TSysValueTable.CurrentRow.RowId)
            t.Insert()
            t.PutInt64("EstNum", nEstNum)
            t.PutInt64("Invoice", 0)
            t.PutInt64("TruckId", 0)
            For Each cCol As String In New String() {"Parts", "Labour", "Supplies", "SubTot", "Gst", "Pst", "OtherTax1", "OtherTax2", "Total"}
                t.PutDouble(cCol, 0.0)
            Next
        Else
            If Not t.Find("ESTNUM:" & nEstNum, "ESTIMATE_ESTNUM", False, False) OrElse Not DBFOpen.LockRecord(t, "Estimates Header Record") Then
                MsgBox("Estimate Header Record Locked by another.  Cannot Save record.", MsgBoxStyle.Critical, "Save Estimate Header Record")
                Exit Sub
            End If
        End If
        t.PutString("Cust_Id", cCust)
        t.PutString("Phone", txtPhone.Text.Trim)
        t.PutString("Company", txtCompany.Text.Trim)
        t.PutString("Addr1", txtAddr1.Text.Trim)
        t.PutString("Addr2", txtAddr2.Text.Trim)
        t.PutString("City", txtCity.Text.Trim)
        t.PutString("Province", txtProvince.Text.Trim)
        t.PutString("PostalCode", txtPostalCode.Text.Trim)
        t.PutString("PstNo", txtPstNo.Text.Trim)
        t.PutString("PoNum", txtPoNum.Text.Trim)
        t.PutString("ClaimNo", txtClaimNo.Text.Trim)
        t.PutString("Remarks", txtRemarks.Text.Trim)
        t.PutString("Make", txtMake.Text.Trim)
        t.PutString("Model", txtModel.Text.Trim)
        t.PutString("UnitNo", txtUnitNo.Text.Trim)
        t.PutString("PlateNo", txtPlateNo.Text.Trim)
        t.PutString("Veh_Id", txtVeh_Id.Text.Trim)
        t.PutString("SixId", txtSixId.Text.Trim)
        t.PutString("RegNo", txtRegNo.Text.Trim)
        t.PutString("OfficerName", txtOfficerName.Text.Trim)
        t.PutString("BadgeNo", txtBadgeNo.Text.Trim)
        t.PutString("KmMp", CmbKmMp.Text)
        t.PutInt32("Year", CInt(NudYear.Value))
        t.PutDouble("Mileage", CDbl(NudMileage.Value))
        t.PutDateTime("EstDate", DtpEstDate.Value.Date)
        t.PutBoolean("ChgPst", ChkChgPst.Checked)
        t.PutBoolean("SupYn", ChkSupYn.Checked)
        t.PutBoolean("RoadOfficer", ChkRoadOfficer.Checked)
        t.PutBoolean("FleetCust", lFleet)
        t.Post()
        t.Unlock(t.CurrentRow.RowId)
        ' Supplies and taxes depend on SupYn and ChgPst, so the totals follow the header.
        DocLines.PostDocTots(False, nEstNum)
        SysVar.iEstimateNum = nEstNum
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
