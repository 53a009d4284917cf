''' <summary>
''' Vehicle dialogs of the invoice and work order screens, hours, sublets, texts, appointments and
''' service reminders, run from the main menu on the sample data as a user would.
''' </summary>
Public Class VehicleTests

    ''' <summary>
    ''' Controls.Find with True searches every nested container, so a field inside a panel is found
    ''' by name; an empty result makes the (0) index throw, which fails the test.
    ''' </summary>
    Private Shared Function Ctl(ByVal f As Form, ByVal cName As String) As Control
        Return f.Controls.Find(cName, True)(0)
    End Function

    ''' <summary>Invoice 100 (or work order 50) of ACME's unit 1: the screens open on the last one.</summary>
    Private Shared Sub AddDocs()
        ' Each record is built as Insert, the Put calls, then Post; the Put calls would have no
        ' new record to fill if Insert were dropped.
        SysVar.TInvoiceTable.Insert()
        SysVar.TInvoiceTable.PutInt64("Invoice", 100)
        SysVar.TInvoiceTable.PutString("Cust_Id", "ACME")
        SysVar.TInvoiceTable.PutInt64("TruckId", 1)
        SysVar.TInvoiceTable.PutString("InvStat", "OPEN")
        SysVar.TInvoiceTable.PutDateTime("InvDate", Today)
        SysVar.TInvoiceTable.Post()
        ' The work order uses the invoice's customer and unit, so the vehicle dialogs of either
        ' screen act on ACME's unit 1, which the later Find calls on TRUCKID:1 depend on.
        SysVar.TWOrderTable.Insert()
        SysVar.TWOrderTable.PutInt64("OrderNum", 50)
        SysVar.TWOrderTable.PutString("Cust_Id", "ACME")
        SysVar.TWOrderTable.PutInt64("TruckId", 1)
        SysVar.TWOrderTable.PutInt64("Invoice", 0)
        SysVar.TWOrderTable.Post()
    End Sub

    ''' <summary>Opens the invoice screen, runs the menu item, answers the rest, closes the screen.</summary>
    Private Shared Sub OnInvoice(ByVal m As FrmMain, ByVal item As Func(Of FrmInv, ToolStripItem), ByVal answers As Action)
        ' Ui answers only the top modal form from the timer, so everything must be queued before
        ' the menu click below: the screen's answer, the dialog answers, then its exit, taken
        ' strictly in that order.
        Ui.Answer(Of FrmInv)(Sub(f) item(f).PerformClick())
        ' The caller's answers sit between opening the dialog and closing the screen, so they are
        ' taken while the invoice screen is still open beneath them.
        answers()
        Ui.Answer(Of FrmInv)(Sub(f) f.mnuInvExit.PerformClick())
        ' The queued answers run from the timer inside the dialog loops this click starts, so the
        ' asserts after OnInvoice see the data as it stands once the screen has exited.
        m.mnuInvoicing.PerformClick()
    End Sub

    <Fact>
    Public Sub LienHoldersAreAddedAndLinkedToTheInvoice()
        ' Ui.Run runs the body on its single STA thread, clears Seen and the answer queue first,
        ' and rethrows any failure in an answer once the body ends.
        Ui.Run(Sub()
                   ' StartOn copies the sample file into a fresh folder, so every test starts from
                   ' the same data and leaves the build's copy unchanged.
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   ' The tables are only open after StartOn has logged in, so AddDocs must come
                   ' after it.
                   AddDocs()
                   OnInvoice(m, Function(f) f.mnuInvVehicleLienHolders,
                             Sub()
                                 Ui.Answer(Of FrmLienInv)(Sub(x) x.btnAdd.PerformClick())
                                 ' Saving the empty lien holder is refused; the OK below answers
                                 ' that box, and its title becomes the first entry of Seen.
                                 Ui.Answer(Of EditTable)(Sub(x) x.btnSave.PerformClick())
                                 Ui.AnswerBox("OK")
                                 Ui.Answer(Of EditTable)(Sub(x)
                                                             Ctl(x, "ctlCOMPANY").Text = "FIRST BANK"
                                                             Ctl(x, "ctlAMOUNT").Text = "25000"
                                                             x.btnSave.PerformClick()
                                                         End Sub)
                                 Ui.Answer(Of FrmLienInv)(Sub(x)
                                                              ' After the second save, the grid holds exactly the
                                                              ' one lien holder, which is then linked to the
                                                              ' invoice.
                                                              Assert.Equal(1, x.DbGTable.Rows.Count)
                                                              Ui.Press(x, "Link Invoice")
                                                          End Sub)
                                 ' This answers the box that the link raises; its title is the
                                 ' second one checked below.
                                 Ui.AnswerBox("OK")
                                 Ui.Answer(Of FrmLienInv)(Sub(x) x.BtnExit.PerformClick())
                             End Sub)
                   ' Seen holds only the titles of boxes answered through AnswerBox, in order, so
                   ' exactly these two boxes appeared.
                   Assert.Equal({"Lien Holder", "Link Lien Holder to Invoice"}, Ui.Seen)
                   ' Find positions the table on invoice 100 through the INVOICE_INVOICE index;
                   ' the read that follows takes the field of that record, spelled LeinId as the
                   ' table names it.
                   Assert.True(SysVar.TInvoiceTable.Find("INVOICE:100", "INVOICE_INVOICE", False, False))
                   Assert.Equal(1L, DBFOpen.GetInt64Data(SysVar.TInvoiceTable, "LeinId"))
                   ' The amount typed as "25000" is stored against unit 1 in TTrOwnTable and read
                   ' back as a Double.
                   Assert.True(SysVar.TTrOwnTable.Find("TRUCKID:1", "TROWN_TRUCKID", False, False))
                   Assert.Equal(25000.0, DBFOpen.GetDoubleData(SysVar.TTrOwnTable, "Amount"))
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub AServiceReminderFromTheWorkOrderShowsOnTheDueList()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   AddDocs()
                   ' This answer waits for the work order screen opened by the click further down;
                   ' every answer from here to there is queued in advance.
                   Ui.Answer(Of FrmWO)(Sub(f) f.mnuWOReminder.PerformClick())
                   Ui.Answer(Of FrmMaintSch)(Sub(x) x.btnAdd.PerformClick())
                   Ui.Answer(Of EditTable)(Sub(x) x.btnSave.PerformClick())
                   Ui.AnswerBox("OK")
                   Ui.Answer(Of EditTable)(Sub(x)
                                               Ctl(x, "ctlMAINTDESC").Text = "OIL CHANGE"
                                               x.btnSave.PerformClick()
                                           End Sub)
                   Ui.Answer(Of FrmMaintSch)(Sub(x)
                                                 ' The reminder form's title names the unit of work
                                                 ' order 50, so it was opened on that vehicle.
                                                 Assert.Contains("Unit UNIT 1", x.Text)
                                                 x.BtnExit.PerformClick()
                                             End Sub)
                   Ui.Answer(Of FrmWO)(Sub(f) f.mnuWOExit.PerformClick())
                   m.mnuWorkOrder.PerformClick()
                   ' Only the refusal of the empty save raised a box on the work order screen.
                   Assert.Equal({"Service Reminder"}, Ui.Seen)
                   Ui.Answer(Of FrmReminder)(Sub(x)
                                                 ' The due list shows the single new reminder, tied
                                                 ' to the work order's customer.
                                                 Assert.Equal(1, x.DbGTable.Rows.Count)
                                                 Assert.Equal("ACME", x.DbGTable.Rows(0).Cells("CUST_ID").Value.ToString.Trim)
                                                 ' "Reminders" opens the schedule for the selected
                                                 ' row, which must hold the one reminder added from
                                                 ' the work order.
                                                 Ui.Press(x, "Reminders")
                                             End Sub)
                   Ui.Answer(Of FrmMaintSch)(Sub(x)
                                                 Assert.Equal(1, x.DbGTable.Rows.Count)
                                                 x.BtnExit.PerformClick()
                                             End Sub)
                   Ui.Answer(Of FrmReminder)(Sub(x) x.BtnExit.PerformClick())
                   m.mnuReminder.PerformClick()
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub HoursGoOnTheInvoiceAndTheWorkOrder()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   AddDocs()
                   ' Hours queues the same sequence for both screens: a refused save with an
                   ' unknown employee, then a valid one with the given total.
                   Dim Hours = Sub(cTotal As String)
                                   Ui.Answer(Of DocHours)(Sub(x) x.btnAdd.PerformClick())
                                   Ui.Answer(Of EditTable)(Sub(x)
                                                               ' NOBODY is not an employee, so the save is refused
                                                               ' with a box that the OK below answers.
                                                               Ctl(x, "ctlEMPID").Text = "NOBODY"
                                                               x.btnSave.PerformClick()
                                                           End Sub)
                                   Ui.AnswerBox("OK")
                                   Ui.Answer(Of EditTable)(Sub(x)
                                                               ' The id is typed in lower case; the assert on
                                                               ' "MECH1" below shows the stored id comes out
                                                               ' upper-cased.
                                                               Ctl(x, "ctlEMPID").Text = "mech1"
                                                               Ctl(x, "ctlTOTAL").Text = cTotal
                                                               x.btnSave.PerformClick()
                                                           End Sub)
                                   Ui.Answer(Of DocHours)(Sub(x) x.BtnExit.PerformClick())
                               End Sub
                   ' Invoice hours are entered first, so their row is written before the work
                   ' order's.
                   OnInvoice(m, Function(f) f.mnuInvHours, Sub() Hours("40"))
                   Ui.Answer(Of FrmWO)(Sub(f) f.mnuWOHours.PerformClick())
                   Hours("76.50")
                   Ui.Answer(Of FrmWO)(Sub(f) f.mnuWOExit.PerformClick())
                   m.mnuWorkOrder.PerformClick()
                   ' Two boxes: one refusal of the unknown employee on each screen.
                   Assert.Equal(2, Ui.Seen.Count)
                   ' Rows are ordered by EHID, and the asserts take row 0 as the invoice's hours
                   ' and row 1 as the work order's, the order in which they were entered.
                   Dim t As DataTable = EditTable.SqlTable("SELECT EMPID, INVOICE, ORDERNUM, TOTAL FROM EMPHOURS ORDER BY EHID")
                   Assert.Equal(2, t.Rows.Count)
                   Assert.Equal("MECH1", t.Rows(0)("EMPID").ToString.Trim)
                   Assert.Equal(100L, CLng(t.Rows(0)("INVOICE")))
                   Assert.Equal(50L, CLng(t.Rows(1)("ORDERNUM")))
                   ' "76.50" typed into the total reads back as 76.5.
                   Assert.Equal(76.5, CDbl(t.Rows(1)("TOTAL")))
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub ASMSTextNeedsACellServerAndANoteIsKept()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   AddDocs()
                   OnInvoice(m, Function(f) f.mnuInvSMSText,
                             Sub()
                                 ' "Send Text" opens the correspondence form, which starts on the
                                 ' SMS TEXT type, as asserted next.
                                 Ui.Answer(Of FrmText)(Sub(x) Ui.Press(x, "Send Text"))
                                 Ui.Answer(Of FrmCorrespond)(Sub(x)
                                                                 Assert.Equal("SMS TEXT", x.CmbMsgType.Text)
                                                                 x.txtMessage.Text = "CALLED ABOUT UNIT 1"
                                                                 ' Sending as SMS is refused with a box titled "Send
                                                                 ' SMS Text", the first title in Seen.
                                                                 x.btnSend.PerformClick()
                                                             End Sub)
                                 Ui.AnswerBox("OK")
                                 Ui.Answer(Of FrmCorrespond)(Sub(x)
                                                                 ' FindStringExact gives the index of the NOTES
                                                                 ' entry; sending again as a note succeeds without a
                                                                 ' box.
                                                                 x.CmbMsgType.SelectedIndex = x.CmbMsgType.FindStringExact("NOTES")
                                                                 x.btnSend.PerformClick()
                                                             End Sub)
                                 Ui.Answer(Of FrmText)(Sub(x)
                                                           ' Only the note was kept; the refused SMS added no
                                                           ' row.
                                                           Assert.Equal(1, x.DbGTable.Rows.Count)
                                                           x.BtnExit.PerformClick()
                                                       End Sub)
                             End Sub)
                   Assert.Equal("Send SMS Text", Ui.Seen(0))
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub DeductibleOfTheWorkOrderIsSaved()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   AddDocs()
                   Ui.Answer(Of FrmWO)(Sub(f) f.mnuWODeductibleInsured.PerformClick())
                   Ui.Answer(Of FrmDedWO)(Sub(x)
                                              Ctl(x, "ctlDEDUCTIBLE").Text = "500"
                                              Ctl(x, "ctlINSURED").Text = "JOE INSURED"
                                              ' The cast assumes ctlINCGST is a CheckBox; any
                                              ' other control makes CType throw and fails the
                                              ' test.
                                              CType(Ctl(x, "ctlINCGST"), CheckBox).Checked = True
                                              x.btnSave.PerformClick()
                                          End Sub)
                   Ui.Answer(Of FrmWO)(Sub(f) f.mnuWOExit.PerformClick())
                   m.mnuWorkOrder.PerformClick()
                   ' WORDER_ORDERNUM finds work order 50; the Deductible and IncGst typed on the
                   ' dialog must be stored on that record.
                   Assert.True(SysVar.TWOrderTable.Find("ORDERNUM:50", "WORDER_ORDERNUM", False, False))
                   Assert.Equal(500.0, DBFOpen.GetDoubleData(SysVar.TWOrderTable, "Deductible"))
                   Assert.True(DBFOpen.GetBooleanData(SysVar.TWOrderTable, "IncGst"))
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub SubletsAreListedPrintedAndDeleted()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   AddDocs()
                   ' The jobs were done when GST was 7 %; it is 5 % from today.
                   SysVar.TSysValueTable.First()
                   ' GstDate is the change-over day and OldGstRate the rate before it, so work
                   ' dated before today should be rated at 7 %.
                   SysVar.TSysValueTable.PutDouble("OldGstRate", 0.07)
                   SysVar.TSysValueTable.PutDateTime("GstDate", Today)
                   SysVar.TSysValueTable.Post()
                   ' Two sublets, numbers 3 and 4, both on invoice 100, so the list opens with two
                   ' rows and one is left after a delete.
                   For Each n As Long In {3, 4}
                       SysVar.TSubLetTable.Insert()
                       SysVar.TSubLetTable.PutInt64("SubLetNo", n)
                       SysVar.TSubLetTable.PutInt64("Invoice", 100)
                       SysVar.TSubLetTable.PutString("Vendor", "TOWING")
                       ' Dated a year back, each sublet falls before the GstDate set above.
                       SysVar.TSubLetTable.PutDateTime("SubDate", Today.AddYears(-1))
                       SysVar.TSubLetTable.PutString("JobDesc", "TOW " & n)
                       SysVar.TSubLetTable.PutDouble("Hours", 2)
                       SysVar.TSubLetTable.PutDouble("PerHour", 50)
                       SysVar.TSubLetTable.PutBoolean("ChgGst", True)
                       ' Worked figures: 2 hours at 50 is a subtotal of 100, GST at 7 % is 7, and
                       ' the total is 107.
                       SysVar.TSubLetTable.PutDouble("SubTotal", 100)
                       SysVar.TSubLetTable.PutDouble("GST", 7)
                       SysVar.TSubLetTable.PutDouble("Total", 107)
                       SysVar.TSubLetTable.Post()
                   Next
                   OnInvoice(m, Function(f) f.mnuInvSubLet,
                             Sub()
                                 Ui.Answer(Of InvSubLet)(Sub(x)
                                                             Assert.Equal(2, x.DgvSub.Rows.Count)
                                                             x.btnEdit.PerformClick()
                                                         End Sub)
                                 Ui.Answer(Of EditSubLet)(Sub(x)
                                                              ' The edit form must keep the old rate: at 5 % this
                                                              ' would read "5.00 105.00" instead of "7.00 107.00".
                                                              Assert.Equal("7.00 107.00", Format(x.C1NGST.Value, "0.00") & " " & Format(x.C1NTotal.Value, "0.00"))
                                                              ' Cancel leaves the sublet unchanged, so both rows
                                                              ' are still there for the print and delete steps.
                                                              x.btnCancel.PerformClick()
                                                          End Sub)
                                 Ui.Answer(Of InvSubLet)(Sub(x) x.btnPrint.PerformClick())
                                 ' The print form is closed directly; this test does not check its
                                 ' contents.
                                 Ui.Answer(Of PrSublet)(Sub(x) x.Close())
                                 Ui.Answer(Of InvSubLet)(Sub(x) x.btnDel.PerformClick())
                                 ' The delete asks for confirmation; Yes removes one sublet.
                                 Ui.AnswerBox("Yes")
                                 Ui.Answer(Of InvSubLet)(Sub(x)
                                                             Assert.Equal(1, x.DgvSub.Rows.Count)
                                                             x.btnExit.PerformClick()
                                                         End Sub)
                             End Sub)
                   ' The deletion reached the table itself, leaving one SUBLET row for invoice
                   ' 100.
                   Assert.Equal(1, EditTable.SqlTable("SELECT * FROM SUBLET WHERE INVOICE = 100").Rows.Count)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub AppointmentsAreBookedAndOldOnesRemoved()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   ' A new appointment is booked for ACME from the schedule screen.
                   Ui.Answer(Of FrmSched)(Sub(x) x.btnNew.PerformClick())
                   Ui.Answer(Of SDetail)(Sub(x)
                                             x.txtCustId.Text = "ACME"
                                             x.txtDescription.Text = "BRAKES"
                                             x.btnSave.PerformClick()
                                         End Sub)
                   Ui.Answer(Of FrmSched)(Sub(x)
                                              Assert.Equal(1, x.DgvAppt.Rows.Count)
                                              ' Moving the start of the list two days ahead
                                              ' empties the grid, so the booked appointment falls
                                              ' before that day.
                                              x.dpFrom.Value = Today.AddDays(2)
                                              Assert.Equal(0, x.DgvAppt.Rows.Count)
                                              x.btnExit.PerformClick()
                                          End Sub)
                   m.mnuAppointments.PerformClick()
                   ' The matcher also excludes message boxes, because a box bearing the same title
                   ' would otherwise take this answer.
                   Ui.Answer(Function(x) x.Text = "Remove Appointments" AndAlso x.GetType().Name <> "MessageBoxForm",
                             Sub(x)
                                 For Each c As Control In x.Controls
                                     ' Only the form's direct children are visited, so a text box
                                     ' nested in a panel would keep its text.
                                     If TypeOf c Is TextBox Then c.Text = "bad date"
                                 Next
                                 Ui.Press(x, "OK")
                             End Sub)
                   ' An unreadable date is refused with a box, the first of the three counted
                   ' below.
                   Ui.AnswerBox("OK")
                   m.mnuSystemSchedulerRemove.PerformClick()
                   Ui.Answer(Function(x) x.Text = "Remove Appointments" AndAlso x.GetType().Name <> "MessageBoxForm",
                             Sub(x)
                                 For Each c As Control In x.Controls
                                     ' A cut-off three days ahead, in yyyy-MM-dd form, is past the
                                     ' booked appointment, so it is removed.
                                     If TypeOf c Is TextBox Then c.Text = Format(Today.AddDays(3), "yyyy-MM-dd")
                                 Next
                                 Ui.Press(x, "OK")
                             End Sub)
                   ' Yes confirms the removal; the OK after it answers the box that follows.
                   Ui.AnswerBox("Yes")
                   Ui.AnswerBox("OK")
                   m.mnuSystemSchedulerRemove.PerformClick()
                   ' Three boxes: the refused date, the confirmation and the box after the
                   ' removal.
                   Assert.Equal(3, Ui.Seen.Count)
                   Ui.Answer(Of FrmSched)(Sub(x)
                                              ' The list is empty again from its default start, so
                                              ' the removal reached the stored appointment.
                                              Assert.Equal(0, x.DgvAppt.Rows.Count)
                                              x.btnExit.PerformClick()
                                          End Sub)
                   m.mnuAppointments.PerformClick()
                   Ui.ExitProgram(m)
               End Sub)
    End Sub
    <Fact>
    Public Sub ADocumentIsAttachedToTheVehicleAndViewed()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   AddDocs()
                   ' NewFolder ends in "\", which is trimmed before Path.Combine adds the file
                   ' name.
                   Dim cFile As String = IO.Path.Combine(Ui.NewFolder().TrimEnd("\"c), "scan.bmp")
                   ' A blank 40 by 30 bitmap, saved as BMP, gives a real image file whose bytes
                   ' are compared with what is stored.
                   Using b As New Drawing.Bitmap(40, 30)
                       b.Save(cFile, Drawing.Imaging.ImageFormat.Bmp)
                   End Using
                   ' FileDialog queues an answer for the open-file dialog titled "Document Image";
                   ' an empty name means Cancel.
                   Dim FileDialog = Sub(cName As String)
                                        Ui.Answer(Function(x) x.Text = "Document Image",
                                                  Sub(x)
                                                      ' The colon joins two statements on one line, so
                                                      ' Exit Sub ends the answer only after Cancel is
                                                      ' pressed.
                                                      If cName = "" Then Ui.Press(x, "Cancel") : Exit Sub
                                                      ' The file name box: the one combo that is typed into.
                                                      x.Controls.OfType(Of ComboBox)().First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = cName
                                                      Ui.Press(x, "Open")
                                                  End Sub)
                                    End Sub
                   ' nPages is captured by the preview answer and read after the screen has
                   ' closed.
                   Dim nPages As Integer = 0
                   OnInvoice(m, Function(f) f.mnuInvVehicleDocuments,
                             Sub()
                                 Ui.Answer(Of FrmTrDoc)(Sub(x) x.btnAdd.PerformClick())
                                 ' A blank description, then no image chosen, are refused.
                                 Ui.Answer(Of EditTable)(Sub(x) x.btnSave.PerformClick())
                                 ' The refusal of the blank description.
                                 Ui.AnswerBox("OK")
                                 Ui.Answer(Of EditTable)(Sub(x)
                                                             Ctl(x, "ctlDOCDESC").Text = "REGISTRATION"
                                                             x.btnSave.PerformClick()
                                                         End Sub)
                                 ' The image dialog is cancelled, and the save is then refused a
                                 ' second time.
                                 FileDialog("")
                                 Ui.AnswerBox("OK")
                                 ' Saving again reopens the file dialog, this time given the
                                 ' bitmap.
                                 Ui.Answer(Of EditTable)(Sub(x) x.btnSave.PerformClick())
                                 FileDialog(cFile)
                                 Ui.Answer(Of FrmTrDoc)(Sub(x)
                                                            Assert.Equal(1, x.DbGTable.Rows.Count)
                                                            ' "View Doc." opens the preview of the stored image.
                                                            Ui.Press(x, "View Doc.")
                                                        End Sub)
                                 Ui.Answer(Of PreviewNew)(Sub(x)
                                                              ' The page count is recorded here and asserted only
                                                              ' after the screen has closed.
                                                              nPages = x.C1PInv.Document.PageCount
                                                              x.btnExit.PerformClick()
                                                          End Sub)
                                 Ui.Answer(Of FrmTrDoc)(Sub(x) x.BtnExit.PerformClick())
                             End Sub)
                   ' Two boxes: the blank description and the missing image.
                   Assert.Equal(2, Ui.Seen.Count)
                   Dim t As DataTable = EditTable.SqlTable("SELECT TRUCKID, DOCDESC, DOCIMAGE FROM TRDOC")
                   Assert.Equal(1L, CLng(t.Rows(0)("TRUCKID")))
                   ' The stored image equals the file's bytes exactly.
                   Assert.Equal(IO.File.ReadAllBytes(cFile), CType(t.Rows(0)("DOCIMAGE"), Byte()))
                   ' A single image gives a one-page preview.
                   Assert.Equal(1, nPages)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub
End Class
