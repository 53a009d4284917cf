''' <summary>
''' Service request of a work order: the job lines in WORDDET, one row per line, which PrWO prints.
''' Mode "ADD" or "EDIT" saves the lines, "VIEW" only shows them.
''' </summary>
Public Class WODet
    Private nOrdNum As Long
    Private cMode As String

    Public Sub New(ByVal ordNum As Long, Optional ByVal mode As String = "ADD")
        InitializeComponent()
        nOrdNum = ordNum
        ' Trimmed and upper-cased so " view" matches VIEW; any other value, not only ADD or EDIT,
        ' keeps Save available.
        cMode = mode.ToString.Trim.ToUpper
    End Sub

    Private Sub WODet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "Work Order " & Str(nOrdNum).Trim & " - Service Request"
        ToolTip.SetToolTip(txtJobs, "Enter the work requested, one job per line")
        ToolTip.SetToolTip(btnSave, "Save Service Request and Exit")
        ToolTip.SetToolTip(btnCancel, "Cancel and Exit - Changes will not be saved")
        Dim cJobs As New System.Text.StringBuilder
        SysVar.TWordDetTable.ActiveIndex = "WORDDET_ORDERNUM"
        ' Rows of one order sit together under this index, so the loop reads from the first match
        ' until the order number changes, one JobDet per text line.
        If SysVar.TWordDetTable.Find("ORDERNUM:" & nOrdNum, "WORDDET_ORDERNUM", False, False) Then
            Do While DBFOpen.GetInt64Data(SysVar.TWordDetTable, "OrderNum") = nOrdNum And Not SysVar.TWordDetTable.EndOfTable
                cJobs.AppendLine(DBFOpen.GetStrData(SysVar.TWordDetTable, "JobDet").ToString.Trim)
                SysVar.TWordDetTable.Next()
            Loop
        End If
        ' TrimEnd drops the line break AppendLine leaves after the last job.
        txtJobs.Text = cJobs.ToString.TrimEnd
        If cMode = "VIEW" Then
            txtJobs.ReadOnly = True
            btnSave.Visible = False
            btnCancel.Text = "E&xit"
        End If
        txtJobs.SelectionStart = txtJobs.Text.Length
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim nDetNum As Long = 0
        ' The old lines are removed and the text box is written back, one row per non-blank line.
        Do While SysVar.TWordDetTable.Find("ORDERNUM:" & nOrdNum, "WORDDET_ORDERNUM", False, False)
            If Not DBFOpen.LockRecord(SysVar.TWordDetTable, "Work Order Service Request") Then Exit Sub
            SysVar.TWordDetTable.Delete()
        Loop
        SysVar.TWordDetTable.ActiveIndex = "WORDDET_ORDDETNUM"
        SysVar.TWordDetTable.Last()
        ' OrdDetNum runs across all orders: it continues from the highest on file, or from 0 when
        ' the table is empty, so a last value of 41 and three jobs give 42, 43 and 44.
        If Not SysVar.TWordDetTable.EndOfTable And Not SysVar.TWordDetTable.StartOfTable Then nDetNum = DBFOpen.GetInt64Data(SysVar.TWordDetTable, "OrdDetNum")
        For Each cLine As String In txtJobs.Lines
            ' Blank lines are skipped: Brakes, an empty line and Oil store two rows.
            If cLine.Trim.Length > 0 Then
                nDetNum = nDetNum + 1
                SysVar.TWordDetTable.Insert()
                SysVar.TWordDetTable.PutInt64("OrdDetNum", nDetNum)
                SysVar.TWordDetTable.PutInt64("OrderNum", nOrdNum)
                SysVar.TWordDetTable.PutString("JobDet", cLine.Trim)
                SysVar.TWordDetTable.Post()
                SysVar.TWordDetTable.Unlock(SysVar.TWordDetTable.CurrentRow.RowId)
            End If
        Next
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
