''' <summary>
''' Sublet jobs (SUBLET) of invoice nInv: each opens in EditSubLet and prints through PrSublet.
''' Jobs of an invoice that is no longer OPEN are only viewed.
''' </summary>
Public Class InvSubLet
    Private nInvoice As Long
    ''' <summary>
    ''' True only when the invoice is found and its trimmed InvStat is "OPEN"; otherwise it stays
    ''' False and the jobs can only be viewed.
    ''' </summary>
    Private lOpen As Boolean

    Public Sub New(ByVal nInv As Long)
        InitializeComponent()
        nInvoice = nInv
    End Sub

    Private Sub LoadSubLets()
        Try
            ' SqlTable takes the parameter name and value. SUBLETNO is the first column, which is
            ' what CurSub and OpenSubLet read as Cells(0).
            DgvSub.DataSource = EditTable.SqlTable("SELECT SUBLETNO, SUBDATE, VENDOR, VENDORINV, HOURS, PERHOUR, SUBTOTAL, TOTAL, JOBDESC FROM SUBLET WHERE INVOICE = @Inv ORDER BY SUBDATE, SUBLETNO", "@Inv", nInvoice)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Invoice Sublet Jobs Database Connection - SQL Error")
        End Try
    End Sub

    ''' <summary>
    ''' Returns the highlighted SUBLETNO, or 0 when no row is current; callers treat 0 or less as
    ''' "nothing chosen".
    ''' </summary>
    Private Function CurSub() As Long
        If DgvSub.CurrentRow Is Nothing Then Return 0
        Return CLng(DgvSub.CurrentRow.Cells(0).Value)
    End Function

    Private Sub InvSubLet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(btnAdd, "Add a Sublet Job to the Invoice")
        ToolTip.SetToolTip(btnEdit, "Edit the Sublet Job Highlighted")
        ToolTip.SetToolTip(btnView, "View the Sublet Job Highlighted")
        ToolTip.SetToolTip(btnPrint, "Print the Sublet Request of the Job Highlighted")
        ToolTip.SetToolTip(btnDel, "Delete the Sublet Job Highlighted")
        ToolTip.SetToolTip(btnExit, "Close and Exit Invoice Sublet Jobs Screen")
        Text = "Invoice " & nInvoice & " Sublet Jobs"
        If SysVar.TInvoiceTable.Find("INVOICE:" & nInvoice, "INVOICE_INVOICE", False, False) Then lOpen = DBFOpen.GetStrData(SysVar.TInvoiceTable, "InvStat").ToString.Trim = "OPEN"
        ' Add, Edit and Delete appear only for open invoices; View and Print remain available in
        ' every case.
        btnAdd.Visible = lOpen : btnEdit.Visible = lOpen : btnDel.Visible = lOpen
        LoadSubLets()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub InvSubLet_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        '/*all enter key stroke will produce a tab key instead - move to next field*/
        If e.KeyChar = ChrW(Keys.Return) Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    ''' <summary>
    ''' Opens EditSubLet modally. Only after OK is the grid reloaded and the row whose SUBLETNO
    ''' equals SysVar.iRetVal reselected; when no row matches, the current cell stays where the new
    ''' binding put it.
    ''' </summary>
    Private Sub OpenSubLet(ByVal nSub As Long, ByVal lNew As Boolean, ByVal cMode As String)
        Dim fSub As New EditSubLet(nInvoice, nSub, lNew, cMode)
        If fSub.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            LoadSubLets()
            For Each r As DataGridViewRow In DgvSub.Rows
                If r.Cells(0).Value.ToString = SysVar.iRetVal.ToString.Trim Then DgvSub.CurrentCell = r.Cells(0)
            Next
        End If
        fSub.Dispose()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' A sublet number of 0 together with lNew = True asks for a new job.
        OpenSubLet(0, True, "ADD")
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If CurSub() > 0 Then OpenSubLet(CurSub(), False, "EDIT")
    End Sub

    Private Sub btnView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnView.Click
        If CurSub() > 0 Then OpenSubLet(CurSub(), False, "VIEW")
    End Sub

    Private Sub DgvSub_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvSub.CellDoubleClick
        ' RowIndex >= 0 ignores double-clicks on the header. The mode follows lOpen, so a closed
        ' invoice opens read-only.
        If e.RowIndex >= 0 And CurSub() > 0 Then OpenSubLet(CurSub(), False, If(lOpen, "EDIT", "VIEW"))
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        If CurSub() <= 0 Then Exit Sub
        Dim fPrint As New PrSublet(nInvoice, CurSub())
        fPrint.ShowDialog(Me)
        fPrint.Dispose()
    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        ' Deleting needs write access through ScrAccess on INVOICE_SUPERVISOR. Without it the
        ' click does nothing and shows no message.
        If CurSub() <= 0 OrElse Not SysFunc.ScrAccess(SysVar.INVOICE_SUPERVISOR, "W") Then Exit Sub
        If MsgBox("Delete Sublet Job " & CurSub() & "?", MsgBoxStyle.YesNo, "Delete Invoice Sublet Job") <> MsgBoxResult.Yes Then Exit Sub
        ' Deletes only when the job is found and locked; Post commits the delete before the grid
        ' is reloaded.
        If SysVar.TSubLetTable.Find("SUBLETNO:" & CurSub(), "SUBLET_SUBLETNO", False, False) AndAlso DBFOpen.LockRecord(SysVar.TSubLetTable, "Invoice Sublet Job Record") Then
            SysVar.TSubLetTable.Delete()
            SysVar.TSubLetTable.Post()
            LoadSubLets()
        Else
            MsgBox("Invoice Sublet Job Record Locked by Another User. Cannot Delete!", MsgBoxStyle.Critical, "Delete Invoice Sublet Job")
        End If
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
End Class
