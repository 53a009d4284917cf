''' <summary>Vehicles (TRUCK) of one customer, opened from FrmCust and CustEdit; lView lists them only.</summary>
Public Class FrmTruck
    Inherits FrmTable

    Public Sub New(ByVal cCust As String, ByVal lView As Boolean)
        MyBase.New("Vehicle", SysVar.TTruckTable, "TRUCK_TRUCKID", {"TRUCKID:L:Vehicle Id", "UNITNO:15:Unit No.", "PLATENO:15:Plate No.", "MAKE:20:Make", "MODEL:20:Model", "MODELYEAR:I:Year", "VEH_ID:20:Serial No. (VIN)", "REGNO:15:Registration No.", "SIXID:8:Six Id", "BODYSTYLE:20:Body Style", "ENGINESERIAL:20:Engine Serial", "DECAL:15:Decal", "MVDATE:D:Inspection Date", "MILEAGE:M:Mileage", "KMMP:2:KM/MI", "NOTES:T:Notes"}, "SELECT TRUCKID, UNITNO, PLATENO, MAKE, MODEL, MODELYEAR, VEH_ID FROM TRUCK WHERE CUST_ID = @P ORDER BY UNITNO")
        SetParent("CUST_ID", cCust)
        nRight = SysVar.CUSTOMER_MAINTENANCE
        AddLink(SysVar.TInvoiceTable, "INVOICE_TRUCKID", "TRUCKID", "Invoice")
        btnAdd.Visible = Not lView : btnEdit.Visible = Not lView : btnDel.Visible = Not lView
    End Sub

    Protected Overrides Function NewEditor(ByVal cKey As String, ByVal cMode As String) As EditTable
        Return New EditTruck(cTitle, cFields, cKey, cMode)
    End Function

    Private Class EditTruck
        Inherits EditTable

        Public Sub New(ByVal cT As String, ByVal cFlds() As String, ByVal cKey As String, ByVal cMode As String)
            MyBase.New(cT, SysVar.TTruckTable, "TRUCK_TRUCKID", cFlds, cKey, cMode)
        End Sub

        Protected Overrides Function NewKey() As String
            Return ReturnNextTruckId().ToString
        End Function

        Protected Overrides Sub SaveMore()
            If lNew Then tTable.PutNull("InvDate")
            tTable.PutString("UserId", SysVar.iUserId.ToString.Trim)
            tTable.PutDateTime("ChgDate", Now)
        End Sub
    End Class
End Class
