Imports System.Reflection

''' <summary>
''' The forms under Mono with the ComponentOne stand-ins and their resources: each form shows, a
''' report's preview has its pages, a grid shows its rows.
''' </summary>
Public Class FormsTests

    ''' <summary>Presses a safe button of each message box and closes any other dialog while it runs.</summary>
    Private Shared Function Dismisser(ByVal lAll As Boolean) As Windows.Forms.Timer
        ' A 50 ms Windows Forms timer ticks on the UI thread, so it keeps running while a modal
        ' dialog holds its own message loop.
        Dim tick As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler tick.Tick, Sub()
                                  ' The last visible modal form in OpenForms is taken as the one
                                  ' on top. With none open, the tick does nothing.
                                  Dim top As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Visible And f.Modal)
                                  If top Is Nothing Then Exit Sub
                                  If top.GetType().Name <> "MessageBoxForm" Then
                                      ' Dialogs other than message boxes are closed only when lAll
                                      ' is set.
                                      If lAll Then top.Close()
                                      Exit Sub
                                  End If
                                  Dim aBtn = top.Controls.OfType(Of Button)().ToList()
                                  ' The captions are tried in this order, so a Yes/No question is
                                  ' answered No and a Retry/Cancel one Cancel. Yes is pressed only
                                  ' when no earlier caption is present.
                                  For Each cCap As String In {"OK", "No", "Cancel", "Yes", "Abort", "Ignore"}
                                      ' The & is removed first, because a mnemonic caption such as
                                      ' "&Yes" would not match otherwise.
                                      Dim b As Button = aBtn.FirstOrDefault(Function(x) x.Text.Replace("&", "") = cCap)
                                      If b IsNot Nothing Then
                                          b.PerformClick()
                                          Exit Sub
                                      End If
                                  Next
                              End Sub
        Return tick
    End Function

    <Fact>
    Public Sub EveryFormShowsWithTheDataOpen()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   ' Only constructors whose parameters are all of these types can be called with
                   ' values built below. Forms that have none are skipped.
                   Dim aSimple() As Type = {GetType(String), GetType(Integer), GetType(Long), GetType(Boolean), GetType(Double), GetType(Date)}
                   Dim aFail As New List(Of String)
                   Dim nShown As Integer = 0
                   Dim tick As Windows.Forms.Timer = Dismisser(True)
                   tick.Start()
                   For Each t As Type In GetType(FrmMain).Assembly.GetTypes().Where(Function(x) GetType(Form).IsAssignableFrom(x) And Not x.IsAbstract And x IsNot GetType(FrmMain)).OrderBy(Function(x) x.Name)
                       Dim ctor As ConstructorInfo = t.GetConstructors(BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance).
                           Where(Function(c) c.GetParameters().All(Function(p) aSimple.Contains(p.ParameterType))).OrderBy(Function(c) c.GetParameters().Length).FirstOrDefault()
                       If ctor Is Nothing Then Continue For
                       ' Strings get "", dates get Today, and the other types get their default
                       ' from Activator: 0 or False.
                       Dim aArg() As Object = ctor.GetParameters().Select(Function(p) If(p.ParameterType Is GetType(String), "", If(p.ParameterType Is GetType(Date), CObj(Today), Activator.CreateInstance(p.ParameterType)))).ToArray()
                       Try
                           Dim f As Form = CType(ctor.Invoke(aArg), Form)
                           f.Show(m)
                           ' DoEvents lets the form's load and paint handlers run before it is
                           ' closed. A failure is recorded rather than thrown, so every form is
                           ' still tried.
                           Application.DoEvents()
                           f.Close()
                           f.Dispose()
                           nShown += 1
                       Catch ex As Exception
                           ' Exceptions from ConstructorInfo.Invoke arrive wrapped in
                           ' TargetInvocationException. The inner exception holds the form's own
                           ' error.
                           Dim e As Exception = If(TypeOf ex Is TargetInvocationException, ex.InnerException, ex)
                           aFail.Add(t.Name & ": " & e.GetType().Name & " " & e.Message & " " & e.StackTrace)
                       End Try
                       ' Backup, ReIndex and the like close the data file, as FrmMain's File menu expects.
                       Try
                           ' Any exception here means the form left the data closed. The data is
                           ' then reopened so the next form starts with it open.
                           SysVar.TSysValueTable.First()
                       Catch ex As Exception
                           Assert.True(DBFOpen.OpenAllDbf(), t.Name)
                       End Try
                   Next
                   tick.Stop()
                   Assert.Empty(aFail)
                   ' More than 100 forms must have shown, so a filter that skipped most of them
                   ' would fail the test.
                   Assert.True(nShown > 100, nShown.ToString)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub TheCustomerListPreviewHasItsPages()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Dim aInk As New List(Of Integer)
                   Ui.Answer(Of PrCustList)(Sub(f) f.btnPreview.PerformClick())
                   Ui.Answer(Of PreviewNew)(Sub(p)
                                                ' The first page as the preview pane draws it.
                                                Dim pane = p.C1PInv.PreviewPane
                                                ' The page images are drawn at zoom 1.5, so the row
                                                ' count below is measured at that scale.
                                                pane.Zoom = 1.5
                                                For i As Integer = 0 To pane.PageCount - 1
                                                    aInk.Add(InkRows(CType(pane.PageImage(i), Drawing.Bitmap)))
                                                Next
                                                p.btnExit.PerformClick()
                                            End Sub)
                   Ui.Answer(Of PrCustList)(Sub(f) f.btnExit.PerformClick())
                   m.mnuReportsTableCustomer.PerformClick()
                   ' The heading lines and the table of the customers: inked rows well down the page.
                   Assert.NotEmpty(aInk)
                   ' More than 150 inked pixel rows are required on the first page. The message
                   ' lists the counts for every page.
                   Assert.True(aInk(0) > 150, String.Join(",", aInk))
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    ''' <summary>Number of pixel rows holding dark pixels (text or rules).</summary>
    Private Shared Function InkRows(ByVal bmp As Drawing.Bitmap) As Integer
        Dim nBands As Integer = 0
        For y As Integer = 0 To bmp.Height - 1
            Dim lInk As Boolean = False
            ' Every second column is sampled, and a pixel darker than brightness 0.5 marks its
            ' row. A blank page gives 0.
            For x As Integer = 0 To bmp.Width - 1 Step 2
                If bmp.GetPixel(x, y).GetBrightness() < 0.5 Then lInk = True : Exit For
            Next
            If lInk Then nBands += 1
        Next
        Return nBands
    End Function

    <Fact>
    Public Sub TheEmployeeGridShowsItsRows()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Dim aRows As New List(Of String)
                   Ui.Answer(Of FrmEmployee)(Sub(f)
                                                 Dim g As DataGridView = f.DbGEmp
                                                 ' Only visible rows and cells are used, each row
                                                 ' joined with "|", so hidden key columns do not
                                                 ' enter the strings checked below.
                                                 For Each r As DataGridViewRow In g.Rows
                                                     If r.Visible Then aRows.Add(String.Join("|", r.Cells.Cast(Of DataGridViewCell).Where(Function(c) c.Visible).Select(Function(c) Convert.ToString(c.FormattedValue).Trim)))
                                                 Next
                                                 f.BtnExit.PerformClick()
                                             End Sub)
                   m.mnuTablesEmployee.PerformClick()
                   ' Three employees are listed, with MORGAN in the first row and TAYLOR in the
                   ' third.
                   Assert.Equal(3, aRows.Count)
                   Assert.Contains("TAYLOR", aRows(2))
                   Assert.Contains("MORGAN", aRows(0))
                   Ui.ExitProgram(m)
               End Sub)
    End Sub
End Class
