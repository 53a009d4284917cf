''' <summary>Employee hours cost entries (EMPHOURS) by invoice, with invoice and grand totals, for a range of dates.</summary>
Public Class PrHoursCost
    Inherits PrList

    Public Sub New()
        cTitle = "Print Employee Hours (Cost) by Invoice"
        cSql = "SELECT E.INVOICE, E.HOURDATE, E.EMPID, S.FIRSTNAME, S.LASTNAME, I.COMPANY, E.TOTAL FROM EMPHOURS E" &
               " LEFT JOIN STAFF S ON S.ID = E.EMPID LEFT JOIN INVOICE I ON I.INVOICE = E.INVOICE" &
               " WHERE E.INVOICE > 0 AND E.HOURDATE >= @FromDate AND E.HOURDATE <= @ToDate"
        cOrder = "E.INVOICE, E.HOURDATE, E.EMPID"
        lDates = True
        cCols = {"L:INVOICE", "D:DATE:1", "T:EMPLOYEE:1.3", "T:FIRST NAME:1.5", "T:LAST NAME:1.5", "T:CUSTOMER:3", "M:LABOUR COST:1.3"}
    End Sub
End Class
