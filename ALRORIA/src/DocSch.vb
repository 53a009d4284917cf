''' <summary>
''' Search of estimates or work orders by number, customer code, customer name or telephone. The
''' rows are listed in the order of the chosen index from the first one matching the text. OK hands
''' back the chosen number (SysVar.iEstimateNum or SysVar.iWorkOrderNum) and the index name in
''' SysVar.iRetData, which the caller browses by.
''' </summary>
Public Class DocSch
    ''' <summary>
    ''' Number to preselect in the list; 0 selects none.
    ''' </summary>
    Private nStart As Long
    Private cStartIndex As String
    Private lWO As Boolean
    ''' <summary>
    ''' Positions must match the column list in LoadList: 0 number, 1 customer code, 2 company, 3
    ''' phone.
    ''' </summary>
    Private cIdx() As String

    Public Sub New(ByVal nNum As Long, ByVal cIndex As String, ByVal lWorkOrder As Boolean)
        InitializeComponent()
        nStart = nNum
        cStartIndex = cIndex.ToString.Trim.ToUpper
        lWO = lWorkOrder
        If lWO Then
            cIdx = New String() {"WORDER_ORDERNUM", "WORDER_CUSTID", "WORDER_COMPANY", "WORDER_PHONE"}
        Else
            cIdx = New String() {"ESTIMATE_ESTNUM", "ESTIMATE_CUSTEST", "ESTIMATE_COMPANY", "ESTIMATE_PHONE"}
        End If
    End Sub

    Private Function HeadTable() As VistaDB.DDA.IVistaDBTable
        Return IIf(lWO, SysVar.TWOrderTable, SysVar.TEstimateTable)
    End Function

    Private Sub DocSch_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = IIf(lWO, "Search Work Order", "Search Estimate")
        ToolTip.SetToolTip(CmbBy, "Select what to search by")
        ToolTip.SetToolTip(txtSch, "Enter the start of the number, customer code, name or telephone # to look for")
        ToolTip.SetToolTip(btnFind, "List the matching records")
        ToolTip.SetToolTip(btnOK, "Return the selected record")
        ToolTip.SetToolTip(btnCancel, "Close and Exit Search")
        ' An index name not in cIdx gives IndexOf -1, which Max turns into 0, search by number;
        ' e.g. "WORDER_PHONE" gives 3.
        CmbBy.SelectedIndex = System.Math.Max(0, Array.IndexOf(cIdx, cStartIndex))
        ' The starting number is filled in only when searching by number.
        If CmbBy.SelectedIndex = 0 And nStart > 0 Then txtSch.Text = CStr(nStart)
        LoadList()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub LoadList()
        Dim t As VistaDB.DDA.IVistaDBTable = HeadTable()
        Dim cNumCol As String = IIf(lWO, "OrderNum", "EstNum")
        Dim cCol As String = New String() {cNumCol, "Cust_Id", "Company", "Phone"}(CmbBy.SelectedIndex)
        Dim cFind As String = txtSch.Text.ToString.Trim.ToUpper
        Dim dt As New DataTable
        dt.Columns.Add("Number", GetType(Long))
        dt.Columns.Add("Date", GetType(String))
        dt.Columns.Add("Customer", GetType(String))
        dt.Columns.Add("Name", GetType(String))
        dt.Columns.Add("Telephone", GetType(String))
        dt.Columns.Add("Unit No.", GetType(String))
        dt.Columns.Add("Total", GetType(Double))
        dt.Columns.Add("Invoice", GetType(Long))
        Dim cDateCol As String = IIf(lWO, "OrdDate", "EstDate")
        ' The whole table is walked in the order of the chosen index, so the matches appear sorted
        ' by it.
        t.ActiveIndex = cIdx(CmbBy.SelectedIndex)
        t.First()
        Do While Not t.EndOfTable
            ' Matching is by prefix, trimmed and upper-cased: "sm" matches "Smith"; empty text
            ' lists every record.
            If cFind.Length = 0 OrElse DBFOpen.GetStrData(t, cCol).ToString.Trim.ToUpper.StartsWith(cFind) Then
                ' A null date shows as an empty string; others show as yyyy-MM-dd.
                dt.Rows.Add(DBFOpen.GetInt64Data(t, cNumCol), IIf(t.Get(cDateCol).IsNull, "", Format(t.Get(cDateCol).Value, "yyyy-MM-dd")),
                            DBFOpen.GetStrData(t, "Cust_Id").ToString.Trim, DBFOpen.GetStrData(t, "Company").ToString.Trim,
                            SysFunc.ReturnPhoneFormat(DBFOpen.GetStrData(t, "Phone").ToString), DBFOpen.GetStrData(t, "UnitNo").ToString.Trim,
                            DBFOpen.GetDoubleData(t, "Total"), DBFOpen.GetInt64Data(t, "Invoice"))
            End If
            t.Next()
        Loop
        DgvSch.DataSource = dt
        DgvSch.Columns(3).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        DgvSch.Columns(6).DefaultCellStyle.Format = "###,###,##0.00"
        For Each r As DataGridViewRow In DgvSch.Rows
            ' Moves the selection to the starting record if it is listed.
            If CLng(r.Cells(0).Value) = nStart Then DgvSch.CurrentCell = r.Cells(0)
        Next
    End Sub

    Private Sub btnFind_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFind.Click
        LoadList()
        If DgvSch.Rows.Count = 0 Then MsgBox("No " & IIf(lWO, "Work Order", "Estimate") & " found for " & txtSch.Text.Trim, MsgBoxStyle.Critical, Me.Text)
    End Sub

    Private Sub CmbBy_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbBy.SelectedIndexChanged
        ' Setting SelectedIndex during Load fires this before the form is shown; Load builds the
        ' list itself, so the guard avoids building it twice.
        If Me.Visible Then LoadList()
    End Sub

    Private Sub DgvSch_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvSch.CellDoubleClick
        ' A double click on the header row (RowIndex -1) is ignored.
        If e.RowIndex >= 0 Then btnOK.PerformClick()
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If DgvSch.CurrentRow Is Nothing Then
            MsgBox("Please select a record from the list.", MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End If
        ' Only the number matching the document kind is set; the other global keeps its value.
        If lWO Then SysVar.iWorkOrderNum = CLng(DgvSch.CurrentRow.Cells(0).Value) Else SysVar.iEstimateNum = CLng(DgvSch.CurrentRow.Cells(0).Value)
        SysVar.iRetData = cIdx(CmbBy.SelectedIndex)
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
