''' <summary>
''' Import Parts List from Excel File (System menu): the first sheet of an Excel file (.xls/.xlsx,
''' read with ExcelDataReader) or a CSV file, whose first row names the PARTS columns. A part on
''' file is updated; a new part is added with its opening quantity, active and taxed as PartEdit
''' adds one.
''' </summary>
Public Class PartsImport
    ''' <summary>
    ''' Split on spaces, this list checks the header names; PARTNO must stay first because Load
    ''' drops its first seven characters ("PARTNO ") to list the optional columns.
    ''' </summary>
    Private Const TEXT_COLS As String = "PARTNO DESCRIPT MAKE UNIT LOCATION CATCODE VENDOR FACTPARTNO BARCODE"
    ''' <summary>
    ''' Any header found inside this string by the Contains test in btnImport_Click is written with
    ''' PutDouble.
    ''' </summary>
    Private Const MONEY_COLS As String = "COST PRICE PRICE2 PRICE3 FLEETPRICE"

    Private Sub PartsImport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblMsg.Text = "Select the Excel file (.xls, .xlsx) or CSV file. The first row of its first sheet names the columns: PARTNO and any of " & _
                      TEXT_COLS.Substring(7) & " " & MONEY_COLS & " QTY (quantity of a new part)."
        ToolTip.SetToolTip(txtFile, "Excel or CSV File to Import. Press ... to Browse")
        ToolTip.SetToolTip(btnBrowse, "Browse for the Excel or CSV File")
        ToolTip.SetToolTip(btnImport, "Import the Parts of the File into the Parts Inventory")
        ToolTip.SetToolTip(btnExit, "Close and Exit Import Parts")
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub PartsImport_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Dim fDlg As New OpenFileDialog With {.Title = "Select Parts List File", .Filter = "Excel Files (*.xls;*.xlsx;*.csv)|*.xls;*.xlsx;*.csv|All Files (*.*)|*.*"}
        If fDlg.ShowDialog(Me) = DialogResult.OK Then txtFile.Text = fDlg.FileName
        fDlg.Dispose()
    End Sub

    Private Sub btnImport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnImport.Click
        Dim aHead() As String
        Dim aRow() As String
        Dim cPno As String
        Dim nAdd, nUpd, nSkip, nLine As Integer
        lstResult.Items.Clear()
        If Not IO.File.Exists(txtFile.Text.Trim) Then
            MsgBox("File not found. Please Select the Excel File to Import!", MsgBoxStyle.Critical, Text)
            Exit Sub
        End If
        ' A .CSV extension, in any case, gets the CSV reader and any other extension gets the
        ' Excel reader; Using closes the reader and the file on every exit, including each Exit
        ' Sub below.
        Using oFile As IO.FileStream = IO.File.OpenRead(txtFile.Text.Trim), _
              oXl As ExcelDataReader.IExcelDataReader = If(IO.Path.GetExtension(txtFile.Text.Trim).ToUpper = ".CSV", ExcelDataReader.ExcelReaderFactory.CreateCsvReader(oFile), ExcelDataReader.ExcelReaderFactory.CreateReader(oFile))
            ' An empty file gives no header names, so the PARTNO check below rejects it.
            aHead = If(oXl.Read(), Fields(oXl), New String() {})
            For i As Integer = 0 To aHead.Length - 1
                ' Names are upper-cased in place, so later lookups and the field names written
                ' match in upper case. QTY is accepted although it is no Parts column, because it
                ' only gives a new part its opening quantity. Any other unknown name stops the
                ' import before a row is written.
                aHead(i) = aHead(i).Trim.ToUpper
                If aHead(i) <> "QTY" And Array.IndexOf(Split(TEXT_COLS & " " & MONEY_COLS), aHead(i)) < 0 Then
                    MsgBox("Column " & aHead(i) & " is not a Parts column.", MsgBoxStyle.Critical, Text)
                    Exit Sub
                End If
            Next
            If Array.IndexOf(aHead, "PARTNO") < 0 Then
                MsgBox("The first row of the file must name the PARTNO column.", MsgBoxStyle.Critical, Text)
                Exit Sub
            End If
            If MsgBox("Import the Parts of " & txtFile.Text.Trim & "?", MsgBoxStyle.YesNo, Text) <> MsgBoxResult.Yes Then Exit Sub
            Cursor.Current = Cursors.WaitCursor
            nLine = 1
            Do While oXl.Read()
                aRow = Fields(oXl)
                nLine += 1
                ' A row with fewer cells than there are headers is passed over without a message
                ' and is not counted.
                If aRow Is Nothing OrElse aRow.Length < aHead.Length Then Continue Do
                cPno = aRow(Array.IndexOf(aHead, "PARTNO")).Trim.ToUpper
                ' Twenty is the width the code is padded to for the Find key below.
                If cPno.Length = 0 Or cPno.Length > 20 Then
                    lstResult.Items.Add("Line " & nLine & ": Part Code blank or longer than 20, skipped")
                    nSkip += 1
                    Continue Do
                End If
                ' A part on file is locked and left as the current row, so the column loop below
                ' overwrites its fields; a part that cannot be locked is reported and counted as
                ' skipped.
                If SysVar.TPartsTable.Find("PARTNO:" & SysFunc.PrepareStr(SysFunc.FillInSpace(cPno, 20)), "PARTS_PARTNO", False, False) Then
                    If Not DBFOpen.LockRecord(SysVar.TPartsTable, "Parts Inventory Record") Then
                        lstResult.Items.Add("Line " & nLine & ": " & cPno & " locked by another, skipped")
                        nSkip += 1
                        Continue Do
                    End If
                    nUpd += 1
                Else
                    Dim nQty As Long = 0
                    ' Val reads the leading number of the cell, so "12 pcs" gives 12 and a blank
                    ' cell gives 0. The value becomes both Qty and InitQty.
                    If Array.IndexOf(aHead, "QTY") >= 0 Then nQty = CLng(Val(aRow(Array.IndexOf(aHead, "QTY"))))
                    Dim nPartId As Long = SysFunc.NextId("PARTS", "PK_PARTID", "PartId")
                    SysVar.TPartsTable.Insert()
                    SysVar.TPartsTable.PutString("PartNo", cPno)
                    SysVar.TPartsTable.PutInt64("PartId", nPartId)
                    SysVar.TPartsTable.PutInt64("Qty", nQty)
                    SysVar.TPartsTable.PutInt64("InitQty", nQty)
                    SysVar.TPartsTable.PutInt64("QtyIn", 0)
                    SysVar.TPartsTable.PutInt64("QtyOut", 0)
                    SysVar.TPartsTable.PutBoolean("Active", True)
                    SysVar.TPartsTable.PutBoolean("ChgGst", True)
                    SysVar.TPartsTable.PutBoolean("ChgPst", True)
                    nAdd += 1
                End If
                ' This loop serves new and updated parts alike and uses each header name as the
                ' field name. For an updated part only the columns present in the file change, and
                ' its quantity is never touched.
                For i As Integer = 0 To aHead.Length - 1
                    If aHead(i) = "PARTNO" Or aHead(i) = "QTY" Then Continue For
                    If MONEY_COLS.Contains(aHead(i)) Then
                        ' "$1,234.50" becomes "1234.50", and Val then gives 1234.5.
                        SysVar.TPartsTable.PutDouble(aHead(i), Val(aRow(i).Replace("$", "").Replace(",", "")))
                    ElseIf aHead(i) = "CATCODE" Or aHead(i) = "VENDOR" Then
                        ' CATCODE and VENDOR are stored upper-cased; the other text columns are
                        ' only trimmed.
                        SysVar.TPartsTable.PutString(aHead(i), aRow(i).Trim.ToUpper)
                    Else
                        SysVar.TPartsTable.PutString(aHead(i), aRow(i).Trim)
                    End If
                Next
                ' Posting and unlocking the current row end both paths: the locked existing part
                ' and the inserted new one.
                SysVar.TPartsTable.Post()
                SysVar.TPartsTable.Unlock(SysVar.TPartsTable.CurrentRow.RowId)
            Loop
        End Using
        lstResult.Items.Add(nAdd & " Parts added, " & nUpd & " updated, " & nSkip & " skipped.")
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>The cells of the reader's current row as text.</summary>
    Private Shared Function Fields(ByVal oXl As ExcelDataReader.IExcelDataReader) As String()
        ' Convert.ToString turns an empty cell (Nothing or DBNull) into an empty string, so
        ' callers can Trim each cell without a null check.
        Dim aRow(oXl.FieldCount - 1) As String
        For i As Integer = 0 To aRow.Length - 1
            aRow(i) = Convert.ToString(oXl.GetValue(i))
        Next
        Return aRow
    End Function
End Class
