' Builds a printable price list of every record in the labour table and shows it either in a modal
' preview or in a print-oriented preview window. Both button handlers follow the same order:
' disable the buttons, fill the shared document Pdoc through PrintLabList, call Generate, hand it
' to PreviewNew, then Clear it so the next request starts from an empty body. The spelling field
' chosen at load time feeds every caption, tooltip and report heading. Pdoc is disposed only when
' the form closes, so one document object is reused across repeated clicks.
#Region " Imports "
Imports System.Windows.Forms
#End Region

Public Class PrLabList
    ''' <summary>
    ''' Either "Labour" or "Labor", set once in Load; every method that builds text reads it, so it
    ''' must be set before any button can run.
    ''' </summary>
    Dim cLabSpell As String

    ''' <summary>
    ''' Disposes the shared document only here, which is why the click handlers clear Pdoc rather
    ''' than dispose it.
    ''' </summary>
    Private Sub PrLabList_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        cLabSpell = Nothing
        Pdoc.Dispose()
        GC.Collect()
    End Sub
    ''' <summary>
    ''' Swallows Enter and sends Tab instead, so Enter moves focus to the next control rather than
    ''' triggering a button.
    ''' </summary>
    Private Sub PrLabList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then   'Means: If the Enter Key is Pressed then
            e.Handled = True         'and Do this:
            SendKeys.Send("{Tab}")   'Simulate the tab key being pressed.
        End If
    End Sub
    ''' <summary>
    ''' The spelling defaults to "Labour" and switches to "Labor" only when RetIsItUS returns True.
    ''' </summary>
    Private Sub PrLabList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        cLabSpell = "Labour"
        If RetIsItUS() = True Then cLabSpell = "Labor"

        ToolTip.SetToolTip(Me.btnExit, "Close and Exit Print " & Me.cLabSpell.ToString & " List")
        ToolTip.SetToolTip(Me.btnPrint, "Print " & Me.cLabSpell.ToString & " List directly to Printer")
        ToolTip.SetToolTip(Me.btnPreview, "Preview " & Me.cLabSpell.ToString & " List")


        Cursor.Current = Cursors.Default 'Set the cursor
    End Sub
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Disables all three buttons while the report is built, so a second click cannot add another
    ''' grid to Pdoc before it is cleared.
    ''' </summary>
    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click

        Cursor.Current = Cursors.WaitCursor 'Set the cursor

        'deactivate buttons
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False

        ' The content must be added before Generate lays out the pages that the preview then
        ' displays.
        PrintLabList()
        Pdoc.Generate()

        Dim frm As New PreviewNew(Pdoc, Me.cLabSpell.ToString & " Price List", False)
        frm.ShowDialog(Me)
        frm.Dispose()

        ' Without this Clear, the grid added to the body by PrintLabList would still be there, and
        ' the next click would add a second copy.
        Pdoc.Clear() 'Clear Document
        GC.Collect()

        'reactivate buttons
        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True

        Cursor.Current = Cursors.Default 'Set the cursor

    End Sub
    ''' <summary>
    ''' Follows the same build, generate, show and clear order as the preview handler, but passes
    ''' True to PreviewNew and shows it modelessly.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        Cursor.Current = Cursors.WaitCursor 'Set the cursor

        'deactivate buttons
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False

        Cursor.Current = Cursors.WaitCursor 'Set the cursor

        PrintLabList()

        Pdoc.Generate()
        Dim frm As New PreviewNew(Pdoc, "Print " & Me.cLabSpell.ToString & " Price List", True)

        frm.Show(Me)
        frm.Dispose()

        Pdoc.Clear()
        GC.Collect()
        Me.Focus()

        Cursor.Current = Cursors.Default 'Set the cursor

        'reactivate buttons
        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True
    End Sub
    ''' <summary>
    ''' Replaces the page header with a three-column title table and appends one grid to the body.
    ''' Rows are filled in index order, so nRow always names the next empty row.
    ''' </summary>
    Private Sub PrintLabList()
        Dim nRow As Integer = 0
        Dim RTVert As New C1.C1Preview.RenderTable(Pdoc)
        Dim RTGrid As New C1.C1Preview.RenderTable(Pdoc)

        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"

        Pdoc.Style.FontName = "Times New Roman"

        ' Moves to the first system record so that the "Company" value read below comes from that
        ' record.
        TSysValueTable.First()

