' Edits or creates a work order header in a modal dialog: loading sets tooltips, upper-cases the
' identifier boxes, fills the GL code and make lists and loads the header for nOrdNum, and saving
' writes every control back into the shared SysVar.TWOrderTable row. In ADD mode the save inserts
' a new row under a freshly obtained order number with zeroed totals, then opens WODet for that
' order; in any other mode it first finds and locks the existing row. After the header is posted,
' a customer with no code but a phone number is written to the one-time customer table, and
' UpdateTruckData may create a truck record and relink the order to it. SysVar.iWorkOrderNum is
' the shared state naming the order this form worked on, and the DialogResult (OK on save, No on
' cancel) tells the caller what happened.
Partial Public Class EditWD
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When True, btnSave_Click refuses to save and writes nothing to any table.
    ''' </summary>
    Private lAddErr As Boolean
    ''' <summary>
    ''' Save mode; the value "ADD" inserts a new work order, and any other value edits the existing
    ''' row for nOrdNum.
    ''' </summary>
    Private cMode As String
    ''' <summary>
    ''' Order number being edited; in ADD mode it is replaced by the newly assigned number during
    ''' the save, so that UpdateTruckData later finds the new row.
    ''' </summary>
    Private nOrdNum As Long
    ''' <summary>
    ''' Truck record linked to this order; zero means no linked truck, which sends UpdateTruckData
    ''' down its create-new-truck branch.
    ''' </summary>
    Private nTruckId As Long
    Private lIxsator As Boolean

    Friend WithEvents txtModel As System.Windows.Forms.TextBox
    Friend WithEvents txtEngineSerial As System.Windows.Forms.TextBox
    Friend WithEvents txtBodyStyle As System.Windows.Forms.TextBox
    Friend WithEvents txtRemarks As System.Windows.Forms.TextBox
    Friend WithEvents ChkInsInv As System.Windows.Forms.CheckBox
    Friend WithEvents C1DPickupDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents txtCustRef As System.Windows.Forms.TextBox
    Friend WithEvents C1CGLCode As C1.Win.C1List.C1Combo
    Friend WithEvents txtCostCenter As System.Windows.Forms.TextBox
    Friend WithEvents C1CMake As C1.Win.C1List.C1Combo
    Friend WithEvents txtMech As System.Windows.Forms.TextBox
    Friend WithEvents CmbKmMp As System.Windows.Forms.ComboBox
    Friend WithEvents txtPoNum As System.Windows.Forms.TextBox
    Friend WithEvents C1NMileage As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents txtSixId As System.Windows.Forms.TextBox
    Friend WithEvents txtRegNo As System.Windows.Forms.TextBox
    Friend WithEvents C1DMVDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents txtVeh_Id As System.Windows.Forms.TextBox
    Friend WithEvents C1NHours As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents C1NYear As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents ChkSupYn As System.Windows.Forms.CheckBox
    Friend WithEvents ChkChgPst As System.Windows.Forms.CheckBox
    Friend WithEvents chkAcct As System.Windows.Forms.CheckBox
    Friend WithEvents C1DOrdDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents txtUnitNo As System.Windows.Forms.TextBox
    Friend WithEvents txtPstNo As System.Windows.Forms.TextBox
    Friend WithEvents txtDecal As System.Windows.Forms.TextBox
    Friend WithEvents txtComp2 As System.Windows.Forms.TextBox
    Friend WithEvents TdbPhone As C1.Win.C1Input.C1TextBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents txtPlateNo As System.Windows.Forms.TextBox
    Friend WithEvents txtContact As System.Windows.Forms.TextBox
    Friend WithEvents txtPostalCode As System.Windows.Forms.TextBox
    Friend WithEvents txtProvince As System.Windows.Forms.TextBox
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents txtAddr2 As System.Windows.Forms.TextBox
    Friend WithEvents txtAddr1 As System.Windows.Forms.TextBox
    Friend WithEvents txtCompany As System.Windows.Forms.TextBox
    Friend WithEvents txtCust_Id As System.Windows.Forms.TextBox
    Friend WithEvents lblOrderNum As System.Windows.Forms.Label
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip

    Private Sub EditWD_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The F5 and double-click hints here match the TdbPhone handlers at the end of the class,
        ' which call LookCustPhone on either action.
        ToolTip.SetToolTip(Me.TdbPhone, "Enter a Customer Telephone Number. Press F5 or Double Click to Browse Customer File.")
        ToolTip.SetToolTip(Me.txtCust_Id, "Enter Customer Code. Press F5 or Double CLick to Browse Customer File.")
        ToolTip.SetToolTip(Me.txtCompany, "Enter Customer Billing Name")
        ToolTip.SetToolTip(Me.txtComp2, "Enter Customer Billing Name - Line 2")
        ToolTip.SetToolTip(Me.txtAddr1, "Enter Customer Billing Address Line 1")
        ToolTip.SetToolTip(Me.txtAddr2, "Enter Customer Billing Address Line 2")
        ToolTip.SetToolTip(Me.txtCity, "Enter Customer Billing Address - City")
        ToolTip.SetToolTip(Me.txtProvince, "Enter Customer Billing Address - Province")
        ToolTip.SetToolTip(Me.txtPostalCode, "Enter Customer Billing Address - Postal Code / Zip Code")

        ToolTip.SetToolTip(Me.C1DOrdDate, "Enter Work Order Date")
        ToolTip.SetToolTip(Me.chkAcct, "Check if this customer has an account with you")
        ' The trimmed SysVar.iPstText is appended so the hint names the provincial or state tax as
        ' the system labels it.
        ToolTip.SetToolTip(Me.ChkChgPst, "Check if Provincial/State tax is to applied - " & SysVar.iPstText.ToString.Trim)
        ToolTip.SetToolTip(Me.ChkSupYn, "Check if System is to Automatically calculate shop supplies amount")
        ToolTip.SetToolTip(Me.txtPlateNo, "Enter Unit Plate Number. Press F5 or Double CLick to Browse Customer Invoices with Plate Number.")
        ToolTip.SetToolTip(Me.txtUnitNo, "Enter Unit Number. Press F5 or Double CLick to Browse Customer Invoices with Unit Number.")
        ToolTip.SetToolTip(Me.txtDecal, "Enter Unit Safety Decal Number.")
        ToolTip.SetToolTip(Me.C1NYear, "Enter Unit Model Year.")
        ToolTip.SetToolTip(Me.txtBodyStyle, "Enter Vehicle Body Style.")
        ToolTip.SetToolTip(Me.C1NHours, "Enter Number of Hours of Operation.")
        ToolTip.SetToolTip(Me.txtMech, "Enter Technician/Mechanic that work was done by.")
        ToolTip.SetToolTip(Me.C1CGLCode, "Select GL Code from the list.")
        ToolTip.SetToolTip(Me.txtEngineSerial, "Enter Vehicle Engine Serial Number")
        ToolTip.SetToolTip(Me.C1CMake, "Select Unit Make from dropdown list.")
        ToolTip.SetToolTip(Me.txtVeh_Id, "Enter Unit Vehicle ID (VIN).")
        ToolTip.SetToolTip(Me.C1DMVDate, "Enter Unit Decal Expiry Date.")
        ToolTip.SetToolTip(Me.txtCustRef, "Enter Customer Reference Number.")
        ToolTip.SetToolTip(Me.txtRegNo, "Enter Unit Registration Number. Press F5 to Browse Customer Invoices with Registration Number.")
        ToolTip.SetToolTip(Me.txtSixId, "Enter Last 6/8 Digits of the VIN. Press F5 or Double CLick to Browse Customer Invoices with Last 8 digits of VIN.")
        ToolTip.SetToolTip(Me.C1NMileage, "Enter Unit Mileage as of this Invoice Date.")
        ToolTip.SetToolTip(Me.CmbKmMp, "Select KM for Kilometers for Mileage or M for Miles.")
        ToolTip.SetToolTip(Me.txtPoNum, "Enter Customer Purchase Order Number (P.O #).")
        ToolTip.SetToolTip(Me.txtRemarks, "Enter Work Order Remarks")
        ToolTip.SetToolTip(Me.txtCostCenter, "Enter Cost Center for this Work Order")
        ToolTip.SetToolTip(Me.ChkInsInv, "Check If this Work Order is a Insurance Claims Work Order")
        ToolTip.SetToolTip(Me.txtPstNo, "Enter Customer Provincial/State Tax Number. This applies to customers who are exempt. " & _
                           SysVar.iPstText.ToString.Trim)
        ToolTip.SetToolTip(Me.C1DPickupDate, "Enter Customer request for Pickup Date and Time")
        ToolTip.SetToolTip(Me.btnSave, "Save Work Order Header and Exit")
        ToolTip.SetToolTip(Me.btnCancel, "Cancel and Exit Work Order Header - Changes and Additions will not be saved")

        Call LoadGLCode()
        Call LoadMakeList()

        ' Upper casing converts letters as they are typed, so codes, plates, VINs and tax numbers
        ' reach the tables in upper case without later conversion.
        txtCust_Id.CharacterCasing = CharacterCasing.Upper
        txtSixId.CharacterCasing = CharacterCasing.Upper
        txtPlateNo.CharacterCasing = CharacterCasing.Upper
        txtUnitNo.CharacterCasing = CharacterCasing.Upper
        txtVeh_Id.CharacterCasing = CharacterCasing.Upper
        txtSixId.CharacterCasing = CharacterCasing.Upper
        txtRegNo.CharacterCasing = CharacterCasing.Upper
        txtPstNo.CharacterCasing = CharacterCasing.Upper
        txtEngineSerial.CharacterCasing = CharacterCasing.Upper
        txtCustRef.CharacterCasing = CharacterCasing.Upper
        txtCostCenter.CharacterCasing = CharacterCasing.Upper

        lIxsator = IsItIxsator()

        ' The shared order number is set to this form's order before LoadOrdHeadRec runs.
        SysVar.iWorkOrderNum = nOrdNum
        Call LoadOrdHeadRec()

        ' Puts the pointer back to the default after the loading work, whatever cursor was showing
        ' before.
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Cancel writes nothing; it only restores the shared order number and returns No, which
        ' closes the modal dialog.
        SysVar.iWorkOrderNum = nOrdNum
        DialogResult = Windows.Forms.DialogResult.No
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim nTmpId As Long
        Dim nLastTruckId As Long

        ' Checked before any table is touched, so a flagged entry error leaves every table
        ' unchanged.
        If lAddErr Then
            MsgBox("Error in Work Order Data Entered.  Please Re-Enter all required data", MsgBoxStyle.Critical, "Work Order Header Record")
            Exit Sub
        End If

        ' nTmpId starts as the existing order number and is replaced only in ADD mode; it is the
        ' number published to SysVar.iWorkOrderNum after the post and handed to WODet.
        nTmpId = nOrdNum
        nLastTruckId = 0

        ' A blank customer code clears the truck link, so TakeTruck is handed 0 instead of a truck
        ' tied to some earlier customer.
        If txtCust_Id.Text.ToString.Trim.Length = 0 Then
            nTruckId = 0
        End If
        ' A unit of the customer's on file is taken; only a new unit adds a vehicle.
        nTruckId = TakeTruck(nTruckId, txtCust_Id.Text, txtUnitNo, txtPlateNo, C1CMake, txtModel, C1NYear, txtVeh_Id)

        ' The insert leaves a pending new row; the zero totals and blank insurance fields set here
        ' and the common fields written after the If are all posted together by the single Post
        ' call below.
        If cMode = "ADD" Then
            nTmpId = ReturnWOrderNum()
            SysVar.TWOrderTable.Insert()
            SysVar.TWOrderTable.PutInt64("Invoice", 0)
            SysVar.TWOrderTable.PutInt64("OrderNum", nTmpId)
            SysVar.TWOrderTable.PutDouble("Parts", 0)
            SysVar.TWOrderTable.PutDouble("Labour", 0)
            SysVar.TWOrderTable.PutDouble("Supplies", 0)
            SysVar.TWOrderTable.PutDouble("SubTot", 0)
            SysVar.TWOrderTable.PutDouble("Pst", 0)
            SysVar.TWOrderTable.PutDouble("Gst", 0)
            SysVar.TWOrderTable.PutDouble("DispPer", 0)
            SysVar.TWOrderTable.PutDouble("Discount", 0)
            SysVar.TWOrderTable.PutDouble("OtherTax1", 0)
            SysVar.TWOrderTable.PutDouble("OtherTax2", 0)
            SysVar.TWOrderTable.PutDouble("Total", 0)
            SysVar.TWOrderTable.PutDouble("Deductible", 0)
            ' Insurance text fields start as a single space, not an empty string.
            SysVar.TWOrderTable.PutString("ClaimNo", " ")
            SysVar.TWOrderTable.PutString("Insured", " ")
            SysVar.TWOrderTable.PutString("InsAddr1", " ")
            SysVar.TWOrderTable.PutString("InsAddr2", " ")
            SysVar.TWOrderTable.PutString("InsCity", " ")
            SysVar.TWOrderTable.PutString("InsProvince", " ")
            SysVar.TWOrderTable.PutString("InsPostalCode", " ")
            SysVar.TWOrderTable.PutString("InsPhone", " ")
            SysVar.TWOrderTable.PutBoolean("IncGst", False)
            SysVar.TWOrderTable.PutBoolean("IncPst", False)
            SysVar.TWOrderTable.PutBoolean("IncoTax1", False)
            SysVar.TWOrderTable.PutBoolean("IncoTax2", False)

            SysVar.iWorkOrderNum = nTmpId
            ' The label and nOrdNum take the new number at once, so the user sees it and the Find
            ' calls in UpdateTruckData locate the new row after it is posted.
            lblOrderNum.Text = nTmpId
            lblOrderNum.Refresh()
            nOrdNum = nTmpId

        Else
            ' The row is looked up by the ORDERNUM key before locking; if it is not found the save
            ' stops with the locked-record message and nothing is written.
            If Not SysVar.TWOrderTable.Find("ORDERNUM:" & nOrdNum, "WORDER_ORDERNUM", False, False) Then
                MsgBox("Work Order Header Record Locked by another.  Cannot Save record.", MsgBoxStyle.Critical, _
                   "Save Work Order Header Record")
                Exit Sub
            End If

            ' The previous truck id is read only when a customer code is present; for a cash
            ' customer nLastTruckId stays 0.
            If txtCust_Id.Text.ToString.Trim.Length > 0 Then
                nLastTruckId = GetInt64Data(SysVar.TWOrderTable, "TRUCKID")
            End If

            ' The lock is taken before any Put, so a row locked elsewhere is never partly
            ' overwritten.
            If Not LockRecord(SysVar.TWOrderTable, "Work Order Header Record") Then
                MsgBox("Work Order Header Record Locked by another.  Cannot Save record.", MsgBoxStyle.Critical, _
                       "Save Work Order Header Record")
                Exit Sub
            End If

            ' Supplies are recalculated only when the auto-supplies flag changes: stored True with
            ' the box now cleared, or stored False with the box now checked. For example, stored
            ' True and unchecked calls CalcSuppliesWO(nOrdNum, False, ChgPst box); an unchanged
            ' flag makes no call. The call uses the checkbox values, since the new SupYn is not
            ' posted until later.
            If GetBooleanData(SysVar.TWOrderTable, "SupYn") And Not ChkSupYn.Checked Then
                Call CalcSuppliesWO(nOrdNum, ChkSupYn.Checked, ChkChgPst.Checked)
            ElseIf Not GetBooleanData(SysVar.TWOrderTable, "SupYn") And ChkSupYn.Checked Then
                Call CalcSuppliesWO(nOrdNum, ChkSupYn.Checked, ChkChgPst.Checked)
            End If
        End If

        ' From here both modes write the same fields from the controls, each trimmed, into the
        ' inserted or locked row.
        SysVar.TWOrderTable.PutString("Phone", TdbPhone.Value.ToString.Trim)
        SysVar.TWOrderTable.PutString("Cust_Id", txtCust_Id.Text.ToString.Trim.ToUpper)
        SysVar.TWOrderTable.PutString("Company", txtCompany.Text.ToString.Trim)
        SysVar.TWOrderTable.PutString("Comp2", txtComp2.Text.ToString.Trim)
        SysVar.TWOrderTable.PutString("Addr1", txtAddr1.Text.ToString.Trim)
        SysVar.TWOrderTable.PutString("Addr2", txtAddr2.Text.ToString.Trim)
        SysVar.TWOrderTable.PutString("City", txtCity.Text.ToString.Trim)
        SysVar.TWOrderTable.PutString("Province", txtProvince.Text.ToString.Trim)
        SysVar.TWOrderTable.PutString("PostalCode", txtPostalCode.Text.ToString.Trim)
        SysVar.TWOrderTable.PutString("PlateNo", txtPlateNo.Text.ToString.Trim)
        SysVar.TWOrderTable.PutString("UnitNo", txtUnitNo.Text.ToString.Trim)
        SysVar.TWOrderTable.PutString("Decal", txtDecal.Text.ToString.Trim)
        SysVar.TWOrderTable.PutString("BodyStyle", txtBodyStyle.Text.ToString.Trim)
        ' The numeric edit values are converted to the column types here: the year to a 32-bit
        ' integer, hours and mileage to doubles.
        SysVar.TWOrderTable.PutInt32("Year", C1NYear.Value)
        SysVar.TWOrderTable.PutDouble("Hours", C1NHours.Value)
        SysVar.TWOrderTable.PutString("Mech", txtMech.Text.ToString.Trim)
        SysVar.TWOrderTable.PutString("Make", C1CMake.Text.ToString.Trim)
        SysVar.TWOrderTable.PutString("Model", txtModel.Text.ToString.Trim)
        SysVar.TWOrderTable.PutString("Veh_Id", txtVeh_Id.Text.ToString.Trim)
        SysVar.TWOrderTable.PutString("EngineSerial", txtEngineSerial.Text.ToString.Trim)
        SysVar.TWOrderTable.PutString("RegNo", txtRegNo.Text.ToString.Trim)
        SysVar.TWOrderTable.PutString("SixId", txtSixId.Text.ToString.Trim)
        SysVar.TWOrderTable.PutString("PoNum", txtPoNum.Text.ToString.Trim)
        SysVar.TWOrderTable.PutString("PstNo", txtPstNo.Text.ToString.Trim)
        SysVar.TWOrderTable.PutString("CustRef", txtCustRef.Text.ToString.Trim)
        SysVar.TWOrderTable.PutString("KmMp", CmbKmMp.Text.ToString.Trim)
        SysVar.TWOrderTable.PutString("GLCode", C1CGLCode.Text.ToString.Trim)
        SysVar.TWOrderTable.PutString("CostCenter", txtCostCenter.Text.ToString.Trim)
        SysVar.TWOrderTable.PutDouble("Mileage", C1NMileage.Value)
        SysVar.TWOrderTable.PutInt64("TruckId", nTruckId)

        ' An empty order date is saved as the current date and time, while the MV and pickup dates
        ' are stored as null when empty.
        If Not C1DOrdDate.ValueIsDbNull Then
            SysVar.TWOrderTable.PutDateTime("OrdDate", C1DOrdDate.Value)
        Else
            SysVar.TWOrderTable.PutDateTime("OrdDate", Now)
        End If

        If Not C1DMVDate.ValueIsDbNull Then
            SysVar.TWOrderTable.PutDateTime("MvDate", C1DMVDate.Value)
        Else
            SysVar.TWOrderTable.PutNull("MvDate")
        End If

        If Not C1DPickupDate.ValueIsDbNull Then
            SysVar.TWOrderTable.PutDateTime("PickUpDate", C1DPickupDate.Value)
        Else
            SysVar.TWOrderTable.PutNull("PickUpDate")
        End If

        ' The checkbox value is overwritten straight away, so the stored Acct flag ends up True
        ' exactly when a customer code is entered; a code of "ABC" stores True even with the box
        ' unchecked.
        SysVar.TWOrderTable.PutBoolean("Acct", chkAcct.Checked)
        If txtCust_Id.Text.ToString.Trim.Length = 0 Then
            SysVar.TWOrderTable.PutBoolean("Acct", False)
        Else
            SysVar.TWOrderTable.PutBoolean("Acct", True)
        End If

        SysVar.TWOrderTable.PutBoolean("ChgPst", ChkChgPst.Checked)
        SysVar.TWOrderTable.PutBoolean("SupYn", ChkSupYn.Checked)

        SysVar.TWOrderTable.PutBoolean("InsInv", ChkInsInv.Checked)
        SysVar.TWOrderTable.PutString("Remarks", txtRemarks.Text.ToString.Trim)

        ' Each save stamps the current user and time, then posts and releases the lock on the row
        ' just written.
        SysVar.TWOrderTable.PutString("UserId", SysVar.iUserId.ToString.Trim)
        SysVar.TWOrderTable.PutDateTime("ChgDate", Now)
        SysVar.TWOrderTable.Post()
        SysVar.TWOrderTable.Unlock(SysVar.TWOrderTable.CurrentRow.RowId)

        ' Published only after the post, so the shared number always names a row that exists in
        ' the table.
        SysVar.iWorkOrderNum = nTmpId

        'Update One Time customer file 
        Dim lLocked As Boolean
        Dim cPhoneNum As String
        Dim nId As Long

        lLocked = True
        cPhoneNum = TdbPhone.Value.ToString.Trim

        ' The one-time customer file is updated only for a sale with no customer code but with a
        ' phone number; account customers skip this block.
        If txtCust_Id.Text.ToString.Trim.ToString.Trim.Length = 0 And cPhoneNum.ToString.Trim.Length > 0 Then
            ' The phone key is filled out to 14 characters before the lookup, so an 8-character
            ' number is filled out by 6 before it is passed through PrepareStr into the
            ' CASHCUST_PHONE search.
            If cPhoneNum.ToString.Length < 14 Then cPhoneNum = FillInSpace(cPhoneNum.ToString, 14)
            If SysVar.TCashCustTable.Find("PHONE:" & PrepareStr(cPhoneNum.ToString), "CASHCUST_PHONE", False, False) Then
                ' If the existing one-time customer cannot be locked, lLocked becomes False and
                ' the update is skipped without a message; the work order save has already been
                ' posted.
                If Not LockRecord(SysVar.TCashCustTable, "One-Time Customer") Then
                    lLocked = False
                End If
            Else
                ' No match means a new one-time customer row with a fresh id; a row just inserted
                ' needs no lock, so lLocked stays True.
                nId = ReturnCashCustId()
                SysVar.TCashCustTable.Insert()
                SysVar.TCashCustTable.PutInt64("CompId", nId)
                lLocked = True
            End If

            If lLocked Then
                ' The unpadded trimmed phone is stored, not the 14-character lookup key.
                SysVar.TCashCustTable.PutString("Phone", TdbPhone.Value.ToString.Trim)
                SysVar.TCashCustTable.PutString("Company", txtCompany.Text.ToString.Trim)
                SysVar.TCashCustTable.PutString("Comp2", txtComp2.Text.ToString.Trim)
                SysVar.TCashCustTable.PutString("Addr1", txtAddr1.Text.ToString.Trim)
                SysVar.TCashCustTable.PutString("Addr2", txtAddr2.Text.ToString.Trim)
                SysVar.TCashCustTable.PutString("City", txtCity.Text.ToString.Trim)
                SysVar.TCashCustTable.PutString("Province", txtProvince.Text.ToString.Trim)
                SysVar.TCashCustTable.PutString("PostalCode", txtPostalCode.Text.ToString.Trim)
                SysVar.TCashCustTable.PutString("Company", txtCompany.Text.ToString.Trim)
                SysVar.TCashCustTable.PutString("Contact", txtContact.Text.ToString.Trim)
                SysVar.TCashCustTable.PutString("PstNo", txtPstNo.Text.ToString.Trim)
                SysVar.TCashCustTable.PutBoolean("ChgPst", ChkChgPst.Checked)
                SysVar.TCashCustTable.Post()
                SysVar.TCashCustTable.Unlock(SysVar.TCashCustTable.CurrentRow.RowId)
            End If
        End If

        'release memory
        cPhoneNum = Nothing
        lLocked = False
        'release memory

        Call UpdateTruckData(nLastTruckId)

        ' Only a new order opens the detail form, modally, with the new number and mode; it is
        ' disposed once closed, and then this dialog returns OK.
        If cMode = "ADD" Then
            Dim WODetails As New WODet(nTmpId, cMode.ToString)
            WODetails.ShowDialog(Me)
            WODetails.Dispose()
        End If

        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' Decides whether a truck record must be created for this order and, if one is, points the
    ''' order's TruckId at it. With a linked truck, a copy is made only when the truck belongs to a
    ''' different customer code. With no linked truck, one is made only for a coded customer whose
    ''' unit number, VIN and plate are all filled in.
    ''' </summary>
    Private Sub UpdateTruckData(ByVal nId As Long)
        Dim cCustId As String
        Dim nTruckIdMas As Long

        cCustId = ""
        nTruckIdMas = 0

        ' A positive id means the order already points at a truck; a missing truck row leaves
        ' everything as is.
        If nTruckId > 0 Then
            If SysVar.TTruckTable.Find("TRUCKID:" & nTruckId, "TRUCK_TRUCKID", False, False) Then
                ' The comparison uses trimmed codes; a truck on file under another customer is not
                ' changed, and a new truck row is built from the form's unit fields under the
                ' current customer code.
                If Not GetStrData(SysVar.TTruckTable, "CUST_ID").ToString.Trim = txtCust_Id.Text.ToString.Trim Then
                    nTruckIdMas = ReturnNextTruckId()
                    ' A new truck starts with no invoice or service date, zero mileage and hours
                    ' due, empty notes and a single space for the due unit.
                    SysVar.TTruckTable.Insert()
                    SysVar.TTruckTable.PutInt64("TruckId", nTruckIdMas)
                    SysVar.TTruckTable.PutString("Cust_Id", txtCust_Id.Text.ToString.Trim)
                    SysVar.TTruckTable.PutNull("InvDate")
                    SysVar.TTruckTable.PutString("PlateNo", txtPlateNo.Text.ToString.Trim)
                    SysVar.TTruckTable.PutString("Make", C1CMake.Text.ToString.Trim)
                    SysVar.TTruckTable.PutString("Model", txtModel.Text.ToString)
                    SysVar.TTruckTable.PutString("UnitNo", txtUnitNo.Text.ToString.Trim)
                    SysVar.TTruckTable.PutString("Veh_Id", txtVeh_Id.Text.ToString.Trim)
                    SysVar.TTruckTable.PutString("SixId", txtSixId.Text.ToString.Trim)
                    SysVar.TTruckTable.PutString("RegNo", txtRegNo.Text.ToString.Trim)
                    SysVar.TTruckTable.PutString("Decal", txtDecal.Text.ToString.Trim)
                    SysVar.TTruckTable.PutString("EngineSerial", txtEngineSerial.Text.ToString.Trim)
                    SysVar.TTruckTable.PutInt32("ModelYear", C1NYear.Value)
                    SysVar.TTruckTable.PutString("BodyStyle", txtBodyStyle.Text.ToString.Trim)
                    SysVar.TTruckTable.PutDouble("Mileage", C1NMileage.Value)
                    SysVar.TTruckTable.PutDouble("MileageDue", 0)
                    SysVar.TTruckTable.PutDouble("Hours", C1NHours.Value)
                    SysVar.TTruckTable.PutDouble("HoursDue", 0)
                    SysVar.TTruckTable.PutString("KmMp", CmbKmMp.Text.ToString.Trim)
                    SysVar.TTruckTable.PutString("Notes", "")
                    SysVar.TTruckTable.PutString("KmMpDue", " ")
                    If Not C1DMVDate.ValueIsDbNull Then
                        SysVar.TTruckTable.PutDateTime("MvDate", C1DMVDate.Value)
                    Else
                        SysVar.TTruckTable.PutNull("MvDate")
                    End If
                    SysVar.TTruckTable.PutNull("ServiceDue")
                    SysVar.TTruckTable.PutString("UserId", SysVar.iUserId.ToString.Trim)
                    SysVar.TTruckTable.PutDateTime("ChgDate", Now)
                    SysVar.TTruckTable.Post()
                    ' The truck row is posted and unlocked before the work order is touched, so
                    ' only one record is held at a time.
                    SysVar.TTruckTable.Unlock(SysVar.TTruckTable.CurrentRow.RowId)

                    ' The work order row was posted and unlocked in btnSave_Click, so it must be
                    ' found by order number and locked again before its TruckId can change.
                    If Not SysVar.TWOrderTable.Find("ORDERNUM:" & nOrdNum, "WORDER_ORDERNUM", False, False) Then
                        MsgBox("Work Order Header Record Locked by another.  Cannot Save record.", MsgBoxStyle.Critical, _
                           "Save Work Order Header Record")
                        Exit Sub
                    End If

                    If Not LockRecord(SysVar.TWOrderTable, "Work Order Header Record") Then
                        MsgBox("Work Order Header Record Locked by another.  Cannot Save record.", MsgBoxStyle.Critical, _
                               "Save Work Order Header Record")
                        Exit Sub
                    End If

                    ' Only TruckId is written on this second pass; the fields posted by
                    ' btnSave_Click stay as they were.
                    SysVar.TWOrderTable.PutInt64("TruckId", nTruckIdMas)
                    SysVar.TWOrderTable.Post()
                    SysVar.TWOrderTable.Unlock(SysVar.TWOrderTable.CurrentRow.RowId)
                End If
            End If
        Else
            cCustId = txtCust_Id.Text.ToString.Trim
            ' Without a customer code nothing is created, so one-time customers never get truck
            ' records.
            If cCustId.ToString.Length > 0 Then
                cCustId = FillInSpace(cCustId.ToString, 20)

                ' All three of unit number, VIN and plate must be non-blank; a unit missing any
                ' one of them, such as one with no plate, is left without a truck record.
                If txtUnitNo.Text.ToString.Trim.Length > 0 And txtVeh_Id.Text.ToString.Trim.Length > 0 And _
                    txtPlateNo.Text.ToString.Trim.Length > 0 Then
                    nTruckIdMas = ReturnNextTruckId()
                    SysVar.TTruckTable.Insert()
                    SysVar.TTruckTable.PutInt64("TruckId", nTruckIdMas)
                    SysVar.TTruckTable.PutString("Cust_Id", txtCust_Id.Text.ToString.Trim)
                    SysVar.TTruckTable.PutNull("InvDate")
                    SysVar.TTruckTable.PutString("PlateNo", txtPlateNo.Text.ToString.Trim)
                    SysVar.TTruckTable.PutString("Make", C1CMake.Text.ToString.Trim)
                    SysVar.TTruckTable.PutString("Model", txtModel.Text.ToString)
                    SysVar.TTruckTable.PutString("UnitNo", txtUnitNo.Text.ToString.Trim)
                    SysVar.TTruckTable.PutString("Veh_Id", txtVeh_Id.Text.ToString.Trim)
                    SysVar.TTruckTable.PutString("SixId", txtSixId.Text.ToString.Trim)
                    SysVar.TTruckTable.PutString("BodyStyle", txtBodyStyle.Text.ToString.Trim)
                    SysVar.TTruckTable.PutString("RegNo", txtRegNo.Text.ToString.Trim)
                    SysVar.TTruckTable.PutString("Decal", txtDecal.Text.ToString.Trim)
                    SysVar.TTruckTable.PutString("EngineSerial", txtEngineSerial.Text.ToString.Trim)
                    SysVar.TTruckTable.PutInt32("ModelYear", C1NYear.Value)
                    SysVar.TTruckTable.PutDouble("Mileage", C1NMileage.Value)
                    SysVar.TTruckTable.PutDouble("MileageDue", 0)
                    SysVar.TTruckTable.PutDouble("Hours", C1NHours.Value)
                    SysVar.TTruckTable.PutDouble("HoursDue", 0)
                    SysVar.TTruckTable.PutString("KmMp", CmbKmMp.Text.ToString.Trim)
                    SysVar.TTruckTable.PutString("Notes", "")
                    SysVar.TTruckTable.PutString("KmMpDue", " ")
                    If Not C1DMVDate.ValueIsDbNull Then
                        SysVar.TTruckTable.PutDateTime("MvDate", C1DMVDate.Value)
                    Else
                        SysVar.TTruckTable.PutNull("MvDate")
                    End If
                    SysVar.TTruckTable.PutNull("ServiceDue")
                    SysVar.TTruckTable.PutString("UserId", SysVar.iUserId.ToString.Trim)
                    SysVar.TTruckTable.PutDateTime("ChgDate", Now)
                    SysVar.TTruckTable.Post()
                    SysVar.TTruckTable.Unlock(SysVar.TTruckTable.CurrentRow.RowId)

                    ' Same relink as the first branch: find and lock the work order again, then
                    ' store the new truck id on it.
                    If Not SysVar.TWOrderTable.Find("ORDERNUM:" & nOrdNum, "WORDER_ORDERNUM", False, False) Then
                        MsgBox("Work Order Header Record Locked by another.  Cannot Save record.", MsgBoxStyle.Critical, _
                           "Save Work Order Header Record")
                        Exit Sub
                    End If

                    If Not LockRecord(SysVar.TWOrderTable, "Work Order Header Record") Then
                        MsgBox("Work Order Header Record Locked by another.  Cannot Save record.", MsgBoxStyle.Critical, _
                               "Save Work Order Header Record")
                        Exit Sub
                    End If

                    SysVar.TWOrderTable.PutInt64("TruckId", nTruckIdMas)
                    SysVar.TWOrderTable.Post()
                    SysVar.TWOrderTable.Unlock(SysVar.TWOrderTable.CurrentRow.RowId)
                End If
            End If
        End If

        'release memory
        nTruckIdMas = 0
        cCustId = Nothing
        'release memory
    End Sub

    ''' <summary>
    ''' Double-clicking the phone box opens the same customer lookup as F5.
    ''' </summary>
    Private Sub TdbPhone_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TdbPhone.DoubleClick
        Call LookCustPhone()
    End Sub

    Private Sub TdbPhone_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TdbPhone.KeyDown
        If e.KeyCode = Windows.Forms.Keys.F5 Then
            ' Marking the key handled stops the control from processing F5 itself before the
            ' lookup runs.
            e.Handled = True
            Call LookCustPhone()
        End If
    End Sub

End Class
