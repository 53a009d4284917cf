''' <summary>
''' Employee hours (hours worked, cost) entries (EMPHOURS) of invoice nDoc (cWhich "INVOICE") or
''' work order nDoc (cWhich "WO"), opened from the Hours item of the invoice and work order screens.
''' </summary>
Public Class DocHours
    Inherits FrmTable

    Public Sub New(ByVal nDoc As Long, ByVal cWhich As String)
        ' cWhich is trimmed and upper-cased, so "wo " also means a work order; any other text
        ' selects the INVOICE column. The filter column here must match the one given to SetParent
        ' below.
        MyBase.New("Employee Hours", SysVar.TEmpHoursTable, "EMPHOURS_EHID", {"EHID:L:Entry No.", "EMPID:20:Employee Code", "HOURDATE:D:Date", "HOURS:M:Hours Worked", "TOTAL:M:Labour Cost"}, "SELECT EHID, EMPID, HOURDATE, HOURS, TOTAL FROM EMPHOURS WHERE " & If(cWhich.Trim.ToUpper = "WO", "ORDERNUM", "INVOICE") & " = @P ORDER BY HOURDATE, EMPID")
        SetParent(If(cWhich.Trim.ToUpper = "WO", "ORDERNUM", "INVOICE"), nDoc.ToString)
        ' The required right follows the document kind, as the work order or invoice screen would
        ' require.
        nRight = If(cWhich.Trim.ToUpper = "WO", SysVar.WORKORDER_MAINTENANCE, SysVar.INVOICE_MAINTENANCE)
        cTitle = If(cWhich.Trim.ToUpper = "WO", "Work Order ", "Invoice ") & nDoc & " Employee Hours"
    End Sub

    Protected Overrides Function NewEditor(ByVal cKey As String, ByVal cMode As String) As EditTable
        ' Hands the editor this screen's title and field list, so it edits the same columns the
        ' grid shows.
        Return New EditDocHours(cTitle, cFields, cKey, cMode)
    End Function

    Private Class EditDocHours
        Inherits EditTable

        Public Sub New(ByVal cT As String, ByVal cFlds() As String, ByVal cKey As String, ByVal cMode As String)
            MyBase.New(cT, SysVar.TEmpHoursTable, "EMPHOURS_EHID", cFlds, cKey, cMode)
        End Sub

        Protected Overrides Function CheckRec() As Boolean
            Dim cEmp As String = Ctl("EMPID").Text.Trim.ToUpper
            ' The code is upper-cased and padded to 20 for the STAFF_ID key; a blank code fails
            ' the same way as an unknown one.
            If cEmp.Length > 0 AndAlso SysVar.TStaffTable.Find("ID:" & SysFunc.PrepareStr(SysFunc.FillInSpace(cEmp, 20)), "STAFF_ID", False, False) Then Return True
            MsgBox("Employee Code NOT on File.", MsgBoxStyle.Critical, Text)
            Return False
        End Function

        Protected Overrides Sub SaveMore()
            ' Stores the code upper-cased, the same form CheckRec looked up.
            tTable.PutString("EMPID", Ctl("EMPID").Text.Trim.ToUpper)
        End Sub

        Private Sub EditDocHours_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
            CType(Ctl("EMPID"), TextBox).CharacterCasing = CharacterCasing.Upper
            ToolTip.SetToolTip(Ctl("EMPID"), "Enter Employee Code. Press F5 or Double Click to Select Employee From Employee List.")
            AddHandler Ctl("EMPID").DoubleClick, AddressOf LookEmployee
            ' F5 and a double click both open the same employee lookup.
            AddHandler Ctl("EMPID").KeyDown, Sub(s As Object, k As KeyEventArgs) If k.KeyCode = Keys.F5 Then LookEmployee(s, k)
        End Sub

        Private Sub LookEmployee(ByVal sender As Object, ByVal e As System.EventArgs)
            ' The lookup writes its pick to iStrData; it is reset first, and on Cancel the box
            ' keeps its text.
            SysVar.iStrData = " "
            Dim LK As New LookEmp(Ctl("EMPID").Text.ToString)
            If LK.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then Ctl("EMPID").Text = SysVar.iStrData.ToString
            ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here.
            LK.Dispose()
        End Sub
    End Class
End Class
