''' <summary>
''' Adds or edits one PARTCAT record. On Save the code is returned in SysVar.iRetVal with OK.
''' </summary>
Public Class EditPartCat
    ''' <summary>
    ''' Code of the category being edited. On load in edit mode it is trimmed, uppercased and padded
    ''' to the key width.
    ''' </summary>
    Private cCatCode As String
    ''' <summary>
    ''' True when adding. This decides whether Save inserts a new row or finds and locks the
    ''' existing one.
    ''' </summary>
    Private lNewCat As Boolean

    Friend Sub New(ByVal cCode As String, ByVal lNew As Boolean)
        InitializeComponent()
        cCatCode = cCode.ToString
        lNewCat = lNew
    End Sub

    Private Sub EditPartCat_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(txtCatCode, "Enter a Unique Parts Category Code")
        ToolTip.SetToolTip(txtCatDesc, "Enter Parts Category description")
        ToolTip.SetToolTip(btnSave, "Save Parts Category Record and Exit")
        ToolTip.SetToolTip(btnCancel, "Close and Exit Parts Category Edit Screen")
        If Not lNewCat Then
            ' The key is stored padded to 20 characters, so the code is normalised before the
            ' look-up: "brk" becomes "BRK" followed by 17 spaces.
            cCatCode = SysFunc.FillInSpace(cCatCode.ToString.Trim.ToUpper, 20)
            If SysVar.TPartCatTable.Find("CATCODE:" & SysFunc.PrepareStr(cCatCode.ToString), "PARTCAT_CATCODE", False, False) Then
                txtCatCode.Text = DBFOpen.GetStrData(SysVar.TPartCatTable, "CatCode").ToString.Trim
                txtCatDesc.Text = DBFOpen.GetStrData(SysVar.TPartCatTable, "CatDesc").ToString.Trim
            End If
            ' The code is the key, so it cannot be changed on an existing record, and Save writes
            ' the same value back.
            txtCatCode.Enabled = False
        End If
    End Sub

    Private Sub EditPartCat_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Enter is swallowed and turned into Tab, so the user moves from box to box.
        If e.KeyChar = ChrW(13) Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Cancel clears the returned code, so the caller sees no selection.
        SysVar.iRetVal = ""
        DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim cCode As String = txtCatCode.Text.ToString.Trim.ToUpper
        If cCode.Length = 0 Then
            MsgBox("Blank Parts Category Code. Please Enter a Unique Parts Category Code!", MsgBoxStyle.Critical, "Parts Category Validation")
            txtCatCode.Focus()
            Exit Sub
        End If
        ' The seek key uses the same padded form as the load, so a typed "brk" matches a stored
        ' "BRK".
        Dim cSeekStr As String = "CATCODE:" & SysFunc.PrepareStr(SysFunc.FillInSpace(cCode, 20))
        If lNewCat Then
            ' A new code must not already exist. On a duplicate the dialog stays open with focus
            ' on the code box.
            If SysVar.TPartCatTable.Find(cSeekStr, "PARTCAT_CATCODE", False, False) Then
                MsgBox("Parts Category Code Already on File. Please Enter a Unique Parts Category Code!", MsgBoxStyle.Critical, "Parts Category Validation")
                txtCatCode.Focus()
                Exit Sub
            End If
            SysVar.TPartCatTable.Insert()
        ElseIf Not SysVar.TPartCatTable.Find(cSeekStr, "PARTCAT_CATCODE", False, False) OrElse _
               Not DBFOpen.LockRecord(SysVar.TPartCatTable, "Parts Category Record") Then
            ' This message is shown both when the record is no longer on file and when the lock
            ' cannot be taken.
            MsgBox("Parts Category Record Locked by another.  Cannot Save record.", MsgBoxStyle.Critical, "Save Changes to Parts Category Record")
            Exit Sub
        End If
        SysVar.TPartCatTable.PutString("CatCode", cCode)
        SysVar.TPartCatTable.PutString("CatDesc", txtCatDesc.Text.ToString.Trim)
        ' Post writes the row, then the row's lock is released by its RowId.
        SysVar.TPartCatTable.Post()
        SysVar.TPartCatTable.Unlock(SysVar.TPartCatTable.CurrentRow.RowId)
        SysVar.iRetVal = cCode
        DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub
End Class
