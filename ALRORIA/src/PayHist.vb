''' <summary>
''' Payments (receipts, CASH) of a customer, newest first. The row highlighted shows the invoices it
''' paid (VPayDet) or prints its receipt (PrPayRec). PayRev is this list with the customer typed in
''' and the reversal added.
''' </summary>
Public Class PayHist
    ''' <summary>
    ''' Current customer code, trimmed and upper-cased; LoadData queries with it, and PayRev relies
    ''' on it through LoadData.
    ''' </summary>
    Protected cCust As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Given a code, the field becomes read-only and the screen stays on that customer, since the
    ''' F5, double-click and Validating handlers all check ReadOnly first.
    ''' </summary>
    Public Sub New(ByVal cC As String)
        Me.New()
        cCust = cC.ToString.Trim.ToUpper
        txtSchCustCode.ReadOnly = True
    End Sub

    ''' <summary>
    ''' Returns 0 when no row is highlighted; every button handler treats 0 as nothing to act on.
    ''' </summary>
    Protected Function CurTrans() As Long
        If DbGCash.CurrentRow Is Nothing Then Return 0
        Return CLng(DbGCash.CurrentRow.Cells("TRANSNO").Value)
    End Function

    Protected Sub LoadData()
        Try
            ' Sorting by TransNo after the date puts payments made on the same day newest first as
            ' well.
            DbGCash.DataSource = EditTable.SqlTable("SELECT TRANSNO, TRANSDATE, PAYTYPE, CHEQNO, AMOUNT, DEPINC, PAIDBY, NOTES FROM CASH WHERE CUST_ID = @P ORDER BY TRANSDATE DESC, TRANSNO DESC", "@P", SysFunc.FillInSpace(cCust, 20))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Customer Payments Database Connection - SQL Error")
        End Try
    End Sub

    Private Function ShowCust() As Boolean
        ' The label and grid are cleared first, so a failed lookup shows nothing left over from
        ' the customer before.
        lblCust.ResetText()
        DbGCash.DataSource = Nothing
        If SysVar.TCustomerTable.Find("CUST_ID:" & SysFunc.PrepareStr(SysFunc.FillInSpace(cCust, 20)), "CUSTOMER_CUSTID", False, False) Then
            lblCust.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim
            LoadData()
            Return True
        End If
        MsgBox("Customer Code NOT on File.", MsgBoxStyle.Critical, "Customer Code Validation")
        Return False
    End Function

    Private Sub PayHist_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(txtSchCustCode, "Enter Customer Code. Press F5 or Double Click to Browse Customer File")
        ToolTip.SetToolTip(btnView, "Detail List of Invoices Paid by Highlighted Payment")
        ToolTip.SetToolTip(btnPrint, "Print Receipt of Highlighted Payment")
        ToolTip.SetToolTip(btnReverse, "Reverse Highlighted Payment - This will reverse the payment on all Invoices Paid by it")
        ToolTip.SetToolTip(BtnExit, "Close and Exit " & Text & " screen")
        txtSchCustCode.Text = cCust
        ' A blank code skips the lookup, so the screen opens without a "not on file" message.
        If cCust.Length > 0 Then ShowCust()
    End Sub

    Private Sub PayHist_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        '/*all enter key stroke will produce a tab key instead - move to next field*/
        If e.KeyChar = ChrW(Keys.Return) Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub LookCustomer()
        ' The shared value is reset before the lookup and read back only when the dialog returns
        ' OK.
        SysVar.iStrData = " "
        Dim dTempl As New LookCust(txtSchCustCode.Text, "CUSTID")
        If dTempl.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then txtSchCustCode.Text = SysVar.iStrData.ToString.Trim
        dTempl.Dispose()
    End Sub

    Private Sub txtSchCustCode_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSchCustCode.DoubleClick
        If Not txtSchCustCode.ReadOnly Then LookCustomer()
    End Sub

    Private Sub txtSchCustCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSchCustCode.KeyDown
        If e.KeyCode = Keys.F5 And Not txtSchCustCode.ReadOnly Then
            e.Handled = True
            LookCustomer()
        End If
    End Sub

    Private Sub txtSchCustCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSchCustCode.Validating
        ' Skipped when the code is fixed or when focus is moving to Exit, so the user can leave
        ' without entering a valid code.
        If txtSchCustCode.ReadOnly Or ActiveControl Is BtnExit Then Exit Sub
        cCust = txtSchCustCode.Text.Trim.ToUpper
        If cCust.Length = 0 Then
            lblCust.ResetText()
            DbGCash.DataSource = Nothing
            MsgBox("Blank Customer Code.", MsgBoxStyle.Critical, "Customer Code Validation")
        ElseIf Not ShowCust() Then
            ' An unknown code cancels validation and focus stays in the field until a valid code
            ' is entered.
            e.Cancel = True
        End If
    End Sub

    Private Sub btnView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnView.Click
        If CurTrans() = 0 Then Exit Sub
        Dim VP As New VPayDet(CurTrans())
        VP.ShowDialog(Me)
        VP.Dispose()
    End Sub

    Private Sub DbGCash_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DbGCash.CellDoubleClick
        ' A row index below zero is the header row, so double-clicking a header opens nothing.
        If e.RowIndex >= 0 Then btnView_Click(sender, e)
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' Printing a receipt needs AR maintenance access with the "WV" rights as well as a
        ' highlighted payment.
        If CurTrans() = 0 OrElse Not SysFunc.ScrAccess(SysVar.AR_MAINTENANCE, "WV") Then Exit Sub
        Dim PrintRec As New PrPayRec(CurTrans())
        PrintRec.ShowDialog(Me)
        PrintRec.Dispose()
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
End Class
