''' <summary>
''' Parts returns and core returns to a vendor: a PARTRET header with a PARTRDET line per part.
''' A part returned leaves stock through an INADJ row of type RETURN; a core returned marks that
''' many outstanding COREADJ cores of the part COMPLETE.
''' </summary>
Public Class FrmPartRet

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub FrmPartRet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(txtVendor, "Enter Vendor Code the parts go back to. Double Click or press ... to look up")
        ToolTip.SetToolTip(DbGRet, "Enter the parts returned. Check Core for a core return. Double Click a Part Code cell to look up")
        ToolTip.SetToolTip(btnSave, "Save the Return")
        ToolTip.SetToolTip(BtnExit, "Close and Exit Parts Returns Screen")
        ' The grid columns are built here, and btnSave reads cells by these names.
        DbGRet.Columns.Add("PARTNO", "Part Code")
        DbGRet.Columns.Add("QTY", "Qty")
        DbGRet.Columns.Add("PONUM", "P.O. #")
        DbGRet.Columns.Add(New DataGridViewCheckBoxColumn With {.Name = "CORE", .HeaderText = "Core"})
        dtpRetDate.Value = Today
    End Sub

    Private Sub FrmPartRet_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Enter moves to the next control everywhere except in the grid, where it keeps its own
        ' row-moving behaviour.
        If e.KeyChar = ChrW(13) AndAlso Not DbGRet.Focused AndAlso Not DbGRet.IsCurrentCellInEditMode Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub btnVendor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVendor.Click, txtVendor.DoubleClick
        ' The lookup passes its choice back through SysVar.iStrData, which is primed with a space
        ' first and trimmed when read.
        SysVar.iStrData = " "
        Dim LookVendor As New LookVend(txtVendor.Text.ToString)
        If LookVendor.ShowDialog(Me) = DialogResult.OK Then
            txtVendor.Text = SysVar.iStrData.ToString.Trim
        End If
        LookVendor.Dispose()
        ' The vendor name label is refreshed even when the lookup is cancelled.
        lblVendName.Text = SysFunc.GetVendorName(txtVendor.Text)
    End Sub

    Private Sub txtVendor_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtVendor.Validating
        lblVendName.Text = SysFunc.GetVendorName(txtVendor.Text)
    End Sub

    Private Sub DbGRet_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DbGRet.CellDoubleClick
        ' Only the Part Code column, index 0, opens the lookup. Header double-clicks, with row
        ' index -1, are ignored.
        If e.RowIndex < 0 Or e.ColumnIndex <> 0 Then Exit Sub
        SysVar.iStrData = " "
        Dim LookPart As New LookParts(Convert.ToString(DbGRet(0, e.RowIndex).Value))
        If LookPart.ShowDialog(Me) = DialogResult.OK Then
            DbGRet(0, e.RowIndex).Value = SysVar.iStrData.ToString.Trim
        End If
        LookPart.Dispose()
    End Sub

    ''' <summary>
    ''' Number of outstanding cores of the part; with nMark > 0 that many are marked returned.
    ''' </summary>
    Private Function OpenCores(ByVal cPno As String, ByVal nMark As Long) As Long
        ' Counts every COREADJ row of the part that is not Complete. With nMark above 0 it also
        ' marks open rows Complete in index order until nMark are done. The count still includes
        ' rows it marked, so 5 open rows with nMark 2 marks two rows and returns 5. nMark 0 is a
        ' pure count.
        Dim nOpen As Long = 0
        ' Padded to 20 characters for the index key. The loop compares trimmed values.
        cPno = SysFunc.FillInSpace(cPno, 20)
        SysVar.TCoreAdjTable.ActiveIndex = "COREADJ_PARTNO"
        If SysVar.TCoreAdjTable.Find("PARTNO:" & SysFunc.PrepareStr(cPno), "COREADJ_PARTNO", False, False) Then
            Do While DBFOpen.GetStrData(SysVar.TCoreAdjTable, "PartNo").ToString.Trim = cPno.Trim And Not SysVar.TCoreAdjTable.EndOfTable
                If Not DBFOpen.GetBooleanData(SysVar.TCoreAdjTable, "Complete") Then
                    ' A row that cannot be locked is skipped without using up nMark, so the next
                    ' open row takes its place.
                    If nMark > 0 AndAlso DBFOpen.LockRecord(SysVar.TCoreAdjTable, "Core Adjustment Record") Then
                        SysVar.TCoreAdjTable.PutBoolean("Complete", True)
                        SysVar.TCoreAdjTable.Post()
                        SysVar.TCoreAdjTable.Unlock(SysVar.TCoreAdjTable.CurrentRow.RowId)
                        nMark -= 1
                    End If
                    ' Each open row is counted whether or not it was marked.
                    nOpen += 1
                End If
                SysVar.TCoreAdjTable.Next()
            Loop
        End If
        Return nOpen
    End Function

    ''' <summary>
    ''' Works in two passes. The first validates every line and writes nothing if any line fails.
    ''' The second writes the header, the detail rows and the stock or core changes.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If Not SysFunc.ScrAccess(SysVar.PARTS_MAINTENANCE, "W") Then Exit Sub
        DbGRet.EndEdit()
        Dim cVend As String = txtVendor.Text.Trim.ToUpper
        ' The vendor must be non-blank and on file in VENDOR.
        If cVend.Length = 0 OrElse Not SysVar.TVendorTable.Find("VENDOR:" & SysFunc.PrepareStr(SysFunc.FillInSpace(cVend, 20)), "VENDOR_VENDOR", False, False) Then
            MsgBox("Vendor Code blank or not on File!", MsgBoxStyle.Critical, "Vendor Validation")
            txtVendor.Focus()
            Exit Sub
        End If
        Dim nLines As Integer = 0
        For Each r As DataGridViewRow In DbGRet.Rows
            If r.IsNewRow Then Continue For
            Dim cPno As String = Convert.ToString(r.Cells("PARTNO").Value).Trim.ToUpper
            ' Val then CLng turns non-numeric text into 0, which the quantity check rejects. CLng
            ' rounds fractions to the nearest whole number, with halves going to the even number,
            ' so "2.5" becomes 2.
            Dim nQty As Long = CLng(Val(Convert.ToString(r.Cells("QTY").Value)))
            If cPno.Length = 0 OrElse Not SysVar.TPartsTable.Find("PARTNO:" & SysFunc.PrepareStr(SysFunc.FillInSpace(cPno, 20)), "PARTS_PARTNO", False, False) Then
                MsgBox("Parts Code " & cPno & " blank or not on File!", MsgBoxStyle.Critical, "Parts Code Validation")
                Exit Sub
            End If
            If nQty <= 0 Then
                MsgBox("Please Enter the Quantity returned of " & cPno & "!", MsgBoxStyle.Critical, "Quantity Validation")
                Exit Sub
            End If
            ' A core line needs at least its quantity of outstanding cores; returning 3 cores with
            ' 2 open is refused.
            If CBool(r.Cells("CORE").Value) AndAlso OpenCores(cPno, 0) < nQty Then
                MsgBox("Not enough outstanding cores of " & cPno & "!", MsgBoxStyle.Critical, "Core Return Validation")
                Exit Sub
            End If
            nLines += 1
        Next
        ' A grid holding only the new-entry row has no lines to save.
        If nLines = 0 Then
            MsgBox("No parts entered. Please Enter the parts returned!", MsgBoxStyle.Critical, "Parts Returns")
            Exit Sub
        End If
        ' The header takes the next RETNUM, and every detail row carries it back to this return.
        Dim nRetNum As Long = SysFunc.NextId("PARTRET", "PARTRET_RETNUM", "RETNUM")
        SysVar.TPartRetTable.Insert()
        SysVar.TPartRetTable.PutInt64("RETNUM", nRetNum)
        SysVar.TPartRetTable.PutDateTime("ReturnDate", dtpRetDate.Value.Date)
        SysVar.TPartRetTable.PutString("Vendor", cVend)
        SysVar.TPartRetTable.Post()
        For Each r As DataGridViewRow In DbGRet.Rows
            If r.IsNewRow Then Continue For
            Dim cPno As String = Convert.ToString(r.Cells("PARTNO").Value).Trim.ToUpper
            Dim nQty As Long = CLng(Val(Convert.ToString(r.Cells("QTY").Value)))
            Dim nPO As Long = CLng(Val(Convert.ToString(r.Cells("PONUM").Value)))
            Dim nDetId As Long = SysFunc.NextId("PARTRDET", "PARTRDET_RETDETID", "RETDETID")
            SysVar.TPartRDetTable.Insert()
            SysVar.TPartRDetTable.PutInt64("RETDETID", nDetId)
            SysVar.TPartRDetTable.PutInt64("RETNUM", nRetNum)
            SysVar.TPartRDetTable.PutString("Vendor", cVend)
            SysVar.TPartRDetTable.PutString("PartNo", cPno)
            SysVar.TPartRDetTable.PutInt64("PONUM", nPO)
            SysVar.TPartRDetTable.Post()
            ' A core line only marks nQty cores Complete and leaves stock alone. Any other line
            ' lowers stock and records an INADJ row.
            If CBool(r.Cells("CORE").Value) Then
                OpenCores(cPno, nQty)
            ElseIf SysVar.TPartsTable.Find("PARTNO:" & SysFunc.PrepareStr(SysFunc.FillInSpace(cPno, 20)), "PARTS_PARTNO", False, False) _
                   AndAlso DBFOpen.LockRecord(SysVar.TPartsTable, "Parts Inventory Record") Then
                ' The cost is read while the record is locked and stored on the INADJ row, so the
                ' return is valued at the current cost.
                Dim nCost As Double = DBFOpen.GetDoubleData(SysVar.TPartsTable, "Cost")
                ' Stock drops by the quantity returned, e.g. 10 on hand less 3 returned leaves 7.
                SysVar.TPartsTable.PutInt64("Qty", DBFOpen.GetInt64Data(SysVar.TPartsTable, "Qty") - nQty)
                SysVar.TPartsTable.Post()
                SysVar.TPartsTable.Unlock(SysVar.TPartsTable.CurrentRow.RowId)
                Dim nAdjId As Long = SysFunc.NextId("INADJ", "INADJ_ADJID", "ADJID")
                SysVar.TInAdjTable.Insert()
                SysVar.TInAdjTable.PutInt64("ADJID", nAdjId)
                SysVar.TInAdjTable.PutString("PartNo", cPno)
                SysVar.TInAdjTable.PutDateTime("DateRec", dtpRetDate.Value.Date)
                SysVar.TInAdjTable.PutString("Type", "RETURN")
                SysVar.TInAdjTable.PutString("Vendor", cVend)
                SysVar.TInAdjTable.PutInt64("PONUM", nPO)
                ' Blank invoice, PayInvBlank True and type RETURN. FrmPVOpen lists only RECEIVED
                ' rows with PayInvBlank False, so returns never appear as open vendor invoices.
                SysVar.TInAdjTable.PutString("PayableInvoice", "")
                SysVar.TInAdjTable.PutBoolean("PayablePosted", False)
                SysVar.TInAdjTable.PutBoolean("PayInvBlank", True)
                ' A negative quantity records the stock leaving, so QTY times COST for this row
                ' comes out negative.
                SysVar.TInAdjTable.PutInt64("Qty", -nQty)
                SysVar.TInAdjTable.PutDouble("Cost", nCost)
                SysVar.TInAdjTable.Post()
            End If
        Next
        ' The last saved return number is kept in SysVar.iRetNum and shown on the label.
        SysVar.iRetNum = nRetNum
        lblRetNum.Text = "Last Return #: " & nRetNum
        MsgBox("Return # " & nRetNum & " Saved.", MsgBoxStyle.Information, "Parts Returns")
        ' Only the grid is cleared for the next return; the vendor and date stay as entered.
        DbGRet.Rows.Clear()
    End Sub

    Private Sub BtnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
End Class
