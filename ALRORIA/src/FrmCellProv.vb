''' <summary>Cellular providers (CELLPROV) and their e-mail to SMS gateways, opened from Tables.</summary>
Public Class FrmCellProv
    Inherits FrmTable

    Public Sub New()
        MyBase.New("Cellular Provider", SysVar.TCellProvTable, "CELLPROV_CELLPROVIDER", {"CELLPROVIDER:20:Cellular Provider", "COMPANY:50:Company Name", "ATSMTP:40:SMS Gateway (@...)"}, "SELECT CELLPROVIDER, COMPANY, ATSMTP FROM CELLPROV ORDER BY CELLPROVIDER")
        AddLink(SysVar.TCustomerTable, "CUSTOMER_CELLPROVIDER", "CELLPROVIDER", "Customer")
    End Sub
End Class
