''' <summary>Global change of a customer code in every table that stores it (Global menu).</summary>
Public Class ChgCust
    Inherits ChgCode

    ''' <summary>Columns holding a customer code, besides CUSTOMER itself.</summary>
    Friend Const CUST_COLS As String = "CASH.CUST_ID DEPOSIT.CUST_ID ESTIMATE.CUST_ID TRANS.CUST_ID INVOICE.CUST_ID WORDER.CUST_ID TRUCK.CUST_ID CCNUM.CUST_ID DECAL.CUST_ID CUSTAPP.CUST_ID INSPECT.CUST_ID INSDET.CUST_ID DECINV.CUST_ID COLLET.CUST_ID OFFSET.CUST_ID CUSTDOC.CUST_ID CUSTMSG.CUST_ID"

    Public Sub New()
        MyBase.New("Customer Code", SysVar.TCustomerTable, "CUSTOMER_CUSTID", "CUST_ID", "Company", False, (CUST_COLS & " CUSTOMER.CUST_ID").Split(" "c))
    End Sub

    Protected Overrides Function NewLook(ByVal cSeed As String) As Form
        Return New LookCust(cSeed, "CUSTID")
    End Function
End Class
