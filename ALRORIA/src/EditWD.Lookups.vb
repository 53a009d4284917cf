Partial Public Class EditWD
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Container for the components the designer creates; it is disposed with the form.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Friend WithEvents Label1, Label2, Label3, Label4, Label5, Label6, Label7, Label8, Label9, Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11, Label12, Label13, Label14, Label15, Label16, Label17, Label18, Label19, Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21, Label22, Label23, Label24, Label25, Label26, Label27, Label28, Label29, Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31, Label38, lblInvoice, lblPstNo, lblPhone, lblFleet, lblStart, lblBal As System.Windows.Forms.Label
    Friend WithEvents GroupBox1, GroupBox2, GroupBox3, GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents btnMake As System.Windows.Forms.Button
    Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider

    ''' <summary>
    ''' mode is "ADD" (ordNum 0), "EDIT" or "VIEW" (nothing can be saved).
    ''' </summary>
    Public Sub New(ByVal ordNum As Long, ByVal mode As String)
        InitializeComponent()
        nOrdNum = ordNum
        ' The mode is trimmed and uppercased once, so every later test compares exactly with
        ' "ADD", "EDIT" or "VIEW".
        cMode = mode.ToString.Trim.ToUpper
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Designer components are released only when disposing, then the base form releases
        ' itself.
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private Sub EditWD_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter moves focus to the next control instead of acting on the form.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub LoadGLCode()
        LoadGLCode(C1CGLCode)
    End Sub

    Friend Shared Sub LoadGLCode(ByVal cmb As C1.Win.C1List.C1Combo)
        ' The list has two columns, code and description, separated by ";" in each item.
        cmb.AddItemTitles("GL CODE;DESCRIPTION")
        ' A blank first row lets the user choose no GL code.
        cmb.AddItem(Space(10) & ";" & Space(40))
        ' This changes the shared table's active index and position, so code relying on its
        ' current record must find it again afterwards.
        SysVar.TGCodeTable.ActiveIndex = "GCODE_GLCODE"
        SysVar.TGCodeTable.First()
        Do While Not SysVar.TGCodeTable.EndOfTable
            cmb.AddItem(DBFOpen.GetStrData(SysVar.TGCodeTable, "GlCode").ToString & ";" & DBFOpen.GetStrData(SysVar.TGCodeTable, "Descript").ToString)
            SysVar.TGCodeTable.Next()
        Loop
    End Sub

    ''' <summary>The button beside Make opens the vehicle makes; the list is read again after.</summary>
    Private Sub btnMake_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMake.Click
        EditMakes(Me, C1CMake)
    End Sub

    ''' <summary>Opens the vehicle makes over owner, then reads cmb's list again and keeps its text.</summary>
    Friend Shared Sub EditMakes(ByVal owner As Form, ByVal cmb As C1.Win.C1List.C1Combo)
        ' The current text is saved first because the list is cleared and rebuilt; putting it back
        ' keeps what the box showed, even if that make is no longer listed.
        Dim cMake As String = cmb.Text
        Dim Mk As New FrmTrMake
        Mk.ShowDialog(owner)
        Mk.Dispose()
        cmb.ClearItems()
        LoadMakeList(cmb)
        cmb.Text = cMake
    End Sub

    Private Sub LoadMakeList()
        LoadMakeList(C1CMake)
    End Sub

    Friend Shared Sub LoadMakeList(ByVal cmb As C1.Win.C1List.C1Combo)
        cmb.AddItemTitles("MAKE")
        ' A 20-space row gives an empty choice. Make names are trimmed, unlike the GL codes, which
        ' keep their padding.
        cmb.AddItem(Space(20))
        SysVar.TTrMakeTable.ActiveIndex = "TRMAKE_MAKE"
        SysVar.TTrMakeTable.First()
        Do While Not SysVar.TTrMakeTable.EndOfTable
            cmb.AddItem(DBFOpen.GetStrData(SysVar.TTrMakeTable, "Make").ToString.Trim)
            SysVar.TTrMakeTable.Next()
        Loop
    End Sub

    ''' <summary>
    ''' The vehicle of a document for customer cCust, linked to vehicle nId (0 none): unless nId is
    ''' the customer's, the customer's vehicle on file with the unit number entered is taken, its
    ''' plate, make, model, year and VIN (as the vehicle look-up lists them) go into the boxes given
    ''' and its TruckId is returned; else nId.
    ''' </summary>
    Friend Shared Function TakeTruck(ByVal nId As Long, ByVal cCust As String, ByVal txtUnit As TextBox, ByVal txtPlate As TextBox, ByVal cmbMake As C1.Win.C1List.C1Combo,
                                     ByVal txtMod As TextBox, ByVal nYear As C1.Win.C1Input.C1NumericEdit, ByVal txtVin As TextBox) As Long
        ' The customer code is trimmed and uppercased before it is compared with the stored code
        ' and padded for the key.
        cCust = cCust.Trim.ToUpper
        ' Without a customer or a unit number there is nothing to look up, and the boxes are left
        ' as they are.
        If cCust.Length = 0 Or txtUnit.Text.Trim.Length = 0 Then Return nId
        ' A vehicle already linked and owned by this customer is kept, so what the user typed in
        ' the boxes is not overwritten.
        If nId > 0 AndAlso SysVar.TTruckTable.Find("TRUCKID:" & nId, "TRUCK_TRUCKID", False, False) AndAlso GetStrData(SysVar.TTruckTable, "Cust_Id").ToString.Trim = cCust Then Return nId
        ' The look-up uses unit number and customer together, padded to 15 and 20, so the same
        ' unit number under another customer does not match.
        If Not SysVar.TTruckTable.Find("UNITNO:" & PrepareStr(FillInSpace(txtUnit.Text.Trim, 15)) & ";CUST_ID:" & PrepareStr(FillInSpace(cCust, 20)), "TRUCK_UNITNO", False, False) Then Return nId
        txtPlate.Text = GetStrData(SysVar.TTruckTable, "PlateNo").ToString.Trim
        cmbMake.Text = GetStrData(SysVar.TTruckTable, "Make").ToString.Trim
        txtMod.Text = GetStrData(SysVar.TTruckTable, "Model").ToString.Trim
        nYear.Value = GetInt32Data(SysVar.TTruckTable, "ModelYear")
        txtVin.Text = GetStrData(SysVar.TTruckTable, "Veh_Id").ToString.Trim
        ' Example: with nId 0, customer "ABC" and unit "12" on file as TruckId 57, the boxes are
        ' filled and 57 is returned; with unit "99" not on file, 0 is returned and the boxes are
        ' unchanged.
        Return GetInt64Data(SysVar.TTruckTable, "TruckId")
    End Function

    ''' <summary>
    ''' Fills the screen from WORDER nOrdNum; in ADD mode clears it to a new order's defaults.
    ''' </summary>
    Private Sub LoadOrdHeadRec()
        Me.Text = IIf(cMode = "ADD", "New Work Order Header", IIf(cMode = "VIEW", "View Work Order Header", "Edit Work Order Header"))
        ' The vehicle link starts at none and is only set from an order that is found.
        nTruckId = 0
        lblFleet.Visible = False
        lblBal.Visible = False
        ' An order number not on file is handled like ADD, so the screen comes up with default
        ' values and the label NEW.
        If cMode = "ADD" OrElse Not SysVar.TWOrderTable.Find("ORDERNUM:" & nOrdNum, "WORDER_ORDERNUM", False, False) Then
            lblOrderNum.Text = "NEW"
            lblInvoice.ResetText()
            ' A new order is dated now. The other dates start null, so their boxes show empty.
            C1DOrdDate.Value = Now
            C1DMVDate.Value = DBNull.Value
            C1DPickupDate.Value = DBNull.Value
            C1NYear.Value = 0
            C1NHours.Value = 0
            C1NMileage.Value = 0
            ' New orders start with KM and with both check boxes ticked.
            CmbKmMp.Text = "KM"
            ChkChgPst.Checked = True
            ChkSupYn.Checked = True
            Exit Sub
        End If
        lblOrderNum.Text = nOrdNum
        ' The invoice label shows only when an invoice number above zero is stored.
        lblInvoice.Text = IIf(GetInt64Data(SysVar.TWOrderTable, "Invoice") > 0, "Invoice: " & GetInt64Data(SysVar.TWOrderTable, "Invoice"), "")
        ' Holds the order's vehicle link, which TakeTruck can later keep or replace.
        nTruckId = GetInt64Data(SysVar.TWOrderTable, "TruckId")
        TdbPhone.Value = GetStrData(SysVar.TWOrderTable, "Phone").ToString.Trim
        txtCust_Id.Text = GetStrData(SysVar.TWOrderTable, "Cust_Id").ToString.Trim
        txtCompany.Text = GetStrData(SysVar.TWOrderTable, "Company").ToString.Trim
        txtComp2.Text = GetStrData(SysVar.TWOrderTable, "Comp2").ToString.Trim
        txtAddr1.Text = GetStrData(SysVar.TWOrderTable, "Addr1").ToString.Trim
        txtAddr2.Text = GetStrData(SysVar.TWOrderTable, "Addr2").ToString.Trim
        txtCity.Text = GetStrData(SysVar.TWOrderTable, "City").ToString.Trim
        txtProvince.Text = GetStrData(SysVar.TWOrderTable, "Province").ToString.Trim
        txtPostalCode.Text = GetStrData(SysVar.TWOrderTable, "PostalCode").ToString.Trim
        txtPlateNo.Text = GetStrData(SysVar.TWOrderTable, "PlateNo").ToString.Trim
        txtUnitNo.Text = GetStrData(SysVar.TWOrderTable, "UnitNo").ToString.Trim
        txtDecal.Text = GetStrData(SysVar.TWOrderTable, "Decal").ToString.Trim
        txtBodyStyle.Text = GetStrData(SysVar.TWOrderTable, "BodyStyle").ToString.Trim
        C1NYear.Value = GetInt32Data(SysVar.TWOrderTable, "Year")
        C1NHours.Value = GetDoubleData(SysVar.TWOrderTable, "Hours")
        txtMech.Text = GetStrData(SysVar.TWOrderTable, "Mech").ToString.Trim
        C1CMake.Text = GetStrData(SysVar.TWOrderTable, "Make").ToString.Trim
        txtModel.Text = GetStrData(SysVar.TWOrderTable, "Model").ToString.Trim
        txtVeh_Id.Text = GetStrData(SysVar.TWOrderTable, "Veh_Id").ToString.Trim
        txtEngineSerial.Text = GetStrData(SysVar.TWOrderTable, "EngineSerial").ToString.Trim
        txtRegNo.Text = GetStrData(SysVar.TWOrderTable, "RegNo").ToString.Trim
        txtSixId.Text = GetStrData(SysVar.TWOrderTable, "SixId").ToString.Trim
        txtPoNum.Text = GetStrData(SysVar.TWOrderTable, "PoNum").ToString.Trim
        txtPstNo.Text = GetStrData(SysVar.TWOrderTable, "PstNo").ToString.Trim
        txtCustRef.Text = GetStrData(SysVar.TWOrderTable, "CustRef").ToString.Trim
        CmbKmMp.Text = GetStrData(SysVar.TWOrderTable, "KmMp").ToString.Trim
        C1CGLCode.Text = GetStrData(SysVar.TWOrderTable, "GLCode").ToString.Trim
        txtCostCenter.Text = GetStrData(SysVar.TWOrderTable, "CostCenter").ToString.Trim
        C1NMileage.Value = GetDoubleData(SysVar.TWOrderTable, "Mileage")
        txtRemarks.Text = GetStrData(SysVar.TWOrderTable, "Remarks").ToString.Trim
        ' Null dates go in as DBNull, so the date boxes show empty rather than a default date.
        C1DOrdDate.Value = IIf(SysVar.TWOrderTable.Get("OrdDate").IsNull, DBNull.Value, SysVar.TWOrderTable.Get("OrdDate").Value)
        C1DMVDate.Value = IIf(SysVar.TWOrderTable.Get("MvDate").IsNull, DBNull.Value, SysVar.TWOrderTable.Get("MvDate").Value)
        C1DPickupDate.Value = IIf(SysVar.TWOrderTable.Get("PickUpDate").IsNull, DBNull.Value, SysVar.TWOrderTable.Get("PickUpDate").Value)
        chkAcct.Checked = GetBooleanData(SysVar.TWOrderTable, "Acct")
        ChkChgPst.Checked = GetBooleanData(SysVar.TWOrderTable, "ChgPst")
        ChkSupYn.Checked = GetBooleanData(SysVar.TWOrderTable, "SupYn")
        ChkInsInv.Checked = GetBooleanData(SysVar.TWOrderTable, "InsInv")
        ' With lFill False only the fleet and balance labels change; the name and address stored
        ' on the order are kept even if the customer record differs.
        Call LoadCustInfo(txtCust_Id.Text, False)
        ' View mode hides Save and disables the make button. Among the form's direct children,
        ' text boxes become read-only and other controls except labels, buttons and group boxes
        ' are disabled.
        If cMode = "VIEW" Then
            btnSave.Visible = False
            btnMake.Enabled = False
            For Each ctl As Control In Me.Controls
                If TypeOf ctl Is TextBox Then
                    CType(ctl, TextBox).ReadOnly = True
                ElseIf Not (TypeOf ctl Is Label Or TypeOf ctl Is Button Or TypeOf ctl Is GroupBox) Then
                    ctl.Enabled = False
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Shows the fleet flag and balance of customer cCust; with lFill the name, address and tax
    ''' settings are copied from the customer record too. Returns False when the code is not on file.
    ''' </summary>
    Private Function LoadCustInfo(ByVal cCust As String, ByVal lFill As Boolean) As Boolean
        ' The labels are hidden first, so a previous customer's fleet flag or balance does not
        ' stay on screen after a blank or unknown code.
        cCust = cCust.ToString.Trim.ToUpper
        lblFleet.Visible = False
        lblBal.Visible = False
        If cCust.Length = 0 Then Return False
        ' The code is padded to 20 to match the customer key; an unknown code returns False with
        ' nothing copied.
        If Not SysVar.TCustomerTable.Find("CUST_ID:" & PrepareStr(FillInSpace(cCust, 20)), "CUSTOMER_CUSTID", False, False) Then Return False
        lblFleet.Visible = GetBooleanData(SysVar.TCustomerTable, "FleetCust")
        lblFleet.Text = "FLEET CUSTOMER"
        ' The balance label appears only for a positive balance: 1234.5 shows as "Total
        ' Outstanding: $1,234.50".
        If GetDoubleData(SysVar.TCustomerTable, "Balance") > 0 Then
            lblBal.Visible = True
            lblBal.Text = "Total Outstanding: " & Format(GetDoubleData(SysVar.TCustomerTable, "Balance"), "$###,###,##0.00")
        End If
        ' Copying replaces the name, address, contact and PST number on screen, and ticks the
        ' account box.
        If lFill Then
            txtCust_Id.Text = cCust
            TdbPhone.Value = GetStrData(SysVar.TCustomerTable, "Phone").ToString.Trim
            txtCompany.Text = GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim
            txtComp2.Text = GetStrData(SysVar.TCustomerTable, "Comp2").ToString.Trim
            txtAddr1.Text = GetStrData(SysVar.TCustomerTable, "Addr1").ToString.Trim
            txtAddr2.Text = GetStrData(SysVar.TCustomerTable, "Addr2").ToString.Trim
            txtCity.Text = GetStrData(SysVar.TCustomerTable, "City").ToString.Trim
            txtProvince.Text = GetStrData(SysVar.TCustomerTable, "Province").ToString.Trim
            txtPostalCode.Text = GetStrData(SysVar.TCustomerTable, "PostalCode").ToString.Trim
            txtContact.Text = GetStrData(SysVar.TCustomerTable, "Contact").ToString.Trim
            txtPstNo.Text = GetStrData(SysVar.TCustomerTable, "PstNo").ToString.Trim
            chkAcct.Checked = True
        End If
        Return True
    End Function

    Private Sub LookCustPhone()
        ' After OK the chosen value is read from SysVar.iStrData, which is reset first so an
        ' earlier value is not reused.
        SysVar.iStrData = " "
        Dim CustFrm As New LookCust(TdbPhone.Value.ToString, "PHONE")
        If CustFrm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            TdbPhone.Value = SysVar.iStrData.ToString.Trim
            ' The phone is padded to 14 to match the phone key. The customer found with it then
            ' fills the screen.
            Dim cPhone As String = FillInSpace(SysVar.iStrData.ToString.Trim, 14)
            If SysVar.TCustomerTable.Find("PHONE:" & PrepareStr(cPhone), "CUSTOMER_PHONE", False, False) Then
                Call LoadCustInfo(GetStrData(SysVar.TCustomerTable, "Cust_Id"), True)
            End If
        End If
        CustFrm.Dispose()
    End Sub

    Private Sub LookCustCode()
        SysVar.iStrData = " "
        Dim CustFrm As New LookCust(txtCust_Id.Text.ToString, "CUSTID")
        ' On OK the chosen code in SysVar.iStrData fills the customer part of the screen.
        If CustFrm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then Call LoadCustInfo(SysVar.iStrData, True)
        CustFrm.Dispose()
    End Sub

    Private Sub txtCust_Id_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCust_Id.DoubleClick
        ' Double-click opens the customer look-up, except in view mode.
        If cMode <> "VIEW" Then Call LookCustCode()
    End Sub

    Private Sub txtCust_Id_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCust_Id.KeyDown
        ' F5 opens the same look-up; marking the key handled keeps it from reaching the box.
        If e.KeyCode = Keys.F5 And cMode <> "VIEW" Then
            e.Handled = True
            Call LookCustCode()
        End If
    End Sub

    Private Sub txtCust_Id_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCust_Id.Leave
        ' There is nothing to check in view mode or for an empty code.
        If cMode = "VIEW" Or txtCust_Id.Text.Trim.Length = 0 Then Exit Sub
        ' Customer details are copied only while the company box is empty, so a loaded or typed
        ' name and address are kept. An unknown code is reported but not cleared.
        If Not LoadCustInfo(txtCust_Id.Text, txtCompany.Text.Trim.Length = 0) Then
            MsgBox("Customer Code Not on file.", MsgBoxStyle.Critical, "Work Order Header Record")
        End If
    End Sub
End Class
