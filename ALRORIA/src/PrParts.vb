' Builds and shows a landscape parts inventory report using the C1 preview document Pdoc, which
' lives for the whole form and is disposed when the form closes. The Preview and Print buttons
' both call PrintPartList to fill Pdoc, then generate it, hand it to a PreviewNew window, and
' clear it afterwards. The three sort check boxes enforce a single sort choice, which
' PrintPartList reads to pick the table index. ChkActive filters the rows. The parts rows and
' grand totals are read record by record through DBFOpen from the SysVar tables.
Option Explicit On
Imports C1.C1Preview
Imports C1.C1Report


Public Class PrParts
    ''' <summary>
    ''' Pdoc is released here, so it cannot be used to build another report once the form is
    ''' closing.
    ''' </summary>
    Private Sub PrParts_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Pdoc.Dispose()
        GC.Collect()

    End Sub


    Private Sub PrParts_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Turns Enter into Tab, so Enter moves focus to the next control instead of acting on the
        ' form.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub PrParts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ToolTip.SetToolTip(btnExit, "Close and Exit Print Parts Inventory List")
        ToolTip.SetToolTip(btnPrint, "Print Parts Inventory List directly to Printer")
        ToolTip.SetToolTip(btnPreview, "Preview Parts Inventory List")
        ToolTip.SetToolTip(ChkPartCode, "Check - To Sort Report by Inventory Parts Code")
        ToolTip.SetToolTip(ChkFact, "Check - To Sort Report by Factory Part #")
        ToolTip.SetToolTip(ChkBarcode, "Check - To Sort Report by Barcode Number")
        ToolTip.SetToolTip(ChkActive, "Check - To Print Current Items Only. Remove Check to Print all Items")

        Cursor.Current = Cursors.Default
    End Sub


    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' The buttons are disabled while the report is built and shown, so a second click cannot start
    ''' another build on the shared Pdoc.
    ''' </summary>
    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Dim NewPrev As PreviewNew

        Cursor.Current = Cursors.WaitCursor

        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False


        PrintPartList()
        Pdoc.Generate()

        ' ShowDialog blocks until the preview is closed, so the Clear below runs only after the
        ' window no longer needs the generated pages.
        NewPrev = New PreviewNew(Pdoc, "Print Parts Inventory List", False)
        NewPrev.ShowDialog(Me)
        NewPrev.Dispose()

        ' Clearing empties Pdoc so that the next PrintPartList call starts from a blank body.
        ' PrintPartList adds a new table to the body rather than replacing one.
        Pdoc.Clear()

        GC.Collect()

        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True

        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Follows the same build, generate and clear sequence as btnPreview_Click. It passes True
    ''' instead of False to PreviewNew and opens the window with Show instead of ShowDialog.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim NewPrev As PreviewNew

        Cursor.Current = Cursors.WaitCursor

        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False

        Cursor.Current = Cursors.WaitCursor

        PrintPartList()
        Pdoc.Generate()

        NewPrev = New PreviewNew(Pdoc, "Print Parts Inventory List", True)
        NewPrev.Show(Me)
        NewPrev.Dispose()

        Pdoc.Clear()

        GC.Collect()

        Me.Focus()

        Cursor.Current = Cursors.Default

        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True
    End Sub

    ''' <summary>
    ''' The three sort handlers only uncheck the others when their own box becomes checked. At most
    ''' one sort box can be checked, but all three may be clear, and then PrintPartList falls back
    ''' to the part number index.
    ''' </summary>
    Private Sub ChkPartCode_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkPartCode.CheckedChanged
        If ChkPartCode.Checked Then
            ChkFact.Checked = False
            ChkBarcode.Checked = False
        End If
    End Sub

    Private Sub ChkFact_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkFact.CheckedChanged
        If ChkFact.Checked = True Then
            ChkPartCode.Checked = False
            ChkBarcode.Checked = False
        End If
    End Sub

    Private Sub ChkBarcode_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBarcode.CheckedChanged
        If ChkBarcode.Checked = True Then
            ChkFact.Checked = False
            ChkPartCode.Checked = False
        End If
    End Sub


    ''' <summary>
    ''' Fills Pdoc with a page header table (Config) and a body table (Config2) holding one row per
    ''' selected part plus a totals row. The caller must call Pdoc.Generate afterwards and
    ''' Pdoc.Clear before calling this again.
    ''' </summary>
    Private Sub PrintPartList()
        Dim LineCnt As Int32 = 0
        Dim AddLine As Boolean
        Dim Item As Int32
        Dim PartAmt As Double
        Dim NetAmount As Double

        Dim Config As New RenderTable(Pdoc)
        Dim Config2 As New RenderTable(Pdoc)


        'PrintDocument Setup
        Pdoc.PageLayout.PageSettings.Landscape = True
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"


        ' Moves to the first system record so that the Company field below is read from it.
        SysVar.TSysValueTable.First()


        'Report Header
        Pdoc.PageLayout.PageHeader = Config

        'Set up column Headers
        Config.Cols(0).SizingMode = TableSizingModeEnum.Auto
        Config.Cols(1).SizingMode = TableSizingModeEnum.Auto
        Config.Cols(2).SizingMode = TableSizingModeEnum.Auto
        Config.Style.Spacing.Bottom = "2mm"

        Config.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Left
        Config.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
        Config.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right

        'Company
        Config.Cells(0, 0).SpanCols = 3
        Config.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        Config.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        Config.Cells(0, 0).Style.FontSize = 12
        Config.Cells(0, 0).Style.FontBold = True
        Config.Cells(0, 0).Style.FontUnderline = True

        Config.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        Config.Cells(1, 0).Style.FontSize = 10
        Config.Cells(1, 0).Style.FontBold = True

        Config.Cells(1, 1).Text = "PARTS INVENTORY LIST"
        Config.Cells(1, 1).Style.FontSize = 10
        Config.Cells(1, 1).Style.FontBold = True

        ' [PageNo] and [PageCount] are C1 tags that are replaced on each page when the document is
        ' generated.
        Config.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        Config.Cells(1, 2).Style.FontSize = 10
        Config.Cells(1, 2).Style.FontBold = True

        'Initialize Variables
        LineCnt = 0

        'Report Column Headings
        Config2.RowGroups(0, 1).PageHeader = True

        Config2.Cells(0, 0).Text = "Part Code"
        Config2.Cells(0, 1).Text = "Description"
        Config2.Cells(0, 2).Text = "Barcode"
        Config2.Cells(0, 3).Text = "Manufacturer Part #"
        Config2.Cells(0, 4).Text = "Price"
        Config2.Cells(0, 5).Text = "Qty. In Stock"
        Config2.Cells(0, 6).Text = "Total Value"

        Config2.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        Config2.Rows(0).Style.TextAlignVert = AlignVertEnum.Center
        Config2.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center
        Config2.Rows(0).Style.BackColor = System.Drawing.Color.FromArgb(225, 225, 225)


        ' Size Report columns
        Config2.Cols(0).Width = 1.7
        Config2.Cols(1).Width = 3
        Config2.Cols(2).Width = 1.4
        Config2.Cols(3).Width = 1.5
        Config2.Cols(4).Width = 1
        Config2.Cols(5).Width = 1
        Config2.Cols(6).Width = 1

        Config2.Cols(4).Style.TextAlignHorz = AlignHorzEnum.Right
        Config2.Cols(5).Style.TextAlignHorz = AlignHorzEnum.Right
        Config2.Cols(6).Style.TextAlignHorz = AlignHorzEnum.Right

        ' Re-Initialize  Line Counter
        LineCnt = 1


        'Initialize Report Variables
        Item = 0
        PartAmt = 0
        NetAmount = 0

        'Search Setup
        lblMsg.Visible = True
        lblMsg.Text = "Processing Inventory..."
        lblMsg.Refresh()

        ' PARTS_PARTNO is the default order. A checked Factory or Barcode box overrides it, and
        ' the sort handlers stop both from being checked at once.
        SysVar.TPartsTable.ActiveIndex = "PARTS_PARTNO"
        If ChkFact.Checked Then
            SysVar.TPartsTable.ActiveIndex = "PARTS_FACTORY"
        End If
        If ChkBarcode.Checked Then
            SysVar.TPartsTable.ActiveIndex = "PARTS_BARCODE"
        End If

        SysVar.TPartsTable.First()

        Do While Not SysVar.TPartsTable.EndOfTable

            AddLine = False

            'Check for items not active.
            If ChkActive.Checked = True Then
                If DBFOpen.GetBooleanData(SysVar.TPartsTable, "ACTIVE") Then
                    AddLine = True
                End If
            Else
                AddLine = True
            End If


            'Run report is item is marked as active.
            If AddLine = True Then
                ' Item counts only the printed rows, so it matches the totals line rather than the
                ' number of records in the table.
                Item = Item + 1
                lblMsg.Text = "Processing Part #: " & DBFOpen.GetStrData(SysVar.TPartsTable, "PartNo").ToString.Trim
                lblMsg.Refresh()

                Config2.Cells(LineCnt, 0).Text = DBFOpen.GetStrData(SysVar.TPartsTable, "PartNo").ToString.Trim
                Config2.Cells(LineCnt, 1).Text = DBFOpen.GetStrData(SysVar.TPartsTable, "Descript").ToString.Trim
                Config2.Cells(LineCnt, 2).Text = DBFOpen.GetStrData(SysVar.TPartsTable, "BarCode").ToString.Trim
                Config2.Cells(LineCnt, 3).Text = DBFOpen.GetStrData(SysVar.TPartsTable, "FactPartNo").ToString.Trim
                Config2.Cells(LineCnt, 4).Text = Format(DBFOpen.GetDoubleData(SysVar.TPartsTable, "Price"), "$###,###,##0.00")
                Config2.Cells(LineCnt, 5).Text = Format(DBFOpen.GetInt64Data(SysVar.TPartsTable, "Qty"), "###,###,##0")
                ' The line value is price times quantity. For example, a price of 2.50 and a Qty
                ' of 4 gives 10.00, shown as "10.00" without a dollar sign. Only the grand total
                ' gets the $ format.
                PartAmt = DBFOpen.GetDoubleData(SysVar.TPartsTable, "Price") * DBFOpen.GetInt64Data(SysVar.TPartsTable, "Qty")
                Config2.Cells(LineCnt, 6).Text = Format(PartAmt, "###,###,##0.00")
                Config2.Rows(LineCnt).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Regular)

                NetAmount = NetAmount + PartAmt

                ' LineCnt advances only for printed rows, so skipped records leave no blank rows.
                LineCnt = LineCnt + 1
            End If

            SysVar.TPartsTable.Next()
        Loop

        'Print Report Totals
        Config2.Rows(LineCnt).Style.BackColor = System.Drawing.Color.FromArgb(225, 225, 225)
        LineCnt = LineCnt + 1

        Config2.Cells(LineCnt, 0).Text = " TOTAL:"
        Config2.Cells(LineCnt, 1).Text = "Total Inventory Items: " & Format(Item, "###,###,##0")
        ' NetAmount is the sum of every printed row's PartAmt. For example, rows of 10.00 and
        ' 1224.50 give "$1,234.50".
        Config2.Cells(LineCnt, 6).Text = Format(NetAmount, "$###,###,##0.00")
        Config2.Rows(LineCnt).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        Config2.Rows(LineCnt).Style.BackColor = System.Drawing.Color.FromArgb(225, 225, 225)


        Config2.CellStyle.FontSize = 9
        Config2.CellStyle.Padding.All = "1mm"

        ' Draw borders around each cell, draw the gridlines
        Config2.Style.Borders.All = New LineDef("1pt", System.Drawing.Color.Black)
        Config2.Style.GridLines.All = New LineDef("1pt", System.Drawing.Color.Black)
        Config2.Style.GridLines.Horz = New LineDef("1pt", System.Drawing.Color.Black)
        Config2.Style.GridLines.Vert = New LineDef("1pt", System.Drawing.Color.Black)


        ' The body table is attached only after all rows are filled. The header table was already
        ' assigned to the page header at the start.
        Pdoc.Body.Children.Add(Config2)

        Config2 = Nothing
        Config = Nothing


        LineCnt = 0
        AddLine = False
        Item = 0
        NetAmount = 0
        PartAmt = 0

        'Clear Process Message
        lblMsg.Visible = False

    End Sub

End Class
