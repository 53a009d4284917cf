Public Class FrmCEFile
    Private nCollNum As Long
    Private nLetter As Integer
    Private cCust As String = ""
    Private nOutStanding As Double
    Private dLetter As Date = Now.Date

    ''' <summary>
    ''' The 1st, 2nd or 3rd (nL) collection letter of the COLLET record nColl: its text, offered for
    ''' editing, goes out on the letterhead with the customer's address and open invoices, dated
    ''' with that letter's date of the record (today when it has none).
    ''' </summary>
    Public Sub New(ByVal nColl As Long, ByVal nL As Integer)
        InitializeComponent()
        nCollNum = nColl
        nLetter = nL
    End Sub

    Private Sub FrmCEFile_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim aName() As String = {"First", "Second", "Third"}
        ToolTip.SetToolTip(txtLetter, "Text of the Letter - change it as needed before printing")
        ToolTip.SetToolTip(btnPreview, "Preview Collection Letter")
        ToolTip.SetToolTip(btnPrint, "Print Collection Letter directly to Printer")
        ToolTip.SetToolTip(btnExit, "Close and Exit Collection Letter")
        If nLetter < 1 Or nLetter > 3 Or Not SysVar.TColletTable.Find("COLLNUM:" & nCollNum, "COLLET_COLLNUM", False, False) Then
            MsgBox("Collection Letter Record NOT on File.", MsgBoxStyle.Critical, Text)
            btnPreview.Enabled = False : btnPrint.Enabled = False
            Exit Sub
        End If
        Text = aName(nLetter - 1) & " Collection Letter"
        cCust = DBFOpen.GetStrData(SysVar.TColletTable, "Cust_Id").ToString.Trim
        nOutStanding = DBFOpen.GetDoubleData(SysVar.TColletTable, "Outstanding")
        If Not SysVar.TColletTable.Get(aName(nLetter - 1) & "LetterDate").IsNull Then dLetter = DBFOpen.GetDateData(SysVar.TColletTable, aName(nLetter - 1) & "LetterDate")
        lblInfo.Text = cCust & "  " & SysFunc.GetCustomerName(cCust) & vbCrLf & "Outstanding: " & Format(nOutStanding, "$###,###,##0.00") & "   Letter Date: " & Format(dLetter, "MMM dd, yyyy")
        Dim cAmt As String = Format(nOutStanding, "$###,###,##0.00")
        Select Case nLetter
            Case 1
                txtLetter.Text = "Our records show an outstanding balance of " & cAmt & " on your account. Perhaps this has been overlooked. " & _
                    "Please send your payment at your earliest convenience. If your payment has already been sent, please disregard this notice."
            Case 2
                txtLetter.Text = "This is our second notice of the outstanding balance of " & cAmt & " on your account. We have not yet received your payment. " & _
                    "Please send your payment now, or call us to discuss your account."
            Case 3
                txtLetter.Text = "FINAL NOTICE. In spite of our earlier notices, the balance of " & cAmt & " on your account remains unpaid. " & _
                    "Unless payment is received within 10 days of the date of this letter, your account will be handed over for collection."
        End Select
    End Sub

    Private Sub FrmCEFile_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ChrW(Keys.Return) And Not ActiveControl Is txtLetter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click, btnPrint.Click
        Dim lPrint As Boolean = (sender Is btnPrint)
        Cursor.Current = Cursors.WaitCursor
        PrintLetter()
        Pdoc.Generate()
        Dim frm As New PreviewNew(Pdoc, If(lPrint, "Print ", "") & Text, lPrint)
        frm.ShowDialog(Me)
        frm.Dispose()
        Pdoc.Clear()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub PrintLetter()
        Dim nRow As Integer = 1
        Dim cLine As String
        Dim RTHead As New C1.C1Preview.RenderTable(Pdoc)
        Dim RTGrid As New C1.C1Preview.RenderTable(Pdoc)
        Pdoc.Clear()
        Pdoc.Style.FontName = "Times New Roman"
        Pdoc.Style.FontSize = 11
        Pdoc.PageLayout.PageSettings.LeftMargin = "1in"
        Pdoc.PageLayout.PageSettings.RightMargin = "1in"
        SysVar.TSysValueTable.First()
        Pdoc.PageLayout.PageHeader = RTHead
        RTHead.Style.Borders.Bottom = C1.C1Preview.LineDef.Default
        RTHead.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        RTHead.Cells(0, 0).Style.FontSize = 16
        RTHead.Cells(0, 0).Style.FontBold = True
        cLine = (DBFOpen.GetStrData(SysVar.TSysValueTable, "Addr1").ToString.Trim & "   " & DBFOpen.GetStrData(SysVar.TSysValueTable, "Addr2").ToString.Trim).Trim
        RTHead.Cells(1, 0).Text = (cLine & "   " & SysFunc.CityProv(DBFOpen.GetStrData(SysVar.TSysValueTable, "City").ToString, DBFOpen.GetStrData(SysVar.TSysValueTable, "Province").ToString, DBFOpen.GetStrData(SysVar.TSysValueTable, "PostalCode").ToString)).Trim
        RTHead.Cells(2, 0).Text = "Telephone " & SysFunc.ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TSysValueTable, "Phone").ToString.Trim)
        RTHead.Cols(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        Pdoc.Body.Children.Add(New C1.C1Preview.RenderText(Format(dLetter, "MMMM dd, yyyy") & vbCrLf & vbCrLf))
        cLine = ""
        If SysVar.TCustomerTable.Find("CUST_ID:" & SysFunc.PrepareStr(SysFunc.FillInSpace(cCust, 20)), "CUSTOMER_CUSTID", False, False) Then
            cLine = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim & vbCrLf
            If DBFOpen.GetStrData(SysVar.TCustomerTable, "Contact").ToString.Trim.Length > 0 Then cLine &= "Attn: " & DBFOpen.GetStrData(SysVar.TCustomerTable, "Contact").ToString.Trim & vbCrLf
            cLine &= DBFOpen.GetStrData(SysVar.TCustomerTable, "Addr1").ToString.Trim & vbCrLf
            If DBFOpen.GetStrData(SysVar.TCustomerTable, "Addr2").ToString.Trim.Length > 0 Then cLine &= DBFOpen.GetStrData(SysVar.TCustomerTable, "Addr2").ToString.Trim & vbCrLf
            cLine &= SysFunc.CityProv(DBFOpen.GetStrData(SysVar.TCustomerTable, "City").ToString, DBFOpen.GetStrData(SysVar.TCustomerTable, "Province").ToString, DBFOpen.GetStrData(SysVar.TCustomerTable, "PostalCode").ToString) & vbCrLf
        End If
        Pdoc.Body.Children.Add(New C1.C1Preview.RenderText(cLine & vbCrLf & "Re: Account " & cCust & " - Balance Outstanding " & Format(nOutStanding, "$###,###,##0.00") & vbCrLf & vbCrLf & txtLetter.Text.Trim & vbCrLf & vbCrLf))
        RTGrid.Cells(0, 0).Text = "Invoice #"
        RTGrid.Cells(0, 1).Text = "Invoice Date"
        RTGrid.Cells(0, 2).Text = "Due Date"
        RTGrid.Cells(0, 3).Text = "Total"
        RTGrid.Cells(0, 4).Text = "Outstanding"
        RTGrid.Rows(0).Style.FontBold = True
        For Each r As DataRow In EditTable.SqlTable("SELECT INVOICE, INVDATE, DUEDATE, TOTAL, OUTSTAND FROM INVOICE WHERE CUST_ID = @P AND OUTSTAND > 0 AND VOID = 0 AND INVSTAT = 'CLOSED' ORDER BY INVDATE, INVOICE", "@P", SysFunc.FillInSpace(cCust, 20)).Rows
            RTGrid.Cells(nRow, 0).Text = r(0).ToString
            If Not IsDBNull(r(1)) Then RTGrid.Cells(nRow, 1).Text = Format(r(1), "MMM dd, yyyy")
            If Not IsDBNull(r(2)) Then RTGrid.Cells(nRow, 2).Text = Format(r(2), "MMM dd, yyyy")
            RTGrid.Cells(nRow, 3).Text = Format(r(3), "###,###,##0.00")
            RTGrid.Cells(nRow, 4).Text = Format(r(4), "###,###,##0.00")
            nRow = nRow + 1
        Next
        RTGrid.Cols(3).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        RTGrid.Cols(4).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        RTGrid.Style.GridLines.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        If nRow > 1 Then Pdoc.Body.Children.Add(RTGrid)
        Pdoc.Body.Children.Add(New C1.C1Preview.RenderText(vbCrLf & vbCrLf & "Yours truly," & vbCrLf & vbCrLf & vbCrLf & DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim))
    End Sub
End Class
