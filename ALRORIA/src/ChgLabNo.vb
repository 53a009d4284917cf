' A form for renaming a labour code, with the new code carried into every table that refers to it.
' The user types a From code, or browses for one with F5 or a double-click, and a To code. Leaving
' the From box checks it against TLabourTable and shows its description. The Merge button checks
' that From exists and To does not, then asks for confirmation. ChangeLabNo asks a second time and
' runs five UPDATE statements in one transaction. The cLabName word set on Load is used in every
' caption and message.
Imports System.ComponentModel
Imports VistaDB.Provider
Public Class ChgLabNo
    ''' <summary>
    ''' Holds "Labour" or "Labor", chosen once in Load; it is cleared again when the form loses
    ''' focus.
    ''' </summary>
    Dim cLabName As String

    Private Sub LookFromLabNo()

        ' The browse dialog returns its choice through the shared iStrData. It is set to a single
        ' space first, so a value left from an earlier lookup is not read back.
        iStrData = " "

        ' The current box text is passed to LookLab. The box is only overwritten when the dialog
        ' closes with OK, so Cancel keeps what was typed.
        Dim FromLabForm As New LookLab(txtFromLabNo.Text.ToString)
        If FromLabForm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtFromLabNo.Text = iStrData.ToString
        End If
        FromLabForm.Dispose()
    End Sub

    Private Sub ChgLabNo_Leave(sender As Object, e As EventArgs) Handles MyBase.Leave
        cLabName = Nothing

        GC.Collect()
    End Sub

    Private Sub ChgLabNo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The spelling is decided before any tooltip or caption is built, because each of them
        ' concatenates cLabName.
        cLabName = "Labour"
        If RetIsItUS() = True Then
            cLabName = "Labor"
        End If
        Me.Text = "Change " & cLabName.ToString & " Code"

        ToolTip.SetToolTip(btnExit, "Close and Exit Change " & cLabName.ToString & " Code")
        ToolTip.SetToolTip(btnMerge, "Change FROM " & cLabName.ToString & " Code to " & cLabName.ToString & " Code")
        ToolTip.SetToolTip(txtFromLabNo, cLabName.ToString & " Code to change From. Press F5 or Double Click to Browse " & cLabName.ToString & " File")
        ToolTip.SetToolTip(txtToLabNo, cLabName.ToString & " Code to Change TO")
        ' Both boxes force upper case as the user types. ChangeLabNo re-reads the boxes without
        ' calling ToUpper, so this keeps its codes in the same case the validation saw.
        txtFromLabNo.CharacterCasing = CharacterCasing.Upper
        txtToLabNo.CharacterCasing = CharacterCasing.Upper
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub ChgLabNo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MyBase.KeyPress
        ' Enter is swallowed and replaced with a Tab, so Enter moves to the next control instead
        ' of triggering anything else.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Close()
    End Sub

    Private Sub btnMerge_Click(sender As Object, e As EventArgs) Handles btnMerge.Click

        Dim cFromLabNo As String = txtFromLabNo.Text.ToString.Trim
        Dim cToLabNo As String = txtToLabNo.Text.ToString.Trim
        ' Both codes must be non-blank after trimming. Otherwise the else branch reports the first
        ' blank one, From before To.
        If cFromLabNo.ToString.Length > 0 And cToLabNo.ToString.Length > 0 Then
            ' Codes shorter than 20 characters go through FillInSpace with 20, so lookups use the
            ' same form of the code as the UPDATE parameters in ChangeLabNo.
            If cFromLabNo.ToString.Length < 20 Then cFromLabNo = FillInSpace(cFromLabNo.ToString, 20)
            If cToLabNo.ToString.Length < 20 Then cToLabNo = FillInSpace(cToLabNo.ToString, 20)

            ' Before any change, From must exist in the LABOUR_LABNO index and To must not, so the
            ' rename can never merge into an existing code.
            If TLabourTable.Find("LABNO:" & PrepareStr(cFromLabNo.ToString), "LABOUR_LABNO", False, False) = False Then
                MsgBox("FROM " & cLabName.ToString & " Code NOT on File.", vbCritical, cLabName.ToString & " Code Validation")
            ElseIf TLabourTable.Find("LABNO:" & PrepareStr(cToLabNo.ToString), "LABOUR_LABNO", False, False) = True Then
                MsgBox("To " & cLabName.ToString & " Code already on file. Please Enter a Unique " & cLabName.ToString & " Code that is not on file.", vbCritical, "Labour Code Validation")
            Else
                ' This is the first of two confirmations; ChangeLabNo asks again before touching
                ' the database.
                If MsgBox("Cannot Reverse this procedure. Change " & cLabName.ToString & " Code?", vbYesNo, "Change " & cLabName.ToString & " Code") = vbYes Then
                    ChangeLabNo()
                End If
            End If
        Else

            If cFromLabNo.ToString.Length = 0 Then
                MsgBox("From " & cLabName.ToString & " Code Blank!", MsgBoxStyle.Critical, "Change " & cLabName.ToString & " Code")
            ElseIf cToLabNo.ToString.Length = 0 Then
                MsgBox("To " & cLabName.ToString & " Code Blank!", MsgBoxStyle.Critical, "Change " & cLabName.ToString & " Code")
            End If

        End If
        cFromLabNo = Nothing
        cToLabNo = Nothing
    End Sub

    Private Sub txtFromLabNo_DoubleClick(sender As Object, e As EventArgs) Handles txtFromLabNo.DoubleClick
        LookFromLabNo()
    End Sub

    Private Sub txtFromLabNo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtFromLabNo.KeyDown
        If e.KeyCode = Windows.Forms.Keys.F5 Then
            e.Handled = True
            LookFromLabNo()
        End If
    End Sub

    Private Sub txtFromLabNo_Validating(sender As Object, e As CancelEventArgs) Handles txtFromLabNo.Validating

        Dim cFromLabNo As String = txtFromLabNo.Text.ToString.ToUpper.Trim
        lblFromLabNo.ResetText()
        ' A blank From box is not checked here, so the user can leave the field; btnMerge reports
        ' the blank instead.
        If cFromLabNo.ToString.Length > 0 Then
            If cFromLabNo.ToString.Length < 20 Then cFromLabNo = FillInSpace(cFromLabNo.ToString, 20)
            ' For example, "ab" is typed as "AB", trimmed to length 2, passed through FillInSpace
            ' to 20, and then looked up. On a hit, the row's Descript is shown beside the box.
            If TLabourTable.Find("LABNO:" & PrepareStr(cFromLabNo.ToString), "LABOUR_LABNO", False, False) = True Then
                lblFromLabNo.Text = GetStrData(TLabourTable, "Descript").ToString.Trim
            Else
                MsgBox("From " & cLabName.ToString & " Code NOT on File.", vbCritical, cLabName.ToString & " Code Validation")
                ' On a miss the box is cleared and Cancel keeps focus in it, so an unknown From
                ' code cannot be left behind.
                txtFromLabNo.Clear()
                e.Cancel = True
            End If
        End If
        cFromLabNo = Nothing

    End Sub

    Private Sub ChangeLabNo()
        If MsgBox("Are You Sure?", MsgBoxStyle.YesNo, "Change " & cLabName.ToString & " Code") <> vbNo Then

            ' The codes are re-read from the boxes rather than passed in, so this relies on
            ' btnMerge having just validated the same text.
            Dim cFromLabNo As String = txtFromLabNo.Text.ToString.Trim
            Dim cToLabNo As String = txtToLabNo.Text.ToString.Trim
            If cFromLabNo.ToString.Length < 20 Then cFromLabNo = FillInSpace(cFromLabNo.ToString, 20)
            If cToLabNo.ToString.Length < 20 Then cToLabNo = FillInSpace(cToLabNo.ToString, 20)
            lblMsg.Visible = True
            lblMsg.Text = "Processing " & cLabName.ToString & " Code and all Linked Records...."
            lblMsg.Refresh()
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            btnMerge.Enabled = False
            btnExit.Enabled = False
            txtFromLabNo.Enabled = False
            txtToLabNo.Enabled = False
            Dim VistaDBConnection1 As VistaDBConnection = Nothing
            Dim Trans1 As VistaDBTransaction = Nothing
            Dim lDone As Boolean = False
            Try

                VistaDBConnection1 = New VistaDBConnection
                VistaDBConnection1.ConnectionString = ConStr("W")
                VistaDBConnection1.Open()
                ' Every command below is attached to this one transaction. If any UPDATE throws,
                ' the rollback in Catch undoes the earlier ones too, so no table is left partly
                ' renamed.
                Trans1 = VistaDBConnection1.BeginTransaction()

                Dim UpdCommand1 As VistaDBCommand
                Dim UpdCommand2 As VistaDBCommand
                Dim UpdCommand3 As VistaDBCommand
                Dim UpdCommand4 As VistaDBCommand

                Dim cSqlStr1 As String = Nothing
                Dim dAdapter As VistaDBDataAdapter = New VistaDBDataAdapter
                ' Estimate, invoice and work order lines and the labour's parts are renamed first;
                ' the LABOUR row itself is renamed last.
                cSqlStr1 = "UPDATE ESTLAB SET " &
                      "LABNO = @ToLabNo " &
                      "WHERE LABNO = @FromLabNo"
                UpdCommand1 = New VistaDBCommand(cSqlStr1, VistaDBConnection1)
                UpdCommand1.Transaction = Trans1
                UpdCommand1.Parameters.AddWithValue("@ToLabNo", cToLabNo.ToString)
                UpdCommand1.Parameters.AddWithValue("@FromLabNo", cFromLabNo.ToString)

                dAdapter.UpdateCommand = UpdCommand1
                dAdapter.UpdateCommand.ExecuteNonQuery()

                Dim cSqlStr2 As String = Nothing
                Dim dAdapter2 As VistaDBDataAdapter = New VistaDBDataAdapter
                cSqlStr2 = "UPDATE INVLAB SET " &
                      "LABNO = @ToLabNo " &
                      "WHERE LABNO = @FromLabNo"
                UpdCommand2 = New VistaDBCommand(cSqlStr2, VistaDBConnection1)
                UpdCommand2.Transaction = Trans1
                UpdCommand2.Parameters.AddWithValue("@ToLabNo", cToLabNo.ToString)
                UpdCommand2.Parameters.AddWithValue("@FromLabNo", cFromLabNo.ToString)

                dAdapter2.UpdateCommand = UpdCommand2
                dAdapter2.UpdateCommand.ExecuteNonQuery()

                Dim cSqlStr3 As String = Nothing
                Dim dAdapter3 As VistaDBDataAdapter = New VistaDBDataAdapter
                cSqlStr3 = "UPDATE WOLAB SET " &
                      "LABNO = @ToLabNo " &
                      "WHERE LABNO = @FromLabNo"
                UpdCommand3 = New VistaDBCommand(cSqlStr3, VistaDBConnection1)
                UpdCommand3.Transaction = Trans1
                UpdCommand3.Parameters.AddWithValue("@ToLabNo", cToLabNo.ToString)
                UpdCommand3.Parameters.AddWithValue("@FromLabNo", cFromLabNo.ToString)

                dAdapter3.UpdateCommand = UpdCommand3
                dAdapter3.UpdateCommand.ExecuteNonQuery()

                ' Labour part rows are renamed inside the same transaction, before the LABOUR row
                ' itself.
                Dim UpdLabPart As New VistaDBCommand("UPDATE LABPART SET LABNO = @ToLabNo WHERE LABNO = @FromLabNo", VistaDBConnection1)
                UpdLabPart.Transaction = Trans1
                UpdLabPart.Parameters.AddWithValue("@ToLabNo", cToLabNo.ToString)
                UpdLabPart.Parameters.AddWithValue("@FromLabNo", cFromLabNo.ToString)
                UpdLabPart.ExecuteNonQuery()

                Dim cSqlStr4 As String = Nothing
                Dim dAdapter4 As VistaDBDataAdapter = New VistaDBDataAdapter
                cSqlStr4 = "UPDATE LABOUR SET " &
                      "LABNO = @ToLabNo " &
                      "WHERE LABNO = @FromLabNo"
                UpdCommand4 = New VistaDBCommand(cSqlStr4, VistaDBConnection1)
                UpdCommand4.Transaction = Trans1
                UpdCommand4.Parameters.AddWithValue("@ToLabNo", cToLabNo.ToString)
                UpdCommand4.Parameters.AddWithValue("@FromLabNo", cFromLabNo.ToString)

                dAdapter4.UpdateCommand = UpdCommand4
                dAdapter4.UpdateCommand.ExecuteNonQuery()

                ' lDone becomes True only after Commit succeeds. The completion message and the
                ' rollback guard both depend on it.
                Trans1.Commit()
                lDone = True

                VistaDBConnection1.Close()
                dAdapter4.Dispose()
                VistaDBConnection1.Dispose()

            Catch ex As Exception
                ' Rollback is attempted only if the commit never happened. A failure during
                ' rollback is ignored so that the original error message is still shown.
                If Trans1 IsNot Nothing And lDone = False Then
                    Try
                        Trans1.Rollback()
                    Catch
                    End Try
                End If
                MsgBox(ex.Message, vbCritical, cLabName.ToString & " Database Connection - SQL Error")
            Finally
                ' Disposing here covers the error path. On success, the connection was already
                ' closed and disposed inside the Try.
                If VistaDBConnection1 IsNot Nothing Then VistaDBConnection1.Dispose()
            End Try
            VistaDBConnection1 = Nothing

            ' The success message appears only when the commit completed. After an error, only the
            ' SQL error box has been shown.
            If lDone = True Then
                MsgBox(cLabName.ToString & " Code Change Complete", vbOKOnly, "Change " & cLabName.ToString & " Code")
            End If
            btnMerge.Enabled = True
            btnExit.Enabled = True
            txtFromLabNo.Enabled = True
            txtToLabNo.Enabled = True
            lblMsg.Visible = False

            System.Windows.Forms.Cursor.Current = Cursors.Default

            cFromLabNo = Nothing
            cToLabNo = Nothing
            GC.Collect()
        End If
    End Sub


End Class
