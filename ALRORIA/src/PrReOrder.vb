''' <summary>
''' Builds and shows a landscape "Parts Re-Order List" report, optionally limited to up to five
''' vendor codes typed into the form's vendor boxes. Each box validates its code against
''' TVendorTable and rejects a code already used in another box, and F5 or a double click opens the
''' LookVend browser for it. The Preview and Print buttons both call PrintPartReOrd to fill the
''' shared Pdoc, then Generate it, hand it to PreviewNew and Clear it. PrintPartReOrd walks
''' TPartsTable, keeps parts at or below their re-order quantity, and reads their TInAdjTable
''' records to pick the vendor and cost lines shown.
''' </summary>
Public Class PrReOrder

    ''' <summary>
    ''' Opens the vendor browser for box nW (1 to 5), seeded with that box's trimmed text; any other
    ''' nW gives an empty search and writes to no box.
    ''' </summary>
    Private Sub LookVendor(ByVal nW As Integer)
        Dim lookVenInterface As LookVend
        Dim cVendFind As String = ""

        If nW = 1 Then cVendFind = txtVendor1.Text.ToString.Trim()
        If nW = 2 Then cVendFind = txtVendor2.Text.ToString.Trim()
        If nW = 3 Then cVendFind = txtVendor3.Text.ToString.Trim()
        If nW = 4 Then cVendFind = txtVendor4.Text.ToString.Trim()
        If nW = 5 Then cVendFind = txtVendor5.Text.ToString.Trim()

        ' iStrData is reset before the dialog opens, and the chosen code is read back from it only
        ' when the dialog returns OK; on Cancel the box keeps its text.
        iStrData = " "
        lookVenInterface = New LookVend(cVendFind.ToString)

        If lookVenInterface.ShowDialog = Windows.Forms.DialogResult.OK Then
            If nW = 1 Then txtVendor1.Text = iStrData.ToString
            If nW = 2 Then txtVendor2.Text = iStrData.ToString
            If nW = 3 Then txtVendor3.Text = iStrData.ToString
            If nW = 4 Then txtVendor4.Text = iStrData.ToString
            If nW = 5 Then txtVendor5.Text = iStrData.ToString
        End If
        lookVenInterface.Dispose()
        cVendFind = Nothing

    End Sub

    ''' <summary>
    ''' Pdoc is shared by every preview and print run, so it is released only here, when the form
    ''' closes.
    ''' </summary>
    Private Sub PrReOrder_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Pdoc.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Enter is marked handled and replaced by Tab, so pressing Enter moves focus to the next
    ''' control.
    ''' </summary>
    Private Sub PrReOrder_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub PrReOrder_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(Me.btnExit, "Close and Exit Print Parts Re-Order List")
        ToolTip.SetToolTip(Me.btnPrint, "Print Parts Re-Order List directly to Printer")
        ToolTip.SetToolTip(Me.btnPreview, "Preview Parts Re-Order List")

        ToolTip.SetToolTip(Me.txtVendor1, "Enter Vendor Code. Press F5 or Double Click to Browse Vendor Code Table")
        ToolTip.SetToolTip(Me.txtVendor2, "Enter Vendor Code. Press F5 or Double Click to Browse Vendor Code Table")
        ToolTip.SetToolTip(Me.txtVendor3, "Enter Vendor Code. Press F5 or Double Click to Browse Vendor Code Table")
        ToolTip.SetToolTip(Me.txtVendor4, "Enter Vendor Code. Press F5 or Double Click to Browse Vendor Code Table")
        ToolTip.SetToolTip(Me.txtVendor5, "Enter Vendor Code. Press F5 or Double Click to Browse Vendor Code Table")

        txtVendor1.Text = ""
        txtVendor2.Text = ""
        txtVendor3.Text = ""
        txtVendor4.Text = ""
        txtVendor5.Text = ""

        ' Upper casing keeps typed codes consistent with the ToUpper in the Validating handlers
        ' and with the plain string compare in CheckVendorCode.
        txtVendor1.CharacterCasing = CharacterCasing.Upper
        txtVendor2.CharacterCasing = CharacterCasing.Upper
        txtVendor3.CharacterCasing = CharacterCasing.Upper
        txtVendor4.CharacterCasing = CharacterCasing.Upper
        txtVendor5.CharacterCasing = CharacterCasing.Upper

        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Close()
    End Sub

    ''' <summary>
    ''' Shows the report in a modal preview (PreviewNew with False); the buttons stay disabled until
    ''' the dialog closes.
    ''' </summary>
    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Dim PrvDialog As PreviewNew
        Cursor.Current = Cursors.WaitCursor

        ' Disabling all three buttons stops a second run from starting on the same Pdoc while this
        ' one is being built.
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False

        Call PrintPartReOrd()
        Pdoc.Generate()

        PrvDialog = New PreviewNew(Pdoc, "Parts Re-Order List", False)
        PrvDialog.ShowDialog(Me)
        PrvDialog.Dispose()

        ' PrintPartReOrd adds a new table to Pdoc.Body on each call, so Clear is needed or the
        ' next run would show this run's table as well.
        Pdoc.Clear()
        GC.Collect()

        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Builds the same document as Preview but passes True to PreviewNew and opens it with Show,
    ''' not ShowDialog.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim PrvDialog As PreviewNew
        Cursor.Current = Cursors.WaitCursor

        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False

        Cursor.Current = Cursors.WaitCursor
        Call PrintPartReOrd()
        Pdoc.Generate()

        PrvDialog = New PreviewNew(Pdoc, "Parts Re-Order List", True)
        PrvDialog.Show(Me)
        PrvDialog.Dispose()
        Pdoc.Clear()
        GC.Collect()

        Me.Focus()
        Cursor.Current = Cursors.Default

        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True
    End Sub

    ''' <summary>
    ''' Fills Pdoc with a page header (company, date, title, page counter) and one table row per
    ''' qualifying part, plus extra cost/vendor rows when vendor filters are set. The caller must
    ''' call Pdoc.Generate afterwards.
    ''' </summary>
    Private Sub PrintPartReOrd()
        Dim cPartLo As String = ""
        Dim cVendObj As String
        Dim nRow As Integer
        Dim iSlot, iCnt, iBox As Integer
        Dim lOkFound, lFirst, lVendok As Boolean
        Dim cVendArr(,) As String
        Dim cFindVendor(5) As String

        Dim colCell As New C1.C1Preview.RenderTable(Pdoc)
        Dim tblCell As New C1.C1Preview.RenderTable(Pdoc)

        Pdoc.PageLayout.PageSettings.Landscape = True
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"

        Pdoc.Style.FontName = "Times New Roman"

        ' Moves to the first record of TSysValueTable so the Company field read below comes from
        ' that record.
        TSysValueTable.First()

        Pdoc.PageLayout.PageHeader = colCell
        colCell.Cols(0).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        colCell.Cols(1).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        colCell.Cols(2).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto

        colCell.Style.Spacing.Bottom = "2mm"
        colCell.Cols(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Left
        colCell.Cols(1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        colCell.Cols(2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right

        colCell.Cells(0, 0).SpanCols = 3
        colCell.Cells(0, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        colCell.Cells(0, 0).Text = GetStrData(TSysValueTable, "Company").ToString.Trim
        colCell.Cells(0, 0).Style.FontSize = 12
        colCell.Cells(0, 0).Style.FontBold = True
        colCell.Cells(0, 0).Style.FontUnderline = True

        colCell.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        colCell.Cells(1, 0).Style.FontSize = 10
        colCell.Cells(1, 0).Style.FontBold = True

        colCell.Cells(1, 1).Text = "Parts Re-Order List"
        colCell.Cells(1, 1).Style.FontSize = 10
        colCell.Cells(1, 1).Style.FontBold = True

        ' [PageNo] and [PageCount] are C1 preview tags, filled in with real numbers when the
        ' document is generated.
        colCell.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        colCell.Cells(1, 2).Style.FontSize = 10
        colCell.Cells(1, 2).Style.FontBold = True

        nRow = 0
        ' Marks row 0 as a repeating header, so the column titles print again on each page.
        tblCell.RowGroups(0, 1).PageHeader = True
        tblCell.Cells(0, 0).Text = "PART CODE"
        tblCell.Cells(0, 1).Text = "DESCRIPTION"
        tblCell.Cells(0, 2).Text = "FACTORY PART #"
        tblCell.Cells(0, 3).Text = "COST"
        tblCell.Cells(0, 4).Text = "UNIT"
        tblCell.Cells(0, 5).Text = "QTY IN STOCK"
        tblCell.Cells(0, 6).Text = "LAST VENDOR"

        tblCell.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        tblCell.Rows(0).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
        tblCell.Rows(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        tblCell.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)

        tblCell.Cols(0).Width = 1.7
        tblCell.Cols(1).Width = 3
        tblCell.Cols(2).Width = 1.7
        tblCell.Cols(3).Width = 0.9
        tblCell.Cols(4).Width = 0.5
        tblCell.Cols(5).Width = 1.1
        tblCell.Cols(6).Width = 1.7
        tblCell.Cols(3).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        tblCell.Cols(5).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right

        ' Rows 1 to 5 are used (row 0 is unused): column 1 holds a vendor code and column 2 its
        ' cost as text from Str. Both are reset for each qualifying part.
        ReDim cVendArr(5, 2)
        nRow = 1
        iCnt = 0
        lOkFound = False
        lFirst = True
        lVendok = True
        cVendObj = ""
        iSlot = 0
        iBox = 0

        cFindVendor(1) = txtVendor1.Text.ToString.Trim
        cFindVendor(2) = txtVendor2.Text.ToString.Trim
        cFindVendor(3) = txtVendor3.Text.ToString.Trim
        cFindVendor(4) = txtVendor4.Text.ToString.Trim
        cFindVendor(5) = txtVendor5.Text.ToString.Trim

        ' lVendok stays True only when all five boxes are blank, which means no vendor filter; one
        ' non-blank box switches to filtered mode.
        iCnt = 1
        While iCnt <= 5
            If cFindVendor(iCnt).ToString.Trim.Length > 0 Then
                lVendok = False
            End If
            iCnt = iCnt + 1
        End While

        lblMsg.Visible = True
        lblMsg.Text = "Processing Inventory Re-Order List..."
        lblMsg.Refresh()

        ' Parts are read in PARTS_PARTNO index order, which sets the order of rows in the table.
        TPartsTable.ActiveIndex = "PARTS_PARTNO"
        TPartsTable.First()

        While Not TPartsTable.EndOfTable
            lOkFound = False

            ' A part qualifies only if its ReOrder flag is set and ReOrdQty is at least Qty. For
            ' example, ReOrdQty 10 passes with Qty 10 and fails with Qty 11.
            If GetBooleanData(TPartsTable, "ReOrder") = True Then
                If GetInt64Data(TPartsTable, "ReOrdQty") >= GetInt64Data(TPartsTable, "Qty") Then
                    lOkFound = True
                End If
            End If
            If lOkFound Then
                iCnt = 1
                While iCnt <= 5
                    cVendArr(iCnt, 1) = ""
                    cVendArr(iCnt, 2) = ""
                    iCnt = iCnt + 1
                End While

                ' Reset for each qualifying part. From here on, lOkFound means an adjustment
                ' record qualified, not the stock test. iSlot restarts at slot 1.
                lOkFound = False
                iSlot = 1
                cPartLo = GetStrData(TPartsTable, "PartNo").ToString

                TInAdjTable.ActiveIndex = "INADJ_PARTDV"
                ' Positions TInAdjTable at the part's first adjustment record. A part with no
                ' adjustment records leaves lOkFound False and is not printed in either mode.
                If TInAdjTable.Find("PARTNO:" & PrepareStr(cPartLo.ToString), "INADJ_PARTDV", True, False) Then
                    ' Reads adjustment records until the part number changes or the table ends.
                    While cPartLo.ToString.Trim = GetStrData(TInAdjTable, "PartNo").ToString.Trim And Not TInAdjTable.EndOfTable
                        cVendObj = GetStrData(TInAdjTable, "Vendor").ToString.Trim

                        ' Filtered mode: a record counts only if its non-blank vendor equals one
                        ' of the five boxes, and only matching records set lOkFound.
                        If lVendok = False Then
                            iCnt = 1
                            While iCnt <= 5
                                If cVendObj.ToString.Trim.Length > 0 AndAlso cVendObj.ToString.Trim = cFindVendor(iCnt).ToString.Trim Then
                                    lFirst = True
                                    iBox = 1
                                    While iBox <= 5
                                        ' If this vendor already has a slot, that slot is cleared
                                        ' and reused, so its latest cost replaces the earlier one.
                                        ' Tracing vendors A, B, A: A goes to slot 1 and B to slot
                                        ' 2, then A rewrites slot 1 and iSlot becomes 2.
                                        If cVendArr(iBox, 1).ToString.Trim = cVendObj.ToString.Trim Then
                                            cVendArr(iBox, 1) = ""
                                            cVendArr(iBox, 2) = ""
                                            iSlot = iBox
                                            Exit While
                                        End If
                                        iBox = iBox + 1
                                    End While
                                    ' lFirst is always True at this point, so each matching record
                                    ' is stored. Exit While then leaves the filter-box loop, so a
                                    ' record is stored at most once.
                                    If lFirst = True Then
                                        lOkFound = True
                                        cVendArr(iSlot, 1) = cVendObj.ToString
                                        cVendArr(iSlot, 2) = Str(GetDoubleData(TInAdjTable, "Cost"))
                                        iSlot = iSlot + 1
                                        ' Slots rotate, so a sixth new vendor overwrites slot 1.
                                        If iSlot > 5 Then
                                            iSlot = 1
                                        End If
                                        Exit While
                                    End If
                                End If
                                iCnt = iCnt + 1
                            End While
                        Else
                            ' Unfiltered mode: any adjustment record qualifies the part, even one
                            ' with a blank vendor.
                            lOkFound = True
                            iCnt = 1
                            While iCnt <= 5
                                ' The test does not depend on iCnt. A non-blank vendor is stored
                                ' on the first pass and the loop exits, while a blank vendor runs
                                ' five empty passes and adds no slot.
                                If cVendObj.ToString.Trim.Length > 0 Then
                                    lFirst = True
                                    iBox = 1
                                    While iBox <= 5
                                        If cVendArr(iBox, 1).ToString.Trim = cVendObj.ToString.Trim Then
                                            cVendArr(iBox, 1) = ""
                                            cVendArr(iBox, 2) = ""
                                            iSlot = iBox
                                            Exit While
                                        End If
                                        iBox = iBox + 1
                                    End While
                                    If lFirst = True Then
                                        cVendArr(iSlot, 1) = cVendObj.ToString
                                        cVendArr(iSlot, 2) = Str(GetDoubleData(TInAdjTable, "Cost"))
                                        iSlot = iSlot + 1
                                        If iSlot > 5 Then
                                            iSlot = 1
                                        End If
                                        Exit While
                                    End If
                                End If
                                iCnt = iCnt + 1
                            End While
                        End If

                        TInAdjTable.Next()
                    End While
                End If

                ' The main row always takes cost and vendor from slot 1. If slot 1 is blank, for
                ' example when every record had a blank vendor, the row shows $0.00 and no vendor.
                If lOkFound = True Then
                    tblCell.Cells(nRow, 0).Text = GetStrData(TPartsTable, "PartNo").ToString.Trim
                    tblCell.Cells(nRow, 1).Text = GetStrData(TPartsTable, "Descript").ToString.Trim
                    tblCell.Cells(nRow, 2).Text = GetStrData(TPartsTable, "FactPartNo").ToString.Trim
                    ' Str and Val both use a period as the decimal point, so the cost survives the
                    ' text round trip in any culture. For example, 1234.5 prints as "$1,234.50".
                    tblCell.Cells(nRow, 3).Text = Format(Val(cVendArr(1, 2)), "$###,###,##0.00")
                    tblCell.Cells(nRow, 4).Text = GetStrData(TPartsTable, "Unit").ToString.Trim
                    tblCell.Cells(nRow, 5).Text = Format(GetInt64Data(TPartsTable, "Qty"), "###,###,##0")
                    tblCell.Cells(nRow, 6).Text = cVendArr(1, 1).ToString.Trim

                    tblCell.Rows(nRow).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Regular)
                    nRow = nRow + 1

                    ' Extra rows are added only in filtered mode: each non-blank slot from 2 to 5
                    ' adds a row with only the COST and LAST VENDOR cells filled.
                    If lVendok = False Then
                        iCnt = 2
                        While iCnt <= 5
                            If cVendArr(iCnt, 1).ToString.Trim.Length > 0 Then

                                tblCell.Cells(nRow, 3).Text = Format(Val(cVendArr(iCnt, 2)), "$###,###,##0.00")
                                tblCell.Cells(nRow, 6).Text = cVendArr(iCnt, 1).ToString.Trim
                                tblCell.Rows(nRow).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Regular)
                                nRow = nRow + 1
                            End If
                            iCnt = iCnt + 1
                        End While
                    End If
                End If
            End If

            TPartsTable.Next()
        End While

        ' These styles are applied after all rows exist, so they cover every row added in the
        ' loop.
        tblCell.CellStyle.FontSize = 9
        tblCell.CellStyle.Padding.All = "1mm"
        tblCell.Style.Borders.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        tblCell.Style.GridLines.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        tblCell.Style.GridLines.Horz = New C1.C1Preview.LineDef("1pt", Color.Black)
        tblCell.Style.GridLines.Vert = New C1.C1Preview.LineDef("1pt", Color.Black)

        ' The table is appended to the body rather than replacing it, which is why the callers
        ' Clear Pdoc after each run.
        Pdoc.Body.Children.Add(tblCell)

        tblCell = Nothing
        colCell = Nothing
        nRow = Nothing
        lOkFound = Nothing
        cPartLo = Nothing
        lVendok = Nothing
        cVendArr = Nothing
        cFindVendor = Nothing
        cVendObj = Nothing
        iCnt = Nothing
        iSlot = Nothing
        iBox = Nothing
        ' Hides the progress message that was shown before the parts loop started.
        lblMsg.Visible = False
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Double click and F5 on each vendor box both open the browser for that box's number.
    ''' </summary>
    Private Sub txtVendor1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVendor1.DoubleClick
        Call LookVendor(1)
    End Sub

    Private Sub txtVendor1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVendor1.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            Call LookVendor(1)
        End If
    End Sub

    ''' <summary>
    ''' Clears the name label, then checks a non-blank code. A valid code shows the vendor name; a
    ''' duplicate or unknown code empties the box. e.Cancel is never set, so focus can still leave
    ''' the box.
    ''' </summary>
    Private Sub txtVendor1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtVendor1.Validating
        Dim cFindVendor As String = txtVendor1.Text.ToString.Trim.ToUpper

        lblVendor1.ResetText()
        If cFindVendor.ToString.Length > 0 Then
            cFindVendor = CheckVendorCode(1, cFindVendor.ToString)
            If cFindVendor.ToString.Trim.Length > 0 Then
                lblVendor1.Text = cFindVendor.ToString.Trim
            Else
                txtVendor1.Clear()
            End If
        End If
        cFindVendor = Nothing
    End Sub

    Private Sub txtVendor2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVendor2.DoubleClick
        Call LookVendor(2)
    End Sub

    Private Sub txtVendor2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVendor2.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            Call LookVendor(2)
        End If
    End Sub

    ''' <summary>
    ''' Same check as box 1, applied to box 2 and its label.
    ''' </summary>
    Private Sub txtVendor2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtVendor2.Validating
        Dim cFindVendor As String = txtVendor2.Text.ToString.Trim.ToUpper

        lblVendor2.ResetText()
        If cFindVendor.ToString.Length > 0 Then
            cFindVendor = CheckVendorCode(2, cFindVendor.ToString)
            If cFindVendor.ToString.Trim.Length > 0 Then
                lblVendor2.Text = cFindVendor.ToString.Trim
            Else
                txtVendor2.Clear()
            End If
        End If
        cFindVendor = Nothing
    End Sub

    Private Sub txtVendor3_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVendor3.DoubleClick
        Call LookVendor(3)
    End Sub

    Private Sub txtVendor3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVendor3.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            Call LookVendor(3)
        End If
    End Sub

    ''' <summary>
    ''' Same check as box 1, applied to box 3 and its label.
    ''' </summary>
    Private Sub txtVendor3_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtVendor3.Validating
        Dim cFindVendor As String = txtVendor3.Text.ToString.Trim.ToUpper

        lblVendor3.ResetText()
        If cFindVendor.ToString.Length > 0 Then
            cFindVendor = CheckVendorCode(3, cFindVendor.ToString)
            If cFindVendor.ToString.Trim.Length > 0 Then
                lblVendor3.Text = cFindVendor.ToString.Trim
            Else
                txtVendor3.Clear()
            End If
        End If
        cFindVendor = Nothing
    End Sub

    Private Sub txtVendor4_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVendor4.DoubleClick
        Call LookVendor(4)
    End Sub

    Private Sub txtVendor4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVendor4.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            Call LookVendor(4)
        End If
    End Sub

    ''' <summary>
    ''' Same check as box 1, applied to box 4 and its label.
    ''' </summary>
    Private Sub txtVendor4_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtVendor4.Validating
        Dim cFindVendor As String = txtVendor4.Text.ToString.Trim.ToUpper

        lblVendor4.ResetText()
        If cFindVendor.ToString.Length > 0 Then
            cFindVendor = CheckVendorCode(4, cFindVendor.ToString)
            If cFindVendor.ToString.Trim.Length > 0 Then
                lblVendor4.Text = cFindVendor.ToString.Trim
            Else
                txtVendor4.Clear()
            End If
        End If
        cFindVendor = Nothing
    End Sub

    Private Sub txtVendor5_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVendor5.DoubleClick
        Call LookVendor(5)
    End Sub

    Private Sub txtVendor5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVendor5.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            Call LookVendor(5)
        End If
    End Sub

    ''' <summary>
    ''' Same check as box 1, applied to box 5 and its label.
    ''' </summary>
    Private Sub txtVendor5_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtVendor5.Validating
        Dim cFindVendor As String = txtVendor5.Text.ToString.Trim.ToUpper

        lblVendor5.ResetText()
        If cFindVendor.ToString.Length > 0 Then
            cFindVendor = CheckVendorCode(5, cFindVendor.ToString)
            If cFindVendor.ToString.Trim.Length > 0 Then
                lblVendor5.Text = cFindVendor.ToString.Trim
            Else
                txtVendor5.Clear()
            End If
        End If
        cFindVendor = Nothing
    End Sub

    ''' <summary>
    ''' Returns the vendor's Name, or an empty string when cVend is already in another box or is not
    ''' in TVendorTable; each failure also shows a message box. Callers treat the empty result as
    ''' rejection.
    ''' </summary>
    Private Function CheckVendorCode(ByVal nW As Integer, ByVal cVend As String) As String
        Dim i As Integer
        Dim cFindVendor() As String
        Dim cName As String = ""
        Dim lOk As Boolean = True

        ReDim cFindVendor(5)

        cFindVendor(1) = txtVendor1.Text.ToString.Trim
        cFindVendor(2) = txtVendor2.Text.ToString.Trim
        cFindVendor(3) = txtVendor3.Text.ToString.Trim
        cFindVendor(4) = txtVendor4.Text.ToString.Trim
        cFindVendor(5) = txtVendor5.Text.ToString.Trim

        i = 1
        While i <= 5
            ' Box nW is skipped so a code is not reported as a duplicate of itself. For example,
            ' "ACME" in box 1 and then "ACME" in box 2 sets lOk False.
            If i <> nW Then
                If cFindVendor(i).ToString.Trim = cVend.ToString.Trim Then
                    lOk = False
                End If
            End If
            i = i + 1
        End While

        If lOk = False Then
            MsgBox("Error in Vendor Selection - Duplicate Vendor", MsgBoxStyle.Critical, "Vendor Verification")
        Else
            ' Codes shorter than 20 characters are passed through FillInSpace with 20 before the
            ' lookup on the VENDOR_VENDOR index.
            If cVend.ToString.Length < 20 Then
                cVend = FillInSpace(cVend.ToString, 20)
            End If
            If TVendorTable.Find("VENDOR:" & PrepareStr(cVend.ToString), "VENDOR_VENDOR", False, False) = False Then
                MsgBox("Vendor Code NOT on file!", MsgBoxStyle.Critical, "Vendor Code Validation")
            Else
                cName = GetStrData(TVendorTable, "Name").ToString.Trim
            End If
        End If

        i = Nothing
        cFindVendor = Nothing
        lOk = Nothing
        ' cName is still empty unless the Find succeeded, so the duplicate and not-found paths
        ' both return an empty string.
        CheckVendorCode = cName.ToString
    End Function
End Class
