''' <summary>
''' The main window's code: the start (data file, login, licence, post date, receivables list),
''' the File menu, and every menu item and toolbar button opening its form.
''' </summary>
Partial Public Class FrmMain

    Private Sub FrmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cPathFile As String = SysFunc.ReturnUserDataPath() & "PATH.TXT"
        DbGCust.Visible = False
        SysVar.iDataFilePath = ""
        SysVar.iDataFileName = ""
        ' PATH.TXT holds quoted folder and file name pairs; the last pair is the last file used.
        If IO.File.Exists(cPathFile) Then
            FileOpen(1, cPathFile, OpenMode.Input)
            While Not EOF(1)
                Input(1, SysVar.iDataFilePath)
                Input(1, SysVar.iDataFileName)
            End While
            FileClose(1)
        End If
        lDataPathSet = SysVar.iDataFilePath.ToString.Trim.Length > 0
    End Sub

    Private Sub FrmMain_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated, Me.GotFocus
        If Not lOpenFirst Then
            lOpenFirst = True
            If Not OpenCompanyFile() Then
                lByExit = True
                Me.Close()
                Exit Sub
            End If
        ElseIf SysVar.iDispArList And lArDueList Then
            LoadArList()
        End If
        SysVar.iDispArList = False
    End Sub

    ''' <summary>
    ''' Chooses the data file (SelVdb), opens it, logs in and sets the session globals. False when
    ''' the user leaves the file selection or the login.
    ''' </summary>
    Private Function OpenCompanyFile() As Boolean
        Dim cBefore As String
        Dim nResult As DialogResult
        Do
            cBefore = SysVar.iDataFileName.ToString.Trim
            Dim fSel As SelVdb
            If SysVar.iDataFilePath.ToString.Trim.Length > 0 Then
                fSel = New SelVdb(SysVar.iDataFilePath)
            Else
                fSel = New SelVdb()
            End If
            nResult = fSel.ShowDialog(Me)
            fSel.Dispose()
            If nResult <> DialogResult.OK Then
                ' A VDB4 file renamed to VDB5 during the upgrade ends with No: offer the choice again.
                If cBefore.EndsWith("4") And SysVar.iDataFileName.ToString.Trim.EndsWith("5") And IO.File.Exists(SysVar.iDataFilePath & SysVar.iDataFileName) Then
                    Continue Do
                End If
                Return False
            End If
            FileOpen(1, SysFunc.ReturnUserDataPath() & "PATH.TXT", OpenMode.Output)
            Write(1, SysVar.iDataFilePath.ToString)
            Write(1, SysVar.iDataFileName.ToString)
            FileClose(1)
            lDataPathSet = True
        Loop Until DBFOpen.OpenAllDbf()
        SysVar.TConn = DBFOpen.ReturnConn(SysVar.TConn, "R")
        lCloseFiles = False

        SysVar.TSysValueTable.First()
        If DBFOpen.GetInt64Data(SysVar.TSysValueTable, "SYSUpdate") = 108 Then
            DBFOpen.UpgradeOffSetFile()
        End If
        SysVar.iClientName = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        SysVar.iClientCountry = ""
        SysFunc.LoadDefaults()

        Dim fLogin As New Login
        SysVar.iLoginSuccess = False
        fLogin.ShowDialog(Me)
        fLogin.Dispose()
        If Not SysVar.iLoginSuccess Then
            CloseFiles()
            Return False
        End If

        SysVar.dPostDate = Today
        If Not DBFOpen.ValidatePostDate(Today) Then
            SysVar.TSysValueTable.First()
            SysVar.dPostDate = DBFOpen.GetDateData(SysVar.TSysValueTable, "FiscalEnd")
        End If

        ReadLicence()
        SetStatusBar()
        lArDueList = False
        DbGCust.Visible = False
        If SysFunc.ScrAccess(5, "WV") Then
            LoadArList()
            DbGCust.Visible = True
            lArDueList = True
        End If
        SysVar.iDispArList = False
        Return True
    End Function

    ''' <summary>
    ''' The licence key is the last field of AABSG.Txt; without a valid key the program runs
    ''' unlicensed.
    ''' </summary>
    Private Sub ReadLicence()
        Dim cFile As String = SysFunc.ReturnUserDataPath() & "AABSG.Txt"
        Dim cKey As String = ""
        SysVar.iLicense = False
        SysVar.iLicCode = ""
        If IO.File.Exists(cFile) Then
            FileOpen(1, cFile, OpenMode.Input)
            Do While Not EOF(1)
                Input(1, cKey)
            Loop
            FileClose(1)
            If GetLicenseNumber(cKey.ToString.Trim) Then
                SysVar.iLicCode = cKey.ToString.Trim
                SysVar.iLicense = True
            End If
        End If
    End Sub

    Private Sub SetStatusBar()
        StatBarPan1.Text = SysVar.iClientName.ToString & "   " & SysVar.iDataFilePath.ToString & SysVar.iDataFileName.ToString
        StatBarPan2.Text = SysVar.iUserId.ToString.Trim & "   Post Date: " & Format(SysVar.dPostDate, "yyyy/MM/dd")
        If Not SysVar.iLicense Then StatBarPan1.Text = StatBarPan1.Text & "   (Unlicensed)"
    End Sub

    ''' <summary>
    ''' The receivables list: customers with an outstanding balance.
    ''' </summary>
    Private Sub LoadArList()
        Dim dsCust As New DataSet
        Dim daCust As New VistaDB.Provider.VistaDBDataAdapter("SELECT Cust_Id, Company, Phone, Balance FROM CUSTOMER WHERE Balance > 0 ORDER BY Cust_Id", SysVar.TConn)
        daCust.Fill(dsCust, "CUSTOMER")
        DbGCust.SetDataBinding(dsCust, "CUSTOMER", True)
        daCust.Dispose()
    End Sub

    Private Sub CloseFiles()
        If SysVar.iFileOpen And Not lCloseFiles Then
            DBFOpen.CloseAllFiles()
            SysVar.TConn.Close()
            lCloseFiles = True
        End If
    End Sub

    Private Sub ReOpenFiles()
        DBFOpen.OpenAllDbf()
        DBFOpen.ResetTConn()
        lCloseFiles = False
    End Sub

    Private Sub FrmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not lByExit Then
            If MsgBox("Exit Truck Repair Shop Invoicing System?", MsgBoxStyle.YesNo, "Exit") = MsgBoxResult.No Then
                e.Cancel = True
                Exit Sub
            End If
        End If
        CloseFiles()
    End Sub

    Private Sub FrmMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        If Me.WindowState <> FormWindowState.Minimized Then
            DbGCust.Top = TSMenu.Bottom + 8
            DbGCust.Left = Me.ClientSize.Width - DbGCust.Width - 8
            DbGCust.Height = Math.Max(50, lblCopyRight.Top - DbGCust.Top - 8)
        End If
    End Sub

    Private Sub FrmMain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then e.Handled = True
    End Sub

    Private Sub DbGCust_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DbGCust.DoubleClick
        If DbGCust.Row < 0 Or Not SysFunc.ScrAccess(5, "W") Then Exit Sub
        ShowForm(New PayInv(DbGCust.Columns("Cust_Id").Value.ToString))
    End Sub

    ''' <summary>
    ''' Opens a dialog owned by the main window and disposes it afterwards.
    ''' </summary>
    Private Sub ShowForm(ByVal fForm As Form)
        Cursor.Current = Cursors.WaitCursor
        fForm.ShowDialog(Me)
        fForm.Dispose()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub TSMenu_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles TSMenu.ItemClicked
        Select Case e.ClickedItem.Name.ToUpper
            Case "TSMENUWORKORDER"
                mnuWorkOrder.PerformClick()
            Case "TSMENUINVOICE"
                mnuInvoicing.PerformClick()
            Case "TSMENURECEIPTS"
                mnuReceiptsApplyPayments.PerformClick()
            Case "TSMENUPARTS"
                mnuPartsInventory.PerformClick()
            Case "TSMENUESTIMATES"
                mnuEstimates.PerformClick()
            Case "TSMENUEXIT"
                mnuFileExit.PerformClick()
        End Select
    End Sub

    '------------------------------------------------------------------------------ File
    Private Sub mnuFileOpenExisting_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFileOpenExisting.Click, mnuFileCreateNew.Click
        CloseFiles()
        If sender Is mnuFileCreateNew Then
            Dim fNew As New NewSet
            Dim lNew As Boolean = fNew.ShowDialog(Me) = DialogResult.OK
            fNew.Dispose()
            If Not lNew Then
                ReOpenFiles()
                Exit Sub
            End If
        End If
        If Not OpenCompanyFile() Then
            lByExit = True
            Me.Close()
        End If
    End Sub

    Private Sub mnuFileReIndex_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFileReIndex.Click, mnuFileBackup.Click
        If Not SysFunc.ScrAccess(13, "W") Then Exit Sub
        CloseFiles()
        ' Both open the file exclusively, so this process holds no connection meanwhile.
        If sender Is mnuFileReIndex Then
            ShowForm(New ReIndex(False))
        Else
            ShowForm(New Backup)
        End If
        ReOpenFiles()
    End Sub

    Private Sub mnuFileExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFileExit.Click
        If MsgBox("Exit Truck Repair Shop Invoicing System?", MsgBoxStyle.YesNo, "Exit") = MsgBoxResult.Yes Then
            lByExit = True
            Me.Close()
        End If
    End Sub

End Class
