Imports VistaDB.Provider

''' <summary>
''' The System and Global menus from the program's start on SAMPLE.VDB5: users, password, licence,
''' defaults, posting period, logo, layouts, integrity, file update, vehicle updates, the cheque
''' layout, and the global code changes and merges; then the refusals they rest on.
''' </summary>
Public Class SystemTests

    ''' <summary>
    ''' Runs a parameterised query through EditTable.SqlTable and returns the first column of the
    ''' first row as trimmed text. Assertions compare the database through this text form, so
    ''' numbers and flags are checked as strings such as "0", "True" or "2|ACME2".
    ''' </summary>
    Private Shared Function Q(ByVal cSql As String, ParamArray a() As Object) As String
        Dim dt As DataTable = EditTable.SqlTable(cSql, a)
        ' An empty result gives Nothing rather than an empty string. Every Assert.Null in the
        ' tests relies on this to prove a row is gone.
        If dt.Rows.Count = 0 Then Return Nothing
        Return dt.Rows(0)(0).ToString.Trim
    End Function

    ''' <summary>Writes rows the sample does not hold (transactions linked to a code).</summary>
    Friend Shared Sub Exec(ByVal cSql As String)
        ' Each call opens its own connection with the "W" connection string, runs one statement
        ' and closes the connection. Rows are planted in the data after StartOn, without going
        ' through any screen. A statement that fails throws straight out of the test.
        Dim iconn As New VistaDBConnection With {.ConnectionString = DBFOpen.ConStr("W")}
        iconn.Open()
        Dim iCmd As New VistaDBCommand(cSql, iconn)
        iCmd.ExecuteNonQuery()
        iconn.Close()
    End Sub

    ''' <summary>
    ''' Makes a control act as though focus had left it. Its Validating handlers run, and the result
    ''' is True unless one of them set Cancel. This is needed because the tests set Text directly
    ''' and never move focus.
    ''' </summary>
    Private Shared Function Leave(ByVal c As Control) As Boolean
        Dim ce As New System.ComponentModel.CancelEventArgs
        ' OnValidating is protected on Control, so it is reached through reflection with NonPublic
        ' and Instance. A fresh CancelEventArgs lets the caller read back whether any handler
        ' refused.
        GetType(Control).GetMethod("OnValidating", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {ce})
        Return Not ce.Cancel
    End Function

    ''' <summary>
    ''' Runs a change answering Yes (else OK) to each message box and cancelling a lookup a box's
    ''' validation opens meanwhile; the titles answered go to Ui.Seen.
    ''' </summary>
    Private Shared Sub Confirming(ByVal f As Form, ByVal body As Action)
        ' A WinForms timer ticks on the UI thread, so its ticks also run inside the message loop
        ' of any modal box that body opens. Each 50 ms tick answers the topmost box while the
        ' click that raised it is still waiting.
        Dim tick As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler tick.Tick, Sub()
                                  ' Takes the most recently opened form that is both visible and
                                  ' modal. If nothing modal is up, or the screen under test is
                                  ' itself the top, the tick does nothing.
                                  Dim top As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(x) x.Visible And x.Modal)
                                  If top Is Nothing OrElse top Is f Then Exit Sub
                                  ' Only message boxes are recorded in Ui.Seen. A lookup screen
                                  ' opened by validation is answered without leaving a title.
                                  If top.GetType().Name = "MessageBoxForm" Then Ui.Seen.Add(top.Text)
                                  ' Gathers captions from buttons sitting directly on the form and
                                  ' from the direct children of other controls, one level deep
                                  ' only. The ampersands are removed so that a mnemonic such as
                                  ' "&Yes" still matches "Yes".
                                  Dim aCap() As String = top.Controls.OfType(Of Control).SelectMany(Function(c) If(TypeOf c Is Button, {c}, c.Controls.OfType(Of Control))).Select(Function(c) c.Text.Replace("&", "")).ToArray()
                                  ' The answer is chosen in the order Yes, OK, Cancel. A
                                  ' confirmation is therefore accepted, a notice is acknowledged,
                                  ' and a lookup with neither button is cancelled. If a form shows
                                  ' none of the three captions, First throws inside the tick.
                                  Ui.Press(top, {"Yes", "OK", "Cancel"}.First(Function(c) aCap.Contains(c)))
                              End Sub
        ' Started only after the handler is attached and stopped as soon as body returns. Dialogs
        ' raised later in the test are then left to the Ui.AnswerBox answers queued for them.
        tick.Start()
        body()
        tick.Stop()
    End Sub

    ''' <summary>Types FROM and TO into a global change screen and confirms its questions.</summary>
    Private Shared Sub Change(Of T As Form)(ByVal cFrom As String, ByVal cTo As String, ByVal cFromBox As String, ByVal cToBox As String)
        ' The answer is registered before the caller clicks the menu item. It runs once the change
        ' screen opens, which means the screen must already exist when Controls.Find looks for the
        ' boxes.
        Ui.Answer(Of T)(Sub(f)
                            ' Controls.Find searches nested containers because of the True
                            ' argument. Indexing (0) throws if the box name does not exist on that
                            ' screen type.
                            f.Controls.Find(cFromBox, True)(0).Text = cFrom
                            f.Controls.Find(cToBox, True)(0).Text = cTo
                            ' Closing leaves the FROM box: its check may speak of the old code, then it closes.
                            Confirming(f, Sub()
                                              ' Every global change and merge screen names its
                                              ' action button btnMerge. The button is looked up by
                                              ' name because T is known only as a Form.
                                              CType(f.Controls.Find("btnMerge", True)(0), Button).PerformClick()
                                              f.Close()
                                              ' If the first Close was held back, for example by
                                              ' the FROM box's validation, a second Close shuts
                                              ' the screen. Confirming's timer is still running
                                              ' here, so any box raised by either call is
                                              ' answered.
                                              If f.Visible Then f.Close()
                                          End Sub)
                        End Sub)
    End Sub

    ''' <summary>
    ''' The rights string has 13 letters. After logging in as the new user, each menu the rights
    ''' refuse shows an "Access Rights" box instead of opening its screen.
    ''' </summary>
    <Fact>
    Public Sub AUserIsAddedWithRightsThatHoldOnTheMenus()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   ' The EditTable answer is registered inside the FrmUser answer, before btnAdd
                   ' is clicked. It therefore fills the editor that Add opens, and Exit runs only
                   ' after Save has returned.
                   Ui.Answer(Of FrmUser)(Sub(f)
                                             Ui.Answer(Of EditTable)(Sub(e)
                                                                         e.Controls.Find("ctlLOGINID", True)(0).Text = "CLERK"
                                                                         e.Controls.Find("ctlPASSWORD", True)(0).Text = "secret"
                                                                         e.Controls.Find("ctlUSERNAME", True)(0).Text = "COUNTER CLERK"
                                                                         e.Controls.Find("ctlRIGHTS", True)(0).Text = "WVVWWWNVNWNNV"
                                                                         e.btnSave.PerformClick()
                                                                     End Sub)
                                             f.btnAdd.PerformClick()
                                             f.BtnExit.PerformClick()
                                         End Sub)
                   ' Opening the user list runs the whole add sequence above, and it returns once
                   ' BtnExit closes the list.
                   m.mnuSystemUser.PerformClick()
                   ' The clerk logs in (File, Open): System (13) is view only.
                   Ui.Answer(Of SelVdb)(Sub(f) f.btnNext.PerformClick())
                   ' The id is typed in lower case, yet the CLERK row's rights are loaded. The
                   ' test therefore expects the login id to match the stored id regardless of
                   ' case.
                   Ui.Answer(Of Login)(Sub(f)
                                           f.txtUserId.Text = "clerk"
                                           f.txtPassword.Text = "secret"
                                           f.btnLogin.PerformClick()
                                       End Sub)
                   m.mnuFileOpenExisting.PerformClick()
                   ' The logged-in user's rights string is loaded into SysVar unchanged, letter
                   ' for letter.
                   Assert.Equal("WVVWWWNVNWNNV", SysVar.iUserRight)
                   Assert.Contains("CLERK", m.StatBarPan2.Text)
                   ' One OK is queued for each refused menu click that follows. Each refusal shows
                   ' a box titled "Access Rights", and Seen records both.
                   Ui.AnswerBox("OK")
                   Ui.AnswerBox("OK")
                   m.mnuSystemUser.PerformClick()
                   m.mnuGlobalChangeCustCode.PerformClick()
                   Assert.Equal({"Access Rights", "Access Rights"}, Ui.Seen)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    ''' <summary>
    ''' An invalid rights string blocks the save, so the user is never written. A new password whose
    ''' retype differs is refused, and so is a blank one. The stored administrator password stays as
    ''' it was.
    ''' </summary>
    <Fact>
    Public Sub BadRightsAndAMistypedNewPasswordAreRefused()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Ui.Answer(Of FrmUser)(Sub(f)
                                             Ui.Answer(Of EditTable)(Sub(e)
                                                                         e.Controls.Find("ctlLOGINID", True)(0).Text = "CLERK"
                                                                         e.Controls.Find("ctlPASSWORD", True)(0).Text = "SECRET"
                                                                         e.Controls.Find("ctlRIGHTS", True)(0).Text = "WWX"
                                                                         ' The OK is queued before Save, so it is waiting
                                                                         ' when the refusal box appears. Cancel then leaves
                                                                         ' the editor without any row.
                                                                         Ui.AnswerBox("OK")
                                                                         e.btnSave.PerformClick()
                                                                         e.btnCancel.PerformClick()
                                                                     End Sub)
                                             f.btnAdd.PerformClick()
                                             f.BtnExit.PerformClick()
                                         End Sub)
                   m.mnuSystemUser.PerformClick()
                   ' No row exists, so Q returns Nothing. The refused save wrote nothing, and
                   ' Cancel did not write anything either.
                   Assert.Null(Q("SELECT LOGINID FROM PASSWD WHERE LOGINID = 'CLERK'"))
                   Ui.Answer(Of ChgPass)(Sub(f)
                                             f.txtPassword.Text = "ADMINSYS"
                                             f.txtNewPassword.Text = "NEWPASS"
                                             ' The retype differs by one letter: NEWPAS against
                                             ' NEWPASS. That single difference is enough to
                                             ' trigger the "Change Password" refusal.
                                             f.txtRetype.Text = "NEWPAS"
                                             Ui.AnswerBox("OK")
                                             f.btnLogin.PerformClick()
                                             ' A blank new password does not wipe the stored one.
                                             f.txtNewPassword.Text = ""
                                             f.txtRetype.Text = ""
                                             Ui.AnswerBox("OK")
                                             f.btnLogin.PerformClick()
                                             f.btnExit.PerformClick()
                                         End Sub)
                   m.mnuSystemChangePassword.PerformClick()
                   ' The stored value is still the old password. Neither the mistyped change nor
                   ' the blank one reached PASSWD.
                   Assert.Equal("ADMINSYS", Q("SELECT PASSWORD FROM PASSWD WHERE LOGINID = 'ADMINSYS'"))
                   ' The three titles arrive in order: the refused user save, then the two refused
                   ' password changes.
                   Assert.Equal({"User", "Change Password", "Change Password"}, Ui.Seen)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub ThePasswordIsChanged()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   ' Change Password is open to every user, whatever the rights.
                   SysVar.iUserRight = StrDup(13, "N")
                   Ui.Answer(Of ChgPass)(Sub(f)
                                             ' The old password is typed in lower case and the new
                                             ' one is typed in two cases. The change is accepted,
                                             ' and the stored value reads back in upper case.
                                             f.txtPassword.Text = "adminsys"
                                             f.txtNewPassword.Text = "newpass"
                                             f.txtRetype.Text = "NEWPASS"
                                             f.btnLogin.PerformClick()
                                         End Sub)
                   m.mnuSystemChangePassword.PerformClick()
                   ' The rights are restored before the checks and the exit. Only the Change
                   ' Password click ran under the all-N rights.
                   SysVar.iUserRight = StrDup(13, "W")
                   Assert.Equal("NEWPASS", Q("SELECT PASSWORD FROM PASSWD WHERE LOGINID = 'ADMINSYS'"))
                   Assert.Equal("NEWPASS", SysVar.iPassword)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    ''' <summary>
    ''' Four blocks of letters are refused as a licence key. The program stays unlicensed, and no
    ''' licence file is written under the user data folder. The About box shows the main window's
    ''' title and the assembly version.
    ''' </summary>
    <Fact>
    Public Sub EveryLicenceKeyIsRefusedAndTheAboutBoxShows()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Ui.Answer(Of LicKey)(Sub(f)
                                            Assert.Contains("requires a valid License Key", f.lblLic.Text)
                                            f.txtLic1.Text = "ABCD" : f.txtLic2.Text = "EFGH" : f.txtLic3.Text = "IJKL" : f.txtLic4.Text = "MNOP"
                                            Ui.AnswerBox("OK")
                                            f.btnSave.PerformClick()
                                            f.btnExit.PerformClick()
                                        End Sub)
                   m.mnuSystemLicense.PerformClick()
                   ' The refusal box is the only box shown during the licence attempt.
                   Assert.Equal({"License Key Validation"}, Ui.Seen)
                   Assert.False(SysVar.iLicense)
                   Assert.False(IO.File.Exists(SysFunc.ReturnUserDataPath() & "Aabsg.TXT"))
                   Assert.Contains("(Unlicensed)", m.StatBarPan1.Text)
                   Dim cTitle As String = Nothing
                   Ui.Answer(Of frmAbout)(Sub(f)
                                              cTitle = f.Text & "|" & f.lblVersion.Text
                                              f.Close()
                                          End Sub)
                   m.mnuSystemAbout.PerformClick()
                   ' The expected text is built from FrmMain's own assembly version, so the check
                   ' holds whatever version is built.
                   Assert.Equal("About " & m.Text & "|Version " & GetType(FrmMain).Assembly.GetName().Version.ToString, cTitle)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    ''' <summary>
    ''' Three defaults screens each save to the single SYSVALUE row. The company name also updates
    ''' SysVar and the status bar.
    ''' </summary>
    <Fact>
    Public Sub CompanyEMailAndPartsDefaultsAreSaved()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Ui.Answer(Of SysDefault)(Sub(f)
                                                f.Controls.Find("ctlCompany", True)(0).Text = "NEW NAME REPAIR"
                                                f.Controls.Find("ctlPhone", True)(0).Text = "(306) 555-9999"
                                                f.btnSave.PerformClick()
                                            End Sub)
                   m.mnuSystemSysDefaults.PerformClick()
                   Assert.Equal("NEW NAME REPAIR", Q("SELECT COMPANY FROM SYSVALUE"))
                   ' The phone is stored as digits only: "(306) 555-9999" is saved as
                   ' "3065559999", with the brackets, space and dash removed.
                   Assert.Equal("3065559999", Q("SELECT PHONE FROM SYSVALUE"))
                   Assert.Equal("NEW NAME REPAIR", SysVar.iClientName.ToString.Trim)
                   Assert.StartsWith("NEW NAME REPAIR", m.StatBarPan1.Text)
                   Ui.Answer(Of EMailDefault)(Sub(f)
                                                  f.Controls.Find("ctlEMailServer", True)(0).Text = "127.0.0.1"
                                                  f.Controls.Find("ctlSmTpPort", True)(0).Text = "2525"
                                                  f.btnSave.PerformClick()
                                              End Sub)
                   m.mnuSystemEMailDef.PerformClick()
                   Assert.Equal("127.0.0.1|2525", Q("SELECT TRIM(EMAILSERVER) || '|' || SMTPPORT FROM SYSVALUE"))
                   Ui.Answer(Of PartDefault)(Sub(f)
                                                 CType(f.Controls.Find("ctlPoToPayable", True)(0), CheckBox).Checked = True
                                                 f.btnSave.PerformClick()
                                             End Sub)
                   m.mnuSystemPartsDefault.PerformClick()
                   ' The checkbox is stored as a boolean, which Q's ToString reads back as "True".
                   Assert.Equal("True", Q("SELECT POTOPAYABLE FROM SYSVALUE"))
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    ''' <summary>
    ''' The tax names entered are kept in SysVar. When the screen is opened again, its captions are
    ''' built from those names.
    ''' </summary>
    <Fact>
    Public Sub SalesTaxNamesReloadTheirCaptions()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Ui.Answer(Of TaxDefault)(Sub(f)
                                                f.txtFedGSTText.Text = "HST"
                                                f.txtOtherTax1Text.Text = "TIRE LEVY"
                                                f.btnSave.PerformClick()
                                            End Sub)
                   m.mnuSystemSalesTax.PerformClick()
                   Assert.Equal({"HST", "TIRE LEVY"}, {SysVar.iGstText, SysVar.iOtherTax1Text})
                   Dim aCap() As String = Nothing
                   ' The screen is reopened and cancelled only to read the captions it builds when
                   ' it loads.
                   Ui.Answer(Of TaxDefault)(Sub(f)
                                                aCap = {f.lblGstRate.Text, f.lblOtherTax1.Text, f.ChkGSTOnTax1.Text}
                                                f.btnCancel.PerformClick()
                                            End Sub)
                   m.mnuSystemSalesTax.PerformClick()
                   ' Each caption puts the saved name into a fixed pattern. "HST" gives "HST Rate
                   ' %:", and the HST and TIRE LEVY pair gives "Apply HST on TIRE LEVY".
                   Assert.Equal({"HST Rate %:", "TIRE LEVY Rate %:", "Apply HST on TIRE LEVY"}, aCap)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub SalesTaxEditsStayWhileAnotherUserHoldsTheRecord()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   ' A second, non-exclusive connection to the same file plays the part of another
                   ' user.
                   Dim vDb = VistaDB.DDA.VistaDBEngine.Connections.OpenDDA().OpenDatabase(SysVar.iDataFilePath & SysVar.iDataFileName, VistaDB.VistaDBDatabaseOpenMode.NonexclusiveReadWrite, Nothing)
                   Dim vOther = vDb.OpenTable("SYSVALUE", False, False)
                   vOther.First()
                   ' A lock on the first SYSVALUE row through that second connection makes the
                   ' screen's save fail while the lock is held.
                   vOther.Lock(vOther.CurrentRow.RowId)
                   Ui.Answer(Of TaxDefault)(Sub(f)
                                                f.txtGstNo.Text = "R123"
                                                Ui.AnswerBox("OK")
                                                f.btnSave.PerformClick()
                                                ' DialogResult stays None, so the screen is still
                                                ' open and the typed GST number is still in its box.
                                                ' The second Save can then write it.
                                                Assert.Equal(DialogResult.None, f.DialogResult)
                                                vOther.Unlock(vOther.CurrentRow.RowId)
                                                f.btnSave.PerformClick()
                                            End Sub)
                   m.mnuSystemSalesTax.PerformClick()
                   ' The second connection is closed only after the screen has returned. The lock
                   ' is released inside the answer, before the retry.
                   vDb.Close()
                   Assert.Equal({"Record lock failed"}, Ui.Seen)
                   ' The retry after the unlock stores the number that was typed before the
                   ' failure.
                   Assert.Equal("R123", Q("SELECT GSTNO FROM SYSVALUE"))
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    ''' <summary>
    ''' The loop makes two passes. An end of 2020-01-31 before the 2020-02-01 start is refused and
    ''' changes nothing. An end of 2021-01-31 is saved and also sets the post date.
    ''' </summary>
    <Fact>
    Public Sub ThePostingPeriodIsSetAndAnEndBeforeItsStartRefused()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Dim cPeriod As String = "SELECT substr(FISCALSTART, 1, 10) || '|' || substr(FISCALEND, 1, 10) FROM SYSVALUE"
                   Dim cBefore As String = Q(cPeriod)
                   For Each dEnd As Date In {#1/31/2020#, #1/31/2021#}
                       Ui.Answer(Of FrmFiscalDates)(Sub(f)
                                                        f.C1DFromDate.Value = #2/1/2020#
                                                        f.C1DToDate.Value = dEnd
                                                        ' The OK is queued only on the pass whose end falls
                                                        ' before its start. That is the pass that shows a
                                                        ' refusal box.
                                                        If dEnd.Year = 2020 Then Ui.AnswerBox("OK")
                                                        f.btnSave.PerformClick()
                                                        ' After a refused save the screen stays open with no
                                                        ' result, so Exit closes it. A successful save needs
                                                        ' no Exit.
                                                        If f.DialogResult = DialogResult.None Then f.btnExit.PerformClick()
                                                    End Sub)
                       ' Today is outside the saved period: the program says so and offers the screen again.
                       If dEnd.Year = 2021 Then
                           Ui.AnswerBox("OK")
                           Ui.Answer(Of FrmFiscalDates)(Sub(f) f.btnExit.PerformClick())
                       End If
                       m.mnuSystemPostingPeriod.PerformClick()
                       ' On the refused pass the period must read exactly as it did before the
                       ' menu was opened.
                       If dEnd.Year = 2020 Then Assert.Equal(cBefore, Q(cPeriod))
                   Next
                   ' One title comes from each pass: the refusal on the first, and the notice
                   ' about today's date on the second.
                   Assert.Equal({"Transactions Posting Period", "Transaction Posting Date"}, Ui.Seen)
                   Assert.Equal("2020-02-01|2021-01-31", Q("SELECT substr(FISCALSTART, 1, 10) || '|' || substr(FISCALEND, 1, 10) FROM SYSVALUE"))
                   ' The post date becomes the period's end.
                   Assert.Equal(#1/31/2021#, SysVar.dPostDate)
                   ' The status bar shows the new post date in year/month/day form.
                   Assert.Contains("2021/01/31", m.StatBarPan2.Text)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub TheLogoIsStoredAndGridLayoutsReset()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   ' The image file gets a unique name in the temp folder, so no earlier file can
                   ' be picked up by mistake.
                   Dim cPic As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".png")
                   Using bmp As New Drawing.Bitmap(20, 10)
                       bmp.Save(cPic, Drawing.Imaging.ImageFormat.Png)
                   End Using
                   ' The file dialog is matched by its title rather than by a form type.
                   Ui.Answer(Function(f) f.Text = "Select Logo File",
                             Sub(f)
                                 ' The file-name box is the first editable combo found anywhere in
                                 ' the dialog's control tree.
                                 Dim cbo As ComboBox = AllOf(Of ComboBox)(f).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                                 cbo.Text = cPic
                                 Ui.Press(f, "Open")
                             End Sub)
                   ' This OK answers the box that follows choosing the logo. The "Select Logo
                   ' File" title checked below is recorded by the dialog answer above.
                   Ui.AnswerBox("OK")
                   m.mnuSystemLogo.PerformClick()
                   Assert.Equal({"Select Logo File"}, Ui.Seen)
                   Dim dt As DataTable = EditTable.SqlTable("SELECT LOGO FROM SYSVALUE")
                   ' The stored LOGO bytes are decoded back into an image. The stream stays open
                   ' while the image is in use, because an image read from a stream needs it. A
                   ' width of 20 shows the bitmap made above was stored.
                   Using ms As New IO.MemoryStream(CType(dt.Rows(0)(0), Byte())), img As Drawing.Image = Drawing.Image.FromStream(ms)
                       Assert.Equal(20, img.Width)
                   End Using
                   Assert.True(IO.File.Exists(SysFunc.ReturnUserDataPath() & "Logo.Bmp"))

                   ' A layout row and its file are planted for the administrator. This gives the
                   ' reset something to remove in both places.
                   Exec("INSERT INTO GRLAYOUT (USERID, GRIDNAME) VALUES ('ADMINSYS', 'DbGTestGrid')")
                   IO.File.WriteAllText(SysFunc.ReturnUserDataPath() & "DbGTestGrid.txt", "layout")
                   Ui.Seen.Clear()
                   ' Yes confirms the reset and OK acknowledges the notice that follows it.
                   Ui.AnswerBox("Yes")
                   Ui.AnswerBox("OK")
                   m.mnuSystemGridLayout.PerformClick()
                   ' The query has no WHERE clause, so Nothing here means GRLAYOUT is empty. The
                   ' reset removes every row, not only the planted one.
                   Assert.Null(Q("SELECT GRIDNAME FROM GRLAYOUT"))
                   Assert.False(IO.File.Exists(SysFunc.ReturnUserDataPath() & "DbGTestGrid.txt"))
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    ''' <summary>
    ''' Files the program writes and reads back go by one name: Create New offers the folder of the last file
    ''' used (PATH.TXT), and the reset of grid layouts removes the layout the parts screen saved.
    ''' </summary>
    <Fact>
    Public Sub FilesAreReadBackUnderTheNamesTheyAreWrittenUnder()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   ' Create New's screen is opened only to read the folder it offers. It is then
                   ' left without creating anything.
                   Dim cShown As String = Nothing
                   Ui.Answer(Of NewSet)(Sub(f)
                                            cShown = f.txtPath.Text
                                            f.btnExit.PerformClick()
                                        End Sub)
                   m.mnuFileCreateNew.PerformClick()
                   ' The folder offered is the open file's folder, shown without its trailing
                   ' backslash.
                   Assert.Equal(SysVar.iDataFilePath.TrimEnd("\"c), cShown)
                   Ui.Answer(Of FrmParts)(Sub(f)
                                              ' Widening the grid's second column changes the
                                              ' layout. The Yes then answers the box that exiting
                                              ' the parts screen raises.
                                              f.DbGPart.Splits(0).DisplayColumns(1).Width = 200
                                              Ui.AnswerBox("Yes")
                                              f.BtnExit.PerformClick()
                                          End Sub)
                   m.mnuPartsInventory.PerformClick()
                   ' File names are compared in upper case. A count of exactly one PARTS.TXT
                   ' therefore holds whatever case the name was written in.
                   Dim layouts As Func(Of Integer) = Function() IO.Directory.GetFiles(SysFunc.ReturnUserDataPath()).Count(Function(x) IO.Path.GetFileName(x).ToUpper = "PARTS.TXT")
                   Assert.Equal(1, layouts())
                   Ui.AnswerBox("Yes")
                   Ui.AnswerBox("OK")
                   m.mnuSystemGridLayout.PerformClick()
                   Assert.Equal(0, layouts())
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    ''' <summary>
    ''' Yields every descendant of type T, depth first, with each control before its own children.
    ''' Unlike Confirming's one-level search, this reaches controls nested at any depth.
    ''' </summary>
    Private Shared Function AllOf(Of T As Control)(ByVal c As Control) As IEnumerable(Of T)
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) If(TypeOf x Is T, {CType(x, T)}, {}).Concat(AllOf(Of T)(x)))
    End Function

    ''' <summary>
    ''' Without REMOTE.TXT in the user data folder, the remote support item only shows a box. The
    ''' help item also shows a box, titled "Help".
    ''' </summary>
    <Fact>
    Public Sub MissingHelpAndRemoteSupportAreToldOf()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   ' File.Delete does not throw when the file is already absent, so the test
                   ' behaves the same whether or not the file existed.
                   IO.File.Delete(SysFunc.ReturnUserDataPath() & "REMOTE.TXT")
                   Ui.AnswerBox("OK")
                   Ui.AnswerBox("OK")
                   m.mnuSystemTeamViewer.PerformClick()
                   m.mnuHelpFile.PerformClick()
                   Assert.Equal({"Remote Support", "Help"}, Ui.Seen)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub TheIntegrityCheckCorrectsABalance()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   ' BAKER's stored balance is set to a wrong value that the check must detect.
                   Exec("UPDATE CUSTOMER SET BALANCE = 123.45 WHERE CUST_ID = 'BAKER'")
                   Dim aList As New List(Of String)
                   Ui.Answer(Of FrmIntegrity)(Sub(f)
                                                  f.btnCheck.PerformClick()
                                                  ' The result lines are copied out while the screen
                                                  ' is still open, before Exit closes it.
                                                  aList.AddRange(f.lstResult.Items.Cast(Of Object).Select(Function(x) x.ToString))
                                                  f.btnExit.PerformClick()
                                              End Sub)
                   m.mnuSystemDataIntegrity.PerformClick()
                   Assert.Equal("0", Q("SELECT BALANCE FROM CUSTOMER WHERE CUST_ID = 'BAKER'"))
                   ' The sample holds no invoices, so BAKER's balance is recomputed to 0.00. The
                   ' summary counts 0 invoices, 4 customers and the one correction.
                   Assert.Equal({"Customer BAKER Balance 123.45 corrected to 0.00", "0 Invoices and 4 Customers checked, 1 corrected."}, aList)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub FileUpdateClosesUpdatesAndReopensTheFile()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Ui.AnswerBox("OK")
                   m.mnuSystemFileUpdate.PerformClick()
                   Assert.Equal({"Upgrade complete"}, Ui.Seen)
                   ' After the update the file is open again, so SysVar's tables can be used
                   ' directly.
                   Assert.True(SysVar.iFileOpen)
                   SysVar.TSysValueTable.First()
                   ' The update level recorded in SYSVALUE must equal this exact number after the
                   ' upgrade.
                   Assert.Equal(118, DBFOpen.GetInt64Data(SysVar.TSysValueTable, "SYSUPDATE"))
                   ' A lookup on the reopened customer table finds ACME, which shows the table
                   ' objects point at a usable file again.
                   Assert.True(SysVar.TCustomerTable.Find("CUST_ID:'ACME'", "CUSTOMER_CUSTID", True, False))
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub VehiclesTakeTheirLatestInvoiceAndRecordsTheirVehicle()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   ' The invoice for truck 1 carries a mileage of 420500 and a date of 2024-03-01.
                   ' The vehicle update should copy both onto the TRUCK row.
                   Exec("INSERT INTO INVOICE (INVOICE, CUST_ID, TRUCKID, UNITNO, INVDATE, MILEAGE, HOURS, VOID) VALUES (1, 'ACME', 1, 'UNIT 1', '2024-03-01 00:00:00', 420500, 12, 0)")
                   ' The work order has TRUCKID 0 but names ACME's unit "UNIT 2". The vehicle ID
                   ' update should fill in that unit's truck id.
                   Exec("INSERT INTO WORDER (ORDERNUM, CUST_ID, TRUCKID, UNITNO) VALUES (7, 'ACME', 0, 'UNIT 2')")
                   ' Each update asks for confirmation with Yes and reports completion with OK.
                   ' Two titles are recorded per update, four in total.
                   Ui.AnswerBox("Yes")
                   Ui.AnswerBox("OK")
                   m.mnuSystemVehUpdate.PerformClick()
                   ' Mileage is cast to an integer so the stored number reads back as 420500,
                   ' without decimals.
                   Assert.Equal("420500|2024-03-01", Q("SELECT CAST(MILEAGE AS INTEGER) || '|' || substr(INVDATE, 1, 10) FROM TRUCK WHERE TRUCKID = 1"))
                   Ui.AnswerBox("Yes")
                   Ui.AnswerBox("OK")
                   m.mnuSystemTruckIDUpdate.PerformClick()
                   Assert.Equal("2", Q("SELECT TRUCKID FROM WORDER WHERE ORDERNUM = 7"))
                   Assert.Equal({"Vehicle Information Update", "Vehicle Information Update", "Vehicle ID Update", "Vehicle ID Update"}, Ui.Seen)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub TheChequeLayoutOpensAndIsSaved()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   ' As the first cheque printed leaves it in the data folder.
                   Dim cFile As String = SysVar.iDataFilePath & "CHEQ_VSI.XML"
                   ' The layout file shipped beside the program is copied into the data folder.
                   IO.File.Copy(IO.Path.Combine(Application.StartupPath, "CHEQ_VSI.XML"), cFile)
                   Dim nReports As Integer, nPreview As Double
                   Ui.Answer(Of FrmDesign)(Sub(f)
                                               nReports = f._list.Items.Count
                                               ' A click inside the cheque date's box, then its Left half an inch on in the grid.
                                               Dim nDpi As Single = f._c1rd.CreateGraphics().DpiX
                                               For Each cOn In {"OnMouseDown", "OnMouseUp"}
                                                   ' The designer's protected mouse handlers are
                                                   ' invoked directly. A press followed by a release
                                                   ' selects the field under the point, as a real click
                                                   ' would.
                                                   GetType(C1.Win.C1ReportDesigner.C1ReportDesigner).GetMethod(cOn, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f._c1rd, {New MouseEventArgs(MouseButtons.Left, 1, CInt(9700 * nDpi / 1440), CInt(850 * nDpi / 1440), 0)})
                                               Next
                                               ' The grid caption reads Field Properties only when
                                               ' a field is selected, which shows the click hit
                                               ' one.
                                               Assert.Equal("Field Properties", f._lblPropGrid.Text)
                                               Dim gi As GridItem = f._ppg.SelectedGridItem.Parent.GridItems("Left")
                                               ' The value goes through the grid item's own
                                               ' SetValue, so the designer applies it as an edit
                                               ' made in the property grid.
                                               gi.GetType().GetMethod("SetValue").Invoke(gi, {"9220", Nothing})
                                               ' Protected OnButtonClick raises the toolbar's
                                               ' ButtonClick for the preview button, as a click on
                                               ' it would.
                                               GetType(ToolBar).GetMethod("OnButtonClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f._tb, {New ToolBarButtonClickEventArgs(f._btnPreview)})
                                               ' The preview report carries the edited Left of
                                               ' 9220. The edit therefore reaches what is printed,
                                               ' not only the designer.
                                               nPreview = f._c1r.Fields("CHEQUEDATE").Left
                                               Ui.Answer(Function(d) d.Text = "Save Report Definition File",
                                                         Sub(d)
                                                             ' The editable combo of the save dialog receives the
                                                             ' full path of the copy in the data folder.
                                                             AllOf(Of ComboBox)(d).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = cFile
                                                             Ui.Press(d, "Save")
                                                         End Sub)
                                               Ui.AnswerBox("OK")
                                               f.SaveFile()
                                               f.Close()
                                           End Sub)
                   m.mnuSystemChequelayout.PerformClick()
                   Assert.True(nReports > 0)
                   Assert.Equal(9220.0, nPreview)
                   ' Windows file calls accept either path separator, so this reads the same file
                   ' that was saved.
                   Dim cXml As String = IO.File.ReadAllText(cFile.Replace("\", "/"))
                   ' The paper is 12240 by 15840 twips, which is 8.5 by 11 inches at 1440 twips to
                   ' the inch.
                   Assert.Contains("PaperWidth=""12240"" PaperHeight=""15840""", cXml)
                   Assert.Contains("Name=""CHEQUEDATE"" Text=""CHEQUE DATE"" Left=""9220"" Top=""700"" Width=""2400"" Height=""300""", cXml)

                   ' The next cheque takes the date from where it was moved.
                   Exec("INSERT INTO PAYABLE (PAYID, Vendor, InvoiceNum, InvDate, DueDate, ApCode, Amount, Total, Amt_Paid, OutSTand, Status) VALUES (1, 'PARTSRUS', 'A-1', '2024-03-01', '2024-03-01', 'PARTS', 105, 105, 0, 105, 'DUE')")
                   Dim nCheque As Double
                   Ui.Answer(Of APPay)(Sub(f)
                                           ReceiptsTests.PayByCheque(f, "PARTSRUS", 105.0)
                                           ' This No answers the question the cheque button raises
                                           ' before it builds the cheque.
                                           Ui.AnswerBox("No")
                                           f.btnCheque.PerformClick()
                                           ' The cheque's report takes CHEQUEDATE at 9220, so
                                           ' printing reads the layout saved in the data folder.
                                           nCheque = f.C1RepCheq.Fields("CHEQUEDATE").Left
                                           f.BtnExit.PerformClick()
                                       End Sub)
                   m.mnuPayablesPayments.PerformClick()
                   Assert.Equal(9220.0, nCheque)

                   ' Saved again under the name the Save dialog proposes, the layout goes back to the file it came from.
                   Ui.Answer(Of FrmDesign)(Sub(f)
                                               ' The field is moved straight on the designer's
                                               ' report, without a click, before saving.
                                               f._c1rd.Report.Fields("CHEQUEDATE").Left = 9700
                                               ' Only Save is pressed, so the file name the dialog
                                               ' proposes is kept.
                                               Ui.Answer(Function(d) d.Text = "Save Report Definition File", Sub(d) Ui.Press(d, "Save"))
                                               Ui.AnswerBox("OK")
                                               f.SaveFile()
                                               f.Close()
                                           End Sub)
                   m.mnuSystemChequelayout.PerformClick()
                   ' The proposed name is the file the layout was loaded from, so the move to 9700
                   ' lands in that same file.
                   Assert.Contains("Name=""CHEQUEDATE"" Text=""CHEQUE DATE"" Left=""9700""", IO.File.ReadAllText(cFile.Replace("\", "/")))
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub CustomerPartVendorAndLabourCodesChangeEverywhere()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   ' An invoice labour line using OIL is planted, so the labour code change has a
                   ' transaction line to update.
                   Exec("INSERT INTO INVLAB (INVOICE, LABNO) VALUES (1, 'OIL')")
                   ' The FROM code is typed in lower case, and ACME's rows still change. The
                   ' lookup of the old code therefore ignores case.
                   Change(Of ChgCust)("acme", "ACME2", "txtFrom", "txtTo")
                   m.mnuGlobalChangeCustCode.PerformClick()
                   Change(Of ChgPart)("OF-10", "OF-11", "txtFrom", "txtTo")
                   m.mnuGlobalChangePartsCode.PerformClick()
                   Change(Of ChgVend)("FILTERCO", "FILTERS", "txtFrom", "txtTo")
                   m.mnuGlobalChangeVendor.PerformClick()
                   Change(Of ChgLabNo)("OIL", "LUBE", "txtFromLabNo", "txtToLabNo")
                   m.mnuGlobalChangeLabourCode.PerformClick()
                   ' Both matching trucks now read ACME2. If either still held ACME, MIN would
                   ' return ACME, so a result of "2|ACME2" proves both changed.
                   Assert.Equal("2|ACME2", Q("SELECT COUNT(*) || '|' || MIN(CUST_ID) FROM TRUCK WHERE CUST_ID LIKE 'ACME%'"))
                   Assert.Equal("ACME HAULING LTD", Q("SELECT COMPANY FROM CUSTOMER WHERE CUST_ID = 'ACME2'"))
                   ' The new part number appears both on the part and on the first labour-part
                   ' line that used the old one.
                   Assert.Equal("OF-11|OF-11", Q("SELECT TRIM(P.PARTNO) || '|' || L.PARTNO FROM PARTS P, LABPART L WHERE P.PARTID = 3 AND L.LABPARTID = 1"))
                   Assert.Equal("2", Q("SELECT COUNT(*) FROM PARTS WHERE VENDOR = 'FILTERS'"))
                   ' The new labour code reaches the labour record, the planted invoice line and
                   ' the labour-part line.
                   Assert.Equal("LUBE|LUBE|LUBE", Q("SELECT TRIM(L.LABNO) || '|' || TRIM(I.LABNO) || '|' || P.LABNO FROM LABOUR L, INVLAB I, LABPART P WHERE L.DESCRIPT = 'OIL CHANGE' AND P.LABPARTID = 1"))
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub EmployeeAndPartCategoryCodesChange()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   ' A single hours row for MECH1 is planted. This gives the employee change
                   ' something to carry across.
                   Exec("INSERT INTO EMPHOURS (EMPID) VALUES ('MECH1')")
                   Change(Of ChgEmp)("MECH1", "TECH1", "txtFromEmpId", "txtToEmpId")
                   m.mnuGlobalChangeEmployeeCode.PerformClick()
                   Change(Of ChgPartCat)("FILTERS", "FILTER", "txtCatCode", "txtToPartCat")
                   m.mnuGlobalChangePartCat.PerformClick()
                   ' STAFF and EMPHOURS are joined with no condition. The planted row is the only
                   ' hours row, so the first row pairs the renamed staff member with it.
                   Assert.Equal("TAYLOR|TECH1", Q("SELECT TRIM(S.LASTNAME) || '|' || H.EMPID FROM STAFF S, EMPHOURS H WHERE S.ID = 'TECH1'"))
                   Assert.Equal("2", Q("SELECT COUNT(*) FROM PARTS WHERE CATCODE = 'FILTER'"))
                   ' Only the category code changes; its description stays "FILTERS".
                   Assert.Equal("FILTERS", Q("SELECT CATDESC FROM PARTCAT WHERE CATCODE = 'FILTER'"))
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub CustomersPartsAndVehiclesAreMerged()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   ' BAKER gets a balance of 50 before it is merged into DELTA.
                   Exec("UPDATE CUSTOMER SET BALANCE = 50 WHERE CUST_ID = 'BAKER'")
                   Exec("UPDATE PARTS SET PRICE = 49.95 WHERE PARTNO = 'OF-10'")
                   ' A work order and a document are attached to truck 1. Merging the unit must
                   ' carry both to the surviving truck.
                   Exec("INSERT INTO WORDER (ORDERNUM, CUST_ID, TRUCKID, UNITNO) VALUES (7, 'ACME', 1, 'UNIT 1')")
                   Exec("INSERT INTO TRDOC (DOCID, DOCDESC, TRUCKID) VALUES (1, 'REGISTRATION', 1)")
                   ' A part merged into itself is refused; it keeps its stock and stays on file.
                   Change(Of MergePart)("AF-20", "AF-20", "txtFromPartNo", "txtToPartNo")
                   m.mnuGlobalChangeMergePart.PerformClick()
                   ' The refused self-merge leaves AF-20 with its 10 in stock.
                   Assert.Equal("10", Q("SELECT QTY FROM PARTS WHERE PARTNO = 'AF-20'"))
                   Change(Of MergeCust)("BAKER", "DELTA", "txtFrom", "txtTo")
                   m.mnuGlobalChangeMergeCust.PerformClick()
                   Change(Of MergePart)("OF-10", "AF-20", "txtFromPartNo", "txtToPartNo")
                   m.mnuGlobalChangeMergePart.PerformClick()
                   Ui.Answer(Of MergeUnitNo)(Sub(f)
                                                 f.txtCustCode.Text = "ACME"
                                                 ' Validating the customer code first sets the
                                                 ' customer whose units the two unit boxes then
                                                 ' check.
                                                 Leave(f.txtCustCode)
                                                 For Each t As TextBox In {f.txtFromUnitNo, f.txtToUnitNo}
                                                     t.Text = If(t Is f.txtFromUnitNo, "UNIT 1", "UNIT 2")
                                                     ' The lookup answer is registered before Leave,
                                                     ' because the unit box's validation may open
                                                     ' LookTruck. Select takes the row it offers.
                                                     Ui.Answer(Of LookTruck)(Sub(l) Ui.Press(l, "Select"))
                                                     Leave(t)
                                                 Next
                                                 ' There is no second Close here. Confirming answers
                                                 ' the merge questions and any box raised while the
                                                 ' screen closes.
                                                 Confirming(f, Sub()
                                                                   f.btnMerge.PerformClick()
                                                                   f.Close()
                                                               End Sub)
                                             End Sub)
                   m.mnuGlobalChangeMergeUnitNo.PerformClick()
                   ' Truck 3, which belonged to BAKER, now belongs to DELTA.
                   Assert.Equal("DELTA", Q("SELECT CUST_ID FROM TRUCK WHERE TRUCKID = 3"))
                   Assert.Null(Q("SELECT CUST_ID FROM CUSTOMER WHERE CUST_ID = 'BAKER'"))
                   Assert.Null(Q("SELECT PARTNO FROM PARTS WHERE PARTNO = 'OF-10'"))
                   Assert.Equal("40|AF-20", Q("SELECT P.QTY || '|' || L.PARTNO FROM PARTS P, LABPART L WHERE P.PARTNO = 'AF-20' AND L.LABPARTID = 1"))
                   ' The work order and the document both move from truck 1 to truck 2, and truck
                   ' 1 is removed.
                   Assert.Equal("2|2", Q("SELECT W.TRUCKID || '|' || D.TRUCKID FROM WORDER W, TRDOC D WHERE W.ORDERNUM = 7"))
                   Assert.Null(Q("SELECT TRUCKID FROM TRUCK WHERE TRUCKID = 1"))
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub ACodeIsNotChangedToOneOnFile()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   ' Each row holds the screen type, the old code, a target code that is already
                   ' on file, the two box names and the menu item that opens the screen.
                   For Each a As Object() In {New Object() {GetType(ChgCust), "ACME", "BAKER", "txtFrom", "txtTo", m.mnuGlobalChangeCustCode},
                                              New Object() {GetType(ChgEmp), "MECH1", "MECH2", "txtFromEmpId", "txtToEmpId", m.mnuGlobalChangeEmployeeCode},
                                              New Object() {GetType(ChgLabNo), "OIL", "SHOP", "txtFromLabNo", "txtToLabNo", m.mnuGlobalChangeLabourCode},
                                              New Object() {GetType(ChgPartCat), "BRAKES", "FILTERS", "txtCatCode", "txtToPartCat", m.mnuGlobalChangePartCat}}
                       Dim tForm As Type = CType(a(0), Type)
                       ' The screen is matched by its exact runtime type through a predicate,
                       ' because the type comes from the table rather than from a generic
                       ' argument.
                       Ui.Answer(Function(f) f.GetType() Is tForm,
                                 Sub(f)
                                     f.Controls.Find(a(3).ToString, True)(0).Text = a(1).ToString
                                     f.Controls.Find(a(4).ToString, True)(0).Text = a(2).ToString
                                     ' One OK is queued per screen, for the single refusal
                                     ' btnMerge raises. No Confirming is used, so an unexpected
                                     ' second box would go unanswered.
                                     Ui.AnswerBox("OK")
                                     CType(f.Controls.Find("btnMerge", True)(0), Button).PerformClick()
                                     f.Close()
                                 End Sub)
                       CType(a(5), ToolStripMenuItem).PerformClick()
                   Next
                   ' Every box seen carries a title ending in "Validation". A count of exactly
                   ' four means each screen refused once, and closing raised nothing further.
                   Assert.All(Ui.Seen, Sub(s) Assert.EndsWith("Validation", s))
                   Assert.Equal(4, Ui.Seen.Count)
                   ' The counts stay as they were: ACME's 2 trucks and one each of MECH1, OIL and
                   ' BRAKES. None of the refused changes moved any row.
                   Assert.Equal("2|1|1|1", Q("SELECT (SELECT COUNT(*) FROM TRUCK WHERE CUST_ID = 'ACME') || '|' || (SELECT COUNT(*) FROM STAFF WHERE ID = 'MECH1') || '|' || " &
                                             "(SELECT COUNT(*) FROM LABOUR WHERE LABNO = 'OIL') || '|' || (SELECT COUNT(*) FROM PARTCAT WHERE CATCODE = 'BRAKES')"))
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub PartsDefaultsShowTheCaptionOfTheirCheckBox()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Ui.Answer(Of PartDefault)(Sub(f)
                                                 ' The first control in the field layout is the
                                                 ' caption for the checkbox.
                                                 Dim l As Control = f.tlpFields.Controls(0)
                                                 Assert.Equal("Purchase Orders go to Payables", l.Text)
                                                 ' A Bottom between 1 and the panel's client height
                                                 ' means the caption has height and ends inside the
                                                 ' panel, so it is not cut off below.
                                                 Assert.InRange(l.Bottom, 1, f.tlpFields.ClientSize.Height)
                                                 f.btnCancel.PerformClick()
                                             End Sub)
                   m.mnuSystemPartsDefault.PerformClick()
                   Ui.ExitProgram(m)
               End Sub)
    End Sub
End Class
