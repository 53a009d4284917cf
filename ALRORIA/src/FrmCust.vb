''' <summary>
''' Customer maintenance: find, add, edit, view and delete customers (CUSTOMER) through CustEdit,
''' and open a customer's vehicles, credit application, collections, correspondence and envelope.
''' </summary>
Public Class FrmCust
    Inherits FrmTable

    Public Sub New()
        ' Passes the screen title, the customer table, the CUSTOMER_CUSTID index, the 20-character
        ' key field and the query that fills the grid.
        MyBase.New("Customer", SysVar.TCustomerTable, "CUSTOMER_CUSTID", {"CUST_ID:20:Customer Code"}, "SELECT CUST_ID, COMPANY, CONTACT, PHONE, CITY, BALANCE, ACTIVE FROM CUSTOMER ORDER BY CUST_ID")
        nRight = SysVar.CUSTOMER_MAINTENANCE
        AddLink(SysVar.TInvoiceTable, "INVOICE_CUSTINV", "CUST_ID", "Invoice")
        AddButton("Ve&hicles", "Vehicles of the Customer Highlighted", AddressOf btnVehicles_Click)
        AddButton("Credit A&pp.", "Credit Application of the Customer Highlighted", AddressOf btnApp_Click)
        AddButton("C&ollections", "Collection Letters of the Customer Highlighted", AddressOf btnCollet_Click)
        AddButton("Co&rrespond", "Send an E-Mail or SMS Text to the Customer Highlighted", AddressOf btnCorrespond_Click)
        AddButton("E&nvelope", "Print the Customer Address on an Envelope", AddressOf btnEnv_Click)
    End Sub

    Protected Overrides Function NewEditor(ByVal cKey As String, ByVal cMode As String) As EditTable
        Return New CustEdit(cKey, False, cMode)
    End Function

    Protected Overrides Sub DelMore(ByVal cKey As String)
        Dim cSeek As String = "CUST_ID:" & SysFunc.PrepareStr(SysFunc.FillInSpace(cKey, 20))
        ' Find is repeated after each Delete and Post, so every vehicle row for this customer is
        ' removed until none match. The same is then done for credit applications.
        Do While SysVar.TTruckTable.Find(cSeek, "TRUCK_CUSTID", False, False)
            SysVar.TTruckTable.Delete()
            SysVar.TTruckTable.Post()
        Loop
        Do While SysVar.TCustAppTable.Find(cSeek, "CUSTAPP_CUSTID", False, False)
            SysVar.TCustAppTable.Delete()
            SysVar.TCustAppTable.Post()
        Loop
    End Sub

    Private Sub OpenForm(ByVal fForm As Form)
        ' The key is read before the dialog opens because OpenDatabases reloads the grid
        ' afterwards, and HighlightRec then selects the same customer again.
        Dim cKey As String = CurKey()
        fForm.ShowDialog(Me)
        ' ShowDialog does not dispose the form when it closes, so it is disposed here.
        fForm.Dispose()
        OpenDatabases()
        HighlightRec(cKey)
    End Sub

    Private Sub btnVehicles_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Opens with the "WV" right. Without "W" the vehicles screen gets True for its second
        ' argument, so only viewing is granted.
        If CurKey() <> "" AndAlso SysFunc.ScrAccess(SysVar.CUSTOMER_MAINTENANCE, "WV") Then OpenForm(New FrmTruck(CurKey(), Not SysFunc.ScrAccess(SysVar.CUSTOMER_MAINTENANCE, "W")))
    End Sub

    Private Sub btnApp_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If CurKey() <> "" AndAlso SysFunc.ScrAccess(SysVar.CUSTOMER_MAINTENANCE, "W") Then OpenForm(New CustApp(CurKey()))
    End Sub

    Private Sub btnCollet_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Collections needs only a highlighted row and makes no access check, like the envelope
        ' button.
        If CurKey() <> "" Then OpenForm(New FrmCollet(CurKey()))
    End Sub

    Private Sub btnCorrespond_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If CurKey() <> "" AndAlso SysFunc.ScrAccess(SysVar.CUSTOMER_MAINTENANCE, "W") Then OpenForm(New FrmCorrespond(CurKey(), 0, "ADD"))
    End Sub

    Private Sub btnEnv_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If CurKey() <> "" Then OpenForm(New FrmEnv(CurKey(), 0, "CUSTOMER"))
    End Sub
End Class
