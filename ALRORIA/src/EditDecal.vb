''' <summary>
''' Adds or edits a decal (DECINV) for FrmDecInvent: assigning it at an inspection to a customer's
''' vehicle, which then carries the decal and its expiry (TRUCK Decal, MvDate). The saved decal
''' goes back in SysVar.iRetVal.
''' </summary>
Public Class EditDecal
    Inherits EditTable

    Public Sub New(ByVal cDecal As String, ByVal cMode As String)
        ' DECAL comes first, so aCtl(0) used in SaveMore is the decal number box.
        MyBase.New("Decal", SysVar.TDecInvTable, "DECINV_DECAL", {"DECAL:15:Decal No.", "CUST_ID:20:Customer Code (F5)", "UNITNO:15:Unit No.", "PLATENO:15:Plate No.", "VEH_ID:20:Serial No. (VIN)", "REGNO:15:Registration No.", "MODEL:20:Model", "INSDATE:D:Inspection Date", "MVDATE:D:Expiry Date", "EMP_ID:20:Mechanic (Employee Id)", "INVOICE:L:Invoice No.", "CONFIRMATION:20:Confirmation No.", "ORDERNUM:20:Order No."}, cDecal, cMode)
    End Sub

    Private Sub EditDecal_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ToolTip.SetToolTip(Ctl("CUST_ID"), "Enter Customer Code - Press F5 or Double Click to Search / Browse Customer File")
        ToolTip.SetToolTip(Ctl("UNITNO"), "Enter the Customer's Unit No. to fill in the Vehicle")
        AddHandler Ctl("CUST_ID").KeyDown, AddressOf Cust_KeyDown
        AddHandler Ctl("CUST_ID").DoubleClick, AddressOf Cust_DoubleClick
        ' Leaving the unit box fills in the vehicle fields from the truck on file.
        AddHandler Ctl("UNITNO").Validating, AddressOf Unit_Validating
        CType(Ctl("CUST_ID"), TextBox).CharacterCasing = CharacterCasing.Upper
        CType(Ctl("UNITNO"), TextBox).CharacterCasing = CharacterCasing.Upper
    End Sub

    Private Sub Cust_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The lookup writes its pick to iStrData; it is reset first, and on Cancel the box keeps
        ' its text.
        SysVar.iStrData = " "
        Dim GetSearch As New LookCust(Ctl("CUST_ID").Text, "CUSTID")
        If GetSearch.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then Ctl("CUST_ID").Text = SysVar.iStrData.ToString.Trim
        GetSearch.Dispose()
    End Sub

    Private Sub Cust_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.F5 Then
            ' Marked handled so F5 goes no further once the lookup opens.
            e.Handled = True
            Cust_DoubleClick(sender, e)
        End If
    End Sub

    ''' <summary>Finds the vehicle of the customer by unit number; False when it is not on file.</summary>
    Private Function FindTruck() As Boolean
        Dim cCust As String = Ctl("CUST_ID").Text.Trim.ToUpper
        Dim cUnit As String = Ctl("UNITNO").Text.Trim.ToUpper
        ' Both codes are needed, so a unit without a customer never matches.
        If cCust.Length = 0 Or cUnit.Length = 0 Then Return False
        ' The key pairs the unit (padded to 15) with the customer (padded to 20); the same unit
        ' under another customer does not match.
        Return SysVar.TTruckTable.Find("UNITNO:" & SysFunc.PrepareStr(SysFunc.FillInSpace(cUnit, 15)) & ";CUST_ID:" & SysFunc.PrepareStr(SysFunc.FillInSpace(cCust, 20)), "TRUCK_UNITNO", False, False)
    End Function

    Private Sub Unit_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        ' If no truck matches, the typed vehicle fields stay as they are and focus still moves on.
        If FindTruck() Then
            Ctl("PLATENO").Text = DBFOpen.GetStrData(SysVar.TTruckTable, "PlateNo").Trim
            Ctl("VEH_ID").Text = DBFOpen.GetStrData(SysVar.TTruckTable, "Veh_Id").Trim
            Ctl("REGNO").Text = DBFOpen.GetStrData(SysVar.TTruckTable, "RegNo").Trim
            Ctl("MODEL").Text = DBFOpen.GetStrData(SysVar.TTruckTable, "Model").Trim
        End If
    End Sub

    Protected Overrides Function CheckRec() As Boolean
        Dim cCust As String = Ctl("CUST_ID").Text.Trim.ToUpper
        ' A blank customer code is allowed; only a code that is given must be on file.
        If cCust.Length > 0 AndAlso Not SysVar.TCustomerTable.Find("CUST_ID:" & SysFunc.PrepareStr(SysFunc.FillInSpace(cCust, 20)), "CUSTOMER_CUSTID", False, False) Then
            MsgBox("Customer Code NOT on File.", MsgBoxStyle.Critical, "Customer Code Validation")
            Return False
        End If
        ' The unit is checked only when both the unit and the customer are given.
        If Ctl("UNITNO").Text.Trim.Length > 0 And cCust.Length > 0 AndAlso Not FindTruck() Then
            MsgBox("Unit No. NOT on File for this Customer.", MsgBoxStyle.Critical, "Unit No. Validation")
            Return False
        End If
        Return True
    End Function

    Protected Overrides Sub SaveMore()
        ' With no matching truck, the decal is saved without a vehicle link and no truck changes.
        If FindTruck() Then
            ' The decal row takes the truck id before the truck is locked, so it is linked even
            ' when the lock fails.
            tTable.PutInt64("TRUCKID", DBFOpen.GetInt64Data(SysVar.TTruckTable, "TruckId"))
            If DBFOpen.LockRecord(SysVar.TTruckTable, "Vehicle Record") Then
                ' A new decal takes the number typed in its box; an edited one keeps its original
                ' key.
                SysVar.TTruckTable.PutString("Decal", If(lNew, aCtl(0).Text, cKey).Trim.ToUpper)
                ' An unchecked expiry date leaves the truck's MvDate as it was.
                If CType(Ctl("MVDATE"), DateTimePicker).Checked Then SysVar.TTruckTable.PutDateTime("MvDate", CType(Ctl("MVDATE"), DateTimePicker).Value.Date)
                SysVar.TTruckTable.Post()
                SysVar.TTruckTable.Unlock(SysVar.TTruckTable.CurrentRow.RowId)
            End If
        End If
    End Sub
End Class
