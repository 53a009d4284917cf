''' <summary>
''' A modal form for viewing, editing or adding one sublet job row for an invoice. It works directly
''' on the shared SysVar.TSubLetTable cursor. The constructor stores the invoice, the sublet id, the
''' new-record flag and the mode; Load sets tooltips and calls LoadSubLetRec, which fills or clears
''' the controls and locks them in VIEW mode. Every amount box and charge checkbox funnels into
''' CalcTaxes, and vendor validation sets lAddErr, which btnSave checks before it inserts or locks,
''' writes and posts the row. The caller reads SysVar.iRetVal and the DialogResult: OK with the
''' sublet number, or No with an empty string.
''' </summary>
Public Class EditSubLet
    Private nInvoice As Long
    Private nSubletId As Long
    ''' <summary>
    ''' Trimmed and upper-cased in the constructor; only the value "VIEW" changes behaviour, so any
    ''' other mode is editable.
    ''' </summary>
    Private cEditMode As String
    Private lNewRec As Boolean
    ''' <summary>
    ''' True when the vendor code is empty or not on file; btnSave refuses to save while it is set.
    ''' </summary>
    Private lAddErr As Boolean

    Public Sub New(ByVal nInv As Long, ByVal nSub As Long, ByVal lN As Boolean, ByVal cM As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        nInvoice = nInv
        nSubletId = nSub
        ' Normalised so that "view" or " View " still matches the "VIEW" test in LoadSubLetRec.
        cEditMode = cM.ToString().Trim.ToUpper
        lNewRec = lN
    End Sub
    
    Private Sub LookVendor()
        ' The lookup form hands its choice back through the shared SysVar.iStrData, so it is reset
        ' first and read only when the dialog returns OK.
        SysVar.iStrData = " "
        Dim nForm As LookVend = New LookVend(txtVendor.Text.ToString())
        If nForm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtVendor.Text = SysVar.iStrData.ToString()
        End If
        ' Forms shown with ShowDialog are not disposed on close, so the lookup form is released
        ' here.
        nForm.Dispose()
    End Sub

    Private Sub LoadSubLetRec()
        lAddErr = False

        lblVendor.ResetText()

        ' The charge captions are rewritten only when tax text is configured; otherwise the
        ' designer's captions stay.
        If SysVar.iPstText.ToString.Trim.Length > 0 Then
            ChkChgPst.Text = "Charge " + SysVar.iPstText.ToString()
            lblPst.Text = SysVar.iPstText.ToString.Trim + ":"
        End If

        If SysVar.iGstText.ToString.Trim.Length > 0 Then
            ' The GST caption starts with today's text; an existing record with a job date
            ' replaces it with that date's text further down.
            ChkChgGst.Text = "Charge " + SysFunc.GetTaxText("GST", Now.Date).ToString()
            LblGst.Text = SysFunc.GetTaxText("GST", Now.Date).ToString.Trim + ":"
        End If

        ' Long is converted implicitly to the label's string.
        lblInvoice.Text = nInvoice

        ' A new record starts blank with GST charged and PST off; if the check state changes,
        ' CheckedChanged recomputes with zero hours, so every amount stays 0.
        If lNewRec = True Then
            'add new record - clean up values
            txtVendorInv.Clear()
            txtVendor.Clear()
            txtJobDesc.Clear()
            C1DSubDate.Value = Now.Date
            C1NHours.Value = 0
            C1NPerHour.Value = 0
            C1NTotal.Value = 0
            C1NSubTotal.Value = 0
            C1NGST.Value = 0
            C1NPst.Value = 0
            ChkChgPst.Checked = False
            ChkChgGst.Checked = True
            txtVendor.Focus()
            Exit Sub
        End If

        'load existing record (view or edit)
        If SysVar.TSubLetTable.Find("SUBLETNO:" & nSubletId, "SUBLET_SUBLETNO", False, False) Then
            txtVendor.Text = DBFOpen.GetStrData(SysVar.TSubLetTable, "VENDOR").ToString().Trim()

            'VENDOR INVOICE NUMBER
            txtVendorInv.Text = DBFOpen.GetStrData(SysVar.TSubLetTable, "VendorInv").ToString.Trim

            'JOB DESCRIPTION
            txtJobDesc.Text = DBFOpen.GetStrData(SysVar.TSubLetTable, "JobDesc").ToString.Trim

            'PER HOUR CHARGE
            C1NPerHour.Value = DBFOpen.GetDoubleData(SysVar.TSubLetTable, "PerHour")

            'HOURS
            C1NHours.Value = DBFOpen.GetDoubleData(SysVar.TSubLetTable, "Hours")

            'SUB TOTAL
            C1NSubTotal.Value = DBFOpen.GetDoubleData(SysVar.TSubLetTable, "SubTotal")

            'TOTAL
            C1NTotal.Value = DBFOpen.GetDoubleData(SysVar.TSubLetTable, "Total")

            'GST
            C1NGST.Value = DBFOpen.GetDoubleData(SysVar.TSubLetTable, "GST")

            'PST
            C1NPst.Value = DBFOpen.GetDoubleData(SysVar.TSubLetTable, "PST")

            ' A null job date shows as today. A stored date also re-reads the GST caption for that
            ' date, because the tax text is looked up by date.
            If SysVar.TSubLetTable.Get("SubDate").IsNull = True Then
                C1DSubDate.Value = Now.Date
            Else
                C1DSubDate.Value = SysVar.TSubLetTable.Get("SubDate").Value
                If SysVar.iGstText.ToString.Trim.Length > 0 Then
                    ChkChgGst.Text = "Charge " + SysFunc.GetTaxText("GST", CDate(SysVar.TSubLetTable.Get("SubDate").Value)).ToString()
                    LblGst.Text = SysFunc.GetTaxText("GST", CDate(SysVar.TSubLetTable.Get("SubDate").Value)).ToString.Trim + ":"
                End If
            End If

            'CHARGE PST / GST
            ChkChgPst.Checked = DBFOpen.GetBooleanData(SysVar.TSubLetTable, "CHGPST")
            ' Setting the charge boxes raises CheckedChanged, which reruns CalcTaxes at the job
            ' date's rates from hours and per hour, so those and the date are loaded first.
            ChkChgGst.Checked = DBFOpen.GetBooleanData(SysVar.TSubLetTable, "CHGGST")

            'Vendor NAME
            lblVendor.Text = SysFunc.GetVendorName(DBFOpen.GetStrData(SysVar.TSubLetTable, "Vendor").ToString())

            ' VIEW mode disables every input, hides Save and turns Cancel into a centred Exit, for
            ' example a 400-wide form gives Left = 200 - 46 = 154.
            If cEditMode = "VIEW" Then
                txtVendor.Enabled = False
                C1NHours.Enabled = False
                C1NPerHour.Enabled = False

                txtJobDesc.Enabled = False

                C1NTotal.Enabled = False
                txtVendorInv.Enabled = False
                C1DSubDate.Enabled = False
                C1NGST.Enabled = False
                C1NPst.Enabled = False

                C1NSubTotal.Enabled = False

                btnSave.Visible = False
                btnCancel.Text = "E&xit"
                btnCancel.Left = Me.Size.Width / 2 - 46
                ToolTip.SetToolTip(btnCancel, "Exit Invoice Sublet Job Detail Screen")
                btnCancel.Focus()
            Else
                txtVendor.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clears the form's state on close, then forces a garbage collection.
    ''' </summary>
    Private Sub EditSubLet_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        nInvoice = 0
        nSubletId = 0
        cEditMode = Nothing
        lNewRec = False
        lAddErr = False
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Turns Enter into Tab so it moves to the next control; keys typed in child controls reach
    ''' this handler only when the form's KeyPreview is on.
    ''' </summary>
    Private Sub EditSubLet_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub EditSubLet_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(txtVendor, "Enter Vendor Code - Job Sublet To. Press F5 or Double Click to Browse.")
        ToolTip.SetToolTip(C1NPerHour, "Enter Per Hour charge by Vendor")
        ToolTip.SetToolTip(txtJobDesc, "Enter Job Description - Work to be done by Vendor.")
        ToolTip.SetToolTip(C1NHours, "Enter Number of Hours allocated")
        ToolTip.SetToolTip(C1NTotal, "Enter Total amount to be billed back by the Vendor")
        ToolTip.SetToolTip(C1DSubDate, "Enter Sublet Job date")
        ToolTip.SetToolTip(C1NSubTotal, "Total before taxes")
        ToolTip.SetToolTip(C1NPst, "Calculated " + SysVar.iPstText.ToString.Trim)
        ToolTip.SetToolTip(C1NGST, "Calculated " + SysFunc.GetTaxText("GST", Now.Date).ToString.Trim)
        ToolTip.SetToolTip(ChkChgPst, "Check to Charge " + SysVar.iPstText.ToString.Trim)
        ToolTip.SetToolTip(ChkChgGst, "Check to Charge " + SysFunc.GetTaxText("GST", Now.Date).ToString.Trim)
        ToolTip.SetToolTip(txtVendorInv, "Enter Vendor Invoice Number")
        ToolTip.SetToolTip(btnSave, "Save Invoice Sublet Job Detail Record")
        ToolTip.SetToolTip(btnCancel, "Close and Exit Invoice Sublet Job Detail Screen")
        ' Codes are typed in upper case, matching the upper-cased value that btnSave stores.
        txtVendor.CharacterCasing = CharacterCasing.Upper
        ' Runs after the tooltips are set, so its VIEW-mode tooltip for btnCancel replaces the one
        ' above.
        Call LoadSubLetRec()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        ' No with an empty iRetVal tells the caller nothing was saved; setting DialogResult closes
        ' the modal form.
        SysVar.iRetVal = ""
        Me.DialogResult = Windows.Forms.DialogResult.No
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim TmpSubLetNo As Long

        ' Set by txtVendor_Validating; a missing or unknown vendor code stops the save before any
        ' row is touched.
        If lAddErr = True Then
            MsgBox("Error in Vendor Code.  Please Re-Enter Vendor Code", MsgBoxStyle.Critical, "Add Invoice Sublet Job Record")
            Exit Sub
        End If

        TmpSubLetNo = nSubletId

        If lNewRec = True Then
            ' A new row gets the next sublet number, and only new rows have SubLetNo and Invoice
            ' written. nSubletId is updated so that iRetVal returns the new number.
            TmpSubLetNo = SysFunc.ReturnNextSublet()

            'SubletNo Required Field
            SysVar.TSubLetTable.Insert()
            SysVar.TSubLetTable.PutInt64("SubLetNo", TmpSubLetNo)

            'Invoice Required Field
            SysVar.TSubLetTable.PutInt64("Invoice", nInvoice)

            nSubletId = TmpSubLetNo
        Else
            ' The row is found again because the shared cursor may have moved since load; a
            ' missing row and a failed lock both end the save with the same message.
            If SysVar.TSubLetTable.Find("SUBLETNO:" & nSubletId, "SUBLET_SUBLETNO", False, False) = False Then
                MsgBox("Invoice Sublet Job Detail Record Locked by another.  Cannot Save record.", MsgBoxStyle.Critical, "Save Changes to Invoice Sublet Job Detail Record")
                Exit Sub
            End If
            ' Only existing rows are locked before writing; a new row goes straight from Insert to
            ' field writes.
            If DBFOpen.LockRecord(SysVar.TSubLetTable, "Invoice Sublet Job Detail Record") = False Then
                MsgBox("Invoice Sublet Job Detail Record Locked by another.  Cannot Save record.", MsgBoxStyle.Critical, "Save Changes to Invoice Sublet Job Detail Record")
                Exit Sub
            End If
        End If

        'VENDOR CODE
        SysVar.TSubLetTable.PutString("Vendor", txtVendor.Text.ToString.Trim.ToUpper)

        'HOURS
        SysVar.TSubLetTable.PutDouble("Hours", C1NHours.Value)

        'PERHOUR
        SysVar.TSubLetTable.PutDouble("PerHour", C1NPerHour.Value)

        SysVar.TSubLetTable.PutString("JobDesc", txtJobDesc.Text.ToString.Trim)

        ' Only trailing spaces are dropped here, so leading spaces in the vendor invoice number
        ' are kept, unlike JobDesc, which is fully trimmed.
        SysVar.TSubLetTable.PutString("VendorInv", txtVendorInv.Text.ToString.TrimEnd)

        'SUBTOTAL
        SysVar.TSubLetTable.PutDouble("SubTotal", C1NSubTotal.Value)

        'TOTAL
        SysVar.TSubLetTable.PutDouble("Total", C1NTotal.Value)

        SysVar.TSubLetTable.PutDouble("GST", C1NGST.Value)
        SysVar.TSubLetTable.PutDouble("PST", C1NPst.Value)

        ' A cleared date is saved as today, matching what CalcTaxes used for the rates.
        If C1DSubDate.ValueIsDbNull = False Then
            SysVar.TSubLetTable.PutDateTime("SubDate", C1DSubDate.Value)
        Else
            SysVar.TSubLetTable.PutDateTime("SubDate", Now.Date)
        End If

        SysVar.TSubLetTable.PutBoolean("ChgGst", ChkChgGst.Checked)
        SysVar.TSubLetTable.PutBoolean("ChgPst", ChkChgPst.Checked)

        ' Each save stamps the current user and the exact time of the change.
        SysVar.TSubLetTable.PutString("UserId", SysVar.iUserId.ToString.Trim())
        SysVar.TSubLetTable.PutDateTime("ChgDate", Now())

        ' Post writes the row, then the current row's lock is released.
        SysVar.TSubLetTable.Post()
        SysVar.TSubLetTable.Unlock(SysVar.TSubLetTable.CurrentRow.RowId)

        ' Str puts a leading space before a non-negative number, so sublet 15 is returned as "
        ' 15".
        SysVar.iRetVal = Str(nSubletId)
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' Rebuilds all amounts from hours and per hour. For example, 2.5 hours at 40 gives a subtotal
    ''' of 100.00; if the GST lookup returns 0.05 and the PST lookup returns 0.07, the amounts are
    ''' 5.00 and 7.00 and the total is 112.00. The looked-up rates are used directly as multipliers.
    ''' </summary>
    Private Sub CalcTaxes()
        Dim _Subtotal As Double = 0
        Dim _TaxPer As Double = 0
        Dim _GstAmt As Double = 0
        Dim _PstAmt As Double = 0
        Dim _TmpDate As Date

        ' The job date chooses which tax rates apply; with no date, today's rates are used.
        If C1DSubDate.ValueIsDbNull = False Then
            _TmpDate = C1DSubDate.Value
        Else
            _TmpDate = Now.Date
        End If

        _Subtotal = 0
        ' The subtotal is always hours times rate, rounded to cents, so any value typed into the
        ' subtotal box is overwritten.
        _Subtotal = C1NHours.Value * C1NPerHour.Value
        _Subtotal = Math.Round(_Subtotal, 2)
        C1NSubTotal.Value = _Subtotal

        ' An unchecked tax keeps its amount at 0.
        If ChkChgGst.Checked = True Then 'GST
            _TaxPer = SysFunc.GetGSTPercent(_TmpDate)
            _GstAmt = _Subtotal * _TaxPer
            _GstAmt = Math.Round(_GstAmt, 2)
        End If

        If ChkChgPst.Checked = True Then 'PST
            _TaxPer = SysFunc.GetPSTPercent(_TmpDate)
            _PstAmt = _Subtotal * _TaxPer
            _PstAmt = Math.Round(_PstAmt, 2)
        End If

        C1NPst.Value = _PstAmt
        C1NGST.Value = _GstAmt
        ' The total is the sum of the already rounded parts and is not rounded again.
        C1NTotal.Value = _Subtotal + _PstAmt + _GstAmt

        _Subtotal = 0
        _TaxPer = 0
        _GstAmt = 0
        _PstAmt = 0
        _TmpDate = Nothing

    End Sub

    ''' <summary>
    ''' Every amount box recalculates when focus leaves it, so typed GST, PST, subtotal or total
    ''' values are replaced by computed ones.
    ''' </summary>
    Private Sub C1NGST_Validating(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles C1NGST.Validating
        Call CalcTaxes()
    End Sub

    Private Sub C1NHours_Validating(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles C1NHours.Validating
        Call CalcTaxes()
    End Sub

    Private Sub C1NPerHour_Validating(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles C1NPerHour.Validating
        Call CalcTaxes()
    End Sub

    Private Sub C1NPst_Validating(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles C1NPst.Validating
        Call CalcTaxes()
    End Sub

    Private Sub C1NSubTotal_Validating(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles C1NSubTotal.Validating
        Call CalcTaxes()
    End Sub

    Private Sub C1NTotal_Validating(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles C1NTotal.Validating
        Call CalcTaxes()
    End Sub

    ''' <summary>
    ''' These also fire when LoadSubLetRec sets the boxes from code, which recalculates the loaded
    ''' amounts.
    ''' </summary>
    Private Sub ChkChgGst_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ChkChgGst.CheckedChanged
        Call CalcTaxes()
    End Sub

    Private Sub ChkChgPst_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ChkChgPst.CheckedChanged
        Call CalcTaxes()
    End Sub

    Private Sub txtVendor_DoubleClick(sender As System.Object, e As System.EventArgs) Handles txtVendor.DoubleClick
        Call LookVendor()
    End Sub

    ''' <summary>
    ''' F5 opens the same vendor lookup as a double-click.
    ''' </summary>
    Private Sub txtVendor_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtVendor.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            Call LookVendor()
        End If
    End Sub

    ''' <summary>
    ''' Validating is never cancelled, so focus can still leave a bad code; lAddErr is what blocks
    ''' the save.
    ''' </summary>
    Private Sub txtVendor_Validating(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles txtVendor.Validating

        Dim cUpdateName As String = txtVendor.Text.ToString.Trim.ToUpper()
        lAddErr = False
        lblVendor.ResetText()

        If cUpdateName.ToString.Length > 0 Then
            ' Padded to 20 characters before the lookup, so the search key matches the stored
            ' width.
            cUpdateName = SysFunc.FillInSpace(cUpdateName.ToString, 20)
            If SysVar.TVendorTable.Find("VENDOR:" + SysFunc.PrepareStr(cUpdateName.ToString()), "VENDOR_VENDOR", False, False) = False Then
                MsgBox("Vendor (Supplier) Code NOT on file!", MsgBoxStyle.Critical, "Vendor Code Validation")
                ' An unknown code is cleared from the box, so the next validation reports the code
                ' as required.
                txtVendor.Clear()
                lAddErr = True
            Else
                lblVendor.Text = DBFOpen.GetStrData(SysVar.TVendorTable, "Name").ToString.TrimEnd
            End If
        Else
            lAddErr = True
            MsgBox("Vendor Code Required!", MsgBoxStyle.Critical, "Vendor Code Validation")
        End If
        cUpdateName = Nothing
    End Sub

End Class