#Region " Report Header "
        ' Setting this table as the page header repeats it on every page; assigning it again on a
        ' later call replaces the earlier header.
        Pdoc.PageLayout.PageHeader = RTVert

        RTVert.Cols(0).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        RTVert.Cols(1).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        RTVert.Cols(2).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto

        RTVert.Style.Spacing.Bottom = "2mm"

        RTVert.Cols(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Left
        RTVert.Cols(1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        RTVert.Cols(2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right

        ' The company name spans all three columns, so it is centred across the page, while row 1
        ' uses the left, centre and right column alignments.
        RTVert.Cells(0, 0).SpanCols = 3
        RTVert.Cells(0, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        RTVert.Cells(0, 0).Text = GetStrData(TSysValueTable, "Company").ToString.Trim
        RTVert.Cells(0, 0).Style.FontSize = 12
        RTVert.Cells(0, 0).Style.FontBold = True
        RTVert.Cells(0, 0).Style.FontUnderline = True

        RTVert.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        RTVert.Cells(1, 0).Style.FontSize = 10
        RTVert.Cells(1, 0).Style.FontBold = True

        RTVert.Cells(1, 1).Text = Me.cLabSpell.ToString.ToUpper & " PRICE LIST"
        RTVert.Cells(1, 1).Style.FontSize = 10
        RTVert.Cells(1, 1).Style.FontBold = True

        ' The bracketed tags are left for the document to fill with the page number and page count
        ' when it is generated.
        RTVert.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        RTVert.Cells(1, 2).Style.FontSize = 10
        RTVert.Cells(1, 2).Style.FontBold = True
#End Region

#Region " Report Content "
        'Setting Document Columns size
        nRow = 1

        ' Marks row 0 as a row group that repeats at the top of each page when the grid breaks
        ' across pages.
        RTGrid.RowGroups(0, 1).PageHeader = True

        RTGrid.Cells(0, 0).Text = Me.cLabSpell.ToString & " Code"
        RTGrid.Cells(0, 1).Text = "Description"
        RTGrid.Cells(0, 2).Text = "Price"

        RTGrid.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        RTGrid.Rows(0).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
        RTGrid.Rows(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        RTGrid.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)

        RTGrid.Cols(0).Width = 1.6
        RTGrid.Cols(1).Width = 5.5
        RTGrid.Cols(2).Width = 1

        RTGrid.Cols(2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right

        Dim nRecs As Long = 0

        Me.lblMsg.Visible = True
        Me.lblMsg.Text = "Processing " & Me.cLabSpell.ToString & " Price List..."
        Me.lblMsg.Refresh()

        ' Selecting this index before First makes the loop visit records in the order of that
        ' index.
        TLabourTable.ActiveIndex() = "LABOUR_LABNO"
        TLabourTable.First()

        ' If the table has no records the loop is skipped, leaving nRecs at 0 and nRow at 1, so
        ' the separator and total rows come right after the column titles.
        Do While Not TLabourTable.EndOfTable

            nRecs = nRecs + 1
            lblMsg.Text = "Processing Code: " & GetStrData(TLabourTable, "LabNo").ToString.Trim
            lblMsg.Refresh()

            RTGrid.Cells(nRow, 0).Text = GetStrData(TLabourTable, "LabNo").ToString.Trim
            RTGrid.Cells(nRow, 1).Text = GetStrData(TLabourTable, "Descript").ToString.Trim
            ' For example, a price of 1234.5 is shown as "$1,234.50".
            RTGrid.Cells(nRow, 2).Text = Format(GetDoubleData(TLabourTable, "Price"), "$###,###,##0.00")
            RTGrid.Rows(nRow).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Regular)
            nRow = nRow + 1
            TLabourTable.Next()

        Loop

        ' nRow now points one past the last record, so this shades an empty separator row. With 3
        ' records, rows 1-3 hold data, row 4 is shaded, row 5 is the total and row 6 is shaded.
        RTGrid.Rows(nRow).Style.BackColor = Color.FromArgb(225, 225, 225)
        nRow = nRow + 1

        ' The total line reports a count of records, not a sum of prices; with 1500 records it
        ' reads "Total Labour Records: 1,500".
        RTGrid.Cells(nRow, 0).Text = " TOTAL:"
        RTGrid.Cells(nRow, 1).Text = "Total " & Me.cLabSpell.ToString & " Records: " & Format(nRecs, "###,###,##0")
        RTGrid.Rows(nRow).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        nRow = nRow + 1
        ' Shades the row after the total, giving a closing band like the separator row above the
        ' total.
        RTGrid.Rows(nRow).Style.BackColor = Color.FromArgb(225, 225, 225)

        'Setting Report Page Borders
        RTGrid.CellStyle.FontSize = 9
        RTGrid.CellStyle.Padding.All = "1mm"

        ' Borders and grid lines are set after the rows are filled, so they apply to the whole
        ' table at once.
        RTGrid.Style.Borders.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        RTGrid.Style.GridLines.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        RTGrid.Style.GridLines.Horz = New C1.C1Preview.LineDef("1pt", Color.Black)
        RTGrid.Style.GridLines.Vert = New C1.C1Preview.LineDef("1pt", Color.Black)

        Pdoc.Body.Children.Add(RTGrid)
#End Region
        RTGrid = Nothing
        RTVert = Nothing
        nRow = Nothing
        nRecs = Nothing
        ' The message label is shown only while this method fills the grid.
        Me.lblMsg.Visible = False

    End Sub
End Class
