''' <summary>Core transactions (COREADJ) by adjustment date, for one part or all.</summary>
Public Class PrCoreTrans
    Inherits PrBase

    Public Sub New()
        cTitle = "Parts Core Inventory Transactions"
        cCodeName = "Part Code" : cCodeTable = "PARTS" : cCodeCol = "PARTNO"
        cHeads = {"DATE", "PART CODE", "VENDOR", "INVOICE DETAIL", "RETURNED"}
        cSql = "SELECT ADJDATE, PARTNO, VENDOR, DETID, COMPLETE FROM COREADJ WHERE ADJDATE BETWEEN @FROM AND @TO AND (@CODE = '' OR PARTNO = @CODE) ORDER BY ADJDATE, PARTNO, COREADJID"
    End Sub
End Class
