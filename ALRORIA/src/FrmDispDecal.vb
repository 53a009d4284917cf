' Shows trucks whose MVDATE falls in a chosen date range, optionally for one customer, in a
' TrueDBGrid, and lets the user keep the grid's column layout. Load sets a default range and runs
' the query once, and the Load button reruns it with the range and customer code entered. The
' customer code box is checked against SysVar.TCustomerTable on validation and can open LookCust,
' whose pick comes back through SysVar.iStrData. FormatText fills customer detail columns from the
' same table, and the lColChg flag set by column moves or resizes decides whether closing offers
' to save the layout.
Imports System.ComponentModel
Imports VistaDB
Imports VistaDB.DDA
Imports VistaDB.Provider
Imports C1.Win.C1TrueDBGrid
Imports System.IO

Public Class FrmDispDecal

    ''' <summary>
    ''' Set True by column moves or resizes and cleared after the initial load and on close; it is
    ''' what makes closing prompt to save the layout.
    ''' </summary>
    Dim lColChg As Boolean

    Private Sub LookCustomer()
        ' SysVar.iStrData is the shared channel the lookup dialog writes its pick to; it is read
        ' only when the dialog returns OK, so Cancel leaves the text box unchanged.
        SysVar.iStrData = " "
        Dim iForm As New LookCust(txtCust_Code.Text.ToString, "CUSTID")
        If iForm.ShowDialog = DialogResult.OK Then txtCust_Code.Text = SysVar.iStrData.ToString
        iForm.Dispose()
    End Sub

    Private Sub OpenDecalDatabases()
        Dim sCust_ID As String
        Dim sSQLStr As String
        Dim xFrmDate As Date
        Dim xToDate As Date

        ' Both pickers must hold a date and From must not be later than To, comparing dates only;
        ' otherwise the message shows and the grid keeps its previous rows.
        If ((C1DFromDate.ValueIsDbNull = False) And (C1DToDate.ValueIsDbNull = False)) = True Then
            xFrmDate = C1DFromDate.Value
            xToDate = C1DToDate.Value
            If (xFrmDate.Date > xToDate.Date) Then
                MsgBox("Error in Decal Expiry Date Range!", MsgBoxStyle.OkOnly, "Decal Date Range Validation")
                xFrmDate = "00:00:00"
                xToDate = "00:00:00"
                Exit Sub
            End If
        Else
            MsgBox("Error in Decal Expiry Date Range!", MsgBoxStyle.OkOnly, "Decal Date Range Validation")
            xFrmDate = "00:00:00"
            xToDate = "00:00:00"
            Exit Sub
        End If

        sCust_ID = CStr(txtCust_Code.Text.ToString.Trim)
        ' Build SQL string...
        sSQLStr = "SELECT CUST_ID, UNITNO, VEH_ID, MODELYEAR, PLATENO, DECAL, MVDATE, TRUCKID FROM TRUCK WHERE "
        ' The range used in the query is re-read from the pickers' displayed text, and .Date drops
        ' any time part before formatting; BETWEEN includes both ends.
        xFrmDate = C1DFromDate.Text.ToString
        xToDate = C1DToDate.Text.ToString
        sSQLStr = sSQLStr.ToString + " (MVDATE BETWEEN '" + SysFunc.RetDBDateFormat(xFrmDate.Date) + "' AND " + "'" + SysFunc.RetDBDateFormatTime(xToDate.Date) + "')"
        If (sCust_ID.ToString.Length > 0) Then
            ' The code goes through FillInSpace to width 20, as in validation and FormatText, so
            ' the same form of CUST_ID is used everywhere; it is passed as a parameter rather than
            ' spliced into the SQL text.
            If (sCust_ID.ToString.Length < 20) Then sCust_ID = SysFunc.FillInSpace(sCust_ID.ToString, 20)
            sSQLStr = sSQLStr.ToString + " AND CUST_ID = @CUST_ID"
        End If
        sSQLStr = sSQLStr.ToString + " ORDER BY MVDATE"

        Dim lFillTable As Boolean
        lFillTable = True
        ' A new DataSet on each call, so a reload rebinds the grid to fresh rows instead of adding
        ' to the earlier ones.
        Dim dsRep = New DataSet
        ' Each failure shows the message and, on Retry, runs the same query again; the loop ends
        ' once Fill and SetDataBinding both succeed, or on Cancel, which leaves the grid as it was.
        Do While lFillTable = True
            Dim daMyTruck As VistaDBDataAdapter = Nothing
            Try
                daMyTruck = New VistaDBDataAdapter With {.SelectCommand = New VistaDBCommand(sSQLStr.ToString, SysVar.TConn)}
                If (sCust_ID.ToString.Length > 0) Then daMyTruck.SelectCommand.Parameters.AddWithValue("@CUST_ID", sCust_ID.ToString)
                daMyTruck.Fill(dsRep, "TRUCK")
                DbGTruck.SetDataBinding(dsRep, "TRUCK", True)
                lFillTable = False
            Catch ex As Exception
                If MsgBox(ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.RetryCancel, "Decal Expiry Database Connection - SQL Error") = MsgBoxResult.Cancel Then lFillTable = False
            Finally
                ' The command and adapter are disposed after every attempt, success or failure,
                ' while the DataSet stays bound to the grid.
                If daMyTruck IsNot Nothing Then daMyTruck.SelectCommand.Dispose() : daMyTruck.Dispose()
            End Try
        Loop

        sCust_ID = Nothing
        xFrmDate = Nothing
        xToDate = Nothing
        sSQLStr = Nothing
        lFillTable = False
    End Sub

    Private Sub FrmDispDecal_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Writes the layout file under the user data path, then records the RDECAL layout through
        ' SysFunc; Load reads the same file back when ExistGridLayout reports it.
        If lColChg = True Then
            If MsgBox("Grid Layout changed. Save Changes?", MsgBoxStyle.YesNo, "Save Changes To Grid Layout") = MsgBoxResult.Yes Then
                Call DbGTruck.SaveLayout(SysFunc.ReturnUserDataPath.ToString + "RDECAL.txt")
                Call SysFunc.SaveGridLayOut("RDECAL")
            End If
        End If
        lColChg = False
        System.GC.Collect()
    End Sub

    Private Sub FrmDispDecal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Turns Enter into Tab to move between fields; a form-level KeyDown sees keys typed in
        ' child controls only when the form's KeyPreview is on.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            System.Windows.Forms.SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub FrmDispDecal_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ToolTip.SetToolTip(Me.btnLoad, "Load Data based on search data entered")
        ToolTip.SetToolTip(Me.C1DFromDate, "Enter From Expiry Date to display Decal List")
        ToolTip.SetToolTip(Me.C1DToDate, "Enter TO Expiry Date to Display Decal List")
        ToolTip.SetToolTip(Me.btnExit, "Close and Exit MV Decal Expiry by Expiry Date Range Screen")
        ToolTip.SetToolTip(Me.txtCust_Code, "Enter Customer Code - Press F5 or Double Click to Search / Browse Customer File")

        txtCust_Code.Clear()

        ' The default range runs from 30 days before today to today, so the first query covers 31
        ' calendar days counting both ends.
        C1DFromDate.Value = DateAdd(DateInterval.Day, -30, Now.Date)
        C1DToDate.Value = Now.Date
        Call OpenDecalDatabases()

        ' Cleared after the first query and before the saved layout is applied, so neither counts
        ' as a user change.
        lColChg = False
        If SysFunc.ExistGridLayout("RDECAL") = True Then Call DbGTruck.LoadLayout(SysFunc.ReturnUserDataPath.ToString + "RDECAL.txt")
        DbGTruck.FilterBar = True

        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoad.Click
        Call OpenDecalDatabases()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub DbGTruck_ColMove(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.ColMoveEventArgs) Handles DbGTruck.ColMove
        lColChg = True
    End Sub

    Private Sub DbGTruck_ColResize(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.ColResizeEventArgs) Handles DbGTruck.ColResize
        lColChg = True
    End Sub

    Private Sub DbGTruck_FormatText(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.FormatTextEventArgs) Handles DbGTruck.FormatText
        Dim sCustID As String
        ' Columns 7 to 10 each hold a customer ID that is looked up in SysVar.TCustomerTable and
        ' replaced, for display only, by Company, Contact, formatted Phone or formatted CellNo;
        ' blank or unknown IDs are shown as they are.
        If ((e.ColIndex >= 7) And (e.ColIndex <= 10)) = True Then
            sCustID = e.Value.ToString.Trim
            If (sCustID.ToString.Length > 0) Then
                sCustID = SysFunc.FillInSpace(sCustID.ToString, 20)
                If SysVar.TCustomerTable.Find("CUST_ID:" + SysFunc.PrepareStr(sCustID.ToString), "CUSTOMER_CUSTID", False, False) = True Then
                    Select Case e.ColIndex
                        Case 7
                            e.Value = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString
                        Case 8
                            e.Value = DBFOpen.GetStrData(SysVar.TCustomerTable, "Contact").ToString
                        Case 9
                            e.Value = SysFunc.ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TCustomerTable, "Phone").ToString)
                        Case 10
                            e.Value = SysFunc.ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TCustomerTable, "CellNo").ToString)
                    End Select
                End If
            End If
            sCustID = Nothing
        End If
    End Sub

    Private Sub txtCust_Code_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCust_Code.DoubleClick
        Call LookCustomer()
    End Sub

    Private Sub txtCust_Code_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCust_Code.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            Call LookCustomer()
        End If
    End Sub

    Private Sub txtCust_Code_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCust_Code.Validating
        Dim sCust_Code As String
        ' Codes are upper-cased and trimmed; an empty box is accepted and means no customer filter
        ' in the query.
        sCust_Code = txtCust_Code.Text.ToString.ToUpper.Trim
        lblCustName.ResetText()

        If sCust_Code.ToString.Length > 0 Then
            If sCust_Code.ToString.Length < 20 Then sCust_Code = SysFunc.FillInSpace(sCust_Code.ToString, 20)
            If SysVar.TCustomerTable.Find("CUST_ID:" + SysFunc.PrepareStr(sCust_Code.ToString), "CUSTOMER_CUSTID", False, False) = True Then
                lblCustName.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim
            Else
                ' An unknown code is cleared and e.Cancel keeps focus in the box; since the box is
                ' now empty, the next validation passes with no filter.
                MsgBox("Customer Code NOT on File.", MsgBoxStyle.Critical, "Customer Code Validation")
                txtCust_Code.Clear()
                e.Cancel = True
            End If
        End If

        sCust_Code = Nothing
    End Sub

End Class
