''' <summary>Customer lookup (CUSTOMER) by cBy = CUSTID, NAME or PHONE; returns that field of the chosen customer in SysVar.iStrData.</summary>
Public Class LookCust
    Inherits FrmTable

    Public Sub New(ByVal cSeed As String, ByVal cBy As String)
        MyBase.New("Customer", Nothing, "", Nothing, "SELECT CUST_ID, COMPANY, PHONE, CONTACT, CITY, BALANCE FROM CUSTOMER ORDER BY CUST_ID")
        Dim cCol As String = "CUST_ID"
        If cBy.ToUpper = "NAME" Then cCol = "COMPANY"
        If cBy.ToUpper = "PHONE" Then cCol = "PHONE"
        SetLook(cCol, cCol, cSeed)
    End Sub
End Class
