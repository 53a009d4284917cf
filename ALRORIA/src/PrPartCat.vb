' Builds a landscape report of parts grouped by part category, with a row for each part, a
' subtotal for each category and a grand total of items and stock value. The user may enter one
' category code, which is checked against the part category table and can be picked from a lookup
' dialog, or leave it blank for all categories. Preview and Print both call PrintPartList to fill
' the shared Pdoc, generate it, pass it to PreviewNew and then clear it. The buttons and code box
' are disabled while this runs so another build cannot start midway.
Option Strict Off
Option Explicit On

Imports C1.Win.C1Report
Imports C1.C1Preview
Imports System.IO
Imports System.Drawing.Drawing2D

Public Class PrPartCat
    '++
    '++ February 17, 2011
    '++ Print List of Parts by Part Category
    '++ tag - PARTCAT1 for changes
    '++
    Private Sub LookPartCat()
        SysVar.iStrData = " "
        Dim MyForm As New LookPCat(txtCatCode.Text.ToString())
        If MyForm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtCatCode.Text = SysVar.iStrData.ToString()
        End If
        MyForm.Dispose()
    End Sub
    ''' <summary>
    ''' Releases the report document held by the form for its whole life, then forces a collection
    ''' to free the rendered report objects.
    ''' </summary>
    Private Sub PrPartCat_FormClosing(
            ByVal sender As Object,
            ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Pdoc.Dispose()
        GC.Collect()
    End Sub
    ''' <summary>
    ''' Turns Enter into Tab so pressing Enter moves focus to the next control; Handled stops the
    ''' Enter from also reaching the focused control.
    ''' </summary>
    Private Sub PrPartCat_KeyDown(
            ByVal sender As Object,
            ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub
    Private Sub PrPartCat_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '
        'Setup tooltip info
        '
        ToolTip.SetToolTip(Me.txtCatCode, "Enter Parts Category Code. " &
        "Press F5 or Double Click to search / browse Parts Category List. Leave blank for all.")

        ToolTip.SetToolTip(Me.btnExit, "Close and Exit Print Parts List by Parts Category")
        ToolTip.SetToolTip(Me.btnPrint, "Print Parts List by Parts Category directly to Printer")
        ToolTip.SetToolTip(Me.btnPreview, "Preview Parts List by Parts Category")
        ToolTip.SetToolTip(Me.ChkActive, "Check - To Print Current Items Only. " &
            "Remove Check to Print all Items")

        '++ Setup Category Code
        txtCatCode.Text = ""
        ' Typed codes are shown in upper case, matching the ToUpper used when the code is
        ' validated.
        txtCatCode.CharacterCasing = CharacterCasing.Upper
        Cursor.Current = Cursors.Default
    End Sub
    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Modal preview: the report is built and generated before the dialog opens, and the controls
    ''' come back only after it closes.
    ''' </summary>
    Private Sub btnPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Cursor.Current = Cursors.WaitCursor
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False
        txtCatCode.Enabled = False

        PrintPartList()

        ' Generate lays out the pages so the header's [PageNo] and [PageCount] tags have values
        ' before the document is shown.
        Pdoc.Generate()
        Dim prvForm As PreviewNew = New PreviewNew(Pdoc,
                "Print Parts List By Part Category", False)
        prvForm.ShowDialog(Me)
        prvForm.Dispose()
        ' PrintPartList adds a new table to Pdoc's body on each call, so the document is cleared
        ' here. Without this, the next run would show the old report again ahead of the new one.
        Pdoc.Clear()
        GC.Collect()
        Me.btnPreview.Enabled = True
        Me.btnExit.Enabled = True
        Me.btnPrint.Enabled = True
        txtCatCode.Enabled = True
        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' Same sequence as preview, but True is passed to PreviewNew and the form is shown modelessly.
    ''' Show returns at once, so the form is disposed and the document cleared straight after.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Cursor.Current = Cursors.WaitCursor
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False
        txtCatCode.Enabled = False

        Cursor.Current = Cursors.WaitCursor
        PrintPartList()

        Pdoc.Generate()
        Dim prvForm As PreviewNew = New PreviewNew(Pdoc,
                "Print Parts List By Part Category", True)
        prvForm.Show(Me)
        prvForm.Dispose()
        Pdoc.Clear()
        GC.Collect()
        Me.Focus()
        Cursor.Current = Cursors.Default
        Me.btnPreview.Enabled = True
        Me.btnExit.Enabled = True
        Me.btnPrint.Enabled = True
        txtCatCode.Enabled = True
    End Sub
    Private Sub txtCatCode_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCatCode.DoubleClick
        LookPartCat()
    End Sub
    Private Sub txtCatCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCatCode.KeyDown
        If e.KeyCode = Windows.Forms.Keys.F5 Then
            e.Handled = True
            LookPartCat()
        End If
    End Sub
    ''' <summary>
    ''' A blank code is accepted and means all categories. A non-blank code shorter than 20
    ''' characters goes through SysFunc.FillInSpace with width 20 before the PARTCAT_CATCODE search,
    ''' so it matches the width used for the key. If no record is found, the box is cleared and
    ''' Cancel keeps focus here. Because the box is now empty, the next attempt to leave passes.
    ''' </summary>
    Private Sub txtCatCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCatCode.Validating
        Dim CatCode As String = txtCatCode.Text.ToString().ToUpper().Trim()
        lblCatCode.ResetText()
        If CatCode.ToString().Length > 0 Then
            If CatCode.ToString().Length < 20 Then
                CatCode = SysFunc.FillInSpace(CatCode.ToString(), 20)
            End If
            '++ Search for Part Category Code
            If SysVar.TPartCatTable.Find("CATCODE:" & SysFunc.PrepareStr(CatCode.ToString()), "PARTCAT_CATCODE", False, False) Then
                lblCatCode.Text = DBFOpen.GetStrData(SysVar.TPartCatTable, "CatCode").ToString().Trim()
            Else
                MsgBox("Parts Category Code NOT on File.", MsgBoxStyle.Critical, "Parts Category Code Validation")
                txtCatCode.Clear()
                e.Cancel = True
            End If
        End If
        CatCode = Nothing
    End Sub

    ''' <summary>
    ''' Builds two render tables: tbl for the page header and t1 for the body. t1RowCnt always
    ''' points at the next free row of t1. Row 0 holds the column headings, and the group, detail,
    ''' subtotal and total rows follow in the order the parts are read.
    ''' </summary>
    Private Sub PrintPartList()
        Dim t1RowCnt As Int32 = 0
        Dim cGroup As String = ""
        Dim tbl As C1.C1Preview.RenderTable = New C1.C1Preview.RenderTable(Pdoc)
        Dim t1 As C1.C1Preview.RenderTable = New C1.C1Preview.RenderTable(Pdoc)

        Pdoc.PageLayout.PageSettings.Landscape = True
        '
        ' Set margins
        '
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"


        '
        ' Set default font name
        '
        Pdoc.Style.FontName = "Times New Roman"
        ' Positions the system value table on its first record so the company name for the header
        ' title is read from it below.
        SysVar.TSysValueTable.First()

        ' The header is a three-column table. Row 0 holds the company name across all three
        ' columns; row 1 holds the date on the left, the title in the centre and the page counter
        ' on the right.
        Pdoc.PageLayout.PageHeader = tbl
        tbl.Cols(0).SizingMode = TableSizingModeEnum.Auto
        tbl.Cols(1).SizingMode = TableSizingModeEnum.Auto
        tbl.Cols(2).SizingMode = TableSizingModeEnum.Auto
        tbl.Style.Spacing.Bottom = "2mm"
        tbl.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Left
        tbl.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
        tbl.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right
        '
        tbl.Cells(0, 0).SpanCols = 3
        tbl.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        tbl.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString().Trim()
        tbl.Cells(0, 0).Style.FontSize = 12
        tbl.Cells(0, 0).Style.FontBold = True
        tbl.Cells(0, 0).Style.FontUnderline = True
        tbl.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        tbl.Cells(1, 0).Style.FontSize = 10
        tbl.Cells(1, 0).Style.FontBold = True
        tbl.Cells(1, 1).Text = "PARTS INVENTORY LIST BY PARTS CATEGORY"
        tbl.Cells(1, 1).Style.FontSize = 10
        tbl.Cells(1, 1).Style.FontBold = True

        tbl.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        tbl.Cells(1, 2).Style.FontSize = 10
        tbl.Cells(1, 2).Style.FontBold = True

        '++ Set Heading
        t1RowCnt = 0

        ' Marks the first row of t1 as a page header so the column headings repeat at the top of
        ' every page.
        t1.RowGroups(0, 1).PageHeader = True
        t1.Cells(0, 0).Text = "Part Code"
        t1.Cells(0, 1).Text = "Description"
        t1.Cells(0, 2).Text = "Barcode"
        t1.Cells(0, 3).Text = "Manufacturer Part #"
        t1.Cells(0, 4).Text = "Price"
        t1.Cells(0, 5).Text = "Qty. In Stock"
        t1.Cells(0, 6).Text = "Total Value"
        '
        t1.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        t1.Rows(0).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
        t1.Rows(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        t1.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)
        t1.Cols(0).Width = 1.7
        t1.Cols(1).Width = 3      'Description           
        t1.Cols(2).Width = 1.4
        t1.Cols(3).Width = 1.5
        t1.Cols(4).Width = 1      'UNIT COST
        t1.Cols(5).Width = 1
        t1.Cols(6).Width = 1
        '
        t1.Cols(4).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        t1.Cols(5).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        t1.Cols(6).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        '
        '
        t1RowCnt = 1
        '
        Dim bCheckOK As Boolean
        Dim bFound As Boolean = True
        Dim PFirst As Boolean = False
        Dim LRecCount As Long = 0
        Dim AllRecCount As Long = 0
        Dim TotalAmt As Double = 0.0
        Dim Multi As Double = 0.0
        Dim GTotal As Double = 0.0
        Dim sPCatCode As String = ""
        Dim LastCat As String = ""
        ' An empty code selects every category. A non-empty code is padded to 20 like the
        ' validated code and used to position the parts table on that category. If Find fails,
        ' bFound is False, the loop is skipped and only a TOTAL row with 0 items is printed.
        sPCatCode = txtCatCode.Text.ToString().Trim()
        '
        lblMsg.Visible = True
        lblMsg.Text = "Processing Inventory..."
        lblMsg.Refresh()
        SysVar.TPartsTable.ActiveIndex = "PARTS_CATCODE"
        SysVar.TPartsTable.First()
        '
        If sPCatCode.ToString().Length > 0 Then
            sPCatCode = SysFunc.FillInSpace(sPCatCode.ToString(), 20)
            bFound = SysVar.TPartsTable.Find("CATCODE:" & SysFunc.PrepareStr(sPCatCode.ToString()), "PARTS_CATCODE", True, False)
        End If

        ' Each pass handles one category. The inner loop reads records while CatCode stays the
        ' same. This relies on the PARTS_CATCODE index set above to keep each category's parts
        ' next to each other.
        Do While bFound And Not SysVar.TPartsTable.EndOfTable()
            ' PFirst marks a new category so its heading row is written just before its first part
            ' that passes the filter. If no part in a category passes, that category gets no
            ' heading but still gets a subtotal row showing 0 items and $0.00.
            If Not (LastCat.ToString().Trim() = DBFOpen.GetStrData(SysVar.TPartsTable, "CatCode").ToString().Trim()) Then
                LastCat = DBFOpen.GetStrData(SysVar.TPartsTable, "CatCode").ToString().Trim()
                PFirst = True
            End If
            LRecCount = 0
            TotalAmt = 0.0

            Do While DBFOpen.GetStrData(SysVar.TPartsTable, "CatCode").ToString().Trim() = LastCat.ToString().Trim() And Not SysVar.TPartsTable.EndOfTable
                bCheckOK = False
                ' With ChkActive checked, only records whose ACTIVE field is True are listed;
                ' unchecked lists every record.
                If ChkActive.Checked = True Then
                    If DBFOpen.GetBooleanData(SysVar.TPartsTable, "ACTIVE") = True Then
                        bCheckOK = True
                    End If
                Else
                    bCheckOK = True
                End If
                '
                If bCheckOK = True Then
                    If PFirst = True Then
                        PFirst = False
                        lblMsg.Text = "Processing Part Category Code: " & LastCat.ToString().Trim()
                        lblMsg.Refresh()
                        t1.Cells(t1RowCnt, 0).SpanCols = 7
                        cGroup = ""
                        cGroup = SysFunc.GetCatNameDesc(LastCat.ToString()).ToString().Trim() & "  " & LastCat.ToString().Trim()
                        t1.Cells(t1RowCnt, 0).Text = cGroup.ToString()
                        t1.Cells(t1RowCnt, 0).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
                        t1.Rows(t1RowCnt).Style.BackColor = Color.FromArgb(225, 225, 225)
                        t1RowCnt = t1RowCnt + 1
                    End If
                    LRecCount = LRecCount + 1
                    lblMsg.Text = "Processing Part #: " & DBFOpen.GetStrData(SysVar.TPartsTable, "PartNo").ToString().Trim()
                    lblMsg.Refresh()
                    t1.Cells(t1RowCnt, 0).Text = DBFOpen.GetStrData(SysVar.TPartsTable, "PartNo").ToString().Trim()
                    t1.Cells(t1RowCnt, 1).Text = DBFOpen.GetStrData(SysVar.TPartsTable, "Descript").ToString().Trim
                    t1.Cells(t1RowCnt, 2).Text = DBFOpen.GetStrData(SysVar.TPartsTable, "BarCode").ToString().Trim
                    t1.Cells(t1RowCnt, 3).Text = DBFOpen.GetStrData(SysVar.TPartsTable, "FactPartNo").ToString().Trim
                    t1.Cells(t1RowCnt, 4).Text = Format(DBFOpen.GetDoubleData(SysVar.TPartsTable, "Price"), "$###,###,##0.00")
                    t1.Cells(t1RowCnt, 5).Text = Format(DBFOpen.GetInt64Data(SysVar.TPartsTable, "Qty"), "###,###,##0")
                    ' Line value is price times quantity; for example, price 2.50 and quantity 4
                    ' give 10.00, which is added to the category's TotalAmt. Detail values carry
                    ' no dollar sign, while subtotals and the grand total do.
                    Multi = DBFOpen.GetDoubleData(SysVar.TPartsTable, "Price") * DBFOpen.GetInt64Data(SysVar.TPartsTable, "Qty")
                    t1.Cells(t1RowCnt, 6).Text = Format(Multi, "###,###,##0.00")
                    t1.Rows(t1RowCnt).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Regular)
                    TotalAmt = TotalAmt + Multi
                    t1RowCnt = t1RowCnt + 1
                End If
                SysVar.TPartsTable.Next()
            Loop
            ' Category figures are added to the running grand totals, then a bold subtotal row is
            ' written. After it comes an empty shaded row that separates groups, which is why
            ' t1RowCnt moves forward twice.
            AllRecCount = AllRecCount + LRecCount
            GTotal = GTotal + TotalAmt
            t1.Cells(t1RowCnt, 0).Text = LastCat.ToString().Trim()
            t1.Cells(t1RowCnt, 1).Text = "Inventory Items: " & Format(LRecCount, "###,###,##0")
            t1.Cells(t1RowCnt, 6).Text = Format(TotalAmt, "$###,###,##0.00")
            t1.Rows(t1RowCnt).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
            t1RowCnt = t1RowCnt + 1
            t1.Rows(t1RowCnt).Style.BackColor = Color.FromArgb(225, 225, 225)
            t1RowCnt = t1RowCnt + 1
            '
            If sPCatCode.ToString().Length > 0 Then
                Exit Do
            End If
        Loop

        ' The grand total goes in the row after the last separator and sums only the parts that
        ' passed the filter.
        t1.Cells(t1RowCnt, 0).Text = " TOTAL:"
        t1.Cells(t1RowCnt, 1).Text = "Total Inventory Items: " & Format(AllRecCount, "###,###,##0")
        t1.Cells(t1RowCnt, 6).Text = Format(GTotal, "$###,###,##0.00")
        t1.Rows(t1RowCnt).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        t1.Rows(t1RowCnt).Style.BackColor = Color.FromArgb(225, 225, 225)
        '
        '
        t1.CellStyle.FontSize = 9
        t1.CellStyle.Padding.All = "1mm"
        'MAIN GRID ONLY
        t1.Style.Borders.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        t1.Style.GridLines.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        t1.Style.GridLines.Horz = New C1.C1Preview.LineDef("1pt", Color.Black)
        t1.Style.GridLines.Vert = New C1.C1Preview.LineDef("1pt", Color.Black)

        '
        Pdoc.Body.Children.Add(t1)
        t1 = Nothing
        tbl = Nothing
        '
        t1RowCnt = 0
        bCheckOK = False
        LRecCount = 0
        cGroup = Nothing
        PFirst = False
        AllRecCount = 0
        TotalAmt = 0.0
        Multi = 0.0
        GTotal = 0.0
        sPCatCode = Nothing
        LastCat = Nothing
        ' The progress label, shown and updated on each part while reading, is hidden once the
        ' report is built.
        lblMsg.Visible = False
        '
    End Sub

End Class
