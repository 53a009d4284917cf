' Builds a landscape report of lien records grouped by customer, with truck details and linked
' invoice numbers, on the C1 preview document Pdoc. A customer code box limits the report to one
' customer: the box is checked against the customer table on leaving it, and F5 or a double click
' opens a lookup dialog to fill it. Preview and Print both call PrintLeinList to fill Pdoc, call
' Generate, pass Pdoc to PreviewNew and then Clear it. PrintLeinList walks the shared SysVar
' tables in nested order: customers, then their trucks, then each truck's lien rows, then each
' lien's invoices. Each table is positioned with Find and advanced with Next.
Imports C1.C1Preview
Public Class PrLein
    ''' <summary>
    ''' Passes the current code and "CUSTID" to the LookCust dialog and copies SysVar.iStrData back
    ''' into the box only when the dialog returns OK, so Cancel leaves the box unchanged.
    ''' SysVar.iStrData is set to a single space first, so a value left by an earlier lookup is not
    ''' what gets read back.
    ''' </summary>
    Private Sub LookCustomer()

        Dim xForm As LookCust

        SysVar.iStrData = " "
        xForm = New LookCust(txtCust_Code.Text.ToString(), "CUSTID")
        If xForm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtCust_Code.Text = SysVar.iStrData.ToString()
        End If
        xForm.Dispose()
    End Sub
    
    Private Sub PrLein_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Pdoc is disposed here, so it cannot be generated again after the form closes.
        Pdoc.Dispose()
        GC.Collect()
    End Sub

    Private Sub PrLein_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter moves focus to the next control as Tab would; e.Handled stops the key's normal
        ' handling.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub


    Private Sub PrLein_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ToolTip.SetToolTip(btnExit, "Close and Exit Print Lein Holders List")
        ToolTip.SetToolTip(btnPrint, "Print Print Lein Holders List directly to Printer")
        ToolTip.SetToolTip(btnPreview, "Preview Print Lein Holders List")
        ToolTip.SetToolTip(txtCust_Code, "Enter Customer Code - Press F5 or Double Click to Search / Browse Customer File")
        txtCust_Code.Clear()
        ' Typed codes are forced to upper case to match the upper-cased key built in
        ' txtCust_Code_Validating.
        txtCust_Code.CharacterCasing = CharacterCasing.Upper
        Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click

        Dim xForm As PreviewNew

        ' The buttons stay disabled while the report is built, so a second click cannot start
        ' another run on the same Pdoc.
        Cursor.Current = Cursors.WaitCursor
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False
        PrintLeinList()
        Pdoc.Generate()
        xForm = New PreviewNew(Pdoc, "Print Lein Holders List", False)
        xForm.ShowDialog(Me)
        xForm.Dispose()
        ' PrintLeinList adds a new table to Pdoc.Body on every call, so clearing after the preview
        ' closes stops the next run from stacking a second table.
        Pdoc.Clear()
        GC.Collect()
        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True
        Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click


        Dim xForm As PreviewNew

        Cursor.Current = Cursors.WaitCursor
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False
        Cursor.Current = Cursors.WaitCursor
        PrintLeinList()
        Pdoc.Generate()
        ' Same sequence as Preview, except PreviewNew receives True as its third argument and is
        ' opened with Show instead of ShowDialog.
        xForm = New PreviewNew(Pdoc, "Print Lein Holders List", True)
        xForm.Show(Me)
        xForm.Dispose()
        Pdoc.Clear()
        GC.Collect()
        Me.Focus()
        Cursor.Current = System.Windows.Forms.Cursors.Default
        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True
    End Sub

    Private Sub txtCust_Code_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCust_Code.DoubleClick
        Call LookCustomer()
    End Sub

    Private Sub txtCust_Code_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCust_Code.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            Call LookCustomer()
        End If
    End Sub

    ''' <summary>
    ''' An empty box passes without a lookup, which the report treats as all customers. Otherwise
    ''' the text is trimmed, upper-cased and padded by FillInSpace to 20 characters before Find on
    ''' the CUSTOMER_CUSTID index; for example, "abc " becomes "ABC" and is then padded. A hit shows
    ''' the company name in lblCustName. A miss clears the box and sets e.Cancel so focus stays
    ''' there; the cleared box then validates as empty.
    ''' </summary>
    Private Sub txtCust_Code_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCust_Code.Validating
        Dim StrCust As String = String.Empty
        StrCust = txtCust_Code.Text.ToString().ToUpper().Trim()
        lblCustName.ResetText()
        If StrCust.ToString().Length > 0 Then
            If (StrCust.ToString().Length < 20) Then
                StrCust = FillInSpace(StrCust.ToString(), 20)
            End If
            If SysVar.TCustomerTable.Find("CUST_ID:" + PrepareStr(StrCust.ToString()), "CUSTOMER_CUSTID", False, False) Then
                lblCustName.Text = GetStrData(SysVar.TCustomerTable, "Company").ToString().Trim()
            Else
                MsgBox("Customer Code NOT on File.", MsgBoxStyle.Critical, "Customer Code Validation")
                txtCust_Code.Clear()
                e.Cancel = True
            End If
        End If
        StrCust = Nothing
    End Sub
    ''' <summary>
    ''' Fills Pdoc with a repeating page header (rtb) and one body table (rtbLease) of nine columns.
    ''' Generate is left to the caller.
    ''' </summary>
    Private Sub PrintLeinList()

        Dim rowCount As Integer = 0
        Dim rtb As C1.C1Preview.RenderTable
        Dim rtbLease As C1.C1Preview.RenderTable
        Dim StrCompany As String = String.Empty
        Dim StrCustomerCode As String = String.Empty
        Dim StrCustomerId As String = String.Empty

        StrCustomerCode = txtCust_Code.Text.ToString.Trim

        ' Uses the same 20-character padding as validation so the Find on CUST_ID gets the same
        ' key form. A code of 20 or more characters is used as it is.
        If StrCustomerCode.ToString.Length > 0 And StrCustomerCode.ToString.Length < 20 Then
            StrCustomerCode = FillInSpace(StrCustomerCode.ToString, 20)
        End If
        rtb = New C1.C1Preview.RenderTable(Pdoc)
        rtbLease = New C1.C1Preview.RenderTable(Pdoc)
        Pdoc.PageLayout.PageSettings.Landscape = True
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"
        ' Moves to the first system-value record so that row's Company field becomes the report
        ' title.
        SysVar.TSysValueTable.First()
        Pdoc.PageLayout.PageHeader = rtb
        rtb.Cols(0).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        rtb.Cols(1).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        rtb.Cols(2).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto


        rtb.Style.Spacing.Bottom = "2mm"
        rtb.Cols(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Left
        rtb.Cols(1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        rtb.Cols(2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right


        ' Row 0 of the header is the company name spanning all three columns. Row 1 holds the
        ' date, the title and the page number, where [PageNo] and [PageCount] are C1 tags filled
        ' in when the document is generated.
        rtb.Cells(0, 0).SpanCols = 3
        rtb.Cells(0, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        rtb.Cells(0, 0).Text = GetStrData(SysVar.TSysValueTable, "Company").ToString().Trim()
        rtb.Cells(0, 0).Style.FontSize = 12
        rtb.Cells(0, 0).Style.FontBold = True
        rtb.Cells(0, 0).Style.FontUnderline = True

        rtb.Cells(1, 0).Text = "Date: " + Format(Now.Date, "MMM dd, yyyy")
        rtb.Cells(1, 0).Style.FontSize = 10
        rtb.Cells(1, 0).Style.FontBold = True

        rtb.Cells(1, 1).Text = "Lien Holders List"
        rtb.Cells(1, 1).Style.FontSize = 10
        rtb.Cells(1, 1).Style.FontBold = True

        rtb.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        rtb.Cells(1, 2).Style.FontSize = 10
        rtb.Cells(1, 2).Style.FontBold = True
        rowCount = 0
        ' Marks row 0, the column titles, as a table header so it repeats at the top of each page
        ' the table spans.
        rtbLease.RowGroups(0, 1).PageHeader = True
        rtbLease.Cells(0, 0).Text = "FROM LEIN DATE"
        rtbLease.Cells(0, 1).Text = "TO LEIN DATE"
        rtbLease.Cells(0, 2).Text = "UNIT #"
        rtbLease.Cells(0, 3).Text = "PLATE #"
        rtbLease.Cells(0, 4).Text = "VIN"
        rtbLease.Cells(0, 5).Text = "AMOUNT"
        rtbLease.Cells(0, 6).Text = "LEIN HOLDER"
        rtbLease.Cells(0, 7).Text = "CONTACT"
        rtbLease.Cells(0, 8).Text = "PHONE # / Invoice #"

        rtbLease.Cols(0).Width = 0.9
        rtbLease.Cols(1).Width = 0.9
        rtbLease.Cols(2).Width = 0.8
        rtbLease.Cols(3).Width = 0.8
        rtbLease.Cols(4).Width = 1.6
        rtbLease.Cols(5).Width = 1.0
        rtbLease.Cols(6).Width = 2.4
        rtbLease.Cols(7).Width = 1.4
        rtbLease.Cols(8).Width = 1.2

        rtbLease.Rows(0).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 8, System.Drawing.FontStyle.Bold)
        rtbLease.Rows(0).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
        rtbLease.Rows(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        rtbLease.Rows(0).Style.BackColor = System.Drawing.Color.FromArgb(225, 225, 225)
        rtbLease.Cols(5).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        ' rowCount is the next free row of rtbLease. Row 0 holds the titles, and each customer
        ' heading, lien line, invoice line and spacer takes one row.
        rowCount = 1

        Dim intTruckId As Long = 0
        Dim intTrOwnId As Long = 0
        Dim blnFound As Boolean
        Dim strFilter As String = String.Empty

        lblMsg.Visible = True
        lblMsg.Text = "Processing Lien Holders List..."
        lblMsg.Refresh()
        SysVar.TTrOwnTable.ActiveIndex = "TROWN_FROMDATE"
        SysVar.TTrOwnTable.SetFilter(strFilter.ToString(), True)
        SysVar.TTrOwnTable.First()
        ' Customers are walked in CUSTOMER_COMPANY order. When a code was entered, Find on
        ' CUSTOMER_CUSTID moves the table to that customer, and the loop leaves after this one
        ' customer.
        SysVar.TCustomerTable.ActiveIndex = "CUSTOMER_COMPANY"
        SysVar.TCustomerTable.First()
        If StrCustomerCode.ToString.Trim.Length > 0 Then
            SysVar.TCustomerTable.Find("CUST_ID:" + PrepareStr(StrCustomerCode.ToString()), "CUSTOMER_CUSTID", False, False)
        End If

        Do While Not SysVar.TCustomerTable.EndOfTable
            blnFound = False
            StrCustomerId = GetStrData(SysVar.TCustomerTable, "Cust_Id").ToString()
            ' Trucks are matched by customer id. The inner loop runs while the trimmed Cust_Id
            ' still equals this customer's and stops at end of table, relying on the index to keep
            ' one customer's trucks together.
            If SysVar.TTruckTable.Find("CUST_ID:" + PrepareStr(StrCustomerId.ToString()), "TRUCK_CUSTID", False, False) Then
                Do While GetStrData(SysVar.TTruckTable, "Cust_Id").ToString.Trim = StrCustomerId.ToString.Trim And Not SysVar.TTruckTable.EndOfTable
                    intTruckId = 0
                    intTruckId = GetInt64Data(SysVar.TTruckTable, "TruckId")
                    If SysVar.TTrOwnTable.Find("TRUCKID:" + CStr(intTruckId), "TROWN_TRUCKID", False, False) Then
                        ' Lien rows for the truck are read in order while TruckId matches.
                        Do While GetInt64Data(SysVar.TTrOwnTable, "TruckId") = intTruckId And Not SysVar.TTrOwnTable.EndOfTable
                            ' blnFound makes the customer heading appear once, just before the
                            ' first lien line. A customer whose trucks have no liens gets no
                            ' heading and no spacer.
                            If Not blnFound Then
                                blnFound = True
                                lblMsg.Text = "Processing Customer: " + StrCustomerId.ToString.Trim
                                lblMsg.Refresh()
                                ' The heading spans all nine columns and uses the same grey as the
                                ' title row, showing the company name followed by two spaces and
                                ' the customer id.
                                rtbLease.Cells(rowCount, 0).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, System.Drawing.FontStyle.Bold)
                                rtbLease.Rows(rowCount).Style.BackColor = System.Drawing.Color.FromArgb(225, 225, 225)
                                rtbLease.Cells(rowCount, 0).SpanCols = 9
                                StrCompany = ""
                                StrCompany = GetStrData(SysVar.TCustomerTable, "Company").ToString().Trim() + "  " + StrCustomerId.ToString.Trim
                                rtbLease.Cells(rowCount, 0).Text = StrCompany.ToString()
                                rowCount += 1
                            End If
                            ' A null date leaves its cell blank instead of formatting a missing
                            ' value.
                            If Not SysVar.TTrOwnTable.Get("FromDate").IsNull Then
                                rtbLease.Cells(rowCount, 0).Text = Format(SysVar.TTrOwnTable.Get("FromDate").Value, "MMM dd, yyyy")
                            End If
                            If Not SysVar.TTrOwnTable.Get("ToDate").IsNull Then
                                rtbLease.Cells(rowCount, 1).Text = Format(SysVar.TTrOwnTable.Get("ToDate").Value, "MMM dd, yyyy")
                            End If
                            rtbLease.Cells(rowCount, 2).Text = GetStrData(SysVar.TTruckTable, "UnitNo").ToString().Trim()
                            rtbLease.Cells(rowCount, 3).Text = GetStrData(SysVar.TTruckTable, "PlateNo").ToString().Trim()
                            rtbLease.Cells(rowCount, 4).Text = GetStrData(SysVar.TTruckTable, "Veh_Id").ToString().Trim()
                            ' A format example: 1234.5 prints as "$1,234.50" and 0 prints as
                            ' "$0.00".
                            rtbLease.Cells(rowCount, 5).Text = Format(GetDoubleData(SysVar.TTrOwnTable, "Amount"), "$###,###,##0.00")
                            rtbLease.Cells(rowCount, 6).Text = GetStrData(SysVar.TTrOwnTable, "Company").ToString().Trim()
                            rtbLease.Cells(rowCount, 7).Text = GetStrData(SysVar.TTrOwnTable, "Contact").ToString().Trim()
                            rtbLease.Cells(rowCount, 8).Text = ReturnPhoneFormat(GetStrData(SysVar.TTrOwnTable, "Phone").ToString()).ToString().Trim()
                            rtbLease.Rows(rowCount).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, System.Drawing.FontStyle.Bold)
                            rowCount += 1
                            ' TrOwnId is the key that invoices carry in LeinId.
                            intTrOwnId = GetInt64Data(SysVar.TTrOwnTable, "TrOwnId")

                            ' Each invoice linked to this lien gets its own row below the lien
                            ' line, filling only column 8 in regular font. Column 8 therefore
                            ' shows the phone number on lien lines and invoice numbers on the rows
                            ' under them.
                            SysVar.TInvoiceTable.ActiveIndex = "INVOICE_LEINID"
                            If SysVar.TInvoiceTable.Find("LEINID:" + CStr(intTrOwnId), "INVOICE_LEINID", False, False) Then
                                Do While intTrOwnId = GetInt64Data(SysVar.TInvoiceTable, "LeinId") And Not SysVar.TInvoiceTable.EndOfTable
                                    rtbLease.Cells(rowCount, 8).Text = CStr(GetInt64Data(SysVar.TInvoiceTable, "Invoice"))
                                    rtbLease.Rows(rowCount).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, System.Drawing.FontStyle.Regular)
                                    rowCount += 1
                                    SysVar.TInvoiceTable.Next()
                                Loop
                            End If

                            SysVar.TTrOwnTable.Next()
                        Loop
                    End If
                    SysVar.TTruckTable.Next()
                Loop
            End If

            ' With a single customer requested, the loop ends here, after that customer's rows and
            ' before a spacer row is added.
            If StrCustomerCode.ToString.Trim.Length > 0 Then

                Exit Do
            End If

            ' A blank row spanning all columns separates customers that printed at least one lien.
            If blnFound Then
                rtbLease.Cells(rowCount, 0).SpanCols = 9
                rtbLease.Cells(rowCount, 0).Text = " "
                rowCount += 1
            End If

            SysVar.TCustomerTable.Next()
        Loop
        
        ' Font, padding, borders and grid lines are applied to the whole table after it is filled.
        ' The table is then attached to Pdoc.Body, where the caller's Generate lays it out.
        rtbLease.CellStyle.FontSize = 9
        rtbLease.CellStyle.Padding.All = "1mm"
        rtbLease.Style.Borders.All = New C1.C1Preview.LineDef("1pt", System.Drawing.Color.Black)
        rtbLease.Style.GridLines.All = New C1.C1Preview.LineDef("1pt", System.Drawing.Color.Black)
        rtbLease.Style.GridLines.Horz = New C1.C1Preview.LineDef("1pt", System.Drawing.Color.Black)
        rtbLease.Style.GridLines.Vert = New C1.C1Preview.LineDef("1pt", System.Drawing.Color.Black)
        Pdoc.Body.Children.Add(rtbLease)
        rtbLease = Nothing
        rtb = Nothing
        rowCount = Nothing
        StrCompany = Nothing
        StrCustomerCode = Nothing
        strFilter = Nothing
        StrCustomerId = Nothing
        intTruckId = Nothing
        intTrOwnId = Nothing
        blnFound = Nothing
        ' The progress label shown during the walk is hidden again once the table is built.
        lblMsg.Visible = False
        GC.Collect()

    End Sub
End Class
