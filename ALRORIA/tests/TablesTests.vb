''' <summary>
''' The customer and table screens from the main menu, on the sample company: add, edit and delete
''' through the forms' own buttons, and the entries their code refuses.
''' </summary>
Public Class TablesTests

    ''' <summary>Types into the edit boxes of an EditTable dialog (pairs of column, value; "1"/"0" tick a box).</summary>
    Private Shared Sub Fill(ByVal f As Form, ByVal ParamArray a() As String)
        ' Walks the arguments two at a time. For ("CUST_ID", "ZED", "COMPANY", "ZED TRANSPORT"), i
        ' takes 0 then 2, so a(i) is a column and a(i + 1) its value. An odd trailing argument is
        ' never read, because the loop stops at Length - 2.
        For i As Integer = 0 To a.Length - 2 Step 2
            ' Each column maps to a control named "ctl" plus the column name, searched through
            ' nested containers, and the first match is taken. A column with no such control
            ' leaves Find's array empty, so indexing it throws IndexOutOfRangeException and the
            ' test stops there.
            Dim c As Control = f.Controls.Find("ctl" & a(i), True)(0)
            ' Only the exact text "1" ticks a CheckBox; "0" or any other text clears it. Every
            ' other control type gets the value as its Text.
            If TypeOf c Is CheckBox Then CType(c, CheckBox).Checked = (a(i + 1) = "1") Else c.Text = a(i + 1)
        Next
    End Sub

    ''' <summary>
    ''' Reads one value back from the database, so each test checks stored rows rather than what a
    ''' screen displays.
    ''' </summary>
    Private Shared Function Value(ByVal cSql As String) As String
        Dim dt As DataTable = EditTable.SqlTable(cSql)
        ' No rows gives Nothing, and every Assert.Null after a delete relies on that.
        If dt.Rows.Count = 0 Then Return Nothing
        ' The first column of the first row is turned into trimmed text. A boolean column
        ' therefore reads "True" or "False" and COUNT(*) reads as digits such as "1", which is why
        ' those asserts compare strings.
        Return dt.Rows(0)(0).ToString.Trim
    End Function

    ''' <summary>
    ''' Each row gives the menu item name, the table, its key column, a new key and the column
    ''' checked. When the checked column is the key column itself, as in the TRMAKE row (MAKE/MAKE),
    ''' nothing else is typed and both the add and the edit must read back the key.
    ''' </summary>
    <Theory>
    <InlineData("mnuTablesLabourRates", "LABOUR", "LABNO", "TOW", "DESCRIPT")>
    <InlineData("mnuTablesVendor", "VENDOR", "VENDOR", "BOLTS", "NAME")>
    <InlineData("mnuTablesGLCode", "GCODE", "GLCODE", "4900", "DESCRIPT")>
    <InlineData("mnuTablesVehicleMake", "TRMAKE", "MAKE", "ZEDMOBILE", "MAKE")>
    <InlineData("mnuTablesCellProvider", "CELLPROV", "CELLPROVIDER", "ZEDCELL", "COMPANY")>
    <InlineData("mnuTablesTxtMessages", "TXTMSG", "TXTMSGCODE", "THANKS", "TEXTMESSAGE")>
    Public Sub ATableRecordIsAddedEditedAndDeleted(ByVal cItem As String, ByVal cTable As String, ByVal cKeyCol As String, ByVal cKey As String, ByVal cCol As String)
        Ui.Run(Sub()
                   ' Every test starts on the same sample company file. Here the final Assert.Null
                   ' checks that the key added by this row is gone again after the delete.
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   ' Built by concatenation from the row's values. The vendor row gives SELECT
                   ' NAME FROM VENDOR WHERE VENDOR = 'BOLTS', and the same query is read after the
                   ' add, after the edit and after the delete.
                   Dim cSel As String = "SELECT " & cCol & " FROM " & cTable & " WHERE " & cKeyCol & " = '" & cKey & "'"
                   ' Set inside the FrmTable handler and asserted only after the menu click at the
                   ' end of the body returns.
                   Dim cAdded As String = Nothing, cEdited As String = Nothing
                   ' FrmTable is matched with a type-test predicate rather than the generic form
                   ' used elsewhere. The handler then works the screen in a fixed order: add, read
                   ' back, edit, read back, delete, exit.
                   Ui.Answer(Function(f) TypeOf f Is FrmTable,
                             Sub(f)
                                 Dim t As FrmTable = CType(f, FrmTable)
                                 Ui.Answer(Of EditTable)(Sub(e)
                                                             Fill(e, cKeyCol, cKey)
                                                             ' Skipped for the TRMAKE row, since there the
                                                             ' checked column is the key already typed on the
                                                             ' line above.
                                                             If cCol <> cKeyCol Then Fill(e, cCol, "FIRST")
                                                             e.btnSave.PerformClick()
                                                         End Sub)
                                 ' The EditTable steps are given before btnAdd is clicked, and
                                 ' cAdded is read only after the click returns.
                                 t.btnAdd.PerformClick()
                                 cAdded = Value(cSel)
                                 Ui.Answer(Of EditTable)(Sub(e)
                                                             ' The edit leaves the key alone and changes only the
                                                             ' checked column to SECOND. For TRMAKE nothing is
                                                             ' typed, so the save must keep ZEDMOBILE and cEdited
                                                             ' equals it.
                                                             If cCol <> cKeyCol Then Fill(e, cCol, "SECOND")
                                                             e.btnSave.PerformClick()
                                                         End Sub)
                                 t.btnEdit.PerformClick()
                                 cEdited = Value(cSel)
                                 ' A "Yes" and an "OK" are given, in that order, before btnDel.
                                 ' The Assert.Null on cSel afterwards checks that the row went.
                                 Ui.AnswerBox("Yes")
                                 Ui.AnswerBox("OK")
                                 t.btnDel.PerformClick()
                                 t.BtnExit.PerformClick()
                             End Sub)
                   ' The menu item arrives as a string, so it is found on FrmMain by reflection
                   ' over public and non-public instance properties. A name with no such property
                   ' makes GetProperty return Nothing and the call throws. This click comes after
                   ' the FrmTable handler is given, and the asserts follow it.
                   CType(GetType(FrmMain).GetProperty(cItem, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public).GetValue(m), ToolStripMenuItem).PerformClick()
                   ' For the vendor row cAdded must be FIRST; for TRMAKE, where cCol equals
                   ' cKeyCol, it must be ZEDMOBILE.
                   Assert.Equal(If(cCol = cKeyCol, cKey, "FIRST"), cAdded)
                   Assert.Equal(If(cCol = cKeyCol, cKey, "SECOND"), cEdited)
                   Assert.Null(Value(cSel))
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub ACustomerWithAVehicleIsFoundAddedEditedAndDeleted()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   ' nTrucks is a String because Value returns text, so COUNT(*) is compared as
                   ' "1".
                   Dim cFound As String = Nothing, cContact As String = Nothing, nTrucks As String = Nothing
                   Ui.Answer(Of FrmCust)(Sub(c)
                                             ' Typing BA leaves BAKER as the grid's current row,
                                             ' as the first assert checks. This happens before the
                                             ' add, so the found row comes from the sample data.
                                             c.txtFind.Text = "BA"
                                             ' Cells(0) of the current row holds the customer
                                             ' code. It is trimmed like Value's results so that it
                                             ' compares equal to BAKER.
                                             cFound = c.DbGTable.CurrentRow.Cells(0).Value.ToString.Trim
                                             Ui.Answer(Of CustEdit)(Sub(e)
                                                                        ' Three fields are given for the new customer: code
                                                                        ' ZED, company and phone. CONTACT is left for the
                                                                        ' edit step.
                                                                        Fill(e, "CUST_ID", "ZED", "COMPANY", "ZED TRANSPORT", "PHONE", "(306) 555-0199")
                                                                        e.btnSave.PerformClick()
                                                                    End Sub)
                                             c.btnAdd.PerformClick()
                                             ' The vehicle screen is worked only after ZED exists,
                                             ' and the count below finds the new truck Z1 under
                                             ' CUST_ID ZED.
                                             Ui.Answer(Of FrmTruck)(Sub(t)
                                                                        Ui.Answer(Of EditTable)(Sub(e)
                                                                                                    Fill(e, "UNITNO", "Z1", "PLATENO", "ZZZ999", "MAKE", "VOLVO")
                                                                                                    e.btnSave.PerformClick()
                                                                                                End Sub)
                                                                        t.btnAdd.PerformClick()
                                                                        t.BtnExit.PerformClick()
                                                                    End Sub)
                                             Ui.Press(c, "Vehicles")
                                             ' Counting by both CUST_ID and UNITNO gives 1 only if
                                             ' Z1 was stored under ZED; a truck saved under
                                             ' another customer would count 0.
                                             nTrucks = Value("SELECT COUNT(*) FROM TRUCK WHERE CUST_ID = 'ZED' AND UNITNO = 'Z1'")
                                             Ui.Answer(Of CustEdit)(Sub(e)
                                                                        ' Only CONTACT is typed, so the later read of
                                                                        ' CONTACT checks the edit by itself.
                                                                        Fill(e, "CONTACT", "ZOE")
                                                                        e.btnSave.PerformClick()
                                                                    End Sub)
                                             c.btnEdit.PerformClick()
                                             cContact = Value("SELECT CONTACT FROM CUSTOMER WHERE CUST_ID = 'ZED'")
                                             Ui.AnswerBox("Yes")
                                             Ui.AnswerBox("OK")
                                             ' Deleting the customer must also leave no TRUCK rows
                                             ' for ZED, which the final COUNT(*) of "0" checks.
                                             c.btnDel.PerformClick()
                                             c.BtnExit.PerformClick()
                                         End Sub)
                   m.mnuCustomer.PerformClick()
                   Assert.Equal("BAKER", cFound)
                   Assert.Equal("1", nTrucks)
                   Assert.Equal("ZOE", cContact)
                   Assert.Null(Value("SELECT CUST_ID FROM CUSTOMER WHERE CUST_ID = 'ZED'"))
                   ' Counts every ZED truck, not just Z1, so any truck left behind after the
                   ' customer's delete would show.
                   Assert.Equal("0", Value("SELECT COUNT(*) FROM TRUCK WHERE CUST_ID = 'ZED'"))
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub APaymentTypeIsAddedEditedAndDeleted()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   ' REQNUMBER is read back through ToString, so its stored state shows as "True"
                   ' or "False".
                   Dim cSel As String = "SELECT REQNUMBER FROM PAYTYPE WHERE PAYTYPE = 'AMEX'"
                   Dim cAdded As String = Nothing, cEdited As String = Nothing
                   Ui.Answer(Of FrmPayType)(Sub(p)
                                                Ui.Answer(Of EditPayType)(Sub(e)
                                                                              ' REQNUMBER is a check box on this form: "1" ticks
                                                                              ' it on the add and "0" clears it on the edit,
                                                                              ' giving True and then False.
                                                                              Fill(e, "PAYTYPE", "AMEX", "REQNUMBER", "1")
                                                                              e.btnSave.PerformClick()
                                                                          End Sub)
                                                p.btnAdd.PerformClick()
                                                cAdded = Value(cSel)
                                                Ui.Answer(Of EditPayType)(Sub(e)
                                                                              ' Only the tick changes. AMEX stays the key, so cSel
                                                                              ' still finds the row.
                                                                              Fill(e, "REQNUMBER", "0")
                                                                              e.btnSave.PerformClick()
                                                                          End Sub)
                                                p.btnEdit.PerformClick()
                                                cEdited = Value(cSel)
                                                Ui.AnswerBox("Yes")
                                                Ui.AnswerBox("OK")
                                                p.btnDel.PerformClick()
                                                p.BtnExit.PerformClick()
                                            End Sub)
                   m.mnuTablesPaymentType.PerformClick()
                   Assert.Equal("True", cAdded)
                   Assert.Equal("False", cEdited)
                   Assert.Null(Value(cSel))
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    ''' <summary>Edit with no payment type shown, after a filter that matches none, does nothing.</summary>
    <Fact>
    Public Sub EditWithNoPaymentTypeShownDoesNothing()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Ui.Answer(Of FrmPayType)(Sub(p)
                                                ' Filter text on the first column that matches no
                                                ' payment type leaves the grid empty when btnEdit is
                                                ' clicked. There are no asserts, so the test holds
                                                ' as long as the click and the exit run without
                                                ' throwing.
                                                p.DbGPType.Columns(0).FilterText = "ZZZ"
                                                p.btnEdit.PerformClick()
                                                p.BtnExit.PerformClick()
                                            End Sub)
                   m.mnuTablesPaymentType.PerformClick()
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub AnEmployeeIsAddedEditedAndDeleted()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   ' STAFF is keyed by ID: MECH3 is the new employee and POSITION is the column
                   ' compared.
                   Dim cSel As String = "SELECT POSITION FROM STAFF WHERE ID = 'MECH3'"
                   Dim cAdded As String = Nothing, cEdited As String = Nothing
                   Ui.Answer(Of FrmEmployee)(Sub(p)
                                                 Ui.Answer(Of EmpEdit)(Sub(e)
                                                                           ' Set through the form's named text boxes rather
                                                                           ' than Fill. ID, last name and position are the only
                                                                           ' fields typed.
                                                                           e.txtId.Text = "MECH3"
                                                                           e.txtLastName.Text = "QUINN"
                                                                           e.txtPosition.Text = "APPRENTICE"
                                                                           e.btnSave.PerformClick()
                                                                       End Sub)
                                                 p.btnAdd.PerformClick()
                                                 cAdded = Value(cSel)
                                                 Ui.Answer(Of EmpEdit)(Sub(e)
                                                                           ' Only the position changes, from APPRENTICE to
                                                                           ' MECHANIC. The ID stays, so cSel still finds the
                                                                           ' row.
                                                                           e.txtPosition.Text = "MECHANIC"
                                                                           e.btnSave.PerformClick()
                                                                       End Sub)
                                                 p.btnEdit.PerformClick()
                                                 cEdited = Value(cSel)
                                                 Ui.AnswerBox("Yes")
                                                 Ui.AnswerBox("OK")
                                                 p.btnDel.PerformClick()
                                                 p.BtnExit.PerformClick()
                                             End Sub)
                   m.mnuTablesEmployee.PerformClick()
                   Assert.Equal("APPRENTICE", cAdded)
                   Assert.Equal("MECHANIC", cEdited)
                   Assert.Null(Value(cSel))
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub BadTableEntriesAreRefused()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Ui.Answer(Of FrmCust)(Sub(c)
                                             Ui.Answer(Of CustEdit)(Sub(e)
                                                                        ' A blank code, a code on file, a blank name, an unknown cellular provider.
                                                                        Ui.AnswerBox("OK")
                                                                        ' The first save runs on the form as opened, with a
                                                                        ' blank code. Each refused save below is preceded by
                                                                        ' one "OK", four in all.
                                                                        e.btnSave.PerformClick()
                                                                        ' ACME is a code already on file. Its company still
                                                                        ' reads ACME HAULING LTD afterwards, so the X was
                                                                        ' not saved over it.
                                                                        Fill(e, "CUST_ID", "ACME", "COMPANY", "X")
                                                                        Ui.AnswerBox("OK")
                                                                        e.btnSave.PerformClick()
                                                                        ' A new code with a blank company.
                                                                        Fill(e, "CUST_ID", "NEWCO", "COMPANY", "")
                                                                        Ui.AnswerBox("OK")
                                                                        e.btnSave.PerformClick()
                                                                        ' CUST_ID stays NEWCO from the previous Fill. Only
                                                                        ' the company and the cellular provider change, so
                                                                        ' NOSUCH is the sole fault left.
                                                                        Fill(e, "COMPANY", "NEW CO", "CELLPROVIDER", "NOSUCH")
                                                                        Ui.AnswerBox("OK")
                                                                        e.btnSave.PerformClick()
                                                                        ' Cancel closes the dialog after the fourth refusal,
                                                                        ' so btnAdd's click returns. The NEWCO query below
                                                                        ' shows no row was kept.
                                                                        e.btnCancel.PerformClick()
                                                                    End Sub)
                                             c.btnAdd.PerformClick()
                                             c.BtnExit.PerformClick()
                                         End Sub)
                   m.mnuCustomer.PerformClick()
                   ' Four "Customer" entries, matching the four "OK" answers given in the dialog.
                   Assert.Equal({"Customer", "Customer", "Customer", "Customer"}, Ui.Seen)
                   Assert.Null(Value("SELECT CUST_ID FROM CUSTOMER WHERE CUST_ID = 'NEWCO'"))
                   Assert.Equal("ACME HAULING LTD", Value("SELECT COMPANY FROM CUSTOMER WHERE CUST_ID = 'ACME'"))

                   ' A part of a labour code must be on the parts file.
                   Ui.Answer(Of FrmLabour)(Sub(l)
                                               ' OIL is the labour code searched for, and the
                                               ' LABPART row checked at the end carries LABNO OIL.
                                               l.txtFind.Text = "OIL"
                                               Ui.Answer(Of FrmLabPart)(Sub(p)
                                                                            Ui.Answer(Of EditTable)(Sub(e)
                                                                                                        ' NOSUCH is not a part number, so one "OK" is given
                                                                                                        ' and that save must be refused.
                                                                                                        Fill(e, "PARTNO", "NOSUCH", "QTY", "1")
                                                                                                        Ui.AnswerBox("OK")
                                                                                                        e.btnSave.PerformClick()
                                                                                                        ' Typed in lower case, yet the final query must read
                                                                                                        ' AF-20, so the part number is stored in upper case.
                                                                                                        Fill(e, "PARTNO", "af-20")
                                                                                                        e.btnSave.PerformClick()
                                                                                                    End Sub)
                                                                            p.btnAdd.PerformClick()
                                                                            p.BtnExit.PerformClick()
                                                                        End Sub)
                                               Ui.Press(l, "Parts")
                                               l.BtnExit.PerformClick()
                                           End Sub)
                   m.mnuTablesLabourRates.PerformClick()
                   ' Ui.Seen still holds the four customer entries, so 5 means the part screen
                   ' added exactly one, for NOSUCH. The af-20 save added none.
                   Assert.Equal(5, Ui.Seen.Count)
                   ' Ordered by LABPARTID descending, so the first row is the newest part line of
                   ' OIL, the one just added, even if OIL already had parts.
                   Assert.Equal("AF-20", Value("SELECT PARTNO FROM LABPART WHERE LABNO = 'OIL' ORDER BY LABPARTID DESC"))
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub AnEmployeesNoteIsWrittenAndPrintedAndKeepsHimOnFile()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Dim cPrinted As String = Nothing
                   Ui.Answer(Of FrmEmployee)(Sub(p)
                                                 ' The list is by last name: MORGAN (MECH2) first.
                                                 Ui.Answer(Of EmpNote)(Sub(n)
                                                                           Ui.Answer(Of EditTable)(Sub(e)
                                                                                                       ' Only NOTES is typed. The row lands under STAFFID
                                                                                                       ' MECH2, the employee first in the list, as the
                                                                                                       ' final query checks.
                                                                                                       Fill(e, "NOTES", "PASSED AIR BRAKE COURSE")
                                                                                                       e.btnSave.PerformClick()
                                                                                                   End Sub)
                                                                           n.btnAdd.PerformClick()
                                                                           n.BtnExit.PerformClick()
                                                                       End Sub)
                                                 p.mnuEmpNotes.PerformClick()
                                                 ' Preview on PrEmpNotes is clicked, and the
                                                 ' PreviewNew handler below reads the printed
                                                 ' document before exiting.
                                                 Ui.Answer(Of PrEmpNotes)(Sub(r) r.btnPreview.PerformClick())
                                                 Ui.Answer(Of PreviewNew)(Sub(v)
                                                                              Dim doc As C1.C1Preview.C1PrintDocument = v.C1PInv.Document
                                                                              ' Reads the non-public instance field Items of the
                                                                              ' body's children collection by reflection and
                                                                              ' treats it as IEnumerable.
                                                                              Dim items As IEnumerable = doc.Body.Children.GetType().GetField("Items", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(doc.Body.Children)
                                                                              ' The first child is cast to RenderTable; a child of
                                                                              ' another type would make the cast throw.
                                                                              Dim t As C1.C1Preview.RenderTable = items.Cast(Of Object).First
                                                                              ' Cells (1, 0) and (1, 1) are joined with one space.
                                                                              ' The assert expects today's date in MMM dd, yyyy
                                                                              ' form followed by the note text.
                                                                              cPrinted = t.Cells(1, 0).Text & " " & t.Cells(1, 1).Text
                                                                              v.btnExit.PerformClick()
                                                                          End Sub)
                                                 Ui.Answer(Of PrEmpNotes)(Sub(r) r.btnExit.PerformClick())
                                                 p.mnuEmpPrintNotes.PerformClick()
                                                 ' "Yes" then "OK" are given before btnDel. The
                                                 ' asserts then require two "Delete Employee Record"
                                                 ' entries and MORGAN still in STAFF, so this delete
                                                 ' must not remove the employee.
                                                 Ui.AnswerBox("Yes")
                                                 Ui.AnswerBox("OK")
                                                 p.btnDel.PerformClick()
                                                 p.BtnExit.PerformClick()
                                             End Sub)
                   m.mnuTablesEmployee.PerformClick()
                   Assert.Equal("PASSED AIR BRAKE COURSE", Value("SELECT NOTES FROM EMPNOTE WHERE STAFFID = 'MECH2'"))
                   ' Today is formatted as a three-letter month, two-digit day and four-digit
                   ' year, then joined to the note exactly as the two printed cells are joined
                   ' above.
                   Assert.Equal(Format(Today, "MMM dd, yyyy") & " PASSED AIR BRAKE COURSE", cPrinted)
                   Assert.Equal({"Delete Employee Record", "Delete Employee Record"}, Ui.Seen)
                   Assert.Equal("MORGAN", Value("SELECT LASTNAME FROM STAFF WHERE ID = 'MECH2'"))
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub AnEmployeesHoursAreEnteredAndViewed()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   ' Started at -1 and True so the asserts can tell a handler that never ran from
                   ' one that set them.
                   Dim nViewed As Integer = -1, lCanAdd As Boolean = True
                   Ui.Answer(Of FrmEmployee)(Sub(p)
                                                 Ui.Answer(Of EmpNH)(Sub(h)
                                                                         Ui.Answer(Of EditTable)(Sub(e)
                                                                                                     ' An invoice not on file is refused; hours by no invoice are kept.
                                                                                                     Fill(e, "INVOICE", "999", "TOTAL", "120.50")
                                                                                                     ' One "OK" for the refused invoice 999; then the
                                                                                                     ' invoice is blanked and the same TOTAL is saved
                                                                                                     ' again.
                                                                                                     Ui.AnswerBox("OK")
                                                                                                     e.btnSave.PerformClick()
                                                                                                     ' A blank invoice must be stored as INVOICE = 0,
                                                                                                     ' since that is what the later query selects on.
                                                                                                     Fill(e, "INVOICE", "")
                                                                                                     e.btnSave.PerformClick()
                                                                                                 End Sub)
                                                                         h.btnAdd.PerformClick()
                                                                         h.BtnExit.PerformClick()
                                                                     End Sub)
                                                 p.mnuEmpTime.PerformClick()
                                                 Ui.Answer(Of VEmpHours)(Sub(v)
                                                                             ' The viewer's grid must hold exactly 1 row, per the
                                                                             ' assert.
                                                                             nViewed = v.DbGTable.Rows.Count
                                                                             ' The viewer's Add button must be hidden, which
                                                                             ' Assert.False checks.
                                                                             lCanAdd = v.btnAdd.Visible
                                                                             v.BtnExit.PerformClick()
                                                                         End Sub)
                                                 p.mnuEmpHours.PerformClick()
                                                 p.BtnExit.PerformClick()
                                             End Sub)
                   m.mnuTablesEmployee.PerformClick()
                   Assert.Equal({"Employee Hours"}, Ui.Seen)
                   ' 120.50 as typed reads back as 120.5 through ToString of the stored number.
                   Assert.Equal("120.5", Value("SELECT TOTAL FROM EMPHOURS WHERE EMPID = 'MECH2' AND INVOICE = 0"))
                   Assert.Equal(1, nViewed)
                   Assert.False(lCanAdd)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub ACustomersCreditApplicationIsKept()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   ' nLimit is a Double because C1NCrLimit.Value is converted with CDbl, and it is
                   ' compared against 5000.
                   Dim cCompany As String = Nothing, cBank As String = Nothing, nLimit As Double, nPages As Integer
                   Ui.Answer(Of FrmCust)(Sub(c)
                                             c.txtFind.Text = "BA"
                                             Ui.Answer(Of CustApp)(Sub(a)
                                                                       ' A new application starts from the customer record.
                                                                       cCompany = a.txtCompany.Text
                                                                       a.txtBank.Text = "PRAIRIE CREDIT UNION"
                                                                       a.C1NCrLimit.Value = 5000
                                                                       a.ChkPORequired.Checked = True
                                                                       a.btnSave.PerformClick()
                                                                   End Sub)
                                             ' "Credit App." is pressed twice. The first opening
                                             ' fills and saves a new application; the second
                                             ' opening reads it back.
                                             Ui.Press(c, "Credit App.")
                                             Ui.Answer(Of CustApp)(Sub(a)
                                                                       ' The bank and limit read here on the second opening
                                                                       ' must match what the first one saved, which proves
                                                                       ' the save.
                                                                       cBank = a.txtBank.Text
                                                                       nLimit = CDbl(a.C1NCrLimit.Value)
                                                                       ' Once on file it prints: the screen print previews the page.
                                                                       Ui.Answer(Of PrScreen)(Sub(p)
                                                                                                  ' The print document's page count, expected to be 1.
                                                                                                  nPages = p.Pdoc.PageCount
                                                                                                  p.btnExit.PerformClick()
                                                                                              End Sub)
                                                                       a.btnPrint1.PerformClick()
                                                                       ' Cancel, not Save, closes the second opening, so
                                                                       ' the stored row is the one from the first save. Its
                                                                       ' PORequired reads "True".
                                                                       a.btnCancel.PerformClick()
                                                                   End Sub)
                                             Ui.Press(c, "Credit App.")
                                             c.BtnExit.PerformClick()
                                         End Sub)
                   m.mnuCustomer.PerformClick()
                   Assert.Equal("BAKER FARMS", cCompany)
                   Assert.Equal("PRAIRIE CREDIT UNION", cBank)
                   Assert.Equal(5000, nLimit)
                   Assert.Equal(1, nPages)
                   Assert.Equal("True", Value("SELECT PORequired FROM CUSTAPP WHERE CUST_ID = 'BAKER'"))
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub CollectionsAndACorrespondenceNoteOpenFromTheCustomer()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Dim nColl As Integer = -1, cEMail As String = Nothing
                   Ui.Answer(Of FrmCust)(Sub(c)
                                             ' AC finds ACME, the customer used for both screens.
                                             ' The COLLET row checked later must carry CUST_ID
                                             ' ACME.
                                             c.txtFind.Text = "AC"
                                             Ui.Answer(Of FrmCollet)(Sub(f)
                                                                         ' Add then Save, with no fields typed, must store a
                                                                         ' collections row. The grid's first split is counted
                                                                         ' straight after.
                                                                         f.btnAdd.PerformClick()
                                                                         f.btnSave.PerformClick()
                                                                         nColl = f.DbGColl.Splits(0).Rows.Count
                                                                         f.BtnExit.PerformClick()
                                                                     End Sub)
                                             Ui.Press(c, "Collections")
                                             Ui.Answer(Of FrmCorrespond)(Sub(f)
                                                                             ' No cellular provider on file: no SMS text; a note is saved.
                                                                             cEMail = f.lblEmail.Text
                                                                             f.CmbMsgType.Text = "SMS TEXT"
                                                                             f.txtMessage.Text = "CALLED ABOUT THE ACCOUNT"
                                                                             ' One "OK" for the refused SMS, giving the "Send SMS
                                                                             ' Text" entry.
                                                                             Ui.AnswerBox("OK")
                                                                             f.btnSend.PerformClick()
                                                                             ' An e-mail the server does not take is not kept as sent.
                                                                             SysVar.TSysValueTable.First()
                                                                             SysVar.TSysValueTable.PutString("EMailServer", "127.0.0.1")
                                                                             SysVar.TSysValueTable.PutInt32("SmTpPort", 1)
                                                                             SysVar.TSysValueTable.Post()
                                                                             SysVar.iUserEmail = "shop@example.com"
                                                                             f.CmbMsgType.Text = "E-MAIL"
                                                                             ' "Yes" then "OK" are given for the e-mail send.
                                                                             ' After the SMS entry, the asserted list has exactly
                                                                             ' two more: "Send E-Mail to Customer" and a third.
                                                                             Ui.AnswerBox("Yes")
                                                                             Ui.AnswerBox("OK")
                                                                             f.btnSend.PerformClick()
                                                                             ' The notes send is given no answer, and its stored
                                                                             ' message type is checked as NOTES.
                                                                             f.CmbMsgType.Text = "NOTES"
                                                                             f.btnSend.PerformClick()
                                                                         End Sub)
                                             Ui.Press(c, "Correspond")
                                             c.BtnExit.PerformClick()
                                         End Sub)
                   m.mnuCustomer.PerformClick()
                   Assert.Equal(1, nColl)
                   ' COLLET is queried with no WHERE clause, so its first row must be ACME's.
                   Assert.Equal("ACME", Value("SELECT CUST_ID FROM COLLET"))
                   Assert.Equal("pat@example.com", cEMail)
                   Assert.Equal({"Send SMS Text", "Send E-Mail to Customer", "ALRORIA"}, Ui.Seen)
                   Assert.Equal("NOTES", Value("SELECT MSGTYPE FROM CUSTMSG WHERE CUST_ID = 'ACME' AND MSGTEXT = 'CALLED ABOUT THE ACCOUNT'"))
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    ''' <summary>A column header dragged onto another moves that column, and Exit then offers to save the layout.</summary>
    <Fact>
    Public Sub AnEmployeeColumnDraggedByItsHeaderMovesAndExitAsksToSave()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Dim nMoved As Integer = -1
                   Ui.Answer(Of FrmEmployee)(Sub(f)
                                                 ' The left button pressed on the first column's header and let go on the third's.
                                                 For Each c As Integer In {0, 2}
                                                     ' Row -1 gives the header cell of column c; True
                                                     ' returns only its visible part.
                                                     Dim r As Drawing.Rectangle = f.DbGEmp.GetCellDisplayRectangle(c, -1, True)
                                                     ' Sends the messages straight into the grid's
                                                     ' WndProc through reflection. &H201 is
                                                     ' WM_LBUTTONDOWN with wParam 1 (MK_LBUTTON) on
                                                     ' column 0, and &H202 is WM_LBUTTONUP with wParam 0
                                                     ' on column 2. lParam packs y into the high word and
                                                     ' x into the low word. A header at X 100, width 80
                                                     ' and Y 0 gives (5 << 16) Or 140: five pixels down,
                                                     ' at the horizontal middle.
                                                     GetType(Control).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.DbGEmp, {Message.Create(f.DbGEmp.Handle, If(c = 0, &H201, &H202), New IntPtr(If(c = 0, 1, 0)), New IntPtr((r.Y + 5) << 16 Or (r.X + r.Width \ 2)))})
                                                 Next
                                                 ' The first column's DisplayIndex must become 2, the
                                                 ' third position where the button was let go.
                                                 nMoved = CType(f.DbGEmp, DataGridView).Columns(0).DisplayIndex
                                                 f.BtnExit.PerformClick()
                                             End Sub)
                   ' "No" is given for the one prompt the test expects, titled "Save Changes To
                   ' Grid Layout".
                   Ui.AnswerBox("No")
                   m.mnuTablesEmployee.PerformClick()
                   Assert.Equal(2, nMoved)
                   Assert.Equal({"Save Changes To Grid Layout"}, Ui.Seen)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub
End Class
