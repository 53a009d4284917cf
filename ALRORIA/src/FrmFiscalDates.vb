''' <summary>
''' Sets the transactions posting period: SYSVALUE FiscalStart and FiscalEnd.
''' </summary>
Public Class FrmFiscalDates

    ''' <summary>
    ''' Load reads the single system-values row, and Save writes that same row.
    ''' </summary>
    Private Sub FrmFiscalDates_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(C1DFromDate, "First day of the Transactions Posting Period")
        ToolTip.SetToolTip(C1DToDate, "Last day of the Transactions Posting Period")
        ToolTip.SetToolTip(btnSave, "Save the Transactions Posting Period")
        ToolTip.SetToolTip(btnExit, "Exit without saving")
        ' First positions TSysValueTable on its row before the Get calls read FiscalStart and
        ' FiscalEnd.
        TSysValueTable.First()
        C1DFromDate.Value = TSysValueTable.Get("FiscalStart").Value
        C1DToDate.Value = TSysValueTable.Get("FiscalEnd").Value
        ' A null stored date falls back to the current calendar year, so both pickers always show
        ' a date: 1 January for the start and 31 December for the end.
        If C1DFromDate.ValueIsDbNull Then C1DFromDate.Value = New Date(Today.Year, 1, 1)
        If C1DToDate.ValueIsDbNull Then C1DToDate.Value = New Date(Today.Year, 12, 31)
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' If either date is empty, the form stays open and nothing is saved. Equal dates are
        ' accepted, because only a start later than the end is rejected.
        If C1DFromDate.ValueIsDbNull Or C1DToDate.ValueIsDbNull Then Exit Sub
        If CDate(C1DFromDate.Value) > CDate(C1DToDate.Value) Then
            MsgBox("The Posting Period ends before it starts!", MsgBoxStyle.Critical, "Transactions Posting Period")
            Exit Sub
        End If
        TSysValueTable.First()
        If LockRecord(TSysValueTable, "Systems File Record") Then
            ' .Date drops any time of day, so only the calendar dates are stored.
            TSysValueTable.PutDateTime("FiscalStart", CDate(C1DFromDate.Value).Date)
            TSysValueTable.PutDateTime("FiscalEnd", CDate(C1DToDate.Value).Date)
            TSysValueTable.Post()
            TSysValueTable.Unlock(TSysValueTable.CurrentRow.RowId)
        End If
        ' OK is returned whether or not LockRecord succeeded.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

End Class
