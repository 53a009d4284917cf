''' <summary>Decals (DECINV) by inspection date, for one customer or all.</summary>
Public Class PrDecIns
    Inherits PrBase

    Public Sub New()
        cTitle = "Decal List by Inspection Date"
        ' The box checks a customer code against CUSTOMER.CUST_ID; a blank box lists all
        ' customers.
        cCodeName = "Customer Code" : cCodeTable = "CUSTOMER" : cCodeCol = "CUST_ID"
        cHeads = {"INSPECTION DATE", "DECAL #", "CUSTOMER", "UNIT #", "PLATE #", "VEHICLE ID", "EXPIRY DATE", "INVOICE #", "INSPECTOR"}
        ' Nine columns, matched to the nine headings by position, so the page prints landscape.
        cSql = "SELECT InsDate, DECAL, CUST_ID, UNITNO, PlateNo, Veh_Id, MVDate, INVOICE, EMP_ID FROM DECINV WHERE InsDate BETWEEN @FROM AND @TO AND (@CODE = '' OR CUST_ID = @CODE) ORDER BY InsDate, DECAL"
    End Sub
End Class
