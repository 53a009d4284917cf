''' <summary>Pre-payments / deposits on file (DEPOSIT rows with a balance left), by customer.</summary>
Public Class PrDeposit
    Inherits PrList

    Public Sub New()
        cTitle = "Print Pre-Payments / Deposits on File List"
        cSql = "SELECT CUST_ID, DEPDATE, DEPID, PAYTYPE, CHEQ, NOTES, AMOUNT, APPLIED, BALANCE FROM DEPOSIT WHERE ZEROBAL = False"
        cOrder = "CUST_ID, DEPDATE, DEPID"
        cCustCol = "CUST_ID"
        cCols = {"T:CUSTOMER", "D:DATE:1", "L:DEPOSIT #:0.8", "T:PAY TYPE:1", "T:CHEQUE #:1", "T:NOTES:2.6", "M:AMOUNT:1.1", "M:APPLIED:1.1", "M:BALANCE:1.1"}
    End Sub
End Class
