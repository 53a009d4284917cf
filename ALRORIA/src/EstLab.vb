''' <summary>
''' Estimate labour lines (ESTLAB) of one document, edited or viewed in DocLines.
''' </summary>
Public Class EstLab
    Inherits DocLines

    Public Sub New(ByVal nNum As Long, Optional ByVal cMode As String = "EDIT")
        MyBase.New(nNum, cMode, "ESTLAB")
    End Sub
End Class
