Imports VistaDB.Provider

''' <summary>
''' A plain list report: one query over the tables, its rows as a table under the company header,
''' previewed or printed through PreviewNew. A report sets the title, the query and the column titles;
''' the query may use @FROM and @TO (the date range) and @CODE (the code box, blank for all).
''' </summary>
Public Class PrBase
    ''' <summary>
    ''' Heading of the form and the report, also the preview caption and the title of every message
    ''' box.
    ''' </summary>
    Protected cTitle As String = ""
    Protected cSql As String = ""
    ''' <summary>
    ''' Column headings; their count sets how many query columns each row prints, taken by position,
    ''' and more than six headings turn the page landscape.
    ''' </summary>
    Protected cHeads() As String = {}
    Protected lDates As Boolean = True
    ' Caption of the code box ("" hides it) and the table and column a code must be on.
    Protected cCodeName As String = ""
    ''' <summary>
    ''' When empty, a typed code is not checked against any table before the report runs.
    ''' </summary>
    Protected cCodeTable As String = ""
    Protected cCodeCol As String = ""

    Private Sub PrBase_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Pdoc.Dispose()
        GC.Collect()
    End Sub

    Private Sub PrBase_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub PrBase_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = cTitle
        ToolTip.SetToolTip(btnExit, "Close and Exit " & cTitle)
        ToolTip.SetToolTip(btnPrint, "Print " & cTitle & " directly to Printer")
        ToolTip.SetToolTip(btnPreview, "Preview " & cTitle)
        ToolTip.SetToolTip(txtCode, "Enter " & cCodeName & ", or leave blank for all")
        ' The date and code boxes show only for a report that uses them; the code caption comes
        ' from cCodeName.
        lblFrom.Visible = lDates : C1DFromDate.Visible = lDates
        lblTo.Visible = lDates : C1DToDate.Visible = lDates
        lblCode.Text = cCodeName & ":"
        lblCode.Visible = cCodeName.Length > 0 : txtCode.Visible = cCodeName.Length > 0
        ' The default range runs from 30 days back to today, 31 days counting both ends.
        C1DFromDate.Value = DateAdd(DateInterval.Day, -30, Now.Date)
        C1DToDate.Value = Now.Date
    End Sub

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPreview.Click, btnPrint.Click
        ' Checks run in order and stop at the first failure: a blank date, then a From date after
        ' the To date (equal dates pass), then a code not on file.
        If lDates AndAlso (C1DFromDate.ValueIsDbNull OrElse C1DToDate.ValueIsDbNull) Then
            MsgBox("Error in Date!", MsgBoxStyle.OkOnly, cTitle)
        ElseIf lDates AndAlso CDate(C1DFromDate.Value).Date > CDate(C1DToDate.Value).Date Then
            MsgBox("Error in Date Range!", MsgBoxStyle.OkOnly, cTitle)
        ElseIf txtCode.Text.Trim.Length > 0 AndAlso cCodeTable.Length > 0 AndAlso _
               Query("SELECT " & cCodeCol & " FROM " & cCodeTable & " WHERE " & cCodeCol & " = @CODE").Rows.Count = 0 Then
            MsgBox(cCodeName & " NOT on file!", MsgBoxStyle.Critical, cTitle)
        Else
            Cursor.Current = Cursors.WaitCursor
            ' The buttons stay disabled while the document is built and shown, so a second click
            ' cannot add to Pdoc mid-run.
            btnPreview.Enabled = False
            btnExit.Enabled = False
            btnPrint.Enabled = False
            MakeReport()
            Pdoc.Generate()
            ' The third argument is True only for the Print button; Print shows the preview
            ' modelessly and Preview shows it as a modal dialog.
            Dim myPreview As New PreviewNew(Pdoc, cTitle, sender Is btnPrint)
            If sender Is btnPrint Then myPreview.Show(Me) Else myPreview.ShowDialog(Me)
            myPreview.Dispose()
            ' MakeReport adds to Pdoc's body, so the body is emptied here before the next run.
            Pdoc.Clear()
            GC.Collect()
            btnPreview.Enabled = True
            btnExit.Enabled = True
            btnPrint.Enabled = True
            Cursor.Current = Cursors.Default
        End If
    End Sub

    ''' <summary>Runs a query with @FROM, @TO and @CODE bound from the boxes.</summary>
    Protected Function Query(ByVal cQuery As String) As DataTable
        Dim ds As New DataSet
        Dim da As New VistaDBDataAdapter()
        Dim cmd As New VistaDBCommand(cQuery, SysVar.TConn)
        ' Only date reports bind @FROM and @TO; the To date goes through a separate formatter from
        ' the From date.
        If lDates Then
            cmd.Parameters.AddWithValue("@FROM", SysFunc.RetDBDateFormat(CDate(C1DFromDate.Value)))
            cmd.Parameters.AddWithValue("@TO", SysFunc.RetDBDateFormatTime(CDate(C1DToDate.Value)))
        End If
        ' @CODE is bound on every call and is blank when the box is empty; the report queries read
        ' a blank code as all codes.
        cmd.Parameters.AddWithValue("@CODE", txtCode.Text.Trim)
        da.SelectCommand = cmd
        da.Fill(ds, "REPORT")
        da.Dispose()
        Return ds.Tables("REPORT")
    End Function

    Private Sub MakeReport()
        Dim colCell As New C1.C1Preview.RenderTable(Pdoc)
        Dim tblCell As New C1.C1Preview.RenderTable(Pdoc)
        Dim dt As DataTable
        Dim nRow, i As Integer

        lblMsg.Visible = True
        lblMsg.Text = "Processing " & cTitle & "..."
        lblMsg.Refresh()
        dt = Query(cSql)

        ' More than six headings print landscape: PrDecIns with nine does, while PrCoreList with
        ' five stays portrait.
        Pdoc.PageLayout.PageSettings.Landscape = cHeads.Length > 6
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"

        SysVar.TSysValueTable.First()
        Pdoc.PageLayout.PageHeader = colCell
        colCell.Style.Spacing.Bottom = "2mm"
        colCell.Cols(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Left
        colCell.Cols(1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        colCell.Cols(2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        ' Row 0 is the company name across all three columns; row 1 holds the date, the title and
        ' the page number at left, centre and right.
        colCell.Cells(0, 0).SpanCols = 3
        colCell.Cells(0, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        colCell.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        colCell.Cells(0, 0).Style.FontSize = 12
        colCell.Cells(0, 0).Style.FontBold = True
        colCell.Cells(0, 0).Style.FontUnderline = True
        colCell.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        colCell.Cells(1, 1).Text = cTitle
        colCell.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        colCell.Rows(1).Style.Font = New Font("TIMES NEW ROMAN", 10, FontStyle.Bold)
        If lDates Then
            colCell.Cells(2, 0).SpanCols = 3
            colCell.Cells(2, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
            colCell.Cells(2, 0).Text = "From: " & Format(C1DFromDate.Value, "MMM dd, yyyy") & "  To: " & Format(C1DToDate.Value, "MMM dd, yyyy")
        End If

        ' Row 0 is the table's page header, so the headings repeat at the top of every page.
        tblCell.RowGroups(0, 1).PageHeader = True
        For i = 0 To cHeads.Length - 1
            tblCell.Cells(0, i).Text = cHeads(i)
        Next
        tblCell.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        tblCell.Rows(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        tblCell.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)

        nRow = 1
        For Each dr As DataRow In dt.Rows
            For i = 0 To cHeads.Length - 1
                ' Values are read by position, so the SELECT must list its columns in heading
                ' order.
                Dim v As Object = dr(i)
                If IsDBNull(v) Then
                    v = ""
                ElseIf TypeOf v Is Date Then
                    v = Format(v, "MMM dd, yyyy")
                ElseIf TypeOf v Is Double Then
                    v = Format(v, "###,###,##0.00")
                    tblCell.Cells(nRow, i).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
                ElseIf TypeOf v Is Boolean Then
                    v = If(CBool(v), "Yes", "No")
                End If
                tblCell.Cells(nRow, i).Text = v.ToString.Trim
            Next
            nRow = nRow + 1
        Next
        ' After the last data row, a single cell across every column gives the row count, e.g.
        ' Records: 0 on an empty result.
        tblCell.Cells(nRow, 0).SpanCols = cHeads.Length
        tblCell.Cells(nRow, 0).Text = "Records: " & dt.Rows.Count
        tblCell.Rows(nRow).Style.FontBold = True

        tblCell.CellStyle.FontSize = 9
        tblCell.CellStyle.Padding.All = "1mm"
        tblCell.Style.Borders.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        tblCell.Style.GridLines.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        Pdoc.Body.Children.Add(tblCell)
        lblMsg.Visible = False
    End Sub
End Class
