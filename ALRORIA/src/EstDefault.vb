' Edits two system defaults, the next estimate number and the legal text printed on estimates,
' which are held in the first row of the system values table. Loading the form sets tooltips and
' then fills the fields from that row. Leaving the number field checks it against the estimate
' table. Saving locks the row, writes both values, posts, unlocks and closes, while Cancel closes
' without writing.
Imports C1.Win.C1Input
Imports System.ComponentModel

Public Class EstDefault
    Private Sub LoadSysRec()

        'loads the System Values information into the fields from the file
        If SysVar.TSysValueTable.RowCount = 0 Then
            ' An empty table gets one blank row posted, so First and the reads below always have a
            ' record.
            SysVar.TSysValueTable.Insert()
            SysVar.TSysValueTable.Post()
        End If
        SysVar.TSysValueTable.First()

        C1NEstNum.Value = DBFOpen.GetInt64Data(SysVar.TSysValueTable, "EstNum")
        txtLegalEst.Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "LegalEst").ToString.Trim

        C1NEstNum.Focus()

    End Sub

    'sets up initial values when form is initail loaded
    Private Sub EstDefault_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ToolTip.SetToolTip(C1NEstNum, "Enter Next Estimate Number")
        ToolTip.SetToolTip(txtLegalEst, "Estimate Legal text to print at the bottom of Estimate")
        ToolTip.SetToolTip(btnSave, "Save System Default and Exit")
        ToolTip.SetToolTip(btnCancel, "Close and Exit System Defaults Screen")

        LoadSysRec()

    End Sub

    'returns a enter key as tab 
    Private Sub EstDefault_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MyBase.KeyPress
        ' Enter acts as Tab everywhere except the legal text box, where the key is passed through.
        If e.KeyChar = Chr(13) AndAlso Not txtLegalEst.Focused Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        ' Cancel writes nothing and clears the shared return value.
        SysVar.iRetVal = ""
        Me.Close()

    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        ' if record found the save it
        SysVar.TSysValueTable.First()
        ' Values are written only when the lock is obtained; only then does the form close.
        If DBFOpen.LockRecord(SysVar.TSysValueTable, "Estimates Default record") = True Then

            SysVar.TSysValueTable.PutInt64("EstNum", C1NEstNum.Value)
            SysVar.TSysValueTable.PutString("LegalEst", (txtLegalEst.Text.ToString))
            SysVar.TSysValueTable.Post()
            ' Releases the lock taken by LockRecord, using the current row's id.
            SysVar.TSysValueTable.Unlock(SysVar.TSysValueTable.CurrentRow.RowId)
            Me.Close()
        End If

    End Sub

    Private Sub C1NEstNum_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles C1NEstNum.Validating

        Dim lMaxNum As Int64 = 0

        'get value from form field
        If C1NEstNum.Value Is Nothing OrElse IsDBNull(C1NEstNum.Value) Then
            lMaxNum = 0
        Else
            lMaxNum = CLng(C1NEstNum.Value)
        End If

        If lMaxNum > 0 Then

            'find next higher available  estimate number to assign.
            If SysVar.TEstimateTable.Find("ESTNUM:" & lMaxNum, "ESTIMATE_ESTNUM", False, False) = True Then
                SysVar.TEstimateTable.ActiveIndex = "ESTIMATE_ESTNUM"
                SysVar.TEstimateTable.Last()
                If lMaxNum <= DBFOpen.GetInt64Data(SysVar.TEstimateTable, "EstNum") Then
                    MsgBox("Estimate Number Already on File. Resetting to Last Estimate number on File.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Set Next Estimate Number")
                    SysVar.TEstimateTable.ActiveIndex = "ESTIMATE_ESTNUM"
                    SysVar.TEstimateTable.Last()
                    C1NEstNum.Value = DBFOpen.GetInt64Data(SysVar.TEstimateTable, "EstNum") + 1
                End If
            End If
        Else
            ' An empty, zero or negative entry becomes the highest estimate number plus one, so
            ' 150 gives 151.
            SysVar.TEstimateTable.ActiveIndex = "ESTIMATE_ESTNUM"
            SysVar.TEstimateTable.Last()

            C1NEstNum.Value = DBFOpen.GetInt64Data(SysVar.TEstimateTable, "EstNum") + 1

        End If

        lMaxNum = 0


    End Sub
End Class
