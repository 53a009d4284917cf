''' <summary>Invoice labour lines (INVLAB) by labour code and invoice date, for a range of invoice dates.</summary>
Public Class PrInvLab
    Inherits PrList

    Public Sub New()
        cTitle = "Print Invoice Detail by Labour Code"
        cSql = "SELECT L.LABNO, L.INVDATE, L.INVOICE, I.CUST_ID, I.COMPANY, L.DESCRIPT, L.HOURS, L.PRICE FROM INVLAB L" &
               " INNER JOIN INVOICE I ON I.INVOICE = L.INVOICE WHERE I.VOID = False AND L.INVDATE >= @FromDate AND L.INVDATE <= @ToDate"
        cOrder = "L.LABNO, L.INVDATE, L.INVOICE"
        lDates = True
        cCols = {"T:" & IIf(SysFunc.RetIsItUS(), "LABOR", "LABOUR") & " CODE", "D:INV. DATE:1", "L:INVOICE:0.8", "T:CUSTOMER:1.3", "T:COMPANY:2.6", "T:DESCRIPTION:2.4", "N:HOURS:0.8", "M:AMOUNT:1.1"}
    End Sub
End Class
