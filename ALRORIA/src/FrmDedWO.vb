''' <summary>
''' Deductible and insured information of work order nWO (WORDER), the work order counterpart of
''' FrmDed. An invoiced work order is only viewed. On Save, SysVar.iRetVal holds the order number.
''' </summary>
Public Class FrmDedWO
    Inherits EditTable

    Public Sub New(ByVal nWO As Long, ByVal cMode As String)
        MyBase.New("Work Order Deductible and Insured Information", SysVar.TWOrderTable, "WORDER_ORDERNUM", {"ORDERNUM:L:Work Order No.", "DEDUCTIBLE:M:Deductible", "INSURED:50:Insured (Deductible Payer)", "INSPHONE:P:Insured Phone", "INSADDR1:40:Address", "INSADDR2:40:Address", "INSCITY:25:City", "INSPROVINCE:2:Province", "INSPOSTALCODE:11:Postal Code", "CLAIMNO:15:Claim No.", "INCGST:B:Insured pays GST", "INCPST:B:Insured pays PST"}, nWO.ToString, cMode)
        If SysVar.TWOrderTable.Find("ORDERNUM:" & nWO, "WORDER_ORDERNUM", False, False) AndAlso DBFOpen.GetInt64Data(SysVar.TWOrderTable, "Invoice") > 0 Then lView = True
    End Sub

    Protected Overrides Sub SaveMore()
        tTable.PutString("UserId", SysVar.iUserId.ToString.Trim)
        tTable.PutDateTime("ChgDate", Now)
    End Sub
End Class
