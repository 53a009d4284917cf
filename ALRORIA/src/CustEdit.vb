''' <summary>
''' Adds, edits or views (cMode ADD/EDIT/VIEW) a customer (CUSTOMER); its vehicles open from the
''' Vehicles button. Opened by FrmCust, FrmEst, FrmInv and FrmWO; the saved code goes back in
''' SysVar.iRetVal.
''' </summary>
Public Class CustEdit
    Inherits EditTable

    Public Sub New(ByVal cCust As String, Optional ByVal lFlag As Boolean = False, Optional ByVal cMode As String = "EDIT")
        ' Each field string reads as column:width:caption. ACTIVE, marked B, is handled as a
        ' CheckBox in CustEdit_Load. The code, mode and table go to EditTable, which builds and
        ' saves the form.
        MyBase.New("Customer", SysVar.TCustomerTable, "CUSTOMER_CUSTID", {"CUST_ID:20:Customer Code", "COMPANY:50:Company Name", "COMP2:50:Company Name 2", "CONTACT:30:Contact", "ADDR1:40:Address", "ADDR2:40:Address 2", "CITY:25:City", "PROVINCE:2:Province/State", "POSTALCODE:11:Postal/Zip Code", "PHONE:P:Phone", "FAX:P:Fax", "CELLNO:P:Cell No.", "CELLPROVIDER:20:Cellular Provider", "EMAIL:40:E-Mail", "EMAIL2:40:E-Mail 2", "EMAIL3:40:E-Mail 3", "PSTNO:15:Tax Exempt No.", "SETPRICE:7:Price Level (PRICE 1/2/3)", "ACTIVE:B:Active", "FLEETCUST:B:Fleet Customer", "FLEETGST:B:Fleet GST", "FLEETPST:B:Fleet PST"}, cCust, cMode)
    End Sub

    Private Sub CustEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If lNew Then
            ' New customers start active.
            CType(Ctl("ACTIVE"), CheckBox).Checked = True
        Else
            ' The Vehicles button is added only for a customer already on file, whose code in cKey
            ' FrmTruck can open.
            Dim b As New Button With {.Text = "&Vehicles", .Size = New Size(70, 27), .BackColor = SystemColors.ButtonHighlight}
            AddHandler b.Click, AddressOf btnVehicles_Click
            flpButtons.Controls.Add(b)
            ToolTip.SetToolTip(b, "Vehicles of this Customer")
        End If
    End Sub

    Private Sub btnVehicles_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The view-only state is passed on, so vehicles opened from a viewed customer open in view
        ' mode too.
        Dim fTruck As New FrmTruck(cKey, lView)
        fTruck.ShowDialog(Me)
        fTruck.Dispose()
    End Sub

    Protected Overrides Function CheckRec() As Boolean
        If Ctl("COMPANY").Text.Trim = "" Then
            MsgBox("Blank Company Name. Please Enter the Customer Name!", MsgBoxStyle.Critical, Text)
            Return False
        End If
        ' The cellular provider is optional. When given, its padded code must be on CELLPROV.
        If Ctl("CELLPROVIDER").Text.Trim <> "" AndAlso Not SysVar.TCellProvTable.Find("CELLPROVIDER:" & SysFunc.PrepareStr(SysFunc.FillInSpace(Ctl("CELLPROVIDER").Text.Trim, 20)), "CELLPROV_CELLPROVIDER", False, False) Then
            MsgBox("Cellular Provider not on File. Please Enter one of the Cellular Provider List!", MsgBoxStyle.Critical, Text)
            Return False
        End If
        Return True
    End Function

    ''' <summary>A new customer takes the next number of SYSVALUE.CustNum (raised past the highest on file) and a zero balance.</summary>
    Protected Overrides Sub SaveMore()
        If Not lNew Then Exit Sub
        Dim nNum As Long
        SysVar.TSysValueTable.First()
        ' The number is the largest of SYSVALUE.CustNum, 1, and one past the highest
        ' CUSTOMER.CustNum. For example, SYSVALUE 5 with a highest of 9 gives 10, and SYSVALUE
        ' then becomes 11. On an empty table MAX is null, its text is empty, Val gives 0, and the
        ' floor of 1 applies.
        nNum = Math.Max(Math.Max(DBFOpen.GetInt64Data(SysVar.TSysValueTable, "CustNum"), 1), CLng(Val(SqlTable("SELECT MAX(CustNum) + 1 FROM CUSTOMER").Rows(0)(0).ToString)))
        ' If SYSVALUE cannot be locked the counter is not advanced, but the customer still gets
        ' nNum. The MAX+1 term keeps the next customer past it.
        If DBFOpen.LockRecord(SysVar.TSysValueTable, "Systems File Record") Then
            SysVar.TSysValueTable.PutInt64("CustNum", nNum + 1)
            SysVar.TSysValueTable.Post()
            SysVar.TSysValueTable.Unlock(SysVar.TSysValueTable.CurrentRow.RowId)
        End If
        ' Written onto the CUSTOMER record being saved, so these two columns are set only when it
        ' is created.
        tTable.PutInt64("CustNum", nNum)
        tTable.PutDouble("Balance", 0)
    End Sub
End Class
