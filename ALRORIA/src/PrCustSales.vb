' Builds and shows a landscape report of outstanding invoices, grouped by customer, on a
' ComponentOne print document held by the form (Pdoc). The user can limit the report to one
' customer and, after that customer is validated, to one unit number. The Preview and Print
' handlers both call PrintOutList to fill Pdoc, generate it, hand it to a PreviewNew window, and
' then clear it so the next run starts empty. PrintOutList queries the INVOICE table for candidate
' rows, re-reads each invoice record to filter and print it, and keeps per-customer and grand
' running totals.
Imports C1.C1Preview
Imports C1.C1Preview.Style
Imports System
Imports System.IO
Imports VistaDB.Provider
Imports System.Drawing.Color


Public Class PrCustSales

    ''' <summary>
    ''' Opens the customer browser seeded with the current code. SysVar.iStrData is state shared
    ''' with other forms: it is reset to a single space first and read back only when the browser
    ''' returns OK, so Cancel leaves the box unchanged.
    ''' </summary>
    Private Sub LookCustomer()
        SysVar.iStrData = " "
        Dim iBrowseFrm As New LookCust(txtCust_Code.Text.ToString, "CUSTID")
        If iBrowseFrm.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            txtCust_Code.Text = SysVar.iStrData.ToString
        End If
        iBrowseFrm.Dispose()
    End Sub

    ''' <summary>
    ''' Pdoc lives for the whole form, so it is disposed only here, after the last preview or print.
    ''' </summary>
    Private Sub PrCustSales_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Pdoc.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Turns Enter into Tab so the user can step through the fields with Enter, and marks the key
    ''' as handled so Enter does nothing else.
    ''' </summary>
    Private Sub PrCustSales_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    ''' <summary>
    ''' Resets the form each time it opens. The unit number box stays disabled until
    ''' txtCust_Code_Validating accepts a customer. Page breaks default to on, and bad-debt invoices
    ''' are excluded by default.
    ''' </summary>
    Private Sub PrCustSales_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(btnExit, "Close and Exit Print Outstanding Invoice List by Customer")
        ToolTip.SetToolTip(btnPrint, "Print Outstanding Invoice List by Customer directly to Printer")
        ToolTip.SetToolTip(btnPreview, "Preview Outstanding Invoice List by Customer")
        ToolTip.SetToolTip(ChkBadDebt, "Check - to include invoices marked as bad debt")
        ToolTip.SetToolTip(ChkPageBreak, "Check - Insert blank lines for comments after each customers outstanding Invoice list")
        ToolTip.SetToolTip(txtCust_Code, "Enter Customer Code - Press F5 or Double Click to Search / Browse Customer list")
        ToolTip.SetToolTip(txtUnitNo, "Enter Customer Unit Number to print for.")

        txtCust_Code.Clear()
        txtUnitNo.Clear()
        txtCust_Code.CharacterCasing = CharacterCasing.Upper
        txtUnitNo.CharacterCasing = CharacterCasing.Upper
        txtUnitNo.Enabled = False
        ChkBadDebt.Checked = False
        ChkPageBreak.Checked = True
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Disables the buttons and the customer box while the report is built so a second click cannot
    ''' start another build on the same Pdoc. The preview is modal, so Pdoc.Clear runs only after
    ''' the window closes, and the next build then starts from an empty document.
    ''' </summary>
    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Dim iPrvFrm As PreviewNew
        Cursor.Current = Cursors.WaitCursor
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False
        txtCust_Code.Enabled = False

        Call PrintOutList()

        Pdoc.Generate()
        iPrvFrm = New PreviewNew(Pdoc, "Print Outstanding Invoice List by Customer", False)
        iPrvFrm.ShowDialog(Me)
        iPrvFrm.Dispose()
        Pdoc.Clear()
        GC.Collect()
        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True
        txtCust_Code.Enabled = True
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Uses the same build sequence as Preview, but passes True as PreviewNew's third argument and
    ''' opens the window with Show instead of ShowDialog. Pdoc is still cleared afterwards, and the
    ''' controls are enabled again.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim iPrvFrm As PreviewNew
        Cursor.Current = Cursors.WaitCursor
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False
        txtCust_Code.Enabled = False


        Cursor.Current = Cursors.WaitCursor
        Call PrintOutList()
        Pdoc.Generate()
        iPrvFrm = New PreviewNew(Pdoc, "Print Outstanding Invoice List by Customer", True)
        iPrvFrm.Show(Me)
        iPrvFrm.Dispose()
        Pdoc.Clear()
        GC.Collect()
        Me.Focus()
        Cursor.Current = Cursors.Default
        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True
        txtCust_Code.Enabled = True
    End Sub
    Private Sub txtCust_Code_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCust_Code.DoubleClick
        Call LookCustomer()
    End Sub
    Private Sub txtCust_Code_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCust_Code.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            Call LookCustomer()
        End If
    End Sub
    ''' <summary>
    ''' Checks a typed customer code against the customer index. An empty code is accepted and
    ''' simply disables the unit filter. A code that is not found clears the box and sets e.Cancel,
    ''' which keeps focus in the field until a valid code or an empty one is entered.
    ''' </summary>
    Private Sub txtCust_Code_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCust_Code.Validating
        Dim iCustId As String = txtCust_Code.Text.ToString.ToUpper.Trim
        lblCustName.ResetText()
        If iCustId.ToString.Length > 0 Then
            ' Codes shorter than 20 characters go through FillInSpace with width 20 before the
            ' lookup. PrintOutList builds its query parameter the same way, so the value validated
            ' here is the value used in the query.
            If iCustId.ToString.Length < 20 Then
                iCustId = FillInSpace(iCustId.ToString, 20)
            End If
            If TCustomerTable.Find("CUST_ID:" & PrepareStr(iCustId.ToString), "CUSTOMER_CUSTID", False, False) = True Then
                lblCustName.Text = GetStrData(TCustomerTable, "Company").ToString.Trim
                ' Enables the unit box only for a known customer and clears any unit left over
                ' from a previous customer.
                txtUnitNo.Enabled = True
                txtUnitNo.Clear()
            Else
                MsgBox("Customer Code NOT on File.", vbOKOnly + vbCritical, "Customer Code Validation")
                txtCust_Code.Clear()
                txtUnitNo.Enabled = False
                txtUnitNo.Clear()
                e.Cancel = True
            End If
        Else
            txtUnitNo.Enabled = False
            txtUnitNo.Clear()
        End If
        iCustId = Nothing
    End Sub
    ''' <summary>
    ''' Fills Pdoc with a repeating page header and one body table, without generating the document.
    ''' Callers must Generate and Clear it. Table rows are addressed by iRow, which only ever
    ''' increases. Each printed invoice adds one row. Each customer change adds a blank spanning
    ''' row, a totals row, a shaded gap row, an optional block of five blanks, and a shaded header
    ''' row for the next customer.
    ''' </summary>
    Private Sub PrintOutList()
        Dim iRow As Integer = 0
        Dim iCompany As String = ""
        Dim iCustID As String = ""
        Dim iOldCustId As String = ""
        Dim iUnitNo As String = ""
        Dim iTotFlds(10) As Double
        Dim iGrandTot(10) As Double

        ' An empty customer code means all customers. In that mode, grand totals print and
        ' optional page breaks are allowed. When a code is given, it is set to width 20 to match
        ' the validation step.
        iCustID = txtCust_Code.Text.ToString.Trim
        If iCustID.ToString.Length > 0 Then
            If iCustID.ToString.Length < 20 Then
                iCustID = FillInSpace(iCustID.ToString, 20)
            End If
        End If

        ' The unit filter is set to width 15 with FillInSpace. It applies only together with a
        ' customer code, because the SQL below adds UNITNO only inside the customer branch.
        iUnitNo = txtUnitNo.Text.ToString.Trim
        If iUnitNo.ToString.Length > 0 Then
            If iUnitNo.ToString.Length < 15 Then
                iUnitNo = FillInSpace(iUnitNo.ToString, 15)
            End If
        End If

        ' Rt1 becomes the page header repeated on every page. iTable holds the whole listing.
        Dim Rt1 As RenderTable = New RenderTable(Pdoc)
        Dim iTable As RenderTable = New RenderTable(Pdoc)

        Pdoc.PageLayout.PageSettings.Landscape = True
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"

        Pdoc.Style.FontName = "Times New Roman"


        ' Moves to the first system-values record so that the company name in the header comes
        ' from it.
        TSysValueTable.First()
        Pdoc.PageLayout.PageHeader = Rt1
        Rt1.Cols(0).SizingMode = TableSizingModeEnum.Auto
        Rt1.Cols(1).SizingMode = TableSizingModeEnum.Auto
        Rt1.Cols(2).SizingMode = TableSizingModeEnum.Auto

        Rt1.Style.Spacing.Bottom = "2mm"
        Rt1.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Left
        Rt1.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
        Rt1.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right

        ' Row 0 spans all three header columns to center the company name. Row 1 holds the date on
        ' the left, the title in the center and the page counter on the right.
        Rt1.Cells(0, 0).SpanCols = 3 ' total column width
        Rt1.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        Rt1.Cells(0, 0).Text = GetStrData(TSysValueTable, "Company").ToString.Trim
        Rt1.Cells(0, 0).Style.FontSize = 12
        Rt1.Cells(0, 0).Style.FontBold = True
        Rt1.Cells(0, 0).Style.FontUnderline = True

        Rt1.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        Rt1.Cells(1, 0).Style.FontSize = 10
        Rt1.Cells(1, 0).Style.FontBold = True

        Rt1.Cells(1, 1).Text = "OUTSTANDING INVOICE LIST BY CUSTOMER"
        Rt1.Cells(1, 1).Style.FontSize = 10
        Rt1.Cells(1, 1).Style.FontBold = True

        'display Page No. of Count
        Rt1.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        Rt1.Cells(1, 2).Style.FontSize = 10
        Rt1.Cells(1, 2).Style.FontBold = True

        iRow = 0

        'set up the header and table columns and width
        iTable.RowGroups(0, 1).PageHeader = True

        iTable.Cells(0, 0).Text = "INV. DATE"
        iTable.Cells(0, 1).Text = "INVOICE"
        iTable.Cells(0, 2).Text = "UNIT #"
        iTable.Cells(0, 3).Text = "PARTS"
        ' The spelling of the labor column and both tax captions are chosen at run time.
        ' GetTaxText uses today's date, and the provincial tax caption comes from iPstText.
        iTable.Cells(0, 4).Text = IIf(RetIsItUS, "LABOR", "LABOUR")
        iTable.Cells(0, 5).Text = "SUB-TOTAL"
        iTable.Cells(0, 6).Text = GetTaxText("GST", Now.Date).ToString.Trim
        iTable.Cells(0, 7).Text = iPstText.ToString.Trim
        iTable.Cells(0, 8).Text = "TOTAL"
        iTable.Cells(0, 9).Text = "BALANCE"
        iTable.Cells(0, 10).Text = "OUTSTANDING"

        ' Column widths add up to 11 inches across the 11 columns.
        iTable.Cols(0).Width = 0.9
        iTable.Cols(1).Width = 0.8
        iTable.Cols(2).Width = 1.1
        iTable.Cols(3).Width = 1
        iTable.Cols(4).Width = 1
        iTable.Cols(5).Width = 1.1
        iTable.Cols(6).Width = 0.9
        iTable.Cols(7).Width = 0.9
        iTable.Cols(8).Width = 1.1
        iTable.Cols(9).Width = 1.1
        iTable.Cols(10).Width = 1.1

        iTable.Rows(0).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 8, FontStyle.Bold)
        iTable.Rows(0).Style.TextAlignVert = AlignVertEnum.Center
        iTable.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center
        ' RGB 225,225,225 is the light grey used for the caption row, for the gap after each
        ' customer's totals and for each customer header row.
        iTable.Rows(0).Style.BackColor = FromArgb(CType(225, Byte), CType(225, Byte), CType(225, Integer))

        iTable.Cols(3).Style.TextAlignHorz = AlignHorzEnum.Right
        iTable.Cols(4).Style.TextAlignHorz = AlignHorzEnum.Right
        iTable.Cols(5).Style.TextAlignHorz = AlignHorzEnum.Right
        iTable.Cols(6).Style.TextAlignHorz = AlignHorzEnum.Right
        iTable.Cols(7).Style.TextAlignHorz = AlignHorzEnum.Right
        iTable.Cols(8).Style.TextAlignHorz = AlignHorzEnum.Right
        iTable.Cols(9).Style.TextAlignHorz = AlignHorzEnum.Right
        iTable.Cols(10).Style.TextAlignHorz = AlignHorzEnum.Right

        iRow = 1
        Dim iCnt As Integer = 0
        Dim iInvNo As Long = 0
        Dim i As Integer = 0
        Dim iFirstLine As Boolean = True
        Dim iFirstTime As Boolean = True
        Dim iPrtInv As Boolean = True

        ' Indices run from 1, and index 0 is never used. Only slots 1 to 8 are printed. Slot 7 and
        ' slot 8 both add the outstanding amount, so the BALANCE and OUTSTANDING totals match.
        For i = 1 To 10
            iGrandTot(i) = 0.0
        Next
        lblMsg.Visible = True
        lblMsg.Text = "Processing Invoice List..."
        lblMsg.Refresh()
        TInvoiceTable.ActiveIndex = "INVOICE_STATUS"

        Dim iSelSTmt As String
        Dim iFldList As String
        Dim iDs As New DataSet

        iFldList = "INVOICE, CUST_ID, STATUS, ACCT, UNITNO, TOTAL"
        ' Selects only invoices with status 'DUE ', ACCT true and a nonzero total. The ORDER BY
        ' CUST_ID, INVOICE is required: a new customer is detected by comparing each record with
        ' the previous customer ID, so unsorted rows would split one customer into several groups
        ' with separate totals.
        iSelSTmt = "SELECT " & iFldList.ToString & " FROM INVOICE WHERE STATUS = 'DUE ' AND ACCT = True AND TOTAL <> 0"
        If iCustID.ToString.Trim.Length > 0 Then
            If iUnitNo.ToString.Length > 0 Then
                iSelSTmt = iSelSTmt.ToString & " AND CUST_ID = @CustId AND  UNITNO = @UnitNo"
            Else
                iSelSTmt = iSelSTmt.ToString & " AND CUST_ID = @CustId"
            End If
        End If

        iSelSTmt = iSelSTmt.ToString & " ORDER BY CUST_ID, INVOICE"

        Cursor.Current = Cursors.WaitCursor
        Try
            Dim DataAdapter As VistaDBDataAdapter = New VistaDBDataAdapter(iSelSTmt.ToString, TConn)
            ' Values are bound as parameters, so the padded codes are not placed into the SQL
            ' text. @UnitNo is added only when a customer is also given, which matches the WHERE
            ' clause built above.
            If iCustID.ToString.Trim.Length > 0 Then
                DataAdapter.SelectCommand.Parameters.AddWithValue("@CustId", iCustID.ToString)
                If iUnitNo.ToString.Length > 0 Then
                    DataAdapter.SelectCommand.Parameters.AddWithValue("@UnitNo", iUnitNo.ToString)
                End If
            End If
            DataAdapter.Fill(iDs, "INVOICE")
            DataAdapter.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, vbOKOnly + vbCritical, "Invoice Database Connection - SQL Error")
        End Try


        If iDs.Tables("INVOICE") IsNot Nothing AndAlso iDs.Tables("INVOICE").DefaultView.Count >= 0 Then
            iOldCustId = ""
            For iCnt = 0 To iDs.Tables("INVOICE").DefaultView.Count - 1

                ' The dataset supplies only the selection and the order. Each invoice is found
                ' again by number in TInvoiceTable, and all printed fields, flags and amounts come
                ' from that record.
                iInvNo = iDs.Tables("INVOICE").DefaultView.Item(iCnt)("INVOICE")
                If TInvoiceTable.Find("INVOICE:" & iInvNo, "INVOICE_INVOICE", False, False) = True Then
                    iPrtInv = True
                    ' Void invoices are always left out. Bad-debt invoices are left out unless
                    ' ChkBadDebt is checked. A skipped invoice adds nothing to any total and does
                    ' not start a new customer group.
                    If GetBooleanData(TInvoiceTable, "Void") = True Then iPrtInv = False
                    If ChkBadDebt.Checked = False Then
                        If GetBooleanData(TInvoiceTable, "BadDebt") = True Then iPrtInv = False
                    End If
                    If iPrtInv = True Then
                        ' This runs only after the first printed invoice. It closes the previous
                        ' customer's group before the new customer's header is written. Example
                        ' from row 1: customer A's header is row 1 and its invoices are rows 2 and
                        ' 3. When customer B appears, row 4 is blank, row 5 holds A's totals and
                        ' row 6 is grey. With breaks on, rows 7 to 11 are blank. B's header then
                        ' goes to row 12 and its first invoice to row 13.
                        If iOldCustId.ToString.Trim <> GetStrData(TInvoiceTable, "Cust_Id").ToString.Trim And iFirstTime = False Then
                            iFirstLine = False
                            iTable.Cells(iRow, 0).SpanCols = 11
                            iRow = iRow + 1
                            iTable.Cells(iRow, 0).SpanCols = 2
                            iTable.Rows(iRow).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 8, FontStyle.Bold)
                            iTable.Cells(iRow, 0).Text = " CUSTOMER TOTALS:"
                            iTable.Cells(iRow, 3).Text = Format(iTotFlds(1), "$###,###,##0.00")
                            iTable.Cells(iRow, 4).Text = Format(iTotFlds(2), "$###,###,##0.00")
                            iTable.Cells(iRow, 5).Text = Format(iTotFlds(3), "$###,###,##0.00")
                            iTable.Cells(iRow, 6).Text = Format(iTotFlds(4), "$###,###,##0.00")
                            iTable.Cells(iRow, 7).Text = Format(iTotFlds(5), "$###,###,##0.00")
                            iTable.Cells(iRow, 8).Text = Format(iTotFlds(6), "$###,###,##0.00")
                            iTable.Cells(iRow, 9).Text = Format(iTotFlds(7), "$###,###,##0.00")
                            iTable.Cells(iRow, 10).Text = Format(iTotFlds(8), "$###,###,##0.00")

                            iRow = iRow + 1
                            ' Each customer's rounded totals are added into the grand totals,
                            ' which are rounded to cents again so that floating-point drift does
                            ' not build up over many customers.
                            For i = 1 To 10
                                iGrandTot(i) = iGrandTot(i) + iTotFlds(i)
                                iGrandTot(i) = Math.Round(iGrandTot(i), 2)
                            Next
                            iTable.Rows(iRow).Style.BackColor = FromArgb(CType(225, Byte), CType(225, Byte), CType(225, Integer))
                            iRow = iRow + 1

                            ' Five spanning blank rows are written, and the page breaks after the
                            ' last of them. This happens only when listing all customers and the check
                            ' box is set.
                            If ChkPageBreak.Checked = True And iCustID.ToString.Trim.Length = 0 Then
                                iTable.Cells(iRow, 0).SpanCols = 11
                                iTable.Cells(iRow, 0).Text = "  "
                                iRow = iRow + 1
                                iTable.Cells(iRow, 0).SpanCols = 11
                                iTable.Cells(iRow, 0).Text = "  "
                                iRow = iRow + 1
                                iTable.Cells(iRow, 0).SpanCols = 11
                                iTable.Cells(iRow, 0).Text = "  "
                                iRow = iRow + 1
                                iTable.Cells(iRow, 0).SpanCols = 11
                                iTable.Cells(iRow, 0).Text = "  "
                                iRow = iRow + 1
                                iTable.Cells(iRow, 0).SpanCols = 11
                                iTable.Cells(iRow, 0).Text = "  "
                                iRow = iRow + 1
                                iTable.Rows(iRow - 1).PageBreakBehavior = PageBreakBehaviorEnum.After
                            End If
                            ' Resets the running totals before the new customer's invoices are
                            ' added.
                            For i = 1 To 10
                                iTotFlds(i) = 0.0
                            Next

                            iOldCustId = GetStrData(TInvoiceTable, "Cust_Id").ToString

                            lblMsg.Text = "Processing Customer: " & iOldCustId.ToString.Trim
                            lblMsg.Refresh()

                            iTable.Cells(iRow, 0).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
                            iTable.Rows(iRow).Style.BackColor = FromArgb(CType(225, Byte), CType(225, Byte), CType(225, Integer))
                            iTable.Cells(iRow, 0).SpanCols = 11
                            iCompany = ""
                            ' The header line joins the company name and code, the unit filter if
                            ' one is set, the contact if not blank, and the phone, fax and cell
                            ' numbers formatted by ReturnPhoneFormat.
                            If TCustomerTable.Find("CUST_ID:" & PrepareStr(iOldCustId.ToString), "CUSTOMER_CUSTID", False, False) Then
                                iCompany = GetStrData(TCustomerTable, "Company").ToString.Trim & "  " & iOldCustId.ToString.Trim
                            End If
                            If iUnitNo.ToString.Length > 0 Then
                                iCompany = iCompany.ToString & "   UNIT #: " & iUnitNo.ToString.Trim
                            End If
                            If GetStrData(TCustomerTable, "Contact").ToString.Trim.Length > 0 Then
                                iCompany = iCompany.ToString & "   " & GetStrData(TCustomerTable, "Contact").ToString.Trim
                            End If
                            iCompany = iCompany.ToString & "   TELEPHONE: " & ReturnPhoneFormat(GetStrData(TCustomerTable, "Phone").ToString) & "   FAX: " & ReturnPhoneFormat(GetStrData(TCustomerTable, "Fax").ToString) & "   CELL: " & ReturnPhoneFormat(GetStrData(TCustomerTable, "CellNo").ToString)
                            iTable.Cells(iRow, 0).Text = iCompany.ToString
                            iRow = iRow + 1
                        End If

                        ' Handles the first printed invoice. It writes the first customer's header
                        ' without a totals block. The header layout matches the one in the change
                        ' branch above.
                        If iFirstTime = True Then
                            iFirstTime = False
                            For i = 1 To 10
                                iTotFlds(i) = 0.0
                            Next

                            iOldCustId = GetStrData(TInvoiceTable, "Cust_Id").ToString

                            lblMsg.Text = "Processing Customer: " & iOldCustId.ToString.Trim
                            lblMsg.Refresh()

                            iTable.Cells(iRow, 0).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
                            iTable.Rows(iRow).Style.BackColor = FromArgb(CType(225, Byte), CType(225, Byte), CType(225, Integer))
                            iTable.Cells(iRow, 0).SpanCols = 11
                            iCompany = ""
                            If TCustomerTable.Find("CUST_ID:" & PrepareStr(iOldCustId.ToString), "CUSTOMER_CUSTID", False, False) Then
                                iCompany = GetStrData(TCustomerTable, "Company").ToString.Trim & "  " & iOldCustId.ToString.Trim
                            End If
                            If iUnitNo.ToString.Length > 0 Then
                                iCompany = iCompany.ToString & "   UNIT #: " & iUnitNo.ToString.Trim
                            End If
                            If GetStrData(TCustomerTable, "Contact").ToString.Trim.Length > 0 Then
                                iCompany = iCompany.ToString & "   " & GetStrData(TCustomerTable, "Contact").ToString.Trim
                            End If
                            iCompany = iCompany.ToString & "   TELEPHONE: " & ReturnPhoneFormat(GetStrData(TCustomerTable, "Phone").ToString) & "   FAX: " & ReturnPhoneFormat(GetStrData(TCustomerTable, "Fax").ToString) & "   CELL: " & ReturnPhoneFormat(GetStrData(TCustomerTable, "CellNo").ToString)
                            iTable.Cells(iRow, 0).Text = iCompany.ToString
                            iRow = iRow + 1
                        End If

                        ' A null invoice date prints as a single space rather than failing in
                        ' Format.
                        If TInvoiceTable.Get("InvDate").IsNull = True Then
                            iTable.Cells(iRow, 0).Text = " "
                        Else
                            iTable.Cells(iRow, 0).Text = Format(TInvoiceTable.Get("InvDate").Value, "MMM dd, yyyy")
                        End If
                        iTable.Cells(iRow, 1).Text = iInvNo
                        iTable.Cells(iRow, 2).Text = GetStrData(TInvoiceTable, "UnitNo").ToString.Trim
                        ' The format "$###,###,##0.00" adds grouping and two decimals, so 1234.5
                        ' prints as $1,234.50 and 0 prints as $0.00.
                        iTable.Cells(iRow, 3).Text = Format(GetDoubleData(TInvoiceTable, "Parts"), "$###,###,##0.00")
                        iTable.Cells(iRow, 4).Text = Format(GetDoubleData(TInvoiceTable, "Labour"), "$###,###,##0.00")
                        iTable.Cells(iRow, 5).Text = Format(GetDoubleData(TInvoiceTable, "SubTot"), "$###,###,##0.00")
                        iTable.Cells(iRow, 6).Text = Format(GetDoubleData(TInvoiceTable, "Gst"), "$###,###,##0.00")
                        iTable.Cells(iRow, 7).Text = Format(GetDoubleData(TInvoiceTable, "Pst"), "$###,###,##0.00")
                        iTable.Cells(iRow, 8).Text = Format(GetDoubleData(TInvoiceTable, "Total"), "$###,###,##0.00")
                        iTable.Cells(iRow, 9).Text = Format(GetDoubleData(TInvoiceTable, "Outstand"), "$###,###,##0.00")
                        iTotFlds(1) = iTotFlds(1) + GetDoubleData(TInvoiceTable, "Parts")
                        iTotFlds(2) = iTotFlds(2) + GetDoubleData(TInvoiceTable, "Labour")
                        iTotFlds(3) = iTotFlds(3) + GetDoubleData(TInvoiceTable, "SubTot")
                        iTotFlds(4) = iTotFlds(4) + GetDoubleData(TInvoiceTable, "Gst")
                        iTotFlds(5) = iTotFlds(5) + GetDoubleData(TInvoiceTable, "Pst")
                        iTotFlds(6) = iTotFlds(6) + GetDoubleData(TInvoiceTable, "Total")
                        iTotFlds(7) = iTotFlds(7) + GetDoubleData(TInvoiceTable, "OutStand")
                        iTotFlds(8) = iTotFlds(8) + GetDoubleData(TInvoiceTable, "Outstand")
                        ' Totals are rounded to cents after every invoice, so the running figure
                        ' in the last column matches the sum of the printed amounts.
                        For i = 1 To 10
                            iTotFlds(i) = Math.Round(iTotFlds(i), 2)
                        Next
                        ' Marks that the current group has at least one printed invoice.
                        iFirstLine = True
                        ' The last column shows the customer's running outstanding total up to and
                        ' including this invoice, not the amount of this invoice alone.
                        iTable.Cells(iRow, 10).Text = Format(iTotFlds(8), "$###,###,##0.00")
                        iTable.Rows(iRow).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 8, FontStyle.Regular)
                        iRow = iRow + 1
                    End If
                End If
            Next

            ' iFirstLine starts as True, and any invoice printed after a customer change sets it
            ' back to True, so this closing block runs whenever the query returned a table. It
            ' writes the last customer's totals, or zero totals when nothing was printed.
            If iFirstLine = True Then
                iTable.Cells(iRow, 0).SpanCols = 11
                iRow = iRow + 1

                iTable.Cells(iRow, 0).SpanCols = 2
                iTable.Rows(iRow).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 8, FontStyle.Bold)
                iTable.Cells(iRow, 0).Text = " CUSTOMER TOTALS:"
                iTable.Cells(iRow, 3).Text = Format(iTotFlds(1), "$###,###,##0.00")
                iTable.Cells(iRow, 4).Text = Format(iTotFlds(2), "$###,###,##0.00")
                iTable.Cells(iRow, 5).Text = Format(iTotFlds(3), "$###,###,##0.00")
                iTable.Cells(iRow, 6).Text = Format(iTotFlds(4), "$###,###,##0.00")
                iTable.Cells(iRow, 7).Text = Format(iTotFlds(5), "$###,###,##0.00")
                iTable.Cells(iRow, 8).Text = Format(iTotFlds(6), "$###,###,##0.00")
                iTable.Cells(iRow, 9).Text = Format(iTotFlds(7), "$###,###,##0.00")
                iTable.Cells(iRow, 10).Text = Format(iTotFlds(8), "$###,###,##0.00")

                iRow = iRow + 1
                For i = 1 To 10
                    iGrandTot(i) = iGrandTot(i) + iTotFlds(i)
                    iGrandTot(i) = Math.Round(iGrandTot(i), 2)
                Next
                iTable.Rows(iRow).Style.BackColor = FromArgb(CType(225, Byte), CType(225, Byte), CType(225, Integer))
                iRow = iRow + 1

                ' Applies the same optional five blank rows and page break as inside the loop,
                ' here after the last customer's totals.
                If ChkPageBreak.Checked = True And iCustID.ToString.Trim.Length = 0 Then
                    iTable.Cells(iRow, 0).SpanCols = 11
                    iTable.Cells(iRow, 0).Text = "  "
                    iRow = iRow + 1
                    iTable.Cells(iRow, 0).SpanCols = 11
                    iTable.Cells(iRow, 0).Text = "  "
                    iRow = iRow + 1
                    iTable.Cells(iRow, 0).SpanCols = 11
                    iTable.Cells(iRow, 0).Text = "  "
                    iRow = iRow + 1
                    iTable.Cells(iRow, 0).SpanCols = 11
                    iTable.Cells(iRow, 0).Text = "  "
                    iRow = iRow + 1
                    iTable.Cells(iRow, 0).SpanCols = 11
                    iTable.Cells(iRow, 0).Text = "  "
                    iRow = iRow + 1
                    iTable.Rows(iRow).PageBreakBehavior = PageBreakBehaviorEnum.After
                End If
            End If
        End If
        ' Grand totals are written only when all customers are listed. For one customer they would
        ' only repeat that customer's totals.
        If iCustID.ToString.Trim.Length = 0 Then
            iTable.Cells(iRow, 0).SpanCols = 11
            iRow = iRow + 1
            iTable.Rows(iRow).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 8, FontStyle.Bold)
            iTable.Cells(iRow, 0).SpanCols = 2
            iTable.Cells(iRow, 0).Text = " GRAND TOTALS:"
            iTable.Cells(iRow, 3).Text = Format(iGrandTot(1), "$###,###,##0.00")
            iTable.Cells(iRow, 4).Text = Format(iGrandTot(2), "$###,###,##0.00")
            iTable.Cells(iRow, 5).Text = Format(iGrandTot(3), "$###,###,##0.00")
            iTable.Cells(iRow, 6).Text = Format(iGrandTot(4), "$###,###,##0.00")
            iTable.Cells(iRow, 7).Text = Format(iGrandTot(5), "$###,###,##0.00")
            iTable.Cells(iRow, 8).Text = Format(iGrandTot(6), "$###,###,##0.00")
            iTable.Cells(iRow, 9).Text = Format(iGrandTot(7), "$###,###,##0.00")
            iTable.Cells(iRow, 10).Text = Format(iGrandTot(8), "$###,###,##0.00")
            iRow = iRow + 1
        End If
        ' These table-wide font size, padding and grid settings are applied after all cells are
        ' filled. Row-level fonts set earlier still take precedence for their rows.
        iTable.CellStyle.FontSize = 9

        iTable.CellStyle.Padding.All = "1mm"

        iTable.Style.Borders.All = New LineDef("1pt", Color.Black)
        iTable.Style.GridLines.All = New LineDef("1pt", Color.Black)
        iTable.Style.GridLines.Horz = New LineDef("1pt", Color.Black)
        iTable.Style.GridLines.Vert = New LineDef("1pt", Color.Black)
        ' The table is appended to Pdoc's body. The callers clear Pdoc after each run, so each
        ' report contains only this table.
        Pdoc.Body.Children.Add(iTable)

        iTable = Nothing

        Rt1 = Nothing
        iRow = 0
        iCompany = Nothing
        iCustID = Nothing
        iOldCustId = Nothing
        iUnitNo = Nothing

        iTotFlds = Nothing
        iGrandTot = Nothing
        iInvNo = Nothing
        i = Nothing
        iFirstLine = False
        iFirstTime = False
        iCnt = Nothing
        iDs.Dispose()
        iDs = Nothing
        iSelSTmt = Nothing
        iFldList = Nothing
        ' Hides the progress label that showed each customer while the report was being built.
        lblMsg.Visible = False
        GC.Collect()
    End Sub

End Class
