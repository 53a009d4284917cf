''' <summary>
''' Decals (purchase, assignment, expiry lists) and inspections (definition, user defined, change of a
''' definition), run from the main menu on the sample data as a user would.
''' </summary>
Public Class DecalTests

    Private Shared Sub SetF(ByVal f As Form, ByVal cCol As String, ByVal cVal As String)
        ' Controls.Find searches nested containers for the control named "ctl" plus the column
        ' name. Indexing its result throws if no such control exists.
        f.Controls.Find("ctl" & cCol, True)(0).Text = cVal
    End Sub

    Private Shared Function Q(ByVal cSql As String) As DataTable
        ' Reads the tables directly with SQL, so each check sees what the screens wrote and not
        ' what they display.
        Return EditTable.SqlTable(cSql)
    End Function

    ''' <summary>Answers the next form of type T once its buttons are on again after a dialog it opened.</summary>
    Private Shared Sub Ready(Of T As Form)(ByVal act As Action(Of T))
        ' Going by the type alone could match the form while its buttons are still disabled.
        ' PerformClick on a disabled button does nothing.
        Ui.Answer(Function(f) TypeOf f Is T AndAlso f.Controls.Find("BtnExit", True)(0).Enabled, Sub(f) act(CType(f, T)))
    End Sub

    <Fact>
    Public Sub DecalsArePurchasedAndTheOrderPrinted()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Dim cText As String = ""
                   ' Add opens EditOrder three times in turn: two saves are refused, then the
                   ' third is accepted.
                   Ui.Answer(Of FrmDecPurch)(Sub(f) f.btnAdd.PerformClick())
                   ' A blank range, then one whose ends differ in prefix, are refused.
                   Ui.Answer(Of EditOrder)(Sub(d)
                                               ' Only the order number is filled in here. The decal
                                               ' range is left blank, so this first save is
                                               ' refused.
                                               SetF(d, "ORDERNUM", "ord1")
                                               d.btnSave.PerformClick()
                                           End Sub)
                   Ui.AnswerBox("OK")
                   Ui.Answer(Of EditOrder)(Sub(d)
                                               ' A0098 and B0102 differ in their letter prefix, so
                                               ' this second save is refused.
                                               SetF(d, "FROMDECAL", "A0098")
                                               SetF(d, "TODECAL", "B0102")
                                               d.btnSave.PerformClick()
                                           End Sub)
                   Ui.AnswerBox("OK")
                   Ui.Answer(Of EditOrder)(Sub(d)
                                               ' Now both ends have prefix A, and the range
                                               ' A0098..A0102 is accepted. The order number typed
                                               ' before is still in its field.
                                               SetF(d, "TODECAL", "A0102")
                                               d.btnSave.PerformClick()
                                           End Sub)
                   ' FrmDecPurch is answered only once its buttons are enabled again after the
                   ' edit dialog has closed.
                   Ready(Of FrmDecPurch)(Sub(f) f.btnPrint.PerformClick())
                   Ui.Answer(Of PreviewNew)(Sub(p)
                                                cText = InvoiceReportsTests.DocText(p.C1PInv.Document)
                                                p.btnExit.PerformClick()
                                            End Sub)
                   Ui.Answer(Of FrmDecPurch)(Sub(f) f.BtnExit.PerformClick())
                   m.mnuDecalPurchase.PerformClick()
                   ' The two refused saves are each answered with OK above, which gives the
                   ' expected count of 2.
                   Assert.Equal(2, Ui.Seen.Count)
                   ' "ord1" was typed in lower case but comes back as "ORD1", both here and in
                   ' DECINV.
                   Assert.Equal("ORD1", SysVar.iRetVal)
                   Dim dt As DataTable = Q("SELECT DECAL FROM DECINV WHERE ORDERNUM = 'ORD1' ORDER BY DECAL")
                   ' The range expands one decal at a time while keeping the four-digit zero
                   ' padding. For example A0099 is followed by A0100, giving five rows from A0098
                   ' to A0102.
                   Assert.Equal({"A0098", "A0099", "A0100", "A0101", "A0102"}, dt.Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString.Trim).ToArray)
                   Assert.Contains("A0102", cText)
                   ' The printed total matches the five rows found in DECINV.
                   Assert.Contains("TOTAL: 5", cText)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub
    <Fact>
    Public Sub ADecalIsAssignedToAVehicleAndListedToExpire()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   ' The value -1 makes the asserts below fail if the handler never ran.
                   Dim nShown As Integer = -1
                   Ui.Answer(Of FrmDecInvent)(Sub(f) f.btnAdd.PerformClick())
                   ' A customer not on file is refused.
                   Ui.Answer(Of EditDecal)(Sub(d)
                                               SetF(d, "DECAL", "D100")
                                               ' No customer NOSUCH is on file, so this save is
                                               ' refused. It raises the only box this test expects.
                                               SetF(d, "CUST_ID", "NOSUCH")
                                               d.btnSave.PerformClick()
                                           End Sub)
                   Ui.AnswerBox("OK")
                   Ui.Answer(Of EditDecal)(Sub(d)
                                               SetF(d, "CUST_ID", "ACME")
                                               SetF(d, "UNITNO", "UNIT 2")
                                               ' An MVDATE 10 days ahead falls inside the 30-day
                                               ' window that the expiry list checks further down.
                                               CType(d.Controls.Find("ctlMVDATE", True)(0), DateTimePicker).Value = Today.AddDays(10)
                                               d.btnSave.PerformClick()
                                           End Sub)
                   ' The customer's decals, searched by code as the user leaves the field.
                   Ready(Of FrmDecInvent)(Sub(f)
                                                  ' The box is cleared before the search, and the
                                                  ' search is expected to list D100, which is now
                                                  ' assigned to a customer.
                                                  f.ChkUnUsed.Checked = False
                                                  f.txtSchCustCode.Focus()
                                                  f.txtSchCustCode.Text = "ACME"
                                                  ' The count is read straight after focus leaves the
                                                  ' code field, so the search must already have run by
                                                  ' then.
                                                  f.txtSchDecal.Focus()
                                                  nShown = f.DbGDecals.Splits(0).Rows.Count
                                                  f.BtnExit.PerformClick()
                                              End Sub)
                   m.mnuDecalAssignDecal.PerformClick()
                   ' Only the refusal is expected. The second save raised no box.
                   Assert.Equal({"Customer Code Validation"}, Ui.Seen)
                   Assert.Equal(1, nShown)
                   Dim dt As DataTable = Q("SELECT CUST_ID, TRUCKID FROM DECINV WHERE DECAL = 'D100'")
                   Assert.Equal("ACME", dt.Rows(0)(0).ToString.Trim)
                   ' The assignment is written on both sides: DECINV gets TRUCKID 2 (unit 2), and
                   ' the TRUCK row 2 gets decal D100.
                   Assert.Equal(2L, CLng(dt.Rows(0)(1)))
                   Assert.Equal("D100", Q("SELECT DECAL FROM TRUCK WHERE TRUCKID = 2").Rows(0)(0).ToString.Trim)
                   ' Decals to expire in the next 30 days: unit 2's.
                   Ui.Answer(Of FrmDispDecal)(Sub(x)
                                                  nShown = x.DbGTruck.Splits(0).Rows.Count
                                                  ' Column 1 of the expiry grid holds the unit number.
                                                  Assert.Equal("UNIT 2", x.DbGTruck(0, 1).ToString.Trim)
                                                  x.btnExit.PerformClick()
                                              End Sub)
                   m.mnuDecaltoExpire.PerformClick()
                   ' The expiry list shows one vehicle, unit 2, whose date is 10 days ahead.
                   Assert.Equal(1, nShown)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub
    <Fact>
    Public Sub AnInspectionIsDefinedDoneAndPrinted()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Dim cText As String = ""
                   Dim nDet As Integer = -1
                   ' Two detail lines; a blank one and one already on file are refused.
                   Dim aDet() As String = {"Brakes", "Tires", "", "Tires"}
                   For i As Integer = 0 To 3
                       Dim cDet As String = aDet(i)
                       ' The handlers are set up again on each pass, because each pass presses Add
                       ' once more.
                       Ui.Answer(Of FrmInsTab)(Sub(t) t.btnAdd.PerformClick())
                       Ui.Answer(Of EditTable)(Sub(d)
                                                   SetF(d, "DETDATA", cDet)
                                                   d.btnSave.PerformClick()
                                               End Sub)
                       ' Only the refused entries, i = 2 and 3, need OK and then Cancel to leave
                       ' the edit form.
                       If i >= 2 Then
                           Ui.AnswerBox("OK")
                           Ui.Answer(Of EditTable)(Sub(d) d.btnCancel.PerformClick())
                       End If
                   Next
                   Ui.Answer(Of FrmInsTab)(Sub(t) t.BtnExit.PerformClick())
                   m.mnuInspectionInspectionDefinition.PerformClick()
                   ' The blank entry and the duplicate give the two boxes.
                   Assert.Equal(2, Ui.Seen.Count)
                   Assert.Equal("Tires", Q("SELECT DETDATA FROM INSTAB WHERE LINENUM = 2").Rows(0)(0).ToString.Trim)
                   ' The refused entries added no rows, so two remain.
                   Assert.Equal(2, Q("SELECT * FROM INSTAB").Rows.Count)
                   ' An inspection of unit 2: a blank customer is refused; the new one gets the two lines.
                   Ui.Answer(Of FrmInspect)(Sub(f) f.btnAdd.PerformClick())
                   ' A save with every field blank is refused for the empty customer.
                   Ui.Answer(Of EditTable)(Sub(d) d.btnSave.PerformClick())
                   Ui.AnswerBox("OK")
                   Ui.Answer(Of EditTable)(Sub(d)
                                               SetF(d, "CUST_ID", "ACME")
                                               SetF(d, "UNITNO", "UNIT 2")
                                               SetF(d, "INSTYPE", "SAFETY")
                                               d.btnSave.PerformClick()
                                           End Sub)
                   ' The Details and Print buttons are found by their caption and not by a field.
                   Ui.Answer(Of FrmInspect)(Sub(f) Ui.Press(f, "Details"))
                   Ui.Answer(Of FrmTable)(Sub(d)
                                              ' The new inspection is expected to receive one
                                              ' detail row for each of the two definition lines.
                                              nDet = d.DbGTable.Rows.Count
                                              d.BtnExit.PerformClick()
                                          End Sub)
                   Ui.Answer(Of FrmInspect)(Sub(f) Ui.Press(f, "Print"))
                   Ui.Answer(Of PrInspect)(Sub(p) p.btnPreview.PerformClick())
                   Ui.Answer(Of PreviewNew)(Sub(p)
                                                cText = InvoiceReportsTests.DocText(p.C1PInv.Document)
                                                p.btnExit.PerformClick()
                                            End Sub)
                   Ui.Answer(Of PrInspect)(Sub(p) p.BtnExit.PerformClick())
                   Ui.Answer(Of FrmInspect)(Sub(f) f.BtnExit.PerformClick())
                   m.mnuInspectionUserDefinedInspection.PerformClick()
                   ' Boxes 0 and 1 came from the definition step, so index 2 is the refusal of the
                   ' blank customer.
                   Assert.Equal("Customer Code Validation", Ui.Seen(2))
                   ' INSID 1 is the first inspection on file, and it is tied to TRUCKID 2, unit 2.
                   Assert.Equal(2L, CLng(Q("SELECT TRUCKID FROM INSPECT WHERE INSID = 1").Rows(0)(0)))
                   Assert.Equal(2, nDet)
                   Assert.Contains("Tires", cText)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub
    <Fact>
    Public Sub AnInspectionDetailIsRenamedInTheDefinitionAndTheInspections()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   For Each c As String In {"Brakes", "Tires"}
                       SysVar.TInsTabTable.Insert()
                       SysVar.TInsTabTable.PutInt64("LINENUM", If(c = "Tires", 2, 1))
                       SysVar.TInsTabTable.PutString("DETDATA", c)
                       SysVar.TInsTabTable.Post()
                   Next
                   SysVar.TInsDetTable.Insert()
                   SysVar.TInsDetTable.PutInt64("INSDETID", 1)
                   SysVar.TInsDetTable.PutInt64("INSID", 1)
                   SysVar.TInsDetTable.PutString("DETDATA", "Tires")
                   SysVar.TInsDetTable.Post()
                   ' A new name already on file is refused; then the change is confirmed twice.
                   Ui.Answer(Of ChangeInsDef)(Sub(ch)
                                                  ' FindString gives the index of the first entry
                                                  ' starting with "Tires", and that entry is selected
                                                  ' as the name to change.
                                                  ch.CmbDetData.SelectedIndex = ch.CmbDetData.FindString("Tires")
                                                  ' Brakes is already a definition line, so this
                                                  ' rename is refused with the first box of the test.
                                                  ch.txtToDetData.Text = "Brakes"
                                                  ch.btnChange.PerformClick()
                                              End Sub)
                   Ui.AnswerBox("OK")
                   Ui.Answer(Of ChangeInsDef)(Sub(ch)
                                                  ch.txtToDetData.Text = "Tyres"
                                                  ch.btnChange.PerformClick()
                                              End Sub)
                   ' Two questions are confirmed with Yes, and OK answers the closing box.
                   Ui.AnswerBox("Yes")
                   Ui.AnswerBox("Yes")
                   Ui.AnswerBox("OK")
                   Ui.Answer(Of ChangeInsDef)(Sub(ch) ch.btnExit.PerformClick())
                   m.mnuGlobalChangeChangeInspectionDefinition.PerformClick()
                   Assert.Equal("Vehicle Inspection Definition Detail Validation", Ui.Seen(0))
                   ' Exactly one INSDET row is expected under the new name.
                   Assert.Equal(1, Q("SELECT * FROM INSDET WHERE DETDATA = 'Tyres'").Rows.Count)
                   ' INSTAB keeps the renamed line at LINENUM 2, so the rename does not change its
                   ' position.
                   Assert.Equal(2L, CLng(Q("SELECT LINENUM FROM INSTAB WHERE DETDATA = 'Tyres'").Rows(0)(0)))
                   Ui.ExitProgram(m)
               End Sub)
    End Sub
    <Fact>
    Public Sub DecalExpiriesAreListedByDateRangeAndCustomer()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Dim nShown As Integer = -1
                   Dim cUnit As String = ""
                   ' Trucks 1 and 3 both get a date 5 days ahead, inside the 30-day range set
                   ' below.
                   For Each n As Integer In {1, 3}
                       Assert.True(SysVar.TTruckTable.Find("TRUCKID:" & n, "TRUCK_TRUCKID", False, False))
                       SysVar.TTruckTable.PutDateTime("MvDate", Today.AddDays(5))
                       SysVar.TTruckTable.Post()
                   Next
                   ' An unknown customer and a range ending before it starts are refused.
                   Ui.Answer(Of FrmDispDecal)(Sub(x)
                                                  x.C1DToDate.Value = Today.AddDays(30)
                                                  x.txtCust_Code.Focus()
                                                  ' NOSUCH is refused when focus moves to the Load
                                                  ' button. That is the first of the two boxes.
                                                  x.txtCust_Code.Text = "NOSUCH"
                                                  x.btnLoad.Focus()
                                                  x.txtCust_Code.Text = "BAKER"
                                                  ' With customer BAKER, exactly one of the two trucks
                                                  ' is listed, the PICKUP unit.
                                                  x.btnLoad.PerformClick()
                                                  nShown = x.DbGTruck.Splits(0).Rows.Count
                                                  cUnit = x.DbGTruck(0, 1).ToString.Trim
                                                  ' A start 40 days ahead lies after the end at 30
                                                  ' days, so the second Load is refused. The count and
                                                  ' unit were already read above.
                                                  x.C1DFromDate.Value = Today.AddDays(40)
                                                  x.btnLoad.PerformClick()
                                                  x.btnExit.PerformClick()
                                              End Sub)
                   Ui.AnswerBox("OK")
                   ' The two OK answers match the customer refusal and the date-range refusal, in
                   ' that order.
                   Ui.AnswerBox("OK")
                   m.mnuDecalExpiryRange.PerformClick()
                   Assert.Equal({"Customer Code Validation", "Decal Date Range Validation"}, Ui.Seen)
                   Assert.Equal(1, nShown)
                   Assert.Equal("PICKUP", cUnit)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub
    ''' <summary>The decals to expire show the vehicle, then its customer's company, contact, phone and cell.</summary>
    <Fact>
    Public Sub DecalsToExpireShowTheCustomersCompanyContactAndPhones()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Dim aShown As New List(Of String)
                   Assert.True(SysVar.TTruckTable.Find("TRUCKID:1", "TRUCK_TRUCKID", False, False))
                   ' Truck 1, unit 1 of ACME, is made due in 5 days so that it appears in the
                   ' list.
                   SysVar.TTruckTable.PutDateTime("MvDate", Today.AddDays(5))
                   SysVar.TTruckTable.Post()
                   Ui.Answer(Of FrmDispDecal)(Sub(x)
                                                  ' Only columns 0, 1, 4 and 7 to 10 are checked. Each
                                                  ' one is read as caption plus displayed value, taken
                                                  ' from the first row.
                                                  For Each i As Integer In {0, 1, 4, 7, 8, 9, 10}
                                                      aShown.Add(x.DbGTruck.Columns(i).Caption & " " & x.DbGTruck.Rows(0).Cells(i).FormattedValue.ToString.Trim)
                                                  Next
                                                  x.btnExit.PerformClick()
                                              End Sub)
                   m.mnuDecaltoExpire.PerformClick()
                   ' Columns 7 to 10 hold the customer's company, contact, phone and cell, shown
                   ' next to that customer's vehicle.
                   Assert.Equal({"Customer Code ACME", "Unit No UNIT 1", "Plate No ABC123", "Company ACME HAULING LTD", "Contact PAT LEE", "Phone (306) 555-0111", "Cell (306) 555-0112"}, aShown)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub
End Class
