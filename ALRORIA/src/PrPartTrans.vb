''' <summary>Parts transactions list (INADJ) by received date, for one part or all.</summary>
Public Class PrPartTrans
    Inherits PrBase

    Public Sub New()
        cTitle = "Parts Transactions List"
        cCodeName = "Part Code" : cCodeTable = "PARTS" : cCodeCol = "PARTNO"
        cHeads = {"PART CODE", "DATE", "TYPE", "VENDOR", "QTY", "COST", "PRICE", "P.O. #", "PAYABLE INVOICE"}
        cSql = "SELECT PartNo, DateRec, Type, Vendor, Qty, Cost, Price, PONUM, PayableInvoice FROM INADJ WHERE DateRec BETWEEN @FROM AND @TO AND (@CODE = '' OR PartNo = @CODE) ORDER BY PartNo, DateRec, ADJID"
    End Sub
End Class
