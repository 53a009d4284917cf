Imports C1.C1Preview
Imports VistaDB.Provider

''' <summary>
''' Plain list report behind PrCashOut, PrBadDebt, PrHours, PrHoursCost, PrDeposit and PrInvLab: the
''' rows of one query, grouped on its first column, with group and grand totals of the money and hour
''' columns, built into Pdoc and shown through PreviewNew. The date range and customer boxes show only
''' for a report that uses them.
''' </summary>
Public Class PrList
    ''' <summary>Report heading, also the preview caption.</summary>
    Protected cTitle As String = ""
    ''' <summary>SELECT … WHERE …; @FromDate/@ToDate when lDates, @CustId added on cCustCol.</summary>
    Protected cSql As String = ""
    ''' <summary>
    ''' ORDER BY list; it must start with the first selected column, since PrintList starts a new
    ''' group whenever that column changes.
    ''' </summary>
    Protected cOrder As String = ""
    Protected lDates As Boolean = False
    ''' <summary>Column the customer code limits; "" hides the customer box.</summary>
    Protected cCustCol As String = ""
    ''' <summary>"format:Heading:width" of each query column in turn: D date, M money, N hours (both totalled), P phone, else text.</summary>
    Protected cCols() As String = {}

    Private Sub PrList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Text = cTitle
        ToolTip.SetToolTip(btnExit, "Close and Exit " & cTitle)
        ToolTip.SetToolTip(btnPrint, cTitle & " directly to Printer")
        ToolTip.SetToolTip(btnPreview, "Preview " & cTitle)
        ToolTip.SetToolTip(C1DFromDate, "Print From Date")
        ToolTip.SetToolTip(C1DToDate, "Print To Date")
        ToolTip.SetToolTip(txtCust_Code, "Enter Customer Code (blank for all) - Press F5 or Double Click to Search / Browse Customer list")
        ' The date and customer controls show only for reports that set lDates or cCustCol.
        For Each c As Control In New Control() {lblFrom, C1DFromDate, lblTo, C1DToDate}
            c.Visible = lDates
        Next
        For Each c As Control In New Control() {lblCode, txtCust_Code, lblCustName}
            c.Visible = cCustCol.Length > 0
        Next
        ' Defaults: from 30 days back to today, and an empty customer code meaning all customers.
        C1DFromDate.Value = DateAdd(DateInterval.Day, -30, Now.Date)
        C1DToDate.Value = Now.Date
        txtCust_Code.Clear()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub PrList_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Pdoc is owned by this form and disposed only when the form closes; each run just clears
        ' it.
        Pdoc.Dispose()
        GC.Collect()
    End Sub

    Private Sub PrList_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click, btnPrint.Click
        If lDates Then
            ' Date checks apply only to date reports; a blank date or a From date after the To
            ' date stops the run, while equal dates pass.
            If C1DFromDate.ValueIsDbNull Or C1DToDate.ValueIsDbNull Then
                MsgBox("Error in From / To Date!", MsgBoxStyle.OkOnly, "Date Validation")
                Exit Sub
            End If
            If CDate(C1DFromDate.Value).Date > CDate(C1DToDate.Value).Date Then
                MsgBox("Error in Date Range!", MsgBoxStyle.OkOnly, "Date Range Validation")
                Exit Sub
            End If
        End If
        Cursor.Current = Cursors.WaitCursor
        ' The buttons stay off while the document is built and shown, so a second click cannot add
        ' to Pdoc mid-run.
        btnPreview.Enabled = False
        btnPrint.Enabled = False
        btnExit.Enabled = False
        PrintList()
        Pdoc.Generate()
        ' The third argument is True only for Print; Print shows the preview modelessly and
        ' Preview shows it as a modal dialog.
        Dim ePview As New PreviewNew(Pdoc, cTitle, sender Is btnPrint)
        If sender Is btnPrint Then ePview.Show(Me) Else ePview.ShowDialog(Me)
        ePview.Dispose()
        ' PrintList adds its table to Pdoc's body, so the body is emptied here for the next run.
        Pdoc.Clear()
        GC.Collect()
        btnPreview.Enabled = True
        btnPrint.Enabled = True
        btnExit.Enabled = True
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub LookCustomer()
        ' The browse form hands back its choice through the shared SysVar.iStrData, which is
        ' primed here with a space and read only when the form returns OK.
        SysVar.iStrData = " "
        Dim iBrowseFrm As New LookCust(txtCust_Code.Text.ToString, "CUSTID")
        If iBrowseFrm.ShowDialog(Me) = DialogResult.OK Then txtCust_Code.Text = SysVar.iStrData.ToString.Trim
        iBrowseFrm.Dispose()
    End Sub

    Private Sub txtCust_Code_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCust_Code.DoubleClick
        LookCustomer()
    End Sub

    Private Sub txtCust_Code_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtCust_Code.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookCustomer()
        End If
    End Sub

    Private Sub txtCust_Code_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCust_Code.Validating
        ' The code is upper-cased and trimmed for the lookup, and the name label is cleared first
        ' so a blank code leaves no stale name.
        Dim cCust As String = txtCust_Code.Text.ToString.ToUpper.Trim
        lblCustName.ResetText()
        If cCust.Length = 0 Then Exit Sub
        ' The key uses the same FillInSpace(…, 20) form as the @CustId parameter bound in
        ' PrintList.
        If SysVar.TCustomerTable.Find("CUST_ID:" & SysFunc.PrepareStr(SysFunc.FillInSpace(cCust, 20)), "CUSTOMER_CUSTID", False, False) Then
            lblCustName.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim
        Else
            MsgBox("Customer Code NOT on File.", MsgBoxStyle.Critical, "Customer Code Validation")
            txtCust_Code.Clear()
            ' An unknown code is cleared, and the cancel keeps focus in the box until the code is
            ' valid or blank.
            e.Cancel = True
        End If
    End Sub

    ''' <summary>Row 0 holds the headings (repeated on each page); each group has a heading row, its rows and a totals row.</summary>
    Private Sub PrintList()
        ' Each cCols entry is split into its parts: M:PAID:1.1 gives M, PAID and 1.1. Entry 0 is
        ' the grouping column, and entries 1 onward are the printed columns.
        Dim a()() As String = cCols.Select(Function(c) c.Split(":"c)).ToArray()
        ' nCols counts the printed columns; the total arrays run from 0 to nCols and are indexed
        ' by entry number, so slot 0 is unused.
        Dim nCols As Integer = a.Length - 1
        Dim nTot(nCols) As Double
        Dim nGrand(nCols) As Double
        Dim cCust As String = txtCust_Code.Text.ToString.Trim
        Dim tHead As New RenderTable(Pdoc)
        Dim tbl As New RenderTable(Pdoc)
        Pdoc.PageLayout.PageSettings.Landscape = True
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"
        SysVar.TSysValueTable.First()
        Pdoc.PageLayout.PageHeader = tHead
        tHead.Style.Spacing.Bottom = "2mm"
        tHead.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Left
        tHead.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
        tHead.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right
        tHead.Cells(0, 0).SpanCols = 3
        tHead.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        tHead.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        tHead.Cells(0, 0).Style.FontSize = 12
        tHead.Cells(0, 0).Style.FontUnderline = True
        tHead.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        ' The page title drops Print from cTitle, e.g. Print Bad Debt List by Customer becomes BAD
        ' DEBT LIST BY CUSTOMER.
        tHead.Cells(1, 1).Text = cTitle.Replace("Print ", "").ToUpper
        tHead.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        tHead.Cells(2, 0).SpanCols = 3
        tHead.Cells(2, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        If lDates Then tHead.Cells(2, 0).Text = "From Date: " & Format(C1DFromDate.Value, "MMM dd, yyyy") & " TO: " & Format(C1DToDate.Value, "MMM dd, yyyy")
        ' The customer filter is appended to the date line, or stands alone after Trim when there
        ' are no dates.
        If cCust.Length > 0 Then tHead.Cells(2, 0).Text = (tHead.Cells(2, 0).Text & "   Customer: " & cCust & " " & lblCustName.Text).Trim
        tHead.Style.FontSize = 10
        tHead.Style.FontBold = True

        tbl.RowGroups(0, 1).PageHeader = True
        For i As Integer = 1 To nCols
            tbl.Cells(0, i - 1).Text = a(i)(1)
            ' Width is the third part read through Val, e.g. 1.1 for M:PAID:1.1; money and hours
            ' columns are right-aligned.
            tbl.Cols(i - 1).Width = CDbl(Val(a(i)(2)))
            If a(i)(0) = "M" Or a(i)(0) = "N" Then tbl.Cols(i - 1).Style.TextAlignHorz = AlignHorzEnum.Right
        Next
        tbl.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 8, FontStyle.Bold)
        tbl.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center
        tbl.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)
        lblMsg.Visible = True
        lblMsg.Text = "Processing " & cTitle.Replace("Print ", "") & "..."
        lblMsg.Refresh()

        Dim iDs As New DataSet
        ' The customer filter is added only when the report has a customer column and a code is
        ' entered; for PrDeposit with a code, the statement ends WHERE ZEROBAL = False AND CUST_ID
        ' = @CustId ORDER BY CUST_ID, DEPDATE, DEPID.
        Dim cStmt As String = cSql & If(cCustCol.Length > 0 And cCust.Length > 0, " AND " & cCustCol & " = @CustId", "") & " ORDER BY " & cOrder
        Try
            Dim DataAdapter As New VistaDBDataAdapter(cStmt, SysVar.TConn)
            If lDates Then
                DataAdapter.SelectCommand.Parameters.AddWithValue("@FromDate", SysFunc.RetDBDateFormat(CDate(C1DFromDate.Value)))
                DataAdapter.SelectCommand.Parameters.AddWithValue("@ToDate", SysFunc.RetDBDateFormatTime(CDate(C1DToDate.Value)))
            End If
            If cCust.Length > 0 Then DataAdapter.SelectCommand.Parameters.AddWithValue("@CustId", SysFunc.FillInSpace(cCust, 20))
            DataAdapter.Fill(iDs, "LIST")
            DataAdapter.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, cTitle & " - SQL Error")
            iDs.Tables.Add("LIST")
        End Try

        Dim nRow As Integer = 1
        ' Nothing marks that no group has started yet, so the first row always opens a group.
        Dim cGroup As String = Nothing
        ' Writes a label and the money and hours totals of n into the next row in bold, then moves
        ' past that row.
        Dim AddTotals = Sub(cLabel As String, n() As Double)
                            tbl.Cells(nRow, 0).Text = cLabel
                            For i As Integer = 1 To nCols
                                If a(i)(0) = "M" Then tbl.Cells(nRow, i - 1).Text = Format(n(i), "$###,###,##0.00")
                                If a(i)(0) = "N" Then tbl.Cells(nRow, i - 1).Text = Format(n(i), "###,###,##0.00")
                            Next
                            tbl.Rows(nRow).Style.Font = New Font("TIMES NEW ROMAN", 8, FontStyle.Bold)
                            nRow += 1
                        End Sub
        For Each r As DataRow In iDs.Tables("LIST").Rows
            Dim cVal As String = r(0).ToString.Trim
            ' Groups are compared on the trimmed first column; rows with equal values must be
            ' adjacent, which the ORDER BY provides.
            If cGroup Is Nothing OrElse cVal <> cGroup Then
                If cGroup IsNot Nothing Then AddTotals(" " & a(0)(1) & " TOTALS:", nTot)
                cGroup = cVal
                ' Group sums restart at zero for each new group, after the previous group's totals
                ' row.
                Array.Clear(nTot, 0, nTot.Length)
                ' The group heading joins the grouping heading and the value, and spans every
                ' printed column.
                tbl.Cells(nRow, 0).SpanCols = nCols
                tbl.Cells(nRow, 0).Text = a(0)(1) & ": " & cVal
                tbl.Rows(nRow).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
                tbl.Rows(nRow).Style.BackColor = Color.FromArgb(225, 225, 225)
                nRow += 1
            End If
            For i As Integer = 1 To nCols
                Dim v As Object = r(i)
                ' A null money or hours value becomes 0, so it prints $0.00 or 0.00 and adds
                ' nothing; any other null prints blank.
                If IsDBNull(v) Then v = If(a(i)(0) = "M" Or a(i)(0) = "N", CObj(0.0), " ")
                Select Case a(i)(0)
                    ' Dates print as MMM dd, yyyy; a value that is not a date prints blank.
                    Case "D" : tbl.Cells(nRow, i - 1).Text = If(IsDate(v), Format(CDate(v), "MMM dd, yyyy"), " ")
                    Case "M" : tbl.Cells(nRow, i - 1).Text = Format(CDbl(v), "$###,###,##0.00")
                    Case "N" : tbl.Cells(nRow, i - 1).Text = Format(CDbl(v), "###,###,##0.00")
                    Case "P" : tbl.Cells(nRow, i - 1).Text = SysFunc.ReturnPhoneFormat(v.ToString)
                    Case Else : tbl.Cells(nRow, i - 1).Text = v.ToString.Trim
                End Select
                If a(i)(0) = "M" Or a(i)(0) = "N" Then
                    ' Both sums are rounded to cents at each step, e.g. 0.10 + 0.20 stays 0.30.
                    nTot(i) = Math.Round(nTot(i) + CDbl(v), 2)
                    nGrand(i) = Math.Round(nGrand(i) + CDbl(v), 2)
                End If
            Next
            tbl.Rows(nRow).Style.Font = New Font("TIMES NEW ROMAN", 8, FontStyle.Regular)
            nRow += 1
        Next
        ' The last group gets its totals here, since no later row triggers them.
        If cGroup IsNot Nothing Then AddTotals(" " & a(0)(1) & " TOTALS:", nTot)
        ' One empty spanning row separates the grand totals from the last group; an empty result
        ' gives the headings, this row and zero grand totals.
        tbl.Cells(nRow, 0).SpanCols = nCols
        nRow += 1
        AddTotals(" GRAND TOTALS:", nGrand)
        tbl.CellStyle.FontSize = 9
        tbl.CellStyle.Padding.All = "1mm"
        tbl.Style.Borders.All = New LineDef("1pt", Color.Black)
        tbl.Style.GridLines.All = New LineDef("1pt", Color.Black)
        Pdoc.Body.Children.Add(tbl)
        iDs.Dispose()
        lblMsg.Visible = False
    End Sub
End Class
