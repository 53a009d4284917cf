''' <summary>
''' The start as a user meets it: data file, login, the main window, and the File menu.
''' </summary>
Public Class StartTests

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
                   Ui.LogIn()
                   Dim m As New FrmMain
                   m.Show()
                   Ui.Pump(Function() SysVar.iLoginSuccess And m.StatBarPan2.Text.Contains("ADMINSYS"))
                   Assert.True(IO.File.Exists(cDir & "SHOP.VDB5"))
                   Assert.Equal("SHOP.VDB5", SysVar.iDataFileName)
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
                   SysVar.iLoginSuccess = False
                   Dim f As New Login
                   Ui.LogIn("WRONG")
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
                   SysVar.iLoginSuccess = False
                   m.mnuFileOpenExisting.PerformClick()
                   Assert.True(SysVar.iLoginSuccess)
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
                   Ui.Answer(Of SelVdb)(Sub(f) f.btnNext.PerformClick())
                   Ui.LogIn()
                   SysVar.iLoginSuccess = False
                   m.mnuFileCreateNew.PerformClick()
                   Assert.True(SysVar.iLoginSuccess)
                   Assert.Equal(cDir & "SHOP2.VDB5", SysVar.iDataFilePath & SysVar.iDataFileName)
                   Assert.Equal(0, SysVar.TCustomerTable.RowCount)
                   Assert.True(SysVar.TPassWdTable.Find("LOGINID:'ADMINSYS'", "LOGINID", False, False))
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub ReIndexAndBackupCloseAndReopenTheFile()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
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
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub TheMainToolbarButtonsCanBeSeen()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("Repair.VDB5")
                   For Each b As ToolStripItem In m.TSMenu.Items
                       Dim bmp As New System.Drawing.Bitmap(b.Image)
                       ' More than one colour: the image is not wholly blank.
                       Assert.True(Enumerable.Range(0, bmp.Width * bmp.Height).Select(Function(i) bmp.GetPixel(i Mod bmp.Width, i \ bmp.Width)).Distinct().Count() > 1, b.Name)
                   Next
                   Ui.ExitProgram(m)
               End Sub)
    End Sub
End Class
