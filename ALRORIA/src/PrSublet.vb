' Builds and outputs a sublet job request for one invoice and one sublet record, using the C1
' preview document Pdoc. The constructor stores the invoice and sublet numbers. Load positions the
' shared SysVar invoice, sublet and system-value tables on those records, and the builder methods
' then read whichever record those tables currently point at. Preview, Print and E-Mail each call
' PrHead, which runs MakeHeader, MakeFooter and MakeBody, then Generate, for every checked copy
' (vendor, office, accounting); the button handler then shows, prints or exports the document and
' clears it. MakeBody composes its layout from the Fill helpers, each of which takes an empty
' RenderTable and returns the same table filled.
Imports C1.C1Preview
Public Class PrSublet

    ''' <summary>
    ''' Invoice number from the constructor, used for the invoice lookup in Load, the reference cell
    ''' in MakeBody and the e-mail body text.
    ''' </summary>
    Dim nInvoice As Long
    ''' <summary>
    ''' Copy label printed in the FOR column by MakeBody. PrHead sets it to VENDOR, OFFICE or
    ''' ACCOUNTING before building each copy.
    ''' </summary>
    Dim cWhich As String
    ''' <summary>
    ''' Sublet number from the constructor. Load and FillPartsDetail both search index
    ''' SUBLET_SUBLETNO with it.
    ''' </summary>
    Dim nSubLetId As Long

    ''' <summary>
    ''' Only stores the two keys; no table is searched until Load runs.
    ''' </summary>
    Public Sub New(ByVal nInv As Long, ByVal nSub As Long)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        nSubLetId = nSub
        nInvoice = nInv

    End Sub

    Private Sub InvPageBreak()
        ' An empty table whose only job is to carry BreakBefore = Page, so content appended after
        ' it starts on a new page. PrHead inserts one between copies but never before the first
        ' copy.
        Dim Rt = New RenderTable(Pdoc)
        Rt.BreakBefore = BreakEnum.Page
        Pdoc.Body.Children.Add(Rt)
        ' add table object to preview page
        Rt = Nothing
    End Sub

    ''' <summary>
    ''' Appends one set of pages per checked copy to Pdoc.Body and never clears it first. btnPreview,
    ''' btnPrint and btnEMail call Pdoc.Clear afterwards. With no box checked, nothing is added.
    ''' </summary>
    Private Sub PrHead()

        ' ********************************************************************************
        '                           THIS SUBROUTINE PRINTS SUBLET                         
        ' ********************************************************************************

        Dim nPrinted As Integer = 0
        ' Set up Print Defaults First
        Pdoc.AllowNonReflowableDocs = True
        ' Margins and the default font and colour are set on every PrHead call; they belong to the
        ' document, so all copies share them.
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"
        Pdoc.Style.TextColor = Color.Blue
        ' Print Vendor Copy
        If ChkVendor.Checked = True Then
            ' cWhich must be set before MakeBody runs, because MakeBody prints it in the FOR cell.
            cWhich = "VENDOR"
            ' MakeHeader and MakeFooter assign new tables to Pdoc.PageLayout, replacing those set
            ' for an earlier copy.
            Call MakeHeader()
            Call MakeFooter()
            Call MakeBody()
            Pdoc.Generate()
            nPrinted = 1
        End If
        ' Insert Page Break Before Next Report
        ' Print Office Copy
        If ChkOffice.Checked = True Then
            cWhich = "OFFICE"
            ' nPrinted only acts as a flag: any value above zero means an earlier copy is already
            ' in the body, so a page break is needed. Example: Vendor off, Office and Accounting
            ' on gives no break before Office (nPrinted 0) and one break before Accounting
            ' (nPrinted 2).
            If nPrinted > 0 Then
                InvPageBreak()
            End If
            Call MakeHeader()
            Call MakeFooter()
            Call MakeBody()
            Pdoc.Generate()
            nPrinted = 2
        End If
        ' Print Accounting Copy
        If ChkAccounting.Checked = True Then
            cWhich = "ACCOUNTING"
            If nPrinted > 0 Then
                InvPageBreak()
            End If
            Call MakeHeader()
            Call MakeFooter()
            Call MakeBody()
            Pdoc.Generate()
            nPrinted = 3
        End If
        nPrinted = 0
    End Sub

    Private Sub PrSublet_FormClosing(ByVal sender As System.Object, _
                     ByVal e As System.Windows.Forms.FormClosingEventArgs) _
                     Handles Me.FormClosing

        ' Pdoc is disposed here, so nothing may use it after the form starts closing. The fields
        ' are then cleared and a collection is forced.
        Pdoc.Dispose()
        nInvoice = 0
        cWhich = Nothing
        nSubLetId = 0

        GC.Collect()
    End Sub

    Private Sub PrSublet_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter is swallowed and replaced by a Tab keystroke, so Enter moves focus the way Tab
        ' does.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub PrSublet_Load(ByVal sender As System.Object, _
                             ByVal e As System.EventArgs) Handles Me.Load

        Dim [cShort] As String = SysFunc.ReturnUserDataPath().ToString

        ' Puts the system-values table on its first record, which MakeHeader and MakeBody read for
        ' company details and the GST number.
        SysVar.TSysValueTable.First()
        SysFunc.LoadSysLogoFile()

        ToolTip.SetToolTip(ChkVendor, "Print Vendor Copy")
        ToolTip.SetToolTip(ChkAccounting, "Print Invoice Sublet Request for Accounting.")
        ToolTip.SetToolTip(ChkOffice, "Print Invoice Sublet Request for Office use")
        ToolTip.SetToolTip(btnPrint, "Print Invoice Sublet Request directly to Printer")
        ToolTip.SetToolTip(btnEMail, "E-Mail Invoice Sublet Request in PDF Format")
        ToolTip.SetToolTip(btnPreview, "Preview Invoice Sublet Request")
        ToolTip.SetToolTip(BtnExit, "Close and Exit Print Invoice Sublet Request Screen")

        ChkAccounting.Checked = False
        ChkOffice.Checked = False

        ' These Find calls move the current record of the shared invoice and sublet tables.
        ' FillCustInfo, FillVehicleInfo and FillTotals read those current records without
        ' searching again. Each key is the field name, a colon and the number, e.g. INVOICE:1234
        ' on index INVOICE_INVOICE.
        SysVar.TInvoiceTable.Find("INVOICE:" & nInvoice, "INVOICE_INVOICE", False, False)
        SysVar.TSubLetTable.Find("SUBLETNO:" & nSubLetId, "SUBLET_SUBLETNO", False, False)
        SysVar.TSysValueTable.First()

        ' Defaults: only the vendor copy is selected when the form opens.
        ChkAccounting.Checked = False
        ChkOffice.Checked = False
        ChkVendor.Checked = True
        System.Windows.Forms.Cursor.Current = Cursors.Default

    End Sub

    Private Sub btnEMail_Click(ByVal sender As System.Object, _
                ByVal e As System.EventArgs) Handles btnEMail.Click

        Dim bResponse As MsgBoxResult = MsgBox("E-Mail Invoice Sublet Job Request in PDF format?", MsgBoxStyle.YesNo, "E-Mail Invoice Sublet Job Request")

        If bResponse = vbNo Then
            Exit Sub
        End If

        ' All buttons stay disabled while the PDF is built and the mail dialog is open, so PrHead
        ' cannot be started again in the middle of this run.
        btnPreview.Enabled = False
        BtnExit.Enabled = False
        btnPrint.Enabled = False
        btnEMail.Enabled = False

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Dim aForm As New frmStatus
        aForm.Show("Creating PDF File.... Please wait.....")

        ' PrHead appends one set of pages per checked copy. With no copy checked, the exported PDF
        ' has no body content.
        PrHead()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        ' Export writes SUBLET.PDF into the user data folder, and the Clear right after it empties
        ' Pdoc for the next button press. This file name matches the attachment name passed to the
        ' EMail form below.
        Pdoc.Export(SysFunc.ReturnUserDataPath.ToString & "SUBLET.PDF", True)
        Pdoc.Clear()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        aForm.Dispose()

        Dim cVendor As String = ""
        Dim cVendorEMail As String = ""
        ' The vendor code is padded to 20 characters with FillInSpace and passed through
        ' PrepareStr to build the VENDOR_VENDOR key, the same lookup FillCustInfo makes. If the
        ' sublet has no vendor or the vendor is not found, cVendorEMail stays empty and the mail
        ' form opens with no recipient.
        If DBFOpen.GetStrData(SysVar.TSubLetTable, "Vendor").ToString.Trim.Length > 0 Then
            cVendor = DBFOpen.GetStrData(SysVar.TSubLetTable, "Vendor").ToString.Trim
            cVendor = SysFunc.FillInSpace(cVendor.ToString, 20)
            If SysVar.TVendorTable.Find("VENDOR:" & SysFunc.PrepareStr(cVendor.ToString), "VENDOR_VENDOR", False, False) = True Then
                cVendorEMail = DBFOpen.GetStrData(SysVar.TVendorTable, "EMail").ToString.Trim.ToLower
            End If
        End If

        Dim cSubject As String = "Invoice Sublet Job Request Attached in PDF format"
        ' Str puts a leading space before positive numbers, hence the Trim. For example, invoice
        ' 1234 gives "Re: Invoice Sublet Job Request: 1234".
        Dim cBody As String = "Re: Invoice Sublet Job Request: " & Str(nInvoice).ToString.Trim
        ' The EMail form is shown modally, so the buttons are re-enabled only after it closes.
        Dim aModalForm As New EMail(cVendorEMail.ToString, " ", " ", cBody.ToString, "SUBLET.PDF", cSubject)
        aModalForm.ShowDialog()
        aModalForm.Dispose()
        Me.Refresh()

        System.Windows.Forms.Cursor.Current = Cursors.Default

        btnPreview.Enabled = True
        BtnExit.Enabled = True
        btnEMail.Enabled = True
        btnPrint.Enabled = True

        cSubject = Nothing
        cVendor = Nothing
        cVendorEMail = Nothing
        cBody = Nothing

    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        ' Setting DialogResult closes a form shown with ShowDialog and raises FormClosing, which
        ' disposes Pdoc.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click

        Dim aForm As PreviewNew
        Dim lPrint As Boolean = False

        ' ****************************************************************************************
        '   PREVIEW BUTTON CLICKED, PREVIEW SUBLET REQUEST         
        ' ****************************************************************************************

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Call PrHead()

        ' lPrint False hands the document to PreviewNew for on-screen viewing. ShowDialog blocks
        ' until the preview closes, so Pdoc.Clear runs only after that.
        aForm = New PreviewNew(Pdoc, "Print Sublet Job Request", lPrint)
        aForm.ShowDialog(Me)
        aForm.Dispose()

        Pdoc.Clear()
        GC.Collect()
        System.Windows.Forms.Cursor.Current = Cursors.Default

    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        ' ******************************************************************************************
        '    PRINT SUBLET JOB REQUEST                                                            
        ' ******************************************************************************************

        Dim lPrint As Boolean = True

        ' DISABLE CONTROLS
        btnPreview.Enabled = False
        BtnExit.Enabled = False
        btnPrint.Enabled = False
        btnEMail.Enabled = False

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Call PrHead()

        ' lPrint True is passed to PreviewNew here, which is the only argument that differs from
        ' the preview path.
        Dim aForm As New PreviewNew(Pdoc, "Print Sublet Job Request", lPrint)
        aForm.Show(Me)
        aForm.Dispose()

        ' Clearing after every run is required because PrHead appends to Pdoc.Body without
        ' clearing it.
        Pdoc.Clear()
        GC.Collect()

        Me.Focus()
        System.Windows.Forms.Cursor.Current = Cursors.Default
        btnPreview.Enabled = True
        BtnExit.Enabled = True
        btnPrint.Enabled = True
        btnEMail.Enabled = True

    End Sub

    Private Sub MakeBody()

        ' ****************************************************************************************
        '        THIS SECTION PRINTS BODY OF INVOICE
        ' ****************************************************************************************        

        ' Section - 1      Job Sublet Request Information
        Dim Header = New RenderTable(Pdoc)
        ' Attaches a PageNumberingChange to the first table of each copy, so it is applied once
        ' per copy, at the copy's start.
        Header.PageNumberingChange = New PageNumberingChange(CType(0, PageNumberingChangeModeEnum), 1)

        ' Rows 0 through 3 form a page header group, repeated at the top of every page the copy
        ' spans. Only rows 0 to 2 receive text.
        Header.RowGroups(0, 4).Header = TableHeaderEnum.Page
        Header.Style.GridLines.All = LineDef.Default
        Header.Style.GridLines.Horz = LineDef.Default
        Header.Style.GridLines.Vert = LineDef.Default
        Header.Style.FontBold = True

        ' The title spans all four columns of row 0.
        Header.Cells(0, 0).SpanCols = 4
        Header.Rows(0).Style.TextColor = Color.Red
        Header.Cells(0, 0).Text = "SUBLET JOB REQUEST"
        Header.Cells(0, 0).Style.FontSize = 16
        Header.CellStyle.Padding.Top = "1mm"
        Header.Style.FontSize = 10

        Header.Rows(1).Style.TextColor = Color.Blue

        Header.Cells(1, 0).Text = "REQUEST DATE"
        Header.Cells(1, 1).Text = "REFERENCE #"

        If SysVar.TSubLetTable.Get("SubDate").IsNull = False Then
            ' The tax label comes from GetTaxText for the sublet date, falling back to today's
            ' date when SubDate is null. FillTotals uses the same rule for its tax row.
            Header.Cells(1, 2).Text = SysFunc.GetTaxText("GST", SysVar.TSubLetTable.Get("SubDate").Value).ToString.Trim & " No."
        Else
            Header.Cells(1, 2).Text = SysFunc.GetTaxText("GST", Now.Date).ToString.Trim & " No."
        End If
        Header.Cells(1, 3).Text = "FOR"

        Header.Cols(0).SizingMode = TableSizingModeEnum.Auto
        Header.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Center
        Header.Cols(1).SizingMode = TableSizingModeEnum.Auto
        Header.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
        Header.Cols(2).SizingMode = TableSizingModeEnum.Auto
        Header.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Center
        Header.Cols(3).SizingMode = TableSizingModeEnum.Auto
        Header.Cols(3).Style.TextAlignHorz = AlignHorzEnum.Center

        Header.Rows(0).Style.FontBold = True


        If SysVar.TSubLetTable.Get("SubDate").IsNull = False Then
            ' The date cell is left blank when SubDate is null, unlike the tax heading, which
            ' falls back to today.
            Header.Cells(2, 0).Text = Format(SysVar.TSubLetTable.Get("SubDate").Value, "MMM dd, yyyy")
        End If
        ' Str adds a leading sign space, which Trim removes.
        Header.Cells(2, 1).Text = Str(nInvoice).ToString.Trim       'Invoice #
        Header.Cells(2, 1).Style.TextColor = Color.Red
        Header.Cells(2, 1).Style.FontSize = 14
        ' GST number from the system-values record positioned in Load.
        Header.Cells(2, 2).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "GstNo").ToString.Trim
        Header.Cells(2, 3).Text = cWhich.ToString.Trim 'Vendor, Office or Accounting Copy
        Header.Rows(2).Style.FontBold = True

        ' Section - 2  Print Vendor and Vehicle Information
        Dim rBody = New RenderTable(Pdoc)
        rBody.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center
        rBody.Rows(0).CellStyle.Padding.All = "1mm"

        ' Rows 1 and 2, which hold the nested vendor and vehicle tables, are marked to repeat on
        ' each page. Row 0, holding the section titles, is outside that group.
        rBody.RowGroups(1, 2).Header = TableHeaderEnum.Page
        rBody.Rows(0).Style.Borders.Top = LineDef.Default
        rBody.Rows(0).Style.Borders.Bottom = LineDef.Default
        rBody.Rows(0).Style.Borders.Right = LineDef.Default
        rBody.Rows(0).Style.Borders.Left = LineDef.Default

        ' The extra left border on the second title cell draws the divider between the two titles.
        rBody.Cells(0, 1).Style.Borders.Left = LineDef.Default
        rBody.Rows(0).Style.BackColor = Color.LightGray
        rBody.Cells(0, 0).Text = "VENDOR INFORMATION"
        rBody.Cells(0, 1).Text = "VEHICLE INFORMATION"
        rBody.Rows(0).Style.FontBold = True


        Dim rCust As RenderTable = New RenderTable(Pdoc)
        ' Each Fill helper takes the freshly built table and returns the same instance after
        ' filling it. The result is nested into a cell of rBody below.
        rCust = FillCustInfo(rCust)

        Dim vInfo As RenderTable = New RenderTable(Pdoc)
        vInfo = FillVehicleInfo(vInfo)

        rBody.Cells(1, 0).RenderObject = rCust
        rBody.Cells(1, 1).RenderObject = vInfo

        ' Section -2 Sublet Order Information 
        Dim rDetail As RenderTable = New RenderTable(Pdoc)
        ' FillPartsDetail searches the sublet table again and pads the grid to 21 rows.
        rDetail = FillPartsDetail(rDetail)
        rDetail.Style.GridLines.All = LineDef.Default
        rDetail.Style.GridLines.Horz = LineDef.Default
        rDetail.Style.GridLines.Vert = LineDef.Default

        ' Section - 3    Adding Sublet Request     

        Dim rFooter As RenderTable = New RenderTable(Pdoc)
        ' rFooter is a single row, with the signature area on the left and the totals on the
        ' right. Column 1 and rTot are sized automatically, so the totals take only the width of
        ' their content.
        rFooter.Style.Spacing.Top = "3mm"
        Dim rSig As RenderTable = New RenderTable(Pdoc)
        rSig = FillSigNature(rSig)
        Dim rTot As RenderTable = New RenderTable(Pdoc)
        rTot.Style.GridLines.All = LineDef.Default
        rTot = FillTotals(rTot)
        rFooter.Cells(0, 0).RenderObject = rSig
        rFooter.Cells(0, 1).RenderObject = rTot
        rFooter.Cols(1).SizingMode = TableSizingModeEnum.Auto
        rTot.Width = Unit.Auto
        rTot.ColumnSizingMode = TableSizingModeEnum.Auto

        'Add to body of Page
        Pdoc.Body.Children.Add(Header)
        Pdoc.Body.Children.Add(rBody)
        Pdoc.Body.Children.Add(rDetail)
        Pdoc.Body.Children.Add(rFooter)

        rBody = Nothing
        rFooter = Nothing
        rDetail = Nothing
        vInfo = Nothing
        rCust = Nothing
        Header = Nothing

    End Sub

    Private Function FillSigNature(ByVal rSig As RenderTable) As RenderTable

        ' Content is three spaces and a line break in bold, with 150 line spacing, which leaves an
        ' empty block beside the totals.
        Dim par As RenderParagraph = New RenderParagraph(Pdoc)
        Dim parStyle As Style = par.Style.Children.Add()
        parStyle.FontBold = True
        par.Content.AddText("   " & vbCrLf, parStyle)

        ' Print VSR Technician Signature
        rSig.Cells(0, 0).RenderObject = par
        rSig.Cells(0, 0).Style.TextAlignVert = AlignVertEnum.Center
        rSig.Cells(0, 0).Style.LineSpacing = 150

        par = Nothing
        parStyle = Nothing
        Return rSig

    End Function
    Private Function FillPartsDetail(ByVal rDetail As RenderTable) As RenderTable

        Dim nRow As Integer

        rDetail.CellStyle.Padding.All = "1mm"
        rDetail.Style.FontSize = 9

        ' This code sets first row as the heading
        rDetail.RowGroups(0, 1).Header = TableHeaderEnum.Page
        rDetail.Rows(0).Style.TextColor = Color.Black
        rDetail.Rows(0).Style.BackColor = Color.LightGray
        rDetail.Cells(0, 0).Text = "HOURS"
        rDetail.Cells(0, 1).Text = "DESCRIPTION"
        rDetail.Cells(0, 2).Text = "PER HOUR"
        rDetail.Cells(0, 3).Text = "AMOUNT"
        rDetail.Cols(0).SizingMode = TableSizingModeEnum.Auto
        rDetail.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Right
        rDetail.Cols(2).SizingMode = TableSizingModeEnum.Auto
        rDetail.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right
        rDetail.Cols(3).SizingMode = TableSizingModeEnum.Auto
        rDetail.Cols(3).Style.TextAlignHorz = AlignHorzEnum.Right
        rDetail.Rows(0).Style.FontBold = True

        ' ********* FILL IN DETAIL USING INVOICE SUBLET TABLE ******************* 
        nRow = 1

        ' The sublet record is searched again here, so the detail row follows nSubLetId even if
        ' the table cursor moved after Load. When the record is found, row 1 gets hours,
        ' description, rate and SubTotal as the amount; for example, 7.5 hours at 1234.5 prints
        ' "7.50" and "$1,234.50".
        If SysVar.TSubLetTable.Find("SUBLETNO:" & nSubLetId, "SUBLET_SUBLETNO", False, False) Then
            rDetail.Cells(nRow, 0).Text = Format(DBFOpen.GetDoubleData(SysVar.TSubLetTable, "Hours"), "###,##0.00")
            rDetail.Cells(nRow, 1).Text = DBFOpen.GetStrData(SysVar.TSubLetTable, "JobDesc").ToString.Trim
            rDetail.Cells(nRow, 2).Text = Format(DBFOpen.GetDoubleData(SysVar.TSubLetTable, "PerHour"), "$###,###,##0.00")
            rDetail.Cells(nRow, 3).Text = Format(DBFOpen.GetDoubleData(SysVar.TSubLetTable, "SubTotal"), "$###,###,##0.00")
            rDetail.Rows(nRow).Style.TextColor = Color.Blue
            nRow = nRow + 1
        End If

        ' Pads column 1 with single spaces up to row 20, so the grid always shows 21 rows.
        ' Example: a found record leaves nRow at 2, so rows 2 to 20 (19 rows) are blank; without a
        ' record, rows 1 to 20 are blank.
        For nRow = nRow To 20
            rDetail.Cells(nRow, 1).Text = " "
        Next

        nRow = 0
        Return rDetail

    End Function

    Private Function FillCustInfo(ByVal rCust As RenderTable) As RenderTable

        ' Row n of the table shows aDesc(n) for n from 1 to 5. Each slot starts as a single space,
        ' so missing lines print blank.
        Dim aDesc(6) As String
        Dim cPhone As String = ""
        Dim cPst As String = ""
        Dim cDriver As String = ""
        Dim cAddr As String = ""
        Dim nRow As Integer = 1

        For nRow = 1 To 6
            aDesc(nRow) = " "
        Next

        ' cDriver holds the vendor code, padded to 20 characters before building the VENDOR_VENDOR
        ' key, the same key btnEMail builds.
        cDriver = DBFOpen.GetStrData(SysVar.TSubLetTable, "Vendor").ToString.Trim
        cDriver = SysFunc.FillInSpace(cDriver.ToString, 20)
        If SysVar.TVendorTable.Find("VENDOR:" & SysFunc.PrepareStr(cDriver.ToString), "VENDOR_VENDOR", False, False) = True Then

            ' Lines are packed upward: Addr2 and the city line take the next free slot only when
            ' they have text. Example: Name, Addr1, an empty Addr2 and a city line fill rows 1 to
            ' 3 and leave rows 4 and 5 blank.
            nRow = 1
            aDesc(nRow) = DBFOpen.GetStrData(SysVar.TVendorTable, "Name").ToString.Trim
            nRow = nRow + 1
            aDesc(nRow) = DBFOpen.GetStrData(SysVar.TVendorTable, "Addr1").ToString.Trim
            nRow = nRow + 1

            If DBFOpen.GetStrData(SysVar.TVendorTable, "Addr2").ToString.Trim.Length > 0 Then
                aDesc(nRow) = DBFOpen.GetStrData(SysVar.TVendorTable, "Addr2").ToString.Trim
                nRow = nRow + 1
            End If

            cAddr = SysFunc.CityProv(DBFOpen.GetStrData(SysVar.TVendorTable, "City").ToString, DBFOpen.GetStrData(SysVar.TVendorTable, "Province").ToString, DBFOpen.GetStrData(SysVar.TVendorTable, "PostalCode").ToString)

            ' The length must exceed 1, so a CityProv result of a single character is treated as
            ' empty.
            If cAddr.ToString.Trim.Length > 1 Then
                aDesc(nRow) = cAddr.ToString
                nRow = nRow + 1
            End If

            cPhone = SysFunc.ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TVendorTable, "Phone").ToString)

            If DBFOpen.GetStrData(SysVar.TVendorTable, "PstNo").ToString.Trim.Length > 0 Then
                cPst = DBFOpen.GetStrData(SysVar.TVendorTable, "PstNo").ToString.Trim
            End If
        End If

        ' cAddr is reused for the contact block: a telephone line, then a PST line, each ending in
        ' vbCrLf. Both stay empty when the vendor is not found.
        cAddr = ""
        If cPhone.ToString.Trim.Length > 0 Then
            cAddr = "Telephone: " + cPhone.ToString.Trim + vbCrLf
        End If
        If cPst.ToString.Trim.Length > 0 Then
            cAddr = cAddr.ToString & "   " & SysVar.iPstText.ToString.Trim & ": " & cPst.ToString.Trim & vbCrLf
        End If

        ' Print Vendor Name, Address, Telephone and PST Information
        rCust.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Left
        rCust.Cols(0).SizingMode = TableSizingModeEnum.Auto
        rCust.Cols(0).CellStyle.Padding.Right = "3mm"

        rCust.Cells(0, 0).Text = " "
        rCust.Cells(1, 0).Text = aDesc(1).ToString
        rCust.Cells(2, 0).Text = aDesc(2).ToString
        rCust.Cells(3, 0).Text = aDesc(3).ToString
        rCust.Cells(4, 0).Text = aDesc(4).ToString
        rCust.Cells(5, 0).Text = aDesc(5).ToString
        ' Row 6 holds the telephone and PST text, aligned to the bottom of its cell.
        rCust.Cells(6, 0).Text = cAddr.ToString
        rCust.Cells(6, 0).Style.TextAlignVert = AlignVertEnum.Bottom
        rCust.Style.FontBold = True
        rCust.Style.FontSize = 10

        aDesc = Nothing
        cPhone = Nothing
        cDriver = Nothing
        nRow = Nothing
        cAddr = Nothing
        cPst = Nothing

        Return rCust

    End Function

    Private Function FillVehicleInfo(ByVal vInfo As RenderTable) As RenderTable

        ' Four columns: bold, right-aligned labels in columns 0 and 2, values in columns 1 and 3.
        ' Column 1 is fixed at 18% of the table width.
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
        vInfo.Cells(1, 1).Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "PlateNo").ToString.Trim
        vInfo.Cells(1, 2).Text = "Mileage: "
        ' Mileage is formatted with thousands separators and the KmMp text is appended with no
        ' space, e.g. 123456 with KM gives 123,456KM.
        vInfo.Cells(1, 3).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Mileage"), "#,###,###") + DBFOpen.GetStrData(SysVar.TInvoiceTable, "KmMp").ToString.Trim
        vInfo.Cells(2, 0).Text = "Make: "
        vInfo.Cells(2, 1).Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "Make").ToString.Trim
        vInfo.Cells(2, 2).Text = "Unit #: "
        vInfo.Cells(2, 3).Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "UnitNo").ToString.Trim
        vInfo.Cells(3, 0).Text = "Vehicle ID: "
        vInfo.Cells(3, 1).Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "Veh_Id").ToString.Trim
        vInfo.Cells(3, 2).Text = "Year: "
        vInfo.Cells(3, 3).Text = Format(DBFOpen.GetInt32Data(SysVar.TInvoiceTable, "Year"), "####")
        vInfo.Cells(4, 0).Text = "Reg. No.: "
        vInfo.Cells(4, 1).Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "RegNo").ToString.Trim
        ' Insurance invoices (InsInv true) show the claim number in this slot; all other invoices
        ' show the purchase order number.
        If DBFOpen.GetBooleanData(SysVar.TInvoiceTable, "InsInv") = True Then
            vInfo.Cells(4, 2).Text = "Claim #: "
            vInfo.Cells(4, 3).Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "ClaimNo").ToString.Trim
        Else
            vInfo.Cells(4, 2).Text = "P.O #: "
            vInfo.Cells(4, 3).Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "PONum").ToString.Trim
        End If
        ' Row 5 is a blank spacer row across all four columns.
        vInfo.Cells(5, 0).Text = " "
        vInfo.Cells(5, 1).Text = " "
        vInfo.Cells(5, 2).Text = " "
        vInfo.Cells(5, 3).Text = " "

        vInfo.Style.FontBold = True
        vInfo.Style.FontSize = 9

        Return vInfo

    End Function

    Private Function FillTotals(ByVal rTot As RenderTable) As RenderTable

        rTot.Style.FontBold = True
        rTot.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Right
        rTot.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Right
        rTot.CellStyle.Padding.All = "1mm"
        rTot.Cols(0).CellStyle.Padding.Left = "15mm"
        rTot.Cols(0).CellStyle.Padding.Right = "5mm"
        rTot.Cols(1).CellStyle.Padding.Left = "15mm"
        rTot.Cells(0, 0).Text = "Sub-Total: "
        rTot.Cells(0, 1).Text = Format(DBFOpen.GetDoubleData(SysVar.TSubLetTable, "SubTotal"), "$###,###,##0.00")

        ' Counting starts at 2, leaving row 1 empty as a spacer between Sub-Total and the tax
        ' rows.
        Dim nRow As Integer = 2

        If SysVar.TSubLetTable.Get("SubDate").IsNull = False Then
            rTot.Cells(nRow, 0).Text = SysFunc.GetTaxText("GST", SysVar.TSubLetTable.Get("SubDate").Value).ToString.Trim & ": "
        Else
            rTot.Cells(nRow, 0).Text = SysFunc.GetTaxText("GST", Now.Date).ToString.Trim & ": "
        End If
        rTot.Cells(nRow, 1).Text = Format(DBFOpen.GetDoubleData(SysVar.TSubLetTable, "Gst"), "$###,###,##0.00")
        nRow = nRow + 1
        ' The PST row is added only when the sublet's PST is non-zero, so Total lands on row 3
        ' without PST or row 4 with it. Example: GST 5.00 and PST 0 give Sub-Total on row 0, a
        ' blank row 1, GST on row 2 and Total on row 3.
        If DBFOpen.GetDoubleData(SysVar.TSubLetTable, "PST") <> 0 Then
            rTot.Cells(nRow, 0).Text = SysVar.iPstText.ToString.Trim & ": "
            rTot.Cells(nRow, 1).Text = Format(DBFOpen.GetDoubleData(SysVar.TSubLetTable, "Pst"), "$###,###,##0.00")
            nRow = nRow + 1
        End If

        ' Print Totals
        rTot.Cells(nRow, 0).Text = "Total: "
        rTot.Cells(nRow, 1).Text = Format(DBFOpen.GetDoubleData(SysVar.TSubLetTable, "Total"), "$###,###,##0.00 ")
        nRow = nRow + 1

        nRow = 0

        Return rTot

    End Function

    Private Sub MakeHeader()

        ' ****************************************************************************************
        '        THIS SECTION FORMATS AND PRINTS HEADER
        ' ****************************************************************************************        

        Dim head As RenderTable = New RenderTable(Pdoc)
        ' Assigning the table to PageLayout.PageHeader makes it repeat on every page. The cells
        ' are filled after the assignment.
        Pdoc.PageLayout.PageHeader = head   ' assign Header to Page
        head.Style.Borders.Bottom = LineDef.Default
        head.Style.Spacing.Bottom = ".5mm"
        head.Cols(0).SizingMode = TableSizingModeEnum.Auto
        head.Cols(2).SizingMode = TableSizingModeEnum.Auto
        head.Cols(3).SizingMode = TableSizingModeEnum.Auto
        head.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
        head.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right
        head.Style.MeasureTrailingSpaces = True


        Dim LogoPath = SysFunc.ReturnUserDataPath().ToString
        Dim img As RenderImage = New RenderImage()
        ' The image is copied into a new Bitmap inside Using, so the file-backed image, which
        ' keeps Logo.Bmp open, is disposed right away. Bitmap.FromFile throws if the file is
        ' missing.
        Using bmpLogo As Image = Bitmap.FromFile(LogoPath.ToString & "Logo.Bmp")
            img.Image = New Bitmap(bmpLogo)
        End Using
        img.Height = "2.25cm"


        head.RowGroups(0, 2).Header = TableHeaderEnum.Page
        head.Cells(0, 0).RenderObject = img
        ' The logo spans rows 0 to 3 in column 0. The company name sits beside it in row 0, and
        ' the address block starting at row 1 spans four rows.
        head.Cells(0, 0).SpanRows = 4

        ' Print Service Provider Company Name, Address, Telephone Numbers.
        head.Cells(0, 1).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        head.Cells(0, 1).Style.TextColor = Color.Red
        head.Cells(0, 1).Style.FontSize = 18
        head.Cells(0, 1).Style.FontUnderline = True


        Dim cTel As String = ""
        Dim cAddr1 As String = ""
        Dim cAddr2 As String = ""
        Dim cAddr4 As String = ""

        cAddr1 = DBFOpen.GetStrData(SysVar.TSysValueTable, "Addr1").ToString.Trim

        ' PRINT SYSTEM VALUES - Company Addresses
        If DBFOpen.GetStrData(SysVar.TSysValueTable, "Addr2").ToString.Trim.Length > 0 Then
            ' Addr1, the optional Addr2 and the non-empty CityProv line are joined with
            ' three-space gaps onto one printed line.
            cAddr1 = cAddr1.ToString & "   " + DBFOpen.GetStrData(SysVar.TSysValueTable, "Addr2").ToString.Trim
        End If

        cAddr2 = SysFunc.CityProv(DBFOpen.GetStrData(SysVar.TSysValueTable, "City").ToString.Trim, DBFOpen.GetStrData(SysVar.TSysValueTable, "Province").ToString.Trim, DBFOpen.GetStrData(SysVar.TSysValueTable, "PostalCode").ToString.Trim)

        If cAddr2.ToString.Trim.Length > 0 Then
            cAddr1 = cAddr1.ToString.Trim & "   " & cAddr2.ToString.Trim
        End If

        ' cTel always starts with "Telephone"; FAX is appended only when a fax number exists.
        cTel = "Telephone " & SysFunc.ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TSysValueTable, "Phone").ToString)

        If DBFOpen.GetStrData(SysVar.TSysValueTable, "Fax").ToString.Trim.Length > 0 Then
            cTel = cTel.ToString & "   FAX  " & SysFunc.ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TSysValueTable, "Fax").ToString)
        End If

        If DBFOpen.GetStrData(SysVar.TSysValueTable, "EMail").ToString.Trim.Length > 0 Then
            cAddr4 = DBFOpen.GetStrData(SysVar.TSysValueTable, "EMail").ToString.Trim
        End If
        If DBFOpen.GetStrData(SysVar.TSysValueTable, "WebSite").ToString.Trim.Length > 0 Then
            cAddr4 = cAddr4.ToString & "  " & DBFOpen.GetStrData(SysVar.TSysValueTable, "WebSite").ToString.Trim
        End If
        ' The final Trim removes the leading gap when only a web site is present.
        cAddr4 = cAddr4.ToString.Trim

        head.Cells(1, 1).Style.FontSize = 8
        head.Cells(1, 1).Text = cAddr1.ToString & vbCrLf & cTel.ToString & vbCrLf & cAddr4.ToString
        head.Cells(1, 1).SpanRows = 4
        head.Cells(1, 1).Style.FontItalic = True
        head.Cells(1, 1).Style.TextAlignVert = AlignVertEnum.Center

        ' Nineteen spaces in column 2, with MeasureTrailingSpaces on, give the auto-sized column a
        ' width even though it shows no visible text.
        head.Cells(1, 2).Text = "                   "
        head.Cells(2, 2).Text = "                   "
        head.Cells(3, 2).Text = "                   "


        head.Cols(2).Style.FontBold = True
        head.Cols(3).Style.FontBold = True

        cTel = Nothing
        cAddr1 = Nothing
        cAddr2 = Nothing
        cAddr4 = Nothing

        img = Nothing
        head = Nothing
        LogoPath = Nothing


    End Sub

    Private Sub MakeFooter()

        'Create footer
        Dim foot As RenderTable = New RenderTable(Pdoc)
        ' [PageNo] and [PageCount] are C1 tags, replaced with page numbers when the document is
        ' generated.
        Pdoc.PageLayout.PageFooter = foot   ' assign footer to Page
        ' The two blank cells push the page text into the third column, where it is right-aligned.
        foot.Cells(0, 0).Text = " "
        foot.Cells(0, 1).Text = " "
        foot.Cells(0, 2).Text = "Page: [PageNo] of [PageCount]"
        foot.Cells(0, 2).Style.TextAlignHorz = AlignHorzEnum.Right
        foot.Cells(0, 2).Style.FontBold = True
        foot.Cells(0, 2).Style.FontSize = 10

        foot = Nothing

    End Sub

End Class
