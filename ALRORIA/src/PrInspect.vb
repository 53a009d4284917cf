' Builds a form for picking vehicle inspections into a print list and turning them into a C1
' preview document for screen preview, direct printing or PDF e-mail. OpenDatabases fills the left
' grid from the INSPECT table, CreateSelTable binds an empty INSSEL table to the right grid, and
' LoadFirst or LoadData copy inspection rows across. PrHead walks the print list, repositions the
' shared SysVar.TInspectTable on each INSID, then calls MakeHeader and PrintVehIns, which read
' whatever record that table is currently on. Because of this shared cursor, each Find must come
' before the methods that read the record.
Imports C1.C1Preview
Imports VistaDB.Provider

Public Class PrInspect

    ''' <summary>
    ''' INSID of the inspection being rendered; the constructor seeds it, and PrHead overwrites it
    ''' with each printed ID so PrintVehIns can read that inspection's detail rows.
    ''' </summary>
    Private nInsId As Int64
    ''' <summary>
    ''' Holds the INSSEL print-list table that DBGSel is bound to; CreateSelTable creates it and the
    ''' closing handler disposes it.
    ''' </summary>
    Private dsSel As DataSet
    ''' <summary>
    ''' Set to False for preview and True for direct print before PrHead runs.
    ''' </summary>
    Private lPrint As Boolean

    ''' <summary>
    ''' nIns is only stored here; PrInspect_Load uses a value above zero to preload that inspection
    ''' into the print list.
    ''' </summary>
    Public Sub New(ByVal nIns As Int64)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        '
        nInsId = nIns
        '
    End Sub
    ''' <summary>
    ''' Loads the inspection list into the left grid through the shared connection SysVar.TConn,
    ''' sorted by unit number.
    ''' </summary>
    Private Sub OpenDatabases()
        Dim lDB As Boolean = True
        Dim sSql As String = ""
        Dim dsTemp As New DataSet
        Dim cDbCmd As VistaDB.Provider.VistaDBCommand
        Dim daTemp As VistaDBDataAdapter
        '
        sSql = "INSTYPE, UNITNO, PLATENO, CUST_ID, INSDATE, DECAL, MVEXPIRY, EMPID, MILEAGE, INSID"
        lDB = True
        ' The query repeats after each error message unless the user cancels. Otherwise the loop
        ' ends only once Fill and the grid binding both succeed.
        Do While lDB
            Try
                daTemp = New VistaDBDataAdapter
                ' A new adapter and command are made on every pass of the loop, so a retry starts
                ' from fresh objects and reuses the same dsTemp.
                cDbCmd = New VistaDBCommand("SELECT " & sSql.ToString & " FROM INSPECT ORDER BY UNITNO", SysVar.TConn)
                daTemp.SelectCommand = cDbCmd
                daTemp.Fill(dsTemp, "INSPECT")
                ' The grid is bound only after Fill succeeds; an error in either step sends
                ' control to the retry prompt.
                DbGInspect.SetDataBinding(dsTemp, "INSPECT", True)
                lDB = False
            Catch exc As Exception
                If MsgBox(exc.Message, MsgBoxStyle.Critical Or MsgBoxStyle.RetryCancel, "User Defined Inspection Database Connection - SQL Error") = MsgBoxResult.Cancel Then
                    lDB = False
                End If
            Finally
                ' Runs after every attempt, whether it succeeded or failed, so each pass releases
                ' its command and adapter.
                If cDbCmd IsNot Nothing Then cDbCmd.Dispose()
                If daTemp IsNot Nothing Then daTemp.Dispose()
            End Try
        Loop
        '
        sSql = Nothing
        lDB = False
        '
    End Sub
    ''' <summary>
    ''' Turns the grids and all action buttons on or off together; PrHead switches them off while it
    ''' builds the document.
    ''' </summary>
    Private Sub BtnSet(ByVal lSet As Boolean)
        DbGInspect.Enabled = lSet
        DBGSel.Enabled = lSet
        btnMove.Enabled = lSet
        btnRemove.Enabled = lSet
        BtnExit.Enabled = lSet
        btnPrint.Enabled = lSet
        btnEMail.Enabled = lSet
        btnPreview.Enabled = lSet
    End Sub
    ''' <summary>
    ''' Renders an empty table whose BreakBefore is Page, so whatever is rendered next starts on a
    ''' new page.
    ''' </summary>
    Private Sub InvPageBreak()
        ' Issue a page break on the object.
        '
        Dim r As New RenderTable(Pdoc)
        r.BreakBefore = BreakEnum.Page
        Pdoc.RenderBlock(r)
        r = Nothing
    End Sub
    ''' <summary>
    ''' Resets the preview document to quarter-inch margins, then renders every inspection in the
    ''' print list, each with its own header and detail table.
    ''' </summary>
    Private Sub PrHead()
        Dim nCount As Integer = 0
        Dim nList As Integer = 0
        Dim nId As Int64 = 0
        Dim lNotFirst As Boolean = True
        '
        Pdoc.Clear()
        Pdoc.AllowNonReflowableDocs = True  ' Use non-reflowable docs to improve performance
        Pdoc.PageLayout.PageSettings.LeftMargin = ".25in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".25in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".25in"
        Pdoc.PageLayout.PageSettings.BottomMargin = ".25in"
        Pdoc.Style.FontName = "Times New Roman"
        ' With an empty print list nothing is rendered, no document is started, and the controls
        ' are left as they were.
        nCount = DBGSel.Splits(0).Rows.Count
        If nCount > 0 Then
            BtnSet(False)
            Cursor.Current = Cursors.WaitCursor
            For nList = 0 To nCount - 1
                ' Column 6 of DBGSel is INSID in the INSSEL layout (INSTYPE, UNITNO, PLATENO,
                ' CUST_ID, INSDATE, DECAL, INSID).
                nId = DBGSel.Item(nList, 6)
                ' A list entry whose INSID is no longer found is skipped without output, and the
                ' inspection table stays on the last record that was found.
                If SysVar.TInspectTable.Find("INSID:" & nId, "INSPECT_INSID", False, False) = True Then
                    nInsId = nId
                    ' lNotFirst is True only until the first inspection is found; that pass starts
                    ' the document, and later passes put a page break before their detail table.
                    If lNotFirst = True Then
                        lNotFirst = False
                        ' The header is assigned to the page layout before StartDoc and is built
                        ' again once the document has begun, before the first detail table.
                        MakeHeader()
                        Pdoc.StartDoc()
                        MakeHeader()
                        PrintVehIns()
                    Else
                        ' Each later inspection replaces the page header with one built from its
                        ' own record before the page break and its detail table.
                        MakeHeader()
                        InvPageBreak()
                        PrintVehIns()
                    End If
                End If
            Next nList
            BtnSet(True)
            ' EndDoc finishes the document so the preview form or Export can use it.
            Pdoc.EndDoc()
        End If
        Cursor.Current = Cursors.Default
        nCount = Nothing
        nList = Nothing
        nId = Nothing
        lNotFirst = Nothing
    End Sub
    ''' <summary>
    ''' Frees the preview document and the print-list data set when the form closes.
    ''' </summary>
    Private Sub PrInspect_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Pdoc.Dispose()
        dsSel.Dispose()
        GC.Collect()
    End Sub
    ''' <summary>
    ''' Turns Enter into Tab so Enter moves focus to the next control.
    ''' </summary>
    Private Sub PrInspect_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub
    ''' <summary>
    ''' Sets tool tips, loads the inspection grid, and builds the empty print list before any
    ''' preselected inspection is added.
    ''' </summary>
    Private Sub PrInspect_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '
        ToolTip.SetToolTip(btnPrint, "Print Vehicle Inspection directly to Printer")
        ToolTip.SetToolTip(btnPreview, "Preview Vehicle Inspection")
        ToolTip.SetToolTip(btnEMail, "E-Mail Selected Inspections in PDF format")
        ToolTip.SetToolTip(BtnExit, "Close and Exit Print Vehicle Inspection Screen")
        ToolTip.SetToolTip(DbGInspect, "Inspection List to Select Inspections to Print List")
        ToolTip.SetToolTip(DBGSel, "Inspections to Print")
        ToolTip.SetToolTip(btnMove, "Move Inspections Selected into Print List")
        ToolTip.SetToolTip(btnRemove, "Remove Inspection from Print List")
        '
        lPrint = False
        OpenDatabases()
        ' Must run before LoadFirst, because LoadFirst adds its row to the INSSEL table created
        ' here.
        CreateSelTable()
        Me.DbGInspect.FilterBar = True
        Cursor.Current = Cursors.Default
        '
        'ADD THE SELECTED INSPECTION ID TO THE PRINT LIST
        '
        If nInsId > 0 Then
            ' A Find that succeeds leaves SysVar.TInspectTable on that inspection, and LoadFirst
            ' copies the current record.
            If SysVar.TInspectTable.Find("INSID:" & nInsId, "INSPECT_INSID", False, False) = True Then
                LoadFirst()
            End If
        End If
        '
    End Sub
    ''' <summary>
    ''' Closes the dialog by returning OK; the closing handler then releases the document.
    ''' </summary>
    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
    ''' <summary>
    ''' Builds the document for every inspection in the print list and shows it in a modal preview;
    ''' the preview buttons are disabled until the preview form closes.
    ''' </summary>
    Private Sub btnPreview_Click(sender As Object, e As EventArgs) Handles btnPreview.Click
        If DBGSel.Splits(0).Rows.Count >= 1 Then
            lPrint = False
            btnPreview.Enabled = False
            BtnExit.Enabled = False
            btnPrint.Enabled = False
            btnEMail.Enabled = False
            '
            Cursor.Current = Cursors.WaitCursor
            PrHead()
            ' The third argument is False here and True in btnPrint_Click; the two handlers
            ' otherwise build the same document.
            Dim PrvForm As New PreviewNew(Pdoc, "Print Vehicle Inspection", False)
            PrvForm.ShowDialog(Me)
            PrvForm.Dispose()
            '
            Pdoc.Clear()
            GC.Collect()
            btnPreview.Enabled = True
            BtnExit.Enabled = True
            btnPrint.Enabled = True
            btnEMail.Enabled = True
            Cursor.Current = Cursors.Default
        End If
        '
    End Sub
    ''' <summary>
    ''' Builds the same document as the preview, but opens the preview form with its third argument
    ''' True and shows it without waiting.
    ''' </summary>
    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        If DBGSel.Splits(0).Rows.Count >= 1 Then
            lPrint = True
            btnPreview.Enabled = False
            BtnExit.Enabled = False
            btnPrint.Enabled = False
            btnEMail.Enabled = False
            '
            Cursor.Current = Cursors.WaitCursor
            PrHead()
            Dim PrvForm As New PreviewNew(Pdoc, "Print Vehicle Inspection", True)
            PrvForm.Show(Me)
            PrvForm.Dispose()
            '
            Pdoc.Clear()
            GC.Collect()
            Me.Focus()
            Cursor.Current = Cursors.Default
            btnPreview.Enabled = True
            BtnExit.Enabled = True
            btnPrint.Enabled = True
            btnEMail.Enabled = True
            '
        End If
    End Sub
    ''' <summary>
    ''' Copies the highlighted inspections into the print list; with no multi-row selection it
    ''' copies the current row instead.
    ''' </summary>
    Private Sub btnMove_Click(sender As Object, e As EventArgs) Handles btnMove.Click
        Dim nPos As Integer = 0
        If DbGInspect.SelectedRows.Count > 0 Then
            nPos = 0
            ' Each SelectedRows entry is a row index into DbGInspect, which LoadData uses to read
            ' that row's INSID.
            For Each nSel In DbGInspect.SelectedRows
                nPos = nSel
                LoadData(nPos)
            Next
            nPos = Nothing
            Exit Sub
        End If
        ' A Bookmark below zero means there is no current row, so nothing is added.
        If DbGInspect.Bookmark >= 0 Then
            LoadData(DbGInspect.Bookmark)
        End If
        '
    End Sub
    ''' <summary>
    ''' Deletes the current row of the print list and does nothing when no row is current.
    ''' </summary>
    Private Sub btnRemove_Click(sender As Object, e As EventArgs) Handles btnRemove.Click
        If DBGSel.Bookmark < 0 Then Exit Sub
        DBGSel.Delete(DBGSel.Bookmark)
    End Sub
    ''' <summary>
    ''' Adds the record that SysVar.TInspectTable is currently on to the print list, without the
    ''' duplicate check that LoadData makes; only the load handler calls it, when the list is still
    ''' empty.
    ''' </summary>
    Private Sub LoadFirst()
        Dim DbRow As DataRow
        '
        DbRow = dsSel.Tables("INSSEL").NewRow
        DbRow.Item("INSTYPE") = DBFOpen.GetStrData(SysVar.TInspectTable, "InsType").ToString
        DbRow.Item("UNITNO") = DBFOpen.GetStrData(SysVar.TInspectTable, "UNITNO").ToString
        DbRow.Item("PLATENO") = DBFOpen.GetStrData(SysVar.TInspectTable, "PLATENO").ToString
        DbRow.Item("CUST_ID") = DBFOpen.GetStrData(SysVar.TInspectTable, "CUST_ID").ToString
        ' A null inspection date leaves INSDATE as DBNull in the new row, so the grid shows it
        ' blank.
        If SysVar.TInspectTable.Get("InsDate").IsNull = False Then
            DbRow.Item("INSDATE") = SysVar.TInspectTable.Get("InsDate").Value
        End If
        DbRow.Item("DECAL") = DBFOpen.GetStrData(SysVar.TInspectTable, "DECAL").ToString
        '
        DbRow.Item("INSID") = DBFOpen.GetInt64Data(SysVar.TInspectTable, "INSID")
        dsSel.Tables("INSSEL").Rows.Add(DbRow)
        DbRow = Nothing
        '
    End Sub
    ''' <summary>
    ''' Builds the INSSEL table that backs DBGSel; the column order fixes the grid indexes used
    ''' elsewhere, with INSID at index 6.
    ''' </summary>
    Private Sub CreateSelTable()
        Dim DbTable As New DataTable("INSSEL")
        Dim DbC1 As DataColumn
        '
        DbC1 = New DataColumn
        DbC1.DataType = Type.GetType("System.String")
        DbC1.ColumnName = "INSTYPE"
        ' The columns are read-only, so grid users cannot edit the copied values; rows are still
        ' added and removed through the table.
        DbC1.ReadOnly = True
        DbC1.Unique = False
        ' MaxLength is enforced when values are assigned, so a longer source string would raise an
        ' error in LoadFirst or LoadData.
        DbC1.MaxLength = 8
        DbTable.Columns.Add(DbC1)
        DbC1 = New DataColumn
        DbC1.DataType = Type.GetType("System.String")
        DbC1.ColumnName = "UNITNO"
        DbC1.ReadOnly = True
        DbC1.Unique = False
        DbC1.MaxLength = 15
        DbTable.Columns.Add(DbC1)
        DbC1 = New DataColumn
        DbC1.DataType = Type.GetType("System.String")
        DbC1.ColumnName = "PLATENO"
        DbC1.ReadOnly = True
        DbC1.Unique = False
        DbC1.MaxLength = 15
        DbTable.Columns.Add(DbC1)
        DbC1 = New DataColumn
        DbC1.DataType = Type.GetType("System.String")
        DbC1.ColumnName = "CUST_ID"
        DbC1.ReadOnly = True
        DbC1.Unique = False
        DbC1.MaxLength = 20
        DbTable.Columns.Add(DbC1)
        DbC1 = New DataColumn
        DbC1.DataType = Type.GetType("System.DateTime")
        DbC1.ColumnName = "INSDATE"
        DbC1.ReadOnly = True
        DbC1.Unique = False
        DbTable.Columns.Add(DbC1)
        DbC1 = New DataColumn
        DbC1.DataType = Type.GetType("System.String")
        DbC1.ColumnName = "DECAL"
        DbC1.ReadOnly = True
        DbC1.Unique = False
        DbC1.MaxLength = 15
        DbTable.Columns.Add(DbC1)
        DbC1 = New DataColumn
        DbC1.DataType = Type.GetType("System.Int64")
        DbC1.ColumnName = "INSID"
        DbC1.ReadOnly = True
        DbC1.Unique = False
        DbTable.Columns.Add(DbC1)
        '
        dsSel = New DataSet()
        dsSel.Tables.Add(DbTable)
        DbC1 = Nothing
        ' Binding after the table is added to dsSel lets the grid show rows as soon as LoadFirst
        ' or LoadData add them.
        DBGSel.SetDataBinding(dsSel, "INSSEL", True)
        DBGSel.Refresh()
        '
    End Sub
    ''' <summary>
    ''' Adds row nR of the inspection grid to the print list unless its INSID is already there, and
    ''' returns whether it was new.
    ''' </summary>
    Private Function LoadData(ByVal nR As Integer) As Boolean
        Dim Dbrow As DataRow
        Dim nLookFor As Integer = 0
        Dim lNew As Boolean = True
        LoadData = False
        ' Compares the INSID in column 9 of the left grid with column 6 of each print-list row;
        ' for example, an INSID of 42 already in list row 3 sets lNew to False and nothing is
        ' added.
        For nLookFor = 0 To DBGSel.Splits(0).Rows.Count - 1
            If DbGInspect.Item(nR, 9) = DBGSel.Item(nLookFor, 6) Then
                lNew = False
            End If
        Next nLookFor
        If lNew = True Then
            Dim nID As Int64 = 0
            nID = DbGInspect.Item(nR, 9)
            ' If the INSID is not found in the inspection table, no row is added, but the function
            ' still returns True because lNew was set by the duplicate check only.
            If SysVar.TInspectTable.Find("INSID:" & nID, "INSPECT_INSID", False, False) = True Then
                Dbrow = dsSel.Tables("INSSEL").NewRow
                '
                Dbrow.Item("INSTYPE") = DBFOpen.GetStrData(SysVar.TInspectTable, "InsType").ToString
                Dbrow.Item("UNITNO") = DBFOpen.GetStrData(SysVar.TInspectTable, "UNITNO").ToString
                Dbrow.Item("PLATENO") = DBFOpen.GetStrData(SysVar.TInspectTable, "PLATENO").ToString
                '
                Dbrow.Item("CUST_ID") = DBFOpen.GetStrData(SysVar.TInspectTable, "CUST_ID").ToString
                ' As in LoadFirst, a null inspection date leaves the INSDATE cell as DBNull.
                If SysVar.TInspectTable.Get("InsDate").IsNull = False Then
                    Dbrow.Item("INSDATE") = SysVar.TInspectTable.Get("InsDate").Value
                End If
                '
                Dbrow.Item("DECAL") = DBFOpen.GetStrData(SysVar.TInspectTable, "DECAL").ToString
                Dbrow.Item("INSID") = DBFOpen.GetInt64Data(SysVar.TInspectTable, "INSID")
                dsSel.Tables("INSSEL").Rows.Add(Dbrow)
            End If
            nID = Nothing
        End If
        LoadData = lNew
        Dbrow = Nothing
        lNew = False
        nLookFor = Nothing
        GC.Collect()
    End Function
    ''' <summary>
    ''' Renders one inspection's checklist as a four-column table, using the detail rows for nInsId
    ''' and then the Notes field from the current inspection record.
    ''' </summary>
    Private Sub PrintVehIns()
        Dim nRow As Integer = 0
        Dim r1 As RenderTable
        '
        r1 = New RenderTable(Pdoc)
        nRow = 0
        ' Marks row 0 as a page header of the table, so the Description/Status/Left/Right captions
        ' repeat when the table spans several pages.
        r1.RowGroups(0, 1).PageHeader = True
        r1.Cells(0, 0).Text = "Description"
        r1.Cells(0, 1).Text = "Status"
        r1.Cells(0, 2).Text = "Left"
        r1.Cells(0, 3).Text = "Right"
        ' Column widths total 7.6 inches, which fills the 8 inches left on a letter-width page
        ' after the quarter-inch margins.
        r1.Cols(0).Width = 3.7
        r1.Cols(1).Width = 1.1
        r1.Cols(2).Width = 1.4
        r1.Cols(3).Width = 1.4
        r1.Rows(0).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        r1.Rows(0).Style.TextAlignVert = AlignVertEnum.Center
        r1.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center
        r1.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)
        nRow = 1
        SysVar.TInsDetTable.ActiveIndex = "INSDET_INSLINE"
        ' Positions the detail table on the first row for this inspection; the loop below then
        ' reads forward in index order.
        SysVar.TInsDetTable.Find("INSID:" & nInsId, "INSDET_INSID", True, False)
        ' Stops at the first row belonging to another inspection or at the end of the table, so
        ' the detail rows for one inspection must be contiguous in the index.
        Do While DBFOpen.GetInt64Data(SysVar.TInsDetTable, "INSID") = nInsId And SysVar.TInsDetTable.EndOfTable = False
            ' A HEADER row becomes one bold cell spanning all four columns; any other row fills
            ' description, pass status, and left and right values.
            If DBFOpen.GetStrData(SysVar.TInsDetTable, "DataType").ToString.Trim = "HEADER" Then
                r1.Cells(nRow, 0).SpanCols = 4
                r1.Cells(nRow, 0).Text = DBFOpen.GetStrData(SysVar.TInsDetTable, "DetData").ToString.Trim
                r1.Cells(nRow, 0).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
            Else
                r1.Cells(nRow, 0).Text = DBFOpen.GetStrData(SysVar.TInsDetTable, "DetData").ToString.Trim
                r1.Cells(nRow, 1).Text = DBFOpen.GetStrData(SysVar.TInsDetTable, "Passed").ToString.Trim
                r1.Cells(nRow, 2).Text = DBFOpen.GetStrData(SysVar.TInsDetTable, "LeftNum").ToString.Trim
                r1.Cells(nRow, 3).Text = DBFOpen.GetStrData(SysVar.TInsDetTable, "RightNum").ToString.Trim
                r1.Cells(nRow, 0).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, FontStyle.Regular)
                ' Non-empty ExtraData takes an extra, indented full-width row; for example, a
                ' first item with extra text uses rows 1 and 2, and the next item starts on row 3.
                If DBFOpen.GetStrData(SysVar.TInsDetTable, "ExtraData").ToString.Trim.Length > 0 Then
                    nRow = nRow + 1
                    r1.Cells(nRow, 0).SpanCols = 4
                    r1.Cells(nRow, 0).Text = "       " & DBFOpen.GetStrData(SysVar.TInsDetTable, "ExtraData").ToString.Trim
                End If
            End If
            nRow = nRow + 1
            SysVar.TInsDetTable.Next()
        Loop
        ' After the loop, nRow is the first free row, which receives the NOTES caption and then
        ' the notes text.
        r1.Cells(nRow, 0).SpanCols = 4
        r1.Cells(nRow, 0).Text = "NOTES"
        r1.Cells(nRow, 0).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        nRow = nRow + 1
        ' Notes come from SysVar.TInspectTable, so PrHead must have found this inspection before
        ' this call.
        Dim sNotes As String = DBFOpen.GetStrData(SysVar.TInspectTable, "Notes").ToString
        r1.Cells(nRow, 0).SpanCols = 4
        r1.Cells(nRow, 0).Text = sNotes.ToString.Trim
        nRow = nRow + 1
        ' Applied after all rows are filled, so it covers every cell; only the cells set
        ' explicitly keep their own bold or regular font.
        r1.CellStyle.FontSize = 9
        r1.CellStyle.Padding.All = "1mm"
        ' Add borders to all cells.
        '
        r1.Style.Borders.All = New LineDef("1pt", Color.Black)
        '' Add borders to the gridlines
        r1.Style.GridLines.All = New LineDef("1pt", Color.Black)
        r1.Style.GridLines.Horz = New LineDef("1pt", Color.Black)
        r1.Style.GridLines.Vert = New LineDef("1pt", Color.Black)
        '
        '' Draw the table on the current location.
        '
        Pdoc.RenderBlock(r1)
        r1 = Nothing
        nRow = Nothing
        sNotes = Nothing
    End Sub
    ''' <summary>
    ''' Builds the page header for the current inspection: a company title, a date and page line,
    ''' customer address lines beside vehicle details, then mechanic and road-test rows.
    ''' </summary>
    Private Sub MakeHeader()
        Dim PrArr(7) As String
        Dim nAdd As Integer = 0
        Dim sCity As String = ""
        Dim sCust As String = ""
        Dim tb As RenderTable
        '
        tb = New RenderTable(Pdoc)
        ' The table is attached to the page layout, so it is drawn at the top of each page instead
        ' of being rendered inline.
        Pdoc.PageLayout.PageHeader = tb
        tb.Style.Borders.Bottom = LineDef.Default
        '
        tb.CellStyle.Padding.Left = "1mm"
        tb.CellStyle.Padding.Bottom = "1mm"
        '
        'SET COLUMN ALIGNMENT
        '
        tb.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Right
        tb.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Left
        tb.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right
        tb.Cols(3).Style.TextAlignHorz = AlignHorzEnum.Left
        '
        'SET COLUMN FONTS AND WIDTHS
        '
        tb.Cols(0).Style.FontSize = 10
        tb.Cols(1).Style.FontSize = 10
        tb.Cols(2).Style.FontSize = 10
        tb.Cols(3).Style.FontSize = 10
        tb.Cols(0).Style.FontBold = False
        tb.Cols(1).Style.FontBold = True
        tb.Cols(2).Style.FontBold = False
        tb.Cols(3).Style.FontBold = True
        tb.Cols(0).Style.TextColor = Color.Black
        tb.Cols(1).Style.TextColor = Color.Black
        tb.Cols(2).Style.TextColor = Color.Black
        tb.Cols(3).Style.TextColor = Color.Black
        tb.Cols(0).Width = 1.0
        tb.Cols(1).Width = 2.3
        tb.Cols(2).Width = 1.0
        tb.Cols(3).Width = 2.3
        '
        tb.Style.MeasureTrailingSpaces = True
        '
        'THE TITLE - FIRST ROW
        '
        tb.Cells(0, 0).SpanCols = 4
        tb.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        ' The title comes from the Company field of SysVar.TSysValueTable, the system settings
        ' record, not from the customer.
        tb.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        tb.Cells(0, 0).Style.TextColor = Color.Red
        tb.Cells(0, 0).Style.FontSize = 16
        tb.Cells(0, 0).Style.FontUnderline = True
        '
        '2ND ROW, INSPECTION DATE AND PAGE NUMBER
        '
        tb.Cells(1, 0).SpanCols = 2
        tb.Cells(1, 0).Style.TextAlignHorz = AlignHorzEnum.Left
        ' A null inspection date prints the label alone.
        If SysVar.TInspectTable.Get("InsDate").IsNull = True Then
            tb.Cells(1, 0).Text = "Inspection Date: "
        Else
            tb.Cells(1, 0).Text = "Inspection Date: " & Format(SysVar.TInspectTable.Get("InsDate").Value, "MMM dd, yyyy")
        End If
        tb.Cells(1, 0).Style.TextColor = Color.Black
        tb.Cells(1, 0).Style.FontSize = 10
        tb.Cells(1, 0).Style.FontBold = True
        tb.Cells(1, 0).Style.Borders.Bottom = LineDef.Default
        '
        tb.Cells(1, 2).SpanCols = 2
        tb.Cells(1, 2).Style.TextAlignHorz = AlignHorzEnum.Right
        ' [PageNo] and [PageCount] are C1 tags that are replaced with the actual numbers when the
        ' document is paginated.
        tb.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        tb.Cells(1, 2).Style.TextColor = Color.Black
        tb.Cells(1, 2).Style.FontSize = 10
        tb.Cells(1, 2).Style.FontBold = True
        tb.Cells(1, 2).Style.Borders.Bottom = LineDef.Default
        '
        tb.Cells(2, 0).Text = " "
        '
        'CUSTOMER ADDRESS AND VEHICLE DETAILS
        '
        For nAdd = 1 To 7
            ' Slots 1 to 7 start as a single space, so unused address lines trim to empty text;
            ' slot 0 is not used.
            PrArr(nAdd) = " "
        Next nAdd
        sCust = DBFOpen.GetStrData(SysVar.TInspectTable, "Cust_Id").ToString
        ' When the customer is not found, every address slot stays blank, but the vehicle details
        ' on the right still print.
        If SysVar.TCustomerTable.Find("CUST_ID:" & SysFunc.PrepareStr(sCust.ToString), "CUSTOMER_CUSTID", False, False) = True Then
            nAdd = 1
            ' Address lines are packed with no gaps: with no Comp2 and no Addr2, slot 1 holds the
            ' company, slot 2 Addr1 and slot 3 the city line, and slots 4 and 5 print blank.
            PrArr(nAdd) = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim
            nAdd = nAdd + 1
            If DBFOpen.GetStrData(SysVar.TCustomerTable, "Comp2").ToString.Trim.Length > 0 Then
                PrArr(nAdd) = DBFOpen.GetStrData(SysVar.TCustomerTable, "Comp2").ToString.Trim
                nAdd = nAdd + 1
            End If
            PrArr(nAdd) = DBFOpen.GetStrData(SysVar.TCustomerTable, "Addr1").ToString.Trim
            nAdd = nAdd + 1
            If DBFOpen.GetStrData(SysVar.TCustomerTable, "Addr2").ToString.Trim.Length > 0 Then
                PrArr(nAdd) = DBFOpen.GetStrData(SysVar.TCustomerTable, "Addr2").ToString.Trim
                nAdd = nAdd + 1
            End If
            sCity = SysFunc.CityProv(DBFOpen.GetStrData(SysVar.TCustomerTable, "City").ToString, DBFOpen.GetStrData(SysVar.TCustomerTable, "Province").ToString, DBFOpen.GetStrData(SysVar.TCustomerTable, "PostalCode").ToString)
            ' The city line is used only if it is longer than one character after trimming.
            If sCity.ToString.Trim.Length > 1 Then
                PrArr(nAdd) = sCity.ToString
                nAdd = nAdd + 1
            End If
        End If
        '
        tb.Cells(3, 0).SpanCols = 2
        tb.Cells(3, 0).Style.TextAlignHorz = AlignHorzEnum.Left
        ' Rows 3 to 7 pair address slots 1 to 5 on the left with vehicle label and value pairs on
        ' the right.
        tb.Cells(3, 0).Text = PrArr(1).ToString.Trim
        tb.Cells(3, 0).Style.FontSize = 10
        tb.Cells(3, 0).Style.FontBold = True
        tb.Cells(3, 2).Text = "Plate No.: "
        tb.Cells(3, 3).Text = DBFOpen.GetStrData(SysVar.TInspectTable, "PlateNo").ToString.Trim
        '
        tb.Cells(4, 0).SpanCols = 2
        tb.Cells(4, 0).Style.TextAlignHorz = AlignHorzEnum.Left
        tb.Cells(4, 0).Text = PrArr(2).ToString.Trim
        tb.Cells(4, 0).Style.FontSize = 10
        tb.Cells(4, 0).Style.FontBold = True
        tb.Cells(4, 2).Text = "Mileage: "
        ' The "#,###,###" pattern groups thousands, so a mileage of 123456 prints as "123,456"
        ' followed by the KmMp unit; a zero mileage prints no digits.
        tb.Cells(4, 3).Text = Format(DBFOpen.GetDoubleData(SysVar.TInspectTable, "Mileage"), "#,###,###") & " " & DBFOpen.GetStrData(SysVar.TInspectTable, "KmMp").ToString.Trim
        '
        tb.Cells(5, 0).SpanCols = 2
        tb.Cells(5, 0).Style.TextAlignHorz = AlignHorzEnum.Left
        tb.Cells(5, 0).Text = PrArr(3).ToString.Trim
        tb.Cells(5, 0).Style.FontSize = 10
        tb.Cells(5, 0).Style.FontBold = True
        tb.Cells(5, 2).Text = "Unit #: "
        tb.Cells(5, 3).Text = DBFOpen.GetStrData(SysVar.TInspectTable, "UnitNo").ToString.Trim
        '
        tb.Cells(6, 0).SpanCols = 2
        tb.Cells(6, 0).Style.TextAlignHorz = AlignHorzEnum.Left
        tb.Cells(6, 0).Text = PrArr(4).ToString.Trim
        tb.Cells(6, 0).Style.FontSize = 10
        tb.Cells(6, 0).Style.FontBold = True
        tb.Cells(6, 2).Text = "Ins. Sticker: "
        tb.Cells(6, 3).Text = DBFOpen.GetStrData(SysVar.TInspectTable, "InsSticker").ToString.Trim
        '
        sCity = ""
        ' sCity is reused here for the formatted MVExpiry date, and it stays empty when the date
        ' is null.
        If SysVar.TInspectTable.Get("MVExpiry").IsNull = False Then
            sCity = Format(SysVar.TInspectTable.Get("MvExpiry").Value, "MMM dd, yyyy")
        End If
        tb.Cells(7, 0).SpanCols = 2
        tb.Cells(7, 0).Style.TextAlignHorz = AlignHorzEnum.Left
        tb.Cells(7, 0).Text = PrArr(5).ToString.Trim
        tb.Cells(7, 0).Style.FontSize = 10
        tb.Cells(7, 0).Style.FontBold = True
        tb.Cells(7, 2).Text = "Safety Expiry: "
        tb.Cells(7, 3).Text = sCity.ToString.Trim
        '
        nAdd = 8
        If PrArr(6).ToString.Trim.Length > 0 Then
            tb.Cells(nAdd, 0).SpanCols = 4
            tb.Cells(nAdd, 0).Style.TextAlignHorz = AlignHorzEnum.Left
            tb.Cells(nAdd, 0).Text = PrArr(6).ToString.Trim
            tb.Cells(nAdd, 0).Style.FontSize = 10
            tb.Cells(nAdd, 0).Style.FontBold = True
            nAdd = nAdd + 1
        End If
        If PrArr(7).ToString.Trim.Length > 0 Then
            tb.Cells(nAdd, 0).SpanCols = 4
            tb.Cells(nAdd, 0).Style.TextAlignHorz = AlignHorzEnum.Left
            tb.Cells(nAdd, 0).Text = PrArr(6).ToString.Trim
            tb.Cells(nAdd, 0).Style.FontSize = 10
            tb.Cells(nAdd, 0).Style.FontBold = True
            nAdd = nAdd + 1
        End If
        ' A blank spacer row comes before the mechanic row.
        tb.Cells(nAdd, 0).SpanCols = 4
        tb.Cells(nAdd, 0).Style.TextAlignHorz = AlignHorzEnum.Left
        tb.Cells(nAdd, 0).Text = " "
        tb.Cells(nAdd, 0).Style.FontSize = 10
        tb.Cells(nAdd, 0).Style.FontBold = True
        nAdd = nAdd + 1
        '
        tb.Cells(nAdd, 0).Text = "Mechanic: "
        tb.Cells(nAdd, 1).SpanCols = 3
        ' The employee name is looked up from the EmpId on the inspection record; sCity is reused
        ' to hold it.
        sCity = SysFunc.GetEmployeeName(DBFOpen.GetStrData(SysVar.TInspectTable, "EmpId").ToString).ToString.Trim
        tb.Cells(nAdd, 1).Text = sCity.ToString.Trim
        nAdd = nAdd + 1
        '
        tb.Cells(nAdd, 0).Text = "Road Test: "
        tb.Cells(nAdd, 1).SpanCols = 3
        tb.Cells(nAdd, 1).Text = DBFOpen.GetStrData(SysVar.TInspectTable, "Roadtest").ToString.Trim
        nAdd = nAdd + 1
        '
        tb = Nothing
        nAdd = Nothing
        sCity = Nothing
        PrArr = Nothing
        sCust = Nothing
        '
    End Sub
    ''' <summary>
    ''' Renders the print list, exports it as INSPECT.PDF in the user data folder, and opens the
    ''' e-mail form addressed to the customer's stored addresses.
    ''' </summary>
    Private Sub btnEMail_Click(sender As Object, e As EventArgs) Handles btnEMail.Click
        Dim EMail1 As EMail
        Dim sEmail As String = ""
        Dim sEmail2 As String = ""
        Dim sEmail3 As String = ""
        Dim sCust As String = ""
        Dim sMessage As String = ""
        Dim sSubject As String = ""
        ' With an empty print list the handler returns before any prompt.
        If DBGSel.Splits(0).Rows.Count < 1 Then Exit Sub
        If MsgBox("E-Mail Inspection in PDF format?", MsgBoxStyle.YesNo, "E-Mail Inspection") = MsgBoxResult.Yes Then
            btnPreview.Enabled = False
            BtnExit.Enabled = False
            btnPrint.Enabled = False
            btnEMail.Enabled = False
            '
            Cursor.Current = Cursors.WaitCursor
            Dim MyStatus As New frmStatus
            MyStatus.Show("Creating PDF File.... Please wait.....")
            ' PrHead leaves SysVar.TInspectTable on the last inspection it found, so the recipient
            ' addresses below come from that inspection's customer.
            PrHead()
            Cursor.Current = Cursors.WaitCursor
            ' The export writes to a fixed file name, so each e-mail replaces the PDF written by
            ' the one before; the e-mail form receives only the file name.
            Pdoc.Export(SysFunc.ReturnUserDataPath.ToString & "INSPECT.PDF", True)
            Cursor.Current = Cursors.WaitCursor
            MyStatus.Dispose()
            '
            sCust = ""
            sEmail = ""
            sEmail2 = ""
            sEmail3 = ""
            ' A blank customer ID, or one not found, leaves all three addresses empty, and the
            ' e-mail form opens with no recipients filled in.
            If DBFOpen.GetStrData(SysVar.TInspectTable, "Cust_Id").ToString.Trim.Length > 0 Then
                sCust = DBFOpen.GetStrData(SysVar.TInspectTable, "Cust_Id").ToString
                If SysVar.TCustomerTable.Find("CUST_ID:" & SysFunc.PrepareStr(sCust.ToString), "CUSTOMER_CUSTID", False, False) = True Then
                    ' Addresses are trimmed and lower-cased before they are passed to the e-mail
                    ' form.
                    sEmail = DBFOpen.GetStrData(SysVar.TCustomerTable, "EMail").ToString.Trim.ToLower
                    sEmail2 = DBFOpen.GetStrData(SysVar.TCustomerTable, "EMail2").ToString.Trim.ToLower
                    sEmail3 = DBFOpen.GetStrData(SysVar.TCustomerTable, "EMail3").ToString.Trim.ToLower
                End If
            End If
            sMessage = "INSPECTION Attached in PDF format"
            sSubject = "Re: Inspection"
            EMail1 = New EMail(sEmail.ToString, sEmail2.ToString, sEmail3.ToString, sMessage.ToString, "INSPECT.PDF", sSubject.ToString)
            ' The e-mail form is modal, so the buttons stay disabled until it closes.
            EMail1.ShowDialog()
            EMail1.Dispose()
            Refresh()
            Cursor.Current = Cursors.Default
            '
            btnPreview.Enabled = True
            BtnExit.Enabled = True
            btnEMail.Enabled = True
            btnPrint.Enabled = True
            '
            sEmail = Nothing
            sCust = Nothing
            sMessage = Nothing
            sSubject = Nothing
            '
            GC.Collect()
        End If
    End Sub
End Class
