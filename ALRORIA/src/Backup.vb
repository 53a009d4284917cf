' Copies the application's VistaDB data file into a folder the user picks or types. On load the
' form closes the shared database connection and reopens it in exclusive mode to detect whether
' another user holds the file, then closes it again so the file is not held open during the copy.
' Validating the path box strips a trailing backslash and creates the folder when it is missing.
' The backup button rejects a target that matches the data folder or data file, then copies the
' file there, overwriting any earlier copy.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System
Imports VistaDB
Imports VistaDB.Engine
Imports VistaDB.Provider
Imports VistaDB.DDA
Imports System.Drawing.Color
Imports System.Windows.Forms
Imports ALRORIA.SysFunc

Public Class Backup
	Private cDataPath As String
	Private cSysPath As String
	Private cVdbFile As String

	Private cPath As String = SysFunc.ReturnUserDataPath.ToString
	Private cData As String = ""


	Private lOkay As Boolean


	Private Sub Backup_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
		Me.ToolTip.SetToolTip(Me.btnBrowse, "Search and browse for the Folder where data files will be backed up")
		Me.ToolTip.SetToolTip(Me.btnBackup, "Backup data to File Path Selected")
		Me.ToolTip.SetToolTip(Me.btnExit, "Exit Data Backup screen")
		Me.ToolTip.SetToolTip(Me.txtPath, "Enter Path - Drive and Folder where the Data file is to be backed up. e.g C:\Backup")


		' Backup is appended directly to the data path, the same way the path and file name are
		' joined below, so the default is a Backup subfolder of the data folder.
		Me.txtPath.Text = SysVar.iDataFilePath.ToString.Trim & "Backup"

		Cursor.Current = Cursors.WaitCursor
		Me.Show()

		' The shared connection must be closed first so the exclusive open below can succeed; an
		' open by another user raises error 117, and other VistaDB errors are caught and ignored.
		SysVar.VDatabase.Close()

		Try
			SysVar.VDatabase = DDA.VistaDBEngine.Connections.OpenDDA.OpenDatabase(SysVar.iDataFilePath.ToString & SysVar.iDataFileName.ToString, VistaDBDatabaseOpenMode.ExclusiveReadWrite, Nothing)
		Catch ex As VistaDB.Diagnostic.VistaDBException
			If ex.ErrorId = 117 Then
				MsgBox("CANNOT Backup Data File.  File open by another user!", MsgBoxStyle.Critical, "Backup Data File")
				' This only sets DialogResult; execution still continues to the Close below.
				Me.btnExit_Click(sender, e)
			End If
		End Try

		SysVar.VDatabase.Close()
		Cursor.Current = Cursors.Default

	End Sub

	Private Sub btnBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackup.Click
		Cursor.Current = Cursors.WaitCursor
		Dim cFil As String

		' The comparison ignores case and trailing backslashes, so data path C:\Data\ and an entry
		' of c:\data both become C:\DATA and are rejected.
		If (SysVar.iDataFilePath.ToString.Trim & SysVar.iDataFileName.ToString.Trim).ToUpper = Me.txtPath.Text.ToString.Trim.ToUpper OrElse SysVar.iDataFilePath.ToString.Trim.TrimEnd("\"c).ToUpper = Me.txtPath.Text.ToString.Trim.TrimEnd("\"c).ToUpper Then
			MsgBox("Cannot backup Data File Name to drive / Folder Name.  Error in Selection or entry of either name!", MsgBoxStyle.Critical, "Folder and File Name Validation")
			Exit Sub
		End If

		If MsgBox("Backup Data File?", MsgBoxStyle.YesNo, "Backup System Data File") = MsgBoxResult.No Then

		Else
			' Controls are re-enabled only when the copy fails; on success DialogResult is set
			' instead.
			Me.btnBackup.Enabled = False
			Me.btnBrowse.Enabled = False
			Me.btnExit.Enabled = False
			Me.lblMsg.Visible = True
			Me.lblMsg.Refresh()


			Cursor.Current = Cursors.WaitCursor
			Dim cCurVDBFile As String
			Dim cBkupVDBFile As String

			cBkupVDBFile = ""
			cBkupVDBFile = Me.txtPath.Text.ToString.Trim

			cCurVDBFile = Me.cData.ToString.Trim

			' The separator is added only when missing, so D:\Bkp and D:\Bkp\ both give D:\Bkp\
			' followed by the data file name.
			If cBkupVDBFile.ToString.EndsWith("\") Then
				cFil = cBkupVDBFile.ToString & SysVar.iDataFileName.ToString.Trim
			Else
				cFil = cBkupVDBFile.ToString & "\" & SysVar.iDataFileName.ToString.Trim
			End If

			Me.Refresh()
			Try
				' Overwrite is True, so a previous backup with the same name is replaced without
				' asking.
				System.IO.File.Copy(SysVar.iDataFilePath.ToString.Trim & SysVar.iDataFileName.ToString.Trim, cFil.ToString, True)
			Catch ex As System.Exception
				Cursor.Current = Cursors.Default
				Me.lblMsg.Visible = False
				Me.btnBackup.Enabled = True
				Me.btnBrowse.Enabled = True
				Me.btnExit.Enabled = True
				MsgBox(ex.Message, MsgBoxStyle.Critical, "Backup System Data File")
				Exit Sub
			End Try

			Cursor.Current = Cursors.Default
			MsgBox("Backup Complete", MsgBoxStyle.Information, "Backup System Data File")
			Me.DialogResult = System.Windows.Forms.DialogResult.OK

			cFil = vbNullString
			cBkupVDBFile = vbNullString
			cCurVDBFile = vbNullString
		End If
	End Sub

	Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
		Me.DialogResult = System.Windows.Forms.DialogResult.OK

	End Sub

	''' <summary>
	''' The dialog is reset on each call, and Cancel leaves the typed path unchanged.
	''' </summary>
	Private Sub ShowFolders()
		Try
			With Me.FDialog
				.Reset()
				.RootFolder = Environment.SpecialFolder.MyComputer
				.ShowNewFolderButton = True
				.Description = "Select Folder where New Data Files are to be created"
				If .ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
					Me.txtPath.Text = .SelectedPath.ToString.Trim
				End If

			End With


		Catch ex As Exception
			MessageBox.Show(ex.Message, Me.Text)
		End Try
	End Sub

	Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
		Me.ShowFolders()
	End Sub

	Private Sub txtPath_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtPath.Validating
		Dim cPth As String = Me.txtPath.Text.ToString.Trim
		If cPth.ToString.Length > 0 Then

			' D:\Bkp\ becomes D:\Bkp before the existence check.
			If cPth.ToString.EndsWith("\") Then
				cPth = Mid(cPth.ToString, 1, cPth.ToString.Length - 1)
			End If
			Try
				If (System.IO.Directory.Exists(cPth.ToString)) Then
					Me.txtPath.Text = cPth.ToString.Trim
				Else
					' Try to create the backup directory.
					System.IO.Directory.CreateDirectory(cPth.ToString)
					Me.txtPath.Text = cPth.ToString
				End If


			Catch ex As System.Exception
				MsgBox("The process failed: {0}.  " & ex.ToString(), MsgBoxStyle.Critical, "Create New Folder")

			End Try

		End If
		cPth = vbNullString
	End Sub
End Class
