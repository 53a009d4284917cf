''' <summary>
''' Invoice lists: search by customer or invoice number ("INVOICE"), by vehicle detail ("DETAIL"),
''' by labour or part code ("LABOUR"/"PART"), the vehicle's invoices ("TRUCK") and the
''' transactions on one invoice ("TRANS"). OK returns the invoice in SysVar.iInvoiceNum and the
''' index to browse by in SysVar.iRetData; in "TRANS" iRetData holds the chosen TransNo.
''' </summary>
Public Class InvSch
    Private nInvoice As Long
    Private cWhich As String
    ''' <summary>
    ''' Index name handed back in SysVar.iRetData. LoadList resets it on every search and switches
    ''' it to INVOICE_CUSTINV for a customer-text search.
    ''' </summary>
    Private cRetIndex As String = "INVOICE_INVOICE"

    Friend Sub New(ByVal nInv As Long, ByVal cW As String)
        InitializeComponent()
        nInvoice = nInv
        cWhich = cW.ToString.Trim.ToUpper
    End Sub

    Private Sub InvSch_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(txtSearch, "Enter the text to search Invoices by, then press Enter")
        ToolTip.SetToolTip(btnOK, "Show the Invoice selected")
        ToolTip.SetToolTip(btnCancel, "Close and Exit Search")
        ' TRUCK and TRANS need no search text, so the input is hidden and the list loads at once;
        ' the other kinds wait for Search.
        Select Case cWhich
            Case "DETAIL" : lblSearch.Text = "Unit, Plate, VIN, Reg. # or Last 8 of VIN:"
            Case "LABOUR" : lblSearch.Text = IIf(SysFunc.RetIsItUS(), "Labor", "Labour") & " Code:"
            Case "PART" : lblSearch.Text = "Part Number:"
            Case "TRUCK", "TRANS"
                lblSearch.Visible = False
                txtSearch.Visible = False
                btnSearch.Visible = False
                Me.Text = IIf(cWhich = "TRUCK", "Vehicle Invoice History", "All Transactions on Invoice: " & CStr(nInvoice))
                LoadList()
        End Select
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub LoadList()
        Dim cText As String = txtSearch.Text.ToString.Trim.ToUpper
        Dim cSel As String = "SELECT INVOICE, INVDATE, CUST_ID, COMPANY, UNITNO, PLATENO, TOTAL, OUTSTAND, INVSTAT FROM INVOICE WHERE "
        Dim cSql As String = ""
        cRetIndex = "INVOICE_INVOICE"
        Select Case cWhich
            Case "INVOICE"
                ' Numeric text matches one invoice number exactly, for example "1042" gives
                ' INVOICE = 1042; other text such as "SMI" prefix-matches CUST_ID or COMPANY.
                If IsNumeric(cText) Then
                    cSql = cSel & "INVOICE = @N"
                Else
                    cSql = cSel & "(CUST_ID LIKE @S OR COMPANY LIKE @S)"
                    cRetIndex = "INVOICE_CUSTINV"
                End If
            ' Matches when any of the five vehicle columns starts with the text.
            Case "DETAIL" : cSql = cSel & "(UNITNO LIKE @S OR PLATENO LIKE @S OR VEH_ID LIKE @S OR REGNO LIKE @S OR SIXID LIKE @S)"
            Case "LABOUR" : cSql = cSel & "INVOICE IN (SELECT INVOICE FROM INVLAB WHERE LABNO LIKE @S)"
            Case "PART" : cSql = cSel & "INVOICE IN (SELECT INVOICE FROM INVPART WHERE PARTNO LIKE @S)"
            ' Lists every invoice that shares nInvoice's TRUCKID. The TRUCKID > 0 test keeps a
            ' zero or negative id from matching all invoices that carry the same value.
            Case "TRUCK" : cSql = cSel & "TRUCKID > 0 AND TRUCKID = (SELECT TRUCKID FROM INVOICE WHERE INVOICE = @N)"
            Case "TRANS" : cSql = "SELECT TRANSNO, TRANSTYPE, TRANSDATE, PAYTYPE, CHEQNO, TOTAL, NOTES FROM TRANS WHERE INVOICE = @N ORDER BY TRANSDATE"
        End Select
        ' TRANS already has its own date order; every invoice list shows the newest invoice first.
        If cWhich <> "TRANS" Then cSql = cSql & " ORDER BY INVOICE DESC"
        ' The four typed searches require text. The check runs after the SQL is built but before
        ' anything is queried.
        If cWhich <> "TRUCK" And cWhich <> "TRANS" And cText.Length = 0 Then
            MsgBox("Please Enter what to search Invoices by.", MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End If
        Try
            Dim dbCmd As New VistaDB.Provider.VistaDBCommand(cSql, SysVar.TConn)
            ' A parameter is added only when its placeholder appears in the SQL. @N is the typed
            ' number for INVOICE and nInvoice otherwise; IIf evaluates both branches, and Val of
            ' empty text is 0.
            If cSql.Contains("@N") Then dbCmd.Parameters.AddWithValue("@N", IIf(cWhich = "INVOICE", CLng(Val(cText)), nInvoice))
            ' The trailing % turns LIKE into a prefix match, so "AB" finds "ABC" but not "XAB".
            If cSql.Contains("@S") Then dbCmd.Parameters.AddWithValue("@S", cText & "%")
            Dim dbAdp As New VistaDB.Provider.VistaDBDataAdapter With {.SelectCommand = dbCmd}
            Dim ds As New DataSet
            dbAdp.Fill(ds, "LIST")
            DgvList.DataSource = ds.Tables("LIST")
            dbAdp.Dispose()
            ' On no match the grid is still bound, now to an empty table.
            If ds.Tables("LIST").Rows.Count = 0 Then MsgBox("Nothing on file for the search entered.", MsgBoxStyle.Information, Me.Text)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Search Invoice - SQL Error")
        End Try
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        LoadList()
        DgvList.Focus()
    End Sub

    ''' <summary>
    ''' Also handles double-clicks on the grid; with no current row it does nothing.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click, DgvList.CellDoubleClick
        If DgvList.CurrentRow Is Nothing Then Exit Sub
        If cWhich = "TRANS" Then
            ' TRANS hands back TRANSNO as text and leaves SysVar.iInvoiceNum unchanged.
            SysVar.iRetData = CStr(DgvList.CurrentRow.Cells("TRANSNO").Value)
        Else
            SysVar.iInvoiceNum = CLng(DgvList.CurrentRow.Cells("INVOICE").Value)
            ' cRetIndex reflects the most recent LoadList, so a customer-text search returns
            ' INVOICE_CUSTINV.
            SysVar.iRetData = cRetIndex
        End If
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub InvSch_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        cWhich = Nothing
        GC.Collect()
    End Sub
End Class
