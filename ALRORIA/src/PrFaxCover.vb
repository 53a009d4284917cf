''' <summary>
''' Fax cover sheet: the letterhead with a FAX block (to, fax number, from, date, pages, subject) above
''' the message.
''' </summary>
Public Class PrFaxCover

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub PrFaxCover_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(txtTo, "Enter the name of the person or company the fax goes to")
        ToolTip.SetToolTip(txtFaxNo, "Enter the fax number the fax goes to")
        ToolTip.SetToolTip(txtFrom, "Enter the name of the sender")
        ToolTip.SetToolTip(txtPages, "Enter the number of pages, including this cover sheet")
        ToolTip.SetToolTip(txtRe, "Enter the subject of the fax")
        ' The sender defaults to SysVar.iUserName and the page count to 1; both can be edited.
        txtFrom.Text = SysVar.iUserName
        txtPages.Text = "1"
    End Sub

    Protected Overrides Sub PrintLHead()
        Dim tbl As New C1.C1Preview.RenderTable(Pdoc)
        ' Labels and values alternate: pair i is cItems(i*2) and cItems(i*2+1), and the six pairs
        ' fill rows 1 to 6 under the FAX title in row 0.
        Dim cItems() As String = {"To:", txtTo.Text.Trim, "Fax #:", txtFaxNo.Text.Trim, "From:", txtFrom.Text.Trim, _
                                  "Date:", Format(Now.Date, "MMM dd, yyyy"), "Pages:", txtPages.Text.Trim, "Re:", txtRe.Text.Trim}
        Dim i As Integer

        tbl.Cells(0, 0).SpanCols = 2
        tbl.Cells(0, 0).Text = "FAX"
        tbl.Cells(0, 0).Style.FontSize = 24
        tbl.Cells(0, 0).Style.FontBold = True
        ' The label column is 1 wide, leaving the rest of the width for the values.
        tbl.Cols(0).Width = 1
        For i = 0 To 5
            tbl.Cells(i + 1, 0).Text = cItems(i * 2)
            tbl.Cells(i + 1, 0).Style.FontBold = True
            tbl.Cells(i + 1, 1).Text = cItems(i * 2 + 1)
        Next
        tbl.CellStyle.FontSize = 12
        tbl.CellStyle.Padding.All = "1mm"
        tbl.Style.Spacing.Bottom = "5mm"
        tbl.Style.Borders.Bottom = C1.C1Preview.LineDef.Default
        Pdoc.Body.Children.Add(tbl)
        ' The FAX block is added before the base PrintLHead runs, so whatever that adds to the
        ' body follows it.
        MyBase.PrintLHead()
    End Sub
End Class
