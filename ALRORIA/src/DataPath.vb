''' <summary>
''' Picks an existing company data file; on OK SysVar.iDataFilePath (ending in "\") and
''' SysVar.iDataFileName hold it.
''' </summary>
Public Class DataPath

    ''' <summary>
    ''' Fills the box from the current selection; iDataFilePath already ends in "\", so "C:\Repair\"
    ''' &amp; "Invoice.VDB5" gives "C:\Repair\Invoice.VDB5".
    ''' </summary>
    Private Sub DataPath_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(btnBrowse, "Search and browse for the Company Data File")
        ToolTip.SetToolTip(btnOk, "Open the Company Data File Selected")
        ToolTip.SetToolTip(btnExit, "Exit Data File Selection")
        ToolTip.SetToolTip(txtFile, "Enter Drive, Folder and Name of the Data File. e.g C:\Repair\Invoice.VDB5")
        txtFile.Text = SysVar.iDataFilePath.ToString.Trim & SysVar.iDataFileName.ToString.Trim
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        With FDialog
            .Filter = "Company Data Files (*.VDB5;*.VDB4)|*.VDB5;*.VDB4"
            ' With CheckFileExists the dialog only returns a name that exists on disk.
            .CheckFileExists = True
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                txtFile.Text = .FileName.ToString.Trim
            End If
        End With
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Dim cFile As String = txtFile.Text.ToString.Trim
        ' A typed entry never passed through the dialog, so it is checked here; on failure the
        ' form stays open.
        If Not IO.File.Exists(cFile) Then
            MsgBox("Company Data File not found!", MsgBoxStyle.Critical, "Open Company Data File")
            Exit Sub
        End If
        ' GetFullPath makes a relative entry absolute against the current directory, and "\" is
        ' appended so path and name can be joined as on load.
        SysVar.iDataFilePath = IO.Path.GetDirectoryName(IO.Path.GetFullPath(cFile)) & "\"
        SysVar.iDataFileName = IO.Path.GetFileName(cFile)
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' Cancel leaves both SysVar values unchanged.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

End Class
