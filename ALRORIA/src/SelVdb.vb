' Lets the user choose the company data file (an existing one, a new one, the current one or the
' sample) and upgrades the chosen file to the current structure before the dialog closes. A file
' whose name ends in "4" is first copied to a "5" name and packed by ChangeDBFNAme.
' CreateTransferXML then reads the SYSUpdate stamp from SYSVALUE and, unless it is already 118,
' exports the 64 tables listed in aFile to XML and copies the BLANK.VDB5 template next to the
' data. ImportToNewStruXML loads that XML into the template, swaps the template in as the data
' file, and calls UpdateSysValDefaults to apply per-stamp changes. Every step addresses the file
' through SysVar.iDataFilePath plus SysVar.iDataFileName, and the steps share aFile, aServer, the
' captured legal texts, nUpDate and nOldStamp, so LoadDBFileList must run first and the steps must
' keep this order.
Imports VistaDB.Engine
Imports VistaDB.DDA
Public Class SelVdb
    ''' <summary>
    ''' Set only by the path constructor and read only by Loadvdbfilelist, which drops its last
    ''' character, so it must be non-empty and end with a separator.
    ''' </summary>
    Private cDataPath As String
    ''' <summary>
    ''' Slot 0 is unused; slots 1 to 64 hold table names, filled at Load and read by both XML
    ''' transfer loops, which run from 1 To 64.
    ''' </summary>
    Private aFile(64) As String
    ''' <summary>
    ''' Rows 1 to 15 each hold a provider code, a company name and an address suffix; row 0 and
    ''' column 0 are unused. UpdateSysValDefaults uses the rows to seed CELLPROV.
    ''' </summary>
    Private aServer(15, 3) As String
    ''' <summary>
    ''' This field and the two below hold legal text read from the old SYSVALUE columns before the
    ''' export, because the new structure stores it in LegalInv, LegalEst and LegalWo, which
    ''' UpdateSysValDefaults fills after the import.
    ''' </summary>
    Private cInvText As String
    Private cEstText As String
    Private cWoText As String
    ''' <summary>
    ''' After CreateTransferXML it is either the stored stamp (118, no upgrade) or 118 as the target
    ''' stamp; UpdateSysValDefaults uses it to choose its steps. Load resets it to 0.
    ''' </summary>
    Private nUpDate As Int64
    ''' <summary>
    ''' The stored SYSUpdate as first read during the upgrade, before any stamp is changed.
    ''' </summary>
    Private nOldStamp As Int64

    ''' <summary>
    ''' The parameterless constructor builds the designer controls; the path overload chains to it.
    ''' </summary>
    Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Calling ToString on cPath means a Nothing path throws here.
    ''' </summary>
    Friend Sub New(ByVal cPath As String)
        Me.New()
        Me.cDataPath = cPath.ToString
    End Sub

    ''' <summary>
    ''' Fills the two lookup arrays. The table names at indexes 1 to 64 are the exact set and order
    ''' that is exported and imported, so a table missing from this list is not carried into the
    ''' upgraded file.
    ''' </summary>
    Private Sub LoadDBFileList()
        aFile(1) = "CASH"
        aFile(2) = "CUSTOMER"
        aFile(3) = "CASHCUST"
        aFile(4) = "DEPOSIT"
        aFile(5) = "EMPNOTE"
        aFile(6) = "ESTIMATE"
        aFile(7) = "ESTLAB"
        aFile(8) = "PASSWD"
        aFile(9) = "PAYTYPE"
        aFile(10) = "SYSVALUE"
        aFile(11) = "TRANS"
        aFile(12) = "ESTPART"
        aFile(13) = "INADJ"
        aFile(14) = "INTEREST"
        aFile(15) = "INVLAB"
        aFile(16) = "INVNOTE"
        aFile(17) = "INVOICE"
        aFile(18) = "INVPART"
        aFile(19) = "LABOUR"
        aFile(20) = "PARTS"
        aFile(21) = "STAFF"
        aFile(22) = "VENDOR"
        aFile(23) = "PAYABLE"
        aFile(24) = "PAYDET"
        aFile(25) = "PAYCASH"
        aFile(26) = "APTYPE"
        aFile(27) = "WORDER"
        aFile(28) = "WORDDET"
        aFile(29) = "PO"
        aFile(30) = "PODET"
        aFile(31) = "GRLAYOUT"
        aFile(32) = "TRUCK"
        aFile(33) = "CCNUM"
        aFile(34) = "PARTRET"
        aFile(35) = "PARTRDET"
        aFile(36) = "COREADJ"
        aFile(37) = "EMPHOURS"
        aFile(38) = "SUBLET"
        aFile(39) = "DECAL"
        aFile(40) = "CUSTAPP"
        aFile(41) = "INSPECT"
        aFile(42) = "INSDET"
        aFile(43) = "INSTAB"
        aFile(44) = "DECPURCH"
        aFile(45) = "DECINV"
        aFile(46) = "COLLET"
        aFile(47) = "MAINTSCH"
        aFile(48) = "TROWN"
        aFile(49) = "WOLAB"
        aFile(50) = "WOPART"
        aFile(51) = "PARTCAT"
        aFile(52) = "OFFSET"
        aFile(53) = "TRDOC"
        aFile(54) = "PARTPIC"
        aFile(55) = "GCODE"
        aFile(56) = "CUSTDOC"
        aFile(57) = "TRMAKE"
        aFile(58) = "LABPART"
        aFile(59) = "TXTMSG"
        aFile(60) = "CELLPROV"
        aFile(61) = "CROSSPART"
        aFile(62) = "REOPEN"
        aFile(63) = "CUSTMSG"
        aFile(64) = "INDDATE"
        ' Every provider slot is cleared first, so each of the 15 rows holds a string before the
        ' fixed values are written over it.
        Dim nCntr As Integer
        For nCntr = 1 To 15
            aServer(nCntr, 1) = ""
            aServer(nCntr, 2) = ""
            aServer(nCntr, 3) = ""
        Next
        aServer(1, 1) = "SASKTEL"
        aServer(1, 2) = "SASKTEL"
        aServer(1, 3) = "@sms.sasktel.com"
        aServer(2, 1) = "MTELECOM"
        aServer(2, 2) = "MANITOBA TELECOM"
        aServer(2, 3) = "@text.mtsmobility.com"
        aServer(3, 1) = "NBTEL"
        aServer(3, 2) = "NBTEL"
        aServer(3, 3) = "@wirefree.informe.ca"
        aServer(4, 1) = "PAGENET"
        aServer(4, 2) = "PAGENET"
        aServer(4, 3) = "@pagegate.pagenet.ca"
        aServer(5, 1) = "METRO PCS"
        aServer(5, 2) = "METRO PCS"
        aServer(5, 3) = "@mymetropcs.com"
        aServer(6, 1) = "T-MOBILE"
        aServer(6, 2) = "T-MOBILE"
        aServer(6, 3) = "@tmomail.net"
        aServer(7, 1) = "VERIZON"
        aServer(7, 2) = "VERIZON"
        aServer(7, 3) = "@vtext.com"
        aServer(8, 1) = "AT&T"
        aServer(8, 2) = "AT&T"
        aServer(8, 3) = "@txt.att.net"
        aServer(9, 1) = "SPRINT"
        aServer(9, 2) = "SPRINT"
        aServer(9, 3) = "@messaging.sprintpcs.com"
        aServer(10, 1) = "NEXTEL"
        aServer(10, 2) = "NEXTEL"
        aServer(10, 3) = "@messaging.nextel.com"
        aServer(11, 1) = "CRICKET"
        aServer(11, 2) = "CRICKET"
        aServer(11, 3) = "@sms.mycricket.com"
        aServer(12, 1) = "US CELLULAR"
        aServer(12, 2) = "US CELLULAR"
        aServer(12, 3) = "@email.uscc.net"
        aServer(13, 1) = "US MOBILITY"
        aServer(13, 2) = "US MOBILITY"
        aServer(13, 3) = "@mobilecomm.net"
        aServer(14, 1) = "ALLTEL"
        aServer(14, 2) = "ALLTEL"
        aServer(14, 3) = "@message.alltel.com"
        aServer(15, 1) = "MTS MOBILITY"
        aServer(15, 2) = "MTS MOBILITY"
        aServer(15, 3) = "@text.mtsmobility.com"
    End Sub
    ''' <summary>
    ''' Lists the names of the .VDB5 files in the folder held by cDataPath. The trailing separator
    ''' is cut off first, for example "C:\DATA\" becomes "C:\DATA". A missing folder leaves the list
    ''' unchanged.
    ''' </summary>
    Private Sub Loadvdbfilelist()
        Dim cDirectory As String
        cDirectory = Mid(cDataPath.ToString, 1, cDataPath.ToString.Length - 1)
        If System.IO.Directory.Exists(cDirectory.ToString) Then
            Dim sDir As New IO.DirectoryInfo(cDirectory)
            Dim cDrive As IO.FileInfo
            Dim arrFi As IO.FileInfo() = sDir.GetFiles("*.VDB5")
            Dim fi As String
            For Each cDrive In arrFi
                fi = cDrive.Name
                LstFile.Items.Add(fi.ToString)
            Next
        End If
        cDirectory = Nothing
    End Sub

    ''' <summary>
    ''' Drops the arrays and the captured texts and forces a collection; after closing, none of the
    ''' upgrade methods can run on this instance.
    ''' </summary>
    Private Sub SelVdb_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        aFile = Nothing
        cInvText = Nothing
        cEstText = Nothing
        cWoText = Nothing
        cDataPath = Nothing
        nUpDate = Nothing
        aServer = Nothing
        GC.Collect()
    End Sub
    ''' <summary>
    ''' Builds the arrays before anything can start an upgrade, then shows the current file from
    ''' SysVar. With no stored path, the list gets a placeholder that the double-click and Enter
    ''' handlers skip, and "current file" is disabled.
    ''' </summary>
    Private Sub SelVdb_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadDBFileList() 'LOAD ARRAY of DBF's and file names

        ToolTip.SetToolTip(btnNext, "Check your Selection and proceed to open or create company data file")
        ToolTip.SetToolTip(btnExit, "Close and Exit Truck Repair Shop Invoicing System")
        ToolTip.SetToolTip(ChkSample, "Check to Open a Sample Data file to learn how the system works.")

        lblPath.Text = ""
        If SysVar.iDataFilePath.ToString.Trim.Length > 0 Then
            lblPath.Text = SysVar.iDataFilePath.ToString.Trim & SysVar.iDataFileName.ToString.Trim
        End If
        lblPath.Refresh()
        ' Resets the upgrade state so that values from an earlier upgrade in this dialog cannot
        ' leak into a new one.
        nUpDate = 0
        cEstText = ""
        cInvText = ""
        cWoText = ""
        ' A non-empty label here means SysVar already named a data folder, and that folder is what
        ' gets listed.
        If lblPath.Text.ToString.Trim.ToString.Length > 0 Then
            ChkCurr.Enabled = True
            Loadvdbfilelist()
        Else
            LstFile.Items.Add("No Files found")
            ChkCurr.Enabled = False
            lblPath.Text = "No data files. Please create new company file"
        End If
        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' Setting DialogResult closes the modal form and reports No to the caller.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        DialogResult = Windows.Forms.DialogResult.No
    End Sub
    ''' <summary>
    ''' The CheckedChanged handlers allow at most one box to be checked, so at most one branch below
    ''' does work; fexist becomes the dialog result. Converting a "4" file clears fexist. For the
    ''' existing-file branch this then closes with No, while the current-file branch exits and keeps
    ''' the form open with the new path in the label. If no box is checked, the result is No.
    ''' </summary>
    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        Dim cpath As String
        Dim fexist As Boolean
        fexist = False
        If ChkExisting.Checked = True Then
            Dim dDataPath As New DataPath
            If dDataPath.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                fexist = True
                ' Assumes the DataPath dialog has stored the chosen name in SysVar. The upgrade
                ' pass runs for every file, and CreateTransferXML returns False when the stamp is
                ' already 118, which skips the import.
                If SysVar.iDataFileName.ToString.Trim.EndsWith("4") = True Then
                    ChangeDBFNAme()
                    fexist = False
                End If
                If CreateTransferXML() = True Then
                    ImportToNewStruXML()
                End If
            End If
            dDataPath.Dispose()
        End If
        If ChkNew.Checked = True Then
            Dim dNewSet As New NewSet
            If dNewSet.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                fexist = True
            End If
            dNewSet.Dispose()
        End If
        ' Example: with a label of "C:\DATA\CO.VDB4", the file exists and is converted to CO.VDB5.
        ' fexist is cleared, the upgrade runs, and Exit Sub leaves the dialog open showing
        ' "C:\DATA\CO.VDB5".
        If ChkCurr.Checked = True Then
            cpath = lblPath.Text.ToString.Trim
            Try
                If IO.File.Exists(cpath.ToString) Then
                    fexist = True
                    If SysVar.iDataFileName.ToString.Trim.EndsWith("4") = True Then
                        ChangeDBFNAme()
                        fexist = False
                    End If
                    If CreateTransferXML() = True Then
                        ImportToNewStruXML()
                    End If
                End If
            Catch oExcept As Exception
                MsgBox("Cannot Find System Data File Path:" & oExcept.ToString, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Open Company Data File")
            End Try
            If fexist = False Then
                Exit Sub
            End If
        End If
        ' The sample file gets no upgrade pass and is always reported as found.
        If ChkSample.Checked = True Then
            fexist = True
            GetSampleFile()
        End If
        If fexist Then
            DialogResult = Windows.Forms.DialogResult.OK
        Else
            DialogResult = Windows.Forms.DialogResult.No
        End If
    End Sub

    ''' <summary>
    ''' Points SysVar at SAMPLE.VDB5 in a TRSDATA folder under the user's documents, creating the
    ''' folder if needed. The file is copied from the program folder only when no copy exists yet,
    ''' so changes made to the sample are kept between runs. The stored path ends with "\" to match
    ''' how other code joins path and name. Always returns True.
    ''' </summary>
    Private Function GetSampleFile() As Boolean 'when open sample file has been clicked...
        Dim cSfilePath As String
        cSfilePath = Environment.GetFolderPath(Environment.SpecialFolder.Personal) 'OR .MyDocuments - SAME THING....
        cSfilePath = cSfilePath.ToString.Trim & "\TRSDATA"
        If System.IO.Directory.Exists(cSfilePath.ToString) Then
            If System.IO.File.Exists(cSfilePath.ToString & "\SAMPLE.VDB5") = False Then
                System.IO.File.Copy(Application.StartupPath & "\SAMPLE.VDB5", cSfilePath.ToString & "\SAMPLE.VDB5")
                SysVar.iDataFilePath = cSfilePath.ToString & "\"
                SysVar.iDataFileName = "SAMPLE.VDB5"
            Else
                SysVar.iDataFilePath = cSfilePath.ToString & "\"
                SysVar.iDataFileName = "SAMPLE.VDB5"
            End If
        Else
            System.IO.Directory.CreateDirectory(cSfilePath.ToString)
            System.IO.File.Copy(Application.StartupPath & "\SAMPLE.VDB5", cSfilePath.ToString & "\SAMPLE.VDB5")
            SysVar.iDataFilePath = cSfilePath.ToString & "\"
            SysVar.iDataFileName = "SAMPLE.VDB5"
        End If
        cSfilePath = Nothing
        Return True
    End Function

    ''' <summary>
    ''' This handler and the three below give the four boxes radio behaviour: checking one clears
    ''' the others. The handlers raised by those clears do nothing, because each acts only on
    ''' Checked = True, and the user may still leave all four boxes unchecked.
    ''' </summary>
    Private Sub ChkExisting_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkExisting.CheckedChanged
        If ChkExisting.Checked = True Then
            ChkNew.Checked = False
            ChkCurr.Checked = False
            ChkSample.Checked = False
        End If
    End Sub
    Private Sub ChkNew_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkNew.CheckedChanged
        If ChkNew.Checked = True Then
            ChkExisting.Checked = False
            ChkCurr.Checked = False
            ChkSample.Checked = False
        End If
    End Sub
    Private Sub ChkCurr_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkCurr.CheckedChanged
        If ChkCurr.Checked = True Then
            ChkExisting.Checked = False
            ChkNew.Checked = False
            ChkSample.Checked = False
        End If
    End Sub
    Private Sub ChkSample_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkSample.CheckedChanged
        If ChkSample.Checked = True Then
            ChkExisting.Checked = False
            ChkNew.Checked = False
            ChkCurr.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Precondition: the SysVar file name ends in "4". The method keeps a BACKINV.VDB4 copy in the
    ''' data folder, copies the file to the same name with the last character changed to "5" (for
    ''' example CO.VDB4 to CO.VDB5), and points SysVar at the new file. It then rewrites PATH.TXT
    ''' and DataFile.TXT in the user data path so the next start opens the new file, and packs it.
    ''' File.Copy does not overwrite, so an existing CO.VDB5 makes the second copy throw.
    ''' </summary>
    Private Sub ChangeDBFNAme()
        MsgBox("Please Log all users out of Truck Repair Shop Invoicing System", MsgBoxStyle.OkOnly Or MsgBoxStyle.Information, "System Data File Upgrade")
        Dim cPath As String = ""
        Dim cFile As String = ""
        Dim cBackFile As String = ""
        Dim cFilePath As String

        cFilePath = SysFunc.ReturnUserDataPath().ToString.Trim
        Dim Status As New frmStatus
        Status.Show("Upgrading Data File.... Please wait.....")
        cPath = SysVar.iDataFilePath.ToString.Trim
        cFile = SysVar.iDataFileName.ToString.Trim
        Dim cPathFile As String = cPath.ToString.Trim + cFile.ToString.Trim
        ' An earlier backup is removed first, because File.Copy throws when the target exists.
        If System.IO.File.Exists(cPath.ToString.Trim & "\BACKINV.VDB4") Then
            IO.File.Delete(cPath.ToString.Trim & "\BACKINV.VDB4")
        End If
        IO.File.Copy(cPathFile.ToString.Trim, cPath.ToString & "BACKINV.VDB4")
        cFile = Microsoft.VisualBasic.Mid(cFile.ToString, 1, cFile.ToString.Length - 1)
        cFile = cFile.ToString & "5"
        cBackFile = cPath.ToString.Trim & cFile.ToString.Trim
        IO.File.Copy(cPathFile.ToString.Trim, cBackFile.ToString.Trim)
        SysVar.iDataFilePath = cPath.ToString.Trim
        SysVar.iDataFileName = cFile.ToString.Trim
        ' VB Write stores each value as a quoted field separated by commas, one record per Write
        ' call.
        FileOpen(1, cFilePath.ToString & "PATH.TXT", OpenMode.Output)
        Write(1, SysVar.iDataFilePath.ToString)
        Write(1, SysVar.iDataFileName.ToString)
        FileClose(1)
        FileOpen(1, cFilePath.ToString & "DataFile.TXT", OpenMode.Output)
        Write(1, SysVar.iDataFileName.ToString)
        Write(1, SysVar.iDataFileName.ToString)
        FileClose(1)
        ' Lets the status form paint before the pack, which can take some time.
        Application.DoEvents()
        VistaDBEngine.Connections.OpenDDA.PackDatabase(SysVar.iDataFilePath.ToString & SysVar.iDataFileName.ToString, Nothing, False, Nothing)
        ' Clears the DDA connections so the packed file is not held open when CreateTransferXML
        ' opens it next.
        VistaDBEngine.Connections.Clear()
        Status.Dispose()
        Status = Nothing
        If SysVar.iDataFilePath.ToString.Trim.Length > 0 Then
            lblPath.Text = SysVar.iDataFilePath.ToString.Trim & SysVar.iDataFileName.ToString.Trim
        End If
        cBackFile = Nothing
        cPath = Nothing
        cFile = Nothing
        cFilePath = Nothing
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Returns True only when the export finished and the template copy was placed. It returns
    ''' False when the stamp is already 118, when the exclusive open fails, or on any VistaDB error,
    ''' which the outer Catch reports. The XML name comes from the text before the first dot of the
    ''' data file name: "CO.VDB5" gives "CO.XML", "MY.CO.VDB5" gives "MY.XML", and a name with no
    ''' dot just gets ".XML" appended.
    ''' </summary>
    Private Function CreateTransferXML() As Boolean 'RETURNS FALSE IF NO OLD VERSION should work 
        Dim vDb As IVistaDBDatabase
        Dim vTable As IVistaDBTable
        Dim nCntr As Integer = 0
        Dim nValid As Boolean = True
        Dim cFile As String
        cFile = SysVar.iDataFileName.ToString
        nCntr = InStr(cFile.ToString, ".", CompareMethod.Binary)
        If nCntr > 0 Then
            cFile = Microsoft.VisualBasic.Mid(cFile.ToString, 1, nCntr - 1) & ".XML"
        Else
            cFile = cFile.ToString & ".XML"
        End If
        Try
            vDb = VistaDBEngine.Connections.OpenDDA.OpenDatabase(SysVar.iDataFilePath.ToString & SysVar.iDataFileName.ToString, VistaDB.VistaDBDatabaseOpenMode.NonexclusiveReadWrite, Nothing)
            vTable = vDb.OpenTable("SYSVALUE", False, False)
            ' An empty SYSVALUE gets a blank row so that First and the stamp read have a record to
            ' work on.
            If vTable.RowCount = 0 Then
                vTable.Insert()
                vTable.Post()
            End If
            vTable.First()
            nUpDate = DBFOpen.GetInt64Data(vTable, "SYSUpdate")
            ' The stored stamp is kept before nUpDate is overwritten, because the stored value is
            ' changed to 115 below and UpdateSysValDefaults still needs to know that it was 114.
            nOldStamp = nUpDate
            ' A file already at 118 needs no upgrade; a leftover template is deleted, and Exit Try
            ' jumps to the cleanup, which returns False. Any other stamp makes 118 the target.
            If nUpDate = 118 Then
                If System.IO.File.Exists(SysVar.iDataFilePath.ToString & "BLANK.VDB5") Then
                    System.IO.File.Delete(SysVar.iDataFilePath.ToString & "BLANK.VDB5")
                End If
                vTable.Close()
                vDb.Close()
                nValid = False
                CreateTransferXML = nValid
                Exit Try
            Else
                nUpDate = 118
            End If
            ' Stamps of 114 or below have the two-part legal texts joined with a space, for
            ' example "A" and "B" give "A B". Two empty parts give " ", which trims to empty, so
            ' UpdateSysValDefaults leaves that column alone. Writing 115 before the export carries
            ' that stamp into the XML, which makes the 115 step run after the import. If the lock
            ' fails, the texts stay empty and the stamp stays unchanged.
            If DBFOpen.GetInt64Data(vTable, "SYSUpdate") <= 114 Then
                If DBFOpen.LockRecord(vTable, "Systems File Record") Then
                    cInvText = DBFOpen.GetStrData(vTable, "InvText").ToString.Trim & " " & DBFOpen.GetStrData(vTable, "InvText2").ToString.Trim
                    cEstText = DBFOpen.GetStrData(vTable, "EstText").ToString.Trim & " " & DBFOpen.GetStrData(vTable, "EstText2").ToString.Trim
                    cWoText = DBFOpen.GetStrData(vTable, "WordText1").ToString.Trim & " " & DBFOpen.GetStrData(vTable, "WordText2").ToString.Trim
                    vTable.PutInt64("SYSUPDATE", 115)
                    vTable.Post()
                    vTable.Unlock(vTable.CurrentRow.RowId)
                End If
            End If
            ' The shared handle must be closed before the exclusive open below can succeed.
            vTable.Close()
            vTable.Dispose()
            vDb.Close()
            Cursor.Current = Cursors.WaitCursor
            Dim Status As New frmStatus
            Status.Show("Upgrading Data File.... Please wait.....")
            Try
                vDb = VistaDBEngine.Connections.OpenDDA.OpenDatabase(SysVar.iDataFilePath.ToString & SysVar.iDataFileName.ToString, VistaDB.VistaDBDatabaseOpenMode.ExclusiveReadWrite, Nothing)
            Catch oExcept As VistaDB.Diagnostic.VistaDBException
                ' Error id 117 is reported with the exclusive-mode message and returns False. Any
                ' other VistaDB error is rethrown after cleanup and reaches the outer Catch.
                If oExcept.ErrorId = 117 Then
                    MsgBox("CANNOT Open Database in Exclusive Mode. Data file open by another user.  Please log all the users out of the Truck Repair Shop Invoicing System before proceeding.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "System Data File Access")
                    Cursor.Current = Cursors.Default
                    Status.Dispose()
                    Status = Nothing
                    Return False
                End If
                Cursor.Current = Cursors.Default
                Status.Dispose()
                Throw
            End Try
            Try
                ' The indexes of PARTS, CUSTOMER and PAYABLE are dropped in the old file before
                ' the export; the rebuilt file gets its indexes from ReIndex after the import.
                DropAllIndexes(vDb)
                ' Clearing the transfer list first means the export covers exactly the 64 names in
                ' aFile.
                vDb.ClearXmlTransferList()
                For nCntr = 1 To 64
                    vDb.AddToXmlTransferList(aFile(nCntr).ToString)
                Next
                vDb.ExportXml(SysVar.iDataFilePath.ToString & cFile.ToString, VistaDB.DDA.VistaDBXmlWriteMode.All)
            Finally
                vDb.Close()
                vDb.Dispose()
                Status.Dispose()
                Status = Nothing
                Cursor.Current = Cursors.Default
            End Try
        Catch oExcept As VistaDB.Diagnostic.VistaDBException
            nValid = False
            MsgBox("CANNOT Open Database. Database locked by Another User. " & oExcept.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "System Data File Access")
        End Try
        vDb = Nothing
        ' Only a successful export places the template. This copy has no overwrite, so a
        ' BLANK.VDB5 already in the data folder makes it throw to the caller.
        If nValid = True Then
            System.IO.File.Copy(Application.StartupPath & "\BLANK.VDB5", SysVar.iDataFilePath.ToString & "BLANK.VDB5")
        End If
        ' The forced collection, cleared pools and finished finalizers drop lingering handles so
        ' that ImportToNewStruXML can reopen and replace the files.
        GC.Collect(2, GCCollectionMode.Forced)
        VistaDB.Provider.VistaDBConnection.ClearAllPools()
        GC.WaitForPendingFinalizers()
        Application.DoEvents()
        cFile = Nothing
        CreateTransferXML = nValid
        nValid = False
    End Function

    ''' <summary>
    ''' Precondition: CreateTransferXML returned True, so the XML export and BLANK.VDB5 are both in
    ''' the data folder. The XML is imported into the template, the old data file is deleted, and
    ''' the template is copied to the data file's name and then removed. UpdateSysValDefaults and a
    ''' ReIndex pass follow. The XML file is left in the folder.
    ''' </summary>
    Private Sub ImportToNewStruXML()
        Dim cFile As String
        Dim vDb As IVistaDBDatabase
        Dim nCntr As Integer = 0
        cFile = SysVar.iDataFileName.ToString
        Cursor.Current = Cursors.WaitCursor
        Dim Status As New frmStatus
        Status.Show("Upgrading Data File.... Please wait.....")
        ' Derives the same XML name as CreateTransferXML, so the two must stay in step.
        nCntr = InStr(cFile.ToString, ".", CompareMethod.Binary)
        If nCntr > 0 Then
            cFile = Microsoft.VisualBasic.Mid(cFile.ToString, 1, nCntr - 1) & ".XML"
        Else
            cFile = cFile.ToString & ".XML"
        End If
        Try
            vDb = VistaDBEngine.Connections.OpenDDA.OpenDatabase(SysVar.iDataFilePath.ToString & "BLANK.VDB5", VistaDB.VistaDBDatabaseOpenMode.NonexclusiveReadWrite, Nothing)
            vDb.ClearXmlTransferList()
            For nCntr = 1 To 64
                vDb.AddToXmlTransferList(aFile(nCntr).ToString)
            Next
            ' The same 64-table transfer list limits the import to the tables that were exported.
            vDb.ImportXml(SysVar.iDataFilePath.ToString & cFile.ToString, VistaDB.DDA.VistaDBXmlReadMode.All, True)
            vDb.Close()
        Catch oExcept As VistaDB.Diagnostic.VistaDBException
            MsgBox("CANNOT Open Database. Database locked by Another User." & oExcept.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "System Data File Access")
            ' The data file stays as it is; the template copy goes, so the next try can copy it again.
            If vDb IsNot Nothing Then vDb.Close()
            IO.File.Delete(SysVar.iDataFilePath.ToString.Trim & "BLANK.VDB5")
            Status.Dispose()
            Cursor.Current = Cursors.Default
            Exit Sub
        End Try
        vDb = Nothing
        cFile = Nothing
        ' The original is deleted only after the import has succeeded; on failure the Catch above
        ' exits first and the data file is untouched.
        If IO.File.Exists(SysVar.iDataFilePath.ToString.Trim & SysVar.iDataFileName.ToString) Then
            IO.File.Delete(SysVar.iDataFilePath.ToString.Trim & SysVar.iDataFileName.ToString)
        End If
        IO.File.Copy(SysVar.iDataFilePath.ToString & "BLANK.VDB5", SysVar.iDataFilePath.ToString & SysVar.iDataFileName.ToString)
        IO.File.Delete(SysVar.iDataFilePath.ToString.Trim & "BLANK.VDB5")

        ' Releases handles on the new file before UpdateSysValDefaults opens it again.
        GC.Collect(2, GCCollectionMode.Forced)
        GC.WaitForPendingFinalizers()
        Application.DoEvents()
        VistaDB.Provider.VistaDBConnection.ClearAllPools()
        UpdateSysValDefaults()
        ' ReIndex runs whatever the dialog result; the result only affects the cursor.
        Dim ReIndx As New ReIndex(True)
        If ReIndx.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            Cursor.Current = Cursors.Default
        End If
        ReIndx.Dispose()

        Status.Dispose()
        Status = Nothing
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens each of the three tables in turn and strips its regular indexes, closing each before
    ''' the next is opened.
    ''' </summary>
    Private Sub DropAllIndexes(ByVal vDb As IVistaDBDatabase)
        Dim vTable As IVistaDBTable
        vTable = vDb.OpenTable("PARTS", False, False)
        DelIndFile(vTable)
        vTable.Close()
        vTable = vDb.OpenTable("CUSTOMER", False, False)
        DelIndFile(vTable)
        vTable.Close()
        vTable = vDb.OpenTable("PAYABLE", False, False)
        DelIndFile(vTable)
        vTable.Close()
        vTable = Nothing
    End Sub

    ''' <summary>
    ''' Drops every index in the table's RegularIndexes collection by name.
    ''' </summary>
    Private Sub DelIndFile(ByVal tTable As IVistaDBTable)
        Dim vColl As VistaDB.DDA.IVistaDBIndexCollection
        vColl = tTable.RegularIndexes
        For Each vindex As VistaDB.DDA.IVistaDBIndexInformation In vColl
            tTable.DropIndex(vindex.Name)
        Next
        vColl = Nothing
    End Sub

    ''' <summary>
    ''' Opens the rebuilt file and applies each upgrade step whose stamp condition holds, top to
    ''' bottom, so an old file passes through several steps in one call. For example, a file first
    ''' stamped 114 was written as 115 before the export, so here it gets ShowDollarsWO, the legal
    ''' texts, the 117 step and the 118 step in turn.
    ''' </summary>
    Private Sub UpdateSysValDefaults()
        Dim vDb As IVistaDBDatabase, vSysValue As IVistaDBTable
        vDb = VistaDBEngine.Connections.OpenDDA.OpenDatabase(SysVar.iDataFilePath.ToString & SysVar.iDataFileName.ToString, VistaDB.VistaDBDatabaseOpenMode.NonexclusiveReadWrite, Nothing)
        vSysValue = vDb.OpenTable("SYSVALUE", False, False)
        If vSysValue.RowCount = 0 Then
            vSysValue.Insert()
            vSysValue.Post()
        End If
        vSysValue.First()
        ' The stored stamp is 115 by now for files that started at 114, so nOldStamp is what
        ' triggers this step for them.
        If DBFOpen.GetInt64Data(vSysValue, "SYSUpdate") = 114 Or nOldStamp = 114 Then
            If DBFOpen.LockRecord(vSysValue, "Systems File Record") Then
                vSysValue.PutBoolean("ShowDollarsWO", True)
                vSysValue.Post()
                vSysValue.Unlock(vSysValue.CurrentRow.RowId)
            End If
        End If
        ' Writes only the captured texts that are non-empty, so existing LegalInv, LegalEst or
        ' LegalWo values are not blanked.
        If DBFOpen.GetInt64Data(vSysValue, "SYSUpdate") = 115 Then
            If DBFOpen.LockRecord(vSysValue, "Systems File Record") Then
                If cInvText.ToString.Trim.Length > 0 Then
                    vSysValue.PutString("LegalInv", cInvText.ToString.Trim)
                End If
                If cEstText.ToString.Trim.Length > 0 Then
                    vSysValue.PutString("LegalEst", cEstText.ToString.Trim)
                End If
                If cWoText.ToString.Trim.Length > 0 Then
                    vSysValue.PutString("LegalWo", cWoText.ToString.Trim)
                End If
                vSysValue.Post()
                vSysValue.Unlock(vSysValue.CurrentRow.RowId)
            End If
        End If
        If nUpDate = 116 Then
            If DBFOpen.LockRecord(vSysValue, "Systems File Record") Then
                vSysValue.PutInt64("SYSUPDATE", 116)
                vSysValue.Post()
                vSysValue.Unlock(vSysValue.CurrentRow.RowId)
            End If
        End If
        ' A stored stamp below 117 with a target above it moves the file to 117. It also sets
        ' PayInvBlank to False on every INADJ row whose PayableInvoice is non-empty, walking the
        ' rows in INADJ_ADJID order.
        If DBFOpen.GetInt64Data(vSysValue, "SYSUpdate") < 117 And nUpDate > 117 Then
            If DBFOpen.LockRecord(vSysValue, "Systems File Record") Then
                vSysValue.PutInt64("SYSUPDATE", 117)
                vSysValue.Post()
                vSysValue.Unlock(vSysValue.CurrentRow.RowId)
                Dim vtInv As IVistaDBTable
                vtInv = vDb.OpenTable("INADJ", False, False)
                vtInv.ActiveIndex = "INADJ_ADJID"
                vtInv.First()
                Do Until vtInv.EndOfTable
                    If DBFOpen.GetStrData(vtInv, "PayableInvoice").ToString.Trim.Length > 0 Then
                        If DBFOpen.LockRecord(vtInv, "Parts Adjustment") Then
                            vtInv.PutBoolean("PayInvBlank", False)
                            vtInv.Post()
                            vtInv.Unlock(vtInv.CurrentRow.RowId)
                        End If
                    End If
                    vtInv.Next()
                Loop
                vtInv.Close()
                vtInv.Dispose()
            End If
        End If
        ' Runs whenever 118 is the target, which is every time this method is reached after an
        ' upgrade.
        If nUpDate = 118 Then
            Dim vtrans As IVistaDBTable, vtInv As IVistaDBTable
            Dim nInvoice As Int64 = 0
            Dim dInvDate As Date = Now
            vtrans = vDb.OpenTable("TRANS", False, False)
            vtInv = vDb.OpenTable("INVOICE", False, False)
            vtInv.ActiveIndex = "INVOICE_INVOICE"
            vtInv.First()
            ' Copies each invoice's InvDate onto its A/R transaction. The find key has the form
            ' "INVOICE:1234;TRANSTYPE:'I'" on the TRANS_INVOICE index, and only the first match is
            ' changed. Invoices with a null InvDate are skipped.
            Do Until vtInv.EndOfTable
                If vtInv.Get("InvDate").IsNull = False Then
                    nInvoice = DBFOpen.GetInt64Data(vtInv, "Invoice")
                    dInvDate = CDate(vtInv.Get("InvDate").Value)
                    If vtrans.Find("INVOICE:" & nInvoice & ";TRANSTYPE:'I'", "TRANS_INVOICE", False, False) Then
                        If DBFOpen.LockRecord(vtrans, "A/R Transaction Record") Then
                            vtrans.PutDateTime("InvDate", dInvDate)
                            vtrans.Post()
                            vtrans.Unlock(vtrans.CurrentRow.RowId)
                        End If
                    End If
                End If
                vtInv.Next()
            Loop
            vtrans.Close()
            vtrans.Dispose()
            vtInv.Close()
            vtInv.Dispose()
            Dim vTable As IVistaDBTable
            ' The counter increases even when a lock fails, so each row's new id is its position
            ' in the table's default order, since no index is active. With three parts the ids are
            ' 1, 2 and 3, and nCnt finishes at 4, the next free id stored in SYSVALUE. CUSTOMER
            ' and PAYABLE below follow the same pattern.
            Dim nCnt As Int64 = 1
            vTable = vDb.OpenTable("PARTS", False, False)
            vTable.First()
            Do Until vTable.EndOfTable
                If DBFOpen.LockRecord(vTable, "Parts Inventory Record") Then
                    vTable.PutInt64("PartId", nCnt)
                    vTable.Post()
                    vTable.Unlock(vTable.CurrentRow.RowId)
                End If
                nCnt = nCnt + 1
                vTable.Next()
            Loop
            vTable.Close()
            vTable.Dispose()
            Dim nCnt2 As Int64 = 1
            Dim vCTable As IVistaDBTable
            vCTable = vDb.OpenTable("CUSTOMER", False, False)
            vCTable.First()
            Do Until vCTable.EndOfTable
                If DBFOpen.LockRecord(vCTable, "Customer Record") Then
                    vCTable.PutInt64("CustNum", nCnt2)
                    vCTable.Post()
                    vCTable.Unlock(vCTable.CurrentRow.RowId)
                End If
                nCnt2 = nCnt2 + 1
                vCTable.Next()
            Loop
            vCTable.Close()
            vCTable.Dispose()
            Dim nCnt3 As Int64 = 1
            Dim vPTable As IVistaDBTable
            vPTable = vDb.OpenTable("PAYABLE", False, False)
            vPTable.First()
            Do Until vPTable.EndOfTable
                If DBFOpen.LockRecord(vPTable, "Payable Record") Then
                    vPTable.PutInt64("PayableId", nCnt3)
                    vPTable.Post()
                    vPTable.Unlock(vPTable.CurrentRow.RowId)
                End If
                nCnt3 = nCnt3 + 1
                vPTable.Next()
            Loop
            vPTable.Close()
            vPTable.Dispose()
            Dim vSvTable As IVistaDBTable
            vSvTable = vDb.OpenTable("CELLPROV", False, False)
            vSvTable.ActiveIndex = "CELLPROV_CELLPROVIDER"

            'CELL PROVIDER UPDATES.....
            Dim nCntr As Integer
            ' Each code is padded through FillInSpace to width 20 before the find, and is stored
            ' trimmed. A row is inserted only when no match is found, so running this again adds
            ' no duplicates. The padded value stays in aServer.
            For nCntr = 1 To 15
                aServer(nCntr, 1) = FillInSpace(aServer(nCntr, 1).ToString, 20)
                If vSvTable.Find("CELLPROVIDER:" & PrepareStr(aServer(nCntr, 1).ToString), "CELLPROV_CELLPROVIDER", False, False) = False Then
                    vSvTable.Insert()
                    vSvTable.PutString("CellProvider", aServer(nCntr, 1).ToString.Trim)
                    vSvTable.PutString("Company", aServer(nCntr, 2).ToString.Trim)
                    vSvTable.PutString("ATSmtp", aServer(nCntr, 3).ToString.Trim)
                    vSvTable.Post()
                    vSvTable.Unlock(vSvTable.CurrentRow.RowId)
                End If
            Next
            vSvTable.Close()
            vSvTable.Dispose()
            ' Stamps the file 118 and stores the three next-free counters, so new records continue
            ' after the renumbered ones.
            If DBFOpen.LockRecord(vSysValue, "Systems File Record") Then
                vSysValue.PutInt64("SYSUPDATE", 118)
                vSysValue.PutInt64("PartId", nCnt)
                vSysValue.PutInt64("CustNum", nCnt2)
                vSysValue.PutInt64("PayableId", nCnt3)
                vSysValue.Post()
                vSysValue.Unlock(vSysValue.CurrentRow.RowId)
            End If
            nCnt2 = 0
            nCnt3 = 0
            nCnt = 0
            nInvoice = 0
            dInvDate = Nothing
        End If
        vSysValue.Close()
        vSysValue.Dispose()
        vDb.Close()
        vDb = Nothing
    End Sub


    ''' <summary>
    ''' Uses the selected list item as the file name in the folder already held in SysVar, runs the
    ''' same conversion and upgrade chain as btnNext, and closes the dialog. A name ending in "4"
    ''' closes with No after conversion; any other name closes with OK. The placeholder entry is
    ''' ignored.
    ''' </summary>
    Private Sub LstFile_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles LstFile.DoubleClick
        If LstFile.SelectedIndex >= 0 Then
            Dim sFile As String
            sFile = CType(LstFile.SelectedItem, String)
            If sFile.ToString.Trim.ToUpper <> "NO FILES FOUND" Then
                SysVar.iDataFileName = sFile.ToString.Trim
                Dim nReturn As Boolean = True
                If sFile.ToString.Trim.EndsWith("4") = True Then
                    ChangeDBFNAme()
                    nReturn = False
                End If
                If CreateTransferXML() = True Then
                    ImportToNewStruXML()
                End If
                sFile = Nothing
                If nReturn = True Then
                    DialogResult = Windows.Forms.DialogResult.OK
                Else
                    DialogResult = Windows.Forms.DialogResult.No
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Pressing Enter on a list item does the same as a double-click.
    ''' </summary>
    Private Sub LstFile_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LstFile.KeyDown
        If e.KeyCode = Keys.Enter Then
            If LstFile.SelectedIndex >= 0 Then
                Dim sFile As String
                sFile = CType(LstFile.SelectedItem, String)
                If sFile.ToString.Trim.ToUpper <> "NO FILES FOUND" Then
                    SysVar.iDataFileName = sFile.ToString.Trim
                    Dim nReturn As Boolean = True
                    If sFile.ToString.Trim.EndsWith("4") = True Then
                        ChangeDBFNAme()
                        nReturn = False
                    End If
                    If CreateTransferXML() = True Then
                        ImportToNewStruXML()
                    End If
                    sFile = Nothing
                    If nReturn = True Then
                        DialogResult = Windows.Forms.DialogResult.OK
                    Else
                        DialogResult = Windows.Forms.DialogResult.No
                    End If
                End If
            End If
        End If
    End Sub

End Class
