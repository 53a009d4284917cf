' This form creates a new data file: the user picks a folder and a file name, a template VDB5 file
' is copied there, and the folder and name are recorded in PATH.TXT and DataFile.TXT in the user's
' system folder. Load finds the system folder, reads any earlier choice through GetDataPath, and
' fills both text boxes. The two Validating handlers tidy the folder, offer to create it, and
' reject a name that already exists; a passed check sets lOkay so Save can skip checking again.
' Save sets DialogResult to OK only after the copy and both text files succeed, while Exit sets
' No.
Imports System.IO
Imports System.ComponentModel


Public Class NewSet

   ''' <summary>
   ''' Folder shown in txtPath at load, kept without a trailing backslash.
   ''' </summary>
   Dim cDataPath As String
   ''' <summary>
   ''' User system folder, always ending in a backslash, because Save appends "PATH.TXT" and
   ''' "DataFile.TXT" to it directly.
   ''' </summary>
   Dim cSysPath As String
   ''' <summary>
   ''' File name read from PATH.TXT by GetDataPath; btnSave declares a local of the same name, which
   ''' hides this field there.
   ''' </summary>
   Dim cVdbFile As String
   ''' <summary>
   ''' True once CheckVdbName has passed for the current entries; Save then skips its own check.
   ''' </summary>
   Dim lOkay As Boolean

   '___________________________________________________________
   Private Function GetDataPath(ByVal cPath As String) As String
      ' Returns the folder without a trailing backslash. On an error it still returns whatever
      ' cReturn held when the error was raised.
      Dim cReturn As String = ""
      cReturn.ToString()
      cVdbFile = " "
      cReturn = cPath.ToString().Trim()
      ' Default used when PATH.TXT is absent, e.g. "C:\APP" gives "C:\APP\Data".
      If cReturn.ToString().EndsWith("\") = True Then
         cReturn = cPath.ToString().Trim() & "Data"
      Else
         cReturn = cPath.ToString().Trim() & "\Data"
      End If

      Try
         ' PATH.TXT holds folder and file name pairs. The loop keeps the last pair, and the name
         ' lands in the cVdbFile field.
         If File.Exists(cPath & "\PATH.TXT") = True Then
            ' Input reads the quoted, comma-separated fields that btnSave writes with Write, so
            ' the two files must keep the same format.
            FileOpen(1, cPath & "\PATH.TXT", OpenMode.Input)

            While Not EOF(1)
               Input(1, cReturn)
               Input(1, cVdbFile)
            End While

            FileClose(1)
            cReturn = cReturn.ToString().Trim()
         End If

         ' Only one trailing backslash is removed, so "D:\Jobs\" gives "D:\Jobs" and a drive root
         ' "D:\" gives "D:".
         If cReturn.ToString().EndsWith("\") = True Then
            cReturn = Mid(cReturn.ToString(), 1, cReturn.ToString().Length() - 1)
         End If

         If Directory.Exists(cReturn.ToString) = True Then
            ' Load sets txtPath again from the returned value right after this call, so this
            ' assignment is replaced.
            txtPath.Text = cReturn.ToString()
         End If
      Catch ex As Exception
         MsgBox("Cannot Find System Data File Path:" + ex.ToString(), MsgBoxStyle.Critical, "Set Data File Path")
      End Try
      Return cReturn.ToString()
   End Function

   '__________________________________________________________
   Private Sub NewSet_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
      ' Clears the form's state; Load sets every field again the next time the form opens.
      cDataPath = Nothing
      cSysPath = Nothing
      cVdbFile = Nothing
      lOkay = False
      GC.Collect()
   End Sub

   '__________________________________________________________
   Private Sub NewSet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
      Dim cReturn As String
      Dim cResult As String
      cReturn = SysFunc.ReturnUserDataPath()
      cResult = ""

      ToolTip.SetToolTip(btnBrowse, "Search and browse for the Folder where data files will be stored")
      ToolTip.SetToolTip(btnSave, "Create New Data file and Save the Data File Path Selected")
      ToolTip.SetToolTip(btnExit, "Exit Data File Selection without saving")
      ToolTip.SetToolTip(txtPath, "Enter Path - Drive and Folder where the Data file is to be stored. e.g C:\Repair")
      ToolTip.SetToolTip(txtFileName, "Enter Data File Name. e.g Invoice")

      cReturn = cReturn.ToString().Trim()
      cSysPath = cReturn.ToString()
      ' "C:\App" becomes "C:\App\" here, while cReturn keeps the form without the backslash for
      ' GetDataPath.
      If cSysPath.ToString().EndsWith("\") = False Then
         cSysPath = cReturn.ToString() + "\"
      End If
      cResult = GetDataPath(cReturn.ToString())

      ' The result is empty only when PATH.TXT holds an empty folder; the drive "C:" is then
      ' offered instead.
      If cResult.ToString().Trim().Length() = 0 Then
         cDataPath = "C:"
      Else
         cDataPath = cResult.ToString()
      End If
      If cDataPath.ToString().EndsWith("\") = True Then
         cDataPath = Mid(cDataPath.ToString(), 1, cDataPath.ToString().Length() - 1)
      End If
      txtPath.Text = cDataPath.ToString()

      txtFileName.Text = "Invoice"
      ' Starting false makes Save run CheckVdbName unless the file name box has passed validation.
      lOkay = False
      cReturn = Nothing
      cResult = Nothing

   End Sub

   '____________________________________________________
   Private Sub ShowFolders()
      Try
         With Me.FDialog
            ' Reset clears the previous selection and settings, so each browse starts from My
            ' Computer.
            .Reset()
            .RootFolder = Environment.SpecialFolder.MyComputer
            .ShowNewFolderButton = True
            .Description = "Select Folder where New Data Files are to be created"

            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
               txtPath.Text = .SelectedPath.ToString.Trim
            End If
         End With
      Catch exc As Exception
         MessageBox.Show(exc.Message, Me.Text)
      End Try
   End Sub

   '_____________________________________________________
   Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
      ' Setting DialogResult closes a modal form; No tells the caller that nothing was created.
      DialogResult = DialogResult.No
   End Sub

   '____________________________________________________
   Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
      ShowFolders()
   End Sub

   '_____________________________________________________
   Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
      Dim cReturn As String = ""
      Dim cFolder As String
      Dim cDBFile As String
      Dim cVdbFile As String

      ' CheckVdbName fails when either box is empty or the target file already exists.
      If lOkay = False Then
         If CheckVdbName() = False Then
            MsgBox("Cannot Save Data File Name and / or Folder Name.  Error in Selection or entry of either name!", MsgBoxStyle.Critical, "Folder and File Name Validation")
            Exit Sub
         End If
      End If

      cReturn = txtPath.Text.ToString().Trim()

      'Nobody should be allowed to Save any Visual ALRORIA Files or Access ALRORIA Files to the C drive of Windows Vista,
      'Windows Server 2008 or Windows 7.
      If Environment.OSVersion.Version.Major > 5 Then
         ' Only the bare root of C: is refused, in either case; a folder under C: passes.
         If cReturn.ToString().ToUpper() = "C:\" Or cReturn.ToString().ToUpper() = "C:" Then
            MsgBox("You are trying to create data file in a folder that the Operating System does not allow.  " & _
                    "Error in Folder Selection!", MsgBoxStyle.Critical, "Folder and File Name Validation")
            Exit Sub
         End If
      End If

      cDBFile = ""
      cFolder = ""
      cVdbFile = ""
      ' Example: path "D:\Jobs" and name "Invoice" give cVdbFile "D:\Jobs\Invoice.VDB5", cFolder
      ' "D:\Jobs\" and cDBFile "Invoice.VDB5".
      cVdbFile = txtFileName.Text.ToString().Trim() & ".VDB5"
      cDBFile = cVdbFile.ToString().Trim()
      If cReturn.ToString().EndsWith("\") = False Then
         cVdbFile = cReturn.ToString() + "\" + cVdbFile.ToString().Trim()
         cFolder = cReturn.ToString() & "\"
      Else
         cVdbFile = cReturn.ToString() + cVdbFile.ToString().Trim()
         cFolder = cReturn.ToString()
      End If

      ' Checked again here because lOkay may come from a validation done before the file was
      ' created.
      If File.Exists(cVdbFile.ToString()) = False Then
         '............................................................
         'Create Path.Txt and DataFile.Txt ASCII Files in the System Folder
         '............................................................
         Try
         ' The new data file is a copy of the template Repair.VDB5 in the application folder.
         ' File.Copy without overwrite raises an error if the target exists, and the Catch below
         ' reports it.
         File.Copy(Application.StartupPath() + "\Repair.VDB5", cFolder.ToString() + cDBFile.ToString())

         ' The global values change before the text files are written, so they keep the new choice
         ' even if a write below fails.
         SysVar.iDataFilePath = cFolder.ToString()
         SysVar.iDataFileName = cDBFile.ToString().Trim()

         ' OpenMode.Output replaces the file. Both text files get the same folder (with its
         ' trailing backslash) and name, and GetDataPath later removes that backslash.
         FileOpen(1, cSysPath & "PATH.TXT", OpenMode.Output)
         Write(1, cFolder.ToString())
         Write(1, SysVar.iDataFileName.ToString())
         FileClose(1)

         FileOpen(1, cSysPath & "DataFile.TXT", OpenMode.Output)
         Write(1, cFolder.ToString())
         Write(1, SysVar.iDataFileName.ToString())
         FileClose(1)
         ' Reached only when the copy and all writes succeed, so OK means the data file exists and
         ' is recorded.
         DialogResult = DialogResult.OK
         Catch ex As Exception
            MsgBox("Cannot Create Data File or Save the Data File Path: " + ex.Message, MsgBoxStyle.Critical, "Set System Data File Path")
         End Try
      Else
         MsgBox("Cannot Create Duplicate Data Files!", MsgBoxStyle.Critical, "Set System Data File Path")
      End If

      cDBFile = Nothing
      cFolder = Nothing
      cReturn = Nothing
      cVdbFile = Nothing
   End Sub

   '_______________________________________________________________________________
   Private Sub txtPath_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtPath.Validating
      Dim cReturn As String
      cReturn = txtPath.Text.ToString().Trim()

      ' An empty box is left alone here; CheckVdbName and Save handle it.
      If cReturn.ToString().Length() > 0 Then
         If cReturn.ToString().EndsWith("\") = True Then
            cReturn = Mid(cReturn.ToString(), 1, cReturn.ToString().Length() - 1)
         End If
         Try
            If Directory.Exists(cReturn.ToString()) = True Then
               txtPath.Text = cReturn.ToString().Trim()
            Else
               ' Answering No leaves the text as typed and does not cancel, so focus still moves
               ' on.
               If MsgBox("Folder Does not Exit. Create New Folder?", MsgBoxStyle.YesNo, _
                  "Create New Folder") = MsgBoxResult.Yes Then
                  Directory.CreateDirectory(cReturn.ToString())
                  txtPath.Text = cReturn.ToString()
               End If
            End If
         Catch ex As Exception
            ' e.Cancel is not set, so the user can leave the box even after this error.
            MsgBox("Error in Creating or accessing the Folder. Please enter or select a different folder. " & _
                   "Make sure you have Read and Write access to this folder.", MsgBoxStyle.Critical, "Create New Folder")
         End Try
      End If
      cReturn = Nothing
   End Sub

   '_______________________________________________________________________________
   Private Sub txtFileName_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtFileName.Validating
      ' With an empty path the name is kept and focus may leave. Otherwise the name is cleared and
      ' e.Cancel keeps focus in the box.
      If CheckVdbName() = False Then
         If txtPath.Text.ToString().Trim().Length() = 0 Then Exit Sub
         txtFileName.Text = ""
         e.Cancel = True
         Exit Sub
      End If
      lOkay = True
   End Sub

   '___________________________________________________________________________
   Private Function CheckVdbName() As Boolean
      Dim lReturn As Boolean

      ' Reset first so that a failed check also cancels an earlier pass.
      lOkay = False
      lReturn = False

      Dim cFName As String = txtFileName.Text.ToString().Trim()
      Dim cPath As String = txtPath.Text.ToString().Trim()

      If cFName.ToString.Trim().Length() > 0 And cPath.ToString.Trim().Length() > 0 Then
         cPath = txtPath.Text.ToString().Trim()
         If cPath.ToString().EndsWith("\") = False Then
            ' Builds the same full path that btnSave later creates, e.g. "D:\Jobs" and "Invoice"
            ' give "D:\Jobs\Invoice.VDB5".
            cFName = cPath.ToString() & "\" & cFName.ToString().Trim() & ".VDB5"
         Else
            cFName = cPath.ToString() & cFName.ToString().Trim() & ".VDB5"
         End If

         If File.Exists(cFName.ToString().Trim()) = True Then
            MsgBox("Data File Name Already Exists!  Please Select other Name", MsgBoxStyle.Critical, "Data Files Name Validation")
            ' The name is cleared only on a duplicate; empty boxes return False with no message.
            txtFileName.Clear()
         Else
            lOkay = True
            lReturn = True
         End If
      End If

      cFName = Nothing
      cPath = Nothing
      Return lReturn
   End Function

End Class
