''' <summary>
''' Print and preview of one estimate: shop, customer and vehicle, labour and part lines, totals.
''' </summary>
Public Class PrEst
    ''' <summary>
    ''' Number of the estimate printed; it keys the estimate, labour and parts lookups.
    ''' </summary>
    Private nEstNum As Long

    Public Sub New(ByVal estNum As Long)
        InitializeComponent()
        nEstNum = estNum
    End Sub

    Private Sub PrEst_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Str leaves a leading space before a positive number, which Trim removes.
        lblEst.Text = "Estimate Number: " & Str(nEstNum).Trim
        ToolTip.SetToolTip(btnPrint, "Print Estimate directly to Printer")
        ToolTip.SetToolTip(btnPreview, "Preview Estimate")
        ToolTip.SetToolTip(BtnExit, "Close and Exit Print Estimate Screen")
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub PrEst_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Pdoc.Dispose()
    End Sub

    Private Sub BtnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        ' Setting DialogResult closes the form when it is shown modally.
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPreview.Click, btnPrint.Click
        ' Find positions TEstimateTable on the estimate, and MakeDoc reads every header and total
        ' field from that current row, so this lookup must succeed first.
        If Not SysVar.TEstimateTable.Find("ESTNUM:" & nEstNum, "ESTIMATE_ESTNUM", False, False) Then
            MsgBox("Estimate Number Not on file.", MsgBoxStyle.Critical, "Print Estimate")
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor
        MakeDoc()
        Pdoc.Generate()
        Dim prevDlg As New PreviewNew(Pdoc, "Print Estimate", sender Is btnPrint)
        prevDlg.ShowDialog(Me)
        prevDlg.Dispose()
        ' The body is appended to on each run, so it is cleared for the next one.
        Pdoc.Clear()
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Every body table gets the same 3 mm gap above and 1 mm cell padding.
    ''' </summary>
    Private Function NewTable() As C1.C1Preview.RenderTable
        Dim r As New C1.C1Preview.RenderTable(Pdoc)
        r.Style.Spacing.Top = "3mm"
        r.CellStyle.Padding.All = "1mm"
        Return r
    End Function

    ''' <summary>
    ''' Body tables are added in print order: shop heading, customer and vehicle, labour lines, part
    ''' lines, totals, then remarks when present; the footer repeats on every page.
    ''' </summary>
    Private Sub MakeDoc()
        Dim t As VistaDB.DDA.IVistaDBTable = SysVar.TEstimateTable
        SysVar.TSysValueTable.First()
        Pdoc.Style.FontName = "Times New Roman"
        Pdoc.Style.FontSize = 10
        Dim rHead As C1.C1Preview.RenderTable = NewTable()
        rHead.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        rHead.Cells(0, 0).Style.FontSize = 16
        rHead.Cells(0, 0).Style.FontBold = True
        rHead.Cells(0, 1).Text = "ESTIMATE " & Str(nEstNum).Trim
        rHead.Cells(0, 1).Style.FontSize = 14
        rHead.Cells(0, 1).Style.FontBold = True
        rHead.Cells(0, 1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        ' A null estimate date leaves the cell under the estimate number blank.
        rHead.Cells(1, 1).Text = IIf(t.Get("EstDate").IsNull, "", Format(t.Get("EstDate").Value, "MMM dd, yyyy"))
        rHead.Cells(1, 1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        Pdoc.Body.Children.Add(rHead)

        Dim rInfo As C1.C1Preview.RenderTable = NewTable()
        rInfo.Style.GridLines.All = C1.C1Preview.LineDef.Default
        rInfo.Rows(0).Style.BackColor = Drawing.Color.LightGray
        rInfo.Rows(0).Style.FontBold = True
        rInfo.Cells(0, 0).Text = "CUSTOMER INFORMATION"
        rInfo.Cells(0, 1).Text = "VEHICLE INFORMATION"
        ' The address stacks company, Addr1, Addr2 only when it is not blank, the city line and
        ' the telephone; a Customer line goes on top only when the estimate has a customer code.
        Dim cAddr As String = DBFOpen.GetStrData(t, "Company").ToString.Trim & vbCrLf & DBFOpen.GetStrData(t, "Addr1").ToString.Trim
        If DBFOpen.GetStrData(t, "Addr2").ToString.Trim.Length > 0 Then cAddr = cAddr & vbCrLf & DBFOpen.GetStrData(t, "Addr2").ToString.Trim
        cAddr = cAddr & vbCrLf & SysFunc.CityProv(DBFOpen.GetStrData(t, "City").ToString.Trim, DBFOpen.GetStrData(t, "Province").ToString.Trim, DBFOpen.GetStrData(t, "PostalCode").ToString.Trim)
        cAddr = cAddr & vbCrLf & "Telephone: " & SysFunc.ReturnPhoneFormat(DBFOpen.GetStrData(t, "Phone").ToString)
        If DBFOpen.GetStrData(t, "Cust_Id").ToString.Trim.Length > 0 Then cAddr = "Customer: " & DBFOpen.GetStrData(t, "Cust_Id").ToString.Trim & vbCrLf & cAddr
        rInfo.Cells(1, 0).Text = cAddr
        ' Year is read as an integer and mileage as a double, so both print as plain numbers after
        ' their labels.
        rInfo.Cells(1, 1).Text = "Year/Make/Model: " & DBFOpen.GetInt32Data(t, "Year") & " " & DBFOpen.GetStrData(t, "Make").ToString.Trim & " " & DBFOpen.GetStrData(t, "Model").ToString.Trim & vbCrLf &
            "VIN: " & DBFOpen.GetStrData(t, "Veh_Id").ToString.Trim & vbCrLf & "Unit #: " & DBFOpen.GetStrData(t, "UnitNo").ToString.Trim &
            "   Plate #: " & DBFOpen.GetStrData(t, "PlateNo").ToString.Trim & vbCrLf & "Mileage: " & DBFOpen.GetDoubleData(t, "Mileage") & " " & DBFOpen.GetStrData(t, "KmMp").ToString.Trim &
            vbCrLf & "P.O. #: " & DBFOpen.GetStrData(t, "PoNum").ToString.Trim & "   Claim #: " & DBFOpen.GetStrData(t, "ClaimNo").ToString.Trim
        Pdoc.Body.Children.Add(rInfo)

        ' The US setting picks the LABOR spelling for the labour table heading and the totals
        ' label.
        Dim cLab As String = IIf(SysFunc.RetIsItUS(), "LABOR", "LABOUR")
        AddLines(SysVar.TEstLabTable, "ESTLAB_ESTNUM", "LabNo", "Hours", cLab)
        AddLines(SysVar.TEstPartTable, "ESTPART_ESTNUM", "PartNo", "Qty", "PARTS")

        Dim rTot As C1.C1Preview.RenderTable = NewTable()
        rTot.Cols(1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        Dim nRow As Integer = 0
        ' Each entry is label:column, split on the last colon so a tax label holding a colon still
        ' works; LABOUR becomes the label Labour read from column Labour, and Sub Total:SubTot
        ' gives the label Sub Total read from column SubTot.
        For Each cPair As String In New String() {"Parts:Parts", cLab.Substring(0, 1) & cLab.Substring(1).ToLower & ":Labour", "Shop Supplies:Supplies", "Sub Total:SubTot",
                SysFunc.GetTaxText("GST", Now.Date).ToString.Trim & ":Gst", SysVar.iPstText.ToString.Trim & ":Pst", SysVar.iOtherTax1Text.ToString.Trim & ":OtherTax1", SysVar.iOtherTax2Text.ToString.Trim & ":OtherTax2", "TOTAL:Total"}
            Dim cCol As String = cPair.Substring(cPair.LastIndexOf(":") + 1)
            ' Lines with a zero amount are left out, except Sub Total and TOTAL, which always
            ' print; an estimate with no shop supplies shows no Shop Supplies line.
            If DBFOpen.GetDoubleData(t, cCol) <> 0 Or cCol = "Total" Or cCol = "SubTot" Then
                rTot.Cells(nRow, 0).Text = cPair.Substring(0, cPair.LastIndexOf(":")) & ":"
                rTot.Cells(nRow, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
                rTot.Cells(nRow, 1).Text = Format(DBFOpen.GetDoubleData(t, cCol), "$###,###,##0.00")
                nRow = nRow + 1
            End If
        Next
        ' TOTAL is always the last row written, so this bolds it; nRow is at least 2 here.
        rTot.Rows(nRow - 1).Style.FontBold = True
        Pdoc.Body.Children.Add(rTot)
        ' Remarks get their own table only when they are not blank.
        If DBFOpen.GetStrData(t, "Remarks").ToString.Trim.Length > 0 Then
            Dim rRem As C1.C1Preview.RenderTable = NewTable()
            rRem.Cells(0, 0).Text = "Remarks: " & DBFOpen.GetStrData(t, "Remarks").ToString.Trim
            Pdoc.Body.Children.Add(rRem)
        End If

        Dim rFoot As New C1.C1Preview.RenderTable(Pdoc)
        ' Set as the page footer, this table repeats on each page.
        Pdoc.PageLayout.PageFooter = rFoot
        rFoot.Cells(0, 0).Text = "This is an estimate only. Thank you for your business !"
        rFoot.Cells(0, 0).Style.FontItalic = True
        rFoot.Cells(0, 1).Text = "Page: [PageNo] of [PageCount]"
        rFoot.Cells(0, 1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
    End Sub

    ''' <summary>
    ''' Adds a table of the estimate's lines from tLine (labour or parts) when there are any.
    ''' </summary>
    Private Sub AddLines(ByVal tLine As VistaDB.DDA.IVistaDBTable, ByVal cIdx As String, ByVal cCodeCol As String, ByVal cQtyCol As String, ByVal cTitle As String)
        ' The index is made active before Find so the walk below follows it.
        tLine.ActiveIndex = cIdx
        ' When this estimate has no line, that section is left out entirely.
        If Not tLine.Find("ESTNUM:" & nEstNum, cIdx, False, False) Then Exit Sub
        Dim r As C1.C1Preview.RenderTable = NewTable()
        r.Style.GridLines.All = C1.C1Preview.LineDef.Default
        r.Rows(0).Style.BackColor = Drawing.Color.LightGray
        r.Rows(0).Style.FontBold = True
        r.Cells(0, 0).Text = cTitle
        r.Cells(0, 1).Text = "DESCRIPTION"
        ' The quantity heading follows the column: Qty gives QTY, and any other column gives
        ' HOURS.
        r.Cells(0, 2).Text = IIf(cQtyCol = "Qty", "QTY", "HOURS")
        r.Cells(0, 3).Text = "EACH"
        r.Cells(0, 4).Text = "AMOUNT"
        For i As Integer = 2 To 4
            r.Cols(i).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        Next
        Dim nRow As Integer = 1
        ' The walk starts at the first found line and stops at the first row of another estimate
        ' or at the table end, so it relies on the index keeping one estimate's lines together.
        Do While DBFOpen.GetInt64Data(tLine, "EstNum") = nEstNum And Not tLine.EndOfTable
            r.Cells(nRow, 0).Text = DBFOpen.GetStrData(tLine, cCodeCol).ToString.Trim
            r.Cells(nRow, 1).Text = DBFOpen.GetStrData(tLine, "Descript").ToString.Trim
            ' 0.## drops unneeded decimals: 1.5 hours prints 1.5 and 2 prints 2.
            r.Cells(nRow, 2).Text = Format(DBFOpen.GetDoubleData(tLine, cQtyCol), "0.##")
            r.Cells(nRow, 3).Text = Format(DBFOpen.GetDoubleData(tLine, "Each"), "###,##0.00")
            r.Cells(nRow, 4).Text = Format(DBFOpen.GetDoubleData(tLine, "Price"), "###,###,##0.00")
            nRow = nRow + 1
            tLine.Next()
        Loop
        Pdoc.Body.Children.Add(r)
    End Sub
End Class
