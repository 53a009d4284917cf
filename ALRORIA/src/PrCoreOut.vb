''' <summary>Outstanding cores (COREADJ not complete) by vendor, for one vendor or all.</summary>
Public Class PrCoreOut
    Inherits PrBase

    Public Sub New()
        cTitle = "Outstanding Parts Core List"
        lDates = False
        cCodeName = "Vendor Code" : cCodeTable = "VENDOR" : cCodeCol = "VENDOR"
        cHeads = {"VENDOR", "PART CODE", "DESCRIPTION", "DATE", "INVOICE DETAIL"}
        cSql = "SELECT C.VENDOR, C.PARTNO, P.Descript, C.ADJDATE, C.DETID FROM COREADJ C LEFT JOIN PARTS P ON P.PARTNO = C.PARTNO WHERE C.COMPLETE = 0 AND (@CODE = '' OR C.VENDOR = @CODE) ORDER BY C.VENDOR, C.PARTNO, C.ADJDATE"
    End Sub
End Class
