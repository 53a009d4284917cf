Imports VistaDB.Provider
''' <summary>
''' Data integrity check (System menu): the outstanding amount of each closed invoice (neither void
''' nor bad debt) is recomputed from its payments, then each customer's balance from its invoices;
''' each change is listed. Also the System menu's one-off vehicle updates.
''' </summary>
Public Class FrmIntegrity

    Private Sub FrmIntegrity_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(btnCheck, "Check and Correct Invoice Outstanding Amounts and Customer Balances")
        ToolTip.SetToolTip(btnExit, "Close and Exit Data Integrity Check")
        ToolTip.SetToolTip(lstResult, "Records corrected by the check")
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Shared Function NumOf(ByVal o As Object) As Double
        ' Null counts as 0, and values are rounded to two decimals so that old and new amounts
        ' compare at cent level. For example, 12.3449 becomes 12.34.
        If IsDBNull(o) Then Return 0
        Return Math.Round(CDbl(o), 2)
    End Function

    Private Sub btnCheck_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCheck.Click
        Dim nInv, nCust, nFix As Integer
        Dim nOld, nNew As Double
        Dim cCust As String
        lstResult.Items.Clear()
        ' Both buttons are disabled for the run, so the check cannot be restarted and the form
        ' cannot be closed until it finishes.
        btnCheck.Enabled = False : btnExit.Enabled = False
        Cursor.Current = Cursors.WaitCursor
        For Each r As DataRow In EditTable.SqlTable("SELECT INVOICE, OUTSTAND, VOID, BADDEBT, INVSTAT FROM INVOICE ORDER BY INVOICE").Rows
            ' An invoice is skipped unless INVSTAT is CLOSED (case and surrounding spaces
            ' ignored), and also when it is void or bad debt. A null VOID or BADDEBT counts as not
            ' set.
            If r("INVSTAT").ToString.Trim.ToUpper <> "CLOSED" OrElse (Not IsDBNull(r("VOID")) AndAlso CBool(r("VOID"))) OrElse (Not IsDBNull(r("BADDEBT")) AndAlso CBool(r("BADDEBT"))) Then Continue For
            nInv += 1
            ' The old amount comes from the SQL snapshot taken before any invoice is recomputed.
            nOld = NumOf(r("OUTSTAND"))
            ' PostInvoiceBalanceAmt stores the recomputed amount, and the new value is read back
            ' from TInvoiceTable.
            SysFunc.PostInvoiceBalanceAmt(CLng(r("INVOICE")), SysVar.dPostDate, False)
            If SysVar.TInvoiceTable.Find("INVOICE:" & CLng(r("INVOICE")), "INVOICE_INVOICE", False, False) Then
                nNew = Math.Round(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "OutStand"), 2)
                ' Only a difference after rounding is listed. An invoice not found after
                ' recomputing counts as checked but is not compared.
                If nNew <> nOld Then
                    nFix += 1
                    lstResult.Items.Add("Invoice " & r("INVOICE").ToString & " Outstanding " & Format(nOld, "0.00") & " corrected to " & Format(nNew, "0.00"))
                End If
            End If
        Next
        ' Customers are handled after every invoice, so their balances are read after all
        ' outstanding amounts have been recomputed.
        For Each r As DataRow In EditTable.SqlTable("SELECT CUST_ID, BALANCE FROM CUSTOMER ORDER BY CUST_ID").Rows
            nCust += 1
            cCust = r("CUST_ID").ToString.Trim
            nOld = NumOf(r("BALANCE"))
            ' UpdateCreditLimit runs before the balance is read. The old balance is the value from
            ' this query, taken before that call.
            SysFunc.UpdateCreditLimit(cCust)
            nNew = SysFunc.GetCustomerBalance(cCust)
            If nNew <> nOld Then
                nFix += 1
                lstResult.Items.Add("Customer " & cCust & " Balance " & Format(nOld, "0.00") & " corrected to " & Format(nNew, "0.00"))
            End If
        Next
        lstResult.Items.Add(nInv & " Invoices and " & nCust & " Customers checked, " & nFix & " corrected.")
        SysVar.iDispArList = True
        btnCheck.Enabled = True : btnExit.Enabled = True
        Cursor.Current = Cursors.Default
    End Sub

    Private Shared Function RunSql(ByVal cSql As String) As Integer
        ' Each statement gets its own connection, opened with ConStr("W"). The returned count is
        ' the number of rows the statement affected.
        Dim iconn As New VistaDBConnection
        iconn.ConnectionString = DBFOpen.ConStr("W")
        iconn.Open()
        Dim iCmd As New VistaDBCommand(cSql, iconn)
        RunSql = iCmd.ExecuteNonQuery()
        iCmd.Dispose()
        iconn.Close()
        iconn.Dispose()
    End Function

    ''' <summary>
    ''' Vehicle ID Update: records that name a unit number but no vehicle get the TruckId of the
    ''' customer's vehicle with that unit number.
    ''' </summary>
    Friend Shared Sub VehicleIdUpdate()
        If MsgBox("Link Invoices, Work Orders, Estimates, Inspections and Decals without a Vehicle ID to the Customer's Vehicle of the same Unit Number?", MsgBoxStyle.YesNo, "Vehicle ID Update") <> MsgBoxResult.Yes Then Exit Sub
        Dim nDone As Integer = 0
        Try
            ' The same UPDATE runs on each of the five tables; each must have TRUCKID, CUST_ID and
            ' UNITNO columns.
            For Each cTab As String In Split("INVOICE WORDER ESTIMATE INSPECT DECINV")
                ' Only rows with a null or 0 TRUCKID and a non-empty UNITNO change, and only when
                ' a truck of the same customer and unit exists. When several do, MIN picks the
                ' lowest TruckId. nDone adds up the affected rows.
                nDone += RunSql("UPDATE " & cTab & " SET TRUCKID = (SELECT MIN(T.TRUCKID) FROM TRUCK T WHERE T.CUST_ID = " & cTab & ".CUST_ID AND T.UNITNO = " & cTab & ".UNITNO) " & _
                                "WHERE (TRUCKID IS NULL OR TRUCKID = 0) AND UNITNO <> '' AND EXISTS (SELECT T.TRUCKID FROM TRUCK T WHERE T.CUST_ID = " & cTab & ".CUST_ID AND T.UNITNO = " & cTab & ".UNITNO)")
            Next
            MsgBox(nDone & " Record(s) linked to their Vehicle.", MsgBoxStyle.OkOnly, "Vehicle ID Update")
        Catch ex As Exception
            ' An error stops the loop. Tables already updated stay updated, and no count is shown.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Vehicle ID Update - SQL Error")
        End Try
    End Sub

    ''' <summary>
    ''' Vehicle Information Update: each vehicle takes the date, mileage and hours of its latest
    ''' invoice when that is newer than what the vehicle holds.
    ''' </summary>
    Friend Shared Sub VehicleInfoUpdate()
        If MsgBox("Update each Vehicle's Last Invoice Date, Mileage and Hours from its latest Invoice?", MsgBoxStyle.YesNo, "Vehicle Information Update") <> MsgBoxResult.Yes Then Exit Sub
        Dim nDone As Integer = 0
        ' Rows arrive ordered by TRUCKID, INVDATE and INVOICE, and each row overwrites its truck's
        ' entry. Each truck therefore ends with its latest dated invoice, with equal dates going
        ' to the highest invoice number.
        Dim aLast As New Dictionary(Of Long, DataRow)
        For Each r As DataRow In EditTable.SqlTable("SELECT TRUCKID, INVDATE, MILEAGE, HOURS, VOID FROM INVOICE WHERE TRUCKID > 0 ORDER BY TRUCKID, INVDATE, INVOICE").Rows
            ' Undated and void invoices are skipped, so a truck whose latest invoice is void takes
            ' the one before it.
            If IsDBNull(r("INVDATE")) OrElse (Not IsDBNull(r("VOID")) AndAlso CBool(r("VOID"))) Then Continue For
            aLast(CLng(r("TRUCKID"))) = r
        Next
        For Each kv As KeyValuePair(Of Long, DataRow) In aLast
            If Not SysVar.TTruckTable.Find("TRUCKID:" & kv.Key, "TRUCK_TRUCKID", False, False) Then Continue For
            ' A vehicle changes only when its InvDate is null or older than the invoice; equal
            ' dates leave it as is.
            If Not SysVar.TTruckTable.Get("InvDate").IsNull AndAlso DBFOpen.GetDateData(SysVar.TTruckTable, "InvDate") >= CDate(kv.Value("INVDATE")) Then Continue For
            ' A vehicle that cannot be locked is skipped and not counted.
            If DBFOpen.LockRecord(SysVar.TTruckTable, "Vehicle Record") Then
                SysVar.TTruckTable.PutDateTime("InvDate", CDate(kv.Value("INVDATE")))
                ' A null mileage or hours value is written as 0.
                SysVar.TTruckTable.PutDouble("Mileage", NumOf(kv.Value("MILEAGE")))
                SysVar.TTruckTable.PutDouble("Hours", NumOf(kv.Value("HOURS")))
                SysVar.TTruckTable.Post()
                SysVar.TTruckTable.Unlock(SysVar.TTruckTable.CurrentRow.RowId)
                nDone += 1
            End If
        Next
        MsgBox(nDone & " Vehicle(s) updated.", MsgBoxStyle.OkOnly, "Vehicle Information Update")
    End Sub
End Class
