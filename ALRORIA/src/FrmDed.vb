' Lets the user edit the insured party, claim number, tax flags and deductible stored on one
' invoice row in the shared invoice table. The caller passes an invoice number and a mode. On Load
' the form sets tooltips, then LoadInvHeadRec moves the table onto that invoice and fills the
' controls, switching to read-only VIEW mode when the invoice is closed. Save finds the row again,
' locks it, writes every field back, posts and unlocks, then returns OK; Cancel returns No. Load
' and Save both rely on Find leaving SysVar.TInvoiceTable's current row on this invoice.
Imports C1.Win.C1Input
Public Class FrmDed

    ''' <summary>
    ''' Mode is kept trimmed and uppercased; only "VIEW" turns editing off, and any other value
    ''' leaves the fields editable.
    ''' </summary>
    Dim cMode As String
    ''' <summary>
    ''' Invoice number used to build the lookup key "INVOICE:" plus the number.
    ''' </summary>
    Dim nInvNo As Long

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' cM must not be Nothing, since ToString is called on it; a mode such as " view " is stored as
    ''' "VIEW".
    ''' </summary>
    Friend Sub New(ByVal nInv As Long, ByVal cM As String)

        Me.New()

        cMode = cM.ToString.Trim.ToUpper
        nInvNo = nInv

    End Sub

    Private Sub LoadInvHeadRec()

        ' The mask "(999) 999-9999" is exactly 14 characters. With SaveLiterals off, the value
        ' keeps only the digits and drops the parentheses, space and dash.
        Me.TdbInsPhone.MaxLength = 14
        Me.TdbInsPhone.EditMask = "(999) 999-9999"
        Me.TdbInsPhone.MaskInfo.SaveLiterals = False

        'Load Included GST
        If SysVar.iGstText.ToString.Trim.Length > 0 Then
            Me.ChkIncGst.Text = SysFunc.GetTaxText("GST", Now.Date).ToString.Trim & " Registrant"
        Else
            Me.ChkIncGst.Text = "GST Registrant"
        End If

        If SysVar.iPstText.ToString.Trim.Length > 0 Then
            Me.ChkIncPst.Text = "Include " & SysVar.iPstText.ToString.Trim
        Else
            Me.ChkIncPst.Text = "Include PST"
        End If

        ' For example, invoice 1042 is looked up as "INVOICE:1042" on the INVOICE_INVOICE index.
        ' If no row is found, the controls keep their designer defaults and the mode is unchanged.
        If SysVar.TInvoiceTable.Find("INVOICE:" & nInvNo, "INVOICE_INVOICE", False, False) = True Then

            ' A CLOSED invoice forces VIEW mode, whatever mode the constructor received.
            If DBFOpen.GetStrData(SysVar.TInvoiceTable, "InvStat").ToString.Trim = "CLOSED" Then
                cMode = "VIEW"
            End If
            'Load Deductible and Insured Fields
            Me.TdbInsPhone.Value = DBFOpen.GetStrData(SysVar.TInvoiceTable, "InsPhone").ToString.Trim
            Me.txtInsured.Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "Insured").ToString.Trim
            Me.txtInsAddr1.Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "InsAddr1").ToString.Trim
            Me.txtInsAddr2.Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "InsAddr2").ToString.Trim
            Me.txtInsCity.Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "InsCity").ToString.Trim
            Me.txtInsProvince.Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "InsProvince").ToString.Trim
            Me.txtInsPostalCode.Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "InsPostalCode").ToString.Trim
            Me.txtClaimNo.Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "ClaimNo").ToString.Trim
            Me.ChkIncGst.Checked = DBFOpen.GetBooleanData(SysVar.TInvoiceTable, "IncGst")
            Me.ChkIncPst.Checked = DBFOpen.GetBooleanData(SysVar.TInvoiceTable, "IncPst")
            Me.C1NDeductible.Value = DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Deductible")
            Me.lblInvoice.Text = DBFOpen.GetInt64Data(SysVar.TInvoiceTable, "Invoice").ToString
        End If

        ' In VIEW mode the Save button is hidden and Cancel becomes Exit, so the form can only be
        ' closed without writing.
        If cMode = "VIEW" Then
            'Disable fields
            Me.TdbInsPhone.Enabled = False
            Me.txtInsured.Enabled = False
            Me.txtInsAddr1.Enabled = False
            Me.txtInsAddr2.Enabled = False
            Me.txtInsProvince.Enabled = False
            Me.txtInsCity.Enabled = False
            Me.txtInsPostalCode.Enabled = False
            Me.C1NDeductible.Enabled = False
            Me.btnSave.Visible = False
            Me.btnCancel.Text = "E&xit"
            Me.ToolTip.SetToolTip(Me.btnCancel, "Close and Exit Invoice Deductible Screen")
        Else
            ' In edit mode focus starts on the deductible amount.
            Me.C1NDeductible.Focus()
        End If

    End Sub

    Private Sub FrmDed_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Resets the mode and invoice number so nothing from this session stays in the instance
        ' after it closes.
        cMode = Nothing
        nInvNo = 0
        GC.Collect()

    End Sub

    Private Sub FrmDed_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Turns Enter into Tab, so pressing Enter moves to the next control instead of triggering
        ' a button.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub FrmDed_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' These tooltips are set before LoadInvHeadRec runs, so in VIEW mode the Exit tooltip set
        ' there replaces the Cancel tooltip set here.
        Me.ToolTip.SetToolTip(Me.TdbInsPhone, "Enter Insured Telephone Number.")
        Me.ToolTip.SetToolTip(Me.txtInsured, "Enter Insured Name. Deductible payer.")
        Me.ToolTip.SetToolTip(Me.ChkIncGst, "Check if Insured is going to pay the " & SysFunc.GetTaxText("GST", Now.Date).ToString.Trim)
        Me.ToolTip.SetToolTip(Me.ChkIncPst, "Check if Insured is going to pay the " & SysVar.iPstText.ToString.Trim)
        Me.ToolTip.SetToolTip(Me.txtInsAddr1, "Enter Insured Address Line 1")
        Me.ToolTip.SetToolTip(Me.txtInsAddr2, "Enter Insured Address Line 2")
        Me.ToolTip.SetToolTip(Me.txtInsCity, "Enter Insured Address - City")
        Me.ToolTip.SetToolTip(Me.txtInsProvince, "Enter Insured Address - Province")
        Me.ToolTip.SetToolTip(Me.txtInsPostalCode, "Enter Insured Address - Postal Code / Zip Code")
        Me.ToolTip.SetToolTip(Me.txtClaimNo, "Enter Insurance Claim Number")
        Me.ToolTip.SetToolTip(Me.C1NDeductible, "Enter Deductible amount")

        Me.ToolTip.SetToolTip(Me.btnSave, "Save Invoice Deductible and Insured Information and Exit")
        Me.ToolTip.SetToolTip(Me.btnCancel, "Cancel and Exit Invoice Deductible and Insured Information - Changes and Additions will not be saved")

        ' Province and postal code are forced to uppercase as they are typed.
        Me.txtInsProvince.CharacterCasing = CharacterCasing.Upper
        Me.txtInsPostalCode.CharacterCasing = CharacterCasing.Upper
        Call LoadInvHeadRec()

        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Setting DialogResult closes the modal form, and the caller sees No.
        Me.DialogResult = DialogResult.No
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        ' The row is found again because the shared table's current row may have moved since the
        ' form loaded.
        If SysVar.TInvoiceTable.Find("INVOICE:" & nInvNo, "INVOICE_INVOICE", False, False) = False Then 'Invoice Record
            MsgBox("Invoice Deductible / Insured Record Locked by another.  Cannot Save record.", MsgBoxStyle.Critical, "Save Invoice Deductible/Insured Record")
            Exit Sub
        End If
        ' The lock must succeed before any field is written; if it fails, the record is left
        ' untouched.
        If DBFOpen.LockRecord(SysVar.TInvoiceTable, "Invoice Record") = False Then
            MsgBox("Invoice Deductible/Insured Record Locked by another.  Cannot Save record.", MsgBoxStyle.Critical, "Save Invoice Deductible/Insured Record")
            Exit Sub
        End If

        ' Finally releases the lock even if a Put or Post throws. The exception still propagates,
        ' so DialogResult is not set to OK.
        Try
        SysVar.TInvoiceTable.PutString("InsPhone", Me.TdbInsPhone.Value.ToString.Trim)
        SysVar.TInvoiceTable.PutString("Insured", Me.txtInsured.Text.ToString.Trim)
        SysVar.TInvoiceTable.PutString("InsAddr1", Me.txtInsAddr1.Text.ToString.Trim)
        SysVar.TInvoiceTable.PutString("InsAddr2", Me.txtInsAddr2.Text.ToString.Trim)
        SysVar.TInvoiceTable.PutString("InsCity", Me.txtInsCity.Text.ToString.Trim)
        SysVar.TInvoiceTable.PutString("InsProvince", Me.txtInsProvince.Text.ToString.Trim)
        SysVar.TInvoiceTable.PutString("InsPostalCode", Me.txtInsPostalCode.Text.ToString.Trim)
        SysVar.TInvoiceTable.PutString("ClaimNo", Me.txtClaimNo.Text.ToString.Trim)

        SysVar.TInvoiceTable.PutBoolean("IncGst", Me.ChkIncGst.Checked)
        SysVar.TInvoiceTable.PutBoolean("IncPst", Me.ChkIncPst.Checked)

        SysVar.TInvoiceTable.PutDouble("Deductible", CDbl(Me.C1NDeductible.Value))
        ' Each save stamps the current user and the change time on the row.
        SysVar.TInvoiceTable.PutString("UserId", SysVar.iUserId.ToString.Trim)
        SysVar.TInvoiceTable.PutDateTime("ChgDate", Now)
        SysVar.TInvoiceTable.Post()
        Finally
        SysVar.TInvoiceTable.Unlock(SysVar.TInvoiceTable.CurrentRow.RowId)
        End Try
        ' OK is reached only after Post has completed without an exception.
        Me.DialogResult = DialogResult.OK
    End Sub


End Class
