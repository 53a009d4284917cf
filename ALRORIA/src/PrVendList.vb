' Builds a vendor list report in the C1 preview document Pdoc and shows it in a PreviewNew window.
' The Preview and Print buttons follow the same order: disable the buttons, fill Pdoc through
' PrintVendList, call Generate, pass Pdoc to PreviewNew, then Clear Pdoc. PrintVendList takes the
' company name from TSysValueTable for the page header. It then walks TVendorTable in the chosen
' sort order, writing one row per vendor, optional address rows, and a total row. The two sort
' check boxes exclude each other, and Pdoc is disposed only when the form closes.
Imports C1.C1Preview
Imports System.Windows.Forms

Public Class PrVendList

    Private Sub PrVendList_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Pdoc is reused by every Preview or Print run, which only Clear it, so it is released
        ' here.
        Pdoc.Dispose()
        GC.Collect()
    End Sub

    Private Sub PrVendList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        ' Enter acts like Tab and moves focus to the next control; Handled keeps the Enter from
        ' being processed further.
        e.Handled = True : SendKeys.Send("{Tab}")
    End Sub

    Private Sub PrVendList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ToolTip.SetToolTip(btnExit, "Close and Exit Print Vendor List")
        ToolTip.SetToolTip(btnPrint, "Print Vendor List directly to Printer")
        ToolTip.SetToolTip(btnPreview, "Preview Vendor List")
        ToolTip.SetToolTip(ChkDetail, "Print Vendor Detail. Multiple lines per Vendor")
        ToolTip.SetToolTip(ChkVendId, "Check - To Sort Report by Vendor Code")
        ToolTip.SetToolTip(ChkName, "Check - To Sort Report by Vendor Name")

        Cursor.Current = Cursors.Default

    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Dim Preview As PreviewNew

        Cursor.Current = Cursors.WaitCursor

        ' The buttons stay disabled while Pdoc is built, so no second run or close can begin
        ' halfway.
        btnPreview.Enabled = False : btnExit.Enabled = False : btnPrint.Enabled = False

        PrintVendList()
        ' Generate must come after PrintVendList, because it lays out the content PrintVendList
        ' added to Pdoc.
        Pdoc.Generate()

        Preview = New PreviewNew(Pdoc, "Print Vendor List", False)
        ' ShowDialog blocks until the user closes the preview, so Dispose and Clear run only after
        ' that.
        Preview.ShowDialog(Me)
        Preview.Dispose()

        ' Clearing Pdoc keeps the next PrintVendList from adding a second table to the old body.
        Pdoc.Clear()
        GC.Collect()

        btnPreview.Enabled = True : btnExit.Enabled = True : btnPrint.Enabled = True

        Cursor.Current = Cursors.Default

    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim Preview As PreviewNew

        Cursor.Current = Cursors.WaitCursor

        btnPreview.Enabled = False : btnExit.Enabled = False : btnPrint.Enabled = False

        Cursor.Current = Cursors.WaitCursor

        PrintVendList()
        Pdoc.Generate()
        Preview = New PreviewNew(Pdoc, "Print Vendor List", True)
        ' Show returns at once, unlike ShowDialog in btnPreview_Click, so the Dispose and Clear
        ' that follow run right after the window opens.
        Preview.Show(Me)
        Preview.Dispose()

        Pdoc.Clear()
        GC.Collect()
        Me.Focus()

        Cursor.Current = Cursors.Default

        btnPreview.Enabled = True : btnExit.Enabled = True : btnPrint.Enabled = True

    End Sub

    Private Sub ChkVendId_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkVendId.CheckedChanged
        ' Checking one sort box unchecks the other, but both may be unchecked; then PrintVendList
        ' uses the vendor code order.
        If ChkVendId.Checked = True Then ChkName.Checked = False
    End Sub

    Private Sub ChkName_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkName.CheckedChanged
        If ChkName.Checked = True Then ChkVendId.Checked = False
    End Sub

    Private Sub PrintVendList()

        ' J is the index of the next row to write in the body table T.
        Dim J As Integer = 0, Address As String = ""
        Dim TotalVendors As Long = 0
        Dim trHead As New RenderTable(Pdoc), T As New RenderTable(Pdoc)

        With Pdoc
            .PageLayout.PageSettings.BottomMargin = ".3in"
            .PageLayout.PageSettings.TopMargin = ".3in"
            .PageLayout.PageSettings.RightMargin = ".3in"
            .PageLayout.PageSettings.LeftMargin = ".3in"
            .Style.FontName = "Times New Roman"
        End With

        ' TSysValueTable is moved to its first record so the Company field is read from it.
        TSysValueTable.First()

        ' trHead becomes the page header, so it is repeated at the top of every page.
        Pdoc.PageLayout.PageHeader = trHead
        trHead.Cols(0).SizingMode = TableSizingModeEnum.Star
        trHead.Cols(1).SizingMode = TableSizingModeEnum.Star
        trHead.Cols(2).SizingMode = TableSizingModeEnum.Star
        trHead.Style.Spacing.Bottom = "2mm"
        trHead.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Left
        trHead.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
        trHead.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right

        ' Row 0 of the header holds only the company name, spread over all three columns.
        trHead.Cells(0, 0).SpanCols = 3
        trHead.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        trHead.Cells(0, 0).Text = GetStrData(TSysValueTable, "Company").ToString.Trim
        trHead.Cells(0, 0).Style.FontSize = 12.0#
        trHead.Cells(0, 0).Style.FontBold = True
        trHead.Cells(0, 0).Style.FontUnderline = True

        trHead.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        trHead.Cells(1, 0).Style.FontSize = 10.0#
        trHead.Cells(1, 0).Style.FontBold = True
        trHead.Cells(1, 1).Text = "VENDOR LIST"
        trHead.Cells(1, 1).Style.FontSize = 10.0#
        trHead.Cells(1, 1).Style.FontBold = True
        ' The C1 preview fills in [PageNo] and [PageCount] for each page.
        trHead.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        trHead.Cells(1, 2).Style.FontSize = 10.0#
        trHead.Cells(1, 2).Style.FontBold = True

        'Print Rows
        J = 0
        ' Row 0 of T is marked as a header group, so the column titles repeat on each page the
        ' table runs onto.
        T.RowGroups(0, 1).PageHeader = True
        T.Cells(0, 0).Text = "Vendor Code"
        T.Cells(0, 1).Text = "Vendor Name"
        T.Cells(0, 2).Text = "Telephone #"
        T.Cells(0, 3).Text = "Cellular #"
        T.Cells(0, 4).Text = "FAX #"
        T.Cells(0, 5).Text = "Contact"

        T.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 9.0!, FontStyle.Bold)
        T.Rows(0).Style.TextAlignVert = AlignVertEnum.Center
        T.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center
        T.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)

        'Adjust Col width
        T.Cols(0).Width = 1.4
        T.Cols(1).Width = 2.6
        T.Cols(2).Width = 0.9
        T.Cols(3).Width = 0.9
        T.Cols(4).Width = 0.9
        T.Cols(5).Width = 1.5

        ' Data rows start at 1 because row 0 holds the column titles.
        J = 1
        TotalVendors = 0

        lblMsg.Visible = True
        lblMsg.Text = "Processing Vendor..."
        lblMsg.Refresh()

        ' The code index is the default; the name index is used only when ChkName is checked.
        TVendorTable.ActiveIndex = "VENDOR_VENDOR"
        If ChkName.Checked = True Then TVendorTable.ActiveIndex = "VENDOR_NAME"

        TVendorTable.First()
        ' TotalVendors counts records, not rows, and one vendor can take up to four rows with
        ' detail on. For example, a vendor with Addr1 and a city but no Addr2 takes three rows.
        Do Until TVendorTable.EndOfTable
            TotalVendors += 1

            lblMsg.Text = "Processing Vendor: " & GetStrData(TVendorTable, "Vendor").ToString.Trim
            lblMsg.Refresh()

            T.Cells(J, 0).Text = GetStrData(TVendorTable, "Vendor").ToString.Trim
            T.Cells(J, 1).Text = GetStrData(TVendorTable, "Name").ToString.Trim
            T.Cells(J, 2).Text = ReturnPhoneFormat(GetStrData(TVendorTable, "Phone").ToString)
            T.Cells(J, 3).Text = ReturnPhoneFormat(GetStrData(TVendorTable, "CellNo").ToString)
            T.Cells(J, 4).Text = ReturnPhoneFormat(GetStrData(TVendorTable, "Fax").ToString)
            T.Cells(J, 5).Text = GetStrData(TVendorTable, "Contact").ToString.Trim
            T.Rows(J).Style.Font = New Font("TIMES NEW ROMAN", 9.0!, FontStyle.Regular)
            J += 1
            If ChkDetail.Checked = True Then
                ' With detail on, each non-blank address line goes in the name column under the
                ' vendor, and blank lines get no row.
                If GetStrData(TVendorTable, "Addr1").ToString.Trim.Length > 0 Then
                    T.Cells(J, 1).Text = GetStrData(TVendorTable, "Addr1").ToString.Trim
                    T.Rows(J).Style.Font = New Font("TIMES NEW ROMAN", 9.0!, FontStyle.Regular)
                    J += 1
                End If

                If GetStrData(TVendorTable, "Addr2").ToString.Trim.Length > 0 Then
                    T.Cells(J, 1).Text = GetStrData(TVendorTable, "Addr2").ToString.Trim
                    T.Rows(J).Style.Font = New Font("TIMES NEW ROMAN", 9.0!, FontStyle.Regular)
                    J += 1
                End If

                ' City, province and postal code are joined by CityProv; if the trimmed result is
                ' empty, no row is written.
                Address = CityProv(GetStrData(TVendorTable, "City").ToString, GetStrData(TVendorTable, "Province").ToString, GetStrData(TVendorTable, "PostalCode").ToString)
                Address = Address.ToString.Trim
                If Address.ToString.Length > 0 Then
                    T.Cells(J, 1).Text = Address.ToString.Trim
                    T.Rows(J).Style.Font = New Font("TIMES NEW ROMAN", 9.0!, FontStyle.Regular)
                    J += 1
                End If
            End If
            TVendorTable.Next()
        Loop
        ' Row J is still empty after the loop, so it becomes a shaded separator. With no vendors,
        ' J is 1, row 1 is shaded and the total goes in row 2.
        T.Rows(J).Style.BackColor = Color.FromArgb(225, 225, 225)

        J += 1
        T.Cells(J, 0).Text = " TOTAL:"
        ' The format groups thousands and always shows at least one digit, so 1234 gives "1,234"
        ' and 0 gives "0".
        T.Cells(J, 1).Text = "Total Vendors: " & Format(TotalVendors, "###,###,##0")
        T.Rows(J).Style.Font = New Font("TIMES NEW ROMAN", 9.0!, FontStyle.Regular)

        J += 1
        ' A second empty shaded row closes the table below the total.
        T.Rows(J).Style.BackColor = Color.FromArgb(225, 225, 225)

        ' Table-wide font, padding and lines are set once, after all rows are filled.
        T.CellStyle.FontSize = 9.0#
        T.CellStyle.Padding.All = "1mm"
        T.Style.Borders.All = New LineDef("1pt", Color.Black)
        T.Style.GridLines.All = New LineDef("1pt", Color.Black)
        T.Style.GridLines.Horz = New LineDef("1pt", Color.Black)
        T.Style.GridLines.Vert = New LineDef("1pt", Color.Black)

        ' Only T goes into the body; the caller must still call Generate to lay it out.
        Pdoc.Body.Children.Add(T)
        T = Nothing : trHead = Nothing : J = Nothing : Address = Nothing : TotalVendors = Nothing

        ' The progress label is hidden again once the table is built.
        lblMsg.Visible = False

    End Sub

End Class
