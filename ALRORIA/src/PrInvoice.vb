' Builds printable vehicle-service invoices with the C1Preview document model in the form's Pdoc
' document, then previews, prints or e-mails them. The mode string given to the constructor picks
' the source: one invoice already current in the invoice table, a semicolon list of numbers, or
' every row of a supplied data view, which is also used for statements. PrHead drives everything.
' It clears Pdoc and sets page layout. Then, for each invoice and each checked copy (customer,
' office, accounting), it calls MakeHeader and MakeFooter to set the page header and footer,
' MakeBody to render the detail, and PrInvNotes for notes. All builders read shared table cursors
' in SysVar, so each one relies on the invoice record positioned before it runs.
Imports System.IO
Imports System.Drawing.Printing

Partial Public Class PrInvoice
    ''' <summary>
    ''' Number of the invoice being rendered. The MULTI, ALL and STATEMENT loops overwrite it for
    ''' each invoice, and the body, notes, totals and e-mail subject all read it.
    ''' </summary>
    Private nInvoice As Long
    ''' <summary>
    ''' True when the current invoice has a notes record and the print-notes box was checked. It is
    ''' reset for every invoice.
    ''' </summary>
    Private lNotes As Boolean
    ''' <summary>
    ''' Set once at load from ColorSet. It switches headings, titles and footer between red or blue
    ''' accents and plain black, and changes how the logo is sized.
    ''' </summary>
    Private lColor As Boolean
    ''' <summary>
    ''' Print mode from the constructor: "ONE", "MULTI", "ALL" or "STATEMENT". Any other value makes
    ''' PrHead do page setup only and render no invoice.
    ''' </summary>
    Private cStat As String
    ''' <summary>
    ''' Name of the copy being rendered, shown in the footer and in the subheader. PrHead sets it
    ''' before each MakeFooter call.
    ''' </summary>
    Private cWhich As String
    ''' <summary>
    ''' Rows to print in ALL and STATEMENT modes; each row's INVOICE column gives a number to look
    ''' up. It stays Nothing in the other modes.
    ''' </summary>
    Private dvInv As DataView
    ''' <summary>
    ''' Semicolon-separated invoice numbers for MULTI mode, trimmed in the constructor.
    ''' </summary>
    Private cMulti As String
    ''' <summary>
    ''' Logo loaded on the first header build and reused for every later page header and copy. It is
    ''' disposed when the form closes.
    ''' </summary>
    Private imgLogo As Image
    Dim fs As FileStream

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Stores the mode and invoice number. For ALL or STATEMENT it also takes the INVOICE table's
    ''' default view from the data set; dsInv is not read in the other modes. cSt and cM must not be
    ''' Nothing, since ToString is called on both.
    ''' </summary>
    Friend Sub New(ByVal nInv As Long, ByVal dsInv As DataSet, ByVal cSt As String, ByVal cM As String)

        ' This call is required by the Windows Form Designer.
        Me.New()

        cStat = cSt.ToString
        nInvoice = nInv
        ' The default view is the table's shared view, so any sort or filter already on it decides
        ' which rows PrHead prints and in what order.
        If cSt.ToString = "ALL" Then
            dvInv = New DataView
            dvInv = dsInv.Tables("INVOICE").DefaultView
        End If
        If cSt.ToString = "STATEMENT" Then
            dvInv = New DataView
            dvInv = dsInv.Tables("INVOICE").DefaultView
        End If
        ' Leading and trailing spaces are dropped here; spaces around individual numbers are left
        ' for Val to skip.
        cMulti = cM.ToString.Trim
    End Sub
    '+++++++PRINT NOTES++++++++++++++++++++++++++++++++++++++++++++++
    Private Sub PrInvNotes()

        ' Renders the current invoice's notes as a table that starts on a fresh page: two blank
        ' spacer rows, a bordered bold title row, then the note text in blue 9-point Times. The
        ' text comes from the notes table's current record, so PrHead must have just found the
        ' note for nInvoice.
        Dim cMemo As String = ""
        Dim RObj As New C1.C1Preview.RenderTable(Pdoc)
        RObj.BreakBefore = C1.C1Preview.BreakEnum.Page
        RObj.Cells(0, 0).Text = " "
        RObj.Cells(1, 0).Text = " "
        RObj.Rows(2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        RObj.Rows(2).CellStyle.Padding.All = "1mm"
        RObj.Rows(2).Style.Borders.Top = C1.C1Preview.LineDef.Default
        RObj.Rows(2).Style.Borders.Bottom = C1.C1Preview.LineDef.Default
        RObj.Cells(2, 0).Style.Borders.Left = C1.C1Preview.LineDef.Default
        RObj.Cells(2, 0).Style.Borders.Right = C1.C1Preview.LineDef.Default
        RObj.Cells(2, 0).Text = "NOTES  -  INVOICE NUMBER: " & Str(nInvoice).ToString.Trim
        RObj.Rows(2).Style.FontBold = True
        ' Reads the Notes field of whatever record the notes table currently sits on; the Find in
        ' PrHead is what puts it on this invoice's note.
        cMemo = DBFOpen.GetStrData(SysVar.TInvNoteTable, "Notes").ToString.Trim
        RObj.Cells(3, 0).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Regular)
        RObj.Cells(3, 0).Style.TextColor = Color.Blue
        RObj.Cells(3, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Left
        RObj.Cells(3, 0).Text = cMemo.ToString.Trim

        cMemo = Nothing
        Pdoc.RenderBlock(RObj)
        RObj = Nothing
    End Sub
    '+++++++++++++END INVOICE NOTES++++++++++++++++++++++++++++++++
    '++++++++NEW INVOICE PAGE++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Sub InvPageBreak()
        ' Renders an empty table whose only effect is to push the next block onto a new page.
        ' PrHead uses it between copies and between invoices.
        Dim RObj As New C1.C1Preview.RenderTable(Pdoc)
        RObj.BreakBefore = C1.C1Preview.BreakEnum.Page
        Pdoc.RenderBlock(RObj)
        RObj = Nothing
    End Sub
    '+++++++++++++++++++PRINT INVOICES++++++++++++++++++++++++++++++++++++++++++++
    Private Sub PrHead()
        ' Builds the whole document for the current mode. Every path sets the page header and
        ' footer before StartDoc so the first page gets them. For each copy it resets the header
        ' and footer, because they read the copy name and the invoice record, and then renders the
        ' body. A copy after the first one of the same invoice starts with a page break. If no
        ' copy box is checked, an invoice adds nothing to the document.
        Dim nInv As Long = 0
        Dim nWhich As Long
        Dim lP As Boolean = ChkPrintNotes.Checked
        ' Clear discards any earlier build, so each call starts from an empty document.
        Pdoc.Clear()
        Pdoc.AllowNonReflowableDocs = True

        ' A single invoice with nothing outstanding on its current record gets a grey "PAID"
        ' watermark 5 mm from the top. The new page layout replaces Pdoc's previous one, which is
        ' why the margins below are set after it.
        If cStat = "ONE" Then
            If DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Outstand") = 0 Then
                Dim RepS As New C1.C1Preview.RenderText
                Dim PL As New C1.C1Preview.PageLayout
                RepS = New C1.C1Preview.RenderText("PAID", New System.Drawing.Font("STENCIL", 36, FontStyle.Regular), Color.Gray, C1.C1Preview.AlignHorzEnum.Center)
                RepS.Y = New C1.C1Preview.Unit(5, C1.C1Preview.UnitTypeEnum.Mm)
                PL.Watermark = RepS
                Pdoc.PageLayout = PL
                PL = Nothing
                RepS = Nothing
            End If
        End If

        ' Margins go on whatever page layout Pdoc now has, including the watermark layout just
        ' assigned.
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.BottomMargin = ".35in"
        Pdoc.Style.FontName = "Times New Roman"
        ' Default text colour for the whole document; individual cells override it below.
        If lColor = True Then
            Pdoc.Style.TextColor = Color.Blue
        Else
            Pdoc.Style.TextColor = Color.Black
        End If
        ' The last checked box wins here, so customer beats office, which beats accounting; with
        ' none checked the name is empty. This value only feeds the header and footer made before
        ' StartDoc in ONE mode.
        cWhich = ""
        If ChkAccounting.Checked = True Then
            cWhich = "ACCOUNTING"
        End If
        If ChkOffice.Checked = True Then
            cWhich = "OFFICE"
        End If
        If ChkCustomer.Checked = True Then
            cWhich = "CUSTOMER"
        End If
        lNotes = False

        ' ONE mode relies on the invoice table already sitting on nInvoice, which the load handler
        ' arranges.
        If cStat = "ONE" Then
            MakeHeader()
            MakeFooter(cWhich.ToString)
            Pdoc.StartDoc()

            ' Notes print only when a notes record exists and the print-notes box was checked when
            ' PrHead started; lP holds that snapshot.
            If SysVar.TInvNoteTable.Find("INVOICE:" + CStr(nInvoice), "INVNOTE_INVOICE") Then
                lNotes = True
                If lP = False Then
                    lNotes = False
                End If
            End If
            ' nWhich records that a copy of this invoice has already been rendered, so each later
            ' copy starts with a page break. The values 1, 2 and 3 mark the customer, office and
            ' accounting copies.
            nWhich = 0
            If ChkCustomer.Checked = True Then
                cWhich = "CUSTOMER"
                MakeHeader()
                MakeFooter(cWhich.ToString)
                MakeBody()

                If lNotes = True Then
                    PrInvNotes()
                End If
                nWhich = 1
            End If
            If ChkOffice.Checked = True Then
                cWhich = "OFFICE"
                MakeHeader()
                MakeFooter(cWhich.ToString)
                If nWhich > 0 Then
                    InvPageBreak()
                End If
                MakeBody()
                If lNotes = True Then
                    PrInvNotes()
                End If
                nWhich = 2
            End If
            If ChkAccounting.Checked = True Then
                cWhich = "ACCOUNTING"
                MakeHeader()
                MakeFooter(cWhich.ToString)
                If nWhich > 0 Then
                    InvPageBreak()
                End If
                MakeBody()
                If lNotes = True Then
                    PrInvNotes()
                End If
                nWhich = 3
            End If
            ' EndDoc closes the generation opened by StartDoc. ONE mode always calls both, even
            ' when no copy box is checked.
            Pdoc.EndDoc()
        End If
        ' MULTI mode prints each listed invoice that the invoice table contains. Numbers that are
        ' not found, and empty pieces, are passed over without adding a page.
        If cStat = "MULTI" Then
            Dim ix As Integer = 0
            Dim lFirst As Boolean = True
            Dim lMulti As Boolean = True
            Dim cInvNums As String
            cInvNums = cMulti.ToString
            Dim cRest As String = cMulti.ToString
            Dim nCount As Long = 0
            nWhich = 0
            While lMulti = True
                cInvNums = ""
                ' cRest, a copy of cMulti, is semicolon-separated and is shortened as each number is taken off
                ' its front. For example, "101;102;;103" yields 101, then 102, then an empty
                ' piece that is skipped, then 103 as the last piece. A trailing ";" leaves an
                ' empty last piece, which is also skipped.
                ix = InStr(cRest.ToString, ";")
                If ix > 0 Then
                    cInvNums = Mid(cRest.ToString, 1, ix - 1)
                    cRest = Mid(cRest.ToString, ix + 1)
                Else
                    cInvNums = cRest.ToString.Trim
                    lMulti = False 'last
                End If
                If cInvNums.ToString.Trim.Length > 0 Then
                    ' Val reads the leading numeric part, so a non-numeric piece becomes 0 and is
                    ' then looked up as invoice 0.
                    nInvoice = CInt(Val(cInvNums.ToString))
                    lNotes = False
                    If SysVar.TInvoiceTable.Find("INVOICE:" + CStr(nInvoice), "INVOICE_INVOICE") Then
                        ' This copy name only feeds the header and footer set up before the page
                        ' break or StartDoc below. The customer copy wins, then office, and
                        ' accounting is the fallback even when its box is unchecked.
                        If ChkCustomer.Checked = True Then
                            cWhich = "CUSTOMER"
                        Else
                            If ChkOffice.Checked = True Then
                                cWhich = "OFFICE"
                            Else
                                cWhich = "ACCOUNTING"
                            End If
                        End If
                        ' A later found invoice gets a page break only if the previous found
                        ' invoice printed at least one copy, because nWhich is reset to 0 further
                        ' down for each invoice.
                        If nWhich > 0 And lFirst = False Then
                            MakeHeader()
                            MakeFooter(cWhich.ToString)
                            InvPageBreak()
                        End If
                        ' The first found invoice opens the document. Header and footer are set
                        ' before StartDoc so page one carries them.
                        If lFirst = True Then
                            lFirst = False
                            MakeHeader()
                            MakeFooter(cWhich.ToString)
                            Pdoc.StartDoc()
                        End If
                        ' The notes lookup uses the same "INVOICE:" key form as the invoice
                        ' lookup, but on the notes table's own index.
                        If SysVar.TInvNoteTable.Find("INVOICE:" + CStr(nInvoice), "INVNOTE_INVOICE") Then
                            lNotes = True
                            If lP = False Then
                                lNotes = False
                            End If
                        End If
                        nCount += 1
                        ' Reset so the first copy of this invoice adds no break after the one
                        ' above. The customer copy, always first, therefore never breaks at its
                        ' own check.
                        nWhich = 0
                        If ChkCustomer.Checked = True Then
                            cWhich = "CUSTOMER"
                            MakeHeader()
                            MakeFooter(cWhich.ToString)
                            If nWhich > 0 Then
                                InvPageBreak()
                            End If
                            MakeBody()
                            If lNotes = True Then
                                PrInvNotes()
                            End If
                            nWhich = 1
                        End If
                        If ChkOffice.Checked = True Then
                            cWhich = "OFFICE"
                            MakeHeader()
                            MakeFooter(cWhich.ToString)
                            If nWhich > 0 Then
                                InvPageBreak()
                            End If
                            MakeBody()
                            If lNotes = True Then
                                PrInvNotes()
                            End If
                            nWhich = 2
                        End If
                        If ChkAccounting.Checked = True Then
                            cWhich = "ACCOUNTING"
                            MakeHeader()
                            MakeFooter(cWhich.ToString)
                            If nWhich > 0 Then
                                InvPageBreak()
                            End If
                            MakeBody()
                            If lNotes = True Then
                                PrInvNotes()
                            End If
                            nWhich = 3
                        End If
                    End If
                End If
            End While

            ' EndDoc runs only when StartDoc did, that is when at least one listed invoice was
            ' found. Otherwise Pdoc stays as Clear left it.
            If lFirst = False Then
                Pdoc.EndDoc()
            End If
            lFirst = False
            ix = 0
            cInvNums = Nothing
        End If

        ' ALL mode walks the data view row by row in its current order, with the same per-invoice
        ' and per-copy logic as MULTI. Rows whose number is not in the invoice table are skipped.
        If cStat = "ALL" Then

            Dim ix As Integer = 0
            Dim lFirst As Boolean = True
            Dim nCount As Long = 0
            nWhich = 0
            For ix = 0 To dvInv.Count - 1 Step 1
                ' Each row's INVOICE value must convert with CInt; a DBNull or non-numeric value
                ' throws and ends PrHead part-way.
                nInvoice = CInt(dvInv.Item(ix)("INVOICE"))
                lNotes = False
                If SysVar.TInvoiceTable.Find("INVOICE:" + CStr(nInvoice), "INVOICE_INVOICE") Then

                    If ChkCustomer.Checked = True Then
                        cWhich = "CUSTOMER"
                    Else
                        If ChkOffice.Checked = True Then
                            cWhich = "OFFICE"
                        Else
                            cWhich = "ACCOUNTING"
                        End If
                    End If
                    If nWhich > 0 And lFirst = False Then
                        MakeHeader()
                        MakeFooter(cWhich.ToString)
                        InvPageBreak()
                    End If
                    If lFirst = True Then
                        lFirst = False
                        MakeHeader()
                        MakeFooter(cWhich.ToString)
                        ' StartDoc is reached once per build, on the first invoice the lookup
                        ' finds.
                        Pdoc.StartDoc()
                    End If

                    If SysVar.TInvNoteTable.Find("INVOICE:" + CStr(nInvoice), "INVNOTE_INVOICE") Then
                        lNotes = True
                        If lP = False Then
                            lNotes = False
                        End If
                    End If
                    nCount += 1
                    nWhich = 0
                    If ChkCustomer.Checked = True Then
                        cWhich = "CUSTOMER"
                        MakeHeader()
                        MakeFooter(cWhich.ToString)
                        If nWhich > 0 Then
                            InvPageBreak()
                        End If
                        MakeBody()
                        If lNotes = True Then
                            PrInvNotes()
                        End If
                        nWhich = 1
                    End If
                    If ChkOffice.Checked = True Then
                        cWhich = "OFFICE"
                        MakeHeader()
                        MakeFooter(cWhich.ToString)
                        If nWhich > 0 Then
                            InvPageBreak()
                        End If
                        MakeBody()
                        If lNotes = True Then
                            PrInvNotes()
                        End If
                        nWhich = 2
                    End If
                    If ChkAccounting.Checked = True Then
                        cWhich = "ACCOUNTING"
                        MakeHeader()
                        MakeFooter(cWhich.ToString)
                        If nWhich > 0 Then
                            InvPageBreak()
                        End If
                        MakeBody()
                        If lNotes = True Then
                            PrInvNotes()
                        End If
                        nWhich = 3
                    End If
                End If
            Next

            If lFirst = False Then
                Pdoc.EndDoc()
            End If
            lFirst = False
            ix = 0
        End If

        ' STATEMENT mode repeats the ALL logic over the same view. It also ticks the
        ' outstanding-balance box.
        If cStat = "STATEMENT" Then

            Dim ix As Integer = 0
            Dim lFirst As Boolean = True
            ChkOutstanding.Checked = True
            Dim nCount As Long = 0
            nWhich = 0
            For ix = 0 To dvInv.Count - 1 Step 1
                nInvoice = CInt(dvInv.Item(ix)("INVOICE"))
                lNotes = False
                If SysVar.TInvoiceTable.Find("INVOICE:" + CStr(nInvoice) _
                                             , "INVOICE_INVOICE") Then
                    If ChkCustomer.Checked = True Then
                        cWhich = "CUSTOMER"
                    Else
                        If ChkOffice.Checked = True Then
                            cWhich = "OFFICE"
                        Else
                            cWhich = "ACCOUNTING"
                        End If
                    End If
                    If nWhich > 0 And lFirst = False Then
                        MakeHeader()
                        MakeFooter(cWhich.ToString)
                        InvPageBreak()
                    End If
                    If lFirst = True Then
                        lFirst = False
                        MakeHeader()
                        MakeFooter(cWhich.ToString)
                        Pdoc.StartDoc()
                    End If

                    If SysVar.TInvNoteTable.Find("INVOICE:" + CStr(nInvoice) _
                                                 , "INVNOTE_INVOICE") Then
                        lNotes = True
                        If lP = False Then
                            lNotes = False
                        End If
                    End If
                    nCount += 1
                    nWhich = 0
                    If ChkCustomer.Checked = True Then
                        cWhich = "CUSTOMER"
                        MakeHeader()
                        MakeFooter(cWhich.ToString)
                        If nWhich > 0 Then
                            InvPageBreak()
                        End If
                        MakeBody()
                        If lNotes = True Then
                            PrInvNotes()
                        End If
                        nWhich = 1
                    End If
                    If ChkOffice.Checked = True Then
                        cWhich = "OFFICE"
                        MakeHeader()
                        MakeFooter(cWhich.ToString)
                        If nWhich > 0 Then
                            InvPageBreak()
                        End If
                        MakeBody()
                        If lNotes = True Then
                            PrInvNotes()
                        End If
                        nWhich = 2
                    End If
                    If ChkAccounting.Checked = True Then
                        cWhich = "ACCOUNTING"
                        MakeHeader()
                        MakeFooter(cWhich.ToString)
                        If nWhich > 0 Then
                            InvPageBreak()
                        End If
                        MakeBody()
                        If lNotes = True Then
                            PrInvNotes()
                        End If
                        nWhich = 3
                    End If
                End If
            Next

            If lFirst = False Then
                Pdoc.EndDoc()
            End If
            lFirst = False
            ix = 0
        End If
        ' Only locals are reset. nInvoice, lNotes and cWhich keep the values of the last invoice
        ' rendered, and btnEMail_Click uses nInvoice for its subject.
        nInv = 0
        nWhich = 0
        lP = False
    End Sub
    ''' <summary>
    ''' Releases the data view, the print document and the cached logo, which ends the hold on the
    ''' logo file described in MakeHeader. It then clears the fields and forces a collection.
    ''' </summary>
    Private Sub PrInvoice_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If dvInv Is Nothing = False Then
            dvInv.Dispose()
        End If
        Pdoc.Dispose()
        If imgLogo Is Nothing = False Then
            imgLogo.Dispose()
            imgLogo = Nothing
        End If
        nInvoice = Nothing
        lNotes = Nothing
        cStat = Nothing
        cWhich = Nothing
        cMulti = Nothing
        lColor = Nothing
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Enter moves focus to the next control the way Tab does; setting Handled marks the key as
    ''' dealt with.
    ''' </summary>
    Private Sub PrInvoice_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    ''' <summary>
    ''' Sets up the form in a fixed order. It reads the colour mode, calls LoadSysLogoFile and sets
    ''' the tooltips. It then positions the invoice table, on nInvoice for ONE and at the first row
    ''' otherwise. Finally it ticks the accounting, office and outstanding boxes from the system
    ''' settings record. Any exception is reported in a message box and the form stays open.
    ''' </summary>
    Private Sub PrInvoice_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            lColor = False
            lColor = ColorSet()
            SysVar.TSysValueTable.First()
            LoadSysLogoFile()
            'set tool tips
            ToolTip.SetToolTip(ChkCustomer, "Print Customer Copy")
            ToolTip.SetToolTip(ChkAccounting, "Print Invoice copy for Accounting.")
            ToolTip.SetToolTip(ChkOffice, "Print Copy of Invoice for Office use")
            ToolTip.SetToolTip(ChkOutstanding, "Print Outstanding Balance of all Invoices for Customer")
            ToolTip.SetToolTip(ChkMech, "Print Work Done by - Technicians name on Invoice")
            ToolTip.SetToolTip(ChkPrintNotes, "Check to Print Invoice Notes")
            ToolTip.SetToolTip(btnPrint, "Print Invoice directly to Printer")

            ToolTip.SetToolTip(btnEMail, "E-Mail Invoice in PDF Format")
            ToolTip.SetToolTip(btnPreview, "Preview Invoice")
            ToolTip.SetToolTip(BtnExit, "Close and Exit Print Invoice Screen")
            ' Only ONE mode shows the e-mail button.
            If cStat = "ONE" Then
                Text = "Print Invoice"
                btnEMail.Visible = True
                ' The builders read the invoice table's current record, so this Find is what makes
                ' ONE mode print the right invoice.
                SysVar.TInvoiceTable.Find("INVOICE:" + CStr(nInvoice), "INVOICE_INVOICE")
            Else
                SysVar.TInvoiceTable.First()
            End If
            ' The copy boxes start cleared and are then ticked from settings; the customer box is
            ' not touched here, so its own default applies.
            ChkAccounting.Checked = False
            ChkOffice.Checked = False
            ChkOutstanding.Checked = False
            SysVar.TSysValueTable.First()
            If DBFOpen.GetBooleanData(SysVar.TSysValueTable, "ArCopy") = True Then
                ChkAccounting.Checked = True
            End If
            If DBFOpen.GetBooleanData(SysVar.TSysValueTable, "OffCopy") = True Then
                ChkOffice.Checked = True
            End If

            If DBFOpen.GetBooleanData(SysVar.TSysValueTable, "ChkBalance") = True Then
                ChkOutstanding.Checked = True
            End If
            Cursor.Current = Cursors.Default
            ' Statements print only the customer copy and go straight to the printer through
            ' btnPrint_Click, which then closes the form.
            If cStat = "STATEMENT" Then
                ChkOffice.Checked = False
                ChkAccounting.Checked = False
                btnEMail.Enabled = False
                btnPrint_Click(sender, e)
            End If
        Catch ex As Exception
            MsgBox("Error in creating Invoice:" & ex.ToString, MsgBoxStyle.Critical, "Print Invoice")
        End Try
    End Sub

    ''' <summary>
    ''' Enables or disables all four action buttons together, so no second build can start while one
    ''' is running.
    ''' </summary>
    Private Sub BtnSet(ByVal lSet As Boolean)
        btnEMail.Enabled = lSet
        btnPrint.Enabled = lSet
        btnPreview.Enabled = lSet
        BtnExit.Enabled = lSet
    End Sub

    ''' <summary>
    ''' Setting DialogResult closes the form when it was shown with ShowDialog; FormClosing then
    ''' releases resources.
    ''' </summary>
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub
    ''' <summary>
    ''' Rebuilds the document for the current options and shows it in a modal PreviewNew window. The
    ''' buttons stay disabled until that window closes.
    ''' </summary>
    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Cursor.Current = Cursors.WaitCursor
        BtnSet(False)
        PrHead()
        ' PrHead finishes before the preview opens, so the preview reflects the options as they
        ' were when the button was clicked.
        Dim previewer As New PreviewNew(Pdoc, "Print Invoice", False)
        previewer.ShowDialog(Me)

        previewer.Dispose()
        GC.Collect()
        BtnSet(True)
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' ONE, MULTI and ALL build the document and hand it to PreviewNew, shown modelessly. STATEMENT
    ''' skips the preview, prints with a new PrinterSettings (the default printer), and then closes
    ''' the form. The e-mail button is toggled only in ONE mode, the only mode that shows it.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Pdoc.Clear()
        btnPreview.Enabled = False
        BtnExit.Enabled = False
        btnPrint.Enabled = False
        If cStat = "ONE" Then
            btnEMail.Enabled = False
        End If
        Cursor.Current = Cursors.WaitCursor
        If cStat = "ALL" Or cStat = "ONE" Or cStat = "MULTI" Then
            PrHead()
            Dim previewer3 As New PreviewNew(Pdoc, "Print Invoice", True)
            previewer3.Show(Me)

            previewer3.Dispose()
            Pdoc.Clear()
            GC.Collect()
            Me.Focus()
        Else
            'direct print no preview!!!!!!!!!!!
            Dim prnInvoice As New PrinterSettings
            PrHead()
            Pdoc.Print(prnInvoice, True)
            prnInvoice = Nothing
        End If
        Cursor.Current = Cursors.Default
        btnPreview.Enabled = True
        BtnExit.Enabled = True
        btnPrint.Enabled = True
        If cStat = "ONE" Then
            btnEMail.Enabled = True
        End If
        If cStat.ToString = "STATEMENT" Then
            BtnExit_Click(sender, e)
        End If
    End Sub
    ''' <summary>
    ''' After a Yes, builds the document and exports it as INVOICE.PDF in the user data folder while
    ''' a status window is shown. It then opens the EMail form with up to three customer addresses,
    ''' the attachment name and a subject carrying the invoice number.
    ''' </summary>
    Private Sub btnEMail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEMail.Click
        If MsgBox("E-Mail Invoice in PDF format?", MsgBoxStyle.YesNo, "E-Mail Invoice") = MsgBoxResult.Yes Then
            btnPreview.Enabled = False
            BtnExit.Enabled = False
            btnPrint.Enabled = False
            btnEMail.Enabled = False
            Pdoc.Clear()
            Cursor.Current = Cursors.WaitCursor
            Dim sBar As New frmStatus()
            sBar.Show("Creating PDF File.... Please wait.....")
            PrHead()
            Cursor.Current = Cursors.WaitCursor
            ' The PDF always goes to the same fixed name in the user data folder, and the EMail
            ' form receives only that bare file name.
            Pdoc.Export(ReturnUserDataPath.ToString & "INVOICE.PDF", True)
            Cursor.Current = Cursors.WaitCursor
            sBar.Dispose()
            Dim cCustID As String = ""
            Dim cEMail1 As String = ""
            Dim cEMail2 As String = ""
            Dim cEMail3 As String = ""
            ' Walk-in invoices with no customer ID, and IDs missing from the customer table, leave
            ' all three addresses empty.
            If DBFOpen.GetStrData(SysVar.TInvoiceTable, "Cust_Id").ToString.Trim.Length > 0 Then
                cCustID = DBFOpen.GetStrData(SysVar.TInvoiceTable, "Cust_Id").ToString
                If SysVar.TCustomerTable.Find("CUST_ID:" + PrepareStr(cCustID.ToString), "CUSTOMER_CUSTID") Then
                    cEMail1 = DBFOpen.GetStrData(SysVar.TCustomerTable, "EMail").ToString.Trim.ToLower
                    cEMail2 = DBFOpen.GetStrData(SysVar.TCustomerTable, "EMail2").ToString.Trim.ToLower
                    cEMail3 = DBFOpen.GetStrData(SysVar.TCustomerTable, "EMail3").ToString.Trim.ToLower
                End If
            End If

            Dim cBodyMessage As String = "INVOICE Attached in PDF format"
            ' nInvoice still holds the number last rendered by PrHead.
            Dim cSubject As String = "Re: Invoice Number: " & Str(nInvoice).ToString.Trim
            Dim oMail As New EMail(cEMail1.ToString, cEMail2.ToString, cEMail3.ToString, cBodyMessage, "INVOICE.PDF", cSubject.ToString)
            oMail.ShowDialog()
            oMail.Dispose()
            Me.Refresh()
            Cursor.Current = Cursors.Default
            btnPreview.Enabled = True
            BtnExit.Enabled = True
            btnEMail.Enabled = True
            btnPrint.Enabled = True
            cEMail1 = Nothing
            cEMail2 = Nothing
            cEMail3 = Nothing
            cCustID = Nothing
            cBodyMessage = Nothing
            cSubject = Nothing
            GC.Collect()
        End If
    End Sub
    '++++++++MAKE DETAIL ++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Sub MakeBody()
        ' Renders one copy of the current invoice as four blocks in page order. First come the
        ' customer and vehicle panels side by side, then the parts and labour heading, then the
        ' combined parts and labour grid. Last is a row with the signature text on the left and
        ' totals on the right. Page numbering is set back to 1 at this block, so each copy numbers
        ' its own pages for the footer.
        Dim RObj As New C1.C1Preview.RenderTable(Pdoc)
        RObj.PageNumberingChange = New C1.C1Preview.PageNumberingChange(C1.C1Preview.PageNumberingChangeModeEnum.SetValue, 1)
        RObj.Rows(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        RObj.Rows(0).CellStyle.Padding.All = "1mm"
        ' The first two rows are marked as a page header group, so the panel headings repeat if
        ' the panels split across pages.
        RObj.RowGroups(0, 2).Header = C1.C1Preview.TableHeaderEnum.Page
        RObj.RowGroups(0, 2).PageHeader = True
        RObj.Rows(0).Style.Borders.Top = C1.C1Preview.LineDef.Default
        RObj.Rows(0).Style.Borders.Bottom = C1.C1Preview.LineDef.Default
        RObj.Rows(0).Style.Borders.Right = C1.C1Preview.LineDef.Default
        RObj.Rows(0).Style.Borders.Left = C1.C1Preview.LineDef.Default
        RObj.Cells(0, 1).Style.Borders.Left = C1.C1Preview.LineDef.Default
        RObj.Rows(0).Style.BackColor = Color.LightGray
        RObj.Cells(0, 0).Text = "CUSTOMER INFORMATION"
        RObj.Cells(0, 1).Text = "VEHICLE INFORMATION"
        RObj.Rows(0).Style.FontBold = True
        If lColor = True Then
            RObj.Rows(0).Style.TextColor = Color.Red
        Else
            RObj.Rows(0).Style.TextColor = Color.Black
        End If
        Dim RObj1 As New C1.C1Preview.RenderTable(Pdoc)
        RObj1 = FillCustInfo(RObj1)
        Dim RObj2 As New C1.C1Preview.RenderTable(Pdoc)
        RObj2 = FillVehicleInfo(RObj2)
        ' Nested tables placed in cells let the customer and vehicle blocks keep their own column
        ' layouts inside one shared bordered row.
        RObj.Cells(1, 0).RenderObject = RObj1
        RObj.Cells(1, 1).RenderObject = RObj2



        'INVOICE PARTS AND LABOR
        Dim RObj3 As New C1.C1Preview.RenderTable(Pdoc)
        RObj3.Style.Spacing.Top = "2mm"
        ' Row 0 is the title row and repeats per page; row 1 is a 1 mm gap with no vertical lines
        ' above the detail grid.
        RObj3.RowGroups(0, 1).PageHeader = True
        RObj3.RowGroups(0, 1).Header = C1.C1Preview.TableHeaderEnum.Page
        RObj3.Style.GridLines.All = C1.C1Preview.LineDef.Default
        RObj3.Rows(0).Style.GridLines.Left = C1.C1Preview.LineDef.Empty
        RObj3.Rows(0).Style.GridLines.Right = C1.C1Preview.LineDef.Empty

        RObj3.Rows(1).Style.GridLines.Left = C1.C1Preview.LineDef.Empty
        RObj3.Rows(1).Style.GridLines.Right = C1.C1Preview.LineDef.Empty
        RObj3.Rows(1).Style.GridLines.Vert = C1.C1Preview.LineDef.Empty


        RObj3.Rows(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        RObj3.Rows(0).CellStyle.Padding.All = "1mm"
        RObj3.Rows(0).Style.Borders.Top = C1.C1Preview.LineDef.Default
        RObj3.Rows(0).Style.Borders.Bottom = C1.C1Preview.LineDef.Default
        RObj3.Cells(0, 1).Style.Borders.Left = C1.C1Preview.LineDef.Default
        RObj3.Cells(0, 0).Text = "PARTS DETAIL"
        ' RetIsItUS picks the US spelling of labour in this heading, as FillTotals does for its
        ' label.
        If RetIsItUS() = True Then
            RObj3.Cells(0, 1).Text = "LABOR DETAIL"
        Else
            RObj3.Cells(0, 1).Text = "LABOUR DETAIL"
        End If
        If lColor = True Then
            RObj3.Rows(0).Style.TextColor = Color.Red
        Else
            RObj3.Rows(0).Style.TextColor = Color.Black
        End If
        RObj3.Rows(1).Height = "1mm"
        RObj3.Rows(0).Style.FontBold = True
        Dim RObj6 As New C1.C1Preview.RenderTable(Pdoc)
        ' FillPartsDetail fills and returns the same table, so the grid lines set after it apply
        ' to the filled rows.
        RObj6 = FillPartsDetail(RObj6)
        RObj6.Style.GridLines.All = C1.C1Preview.LineDef.Default
        RObj6.Style.GridLines.Horz = C1.C1Preview.LineDef.Default
        RObj6.Style.GridLines.Vert = C1.C1Preview.LineDef.Default
        Dim RObj7Sig As New C1.C1Preview.RenderTable(Pdoc)
        RObj7Sig.Style.Spacing.Top = "3mm"

        Dim RObj4 As New C1.C1Preview.RenderTable(Pdoc)
        RObj4 = FillSigNature(RObj4)
        Dim RObj5 As New C1.C1Preview.RenderTable(Pdoc)
        RObj5.Style.GridLines.All = C1.C1Preview.LineDef.Default
        ' FillTotals fills and returns the same table, so the grid lines set just above stay in
        ' effect.
        RObj5 = FillTotals(RObj5)
        RObj7Sig.Cells(0, 0).RenderObject = RObj4
        RObj7Sig.Cells(0, 1).RenderObject = RObj5
        ' The totals column sizes to its content and the signature text takes the rest of the
        ' width.
        RObj7Sig.Cols(1).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto

        RObj5.Width = C1.C1Preview.Unit.Auto
        RObj5.ColumnSizingMode = C1.C1Preview.TableSizingModeEnum.Auto

        ' Render order here is page order; each block follows the previous one.
        Pdoc.RenderBlock(RObj)
        Pdoc.RenderBlock(RObj3)
        Pdoc.RenderBlock(RObj6)
        Pdoc.RenderBlock(RObj7Sig)
        RObj = Nothing
        RObj3 = Nothing
        RObj7Sig = Nothing
        RObj6 = Nothing
        RObj2 = Nothing
        RObj1 = Nothing


    End Sub
    ''' <summary>
    ''' Builds the paragraph shown left of the totals. It adds a bold tax note when the tax label is
    ''' GST or HST, then the payment terms with any overdue interest, and an "Invoiced by" line.
    ''' Optional lines follow: the service person, the work order number, free notes from txtNotes,
    ''' and the customer's total outstanding for closed invoices. Bold lines use a child style of
    ''' the paragraph; the terms line uses the plain paragraph style.
    ''' </summary>
    Private Function FillSigNature(ByVal rSig As C1.C1Preview.RenderTable) As C1.C1Preview.RenderTable
        Dim myPara As New C1.C1Preview.RenderParagraph(Pdoc)
        Dim bldr As C1.C1Preview.Style = myPara.Style.Children.Add
        bldr.FontBold = True
        If iGstText.ToString.Trim.ToUpper = "GST" Or iGstText.ToString.Trim.ToUpper = "HST" Then
            If SysVar.TInvoiceTable.Get("InvDate").IsNull = False Then
                ' The tax name comes from GetTaxText using the invoice date, or today when the
                ' invoice has no date.
                myPara.Content.AddText("All items subject to " + GetTaxText("GST", SysVar.TInvoiceTable.Get("InvDate").Value).ToString.Trim + vbCrLf, bldr)
            Else
                myPara.Content.AddText("All items subject to " + GetTaxText("GST", System.DateTime.Now().Date).ToString.Trim + vbCrLf, bldr)
            End If
        End If
        If DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Interest") > 0 Then
            myPara.Content.AddText(DBFOpen.GetStrData(SysVar.TSysValueTable, "Terms").ToString.Trim + "         " + "Overdue Charges Included: " + Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Interest"), "$###,###,##0.00") & vbCrLf & vbCrLf)
        Else
            myPara.Content.AddText(DBFOpen.GetStrData(SysVar.TSysValueTable, "Terms").ToString.Trim & vbCrLf & vbCrLf)
        End If
        myPara.Content.AddText("Invoiced by: ________________________________" + vbCrLf + vbCrLf, bldr)
        If ChkMech.Checked = True Then
            myPara.Content.AddText("Service By: " & DBFOpen.GetStrData(SysVar.TInvoiceTable, "Mech").ToString.Trim & vbCrLf & vbCrLf, bldr)
        End If
        ' The work order line appears only for a positive order number.
        If DBFOpen.GetInt64Data(SysVar.TInvoiceTable, "OrderNum") > 0 Then
            myPara.Content.AddText("Work Order #: " & Format(DBFOpen.GetInt64Data(SysVar.TInvoiceTable, "OrderNum"), "########0") & vbCrLf & vbCrLf, bldr)
        End If
        If txtNotes.Text.ToString.Trim.Length > 0 Then
            myPara.Content.AddText(txtNotes.Text.ToString.Trim + vbCrLf, bldr)
        End If
        ' Outside STATEMENT mode, the outstanding total prints only when the box is ticked, the
        ' invoice has a customer ID and its status is CLOSED.
        If cStat.ToString.Trim.ToUpper <> "STATEMENT" Then
            If ChkOutstanding.Checked = True And (DBFOpen.GetStrData(SysVar.TInvoiceTable, "Cust_Id").ToString.Trim.Length > 0) Then
                If DBFOpen.GetStrData(SysVar.TInvoiceTable, "InvStat").ToString.Trim = "CLOSED" Then
                    myPara.Content.AddText("Total outstanding - including this Invoice: " + Format(GetCustomerBalance(DBFOpen.GetStrData(SysVar.TInvoiceTable, "Cust_Id").ToString), "$###,###,##0.00") + vbCrLf, bldr)
                End If
            End If
        End If
        ' Moves the invoice table back to nInvoice in case the calls above left it elsewhere, so
        ' later readers in MakeBody see this invoice.
        SysVar.TInvoiceTable.Find("INVOICE:" & CStr(nInvoice), "INVOICE_INVOICE")
        rSig.Cells(0, 0).RenderObject = myPara
        rSig.Cells(0, 0).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
        rSig.Cells(0, 0).Style.LineSpacing = 150
        myPara = Nothing
        bldr = Nothing
        Return rSig
    End Function
    ''' <summary>
    ''' Estimates a line count from a width. Up to 241 it returns 1. Above that, width/215 is
    ''' rounded to two places and turned into text. If that text has a non-zero fraction, the number
    ''' read from the digit before the point onward is added to 1, and the sum is rounded into the
    ''' Integer. Example: 500/215 gives 2.33, so 1 + 2.33 = 3.33 and the result is 3. 300 gives 1.4,
    ''' then 2.4, then 2. A quotient with no fraction, such as 430 giving 2, returns 1.
    ''' </summary>
    Private Function ReturnTotLines(ByVal nWidth As Integer) As Integer
        Dim nRet As Integer = 1

        If nWidth > 241 Then 'if remainder inc by 1
            Dim cDiv As String = ""
            cDiv = Str(Math.Round(nWidth / 215, 2)).ToString.Trim
            If InStr(cDiv.ToString, ".") > 0 Then
                If Val(Mid(cDiv.ToString, InStr(cDiv.ToString, ".") + 1)) > 0 Then
                    nRet = nRet + Val(Mid(cDiv.ToString, InStr(cDiv.ToString, ".") - 1))
                End If
            End If
            cDiv = Nothing
        End If
        Return nRet
    End Function
    ''' <summary>
    ''' Fills one grid with parts in columns 0 to 3 and labour in columns 4 to 6 on shared rows. Row
    ''' 1 holds the first part and the first labour line, and so on, so the table is as tall as the
    ''' longer list. Each list is read by finding the first record for nInvoice on its invoice
    ''' index, then stepping forward while the record still belongs to nInvoice. Short invoices are
    ''' padded with blank rows so the grid keeps a minimum height.
    ''' </summary>
    Private Function FillPartsDetail(ByVal rDetail As C1.C1Preview.RenderTable) As C1.C1Preview.RenderTable
        rDetail.CellStyle.Padding.All = "1mm"
        rDetail.Style.FontSize = 9
        rDetail.RowGroups(0, 1).PageHeader = True
        rDetail.Rows(0).Style.TextColor = Color.Black
        rDetail.Rows(0).Style.BackColor = Color.LightGray
        rDetail.Cells(0, 0).Text = "QTY"
        rDetail.Cells(0, 1).Text = "DESCRIPTION"
        rDetail.Cells(0, 2).Text = "EACH"
        rDetail.Cells(0, 3).Text = "AMOUNT"
        rDetail.Cells(0, 4).Text = "DESCRIPTION"
        rDetail.Cells(0, 5).Text = "HOURS"
        rDetail.Cells(0, 6).Text = "AMOUNT"
        rDetail.Cols(0).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        rDetail.Cols(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        rDetail.Cols(2).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        rDetail.Cols(2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        rDetail.Cols(3).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        rDetail.Cols(3).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        rDetail.Cols(5).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        rDetail.Cols(5).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        rDetail.Cols(6).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        rDetail.Cols(6).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        rDetail.Rows(0).Style.FontBold = True
        rDetail.Cols(1).Style.WordWrap = True
        rDetail.Cols(5).Style.WordWrap = True
        ' nMax and nLab are the next free row for parts and labour. nMaxELines and nMaxLLines add
        ' up the GetNumberofLines results for each description.
        Dim nME As Integer = 1
        Dim nMaxELines As Integer = 0
        Dim nMaxLLines As Integer = 0
        Dim nMax As Integer = 1
        Dim nLab As Integer = 1
        Dim nWid As Integer = 0
        SysVar.TInvPartTable.ActiveIndex = "INVPART_INVOICE"
        SysVar.TInvPartTable.Find("INVOICE:" + CStr(nInvoice), "INVPART_INVOICE")
        While DBFOpen.GetInt64Data(SysVar.TInvPartTable, "Invoice") = nInvoice And SysVar.TInvPartTable.EndOfTable = False
            rDetail.Rows(nMax).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Regular)
            rDetail.Cells(nMax, 0).Text = Format(DBFOpen.GetInt64Data(SysVar.TInvPartTable, "Qty"), "###,###,###")
            rDetail.Cells(nMax, 1).Text = DBFOpen.GetStrData(SysVar.TInvPartTable, "Descript").ToString.Trim
            rDetail.Cells(nMax, 2).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvPartTable, "Each"), "$###,###,##0.00")
            rDetail.Cells(nMax, 3).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvPartTable, "Price"), "$###,###,##0.00")
            ' GetNumberofLines gets the description with the row's 9-point font and width 249; its
            ' result adds to the parts line total used for padding.
            nWid = GetNumberofLines(DBFOpen.GetStrData(SysVar.TInvPartTable, "Descript").ToString.Trim, rDetail.Rows(nMax).Style.Font, 249)
            nMaxELines = nMaxELines + nWid
            nMax = nMax + 1
            SysVar.TInvPartTable.Next()
        End While
        nLab = 1
        SysVar.TInvLabTable.ActiveIndex = "INVLAB_INVOICE"
        SysVar.TInvLabTable.Find("INVOICE:" + CStr(nInvoice), "INVLAB_INVOICE")
        ' Labour rows restart at row 1, beside the parts already written.
        While DBFOpen.GetInt64Data(SysVar.TInvLabTable, "Invoice") = nInvoice And SysVar.TInvLabTable.EndOfTable = False
            rDetail.Rows(nLab).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Regular)
            rDetail.Cells(nLab, 4).Text = DBFOpen.GetStrData(SysVar.TInvLabTable, "Descript").ToString.Trim
            rDetail.Cells(nLab, 5).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvLabTable, "Hours"), "###,###.##")
            rDetail.Cells(nLab, 6).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvLabTable, "Price"), "$###,###,##0.00")
            nWid = GetNumberofLines(DBFOpen.GetStrData(SysVar.TInvLabTable, "Descript").ToString.Trim, rDetail.Rows(nLab).Style.Font, 249)
            nMaxLLines = nMaxLLines + nWid
            nLab = nLab + 1
            SysVar.TInvLabTable.Next()
        End While
        ' After the loops nMax and nLab are one past the last filled row of each list, so the
        ' larger one is where padding begins.
        Dim nMaxRows As Integer = 0
        If nMax > nLab Then
            nMaxRows = nMax
        Else
            nMaxRows = nLab
        End If
        nMax = nMaxRows
        nME = 0
        ' Padding follows the larger line total, not the row count. Example: if each description
        ' counts as one line, three parts and two labour entries give a total of 3 and a next row
        ' of 4. The loop from 3 to 12 then adds 10 blank rows at rows 4 to 13. A total of 10 pads
        ' 3 rows; 11 or more is raised by 1 and pads nothing.
        If nMaxELines > nMaxLLines Then
            nME = nMaxELines
        Else
            nME = nMaxLLines
        End If
        If nME > 10 Then
            nME = nME + 1
        End If
        If nME < 11 Then
            For nME = nME To 12 Step 1
                rDetail.Cells(nMax, 1).Text = " "
                nMax = nMax + 1
            Next
        End If
        nMaxELines = 0
        nMaxLLines = 0
        nME = 0
        nMaxRows = 0
        nMax = 0
        nLab = 0
        nWid = 0
        Return rDetail
    End Function
    ''' <summary>
    ''' Builds the bill-to block from the invoice's own name and address fields for walk-in invoices
    ''' with no customer ID, or from the customer record otherwise. Address lines are packed into
    ''' slots 1 to 6 of cAddr with no blank gaps. Empty second-company and second-address lines are
    ''' skipped, and so is a city line of one character or less. Unused slots stay empty strings. If
    ''' the customer ID is not found, address and contact stay blank.
    ''' </summary>
    Private Function FillCustInfo(ByVal rCust As C1.C1Preview.RenderTable) As C1.C1Preview.RenderTable
        Dim cAddr(6) As String
        Dim cContact As String = ""
        Dim cAttn As String = ""
        Dim cCustid As String = ""
        Dim cCS As String = ""
        Dim nRow As Integer = 1
        For nRow = 1 To 6 Step 1
            cAddr(nRow) = ""
        Next
        If DBFOpen.GetStrData(SysVar.TInvoiceTable, "Cust_Id").ToString.Trim.Length = 0 Then
            nRow = 1
            cAddr(nRow) = DBFOpen.GetStrData(SysVar.TInvoiceTable, "Company").ToString.Trim
            nRow = nRow + 1
            If DBFOpen.GetStrData(SysVar.TInvoiceTable, "Comp2").ToString.Trim.Length > 0 Then
                cAddr(nRow) = DBFOpen.GetStrData(SysVar.TInvoiceTable, "Comp2").ToString.Trim
                nRow = nRow + 1
            End If
            cAddr(nRow) = DBFOpen.GetStrData(SysVar.TInvoiceTable, "Addr1").ToString.Trim
            nRow = nRow + 1
            If DBFOpen.GetStrData(SysVar.TInvoiceTable, "Addr2").ToString.Trim.Length > 0 Then
                cAddr(nRow) = DBFOpen.GetStrData(SysVar.TInvoiceTable, "Addr2").ToString.Trim
                nRow = nRow + 1
            End If
            ' CityProv combines city, province and postal code; its result is used only if longer
            ' than one character after trimming.
            cCS = CityProv(DBFOpen.GetStrData(SysVar.TInvoiceTable, "City").ToString, DBFOpen.GetStrData(SysVar.TInvoiceTable, "Province").ToString, DBFOpen.GetStrData(SysVar.TInvoiceTable, "PostalCode").ToString)
            If cCS.ToString.Trim.Length > 1 Then
                cAddr(nRow) = cCS.ToString
                nRow = nRow + 1
            End If
            cContact = ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TInvoiceTable, "Phone").ToString)
        Else
            cCustid = DBFOpen.GetStrData(SysVar.TInvoiceTable, "Cust_Id").ToString
            If SysVar.TCustomerTable.Find("CUST_ID:" + PrepareStr(cCustid.ToString), "CUSTOMER_CUSTID") Then
                nRow = 1
                cAddr(nRow) = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim
                nRow = nRow + 1
                If DBFOpen.GetStrData(SysVar.TCustomerTable, "Comp2").ToString.Trim.Length > 0 Then
                    cAddr(nRow) = DBFOpen.GetStrData(SysVar.TCustomerTable, "Comp2").ToString.Trim
                    nRow = nRow + 1
                End If
                cAddr(nRow) = DBFOpen.GetStrData(SysVar.TCustomerTable, "Addr1").ToString.Trim
                nRow = nRow + 1
                If DBFOpen.GetStrData(SysVar.TCustomerTable, "Addr2").ToString.Trim.Length > 0 Then
                    cAddr(nRow) = DBFOpen.GetStrData(SysVar.TCustomerTable, "Addr2").ToString.Trim
                    nRow = nRow + 1
                End If
                cCS = CityProv(DBFOpen.GetStrData(SysVar.TCustomerTable, "City").ToString, DBFOpen.GetStrData(SysVar.TCustomerTable, "Province").ToString, DBFOpen.GetStrData(SysVar.TCustomerTable, "PostalCode").ToString)
                If cCS.ToString.Trim.Length > 1 Then
                    cAddr(nRow) = cCS.ToString
                    nRow = nRow + 1
                End If
                cContact = ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TCustomerTable, "Phone").ToString)
                If DBFOpen.GetStrData(SysVar.TCustomerTable, "CellNo").ToString.Trim.Length > 0 Then
                    cContact = cContact.ToString.Trim + "  Cell: " + ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TCustomerTable, "CellNo").ToString)
                End If
                cAttn = DBFOpen.GetStrData(SysVar.TCustomerTable, "Contact").ToString.Trim
                ' A fax number is added to the attention line only for one specific licence code.
                If iLicCode.ToString.Trim = "W467FT65HK761252" Then
                    If DBFOpen.GetStrData(SysVar.TCustomerTable, "Fax").ToString.Trim.Length > 0 Then
                        cAttn = cAttn.ToString.Trim + "  FAX: " + ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TCustomerTable, "Fax").ToString)
                    End If
                End If
            End If
        End If
        rCust.Cells(0, 0).Text = " "
        ' A system setting decides whether the customer ID is printed after the first address
        ' line.
        If DBFOpen.GetBooleanData(SysVar.TSysValueTable, "PrCustIdOnInvoice") = False Then
            rCust.Cells(1, 0).Text = cAddr(1).ToString + vbCrLf + cAddr(2).ToString + vbCrLf + cAddr(3).ToString + vbCrLf + cAddr(4).ToString + vbCrLf + cAddr(5).ToString + vbCrLf + cAddr(6).ToString
        Else
            rCust.Cells(1, 0).Text = cAddr(1).ToString + "          " + cCustid.ToString.Trim + vbCrLf + cAddr(2).ToString + vbCrLf + cAddr(3).ToString + vbCrLf + cAddr(4).ToString + vbCrLf + cAddr(5).ToString + vbCrLf + cAddr(6).ToString
        End If
        cCS = ""
        ' The telephone line is left out when no number was found, but the "Attn:" line always
        ' prints, even when empty.
        If cContact.ToString.Trim.Length > 0 Then
            cCS = "Telephone: " + cContact.ToString.Trim + vbCrLf
        End If
        cCS = cCS.ToString + "Attn: " + cAttn.ToString.Trim + vbCrLf
        rCust.Cells(2, 0).Text = cCS.ToString
        rCust.Cells(2, 0).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Bottom
        rCust.Style.FontBold = True
        cAddr = Nothing
        cContact = Nothing
        cAttn = Nothing
        nRow = Nothing
        cCS = Nothing
        cCustid = Nothing
        Return rCust
    End Function
    ''' <summary>
    ''' Fills a four-column label and value grid with vehicle and invoice details; labels sit
    ''' right-aligned and bold in columns 0 and 2. The tax number shown beside iPstText comes from
    ''' the invoice, or from the customer record when the invoice has none and has a customer ID.
    ''' Row 0 is a blank spacer; rows 1 to 7 hold the details.
    ''' </summary>
    Private Function FillVehicleInfo(ByVal vInfo As C1.C1Preview.RenderTable) As C1.C1Preview.RenderTable
        Dim cPst As String = ""
        If DBFOpen.GetStrData(SysVar.TInvoiceTable, "PstNo").ToString.Trim.Length > 0 Then
            cPst = DBFOpen.GetStrData(SysVar.TInvoiceTable, "PstNo").ToString.Trim
        End If
        'if no pst on invoice get from customer
        If cPst.ToString.Trim.Length = 0 Then
            If DBFOpen.GetStrData(SysVar.TInvoiceTable, "Cust_Id").ToString.Trim.Length > 0 Then
                Dim cScust As String = ""
                cScust = DBFOpen.GetStrData(SysVar.TInvoiceTable, "Cust_Id").ToString
                If SysVar.TCustomerTable.Find("CUST_ID:" + PrepareStr(cScust.ToString), "CUSTOMER_CUSTID") Then
                    If DBFOpen.GetStrData(SysVar.TCustomerTable, "PstNo").ToString.Trim.Length > 0 Then
                        cPst = DBFOpen.GetStrData(SysVar.TCustomerTable, "PstNo").ToString.Trim
                    End If
                End If
                cScust = Nothing
            End If
        End If
        ' Column 1 is held to 18% of the width so the right-hand label column keeps a steady
        ' position.
        vInfo.Cols(1).Size = "18%"
        vInfo.Style.MeasureTrailingSpaces = True
        vInfo.Cols(2).CellStyle.Padding.Left = "3mm"
        vInfo.Cols(1).CellStyle.Padding.Left = "1mm"
        vInfo.Cols(3).CellStyle.Padding.Left = "1mm"

        vInfo.Cols(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        vInfo.Cols(2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        vInfo.Cols(0).Style.FontBold = True
        vInfo.Cols(2).Style.FontBold = True
        vInfo.Cells(0, 0).Text = " "
        vInfo.Cells(1, 0).Text = "Plate No.: "
        vInfo.Cells(1, 1).Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "PlateNo").ToString.Trim

        vInfo.Cells(1, 2).Text = "Mileage: "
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
        ' Insurance invoices show the claim number where others show the purchase order number.
        If DBFOpen.GetBooleanData(SysVar.TInvoiceTable, "InsInv") = True Then
            vInfo.Cells(4, 2).Text = "Claim #: "
            vInfo.Cells(4, 3).Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "ClaimNo").ToString.Trim
        Else
            vInfo.Cells(4, 2).Text = "P.O #: "
            vInfo.Cells(4, 3).Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "PONum").ToString.Trim
        End If


        vInfo.Cells(5, 0).Text = " "
        vInfo.Cells(5, 1).Text = " "
        ' The GL code fills row 5 by default, but a positive mileage-due value replaces it in the
        ' same cells. Hours due uses the left pair, so both service-due values can print together.
        vInfo.Cells(5, 2).Text = "GL Code: "
        vInfo.Cells(5, 3).Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "GLCode").ToString.Trim
        If DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "HoursDue") > 0 Then
            vInfo.Cells(5, 0).Text = "Service Due: "
            vInfo.Cells(5, 1).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "HoursDue"), "#,###,###") + " Hrs."
        End If
        If DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "MileageDue") > 0 Then
            vInfo.Cells(5, 2).Text = "Service Due: "
            vInfo.Cells(5, 3).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "MileageDue"), "#,###,###") + " " + DBFOpen.GetStrData(SysVar.TInvoiceTable, "KmMpDue").ToString.Trim
        End If


        vInfo.Cells(6, 0).Text = iPstText.ToString.Trim + " No.: "
        vInfo.Cells(6, 1).Text = cPst.ToString.Trim
        vInfo.Cells(6, 2).Text = "Decal #: "
        vInfo.Cells(6, 3).Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "Decal").ToString.Trim

        vInfo.Cells(7, 0).Text = "Hours: "
        vInfo.Cells(7, 1).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Hours"), "#,###,###.##")
        vInfo.Cells(7, 2).Text = "MV Expiry: "
        ' The expiry date prints only when the field is not null; otherwise the cell stays empty.
        If SysVar.TInvoiceTable.Get("MvDate").IsNull = False Then
            vInfo.Cells(7, 3).Text = Format(SysVar.TInvoiceTable.Get("MVDate").Value, "MMM dd, yyyy")
        End If
        vInfo.Style.FontBold = True
        vInfo.Style.FontSize = 9
        cPst = Nothing
        Return vInfo
    End Function
    ''' <summary>
    ''' Builds the right-hand totals table row by row, with nRTO as the next free row so optional
    ''' rows leave no gaps. Labour, parts, sub-total, the GST-style tax and the invoice total always
    ''' print. Supplies, discount, other taxes, PST, deductible, adjustments and balance appear only
    ''' when they apply.
    ''' </summary>
    Private Function FillTotals(ByVal rTot As C1.C1Preview.RenderTable) As C1.C1Preview.RenderTable
        rTot.Style.FontBold = True
        rTot.Cols(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        rTot.Cols(1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        rTot.CellStyle.Padding.All = "1mm"
        rTot.Cols(0).CellStyle.Padding.Left = "15mm"
        rTot.Cols(0).CellStyle.Padding.Right = "5mm"
        rTot.Cols(1).CellStyle.Padding.Left = "15mm"
        rTot.Cells(0, 0).Text = "Total " & IIf(RetIsItUS() = True, "Labor", "Labour") & ": "
        rTot.Cells(0, 1).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Labour"), "$###,###,##0.00")
        rTot.Cells(1, 0).Text = "Total Parts: "
        rTot.Cells(1, 1).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Parts"), "$###,###,##0.00")
        Dim nRTO As Integer = 2


        If DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Supplies") <> 0 Then
            rTot.Cells(nRTO, 0).Text = "Shop Supplies: "
            rTot.Cells(nRTO, 1).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Supplies"), "$###,###,##0.00")
            nRTO += 1
        End If

        ' The format wraps the stored discount in literal parentheses to mark it as a deduction.
        If DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Discount") <> 0 Then
            rTot.Cells(nRTO, 0).Text = "- Discount: "
            rTot.Cells(nRTO, 1).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Discount"), "($###,###,##0.00)")
            nRTO += 1
        End If


        rTot.Cells(nRTO, 0).Text = "Sub-Total: "
        rTot.Cells(nRTO, 1).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "SubTot"), "$###,###,##0.00")
        nRTO += 1
        If DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "OtherTax1") <> 0 Then
            rTot.Cells(nRTO, 0).Text = iOtherTax1Text.ToString.Trim & ": "
            rTot.Cells(nRTO, 1).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "OtherTax1"), "$###,###,##0.00")
            nRTO += 1
        End If
        If DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "OtherTax2") <> 0 Then
            rTot.Cells(nRTO, 0).Text = iOtherTax2Text.ToString.Trim & ": "
            rTot.Cells(nRTO, 1).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "OtherTax2"), "$###,###,##0.00")
            nRTO += 1
        End If

        ' For HST the label comes from GetTaxText by invoice date, or today when the date is
        ' missing. Otherwise the configured tax text in upper case is used.
        If iGstText.ToString.Trim.ToUpper = "HST" Then
            If SysVar.TInvoiceTable.Get("InvDate").IsNull = False Then
                rTot.Cells(nRTO, 0).Text = GetTaxText("GST", SysVar.TInvoiceTable.Get("InvDate").Value).ToString.Trim & ": "
            Else
                rTot.Cells(nRTO, 0).Text = GetTaxText("GST", System.DateTime.Now().Date).ToString.Trim & ": "
            End If

        Else
            rTot.Cells(nRTO, 0).Text = iGstText.ToString.Trim.ToUpper & ": "
        End If
        ' The GST-style amount prints even when it is zero.
        rTot.Cells(nRTO, 1).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Gst"), "$###,###,##0.00")
        nRTO += 1
        If DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Pst") <> 0 Then
            rTot.Cells(nRTO, 0).Text = iPstText.ToString.Trim & ": "
            rTot.Cells(nRTO, 1).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Pst"), "$###,###,##0.00")
            nRTO += 1
        End If
        Dim nSubTot As Double = 0
        Dim nDeduct As Double = 0

        ' Insurance invoices show the deductible. When IncGst or IncPst is set, the full amount of
        ' that tax is added to it. Example: a deductible of 500 with IncGst and GST of 50 gives a
        ' row reading "Deductible + 100% <tax>: $550.00".
        If DBFOpen.GetBooleanData(SysVar.TInvoiceTable, "InsInv") = True Then
            nDeduct = DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Deductible")
            If DBFOpen.GetBooleanData(SysVar.TInvoiceTable, "IncGst") = True And DBFOpen.GetBooleanData(SysVar.TInvoiceTable, "IncPst") = True Then
                nDeduct = nDeduct + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Gst") + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Pst")
                rTot.Cells(nRTO, 0).Text = "Deductible + 100% Taxes: "
                rTot.Cells(nRTO, 1).Text = Format(nDeduct, "$###,###,##0.00")
            ElseIf DBFOpen.GetBooleanData(SysVar.TInvoiceTable, "IncGst") = True Then
                nDeduct = nDeduct + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Gst")
                If SysVar.TInvoiceTable.Get("InvDate").IsNull = False Then
                    rTot.Cells(nRTO, 0).Text = "Deductible + 100% " & GetTaxText("GST", SysVar.TInvoiceTable.Get("InvDate").Value).ToString.Trim + ": "
                Else
                    rTot.Cells(nRTO, 0).Text = "Deductible + 100% " & GetTaxText("GST", System.DateTime.Now().Date).ToString.Trim + ": "
                End If
                rTot.Cells(nRTO, 1).Text = Format(nDeduct, "$###,###,##0.00")
            ElseIf DBFOpen.GetBooleanData(SysVar.TInvoiceTable, "IncPst") = True Then
                nDeduct = nDeduct + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Pst")
                rTot.Cells(nRTO, 0).Text = "Deductible + 100% " & iPstText.ToString.Trim + ": "
                rTot.Cells(nRTO, 1).Text = Format(nDeduct, "$###,###,##0.00")
            Else
                rTot.Cells(nRTO, 0).Text = "Deductible: "
                rTot.Cells(nRTO, 1).Text = Format(nDeduct, "$###,###,##0.00")
            End If
            nRTO += 1
        End If


        ' Re-positions on nInvoice before reading the total, in case an earlier lookup moved the
        ' invoice table.
        SysVar.TInvoiceTable.Find("INVOICE:" & CStr(nInvoice), "INVOICE_INVOICE")
        Dim nAdj As Double = 0
        ' Invoice total = Total − deductible (with any taxes added) + Debit + Credit. Example:
        ' Total 1130 and a deductible of 550 give 580; Debit 20 and Credit −10 add 10, for 590.
        nSubTot = DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Total") - nDeduct
        nAdj = DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Debit") + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Credit")
        If nAdj <> 0 Then
            rTot.Cells(nRTO, 0).Text = "Adjustments (DB/CR): "
            rTot.Cells(nRTO, 1).Text = Format(nAdj, "$###,###,##0.00 ")
            nSubTot = nSubTot + nAdj
            nRTO += 1
        End If
        nAdj = 0
        rTot.Cells(nRTO, 0).Text = "Invoice Total: "
        rTot.Cells(nRTO, 1).Text = Format(nSubTot, "$###,###,##0.00 ")
        nRTO += 1
        Dim nBal As Double = 0
        ' Non-insurance invoices show a balance summed from every transaction record for nInvoice,
        ' rounded to cents after each addition. With no transaction found, the row is left out.
        If DBFOpen.GetBooleanData(SysVar.TInvoiceTable, "InsInv") = False Then
            SysVar.TTransTable.ActiveIndex = "TRANS_INVOICE"
            If SysVar.TTransTable.Find("INVOICE:" & CStr(nInvoice), "TRANS_INVOICE", True) = True Then
                ' Several transaction records can exist per invoice; the loop stops at the first
                ' record of another invoice or at the end of the table.
                While DBFOpen.GetInt64Data(SysVar.TTransTable, "Invoice") = nInvoice And SysVar.TTransTable.EndOfTable = False 'for multi records
                    nBal = nBal + DBFOpen.GetDoubleData(SysVar.TTransTable, "Total")
                    nBal = Math.Round(nBal, 2)
                    SysVar.TTransTable.Next()
                End While
                rTot.Cells(nRTO, 0).Text = "Balance: "
                rTot.Cells(nRTO, 1).Text = Format(nBal, "$###,###,##0.00 ")
                nRTO += 1
            End If
        End If
        nBal = 0
        nSubTot = 0
        nDeduct = 0
        nRTO = 0
        Return rTot
    End Function
    ''' <summary>
    ''' Sets a fresh page header for the current invoice and copy. The logo sits in column 0
    ''' spanning the header rows, and the company name is centred in column 1 with an optional
    ''' second name below. A small italic address, phone and e-mail block spans three rows. On the
    ''' right are labels and values for the invoice number, invoice date, due date and tax
    ''' registration number. The header is attached to the page layout first and filled afterwards;
    ''' it is the same object, so the filled content is what the layout holds.
    ''' </summary>
    Private Sub MakeHeader()

        Dim nMax As Integer = 0
        Dim rHead As New C1.C1Preview.RenderTable(Pdoc)
        Pdoc.PageLayout.PageHeader = rHead
        rHead.Style.Borders.Bottom = C1.C1Preview.LineDef.Default
        rHead.Style.Spacing.Bottom = ".5mm"
        rHead.Cols(0).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        rHead.Cols(2).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        rHead.Cols(3).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        rHead.Cols(1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        rHead.Cols(2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        rHead.Style.MeasureTrailingSpaces = True
        rHead.Cols(3).CellStyle.Padding.Left = "2mm"
        'full header on first page......
        Dim cRootDir As String = ReturnUserDataPath.ToString
        Dim rImage As New C1.C1Preview.RenderImage

        ' The logo must exist as Logo.Bmp in the user data path, or Image.FromFile throws
        ' FileNotFoundException. GDI+ keeps the file locked while the loaded Image is alive,
        ' and the file is loaded once and kept until the form closes.
        If imgLogo Is Nothing Then
            imgLogo = Image.FromFile(cRootDir.ToString + "Logo.Bmp")
        End If
        rImage.Image = imgLogo

        rImage.Height = "2.4cm"
        If lColor = False Then
            rImage.Width = "5.5cm"
        End If
        ' The first two rows are marked as a page-level header group of the table.
        rHead.RowGroups(0, 2).Header = C1.C1Preview.TableHeaderEnum.Page
        rHead.Cells(0, 0).RenderObject = rImage
        ' In mono mode the logo has a fixed width and spans six rows; in colour mode only its
        ' height is fixed and it spans five.
        If lColor = False Then
            rHead.Cells(0, 0).SpanRows = 6
        Else
            rHead.Cells(0, 0).SpanRows = 5
        End If

        rHead.Cells(0, 1).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim

        If lColor = True Then
            rHead.Cells(0, 1).Style.TextColor = Color.Red
        Else
            rHead.Cells(0, 1).Style.TextColor = Color.Black
        End If
        ' One specific licence code gets a larger company name.
        If iLicCode = "W467FT65HK761252" Then
            rHead.Cells(0, 1).Style.FontSize = 20
        Else
            rHead.Cells(0, 1).Style.FontSize = 18
        End If
        rHead.Cells(0, 1).Style.FontUnderline = True
        rHead.Cells(0, 2).Text = "No.:"
        If lColor = True Then
            rHead.Cells(0, 2).Style.TextColor = Color.Red
        Else
            rHead.Cells(0, 1).Style.TextColor = Color.Black
        End If
        rHead.Cells(0, 2).Style.FontSize = 18

        ' The number shown here comes from the invoice record, not from nInvoice, so the table
        ' must be positioned on the invoice being printed.
        rHead.Cells(0, 3).Text = CStr(DBFOpen.GetInt64Data(SysVar.TInvoiceTable, "Invoice")).ToString.Trim
        If lColor = True Then
            rHead.Cells(0, 3).Style.TextColor = Color.Red
        Else
            rHead.Cells(0, 3).Style.TextColor = Color.Black
        End If
        rHead.Cells(0, 3).Style.FontSize = 18
        ' nMax tracks the next header row. It moves down one when a second company name is
        ' present, which shifts every later row.
        nMax = 1
        If DBFOpen.GetStrData(SysVar.TSysValueTable, "Comp2").ToString.Trim.Length > 0 Then
            rHead.Cells(nMax, 1).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Comp2").ToString.Trim
            If lColor = True Then
                rHead.Cells(nMax, 1).Style.TextColor = Color.Red
            Else
                rHead.Cells(nMax, 1).Style.TextColor = Color.Black
            End If
            rHead.Cells(nMax, 1).Style.FontSize = 18
            rHead.Cells(nMax, 1).Style.FontUnderline = True
            nMax = nMax + 1
        End If
        Dim cTXZ As String = ""
        Dim cAddr1 As String = ""
        Dim cAddr2 As String = ""
        Dim cCity As String = ""
        cAddr1 = DBFOpen.GetStrData(SysVar.TSysValueTable, "Addr1").ToString.Trim
        If DBFOpen.GetStrData(SysVar.TSysValueTable, "Addr2").ToString.Trim.Length > 0 Then
            cAddr1 = cAddr1.ToString + "   " + DBFOpen.GetStrData(SysVar.TSysValueTable, "Addr2").ToString.Trim
        End If
        cAddr2 = CityProv(DBFOpen.GetStrData(SysVar.TSysValueTable, "City").ToString.Trim, DBFOpen.GetStrData(SysVar.TSysValueTable, "Province").ToString.Trim, DBFOpen.GetStrData(SysVar.TSysValueTable, "PostalCode").ToString.Trim)
        If cAddr2.ToString.Trim.Length > 0 Then
            cAddr1 = cAddr1.ToString.Trim + "   " + cAddr2.ToString.Trim
        End If
        ' cTXZ collects phone and fax; cCity collects e-mail and website, each added only when
        ' present.
        cTXZ = "Telephone " + ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TSysValueTable, "Phone").ToString)
        If DBFOpen.GetStrData(SysVar.TSysValueTable, "Fax").ToString.Trim.Length > 0 Then
            cTXZ = cTXZ.ToString + "   " + "FAX  " + ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TSysValueTable, "Fax").ToString)
        End If
        If DBFOpen.GetStrData(SysVar.TSysValueTable, "EMail").ToString.Trim.Length > 0 Then
            cCity = DBFOpen.GetStrData(SysVar.TSysValueTable, "EMail").ToString.Trim
        End If
        If DBFOpen.GetStrData(SysVar.TSysValueTable, "WebSite").ToString.Trim.Length > 0 Then
            cCity = cCity.ToString + "  " + DBFOpen.GetStrData(SysVar.TSysValueTable, "WebSite").ToString.Trim
        End If
        cCity = cCity.ToString.Trim


        rHead.Cells(nMax, 1).Style.FontSize = 8
        rHead.Cells(nMax, 1).Text = cAddr1.ToString + vbCrLf + cTXZ.ToString + vbCrLf + cCity.ToString
        ' The address block spans three rows, beside the invoice-date, due-date and tax-number
        ' rows on the right.
        rHead.Cells(nMax, 1).SpanRows = 3
        rHead.Cells(nMax, 1).Style.FontItalic = True
        rHead.Cells(nMax, 1).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
        If lColor = True Then
            rHead.Cells(nMax, 2).Style.TextColor = Color.Blue
        Else
            rHead.Cells(nMax, 2).Style.TextColor = Color.Black
        End If
        rHead.Cells(nMax, 2).Text = "Invoice Date: "
        If SysVar.TInvoiceTable.Get("InvDate").IsNull = False Then
            rHead.Cells(nMax, 3).Style.TextColor = Color.Black
            rHead.Cells(nMax, 3).Text = Format(SysVar.TInvoiceTable.Get("InvDate").Value, "MMM dd, yyyy")
        End If

        nMax += 1
        ' One specific licence code prints "ON RECEIPT" instead of the due date.
        If iLicCode.ToString.Trim = "F432BG65BG761264" Then
            rHead.Cells(nMax, 2).Text = "Due: "
            rHead.Cells(nMax, 3).Style.TextColor = Color.Black
            rHead.Cells(nMax, 3).Text = "ON RECEIPT"
        Else
            rHead.Cells(nMax, 2).Text = "Due Date: "
            If SysVar.TInvoiceTable.Get("DueDate").IsNull = False Then
                rHead.Cells(nMax, 3).Style.TextColor = Color.Black
                rHead.Cells(nMax, 3).Text = Format(SysVar.TInvoiceTable.Get("DueDate").Value, "MMM dd, yyyy")
            End If
        End If


        nMax += 1
        If SysVar.TInvoiceTable.Get("InvDate").IsNull = False Then
            rHead.Cells(nMax, 2).Text = GetTaxText("GST", SysVar.TInvoiceTable.Get("InvDate").Value).ToString.Trim & " #: "
        Else
            rHead.Cells(nMax, 2).Text = GetTaxText("GST", System.DateTime.Now().Date).ToString.Trim & " #: "
        End If

        rHead.Cells(nMax, 3).Style.TextColor = Color.Black
        rHead.Cells(nMax, 3).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "GstNo").ToString.Trim
        rHead.Cols(2).Style.FontBold = True
        rHead.Cols(3).Style.FontBold = True
        rHead.Cols(2).Style.FontSize = 10
        rHead.Cols(3).Style.FontSize = 10
        rHead = Nothing
        rImage = Nothing
        cTXZ = Nothing
        cAddr1 = Nothing
        cAddr2 = Nothing
        cCity = Nothing
        cRootDir = Nothing

    End Sub
    ''' <summary>
    ''' Builds a two-row bordered grid. The first row holds headings for invoice date, due date,
    ''' invoice number, tax number and copy; the second holds the values, with the invoice number
    ''' larger. Dates are left blank when null.
    ''' </summary>
    Private Function MakeSubHeader(ByVal rInv As C1.C1Preview.RenderTable) As C1.C1Preview.RenderTable
        rInv.Style.GridLines.All = C1.C1Preview.LineDef.Default
        rInv.Style.GridLines.Horz = C1.C1Preview.LineDef.Default
        rInv.Style.GridLines.Vert = C1.C1Preview.LineDef.Default
        rInv.Style.FontBold = True
        rInv.CellStyle.Padding.Top = "1mm"
        rInv.Style.FontSize = 10
        If lColor = True Then
            rInv.Rows(0).Style.TextColor = Color.Blue
        Else
            rInv.Rows(0).Style.TextColor = Color.Black
        End If
        rInv.Cells(0, 0).Text = "INVOICE DATE"
        rInv.Cells(0, 1).Text = "DUE DATE"
        rInv.Cells(0, 2).Text = "INVOICE NUMBER"
        If SysVar.TInvoiceTable.Get("InvDate").IsNull = False Then
            rInv.Cells(0, 3).Text = GetTaxText("GST", SysVar.TInvoiceTable.Get("InvDate").Value).ToString.Trim & " No."
        Else
            rInv.Cells(0, 3).Text = GetTaxText("GST", System.DateTime.Now().Date).ToString.Trim & " No."
        End If

        rInv.Cells(0, 4).Text = "COPY"
        rInv.Cols(0).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        rInv.Cols(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        rInv.Cols(1).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        rInv.Cols(1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        rInv.Cols(2).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        rInv.Cols(2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        rInv.Cols(3).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        rInv.Cols(3).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        rInv.Cols(4).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        rInv.Cols(4).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        rInv.Rows(0).Style.FontBold = True
        If SysVar.TInvoiceTable.Get("InvDate").IsNull = False Then
            rInv.Cells(1, 0).Text = Format(SysVar.TInvoiceTable.Get("InvDate").Value, "MMM dd, yyyy")
        End If
        If SysVar.TInvoiceTable.Get("DueDate").IsNull = False Then
            rInv.Cells(1, 1).Text = Format(SysVar.TInvoiceTable.Get("DueDate").Value, "MMM dd, yyyy")
        End If
        rInv.Cells(1, 2).Text = Str(nInvoice).ToString.Trim
        If lColor = True Then
            rInv.Cells(1, 2).Style.TextColor = Color.Red
        Else
            rInv.Cells(1, 2).Style.TextColor = Color.Black
        End If

        rInv.Cells(1, 2).Style.FontSize = 14
        rInv.Cells(1, 3).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "GstNo").ToString.Trim
        rInv.Cells(1, 4).Text = cWhich.ToString.Trim
        rInv.Rows(1).Style.FontBold = True
        rInv.RowGroups(rInv.Rows.Count, 2).PageHeader = True
        rInv.RowGroups(rInv.Rows.Count, 2).PageFooter = True

        Return rInv
    End Function

    ''' <summary>
    ''' Sets a fresh page footer whose last row shows the copy name passed in as cW, so PrHead calls
    ''' it again for each copy. Rows 0 to 3 span all three columns: legal text from system settings,
    ''' a blank row, a customer signature line and another blank row. Row 4 holds a left message
    ''' that depends on iLicense, the page counter and the copy name.
    ''' </summary>
    Private Sub MakeFooter(ByVal cW As String)

        Dim RObj As New C1.C1Preview.RenderTable(Pdoc)
        Pdoc.PageLayout.PageFooter = RObj
        RObj.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "LegalInv").ToString.Trim
        RObj.Cells(0, 0).SpanCols = 3
        RObj.Cells(0, 0).Style.FontSize = 7
        RObj.Cells(0, 0).Style.FontItalic = True
        RObj.Cells(0, 0).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center

        RObj.Cells(0, 0).CellStyle.Padding.Bottom = "2mm"
        If lColor = True Then
            RObj.Cells(0, 0).Style.TextColor = Color.Blue
        Else
            RObj.Cells(0, 0).Style.TextColor = Color.Black
        End If
        RObj.Cells(1, 0).SpanCols = 3
        RObj.Cells(1, 0).Style.FontSize = 10
        RObj.Cells(1, 0).Style.FontBold = True
        RObj.Cells(1, 0).Style.TextColor = Color.Black
        RObj.Cells(1, 0).Text = "  "
        RObj.Cells(2, 0).SpanCols = 3
        RObj.Cells(2, 0).Style.FontSize = 10

        RObj.Cells(2, 0).Style.FontBold = True
        RObj.Cells(2, 0).Style.TextColor = Color.Black
        RObj.Cells(2, 0).Text = "Customer Signature: _________________________________________"
        RObj.Cells(3, 0).SpanCols = 3
        RObj.Cells(3, 0).Style.FontSize = 10

        RObj.Cells(3, 0).Style.FontBold = True
        RObj.Cells(3, 0).Style.TextColor = Color.Black
        RObj.Cells(3, 0).Text = "  "


        RObj.Cells(4, 0).Text = "Thank you for your business!"
        RObj.Cells(4, 0).Style.FontItalic = True
        RObj.Cells(4, 0).Style.FontSize = 9
        If lColor = True Then
            RObj.Cells(4, 0).Style.TextColor = Color.Red
        Else
            RObj.Cells(4, 0).Style.TextColor = Color.Black
        End If
        If iLicense = False Then
            RObj.Cells(4, 0).Text = "Designed by: DorvoLor Ltd."
        Else
            RObj.Cells(4, 1).Text = " "
        End If
        RObj.Cells(4, 1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        ' [PageNo] and [PageCount] are tags the preview engine fills in when rendering each page.
        RObj.Cells(4, 1).Text = "Page: [PageNo] of [PageCount]"
        RObj.Cells(4, 1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        RObj.Cells(4, 1).Style.FontBold = True
        RObj.Cells(4, 1).Style.FontSize = 10
        If lColor = True Then
            RObj.Cells(4, 1).Style.TextColor = Color.Red
        Else
            RObj.Cells(4, 1).Style.TextColor = Color.Black
        End If
        RObj.Cells(4, 2).Text = cW.ToString.Trim
        RObj.Cells(4, 2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        RObj.Cells(4, 2).Style.FontBold = True
        RObj.Cells(4, 2).Style.FontSize = 10
        RObj = Nothing
    End Sub

End Class
