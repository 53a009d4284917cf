''' <summary>
''' Named only by VPayDet.vb (Imports ALRORIA.CPublic), which uses none of its members.
''' </summary>
Module CPublic
End Module
