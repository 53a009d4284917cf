' Builds a purchase order as a C1 preview document (Pdoc) and then previews it, prints it, or
' exports it to PDF and hands it to an e-mail form. Each button handler calls PrHead, which builds
' one copy for each checked box (vendor, office, accounting) by setting cWhich and calling
' MakeHeader, MakeFooter and MakeBody before Pdoc.Generate. MakeBody nests the tables built by the
' Fill* functions, and FillPartsDetail must run before FillTotals because it sets the shared
' nTotal. The shared state is nPoNum, cWhich, nTotal and the record positions of TPOTable,
' TSysValueTable, TVendorTable, TPODetTable and TPartsTable. Pdoc is cleared after each use so
' that the next build starts from an empty body.
Imports C1.Win.C1Preview
Imports C1.C1Preview
Imports C1.C1Report
Imports C1.Win.C1FlexGrid
Public Class PrPo
    ''' <summary>
    ''' Order number used by every lookup. Only the Friend constructor sets it, so after the
    ''' parameterless constructor it stays 0 and the lookups search for "PONUM:0".
    ''' </summary>
    Private nPoNum As Long
    ''' <summary>
    ''' Label of the copy being built. PrHead sets it before each MakeBody, and FillPoHeadInfo
    ''' prints it after "COPY FOR:". It is Nothing until PrHead runs, and FillPoHeadInfo calls
    ''' ToString on it, so body building has to go through PrHead.
    ''' </summary>
    Private cWhich As String
    ''' <summary>
    ''' Sum of the detail Total fields for the copy being built. MakeBody zeroes it, FillPartsDetail
    ''' writes it and FillTotals prints it.
    ''' </summary>
    Private nTotal As Double

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Chains to New() so the designer components exist before the order number is stored. Load
    ''' then uses that number to position TPOTable.
    ''' </summary>
    Friend Sub New(ByVal nPO As Long)
        Me.New()
        nPoNum = nPO
    End Sub
    ''' <summary>
    ''' Adds an empty table whose BreakBefore is Page, so the next copy added to the body starts on
    ''' a new page.
    ''' </summary>
    Private Sub InvPageBreak()
        Dim rTable As RenderTable
        rTable = New RenderTable(Pdoc)
        rTable.BreakBefore = BreakEnum.Page
        Pdoc.Body.Children.Add(rTable)
        rTable = Nothing
    End Sub
    ''' <summary>
    ''' Sets page layout and default styles, then appends one copy for each checked box in the fixed
    ''' order vendor, office, accounting. VendorHead only records that an earlier copy was added,
    ''' which is what triggers the page break. Example: with Vendor and Accounting checked, the
    ''' vendor copy is built and VendorHead becomes 1; Office is skipped; Accounting then gets a
    ''' page break before its content. If no box is checked, nothing is added to the body.
    ''' </summary>
    Private Sub PrHead()
        Dim VendorHead As Integer = 0
        Pdoc.AllowNonReflowableDocs = True
        ' All four margins are 0.3 inch. The blue text colour set below is the default for the
        ' whole document; rows and tables that set their own colour override it.
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"
        Pdoc.Style.TextColor = Color.Blue
        If ChkVendor.Checked = True Then
            cWhich = "VENDOR"
            ' Each MakeHeader and MakeFooter call assigns a new table to Pdoc.PageLayout,
            ' replacing the header and footer assigned for the previous copy.
            MakeHeader()
            MakeFooter()
            MakeBody()
            Pdoc.Generate()
            VendorHead = 1
        End If
        If ChkOffice.Checked = True Then
            cWhich = "OFFICE"
            If VendorHead > 0 Then
                InvPageBreak()
            End If
            MakeHeader()
            MakeFooter()
            MakeBody()
            Pdoc.Generate()
            VendorHead = 2
        End If
        If ChkAccounting.Checked = True Then
            cWhich = "ACCOUNTING"
            If VendorHead > 0 Then
                InvPageBreak()
            End If
            MakeHeader()
            MakeFooter()
            MakeBody()
            Pdoc.Generate()
            VendorHead = 3
        End If
        VendorHead = 0
    End Sub
    ''' <summary>
    ''' Clears the per-order fields and disposes Pdoc when the form closes.
    ''' </summary>
    Private Sub PrPo_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        nPoNum = 0
        cWhich = Nothing
        nTotal = 0
        Pdoc.Dispose()
    End Sub
    ''' <summary>
    ''' Makes Enter move focus to the next control the way Tab does. Setting Handled stops the form
    ''' from also processing Enter itself.
    ''' </summary>
    Private Sub PrPo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Return Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub
    ''' <summary>
    ''' Positions TSysValueTable on its first record, which MakeHeader and FillPoHeadInfo later read
    ''' for company details and the GST number. Positions TPOTable on this order. It unchecks Office
    ''' and Accounting, so Vendor keeps its designer state.
    ''' </summary>
    Private Sub PrPo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim DataDir As String = SysFunc.ReturnUserDataPath().ToString
        TSysValueTable.First()
        LoadSysLogoFile()
        ToolTip.SetToolTip(Me.ChkVendor, "Print Vendor Copy")
        ToolTip.SetToolTip(Me.ChkAccounting, "Print PO copy for Accounting.")
        ToolTip.SetToolTip(Me.ChkOffice, "Print PO Copy for Office use")
        ToolTip.SetToolTip(Me.btnPrint, "Print PO directly to Printer")
        ToolTip.SetToolTip(Me.btnPreview, "Preview PO")
        ToolTip.SetToolTip(Me.BtnExit, "Close and Exit Print PO Screen")
        TPOTable.Find("PONUM:" & nPoNum, "PO_PONUM", False, False)
        ChkAccounting.Checked = False
        ChkOffice.Checked = False
        TSysValueTable.First()
        ChkAccounting.Checked = False
        ChkOffice.Checked = False
        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' Setting DialogResult closes the form when it was shown modally.
    ''' </summary>
    Private Sub BtnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.DialogResult = DialogResult.OK
    End Sub
    ''' <summary>
    ''' Builds the document and shows it in a modal PreviewNew. Pdoc.Clear runs only after the
    ''' dialog closes; because PrHead appends to the body, skipping the clear would make a second
    ''' click add the copies again.
    ''' </summary>
    Private Sub btnPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Cursor.Current = Cursors.WaitCursor
        Call PrHead()
        Dim prevPo As PreviewNew
        prevPo = New PreviewNew(Pdoc, "Print Parts Purchase Order (P.O)", False)
        prevPo.ShowDialog(Me)
        prevPo.Dispose()
        Pdoc.Clear()
        GC.Collect()
        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' Disables the three buttons while the document is built and shown, then re-enables them. Pdoc
    ''' is cleared afterwards for the same reason as in btnPreview_Click.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        btnPreview.Enabled = False
        BtnExit.Enabled = False
        btnPrint.Enabled = False
        Cursor.Current = Cursors.WaitCursor
        Call PrHead()
        Dim prevPo As PreviewNew
        prevPo = New PreviewNew(Pdoc, "Print Parts Purchase Order (P.O)", True)
        prevPo.Show(Me)
        prevPo.Dispose()
        Pdoc.Clear()
        GC.Collect()
        Me.Focus()
        Cursor.Current = Cursors.Default
        btnPreview.Enabled = True
        BtnExit.Enabled = True
        btnPrint.Enabled = True
    End Sub
    ''' <summary>
    ''' After the user confirms, builds the same document as printing does, exports it as PO.PDF in
    ''' the user data path and clears Pdoc. It then looks up the vendor's e-mail address and opens
    ''' the EMail form with that address, a subject, a body and the file name. All four buttons stay
    ''' disabled until the EMail form closes.
    ''' </summary>
    Private Sub btnEMail_Click(sender As System.Object, e As System.EventArgs) Handles btnEMail.Click
        If MsgBox("E-Mail Purchase Order in PDF format?", MsgBoxStyle.YesNo, "E-Mail Purchase Order") = MsgBoxResult.Yes Then
            btnPreview.Enabled = False
            BtnExit.Enabled = False
            btnPrint.Enabled = False
            btnEMail.Enabled = False
            Cursor.Current = Cursors.WaitCursor
            Dim wait As New frmStatus
            wait.Show("Creating PDF File.... Please wait.....")
            PrHead()
            Cursor.Current = Cursors.WaitCursor
            Pdoc.Export(SysFunc.ReturnUserDataPath().ToString & "PO.PDF", True)
            Pdoc.Clear()
            Cursor.Current = Cursors.WaitCursor
            wait.Dispose()
            Dim PopID As String = ""
            Dim EMailAddr As String = ""
            Dim Subj As String
            Dim Body As String
            ' If the order has no vendor code or the vendor is not found, EMailAddr stays empty
            ' and an empty recipient is passed to the EMail form.
            If DBFOpen.GetStrData(TPOTable, "Vendor").ToString.Trim.Length > 0 Then
                PopID = DBFOpen.GetStrData(TPOTable, "VENDOR").ToString
                If TVendorTable.Find("VENDOR:" & PrepareStr(PopID.ToString), "VENDOR_VENDOR", False, False) Then
                    EMailAddr = DBFOpen.GetStrData(TVendorTable, "EMail").ToString.Trim.ToLower()
                End If
            End If
            ' Str puts a leading space in front of a positive number and Trim removes it. For
            ' example, order 1234 gives the subject "Re: P.O: 1234   P.O Attached in PDF format".
            Subj = "Re: P.O: " & Str(nPoNum).ToString.Trim & "   P.O Attached in PDF format"
            Body = "Re: P.O: " & Str(nPoNum).ToString.Trim

            Dim SmtpClnt As New EMail(EMailAddr.ToString, " ", " ", Body.ToString, "PO.PDF", Subj)
            SmtpClnt.ShowDialog()
            SmtpClnt.Dispose()
            Me.Refresh()
            Cursor.Current = Cursors.Default
            btnPreview.Enabled = True
            BtnExit.Enabled = True
            btnEMail.Enabled = True
            btnPrint.Enabled = True
            PopID = Nothing
            EMailAddr = Nothing
            Subj = Nothing
            Body = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Lays out one copy's body from three top-level tables added in order: a two-column block, the
    ''' parts grid, and the notes and totals row. The block has a red title in row 0 spanning both
    ''' columns; row 1 holds the vendor table on the left and the PO info table on the right.
    ''' PageNumberingChange sets page numbering to 1 at this table, so each copy's numbering
    ''' restarts at 1.
    ''' </summary>
    Private Sub MakeBody()
        nTotal = 0
        Dim rTable As New RenderTable(Pdoc)
        rTable.PageNumberingChange = New PageNumberingChange(PageNumberingChangeModeEnum.Set, 1)
        rTable.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center
        rTable.Rows(0).CellStyle.Padding.All = "1mm"
        ' Marks two rows starting at row 1 as a header repeated on each page the block spans.
        rTable.RowGroups(1, 2).Header = TableHeaderEnum.Page
        rTable.Rows(0).Style.Borders.Top = LineDef.Default
        rTable.Rows(0).Style.Borders.Bottom = LineDef.Default
        rTable.Rows(0).Style.Borders.Right = LineDef.Default
        rTable.Rows(0).Style.Borders.Left = LineDef.Default
        rTable.Cells(0, 1).Style.Borders.Left = LineDef.Default
        rTable.Rows(0).Style.BackColor = Color.LightGray
        rTable.Cells(0, 0).SpanCols = 2
        rTable.Cells(0, 0).Text = "PURCHASE ORDER  #:  " & Str(nPoNum).ToString.Trim()
        rTable.Rows(0).Style.FontBold = True
        rTable.Rows(0).Style.FontSize = 16
        rTable.Rows(0).Style.TextColor = Color.Red
        Dim rTableCust As New RenderTable(Pdoc)
        rTableCust = FillCustInfo(rTableCust)
        Dim rTableVend As New RenderTable(Pdoc)
        rTableVend = FillPoHeadInfo(rTableVend)
        rTable.Cells(1, 0).RenderObject = rTableCust
        rTable.Cells(1, 1).RenderObject = rTableVend
        Dim rTablePartDetail As New RenderTable(Pdoc)
        ' Must run before FillTotals below, because it is what sets nTotal.
        rTablePartDetail = FillPartsDetail(rTablePartDetail)
        rTablePartDetail.Style.GridLines.All = LineDef.Default
        rTablePartDetail.Style.GridLines.Horz = LineDef.Default
        rTablePartDetail.Style.GridLines.Vert = LineDef.Default
        'Making Signature and Total
        Dim rTableSigTotal As New RenderTable(Pdoc)
        rTableSigTotal.Style.Spacing.Top = "3mm"
        Dim rTableSig As New RenderTable(Pdoc)
        rTableSig = FillSigNature(rTableSig)
        Dim rTableTotals As New RenderTable(Pdoc)
        ' GridLines is set before the call, but FillTotals returns the same instance it receives,
        ' so the setting is kept.
        rTableTotals.Style.GridLines.All = LineDef.Default
        rTableTotals = FillTotals(rTableTotals)
        rTableSigTotal.Cells(0, 0).RenderObject = rTableSig
        rTableSigTotal.Cells(0, 1).RenderObject = rTableTotals
        ' Auto-sizing column 1 lets the totals box take only the width it needs, leaving the rest
        ' of the row to the notes.
        rTableSigTotal.Cols(1).SizingMode = TableSizingModeEnum.Auto
        rTableTotals.Width = Unit.Auto
        rTableTotals.ColumnSizingMode = TableSizingModeEnum.Auto

        Pdoc.Body.Children.Add(rTable)
        Pdoc.Body.Children.Add(rTablePartDetail)
        Pdoc.Body.Children.Add(rTableSigTotal)

        rTable = Nothing
        rTableSigTotal = Nothing
        rTablePartDetail = Nothing
        rTableVend = Nothing
        rTableCust = Nothing

    End Sub
    ''' <summary>
    ''' Puts the order's Notes text into cell (0,0) as a bold paragraph, vertically centred, with
    ''' line spacing set to 150. An empty Notes field leaves an empty paragraph. The caller passes
    ''' in a new table and gets the same instance back.
    ''' </summary>
    Private Function FillSigNature(ByVal rSig As RenderTable) As RenderTable
        Dim rPara As New RenderParagraph(Pdoc)
        Dim para As Style = rPara.Style.Children.Add
        para.FontBold = True
        rPara.Content.AddText(DBFOpen.GetStrData(TPOTable, "Notes").ToString.Trim, para)
        rSig.Cells(0, 0).RenderObject = rPara
        rSig.Cells(0, 0).Style.TextAlignVert = AlignVertEnum.Center
        rSig.Cells(0, 0).Style.LineSpacing = 150
        rPara = Nothing
        para = Nothing
        Return rSig
    End Function
    ''' <summary>
    ''' Builds the parts grid. Row 0 holds the six column titles, and data rows start at row 1, one
    ''' for each detail record of this order. Qty, EACH and TOTAL are right-aligned and auto-sized.
    ''' </summary>
    Private Function FillPartsDetail(ByVal rDetail As RenderTable) As RenderTable
        rDetail.CellStyle.Padding.All = "1mm"
        rDetail.Style.FontSize = 9
        rDetail.RowGroups(0, 6).Header = TableHeaderEnum.Page
        rDetail.Rows(0).Style.TextColor = Color.Black
        rDetail.Rows(0).Style.BackColor = Color.LightGray
        rDetail.Cells(0, 0).Text = "QTY"
        rDetail.Cells(0, 1).Text = "MANUFACTURER CODE"
        rDetail.Cells(0, 2).Text = "PART CODE"
        rDetail.Cells(0, 3).Text = "DESCRIPTION"
        rDetail.Cells(0, 4).Text = "EACH"
        rDetail.Cells(0, 5).Text = "TOTAL"
        rDetail.Cols(0).SizingMode = TableSizingModeEnum.Auto
        rDetail.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Far
        rDetail.Cols(4).SizingMode = TableSizingModeEnum.Auto
        rDetail.Cols(4).Style.TextAlignHorz = AlignHorzEnum.Far
        rDetail.Cols(5).SizingMode = TableSizingModeEnum.Auto
        rDetail.Cols(5).Style.TextAlignHorz = AlignHorzEnum.Far
        rDetail.Rows(0).Style.FontBold = True
        Dim x As Integer = 1
        Dim nTot As Double = 0
        ' Repositions TPOTable on this order and searches TPODetTable by PONUM under the
        ' PODET_PONUM index. The index makes Next walk matching details one after another, so the
        ' loop ends at the first record with another order number or at the end of the table.
        TPOTable.Find("PONUM:" & nPoNum, "PO_PONUM", False, False)
        TPODetTable.ActiveIndex = "PODET_PONUM"
        TPODetTable.Find("PONUM:" & nPoNum, "PODET_PONUM", True, False)
        Do While nPoNum = DBFOpen.GetInt64Data(TPODetTable, "PoNum") And TPODetTable.EndOfTable = False
            ' The "###,###,###" format groups thousands, so 1500 prints as "1,500"; a quantity of
            ' 0 prints as an empty cell, because '#' shows no zero digit.
            rDetail.Cells(x, 0).Text = Format(DBFOpen.GetInt64Data(TPODetTable, "Qty"), "###,###,###")
            If DBFOpen.GetStrData(TPODetTable, "PartNo").ToString.Trim.Length > 0 Then
                ' A detail with a part number takes the manufacturer code, part code and
                ' description from TPartsTable. If that part is not found, those three cells stay
                ' empty.
                If TPartsTable.Find("PARTNO:" & PrepareStr(DBFOpen.GetStrData(TPODetTable, "PartNo").ToString), "PARTS_PARTNO", False, False) Then
                    rDetail.Cells(x, 1).Text = DBFOpen.GetStrData(TPartsTable, "FactPartNo").ToString.Trim
                    rDetail.Cells(x, 2).Text = DBFOpen.GetStrData(TPartsTable, "PartNo").ToString.Trim()
                    rDetail.Cells(x, 3).Text = DBFOpen.GetStrData(TPartsTable, "Descript").ToString.Trim()
                End If
            Else
                ' A detail without a part number is a free-text line: its PartsDesc spans the
                ' three columns from manufacturer code to description.
                rDetail.Cells(x, 1).SpanCols = 3
                rDetail.Cells(x, 1).Text = DBFOpen.GetStrData(TPODetTable, "PartsDesc").ToString.Trim
            End If
            ' Currency format with two decimals, so 1234.5 prints as "$1,234.50" and 0 as "$0.00".
            rDetail.Cells(x, 4).Text = Format(DBFOpen.GetDoubleData(TPODetTable, "Price"), "$###,###,##0.00")
            rDetail.Cells(x, 5).Text = Format(DBFOpen.GetDoubleData(TPODetTable, "Total"), "$###,###,##0.00")
            rDetail.Rows(x).Style.TextColor = Color.Blue
            ' The running total adds the stored Total field; it is not recomputed from Price and
            ' Qty.
            nTot = nTot + DBFOpen.GetDoubleData(TPODetTable, "Total")
            x = x + 1
            TPODetTable.Next()
        Loop
        ' Pads short orders with blank rows so the grid keeps a fixed minimum height. Example:
        ' with 3 details, x is 4 after the loop, and rows 4 to 20 get a space in column 1.
        If x < 20 Then
            For x = x To 20
                rDetail.Cells(x, 1).Text = " "
            Next
        End If
        nTotal = nTot
        nTot = 0
        x = 0
        Return rDetail
    End Function
    ''' <summary>
    ''' Fills a seven-row vendor address block. Row 1 carries the "VENDOR:" label, and rows 1 to 6
    ''' show aTemp(1) to aTemp(6).
    ''' </summary>
    Private Function FillCustInfo(ByVal rCust As RenderTable) As RenderTable
        Dim aTemp() As String = New String(6) {}
        Dim PopID As String = ""
        Dim CityProv As String = ""
        Dim x As Integer = 1
        x = 1
        ' Pre-fills aTemp(1) to aTemp(6) with a space so that unused lines print as blank rows.
        ' Index 0 is never used.
        Do
            aTemp(x) = " "
            x = x + 1
        Loop Until x > 6
        PopID = DBFOpen.GetStrData(TPOTable, "VENDOR").ToString
        ' Lines are packed upward: when Addr2 is blank, the city line moves into aTemp(3). If the
        ' vendor is not found, all six lines stay blank but the label still prints.
        If TVendorTable.Find("VENDOR:" & PrepareStr(PopID.ToString), "VENDOR_VENDOR", False, False) Then
            x = 1
            aTemp(x) = DBFOpen.GetStrData(TVendorTable, "Name").ToString.Trim()
            x = x + 1
            aTemp(x) = DBFOpen.GetStrData(TVendorTable, "Addr1").ToString.Trim
            x = x + 1
            If DBFOpen.GetStrData(TVendorTable, "Addr2").ToString.Trim.Length > 0 Then
                aTemp(x) = DBFOpen.GetStrData(TVendorTable, "Addr2").ToString.Trim
                x = x + 1
            End If
            CityProv = SysFunc.CityProv(DBFOpen.GetStrData(TVendorTable, "City").ToString, DBFOpen.GetStrData(TVendorTable, "Province").ToString, DBFOpen.GetStrData(TVendorTable, "PostalCode").ToString)
            ' The combined city line is dropped unless it is longer than one character after
            ' trimming.
            If CityProv.ToString.Trim.Length > 1 Then
                aTemp(x) = CityProv.ToString.Trim
                x = x + 1
            End If
        End If
        rCust.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Far
        rCust.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Near
        rCust.Cols(0).SizingMode = TableSizingModeEnum.Auto
        rCust.Cols(0).CellStyle.Padding.Right = "3mm"
        rCust.Cells(0, 0).Text = " "
        rCust.Cells(1, 0).Text = "VENDOR: "
        rCust.Cells(1, 1).Text = aTemp(1).ToString
        rCust.Cells(2, 1).Text = aTemp(2).ToString
        rCust.Cells(3, 1).Text = aTemp(3).ToString
        rCust.Cells(4, 1).Text = aTemp(4).ToString
        rCust.Cells(5, 1).Text = aTemp(5).ToString
        rCust.Cells(6, 1).Text = aTemp(6).ToString
        rCust.Style.FontBold = True
        rCust.Style.FontSize = 10
        aTemp = Nothing
        x = Nothing
        CityProv = Nothing
        PopID = Nothing
        Return rCust
    End Function
    ''' <summary>
    ''' Fills the PO info table to the right of the vendor block: PO date, tax registration number
    ''' and the copy label. Rows 4 to 6 get spaces so this table has the same seven rows as the
    ''' vendor block and the two line up.
    ''' </summary>
    Private Function FillPoHeadInfo(ByVal vInfo As RenderTable) As RenderTable
        vInfo.Cols(0).SizingMode = TableSizingModeEnum.Auto
        vInfo.Cols(0).CellStyle.Padding.Right = "3mm"
        vInfo.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Far
        vInfo.Cols(0).Style.FontBold = True
        vInfo.Cols(1).Style.FontBold = True
        vInfo.Cells(0, 1).Text = " "
        vInfo.Cells(1, 0).Text = "PO Date: "
        ' With a PO date, the date prints as "MMM dd, yyyy" and the tax label is looked up for
        ' that date. Without one, the date cell stays empty and the label is looked up for today's
        ' date.
        If TPOTable.Get("PoDate").IsNull = False Then
            vInfo.Cells(1, 1).Text = Format(TPOTable.Get("PoDate").Value(), "MMM dd, yyyy")
            vInfo.Cells(2, 0).Text = GetTaxText("GST", CDate(TPOTable.Get("PoDate").Value)).ToString.Trim & " #: "
        Else
            vInfo.Cells(2, 0).Text = GetTaxText("GST", Now.Date()).ToString.Trim & " #: "
        End If
        vInfo.Cells(2, 1).Text = DBFOpen.GetStrData(TSysValueTable, "GstNo").ToString.Trim()
        vInfo.Cells(3, 0).Text = "COPY FOR:  "
        vInfo.Cells(3, 1).Text = cWhich.ToString.Trim
        vInfo.Cells(4, 1).Text = " "
        vInfo.Cells(5, 1).Text = " "
        vInfo.Cells(6, 1).Text = " "
        vInfo.Style.FontBold = True
        vInfo.Style.FontSize = 10
        Return vInfo
    End Function
    ''' <summary>
    ''' Builds the one-row totals box from nTotal, so it must follow FillPartsDetail. For example,
    ''' an nTotal of 2500 prints as "$2,500.00".
    ''' </summary>
    Private Function FillTotals(ByVal rTot As RenderTable) As RenderTable
        rTot.Style.FontBold = True
        rTot.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Far
        rTot.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Far
        rTot.CellStyle.Padding.All = "1mm"
        rTot.Cols(0).CellStyle.Padding.Left = "15mm"
        rTot.Cols(0).CellStyle.Padding.Right = "5mm"
        rTot.Cols(1).CellStyle.Padding.Left = "15mm"
        rTot.Cells(0, 0).Text = "Total: "
        rTot.Cells(0, 1).Text = Format(nTotal, "$###,###,##0.00")
        Return rTot
    End Function
    ''' <summary>
    ''' Builds the page header table. The logo spans rows 0 to 3 in column 0; the company name is in
    ''' row 0 and the contact lines in row 1 of column 1; column 2 holds space-only cells.
    ''' </summary>
    Private Sub MakeHeader()
        Dim rTableHead As New RenderTable(Pdoc)
        Pdoc.PageLayout.PageHeader = rTableHead
        rTableHead.Style.Borders.Bottom = LineDef.Default
        rTableHead.Style.Spacing.Bottom = ".5mm"
        rTableHead.Cols(0).SizingMode = TableSizingModeEnum.Auto
        rTableHead.Cols(2).SizingMode = TableSizingModeEnum.Auto
        rTableHead.Cols(3).SizingMode = TableSizingModeEnum.Auto
        rTableHead.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
        rTableHead.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Far
        ' Makes the space-only cells in column 2 count their width, so that auto-sized column
        ' reserves room.
        rTableHead.Style.MeasureTrailingSpaces = True
        Dim DataDir As String = SysFunc.ReturnUserDataPath().ToString
        Dim FileOn As New RenderImage
        ' Copies the loaded logo into a new Bitmap so the Using block can dispose the image loaded
        ' from the file. If Logo.Bmp is missing, FromFile throws and the exception propagates out
        ' of PrHead.
        Using imgLogo As Image = System.Drawing.Image.FromFile(DataDir.ToString & "Logo.Bmp")
            FileOn.Image = New Bitmap(imgLogo)
        End Using
        FileOn.Height = "2.25cm"
        rTableHead.RowGroups(0, 2).Header = TableHeaderEnum.Page
        rTableHead.Cells(0, 0).RenderObject = FileOn
        rTableHead.Cells(0, 0).SpanRows = 4
        rTableHead.Cells(0, 1).Text = DBFOpen.GetStrData(TSysValueTable, "Company").ToString.Trim
        rTableHead.Cells(0, 1).Style.TextColor = Color.Red
        rTableHead.Cells(0, 1).Style.FontSize = 18
        rTableHead.Cells(0, 1).Style.FontUnderline = True
        Dim Phone As String = ""
        Dim Addr As String = ""
        Dim CityProv As String = ""
        Dim WWW As String = ""
        ' The address line joins Addr1, an optional Addr2 and the city line with three spaces
        ' between parts.
        Addr = DBFOpen.GetStrData(TSysValueTable, "Addr1").ToString.Trim
        If DBFOpen.GetStrData(TSysValueTable, "Addr2").ToString.Trim.Length > 0 Then
            Addr = Addr.ToString & "   " & DBFOpen.GetStrData(TSysValueTable, "Addr2").ToString.Trim
        End If
        CityProv = SysFunc.CityProv(DBFOpen.GetStrData(TSysValueTable, "City").ToString.Trim(), DBFOpen.GetStrData(TSysValueTable, "Province").ToString.Trim, DBFOpen.GetStrData(TSysValueTable, "PostalCode").ToString.Trim)
        If CityProv.ToString.Trim.Length > 0 Then
            Addr = Addr.ToString.Trim & "   " & CityProv.ToString.Trim
        End If
        ' The phone line always begins with "Telephone ", even when the phone field is blank. A
        ' fax number is appended only when one is present.
        Phone = "Telephone " & SysFunc.ReturnPhoneFormat(DBFOpen.GetStrData(TSysValueTable, "Phone").ToString)
        If DBFOpen.GetStrData(TSysValueTable, "Fax").ToString.Trim.Length > 0 Then
            Phone = Phone.ToString & "   FAX  " & SysFunc.ReturnPhoneFormat(DBFOpen.GetStrData(TSysValueTable, "Fax").ToString)
        End If
        If DBFOpen.GetStrData(TSysValueTable, "EMail").ToString.Trim.Length > 0 Then
            WWW = DBFOpen.GetStrData(TSysValueTable, "EMail").ToString.Trim
        End If
        If DBFOpen.GetStrData(TSysValueTable, "WebSite").ToString.Trim.Length > 0 Then
            WWW = WWW.ToString & "  " & DBFOpen.GetStrData(TSysValueTable, "WebSite").ToString.Trim
        End If
        ' E-mail and website are joined with two spaces. The trim removes the leading spaces left
        ' when only the website is present.
        WWW = WWW.ToString.Trim
        rTableHead.Cells(1, 1).Style.FontSize = 8
        rTableHead.Cells(1, 1).Text = Addr.ToString & vbCrLf & Phone.ToString & vbCrLf & WWW.ToString
        rTableHead.Cells(1, 1).SpanRows = 4
        rTableHead.Cells(1, 1).Style.FontItalic = True
        rTableHead.Cells(1, 1).Style.TextAlignVert = AlignVertEnum.Center
        rTableHead.Cells(1, 2).Text = "                   "
        rTableHead.Cells(2, 2).Text = "                   "
        rTableHead.Cells(3, 2).Text = "                   "
        rTableHead.Cols(2).Style.FontBold = True
        rTableHead.Cols(3).Style.FontBold = True

        rTableHead = Nothing
        FileOn = Nothing
        Phone = Nothing
        Addr = Nothing
        CityProv = Nothing
        WWW = Nothing
        DataDir = Nothing
    End Sub
    ''' <summary>
    ''' Builds the page footer table. Rows 0 to 5 hold the fixed terms text spanning three columns,
    ''' rows 6 and 7 are blank, and rows 8 and 9 hold the approval signature line spanning two
    ''' columns. Column 2 of row 9 holds the page counter, whose [PageNo] and [PageCount] tags the
    ''' C1 document fills in when it is generated.
    ''' </summary>
    Private Sub MakeFooter()
        Dim rTableFoot As New RenderTable(Pdoc)
        Pdoc.PageLayout.PageFooter = rTableFoot
        rTableFoot.Cells(0, 0).Text = "TERMS, CONDITIONS AND BILLING INSTRUCTIONS"
        rTableFoot.Cells(0, 0).SpanCols = 3
        rTableFoot.Cells(0, 0).Style.FontSize = 10
        rTableFoot.Cells(0, 0).Style.FontBold = True
        rTableFoot.Cells(0, 0).Style.TextAlignVert = AlignVertEnum.Center
        rTableFoot.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Near
        rTableFoot.Cells(0, 0).CellStyle.Padding.Bottom = "2mm"
        rTableFoot.Cells(1, 0).Text = "- Goods delivered without a Purchase Order number will not be accepted"
        rTableFoot.Cells(1, 0).SpanCols = 3
        rTableFoot.Cells(1, 0).Style.FontSize = 9
        rTableFoot.Cells(1, 0).Style.FontBold = False
        rTableFoot.Cells(1, 0).Style.TextAlignVert = AlignVertEnum.Center
        rTableFoot.Cells(1, 0).Style.TextAlignHorz = AlignHorzEnum.Near
        rTableFoot.Cells(2, 0).Text = "- Substitutions or changes to a Purchase Order will not be accepted unless previously authorized."
        rTableFoot.Cells(2, 0).SpanCols = 3
        rTableFoot.Cells(2, 0).Style.FontSize = 9
        rTableFoot.Cells(2, 0).Style.FontBold = False
        rTableFoot.Cells(2, 0).Style.TextAlignVert = AlignVertEnum.Center
        rTableFoot.Cells(2, 0).Style.TextAlignHorz = AlignHorzEnum.Near
        rTableFoot.Cells(3, 0).Text = "- We reserve the right to cancel this order, without penalty, if shipment or service is not made as requested."
        rTableFoot.Cells(3, 0).SpanCols = 3
        rTableFoot.Cells(3, 0).Style.FontSize = 9
        rTableFoot.Cells(3, 0).Style.FontBold = False
        rTableFoot.Cells(3, 0).Style.TextAlignVert = AlignVertEnum.Center
        rTableFoot.Cells(3, 0).Style.TextAlignHorz = AlignHorzEnum.Near
        rTableFoot.Cells(4, 0).Text = "- Include Purchase Order number on all invoices."
        rTableFoot.Cells(4, 0).SpanCols = 3
        rTableFoot.Cells(4, 0).Style.FontSize = 9
        rTableFoot.Cells(4, 0).Style.FontBold = False
        rTableFoot.Cells(4, 0).Style.TextAlignVert = AlignVertEnum.Center
        rTableFoot.Cells(4, 0).Style.TextAlignHorz = AlignHorzEnum.Near
        rTableFoot.Cells(5, 0).Text = "- Invoices without a P.O. number will be returned."
        rTableFoot.Cells(5, 0).SpanCols = 3
        rTableFoot.Cells(5, 0).Style.FontSize = 9
        rTableFoot.Cells(5, 0).Style.FontBold = False
        rTableFoot.Cells(5, 0).Style.TextAlignVert = AlignVertEnum.Center
        rTableFoot.Cells(5, 0).Style.TextAlignHorz = AlignHorzEnum.Near
        rTableFoot.Cells(6, 0).Text = " "
        rTableFoot.Cells(7, 0).Text = " "
        rTableFoot.Cells(8, 0).Text = "_______________________________________________________________"
        rTableFoot.Cells(8, 0).SpanCols = 2
        rTableFoot.Cells(8, 0).Style.FontSize = 10
        rTableFoot.Cells(8, 0).Style.FontBold = True
        rTableFoot.Cells(8, 0).Style.TextAlignVert = AlignVertEnum.Center
        rTableFoot.Cells(8, 0).Style.TextAlignHorz = AlignHorzEnum.Near
        rTableFoot.Cells(9, 0).Text = "Approved by                                          Date"
        rTableFoot.Cells(9, 0).SpanCols = 2
        rTableFoot.Cells(9, 0).Style.FontSize = 10
        rTableFoot.Cells(9, 0).Style.FontBold = True
        rTableFoot.Cells(9, 0).Style.TextAlignVert = AlignVertEnum.Center
        rTableFoot.Cells(9, 0).Style.TextAlignHorz = AlignHorzEnum.Near
        rTableFoot.Cells(9, 2).Text = "Page: [PageNo] of [PageCount]"
        rTableFoot.Cells(9, 2).Style.TextAlignHorz = AlignHorzEnum.Far
        rTableFoot.Cells(9, 2).Style.FontBold = True
        rTableFoot.Cells(9, 2).Style.FontSize = 10
        ' Black overrides the document-wide blue set in PrHead, but only for the footer.
        rTableFoot.Style.TextColor = Color.Black

        rTableFoot = Nothing
    End Sub
End Class
