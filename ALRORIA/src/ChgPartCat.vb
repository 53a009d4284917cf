''' <summary>
''' Renames a parts category code in place. The user picks or types the current code, which is
''' checked against TPartCatTable when the field is validated, and enters a new code. The merge
''' button requires the FROM code to exist and the TO code to be absent. After two Yes/No
''' confirmations, ChangePartCatCode rewrites CATCODE in PARTS and then in PARTCAT inside one
''' VistaDB transaction. Each code is trimmed and, when shorter than 20 characters, passed through
''' FillInSpace with width 20, so lookups and updates use the same form.
''' </summary>
Public Class ChgPartCat

    Private Sub LookPartCat()

        ' The shared SysVar.iStrData is reset before the browse dialog opens and is read back only
        ' when the dialog returns OK, so cancelling leaves txtCatCode unchanged.
        SysVar.iStrData = " "
        Dim mLookPCat As New LookPCat(txtCatCode.Text.ToString)
        Dim mResult As DialogResult = mLookPCat.ShowDialog()
        If mResult = Windows.Forms.DialogResult.OK Then
            txtCatCode.Text = SysVar.iStrData.ToString
        End If
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
        ' explicitly.
        mLookPCat.Dispose()

    End Sub
    Private Sub ChgPartCat_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        GC.Collect()
    End Sub

    Private Sub ChgPartCat_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Enter is swallowed and replayed as Tab, so pressing Enter moves focus to the next
        ' control instead of acting on the current one.
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If

    End Sub


    Private Sub ChgPartCat_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load

        ToolTip.SetToolTip(btnExit, "Close and Exit Change Part Category Code")
        ToolTip.SetToolTip(btnMerge, "Change FROM Current Parts Category Code to New Parts Category Code")
        ToolTip.SetToolTip(txtCatCode, "Current Part Category Code to change. Press F5 or Double Click to Browse Parts Category File")
        ToolTip.SetToolTip(txtToPartCat, "Change to Parts Category Code")

        ' Both boxes force upper case as the user types, so codes entered by hand match the
        ' upper-cased form used in the lookups.
        txtCatCode.CharacterCasing = CharacterCasing.Upper
        txtToPartCat.CharacterCasing = CharacterCasing.Upper

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub

    Private Sub txtCatCode_DoubleClick(sender As System.Object, e As System.EventArgs) Handles txtCatCode.DoubleClick
        LookPartCat()
    End Sub

    Private Sub txtCatCode_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCatCode.KeyDown
        If e.KeyCode = Windows.Forms.Keys.F5 Then
            e.Handled = True
            LookPartCat()
        End If
    End Sub

    Private Sub txtCatCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCatCode.Validating
        ' For example, typing "ab" gives "AB", which is then passed through FillInSpace with width
        ' 20 before the Find on the PARTCAT_CATCODE index; an empty box skips the check entirely,
        ' so the field can be left blank.
        Dim mCatCode As String = txtCatCode.Text.ToString.ToUpper.Trim
        lblCatCode.ResetText()
        If mCatCode.ToString.Length > 0 Then
            If mCatCode.ToString.Length < 20 Then
                mCatCode = FillInSpace(mCatCode.ToString, 20)
            End If
            If TPartCatTable.Find("CATCODE:" & PrepareStr(mCatCode.ToString), "PARTCAT_CATCODE", False, False) = True Then
                ' On a hit, the label shows the stored CatCode of the matched record, trimmed.
                lblCatCode.Text = GetStrData(TPartCatTable, "CatCode").ToString.Trim
            Else
                ' On a miss, the box is cleared and e.Cancel keeps focus in the field until a
                ' valid code or nothing is entered.
                MsgBox("Parts Category Code NOT on File.", MsgBoxStyle.Critical, "Parts Category Code Validation")
                txtCatCode.Clear()
                e.Cancel = True
            End If
        End If
        mCatCode = Nothing
    End Sub

    Private Sub btnMerge_Click(sender As System.Object, e As System.EventArgs) Handles btnMerge.Click
        Dim mCatCode As String = txtCatCode.Text.ToString.Trim
        Dim mToPartCat As String = txtToPartCat.Text.ToString.Trim
        ' Both codes must be non-blank; otherwise only the first blank one is reported, FROM
        ' before TO.
        If mCatCode.ToString.Length > 0 And mToPartCat.ToString.Length > 0 Then
            If mCatCode.ToString.Length < 20 Then
                mCatCode = FillInSpace(mCatCode.ToString, 20)
            End If
            If mToPartCat.ToString.Length < 20 Then
                mToPartCat = FillInSpace(mToPartCat.ToString, 20)
            End If
            ' The FROM code is checked again here, because its text may have been set by the
            ' browse dialog without passing validation.
            If TPartCatTable.Find("CATCODE:" & PrepareStr(mCatCode.ToString), "PARTCAT_CATCODE", False, False) = False Then
                MsgBox("FROM Parts Category Code NOT on File.", MsgBoxStyle.Critical, "Part Category Code Validation")
                Exit Sub
            End If
            ' The TO code must not already exist, so the renamed PARTCAT row cannot collide with
            ' an existing category.
            If TPartCatTable.Find("CATCODE:" & PrepareStr(mToPartCat.ToString), "PARTCAT_CATCODE", False, False) = True Then
                MsgBox("To Part Category Code already on file. Please Enter a Unique Part Category Code that is not on file.", MsgBoxStyle.Critical, "Parts Category Code Validation")
                Exit Sub
            End If
            If MsgBox("Cannot Reverse this procedure. Change Part Category Code?", MsgBoxStyle.YesNo, "Change Part Category Code") = MsgBoxResult.Yes Then
                ChangePartCatCode()
            End If
        ElseIf mCatCode.ToString.Length = 0 Then
            MsgBox("From Part Category Code Blank!", MsgBoxStyle.Critical, "Change Part Category Code")
        ElseIf mToPartCat.ToString.Length = 0 Then
            MsgBox("To Part Category Code Blank!", MsgBoxStyle.Critical, "Change Part Category Code")
        End If
        mCatCode = Nothing
        mToPartCat = Nothing

    End Sub

    Private Sub btnExit_Click(sender As System.Object, e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub


    Private Sub ChangePartCatCode()

        ' This is the second confirmation after the one in btnMerge_Click; any answer other than
        ' No proceeds.
        If MsgBox("Are You Sure?", MsgBoxStyle.YesNo, "Change Part Category Code") <> MsgBoxResult.No Then


            ' The codes are re-read from the text boxes rather than passed in. They get the same
            ' trim and width-20 FillInSpace as in btnMerge_Click, so they match the values that
            ' were just checked.
            Dim mCatCode As String = txtCatCode.Text.ToString.Trim
            Dim mToPartCat As String = txtToPartCat.Text.ToString.Trim
            If mCatCode.ToString.Length < 20 Then
                mCatCode = FillInSpace(mCatCode.ToString, 20)
            End If
            If mToPartCat.ToString.Length < 20 Then
                mToPartCat = FillInSpace(mToPartCat.ToString, 20)
            End If

            lblMsg.Visible = True
            lblMsg.Text = "Processing Parts Category and all Linked Records...."
            ' Refresh paints the message now, because the database work below runs on the UI
            ' thread and blocks repainting until it finishes.
            lblMsg.Refresh()

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            ' Disabling the inputs and buttons stops a second run, or an edit to the codes, while
            ' the update is in progress.
            btnMerge.Enabled = False
            btnExit.Enabled = False
            txtCatCode.Enabled = False
            txtToPartCat.Enabled = False

            Dim mAlroRiaCon As VistaDB.Provider.VistaDBConnection = Nothing
            Dim mTrans As VistaDB.Provider.VistaDBTransaction = Nothing
            Dim mDone As Boolean = False
            Try
                mAlroRiaCon = New VistaDB.Provider.VistaDBConnection
                mAlroRiaCon.ConnectionString = DBFOpen.ConStr("W")
                mAlroRiaCon.Open()
                ' Both UPDATEs run under this one transaction, so parts and their category are
                ' renamed together or not at all.
                mTrans = mAlroRiaCon.BeginTransaction()

                Dim cmd1 As New VistaDB.Provider.VistaDBDataAdapter
                ' Every PARTS row that still carries the old code is moved to the new code first;
                ' PARTCAT itself is renamed second.
                cmd1.UpdateCommand = New VistaDB.Provider.VistaDBCommand("UPDATE PARTS SET CATCODE = @ToCatCode " & _
                                                                         "WHERE CATCODE = @CatCode", mAlroRiaCon)
                cmd1.UpdateCommand.Parameters.AddWithValue("@ToCatCode", mToPartCat.ToString)
                cmd1.UpdateCommand.Parameters.AddWithValue("@CatCode", mCatCode.ToString)
                cmd1.UpdateCommand.Transaction = mTrans
                cmd1.UpdateCommand.ExecuteNonQuery()

                Dim cmd2 As New VistaDB.Provider.VistaDBDataAdapter
                cmd2.UpdateCommand = New VistaDB.Provider.VistaDBCommand("UPDATE PARTCAT SET CATCODE = @ToCatCode " & _
                                                                         "WHERE CATCODE = @CatCode", mAlroRiaCon)
                cmd2.UpdateCommand.Parameters.AddWithValue("@ToCatCode", mToPartCat.ToString)
                cmd2.UpdateCommand.Parameters.AddWithValue("@CatCode", mCatCode.ToString)
                cmd2.UpdateCommand.Transaction = mTrans
                cmd2.UpdateCommand.ExecuteNonQuery()
                mTrans.Commit()
                ' mDone is set only after Commit succeeds, so the handler below rolls back only
                ' work that was never committed.
                mDone = True

                mAlroRiaCon.Close()
                cmd2.Dispose()
                mAlroRiaCon.Dispose()

            Catch ex As Exception
                ' Any error from Rollback is swallowed, so the user still sees the original error
                ' message.
                If mTrans IsNot Nothing AndAlso Not mDone Then
                    Try
                        mTrans.Rollback()
                    Catch
                    End Try
                End If
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Parts Category Database Connection - SQL Error")
            Finally
                ' Finally disposes the transaction and the connection on both the success path and
                ' the failure path.
                If mTrans IsNot Nothing Then
                    mTrans.Dispose()
                End If
                If mAlroRiaCon IsNot Nothing Then
                    mAlroRiaCon.Dispose()
                End If
            End Try
            mAlroRiaCon = Nothing

            If mDone Then
                ' The completion message appears only when the commit went through; a failure has
                ' already shown its error above.
                MsgBox("Part Category Code Change Complete", MsgBoxStyle.OkOnly, "Change Part Category Code")
            End If

            ' The controls are re-enabled and the message hidden whatever the outcome, so the form
            ' is usable again after an error.
            btnMerge.Enabled = True
            btnExit.Enabled = True
            txtCatCode.Enabled = True
            txtToPartCat.Enabled = True
            lblMsg.Visible = False

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

            mCatCode = Nothing
            mToPartCat = Nothing
            GC.Collect()

        End If

    End Sub

End Class
