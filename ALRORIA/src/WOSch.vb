''' <summary>
''' Work-order search (WORDER); OK sets SysVar.iWorkOrderNum and SysVar.iRetData.
''' </summary>
Public Class WOSch
    Inherits DocSch

    Public Sub New(ByVal ordNum As Long, ByVal cIndex As String)
        MyBase.New(ordNum, cIndex, True)
    End Sub
End Class
