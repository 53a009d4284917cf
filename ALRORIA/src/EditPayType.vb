''' <summary>Adds (isNew) or edits a payment type (PAYTYPE) for FrmPayType; the saved code goes back in SysVar.iRetVal.</summary>
Public Class EditPayType
    Inherits EditTable

    Public Sub New(ByVal cCode As String, ByVal lNew As Boolean)
        MyBase.New("Payment Type", SysVar.TPayTypeTable, "PAYTYPE_PAYTYPE", {"PAYTYPE:20:Payment Type", "REQNUMBER:B:Requires a Card/Cheque Number"}, cCode, If(lNew, "ADD", "EDIT"))
    End Sub
End Class
