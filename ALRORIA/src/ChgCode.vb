Imports VistaDB.Provider
''' <summary>
''' Global change of a code in every table that stores it, laid out and run as ChgEmp: the FROM
''' code must be on file; for a change the TO code must not be, for a merge (MergePart) it must
''' be and the FROM record goes after its rows moved to TO. ChgCust, ChgPart, ChgVend and MergeCust
''' give the master table and the "TABLE.COLUMN" list (for a change, the master table last).
''' </summary>
Public Class ChgCode
    Protected cWhat As String
    Protected tTable As VistaDB.DDA.IVistaDBTable
    Protected cIndex As String
    Protected cKeyCol As String
    Protected cDescCols As String
    Protected lMerge As Boolean
    Protected aCols() As String

    Public Sub New()
        InitializeComponent()
    End Sub

    Friend Sub New(ByVal cW As String, ByVal tTab As VistaDB.DDA.IVistaDBTable, ByVal cIdx As String, ByVal cKey As String, ByVal cDesc As String, ByVal lMrg As Boolean, ByVal aC() As String)
        Me.New()
        cWhat = cW
        tTable = tTab
        cIndex = cIdx
        cKeyCol = cKey
        cDescCols = cDesc
        lMerge = lMrg
        aCols = aC
    End Sub

    ''' <summary>The lookup of the master table, seeded with cSeed; it returns the code in SysVar.iStrData.</summary>
    Protected Overridable Function NewLook(ByVal cSeed As String) As Form
        Return Nothing
    End Function

    ''' <summary>Runs on the write connection before the rows move (a merge drops what TO already has).</summary>
    Protected Overridable Sub BeforeChange(ByVal cFrom As String, ByVal cTo As String, ByVal iConn As VistaDBConnection)
    End Sub

    ''' <summary>Runs after the rows moved (a merge deletes the FROM record).</summary>
    Protected Overridable Sub AfterChange(ByVal cFrom As String, ByVal cTo As String)
    End Sub

    Protected Function KeyOf(ByVal txt As TextBox) As String
        Dim c As String = txt.Text.ToString.Trim.ToUpper
        If c.Length > 0 And c.Length < 20 Then c = SysFunc.FillInSpace(c, 20)
        Return c
    End Function

    Protected Function OnFile(ByVal cCode As String) As Boolean
        Return tTable.Find(cKeyCol & ":" & SysFunc.PrepareStr(cCode), cIndex, False, False)
    End Function

    Private Sub LookCode(ByVal txt As TextBox)
        SysVar.iStrData = " "
        Dim objLook As Form = NewLook(txt.Text.ToString)
        If objLook.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txt.Text = SysVar.iStrData.ToString.Trim
        End If
        objLook.Dispose()
    End Sub

    Private Sub ChgCode_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cDo As String = If(lMerge, "Merge", "Change")
        Text = cDo & " " & cWhat
        Label3.Text = "From " & cWhat & ":"
        Label1.Text = "To " & cWhat & ":"
        btnMerge.Text = "&" & Text
        ToolTip.SetToolTip(btnExit, "Close and Exit " & Text)
        ToolTip.SetToolTip(btnMerge, cDo & " FROM " & cWhat & " to the TO " & cWhat & " in every Linked Record")
        ToolTip.SetToolTip(txtFrom, cWhat & " to " & cDo & " From. Press F5 or Double Click to Browse")
        If lMerge Then
            ToolTip.SetToolTip(txtTo, cWhat & " to Merge TO (on file). Press F5 or Double Click to Browse")
        Else
            ToolTip.SetToolTip(txtTo, cWhat & " to Change TO (not on file)")
        End If
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub ChgCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub txt_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFrom.DoubleClick, txtTo.DoubleClick
        If sender Is txtFrom Or lMerge Then LookCode(CType(sender, TextBox))
    End Sub

    Private Sub txt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFrom.KeyDown, txtTo.KeyDown
        If e.KeyCode = Keys.F5 And (sender Is txtFrom Or lMerge) Then
            e.Handled = True
            LookCode(CType(sender, TextBox))
        End If
    End Sub

    ''' <summary>
    ''' A code on file shows its name beside the box; an unknown FROM (or merge TO) code is cleared
    ''' and keeps focus. A blank box passes; btnMerge_Click reports it.
    ''' </summary>
    Private Sub txt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtFrom.Validating, txtTo.Validating
        Dim txt As TextBox = CType(sender, TextBox)
        Dim lbl As Label = If(txt Is txtFrom, lblFrom, lblTo)
        Dim cCode As String = KeyOf(txt)
        lbl.ResetText()
        If cCode.Length = 0 Or (txt Is txtTo And Not lMerge) Then Exit Sub
        If OnFile(cCode) Then
            For Each cCol As String In cDescCols.Split(" "c)
                lbl.Text = (lbl.Text & "  " & DBFOpen.GetStrData(tTable, cCol).ToString.Trim).Trim
            Next
        Else
            MsgBox(If(txt Is txtFrom, "From ", "To ") & cWhat & " NOT on File.", MsgBoxStyle.Critical, cWhat & " Validation")
            txt.Clear()
            e.Cancel = True
        End If
    End Sub

    Private Sub btnMerge_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMerge.Click
        Dim cFrom As String = KeyOf(txtFrom)
        Dim cTo As String = KeyOf(txtTo)
        If cFrom.Length = 0 Then
            MsgBox("From " & cWhat & " Blank!", MsgBoxStyle.Critical, Text)
        ElseIf cTo.Length = 0 Then
            MsgBox("To " & cWhat & " Blank!", MsgBoxStyle.Critical, Text)
        ElseIf Not OnFile(cFrom) Then
            MsgBox("FROM " & cWhat & " NOT on File.", MsgBoxStyle.Critical, cWhat & " Validation")
        ElseIf lMerge And cFrom = cTo Then
            MsgBox("FROM and TO " & cWhat & " are the same.", MsgBoxStyle.Critical, cWhat & " Validation")
        ElseIf lMerge And Not OnFile(cTo) Then
            MsgBox("To " & cWhat & " NOT on File. Both Merge FROM and TO codes must be on file.", MsgBoxStyle.Critical, cWhat & " Validation")
        ElseIf Not lMerge AndAlso OnFile(cTo) Then
            MsgBox("To " & cWhat & " already on file. Please Enter a Unique " & cWhat & " that is not on file.", MsgBoxStyle.Critical, cWhat & " Validation")
        ElseIf MsgBox("Cannot Reverse this procedure. " & Text & "?", MsgBoxStyle.YesNo, Text) = MsgBoxResult.Yes AndAlso _
               MsgBox("Are You Sure?", MsgBoxStyle.YesNo, Text) = MsgBoxResult.Yes Then
            ChangeCode(cFrom, cTo)
        End If
    End Sub

    ''' <summary>
    ''' Swaps the padded FROM code for the padded TO code in every listed column, on one write
    ''' connection in one transaction; a table with no such rows is left as it is.
    ''' </summary>
    Private Sub ChangeCode(ByVal cFrom As String, ByVal cTo As String)
        Dim iconn As VistaDBConnection = Nothing
        Dim iCmd As VistaDBCommand
        Dim a() As String
        Dim lDone As Boolean = False
        lblMsg.Visible = True
        lblMsg.Text = "Processing " & cWhat & " and all Linked Records...."
        lblMsg.Refresh()
        Cursor.Current = Cursors.WaitCursor
        btnMerge.Enabled = False : btnExit.Enabled = False : txtFrom.Enabled = False : txtTo.Enabled = False
        Try
            iconn = New VistaDBConnection
            iconn.ConnectionString = DBFOpen.ConStr("W")
            iconn.Open()
            Dim iTrans As VistaDBTransaction = iconn.BeginTransaction()
            BeforeChange(cFrom, cTo, iconn)
            For Each cCol As String In aCols
                a = cCol.Split("."c)
                iCmd = New VistaDBCommand("UPDATE " & a(0) & " SET " & a(1) & " = @ToCode WHERE " & a(1) & " = @FromCode", iconn)
                iCmd.Transaction = iTrans
                iCmd.Parameters.AddWithValue("@ToCode", cTo)
                iCmd.Parameters.AddWithValue("@FromCode", cFrom)
                iCmd.ExecuteNonQuery()
                iCmd.Dispose()
            Next
            iTrans.Commit()
            iconn.Close()
            iconn.Dispose()
            AfterChange(cFrom, cTo)
            lDone = True
        Catch ex As Exception
            ' Closing the connection rolls back whatever was not committed.
            If iconn IsNot Nothing Then iconn.Dispose()
            MsgBox(ex.Message, MsgBoxStyle.Critical, cWhat & " Database Connection - SQL Error")
        End Try
        If lDone Then MsgBox(Text & " Complete", MsgBoxStyle.OkOnly, Text)
        btnMerge.Enabled = True : btnExit.Enabled = True : txtFrom.Enabled = True : txtTo.Enabled = True
        lblMsg.Visible = False
        lblFrom.ResetText() : lblTo.ResetText()
        txtFrom.Clear() : txtTo.Clear()
        Cursor.Current = Cursors.Default
    End Sub
End Class
