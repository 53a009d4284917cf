''' <summary>Vehicle lookup (TRUCK) of customer cCust sorted on column cBy; returns column cRet (TRUCKID) of the chosen vehicle in SysVar.iStrData.</summary>
Public Class LookTruck
    Inherits FrmTable

    Public Sub New(ByVal cCust As String, ByVal cBy As String, ByVal cSeed As String, ByVal cRetCol As String)
        MyBase.New("Vehicle", Nothing, "", Nothing, "SELECT TRUCKID, UNITNO, PLATENO, MAKE, MODEL, MODELYEAR, VEH_ID FROM TRUCK WHERE CUST_ID = @Cust ORDER BY UNITNO")
        aPar = {"@Cust", cCust.Trim}
        SetLook(cBy, cRetCol, cSeed)
    End Sub
End Class
