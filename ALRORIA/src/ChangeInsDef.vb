' Lets the user rename one Vehicle Inspection Definition Detail value across the INSDET and INSTAB
' tables. On load the combo is filled from the INSTAB_DETDATA index, and picking an entry copies
' it into the TO box for editing. btnChange_Click checks that both values are non-blank, that FROM
' exists and that TO does not, using the shared SysVar.TInsTabTable cursor, then asks for
' confirmation. ChangeDetData asks again, re-reads both controls and runs two UPDATE statements in
' one VistaDB transaction, then reloads the combo.
Imports VistaDB.Provider
Public Class ChangeInsDef

    ''' <summary>
    ''' Walks SysVar.TInsTabTable from First until EndOfTable, so the combo lists DetData values in
    ''' INSTAB_DETDATA index order, one item per record.
    ''' </summary>
    Private Sub LoadDetData()
        '*****************************************************************************************************
        '   Load Vehicle Inspection Definition CODE for combo
        '*****************************************************************************************************
        CmbDetData.Items.Clear()
        ' The index must be set before First so that the walk, and later Find calls on this shared
        ' cursor, use the DETDATA ordering.
        SysVar.TInsTabTable.ActiveIndex = "INSTAB_DETDATA"
        SysVar.TInsTabTable.First()
        While SysVar.TInsTabTable.EndOfTable = False
            CmbDetData.Items.Add(DBFOpen.GetStrData(SysVar.TInsTabTable, "DetData").ToString)
            SysVar.TInsTabTable.Next()
        End While
    End Sub

    Private Sub ChangeInsDef_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        GC.Collect()
    End Sub

    Private Sub ChangeInsDef_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        '*****************************************************************************************************
        '   On Return, Move to Next Field
        '******************************************************************************************************
        If e.KeyCode = Keys.Enter Then
            ' Marking the key handled stops the default Enter action, and the Tab sent next moves
            ' focus to the following control.
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub ChangeInsDef_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '*****************************************************************************************************
        ' Load Tool Tips to Form
        '*****************************************************************************************************
        Me.ToolTip.SetToolTip(Me.btnExit, "Close and Exit Change Vehicle Inspection Definition Detail")
        Me.ToolTip.SetToolTip(Me.btnChange, "Change FROM Vehicle Inspection Definition Detail to Vehicle Inspection Definition Detail")
        Me.ToolTip.SetToolTip(Me.CmbDetData, "Current Vehicle Inspection Definition Detail to change.")
        Me.ToolTip.SetToolTip(Me.txtToDetData, "Vehicle Inspection Definition Detail to Change TO")
        '******************************************************************************************************
        ' Clear variables
        '******************************************************************************************************
        Me.txtToDetData.Clear()
        ' Fills the combo after the TO box is cleared, so the form opens with a fresh list and no
        ' leftover target value.
        LoadDetData()
        Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub btnChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChange.Click
        Dim WVars1 As String = ""
        Dim WVars2 As String = ""
        '*****************************************************************************************************
        'Change Vehicle Inspection Definition Detail  
        '*****************************************************************************************************
        WVars1 = CmbDetData.Text.ToString.Trim
        WVars2 = txtToDetData.Text.ToString.Trim
        ' Both values must be non-blank after trimming before any lookup runs, otherwise the Else
        ' branch reports which one is empty.
        If WVars1.ToString.Length > 0 And WVars2.ToString.Length > 0 Then
            ' A value shorter than 50 characters goes through SysFunc.FillInSpaceAsIs with width
            ' 50, e.g. "BRAKES" (6 characters) is passed on, while a 50-character value skips the
            ' call; ChangeDetData repeats this step, so the Find keys and the SQL parameters use
            ' the same form.
            If WVars1.ToString.Length < 50 Then
                WVars1 = SysFunc.FillInSpaceAsIs(WVars1.ToString, 50)
            End If
            If WVars2.ToString.Length < 50 Then
                WVars2 = SysFunc.FillInSpaceAsIs(WVars2.ToString, 50)
            End If
            ' does the FROM  Vehicle Inspection Definition Detail exist 
            If Not SysVar.TInsTabTable.Find("DETDATA:" & SysFunc.PrepareStr(WVars1.ToString), "INSTAB_DETDATA", False, False) Then
                MsgBox("FROM Vehicle Inspection Definition Detail on File.", MsgBoxStyle.Critical, "Vehicle Inspection Definition Detail Validation")
                Exit Sub
            End If
            ' check if TO Vehicle Inspection Definition Detail exist 
            If SysVar.TInsTabTable.Find("DETDATA:" & SysFunc.PrepareStr(WVars2.ToString), "INSTAB_DETDATA", False, False) Then
                MsgBox("To Vehicle Inspection Definition Detail already on file. Please Enter a Unique Vehicle Inspection Definition Detail that is not on file.", MsgBoxStyle.Critical, "Vehicle Inspection Definition Detail Validation")
                Exit Sub
            End If
            ' Change Vehicle Inspection Definition Detail
            If MsgBox("Cannot Reverse this procedure. Change Vehicle Inspection Definition Detail?", MsgBoxStyle.YesNo, "Change Vehicle Inspection Definition Detail") = MsgBoxResult.Yes Then
                ChangeDetData()
            End If
        Else
            ' If both boxes are blank, only the FROM message appears, because it is tested first.
            If WVars1.ToString.Length = 0 Then
                MsgBox("From Vehicle Inspection Definition Detail Blank!", MsgBoxStyle.Critical, "Change Vehicle Inspection Definition Detail")
            ElseIf WVars2.ToString.Length = 0 Then
                MsgBox("To Vehicle Inspection Definition Detail Blank!", MsgBoxStyle.Critical, "Change Vehicle Inspection Definition Detail")
            End If
        End If
        WVars1 = Nothing
        WVars2 = Nothing
    End Sub

    ''' <summary>
    ''' Takes no parameters and re-reads the combo and text box, so it relies on the checks
    ''' btnChange_Click has just made on the same control values.
    ''' </summary>
    Private Sub ChangeDetData()
        Dim WVars As String = ""
        Dim WVars2 As String = ""
        '*****************************************************************************************************
        '  Change Vehicle Inspection Definition Detail  - Are You Sure
        '*****************************************************************************************************
        If MsgBox("Are You Sure?", MsgBoxStyle.YesNo, "Change Vehicle Inspection Definition Detail") = MsgBoxResult.No Then
            Exit Sub
        End If

        WVars = CmbDetData.Text.ToString.Trim
        WVars2 = txtToDetData.Text.ToString.Trim

        If WVars.ToString.Length < 50 Then
            WVars = SysFunc.FillInSpaceAsIs(WVars.ToString, 50)
        End If
        If WVars2.ToString.Length < 50 Then
            WVars2 = SysFunc.FillInSpaceAsIs(WVars2.ToString, 50)
        End If

        ' Refresh paints the label at once, since the update that follows runs on the UI thread
        ' and would otherwise delay the repaint.
        lblMsg.Visible = True
        lblMsg.Text = "Processing Vehicle Inspection Definition Detail Records...."
        lblMsg.Refresh()

        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        ' Disabling the inputs and buttons keeps the values from being edited or resubmitted while
        ' the update runs, and they are enabled again at the end whether or not it succeeded.
        btnChange.Enabled = False
        btnExit.Enabled = False
        CmbDetData.Enabled = False
        txtToDetData.Enabled = False

        '*****************************************************************************************************
        ' Change INSDET FILE
        '*****************************************************************************************************
        Dim DaVdb As VistaDBConnection = Nothing
        Dim DbTrans As VistaDBTransaction = Nothing
        Dim Changed As Boolean = False
        Try
            DaVdb = New VistaDBConnection
            ' Opens a separate connection from DBFOpen.ConStr("W"), apart from the
            ' SysVar.TInsTabTable cursor used for the lookups.
            DaVdb.ConnectionString = DBFOpen.ConStr("W")
            DaVdb.Open()
            ' Both UPDATE statements share this transaction, so INSDET and INSTAB change together
            ' or not at all.
            DbTrans = DaVdb.BeginTransaction()
            Dim ADbCmd2 As New VistaDBDataAdapter
            Dim CmdStr2 As String = "UPDATE INSDET SET DETDATA = @NewDetData WHERE DETDATA = @OldDetData"
            ADbCmd2.UpdateCommand = New VistaDBCommand(CmdStr2, DaVdb)
            ADbCmd2.UpdateCommand.Transaction = DbTrans
            ADbCmd2.UpdateCommand.Parameters.AddWithValue("@NewDetData", WVars2.ToString)
            ADbCmd2.UpdateCommand.Parameters.AddWithValue("@OldDetData", WVars.ToString)
            ' Every INSDET row whose DETDATA equals the padded FROM value gets the padded TO
            ' value, and the parameters carry the values rather than joining them into the SQL
            ' text.
            ADbCmd2.UpdateCommand.ExecuteNonQuery()

            ' Change INSTAB FILE

            Dim ADbCmd As New VistaDBDataAdapter
            ' Runs the same rename on INSTAB, which holds the values the combo is built from.
            Dim CmdStr As String = "UPDATE INSTAB SET DETDATA = @NewDetData WHERE DETDATA = @OldDetData"
            ADbCmd.UpdateCommand = New VistaDBCommand(CmdStr, DaVdb)
            ADbCmd.UpdateCommand.Transaction = DbTrans
            ADbCmd.UpdateCommand.Parameters.AddWithValue("@NewDetData", WVars2.ToString)
            ADbCmd.UpdateCommand.Parameters.AddWithValue("@OldDetData", WVars.ToString)
            ADbCmd.UpdateCommand.ExecuteNonQuery()
            DbTrans.Commit()
            ' Changed is set only after Commit returns, so the completion message appears only
            ' when both updates were saved.
            Changed = True
            DaVdb.Close()
            ADbCmd2.Dispose()
            ADbCmd.Dispose()
            DaVdb.Dispose()
        Catch ex As Exception
            Try
                ' A failed rollback is ignored so that the original exception message is still the
                ' one shown to the user.
                If DbTrans IsNot Nothing Then DbTrans.Rollback()
            Catch
            End Try
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Vehicle Inspection Definition Detail Database Connection - SQL Error")
        Finally
            ' Runs on both success and failure, so the connection is released even when an
            ' exception interrupts the steps above.
            If DaVdb IsNot Nothing Then DaVdb.Dispose()
        End Try

        DaVdb = Nothing
        WVars = Nothing
        WVars2 = Nothing

        If Changed Then
            MsgBox("Vehicle Inspection Definition Detail Change Complete", MsgBoxStyle.OkOnly, "Change Vehicle Inspection Definition Detail")
        End If

        ' Reloads the combo whether or not the change succeeded, so the list matches what is now
        ' in INSTAB.
        LoadDetData()

        btnChange.Enabled = True
        btnExit.Enabled = True
        CmbDetData.Enabled = True
        txtToDetData.Enabled = True
        lblMsg.Visible = False
        GC.Collect()
        Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        '*****************************************************************************************************
        ' Exit Form
        '*****************************************************************************************************
        Me.Close()
    End Sub

    Private Sub CmbDetData_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles CmbDetData.Validating
        '*****************************************************************************************************
        ' Load Vehicle Inspection Definition Detail
        '*****************************************************************************************************
        If CmbDetData.SelectedIndex >= 0 Then
            txtToDetData.Text = CmbDetData.Text.ToString.Trim
        End If
    End Sub
End Class
