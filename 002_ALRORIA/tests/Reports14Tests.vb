Imports C1.C1Preview

''' <summary>
''' The invoice, receivables, tax and hours reports (Reports menu), each previewed from its menu item
''' on the sample data with invoices, and a bad debt made through the invoice screen.
''' </summary>
Public Class Reports14Tests

    ''' <summary>Text of the report body: the cells of its tables and its text blocks.</summary>
    Private Shared Function DocText(ByVal o As Object) As String
        Dim sb As New Text.StringBuilder
        If TypeOf o Is C1PrintDocument Then
            Dim items = o.Body.Children.GetType().GetField("Items", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(o.Body.Children)
            For Each c In items
                sb.Append(DocText(c))
            Next
            ' Blocks rendered one by one (StartDoc/RenderBlock), with their page headers.
            For Each b In o.GetType().GetField("_blocks", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(o)
                sb.Append(DocText(b.Item2.PageHeader)).Append(DocText(b.Item1))
            Next
        ElseIf TypeOf o Is RenderTable Then
            Dim t As RenderTable = o
            For r As Integer = 0 To t.Rows.Count - 1
                For c As Integer = 0 To t.Cols.Count - 1
                    sb.Append(t.Cells(r, c).Text).Append(" ")
                    If t.Cells(r, c).RenderObject IsNot Nothing Then sb.Append(DocText(t.Cells(r, c).RenderObject))
                Next
                sb.AppendLine()
            Next
        ElseIf TypeOf o Is RenderText Then
            sb.AppendLine(CType(o, RenderText).Text)
        End If
        Return sb.ToString
    End Function

    Private Shared Sub Click(ByVal f As Control, ByVal cName As String)
        CType(f.Controls.Find(cName, True)(0), Button).PerformClick()
    End Sub

    ''' <summary>
    ''' Makes invoices on the invoice screen (one a line: customer code, name, labour code, what follows): header
    ''' and 2 hours of labour each; then for each letter: H a technician's hours, C closed, B marked a bad debt.
    ''' </summary>
    Private Shared Sub MakeInvoices(ByVal m As FrmMain, ByVal ParamArray aInv()() As String)
        Ui.AnswerBox("No")
        Ui.Answer(Of FrmInv)(Sub(f)
                                 For Each a() As String In aInv
                                     Dim cCust As String = a(0), cCompany As String = a(1), cLab As String = a(2)
                                     Ui.Answer(Of InvHead)(Sub(h)
                                                               h.txtCust_Id.Text = cCust
                                                               h.txtCompany.Text = cCompany
                                                               h.btnSave.PerformClick()
                                                           End Sub)
                                     f.mnuInvNew.PerformClick()
                                     Ui.Answer(Of InvLab)(Sub(l)
                                                              l.txtCode.Text = cLab
                                                              l.C1NQty.Value = 2
                                                              l.btnAdd.PerformClick()
                                                              l.btnExit.PerformClick()
                                                          End Sub)
                                     f.mnuInvLabour.PerformClick()
                                     For Each cDo As Char In a(3)
                                         Select Case cDo
                                             Case "H"c
                                                 Ui.Answer(Of DocHours)(Sub(d)
                                                                            Ui.Answer(Of EditTable)(Sub(ed)
                                                                                                        ed.Controls.Find("ctlEMPID", True)(0).Text = "MECH1"
                                                                                                        CType(ed.Controls.Find("ctlHOURDATE", True)(0), DateTimePicker).Checked = True
                                                                                                        ed.Controls.Find("ctlTOTAL", True)(0).Text = "76.00"
                                                                                                        ed.btnSave.PerformClick()
                                                                                                    End Sub)
                                                                            d.btnAdd.PerformClick()
                                                                            d.BtnExit.PerformClick()
                                                                        End Sub)
                                                 f.mnuInvHours.PerformClick()
                                             Case "C"c
                                                 Ui.AnswerBox("Yes")
                                                 f.mnuInvStatusCloseDisplayedInvoice.PerformClick()
                                             Case "B"c
                                                 Ui.Answer(Of BadDebt)(Sub(b) b.btnSave.PerformClick())
                                                 f.mnuInvStatusMarkRemoveInvoiseDisplayedAsBadDebt.PerformClick()
                                         End Select
                                     Next
                                 Next
                                 f.mnuInvExit.PerformClick()
                             End Sub)
        m.mnuInvoicing.PerformClick()
    End Sub

    ''' <summary>
    ''' Previews the report of a Reports menu item, pressing cBoxes (captions, comma separated) on the message
    ''' boxes its form asks before the preview ("-": the form previews as it opens); returns the body text
    ''' and the document's pages.
    ''' </summary>
    Private Shared Function Preview(ByVal m As FrmMain, ByVal cMenu As String, ByRef nPages As Integer, ByVal cBoxes As String) As String
        Dim cText As String = Nothing
        Dim nP As Integer = 0
        Dim look As Action = Sub() Ui.Answer(Of PreviewNew)(Sub(p)
                                                                nP = p.C1PInv.Document.PageCount
                                                                cText = DocText(p.C1PInv.Document)
                                                                p.btnExit.PerformClick()
                                                            End Sub)
        If cBoxes = "-" Then
            look()
        Else
            Ui.Answer(Function(f) f.Controls.Find("btnPreview", True).Length > 0,
                      Sub(f)
                          For Each cBox As String In cBoxes.Split({","c}, StringSplitOptions.RemoveEmptyEntries)
                              Ui.AnswerBox(cBox)
                          Next
                          look()
                          Click(f, "btnPreview")
                          Click(f, "btnExit")
                      End Sub)
        End If
        CType(m.GetType().GetProperty(cMenu, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).GetValue(m), ToolStripItem).PerformClick()
        nPages = nP
        Return cText
    End Function

    <Theory>
    <InlineData("mnuReportsStatements", "ACME", "Yes")>
    <InlineData("mnuReportsInvListClosed", "ACME", "")>
    <InlineData("mnuReportsInvListClosedInvNum", "$266.40", "")>
    <InlineData("mnuReportsInvoiceListOpen", "BAKER", "")>
    <InlineData("mnuReportsInvoiceListDueDate", "ACME", "")>
    <InlineData("mnuReportsInvoiceListByCustomerUnit", "ACME", "")>
    <InlineData("mnuReportsInvoiceListByGLCode", "ACME", "")>
    <InlineData("mnuReportsAgedAr", "ACME", "")>
    <InlineData("mnuReportsOutStandingbyCust", "ACME", "-")>
    <InlineData("mnuReportsSalesSummary", "$577.20", "")>
    <InlineData("mnuReportsOutInvoicebyCust", "ACME", "")>
    <InlineData("mnuReportsCashCustomerSalesOutstanding", "WALK IN JOE", "")>
    <InlineData("mnuReportsBadDebtListbyCust", "WALK IN JOE", "")>
    <InlineData("mnuReportsHoursList", "TAYLOR", "")>
    <InlineData("mnuReportsHoursCost", "$76.00", "")>
    <InlineData("mnuReportsSubLetJobs", "", "")>
    <InlineData("mnuReportsInvoiceCostProfit", "ACME", "")>
    <InlineData("mnuReportsSalesSummaryTaxes", "$421.75", "")>
    <InlineData("mnuReportsInvLabCode", "SHOP LABOUR PER HOUR", "")>
    Public Sub ReportPreviewsTheInvoices(ByVal cMenu As String, ByVal cExpect As String, ByVal cBoxes As String)
        Dim cText As String = Nothing, nPages As Integer
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   MakeInvoices(m, {"ACME", "ACME HAULING LTD", "SHOP", "HC"}, {"BAKER", "BAKER FARMS", "DIAG", ""},
                                {"", "WALK IN JOE", "OIL", "CB"})
                   cText = Preview(m, cMenu, nPages, cBoxes)
                   Ui.ExitProgram(m)
               End Sub)
        Assert.True(nPages >= 1)
        Assert.Contains(cExpect, cText)
    End Sub
End Class
