' Opens the data file in exclusive read-write mode, rebuilds the file-name index on the INDDATE
' table, and fills a date and user text-box pair for each known data file from its INDDATE row.
' LoadIndFile runs first from the Load handler. It sets the shared vDb connection and creates
' INDDATE_FILENAME, which the Find calls in UpDateIndDate depend on. UpDateIndDate later writes
' today's date and the current iUserId for one file, then shows them in that file's text boxes.
' The shared tTable is reopened and closed by each routine that uses it. FormClosing releases vDb
' unless lClosed shows the open failed.
Imports System.Math
Imports System.IO
Imports VistaDB.DDA
Imports System.Data.SqlClient
Imports VistaDB
Imports VistaDB.Provider
Imports VistaDB.Diagnostic


Partial Public Class ReIndex
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region
    ''' <summary>
    ''' Reads the IndDate column of whatever row tTable is positioned on, so the caller must Find or
    ''' write that row first. A null date returns a single space rather than an empty string, which
    ''' blanks the text box. Any other value is formatted month/day/year with two-digit month and
    ''' day and a four-digit year.
    ''' </summary>
    Private Function LoadSetIndDate() As String

        Dim dIndDate As String
        dIndDate = " "

        If Not tTable.Get("IndDate").IsNull Then
            dIndDate = Format$(tTable.Get("IndDate").Value, "MM/dd/yyyy")
        End If

        Return dIndDate.ToString

    End Function

    ''' <summary>
    ''' Reads UserId from tTable's current row through DBFOpen.GetStrData and trims the result. The
    ''' same positioning precondition as LoadSetIndDate applies.
    ''' </summary>
    Private Function LoadSetUserId() As String
        Return DBFOpen.GetStrData(tTable, "UserId").ToString.Trim
    End Function

    ''' <summary>
    ''' Creates or updates the INDDATE row for one file, then refreshes that file's text boxes on
    ''' the form. vDb must already be open and INDDATE_FILENAME must exist, so this is only usable
    ''' after LoadIndFile has returned True. The table is opened here and closed at the end of every
    ''' call.
    ''' </summary>
    Private Sub UpDateIndDate(ByVal cFile As String)
        tTable = vDb.OpenTable("INDDATE", True, False)

        ' Names shorter than eight characters pass through SysFunc.FillInSpace with width 8 before
        ' the lookup. Longer names go on unchanged, so the search key depends on the length of the
        ' name passed in.
        If cFile.ToString.Length < 8 Then
            cFile = SysFunc.FillInSpace(cFile.ToString, 8)
        End If

        ' Upper-casing makes "cash" and "CASH" produce the same key and the same stored FileName.
        cFile = cFile.ToString.ToUpper

        'See if a record exists..
        If tTable.Find("FILENAME:" & SysFunc.PrepareStr(cFile.ToString), "INDDATE_FILENAME", False, False) Then
            ' An existing row only has its date and user replaced; its FileName stays as first
            ' stored. Post commits the edit.
            tTable.PutDateTime("IndDate", Now.Date)
            tTable.PutString("UserId", iUserId.ToString)
            tTable.Post()
        Else
            ' No row was found, so a new one is inserted with all three columns. The uppercased,
            ' possibly padded name becomes its FileName.
            tTable.Insert()
            tTable.PutString("UserId", iUserId.ToString)
            tTable.PutString("FileName", cFile.ToString)
            tTable.PutDateTime("IndDate", Now.Date)
            tTable.Post()
        End If

        ' Each comparison trims cFile, so the padding added above does not stop a match; for
        ' example "PO" padded to eight characters still equals "PO". At most one of these blocks
        ' matches a given name. A name not listed here still gets its INDDATE row written, but no
        ' text box changes. Refresh repaints each box at once instead of waiting for the next
        ' message loop pass.
        If cFile.ToString.Trim = "CASH" Then
            txtCashDate.Text = LoadSetIndDate()
            txtCashUser.Text = LoadSetUserId()
            txtCashDate.Refresh()
            txtCashUser.Refresh()
        End If

        If cFile.ToString.Trim = "CUSTOMER" Then
            txtCustomerDate.Text = LoadSetIndDate()
            txtCustomerUser.Text = LoadSetUserId()
            txtCustomerDate.Refresh()
            txtCustomerUser.Refresh()
        End If

        If cFile.ToString.Trim = "CASHCUST" Then
            txtCashCustDate.Text = LoadSetIndDate()
            txtCashCustUser.Text = LoadSetUserId()
            txtCashCustDate.Refresh()
            txtCashCustUser.Refresh()
        End If

        If cFile.ToString.Trim = "DEPOSIT" Then
            txtDepositDate.Text = LoadSetIndDate()
            txtDepositUser.Text = LoadSetUserId()
            txtDepositDate.Refresh()
            txtDepositUser.Refresh()
        End If

        If cFile.ToString.Trim = "ESTIMATE" Then
            txtEstimateDate.Text = LoadSetIndDate()
            txtEstimateUser.Text = LoadSetUserId()
            txtEstimateDate.Refresh()
            txtEstimateUser.Refresh()
        End If

        If cFile.ToString.Trim = "INVOICE" Then
            txtInvoiceDate.Text = LoadSetIndDate()
            txtInvoiceUser.Text = LoadSetUserId()
            txtInvoiceDate.Refresh()
            txtInvoiceUser.Refresh()
        End If

        If cFile.ToString.Trim = "ESTLAB" Then
            txtEstLabDate.Text = LoadSetIndDate()
            txtEstLabUser.Text = LoadSetUserId()
            txtEstLabDate.Refresh()
            txtEstLabUser.Refresh()
        End If

        If cFile.ToString.Trim = "ESTPART" Then
            txtEstPartDate.Text = LoadSetIndDate()
            txtEstPartUser.Text = LoadSetUserId()
            txtEstPartDate.Refresh()
            txtEstPartUser.Refresh()
        End If

        If cFile.ToString.Trim = "INADJ" Then
            txtInAdjDate.Text = LoadSetIndDate()
            txtInAdjUser.Text = LoadSetUserId()
            txtInAdjDate.Refresh()
            txtInAdjUser.Refresh()
        End If

        If cFile.ToString.Trim = "INVLAB" Then
            txtInvLabDate.Text = LoadSetIndDate()
            txtInvLabUser.Text = LoadSetUserId()
            txtInvLabDate.Refresh()
            txtInvLabUser.Refresh()
        End If

        If cFile.ToString.Trim = "PASSWD" Then
            txtPassWdDate.Text = LoadSetIndDate()
            TxtPasswdUser.Text = LoadSetUserId()
            txtPassWdDate.Refresh()
            TxtPasswdUser.Refresh()
        End If

        If cFile.ToString.Trim = "PAYTYPE" Then
            txtPayTypeDate.Text = LoadSetIndDate()
            txtPayTypeUser.Text = LoadSetUserId()
            txtPayTypeDate.Refresh()
            txtPayTypeUser.Refresh()
        End If

        If cFile.ToString.Trim = "INVPART" Then
            TxtInvPartDate.Text = LoadSetIndDate()
            txtInvPartUser.Text = LoadSetUserId()
            TxtInvPartDate.Refresh()
            txtInvPartUser.Refresh()
        End If

        If cFile.ToString.Trim = "LABOUR" Then
            txtLabourDate.Text = LoadSetIndDate()
            txtLabourUser.Text = LoadSetUserId()
            txtLabourDate.Refresh()
            txtLabourUser.Refresh()
        End If

        If cFile.ToString.Trim = "TRANS" Then
            TxtTransDate.Text = LoadSetIndDate()
            txtTransUser.Text = LoadSetUserId()
            TxtTransDate.Refresh()
            txtTransUser.Refresh()
        End If

        If cFile.ToString.Trim = "PARTS" Then
            txtPartsDate.Text = LoadSetIndDate()
            txtPartsUser.Text = LoadSetUserId()
            txtPartsDate.Refresh()
            txtPartsUser.Refresh()
        End If

        If cFile.ToString.Trim = "STAFF" Then
            txtStaffDate.Text = LoadSetIndDate()
            txtStaffUser.Text = LoadSetUserId()
            txtStaffDate.Refresh()
            txtStaffUser.Refresh()
        End If

        If cFile.ToString.Trim = "VENDOR" Then
            txtVendorDate.Text = LoadSetIndDate()
            txtVendorUser.Text = LoadSetUserId()
            txtVendorDate.Refresh()
            txtVendorUser.Refresh()
        End If

        If cFile.ToString.Trim = "PAYABLE" Then
            txtPayableDate.Text = LoadSetIndDate()
            txtPayableUser.Text = LoadSetUserId()
            txtPayableDate.Refresh()
            txtPayableUser.Refresh()
        End If

        If cFile.ToString.Trim = "PAYCASH" Then
            txtPayCashDate.Text = LoadSetIndDate()
            txtPayCashUser.Text = LoadSetUserId()
            txtPayCashDate.Refresh()
            txtPayCashUser.Refresh()
        End If

        If cFile.ToString.Trim = "APTYPE" Then
            txtApTypeDate.Text = LoadSetIndDate()
            txtApTypeUser.Text = LoadSetUserId()
            txtApTypeDate.Refresh()
            txtApTypeUser.Refresh()
        End If

        If cFile.ToString.Trim = "WORDER" Then
            txtWorderDate.Text = LoadSetIndDate()
            txtWorderUser.Text = LoadSetUserId()
            txtWorderDate.Refresh()
            txtWorderUser.Refresh()
        End If
        If cFile.ToString.Trim = "PO" Then
            txtPODate.Text = LoadSetIndDate()
            txtPOUser.Text = LoadSetUserId()
            txtPODate.Refresh()
            txtPOUser.Refresh()
        End If
        If cFile.ToString.Trim = "PARTRET" Then
            txtPartRetDate.Text = LoadSetIndDate()
            txtPartRetUser.Text = LoadSetUserId()
            txtPartRetDate.Refresh()
            txtPartRetUser.Refresh()
        End If
        If cFile.ToString.Trim = "INSPECT" Then
            txtInsDate.Text = LoadSetIndDate()
            txtInsUser.Text = LoadSetUserId()
            txtInsDate.Refresh()
            txtInsUser.Refresh()
        End If

        ' Closing here means the next call, or any other routine, must reopen INDDATE itself.
        tTable.Close()

    End Sub

    ''' <summary>
    ''' Returns False only when the database cannot be opened; otherwise it rebuilds the index,
    ''' loads every text-box pair and returns True. The connection left in vDb stays open for the
    ''' life of the form and is closed in FormClosing.
    ''' </summary>
    Private Function LoadIndFile() As Boolean
        Dim cFile As String

        cFile = ""
        LoadIndFile = False

        ' Open the database from the FileName
        Try
            ' ExclusiveReadWrite fails when any other connection holds the file, which is why the
            ' Load handler first releases this process's own connections.
            vDb = VistaDBEngine.Connections.OpenDDA.OpenDatabase(iDataFilePath.ToString & iDataFileName.ToString, _
                                                                 VistaDBDatabaseOpenMode.ExclusiveReadWrite, _
                                                                 Nothing)
        Catch ex As VistaDBException
            ' Only this error id shows the exclusive-mode message; any other error shows its own
            ' text. Either way lClosed is set, and returning here leaves the result False, which
            ' makes Load close the form.
            If ex.ErrorId = 117 Then
                MsgBox("CANNOT Open Database in exclusive Mode. Log all the users out of the system before proceeding.", MsgBoxStyle.Critical, "System Data File Access")
            Else
                MsgBox(ex.Message, MsgBoxStyle.Critical, "System Data File Access")
            End If
            lClosed = True
            Exit Function
        End Try

        ' DropIndexes drops every regular index on INDDATE. The index is then recreated so the
        ' Find calls below, and those in UpDateIndDate, can use INDDATE_FILENAME.
        tTable = vDb.OpenTable("INDDATE", True, False)
        DropIndexes("INDDATE")
        tTable.CreateIndex("INDDATE_FILENAME", "FILENAME", False, False)
        tTable.Post()

        ' Each key is a 20-character literal, the file name followed by spaces, wrapped by
        ' SysFunc.PrepareStr into a FILENAME: find expression on INDDATE_FILENAME. When Find
        ' returns False the pair keeps its previous text. When it returns True, tTable sits on the
        ' matching row, which the two loaders then read.
        cFile = "CASH                "
        If tTable.Find("FILENAME:" & SysFunc.PrepareStr(cFile.ToString), "INDDATE_FILENAME", False, False) Then
            txtCashDate.Text = LoadSetIndDate()
            txtCashUser.Text = LoadSetUserId()
        End If

        cFile = "CUSTOMER            "
        If tTable.Find("FILENAME:" & SysFunc.PrepareStr(cFile.ToString), "INDDATE_FILENAME", False, False) Then
            txtCustomerDate.Text = LoadSetIndDate()
            txtCustomerUser.Text = LoadSetUserId()
        End If

        cFile = "CASHCUST            "
        If tTable.Find("FILENAME:" & SysFunc.PrepareStr(cFile.ToString), "INDDATE_FILENAME", False, False) Then
            txtCashCustDate.Text = LoadSetIndDate()
            txtCashCustUser.Text = LoadSetUserId()
        End If

        cFile = "DEPOSIT             "
        If tTable.Find("FILENAME:" & SysFunc.PrepareStr(cFile.ToString), "INDDATE_FILENAME", False, False) Then
            txtDepositDate.Text = LoadSetIndDate()
            txtDepositUser.Text = LoadSetUserId()
        End If

        cFile = "ESTIMATE            "
        If tTable.Find("FILENAME:" & SysFunc.PrepareStr(cFile.ToString), "INDDATE_FILENAME", False, False) Then
            txtEstimateDate.Text = LoadSetIndDate()
            txtEstimateUser.Text = LoadSetUserId()
        End If

        cFile = "INVOICE             "
        If tTable.Find("FILENAME:" & SysFunc.PrepareStr(cFile.ToString), "INDDATE_FILENAME", False, False) Then
            txtInvoiceDate.Text = LoadSetIndDate()
            txtInvoiceUser.Text = LoadSetUserId()
        End If

        cFile = "ESTLAB              "
        If tTable.Find("FILENAME:" & SysFunc.PrepareStr(cFile.ToString), "INDDATE_FILENAME", False, False) Then
            txtEstLabDate.Text = LoadSetIndDate()
            txtEstLabUser.Text = LoadSetUserId()
        End If

        cFile = "ESTPART             "
        If tTable.Find("FILENAME:" & SysFunc.PrepareStr(cFile.ToString), "INDDATE_FILENAME", False, False) Then
            txtEstPartDate.Text = LoadSetIndDate()
            txtEstPartUser.Text = LoadSetUserId()
        End If

        cFile = "INADJ               "
        If tTable.Find("FILENAME:" & SysFunc.PrepareStr(cFile.ToString), "INDDATE_FILENAME", False, False) Then
            txtInAdjDate.Text = LoadSetIndDate()
            txtInAdjUser.Text = LoadSetUserId()
        End If

        cFile = "INVLAB              "
        If tTable.Find("FILENAME:" & SysFunc.PrepareStr(cFile.ToString), "INDDATE_FILENAME", False, False) Then
            txtInvLabDate.Text = LoadSetIndDate()
            txtInvLabUser.Text = LoadSetUserId()
        End If

        cFile = "PASSWD              "
        If tTable.Find("FILENAME:" & SysFunc.PrepareStr(cFile.ToString), "INDDATE_FILENAME", False, False) Then
            txtPassWdDate.Text = LoadSetIndDate()
            TxtPasswdUser.Text = LoadSetUserId()
        End If

        cFile = "PAYTYPE             "
        If tTable.Find("FILENAME:" & SysFunc.PrepareStr(cFile.ToString), "INDDATE_FILENAME", False, False) Then
            txtPayTypeDate.Text = LoadSetIndDate()
            txtPayTypeUser.Text = LoadSetUserId()
        End If

        cFile = "INVPART             "
        If tTable.Find("FILENAME:" & SysFunc.PrepareStr(cFile.ToString), "INDDATE_FILENAME", False, False) Then
            TxtInvPartDate.Text = LoadSetIndDate()
            txtInvPartUser.Text = LoadSetUserId()
        End If

        cFile = "LABOUR              "
        If tTable.Find("FILENAME:" & SysFunc.PrepareStr(cFile.ToString), "INDDATE_FILENAME", False, False) Then
            txtLabourDate.Text = LoadSetIndDate()
            txtLabourUser.Text = LoadSetUserId()
        End If

        cFile = "TRANS               "
        If tTable.Find("FILENAME:" & SysFunc.PrepareStr(cFile.ToString), "INDDATE_FILENAME", False, False) Then
            TxtTransDate.Text = LoadSetIndDate()
            txtTransUser.Text = LoadSetUserId()
        End If

        cFile = "PARTS               "
        If tTable.Find("FILENAME:" & SysFunc.PrepareStr(cFile.ToString), "INDDATE_FILENAME", False, False) Then
            txtPartsDate.Text = LoadSetIndDate()
            txtPartsUser.Text = LoadSetUserId()
        End If

        cFile = "STAFF               "
        If tTable.Find("FILENAME:" & SysFunc.PrepareStr(cFile.ToString), "INDDATE_FILENAME", False, False) Then
            txtStaffDate.Text = LoadSetIndDate()
            txtStaffUser.Text = LoadSetUserId()
        End If

        cFile = "VENDOR              "
        If tTable.Find("FILENAME:" & SysFunc.PrepareStr(cFile.ToString), "INDDATE_FILENAME", False, False) Then
            txtVendorDate.Text = LoadSetIndDate()
            txtVendorUser.Text = LoadSetUserId()
        End If

        cFile = "PAYABLE             "
        If tTable.Find("FILENAME:" & SysFunc.PrepareStr(cFile.ToString), "INDDATE_FILENAME", False, False) Then
            txtPayableDate.Text = LoadSetIndDate()
            txtPayableUser.Text = LoadSetUserId()
        End If

        cFile = "PAYCASH             "
        If tTable.Find("FILENAME:" & SysFunc.PrepareStr(cFile.ToString), "INDDATE_FILENAME", False, False) Then
            txtPayCashDate.Text = LoadSetIndDate()
            txtPayCashUser.Text = LoadSetUserId()
        End If

        cFile = "APTYPE              "
        If tTable.Find("FILENAME:" & SysFunc.PrepareStr(cFile.ToString), "INDDATE_FILENAME", False, False) Then
            txtApTypeDate.Text = LoadSetIndDate()
            txtApTypeUser.Text = LoadSetUserId()
        End If

        cFile = "WORDER              "
        If tTable.Find("FILENAME:" & SysFunc.PrepareStr(cFile.ToString), "INDDATE_FILENAME", False, False) Then
            txtWorderDate.Text = LoadSetIndDate()
            txtWorderUser.Text = LoadSetUserId()
        End If

        cFile = "PO                  "
        If tTable.Find("FILENAME:" & SysFunc.PrepareStr(cFile.ToString), "INDDATE_FILENAME", False, False) Then
            txtPODate.Text = LoadSetIndDate()
            txtPOUser.Text = LoadSetUserId()
        End If

        cFile = "PARTRET             "
        If tTable.Find("FILENAME:" & SysFunc.PrepareStr(cFile.ToString), "INDDATE_FILENAME", False, False) Then
            txtPartRetDate.Text = LoadSetIndDate()
            txtPartRetUser.Text = LoadSetUserId()
        End If

        cFile = "INSPECT             "
        If tTable.Find("FILENAME:" & SysFunc.PrepareStr(cFile.ToString), "INDDATE_FILENAME", False, False) Then
            txtInsDate.Text = LoadSetIndDate()
            txtInsUser.Text = LoadSetUserId()
        End If

        ' Only the table is closed; vDb remains open so UpDateIndDate and the indexing work can
        ' use it.
        tTable.Close()
        cFile = Nothing

        ' The function's return variable was set to False at the start. It becomes True only after
        ' every lookup has run without throwing.
        LoadIndFile = True

    End Function

    ''' <summary>
    ''' lClosed is True only when the exclusive open failed, and in that case Close is skipped.
    ''' Clearing lIndexAllNow means the next time the form loads, it does not start indexing on its
    ''' own. The references are dropped before GC.Collect, so the released table and database
    ''' objects can be collected.
    ''' </summary>
    Private Sub ReIndex_FormClosing(ByVal sender As Object, _
                                    ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If lClosed = False Then
            vDb.Close()
        End If

        tTable = Nothing
        vDb = Nothing
        lIndexAllNow = False
        GC.Collect()

    End Sub

    ''' <summary>
    ''' Sets the tooltips, prepares the exclusive open, loads the index data, and adjusts the labour
    ''' label spelling. Unless lIndexAllNow is set, the shared VDatabase connection is closed and
    ''' all pooled VistaDB connections are cleared first. An open or pooled connection from this
    ''' process would otherwise make the exclusive open fail.
    ''' </summary>
    Private Sub ReIndex_Load(ByVal sender As System.Object, _
                             ByVal e As System.EventArgs) Handles MyBase.Load

        ToolTip.SetToolTip(btnIndex, "Index Files Selected")
        ToolTip.SetToolTip(btnExit, "Exit Data File Index")

        If Not lIndexAllNow Then
            VDatabase.Close()
            VistaDBConnection.ClearAllPools()
        End If

        lClosed = False

        ' When the load succeeds and lIndexAllNow is set, the Index button's handler is called
        ' directly, so indexing starts without user input. This happens before the label texts
        ' below are set.
        If LoadIndFile() = False Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        ElseIf lIndexAllNow Then
            btnIndex_Click(sender, e)
        End If

        ' SysFunc.RetIsItUS selects the "Labor" or "Labour" spelling for both check-box captions.
        ' IIf returns an Object, which is assigned to the Text property.
        ChkLabour.Text = IIf(SysFunc.RetIsItUS, "Labor File", "Labour File")
        ChkInvLab.Text = "Invoice Detail - " & IIf(SysFunc.RetIsItUS, "Labor", "Labour")

        ' Resets the wait cursor that may have been shown while the database was opened and
        ' indexed.
        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Opens the named table into the shared tTable in read-write mode, replacing whatever that
    ''' field referred to. It returns True on every path that completes; a failed open raises an
    ''' exception instead of returning False.
    ''' </summary>
    Private Function OpenExcFile(ByVal cFile As String) As Boolean
        tTable = vDb.OpenTable(cFile.ToString, True, False)
        Return True
    End Function

    ''' <summary>
    ''' Drops every regular index of the table currently held in tTable, not of a table looked up by
    ''' name. The caller must therefore open the target table into tTable first, as LoadIndFile does
    ''' with INDDATE before calling DropIndexes.
    ''' </summary>
    Private Sub DelIndFile(ByVal cFile As String)

        Dim indexData As IVistaDBIndexCollection
        indexData = Me.tTable.RegularIndexes

        ' Here we are obtaining the IEnumerator object from the
        ' IVistaDBIndexCollection.  This works because the collection implements
        ' the IEnumerable interface.
        For Each indexInfo As IVistaDBIndexInformation In indexData
            tTable.DropIndex(indexInfo.Name)
        Next

        indexData = Nothing
    End Sub

    ''' <summary>
    ''' Delegates to DelIndFile. Application.DoEvents then lets the form process pending messages,
    ''' such as repaints, before the caller continues.
    ''' </summary>
    Private Sub DropIndexes(ByVal cFile As String)

        DelIndFile(cFile.ToString)
        Application.DoEvents()

    End Sub

End Class
