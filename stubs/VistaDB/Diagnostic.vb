' Stands in for VistaDB.Diagnostic: VistaDBException with the engine's error number
' (117 = file in use for an exclusive open, 164 = row locked by another handle).
Namespace VistaDB.Diagnostic

    Public Class VistaDBException
        Inherits Exception

        Public ReadOnly Property ErrorId As Integer

        Public Sub New(nErrorId As Integer, cMessage As String)
            MyBase.New(cMessage)
            ErrorId = nErrorId
        End Sub
    End Class

End Namespace
