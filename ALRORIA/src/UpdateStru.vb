' Upgrades the database's table structure when the application starts. Load opens the file
' exclusively, reads the structure number stored in SYSVALUE.SYSUPDATE, and then calls
' UpdateFiles. UpdateFiles runs the numbered steps in order until nUpdate reaches nCurrent. Each
' step changes the tables, writes its new number back to SYSVALUE and advances nUpdate. The form
' reports its outcome through DialogResult: OK after the steps have run, No when the file can't be
' opened.
Imports System.IO
Imports VistaDB
Imports VistaDB.DDA
Public Class UpdateStru
    ''' <summary>
    ''' The single connection used by every step. It is opened in Load, closed at the end of
    ''' UpdateFiles and disposed when the form closes.
    ''' </summary>
    Dim vDb As IVistaDBDatabase
    '
    ' number 0 - Initial database
    ' number 1 - Add INSLine
    '
    '  Current Structure number
    '
    Dim nUpdate As Long
    ''' <summary>
    ''' The structure number the upgrade brings the file to. A new step needs this raised by one and
    ''' a matching Case in UpdateFiles.
    ''' </summary>
    Dim nCurrent As Long

    Private Sub UpdateStru_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' vDb stays Nothing when the exclusive open in Load failed.
        If vDb IsNot Nothing Then
            vDb.Dispose()
        End If
        GC.Collect()
    End Sub


    Private Sub UpdateStru_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        nCurrent = 2
        ' Placeholder only; CheckWhichUpdate replaces it with the number stored in the file before
        ' any step runs.
        nUpdate = 1
        '
        ' check for EXCLUSIVE access to the database
        '
        SysVar.iFileAccess = True
        Try
            ' Path and name are joined with no separator, so iDataFilePath must already end with
            ' one. ExclusiveReadWrite makes the open fail while anyone else has the file.
            vDb = VistaDBEngine.Connections.OpenDDA().OpenDatabase(SysVar.iDataFilePath.ToString + SysVar.iDataFileName.ToString, VistaDBDatabaseOpenMode.ExclusiveReadWrite, Nothing)
        Catch ex As VistaDB.Diagnostic.VistaDBException
            ' ErrorId 117 is the case treated as "in use by another user" and is reported below.
            ' Any other open error ends the form with No at once.
            If ex.ErrorId = 117 Then
                SysVar.iFileAccess = False
            Else
                MsgBox(ex.Message, MsgBoxStyle.Critical, "System Data file upgrade")
                Me.DialogResult = Windows.Forms.DialogResult.No
                Exit Sub
            End If
        End Try

        If SysVar.iFileAccess = False Then
            MsgBox("Invoicing Database open by another user. Cannot update Invoicing Database while other users are logged in the system. Please log all users out and try again.", MsgBoxStyle.Critical, "System Data file upgrade")
            Me.DialogResult = Windows.Forms.DialogResult.No
            Exit Sub
        End If

        ' The upgrade runs inside Load on the UI thread, so the form is shown and the label
        ' repainted first to be visible while the work runs.
        Me.Show()
        Label1.Refresh()
        nUpdate = CheckWhichUpdate()
        UpdateFiles()
    End Sub
    ''' <summary>
    ''' Reads SYSUPDATE from the first SYSVALUE row only, so that table is expected to hold a single
    ''' settings row.
    ''' </summary>
    Private Function CheckWhichUpdate() As Integer
        Dim X As Integer

        SysVar.TSysValueTable = vDb.OpenTable("SYSVALUE", False, False)
        SysVar.TSysValueTable.First()
        X = DBFOpen.GetInt64Data(SysVar.TSysValueTable, "SYSUPDATE")
        SysVar.TSysValueTable.Close()

        CheckWhichUpdate = X
    End Function
    ''' <summary>
    ''' Each pass runs the step whose number equals nUpdate. For example, a stored 0 runs step 0,
    ''' which sets nUpdate to 1; that runs step 1, which sets it to 2 and ends the loop. A stored 2
    ''' runs nothing but still reports completion. Every step must raise nUpdate or the loop never
    ''' ends.
    ''' </summary>
    Private Sub UpdateFiles()
        Dim bContinue As Boolean
        bContinue = True

        Do While bContinue
            If nUpdate < nCurrent Then
                Select Case nUpdate
                    Case 0
                        UpdateNumber0()
                    Case 1
                        UpdateNumber1()
                End Select
            Else
                bContinue = False
            End If
        Loop
        bContinue = False
        ' Closed before the message; FormClosing later disposes the same object.
        vDb.Close()
        MsgBox("System Update Complete", MsgBoxStyle.Information, "Upgrade complete")
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Exit Sub
    End Sub

    ''' <summary>
    ''' Step 0 adds columns to SYSVALUE and INVOICE, creates INSPECT, INSDET and INSTAB when absent,
    ''' then stamps structure 1.
    ''' </summary>
    Private Sub UpdateNumber0()
        '
        ' Add new field to SYSVALUE
        ' Add new fields to INVOICE table fields INCPST, INCOTAX1, and INCOTAX2
        ' Create new INSPECT and INSDET tables
        '
        Dim R As Integer
        R = 1250

        Dim tSysValue As IVistaDBTableSchema
        tSysValue = vDb.TableSchema("SYSVALUE")
        tSysValue.AddColumn("INSDETID", VistaDBType.BigInt)
        vDb.AlterTable("SYSVALUE", tSysValue)
        tSysValue.Dispose()
        tSysValue = Nothing

        Dim tInvoice As IVistaDBTableSchema
        tInvoice = vDb.TableSchema("INVOICE")
        tInvoice.AddColumn("INCPST", VistaDBType.Money)
        tInvoice.AddColumn("INCOTAX1", VistaDBType.Money)
        tInvoice.AddColumn("INCOTAX2", VistaDBType.Money)
        vDb.AlterTable("INVOICE", tInvoice)
        tInvoice.Dispose()
        tInvoice = Nothing

        ' Inspect file definition
        Dim tInspect As IVistaDBTableSchema
        tInspect = vDb.NewTable("INSPECT")
        tInspect.AddColumn("INSID", VistaDBType.BigInt)
        tInspect.AddColumn("INSTYPE", VistaDBType.Char, 7, R)
        tInspect.AddColumn("UNITNO", VistaDBType.Char, 15, R)
        tInspect.AddColumn("PLATENO", VistaDBType.Char, 15, R)
        tInspect.AddColumn("TRUCKID", VistaDBType.BigInt)
        tInspect.AddColumn("CUST_ID", VistaDBType.Char, 20, R)
        tInspect.AddColumn("MILEAGE", VistaDBType.Numeric)
        tInspect.AddColumn("KMMP", VistaDBType.Char, 2, R)
        tInspect.AddColumn("EMPID", VistaDBType.Char, 20, R)
        tInspect.AddColumn("INSSTICKER", VistaDBType.Char, 20, R)
        tInspect.AddColumn("ROADTEST", VistaDBType.Char, 20, R)
        tInspect.AddColumn("NOTES", VistaDBType.Memo)
        tInspect.AddColumn("INSDATE", VistaDBType.DateTime)
        tInspect.AddColumn("MVEXPIRY", VistaDBType.DateTime)
        tInspect.AddColumn("DECAL", VistaDBType.Char, 15, R)
        ' Both flags are False, so these are plain non-unique indexes. A semicolon joins several
        ' key columns, as in CUST_ID;INSDATE.
        tInspect.DefineIndex("INSID", "INSID", False, False)
        tInspect.DefineIndex("TRUCKID", "TRUCKID", False, False)
        tInspect.DefineIndex("CUSTID", "CUST_ID;INSDATE", False, False)
        tInspect.DefineIndex("EMPID", "EMPID", False, False)
        tInspect.DefineIndex("PLATENO", "PLATENO;CUST_ID", False, False)
        tInspect.DefineIndex("UNITNO", "UNITNO;CUST_ID", False, False)
        ' CreateTable returns an open table that is not needed here, so it is closed straight
        ' away.
        If Not vDb.ContainsTable("INSPECT") Then vDb.CreateTable(tInspect, True, False).Close()
        tInspect.Dispose()
        tInspect = Nothing

        'INSDET Definition
        Dim tInsDet As IVistaDBTableSchema
        tInsDet = vDb.NewTable("INSDET")
        tInsDet.AddColumn("INSID", VistaDBType.BigInt)
        tInsDet.AddColumn("INSDETID", VistaDBType.BigInt)
        tInsDet.AddColumn("LINENUM", VistaDBType.BigInt)
        tInsDet.AddColumn("DATATYPE", VistaDBType.Char, 6, R)
        tInsDet.AddColumn("DETDATA", VistaDBType.Char, 50, R)
        tInsDet.AddColumn("PASSED", VistaDBType.Char, 10, R)
        tInsDet.AddColumn("LEFTNUM", VistaDBType.Char, 12, R)
        tInsDet.AddColumn("RIGHTNUM", VistaDBType.Char, 12, R)
        tInsDet.AddColumn("EXTRADATA", VistaDBType.Char, 15, R)
        tInsDet.AddColumn("INSTYPE", VistaDBType.Char, 7, R)
        tInsDet.AddColumn("INSDETIDPLUS", VistaDBType.Char, 15, R)
        tInsDet.DefineIndex("INSID", "INSID", False, False)
        tInsDet.DefineIndex("INSDETID", "INSDETID", False, False)
        tInsDet.DefineIndex("DETDATA", "DETDATA", False, False)
        tInsDet.DefineIndex("INSLINE", "INSID;LINENUM", False, False)
        tInsDet.DefineIndex("INSPLUS", "INSID;INSDETIDPLUS", False, False)
        ' DESC(INSID) orders INSID descending within each INSTYPE.
        tInsDet.DefineIndex("INSTYPE", "INSTYPE;DESC(INSID)", False, False)
        If Not vDb.ContainsTable("INSDET") Then vDb.CreateTable(tInsDet, True, False).Close()
        tInsDet.Dispose()
        tInsDet = Nothing

        ' Inspect set up
        Dim tIns As IVistaDBTableSchema
        tIns = vDb.NewTable("INSTAB")
        tIns.AddColumn("DETDATA", VistaDBType.Char, 50, R)
        tIns.DefineIndex("DETDATA", "DETDATA", False, False)
        If Not vDb.ContainsTable("INSTAB") Then vDb.CreateTable(tIns, True, False).Close()
        tIns.Dispose()
        tIns = Nothing

        Dim SysValueTable As IVistaDBTable
        SysValueTable = vDb.OpenTable("SYSVALUE", True, False)
        SysValueTable.First()
        ' SYSUPDATE is stamped only after the INVOICE and new-table changes above, so a failed step
        ' runs again in full; tables already made are skipped.
        SysValueTable.PutInt64("SYSUPDATE", 1)
        ' Seeds the INSDETID column added to SYSVALUE at the start of this step.
        SysValueTable.PutInt64("INSDETID", 1)
        SysValueTable.Post()
        ' Advancing nUpdate here is what moves the loop in UpdateFiles on to step 1.
        nUpdate = 1
        SysValueTable.Close()
    End Sub
    ''' <summary>
    ''' Step 1 alters INSPECT and INSDET, which only exist after step 0. It therefore relies on the
    ''' loop running the steps in order.
    ''' </summary>
    Private Sub UpdateNumber1()
        '
        '  Add Field to inspect and insdet tables
        '
        Dim R As Integer
        R = 1250

        Dim Inspect As IVistaDBTableSchema
        Inspect = vDb.TableSchema("INSPECT")
        Inspect.AddColumn("ABC", VistaDBType.Char, 1, R)
        vDb.AlterTable("INSPECT", Inspect)
        Inspect.Dispose()
        Inspect = Nothing

        Dim Insdet As IVistaDBTableSchema
        Insdet = vDb.TableSchema("INSDET")
        Insdet.AddColumn("ABC", VistaDBType.Char, 1, R)
        vDb.AlterTable("INSDET", Insdet)
        Insdet.Dispose()
        Insdet = Nothing

        Dim SysValueTable As IVistaDBTable
        SysValueTable = vDb.OpenTable("SYSVALUE", True, False)
        SysValueTable.First()
        ' As in UpdateNumber0, the number is stored after the columns above are added.
        SysValueTable.PutInt64("SYSUPDATE", 2)
        SysValueTable.Post()
        nUpdate = 2
        SysValueTable.Close()
        R = 0
    End Sub
End Class
