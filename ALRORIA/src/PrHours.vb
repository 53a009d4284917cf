''' <summary>The technicians entered on each invoice (EMPHOURS) and their hours, by invoice with invoice and grand totals, for a range of dates.</summary>
Public Class PrHours
    Inherits PrList

    Public Sub New()
        cTitle = "Print Technicians Hours List by Invoice"
        cSql = "SELECT E.INVOICE, E.HOURDATE, E.EMPID, S.FIRSTNAME, S.LASTNAME, S.POSITION, I.COMPANY, E.HOURS FROM EMPHOURS E" &
               " LEFT JOIN STAFF S ON S.ID = E.EMPID LEFT JOIN INVOICE I ON I.INVOICE = E.INVOICE" &
               " WHERE E.INVOICE > 0 AND E.HOURDATE >= @FromDate AND E.HOURDATE <= @ToDate"
        cOrder = "E.INVOICE, E.HOURDATE, E.EMPID"
        lDates = True
        cCols = {"L:INVOICE", "D:DATE:1", "T:EMPLOYEE:1.3", "T:FIRST NAME:1.5", "T:LAST NAME:1.5", "T:POSITION:1.6", "T:CUSTOMER:2.2", "N:HOURS:1"}
    End Sub
End Class
