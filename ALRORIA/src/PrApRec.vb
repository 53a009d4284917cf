''' <summary>
''' Prints or previews one payables payment. Both buttons run one handler, which first finds the
''' payment's PAYCASH row; PrintPayment then reads that current row and the PAYDET lines joined to
''' PAYABLE to build the document, and PreviewNew shows it or sends it to the printer. The company
''' name and payment number form the page header, while the payment block and the invoice grid form
''' the body. The document is cleared before it is built and again after the preview closes.
''' </summary>
Public Class PrApRec
    ''' <summary>
    ''' Payment number set by the constructor and used for the PAYCASH lookup, the title and the
    ''' detail query.
    ''' </summary>
    Private nPayTrans As Long

    ''' <summary>Prints or previews the payables payment nPayT: its PAYCASH row and the invoices it paid (PAYDET).</summary>
    Public Sub New(ByVal nPayT As Long)
        InitializeComponent()
        nPayTrans = nPayT
    End Sub

    Private Sub PrApRec_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ToolTip.SetToolTip(btnExit, "Close and Exit Print Payables Payment")
        ToolTip.SetToolTip(btnPrint, "Print Payables Payment directly to Printer")
        ToolTip.SetToolTip(btnPreview, "Preview Payables Payment")
    End Sub

    Private Sub PrApRec_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click, btnPrint.Click
        ' The sender picks the mode: btnPrint prints directly, btnPreview only previews.
        Dim lPrint As Boolean = (sender Is btnPrint)
        ' Besides checking that the payment exists, the Find positions TPayCashTable on it;
        ' PrintPayment reads vendor, dates, type, cheque, amount and notes from that current row,
        ' so it must run after this.
        If Not SysVar.TPayCashTable.Find("PAYTRANS:" & nPayTrans, "PAYCASH_PAYTRANS", False, False) Then
            MsgBox("Payables Payment # " & nPayTrans & " NOT on File.", MsgBoxStyle.Critical, Text)
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor
        PrintPayment()
        Pdoc.Generate()
        Dim frm As New PreviewNew(Pdoc, If(lPrint, "Print ", "") & "Payables Payment", lPrint)
        frm.ShowDialog(Me)
        frm.Dispose()
        ' The document is cleared once the preview closes, so it does not keep this payment's
        ' content.
        Pdoc.Clear()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub PrintPayment()
        ' Detail rows start at 1 because row 0 holds the column headings.
        Dim nRow As Integer = 1
        Dim nTot As Double = 0
        Dim cVend As String = DBFOpen.GetStrData(SysVar.TPayCashTable, "Vendor").ToString.Trim
        Dim RTVert As New C1.C1Preview.RenderTable(Pdoc)
        Dim RTPay As New C1.C1Preview.RenderTable(Pdoc)
        Dim RTGrid As New C1.C1Preview.RenderTable(Pdoc)
        Pdoc.Clear()
        Pdoc.Style.FontName = "Times New Roman"
        ' The company name printed in the header comes from the first row of the system values
        ' table.
        SysVar.TSysValueTable.First()
        Pdoc.PageLayout.PageHeader = RTVert
        RTVert.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        RTVert.Cells(0, 0).Style.FontBold = True
        RTVert.Cells(1, 0).Text = "PAYABLES PAYMENT # " & nPayTrans
        RTVert.Cells(1, 1).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        ' [PageNo] and [PageCount] are C1 Preview tags that are filled in when the document is
        ' generated.
        RTVert.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        RTPay.Cells(0, 0).Text = "Vendor: " & cVend & "  " & SysFunc.GetVendorName(cVend)
        RTPay.Cells(1, 0).Text = "Paid: " & Format(DBFOpen.GetDateData(SysVar.TPayCashTable, "PayDate"), "MMM dd, yyyy") & _
            "    " & DBFOpen.GetStrData(SysVar.TPayCashTable, "PayType").ToString.Trim & " # " & DBFOpen.GetStrData(SysVar.TPayCashTable, "CheqNo").ToString.Trim & _
            "  of " & Format(DBFOpen.GetDateData(SysVar.TPayCashTable, "CheqDate"), "MMM dd, yyyy")
        RTPay.Cells(2, 0).Text = "Amount: " & Format(DBFOpen.GetDoubleData(SysVar.TPayCashTable, "Amount"), "$###,###,##0.00") & _
            "    " & DBFOpen.GetStrData(SysVar.TPayCashTable, "Notes").ToString.Trim
        RTPay.Style.Spacing.Bottom = "5mm"
        RTGrid.Cells(0, 0).Text = "Invoice #"
        RTGrid.Cells(0, 1).Text = "Invoice Date"
        RTGrid.Cells(0, 2).Text = "Description"
        RTGrid.Cells(0, 3).Text = "Invoice Total"
        RTGrid.Cells(0, 4).Text = "Amount Paid"
        RTGrid.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        RTGrid.Cols(0).Width = 1.5
        RTGrid.Cols(1).Width = 1.1
        RTGrid.Cols(2).Width = 2.8
        RTGrid.Cols(3).Width = 1.1
        RTGrid.Cols(4).Width = 1.1
        ' The LEFT JOIN keeps a detail line even when no PAYABLE row matches it; its date and
        ' total are then left blank through the IsDBNull checks.
        For Each r As DataRow In EditTable.SqlTable("SELECT D.INVOICENUM, P.INVDATE, P.DESCRIPT, P.TOTAL, D.AMOUNT FROM PAYDET D LEFT JOIN PAYABLE P ON P.PAYID = D.PAYID WHERE D.PAYTRANS = @P ORDER BY D.INVOICENUM", "@P", nPayTrans).Rows
            RTGrid.Cells(nRow, 0).Text = r(0).ToString.Trim
            If Not IsDBNull(r(1)) Then RTGrid.Cells(nRow, 1).Text = Format(r(1), "MMM dd, yyyy")
            RTGrid.Cells(nRow, 2).Text = r(2).ToString.Trim
            If Not IsDBNull(r(3)) Then RTGrid.Cells(nRow, 3).Text = Format(r(3), "###,###,##0.00")
            RTGrid.Cells(nRow, 4).Text = Format(r(4), "###,###,##0.00")
            ' The printed total adds up the detail amounts; it does not read the payment's Amount
            ' shown above.
            nTot += CDbl(r(4))
            nRow = nRow + 1
        Next
        ' The total goes one row past the last detail line; with no detail lines it lands in row
        ' 1, right under the headings.
        RTGrid.Cells(nRow, 2).Text = "Total Paid"
        RTGrid.Cells(nRow, 4).Text = Format(nTot, "$###,###,##0.00")
        RTGrid.Rows(nRow).Style.FontBold = True
        ' The money columns are right-aligned after filling, and the setting covers every row,
        ' including the total.
        RTGrid.Cols(3).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        RTGrid.Cols(4).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        RTGrid.Style.GridLines.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        ' Only the payment block and the grid are added to the body, because the header table is
        ' already the page header.
        Pdoc.Body.Children.Add(RTPay)
        Pdoc.Body.Children.Add(RTGrid)
    End Sub
End Class
