''' <summary>
''' Work-order parts lines (WOPART) of one document, edited or viewed in DocLines.
''' </summary>
Public Class WOPart
    Inherits DocLines

    Public Sub New(ByVal nNum As Long, Optional ByVal cMode As String = "EDIT")
        MyBase.New(nNum, cMode, "WOPART")
    End Sub
End Class
