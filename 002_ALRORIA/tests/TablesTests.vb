''' <summary>
''' The customer and table screens from the main menu, on the sample company: add, edit and delete
''' through the forms' own buttons, and the entries their code refuses.
''' </summary>
Public Class TablesTests

    ''' <summary>Types into the edit boxes of an EditTable dialog (pairs of column, value; "1"/"0" tick a box).</summary>
    Private Shared Sub Fill(ByVal f As Form, ByVal ParamArray a() As String)
        For i As Integer = 0 To a.Length - 2 Step 2
            Dim c As Control = f.Controls.Find("ctl" & a(i), True)(0)
            If TypeOf c Is CheckBox Then CType(c, CheckBox).Checked = (a(i + 1) = "1") Else c.Text = a(i + 1)
        Next
    End Sub

    Private Shared Function Value(ByVal cSql As String) As String
        Dim dt As DataTable = EditTable.SqlTable(cSql)
        If dt.Rows.Count = 0 Then Return Nothing
        Return dt.Rows(0)(0).ToString.Trim
    End Function

    <Theory>
    <InlineData("mnuTablesLabourRates", "LABOUR", "LABNO", "TOW", "DESCRIPT")>
    <InlineData("mnuTablesVendor", "VENDOR", "VENDOR", "BOLTS", "NAME")>
    <InlineData("mnuTablesGLCode", "GCODE", "GLCODE", "4900", "DESCRIPT")>
    <InlineData("mnuTablesVehicleMake", "TRMAKE", "MAKE", "ZEDMOBILE", "MAKE")>
    <InlineData("mnuTablesCellProvider", "CELLPROV", "CELLPROVIDER", "ZEDCELL", "COMPANY")>
    <InlineData("mnuTablesTxtMessages", "TXTMSG", "TXTMSGCODE", "THANKS", "TEXTMESSAGE")>
    Public Sub ATableRecordIsAddedEditedAndDeleted(ByVal cItem As String, ByVal cTable As String, ByVal cKeyCol As String, ByVal cKey As String, ByVal cCol As String)
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Dim cSel As String = "SELECT " & cCol & " FROM " & cTable & " WHERE " & cKeyCol & " = '" & cKey & "'"
                   Dim cAdded As String = Nothing, cEdited As String = Nothing
                   Ui.Answer(Function(f) TypeOf f Is FrmTable,
                             Sub(f)
                                 Dim t As FrmTable = CType(f, FrmTable)
                                 Ui.Answer(Of EditTable)(Sub(e)
                                                             Fill(e, cKeyCol, cKey)
                                                             If cCol <> cKeyCol Then Fill(e, cCol, "FIRST")
                                                             e.btnSave.PerformClick()
                                                         End Sub)
                                 t.btnAdd.PerformClick()
                                 cAdded = Value(cSel)
                                 Ui.Answer(Of EditTable)(Sub(e)
                                                             If cCol <> cKeyCol Then Fill(e, cCol, "SECOND")
                                                             e.btnSave.PerformClick()
                                                         End Sub)
                                 t.btnEdit.PerformClick()
                                 cEdited = Value(cSel)
                                 Ui.AnswerBox("Yes")
                                 Ui.AnswerBox("OK")
                                 t.btnDel.PerformClick()
                                 t.BtnExit.PerformClick()
                             End Sub)
                   CType(GetType(FrmMain).GetProperty(cItem, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public).GetValue(m), ToolStripMenuItem).PerformClick()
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
                   Dim cFound As String = Nothing, cContact As String = Nothing, nTrucks As String = Nothing
                   Ui.Answer(Of FrmCust)(Sub(c)
                                             c.txtFind.Text = "BA"
                                             cFound = c.DbGTable.CurrentRow.Cells(0).Value.ToString.Trim
                                             Ui.Answer(Of CustEdit)(Sub(e)
                                                                        Fill(e, "CUST_ID", "ZED", "COMPANY", "ZED TRANSPORT", "PHONE", "(306) 555-0199")
                                                                        e.btnSave.PerformClick()
                                                                    End Sub)
                                             c.btnAdd.PerformClick()
                                             Ui.Answer(Of FrmTruck)(Sub(t)
                                                                        Ui.Answer(Of EditTable)(Sub(e)
                                                                                                    Fill(e, "UNITNO", "Z1", "PLATENO", "ZZZ999", "MAKE", "VOLVO")
                                                                                                    e.btnSave.PerformClick()
                                                                                                End Sub)
                                                                        t.btnAdd.PerformClick()
                                                                        t.BtnExit.PerformClick()
                                                                    End Sub)
                                             Ui.Press(c, "Vehicles")
                                             nTrucks = Value("SELECT COUNT(*) FROM TRUCK WHERE CUST_ID = 'ZED' AND UNITNO = 'Z1'")
                                             Ui.Answer(Of CustEdit)(Sub(e)
                                                                        Fill(e, "CONTACT", "ZOE")
                                                                        e.btnSave.PerformClick()
                                                                    End Sub)
                                             c.btnEdit.PerformClick()
                                             cContact = Value("SELECT CONTACT FROM CUSTOMER WHERE CUST_ID = 'ZED'")
                                             Ui.AnswerBox("Yes")
                                             Ui.AnswerBox("OK")
                                             c.btnDel.PerformClick()
                                             c.BtnExit.PerformClick()
                                         End Sub)
                   m.mnuCustomer.PerformClick()
                   Assert.Equal("BAKER", cFound)
                   Assert.Equal("1", nTrucks)
                   Assert.Equal("ZOE", cContact)
                   Assert.Null(Value("SELECT CUST_ID FROM CUSTOMER WHERE CUST_ID = 'ZED'"))
                   Assert.Equal("0", Value("SELECT COUNT(*) FROM TRUCK WHERE CUST_ID = 'ZED'"))
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub APaymentTypeIsAddedEditedAndDeleted()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Dim cSel As String = "SELECT REQNUMBER FROM PAYTYPE WHERE PAYTYPE = 'AMEX'"
                   Dim cAdded As String = Nothing, cEdited As String = Nothing
                   Ui.Answer(Of FrmPayType)(Sub(p)
                                                Ui.Answer(Of EditPayType)(Sub(e)
                                                                              Fill(e, "PAYTYPE", "AMEX", "REQNUMBER", "1")
                                                                              e.btnSave.PerformClick()
                                                                          End Sub)
                                                p.btnAdd.PerformClick()
                                                cAdded = Value(cSel)
                                                Ui.Answer(Of EditPayType)(Sub(e)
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

    <Fact>
    Public Sub AnEmployeeIsAddedEditedAndDeleted()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Dim cSel As String = "SELECT POSITION FROM STAFF WHERE ID = 'MECH3'"
                   Dim cAdded As String = Nothing, cEdited As String = Nothing
                   Ui.Answer(Of FrmEmployee)(Sub(p)
                                                 Ui.Answer(Of EmpEdit)(Sub(e)
                                                                           e.txtId.Text = "MECH3"
                                                                           e.txtLastName.Text = "QUINN"
                                                                           e.txtPosition.Text = "APPRENTICE"
                                                                           e.btnSave.PerformClick()
                                                                       End Sub)
                                                 p.btnAdd.PerformClick()
                                                 cAdded = Value(cSel)
                                                 Ui.Answer(Of EmpEdit)(Sub(e)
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
                                                                        e.btnSave.PerformClick()
                                                                        Fill(e, "CUST_ID", "ACME", "COMPANY", "X")
                                                                        Ui.AnswerBox("OK")
                                                                        e.btnSave.PerformClick()
                                                                        Fill(e, "CUST_ID", "NEWCO", "COMPANY", "")
                                                                        Ui.AnswerBox("OK")
                                                                        e.btnSave.PerformClick()
                                                                        Fill(e, "COMPANY", "NEW CO", "CELLPROVIDER", "NOSUCH")
                                                                        Ui.AnswerBox("OK")
                                                                        e.btnSave.PerformClick()
                                                                        e.btnCancel.PerformClick()
                                                                    End Sub)
                                             c.btnAdd.PerformClick()
                                             c.BtnExit.PerformClick()
                                         End Sub)
                   m.mnuCustomer.PerformClick()
                   Assert.Equal({"Customer", "Customer", "Customer", "Customer"}, Ui.Seen)
                   Assert.Null(Value("SELECT CUST_ID FROM CUSTOMER WHERE CUST_ID = 'NEWCO'"))
                   Assert.Equal("ACME HAULING LTD", Value("SELECT COMPANY FROM CUSTOMER WHERE CUST_ID = 'ACME'"))

                   ' A part of a labour code must be on the parts file.
                   Ui.Answer(Of FrmLabour)(Sub(l)
                                               l.txtFind.Text = "OIL"
                                               Ui.Answer(Of FrmLabPart)(Sub(p)
                                                                            Ui.Answer(Of EditTable)(Sub(e)
                                                                                                        Fill(e, "PARTNO", "NOSUCH", "QTY", "1")
                                                                                                        Ui.AnswerBox("OK")
                                                                                                        e.btnSave.PerformClick()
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
                   Assert.Equal(5, Ui.Seen.Count)
                   Assert.Equal("AF-20", Value("SELECT PARTNO FROM LABPART WHERE LABNO = 'OIL' ORDER BY LABPARTID DESC"))
                   Ui.ExitProgram(m)
               End Sub)
    End Sub
End Class
