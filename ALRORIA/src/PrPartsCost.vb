' Builds and shows a landscape parts inventory cost report from the parts table. The Preview and
' Print buttons both call PrintPartList to fill the shared print document Pdoc with a page header
' and one grid. They then Generate it, hand it to a PreviewNew window and Clear it, so the next
' run starts from an empty document. Check boxes choose whether the sort uses the factory index,
' whether only active parts are listed, and whether price and total value columns appear. Pdoc is
' disposed only when the form closes.
Option Explicit On

Imports C1.Win.C1Input
Imports C1.C1Preview
Imports System.Drawing.Color
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports System.Drawing

Public Class PrPartsCost

    ''' <summary>
    ''' Pdoc lives for the whole form and is reused by every preview or print, so it is released
    ''' here rather than after each run.
    ''' </summary>
    Private Sub PrPartsCost_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Pdoc.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Turns Enter into Tab so the user can step through the controls with Enter. For keys pressed
    ''' in child controls to reach this form-level handler, the form's KeyPreview must be on.
    ''' </summary>
    Private Sub PrPartsCost_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub
    ''' <summary>
    ''' Only sets hover help for the buttons and check boxes; no data is read until a report is
    ''' built.
    ''' </summary>
    Private Sub PrPartsCost_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(btnExit, "Close and Exit Print Parts Inventory Cost List")
        ToolTip.SetToolTip(btnPrint, "Print Parts Inventory List Cost directly to Printer")
        ToolTip.SetToolTip(btnPreview, "Preview Parts Inventory Cost List")
        ToolTip.SetToolTip(ChkPartCode, "Check - To Sort Report by Inventory Parts Code")
        ToolTip.SetToolTip(ChkFact, "Check - To Sort Report by Factory Part #")
        ToolTip.SetToolTip(ChkActive, "Check - To Print Current Items Only. Remove Check to Print all Items")
        ToolTip.SetToolTip(ChkPrice, "Check - To Print Selling Price column in the report")
        ' Start
        Cursor.Current = Cursors.Default
    End Sub
    Private Sub btnExit_Click(sender As System.Object, e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Disables all three buttons while the report is built and the preview is open, so a second
    ''' click cannot start another build into the same Pdoc. It then clears Pdoc and re-enables
    ''' them.
    ''' </summary>
    Private Sub btnPreview_Click(sender As System.Object, e As System.EventArgs) Handles btnPreview.Click
        ' Cursor
        Cursor.Current = Cursors.WaitCursor
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False

        PrintPartList()
        Pdoc.Generate()
        ' The False argument here and True in btnPrint_Click are the only difference between
        ' previewing and printing at this point. ShowDialog is modal, so the Clear below runs only
        ' after the window closes.
        With New PreviewNew(Pdoc, "Print Parts Inventory Cost List", False)
            .ShowDialog(Me)
            .Dispose()
        End With
        Pdoc.Clear()
        GC.Collect()

        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True

        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' Follows the same sequence as btnPreview_Click, but passes True to PreviewNew and opens it
    ''' with Show, which returns at once instead of waiting for the window to close.
    ''' </summary>
    Private Sub btnPrint_Click(sender As System.Object, e As System.EventArgs) Handles btnPrint.Click
        ' Cursor
        Cursor.Current = Cursors.WaitCursor
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False


        Cursor.Current = Cursors.WaitCursor
        PrintPartList()
        Pdoc.Generate()
        With New PreviewNew(Pdoc, "Print Parts Inventory Cost List", True)
            .Show(Me)
            .Dispose()
        End With
        Pdoc.Clear()
        GC.Collect()

        Me.Focus()
        Cursor.Current = Cursors.Default

        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True
    End Sub
    ''' <summary>
    ''' ChkPartCode and ChkFact act as a pair: checking one unchecks the other. Both may be
    ''' unchecked, and since only ChkFact changes the index in PrintPartList, an unchecked pair
    ''' sorts by part code just as ChkPartCode does.
    ''' </summary>
    Private Sub ChkPartCode_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ChkPartCode.CheckedChanged
        If ChkPartCode.Checked Then
            ChkFact.Checked = False
        End If
    End Sub
    Private Sub ChkFact_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ChkFact.CheckedChanged
        If ChkFact.Checked Then
            ChkPartCode.Checked = False
        End If
    End Sub
    ''' <summary>
    ''' Fills Pdoc with the report content. RtBody becomes the page header (company, date, title,
    ''' page numbers) and RtGrid the body table. The two ChkPrice branches differ only in columns:
    ''' eight with price, six without. Each branch writes a bold header row 0, one row per listed
    ''' part from row 1, a shaded blank separator row and a bold totals row. Pdoc must be empty on
    ''' entry; the callers Clear it after each use.
    ''' </summary>
    Private Sub PrintPartList()
        '' Render Parts Inventory Cost List
        '
        Dim X As Integer = 0
        Dim RtBody As New RenderTable(Pdoc)
        Dim RtGrid As New RenderTable(Pdoc)
        Dim FoundItem As Boolean


        Pdoc.PageLayout.PageSettings.Landscape = True
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"

        ' Heading
        SysVar.TSysValueTable.First()

        ' RtBody is used as the page header, so the company, date and page line repeat at the top
        ' of every page.
        Pdoc.PageLayout.PageHeader = RtBody
        RtBody.Cols(0).SizingMode = TableSizingModeEnum.Auto
        RtBody.Cols(1).SizingMode = TableSizingModeEnum.Auto
        RtBody.Cols(2).SizingMode = TableSizingModeEnum.Auto
        RtBody.Style.Spacing.Bottom = "2mm"
        RtBody.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Left
        RtBody.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
        RtBody.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right

        ' Row 0 spans all three columns so the company name is centred across the page. Row 1
        ' holds the date on the left, the title in the centre and the page number on the right,
        ' matching the column alignments set above.
        RtBody.Cells(0, 0).SpanCols = 3
        RtBody.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        RtBody.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        RtBody.Cells(0, 0).Style.FontSize = 12
        RtBody.Cells(0, 0).Style.FontBold = True
        RtBody.Cells(0, 0).Style.FontUnderline = True

        RtBody.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        RtBody.Cells(1, 0).Style.FontSize = 10
        RtBody.Cells(1, 0).Style.FontBold = True
        RtBody.Cells(1, 1).Text = "PARTS INVENTORY COST LIST"
        RtBody.Cells(1, 1).Style.FontSize = 10
        RtBody.Cells(1, 1).Style.FontBold = True
        ' [PageNo] and [PageCount] are C1Preview tags filled in for each page when Pdoc is
        ' generated, for example Page: 2 of  5.
        RtBody.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        RtBody.Cells(1, 2).Style.FontSize = 10
        RtBody.Cells(1, 2).Style.FontBold = True

        ' Process DBF Here

        Dim Count As Long = 0
        ' TotalVal sums price times quantity and TotalCost sums cost times quantity over the
        ' listed parts. Tvl holds the current part's product before it is added.
        Dim TotalVal As Double = 0
        Dim Tvl As Double = 0
        Dim TotalCost As Double = 0


        '' Parts Inventory List
        X = 0
        ' Marks row 0 as a row group that repeats as the table header at the top of each page the
        ' grid flows onto.
        RtGrid.RowGroups(0, 1).PageHeader = True

        If ChkPrice.Checked Then
            RtGrid.Cells(0, 0).Text = "Part Code"
            RtGrid.Cells(0, 1).Text = "Description"
            RtGrid.Cells(0, 2).Text = "Manufacturer Part #"
            RtGrid.Cells(0, 3).Text = "Price"
            RtGrid.Cells(0, 4).Text = "Qty. In Stock"
            RtGrid.Cells(0, 5).Text = "Total Value"
            RtGrid.Cells(0, 6).Text = "Cost"
            RtGrid.Cells(0, 7).Text = "Total Cost"
            RtGrid.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
            RtGrid.Rows(0).Style.TextAlignVert = AlignVertEnum.Center
            RtGrid.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center
            RtGrid.Rows(0).Style.BackColor = Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer))
            RtGrid.Cols(0).Width = 1.6
            RtGrid.Cols(1).Width = 2.8
            RtGrid.Cols(2).Width = 1.5
            RtGrid.Cols(3).Width = 0.9
            RtGrid.Cols(4).Width = 0.8
            RtGrid.Cols(5).Width = 1.1
            RtGrid.Cols(6).Width = 0.8
            RtGrid.Cols(7).Width = 1.1
            RtGrid.Cols(3).Style.TextAlignHorz = AlignHorzEnum.Right
            RtGrid.Cols(4).Style.TextAlignHorz = AlignHorzEnum.Right
            RtGrid.Cols(5).Style.TextAlignHorz = AlignHorzEnum.Right
            RtGrid.Cols(6).Style.TextAlignHorz = AlignHorzEnum.Right
            RtGrid.Cols(7).Style.TextAlignHorz = AlignHorzEnum.Right

            ' Data rows start at 1 because row 0 is the header. After the loop, X points to the
            ' first row not yet used.
            X = 1

            ' The label is refreshed by hand because the loop runs on the UI thread, and the form
            ' would not repaint until it ends.
            lblMsg.Visible = True
            lblMsg.Text = "Processing Inventory..."
            lblMsg.Refresh()


            ' Sorts by part number unless ChkFact is checked, in which case the factory index is
            ' used. First must follow the index change so the walk begins at the start of the
            ' chosen order.
            SysVar.TPartsTable.ActiveIndex = "PARTS_PARTNO"
            If ChkFact.Checked Then SysVar.TPartsTable.ActiveIndex = "PARTS_FACTORY"
            SysVar.TPartsTable.First()
            While Not SysVar.TPartsTable.EndOfTable

                FoundItem = False
                ' With ChkActive checked, only records whose ACTIVE field is true are listed;
                ' unchecked, every record is.
                If ChkActive.Checked Then
                    If DBFOpen.GetBooleanData(SysVar.TPartsTable, "ACTIVE") Then FoundItem = True
                Else
                    FoundItem = True
                End If

                If FoundItem Then

                    ' Count tracks listed rows only, so skipped inactive parts are left out of the
                    ' item total.
                    Count += 1

                    lblMsg.Text = "Processing Part #: " & DBFOpen.GetStrData(SysVar.TPartsTable, "PartNo").ToString.Trim
                    lblMsg.Refresh()

                    RtGrid.Cells(X, 0).Text = DBFOpen.GetStrData(SysVar.TPartsTable, "PartNo").ToString.Trim
                    RtGrid.Cells(X, 1).Text = DBFOpen.GetStrData(SysVar.TPartsTable, "Descript").ToString.Trim
                    RtGrid.Cells(X, 2).Text = DBFOpen.GetStrData(SysVar.TPartsTable, "FactPartNo").ToString.Trim
                    ' Money uses the $###,###,##0.00 pattern, so 1234.5 becomes $1,234.50.
                    ' Quantities use the same grouping with no decimals.
                    RtGrid.Cells(X, 3).Text = Format(DBFOpen.GetDoubleData(SysVar.TPartsTable, "Price"), "$###,###,##0.00")
                    RtGrid.Cells(X, 4).Text = Format(DBFOpen.GetInt64Data(SysVar.TPartsTable, "Qty"), "###,###,##0")
                    ' Total value is price times quantity in stock, for example price 12.50 and
                    ' Qty 4 give 50, shown as $50.00. It is added to TotalVal for the totals row.
                    Tvl = DBFOpen.GetDoubleData(SysVar.TPartsTable, "Price") * DBFOpen.GetInt64Data(SysVar.TPartsTable, "Qty")
                    RtGrid.Cells(X, 5).Text = Format(Tvl, "$###,###,##0.00")
                    TotalVal += Tvl
                    RtGrid.Cells(X, 6).Text = Format(DBFOpen.GetDoubleData(SysVar.TPartsTable, "Cost"), "$###,###,##0.00")
                    Tvl = DBFOpen.GetDoubleData(SysVar.TPartsTable, "Cost") * DBFOpen.GetInt64Data(SysVar.TPartsTable, "Qty")
                    RtGrid.Cells(X, 7).Text = Format(Tvl, "$###,###,##0.00")
                    TotalCost += Tvl
                    RtGrid.Rows(X).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Regular)

                    X += 1

                End If

                ' Next runs for every record, listed or not, so the loop keeps advancing toward
                ' EndOfTable.
                SysVar.TPartsTable.Next()
            End While

            ' Row X is still empty here, so shading it makes a blank grey band between the last
            ' part and the totals. With no matching parts, X is 1, so the band sits right under
            ' the header and is followed by a totals row showing 0 items.
            RtGrid.Rows(X).Style.BackColor = Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer))
            X += 1


            ' Totals fill only the label, item count and the two money total columns; the price,
            ' quantity and cost columns stay empty.
            RtGrid.Cells(X, 0).Text = " TOTAL:"
            RtGrid.Cells(X, 1).Text = "Total Inventory Items: " & Format(Count, "###,###,##0")
            RtGrid.Cells(X, 5).Text = Format(TotalVal, "$###,###,##0.00")
            RtGrid.Cells(X, 7).Text = Format(TotalCost, "$###,###,##0.00")
            TotalVal += Tvl
            RtGrid.Rows(X).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)

            RtGrid.Rows(X).Style.BackColor = Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer))

        Else
            ' Without ChkPrice, the price and total value columns are dropped and the remaining
            ' six are widened. Quantity, cost and total cost move to columns 3 to 5.
            RtGrid.Cells(0, 0).Text = "Part Code"
            RtGrid.Cells(0, 1).Text = "Description"
            RtGrid.Cells(0, 2).Text = "Manufacturer Part #"
            RtGrid.Cells(0, 3).Text = "Qty. In Stock"
            RtGrid.Cells(0, 4).Text = "Cost"
            RtGrid.Cells(0, 5).Text = "Total Cost"
            RtGrid.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
            RtGrid.Rows(0).Style.TextAlignVert = AlignVertEnum.Center
            RtGrid.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center
            RtGrid.Rows(0).Style.BackColor = Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer))
            RtGrid.Cols(0).Width = 1.9
            RtGrid.Cols(1).Width = 3.5
            RtGrid.Cols(2).Width = 1.9
            RtGrid.Cols(3).Width = 1
            RtGrid.Cols(4).Width = 1
            RtGrid.Cols(5).Width = 1.1
            RtGrid.Cols(3).Style.TextAlignHorz = AlignHorzEnum.Right
            RtGrid.Cols(4).Style.TextAlignHorz = AlignHorzEnum.Right
            RtGrid.Cols(5).Style.TextAlignHorz = AlignHorzEnum.Right

            X = 1

            lblMsg.Visible = True
            lblMsg.Text = "Processing Inventory..."
            lblMsg.Refresh()


            SysVar.TPartsTable.ActiveIndex = "PARTS_PARTNO"
            If ChkFact.Checked Then SysVar.TPartsTable.ActiveIndex = "PARTS_FACTORY"
            SysVar.TPartsTable.First()
            While Not SysVar.TPartsTable.EndOfTable

                FoundItem = False
                If ChkActive.Checked Then
                    If DBFOpen.GetBooleanData(SysVar.TPartsTable, "ACTIVE") Then FoundItem = True
                Else
                    FoundItem = True
                End If

                If FoundItem Then

                    Count += 1

                    lblMsg.Text = "Processing Part #: " & DBFOpen.GetStrData(SysVar.TPartsTable, "PartNo").ToString.Trim
                    lblMsg.Refresh()

                    RtGrid.Cells(X, 0).Text = DBFOpen.GetStrData(SysVar.TPartsTable, "PartNo").ToString.Trim
                    RtGrid.Cells(X, 1).Text = DBFOpen.GetStrData(SysVar.TPartsTable, "Descript").ToString.Trim
                    RtGrid.Cells(X, 2).Text = DBFOpen.GetStrData(SysVar.TPartsTable, "FactPartNo").ToString.Trim
                    RtGrid.Cells(X, 3).Text = Format(DBFOpen.GetInt64Data(SysVar.TPartsTable, "Qty"), "###,###,##0")
                    RtGrid.Cells(X, 4).Text = Format(DBFOpen.GetDoubleData(SysVar.TPartsTable, "Cost"), "$###,###,##0.00")
                    ' Only cost times quantity is summed in this branch, so TotalCost is the
                    ' single money total shown.
                    Tvl = DBFOpen.GetDoubleData(SysVar.TPartsTable, "Cost") * DBFOpen.GetInt64Data(SysVar.TPartsTable, "Qty")
                    RtGrid.Cells(X, 5).Text = Format(Tvl, "$###,###,##0.00")
                    TotalCost += Tvl
                    RtGrid.Rows(X).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Regular)

                    X += 1

                End If

                SysVar.TPartsTable.Next()
            End While

            ' Adds the same blank shaded separator and bold totals row as the price branch, with
            ' the cost total in column 5.
            RtGrid.Rows(X).Style.BackColor = Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer))
            X += 1

            RtGrid.Cells(X, 0).Text = " TOTAL:"
            RtGrid.Cells(X, 1).Text = "Total Inventory Items: " & Format(Count, "###,###,##0")
            RtGrid.Cells(X, 5).Text = Format(TotalCost, "$###,###,##0.00")
            TotalVal += Tvl
            RtGrid.Rows(X).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)

            RtGrid.Rows(X).Style.BackColor = Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer))
        End If

        ' These styles are set after the rows are filled and apply to the whole table, so the 9pt
        ' size, padding and 1pt black lines hold for both column layouts.
        RtGrid.CellStyle.FontSize = 9
        RtGrid.CellStyle.Padding.All = "1mm"
        RtGrid.Style.Borders.All = New LineDef("1pt", Black)
        RtGrid.Style.GridLines.All = New LineDef("1pt", Black)
        RtGrid.Style.GridLines.Horz = New LineDef("1pt", Black)
        RtGrid.Style.GridLines.Vert = New LineDef("1pt", Black)

        ' Adding RtGrid to the body is what places it in the report. Setting the local to Nothing
        ' afterwards leaves the table held by Pdoc until Clear.
        Pdoc.Body.Children.Add(RtGrid)
        RtGrid = Nothing

        RtBody = Nothing
        X = 0
        FoundItem = False
        Count = 0
        TotalVal = 0
        TotalCost = 0
        Tvl = 0
        ' Hides the progress label once the grid is built, before the caller generates Pdoc.
        lblMsg.Visible = False
    End Sub

End Class
