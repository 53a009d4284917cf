''' <summary>Core inventory list: the core parts (PARTS.CorePart) with their cores outstanding (COREADJ).</summary>
Public Class PrCoreList
    Inherits PrBase

    Public Sub New()
        cTitle = "Parts Core Inventory List"
        lDates = False
        cCodeName = "Vendor Code" : cCodeTable = "VENDOR" : cCodeCol = "VENDOR"
        cHeads = {"PART CODE", "DESCRIPTION", "VENDOR", "QTY IN STOCK", "CORES OUTSTANDING"}
        cSql = "SELECT PARTNO, Descript, Vendor, Qty, (SELECT COUNT(*) FROM COREADJ C WHERE C.PARTNO = PARTS.PARTNO AND C.COMPLETE = 0) FROM PARTS WHERE CorePart = 1 AND (@CODE = '' OR Vendor = @CODE) ORDER BY PARTNO"
    End Sub
End Class
