''' <summary>Purchase order list (PO and its PODET lines) by P.O. date, for one vendor or all.</summary>
Public Class PrPoList
    Inherits PrBase

    Public Sub New()
        cTitle = "Purchase Order (P.O.) List"
        cCodeName = "Vendor Code" : cCodeTable = "VENDOR" : cCodeCol = "VENDOR"
        cHeads = {"P.O. #", "DATE", "VENDOR", "PART CODE", "DESCRIPTION", "QTY", "PRICE", "TOTAL", "COMPLETE"}
        cSql = "SELECT P.PONUM, P.PoDate, P.VENDOR, D.PartNo, D.PartsDesc, D.Qty, D.Price, D.Total, P.COMPLETE FROM PO P LEFT JOIN PODET D ON D.PONUM = P.PONUM WHERE P.PoDate BETWEEN @FROM AND @TO AND (@CODE = '' OR P.VENDOR = @CODE) ORDER BY P.PONUM, D.PODETID"
    End Sub
End Class
