''' <summary>
''' The main window's code: the start (data file, login, licence, post date, receivables list),
''' the File menu, and every menu item and toolbar button opening its form.
''' </summary>
Partial Public Class FrmMain

    Private Sub FrmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' PATH.TXT sits in the per-user data folder, the same file OpenCompanyFile rewrites.
        Dim cPathFile As String = SysFunc.ReturnUserDataPath() & "PATH.TXT"
        DbGCust.Visible = False
        ' Cleared first so that a missing PATH.TXT leaves both names empty rather than stale.
        SysVar.iDataFilePath = ""
        SysVar.iDataFileName = ""
        ' PATH.TXT holds quoted folder and file name pairs; the last pair is the last file used.
        If IO.File.Exists(cPathFile) Then
            ' File number 1 is reused by every file routine here; each one closes it before the
            ' next opens it.
            FileOpen(1, cPathFile, OpenMode.Input)
            While Not EOF(1)
                Input(1, SysVar.iDataFilePath)
                Input(1, SysVar.iDataFileName)
            End While
            FileClose(1)
        End If
        ' lDataPathSet is True only when a folder was read.
        lDataPathSet = SysVar.iDataFilePath.ToString.Trim.Length > 0
    End Sub

    ''' <summary>
    ''' Handles both Activated and GotFocus. The first call opens the data file, and a failure
    ''' closes the program with lByExit set so no exit prompt appears. Later calls reload the
    ''' receivables grid only when iDispArList asks for it and the grid is shown.
    ''' </summary>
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
        ' Cleared on every call, so a requested reload happens once.
        SysVar.iDispArList = False
    End Sub

    ''' <summary>
    ''' Chooses the data file (SelVdb), opens it, logs in and sets the session globals. False when
    ''' the user leaves the file selection or the login.
    ''' </summary>
    Private Function OpenCompanyFile() As Boolean
        ' cBefore holds the file name from before the selection dialog, so the rename check can
        ' compare it with the name afterwards.
        Dim cBefore As String
        Dim nResult As DialogResult
        Do
            cBefore = SysVar.iDataFileName.ToString.Trim
            Dim fSel As SelVdb
            If SysVar.iDataFilePath.ToString.Trim.Length > 0 Then
                ' The last folder used is handed to SelVdb; with none, SelVdb opens without one.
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
            ' Output mode rewrites PATH.TXT with one quoted pair, so the next start reads back
            ' exactly this file.
            FileOpen(1, SysFunc.ReturnUserDataPath() & "PATH.TXT", OpenMode.Output)
            Write(1, SysVar.iDataFilePath.ToString)
            Write(1, SysVar.iDataFileName.ToString)
            FileClose(1)
            lDataPathSet = True
        Loop Until DBFOpen.OpenAllDbf()
        SysVar.TConn = DBFOpen.ReturnConn(SysVar.TConn, "R")
        ' Lets CloseFiles close the newly opened files later.
        lCloseFiles = False

        SysVar.TSysValueTable.First()
        ' UpgradeOffSetFile runs only when SYSUpdate in the first SysValue row reads exactly 108.
        If DBFOpen.GetInt64Data(SysVar.TSysValueTable, "SYSUpdate") = 108 Then
            DBFOpen.UpgradeOffSetFile()
        End If
        SysFunc.LoadDefaults()

        Dim fLogin As New Login
        ' Cleared before the dialog so that closing the login without success leaves it False.
        SysVar.iLoginSuccess = False
        fLogin.ShowDialog(Me)
        fLogin.Dispose()
        If Not SysVar.iLoginSuccess Then
            ' A failed login closes the files just opened before returning False.
            CloseFiles()
            Return False
        End If

        ' The post date is today unless ValidatePostDate rejects today; in that case it is
        ' FiscalEnd from the first SysValue row.
        SysVar.dPostDate = Today
        If Not DBFOpen.ValidatePostDate(Today) Then
            SysVar.TSysValueTable.First()
            SysVar.dPostDate = DBFOpen.GetDateData(SysVar.TSysValueTable, "FiscalEnd")
        End If

        ' The licence is read before SetStatusBar because the status bar adds "(Unlicensed)" from
        ' iLicense.
        ReadLicence()
        SetStatusBar()
        lArDueList = False
        DbGCust.Visible = False
        ' The receivables grid is loaded and shown only with "WV" access to receivables.
        ' lArDueList records that, so later reloads are skipped for other users.
        If SysFunc.ScrAccess(SysVar.AR_MAINTENANCE, "WV") Then
            LoadArList()
            DbGCust.Visible = True
            lArDueList = True
        End If
        ' lReminder makes the due-reminder check happen once per run, even when another data file
        ' is opened later.
        If Not lReminder Then
            lReminder = True
            If FrmReminder.AnyDue() Then ShowForm(New FrmReminder)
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
        ' Reset first, so a missing file or a rejected key leaves the program unlicensed.
        SysVar.iLicense = False
        SysVar.iLicCode = ""
        If IO.File.Exists(cFile) Then
            FileOpen(1, cFile, OpenMode.Input)
            ' Every field is read in turn and only the last one is kept in cKey.
            Do While Not EOF(1)
                Input(1, cKey)
            Loop
            FileClose(1)
            ' The trimmed key is kept only when GetLicenseNumber accepts it.
            If GetLicenseNumber(cKey.ToString.Trim) Then
                SysVar.iLicCode = cKey.ToString.Trim
                SysVar.iLicense = True
            End If
        End If
    End Sub

    Private Sub SetStatusBar()
        StatBarPan1.Text = SysVar.iClientName.ToString & "   " & SysVar.iDataFilePath.ToString & SysVar.iDataFileName.ToString
        ' Example: a post date of 5 March 2024 shows as "2024/03/05".
        StatBarPan2.Text = SysVar.iUserId.ToString.Trim & "   Post Date: " & Format(SysVar.dPostDate, "yyyy/MM/dd")
        If Not SysVar.iLicense Then StatBarPan1.Text = StatBarPan1.Text & "   (Unlicensed)"
    End Sub

    ''' <summary>
    ''' The receivables list: customers with an outstanding balance.
    ''' </summary>
    Private Sub LoadArList()
        Dim dsCust As New DataSet
        ' Only balances above 0 are listed; zero and credit balances are left out.
        Dim daCust As New VistaDB.Provider.VistaDBDataAdapter("SELECT Cust_Id, Company, Phone, Balance FROM CUSTOMER WHERE Balance > 0 ORDER BY Cust_Id", SysVar.TConn)
        daCust.Fill(dsCust, "CUSTOMER")
        ' The dataset stays bound to the grid after the adapter is disposed.
        DbGCust.SetDataBinding(dsCust, "CUSTOMER", True)
        daCust.Dispose()
    End Sub

    Private Sub CloseFiles()
        ' lCloseFiles stops a second close: this method runs from several places (exit, reindex,
        ' file update, reopening) and closes only once until ReOpenFiles clears the flag.
        If SysVar.iFileOpen And Not lCloseFiles Then
            DBFOpen.CloseAllFiles()
            SysVar.TConn.Close()
            lCloseFiles = True
        End If
    End Sub

    Private Sub ReOpenFiles()
        ' The result of OpenAllDbf is not checked here, unlike the loop in OpenCompanyFile.
        DBFOpen.OpenAllDbf()
        DBFOpen.ResetTConn()
        lCloseFiles = False
    End Sub

    Private Sub FrmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' lByExit is set by paths that have already asked or must close; any other close asks
        ' first.
        If Not lByExit Then
            If MsgBox("Exit Truck Repair Shop Invoicing System?", MsgBoxStyle.YesNo, "Exit") = MsgBoxResult.No Then
                e.Cancel = True
                Exit Sub
            End If
        End If
        ' Every close that is not cancelled closes the data files.
        CloseFiles()
    End Sub

    Private Sub FrmMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        If Me.WindowState <> FormWindowState.Minimized Then
            ' Keeps the grid on the right edge just below the toolbar, with 8 pixels of margin.
            DbGCust.Top = TSMenu.Bottom + 8
            DbGCust.Left = Me.ClientSize.Width - DbGCust.Width - 8
            ' Example: with lblCopyRight.Top 500 and a grid top of 60, the height is 432; when the
            ' gap is smaller the height stays at 50.
            DbGCust.Height = Math.Max(50, lblCopyRight.Top - DbGCust.Top - 8)
        End If
    End Sub

    Private Sub FrmMain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then e.Handled = True
    End Sub

    Private Sub DbGCust_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DbGCust.DoubleClick
        ' Row is below 0 when the grid has no current row.
        If DbGCust.Row < 0 Or Not SysFunc.ScrAccess(SysVar.AR_MAINTENANCE, "W") Then Exit Sub
        ' Opens receipts for the customer of the double-clicked row.
        ShowForm(New PayInv(DbGCust.Columns("Cust_Id").Value.ToString))
    End Sub

    ''' <summary>
    ''' Opens a dialog owned by the main window and disposes it afterwards.
    ''' </summary>
    Private Sub ShowForm(ByVal fForm As Form)
        Cursor.Current = Cursors.WaitCursor
        fForm.ShowDialog(Me)
        fForm.Dispose()
        ' Without a window manager the main window is not activated again: reload as Activated does.
        FrmMain_Activated(Me, EventArgs.Empty)
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub TSMenu_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles TSMenu.ItemClicked
        ' Compared upper-cased, so the item names match whatever their case; unknown items do
        ' nothing.
        Select Case e.ClickedItem.Name.ToUpper
            Case "TSMENUAPPOINTMENT"
                mnuAppointments.PerformClick()
            Case "TSMENUWORKORDER"
                mnuWorkOrder.PerformClick()
            Case "TSMENUINVOICE"
                mnuInvoicing.PerformClick()
            Case "TSMENURECEIPTS"
                mnuReceiptsApplyPayments.PerformClick()
            Case "TSMENUCUSTOMER"
                mnuCustomer.PerformClick()
            Case "TSMENULABOUR"
                mnuTablesLabourRates.PerformClick()
            Case "TSMENUPAYABLES"
                mnuPayablesInvoices.PerformClick()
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
        ' Files are closed for both items. For Create New, cancelling NewSet reopens the files
        ' just closed. Otherwise OpenCompanyFile picks a file, and leaving it closes the program.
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
        ' Reindex and backup need write access to system maintenance.
        If Not SysFunc.ScrAccess(SysVar.SYSTEM_MAINTENANCE, "W") Then Exit Sub
        CloseFiles()
        ' Both open the file exclusively, so this process holds no connection meanwhile.
        If sender Is mnuFileReIndex Then
            ShowForm(New ReIndex(False))
        Else
            ShowForm(New Backup)
        End If
        ' The files are reopened after the form closes, whatever it did.
        ReOpenFiles()
    End Sub

    Private Sub mnuFileExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFileExit.Click
        If MsgBox("Exit Truck Repair Shop Invoicing System?", MsgBoxStyle.YesNo, "Exit") = MsgBoxResult.Yes Then
            ' Set so that FormClosing does not ask a second time.
            lByExit = True
            Me.Close()
        End If
    End Sub

    '------------------------------------------------------------------------------ Menus
    Private Sub mnuWorkOrder_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuWorkOrder.Click
        If SysFunc.ScrAccess(SysVar.WORKORDER_MAINTENANCE, "WV") Then ShowForm(New FrmWO(0))
    End Sub

    Private Sub mnuInvoicing_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuInvoicing.Click
        If SysFunc.ScrAccess(SysVar.INVOICE_MAINTENANCE, "WV") Then ShowForm(New FrmInv(0))
    End Sub

    Private Sub mnuPrintInvoice_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPrintInvoice.Click
        If Not SysFunc.ScrAccess(SysVar.INVOICE_MAINTENANCE, "WV") Then Exit Sub
        Dim fSch As New SchQInv(0)
        ' On OK the invoice chosen in SchQInv is read from SysVar.iInvoiceNum. SchQInv is disposed
        ' only after the print form closes.
        If fSch.ShowDialog(Me) = DialogResult.OK Then
            ShowForm(New PrInvoice(SysVar.iInvoiceNum, Nothing, "ONE", " "))
        End If
        fSch.Dispose()
    End Sub

    Private Sub mnuEstimates_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEstimates.Click
        If SysFunc.ScrAccess(SysVar.INVOICE_MAINTENANCE, "WV") Then ShowForm(New FrmEst)
    End Sub

    Private Sub mnuAppointments_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAppointments.Click, mnuSystemScheduler.Click
        ' Appointments and System Scheduler both open FrmSched and need write access to work
        ' orders.
        If SysFunc.ScrAccess(SysVar.WORKORDER_MAINTENANCE, "W") Then ShowForm(New FrmSched)
    End Sub

    Private Sub mnuSystemSchedulerRemove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSystemSchedulerRemove.Click
        ' Removing appointments needs the invoice supervisor right and opens no form.
        If SysFunc.ScrAccess(SysVar.INVOICE_SUPERVISOR, "W") Then FrmSched.RemoveAppointments()
    End Sub

    Private Sub mnuReminder_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuReminder.Click
        If SysFunc.ScrAccess(SysVar.CUSTOMER_MAINTENANCE, "WV") Then ShowForm(New FrmReminder)
    End Sub

    Private Sub mnuCustomer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCustomer.Click, mnuTablesCustomer.Click
        If SysFunc.ScrAccess(SysVar.CUSTOMER_MAINTENANCE, "WV") Then ShowForm(New FrmCust)
    End Sub

    Private Sub mnuParts_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPartsInventory.Click, mnuTablesPartsInventory.Click, mnuPartsCategory.Click
        If Not SysFunc.ScrAccess(SysVar.PARTS_MAINTENANCE, "WV") Then Exit Sub
        ' The item names are compared exactly as written; the Else branch serves both inventory
        ' items.
        Select Case CType(sender, ToolStripItem).Name
            Case "mnuPartsCategory" : ShowForm(New FrmPartCat)
            Case Else : ShowForm(New FrmParts)
        End Select
    End Sub

    Private Sub mnuPartsChange_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPartsPO.Click, mnuPartsReceiveInAdj.Click, mnuPartsReturnsCore.Click, mnuPartsInventoryInActive.Click, mnuGlobalChangePartPrice.Click, mnuPartsInventoryZero.Click
        If Not SysFunc.ScrAccess(SysVar.PARTS_MAINTENANCE, "W") Then Exit Sub
        Select Case CType(sender, ToolStripItem).Name
            Case "mnuPartsPO" : ShowForm(New FrmPO)
            Case "mnuPartsReceiveInAdj" : ShowForm(New FrmInAdj(""))
            Case "mnuPartsReturnsCore" : ShowForm(New FrmPartRet)
            Case "mnuPartsInventoryInActive" : ShowForm(New FrmPartList("ACTIVE"))
            Case "mnuGlobalChangePartPrice" : ShowForm(New FrmPartList("PRICE"))
            Case "mnuPartsInventoryZero"
                If MsgBox("Set All Inventory Items Quantity to Zero?", MsgBoxStyle.YesNo, "Parts Inventory") = MsgBoxResult.No Then Exit Sub
                ' Walks the parts in part number order from the first record.
                SysVar.TPartsTable.ActiveIndex = "PARTS_PARTNO"
                SysVar.TPartsTable.First()
                Do While Not SysVar.TPartsTable.EndOfTable
                    ' A record whose lock fails is skipped and keeps its quantity; Next runs
                    ' either way, so the loop still ends.
                    If DBFOpen.LockRecord(SysVar.TPartsTable, "Parts Inventory Record") Then
                        SysVar.TPartsTable.PutInt64("Qty", 0)
                        SysVar.TPartsTable.Post()
                        SysVar.TPartsTable.Unlock(SysVar.TPartsTable.CurrentRow.RowId)
                    End If
                    SysVar.TPartsTable.Next()
                Loop
        End Select
    End Sub

    Private Sub mnuReceipts_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuReceiptsApplyPayments.Click
        If SysFunc.ScrAccess(SysVar.AR_MAINTENANCE, "W") Then ShowForm(New PayInv(""))
    End Sub

    Private Sub mnuReceiptsRevPayment_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuReceiptsRevPayment.Click
        If SysFunc.ScrAccess(SysVar.AR_MAINTENANCE, "W") Then ShowForm(New PayRev)
    End Sub

    Private Sub mnuReceiptsDBCR_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuReceiptsDBCR.Click
        If Not SysFunc.ScrAccess(SysVar.AR_MAINTENANCE, "W") Then Exit Sub
        Dim fSch As New SchQInv(0)
        If fSch.ShowDialog(Me) = DialogResult.OK Then
            ' Yes opens a debit note, No a credit note, and Cancel opens nothing.
            Dim nAns As MsgBoxResult = MsgBox("Enter a Debit Note? (No = Credit Note)", MsgBoxStyle.YesNoCancel, "Debit / Credit Note")
            If nAns <> MsgBoxResult.Cancel Then
                ShowForm(New DCInvDet(SysVar.iInvoiceNum, IIf(nAns = MsgBoxResult.Yes, "DEBIT", "CREDIT")))
            End If
        End If
        fSch.Dispose()
    End Sub

    Private Sub mnuDecal_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDecalPurchase.Click, mnuDecalAssignDecal.Click, mnuDecalExpiryRange.Click, mnuDecaltoExpire.Click, mnuInspectionInspectionDefinition.Click, mnuInspectionUserDefinedInspection.Click
        If Not SysFunc.ScrAccess(SysVar.DECAL_MAINTENANCE, "WV") Then Exit Sub
        Select Case CType(sender, ToolStripItem).Name
            Case "mnuDecalPurchase" : ShowForm(New FrmDecPurch)
            Case "mnuDecalAssignDecal" : ShowForm(New FrmDecInvent)
            Case "mnuDecalExpiryRange" : ShowForm(New FrmDispDecal)
            Case "mnuDecaltoExpire"
                ' The decals expiring in the next 30 days.
                Dim fDisp As New FrmDispDecal
                ' The dates are set in Shown, after the form is displayed, and then the load is
                ' clicked. Example: opened on 1 March, the range is 1 March to 31 March.
                AddHandler fDisp.Shown, Sub()
                                            fDisp.C1DFromDate.Value = Now.Date
                                            fDisp.C1DToDate.Value = DateAdd(DateInterval.Day, 30, Now.Date)
                                            fDisp.btnLoad.PerformClick()
                                        End Sub
                ShowForm(fDisp)
            Case "mnuInspectionInspectionDefinition" : ShowForm(New FrmInsTab)
            Case "mnuInspectionUserDefinedInspection" : ShowForm(New FrmInspect)
        End Select
    End Sub

    Private Sub mnuTables_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTablesLabourRates.Click, mnuTablesVendor.Click, mnuTablesPaymentType.Click, mnuTablesEmployee.Click, mnuTablesGLCode.Click, mnuTablesVehicleMake.Click, mnuTablesCellProvider.Click, mnuTablesTxtMessages.Click
        ' Every table screen needs "WV" access to table data.
        If Not SysFunc.ScrAccess(SysVar.TABLEDATA_MAINTENANCE, "WV") Then Exit Sub
        Select Case CType(sender, ToolStripItem).Name
            Case "mnuTablesLabourRates" : ShowForm(New FrmLabour)
            Case "mnuTablesVendor" : ShowForm(New FrmVendor)
            Case "mnuTablesPaymentType" : ShowForm(New FrmPayType)
            Case "mnuTablesEmployee" : ShowForm(New FrmEmployee)
            Case "mnuTablesGLCode" : ShowForm(New FrmGLCode)
            Case "mnuTablesVehicleMake" : ShowForm(New FrmTrMake)
            Case "mnuTablesCellProvider" : ShowForm(New FrmCellProv)
            Case "mnuTablesTxtMessages" : ShowForm(New FrmTxtMsg)
        End Select
    End Sub

    Private Sub mnuPayables_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPayablesPayments.Click, mnuPayablesReverse.Click, mnuPayablesInvoices.Click, mnuPayablesType.Click
        ' Every payables item needs write access to payables.
        If Not SysFunc.ScrAccess(SysVar.AP_MAINTENANCE, "W") Then Exit Sub
        Select Case CType(sender, ToolStripItem).Name
            Case "mnuPayablesPayments" : ShowForm(New APPay)
            Case "mnuPayablesReverse" : ShowForm(New ApRev)
            Case "mnuPayablesInvoices" : ShowForm(New FrmPayable)
            Case "mnuPayablesType" : ShowForm(New FrmApType)
        End Select
    End Sub

    Private Sub mnuReports_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuReportsStatements.Click, mnuReportsInvListClosed.Click, mnuReportsInvListClosedInvNum.Click, mnuReportsInvoiceListOpen.Click, mnuReportsInvoiceListDueDate.Click, mnuReportsInvoiceListByCustomerUnit.Click, mnuReportsInvoiceListByGLCode.Click, mnuReportsInvoicePaidListByCustomer.Click, mnuReportsAgedAr.Click, mnuReportsSalesSummary.Click, mnuReportsOutInvoicebyCust.Click, mnuReportsOutStandingbyCust.Click, mnuReportsSubLetJobs.Click, mnuReportsInvoiceCostProfit.Click, mnuReportsSalesSummaryTaxes.Click, mnuReportsRecieptsList.Click, mnuReportsReceiptsSummary.Click, mnuReportsWorkOrderList.Click, mnuReportsWorkOrderDetailList.Click, mnuReportsQWOList.Click, mnuReportsTableCustomer.Click, mnuReportsTableLabour.Click, mnuReportsTableVendor.Click, mnuReportsPartsInventory.Click, mnuReportsPartsPurchasebyVendor.Click, mnuReportsPartsCategory.Click, mnuReportsPartsLocation.Click, mnuReportsPartsReorderList.Click, mnuReportsPartsCostList.Click, mnuReportsMVExpiry.Click, mnuReportsDecalExpiryFromVehicle.Click, mnuReportsVehicleLeinHolders.Click, mnuReportsScheduleMaint.Click, mnuReportsMiscLetterHead.Click, mnuPayablesReportsOutstandingList.Click, mnuPayablesReportsOutDueList.Click, mnuPayablesReportListbyInvDate.Click, mnuPayablesReportsListbyAcctype.Click, mnuPayablesReportsPaidList.Click, mnuReportsCashCustomerSalesOutstanding.Click, mnuReportsBadDebtListbyCust.Click, mnuReportsHoursList.Click, mnuReportsHoursCost.Click, mnuReportsDeposits.Click, mnuReportsInvLabCode.Click, mnuReportsPartsTransaction.Click, mnuReportsPartsSalesList.Click, mnuReportsPartsPOList.Click, mnuReportsPartsCoreList.Click, mnuReportsPartsCoreTrans.Click, mnuReportsPartsOutstandingCore.Click, mnuReportsDecalInspection.Click, mnuReportsMiscFaxCover.Click
        ' Every report needs "WV" report access. Both aged items open AgedAr, with True for the
        ' aged list and False for the outstanding list.
        If Not SysFunc.ScrAccess(SysVar.REPORTS_ACCESS, "WV") Then Exit Sub
        Select Case CType(sender, ToolStripItem).Name
            Case "mnuReportsStatements" : ShowForm(New PrState)
            Case "mnuReportsInvListClosed" : ShowForm(New PrInvList)
            Case "mnuReportsInvListClosedInvNum" : ShowForm(New PrInvNumList)
            Case "mnuReportsInvoiceListOpen" : ShowForm(New PrInvOpen)
            Case "mnuReportsInvoiceListDueDate" : ShowForm(New PrInvByDueDate)
            Case "mnuReportsInvoiceListByCustomerUnit" : ShowForm(New PrInvOutUnit)
            Case "mnuReportsInvoiceListByGLCode" : ShowForm(New PrInvByGl)
            Case "mnuReportsInvoicePaidListByCustomer" : ShowForm(New PrPaidInv)
            Case "mnuReportsAgedAr" : ShowForm(New AgedAr(True))
            Case "mnuReportsOutStandingbyCust" : ShowForm(New AgedAr(False))
            Case "mnuReportsSalesSummary" : ShowForm(New PrSumm)
            Case "mnuReportsOutInvoicebyCust" : ShowForm(New PrCustSales)
            Case "mnuReportsSubLetJobs" : ShowForm(New PrSubJobs)
            Case "mnuReportsInvoiceCostProfit" : ShowForm(New PrInvProfit)
            Case "mnuReportsSalesSummaryTaxes" : ShowForm(New PrTaxSub)
            Case "mnuReportsRecieptsList" : ShowForm(New PrRecDet)
            Case "mnuReportsReceiptsSummary" : ShowForm(New PrRecSum)
            Case "mnuReportsWorkOrderList" : ShowForm(New PrWordList)
            Case "mnuReportsWorkOrderDetailList" : ShowForm(New PrWordDet)
            Case "mnuReportsQWOList" : ShowForm(New PrWoList)
            Case "mnuReportsTableCustomer" : ShowForm(New PrCustList)
            Case "mnuReportsTableLabour" : ShowForm(New PrLabList)
            Case "mnuReportsTableVendor" : ShowForm(New PrVendList)
            Case "mnuReportsPartsInventory" : ShowForm(New PrParts)
            Case "mnuReportsPartsPurchasebyVendor" : ShowForm(New PrPartVend)
            Case "mnuReportsPartsCategory" : ShowForm(New PrPartCat)
            Case "mnuReportsPartsLocation" : ShowForm(New PrPartLoc)
            Case "mnuReportsPartsReorderList" : ShowForm(New PrReOrder)
            Case "mnuReportsPartsCostList" : ShowForm(New PrPartsCost)
            Case "mnuReportsMVExpiry" : ShowForm(New PrMvDec)
            Case "mnuReportsDecalExpiryFromVehicle" : ShowForm(New PrMvDecInv)
            Case "mnuReportsVehicleLeinHolders" : ShowForm(New PrLein)
            Case "mnuReportsScheduleMaint" : ShowForm(New PrSchMaint)
            Case "mnuReportsMiscLetterHead" : ShowForm(New PrLetterH)
            Case "mnuPayablesReportsOutstandingList" : ShowForm(New PrPayAge)
            Case "mnuPayablesReportsOutDueList" : ShowForm(New PrPayDue)
            Case "mnuPayablesReportListbyInvDate" : ShowForm(New PrPayList)
            Case "mnuPayablesReportsListbyAcctype" : ShowForm(New PrPayPAT)
            Case "mnuPayablesReportsPaidList" : ShowForm(New PrPayDet)
            Case "mnuReportsCashCustomerSalesOutstanding" : ShowForm(New PrCashOut)
            Case "mnuReportsBadDebtListbyCust" : ShowForm(New PrBadDebt)
            Case "mnuReportsHoursList" : ShowForm(New PrHours)
            Case "mnuReportsHoursCost" : ShowForm(New PrHoursCost)
            Case "mnuReportsDeposits" : ShowForm(New PrDeposit)
            Case "mnuReportsInvLabCode" : ShowForm(New PrInvLab)
            Case "mnuReportsPartsTransaction" : ShowForm(New PrPartTrans)
            Case "mnuReportsPartsSalesList" : ShowForm(New PrPartSales)
            Case "mnuReportsPartsPOList" : ShowForm(New PrPoList)
            Case "mnuReportsPartsCoreList" : ShowForm(New PrCoreList)
            Case "mnuReportsPartsCoreTrans" : ShowForm(New PrCoreTrans)
            Case "mnuReportsPartsOutstandingCore" : ShowForm(New PrCoreOut)
            Case "mnuReportsDecalInspection" : ShowForm(New PrDecIns)
            Case "mnuReportsMiscFaxCover" : ShowForm(New PrFaxCover)
        End Select
    End Sub

    Private Sub mnuGlobal_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuGlobalChangeLabourCode.Click, mnuGlobalChangeEmployeeCode.Click, mnuGlobalChangePartCat.Click, mnuGlobalChangeMergePart.Click, mnuGlobalChangeMergeUnitNo.Click, mnuGlobalChangeChangeInspectionDefinition.Click, mnuGlobalChangeCustCode.Click, mnuGlobalChangePartsCode.Click, mnuGlobalChangeVendor.Click, mnuGlobalChangeMergeCust.Click
        ' Global changes and merges need write access to system maintenance.
        If Not SysFunc.ScrAccess(SysVar.SYSTEM_MAINTENANCE, "W") Then Exit Sub
        Select Case CType(sender, ToolStripItem).Name
            Case "mnuGlobalChangeLabourCode" : ShowForm(New ChgLabNo)
            Case "mnuGlobalChangeEmployeeCode" : ShowForm(New ChgEmp)
            Case "mnuGlobalChangePartCat" : ShowForm(New ChgPartCat)
            Case "mnuGlobalChangeMergePart" : ShowForm(New MergePart)
            Case "mnuGlobalChangeMergeUnitNo" : ShowForm(New MergeUnitNo)
            Case "mnuGlobalChangeChangeInspectionDefinition" : ShowForm(New ChangeInsDef)
            Case "mnuGlobalChangeCustCode" : ShowForm(New ChgCust)
            Case "mnuGlobalChangePartsCode" : ShowForm(New ChgPart)
            Case "mnuGlobalChangeVendor" : ShowForm(New ChgVend)
            Case "mnuGlobalChangeMergeCust"
                ShowForm(New MergeCust)
                ' Set after ShowForm has returned, so the receivables grid reloads on the next
                ' activation or the next ShowForm.
                SysVar.iDispArList = True
        End Select
    End Sub

    Private Sub mnuSystem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSystemSalesTax.Click, mnuSystemPostingPeriod.Click, mnuSystemEstimatesDefault.Click, mnuSystemWODefault.Click, mnuSystemChequelayout.Click, mnuSystemLicense.Click, mnuSystemFileUpdate.Click, mnuSystemUser.Click, mnuSystemSysDefaults.Click, mnuSystemPartsDefault.Click, mnuSystemEMailDef.Click, mnuSystemLogo.Click, mnuSystemGridLayout.Click, mnuSystemDataIntegrity.Click, mnuSystemTeamViewer.Click, mnuSystemVehUpdate.Click, mnuSystemTruckIDUpdate.Click, mnuSystemSPPartsImport.Click
        ' Every System item below needs write access to system maintenance; Change Password and
        ' About do not check access.
        If Not SysFunc.ScrAccess(SysVar.SYSTEM_MAINTENANCE, "W") Then Exit Sub
        Select Case CType(sender, ToolStripItem).Name
            Case "mnuSystemSalesTax"
                ShowForm(New TaxDefault)
                ' The defaults are reloaded so the new tax settings take effect.
                SysFunc.LoadDefaults()
            Case "mnuSystemPostingPeriod"
                ShowForm(New FrmFiscalDates)
                ' The same post date rule as in OpenCompanyFile, applied to the fiscal dates just
                ' edited; the status bar then shows the result.
                SysVar.dPostDate = Today
                If Not DBFOpen.ValidatePostDate(Today) Then
                    SysVar.TSysValueTable.First()
                    SysVar.dPostDate = DBFOpen.GetDateData(SysVar.TSysValueTable, "FiscalEnd")
                End If
                SetStatusBar()
            Case "mnuSystemEstimatesDefault" : ShowForm(New EstDefault)
            Case "mnuSystemWODefault" : ShowForm(New WODefault)
            Case "mnuSystemChequelayout" : ShowForm(New FrmDesign)
            Case "mnuSystemLicense" : ShowForm(New LicKey)
            Case "mnuSystemUser" : ShowForm(New FrmUser)
            Case "mnuSystemSysDefaults"
                ShowForm(New SysDefault)
                ' The status bar texts are rebuilt after the defaults screen closes.
                SetStatusBar()
            Case "mnuSystemPartsDefault" : ShowForm(New PartDefault)
            Case "mnuSystemEMailDef" : ShowForm(New EMailDefault)
            ' These items call shared methods and show no dialog through ShowForm, so no
            ' receivables reload follows them.
            Case "mnuSystemLogo" : SysDefault.SelectLogo(Me)
            Case "mnuSystemGridLayout" : SysDefault.ResetGridLayouts()
            Case "mnuSystemDataIntegrity" : ShowForm(New FrmIntegrity)
            Case "mnuSystemTeamViewer" : SysDefault.RemoteSupport()
            Case "mnuSystemVehUpdate" : FrmIntegrity.VehicleInfoUpdate()
            Case "mnuSystemTruckIDUpdate" : FrmIntegrity.VehicleIdUpdate()
            Case "mnuSystemSPPartsImport" : ShowForm(New PartsImport)
            Case "mnuSystemFileUpdate"
                ' The update opens the file exclusively.
                CloseFiles()
                ShowForm(New UpdateStru)
                ReOpenFiles()
        End Select
    End Sub

    Private Sub mnuSystemChangePassword_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSystemChangePassword.Click
        ShowForm(New ChgPass)
    End Sub

    Private Sub mnuHelpFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuHelpFile.Click
        ' The help file is looked for in the program's startup folder.
        If IO.File.Exists(Application.StartupPath & "\Invoicing.chm") Then
            Help.ShowHelp(Me, Application.StartupPath & "\Invoicing.chm")
        Else
            MsgBox("Help file Invoicing.chm not found.", MsgBoxStyle.Exclamation, "Help")
        End If
    End Sub

    Private Sub mnuSystemAbout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSystemAbout.Click
        ShowForm(New frmAbout)
    End Sub

End Class
