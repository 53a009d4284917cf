''' <summary>Invoices marked as bad debt, by customer, for a range of bad-debt (as of) dates.</summary>
Public Class PrBadDebt
    Inherits PrList

    Public Sub New()
        cTitle = "Print Bad Debt List by Customer"
        cSql = "SELECT CUST_ID, INVOICE, INVDATE, ASOFBD, COMPANY, TOTAL, AMT_PAID, OUTSTAND FROM INVOICE" &
               " WHERE BADDEBT = True AND ASOFBD >= @FromDate AND ASOFBD <= @ToDate"
        cOrder = "CUST_ID, INVOICE"
        lDates = True
        cCustCol = "CUST_ID"
        cCols = {"T:CUSTOMER", "L:INVOICE:0.8", "D:INV. DATE:1", "D:BAD DEBT AS OF:1.2", "T:COMPANY:3", "M:TOTAL:1.1", "M:PAID:1.1", "M:OUTSTANDING:1.2"}
    End Sub
End Class
