''' <summary>
''' The start as a user meets it: data file, login, the main window, and the File menu.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub NewUserCreatesADataFileAndLogsIn()
        Ui.Run(Sub()
                   ' With PATH.TXT removed from the user data folder, no data file is remembered
                   ' at the start; the last assertion checks that the file is written again and
                   ' names the new file.
                   IO.File.Delete(SysFunc.ReturnUserDataPath() & "PATH.TXT")
                   Dim cDir As String = Ui.NewFolder()
                   ' iLoginSuccess is shared by all tests, so it is cleared first; only a login
                   ' during this run can set it true again.
                   SysVar.iLoginSuccess = False
                   Ui.Answer(Of SelVdb)(Sub(f)
                                            f.ChkNew.Checked = True
                                            f.btnNext.PerformClick()
                                        End Sub)
                   Ui.Answer(Of NewSet)(Sub(f)
                                            ' cDir ends in a backslash, as cDir & "SHOP.VDB5"
                                            ' below shows, so the path goes in without it; the
                                            ' name goes in without an extension, and a .VDB5 file
                                            ' is expected on disk.
                                            f.txtPath.Text = cDir.TrimEnd("\"c)
                                            f.txtFileName.Text = "SHOP"
                                            f.btnSave.PerformClick()
                                        End Sub)
                   Ui.LogIn()
                   Dim m As New FrmMain
                   m.Show()
                   ' Both the login flag and the ADMINSYS name on the status bar must hold before
                   ' the checks below are made.
                   Ui.Pump(Function() SysVar.iLoginSuccess And m.StatBarPan2.Text.Contains("ADMINSYS"))
                   Assert.True(IO.File.Exists(cDir & "SHOP.VDB5"))
                   Assert.Equal("SHOP.VDB5", SysVar.iDataFileName)
                   ' The first login on a new data file is expected to hold W at all 13 positions,
                   ' the full set that ScreensOpenOnlyForTheRightsHeld restores when it ends.
                   Assert.Equal(StrDup(13, "W"), SysVar.iUserRight)
                   Assert.Contains("SHOP.VDB5", IO.File.ReadAllText(SysFunc.ReturnUserDataPath() & "PATH.TXT"))
                   Assert.False(SysVar.iLicense)
                   Assert.True(m.Visible)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub AWrongPasswordIsRefused()
        Ui.Run(Sub()
                   Ui.OpenData()
                   ' Cleared so that the assertion after the dialog shows the wrong password did
                   ' not log in, whatever an earlier test left.
                   SysVar.iLoginSuccess = False
                   Dim f As New Login
                   Ui.LogIn("WRONG")
                   Ui.AnswerBox("OK")
                   Ui.Answer(Of Login)(Sub(l) l.btnExit.PerformClick())
                   ' ShowDialog does not return until the form closes, so the exit click set up
                   ' just before is what lets the test continue.
                   f.ShowDialog()
                   Assert.False(SysVar.iLoginSuccess)
                   ' Only the title Login is expected, so a wrong password must bring up nothing
                   ' beyond the refusal answered with OK.
                   Assert.Equal({"Login"}, Ui.Seen)
                   Ui.CloseData()
               End Sub)
    End Sub

    <Fact>
    Public Sub TheLastFileOpensAgainAtTheNextStart()
        Ui.Run(Sub()
                   ' Starting on Repair.VDB5 must make it the current file and leave its password
                   ' table holding the ADMINSYS login, found through the LOGINID index.
                   Dim m As FrmMain = Ui.StartOn("Repair.VDB5")
                   Assert.Equal("Repair.VDB5", SysVar.iDataFileName)
                   Assert.True(SysVar.TPassWdTable.Find("LOGINID:'ADMINSYS'", "LOGINID", False, False))
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub TheSampleOpensThroughOpenAnExistingFile()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("Repair.VDB5")
                   Dim cDir As String = Ui.NewFolder()
                   ' The SAMPLE.VDB5 beside the program is copied into a fresh folder, so opening
                   ' and logging in work on the copy and the file beside the program stays as it
                   ' was.
                   IO.File.Copy(IO.Path.Combine(Application.StartupPath, "SAMPLE.VDB5"), cDir & "SAMPLE.VDB5")
                   Ui.Answer(Of SelVdb)(Sub(f)
                                            f.ChkExisting.Checked = True
                                            f.btnNext.PerformClick()
                                        End Sub)
                   Ui.Answer(Of DataPath)(Sub(f)
                                              f.txtFile.Text = cDir & "SAMPLE.VDB5"
                                              f.btnOk.PerformClick()
                                          End Sub)
                   Ui.LogIn()
                   ' Cleared after the earlier start, so the assertion after the menu click shows
                   ' that opening the existing file logged in again.
                   SysVar.iLoginSuccess = False
                   m.mnuFileOpenExisting.PerformClick()
                   Assert.True(SysVar.iLoginSuccess)
                   ' iDataFilePath keeps its trailing backslash, so the two joined give back the
                   ' full path entered in DataPath.
                   Assert.Equal(cDir & "SAMPLE.VDB5", SysVar.iDataFilePath & SysVar.iDataFileName)
                   Assert.True(SysVar.TCustomerTable.RowCount > 0)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub CreateNewMakesABlankFileAndOpensIt()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Dim cDir As String = Ui.NewFolder()
                   Ui.Answer(Of NewSet)(Sub(f)
                                            f.txtPath.Text = cDir.TrimEnd("\"c)
                                            f.txtFileName.Text = "SHOP2"
                                            f.btnSave.PerformClick()
                                        End Sub)
                   ' SelVdb is only passed through with Next, leaving its choice as it stands.
                   Ui.Answer(Of SelVdb)(Sub(f) f.btnNext.PerformClick())
                   Ui.LogIn()
                   SysVar.iLoginSuccess = False
                   m.mnuFileCreateNew.PerformClick()
                   Assert.True(SysVar.iLoginSuccess)
                   Assert.Equal(cDir & "SHOP2.VDB5", SysVar.iDataFilePath & SysVar.iDataFileName)
                   ' A new file holds no customers but still gets a login row for ADMINSYS.
                   Assert.Equal(0, SysVar.TCustomerTable.RowCount)
                   Assert.True(SysVar.TPassWdTable.Find("LOGINID:'ADMINSYS'", "LOGINID", False, False))
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub ReIndexAndBackupCloseAndReopenTheFile()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   ' The first ReIndex answer runs the index and its message is answered with OK;
                   ' the second closes the form.
                   Ui.Answer(Of ReIndex)(Sub(f) f.btnIndex.PerformClick())
                   Ui.AnswerBox("OK")
                   Ui.Answer(Of ReIndex)(Sub(f) f.btnExit.PerformClick())
                   m.mnuFileReIndex.PerformClick()
                   Assert.True(SysVar.iFileOpen)
                   ' After the re-index the file must be open again and the CUSTOMER_CUSTID index
                   ' usable; on a sample that has customers, First must not land at the end.
                   SysVar.TCustomerTable.ActiveIndex = "CUSTOMER_CUSTID"
                   SysVar.TCustomerTable.First()
                   Assert.False(SysVar.TCustomerTable.EndOfTable)

                   Dim cBack As String = Ui.NewFolder()
                   Ui.Answer(Of Backup)(Sub(f)
                                            f.txtPath.Text = cBack
                                            f.btnBackup.PerformClick()
                                        End Sub)
                   Ui.AnswerBox("Yes")
                   Ui.AnswerBox("OK")
                   m.mnuFileBackup.PerformClick()
                   ' AllDirectories counts a file anywhere under the backup folder, so the check
                   ' holds however the backup lays out its files.
                   Assert.NotEmpty(IO.Directory.GetFiles(cBack.TrimEnd("\"c), "*", IO.SearchOption.AllDirectories))
                   ' The data file must be open again after the backup.
                   Assert.True(SysVar.iFileOpen)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub ABackupIntoTheDataFolderItselfIsRefused()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   ' Length of the data file before the refused backup; the same length afterwards
                   ' is the check that nothing was written over it.
                   Dim nSize As Long = New IO.FileInfo(SysVar.iDataFilePath & SysVar.iDataFileName).Length
                   Ui.Answer(Of Backup)(Sub(f)
                                            ' The target is the data folder itself, the case that
                                            ' the validation must refuse.
                                            f.txtPath.Text = SysVar.iDataFilePath
                                            Ui.AnswerBox("OK")
                                            f.btnBackup.PerformClick()
                                            f.btnExit.PerformClick()
                                        End Sub)
                   m.mnuFileBackup.PerformClick()
                   Assert.Equal({"Folder and File Name Validation"}, Ui.Seen)
                   Assert.Equal(nSize, New IO.FileInfo(SysVar.iDataFilePath & SysVar.iDataFileName).Length)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub TheMainMenuAndToolbarButtonsCanBeSeen()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("Repair.VDB5")
                   ' Every menu of the main window stands on its menu bar, up to Inspection, System and Help.
                   Assert.All(m.MSMainMenu.Items.Cast(Of ToolStripItem), Sub(i) Assert.Equal(ToolStripItemPlacement.Main, i.Placement))
                   ' Every toolbar item needs an image, because the Bitmap is built from b.Image;
                   ' the item's Name serves as the failure message.
                   For Each b As ToolStripItem In m.TSMenu.Items
                       ' Pixel index i walks the image row by row, with x = i Mod Width and y = i
                       ' \ Width, so on a 16-wide image i = 17 is (1, 1).
                       Dim bmp As New System.Drawing.Bitmap(b.Image)
                       ' More than one colour: the image is not wholly blank.
                       Assert.True(Enumerable.Range(0, bmp.Width * bmp.Height).Select(Function(i) bmp.GetPixel(i Mod bmp.Width, i \ bmp.Width)).Distinct().Count() > 1, b.Name)
                   Next
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    ''' <summary>Types text into a box as the keyboard does, key by key.</summary>
    Private Shared Sub Type(ByVal c As TextBox, ByVal cText As String)
        For Each ch As Char In cText
            ' WndProc is protected, so it is reached by reflection; each character goes in as a
            ' window message with its code in wParam, so the box handles it as keyboard input
            ' rather than a Text assignment, and reading c.Handle creates the box's window if it
            ' has none yet.
            GetType(TextBox).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {Message.Create(c.Handle, &H102, New IntPtr(AscW(ch)), IntPtr.Zero)})
        Next
    End Sub

    ''' <summary>A folder typed for a new data file, and then for its backup, is made and used as typed, in its case.</summary>
    <Fact>
    Public Sub ATypedFolderKeepsItsCase()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   ' cDir is a mixed-case subfolder under a fresh folder, with no trailing
                   ' backslash, which is why the paths below add one.
                   Dim cDir As String = Ui.NewFolder() & "Shop"
                   Ui.Answer(Of NewSet)(Sub(f)
                                            f.txtPath.Clear()
                                            ' The path is typed key by key rather than set through
                                            ' Text, so the box's own key handling sees every
                                            ' character.
                                            Type(f.txtPath, cDir)
                                            Ui.AnswerBox("Yes")
                                            ' ValidateChildren raises Validating on the form's
                                            ' controls, the same check that runs when focus leaves
                                            ' the path box.
                                            f.ValidateChildren()
                                            f.txtFileName.Text = "SHOP3"
                                            ' The answers for SelVdb and the login are set inside
                                            ' the handler, just before the save click.
                                            Ui.Answer(Of SelVdb)(Sub(s) s.btnNext.PerformClick())
                                            Ui.LogIn()
                                            f.btnSave.PerformClick()
                                        End Sub)
                   m.mnuFileCreateNew.PerformClick()
                   ' Assert.Equal compares strings by case, so the stored path must keep Shop
                   ' exactly as it was typed.
                   Assert.Equal(cDir & "\SHOP3.VDB5", SysVar.iDataFilePath & SysVar.iDataFileName)
                   Ui.Answer(Of Backup)(Sub(f)
                                            f.txtPath.Clear()
                                            Type(f.txtPath, cDir & "\Saved")
                                            f.ValidateChildren()
                                            Ui.AnswerBox("Yes")
                                            Ui.AnswerBox("OK")
                                            f.btnBackup.PerformClick()
                                        End Sub)
                   m.mnuFileBackup.PerformClick()
                   ' File.Exists ignores case on Windows, so this only proves that the backup file
                   ' exists; its case was checked on the data path above.
                   Assert.True(IO.File.Exists(cDir & "\Saved\SHOP3.VDB5"))
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    ''' <summary>
    ''' The main window's list of customers who owe follows the dialogs opened from it: an invoice posted on
    ''' account adds its customer, and paying it in full from the list takes the customer off.
    ''' </summary>
    <Fact>
    Public Sub TheOwingListFollowsAnInvoicePostedAndPaid()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   ' The sample starts with no customer owing.
                   Assert.Equal(0, m.DbGCust.Rows.Count)
                   InvoiceTests.OnNewInvoice(m, "BAKER", AddressOf InvoiceTests.LabourAndClose)
                   Assert.Equal(1, m.DbGCust.Rows.Count)
                   Ui.Answer(Of PayInv)(Sub(f)
                                            ReceiptsTests.Leave(f.txtSchCustCode)
                                            ' The new invoice's customer is the only row in the
                                            ' list, so its Balance column is that customer's
                                            ' balance and the amount pays it in full.
                                            f.C1NAmount.Value = CDbl(m.DbGCust.Columns("Balance").Value)
                                            f.btnDistribute.PerformClick()
                                            f.btnPayAll.PerformClick()
                                            Ui.AnswerBox("Yes")
                                            Ui.AnswerBox("No")
                                            f.btnPost.PerformClick()
                                            f.BtnExit.PerformClick()
                                        End Sub)
                   ' Calling the protected OnDoubleClick raises the grid's DoubleClick event as a
                   ' user's double-click would; the PayInv answers above are set before it.
                   GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(m.DbGCust, {EventArgs.Empty})
                   Assert.Equal(0, m.DbGCust.Rows.Count)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub
End Class
