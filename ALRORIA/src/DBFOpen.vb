' Provides the shared data access for one VistaDB database. OpenAllDbf opens the database through
' the DDA engine and puts each of its tables into a shared table variable, and CloseAllFiles
' closes them again. The shared iFileOpen flag records which of the two has run last. The typed
' Get...Data readers turn null fields into fixed defaults for the rest of the program, and
' ConStr/ReturnConn build and open ADO-style connections in read, write or exclusive mode.
' ValidatePostDate checks a posting date against the fiscal range held in the first SYSVALUE row.
' UpgradeOffSetFile rebuilds OFFSET rows from invoices and transactions, then moves the SysUpdate
' marker from 108 to 109.
Imports C1.Win.C1Input
Imports VistaDB
Imports VistaDB.DDA
Imports VistaDB.Provider
Imports VistaDB.Diagnostic
Module DBFOpen

    ''' <summary>
    ''' Returns a single space, not an empty string or Nothing, when the field is null. It also
    ''' returns a single space after showing a message box when VistaDB raises an error during the
    ''' read. Only VistaDBException is caught. Callers such as UpgradeOffSetFile trim the result, so
    ''' a null field and a blank field compare the same.
    ''' </summary>
    Public Function GetStrData(tTable As IVistaDBTable, cFieldName As String) As String
        Dim cTempField As String = " "

        Try
            If tTable.Get(cFieldName.ToString()).IsNull Then

                cTempField = " "
            Else
                cTempField = CType(tTable.Get(cFieldName.ToString()).Value, String)

            End If
        Catch ex As VistaDBException

            MsgBox(ex.Message & " Error in reading data", MsgBoxStyle.Critical, "Read failed")

        End Try

        Return cTempField.ToString()
    End Function

    ''' <summary>
    ''' A null field reads as 0.0. There is no Try here, so a bad field name or a failed conversion
    ''' raises to the caller. UpgradeOffSetFile depends on a null amount reading as 0, because it
    ''' then posts no offset line.
    ''' </summary>
    Public Function GetDoubleData(tTable As IVistaDBTable, cFieldName As String) As Double

        Dim nTempField As Double

        If tTable.Get(cFieldName.ToString()).IsNull Then

            nTempField = 0.0

        Else
            nTempField = CType(tTable.Get(cFieldName.ToString()).Value, Double)

        End If

        Return nTempField
    End Function

    ''' <summary>
    ''' A null field reads as 0. UpgradeOffSetFile compares this value with the invoice number to
    ''' decide where a run of TRANS rows ends, so a null Invoice in TRANS reads as 0 and ends that
    ''' run.
    ''' </summary>
    Public Function GetInt64Data(tTable As IVistaDBTable, cFieldName As String) As Long

        Dim nTempField As Long

        If tTable.Get(cFieldName.ToString()).IsNull Then

            nTempField = 0

        Else
            nTempField = CType(tTable.Get(cFieldName.ToString()).Value, Long)

        End If

        Return nTempField
    End Function

    ''' <summary>
    ''' A null field reads as 0. CType narrows the stored value to Integer, so a value outside the
    ''' Integer range raises OverflowException here rather than being cut down.
    ''' </summary>
    Public Function GetInt32Data(tTable As IVistaDBTable, cFieldName As String) As Integer

        Dim nTempField As Integer

        If tTable.Get(cFieldName.ToString()).IsNull Then

            nTempField = 0

        Else
            nTempField = CType(tTable.Get(cFieldName.ToString()).Value, Integer)

        End If

        Return nTempField
    End Function

    ''' <summary>
    ''' A null field reads as False, so a caller cannot tell a missing flag from one set to False.
    ''' </summary>
    Public Function GetBooleanData(tTable As IVistaDBTable, cFieldName As String) As Boolean

        Dim lTempField As Boolean

        If tTable.Get(cFieldName.ToString()).IsNull Then

            lTempField = False

        Else
            lTempField = CType(tTable.Get(cFieldName.ToString()).Value, Boolean)

        End If

        Return lTempField
    End Function

    ''' <summary>
    ''' A null date reads as today's date with the time dropped, not as a minimum date. Callers
    ''' therefore cannot tell a missing date from today.
    ''' </summary>
    Public Function GetDateData(tTable As IVistaDBTable, cFieldName As String) As Date

        Dim dTempField As Date

        If tTable.Get(cFieldName.ToString()).IsNull Then

            dTempField = Now().Date

        Else
            dTempField = CDate(tTable.Get(cFieldName.ToString()).Value)

        End If

        Return dTempField
    End Function

    ''' <summary>
    ''' Locks the table's current row. The result is False only when the VistaDB error id is 164,
    ''' and then a message box is shown. Any other VistaDBException is swallowed and the result
    ''' stays True. After a successful lock, callers must Post and then Unlock that row, as
    ''' UpgradeOffSetFile does.
    ''' </summary>
    Public Function LockRecord(tTable As IVistaDBTable, cMsg As String) As Boolean

        Dim lGoodLock As Boolean = True
        Try
            tTable.Lock(tTable.CurrentRow.RowId)
        Catch ex As VistaDBException
            If ex.ErrorId = 164 Then
                lGoodLock = False
                MsgBox(ex.Message & " Lock failed", MsgBoxStyle.Critical, "Record lock failed")

            End If

        End Try

        Return lGoodLock
    End Function
    ''' <summary>
    ''' Closes the shared TConn and reopens the same object in read-only mode through ReturnConn, so
    ''' the connection picks up the current database path and file name. Errors from Open propagate,
    ''' and the result is otherwise always True.
    ''' </summary>
    Public Function ResetTConn() As Boolean
        TConn.Close()
        TConn = ReturnConn(TConn, "R")

        Return True
    End Function

    ''' <summary>
    ''' Returns the same connection object it was given, now opened. A connection's string cannot be
    ''' changed while it is open, which is why ResetTConn closes TConn before passing it in.
    ''' </summary>
    Public Function ReturnConn(Conn As VistaDBConnection, cR As String) As VistaDBConnection

        Conn.ConnectionString = ConStr(cR)
        Conn.Open()

        Return Conn
    End Function

    ''' <summary>
    ''' Builds the data source by joining the trimmed path and the trimmed file name with no
    ''' separator, so the path must end with its own separator. The mode letter is matched without
    ''' regard to case. For example, "w" becomes "W" and gives NonexclusiveReadWrite. "R" gives
    ''' shared read-only, and "E" gives exclusive read-write. Any other letter leaves the builder's
    ''' default open mode.
    ''' </summary>
    Public Function ConStr(cRead As String) As String

        Dim csb As New VistaDBConnectionStringBuilder()

        csb.DataSource = iDataFilePath.ToString().Trim() & iDataFileName.ToString().Trim()

        If cRead.ToString().ToUpper() = "R" Then

            csb.OpenMode = VistaDBDatabaseOpenMode.NonexclusiveReadOnly

        End If
        If cRead.ToString().ToUpper() = "W" Then

            csb.OpenMode = VistaDBDatabaseOpenMode.NonexclusiveReadWrite

        End If
        If cRead.ToString().ToUpper() = "E" Then

            csb.OpenMode = VistaDBDatabaseOpenMode.ExclusiveReadWrite

        End If

        ' Pooling, with 5 to 50 connections, is set only for read-only connections. Write and
        ' exclusive connections are not pooled.
        If cRead.ToString().ToUpper() = "R" Then

            csb.Pooling = True
            csb.MinPoolSize = 5
            csb.MaxPoolSize = 50

        End If

        Return csb.ConnectionString

    End Function

    ''' <summary>
    ''' Opens the named table on the shared DDA database VDatabase. The two False arguments ask for
    ''' a table that is neither exclusive nor read-only. This function does not check that VDatabase
    ''' is open; OpenAllDbf opens it before calling here.
    ''' </summary>
    Public Function OpenOneFile(ByVal cFile As String) As IVistaDBTable

        Dim tTable As IVistaDBTable = VDatabase.OpenTable(cFile.ToString(), False, False)

        Return tTable

    End Function

    ''' <summary>
    ''' Closes every table variable that OpenAllDbf fills, then the database itself, and then clears
    ''' iFileOpen. It must follow a successful OpenAllDbf: a table variable that was never assigned
    ''' is Nothing, and its Close call would throw before the database is closed. The result is
    ''' always True.
    ''' </summary>
    Public Function CloseAllFiles() As Boolean

        TAPTypeTable.Close()
        TCashTable.Close()
        TCustomerTable.Close()
        TCashCustTable.Close()
        TCCNumTable.Close()
        TColletTable.Close()
        TCoreAdjTable.Close()
        TCustAppTable.Close()
        TDepositTable.Close()
        TInvoiceTable.Close()
        TEmpNoteTable.Close()
        TSysValueTable.Close()
        TEstimateTable.Close()
        TEstLabTable.Close()
        TPayTypeTable.Close()
        TTransTable.Close()
        TEstPartTable.Close()
        TPassWdTable.Close()
        TInAdjTable.Close()
        TInterestTable.Close()
        TInvLabTable.Close()
        TInvNoteTable.Close()
        TInvPartTable.Close()
        TLabourTable.Close()
        TPartsTable.Close()
        TStaffTable.Close()
        TVendorTable.Close()
        TPayableTable.Close()
        TPayCashTable.Close()
        TPayDetTable.Close()
        TWOrderTable.Close()
        TWordDetTable.Close()
        TPOTable.Close()
        TPODetTable.Close()
        TGrLayoutTable.Close()
        TTruckTable.Close()
        TPartRetTable.Close()
        TPartRDetTable.Close()
        TEmpHoursTable.Close()
        TSubLetTable.Close()
        TDecalTable.Close()
        TInspectTable.Close()
        TInsDetTable.Close()
        TInsTabTable.Close()
        TDecPurchTable.Close()
        TDecInvTable.Close()
        TTrOwnTable.Close()
        TMaintSchTable.Close()
        TWOLabTable.Close()
        TWOPartTable.Close()
        TPartCatTable.Close()
        TOffSetTable.Close()
        TTrDocTable.Close()
        TPartPicTable.Close()
        TGCodeTable.Close()
        TCustDocTable.Close()
        TTrMakeTable.Close()
        TLabPartTable.Close()
        TTxtMsgTable.Close()
        TCellProvTable.Close()
        TCrossPartTable.Close()
        TReOpenTable.Close()
        TCustMsgTable.Close()

        ' Pooled read-only connections from ConStr can stay open after their owners close them.
        ' Clearing every pool before closing the DDA database releases those connections too.
        VistaDBConnection.ClearAllPools()

        VDatabase.Close()

        iFileOpen = False

        Return True

    End Function

    ''' <summary>
    ''' Opens the database in shared read-write mode. If VistaDB refuses, a message is shown and the
    ''' function returns False with no table opened. On success it makes sure CROSSPART exists,
    ''' opens all 63 tables into their shared variables, fills TRMAKE and CELLPROV from XML when
    ''' they are empty, and sets iFileOpen. Errors raised while opening tables or importing are not
    ''' caught here.
    ''' </summary>
    Public Function OpenAllDbf() As Boolean

        Dim lOpen As Boolean = True

        Dim iTemp As Integer
        Dim cFront As String, cFixed As String

        Try
            VDatabase = VistaDBEngine.Connections.OpenDDA().OpenDatabase(iDataFilePath.ToString() & iDataFileName.ToString(), VistaDBDatabaseOpenMode.NonexclusiveReadWrite, Nothing)

        Catch ex As VistaDBException
            lOpen = False
            MsgBox("CANNOT Open Database. Database locked by Another User. " & ex.Message, MsgBoxStyle.Critical, "System Data File Access")
        End Try

        If Not lOpen Then
            Return lOpen
        End If

        lOpen = True

        ' CROSSPART is imported from CROSSPART.XML in the application's startup folder when the
        ' table is missing. This has to happen before the open loop below, because that loop opens
        ' CROSSPART.
        If Not VDatabase.ContainsTable("CROSSPART") Then

            VDatabase.ImportXml(Application.StartupPath & "\" & "CROSSPART.XML", VistaDBXmlReadMode.IgnoreSchema, True)

        End If

        ' Bound 63 gives slots 0 to 63, and slot 0 is never used, so the loop runs from 1 to 63.
        ' To add a table, raise this bound and the loop limit, add the name and a Case below, and
        ' add a matching Close in CloseAllFiles.
        Dim cFileList(63) As String

        iTemp = 0

        cFileList(1) = "CASH"
        cFileList(2) = "CUSTOMER"
        cFileList(3) = "CASHCUST"
        cFileList(4) = "DEPOSIT"
        cFileList(5) = "EMPNOTE"
        cFileList(6) = "ESTIMATE"
        cFileList(7) = "ESTLAB"
        cFileList(8) = "PASSWD"
        cFileList(9) = "PAYTYPE"
        cFileList(10) = "SYSVALUE"
        cFileList(11) = "TRANS"
        cFileList(12) = "ESTPART"
        cFileList(13) = "INADJ"
        cFileList(14) = "INTEREST"
        cFileList(15) = "INVLAB"
        cFileList(16) = "INVNOTE"
        cFileList(17) = "INVOICE"
        cFileList(18) = "INVPART"
        cFileList(19) = "LABOUR"
        cFileList(20) = "PARTS"
        cFileList(21) = "STAFF"
        cFileList(22) = "VENDOR"
        cFileList(23) = "PAYABLE"
        cFileList(24) = "PAYDET"
        cFileList(25) = "PAYCASH"
        cFileList(26) = "APTYPE"
        cFileList(27) = "WORDER"
        cFileList(28) = "WORDDET"
        cFileList(29) = "PO"
        cFileList(30) = "PODET"
        cFileList(31) = "GRLAYOUT"
        cFileList(32) = "TRUCK"
        cFileList(33) = "CCNUM"
        cFileList(34) = "PARTRET"
        cFileList(35) = "PARTRDET"
        cFileList(36) = "COREADJ"
        cFileList(37) = "EMPHOURS"
        cFileList(38) = "SUBLET"
        cFileList(39) = "DECAL"
        cFileList(40) = "CUSTAPP"
        cFileList(41) = "INSPECT"
        cFileList(42) = "INSDET"
        cFileList(43) = "INSTAB"
        cFileList(44) = "DECPURCH"
        cFileList(45) = "DECINV"
        cFileList(46) = "COLLET"
        cFileList(47) = "MAINTSCH"
        cFileList(48) = "TROWN"
        cFileList(49) = "WOLAB"
        cFileList(50) = "WOPART"
        cFileList(51) = "PARTCAT"
        cFileList(52) = "OFFSET"
        cFileList(53) = "TRDOC"
        cFileList(54) = "PARTPIC"
        cFileList(55) = "GCODE"
        cFileList(56) = "CUSTDOC"
        cFileList(57) = "TRMAKE"
        cFileList(58) = "LABPART"
        cFileList(59) = "TXTMSG"
        cFileList(60) = "CELLPROV"
        cFileList(61) = "CROSSPART"
        cFileList(62) = "CUSTMSG"
        cFileList(63) = "REOPEN"

        For iTemp = 1 To 63

            cFront = cFileList(iTemp).ToString()

            cFixed = cFront.ToString()

            ' Each name is mapped to its shared table variable. A name with no matching Case is
            ' skipped without any error, which leaves its variable unassigned.
            Select Case cFixed

                Case "CASH"

                    TCashTable = OpenOneFile("CASH")

                Case "CASHCUST"

                    TCashCustTable = OpenOneFile("CASHCUST")

                Case "CUSTOMER"

                    TCustomerTable = OpenOneFile("CUSTOMER")

                Case "DEPOSIT"

                    TDepositTable = OpenOneFile("DEPOSIT")

                Case "PASSWD"

                    TPassWdTable = OpenOneFile("PASSWD")

                Case "INVOICE"

                    TInvoiceTable = OpenOneFile("INVOICE")

                Case "SYSVALUE"

                    TSysValueTable = OpenOneFile("SYSVALUE")

                Case "ESTIMATE"

                    TEstimateTable = OpenOneFile("ESTIMATE")

                Case "EMPNOTE"

                    TEmpNoteTable = OpenOneFile("EMPNOTE")

                Case "ESTLAB"

                    TEstLabTable = OpenOneFile("ESTLAB")

                Case "PAYTYPE"

                    TPayTypeTable = OpenOneFile("PAYTYPE")

                Case "TRANS"

                    TTransTable = OpenOneFile("TRANS")

                Case "ESTPART"

                    TEstPartTable = OpenOneFile("ESTPART")

                Case "INADJ"

                    TInAdjTable = OpenOneFile("INADJ")

                Case "INTEREST"

                    TInterestTable = OpenOneFile("INTEREST")

                Case "INVLAB"

                    TInvLabTable = OpenOneFile("INVLAB")

                Case "INVNOTE"

                    TInvNoteTable = OpenOneFile("INVNOTE")

                Case "INVPART"

                    TInvPartTable = OpenOneFile("INVPART")

                Case "LABOUR"

                    TLabourTable = OpenOneFile("LABOUR")

                Case "PARTS"

                    TPartsTable = OpenOneFile("PARTS")

                Case "STAFF"

                    TStaffTable = OpenOneFile("STAFF")

                Case "VENDOR"

                    TVendorTable = OpenOneFile("VENDOR")

                Case "PAYABLE"

                    TPayableTable = OpenOneFile("PAYABLE")

                Case "PAYCASH"

                    TPayCashTable = OpenOneFile("PAYCASH")

                Case "PAYDET"

                    TPayDetTable = OpenOneFile("PAYDET")

                Case "APTYPE"

                    TAPTypeTable = OpenOneFile("APTYPE")

                Case "WORDER"

                    TWOrderTable = OpenOneFile("WORDER")

                Case "WORDDET"

                    TWordDetTable = OpenOneFile("WORDDET")

                Case "PO"

                    TPOTable = OpenOneFile("PO")

                Case "PODET"

                    TPODetTable = OpenOneFile("PODET")

                Case "GRLAYOUT"

                    TGrLayoutTable = OpenOneFile("GRLAYOUT")

                Case "TRUCK"

                    TTruckTable = OpenOneFile("TRUCK")

                Case "CCNUM"

                    TCCNumTable = OpenOneFile("CCNUM")

                Case "PARTRET"

                    TPartRetTable = OpenOneFile("PARTRET")

                Case "PARTRDET"

                    TPartRDetTable = OpenOneFile("PARTRDET")

                Case "COREADJ"

                    TCoreAdjTable = OpenOneFile("COREADJ")

                Case "EMPHOURS"

                    TEmpHoursTable = OpenOneFile("EMPHOURS")

                Case "SUBLET"

                    TSubLetTable = OpenOneFile("SUBLET")

                Case "DECAL"

                    TDecalTable = OpenOneFile("DECAL")

                Case "CUSTAPP"

                    TCustAppTable = OpenOneFile("CUSTAPP")

                Case "INSPECT"

                    TInspectTable = OpenOneFile("INSPECT")

                Case "INSDET"

                    TInsDetTable = OpenOneFile("INSDET")

                Case "INSTAB"

                    TInsTabTable = OpenOneFile("INSTAB")

                Case "DECPURCH"

                    TDecPurchTable = OpenOneFile("DECPURCH")

                Case "DECINV"

                    TDecInvTable = OpenOneFile("DECINV")

                Case "COLLET"

                    TColletTable = OpenOneFile("COLLET")

                Case "TROWN"

                    TTrOwnTable = OpenOneFile("TROWN")

                Case "MAINTSCH"

                    TMaintSchTable = OpenOneFile("MAINTSCH")

                Case "WOLAB"

                    TWOLabTable = OpenOneFile("WOLAB")

                Case "WOPART"

                    TWOPartTable = OpenOneFile("WOPART")

                Case "PARTCAT"

                    TPartCatTable = OpenOneFile("PARTCAT")

                Case "OFFSET"

                    TOffSetTable = OpenOneFile("OFFSET")

                Case "TRDOC"

                    TTrDocTable = OpenOneFile("TRDOC")

                Case "PARTPIC"

                    TPartPicTable = OpenOneFile("PARTPIC")

                Case "GCODE"

                    TGCodeTable = OpenOneFile("GCODE")

                Case "CUSTDOC"

                    TCustDocTable = OpenOneFile("CUSTDOC")

                Case "TRMAKE"

                    TTrMakeTable = OpenOneFile("TRMAKE")

                Case "LABPART"

                    TLabPartTable = OpenOneFile("LABPART")

                Case "TXTMSG"

                    TTxtMsgTable = OpenOneFile("TXTMSG")

                Case "CELLPROV"

                    TCellProvTable = OpenOneFile("CELLPROV")

                Case "CROSSPART"

                    TCrossPartTable = OpenOneFile("CROSSPART")

                Case "REOPEN"

                    TReOpenTable = OpenOneFile("REOPEN")

                Case "CUSTMSG"

                    TCustMsgTable = OpenOneFile("CUSTMSG")

            End Select

        Next

        ' These checks come after the open loop because they read RowCount from the opened tables.
        ' An empty TRMAKE or CELLPROV gets rows inserted from its XML file in the startup folder.
        ' The transfer list is cleared after each import so that the next import starts with an
        ' empty list.
        If TTrMakeTable.RowCount = 0 Then
            VDatabase.AddToXmlTransferList("TRMAKE")
            VDatabase.ImportXml(Application.StartupPath & "\TRMAKE.XML", VistaDBXmlReadMode.InsertRows, True)
            VDatabase.ClearXmlTransferList()
        End If
        If TCellProvTable.RowCount = 0 Then
            VDatabase.AddToXmlTransferList("CELLPROV")
            VDatabase.ImportXml(Application.StartupPath & "\CELLPROV.XML", VistaDBXmlReadMode.InsertRows, True)
            VDatabase.ClearXmlTransferList()
        End If
        iFileOpen = True

        cFileList = Nothing
        iTemp = 0

        Return lOpen
    End Function

    ''' <summary>
    ''' Reads FiscalStart and FiscalEnd from the first SYSVALUE row, and treats a date inside that
    ''' range, ends included, as good. If the date equals FiscalEnd and today is already past
    ''' FiscalEnd, the user may choose to move on. A date that is not good, or a user who chose to
    ''' move on, opens FrmFiscalDates modally. The range is then read again and the date rechecked,
    ''' and the result of that recheck is returned.
    ''' </summary>
    Public Function ValidatePostDate(dPDate As Date) As Boolean

        Dim lGoodDate As Boolean = False
        Dim lEndTrans As Boolean = False
        TSysValueTable.First()

        ' When either bound is null, the first check leaves the date not good. The warning and the
        ' fiscal dates form then follow.
        If Not TSysValueTable.Get("FiscalStart").IsNull And Not TSysValueTable.Get("FiscalEnd").IsNull Then

            If dPDate.Date >= TSysValueTable.Get("FiscalStart").Value And dPDate.Date <= TSysValueTable.Get("FiscalEnd").Value Then
                lGoodDate = True
                If dPDate.Date = TSysValueTable.Get("FiscalEnd").Value Then

                    If Today.Date > TSysValueTable.Get("FiscalEnd").Value Then
                        ' Example: the posting date equals FiscalEnd, today is one day later, and
                        ' the user answers Yes. lGoodDate becomes False and lEndTrans becomes
                        ' True, so the warning below is skipped and the form opens straight away.
                        If MsgBox("Todays Date is past last day of Transaction Post Date. Move Transaction Date forward to New Posting Period?", MsgBoxStyle.YesNo, "Transaction Posting Date") = MsgBoxResult.Yes Then

                            lGoodDate = False
                            lEndTrans = True

                        End If

                    End If

                End If

            End If

        End If

        If Not lGoodDate Then

            If lEndTrans = False Then

                MsgBox("Todays date is not within Transaction Posting Period. Transactions will be posted on last day of the Posting Period. To move forward to new period please set the Transaction Postings dates range.", MsgBoxStyle.Critical, "Transaction Posting Date")

            End If
            ' The wait cursor covers the creation of the form, and the default cursor is restored
            ' after the modal dialog closes.
            Cursor.Current = Cursors.WaitCursor
            Dim frmMod As New FrmFiscalDates()

            frmMod.ShowDialog()
            Cursor.Current = Cursors.Default
        End If

        ' The range is read again because FrmFiscalDates may have changed it. This second check
        ' can only turn a bad date into a good one. If the form moves the range past the posting
        ' date, lGoodDate stays False, and the function returns False.
        TSysValueTable.First()

        If Not TSysValueTable.Get("FiscalStart").IsNull And Not TSysValueTable.Get("FiscalEnd").IsNull Then

            If dPDate.Date >= TSysValueTable.Get("FiscalStart").Value And dPDate.Date <= TSysValueTable.Get("FiscalEnd").Value Then
                lGoodDate = True

            End If

        End If


        lEndTrans = False
        Return lGoodDate

    End Function
    ''' <summary>
    ''' Appends one unposted OFFSET row, numbered by ReturnNextOFFNum and dated with the date part
    ''' of the shared dPostDate. The row is posted and then unlocked. The amount is stored exactly
    ''' as passed, so callers choose its sign. Errors propagate, and the result is otherwise always
    ''' True.
    ''' </summary>
    Public Function PostOffset(cCust As String, nTrans As Long, nInv As Long, nAmt As Double, cTrType As String, cLType As String) As Boolean

        Dim nOffNum As Long
        nOffNum = ReturnNextOFFNum()
        TOffSetTable.Insert()
        TOffSetTable.PutString("Cust_Id", cCust.ToString())
        TOffSetTable.PutInt64("TransNo", nTrans)
        TOffSetTable.PutInt64("OffNum", nOffNum)
        TOffSetTable.PutInt64("Invoice", nInv)
        TOffSetTable.PutDouble("Amount", nAmt)
        TOffSetTable.PutDateTime("TransDate", dPostDate.Date)
        TOffSetTable.PutString("TransType", cTrType.ToString())
        TOffSetTable.PutString("LineType", cLType.ToString())
        TOffSetTable.PutBoolean("Posted", False)

        TOffSetTable.Post()
        TOffSetTable.Unlock(TOffSetTable.CurrentRow.RowId)
        nOffNum = 0
        Return True

    End Function

    ''' <summary>
    ''' Works like PostOffset, but the row is dated with TransDate from the current TTransTable row,
    ''' so the caller must first place TTransTable on the transaction. A null TransDate makes CDate
    ''' throw.
    ''' </summary>
    Private Function PostOffsetTemp(cCust As String, nTrans As Long, nInv As Long, nAmt As Double, cTrType As String, cLType As String) As Boolean

        Dim nOffNum As Long
        nOffNum = ReturnNextOFFNum()
        TOffSetTable.Insert()
        TOffSetTable.PutString("Cust_Id", cCust.ToString())
        TOffSetTable.PutInt64("TransNo", nTrans)
        TOffSetTable.PutInt64("OffNum", nOffNum)
        TOffSetTable.PutInt64("Invoice", nInv)
        TOffSetTable.PutDouble("Amount", nAmt)
        TOffSetTable.PutDateTime("TransDate", CDate(TTransTable.Get("TransDate").Value))
        TOffSetTable.PutString("TransType", cTrType.ToString())
        TOffSetTable.PutString("LineType", cLType.ToString())
        TOffSetTable.PutBoolean("Posted", False)

        TOffSetTable.Post()
        TOffSetTable.Unlock(TOffSetTable.CurrentRow.RowId)
        nOffNum = 0
        Return True

    End Function

    ''' <summary>
    ''' Walks the invoices in INVOICE_INVOICE order. For each invoice it visits the matching TRANS
    ''' rows and writes offsets for every transaction that has no OFFSET row yet. A payment gets one
    ''' row holding minus its Total. Any other transaction type gets one row for each nonzero amount
    ''' field on the invoice. Example: Parts 100, Labour 50, Discount 10 and GST 7.5 give rows of
    ''' -100, -50, +10 and -7.5. Only the discount keeps its sign.
    ''' </summary>
    Public Function UpgradeOffSetFile() As Boolean

        Dim nTrans As Long = 0, nInv As Long = 0
        Dim cCust As String = ""
        Dim nAmt As Double = 0.0

        TInvoiceTable.ActiveIndex = "INVOICE_INVOICE"

        TInvoiceTable.First()

        Do Until TInvoiceTable.EndOfTable

            nInv = GetInt64Data(TInvoiceTable, "Invoice")


            cCust = GetStrData(TInvoiceTable, "Cust_Id").ToString().Trim()

            TTransTable.ActiveIndex = "TRANS_INVOICE"
            ' Find places TTransTable on the first row for this invoice number. The inner loop
            ' then moves forward until Invoice changes or the table ends, so it relies on
            ' TRANS_INVOICE staying the active order.
            If TTransTable.Find("INVOICE:" & nInv, "TRANS_INVOICE", True, False) Then

                Do Until Not GetInt64Data(TTransTable, "Invoice") = nInv Or TTransTable.EndOfTable

                    nTrans = GetInt64Data(TTransTable, "TransNo")

                    ' A transaction that already has an OFFSET row is skipped. A second run
                    ' therefore adds no duplicates, even after a run that stopped part way.
                    If Not TOffSetTable.Find("TRANSNO:" & nTrans, "OFFSET_TRANSNO", False, False) Then
                        If GetStrData(TTransTable, "TransType").ToString().Trim() = "P" Then

                            PostOffsetTemp(cCust.ToString(), nTrans, nInv, GetDoubleData(TTransTable, "Total") * -1.0, "P", "PAYMENT")

                        Else

                            ' The amounts come from the invoice row, not from the transaction. An
                            ' invoice with several non-payment transactions therefore gets the
                            ' full set of lines once for each of those transactions.
                            nAmt = GetDoubleData(TInvoiceTable, "Parts")

                            If nAmt <> 0 Then

                                PostOffsetTemp(cCust.ToString(), nTrans, nInv, nAmt * -1.0, "I", "PARTS")

                            End If
                            nAmt = GetDoubleData(TInvoiceTable, "Labour")

                            If nAmt <> 0 Then

                                PostOffsetTemp(cCust.ToString(), nTrans, nInv, nAmt * -1.0, "I", "LABOUR")

                            End If
                            nAmt = GetDoubleData(TInvoiceTable, "Discount")

                            If nAmt <> 0 Then

                                PostOffsetTemp(cCust.ToString(), nTrans, nInv, nAmt, "I", "DISCOUNT")

                            End If
                            nAmt = GetDoubleData(TInvoiceTable, "Supplies")

                            If nAmt <> 0 Then

                                PostOffsetTemp(cCust.ToString(), nTrans, nInv, nAmt * -1.0, "I", "SUPPLIES")

                            End If
                            nAmt = GetDoubleData(TInvoiceTable, "PST")

                            If nAmt <> 0 Then

                                PostOffsetTemp(cCust.ToString(), nTrans, nInv, nAmt * -1.0, "I", "PST")

                            End If
                            nAmt = GetDoubleData(TInvoiceTable, "GST")

                            If nAmt <> 0 Then

                                PostOffsetTemp(cCust.ToString(), nTrans, nInv, nAmt * -1.0, "I", "GST")

                            End If
                            nAmt = GetDoubleData(TInvoiceTable, "OtherTAX1")

                            If nAmt <> 0 Then

                                PostOffsetTemp(cCust.ToString(), nTrans, nInv, nAmt * -1.0, "I", "OTAX1")

                            End If
                            nAmt = GetDoubleData(TInvoiceTable, "OtherTAX2")

                            If nAmt <> 0 Then

                                PostOffsetTemp(cCust.ToString(), nTrans, nInv, nAmt * -1.0, "I", "OTAX2")

                            End If
                        End If


                    End If

                    TTransTable.Next()

                Loop

            End If

            TInvoiceTable.Next()

        Loop

        ' The marker changes only from 108 to 109, and only while the SYSVALUE row is locked. If
        ' the lock fails, the marker stays at 108. Running this again then adds no rows for
        ' transactions that already have offsets, because of the check above.
        TSysValueTable.First()

        If GetInt64Data(TSysValueTable, "SysUpdate") = 108 Then

            If LockRecord(TSysValueTable, "System Defaults File") Then

                TSysValueTable.PutInt64("SysUpdate", 109)

                TSysValueTable.Post()

                TSysValueTable.Unlock(TSysValueTable.CurrentRow.RowId)

            End If

        End If
        Return True
    End Function
End Module
