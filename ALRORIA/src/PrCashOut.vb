''' <summary>Outstanding (posted, due) invoices of cash (one-time) customers, by name, with the CASHCUST contact.</summary>
Public Class PrCashOut
    Inherits PrList

    Public Sub New()
        cTitle = "Print Cash Customer (One-Time) Outstanding Invoice List"
        cSql = "SELECT I.COMPANY, I.INVOICE, I.INVDATE, I.PHONE, (SELECT MAX(C.CONTACT) FROM CASHCUST C WHERE C.PHONE = I.PHONE) AS CONTACT, I.TOTAL, I.AMT_PAID, I.OUTSTAND" &
               " FROM INVOICE I WHERE I.STATUS = 'DUE' AND I.INVSTAT = 'CLOSED' AND I.ACCT = False AND I.VOID = False"
        cOrder = "I.COMPANY, I.INVOICE"
        cCols = {"T:CUSTOMER", "L:INVOICE:0.8", "D:INV. DATE:1", "P:TELEPHONE:1.3", "T:CONTACT:2", "M:TOTAL:1.1", "M:PAID:1.1", "M:OUTSTANDING:1.2"}
    End Sub
End Class
