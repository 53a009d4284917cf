''' <summary>
''' Estimate parts lines (ESTPART) of one document, edited or viewed in DocLines.
''' </summary>
Public Class EstPart
    Inherits DocLines

    Public Sub New(ByVal nNum As Long, Optional ByVal cMode As String = "EDIT")
        MyBase.New(nNum, cMode, "ESTPART")
    End Sub
End Class
