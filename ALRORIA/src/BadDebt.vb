' Lets the user mark an invoice as bad debt with an effective date, or remove that mark. Load
' finds the invoice by number, stores its current state in lBad, and sets the labels, date and
' tooltips to match. Save finds the invoice again, locks it, switches the flag, posts, unlocks and
' updates the customer's credit limit. The caller reads DialogResult: OK after a save, No on
' cancel. Both handlers move the shared SysVar.TInvoiceTable cursor.
Option Strict Off
Option Explicit On

Public Class BadDebt
	''' <summary>
	''' Set only by the Friend constructor. With the parameterless one it stays 0.
	''' </summary>
	Dim nInvoice As Long
    ''' <summary>
    ''' True when the invoice was already bad debt at load. Save then clears the flag instead of
    ''' setting it.
    ''' </summary>
    Dim lBad As Boolean

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Friend Sub New(ByVal nInv As Long)
        Me.New()
        nInvoice = nInv
    End Sub

    Private Sub BadDebt_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        SysVar.iDispArList = True
        lBad = False
        ' If the invoice is not found, the controls keep their designer defaults and lBad stays
        ' False.
        If SysVar.TInvoiceTable.Find("INVOICE:" & nInvoice, "INVOICE_INVOICE", False, False) Then
            lblInvoice.Text = nInvoice.ToString()
            If GetBooleanData(SysVar.TInvoiceTable, "BadDebt") Then
                lBad = True
                ChkBadDebt.Checked = True
                ChkBadDebt.Text = "Remove Invoice as Bad Debt"
                If SysVar.TInvoiceTable.Get("AsOfBd").IsNull Then
                    C1DAsOfBD.ValueIsDbNull = True
                Else
                    C1DAsOfBD.Value = SysVar.TInvoiceTable.Get("AsOfBd").Value
                End If
                btnSave.Text = "&Remove Bad Debt"
                ToolTip.SetToolTip(C1DAsOfBD, "Effective Date Invoice Marked as Bad Debt")
                ToolTip.SetToolTip(btnSave, "Remove Invoice as Bad Debt and Exit")
            Else
                lBad = False
                ' The box is checked in both branches, so its state never decides the action.
                ChkBadDebt.Checked = True
                ChkBadDebt.Text = "Mark Invoice as Bad Debt"
                C1DAsOfBD.Value = Now.Date
                ToolTip.SetToolTip(ChkBadDebt, "Check to Mark Invoice as Bad Debt")
                ToolTip.SetToolTip(C1DAsOfBD, "Enter Effective Date of Invoice as Bad Debt")
                ToolTip.SetToolTip(btnSave, "Mark Invoice as Bad Debt and Exit")
            End If
        End If
        ToolTip.SetToolTip(btnCancel, "Cancel and Exit")
        Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub BadDebt_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter is swallowed and sent on as Tab, so it moves focus instead of acting on a control.
        If eventArgs.KeyChar = Chr(13) Then
            eventArgs.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub


	
    Private Sub btnCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnCancel.Click
        DialogResult = System.Windows.Forms.DialogResult.No
    End Sub


    Private Sub btnSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnSave.Click
        Dim sSid As String

        ' A date is required only when marking. Removing clears AsOfBd whatever the picker holds.
        If (C1DAsOfBD.ValueIsDbNull AndAlso lBad = False) Then
            MsgBox("Please Enter Effective Date Invoice to be Marked as Bad Debt", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Mark Invoices as Bad Debt")
        Else
            Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            Dim bLckSuccess As Boolean
            If SysVar.TInvoiceTable.Find("INVOICE:" & nInvoice, "INVOICE_INVOICE", False, False) Then
                ' The customer id is read before locking and used after the unlock to update the
                ' credit limit.
                sSid = GetStrData(SysVar.TInvoiceTable, "Cust_Id").ToString()
                bLckSuccess = LockRecord(SysVar.TInvoiceTable, "Invoice Header Record")
                If bLckSuccess Then
                    With SysVar.TInvoiceTable
                        If lBad = True Then
                            .PutBoolean("BadDebt", False)
                            .PutNull("AsOfBd")
                        Else
                            .PutBoolean("BadDebt", True)
                            .PutDateTime("AsOfBd", CDate(C1DAsOfBD.Value))

                        End If
                        .Post()
                        .Unlock(.CurrentRow.RowId)
                    End With
                    UpdateCreditLimit(sSid.ToString())
                    ' This puts the shared table back on this invoice before the dialog closes.
                    SysVar.TInvoiceTable.Find("INVOICE:" & nInvoice, "INVOICE_INVOICE", False, False)
                    DialogResult = System.Windows.Forms.DialogResult.OK
                Else
                    ' The dialog stays open, so the user can retry or cancel.
                    MsgBox("Invoice Locked by Another User. CANNOT Save Record.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Mark/Remove Invoice as Bad Debt")
                End If
            End If
            Cursor.Current = System.Windows.Forms.Cursors.Default
        End If
    End Sub

End Class
