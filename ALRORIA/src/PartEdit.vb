''' <summary>
''' Adds or edits one PARTS record. The quantity on hand is entered only for a new part; later
''' changes go through receipts and adjustments (FrmInAdj). On Save the part number is returned
''' in SysVar.iRetVal with OK.
''' </summary>
Public Class PartEdit
    ''' <summary>
    ''' Part number as passed in. For an existing part, Load replaces it with the upper-cased
    ''' FillInSpace(…, 20) form used as the seek key.
    ''' </summary>
    Private cPartNo As String
    ''' <summary>
    ''' True for Add. It decides whether Save inserts a row or relocks the existing one, and whether
    ''' the part number and quantity stay editable.
    ''' </summary>
    Private lNewPart As Boolean

    Friend Sub New(ByVal cPNo As String, ByVal lNew As Boolean)
        InitializeComponent()
        cPartNo = cPNo.ToString
        lNewPart = lNew
    End Sub

    Private Sub PartEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(txtPartNo, "Enter a Unique Parts Code")
        ToolTip.SetToolTip(txtCatCode, "Enter Parts Category Code. Double Click or press ... to look up")
        ToolTip.SetToolTip(txtVendor, "Enter Vendor Code. Double Click or press ... to look up")
        ToolTip.SetToolTip(txtQty, "Opening Quantity on Hand (use Receive / Adjust afterwards)")
        ToolTip.SetToolTip(btnSave, "Save Parts Code Record and Exit")
        ToolTip.SetToolTip(btnCancel, "Close and Exit Parts Edit Screen")
        ' A new part starts with Active, GST and PST checked and every other field empty; Load
        ' stops here, so the part number and quantity stay enabled.
        If lNewPart Then
            ChkActive.Checked = True
            ChkChgGst.Checked = True
            ChkChgPst.Checked = True
            Exit Sub
        End If
        cPartNo = SysFunc.FillInSpace(cPartNo.ToString.Trim.ToUpper, 20)
        ' Fills the controls only when the part is found; otherwise the fields are left empty.
        If SysVar.TPartsTable.Find("PARTNO:" & SysFunc.PrepareStr(cPartNo.ToString), "PARTS_PARTNO", False, False) Then
            txtPartNo.Text = DBFOpen.GetStrData(SysVar.TPartsTable, "PartNo").ToString.Trim
            txtDescript.Text = DBFOpen.GetStrData(SysVar.TPartsTable, "Descript").ToString.Trim
            txtFactPartNo.Text = DBFOpen.GetStrData(SysVar.TPartsTable, "FactPartNo").ToString.Trim
            txtBarCode.Text = DBFOpen.GetStrData(SysVar.TPartsTable, "BarCode").ToString.Trim
            txtCatCode.Text = DBFOpen.GetStrData(SysVar.TPartsTable, "CatCode").ToString.Trim
            txtVendor.Text = DBFOpen.GetStrData(SysVar.TPartsTable, "Vendor").ToString.Trim
            txtMake.Text = DBFOpen.GetStrData(SysVar.TPartsTable, "Make").ToString.Trim
            txtUnit.Text = DBFOpen.GetStrData(SysVar.TPartsTable, "Unit").ToString.Trim
            txtLocation.Text = DBFOpen.GetStrData(SysVar.TPartsTable, "Location").ToString.Trim
            txtQty.Text = CStr(DBFOpen.GetInt64Data(SysVar.TPartsTable, "Qty"))
            txtReOrdQty.Text = CStr(DBFOpen.GetInt64Data(SysVar.TPartsTable, "ReOrdQty"))
            ' Money fields are shown with two decimals, so 12.5 appears as "12.50".
            txtCost.Text = Format(DBFOpen.GetDoubleData(SysVar.TPartsTable, "Cost"), "0.00")
            txtPrice.Text = Format(DBFOpen.GetDoubleData(SysVar.TPartsTable, "Price"), "0.00")
            txtPrice2.Text = Format(DBFOpen.GetDoubleData(SysVar.TPartsTable, "Price2"), "0.00")
            txtPrice3.Text = Format(DBFOpen.GetDoubleData(SysVar.TPartsTable, "Price3"), "0.00")
            txtFleetPrice.Text = Format(DBFOpen.GetDoubleData(SysVar.TPartsTable, "FleetPrice"), "0.00")
            ChkActive.Checked = DBFOpen.GetBooleanData(SysVar.TPartsTable, "Active")
            ChkReOrder.Checked = DBFOpen.GetBooleanData(SysVar.TPartsTable, "ReOrder")
            ChkCorePart.Checked = DBFOpen.GetBooleanData(SysVar.TPartsTable, "CorePart")
            ChkOverrideTax.Checked = DBFOpen.GetBooleanData(SysVar.TPartsTable, "OVERRIDETAX")
            ChkChgGst.Checked = DBFOpen.GetBooleanData(SysVar.TPartsTable, "ChgGst")
            ChkChgPst.Checked = DBFOpen.GetBooleanData(SysVar.TPartsTable, "ChgPst")
            ChkChgOtherTax1.Checked = DBFOpen.GetBooleanData(SysVar.TPartsTable, "ChgOtherTax1")
            ChkChgOtherTax2.Checked = DBFOpen.GetBooleanData(SysVar.TPartsTable, "ChgOtherTax2")
        End If
        ' For an existing part the number cannot change because it is the record's key. The
        ' quantity is shown but read-only.
        txtPartNo.Enabled = False
        txtQty.Enabled = False
    End Sub

    Private Sub PartEdit_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = ChrW(13) Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub btnCat_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCat.Click, txtCatCode.DoubleClick
        ' Reset before the lookup, which hands back its choice in SysVar.iStrData; the text box
        ' changes only when the lookup returns OK.
        SysVar.iStrData = " "
        Dim LookCat As New LookPCat(txtCatCode.Text.ToString)
        If LookCat.ShowDialog(Me) = DialogResult.OK Then
            txtCatCode.Text = SysVar.iStrData.ToString.Trim
        End If
        LookCat.Dispose()
    End Sub

    Private Sub btnVendor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVendor.Click, txtVendor.DoubleClick
        SysVar.iStrData = " "
        Dim LookVendor As New LookVend(txtVendor.Text.ToString)
        If LookVendor.ShowDialog(Me) = DialogResult.OK Then
            txtVendor.Text = SysVar.iStrData.ToString.Trim
        End If
        LookVendor.Dispose()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Cleared so that a Cancel returns no part number to the caller.
        SysVar.iRetVal = ""
        DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim cPno As String = txtPartNo.Text.ToString.Trim.ToUpper
        ' The seek key is built before the blank check; both the duplicate test and the edit
        ' relocate use it.
        Dim cSeekStr As String = "PARTNO:" & SysFunc.PrepareStr(SysFunc.FillInSpace(cPno, 20))
        If cPno.Length = 0 Then
            MsgBox("Blank Parts Code. Please Enter a Unique Parts Code!", MsgBoxStyle.Critical, "Parts Code Validation")
            txtPartNo.Focus()
            Exit Sub
        End If
        ' A blank category is allowed. A non-blank one must exist in PARTCAT, looked up with the
        ' same FillInSpace(…, 20) and PrepareStr key form.
        If txtCatCode.Text.Trim.Length > 0 AndAlso Not SysVar.TPartCatTable.Find("CATCODE:" & SysFunc.PrepareStr(SysFunc.FillInSpace(txtCatCode.Text.Trim.ToUpper, 20)), "PARTCAT_CATCODE", False, False) Then
            MsgBox("Parts Category Code not on File!", MsgBoxStyle.Critical, "Parts Category Validation")
            txtCatCode.Focus()
            Exit Sub
        End If
        ' The vendor follows the same rule: blank is allowed, otherwise it must exist in VENDOR.
        If txtVendor.Text.Trim.Length > 0 AndAlso Not SysVar.TVendorTable.Find("VENDOR:" & SysFunc.PrepareStr(SysFunc.FillInSpace(txtVendor.Text.Trim.ToUpper, 20)), "VENDOR_VENDOR", False, False) Then
            MsgBox("Vendor Code not on File!", MsgBoxStyle.Critical, "Vendor Validation")
            txtVendor.Focus()
            Exit Sub
        End If
        If lNewPart Then
            ' Blocks a new part whose number is already on file, so part numbers stay unique.
            If SysVar.TPartsTable.Find(cSeekStr, "PARTS_PARTNO", False, False) Then
                MsgBox("Parts Code Already on File. Please Enter a Unique Parts Code!", MsgBoxStyle.Critical, "Parts Code Validation")
                txtPartNo.Focus()
                Exit Sub
            End If
            ' The next PartId is taken before Insert and stored with the new row.
            Dim nPartId As Long = SysFunc.NextId("PARTS", "PK_PARTID", "PartId")
            SysVar.TPartsTable.Insert()
            SysVar.TPartsTable.PutString("PartNo", cPno)
            SysVar.TPartsTable.PutInt64("PartId", nPartId)
            ' Val reads the leading number, so "12abc" gives 12 and "" gives 0. The opening
            ' quantity is also saved as InitQty, and QtyIn and QtyOut start at zero.
            SysVar.TPartsTable.PutInt64("Qty", CLng(Val(txtQty.Text)))
            SysVar.TPartsTable.PutInt64("InitQty", CLng(Val(txtQty.Text)))
            SysVar.TPartsTable.PutInt64("QtyIn", 0)
            SysVar.TPartsTable.PutInt64("QtyOut", 0)
        ElseIf Not SysVar.TPartsTable.Find(cSeekStr, "PARTS_PARTNO", False, False) OrElse _
               Not DBFOpen.LockRecord(SysVar.TPartsTable, "Parts Inventory Record") Then
            MsgBox("Parts Code Record Locked by another.  Cannot Save record.", MsgBoxStyle.Critical, "Save Changes to Parts Code Record")
            Exit Sub
        End If
        ' The fields below are written on both paths to the current row: either the newly inserted
        ' one or the found and locked one.
        SysVar.TPartsTable.PutString("Descript", txtDescript.Text.ToString.Trim)
        SysVar.TPartsTable.PutString("FactPartNo", txtFactPartNo.Text.ToString.Trim.ToUpper)
        SysVar.TPartsTable.PutString("BarCode", txtBarCode.Text.ToString.Trim)
        SysVar.TPartsTable.PutString("CatCode", txtCatCode.Text.ToString.Trim.ToUpper)
        SysVar.TPartsTable.PutString("Vendor", txtVendor.Text.ToString.Trim.ToUpper)
        SysVar.TPartsTable.PutString("Make", txtMake.Text.ToString.Trim)
        SysVar.TPartsTable.PutString("Unit", txtUnit.Text.ToString.Trim)
        SysVar.TPartsTable.PutString("Location", txtLocation.Text.ToString.Trim)
        SysVar.TPartsTable.PutInt64("ReOrdQty", CLng(Val(txtReOrdQty.Text)))
        ' Val ignores regional settings: "12.5" gives 12.5, but "12,5" gives 12 and blank text
        ' gives 0.
        SysVar.TPartsTable.PutDouble("Cost", Val(txtCost.Text))
        SysVar.TPartsTable.PutDouble("Price", Val(txtPrice.Text))
        SysVar.TPartsTable.PutDouble("Price2", Val(txtPrice2.Text))
        SysVar.TPartsTable.PutDouble("Price3", Val(txtPrice3.Text))
        SysVar.TPartsTable.PutDouble("FleetPrice", Val(txtFleetPrice.Text))
        SysVar.TPartsTable.PutBoolean("Active", ChkActive.Checked)
        SysVar.TPartsTable.PutBoolean("ReOrder", ChkReOrder.Checked)
        SysVar.TPartsTable.PutBoolean("CorePart", ChkCorePart.Checked)
        SysVar.TPartsTable.PutBoolean("OVERRIDETAX", ChkOverrideTax.Checked)
        SysVar.TPartsTable.PutBoolean("ChgGst", ChkChgGst.Checked)
        SysVar.TPartsTable.PutBoolean("ChgPst", ChkChgPst.Checked)
        SysVar.TPartsTable.PutBoolean("ChgOtherTax1", ChkChgOtherTax1.Checked)
        SysVar.TPartsTable.PutBoolean("ChgOtherTax2", ChkChgOtherTax2.Checked)
        ' Post writes the row, then the lock is released by the current row's RowId; this runs for
        ' both new and edited parts.
        SysVar.TPartsTable.Post()
        SysVar.TPartsTable.Unlock(SysVar.TPartsTable.CurrentRow.RowId)
        ' Returns the trimmed, upper-cased part number without the key padding, so a caller can
        ' reselect the part.
        SysVar.iRetVal = cPno
        DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub
End Class
