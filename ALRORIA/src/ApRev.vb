' Lists one vendor's payment transactions in a grid and reverses a highlighted payment, undoing
' its effect on the invoices it paid. The vendor code is chosen by typing or through a lookup
' dialog. When the vendor box is validated, the code is checked against the vendor table, the
' vendor's name is shown and LoadData fills the grid. View, print and reverse all take the
' payment's transaction id from column 6 of the highlighted row. Reversal works on the shared
' SysVar tables in order: lock the payment record, delete each detail line while restoring the
' linked invoice's amounts, then delete the payment record and reload the grid.
Imports System.ComponentModel
Imports VistaDB
Imports VistaDB.Engine
Imports VistaDB.DDA
Imports VistaDB.Provider
Imports C1.Win.C1TrueDBGrid

Public Class ApRev
    ''' <summary>
    ''' LoadData replaces this with a new DataSet on each load, and it stays Nothing until the first
    ''' successful validation.
    ''' </summary>
    Private dsPayCash As DataSet   'holds array of paycash file for display purpose - only cashed  paycash trans.

    Private Sub LookVendor()
        ' The lookup dialog's choice comes back through the shared SysVar.iStrData. The value is
        ' reset first and read back only when the dialog returns OK.
        SysVar.iStrData = " "
        Dim LookVend1 As New LookVend(txtSchVendor.Text.ToString)
        If LookVend1.ShowDialog() = DialogResult.OK Then
            txtSchVendor.Text = SysVar.iStrData.ToString
        End If
        LookVend1.Dispose()
    End Sub

    Private Sub LoadData()
        'populating datagrid
        Dim RsOK As Boolean
        RsOK = True

        Dim NewVendor As String

        NewVendor = txtSchVendor.Text.ToString.Trim.ToUpper
        ' The code is padded to width 20, as the validation step does before its vendor-table
        ' lookup, so the query and the lookup compare the same form of the code.
        NewVendor = SysFunc.FillInSpace(NewVendor.ToString, 20)

        Dim TSql As String
        ' The vendor is passed as a parameter, and the highest transaction number is listed first.
        TSql = "SELECT * FROM PAYCASH" & " WHERE VENDOR = @VENDOR" & " ORDER BY PAYTRANS DESC"
        ' The loop ends when the fill succeeds or the user cancels after a failure. Each failure
        ' shows the message and, on Retry, runs the query again.
        While RsOK = True
            Try
                Using dbCmd As New VistaDB.Provider.VistaDBCommand(TSql.ToString, SysVar.TConn)
                    dbCmd.Parameters.AddWithValue("@VENDOR", NewVendor.ToString)
                    Using dbAdp As New VistaDB.Provider.VistaDBDataAdapter With {.SelectCommand = dbCmd}

                        ' A fresh DataSet on each load keeps rows of the vendor shown before from
                        ' piling up in the grid.
                        Me.dsPayCash = New DataSet
                        dbAdp.Fill(Me.dsPayCash, "PAYCASH")
                        Me.DbGPayCash.SetDataBinding(Me.dsPayCash, "PAYCASH", True)
                        RsOK = False
                    End Using
                End Using
            Catch sqlEx As Exception
                ' Retry runs the query again through the surrounding loop. Cancel ends the loop.
                If MsgBox(sqlEx.Message, MsgBoxStyle.Critical Or MsgBoxStyle.RetryCancel, "Paybale Payments Database Connection - SQL Error") = MsgBoxResult.Cancel Then
                    RsOK = False
                    ' The grid is emptied, so no payment of the vendor shown before stays listed.
                    If TypeOf Me.DbGPayCash.DataSource Is DataSet Then CType(Me.DbGPayCash.DataSource, DataSet).Clear()
                End If
            End Try
        End While
        NewVendor = Nothing
        TSql = Nothing
    End Sub
    Private Sub ApRev_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(Me.BtnExit, "Close and Exit Reverse Payable Payments screen")
        ToolTip.SetToolTip(Me.btnView, "Detail List of Payable Invoices Paid by Highlighted Payment")
        ToolTip.SetToolTip(Me.btnPrint, "Print Detail List of Payable Invoices Paid by Highlighted Payment")
        ToolTip.SetToolTip(Me.btnReverse, "Reverse Highlighted Payable Payment - This will reverse payment on all Payable Invoices Paid by this Payment")
        ToolTip.SetToolTip(Me.txtSchVendor, "Enter Vendor Code or Press F5 or Double click to browse vendor file. Vendor Payment to Reverse")
        ' Entry is forced to upper case to match the ToUpper applied before each lookup and query.
        Me.txtSchVendor.CharacterCasing = CharacterCasing.Upper


        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    Private Sub ApRev_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter is swallowed and replaced by Tab, so it moves focus to the next control instead of
        ' being handled as a keypress.
        If e.KeyChar = ChrW(13) Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub BtnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub btnReverse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReverse.Click
        'First check if Paycash file is locked by anther user - if not lock and reverse payable balances after selecting corresponding pay det transactions. Delete selected today cash trans. record and close 

        If DbGPayCash.Bookmark >= 0 Then
            Dim TbRec1 As Boolean

            If (MsgBox("Are you Sure you want to reverse the highlighted Payable payment?", MsgBoxStyle.YesNo, "Reverse Payable Payment For Vendor") = MsgBoxResult.Yes) Then

                Dim PayCashId As Int64 = 0
                ' Column 6 of the grid row is read as the PAYTRANS id. View and print use the same
                ' index, so all three depend on the grid's column layout.
                PayCashId = CLng(DbGPayCash(DbGPayCash.Bookmark, 6))
                ' Find makes the matching payment the current row of TPayCashTable. The lock here
                ' and the delete after the loop both act on that current row.
                TbRec1 = SysVar.TPayCashTable.Find("PAYTRANS:" & PayCashId, "PAYCASH_PAYTRANS")
                If TbRec1 = True Then
                    ' If the lock fails, the method leaves before any table has been changed.
                    If DBFOpen.LockRecord(SysVar.TPayCashTable, "Payable Payments Record") = False Then
                        MsgBox("Payable Payments File locked by Another User. CANNOT Reverse until lock released from the other users!", MsgBoxStyle.Critical, "Reverse Payable Payment")
                        Exit Sub
                    End If
                    '................ Now lock and delete paycash record and reverse vendor balances after reversing payable invoices - Lock both paycash and paydet table before doing both reversals and deletion

                    System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
                    ' removes focus from any part of the form to avoid saving in other fields
                    btnReverse.Enabled = False
                    ' These controls stay disabled until the payment record has been deleted, so
                    ' the user cannot change the selection in the middle of the reversal.
                    btnView.Enabled = False
                    Me.DbGPayCash.Enabled = False
                    Me.txtSchVendor.Enabled = False

                    ' TotPaid holds the amount of the single detail line being reversed in the
                    ' current pass, not a running total.
                    Dim TotPaid As Double = 0.0R
                    Dim AmtApplPay As Double
                    Dim PayableId As Int64


                    '.......................   lock transactions to be deleted and reverse amt. paid
                    Dim Tlock2 As Boolean = True
                    ' Each pass finds the first remaining detail line of the payment. A reversed
                    ' line is deleted, so the next Find reaches the following one, and the loop
                    ' ends when none is left. If the detail lock fails, the pass simply repeats,
                    ' so the loop keeps trying until the other user releases it.
                    While Tlock2 = True
                        TbRec1 = SysVar.TPayDetTable.Find("PAYTRANS:" & PayCashId, "PAYDET_PAYTRANS")
                        If TbRec1 = True Then
                            If DBFOpen.LockRecord(SysVar.TPayDetTable, "Payable Payment Detail Record") Then
                                PayableId = DBFOpen.GetInt64Data(SysVar.TPayDetTable, "PayId")
                                TotPaid = DBFOpen.GetDoubleData(SysVar.TPayDetTable, "Amount")
                                'Reverse Payable locked - from sysvar.tpayabletable
                                TbRec1 = SysVar.TPayableTable.Find("PAYID:" & PayableId, "PAYABLE_PAYID")
                                ' From here TbRec1 tells whether the linked invoice was found. If
                                ' it was not found, the detail line is still deleted but no
                                ' invoice is updated.
                                If TbRec1 = True AndAlso DBFOpen.LockRecord(SysVar.TPayableTable, "Payable Invoice Record") = False Then
                                    ' The detail line is left in place and unlocked, so it is found
                                    ' again and both locks are retried.
                                    SysVar.TPayDetTable.Unlock(SysVar.TPayDetTable.CurrentRow.RowId)
                                    Continue While
                                End If
                                SysVar.TPayDetTable.Delete()
                                'save record changes
                                SysVar.TPayDetTable.Post()
                                SysVar.TPayDetTable.Unlock(SysVar.TPayDetTable.CurrentRow.RowId)
                                If TbRec1 = True Then
                                    AmtApplPay = DBFOpen.GetDoubleData(SysVar.TPayableTable, "Amt_Paid") - TotPaid
                                    '   bug amounts becoming less than zero value (0.00001-) due to decimals round error
                                    AmtApplPay = Math.Round(AmtApplPay, 2)
                                    ' Results within ten cents of zero are treated as fully
                                    ' unpaid. Example: 100.04 paid less a line of 100 leaves 0.04,
                                    ' which becomes 0.
                                    If (AmtApplPay >= -0.1 And AmtApplPay <= 0.1) Then AmtApplPay = 0
                                    If AmtApplPay <= 0.0 Then
                                        AmtApplPay = 0.0
                                        ' With nothing left paid, the outstanding balance goes
                                        ' back to the full invoice total.
                                        SysVar.TPayableTable.PutDouble("OutSTand", DBFOpen.GetDoubleData(SysVar.TPayableTable, "Total"))
                                        SysVar.TPayableTable.PutString("Status", "DUE")
                                        SysVar.TPayableTable.PutDouble("Amt_Paid", 0.0)
                                    Else                        '   resets payable balance with last amount paid and outstanding balance because some amt.  was applied to invc. and others not yet.
                                        SysVar.TPayableTable.PutDouble("Amt_Paid", AmtApplPay)
                                        ' Outstanding is the invoice total minus what remains paid
                                        ' by other payments.
                                        AmtApplPay = DBFOpen.GetDoubleData(SysVar.TPayableTable, "Total") - AmtApplPay
                                        SysVar.TPayableTable.PutString("Status", "DUE")
                                        SysVar.TPayableTable.PutDouble("OutSTand", AmtApplPay)
                                    End If
                                    'save record changes
                                    SysVar.TPayableTable.Post()
                                    ' Each invoice is posted and unlocked within its own pass, so
                                    ' only one invoice lock is held at a time.
                                    SysVar.TPayableTable.Unlock(SysVar.TPayableTable.CurrentRow.RowId)
                                End If
                            End If
                        Else                ' paydet trans not found - end of file - end loop
                            Tlock2 = False
                            Exit While
                        End If
                    End While
                    '............. Delete paycash record
                    SysVar.TPayCashTable.Delete()
                    'save record changes
                    SysVar.TPayCashTable.Post()
                    ' The loop moved only the detail and invoice tables, so the payment record
                    ' found before the loop is still the current row that the delete above removed
                    ' and this unlock releases.
                    SysVar.TPayCashTable.Unlock(SysVar.TPayCashTable.CurrentRow.RowId)

                    System.Windows.Forms.Cursor.Current = Cursors.Default
                    MsgBox("Payable Payment Reversed", MsgBoxStyle.OkOnly, "Reverse Highlighted Payable Payment")
                    ' Controls are re-enabled before the reload, so the grid shows the vendor's
                    ' remaining payments.
                    btnReverse.Enabled = True
                    btnView.Enabled = True
                    Me.DbGPayCash.Enabled = True
                    Me.txtSchVendor.Enabled = True
                    'reloads data to reflect deletion of reversed amount
                    LoadData()
                    TotPaid = 0.0
                    AmtApplPay = 0.0
                    PayableId = 0
                    Tlock2 = False
                End If
                PayCashId = 0
            End If
        End If
    End Sub

    Private Sub btnView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnView.Click
        If DbGPayCash.Bookmark >= 0 Then
            Dim PayCashId As Int64 = 0
            PayCashId = CLng(DbGPayCash(DbGPayCash.Bookmark, 6))
            ' The detail dialog receives the payment id, is shown modally and is disposed once it
            ' closes.
            Dim PayDetl As New ApVDet(PayCashId)

            PayDetl.ShowDialog(Me)
            PayDetl.Dispose()

            PayCashId = 0
        End If
    End Sub

    Private Sub txtSchVendor_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSchVendor.DoubleClick
        LookVendor()
    End Sub

    Private Sub txtSchVendor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSchVendor.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookVendor()
        End If
    End Sub

    Private Sub txtSchVendor_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSchVendor.Validating
        Dim VendorCustCode As String
        ' Validation does the lookup for typed codes and for codes chosen in the dialog alike, and
        ' only a found vendor loads the grid.
        VendorCustCode = Me.txtSchVendor.Text.ToString.ToUpper.Trim
        lblVendor.ResetText()
        If VendorCustCode.ToString.Length > 0 Then
            ' Codes shorter than 20 characters are padded. Longer codes are used as entered.
            If VendorCustCode.ToString.Length < 20 Then
                VendorCustCode = SysFunc.FillInSpace(VendorCustCode.ToString, 20)
            End If
            Dim rtn As Boolean

            rtn = SysVar.TVendorTable.Find("VENDOR:" & SysFunc.PrepareStr(VendorCustCode.ToString), "VENDOR_VENDOR")
            ' A found vendor shows its name and reloads the grid for that code.
            If rtn = True Then
                lblVendor.Text = DBFOpen.GetStrData(SysVar.TVendorTable, "Name").ToString.Trim
                LoadData()
            Else
                MsgBox("Vendor Code NOT on File.", MsgBoxStyle.Critical, "Vendor Code Validation")
                If dsPayCash IsNot Nothing AndAlso dsPayCash.Tables.Contains("PAYCASH") Then
                    dsPayCash.Clear()
                    Me.DbGPayCash.Refresh()
                End If
                ' Cancelling keeps focus in the vendor box until a code on file is entered.
                e.Cancel = True
            End If
        Else
            Try
                ' The Try absorbs the NullReferenceException raised when no load has yet created
                ' dsPayCash. A blank code empties the grid but does not cancel validation, so
                ' focus may leave.
                If dsPayCash.Tables.Contains("PAYCASH") Then
                    dsPayCash.Clear()
                    Me.DbGPayCash.Refresh()
                End If
            Catch ex As Exception
            End Try

            MsgBox("Blank Vendor Code.", MsgBoxStyle.Critical, "Vendor Code Validation")
        End If
        VendorCustCode = Nothing
    End Sub

    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        If DbGPayCash.Bookmark >= 0 Then
            Dim PayCashId As Int64 = 0
            PayCashId = CLng(DbGPayCash(DbGPayCash.Bookmark, 6))

            ' This works like View but opens the print form for the same payment id.
            Dim PayDetl As New PrApRec(PayCashId)
            PayDetl.ShowDialog(Me)
            PayDetl.Dispose()

            PayCashId = 0
        End If
    End Sub


End Class
