' Builds and shows a printable work order for one order number, using the C1 print document Pdoc
' filled from the work order, work order detail, customer and system value tables. Each Preview or
' Print click runs PrWOHead, which places the shared work order table on the order and then builds
' the page header, page footer and body in that order. The footer, body and vehicle sections all
' read whatever row that table currently points to. After the result is shown, the document is
' cleared so the next click rebuilds it from nothing. The signature name typed on the form is
' printed in the footer and written back to the work order row when the form closes.
Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb
Imports System.Math
Imports System.Double
Imports C1.C1Preview
Imports System.Drawing

Public Class PrWO

    ''' <summary>
    ''' Order number used as the key for every Find on the work order and detail tables; set only by
    ''' the Friend constructor and reset to zero on close.
    ''' </summary>
    Dim nOrderNum As Long
    ''' <summary>
    ''' When True, a Print click closes the form right after the document is handed to the preview
    ''' window.
    ''' </summary>
    Dim lPrint As Boolean
    ''' <summary>
    ''' Bitmap copy of the logo file, owned by this form; it is disposed before each header rebuild
    ''' and on close.
    ''' </summary>
    Dim logoImage As Image
    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' The parameterless constructor leaves nOrderNum at zero, so every Find would then search for
    ''' ORDERNUM:0.
    ''' </summary>
    Friend Sub New(ByVal nWO As Long, ByVal lP As Boolean)
        Me.New()
        ' Add any initialization after the InitializeComponent() call.
        nOrderNum = nWO
        lPrint = lP
    End Sub
    ''' <summary>
    ''' Shared by Preview and Print; builds the whole document into Pdoc but does not generate it.
    ''' </summary>
    Private Sub PrWOHead()
        Pdoc.AllowNonReflowableDocs = True
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"
        Pdoc.Style.TextColor = Drawing.Color.Blue
        ' The order of steps matters: this Find must run first, because MakeHeader, MakeFooter and
        ' MakeBody read fields from the current work order row without searching again.
        SysVar.TWOrderTable.Find("ORDERNUM:" & nOrderNum, "WORDER_ORDERNUM", False, False)
        MakeHeader()
        MakeFooter()
        MakeBody()
    End Sub

    ''' <summary>
    ''' Searches for the order again rather than relying on the current cursor, takes a record lock,
    ''' posts the new signature and releases the lock by row id. Nothing is saved if the order is
    ''' not found or if LockRecord does not return True.
    ''' </summary>
    Private Sub SaveSigOf()
        If SysVar.TWOrderTable.Find("ORDERNUM:" & nOrderNum, "WORDER_ORDERNUM", False, False) Then
            If LockRecord(SysVar.TWOrderTable, "Work Order Table") = True Then
                SysVar.TWOrderTable.PutString("SigOf", txtSigOf.Text.ToString.Trim)
                SysVar.TWOrderTable.Post()
                SysVar.TWOrderTable.Unlock(SysVar.TWOrderTable.CurrentRow.RowId)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The signature is saved first, while the text box still holds the value; then the print
    ''' document and the logo copy are released and the fields are reset.
    ''' </summary>
    Private Sub PrWO_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        SaveSigOf()
        Pdoc.Dispose()
        If logoImage IsNot Nothing Then logoImage.Dispose()
        lPrint = False
        nOrderNum = 0
        GC.Collect()
    End Sub

    Private Sub PrWO_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter is marked handled and replaced by a Tab keystroke, so pressing Enter steps to the
        ' next control the same way Tab does.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub
    Private Sub PrWO_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim data_path As String = ReturnUserDataPath.ToString
        Try
            ' Moves the system value table to its first row; MakeHeader and MakeFooter later read
            ' the company name, address, phone, legal text and tax number from that row.
            SysVar.TSysValueTable.First()
            LoadSysLogoFile()
            ' Loads the saved signature name for this order into the text box, so it can be edited
            ' before printing.
            SysVar.TWOrderTable.Find("ORDERNUM:" & nOrderNum, "WORDER_ORDERNUM", False, False)
            txtSigOf.Text = GetStrData(SysVar.TWOrderTable, "SigOf").ToString.Trim
            ToolTip.SetToolTip(ChkMech, "Print Work to be Done by - Technicians name on Work Order Request")
            ToolTip.SetToolTip(btnPrint, "Print Work Order Request directly to Printer")
            ToolTip.SetToolTip(btnPreview, "Preview Work Order Request")
            ToolTip.SetToolTip(BtnExit, "Close and Exit Print Work Order Request Screen")
            ' When IsItIxsator returns True, the balance option starts checked. The user can
            ' still clear it.
            If IsItIxsator() Then ChkOutstanding.Checked = True
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            ' Any failure during load is reported with the full exception text, and the form still
            ' opens.
            MsgBox("Error in creating Work Order Request:" & ex.ToString, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Print Work Order Request")
        End Try
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        ' Setting DialogResult closes a form that was shown with ShowDialog, which raises
        ' FormClosing and so saves the signature.
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnPreview_Click(sender As System.Object, e As System.EventArgs) Handles btnPreview.Click
        Cursor.Current = Cursors.WaitCursor
        ' Each preview rebuilds the whole document from the current table data and checkbox
        ' states, so changing ChkMech or ChkOutstanding between previews changes the output.
        PrWOHead()
        Pdoc.Generate()
        Dim prevDlg As PreviewNew = New PreviewNew(Pdoc, "Print Work Order Request", False)
        prevDlg.ShowDialog(Me)
        prevDlg.Dispose()
        ' Clear empties the document after the preview closes, so the next build adds header,
        ' footer and body to an empty document instead of appending to the previous body.
        Pdoc.Clear()
        GC.Collect()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnPrint_Click(sender As System.Object, e As System.EventArgs) Handles btnPrint.Click
        ' The buttons stay disabled while the document is built and handed off, so a second click
        ' cannot start another build on the same Pdoc.
        btnPreview.Enabled = False
        BtnExit.Enabled = False
        btnPrint.Enabled = False

        Cursor.Current = Cursors.WaitCursor
        PrWOHead()
        Pdoc.Generate()
        ' Differs from preview only in the True third argument and in using Show instead of
        ' ShowDialog, so this method does not wait for the preview window.
        Dim prevDlg As PreviewNew = New PreviewNew(Pdoc, "Print Work Order Request", True)
        prevDlg.Show(Me)
        prevDlg.Dispose()
        Pdoc.Clear()
        GC.Collect()
        Focus()
        Cursor.Current = Cursors.Default

        btnPreview.Enabled = True
        BtnExit.Enabled = True
        btnPrint.Enabled = True
        ' When the form was built with lP True, it closes itself after printing through the same
        ' path as the Exit button.
        If lPrint Then BtnExit_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Lays out the body as three stacked tables: a two-column customer and vehicle block, a red
    ''' title row with the order number, and the job and parts grid.
    ''' </summary>
    Private Sub MakeBody()
        Dim rTable As RenderTable = New RenderTable(Pdoc)
        ' Page numbering restarts at 1 where this table begins, and this numbering feeds the
        ' [PageNo] tag in the footer.
        rTable.PageNumberingChange = New PageNumberingChange(PageNumberingChangeModeEnum.Set, 1)
        rTable.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center
        rTable.Rows(0).CellStyle.Padding.All = "1mm"
        ' The row group starting at index 1 with count 2 is marked as a page header, so it repeats
        ' at the top of each page the table spans.
        rTable.RowGroups(1, 2).Header = TableHeaderEnum.Page
        rTable.Rows(0).Style.Borders.Top = LineDef.Default
        rTable.Rows(0).Style.Borders.Bottom = LineDef.Default
        rTable.Rows(0).Style.Borders.Right = LineDef.Default
        rTable.Rows(0).Style.Borders.Left = LineDef.Default
        rTable.Cells(0, 1).Style.Borders.Left = LineDef.Default
        rTable.Rows(0).Style.BackColor = Drawing.Color.LightGray
        rTable.Cells(0, 0).Text = "CUSTOMER INFORMATION"
        rTable.Cells(0, 1).Text = "VEHICLE INFORMATION"
        rTable.Rows(0).Style.FontBold = True

        Dim rCInfo As RenderTable = New RenderTable(Pdoc)
        rCInfo = FillCustInfo(rCInfo)
        Dim rVInfo As RenderTable = New RenderTable(Pdoc)
        rVInfo = FillVehicleInfo(rVInfo)
        ' The filled customer and vehicle tables are nested inside row 1, one per column, under
        ' the gray titles of row 0.
        rTable.Cells(1, 0).RenderObject = rCInfo
        rTable.Cells(1, 1).RenderObject = rVInfo
        Dim rNewRow As RenderTable = New RenderTable(Pdoc)
        rNewRow.Style.Spacing.Top = "2mm"
        rNewRow.RowGroups(0, 1).PageHeader = True
        rNewRow.RowGroups(0, 1).Header = TableHeaderEnum.Page
        rNewRow.Style.GridLines.All = LineDef.Default
        rNewRow.Rows(0).Style.GridLines.Left = LineDef.Empty
        rNewRow.Rows(0).Style.GridLines.Right = LineDef.Empty
        rNewRow.Rows(1).Style.GridLines.Left = LineDef.Empty
        rNewRow.Rows(1).Style.GridLines.Right = LineDef.Empty
        rNewRow.Rows(1).Style.GridLines.Vert = LineDef.Empty
        rNewRow.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center
        rNewRow.Rows(0).CellStyle.Padding.All = "1mm"
        rNewRow.Rows(0).Style.Borders.Top = LineDef.Default
        rNewRow.Rows(0).Style.Borders.Bottom = LineDef.Default
        rNewRow.Cells(0, 0).SpanCols = 2
        ' Str puts a leading space before a positive number, which Trim removes; order 1042 prints
        ' as "WORK ORDER  1042", keeping the two spaces from the literal.
        rNewRow.Cells(0, 0).Text = "WORK ORDER  " & Str(nOrderNum).ToString.Trim
        rNewRow.Rows(0).Style.TextColor = Drawing.Color.Red
        ' Row 1 is an empty 1mm strip with its side and vertical grid lines cleared, leaving a gap
        ' between the title and the grid.
        rNewRow.Rows(1).Height = "1mm"
        rNewRow.Rows(0).Style.FontBold = True
        rNewRow.Rows(0).Style.FontSize = 14
        Dim rDetail As RenderTable = New RenderTable(Pdoc)
        rDetail = FillPartsDetail(rDetail)
        rDetail.Style.GridLines.All = LineDef.Default
        rDetail.Style.GridLines.Horz = LineDef.Default
        rDetail.Style.GridLines.Vert = LineDef.Default
        Pdoc.Body.Children.Add(rTable)
        Pdoc.Body.Children.Add(rNewRow)
        Pdoc.Body.Children.Add(rDetail)
        rTable = Nothing
        rNewRow = Nothing
        rDetail = Nothing
        rVInfo = Nothing
        rCInfo = Nothing
    End Sub
    ''' <summary>
    ''' Fills a three-column grid: header row 0, one row per detail line of the order in column 1,
    ''' blank padding rows, a shaded PARTS divider row, then blank rows. The QTY and COMMENTS cells
    ''' in the body rows are left empty.
    ''' </summary>
    Private Function FillPartsDetail(ByVal rDetail As RenderTable) As RenderTable
        rDetail.CellStyle.Padding.All = "1mm"
        rDetail.Style.FontSize = 9
        ' Rows 0 to 2 form the header group that repeats on each page.
        rDetail.RowGroups(0, 3).Header = TableHeaderEnum.Page
        rDetail.Rows(0).Style.TextColor = Drawing.Color.Black
        rDetail.Rows(0).Style.BackColor = Drawing.Color.LightGray
        rDetail.Cells(0, 0).Text = "QTY"
        rDetail.Cells(0, 1).Text = "WORK REQUESTED / PARTS"
        rDetail.Cells(0, 2).Text = "COMMENTS"
        rDetail.Cols(0).SizingMode = TableSizingModeEnum.Auto
        rDetail.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Right
        rDetail.Rows(0).Style.FontBold = True
        Dim nJob As Integer = 1
        Dim nCntr As Integer = 0
        SysVar.TWordDetTable.ActiveIndex = "WORDDET_ORDERNUM"
        ' Find places the cursor on the first detail row of the order. The loop then walks the
        ' WORDDET_ORDERNUM index until the order number changes or the table ends; VB And
        ' evaluates both sides on every pass.
        SysVar.TWordDetTable.Find("ORDERNUM:" & nOrderNum, "WORDDET_ORDERNUM", False, False)
        While GetInt64Data(SysVar.TWordDetTable, "OrderNum") = nOrderNum And Not SysVar.TWordDetTable.EndOfTable
            ' Each detail line's JobDet text goes into column 1 in 8pt bold blue, overriding the
            ' table's 9pt style.
            rDetail.Cells(nJob, 1).Text = GetStrData(SysVar.TWordDetTable, "JobDet").ToString.Trim
            rDetail.Cells(nJob, 1).Style.TextColor = Drawing.Color.Blue
            rDetail.Cells(nJob, 1).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 8, FontStyle.Bold)
            nJob = nJob + 1
            SysVar.TWordDetTable.Next()
        End While
        ' Worked trace of the padding: with 2 detail lines nJob ends at 3, the first loop blanks
        ' rows 3 to 6 and PARTS lands on row 7. With 7 lines nJob is 8 and nParts is 9, so rows 8
        ' and 9 are blanked and PARTS lands on row 10. Each For sets its bounds once when it
        ' starts, and nJob is advanced separately inside the body.
        Dim nParts As Integer = nJob + 1
        If nJob < 6 Then
            For nCntr = nJob To 6
                rDetail.Cells(nJob, 1).Text = " "
                nJob = nJob + 1
            Next
        Else
            For nCntr = nJob To nParts
                rDetail.Cells(nJob, 1).Text = " "
                nJob = nJob + 1
            Next
        End If
        ' nJob now points to the first row after the padding; this row spans all three columns and
        ' holds the PARTS divider.
        rDetail.Cells(nJob, 0).SpanCols = 3
        rDetail.Cells(nJob, 0).Style.BackColor = Color.FromArgb(225, 225, 225)
        rDetail.Cells(nJob, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        rDetail.Cells(nJob, 0).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 10, FontStyle.Bold)
        rDetail.Cells(nJob, 0).Text = "PARTS"
        nJob = nJob + 1
        ' Rows after the divider are filled with single spaces through row 22. Once the divider
        ' already sits at row 22 or beyond, no rows follow it.
        If nJob < 23 Then
            For nCntr = nJob To 22
                rDetail.Cells(nJob, 1).Text = " "
                nJob = nJob + 1
            Next
        End If
        nJob = 0
        nCntr = 0
        Return rDetail
    End Function
    ''' <summary>
    ''' Builds a one-column block: a blank first row, up to five name and address lines in row 1,
    ''' and telephone and contact lines in row 2, aligned to the bottom. Orders without a Cust_Id
    ''' take name, address and phone from the work order itself. Otherwise these come from the
    ''' customer record, which also adds a cell number and the contact name.
    ''' </summary>
    Private Function FillCustInfo(ByVal rCust As RenderTable) As RenderTable

        ' Index 0 is never used. Lines are packed from index 1, so skipped optional fields leave
        ' no gaps; at most five entries are filled, so cust(6) stays empty.
        Dim cust(6) As String
        Dim sPhoneData As String = ""
        Dim sAttn As String = ""
        Dim sCustId As String = ""
        Dim Loc As String = ""
        Dim nM As Integer = 1

        For nM = 1 To 6
            cust(nM) = ""
        Next
        If GetStrData(SysVar.TWOrderTable, "Cust_Id").ToString.Trim.Length = 0 Then
            nM = 1
            cust(nM) = GetStrData(SysVar.TWOrderTable, "Company").ToString.Trim
            nM = nM + 1
            If GetStrData(SysVar.TWOrderTable, "Comp2").ToString.Trim.Length > 0 Then
                cust(nM) = GetStrData(SysVar.TWOrderTable, "Comp2").ToString.Trim
                nM = nM + 1
            End If
            cust(nM) = GetStrData(SysVar.TWOrderTable, "Addr1").ToString.Trim
            nM = nM + 1
            If GetStrData(SysVar.TWOrderTable, "Addr2").ToString.Trim.Length > 0 Then
                cust(nM) = GetStrData(SysVar.TWOrderTable, "Addr2").ToString.Trim
                nM = nM + 1
            End If
            Loc = CityProv(GetStrData(SysVar.TWOrderTable, "City").ToString, GetStrData(SysVar.TWOrderTable, "Province").ToString, GetStrData(SysVar.TWOrderTable, "PostalCode").ToString)
            ' A city, province and postal code result of one character or less is treated as empty
            ' and gets no line.
            If Loc.ToString.Trim.Length > 1 Then
                cust(nM) = Loc.ToString
                nM = nM + 1
            End If

            sPhoneData = ReturnPhoneFormat(GetStrData(SysVar.TWOrderTable, "Phone").ToString)
        Else
            sCustId = GetStrData(SysVar.TWOrderTable, "Cust_Id").ToString
            ' If the customer is not found, all address lines stay empty and only "Attn: " is
            ' printed in row 2.
            If SysVar.TCustomerTable.Find("CUST_ID:" & PrepareStr(sCustId.ToString), "CUSTOMER_CUSTID", False, False) Then
                nM = 1
                cust(nM) = GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim
                nM = nM + 1
                If GetStrData(SysVar.TCustomerTable, "Comp2").ToString.Trim.Length > 0 Then
                    cust(nM) = GetStrData(SysVar.TCustomerTable, "Comp2").ToString.Trim
                    nM = nM + 1
                End If
                cust(nM) = GetStrData(SysVar.TCustomerTable, "Addr1").ToString.Trim
                nM = nM + 1
                If GetStrData(SysVar.TCustomerTable, "Addr2").ToString.Trim.Length > 0 Then
                    cust(nM) = GetStrData(SysVar.TCustomerTable, "Addr2").ToString.Trim
                    nM = nM + 1
                End If
                Loc = CityProv(GetStrData(SysVar.TCustomerTable, "City").ToString, GetStrData(SysVar.TCustomerTable, "Province").ToString, GetStrData(SysVar.TCustomerTable, "PostalCode").ToString)
                If Loc.ToString.Trim.Length > 1 Then
                    cust(nM) = Loc.ToString
                    nM = nM + 1
                End If
                sPhoneData = ReturnPhoneFormat(GetStrData(SysVar.TCustomerTable, "Phone").ToString)
                ' With both numbers set, the line reads "Telephone: <phone>  Cell: <cell>". A cell
                ' number is added only on this branch, never for orders without a Cust_Id.
                If GetStrData(SysVar.TCustomerTable, "CellNo").ToString.Trim.Length > 0 Then sPhoneData = sPhoneData.ToString.Trim & "  Cell: " & ReturnPhoneFormat(GetStrData(SysVar.TCustomerTable, "CellNo").ToString)
                sAttn = GetStrData(SysVar.TCustomerTable, "Contact").ToString.Trim
            End If
        End If
        rCust.Cells(0, 0).Text = " "
        rCust.Cells(1, 0).Text = cust(1).ToString & vbCrLf & cust(2).ToString & vbCrLf & cust(3).ToString & vbCrLf & cust(4).ToString & vbCrLf & cust(5).ToString & vbCrLf & cust(6).ToString
        Loc = ""
        ' The Attn line is always printed, even when the contact is empty, while the Telephone
        ' line is dropped when no phone is known.
        If sPhoneData.ToString.Trim.Length > 0 Then Loc = "Telephone: " & sPhoneData.ToString.Trim & vbCrLf
        Loc = Loc.ToString & "Attn: " & sAttn.ToString.Trim & vbCrLf
        rCust.Cells(2, 0).Text = Loc.ToString
        rCust.Cells(2, 0).Style.TextAlignVert = AlignVertEnum.Bottom
        rCust.Style.FontBold = True

        cust = Nothing
        sPhoneData = Nothing
        sAttn = Nothing
        nM = Nothing
        Loc = Nothing
        sCustId = Nothing

        Return rCust

    End Function
    ''' <summary>
    ''' Four-column vehicle block, with labels right-aligned and bold in columns 0 and 2 and values
    ''' in columns 1 and 3. The PstNo value comes from the work order and falls back to the customer
    ''' record only when the order's own value is blank.
    ''' </summary>
    Private Function FillVehicleInfo(ByVal vInfo As RenderTable) As RenderTable
        Dim sPlate As String = ""
        If GetStrData(SysVar.TWOrderTable, "PstNo").ToString.Trim.Length > 0 Then sPlate = GetStrData(SysVar.TWOrderTable, "PstNo").ToString.Trim
        If sPlate.ToString.Trim.Length = 0 Then
            If GetStrData(SysVar.TWOrderTable, "Cust_Id").ToString.Trim.Length > 0 Then
                Dim sCustId As String = ""
                sCustId = GetStrData(SysVar.TWOrderTable, "Cust_Id").ToString
                If SysVar.TCustomerTable.Find("CUST_ID:" & PrepareStr(sCustId.ToString), "CUSTOMER_CUSTID", False, False) Then
                    If GetStrData(SysVar.TCustomerTable, "PstNo").ToString.Trim.Length > 0 Then sPlate = GetStrData(SysVar.TCustomerTable, "PstNo").ToString.Trim
                End If
                sCustId = Nothing
            End If
        End If
        vInfo.Cols(1).Size = "18%"
        vInfo.Style.MeasureTrailingSpaces = True
        vInfo.Cols(2).CellStyle.Padding.Left = "3mm"
        vInfo.Cols(1).CellStyle.Padding.Left = "1mm"
        vInfo.Cols(3).CellStyle.Padding.Left = "1mm"
        vInfo.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Right
        vInfo.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right
        vInfo.Cols(0).Style.FontBold = True
        vInfo.Cols(2).Style.FontBold = True
        vInfo.Cells(0, 0).Text = " "
        vInfo.Cells(1, 0).Text = "Plate No.: "
        vInfo.Cells(1, 1).Text = GetStrData(SysVar.TWOrderTable, "PlateNo").ToString.Trim
        vInfo.Cells(1, 2).Text = "Mileage: "
        ' The # pattern prints nothing for zero, so a zero mileage shows only the KmMp suffix. A
        ' mileage of 123456 with suffix km gives "123,456km", with no space.
        vInfo.Cells(1, 3).Text = Format(GetDoubleData(SysVar.TWOrderTable, "Mileage"), "#,###,###") & GetStrData(SysVar.TWOrderTable, "KmMp").ToString.Trim
        vInfo.Cells(2, 0).Text = "Make: "
        vInfo.Cells(2, 1).Text = GetStrData(SysVar.TWOrderTable, "Make").ToString.Trim
        vInfo.Cells(2, 2).Text = "Unit #: "
        vInfo.Cells(2, 3).Text = GetStrData(SysVar.TWOrderTable, "UnitNo").ToString.Trim
        vInfo.Cells(3, 0).Text = "Vehicle ID: "
        vInfo.Cells(3, 1).Text = GetStrData(SysVar.TWOrderTable, "Veh_Id").ToString.Trim
        vInfo.Cells(3, 2).Text = "Year: "
        ' A zero year formats as blank under ####; GLCode follows after three spaces in the same
        ' cell.
        vInfo.Cells(3, 3).Text = Format(GetInt32Data(SysVar.TWOrderTable, "Year"), "####") & "   " & GetStrData(SysVar.TWOrderTable, "GLCode").ToString.Trim

        vInfo.Cells(4, 0).Text = "Reg. No.: "
        vInfo.Cells(4, 1).Text = GetStrData(SysVar.TWOrderTable, "RegNo").ToString.Trim
        vInfo.Cells(4, 2).Text = "P.O #: "
        vInfo.Cells(4, 3).Text = GetStrData(SysVar.TWOrderTable, "PONum").ToString.Trim
        ' Row 5 is a blank spacer row across all four columns.
        vInfo.Cells(5, 0).Text = " "
        vInfo.Cells(5, 1).Text = " "
        vInfo.Cells(5, 2).Text = " "
        vInfo.Cells(5, 3).Text = " "
        ' The label text comes from SysVar.iPstText, and the value is the sPlate chosen above.
        vInfo.Cells(6, 0).Text = SysVar.iPstText.ToString.Trim + " No.: "
        vInfo.Cells(6, 1).Text = sPlate.ToString.Trim
        vInfo.Cells(6, 2).Text = "Decal #: "
        vInfo.Cells(6, 3).Text = GetStrData(SysVar.TWOrderTable, "Decal").ToString.Trim
        vInfo.Cells(7, 0).Text = "Hours: "
        vInfo.Cells(7, 1).Text = Format(GetDoubleData(SysVar.TWOrderTable, "Hours"), "#,###,###.##")
        vInfo.Cells(7, 2).Text = "MV Expiry: "
        ' The expiry cell is left empty when MvDate is null. Otherwise it shows the month
        ' abbreviation, a two-digit day and a four-digit year.
        If Not SysVar.TWOrderTable.Get("MvDate").IsNull Then vInfo.Cells(7, 3).Text = Format(SysVar.TWOrderTable.Get("MVDate").Value, "MMM dd, yyyy")
        vInfo.Style.FontBold = True
        vInfo.Style.FontSize = 9
        sPlate = Nothing
        Return vInfo
    End Function
    ''' <summary>
    ''' Builds the page header: the logo spans four rows at the left, the company name and contact
    ''' block sit in the middle, and the order date appears at the right. Depending on the license
    ''' branch, a tax label and number are also shown at the right.
    ''' </summary>
    Private Sub MakeHeader()
        Dim rHead As RenderTable = New RenderTable(Pdoc)
        Pdoc.PageLayout.PageHeader = rHead
        rHead.Style.Borders.Bottom = LineDef.Default
        rHead.Style.Spacing.Bottom = ".5mm"
        rHead.Cols(0).SizingMode = TableSizingModeEnum.Auto
        rHead.Cols(2).SizingMode = TableSizingModeEnum.Auto
        rHead.Cols(3).SizingMode = TableSizingModeEnum.Auto
        rHead.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
        rHead.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right
        rHead.Style.MeasureTrailingSpaces = True
        Dim str1 As String = ReturnUserDataPath.ToString
        Dim logo As C1.C1Preview.RenderImage = New C1.C1Preview.RenderImage
        ' Logo.Bmp must exist in the user data folder, or Image.FromFile throws here. The file is
        ' copied and closed at once, and the copy is kept until the next run or the form closes.
        If logoImage IsNot Nothing Then logoImage.Dispose()
        Using img As Image = Image.FromFile(str1.ToString & "Logo.Bmp")
            logoImage = New Bitmap(img)
        End Using
        logo.Image = logoImage
        logo.Height = "2.25cm"
        ' Rows 0 and 1 form the header group that repeats on each page.
        rHead.RowGroups(0, 2).Header = TableHeaderEnum.Page

        rHead.Cells(0, 0).RenderObject = logo
        rHead.Cells(0, 0).SpanRows = 4

        rHead.Cells(0, 1).Text = GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        rHead.Cells(0, 1).Style.TextColor = Drawing.Color.Red
        rHead.Cells(0, 1).Style.FontSize = 18
        rHead.Cells(0, 1).Style.FontUnderline = True
        Dim CompInfo As String = ""
        Dim Loc As String = ""
        Dim City As String = ""
        Dim Info As String = ""
        Loc = GetStrData(SysVar.TSysValueTable, "Addr1").ToString.Trim
        If GetStrData(SysVar.TSysValueTable, "Addr2").ToString.Trim.Length > 0 Then
            Loc = Loc.ToString & "   " & GetStrData(SysVar.TSysValueTable, "Addr2").ToString.Trim
        End If
        City = CityProv(GetStrData(SysVar.TSysValueTable, "City").ToString.Trim, GetStrData(SysVar.TSysValueTable, "Province").ToString.Trim, GetStrData(SysVar.TSysValueTable, "PostalCode").ToString.Trim)
        ' Address pieces are joined on one line with three spaces between them; the city part is
        ' added only when CityProv returns nonblank text.
        If City.ToString.Trim.Length > 0 Then Loc = Loc.ToString.Trim & "   " & City.ToString.Trim
        CompInfo = "Telephone " & ReturnPhoneFormat(GetStrData(SysVar.TSysValueTable, "Phone").ToString)
        If GetStrData(SysVar.TSysValueTable, "Fax").ToString.Trim.Length > 0 Then CompInfo = CompInfo.ToString & "   FAX  " & ReturnPhoneFormat(GetStrData(SysVar.TSysValueTable, "Fax").ToString)
        ' Info ends up as the email, the website, both separated by two spaces, or empty; the Trim
        ' drops the leading spaces left when only the website is set.
        If GetStrData(SysVar.TSysValueTable, "EMail").ToString.Trim.Length > 0 Then Info = GetStrData(SysVar.TSysValueTable, "EMail").ToString.Trim
        If GetStrData(SysVar.TSysValueTable, "WebSite").ToString.Trim.Length > 0 Then Info = Info.ToString & "  " & GetStrData(SysVar.TSysValueTable, "WebSite").ToString.Trim
        Info = Info.ToString.Trim
        rHead.Cells(1, 1).Style.FontSize = 8
        rHead.Cells(1, 1).Text = Loc.ToString & vbCrLf & CompInfo.ToString & vbCrLf & Info.ToString
        rHead.Cells(1, 1).SpanRows = 4
        rHead.Cells(1, 1).Style.FontItalic = True
        rHead.Cells(1, 1).Style.TextAlignVert = AlignVertEnum.Center

        rHead.Cells(1, 2).Style.TextColor = Color.Blue
        rHead.Cells(1, 2).Text = "Order Date: "
        ' When the license code equals this literal, only the order date is shown. Any other code
        ' also prints a tax label and the GstNo from the system values.
        If SysVar.iLicCode = "YOUR-LICENSE-CODE" Then
            If Not SysVar.TWOrderTable.Get("OrdDate").IsNull Then
                rHead.Cells(1, 3).Text = Format(SysVar.TWOrderTable.Get("OrdDate").Value, "MMM dd, yyyy")
                rHead.Cells(2, 2).Text = "         "
            Else
                rHead.Cells(2, 2).Text = "         "
            End If
        Else
            If Not SysVar.TWOrderTable.Get("OrdDate").IsNull Then
                rHead.Cells(1, 3).Text = Format(SysVar.TWOrderTable.Get("OrdDate").Value, "MMM dd, yyyy")
                rHead.Cells(2, 2).Text = "         "
                ' The tax label comes from GetTaxText for the order date, or for today when the
                ' order has no date, followed by " #: ".
                rHead.Cells(3, 2).Text = GetTaxText("GST", SysVar.TWOrderTable.Get("OrdDate").Value).ToString.Trim & " #: "
            Else
                rHead.Cells(2, 2).Text = "         "
                rHead.Cells(3, 2).Text = GetTaxText("GST", Date.Now.Date).ToString.Trim & " #: "
            End If
            rHead.Cells(3, 3).Text = GetStrData(SysVar.TSysValueTable, "GstNo").ToString.Trim
        End If

        rHead.Cols(2).Style.FontBold = True
        rHead.Cols(3).Style.FontBold = True
        rHead = Nothing
        logo = Nothing
        CompInfo = Nothing
        Loc = Nothing
        City = Nothing
        Info = Nothing
        str1 = Nothing
    End Sub
    ''' <summary>
    ''' Footer rows are stacked from the top: an optional outstanding-balance line, an optional
    ''' technician line, a skipped row, the legal text, the signature line, and a closing row with
    ''' thanks, print time and page count.
    ''' </summary>
    Private Sub MakeFooter()
        Dim rFoot As RenderTable = New RenderTable(Pdoc)
        Pdoc.PageLayout.PageFooter = rFoot
        Dim nRow As Integer = 0
        ' The balance is shown only when ChkOutstanding is checked and the order has a Cust_Id; a
        ' balance of 1234.5 prints as "$1,234.50".
        If ChkOutstanding.Checked And GetStrData(SysVar.TWOrderTable, "Cust_Id").ToString.Trim.Length > 0 Then
            If GetStrData(SysVar.TWOrderTable, "Cust_Id").ToString.Trim.Length > 0 Then
                rFoot.Cells(nRow, 0).Text = "Total Invoices Outstanding: " & Format(GetCustomerBalance(GetStrData(SysVar.TWOrderTable, "Cust_Id").ToString), "$###,###,##0.00")
                rFoot.Cells(nRow, 0).SpanCols = 3
                rFoot.Cells(nRow, 0).Style.FontSize = 10
                rFoot.Cells(nRow, 0).Style.FontBold = True
                rFoot.Cells(nRow, 0).Style.TextAlignVert = AlignVertEnum.Center
                rFoot.Cells(nRow, 0).CellStyle.Padding.Bottom = "2mm"
                nRow = nRow + 1
            End If
        End If
        If ChkMech.Checked Then
            rFoot.Cells(nRow, 0).Text = "Service By: " & GetStrData(SysVar.TWOrderTable, "Mech").ToString.Trim
            rFoot.Cells(nRow, 0).SpanCols = 3
            rFoot.Cells(nRow, 0).Style.FontSize = 10
            rFoot.Cells(nRow, 0).Style.FontBold = True
            rFoot.Cells(nRow, 0).Style.TextAlignVert = AlignVertEnum.Center
            rFoot.Cells(nRow, 0).CellStyle.Padding.Bottom = "2mm"
            nRow = nRow + 1
        End If

        ' Worked example: with both options checked, rows 0 and 1 hold them, row 2 stays empty,
        ' the legal text goes in row 3, the signature in row 4 and the last line in row 5. With
        ' neither option checked, the legal text lands in row 1.
        nRow = nRow + 1
        rFoot.Cells(nRow, 0).Text = GetStrData(SysVar.TSysValueTable, "LegalWO").ToString.Trim
        rFoot.Cells(nRow, 0).SpanCols = 3
        rFoot.Cells(nRow, 0).Style.FontSize = 6
        rFoot.Cells(nRow, 0).Style.FontItalic = True
        rFoot.Cells(nRow, 0).Style.TextAlignVert = AlignVertEnum.Center
        rFoot.Cells(nRow, 0).CellStyle.Padding.Bottom = "2mm"
        nRow = nRow + 1
        ' The name in txtSigOf at build time is printed after the blank signature line.
        rFoot.Cells(nRow, 0).Text = "Authorization Signature & Name: _________________________________________   " & txtSigOf.Text.ToString.Trim
        rFoot.Cells(nRow, 0).SpanCols = 3
        rFoot.Cells(nRow, 0).Style.FontSize = 10
        rFoot.Cells(nRow, 0).Style.FontBold = True
        rFoot.Cells(nRow, 0).Style.TextAlignVert = AlignVertEnum.Center
        rFoot.Cells(nRow, 0).CellStyle.Padding.Bottom = "2mm"
        nRow = nRow + 1
        rFoot.Cells(nRow, 0).Text = "Thank you for your business !"
        rFoot.Cells(nRow, 0).Style.FontItalic = True
        rFoot.Cells(nRow, 0).Style.FontSize = 9
        rFoot.Cells(nRow, 0).Style.TextColor = Drawing.Color.Red
        ' The time shown is when the document was built, not when it is printed.
        rFoot.Cells(nRow, 1).Text = Format(Now, "MMM dd,yyyy h:mm tt")
        rFoot.Cells(nRow, 1).Style.TextAlignHorz = AlignHorzEnum.Center
        ' [PageNo] and [PageCount] are tags that the C1 print document replaces with the current
        ' page and total page count when it generates pages.
        rFoot.Cells(nRow, 2).Text = "Page: [PageNo] of [PageCount]"
        rFoot.Cells(nRow, 2).Style.TextAlignHorz = AlignHorzEnum.Right
        rFoot.Cells(nRow, 2).Style.FontBold = True
        rFoot.Cells(nRow, 2).Style.FontSize = 10
        nRow = Nothing
        rFoot = Nothing
    End Sub

End Class
