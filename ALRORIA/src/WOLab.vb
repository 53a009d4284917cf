''' <summary>
''' Work-order labour lines (WOLAB) of one document, edited or viewed in DocLines.
''' </summary>
Public Class WOLab
    Inherits DocLines

    Public Sub New(ByVal nNum As Long, Optional ByVal cMode As String = "EDIT")
        MyBase.New(nNum, cMode, "WOLAB")
    End Sub
End Class
