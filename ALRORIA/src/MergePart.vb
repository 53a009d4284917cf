' Merges one inventory part code into another. btnMerge_Click checks both codes and asks for
' confirmation, then calls MergePartCode. MergePartCode re-points linked rows in the detail tables
' from the FROM code to the TO code, adds the FROM record's quantity counters into the TO record,
' and then deletes the FROM record. Both text boxes share a browse path (F5 or double click opens
' LookParts) and a Validating path that shows make and description. Part lookups go through the
' shared SysVar.TPartsTable cursor, so each Find moves the current row that later reads, writes,
' deletes and unlocks act on.
Imports System.ComponentModel
Imports VistaDB.Provider

Public Class MergePart

    Private Sub LookFromPartNo()
        ' SysVar.iStrData is the shared channel that LookParts reads back from. It is reset to a
        ' single space before the dialog opens, so a stale code from an earlier browse is not
        ' picked up.
        SysVar.iStrData = " "
        Dim xKey As LookParts = New LookParts(txtFromPartNo.Text.ToString)
        If xKey.ShowDialog() = DialogResult.OK Then
            ' The text box is only overwritten when the dialog returns OK. Cancelling leaves the
            ' typed code as it was.
            txtFromPartNo.Text = SysVar.iStrData.ToString
        End If
        xKey.Dispose()
    End Sub

    Private Sub LookToPartNo()
        ' Mirrors LookFromPartNo for the TO box, using the same shared SysVar.iStrData channel.
        SysVar.iStrData = " "
        Dim xKey As LookParts = New LookParts(txtToPartNo.Text.ToString)
        If xKey.ShowDialog() = DialogResult.OK Then
            txtToPartNo.Text = SysVar.iStrData.ToString
        End If
        xKey.Dispose()
    End Sub

    Private Sub MergePart_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Forces a garbage collection as the form closes, after the dialogs and connection objects
        ' it created are released.
        GC.Collect()
    End Sub

    Private Sub MergePart_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.ToolTip.SetToolTip(Me.btnExit, "Close and Exit Merge Inventory Part Code")
        Me.ToolTip.SetToolTip(Me.btnMerge, "Merge Inventory Part Code To TO Merge Part Code")
        Me.ToolTip.SetToolTip(Me.txtFromPartNo, "Part Code to Merge From. Press F5 or Double Click to Browse Parts Inventory File")
        Me.ToolTip.SetToolTip(Me.txtToPartNo, "Part Code to Merge TO. Press F5 or Double Click to Browse Parts Inventory File")
        ' Upper-casing at entry keeps typed codes in the same case as the codes the lookups and
        ' comparisons use.
        txtFromPartNo.CharacterCasing = CharacterCasing.Upper
        txtToPartNo.CharacterCasing = CharacterCasing.Upper
        Cursor.Current = Cursors.Default
    End Sub
    Private Sub MergePart_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter is turned into Tab, so pressing Enter moves focus on and fires the Validating
            ' handler of the box being left.
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Validates the request and then hands off to MergePartCode. Both codes must be non-blank and
    ''' on file, the two must differ, and their selling prices must be equal.
    ''' </summary>
    Private Sub btnMerge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMerge.Click
        ' Codes are re-read from the boxes here rather than trusted from Validating. A code chosen
        ' through LookParts, or a blank box, may not have been validated yet.
        Dim iStrFromPartNo As String = txtFromPartNo.Text.ToString.Trim
        Dim iStrToPartNo As String = txtToPartNo.Text.ToString.Trim
        Dim iPrice As Double = 0.0

        ' Both codes must be non-blank to proceed. If either is blank, the Else branch reports
        ' only the first blank one found, FROM before TO.
        If iStrFromPartNo.ToString.Length > 0 And iStrToPartNo.ToString.Length > 0 Then
            If iStrFromPartNo.ToString.Length < 20 Then
                ' Codes shorter than 20 characters go through SysFunc.FillInSpace with width 20
                ' before comparison and lookup, so both codes are in the same form as the PARTNO
                ' keys searched below.
                iStrFromPartNo = SysFunc.FillInSpace(iStrFromPartNo.ToString, 20)
            End If

            If iStrToPartNo.ToString.Length < 20 Then
                iStrToPartNo = SysFunc.FillInSpace(iStrToPartNo.ToString, 20)
            End If

            ' The equality test runs after padding. For example, "ABC" typed in both boxes gives
            ' two identical 20-wide values, and the merge is refused.
            If iStrFromPartNo = iStrToPartNo Then
                MsgBox("FROM and TO Merge Part Codes must be different.", MsgBoxStyle.Critical, "Part Code Validation")
                Exit Sub
            End If

            If Not SysVar.TPartsTable.Find("PARTNO:" & SysFunc.PrepareStr(iStrFromPartNo.ToString), "PARTS_PARTNO", False, False) Then
                MsgBox("FROM Merge Part Code NOT on File.", MsgBoxStyle.Critical, "Part Code Validation")
                Exit Sub
            Else
                iPrice = DBFOpen.GetDoubleData(SysVar.TPartsTable, "Price")
                If Not SysVar.TPartsTable.Find("PARTNO:" & SysFunc.PrepareStr(iStrToPartNo.ToString), "PARTS_PARTNO", False, False) Then
                    MsgBox("To Merge Part Code NOT on File. Both Merge FROM and TO codes must be on file.", MsgBoxStyle.Critical, "Parts Code Validation")
                    Exit Sub
                Else
                    ' The two prices are compared as exact Double values, so any difference at all
                    ' blocks the merge.
                    If iPrice <> DBFOpen.GetDoubleData(SysVar.TPartsTable, "Price") Then
                        MsgBox("Selling Price do not Match in From and To Part Code Records", MsgBoxStyle.Critical, "Part Selling Price Validation")
                        Exit Sub
                    End If
                End If
            End If

            ' This is the first of two confirmations; MergePartCode asks again before any data
            ' changes.
            If MsgBox("Cannot Reverse this procedure. Merge Part Code?", MsgBoxStyle.YesNo, "Merge Part Code") = MsgBoxResult.Yes Then
                MergePartCode()
            End If
        Else
            If iStrFromPartNo.ToString.Length = 0 Then
                MsgBox("From Part Code Blank!", MsgBoxStyle.Critical, "Merge Part Code")

            ElseIf iStrToPartNo.ToString.Length = 0 Then
                MsgBox("To Merge Part Code Blank!", MsgBoxStyle.Critical, "Merge Part Code")

            End If

        End If
        iStrFromPartNo = Nothing
        iStrToPartNo = Nothing
        iPrice = Nothing
    End Sub

    Private Sub txtFromPartNo_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFromPartNo.DoubleClick
        LookFromPartNo()
    End Sub

    Private Sub txtFromPartNo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFromPartNo.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookFromPartNo()

        End If
    End Sub

    Private Sub txtFromPartNo_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtFromPartNo.Validating
        Dim iStrPartNo As String = txtFromPartNo.Text.ToString.ToUpper.Trim
        ' The label is cleared first, so a failed or blank lookup never leaves the previous part's
        ' description showing.
        lblFromPartNo.ResetText()
        ' A blank box passes validation untouched; btnMerge_Click reports blank codes later.
        If iStrPartNo.ToString.Length > 0 Then
            If iStrPartNo.ToString.Length < 20 Then
                iStrPartNo = SysFunc.FillInSpace(iStrPartNo.ToString, 20)
            End If

            If SysVar.TPartsTable.Find("PARTNO:" & SysFunc.PrepareStr(iStrPartNo.ToString), "PARTS_PARTNO", False, False) Then
                ' The label shows Make and Descript, trimmed and separated by two spaces, read
                ' from the row Find just positioned on.
                lblFromPartNo.Text = DBFOpen.GetStrData(SysVar.TPartsTable, "Make").ToString.Trim & "  " & _
                                       DBFOpen.GetStrData(SysVar.TPartsTable, "Descript").ToString.Trim

            Else
                MsgBox("From Part Code NOT on File.", MsgBoxStyle.Critical, "Part Code Validation")
                txtFromPartNo.Clear()
                ' Clearing the box and setting e.Cancel keeps focus in the FROM box until a code
                ' on file is entered or the box is left blank.
                e.Cancel = True
            End If
        End If
        iStrPartNo = Nothing
    End Sub

    Private Sub txtToPartNo_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtToPartNo.DoubleClick
        LookToPartNo()
    End Sub

    Private Sub txtToPartNo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtToPartNo.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookToPartNo()

        End If
    End Sub

    Private Sub txtToPartNo_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtToPartNo.Validating
        ' Same checks as txtFromPartNo_Validating, applied to the TO code and its label.
        Dim iStrPartNo As String = txtToPartNo.Text.ToString.ToUpper.Trim
        lblToPartCode.ResetText()
        If iStrPartNo.ToString.Length > 0 Then
            If iStrPartNo.ToString.Length < 20 Then
                iStrPartNo = SysFunc.FillInSpace(iStrPartNo.ToString, 20)
            End If

            If SysVar.TPartsTable.Find("PARTNO:" & SysFunc.PrepareStr(iStrPartNo.ToString), "PARTS_PARTNO", False, False) Then
                lblToPartCode.Text = DBFOpen.GetStrData(SysVar.TPartsTable, "Make").ToString.Trim & "  " & _
                                       DBFOpen.GetStrData(SysVar.TPartsTable, "Descript").ToString.Trim

            Else
                MsgBox("Merger to Part Code NOT on File.", MsgBoxStyle.Critical, "Part Code Validation")
                txtToPartNo.Clear()
                ' Cancelling validation here keeps the user in the TO box after an unknown code
                ' has been cleared.
                e.Cancel = True
            End If
        End If
        iStrPartNo = Nothing
    End Sub

    Private Sub MergePartCode()
        Dim iStrFromPartNo As String
        Dim iStrToPartNo As String

        ' Answering No leaves every table unchanged. The padded codes are only built in the Yes
        ' branch.
        If MsgBox("Are You Sure?", MsgBoxStyle.YesNo, "Merge Part Code") = MsgBoxResult.No Then
            Exit Sub
        Else
            iStrFromPartNo = txtFromPartNo.Text.ToString.Trim
            iStrToPartNo = txtToPartNo.Text.ToString.Trim

            ' The padding matches btnMerge_Click, so the UPDATE parameters below use the same
            ' values that were validated there.
            If iStrFromPartNo.ToString.Length < 20 Then
                iStrFromPartNo = SysFunc.FillInSpace(iStrFromPartNo.ToString, 20)
            End If

            If iStrToPartNo.ToString.Length < 20 Then
                iStrToPartNo = SysFunc.FillInSpace(iStrToPartNo.ToString, 20)
            End If

            ' If the FROM part has an image row, that row is deleted before any PARTPIC
            ' re-pointing. This only happens if LockRecord succeeds. Post commits the deletion and
            ' Unlock releases the lock using the current row's RowId.
            If SysVar.TPartPicTable.Find("PARTNO:" & SysFunc.PrepareStr(iStrFromPartNo.ToString), "PARTPIC_PARTNO", False, False) Then
                If DBFOpen.LockRecord(SysVar.TPartPicTable, "Parts Image File") Then
                    SysVar.TPartPicTable.Delete()
                    SysVar.TPartPicTable.Post()
                    SysVar.TPartPicTable.Unlock(SysVar.TPartPicTable.CurrentRow.RowId)
                End If

            End If

            lblMsg.Visible = True
            lblMsg.Text = "Processing Parts Inventory and all Linked Records...."
            lblMsg.Refresh()
            ' The buttons and boxes stay disabled until the merge ends or the catch block restores
            ' them. This stops a second merge or a close from starting mid-run.
            Cursor.Current = Cursors.WaitCursor
            btnMerge.Enabled = False
            btnExit.Enabled = False
            txtFromPartNo.Enabled = False
            txtToPartNo.Enabled = False

            Dim iSQLConnect As VistaDBConnection = Nothing

            'Update Records
            Try
                iSQLConnect = New VistaDBConnection()
                ' DBFOpen.ConStr is called with "W" to get the connection string used for the
                ' updates below.
                iSQLConnect.ConnectionString = DBFOpen.ConStr("W")
                iSQLConnect.Open()

                Dim EsDT As New VistaDBDataAdapter()
                ' Each UPDATE moves every row carrying the FROM code over to the TO code. The
                ' adapters are only used as holders for their UpdateCommand; each command runs
                ' straight away through ExecuteNonQuery.
                EsDT.UpdateCommand = New VistaDBCommand("UPDATE ESTPART SET PARTNO = @ToPartNo WHERE PARTNO = @FromPartNo", iSQLConnect)
                EsDT.UpdateCommand.Parameters.AddWithValue("@ToPartNo", iStrToPartNo.ToString)
                EsDT.UpdateCommand.Parameters.AddWithValue("@FromPartNo", iStrFromPartNo.ToString)
                EsDT.UpdateCommand.ExecuteNonQuery()

                Dim InaAdjDT As New VistaDBDataAdapter()
                InaAdjDT.UpdateCommand = New VistaDBCommand("UPDATE INADJ SET PARTNO = @ToPartNo WHERE PARTNO = @FromPartNo", iSQLConnect)
                InaAdjDT.UpdateCommand.Parameters.AddWithValue("@ToPartNo", iStrToPartNo.ToString)
                InaAdjDT.UpdateCommand.Parameters.AddWithValue("@FromPartNo", iStrFromPartNo.ToString)
                InaAdjDT.UpdateCommand.ExecuteNonQuery()

                Dim PoDetDT As New VistaDBDataAdapter()
                PoDetDT.UpdateCommand = New VistaDBCommand("UPDATE PODET SET PARTNO = @ToPartNo WHERE PARTNO = @FromPartNo", iSQLConnect)
                PoDetDT.UpdateCommand.Parameters.AddWithValue("@ToPartNo", iStrToPartNo.ToString)
                PoDetDT.UpdateCommand.Parameters.AddWithValue("@FromPartNo", iStrFromPartNo.ToString)
                PoDetDT.UpdateCommand.ExecuteNonQuery()

                Dim PartrDetDT As New VistaDBDataAdapter()
                PartrDetDT.UpdateCommand = New VistaDBCommand("UPDATE PARTRDET SET PARTNO = @ToPartNo WHERE PARTNO = @FromPartNo", iSQLConnect)
                PartrDetDT.UpdateCommand.Parameters.AddWithValue("@ToPartNo", iStrToPartNo.ToString)
                PartrDetDT.UpdateCommand.Parameters.AddWithValue("@FromPartNo", iStrFromPartNo.ToString)
                PartrDetDT.UpdateCommand.ExecuteNonQuery()

                Dim CoreAdjDT As New VistaDBDataAdapter()
                CoreAdjDT.UpdateCommand = New VistaDBCommand("UPDATE COREADJ SET PARTNO = @ToPartNo WHERE PARTNO = @FromPartNo", iSQLConnect)
                CoreAdjDT.UpdateCommand.Parameters.AddWithValue("@ToPartNo", iStrToPartNo.ToString)
                CoreAdjDT.UpdateCommand.Parameters.AddWithValue("@FromPartNo", iStrFromPartNo.ToString)
                CoreAdjDT.UpdateCommand.ExecuteNonQuery()

                Dim InvPartDT As New VistaDBDataAdapter()
                InvPartDT.UpdateCommand = New VistaDBCommand("UPDATE INVPART SET PARTNO = @ToPartNo WHERE PARTNO = @FromPartNo", iSQLConnect)
                InvPartDT.UpdateCommand.Parameters.AddWithValue("@ToPartNo", iStrToPartNo.ToString)
                InvPartDT.UpdateCommand.Parameters.AddWithValue("@FromPartNo", iStrFromPartNo.ToString)
                InvPartDT.UpdateCommand.ExecuteNonQuery()

                Dim PartPicDT As New VistaDBDataAdapter()
                PartPicDT.UpdateCommand = New VistaDBCommand("UPDATE PARTPIC SET PARTNO = @ToPartNo WHERE PARTNO = @FromPartNo", iSQLConnect)
                PartPicDT.UpdateCommand.Parameters.AddWithValue("@ToPartNo", iStrToPartNo.ToString)
                PartPicDT.UpdateCommand.Parameters.AddWithValue("@FromPartNo", iStrFromPartNo.ToString)
                PartPicDT.UpdateCommand.ExecuteNonQuery()

                Dim CrossPartDT As New VistaDBDataAdapter()
                CrossPartDT.UpdateCommand = New VistaDBCommand("UPDATE CROSSPART SET PARTNO = @ToPartNo WHERE PARTNO = @FromPartNo", iSQLConnect)
                CrossPartDT.UpdateCommand.Parameters.AddWithValue("@ToPartNo", iStrToPartNo.ToString)
                CrossPartDT.UpdateCommand.Parameters.AddWithValue("@FromPartNo", iStrFromPartNo.ToString)
                CrossPartDT.UpdateCommand.ExecuteNonQuery()

                Dim CrossCpartDT As New VistaDBDataAdapter()
                ' CROSSPART is updated twice, once for the PARTNO column and once for CPARTNO.
                ' This moves the FROM code on both sides of a cross reference.
                CrossCpartDT.UpdateCommand = New VistaDBCommand("UPDATE CROSSPART SET CPARTNO = @ToPartNo WHERE CPARTNO = @FromPartNo", iSQLConnect)
                CrossCpartDT.UpdateCommand.Parameters.AddWithValue("@ToPartNo", iStrToPartNo.ToString)
                CrossCpartDT.UpdateCommand.Parameters.AddWithValue("@FromPartNo", iStrFromPartNo.ToString)
                CrossCpartDT.UpdateCommand.ExecuteNonQuery()

                ' LABPART runs a plain command with no adapter, but the effect is the same as the
                ' other updates.
                Dim LabPartCmd As New VistaDBCommand("UPDATE LABPART SET PARTNO = @ToPartNo WHERE PARTNO = @FromPartNo", iSQLConnect)
                LabPartCmd.Parameters.AddWithValue("@ToPartNo", iStrToPartNo.ToString)
                LabPartCmd.Parameters.AddWithValue("@FromPartNo", iStrFromPartNo.ToString)
                LabPartCmd.ExecuteNonQuery()

                Dim CropPartDT As New VistaDBDataAdapter()
                CropPartDT.UpdateCommand = New VistaDBCommand("UPDATE WOPART SET PARTNO = @ToPartNo WHERE PARTNO = @FromPartNo", iSQLConnect)
                CropPartDT.UpdateCommand.Parameters.AddWithValue("@ToPartNo", iStrToPartNo.ToString)
                CropPartDT.UpdateCommand.Parameters.AddWithValue("@FromPartNo", iStrFromPartNo.ToString)
                CropPartDT.UpdateCommand.ExecuteNonQuery()

                iSQLConnect.Close()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Parts Inventory Database Connection - SQL Error")
                btnMerge.Enabled = True
                btnExit.Enabled = True
                txtFromPartNo.Enabled = True
                txtToPartNo.Enabled = True
                lblMsg.Visible = False
                Cursor.Current = Cursors.Default
                Exit Sub
            Finally
                ' The connection is disposed whether the updates succeed or fail.
                If iSQLConnect IsNot Nothing Then iSQLConnect.Dispose()
            End Try
            iSQLConnect = Nothing

            Dim iLongQty As Int64 = 0
            Dim iLongInitQty As Int64 = 0
            Dim iLongQtyIn As Int64 = 0
            Dim iLongQtyOut As Int64 = 0
            Dim iBoolAdded As Boolean = False

            ' The FROM counters are read first, while Find has positioned on the FROM record. The
            ' next Find moves the cursor to the TO record.
            If SysVar.TPartsTable.Find("PARTNO:" & SysFunc.PrepareStr(iStrFromPartNo.ToString), "PARTS_PARTNO", False, False) Then
                iLongQty = DBFOpen.GetInt64Data(SysVar.TPartsTable, "Qty")
                iLongInitQty = DBFOpen.GetInt64Data(SysVar.TPartsTable, "InitQty")
                iLongQtyIn = DBFOpen.GetInt64Data(SysVar.TPartsTable, "QtyIn")
                iLongQtyOut = DBFOpen.GetInt64Data(SysVar.TPartsTable, "QtyOut")


                If SysVar.TPartsTable.Find("PARTNO:" & SysFunc.PrepareStr(iStrToPartNo.ToString), "PARTS_PARTNO", False, False) Then
                    If DBFOpen.LockRecord(SysVar.TPartsTable, "Parts Inventory Record") Then
                        ' Each counter becomes the FROM value plus the TO value. For example, FROM
                        ' Qty 5 and TO Qty 3 give TO Qty 8, and InitQty, QtyIn and QtyOut are
                        ' summed the same way.
                        iLongQty += DBFOpen.GetInt64Data(SysVar.TPartsTable, "Qty")
                        iLongInitQty += DBFOpen.GetInt64Data(SysVar.TPartsTable, "InitQty")
                        iLongQtyIn += DBFOpen.GetInt64Data(SysVar.TPartsTable, "QtyIn")
                        iLongQtyOut += DBFOpen.GetInt64Data(SysVar.TPartsTable, "QtyOut")
                        SysVar.TPartsTable.PutInt64("Qty", iLongQty)
                        SysVar.TPartsTable.PutInt64("InitQty", iLongInitQty)
                        SysVar.TPartsTable.PutInt64("QtyIn", iLongQtyIn)
                        SysVar.TPartsTable.PutInt64("QtyOut", iLongQtyOut)
                        SysVar.TPartsTable.Post()
                        ' iBoolAdded is set only after the TO record has been posted with the
                        ' summed counters. The FROM record is deleted only when that has happened.
                        iBoolAdded = True
                        SysVar.TPartsTable.Unlock(SysVar.TPartsTable.CurrentRow.RowId)
                    End If
                End If

                ' The cursor is on the TO record at this point, so FROM must be found again before
                ' it is deleted.
                If iBoolAdded AndAlso SysVar.TPartsTable.Find("PARTNO:" & SysFunc.PrepareStr(iStrFromPartNo.ToString), "PARTS_PARTNO", False, False) Then
                    If DBFOpen.LockRecord(SysVar.TPartsTable, "Inventory Parts Record") Then
                        SysVar.TPartsTable.Delete()
                        SysVar.TPartsTable.Post()
                        SysVar.TPartsTable.Unlock(SysVar.TPartsTable.CurrentRow.RowId)
                    End If
                End If

            End If
            iLongQty = 0
            iLongInitQty = 0
            iLongQtyIn = 0
            iLongQtyOut = 0
            iStrFromPartNo = Nothing
            iStrToPartNo = Nothing
            ' After the confirmation message, the controls, label and cursor are put back to how
            ' they were before the merge.
            MsgBox("Part Code Merge Complete", MsgBoxStyle.OkOnly, "Merge Part Code")
            btnMerge.Enabled = True
            btnExit.Enabled = True
            txtFromPartNo.Enabled = True
            txtToPartNo.Enabled = True
            lblMsg.Visible = False
            Cursor.Current = Cursors.Default

        End If
    End Sub
End Class
