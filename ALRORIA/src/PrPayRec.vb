' Builds a payment receipt for a single cash transaction on a form with print, preview and e-mail
' buttons. Load positions the shared SysVar tables on the system-values record and on the cash
' record for nTransNo, and reads the deduct flag from that record. Every later step reads those
' current records. Each button calls PrintReceipt, which clears Pdoc and adds the page header,
' page footer and body in that order. The body is a heading table holding nested customer and
' payment tables, followed by a detail table listing invoice payments. The document is then shown
' in a preview window, or exported to PAYREC.PDF and handed to the e-mail form, and Pdoc is
' cleared afterwards.
#Region " Imports " 

Imports C1.C1Preview
Imports C1.C1Preview.Export
Imports C1.Win.C1Sizer
Imports VB = Microsoft.VisualBasic
#End Region

Public Class PrPayRec

	''' <summary>
	''' Copied from the cash record's DedPay field in Load. When True, the customer block shows the
	''' invoice's insured party, the payment block adds a claim number, and the Payment From line
	''' and the tax totals line are left out.
	''' </summary>
	Dim lDeduct As Boolean

	''' <summary>
	''' The cash transaction to print. It is set only by the Friend constructor, so the
	''' parameterless constructor leaves it at 0. It keys the cash record, the transaction rows and
	''' the receipt number in the heading.
	''' </summary>
	Dim nTransNo As Long

	''' <summary>
	''' Bitmap copy of the logo file, built on the first MakeHeader call and reused on later prints.
	''' FormClosing disposes it and resets it to Nothing.
	''' </summary>
	Dim imgLogo As System.Drawing.Image

	Public Sub New()
		MyBase.New()
		InitializeComponent()
	End Sub

	''' <summary>
	''' Chains to the parameterless constructor first, so InitializeComponent has created Pdoc and
	''' the buttons before the transaction number is stored.
	''' </summary>
	Friend Sub New(ByVal nTr As Long)
		MyClass.New()

		nTransNo = nTr

	End Sub

	''' <summary>
	''' Rebuilds the whole document from scratch on each call, so repeated prints or previews never
	''' stack content. The caller must call Generate or Export afterwards to lay it out.
	''' </summary>
	Private Sub PrintReceipt()

		' Clear drops the header, footer and body from any earlier print. Without it, each button
		' press would append another copy of the receipt.
		Pdoc.Clear()
		Pdoc.AllowNonReflowableDocs = True

		Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
		Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
		Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
		Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"

		Pdoc.Style.FontName = "Times New Roman"

		Pdoc.Style.TextColor = Color.Blue

		' Header and footer are page layout objects and the body is added last. All three read the
		' cash and system records positioned in Load.
		MakeHeader()
		MakeFooter()
		MakeBody()

	End Sub

	''' <summary>
	''' Disposes Pdoc and the cached logo when the form closes. After this, none of the print
	''' handlers can run against this instance.
	''' </summary>
	Private Sub PrPayRec_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		lDeduct = False
		nTransNo = 0

		Me.Pdoc.Dispose()
		If imgLogo IsNot Nothing Then
			imgLogo.Dispose()
			imgLogo = Nothing
		End If
		GC.Collect()
	End Sub

	Private Sub PrPayRec_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		' Enter is turned into a Tab keystroke so it moves focus to the next control. Handled
		' stops the default Enter behaviour.
		If Keys.Enter = e.KeyCode Then
			e.Handled = True
			SendKeys.Send("{Tab}")
		End If

	End Sub

	Private Sub PrPayRec_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

		' MakeHeader and MakeFooter read company fields from whatever system-values record is
		' current, so the table is moved to its first record here.
		SysVar.TSysValueTable.First()

		LoadSysLogoFile()


		ToolTip.SetToolTip(btnPrint, "Print Payment Receipt directly to Printer")
		ToolTip.SetToolTip(btnPreview, "Preview Payment Receipt")
		ToolTip.SetToolTip(btnEMail, "E-Mail Payment Receipt")
		ToolTip.SetToolTip(BtnExit, "Close and Exit Print Payment Receipt Screen")

		' Positions the cash record by transaction number. Cust_Id, Amount, PayType, CheqNo,
		' TransDate and PaidBy are read from this record by every builder, so it must stay current
		' until printing ends.
		SysVar.TCashTable.ActiveIndex = "CASH_TRANSNO"
		SysVar.TCashTable.Find("TRANSNO:" & CStr(nTransNo), "CASH_TRANSNO", False, False)
		lDeduct = GetBooleanData(SysVar.TCashTable, "DedPay")

		Cursor.Current = Cursors.Default

	End Sub

	''' <summary>
	''' All four buttons are disabled while the document is built and shown, so a second click
	''' cannot start another build on the same Pdoc.
	''' </summary>
	Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
		btnPreview.Enabled = False
		BtnExit.Enabled = False
		btnPrint.Enabled = False
		btnEMail.Enabled = False

		Cursor.Current = Cursors.WaitCursor

		PrintReceipt()
		Pdoc.Generate()

		' Same title as the preview, but True is passed as the third argument. The preview button
		' passes False.
		Dim PrtSet As New PreviewNew(Pdoc, "Print Payment Receipt", True)

		PrtSet.Show(Me)
		PrtSet.Dispose()

		' Releases the generated pages once the print window has been handled. PrintReceipt
		' rebuilds them on the next press anyway.
		Pdoc.Clear()
		GC.Collect()
		Me.Focus()

		Cursor.Current = Cursors.Default


		btnPreview.Enabled = True
		BtnExit.Enabled = True
		btnPrint.Enabled = True
		btnEMail.Enabled = True

	End Sub

	''' <summary>
	''' Shown modally, so Clear only runs after the user closes the preview window.
	''' </summary>
	Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click

		Cursor.Current = Cursors.WaitCursor

		PrintReceipt()
		Pdoc.Generate()

		Dim PrtSet As New PreviewNew(Pdoc, "Print Payment Receipt", False)

		PrtSet.ShowDialog(Me)
		PrtSet.Dispose()

		Pdoc.Clear()
		GC.Collect()

		Cursor.Current = Cursors.Default

	End Sub

	Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
		' Setting DialogResult closes a form that was shown modally and returns OK to the caller.
		Me.DialogResult = Windows.Forms.DialogResult.OK
	End Sub


	''' <summary>
	''' Page header laid out as a table. Column 0 holds the logo spanning four rows. Column 1 holds
	''' the company name in row 0 and the address, phone and e-mail block from row 1. Column 2 holds
	''' blank strings.
	''' </summary>
	Private Sub MakeHeader()
		Dim rt As New RenderTable(Pdoc)
		' Assigning the table as PageHeader makes it repeat on every page of the receipt.
		Pdoc.PageLayout.PageHeader = rt

		rt.Style.Borders.Bottom = LineDef.Default
		rt.Style.Spacing.Bottom = ".5mm"

		' Auto sizing lets the logo and blank columns take only their content width, leaving
		' column 1 the remaining width for centred company text.
		rt.Cols(0).SizingMode = TableSizingModeEnum.Auto
		rt.Cols(2).SizingMode = TableSizingModeEnum.Auto
		rt.Cols(3).SizingMode = TableSizingModeEnum.Auto

		rt.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
		rt.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right
		' keep trailing spaces on device flush right
		rt.Style.MeasureTrailingSpaces = True


		Dim sPath As String = ReturnUserDataPath.ToString
		' Add logo
		Dim ri As New RenderImage
		' Image.FromFile throws when Logo.Bmp is missing from the user data path. A copy of the
		' logo is kept for the life of the form, so the file itself is not held open.
		If imgLogo Is Nothing Then
			Using img As System.Drawing.Image = System.Drawing.Image.FromFile(sPath.ToString & "Logo.Bmp")
				imgLogo = New System.Drawing.Bitmap(img)
			End Using
		End If
		ri.Image = imgLogo
		ri.Height = "2.25cm"
		' Marks rows 0 and 1 as a page-level header group of this table.
		rt.RowGroups(0, 2).Header = TableHeaderEnum.Page

		rt.Cells(0, 0).RenderObject = ri
		rt.Cells(0, 0).SpanRows = 4

		'Add Company Name 
		rt.Cells(0, 1).Text = GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim()

		rt.Cells(0, 1).Style.TextColor = Color.Red
		rt.Cells(0, 1).Style.FontSize = 18
		rt.Cells(0, 1).Style.FontUnderline = True

		Dim sTel As String = ""
		Dim sAddr As String = ""
		Dim sCity As String = ""
		Dim sEMail As String = ""

		' Address line joins Addr1, an optional Addr2 and the city/province/postal string with
		' three spaces. Empty parts are skipped, so no doubled separators appear.
		sAddr = GetStrData(SysVar.TSysValueTable, "Addr1").ToString.Trim

		If GetStrData(SysVar.TSysValueTable, "Addr2").ToString.Trim.Length > 0 Then
			sAddr = sAddr.ToString & "   " & GetStrData(SysVar.TSysValueTable, "Addr2").ToString.Trim
		End If

		sCity = CityProv(GetStrData(SysVar.TSysValueTable, "City").ToString.Trim, GetStrData(SysVar.TSysValueTable, "Province").ToString.Trim, GetStrData(SysVar.TSysValueTable, "PostalCode").ToString.Trim)

		If sCity.ToString.Trim.Length > 0 Then
			sAddr = sAddr.ToString.Trim & "   " & sCity.ToString.Trim
		End If

		' The Telephone label is always written, even when Phone is empty. FAX is appended only
		' when that field has text.
		sTel = "Telephone " & ReturnPhoneFormat(GetStrData(SysVar.TSysValueTable, "Phone").ToString)

		If GetStrData(SysVar.TSysValueTable, "Fax").ToString.Trim.Length > 0 Then
			sTel = sTel.ToString & "   FAX  " & ReturnPhoneFormat(GetStrData(SysVar.TSysValueTable, "Fax").ToString)
		End If

		If GetStrData(SysVar.TSysValueTable, "EMail").ToString.Trim.Length > 0 Then
			sEMail = GetStrData(SysVar.TSysValueTable, "EMail").ToString.Trim

		End If

		' E-mail and web site share one line. The Trim below removes the leading spaces left when
		' only the web site exists.
		If GetStrData(SysVar.TSysValueTable, "WebSite").ToString.Trim.Length > 0 Then
			sEMail = sEMail.ToString & "  " & GetStrData(SysVar.TSysValueTable, "WebSite").ToString.Trim
		End If

		sEMail = sEMail.ToString.Trim

		rt.Cells(1, 1).Style.FontSize = 8
		rt.Cells(1, 1).Text = sAddr.ToString & vbCrLf & sTel.ToString & vbCrLf & sEMail.ToString
		rt.Cells(1, 1).SpanRows = 4
		rt.Cells(1, 1).Style.FontItalic = True
		rt.Cells(1, 1).Style.TextAlignVert = AlignVertEnum.Center


		' Nineteen spaces in column 2 rows 1 to 3 reserve a fixed width for that column. This
		' works because MeasureTrailingSpaces is on.
		rt.Cells(1, 2).Text = "                   "
		rt.Cells(2, 2).Text = "                   "
		rt.Cells(3, 2).Text = "                   "

		rt.Cols(2).Style.FontBold = True

		rt.Cols(3).Style.FontBold = True

		rt = Nothing
		ri = Nothing
		sTel = Nothing
		sAddr = Nothing
		sCity = Nothing
		sEMail = Nothing
		sPath = Nothing

	End Sub


	''' <summary>
	''' Body heading table with two columns. Row 0 is a grey bold title spanning both columns with
	''' the receipt number. Row 1 holds the customer table on the left and the payment table on the
	''' right. The detail table follows it in the body.
	''' </summary>
	Private Sub MakeBody()

		Dim rtB As New RenderTable(Pdoc)
		' Restarts page numbering at 1 where the body begins, so the footer's page count starts
		' from this table.
		rtB.PageNumberingChange = New PageNumberingChange(PageNumberingChangeModeEnum.Set, 1)

		rtB.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center
		rtB.Rows(0).CellStyle.Padding.All = "1mm"

		rtB.RowGroups(0, 2).Header = TableHeaderEnum.Page

		'---------------------------------------------------
		' Set Heading remember RenderObject have borders
		'---------------------------------------------------

		rtB.Rows(0).Style.Borders.Top = LineDef.Default

		rtB.Rows(0).Style.Borders.Bottom = LineDef.Default
		rtB.Rows(0).Style.Borders.Right = LineDef.Default
		rtB.Rows(0).Style.Borders.Left = LineDef.Default

		rtB.Cells(0, 1).Style.Borders.Left = LineDef.Default

		rtB.Rows(0).Style.BackColor = Color.LightGray

		rtB.Cells(0, 0).SpanCols = 2
		' Str on a positive Long returns a leading space, for example Str(1234) gives " 1234",
		' hence the Trim.
		rtB.Cells(0, 0).Text = "CUSTOMER AND PAYMENT         Receipt #: " & Str(nTransNo).ToString.Trim

		rtB.Rows(0).Style.FontBold = True
		rtB.Rows(0).Style.FontSize = 14
		rtB.Rows(0).Style.TextColor = Color.Red

		'--------------------------------------------------------
		' Add Customer Info
		'---------------------------------------------------------
		Dim rtCust As New RenderTable(Pdoc)

		' The three builders run in this order. FillPayDetail walks TTransTable forward, but the
		' customer and vehicle builders each re-find the transaction by number, so they do not
		' depend on where the cursor is.
		rtCust = FillCustInfo(rtCust)
		'--------------------------------------------------------
		' Add Vehicle Info
		'---------------------------------------------------------
		Dim rtVehilce As New RenderTable(Pdoc)

		rtVehilce = FillVehicleInfo(rtVehilce)

		rtB.Cells(1, 0).RenderObject = rtCust
		rtB.Cells(1, 1).RenderObject = rtVehilce

		'--------------------------------
		' Fill details
		'--------------------------------
		Dim rtDetail As New RenderTable(Pdoc)

		rtDetail = FillPayDetail(rtDetail)

		rtDetail.Style.GridLines.All = LineDef.Default
		rtDetail.Style.GridLines.Horz = LineDef.Default
		rtDetail.Style.GridLines.Vert = LineDef.Default

		Pdoc.Body.Children.Add(rtB)

		Pdoc.Body.Children.Add(rtDetail)


		rtB = Nothing
		rtDetail = Nothing
		rtVehilce = Nothing
		rtCust = Nothing

	End Sub



	''' <summary>
	''' Fills the detail grid. Row 0 holds column titles. Then comes one row per transaction row
	''' with this TransNo, blank padding, a total payment row, an optional outstanding balance row,
	''' and a GST/PST total row unless the deduct flag is set. The tax totals are accumulated while
	''' the rows are read.
	''' </summary>
	Private Function FillPayDetail(ByVal rDetail As C1.C1Preview.RenderTable) As RenderTable

		rDetail.CellStyle.Padding.All = "1mm"
		rDetail.Style.FontSize = 10
		' Row 0 is a page header group, so the column titles repeat when the grid breaks across
		' pages.
		rDetail.RowGroups(0, 1).Header = TableHeaderEnum.Page


		rDetail.Rows(0).Style.TextColor = Color.Black
		rDetail.Rows(0).Style.BackColor = Color.LightGray

		rDetail.Cells(0, 0).Text = "INVOICE"
		rDetail.Cells(0, 1).Text = "DATE PAID"
		rDetail.Cells(0, 2).Text = "CHEQUE # / REF. #"
		rDetail.Cells(0, 3).Text = "AMOUNT PAID"

		rDetail.Cols(0).SizingMode = TableSizingModeEnum.Auto
		rDetail.Cols(1).SizingMode = TableSizingModeEnum.Auto
		rDetail.Cols(3).SizingMode = TableSizingModeEnum.Auto

		rDetail.Cols(3).Style.TextAlignHorz = AlignHorzEnum.Right


		rDetail.Rows(0).Style.FontBold = True

		Dim nRows As Integer = 1
		Dim dGst As Double = 0.0
		Dim dPst As Double = 0.0

		Dim nInvoice As Long = 0
		Dim dInvoiceTotal As Double

		Dim dGstIns As Double = 0.0
		Dim dPstIns As Double = 0.0
		SysVar.TTransTable.ActiveIndex = "TRANS_TRANSNO"
		SysVar.TTransTable.Find("TRANSNO:" & CStr(nTransNo), "TRANS_TRANSNO", False, False)
		' Reads consecutive transaction rows from the Find position and stops at the first row
		' with a different TransNo or at the end of the table.
		Do While ((GetInt64Data(SysVar.TTransTable, "TransNo") = nTransNo) And (Not SysVar.TTransTable.EndOfTable))
			' Transaction totals are negated here and in the amount column, so they can be
			' compared with the invoice total and printed as a positive amount.
			dInvoiceTotal = GetDoubleData(SysVar.TTransTable, "Total") * -1.0
			nInvoice = GetInt64Data(SysVar.TTransTable, "Invoice")

			If SysVar.TInvoiceTable.Find("INVOICE:" & CStr(nInvoice), "INVOICE_INVOICE", False, False) Then
				' A full payment takes the invoice's whole GST and PST. A partial payment takes
				' the same share of each. For example, 50 paid on an invoice of 200 with GST 10
				' gives a ratio of 0.25 and adds 2.50 GST.
				If (dInvoiceTotal = GetDoubleData(SysVar.TInvoiceTable, "Total")) Then
					dGst += GetDoubleData(SysVar.TInvoiceTable, "Gst")
					dPst += GetDoubleData(SysVar.TInvoiceTable, "Pst")
				Else
					' When either total is zero, no tax is added for this row, which also avoids
					' dividing by zero. When the invoice is not found, the row is still printed
					' but adds no tax.
					If ((dInvoiceTotal <> 0.0) And (GetDoubleData(SysVar.TInvoiceTable, "Total") <> 0.0)) Then
						dInvoiceTotal = (dInvoiceTotal / GetDoubleData(SysVar.TInvoiceTable, "Total"))
						dGstIns = GetDoubleData(SysVar.TInvoiceTable, "Gst")
						dPstIns = GetDoubleData(SysVar.TInvoiceTable, "Pst")

						If (dGstIns <> 0.0) Then
							dGstIns = (dGstIns * dInvoiceTotal)
						End If

						If (dPstIns <> 0.0) Then
							dPstIns = (dPstIns * dInvoiceTotal)
						End If

						dGst += dGstIns
						dPst += dPstIns
					End If
				End If
			End If

			rDetail.Cells(nRows, 0).Text = CStr(GetInt64Data(SysVar.TTransTable, "Invoice"))
			rDetail.Rows(nRows).Style.TextColor = Color.Blue

			If Not SysVar.TTransTable.Get("TransDate").IsNull Then
				rDetail.Cells(nRows, 1).Text = Format(SysVar.TTransTable.Get("TransDate").Value, "MMM dd, yyyy")
			End If

			rDetail.Cells(nRows, 2).Text = GetStrData(SysVar.TTransTable, "CheqNo").ToString.Trim()

			' Format amount 
			rDetail.Cells(nRows, 3).Text = Format(GetDoubleData(SysVar.TTransTable, "Total") * -1.0, "$###,###,##0.00")
			rDetail.Rows(nRows).Style.TextColor = Color.Blue
			rDetail.Rows(nRows).Style.FontBold = False

			nRows = (nRows + 1)

			SysVar.TTransTable.Next()
		Loop

		' Pads the grid with blank rows up to row 16. For example, three payments leave nRows at
		' 4, so rows 4 to 16 get a blank cell and nRows becomes 17. When nRows is 16 or more, no
		' padding is added.
		Dim n As Integer = nRows

		If nRows < 16 Then
			n = nRows
			Do While n <= 16
				rDetail.Cells(nRows, 1).Text = " "
				nRows = nRows + 1
				n = n + 1
			Loop
		End If


		' A blank row spanning all four columns separates the payment rows from the totals.
		rDetail.Cells(nRows, 0).SpanCols = 4
		nRows = nRows + 1

		rDetail.Cells(nRows, 2).Style.TextAlignHorz = AlignHorzEnum.Right
		rDetail.Cells(nRows, 2).Text = "TOTAL PAYMENT:"
		' The total comes from the cash record's Amount, not from adding up the rows above.
		rDetail.Cells(nRows, 3).Text = Format(GetDoubleData(SysVar.TCashTable, "Amount"), "$###,###,##0.00")
		rDetail.Rows(nRows).Style.TextColor = Color.Blue
		rDetail.Rows(nRows).Style.FontBold = True

		nRows = nRows + 1
		rDetail.Cells(n, 2).Text = " "

		nRows = nRows + 1

		' Add Outstanding balance after the payment

		If GetStrData(SysVar.TCashTable, "Cust_Id").ToString.Trim.Length > 0 Then
			Dim sCustId As String = ""
			sCustId = GetStrData(SysVar.TCashTable, "Cust_Id").ToString.Trim
			If sCustId.ToString.Length > 0 Then
				sCustId = FillInSpace(sCustId.ToString, 20)
			End If

			If (SysVar.TCustomerTable.Find("CUST_ID:" & PrepareStr(sCustId.ToString), "CUSTOMER_CUSTID", False, False)) Then
				If GetDoubleData(SysVar.TCustomerTable, "Balance") > 0.0 Then
					rDetail.Cells(nRows, 2).Style.TextAlignHorz = AlignHorzEnum.Right
					rDetail.Cells(nRows, 2).Text = "Amount Outstanding after this payment: "
					rDetail.Cells(nRows, 3).Text = Format(GetDoubleData(SysVar.TCustomerTable, "Balance"), "$###,###,##0.00")
					rDetail.Rows(nRows).Style.TextColor = Color.Blue
					rDetail.Rows(nRows).Style.FontBold = True
					nRows = nRows + 1
				End If

			End If

			sCustId = Nothing

		End If

		' Add Totals

		If Not lDeduct Then
			rDetail.Cells(nRows, 0).SpanCols = 4
			rDetail.Cells(nRows, 0).Text = " TOTAL " & iGstText.ToString.Trim & " Paid: " & Format(dGst, "$###,###,##0.00") & _
			"    TOTAL " & iPstText.ToString.Trim & " Paid: " & Format(dPst, "$###,###,##0.00")

			rDetail.Rows(nRows).Style.TextColor = Color.Blue
			rDetail.Rows(nRows).Style.FontBold = True
			nRows = nRows + 1


		End If


		nRows = 0
		dGst = 0.0
		dPst = 0.0
		nInvoice = 0
		dInvoiceTotal = 0.0
		dGstIns = 0.0
		dPstIns = 0.0

		Return rDetail


	End Function

	''' <summary>
	''' Fills the customer block. With no Cust_Id, it uses the invoice of the first transaction row:
	''' insured fields when deducting, company fields otherwise. With a Cust_Id, it uses the
	''' invoice's insured fields when deducting, or the customer record otherwise.
	''' </summary>
	Private Function FillCustInfo(ByVal rCust As C1.C1Preview.RenderTable) As RenderTable
		Dim sCust(6) As String
		Dim sCustPhone As String = ""
		Dim sCustCity As String = ""
		Dim sPayFrom As String = " "
		Dim sCustId As String = ""
		Dim nRow As Integer = 1

		' Slots 1 to 6 start as a single space, so unused slots trim to empty text below. Slot 0
		' is never used. Each branch fills at most five slots.
		For nRow = 1 To 6
			sCust(nRow) = " "
		Next

		If GetStrData(SysVar.TCashTable, "Cust_Id").ToString.Trim.Length = 0 Then
			If (SysVar.TTransTable.Find("TRANSNO:" & CStr(nTransNo), "TRANS_TRANSNO", False, False)) Then
				If (SysVar.TInvoiceTable.Find("INVOICE:" & CStr(GetInt64Data(SysVar.TTransTable, "Invoice")), "INVOICE_INVOICE", False, False)) Then
					nRow = 1

					If Not lDeduct Then

						sCust(nRow) = GetStrData(SysVar.TInvoiceTable, "Company").ToString.Trim
						nRow = (nRow + 1)
						sPayFrom = GetStrData(SysVar.TInvoiceTable, "Company").ToString.Trim
						If GetStrData(SysVar.TInvoiceTable, "Comp2").ToString.Trim.Length > 0 Then
							sCust(nRow) = GetStrData(SysVar.TInvoiceTable, "Comp2").ToString.Trim
							nRow = (nRow + 1)
						End If

						sCust(nRow) = GetStrData(SysVar.TInvoiceTable, "Addr1").ToString.Trim
						nRow = (nRow + 1)

						If GetStrData(SysVar.TInvoiceTable, "Addr2").ToString.Trim.Length > 0 Then
							sCust(nRow) = GetStrData(SysVar.TInvoiceTable, "Addr2").ToString.Trim
							nRow = (nRow + 1)
						End If

						sCustCity = CityProv(GetStrData(SysVar.TInvoiceTable, "City").ToString, GetStrData(SysVar.TInvoiceTable, "Province").ToString, GetStrData(SysVar.TInvoiceTable, "PostalCode").ToString)

						' The city line is kept only when it is longer than one character after
						' trimming, so a lone separator returned for empty parts is dropped.
						If sCustCity.ToString.Trim.Length > 1 Then
							sCust(nRow) = sCustCity.ToString.Trim
							nRow = (nRow + 1)
						End If

						sCustPhone = ReturnPhoneFormat(GetStrData(SysVar.TInvoiceTable, "Phone").ToString)
					Else
						sCust(nRow) = GetStrData(SysVar.TInvoiceTable, "Insured").ToString.Trim
						nRow = (nRow + 1)
						sPayFrom = GetStrData(SysVar.TInvoiceTable, "Insured").ToString.Trim
						sCust(nRow) = GetStrData(SysVar.TInvoiceTable, "InsAddr1").ToString.Trim
						nRow = (nRow + 1)

						If GetStrData(SysVar.TInvoiceTable, "InsAddr2").ToString.Trim.Length > 0 Then
							sCust(nRow) = GetStrData(SysVar.TInvoiceTable, "InsAddr2").ToString.Trim
							nRow = (nRow + 1)
						End If

						sCustCity = CityProv(GetStrData(SysVar.TInvoiceTable, "InsCity").ToString, GetStrData(SysVar.TInvoiceTable, "InsProvince").ToString, GetStrData(SysVar.TInvoiceTable, "InsPostalCode").ToString)

						If sCustCity.ToString.Trim.Length > 1 Then
							sCust(nRow) = sCustCity.ToString.Trim
							nRow = (nRow + 1)
						End If

						sCustPhone = ReturnPhoneFormat(GetStrData(SysVar.TInvoiceTable, "InsPhone").ToString)
					End If
				End If
			End If
		Else
			If lDeduct Then
				If (SysVar.TTransTable.Find("TRANSNO:" & CStr(nTransNo), "TRANS_TRANSNO", False, False)) Then
					If (SysVar.TInvoiceTable.Find("INVOICE:" & CStr(GetInt64Data(SysVar.TTransTable, "Invoice")), "INVOICE_INVOICE", False, False)) Then
						nRow = 1

						sCust(nRow) = GetStrData(SysVar.TInvoiceTable, "Insured").ToString.Trim
						nRow = (nRow + 1)
						sPayFrom = GetStrData(SysVar.TInvoiceTable, "Insured").ToString.Trim
						sCust(nRow) = GetStrData(SysVar.TInvoiceTable, "InsAddr1").ToString.Trim
						nRow = (nRow + 1)

						If GetStrData(SysVar.TInvoiceTable, "InsAddr2").ToString.Trim.Length > 0 Then
							sCust(nRow) = GetStrData(SysVar.TInvoiceTable, "InsAddr2").ToString.Trim
							nRow = (nRow + 1)
						End If

						sCustCity = CityProv(GetStrData(SysVar.TInvoiceTable, "InsCity").ToString, GetStrData(SysVar.TInvoiceTable, "InsProvince").ToString, GetStrData(SysVar.TInvoiceTable, "InsPostalCode").ToString)

						If sCustCity.ToString.Trim.Length > 1 Then
							sCust(nRow) = sCustCity.ToString()
							nRow = (nRow + 1)
						End If

						sCustPhone = ReturnPhoneFormat(GetStrData(SysVar.TInvoiceTable, "InsPhone").ToString)

					End If
				End If

			Else
				sCustId = GetStrData(SysVar.TCashTable, "Cust_Id").ToString.Trim
				If sCustId.ToString.Length > 0 Then
					sCustId = FillInSpace(sCustId.ToString, 20)
				End If
				If (SysVar.TCustomerTable.Find("CUST_ID:" & PrepareStr(sCustId.ToString), "CUSTOMER_CUSTID", False, False)) Then
					nRow = 1

					sCust(nRow) = GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim
					nRow = (nRow + 1)
					sPayFrom = GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim
					If GetStrData(SysVar.TCustomerTable, "Comp2").ToString.Trim.Length > 0 Then
						sCust(nRow) = GetStrData(SysVar.TCustomerTable, "Comp2").ToString.Trim
						nRow = (nRow + 1)
					End If

					sCust(nRow) = GetStrData(SysVar.TCustomerTable, "Addr1").ToString.Trim
					nRow = (nRow + 1)
					If GetStrData(SysVar.TCustomerTable, "Addr2").ToString.Trim.Length > 0 Then
						sCust(nRow) = GetStrData(SysVar.TCustomerTable, "Addr2").ToString.Trim
						nRow = (nRow + 1)
					End If

					sCustCity = CityProv(GetStrData(SysVar.TCustomerTable, "City").ToString, GetStrData(SysVar.TCustomerTable, "Province").ToString, GetStrData(SysVar.TCustomerTable, "PostalCode").ToString)
					If sCustCity.ToString.Trim.Length > 1 Then
						sCust(nRow) = sCustCity.ToString.Trim
						nRow = (nRow + 1)
					End If

					sCustPhone = ReturnPhoneFormat(GetStrData(SysVar.TCustomerTable, "Phone").ToString)
				End If
			End If
		End If

		Dim nR As Integer = 1


		rCust.Cells(0, 0).Text = " "

		' Rows 1 to 4 are always written, so the block keeps at least four name and address rows.
		' Slots 5 and 6 add rows only when they hold text.
		rCust.Cells(nR, 0).Text = sCust(1).ToString.Trim
		nR = (nR + 1)
		rCust.Cells(nR, 0).Text = sCust(2).ToString.Trim
		nR = (nR + 1)
		rCust.Cells(nR, 0).Text = sCust(3).ToString.Trim
		nR = (nR + 1)
		rCust.Cells(nR, 0).Text = sCust(4).ToString.Trim
		nR = (nR + 1)
		If sCust(5).ToString.Trim.Length > 0 Then
			rCust.Cells(nR, 0).Text = sCust(5).ToString.Trim
			nR = (nR + 1)
		End If
		If sCust(6).ToString.Trim.Length > 0 Then
			rCust.Cells(nR, 0).Text = sCust(6).ToString.Trim
			nR = (nR + 1)
		End If

		If sCustPhone.ToString.Trim.Length > 0 Then
			' The phone line goes in its own bottom-aligned cell, between two blank rows.
			sCustCity = "Telephone: " & sCustPhone.ToString.Trim & vbCrLf
		Else
			sCustCity = ""
		End If

		rCust.Cells(nR, 0).Text = " "
		nR = (nR + 1)

		sCustCity = sCustCity.ToString
		rCust.Cells(nR, 0).Text = sCustCity.ToString
		rCust.Cells(nR, 0).Style.TextAlignVert = AlignVertEnum.Bottom
		nR = (nR + 1)

		rCust.Cells(nR, 0).Text = " "
		nR = (nR + 1)

		' Fill in payment from
		If Not lDeduct Then
			' PaidBy from the cash record replaces the company name on the Payment From line when
			' it is not blank.
			If GetStrData(SysVar.TCashTable, "PaidBy").ToString.Trim.Length > 0 Then
				sPayFrom = GetStrData(SysVar.TCashTable, "PaidBy").ToString.Trim
			End If
			rCust.Cells(nR, 0).Text = "Payment From:  " & sPayFrom.ToString.Trim
		End If

		rCust.Style.FontBold = True

		sCust = Nothing
		sCustPhone = Nothing
		nRow = Nothing
		sCustCity = Nothing
		nR = Nothing
		sPayFrom = Nothing
		sCustId = Nothing

		Return rCust

	End Function


	''' <summary>
	''' Fills the payment block. The PST number and claim number are looked up through the same
	''' three-way choice as FillCustInfo. Rows 1 to 3 hold payment type, cheque or reference number
	''' and payment date, followed by optional rows.
	''' </summary>
	Private Function FillVehicleInfo(ByVal vInfo As C1.C1Preview.RenderTable) As RenderTable
		Dim sPstNo As String = ""
		Dim sClaim As String = ""


		If GetStrData(SysVar.TCashTable, "Cust_Id").ToString.Trim.Length = 0 Then
			If (SysVar.TTransTable.Find("TRANSNO:" & CStr(nTransNo), "TRANS_TRANSNO", False, False)) Then
				If (SysVar.TInvoiceTable.Find("INVOICE:" & CStr(GetInt64Data(SysVar.TTransTable, "Invoice")), "INVOICE_INVOICE", False, False)) Then
					If Not lDeduct Then
						If GetStrData(SysVar.TInvoiceTable, "PstNo").ToString.Trim.Length > 0 Then
							sPstNo = GetStrData(SysVar.TInvoiceTable, "PstNo").ToString.Trim
						End If
						sClaim = GetStrData(SysVar.TInvoiceTable, "ClaimNo").ToString

					Else
						' In the deduct case with no customer, only the PST number is read, so the
						' claim row printed below is empty.
						If GetStrData(SysVar.TInvoiceTable, "PstNo").ToString.Trim.Length > 0 Then
							sPstNo = GetStrData(SysVar.TInvoiceTable, "PstNo").ToString.Trim
						End If
					End If

				End If
			End If
		Else
			If lDeduct Then
				If (SysVar.TTransTable.Find("TRANSNO:" & CStr(nTransNo), "TRANS_TRANSNO", False, False)) Then
					If (SysVar.TInvoiceTable.Find("INVOICE:" & CStr(GetInt64Data(SysVar.TTransTable, "Invoice")), "INVOICE_INVOICE", False, False)) Then
						If GetStrData(SysVar.TInvoiceTable, "PstNo").ToString.Trim.Length > 0 Then
							sPstNo = GetStrData(SysVar.TInvoiceTable, "PstNo").ToString.Trim
						End If
						sClaim = GetStrData(SysVar.TInvoiceTable, "ClaimNo").ToString

					End If
				End If
			Else
				Dim sCustId As String = GetStrData(SysVar.TCashTable, "Cust_Id").ToString.Trim
				sCustId = FillInSpace(sCustId.ToString, 20)
				If (SysVar.TCustomerTable.Find("CUST_ID:" & PrepareStr(sCustId.ToString), "CUSTOMER_CUSTID", False, False)) Then

					If GetStrData(SysVar.TCustomerTable, "PstNo").ToString.Trim.Length > 0 Then
						sPstNo = GetStrData(SysVar.TCustomerTable, "PstNo").ToString.Trim
					End If
				End If

				sCustId = Nothing
			End If
		End If

		vInfo.Cols(0).SizingMode = TableSizingModeEnum.Auto

		vInfo.Cols(0).CellStyle.Padding.Left = "1mm"
		vInfo.Cols(1).CellStyle.Padding.Left = "2mm"

		vInfo.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Right
		vInfo.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Left


		vInfo.Cols(0).Style.FontBold = True
		vInfo.Cols(1).Style.FontBold = True


		vInfo.Cells(0, 0).Text = " "


		'Payment Type
		vInfo.Cells(1, 0).Text = "Payment Type: "
		vInfo.Cells(1, 1).Text = GetStrData(SysVar.TCashTable, "PayType").ToString.Trim

		' Cheque # / Ref. # 
		vInfo.Cells(2, 0).Text = "Cheque/Ref. #: "
		vInfo.Cells(2, 1).Text = GetStrData(SysVar.TCashTable, "CheqNo").ToString.Trim

		' Payment Date
		vInfo.Cells(3, 0).Text = "Payment Date: "
		If Not SysVar.TCashTable.Get("TransDate").IsNull Then
			vInfo.Cells(3, 1).Text = Format(SysVar.TCashTable.Get("TransDate").Value, "MMM dd, yyyy")
		End If

		Dim r As Integer = 4

		' The comparison is exact and case-sensitive, so the cheque date row appears only when
		' PayType is exactly CHEQUE after trimming.
		If GetStrData(SysVar.TCashTable, "PayType").ToString.Trim = "CHEQUE" Then
			vInfo.Cells(r, 0).Text = "Cheque Date: "
			If Not SysVar.TCashTable.Get("CheqDate").IsNull Then
				vInfo.Cells(r, 1).Text = Format(SysVar.TCashTable.Get("CheqDate").Value, "MMM dd, yyyy")
			End If
			r = (r + 1)
		End If

		' Total Payment 
		vInfo.Cells(r, 0).Text = "Total Payment: "
		vInfo.Cells(r, 1).Text = Format(GetDoubleData(SysVar.TCashTable, "Amount"), "$###,###,##0.00")

		r = (r + 1)

		If lDeduct Then
			vInfo.Cells(r, 0).Text = "Claim No.: "
			vInfo.Cells(r, 1).Text = sClaim.ToString.Trim
			r = (r + 1)
		End If

		If sPstNo.ToString.Trim.Length > 0 Then
			vInfo.Cells(r, 0).Text = iPstText.ToString.Trim & " No.: "
			vInfo.Cells(r, 1).Text = sPstNo.ToString.Trim
			r = (r + 1)

		End If

		' Pads the block to row 6. For example, a non-cheque payment with no claim or PST number
		' leaves r at 5, so rows 5 and 6 get blank text.
		If r <= 6 Then
			For n As Integer = r To 6
				vInfo.Cells(n, 0).Text = "  "
			Next
		End If

		vInfo.Style.FontBold = True
		vInfo.Style.FontSize = 10

		sPstNo = Nothing
		r = Nothing
		sClaim = Nothing

		Return vInfo


	End Function

	''' <summary>
	''' Page footer with three cells. The left cell holds the GST registration number when a GST
	''' label is configured, the centre the customer's positive balance, and the right the page
	''' number.
	''' </summary>
	Private Sub MakeFooter()

		' Make Page Footer
		Dim rf As New RenderTable(Pdoc)

		Pdoc.PageLayout.PageFooter = rf

		If iGstText.ToString.Trim.Length > 0 Then
			rf.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Left
			rf.Cells(0, 0).Text = iGstText.ToString.Trim & " #: " & GetStrData(SysVar.TSysValueTable, "GstNo").ToString.Trim
			rf.Cells(0, 0).Style.FontBold = True
			rf.Cells(0, 0).Style.FontSize = 10
		End If

		' Add Outstanding balance
		If GetStrData(SysVar.TCashTable, "Cust_Id").ToString.Trim.Length > 0 Then
			Dim sCustId As String = ""
			sCustId = GetStrData(SysVar.TCashTable, "Cust_Id").ToString()

			' The ID is passed to PrepareStr without FillInSpace padding, unlike the body's
			' balance lookup.
			If (SysVar.TCustomerTable.Find("CUST_ID:" & PrepareStr(sCustId.ToString), "CUSTOMER_CUSTID", False, False)) Then
				If GetDoubleData(SysVar.TCustomerTable, "Balance") > 0.0 Then

					rf.Cells(0, 1).Text = "Amount Outstanding after this payment: " & Format(GetDoubleData(SysVar.TCustomerTable, "Balance"), "$###,###,##0.00")

					rf.Cells(0, 1).Style.TextAlignHorz = AlignHorzEnum.Center
					rf.Cells(0, 1).Style.FontBold = True
					rf.Cells(0, 1).Style.FontSize = 10

				End If

			End If
			sCustId = Nothing
		End If

		' [PageNo] and [PageCount] are tags that the preview library replaces with actual numbers
		' when pages are generated.
		rf.Cells(0, 2).Text = "Page: [PageNo] of [PageCount]"
		rf.Cells(0, 2).Style.TextAlignHorz = AlignHorzEnum.Right
		rf.Cells(0, 2).Style.FontBold = True
		rf.Cells(0, 2).Style.FontSize = 10

		rf = Nothing


	End Sub

	''' <summary>
	''' Exports the receipt to PAYREC.PDF in the user data folder, looks up up to three e-mail
	''' addresses for the cash record's customer, and opens the e-mail form with that file name as
	''' the attachment.
	''' </summary>
	Private Sub btnEMail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEMail.Click
		If MsgBox("E-Mail Payment Receipt in PDF format?", MsgBoxStyle.YesNo, "E-Mail Payment Receipt") = MsgBoxResult.Yes Then
			btnPreview.Enabled = False
			BtnExit.Enabled = False
			btnPrint.Enabled = False
			btnEMail.Enabled = False

			Cursor.Current = Cursors.WaitCursor

			Dim sf As frmStatus = New frmStatus
			sf.Show("Creating PDF File.... Please wait.....")


			PrintReceipt()
			Cursor.Current = Cursors.WaitCursor
			' The status window stays up only while the PDF is written. It is disposed right after
			' Export returns.
			Pdoc.Export(ReturnUserDataPath().ToString() & "PAYREC.PDF", True)

			Cursor.Current = Cursors.WaitCursor
			sf.Dispose()
			' Get Customer email
			Dim sCustId As String = ""
			Dim sEMail As String = ""
			Dim sEMail2 As String = ""
			Dim sEMail3 As String = ""

			' With no customer ID, all three addresses stay empty and the e-mail form opens
			' without recipients.
			If GetStrData(SysVar.TCashTable, "Cust_Id").ToString.Trim.Length > 0 Then
				sCustId = GetStrData(SysVar.TCashTable, "Cust_Id").ToString.Trim
				If sCustId.ToString.Length > 0 Then
					sCustId = FillInSpace(sCustId.ToString, 20)
				End If
				If (SysVar.TCustomerTable.Find("CUST_ID:" & PrepareStr(sCustId.ToString), "CUSTOMER_CUSTID", False, False)) Then
					sEMail = GetStrData(SysVar.TCustomerTable, "EMail").ToString.Trim.ToLower
					sEMail2 = GetStrData(SysVar.TCustomerTable, "EMail2").ToString.Trim.ToLower
					sEMail3 = GetStrData(SysVar.TCustomerTable, "EMail3").ToString.Trim.ToLower
				End If
			End If

			Dim sMessageBody As String = "Payment Receipt Attached in PDF format"
			Dim sSubject As String = "Re: Payment Receipt Notification"

			' Only the bare file name is passed. The PDF itself was written into
			' ReturnUserDataPath above.
			Dim EmailBox As New EMail(sEMail.ToString, sEMail2.ToString, sEMail3.ToString, sMessageBody, "PAYREC.PDF", sSubject.ToString)
			EmailBox.ShowDialog()
			EmailBox.Dispose()

			Me.Refresh()

			Cursor.Current = Cursors.Default

			btnPreview.Enabled = True
			BtnExit.Enabled = True
			btnEMail.Enabled = True
			btnPrint.Enabled = True


			sMessageBody = Nothing
			sEMail2 = Nothing
			sEMail3 = Nothing
			sSubject = Nothing
			sEMail = Nothing
			sCustId = Nothing
		End If
	End Sub

End Class
