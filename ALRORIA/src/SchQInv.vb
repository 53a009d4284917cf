' Runs a small search dialog where the user enters an invoice number or a work order number. Each
' entered number is looked up in the shared invoice table, and the match is left in
' SysVar.iInvoiceNum before the dialog closes with OK. On load, SysVar.iInvoiceNum is set to the
' number passed to the constructor, so Exit leaves that value in place.
Option Strict Off
Option Explicit On
Partial Public Class SchQInv
    Inherits System.Windows.Forms.Form
    Private nInvNum As Int64

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Friend Sub New(ByVal nNum As Int64)
        Me.New()
        nInvNum = nNum
    End Sub

    Private Sub SchQInv_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        nInvNum = 0
        GC.Collect()
    End Sub
    Private Sub SchQInv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Turns Enter into Tab so the user can step through the fields with Enter.
            SendKeys.Send("{Tab}")
        End If
    End Sub
    Private Sub SchQInv_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(C1NSchInv, "Enter Invoice Number you are looking for")
        ToolTip.SetToolTip(C1NSchWO, "Enter Work Order # you are looking for")
        ToolTip.SetToolTip(btnExit, "Close and Exit Quick Invoice Search Screen")
        ToolTip.SetToolTip(btnOK, "Return To Invoice Screen")

        C1NSchWO.Value = 0
        C1NSchInv.Value = 0
        ' Uses 0 when the parameterless constructor was used.
        SysVar.iInvoiceNum = nInvNum
        Cursor.Current = Cursors.Default
    End Sub
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' Setting DialogResult closes the form when it is shown modally.
        DialogResult = Windows.Forms.DialogResult.No
    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim nInvoiceNum As Long = 0
        Dim nOrderNum As Long = 0

        nInvoiceNum = C1NSchInv.Value
        nOrderNum = C1NSchWO.Value
        ' Zero or negative entries in both fields stop here, since neither lookup runs for them.
        If nInvoiceNum <= 0 And nOrderNum <= 0 Then
            MsgBox("Please Enter Invoice or Work Order Number to search Invoice by.", MsgBoxStyle.Critical, "Search Invoice")
            Exit Sub
        End If
        ' The work order lookup runs first, so when both numbers are given, the invoice lookup
        ' below overwrites its result. For example, order 5 finds invoice 100, then invoice 200 is
        ' found, and iInvoiceNum ends as 200.
        If nOrderNum > 0 Then           'If there is work order, look that up first.
            If SysVar.TInvoiceTable.Find("ORDERNUM:" & nOrderNum, "INVOICE_ORDERNUM", False, False) Then
                ' Reads the Invoice field of the record that Find positioned on.
                SysVar.iInvoiceNum = DBFOpen.GetInt64Data(SysVar.TInvoiceTable, "Invoice")
            Else
                MsgBox("Work Order Number Not on file.", MsgBoxStyle.Critical, "Search Invoice")
                ' A failed lookup leaves the dialog open and skips the invoice search.
                Exit Sub
            End If
        End If
        If nInvoiceNum > 0 Then                 'If Invoice Number non zero ,look up the invoice table first to make sure it is on file. Actually, there is a key exist for invoice number.
            If SysVar.TInvoiceTable.Find("INVOICE:" & nInvoiceNum, "INVOICE_INVOICE", False, False) Then
                SysVar.iInvoiceNum = DBFOpen.GetInt64Data(SysVar.TInvoiceTable, "Invoice")
            Else
                MsgBox("Invoice Number Not on file.", MsgBoxStyle.Critical, "Search Invoice")
                Exit Sub
            End If
        End If
        nInvoiceNum = 0
        nOrderNum = 0
        ' Only reached when every requested lookup succeeded.
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
