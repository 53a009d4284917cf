''' <summary>
''' Builds and shows the notes of one employee as a printable document. The constructor stores the
''' trimmed employee id. Each Preview or Print click runs PrintNotes to fill Pdoc, generates it,
''' shows it modally in PreviewNew and then clears Pdoc, so every run starts from an empty body.
''' PrintNotes puts the company name, the id with the employee's name, today's date and page
''' numbering in the page header. It then lists that employee's EMPNOTE rows, by note date and then
''' note id, in a two-column date and note grid. The two buttons differ only in the caption and the
''' print flag given to PreviewNew.
''' </summary>
Public Class PrEmpNotes
    Private cEmpId As String

    ''' <summary>Prints or previews the notes (EMPNOTE) of employee cEmp.</summary>
    Public Sub New(ByVal cEmp As String)
        InitializeComponent()
        ' The trimmed id is shown in the page header and is also bound to @P, so EMPNOTE rows
        ' match on it.
        cEmpId = cEmp.ToString.Trim
    End Sub

    Private Sub PrEmpNotes_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ToolTip.SetToolTip(btnExit, "Close and Exit Print Employee Notes")
        ToolTip.SetToolTip(btnPrint, "Print Employee Notes directly to Printer")
        ToolTip.SetToolTip(btnPreview, "Preview Employee Notes")
    End Sub

    Private Sub PrEmpNotes_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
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
        PrintNotes()
        Pdoc.Generate()
        Dim frm As New PreviewNew(Pdoc, If(lPrint, "Print ", "") & "Employee Notes", lPrint)
        frm.ShowDialog(Me)
        frm.Dispose()
        Pdoc.Clear()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub PrintNotes()
        ' Row 0 holds the headings, so notes start at row 1.
        Dim nRow As Integer = 1
        Dim RTVert As New C1.C1Preview.RenderTable(Pdoc)
        Dim RTGrid As New C1.C1Preview.RenderTable(Pdoc)
        Pdoc.Style.FontName = "Times New Roman"
        SysVar.TSysValueTable.First()
        Pdoc.PageLayout.PageHeader = RTVert
        RTVert.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        RTVert.Cells(0, 0).Style.FontBold = True
        RTVert.Cells(1, 0).Text = "EMPLOYEE NOTES: " & cEmpId & "  " & SysFunc.GetEmployeeName(cEmpId)
        RTVert.Cells(1, 1).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        RTVert.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        RTGrid.Cells(0, 0).Text = "Date"
        RTGrid.Cells(0, 1).Text = "Note"
        RTGrid.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        RTGrid.Cols(0).Width = 1.2
        RTGrid.Cols(1).Width = 6.5
        For Each r As DataRow In EditTable.SqlTable("SELECT NOTEDATE, NOTES FROM EMPNOTE WHERE STAFFID = @P ORDER BY NOTEDATE, EMPNOTEID", "@P", cEmpId).Rows
            ' A note with no date still prints, with its date cell left blank.
            If Not IsDBNull(r(0)) Then RTGrid.Cells(nRow, 0).Text = Format(r(0), "MMM dd, yyyy")
            RTGrid.Cells(nRow, 1).Text = r(1).ToString.Trim
            nRow = nRow + 1
        Next
        RTGrid.Style.GridLines.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        Pdoc.Body.Children.Add(RTGrid)
    End Sub
End Class
