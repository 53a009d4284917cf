''' <summary>
''' Global merge of a customer code into another (Global menu): the FROM customer's records move to
''' the TO customer, the FROM customer goes and the TO balance is recomputed.
''' </summary>
Public Class MergeCust
    Inherits ChgCode

    Public Sub New()
        MyBase.New("Customer Code", SysVar.TCustomerTable, "CUSTOMER_CUSTID", "CUST_ID", "Company", True, ChgCust.CUST_COLS.Split(" "c))
    End Sub

    Protected Overrides Function NewLook(ByVal cSeed As String) As Form
        Return New LookCust(cSeed, "CUSTID")
    End Function

    ''' <summary>A customer keeps one credit application: the FROM one goes when TO has its own.</summary>
    Protected Overrides Sub BeforeChange(ByVal cFrom As String, ByVal cTo As String, ByVal iConn As VistaDB.Provider.VistaDBConnection)
        Dim iCmd As New VistaDB.Provider.VistaDBCommand("DELETE FROM CUSTAPP WHERE CUST_ID = @FromCode AND EXISTS (SELECT CUST_ID FROM CUSTAPP WHERE CUST_ID = @ToCode)", iConn)
        iCmd.Parameters.AddWithValue("@FromCode", cFrom)
        iCmd.Parameters.AddWithValue("@ToCode", cTo)
        iCmd.ExecuteNonQuery()
        iCmd.Dispose()
    End Sub

    Protected Overrides Sub AfterChange(ByVal cFrom As String, ByVal cTo As String)
        If OnFile(cFrom) AndAlso DBFOpen.LockRecord(SysVar.TCustomerTable, "Customer Record") Then
            SysVar.TCustomerTable.Delete()
            SysVar.TCustomerTable.Post()
            SysVar.TCustomerTable.Unlock(SysVar.TCustomerTable.CurrentRow.RowId)
        End If
        SysFunc.UpdateCreditLimit(cTo)
    End Sub
End Class
