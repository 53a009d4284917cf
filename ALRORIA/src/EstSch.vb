''' <summary>
''' Estimate search (ESTIMATE); OK sets SysVar.iEstimateNum and SysVar.iRetData.
''' </summary>
Public Class EstSch
    Inherits DocSch

    Public Sub New(ByVal estNum As Long, ByVal cIndex As String)
        MyBase.New(estNum, cIndex, False)
    End Sub
End Class
