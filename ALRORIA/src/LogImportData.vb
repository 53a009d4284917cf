''' <summary>
''' Named only by PrInvNumList.vb (Imports Alroria.LogImportData), which uses none of its members.
''' </summary>
Module LogImportData
End Module
