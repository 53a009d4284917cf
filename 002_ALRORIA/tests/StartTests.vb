''' <summary>
''' The start as a user meets it: data file, login, the main window, and the File menu.
''' </summary>
Public Class StartTests

    Private Shared Sub WritePath(ByVal cPath As String, ByVal cFile As String)
        FileOpen(1, SysFunc.ReturnUserDataPath() & "PATH.TXT", OpenMode.Output)
        Write(1, cPath)
        Write(1, cFile)
        FileClose(1)
    End Sub

    Private Shared Sub LogIn(Optional ByVal cPassword As String = "ADMINSYS")
        Ui.Answer(Of Login)(Sub(f)
                                f.txtUserId.Text = "adminsys"
                                f.txtPassword.Text = cPassword
                                f.btnLogin.PerformClick()
                            End Sub)
    End Sub

    ''' <summary>Starts the program on the last file used (PATH.TXT) and logs in.</summary>
    Private Shared Function StartOn(ByVal cFile As String) As FrmMain
        Dim cDir As String = Ui.NewFolder()
        IO.File.Copy(IO.Path.Combine(Application.StartupPath, cFile), cDir & cFile)
        WritePath(cDir, cFile)
        Ui.Answer(Of SelVdb)(Sub(f) f.btnNext.PerformClick())
        LogIn()
        Dim m As New FrmMain
        m.Show()
        Ui.Pump(Function() SysVar.iLoginSuccess And m.StatBarPan2.Text.Contains("ADMINSYS"))
        Return m
    End Function

    Private Shared Sub ExitProgram(ByVal m As FrmMain)
        Ui.AnswerBox("Yes")
        m.mnuFileExit.PerformClick()
        Ui.Pump(Function() Not SysVar.iFileOpen)
    End Sub

    <Fact>
    Public Sub NewUserCreatesADataFileAndLogsIn()
        Ui.Run(Sub()
                   IO.File.Delete(SysFunc.ReturnUserDataPath() & "PATH.TXT")
                   Dim cDir As String = Ui.NewFolder()
                   SysVar.iLoginSuccess = False
                   Ui.Answer(Of SelVdb)(Sub(f)
                                            f.ChkNew.Checked = True
                                            f.btnNext.PerformClick()
                                        End Sub)
                   Ui.Answer(Of NewSet)(Sub(f)
                                            f.txtPath.Text = cDir.TrimEnd("\"c)
                                            f.txtFileName.Text = "SHOP"
                                            f.btnSave.PerformClick()
                                        End Sub)
                   LogIn()
                   Dim m As New FrmMain
                   m.Show()
                   Ui.Pump(Function() SysVar.iLoginSuccess And m.StatBarPan2.Text.Contains("ADMINSYS"))
                   Assert.True(IO.File.Exists(cDir & "SHOP.VDB5"))
                   Assert.Equal("SHOP.VDB5", SysVar.iDataFileName)
                   Assert.Equal(StrDup(13, "W"), SysVar.iUserRight)
                   Assert.Contains("SHOP.VDB5", IO.File.ReadAllText(SysFunc.ReturnUserDataPath() & "PATH.TXT"))
                   Assert.False(SysVar.iLicense)
                   Assert.True(m.Visible)
                   ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub AWrongPasswordIsRefused()
        Ui.Run(Sub()
                   Ui.OpenData()
                   SysVar.iLoginSuccess = False
                   Dim f As New Login
                   LogIn("WRONG")
                   Ui.AnswerBox("OK")
                   Ui.Answer(Of Login)(Sub(l) l.btnExit.PerformClick())
                   f.ShowDialog()
                   Assert.False(SysVar.iLoginSuccess)
                   Assert.Equal({"Login"}, Ui.Seen)
                   Ui.CloseData()
               End Sub)
    End Sub

    <Fact>
    Public Sub TheLastFileOpensAgainAtTheNextStart()
        Ui.Run(Sub()
                   Dim m As FrmMain = StartOn("Repair.VDB5")
                   Assert.Equal("Repair.VDB5", SysVar.iDataFileName)
                   Assert.True(SysVar.TPassWdTable.Find("LOGINID:'ADMINSYS'", "LOGINID", False, False))
                   ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub TheSampleOpensThroughOpenAnExistingFile()
        Ui.Run(Sub()
                   Dim m As FrmMain = StartOn("Repair.VDB5")
                   Dim cDir As String = Ui.NewFolder()
                   IO.File.Copy(IO.Path.Combine(Application.StartupPath, "SAMPLE.VDB5"), cDir & "SAMPLE.VDB5")
                   Ui.Answer(Of SelVdb)(Sub(f)
                                            f.ChkExisting.Checked = True
                                            f.btnNext.PerformClick()
                                        End Sub)
                   Ui.Answer(Of DataPath)(Sub(f)
                                              f.txtFile.Text = cDir & "SAMPLE.VDB5"
                                              f.btnOk.PerformClick()
                                          End Sub)
                   LogIn()
                   SysVar.iLoginSuccess = False
                   m.mnuFileOpenExisting.PerformClick()
                   Assert.True(SysVar.iLoginSuccess)
                   Assert.Equal(cDir & "SAMPLE.VDB5", SysVar.iDataFilePath & SysVar.iDataFileName)
                   Assert.True(SysVar.TCustomerTable.RowCount > 0)
                   ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub ReIndexAndBackupCloseAndReopenTheFile()
        Ui.Run(Sub()
                   Dim m As FrmMain = StartOn("SAMPLE.VDB5")
                   Ui.Answer(Of ReIndex)(Sub(f) f.btnIndex.PerformClick())
                   Ui.AnswerBox("OK")
                   Ui.Answer(Of ReIndex)(Sub(f) f.btnExit.PerformClick())
                   m.mnuFileReIndex.PerformClick()
                   Assert.True(SysVar.iFileOpen)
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
                   Assert.NotEmpty(IO.Directory.GetFiles(cBack.TrimEnd("\"c), "*", IO.SearchOption.AllDirectories))
                   Assert.True(SysVar.iFileOpen)
                   ExitProgram(m)
               End Sub)
    End Sub
End Class
