' Shows one stored document image from either the truck or the customer document table as a print
' preview. The constructor keeps the document id and a normalized selector. On load, the form
' finds the record, writes its image column to a bitmap file under the user data path, then builds
' and previews the print document. MakeHeader reads back that file and the current record's
' description, so Find must have positioned the table first. Any selector other than TRUCK uses
' the customer table.
Imports System
Imports System.Windows.Forms
Imports VistaDB
Imports VistaDB.DDA
Imports C1.C1Preview
Imports System.IO
Public Class PrDocView
    Dim nDocId As Long
    Dim cWhich As String
    Private Sub PrDocView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The selector was already trimmed and upper-cased in the constructor, so only the exact
        ' word TRUCK selects the truck table.
        If cWhich.ToString.Trim.ToUpper = "TRUCK" Then
            If SysVar.TTrDocTable.Find("DOCID:" & nDocId, "TRDOC_DOCID", False, False) Then
                ' Removes any bitmap left from an earlier view before this record's image is
                ' written to the same path.
                If File.Exists(SysFunc.ReturnUserDataPath.ToString & "DOC.Bmp") Then File.Delete(SysFunc.ReturnUserDataPath.ToString & "DOC.Bmp")
                SysVar.TTrDocTable.GetToFile("DocImage", SysFunc.ReturnUserDataPath.ToString & "DOC.Bmp")
                ViewRepDoc()
            End If
        Else
            If SysVar.TCustDocTable.Find("DOCID:" & nDocId, "CUSTDOC_DOCID", False, False) Then
                If File.Exists(SysFunc.ReturnUserDataPath.ToString & "DOC2.Bmp") Then File.Delete(SysFunc.ReturnUserDataPath.ToString & "DOC2.Bmp")
                SysVar.TCustDocTable.GetToFile("DocImage", SysFunc.ReturnUserDataPath.ToString & "DOC2.Bmp")
                ViewRepDoc()
            End If
        End If
        ' The result is OK whether or not a record was found; when Find fails, nothing is shown.
        Me.DialogResult = DialogResult.OK
    End Sub
    Private Sub ViewRepDoc()
        Cursor.Current = Cursors.WaitCursor
        MakeHeader()
        Pdoc.Generate()
        ' The preview is modal, so the document is cleared only after the user closes it.
        Dim oPriview As New PreviewNew(Pdoc, "Print Document", False)
        oPriview.ShowDialog(Me)
        oPriview.Dispose()
        Pdoc.Clear()
        GC.Collect()
        Cursor.Current = Cursors.Default
    End Sub
    Private Sub MakeHeader()
        Pdoc.Clear()
        Pdoc.AllowNonReflowableDocs = True
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.BottomMargin = ".35in"
        ' A single-column table serves as the page header, holding the description at the top and
        ' the image further down.
        Dim tableQ As New RenderTable(Pdoc)
        Pdoc.PageLayout.PageHeader = tableQ
        tableQ.Style.Borders.Bottom = LineDef.Default
        tableQ.Style.Spacing.Bottom = ".5mm"
        tableQ.Cols(0).SizingMode = TableSizingModeEnum.Auto
        tableQ.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Center
        tableQ.Style.MeasureTrailingSpaces = True
        tableQ.RowGroups(0, 1).Header = TableHeaderEnum.Page
        If cWhich.ToString.Trim.ToUpper = "TRUCK" Then
            tableQ.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TTrDocTable, "DocDesc").ToString.Trim
        Else
            tableQ.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TCustDocTable, "DocDesc").ToString.Trim
        End If

        tableQ.Cells(0, 0).Style.FontSize = 12
        tableQ.Cells(0, 0).Style.FontBold = True
        tableQ.Cells(0, 0).SpanRows = 2
        tableQ.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Left

        Dim cPath As String = SysFunc.ReturnUserDataPath.ToString
        Dim rImage As New RenderImage
        If cWhich.ToString.Trim.ToUpper = "TRUCK" Then
            ' Loading through a memory stream of the file's bytes keeps the image from holding the
            ' bitmap file open, so a later load can delete it.
            rImage.Image = Image.FromStream(New MemoryStream(File.ReadAllBytes(cPath.ToString & "DOC.Bmp")))

        Else
            rImage.Image = Image.FromStream(New MemoryStream(File.ReadAllBytes(cPath.ToString & "DOC2.Bmp")))
        End If
        ' The image is drawn at a fixed 25 by 19 cm, whatever the stored bitmap's own size.
        rImage.Height = "25cm"
        rImage.Width = "19cm"
        tableQ.Cells(4, 0).RenderObject = rImage
        tableQ.Cells(4, 0).SpanRows = 15

        tableQ = Nothing
        rImage = Nothing

    End Sub
    Public Sub New(ByVal nD As Long, ByVal cW As String)
        InitializeComponent()
        nDocId = nD
        ' Normalizing here lets the load and header checks compare against TRUCK directly.
        cWhich = cW.ToString.Trim.ToUpper
    End Sub
End Class
