''' <summary>
''' Plain edit dialog for one record of a table: one box per field of cFields, each
''' "COLUMN:TYPE:Caption" with TYPE a Char width, T (text), P (phone, digits kept), M (money),
''' I (Int32), L (Int64), B (bit) or D (date). The first field is the key of the unique index
''' cIndex. cMode is ADD, EDIT or VIEW. On Save the key goes back in SysVar.iRetVal.
''' </summary>
Public Class EditTable
    ''' <summary>
    ''' The table the dialog reads and writes; it is positioned on the record during load and save.
    ''' </summary>
    Protected tTable As VistaDB.DDA.IVistaDBTable
    ''' <summary>
    ''' Name of the unique key index. The part before the first underscore is also taken as the
    ''' table name by NewKey.
    ''' </summary>
    Protected cIndex As String
    ''' <summary>
    ''' Field specs in screen order. Entry 0 is the key, and aCtl holds the matching control at the
    ''' same index.
    ''' </summary>
    Protected cFields() As String
    ''' <summary>
    ''' Key passed in by the caller. When editing, Save uses this value rather than the key box.
    ''' </summary>
    Protected cKey As String
    Protected lNew As Boolean
    Protected lView As Boolean
    Protected aCtl As New List(Of Control)
    ''' <summary>
    ''' When the caller sets this before showing the dialog, a new record also gets this column
    ''' filled with cParentVal; edits leave it alone.
    ''' </summary>
    Friend cParentCol As String = ""
    Friend cParentVal As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    Friend Sub New(ByVal cTitle As String, ByVal tTab As VistaDB.DDA.IVistaDBTable, ByVal cIdx As String, ByVal cFlds() As String, ByVal cK As String, ByVal cMode As String)
        Me.New()
        Text = cTitle
        tTable = tTab
        cIndex = cIdx
        cFields = cFlds
        cKey = cK.ToString
        lNew = (cMode.ToUpper = "ADD")
        lView = (cMode.ToUpper = "VIEW")
    End Sub

    ''' <summary>Rows of a query on the shared read-only connection; aPar holds name, value pairs.</summary>
    Friend Shared Function SqlTable(ByVal cSql As String, ByVal ParamArray aPar() As Object) As DataTable
        Dim TSet As New DataSet
        Dim dataadapter1 As New VistaDB.Provider.VistaDBDataAdapter()
        dataadapter1.SelectCommand = New VistaDB.Provider.VistaDBCommand(cSql, SysVar.TConn)
        ' Parameters come as name, value pairs: aPar = {"@a", 1, "@b", 2} adds two parameters, and
        ' a trailing unpaired name is skipped.
        For i As Integer = 0 To aPar.Length - 2 Step 2
            dataadapter1.SelectCommand.Parameters.AddWithValue(aPar(i).ToString, aPar(i + 1))
        Next
        dataadapter1.Fill(TSet, "T")
        dataadapter1.Dispose()
        Return TSet.Tables("T")
    End Function

    Protected Function Fld(ByVal i As Integer) As String()
        ' The split makes at most three parts, so the caption may itself contain colons:
        ' "PURCHDATE:D:Purchase Date" gives PURCHDATE, D and Purchase Date.
        Return cFields(i).Split(New Char() {":"c}, 3)
    End Function

    ''' <summary>
    ''' Column names match without regard to case. This relies on Load having filled aCtl in cFields
    ''' order, and returns Nothing when no field has that column.
    ''' </summary>
    Protected Function Ctl(ByVal cCol As String) As Control
        For i As Integer = 0 To cFields.Length - 1
            If Fld(i)(0).ToUpper = cCol.ToUpper Then Return aCtl(i)
        Next
        Return Nothing
    End Function

    ''' <summary>Find key for a record: "COLUMN:value" of the key field cFld, padded to its width.</summary>
    Friend Shared Function KeySeek(ByVal cFld As String, ByVal cK As String) As String
        Dim a() As String = cFld.Split(":"c)
        ' A numeric TYPE is a Char width, so the value is padded to it. Any other type is taken as
        ' a number: "ORDERNUM:L:..." with "42" gives "ORDERNUM:42".
        If IsNumeric(a(1)) Then Return a(0) & ":" & SysFunc.PrepareStr(SysFunc.FillInSpace(cK.Trim, CInt(a(1))))
        Return a(0) & ":" & CLng(Val(cK))
    End Function

    ''' <summary>Next number for a numeric key: one past the highest on file.</summary>
    Protected Overridable Function NewKey() As String
        ' The table name is the index name up to the first underscore, so "PAYTYPE_PAYTYPE"
        ' queries PAYTYPE. With a highest key of 41 the result is "42".
        Dim dt As DataTable = SqlTable("SELECT MAX(" & Fld(0)(0) & ") AS N FROM " & cIndex.Split("_"c)(0))
        ' An empty table gives no row or a null MAX, so numbering starts at 1.
        If dt.Rows.Count = 0 OrElse IsDBNull(dt.Rows(0)(0)) Then Return "1"
        Return (CLng(dt.Rows(0)(0)) + 1).ToString
    End Function

    ''' <summary>Checks made before a save; False keeps the dialog open.</summary>
    Protected Overridable Function CheckRec() As Boolean
        Return True
    End Function

    ''' <summary>Columns a subclass writes besides the fields (the record is positioned and unposted).</summary>
    Protected Overridable Sub SaveMore()
    End Sub

    Private Sub EditTable_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim a() As String
        Dim c As Control
        For i As Integer = 0 To cFields.Length - 1
            a = Fld(i)
            Select Case a(1)
                Case "B"
                    c = New CheckBox With {.AutoSize = True}
                Case "D"
                    c = New DateTimePicker With {.ShowCheckBox = True, .Format = DateTimePickerFormat.Short, .Width = 120}
                Case Else
                    Dim t As New TextBox With {.Width = 220}
                    ' Width grows 8 pixels per character plus 12, capped at 300: a width of 15
                    ' gives 132, 20 gives 172, and 50 is held at 300.
                    If IsNumeric(a(1)) Then t.MaxLength = CInt(a(1)) : t.Width = Math.Min(300, 8 * t.MaxLength + 12)
                    If a(1) = "P" Then t.MaxLength = 14 : t.Width = 120
                    If a(1) = "M" Or a(1) = "I" Or a(1) = "L" Then t.Width = 100 : t.TextAlign = HorizontalAlignment.Right
                    If a(1) = "T" Then t.Multiline = True : t.MaxLength = 500 : t.Height = 60 : t.Width = 300 : t.ScrollBars = ScrollBars.Vertical
                    c = t
            End Select
            ' Each control is named after its column. Each label is added just before its control,
            ' so the pairs follow field order in the panel.
            c.Name = "ctl" & a(0)
            c.Enabled = Not lView
            tlpFields.Controls.Add(New Label With {.Text = a(2), .AutoSize = True, .Anchor = AnchorStyles.Left})
            tlpFields.Controls.Add(c)
            aCtl.Add(c)
        Next
        ' The key is typed only for a new record; a numeric key is always given by the program.
        aCtl(0).Enabled = lNew And IsNumeric(Fld(0)(1))
        If TypeOf aCtl(0) Is TextBox Then CType(aCtl(0), TextBox).CharacterCasing = CharacterCasing.Upper
        btnSave.Visible = Not lView
        ToolTip.SetToolTip(aCtl(0), "Enter a Unique " & Fld(0)(2))
        ToolTip.SetToolTip(btnSave, "Save " & Text & " Record and Exit")
        ToolTip.SetToolTip(btnCancel, "Close and Exit " & Text & " Screen")
        If lNew Then
            ' A program-numbered key shows (New) until Save assigns it through NewKey.
            If Not IsNumeric(Fld(0)(1)) Then aCtl(0).Text = "(New)"
        ElseIf tTable.Find(KeySeek(cFields(0), cKey), cIndex, False, False) Then
            For i As Integer = 0 To cFields.Length - 1
                a = Fld(i)
                c = aCtl(i)
                Select Case a(1)
                    Case "B"
                        CType(c, CheckBox).Checked = DBFOpen.GetBooleanData(tTable, a(0))
                    Case "D"
                        ' A null column leaves the date box unchecked, and Save writes a null back
                        ' for an unchecked box.
                        CType(c, DateTimePicker).Checked = Not tTable.Get(a(0)).IsNull
                        If CType(c, DateTimePicker).Checked Then CType(c, DateTimePicker).Value = DBFOpen.GetDateData(tTable, a(0))
                    Case "M"
                        ' Money shows with two decimals. Save strips thousands commas before
                        ' reading it back.
                        c.Text = Format(DBFOpen.GetDoubleData(tTable, a(0)), "0.00")
                    Case "I", "L"
                        c.Text = DBFOpen.GetInt64Data(tTable, a(0)).ToString
                    Case "P"
                        c.Text = SysFunc.ReturnPhoneFormat(DBFOpen.GetStrData(tTable, a(0)).ToString.Trim)
                    Case Else
                        c.Text = DBFOpen.GetStrData(tTable, a(0)).ToString.Trim
                End Select
            Next
        Else
            MsgBox(Text & " Record not on File!", MsgBoxStyle.Critical, Text)
            ' With no record there is nothing to save, so only Cancel is left.
            btnSave.Visible = False
        End If
    End Sub

    Private Sub EditTable_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        '/*all enter key stroke will produce a tab key instead - move to next field*/
        If e.KeyChar = ChrW(Keys.Return) Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        SysVar.iRetVal = ""
        DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim cK As String = aCtl(0).Text.Trim.ToUpper
        If lNew Then
            If IsNumeric(Fld(0)(1)) Then
                If cK.Length = 0 Then
                    MsgBox("Blank " & Fld(0)(2) & ". Please Enter a Unique " & Fld(0)(2) & "!", MsgBoxStyle.Critical, Text)
                    Exit Sub
                End If
                ' The duplicate check runs before anything is inserted, so a rejected key leaves
                ' the table unchanged.
                If tTable.Find(KeySeek(cFields(0), cK), cIndex, False, False) Then
                    MsgBox(Fld(0)(2) & " Already on File. Please Enter a Unique " & Fld(0)(2) & "!", MsgBoxStyle.Critical, Text)
                    Exit Sub
                End If
            Else
                cK = NewKey()
            End If
            ' CheckRec runs before Insert here, and before the lock in the edit branch, so a
            ' failed check leaves no new row and no held lock.
            If Not CheckRec() Then Exit Sub
            tTable.Insert()
            ' Typed keys are written as strings; program-given keys are written as 64-bit
            ' integers.
            If IsNumeric(Fld(0)(1)) Then tTable.PutString(Fld(0)(0), cK) Else tTable.PutInt64(Fld(0)(0), CLng(cK))
        Else
            ' The key box is disabled when editing, so the original key is the one used.
            cK = cKey.Trim
            If Not CheckRec() Then Exit Sub
            ' The same message covers a record no longer on file and one locked by another user.
            If Not tTable.Find(KeySeek(cFields(0), cK), cIndex, False, False) OrElse Not DBFOpen.LockRecord(tTable, Text & " Record") Then
                MsgBox(Text & " Record Locked by another.  Cannot Save record.", MsgBoxStyle.Critical, Text)
                Exit Sub
            End If
        End If
        Dim a() As String
        ' The loop starts at 1 because the key was already written on insert and is not rewritten
        ' on edit.
        For i As Integer = 1 To cFields.Length - 1
            a = Fld(i)
            Select Case a(1)
                Case "B"
                    tTable.PutBoolean(a(0), CType(aCtl(i), CheckBox).Checked)
                Case "D"
                    If CType(aCtl(i), DateTimePicker).Checked Then tTable.PutDateTime(a(0), CType(aCtl(i), DateTimePicker).Value.Date) Else tTable.PutNull(a(0))
                Case "M"
                    ' Commas are removed because Val stops at the first one: "1,234.50" would read
                    ' as 1, but stripped it reads 1234.5.
                    tTable.PutDouble(a(0), Val(aCtl(i).Text.Replace(",", "")))
                Case "I"
                    tTable.PutInt32(a(0), CInt(Val(aCtl(i).Text)))
                Case "L"
                    tTable.PutInt64(a(0), CLng(Val(aCtl(i).Text)))
                Case "P"
                    ' Only the digits are stored, so "(416) 555-1212" is saved as 4165551212.
                    tTable.PutString(a(0), New String(aCtl(i).Text.Where(AddressOf Char.IsDigit).ToArray))
                Case Else
                    tTable.PutString(a(0), aCtl(i).Text.Trim)
            End Select
        Next
        If lNew And cParentCol <> "" Then tTable.PutString(cParentCol, cParentVal)
        ' SaveMore runs while the row is still positioned and before Post, so a subclass's extra
        ' columns go into the same write.
        SaveMore()
        tTable.Post()
        tTable.Unlock(tTable.CurrentRow.RowId)
        ' The caller receives the key actually saved, including one just given by NewKey.
        SysVar.iRetVal = cK
        DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub
End Class
