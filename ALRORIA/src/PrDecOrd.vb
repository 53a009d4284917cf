' Builds a landscape decal list for one order number and shows it in a modal preview window as
' soon as the form loads. The constructor stores the trimmed order number. Load clears Pdoc, has
' PrintDecList fill in the page header and the body grid, generates the document, shows it in
' PreviewNew, then clears Pdoc again. PrintDecList reads the purchase date from the purchase table
' and walks the inventory table's order-number index while the rows match. FormClosing disposes
' Pdoc, so each instance of the form can build its report only once.
Imports C1.C1Preview
Imports C1.C1Preview.RenderObjects


Public Class PrDecOrd

    ''' <summary>
    ''' Holds the order number trimmed by the constructor; PrintDecList replaces it with the
    ''' FillInSpace result, which then serves as the search key for both tables.
    ''' </summary>
    Private cOrderNum As String

    Sub New(ByVal cOrd As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Calling ToString on a Nothing argument raises NullReferenceException here, before any
        ' report work starts.
        cOrderNum = cOrd.ToString.Trim()

    End Sub
    Private Sub PrDecOrd_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        cOrderNum = Nothing
        ' Pdoc is disposed here, and both Load and PrintDecList depend on it.
        Pdoc.Dispose()
        GC.Collect()

    End Sub

    Private Sub PrDecOrd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Clearing first means content from an earlier build is not carried into this one.
        Pdoc.Clear()

        Call PrintDecList()

        ' Generate must run after PrintDecList has added the header and body, and before the
        ' preview shows Pdoc.
        Pdoc.Generate()

        Dim pForm As PreviewNew
        pForm = New PreviewNew(Pdoc, "Print Decal List by Order Number", False)
        ' ShowDialog blocks until the user closes the preview, so the lines below run only
        ' afterwards.
        pForm.ShowDialog(Me)
        pForm.Dispose()

        Pdoc.Clear()
        ' If this form itself was shown with ShowDialog, setting DialogResult closes it and
        ' returns OK to the caller.
        Me.DialogResult = Windows.Forms.DialogResult.OK

    End Sub
    Private Sub PrintDecList()

        Dim nRow As Integer = 0
        Dim nRowCounter As Integer = 0
        Dim cOrdNum As String = ""

        ' r becomes the page header on every page; rTab is the body grid of decal rows.
        Dim r As New RenderTable(Pdoc)
        Dim rTab As New RenderTable(Pdoc)

        Pdoc.PageLayout.PageSettings.Landscape = True
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"

        Pdoc.Style.FontName = "Times New Roman"

        ' Moves to the first system record so the Company value is read from it.
        SysVar.TSysValueTable.First()
        Pdoc.PageLayout.PageHeader = r

        r.Cols(0).SizingMode = TableSizingModeEnum.Auto
        r.Cols(1).SizingMode = TableSizingModeEnum.Auto
        r.Cols(2).SizingMode = TableSizingModeEnum.Auto
        r.Style.Spacing.Bottom = "2mm"

        r.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Near
        r.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
        r.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Far

        r.Cells(0, 0).SpanCols = 3
        r.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        r.Cells(0, 0).Text = GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim()
        r.Cells(0, 0).Style.FontSize = 12
        r.Cells(0, 0).Style.FontBold = True
        r.Cells(0, 0).Style.FontUnderline = True

        r.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        r.Cells(1, 0).Style.FontSize = 10
        r.Cells(1, 0).Style.FontBold = True


        ' cOrdNum keeps a trimmed copy of the number for the heading, while the FillInSpace result
        ' is used in the lookups below.
        cOrderNum = FillInSpace(cOrderNum.ToString(), 20)
        cOrdNum = ""


        cOrdNum = cOrderNum.ToString.Trim()

        ' If no purchase record matches, or its PurchDate is null, the heading shows only the
        ' order number.
        If (SysVar.TDecPurchTable.Find("ORDERNUM:" & PrepareStr(cOrderNum.ToString()), "DECPURCH_ORDERNUM", False, False)) Then

            If Not SysVar.TDecPurchTable.Get("PurchDate").IsNull Then

                cOrdNum = cOrdNum.ToString & "  Puchase Date: " & Format(SysVar.TDecPurchTable.Get("PurchDate").Value, "MMM dd, yyyy")

            End If

        End If

        r.Cells(1, 1).Text = "DECAL LIST BY ORDER NUMBER: " & cOrdNum.ToString.Trim()
        r.Cells(1, 1).Style.FontSize = 10
        r.Cells(1, 1).Style.FontBold = True

        ' C1 replaces [PageNo] and [PageCount] when the document is generated.
        r.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        r.Cells(1, 2).Style.FontSize = 10
        r.Cells(1, 2).Style.FontBold = True

        ' ----------------------------------------------------
        nRow = 0

        ' Marks row 0 as a header row that repeats at the top of each page.
        rTab.RowGroups(0, 1).PageHeader = True
        rTab.Cells(0, 0).Text = "DECAL #"
        rTab.Cells(0, 1).Text = "INS. DATE"
        rTab.Cells(0, 2).Text = "EXPIRY DATE"
        rTab.Cells(0, 3).Text = "REGISTRATION #"
        rTab.Cells(0, 4).Text = "PLATE #"
        rTab.Cells(0, 5).Text = "OWNER"
        rTab.Cells(0, 6).Text = "VIN"
        rTab.Cells(0, 7).Text = "CONFIRM. #"

        rTab.Cols(0).Width = 1
        rTab.Cols(1).Width = 1
        rTab.Cols(2).Width = 1
        rTab.Cols(3).Width = 1.4
        rTab.Cols(4).Width = 0.9
        rTab.Cols(5).Width = 2.2
        rTab.Cols(6).Width = 1.5
        rTab.Cols(7).Width = 1.3

        With rTab.Rows(0)
            .Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
            .Style.TextAlignVert = AlignVertEnum.Center
            .Style.TextAlignHorz = AlignHorzEnum.Center
            .Style.BackColor = Color.FromArgb(225, 225, 225)
        End With

        nRow = 1

        SysVar.TDecInvTable.ActiveIndex = "DECINV_ORDERNUM"
        ' The return value is ignored. If nothing matches, the loop condition fails at once, and
        ' the table still gets a blank row and "TOTAL: 0".
        SysVar.TDecInvTable.Find("ORDERNUM:" & PrepareStr(cOrderNum.ToString()), "DECINV_ORDERNUM", True, False)

        ' Stops at the first row whose trimmed OrderNum differs, which relies on the
        ' DECINV_ORDERNUM index keeping an order's rows together.
        Do While Not SysVar.TDecInvTable.EndOfTable And GetStrData(SysVar.TDecInvTable, "OrderNum").ToString.Trim() = cOrderNum.ToString.Trim()

            rTab.Cells(nRow, 0).Text = GetStrData(SysVar.TDecInvTable, "Decal").ToString.Trim()
            ' A null date shows as a single space rather than a formatted value.
            If SysVar.TDecInvTable.Get("InsDate").IsNull Then
                rTab.Cells(nRow, 1).Text = " "
            Else
                rTab.Cells(nRow, 1).Text = Format(SysVar.TDecInvTable.Get("InsDate").Value, "MMM dd, yyyy")
            End If
            If SysVar.TDecInvTable.Get("MVDate").IsNull Then
                rTab.Cells(nRow, 2).Text = " "
            Else
                rTab.Cells(nRow, 2).Text = Format(SysVar.TDecInvTable.Get("MvDate").Value, "MMM dd, yyyy")
            End If
            rTab.Cells(nRow, 3).Text = GetStrData(SysVar.TDecInvTable, "RegNo").ToString.Trim()
            rTab.Cells(nRow, 4).Text = GetStrData(SysVar.TDecInvTable, "PlateNo").ToString.Trim()
            rTab.Cells(nRow, 5).Text = GetCustomerName(GetStrData(SysVar.TDecInvTable, "Cust_Id").ToString()).ToString.Trim()
            rTab.Cells(nRow, 6).Text = GetStrData(SysVar.TDecInvTable, "Veh_Id").ToString.Trim()
            rTab.Cells(nRow, 7).Text = GetStrData(SysVar.TDecInvTable, "Confirmation").ToString.Trim()

            rTab.Rows(nRow).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Regular)

            nRow = nRow + 1
            nRowCounter = nRowCounter + 1
            SysVar.TDecInvTable.Next()

        Loop

        ' For example, with three matching rows the data fills rows 1 to 3, so nRow is 4. Row 4
        ' becomes a blank separator spanning all eight columns, and row 5 holds "TOTAL: 3".
        rTab.Cells(nRow, 0).SpanCols = 8

        nRow = nRow + 1
        rTab.Cells(nRow, 0).SpanCols = 2
        rTab.Cells(nRow, 0).Text = "TOTAL: " & nRowCounter
        rTab.Rows(nRow).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)

        nRow = nRow + 1

        ' The table-wide font, padding and lines are applied after the cells are filled, and they
        ' cover every row, including the total row.
        rTab.CellStyle.FontSize = 9
        rTab.CellStyle.Padding.All = "1mm"
        rTab.Style.Borders.All = New LineDef("1pt", Color.Black)
        rTab.Style.GridLines.All = New LineDef("1pt", Color.Black)
        rTab.Style.GridLines.Horz = New LineDef("1pt", Color.Black)
        rTab.Style.GridLines.Vert = New LineDef("1pt", Color.Black)

        ' Only rTab goes into the body, because r is already attached as the page header.
        Pdoc.Body.Children.Add(rTab)

        rTab = Nothing
        r = Nothing
        nRow = 0
        cOrdNum = Nothing
        nRowCounter = Nothing

    End Sub

End Class
