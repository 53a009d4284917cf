''' <summary>
''' The credit application (CUSTAPP) of customer cCust. Each box keeps its column: the control's
''' name less its prefix (txtCompany = Company, C1DDOB = DOB, ChkPORequired = PORequired);
''' RichLegalText keeps LegalText as rich text. A new application starts from the CUSTOMER record.
''' </summary>
Partial Public Class CustApp
    Public Sub New(ByVal cCust As String)
        InitializeComponent()
        ' Kept trimmed and upper-case. Each Find pads it to 20 characters to match the CUST_ID
        ' key.
        cCustId = cCust.ToString.Trim.ToUpper
    End Sub

    ''' <summary>
    ''' Walks the whole control tree depth-first, recursing into every child, so boxes inside tab
    ''' pages and group boxes are found. Load and save both use this same list, so they read and
    ''' write the same set of columns.
    ''' </summary>
    Private Function AppControls(ByVal cParent As Control) As List(Of Control)
        Dim aList As New List(Of Control)
        For Each c As Control In cParent.Controls
            If c.Name.StartsWith("txt") Or c.Name.StartsWith("C1") Or c.Name.ToLower.StartsWith("tdb") Or c.Name.StartsWith("Chk") Then aList.Add(c)
            aList.AddRange(AppControls(c))
        Next
        Return aList
    End Function

    Private Function ColName(ByVal c As Control) As String
        ' Drops exactly three characters. A "C1" control therefore also loses its third letter, so
        ' its name needs a type letter after C1 for the rest to match the column.
        Return c.Name.Substring(3)
    End Function

    Private Sub CustApp_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ToolTip.SetToolTip(btnSave, "Save Credit Application and Exit")
        ToolTip.SetToolTip(btnSave1, "Save Credit Application and Exit")
        ToolTip.SetToolTip(btnCancel, "Close and Exit Credit Application")
        ToolTip.SetToolTip(btnCancel1, "Close and Exit Credit Application")
        ToolTip.SetToolTip(btnPrint1, "Print the Credit Information")
        ToolTip.SetToolTip(btnPrint2, "Print the Legal Text")
        ToolTip.SetToolTip(btnFont, "Font of the Legal Text selected")
        Text = "Customer Credit Application - " & cCustId
        Dim tFrom As VistaDB.DDA.IVistaDBTable = SysVar.TCustAppTable
        ' lApp decides everything below: a stored application is loaded in full, otherwise the
        ' form is seeded from CUSTOMER.
        Dim lApp As Boolean = tFrom.Find("CUST_ID:" & SysFunc.PrepareStr(SysFunc.FillInSpace(cCustId, 20)), "CUSTAPP_CUSTID", False, False)
        ' An application on file can be printed.
        btnPrint1.Enabled = lApp
        btnPrint2.Enabled = lApp
        If Not lApp Then
            tFrom = SysVar.TCustomerTable
            ' A code on neither table leaves the form blank. A save would still insert a new
            ' application for it.
            If Not tFrom.Find("CUST_ID:" & SysFunc.PrepareStr(SysFunc.FillInSpace(cCustId, 20)), "CUSTOMER_CUSTID", False, False) Then Exit Sub
            ' Only a new application gets today's date; a stored one keeps its own AppDate.
            C1DAppDate.Value = Now.Date
        Else
            RichLegalText.Rtf = DBFOpen.GetStrData(tFrom, "LegalText").ToString
        End If
        ' For a new application, check boxes, dates and numbers keep their designer values. Only
        ' text boxes whose column name occurs in the list are copied from CUSTOMER. The test is a
        ' substring match on the whole list, so "Addr" or "Mail" would match as well.
        For Each c As Control In AppControls(Me)
            If TypeOf c Is CheckBox Then
                If lApp Then CType(c, CheckBox).Checked = DBFOpen.GetBooleanData(tFrom, ColName(c))
            ElseIf TypeOf c Is C1.Win.C1Input.C1DateEdit Then
                ' A null date leaves the box's current value in place.
                If lApp AndAlso Not tFrom.Get(ColName(c)).IsNull Then CType(c, C1.Win.C1Input.C1DateEdit).Value = DBFOpen.GetDateData(tFrom, ColName(c))
            ElseIf TypeOf c Is C1.Win.C1Input.C1NumericEdit Then
                If lApp Then CType(c, C1.Win.C1Input.C1NumericEdit).Value = DBFOpen.GetDoubleData(tFrom, ColName(c))
            ElseIf lApp Or "Company Addr1 Addr2 City Province PostalCode PstNo EMail Phone Fax CellNo".Contains(ColName(c)) Then
                c.Text = DBFOpen.GetStrData(tFrom, ColName(c)).ToString.Trim
            End If
        Next
    End Sub

    Private Sub CustApp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        '/*all enter key stroke will produce a tab key instead - move to next field*/
        If e.KeyChar = ChrW(Keys.Return) And Not RichLegalText.Focused Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click, btnCancel1.Click
        DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click, btnSave1.Click
        Dim tApp As VistaDB.DDA.IVistaDBTable = SysVar.TCustAppTable
        If tApp.Find("CUST_ID:" & SysFunc.PrepareStr(SysFunc.FillInSpace(cCustId, 20)), "CUSTAPP_CUSTID", False, False) Then
            ' An existing application is locked before any Put. If the lock fails the method
            ' returns with nothing written.
            If Not DBFOpen.LockRecord(tApp, "Customer Credit Application") Then
                MsgBox("Credit Application Locked by another.  Cannot Save record.", MsgBoxStyle.Critical, Text)
                Exit Sub
            End If
        Else
            tApp.Insert()
            tApp.PutString("Cust_Id", cCustId)
        End If
        For Each c As Control In AppControls(Me)
            If TypeOf c Is CheckBox Then
                tApp.PutBoolean(ColName(c), CType(c, CheckBox).Checked)
            ElseIf TypeOf c Is C1.Win.C1Input.C1DateEdit Then
                ' An empty date box is stored as null rather than as some default date.
                If CType(c, C1.Win.C1Input.C1DateEdit).ValueIsDbNull Then tApp.PutNull(ColName(c)) Else tApp.PutDateTime(ColName(c), CDate(CType(c, C1.Win.C1Input.C1DateEdit).Value))
            ElseIf TypeOf c Is C1.Win.C1Input.C1NumericEdit Then
                ' The value goes through its text and Val, so an empty value stores 0.
                tApp.PutDouble(ColName(c), Val(CType(c, C1.Win.C1Input.C1NumericEdit).Value.ToString))
            Else
                tApp.PutString(ColName(c), c.Text.Trim)
            End If
        Next
        ' Stored as RTF so the fonts set with btnFont survive a reload.
        tApp.PutString("LegalText", RichLegalText.Rtf)
        tApp.Post()
        tApp.Unlock(tApp.CurrentRow.RowId)
        ' Hands the customer code back to the caller with OK.
        SysVar.iRetVal = cCustId
        DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFont.Click
        ' The dialog opens with the selection's current font, and only the selected text is
        ' restyled.
        FontDialog.Font = RichLegalText.SelectionFont
        If FontDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then RichLegalText.SelectionFont = FontDialog.Font
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint1.Click, btnPrint2.Click
        Dim tPage As TabPage = If(sender Is btnPrint1, CustTabCredit, CustTabLegal)
        ' Prints a snapshot of the tab page at its current size: a bitmap of the page, not the
        ' data. Anything outside the page's visible area is not captured.
        Dim bmp As New Bitmap(tPage.Width, tPage.Height)
        tPage.DrawToBitmap(bmp, New Rectangle(0, 0, tPage.Width, tPage.Height))
        Dim fPrint As New PrScreen(bmp, Text & " - " & tPage.Text, False)
        fPrint.ShowDialog(Me)
        fPrint.Dispose()
    End Sub
End Class
