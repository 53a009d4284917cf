' Builds a customer list report in the form's shared document Pdoc and shows it through
' PreviewNew, either for preview or for printing. Both buttons follow the same sequence: disable
' the buttons, call PrintCustList to fill Pdoc, call Generate to lay out the pages, show the
' dialog, then Clear Pdoc so the next run starts from an empty document. PrintCustList reads the
' company name from the system values table for a page header, then walks the customer table in
' the order chosen by three mutually exclusive sort checkboxes. It can skip inactive customers and
' add address lines, and it ends with a customer count. Pdoc lives for the life of the form and is
' disposed when the form closes.
Imports System.Data.SqlClient
Imports VB = Microsoft.VisualBasic
Imports C1.C1Preview
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Input
Imports C1.Win.C1List
Public Class PrCustList

    Private Sub PrCustList_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Pdoc is shared by every preview and print run, so it is disposed only here, when the
        ' form closes.
        Pdoc.Dispose()
        GC.Collect()
    End Sub
    Private Sub PrCustList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter acts like Tab, moving focus to the next control; marking the key handled stops its
        ' default processing.
        If e.KeyCode = Keys.Enter Then

            e.Handled = True
            SendKeys.Send("{Tab}")

        End If
    End Sub
    Private Sub PrCustList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ToolTip.SetToolTip(Me.btnExit, "Close and Exit Print Customer List")
        ToolTip.SetToolTip(Me.btnPrint, "Print Customer List directly to Printer")
        ToolTip.SetToolTip(Me.btnPreview, "Preview Customer List")
        ToolTip.SetToolTip(Me.ChkDetail, "Print Customer Detail. Multiple lines per customer")
        ToolTip.SetToolTip(Me.ChkCustId, "Check - To Sort Report by Customer Code")
        ToolTip.SetToolTip(Me.ChkName, "Check - To Sort Report by Customer Name")
        ToolTip.SetToolTip(Me.ChkPhone, "Check - To Sort Report by Customer Telephone Number")
        ToolTip.SetToolTip(Me.ChkActive, "Check - To print Active (Current) Customers only")
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub
    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
    Private Sub btnPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPreview.Click

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        ' The buttons stay disabled while the document is built and its dialog is open, so a
        ' second run or a close cannot start partway through.
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False

        ' PrintCustList only adds content to Pdoc; Generate must run before the dialog so pages
        ' exist to show. Clear afterwards matters because each run appends a new table to
        ' Pdoc.Body, so without it a second run would repeat the list.
        PrintCustList()
        Pdoc.Generate()
        Dim frmPreview As New PreviewNew(Pdoc, "Print Customer List", False)
        frmPreview.ShowDialog(Me)
        frmPreview.Dispose()
        Pdoc.Clear()
        GC.Collect()
        Me.Focus()

        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub
    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        PrintCustList()
        Pdoc.Generate()
        ' This matches the preview path except for the third argument to PreviewNew, which is True
        ' here.
        Dim frmPreview As New PreviewNew(Pdoc, "Print Customer List", True)
        frmPreview.ShowDialog(Me)
        frmPreview.Dispose()
        Pdoc.Clear()
        GC.Collect()
        Me.Focus()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True

    End Sub

    ''' <summary>
    ''' The three sort checkboxes act like radio buttons: checking one unchecks the other two. All
    ''' three may be unchecked, and PrintCustList then sorts by customer code.
    ''' </summary>
    Private Sub ChkCustId_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkCustId.CheckedChanged
        If Me.ChkCustId.Checked = True Then
            Me.ChkName.Checked = False
            Me.ChkPhone.Checked = False
        End If
    End Sub

    Private Sub ChkName_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkName.CheckedChanged
        If Me.ChkName.Checked = True Then
            Me.ChkCustId.Checked = False
            Me.ChkPhone.Checked = False
        End If
    End Sub
    Private Sub ChkPhone_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkPhone.CheckedChanged
        If Me.ChkPhone.Checked = True Then
            Me.ChkCustId.Checked = False
            Me.ChkName.Checked = False
        End If
    End Sub
    ''' <summary>
    ''' Fills Pdoc with a page header table (rt) and a body table (rt2) but does not generate it;
    ''' callers must call Generate and later Clear.
    ''' </summary>
    Private Sub PrintCustList()

        Dim lRowCount As Integer = 0
        Dim sCity As String = ""



        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        Dim rt As New RenderTable(Pdoc)
        Dim rt2 As New RenderTable(Pdoc)
        '-----Set Pagesetup Parameters Here-----
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"

        ' Moving to the first record makes the following GetStrData read the Company value from
        ' that row.
        SysVar.TSysValueTable.First()

        '-----Open Header and Establish Values----- 
        Pdoc.PageLayout.PageHeader = rt
        '-----Adjust Column Widths-----
        rt.Cols(0).SizingMode = TableSizingModeEnum.Auto
        rt.Cols(1).SizingMode = TableSizingModeEnum.Auto
        rt.Cols(2).SizingMode = TableSizingModeEnum.Auto
        rt.Style.Spacing.Bottom = "2mm"
        '-----Adjust Text Alignment-----
        rt.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Left
        rt.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
        rt.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right
        '-----Print Static Headers----- 
        rt.Cells(0, 0).SpanCols = 3
        rt.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        rt.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        rt.Cells(0, 0).Style.FontSize = 12
        rt.Cells(0, 0).Style.FontBold = True
        rt.Cells(0, 0).Style.FontUnderline = True
        '-----Print Static Headers----- 
        rt.Cells(1, 0).Text = "Date: " & VB.Format(Now.Date, "MMM dd, yyyy")
        rt.Cells(1, 0).Style.FontSize = 10
        rt.Cells(1, 0).Style.FontBold = True
        rt.Cells(1, 1).Text = "CUSTOMER LIST"
        rt.Cells(1, 1).Style.FontSize = 10
        rt.Cells(1, 1).Style.FontBold = True
        rt.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        rt.Cells(1, 2).Style.FontSize = 10
        rt.Cells(1, 2).Style.FontBold = True
        '-----Establish Detail Headers-----
        rt2.Cells(0, 0).Text = "Customer Code"
        rt2.Cells(0, 1).Text = "Customer Name"
        rt2.Cells(0, 2).Text = "Telephone #"
        rt2.Cells(0, 3).Text = "Cellular #"
        rt2.Cells(0, 4).Text = "FAX #"
        rt2.Cells(0, 5).Text = "Contact"

        lRowCount = 0

        ' Marking row 0 as a page header makes the column captions repeat at the top of each page
        ' the table runs onto.
        rt2.RowGroups(0, 1).PageHeader = True
        rt2.Cols(0).Width = 1.4
        rt2.Cols(1).Width = 2.4
        rt2.Cols(2).Width = 1
        rt2.Cols(3).Width = 1
        rt2.Cols(4).Width = 1
        rt2.Cols(5).Width = 1.5


        rt2.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        rt2.Rows(0).Style.TextAlignVert = AlignVertEnum.Center
        rt2.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center
        rt2.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)
        ' lRowCount always holds the next free row of rt2; row 0 holds the captions, so data
        ' starts at row 1.
        lRowCount = 1


        Dim HaveCust As Boolean = True
        Dim CustCount As Long = 0
        lblMsg.Visible = True
        lblMsg.Text = "Processing Customer..."
        lblMsg.Refresh()
        ' Customer code is the default order. A checked name or phone box overrides it, and if
        ' both were somehow checked, phone would win because it is set last.
        SysVar.TCustomerTable.ActiveIndex = "CUSTOMER_CUSTID"
        If ChkName.Checked = True Then SysVar.TCustomerTable.ActiveIndex = "CUSTOMER_COMPANY"
        If ChkPhone.Checked = True Then SysVar.TCustomerTable.ActiveIndex = "CUSTOMER_PHONE"
        SysVar.TCustomerTable.First()


        ' HaveCust is reset to True for every record, so only the Active test below can exclude a
        ' customer.
        Do While Not SysVar.TCustomerTable.EndOfTable

            HaveCust = True
            ' The Active field is tested only when ChkActive is checked; otherwise every customer
            ' is listed.
            If ChkActive.Checked = True Then
                If DBFOpen.GetBooleanData(SysVar.TCustomerTable, "Active") = False Then
                    HaveCust = False
                End If
            End If

            If HaveCust = True Then

                ' CustCount counts customers, not rows, so detail lines do not inflate the total.
                CustCount = CustCount + 1
                lblMsg.Text = "Processing Customer: " & DBFOpen.GetStrData(SysVar.TCustomerTable, "Cust_Id").ToString.Trim
                lblMsg.Refresh()
                rt2.Cells(lRowCount, 0).Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Cust_Id").ToString.Trim
                rt2.Cells(lRowCount, 1).Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim
                ' The raw phone values go to ReturnPhoneFormat untrimmed, unlike the text fields
                ' around them.
                rt2.Cells(lRowCount, 2).Text = SysFunc.ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TCustomerTable, "Phone").ToString)
                rt2.Cells(lRowCount, 3).Text = SysFunc.ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TCustomerTable, "CellNo").ToString)
                rt2.Cells(lRowCount, 4).Text = SysFunc.ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TCustomerTable, "Fax").ToString)
                rt2.Cells(lRowCount, 5).Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Contact").ToString.Trim
                rt2.Rows(lRowCount).Style.Font = New Font("Times New Roman", 9, FontStyle.Regular)
                lRowCount = lRowCount + 1
                ' Each non-blank detail line gets its own row with text only in the name column,
                ' and blank lines are skipped. For example, a customer with Addr1 set, Addr2 blank
                ' and a city present uses three rows: the main row, Addr1 and the city line.
                If ChkDetail.Checked = True Then
                    If DBFOpen.GetStrData(SysVar.TCustomerTable, "Addr1").ToString.Trim.Length > 0 Then
                        rt2.Cells(lRowCount, 1).Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Addr1").ToString.Trim
                        rt2.Rows(lRowCount).Style.Font = New Font("Times New Roman", 9, FontStyle.Regular)
                        lRowCount = lRowCount + 1
                    End If
                    If DBFOpen.GetStrData(SysVar.TCustomerTable, "Addr2").ToString.Trim.Length > 0 Then
                        rt2.Cells(lRowCount, 1).Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Addr2").ToString.Trim
                        rt2.Rows(lRowCount).Style.Font = New Font("Times New Roman", 9, FontStyle.Regular)
                        lRowCount = lRowCount + 1
                    End If
                    ' City, province and postal code are combined by CityProv, and the row is
                    ' added only if the trimmed result is not empty.
                    sCity = SysFunc.CityProv(DBFOpen.GetStrData(SysVar.TCustomerTable, "City").ToString, DBFOpen.GetStrData(SysVar.TCustomerTable, "Province").ToString, _
                                     DBFOpen.GetStrData(SysVar.TCustomerTable, "PostalCode").ToString)
                    sCity = sCity.ToString.Trim
                    If sCity.ToString.Length > 0 Then
                        rt2.Cells(lRowCount, 1).Text = sCity.ToString.Trim
                        rt2.Rows(lRowCount).Style.Font = New Font("Times New Roman", 9, FontStyle.Regular)
                        lRowCount = lRowCount + 1
                    End If
                End If
            End If
            SysVar.TCustomerTable.Next()
        Loop
        ' After the loop, lRowCount is the first unused row. That row becomes a grey separator,
        ' the next row holds the total, and one more grey row closes the table. With five
        ' customers and no detail, rows 1 to 5 are data, row 6 is grey, row 7 is the total and row
        ' 8 is grey.
        rt2.Rows(lRowCount).Style.BackColor = Color.FromArgb(225, 225, 225)
        lRowCount = lRowCount + 1
        rt2.Cells(lRowCount, 0).Text = " TOTAL:"
        ' The format adds group separators and keeps at least one digit, so 1234 prints as 1,234
        ' and 0 prints as 0.
        rt2.Cells(lRowCount, 1).Text = "Total Customers: " & VB.Format(CustCount, "###,###,##0")
        rt2.Rows(lRowCount).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        lRowCount = lRowCount + 1
        rt2.Rows(lRowCount).Style.BackColor = Color.FromArgb(225, 225, 225)
        lRowCount = lRowCount + 1
        ' These table-wide styles are set after the rows are filled and apply to every cell,
        ' including the captions and the total rows.
        rt2.CellStyle.FontSize = 9
        rt2.CellStyle.Padding.All = "1mm"
        rt2.Style.Borders.All = New LineDef("1pt", Color.Black)
        rt2.Style.GridLines.All = New LineDef("1pt", Color.Black)
        rt2.Style.GridLines.Horz = New LineDef("1pt", Color.Black)
        rt2.Style.GridLines.Vert = New LineDef("1pt", Color.Black)
        ' Only rt2 is added to the body; rt is already attached as the page header, so the locals
        ' can be dropped afterwards.
        Pdoc.Body.Children.Add(rt2)
        rt2 = Nothing
        rt = Nothing
        lRowCount = 0
        sCity = Nothing
        HaveCust = False
        CustCount = 0
        lblMsg.Visible = False
    End Sub
End Class
