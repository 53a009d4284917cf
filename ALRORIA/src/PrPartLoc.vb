''' <summary>
''' Lets the user preview or print a landscape report of parts inventory grouped by location, with
''' each part's price, stock quantity and extended value, and a grand total. The preview and print
''' buttons follow the same sequence: they disable the buttons, clear the shared Pdoc document, and
''' call PrintPartByLocation to add a page header and a body table to it. They then generate Pdoc,
''' hand it to a PreviewNew window, clear it again and re-enable the buttons. PrintPartByLocation
''' reads part numbers from PARTS through SysVar.TConn and looks each one up in SysVar.TPartsTable,
''' which supplies the values printed. Pdoc lives as long as the form and is disposed when the form
''' closes.
''' </summary>
Public Class PrPartLoc

    Private Sub PrPartLoc_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Pdoc.Dispose()
        GC.Collect()
    End Sub

    Private Sub PrPartLoc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Enter is consumed and turned into a Tab keystroke, so pressing Enter moves focus to the
        ' next control instead of triggering a default action.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub PrPartLoc_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(btnExit, "Close and Exit Print Parts Inventory List by Location")
        ToolTip.SetToolTip(btnPrint, "Print Parts Inventory List by Location directly to Printer")
        ToolTip.SetToolTip(btnPreview, "Preview Parts Inventory List by Location")
        ToolTip.SetToolTip(ChkActive, "Print Current Parts Inventory Items. Remove Check for all")
        ' By default the report lists only parts whose ACTIVE flag is 1; the user unchecks the box
        ' to list every part.
        ChkActive.Checked = True

        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Cursor.Current = Cursors.WaitCursor
        ' The buttons stay disabled while the document is built and shown, so a second click
        ' cannot start another build on the same Pdoc.
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False

        ' Pdoc is shared across runs, so it is cleared first; otherwise a second preview would
        ' append another header and table to the previous ones.
        Pdoc.Clear()

        PrintPartByLocation()

        Pdoc.Generate()

        '  show preview dialog
        Dim dlg As PreviewNew = New PreviewNew(Pdoc, "Print Parts Inventory List by Location", False)
        dlg.ShowDialog(Me)
        dlg.Dispose()
        Pdoc.Clear()
        GC.Collect()

        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Cursor.Current = Cursors.WaitCursor
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False

        Cursor.Current = Cursors.WaitCursor
        Pdoc.Clear()

        PrintPartByLocation()

        Pdoc.Generate()

        '  print directly
        Dim dlg As PreviewNew = New PreviewNew(Pdoc, "Print Parts Inventory List by Location", True)
        dlg.Show(Me)
        dlg.Dispose()
        Pdoc.Clear()
        GC.Collect()
        Me.Focus()
        Cursor.Current = Cursors.Default
        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True
    End Sub

    ''' <summary>
    ''' The report table's row 0 holds the column titles, data rows start at 1, and a total row
    ''' follows them. If the query fails, an error box is shown and the method returns without
    ''' adding anything to Pdoc.
    ''' </summary>
    Private Sub PrintPartByLocation()
        Dim RptTitle As String = ""
        Dim SqlStr As String = ""
        Dim ItemCode As String = ""
        Dim TotalPages As Int32 = 0
        Dim RecCount As Int32 = 0
        Dim RowCount As Int32 = 0
        Dim tbl As New DataSet
        Dim OpenTable As VistaDB.Provider.VistaDBDataAdapter = Nothing
        Dim CurrentItem As Boolean

        'Renamed for easier reference
        CurrentItem = ChkActive.Checked

        lblMsg.Visible = True
        lblMsg.Text = "Processing Part Inventory List by Location..."
        lblMsg.Refresh()

        'Select records
        'Select parts inventory fields
        SqlStr = "PARTNO, LOCATION, ACTIVE"
        ' Activity Filter optional
        SqlStr = "SELECT " + SqlStr.ToString + " FROM PARTS"
        ' The ACTIVE filter is added only when the checkbox is ticked; ordering by location, then
        ' part number, sets the report's row order.
        If CurrentItem = True Then
            SqlStr = SqlStr.ToString + " WHERE ACTIVE = 1"
        End If
        SqlStr = SqlStr.ToString + " ORDER BY LOCATION, PARTNO"
        'Try Opening PARTS records
        Try
            OpenTable = New VistaDB.Provider.VistaDBDataAdapter(SqlStr.ToString, SysVar.TConn)
            OpenTable.Fill(tbl, "PARTS")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Parts Inventory - SQL Error")
            lblMsg.Visible = False
            Exit Sub
        Finally
            ' The adapter is disposed whether Fill succeeded or threw.
            If OpenTable IsNot Nothing Then OpenTable.Dispose()
        End Try
        Dim st As C1.C1Preview.RenderTable
        Dim RowTotal As Double = 0
        Dim GrandTotal As Double = 0
        Dim RecTotal As Int32 = 0
        '
        Dim p As New C1.C1Preview.RenderTable(Pdoc)

        '  report table with column header
        st = New C1.C1Preview.RenderTable(Pdoc)

        ' set margins
        Pdoc.PageLayout.PageSettings.Landscape = True
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"

        'set document font
        Pdoc.Style.FontName = "Times New Roman"

        ' Moves TSysValueTable to its first record before the company name is read from it for the
        ' header.
        SysVar.TSysValueTable.First()

        ' add table to header

        Pdoc.PageLayout.PageHeader = p
        ' add cells to table
        p.Cols(0).SizingMode = C1.C1Preview.TableSizingModeEnum.Proportional
        p.Cols(1).SizingMode = C1.C1Preview.TableSizingModeEnum.Proportional
        p.Cols(2).SizingMode = C1.C1Preview.TableSizingModeEnum.Proportional

        'add a little space below the header
        p.Style.Spacing.Bottom = "2mm"

        ' align the header columns
        p.Cols(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Near
        p.Cols(1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        p.Cols(2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Far

        ' add company name on header
        p.Cells(0, 0).SpanCols = 3
        p.Cells(0, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center

        p.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        p.Cells(0, 0).Style.FontSize = 12
        p.Cells(0, 0).Style.FontBold = True
        p.Cells(0, 0).Style.FontUnderline = True
        p.Cells(1, 0).Text = "Date: " & Format(Now().Date, "MMM dd, yyyy")
        p.Cells(1, 0).Style.FontSize = 10
        p.Cells(1, 0).Style.FontBold = True

        p.Cells(1, 1).Text = "Parts Inventory List by Location"

        p.Cells(1, 1).Style.FontSize = 10
        p.Cells(1, 1).Style.FontBold = True

        ' [PageNo] and [PageCount] are page tags that the preview library replaces with the actual
        ' numbers when the document is generated.
        p.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        p.Cells(1, 2).Style.FontSize = 10
        p.Cells(1, 2).Style.FontBold = True
        TotalPages = 0

        ' Marks row 0 as a table page header, so the column titles repeat at the top of every page
        ' the table spans.
        st.RowGroups(0, 1).PageHeader = True
        'Set Heading for the Report
        st.Cells(0, 0).Text = "LOCATION"
        st.Cells(0, 1).Text = "PART CODE"
        st.Cells(0, 2).Text = "DESCRIPTION"
        st.Cells(0, 3).Text = "MANUFACTURER PART #"
        st.Cells(0, 4).Text = "PRICE"
        st.Cells(0, 5).Text = "QTY. IN STOCK"
        st.Cells(0, 6).Text = "TOTAL VALUE"

        st.Rows(0).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, Drawing.FontStyle.Bold)
        st.Rows(0).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
        st.Rows(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        st.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)

        'set Width to fit on page
        st.Cols(0).Width = 1.4
        st.Cols(1).Width = 1.7
        st.Cols(2).Width = 3.2
        st.Cols(3).Width = 1.4
        st.Cols(4).Width = 0.8
        st.Cols(5).Width = 0.8
        st.Cols(6).Width = 1.0

        st.Cols(4).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Far
        st.Cols(5).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Far
        st.Cols(6).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Far

        ' RecCount starts at 1 because row 0 is the heading row, and it advances only when a part
        ' is found, so unmatched part numbers leave no blank rows.
        RecCount = 1
        RowTotal = 0
        GrandTotal = 0
        RecTotal = 0

        For RowCount = 0 To tbl.Tables("PARTS").DefaultView.Count - 1
            ItemCode = tbl.Tables("PARTS").DefaultView.Item(RowCount)("PARTNO").ToString.Trim
            ' The part number is trimmed, then passed through FillInSpace with 20 and PrepareStr
            ' before it becomes the key for a Find on the PARTS_PARTNO index of TPartsTable; the
            ' printed values come from the record that Find locates, not from the dataset row.
            ItemCode = FillInSpace(ItemCode.ToString, 20)
            'Table holds info to be displayed so look up item code
            If SysVar.TPartsTable.Find("PARTNO:" & PrepareStr(ItemCode.ToString), "PARTS_PARTNO", False, False) = True Then
                RecTotal = RecTotal + 1
                st.Cells(RecCount, 0).Text = DBFOpen.GetStrData(SysVar.TPartsTable, "Location").ToString.Trim
                st.Cells(RecCount, 1).Text = DBFOpen.GetStrData(SysVar.TPartsTable, "PartNo").ToString.Trim
                st.Cells(RecCount, 2).Text = DBFOpen.GetStrData(SysVar.TPartsTable, "Descript").ToString.Trim
                st.Cells(RecCount, 3).Text = DBFOpen.GetStrData(SysVar.TPartsTable, "FactPartNo").ToString.Trim
                st.Cells(RecCount, 4).Text = Format(DBFOpen.GetDoubleData(SysVar.TPartsTable, "Price"), "$###,###,##0.00")
                st.Cells(RecCount, 5).Text = Format(DBFOpen.GetInt64Data(SysVar.TPartsTable, "Qty"), "###,###,##0")
                ' Extended value is price times quantity; for example, 2.50 × 4 gives 10.00, shown
                ' as "10.00" without a dollar sign, while the grand total keeps one.
                RowTotal = DBFOpen.GetDoubleData(SysVar.TPartsTable, "Price") * DBFOpen.GetInt64Data(SysVar.TPartsTable, "Qty")
                st.Cells(RecCount, 6).Text = Format(RowTotal, "###,###,##0.00")
                st.Rows(RecCount).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, Drawing.FontStyle.Regular)
                GrandTotal = GrandTotal + RowTotal
                RecCount = RecCount + 1
            End If
        Next
        ' After the loop, RecCount points one past the last data row. With three matching parts,
        ' rows 1–3 hold data, row 4 is shaded, and the total goes in row 5.
        st.Rows(RecCount).Style.BackColor = Color.FromArgb(225, 225, 225)
        RecCount = RecCount + 1
        st.Cells(RecCount, 1).Text = " TOTAL:"
        st.Cells(RecCount, 2).Text = "Total Inventory Items: " & Format(RecTotal, "###,###,##0")
        ' The format adds thousands separators; a total of 1234.5 prints as "$1,234.50".
        st.Cells(RecCount, 6).Text = Format(GrandTotal, "$###,###,##0.00")
        GrandTotal = GrandTotal + RowTotal

        ' Make total row bold
        st.Rows(RecCount).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, Drawing.FontStyle.Bold)
        st.Rows(RecCount).Style.BackColor = Color.FromArgb(225, 225, 225)

        ' set cell style
        st.CellStyle.FontSize = 9
        ' set cell paddings to prevent text from "touching" borders
        ' add 1 millimeter space between borders and cell contents
        st.CellStyle.Padding.All = "1mm"
        ' add thin borders around the cells in the table
        st.Style.Borders.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        st.Style.GridLines.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        st.Style.GridLines.Horz = New C1.C1Preview.LineDef("1pt", Color.Black)
        st.Style.GridLines.Vert = New C1.C1Preview.LineDef("1pt", Color.Black)
        ' Only the body table is added as content; the header table p was attached earlier as the
        ' page layout's header.
        Pdoc.Body.Children.Add(st)

        st = Nothing
        p = Nothing
        TotalPages = 0
        RecCount = 0
        RecTotal = 0
        GrandTotal = 0
        RowTotal = 0
        ItemCode = Nothing
        SqlStr = Nothing
        RptTitle = Nothing

        RowCount = 0
        tbl = Nothing

        ' The progress label shown at the start is hidden only on this path and on the
        ' query-failure path.
        lblMsg.Visible = False

    End Sub

End Class
