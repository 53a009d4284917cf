''' <summary>
''' A modal dialog for viewing and editing the one note record kept for an invoice in
''' SysVar.TInvNoteTable, found by the key "INVOICE:" plus the invoice number on the INVNOTE_INVOICE
''' index. The caller passes the invoice number and a mode to the constructor. On load, the form
''' fills the text box from the stored record if one is found, and "VIEW" mode makes it read-only.
''' Save inserts a record, or locks and updates the existing one, or deletes it. Cancel clears
''' SysVar.iRetVal and returns No.
''' </summary>
Public Class InvNote
    Private cMode As String
    Private nInvoice As Long

    Public Sub New()
        InitializeComponent()
    End Sub

    Friend Sub New(ByVal nInv As Long, ByVal cM As String)
        Me.New()
        nInvoice = nInv
        ' The mode is trimmed and upper-cased so the "VIEW" test in LoadNoteRec ignores case and
        ' surrounding spaces.
        cMode = cM.ToString.Trim.ToUpper
    End Sub

    Private Sub LoadNoteRec()
        lblInvoice.Text = nInvoice.ToString
        ' A successful Find makes the matching record the table's current row, which GetStrData
        ' then reads.
        If SysVar.TInvNoteTable.Find("INVOICE:" & nInvoice, "INVNOTE_INVOICE", False, False) Then
            txtNotes.Text = DBFOpen.GetStrData(SysVar.TInvNoteTable, "Notes").ToString.Trim
            txtNotes.Focus()
        Else
            txtNotes.Clear()
            txtNotes.Focus()
        End If
        If cMode = "VIEW" Then
            txtNotes.Enabled = False
            btnSave.Visible = False
            btnCancel.Text = "E&xit"
            ' The exit button is recentred once Save is hidden. For example, a form 400 wide gives
            ' Left = 200 - 47 = 153.
            btnCancel.Left = Me.Size.Width / 2.0 - 94 / 2
            ToolTip.SetToolTip(btnCancel, "Close and Exit Invoice Notes Screen")
        End If
    End Sub

    Private Sub InvNote_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        cMode = Nothing
        nInvoice = Nothing
        GC.Collect()
    End Sub

    Private Sub InvNote_Load(sender As Object, e As EventArgs) Handles Me.Load
        ToolTip.SetToolTip(txtNotes, "Enter Notes to print on Invoice that is directly related to Invoice # displayed")
        ToolTip.SetToolTip(btnSave, "Save Invoice Notes Record and Exit")
        ToolTip.SetToolTip(btnCancel, "Close and Exit Invoice Notes Screen")
        LoadNoteRec()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        SysVar.iRetVal = ""
        DialogResult = DialogResult.No
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' Blank or whitespace-only text deletes a stored note, as Delete Notes does, so no notes
        ' page prints; with no note stored it writes nothing. The dialog returns OK either way.
        If txtNotes.Text.ToString.Trim.ToString.Length > 0 Then
            ' A missing record is inserted with its invoice number. An existing one must be locked
            ' first; if the lock fails, nothing is written and the dialog stays open.
            If Not SysVar.TInvNoteTable.Find("INVOICE:" & nInvoice, "INVNOTE_INVOICE", False, False) Then
                SysVar.TInvNoteTable.Insert()
                SysVar.TInvNoteTable.PutInt64("Invoice", nInvoice)
            Else
                If Not DBFOpen.LockRecord(SysVar.TInvNoteTable, "Invoice Notes Record") Then
                    MsgBox("Invoice Notes Record Locked by another.  Cannot Save record.", MsgBoxStyle.Critical, "Save Changes to Invoice Notes Record")
                    Exit Sub
                End If
            End If
            SysVar.TInvNoteTable.PutString("Notes", txtNotes.Text.ToString.Trim)
            SysVar.TInvNoteTable.PutString("UserId", SysVar.iUserId.ToString.Trim)
            SysVar.TInvNoteTable.PutDateTime("ChgDate", Now)
            SysVar.TInvNoteTable.Post()
            ' Releases the row lock after posting, for both inserted and updated rows.
            SysVar.TInvNoteTable.Unlock(SysVar.TInvNoteTable.CurrentRow.RowId)
        ElseIf SysVar.TInvNoteTable.Find("INVOICE:" & nInvoice, "INVNOTE_INVOICE", False, False) Then
            ' Deleting needs the same lock as updating.
            If Not DBFOpen.LockRecord(SysVar.TInvNoteTable, "Invoice Notes Record") Then
                MsgBox("Invoice Notes Record Locked by another.  Cannot Save record.", MsgBoxStyle.Critical, "Save Changes to Invoice Notes Record")
                Exit Sub
            End If
            SysVar.TInvNoteTable.Delete()
        End If
        DialogResult = DialogResult.OK
    End Sub
End Class
