''' <summary>Vendors (suppliers, VENDOR), opened from Tables.</summary>
Public Class FrmVendor
    Inherits FrmTable

    Public Sub New()
        MyBase.New("Vendor", SysVar.TVendorTable, "VENDOR_VENDOR", {"VENDOR:20:Vendor Code", "NAME:50:Vendor Name", "CONTACT:30:Contact", "ADDR1:40:Address", "ADDR2:40:Address 2", "CITY:25:City", "PROVINCE:2:Province/State", "POSTALCODE:11:Postal/Zip Code", "PHONE:P:Phone", "FAX:P:Fax", "CELLNO:P:Cell No.", "EMAIL:40:E-Mail", "PSTNO:15:Tax No."}, "SELECT VENDOR, NAME, CONTACT, PHONE, CITY FROM VENDOR ORDER BY VENDOR")
        AddLink(SysVar.TPayableTable, "PAYABLE_VENDOR", "VENDOR", "Payables")
        AddLink(SysVar.TPOTable, "PO_VENDOR", "VENDOR", "Purchase Order")
        AddButton("E&nvelope", "Print the Vendor Address on an Envelope", AddressOf btnEnv_Click)
    End Sub

    Private Sub btnEnv_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If CurKey() = "" Then Exit Sub
        Dim fEnv As New FrmEnv(CurKey(), 0, "VENDOR")
        fEnv.ShowDialog(Me)
        fEnv.Dispose()
    End Sub
End Class
