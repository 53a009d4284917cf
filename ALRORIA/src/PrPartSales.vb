''' <summary>Parts sales list by customer (INVPART of the invoices) by invoice date, for one customer or all.</summary>
Public Class PrPartSales
    Inherits PrBase

    Public Sub New()
        cTitle = "Parts Sales List by Customer"
        cCodeName = "Customer Code" : cCodeTable = "CUSTOMER" : cCodeCol = "CUST_ID"
        cHeads = {"CUSTOMER", "INVOICE #", "DATE", "PART CODE", "DESCRIPTION", "QTY", "PRICE", "TOTAL"}
        cSql = "SELECT I.Cust_Id, P.INVOICE, I.InvDate, P.PartNo, P.Descript, P.Qty, P.Each, P.Total FROM INVPART P INNER JOIN INVOICE I ON I.INVOICE = P.INVOICE WHERE I.InvDate BETWEEN @FROM AND @TO AND (@CODE = '' OR I.Cust_Id = @CODE) ORDER BY I.Cust_Id, I.InvDate, P.INVOICE, P.DetId"
    End Sub
End Class
