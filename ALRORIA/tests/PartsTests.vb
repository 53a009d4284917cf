''' <summary>
''' Parts, purchase orders, receiving, returns, cores and categories, run from the main menu on
''' the sample data as a user would.
''' </summary>
Public Class PartsTests

    ''' <summary>
    ''' Looks a part up by number on the PARTS_PARTNO index and returns one whole-number column of
    ''' it, Qty by default. The part's row stays current afterwards, so callers read Descript,
    ''' Price, Cost or Active straight after calling this. Some callers also call it only to move to
    ''' a part.
    ''' </summary>
    Private Shared Function Qty(ByVal cPno As String, Optional ByVal cCol As String = "Qty") As Long
        ' The key is built with FillInSpace to width 20 and PrepareStr. If the part is not found,
        ' the test fails here rather than reading a column from whatever row happened to be
        ' current.
        Assert.True(SysVar.TPartsTable.Find("PARTNO:" & SysFunc.PrepareStr(SysFunc.FillInSpace(cPno, 20)), "PARTS_PARTNO", False, False))
        Return DBFOpen.GetInt64Data(SysVar.TPartsTable, cCol)
    End Function

    ''' <summary>Makes the part's row current; the parts screen opens on the BRAKES category.</summary>
    Private Shared Sub Pick(ByVal g As C1.Win.C1TrueDBGrid.C1TrueDBGrid, ByVal cPno As String)
        ' Searches the grid's rows in order and compares the trimmed first column, so padded cell
        ' values still match.
        For i As Integer = 0 To g.Rows.Count - 1
            ' The first match becomes the current row. The caller's next button press then acts on
            ' that part.
            If g(i, 0).ToString.Trim = cPno Then g.Row = i : Exit Sub
        Next
        ' Reached when no row matches, for example a part whose category is not the one the grid
        ' shows.
        Assert.Fail(cPno & " not on the parts grid")
    End Sub

    ''' <summary>Receives a quantity of the part through the parts screen's Part Adjustments.</summary>
    Private Shared Sub Receive(ByVal cPno As String, ByVal cQty As String, Optional ByVal cPayInv As String = "")
        ' Only registers answers for the forms as they appear. Nothing runs until the caller opens
        ' the parts screen from the main menu, and later answers for FrmParts are used once this
        ' receipt returns to that screen.
        Ui.Answer(Of FrmParts)(Sub(f)
                                   Pick(f.DbGPart, cPno)
                                   f.btnAdj.PerformClick()
                               End Sub)
        Ui.Answer(Of FrmInAdj)(Sub(f)
                                   f.txtQty.Text = cQty
                                   ' Every receipt made through this helper costs 40.00 a unit,
                                   ' which the payables test relies on: 2 + 1 units make 120.00.
                                   f.txtCost.Text = "40.00"
                                   ' Left empty unless a test posts receipts to a vendor invoice.
                                   f.txtPayInv.Text = cPayInv
                                   f.btnSave.PerformClick()
                               End Sub)
        ' Acknowledges the "Receive Parts Inventory" box the save shows.
        Ui.AnswerBox("OK")
        ' The adjustments screen stays up after a save, so a second answer closes it and control
        ' returns to the parts screen.
        Ui.Answer(Of FrmInAdj)(Sub(f) f.BtnExit.PerformClick())
    End Sub

    <Fact>
    Public Sub PartsInventoryAddsAPartAndDeletesIt()
        ' Each message box answered is recorded by its caption in Ui.Seen. The assertion at the
        ' end checks the five refusals and confirmations in order.
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   ' The first save is on an empty form and is refused with "Parts Code
                   ' Validation".
                   Ui.Answer(Of FrmParts)(Sub(f) f.btnAdd.PerformClick())
                   Ui.Answer(Of PartEdit)(Sub(f) f.btnSave.PerformClick())
                   Ui.AnswerBox("OK")
                   Ui.Answer(Of PartEdit)(Sub(f)
                                              f.txtPartNo.Text = "wb-1"
                                              f.txtDescript.Text = "WIPER BLADE"
                                              ' A category code that is not on file is refused
                                              ' with "Parts Category Validation". The form stays
                                              ' open for another try.
                                              f.txtCatCode.Text = "NOPE"
                                              f.btnSave.PerformClick()
                                          End Sub)
                   Ui.AnswerBox("OK")
                   Ui.Answer(Of PartEdit)(Sub(f)
                                              ' With a category on file the save goes through and
                                              ' shows no box. Control returns to the parts screen,
                                              ' where the next answer checks the result.
                                              f.txtCatCode.Text = "ELECTRIC"
                                              f.txtQty.Text = "5"
                                              f.txtPrice.Text = "12.50"
                                              f.btnSave.PerformClick()
                                          End Sub)
                   Ui.Answer(Of FrmParts)(Sub(f)
                                              ' The part number was typed as "wb-1" and is shown
                                              ' as "WB-1", so it is stored in upper case. The
                                              ' grid's bookmark sits on the new row.
                                              Assert.Equal("WB-1", f.DbGPart(f.DbGPart.Bookmark, 0).ToString.Trim)
                                              ' Reads the table, not the grid: the 5 typed as
                                              ' quantity is stored.
                                              Assert.Equal(5L, Qty("WB-1"))
                                              f.btnAdd.PerformClick()
                                          End Sub)
                   Ui.Answer(Of PartEdit)(Sub(f)
                                              ' BP-100 is already in the sample data, so this
                                              ' duplicate is refused with a second "Parts Code
                                              ' Validation".
                                              f.txtPartNo.Text = "BP-100"
                                              f.btnSave.PerformClick()
                                          End Sub)
                   Ui.AnswerBox("OK")
                   ' Cancel leaves the form without saving, so only WB-1 was added.
                   Ui.Answer(Of PartEdit)(Sub(f) f.btnCancel.PerformClick())
                   Ui.Answer(Of FrmParts)(Sub(f)
                                              Pick(f.DbGPart, "WB-1")
                                              f.btnDel.PerformClick()
                                          End Sub)
                   ' The delete first asks for confirmation (Yes) and then reports the result
                   ' (OK). Both boxes carry the caption "Delete Parts Code Record".
                   Ui.AnswerBox("Yes")
                   Ui.AnswerBox("OK")
                   Ui.Answer(Of FrmParts)(Sub(f) f.BtnExit.PerformClick())
                   ' Opens the parts screen. All the answers registered above run from here, in
                   ' the order given.
                   m.mnuPartsInventory.PerformClick()
                   Assert.Equal({"Parts Code Validation", "Parts Category Validation", "Parts Code Validation", "Delete Parts Code Record", "Delete Parts Code Record"}, Ui.Seen)
                   ' Looks the part up with an unpadded, quoted key to confirm the delete removed
                   ' the row.
                   Assert.False(SysVar.TPartsTable.Find("PARTNO:'WB-1'", "PARTS_PARTNO", False, False))
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub ImportFromExcelUpdatesAPartOnFileAndAddsANewOne()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Dim cResult As String = ""
                   Ui.Answer(Of PartsImport)(Sub(f)
                                                 ' The spreadsheet is read from the application's
                                                 ' start-up folder.
                                                 f.txtFile.Text = IO.Path.Combine(Application.StartupPath, "Parts.xlsx")
                                                 f.btnImport.PerformClick()
                                             End Sub)
                   ' The import asks for confirmation before it changes anything.
                   Ui.AnswerBox("Yes")
                   Ui.Answer(Of PartsImport)(Sub(f)
                                                 ' The last line of the result list holds the summary
                                                 ' counts.
                                                 cResult = f.lstResult.Items(f.lstResult.Items.Count - 1).ToString
                                                 f.btnExit.PerformClick()
                                             End Sub)
                   m.mnuSystemSPPartsImport.PerformClick()
                   ' BP-100 is the one updated part and WB-1 the one added part.
                   Assert.Equal("1 Parts added, 1 updated, 0 skipped.", cResult)
                   ' Moves to BP-100, so the next two lines read the updated part's description
                   ' and price.
                   Assert.Equal(12L, Qty("BP-100"))
                   Assert.Equal("BRAKE PADS FRONT", DBFOpen.GetStrData(SysVar.TPartsTable, "Descript").Trim)
                   Assert.Equal(92.5, DBFOpen.GetDoubleData(SysVar.TPartsTable, "Price"))
                   ' WB-1 is new. Its quantity and its initial quantity are both 5, and the reads
                   ' below come from its row.
                   Assert.Equal(5L, Qty("WB-1"))
                   Assert.Equal(5L, Qty("WB-1", "InitQty"))
                   Assert.Equal(12.5, DBFOpen.GetDoubleData(SysVar.TPartsTable, "Price"))
                   ' A part added by import is marked active.
                   Assert.True(DBFOpen.GetBooleanData(SysVar.TPartsTable, "Active"))
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub ImportRefusesNoFileAndAFileWithoutPartNo()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   ' The file has a DESCRIPT and a PRICE column but no PARTNO column.
                   Dim cCsv As String = Ui.NewFolder() & "parts.csv"
                   IO.File.WriteAllText(cCsv, "DESCRIPT,PRICE" & vbCrLf & "WIPER BLADE,12.50" & vbCrLf)
                   ' The first import runs with no file named and is refused.
                   Ui.Answer(Of PartsImport)(Sub(f) f.btnImport.PerformClick())
                   Ui.AnswerBox("OK")
                   Ui.Answer(Of PartsImport)(Sub(f)
                                                 ' The second import runs on the CSV without a part
                                                 ' number column and is refused under the same
                                                 ' caption.
                                                 f.txtFile.Text = cCsv
                                                 f.btnImport.PerformClick()
                                             End Sub)
                   Ui.AnswerBox("OK")
                   Ui.Answer(Of PartsImport)(Sub(f) f.btnExit.PerformClick())
                   m.mnuSystemSPPartsImport.PerformClick()
                   Assert.Equal({"Import Parts List from Excel File", "Import Parts List from Excel File"}, Ui.Seen)
                   ' No row from the CSV reached PARTS.
                   Assert.Equal(0L, CLng(EditTable.SqlTable("SELECT COUNT(*) FROM PARTS WHERE DESCRIPT = 'WIPER BLADE'").Rows(0)(0)))
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub PartsCategoryAddsACategory()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Ui.Answer(Of FrmPartCat)(Sub(f) f.btnAdd.PerformClick())
                   ' Saving an empty category is refused. That box is the only one in this test,
                   ' which the Single assertion checks.
                   Ui.Answer(Of EditPartCat)(Sub(f) f.btnSave.PerformClick())
                   Ui.AnswerBox("OK")
                   Ui.Answer(Of EditPartCat)(Sub(f)
                                                 ' Entered in lower case, the code is stored as
                                                 ' LIGHTS.
                                                 f.txtCatCode.Text = "lights"
                                                 f.txtCatDesc.Text = "LIGHTING"
                                                 f.btnSave.PerformClick()
                                             End Sub)
                   Ui.Answer(Of FrmPartCat)(Sub(f) f.BtnExit.PerformClick())
                   m.mnuPartsCategory.PerformClick()
                   Assert.Single(Ui.Seen)
                   ' Looks up the upper-case code that was saved and checks its description.
                   Assert.True(SysVar.TPartCatTable.Find("CATCODE:'LIGHTS'", "PARTCAT_CATCODE", False, False))
                   Assert.Equal("LIGHTING", DBFOpen.GetStrData(SysVar.TPartCatTable, "CatDesc").Trim)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub ReceivingOnAPOAddsStockAndCompletesTheOrder()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   ' Builds open P.O. 7 for vendor FILTERCO straight in the tables. The receipts
                   ' below must find it.
                   SysVar.TPOTable.Insert()
                   SysVar.TPOTable.PutInt64("PONUM", 7)
                   SysVar.TPOTable.PutString("Vendor", "FILTERCO")
                   SysVar.TPOTable.PutBoolean("COMPLETE", False)
                   SysVar.TPOTable.Post()
                   ' Two order lines: 10 of OF-10 and 4 of AF-20, both at 9.00 and not complete.
                   For Each p In {New With {.Id = 1L, .No = "OF-10", .Qty = 10L}, New With {.Id = 2L, .No = "AF-20", .Qty = 4L}}
                       SysVar.TPODetTable.Insert()
                       SysVar.TPODetTable.PutInt64("PODETID", p.Id)
                       SysVar.TPODetTable.PutInt64("PONUM", 7)
                       SysVar.TPODetTable.PutString("Vendor", "FILTERCO")
                       SysVar.TPODetTable.PutString("PartNo", p.No)
                       SysVar.TPODetTable.PutInt64("Qty", p.Qty)
                       SysVar.TPODetTable.PutDouble("Price", 9)
                       SysVar.TPODetTable.PutBoolean("COMPLETE", False)
                       SysVar.TPODetTable.Post()
                   Next
                   ' This local lambda hides the shared Receive within this test. It enters each
                   ' receipt against P.O. 7 on the receiving screen itself rather than through the
                   ' parts screen.
                   Dim Receive = Sub(cPno As String, cQty As String)
                                     Ui.Answer(Of FrmInAdj)(Sub(f)
                                                                f.txtPartNo.Text = cPno
                                                                f.txtPONum.Text = "7"
                                                                f.txtVendor.Text = "FILTERCO"
                                                                f.txtQty.Text = cQty
                                                                f.txtCost.Text = "9.00"
                                                                f.btnSave.PerformClick()
                                                            End Sub)
                                     Ui.AnswerBox("OK")
                                 End Sub
                   ' An unknown part number is refused with "Parts Code Validation" before any
                   ' receipt is made.
                   Ui.Answer(Of FrmInAdj)(Sub(f)
                                              f.txtPartNo.Text = "NOPE"
                                              f.txtQty.Text = "1"
                                              f.btnSave.PerformClick()
                                          End Sub)
                   Ui.AnswerBox("OK")
                   ' Each call receives exactly the quantity ordered on its line, so both lines
                   ' should be closed.
                   Receive("OF-10", "10")
                   Receive("AF-20", "4")
                   Ui.Answer(Of FrmInAdj)(Sub(f) f.BtnExit.PerformClick())
                   ' This menu opens the receiving screen directly, not the parts screen.
                   m.mnuPartsReceiveInAdj.PerformClick()
                   Assert.Equal({"Parts Code Validation", "Receive Parts Inventory", "Receive Parts Inventory"}, Ui.Seen)
                   ' 40 on hand after receiving 10 means OF-10 held 30 before. QtyIn records the
                   ' 10 received.
                   Assert.Equal(40L, Qty("OF-10"))
                   Assert.Equal(10L, Qty("OF-10", "QtyIn"))
                   ' The part's cost is taken from the 9.00 entered on the receipt.
                   Assert.Equal(9.0, DBFOpen.GetDoubleData(SysVar.TPartsTable, "Cost"))
                   ' AF-20 went from 10 to 14 with its 4 received.
                   Assert.Equal(14L, Qty("AF-20"))
                   ' No line of P.O. 7 is left open.
                   Assert.Equal(0L, CLng(EditTable.SqlTable("SELECT COUNT(*) FROM PODET WHERE PONUM = 7 AND NOT COMPLETE").Rows(0)(0)))
                   Assert.True(SysVar.TPOTable.Find("PONUM:7", "PO_PONUM", False, False))
                   ' With all its lines received, the P.O. header is marked complete as well.
                   Assert.True(DBFOpen.GetBooleanData(SysVar.TPOTable, "COMPLETE"))
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub ReturnsTakeStockOutAndCoresNeedOutstandingOnes()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   ' The last column marks the line as a core return. BD-200 has no outstanding
                   ' cores here, so the save is refused with "Core Return Validation".
                   Ui.Answer(Of FrmPartRet)(Sub(f)
                                                f.txtVendor.Text = "PARTSRUS"
                                                f.DbGRet.Rows.Add("BD-200", 1, "", True)
                                                f.btnSave.PerformClick()
                                            End Sub)
                   Ui.AnswerBox("OK")
                   Ui.Answer(Of FrmPartRet)(Sub(f)
                                                ' Clears the refused core line before entering
                                                ' ordinary returns.
                                                f.DbGRet.Rows.Clear()
                                                ' Two returns that are not cores: 2 of BP-100 and 1
                                                ' of BAT-31.
                                                f.DbGRet.Rows.Add("BP-100", 2, "", False)
                                                f.DbGRet.Rows.Add("BAT-31", 1, "", False)
                                                f.btnSave.PerformClick()
                                            End Sub)
                   Ui.AnswerBox("OK")
                   Ui.Answer(Of FrmPartRet)(Sub(f) f.BtnExit.PerformClick())
                   m.mnuPartsReturnsCore.PerformClick()
                   Assert.Equal({"Core Return Validation", "Parts Returns"}, Ui.Seen)
                   ' BP-100 goes from 12 to 10. The 12 it starts with on this data matches the
                   ' receiving and history tests.
                   Assert.Equal(10L, Qty("BP-100"))
                   Assert.Equal(5L, Qty("BAT-31"))
                   ' The refused core return left BD-200's quantity alone.
                   Assert.Equal(4L, Qty("BD-200"))
                   ' The refused save wrote no return. The accepted one is number 1, with its two
                   ' lines.
                   Assert.Equal(2, EditTable.SqlTable("SELECT * FROM PARTRDET WHERE RETNUM = 1").Rows.Count)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub CoresAreAddedAndReturned()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Ui.Answer(Of FrmParts)(Sub(f)
                                              ' BP-100 is refused at the core button with "Part
                                              ' Core Settings validation", the only box shown
                                              ' before the first check.
                                              Pick(f.DbGPart, "BP-100")
                                              f.btnCore.PerformClick()
                                          End Sub)
                   Ui.AnswerBox("OK")
                   Ui.Answer(Of FrmParts)(Sub(f)
                                              Pick(f.DbGPart, "BD-200")
                                              f.btnCore.PerformClick()
                                          End Sub)
                   Ui.Answer(Of CoreAdj)(Sub(f)
                                             f.txtVendor.Text = "PARTSRUS"
                                             ' Two presses add two outstanding cores for BD-200
                                             ' against vendor PARTSRUS.
                                             f.btnAdd.PerformClick()
                                             f.btnAdd.PerformClick()
                                             f.BtnExit.PerformClick()
                                         End Sub)
                   Ui.Answer(Of FrmParts)(Sub(f) f.BtnExit.PerformClick())
                   m.mnuPartsInventory.PerformClick()
                   Assert.Equal({"Part Core Settings validation"}, Ui.Seen)
                   ' Both core records are still open.
                   Assert.Equal(2, EditTable.SqlTable("SELECT * FROM COREADJ WHERE PARTNO = 'BD-200' AND NOT COMPLETE").Rows.Count)
                   Ui.Answer(Of FrmPartRet)(Sub(f)
                                                f.txtVendor.Text = "PARTSRUS"
                                                ' Now that outstanding cores exist, this core return
                                                ' is accepted.
                                                f.DbGRet.Rows.Add("BD-200", 1, "", True)
                                                f.btnSave.PerformClick()
                                            End Sub)
                   Ui.AnswerBox("OK")
                   Ui.Answer(Of FrmPartRet)(Sub(f) f.BtnExit.PerformClick())
                   m.mnuPartsReturnsCore.PerformClick()
                   ' The return closed one of the two core records.
                   Assert.Equal(1, EditTable.SqlTable("SELECT * FROM COREADJ WHERE PARTNO = 'BD-200' AND NOT COMPLETE").Rows.Count)
                   ' A core return does not change the part's quantity on hand.
                   Assert.Equal(4L, Qty("BD-200"))
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub PartListsMarkInActiveAndChangePrices()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   ' Edits the AF-20 row in the DataTable behind the list grid, saves, and closes
                   ' the screen. Both list screens below are driven this way.
                   Dim Edit = Sub(cCol As String, v As Object)
                                  Ui.Answer(Of FrmPartList)(Sub(f)
                                                                Dim t As DataTable = CType(f.DbGParts.DataSource, DataTable)
                                                                ' Select returns the matching rows, and the first
                                                                ' one is changed in place.
                                                                t.Select("PARTNO = 'AF-20'")(0)(cCol) = v
                                                                f.btnSave.PerformClick()
                                                            End Sub)
                                  Ui.AnswerBox("OK")
                                  Ui.Answer(Of FrmPartList)(Sub(f) f.BtnExit.PerformClick())
                              End Sub
                   Edit("ACTIVE", False)
                   ' The in-active list saves the ACTIVE change under "Mark Inventory Items as
                   ' In-Active".
                   m.mnuPartsInventoryInActive.PerformClick()
                   Edit("PRICE", 55.5)
                   ' The price list saves the new price under "Update Inventory Items Selling
                   ' Prices".
                   m.mnuGlobalChangePartPrice.PerformClick()
                   Assert.Equal({"Mark Inventory Items as In-Active", "Update Inventory Items Selling Prices"}, Ui.Seen)
                   ' Called only to move to AF-20 for the two reads below.
                   Qty("AF-20")
                   Assert.False(DBFOpen.GetBooleanData(SysVar.TPartsTable, "Active"))
                   Assert.Equal(55.5, DBFOpen.GetDoubleData(SysVar.TPartsTable, "Price"))
                   ' OF-10 was not edited, so it is still active.
                   Qty("OF-10")
                   Assert.True(DBFOpen.GetBooleanData(SysVar.TPartsTable, "Active"))
                   ' The zeroing menu asks for confirmation first, so this Yes must be registered
                   ' before the click.
                   Ui.AnswerBox("Yes")
                   m.mnuPartsInventoryZero.PerformClick()
                   ' After zeroing, no part has a quantity other than 0.
                   Assert.Equal(0L, CLng(EditTable.SqlTable("SELECT COUNT(*) FROM PARTS WHERE QTY <> 0").Rows(0)(0)))
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    ''' <summary>Types into a cell of the P.O. lines as a user does; the edit ends by moving on.</summary>
    Private Shared Sub TypeIn(ByVal g As DataGridView, ByVal nCol As Integer, ByVal nRow As Integer, ByVal cText As String)
        ' Makes the cell current and starts editing it, which creates the editing control that
        ' receives the text.
        g.CurrentCell = g(nCol, nRow)
        g.BeginEdit(True)
        g.EditingControl.Text = cText
        ' Ending the edit commits the text to the cell. DoEvents then lets any handlers queued by
        ' the change run before the next step.
        g.EndEdit()
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub APurchaseOrderIsEnteredAndPrinted()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Dim cDet As String = ""
                   Ui.Answer(Of FrmPO)(Sub(f)
                                           ' An unknown vendor makes the first save fail with
                                           ' "Vendor Validation".
                                           f.txtVendor.Text = "NOPE"
                                           ' The part look-up, a double-click on the Part Code cell being edited.
                                           f.DbGPODet.CurrentCell = f.DbGPODet(0, 0)
                                           f.DbGPODet.BeginEdit(True)
                                           ' DataGridView raises CellDoubleClick only from its
                                           ' protected OnCellDoubleClick, so reflection invokes
                                           ' it. This opens LookParts, answered below with BP-100
                                           ' for row 0.
                                           GetType(DataGridView).GetMethod("OnCellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.DbGPODet, {New DataGridViewCellEventArgs(0, 0)})
                                           Application.DoEvents()
                                           ' Column 2 is the quantity: 2 of the looked-up part.
                                           TypeIn(f.DbGPODet, 2, 0, "2")
                                           ' ZZ-9 is not on file. Once the vendor is fixed, the
                                           ' save stops on "Parts Code Validation".
                                           f.DbGPODet.Rows.Add("ZZ-9", "", 1, "1.00", "")
                                           f.btnSave.PerformClick()
                                       End Sub)
                   Ui.Answer(Of LookParts)(Sub(l)
                                               l.txtFind.Text = "BP-100"
                                               Ui.Press(l, "Select")
                                           End Sub)
                   Ui.AnswerBox("OK")
                   Ui.Answer(Of FrmPO)(Sub(f)
                                           ' Typed in lower case. The stored P.O. vendor reads
                                           ' PARTSRUS.
                                           f.txtVendor.Text = "partsrus"
                                           f.btnSave.PerformClick()
                                       End Sub)
                   Ui.AnswerBox("OK")
                   Ui.Answer(Of FrmPO)(Sub(f)
                                           ' Drops the ZZ-9 line that was refused and types AF-20,
                                           ' 3 units, in its place.
                                           f.DbGPODet.Rows.RemoveAt(1)
                                           TypeIn(f.DbGPODet, 0, 1, "af-20")
                                           TypeIn(f.DbGPODet, 2, 1, "3")
                                           ' Printing goes through PrPo's preview to PreviewNew,
                                           ' where the rendered document is read.
                                           f.btnPrint.PerformClick()
                                       End Sub)
                   Ui.Answer(Of PrPo)(Sub(f) f.btnPreview.PerformClick())
                   Ui.Answer(Of PreviewNew)(Sub(f)
                                                ' The body's children are held in a non-public Items
                                                ' field, read here by reflection. Child 1 is the
                                                ' lines table and child 2 holds the totals table
                                                ' nested in its cell (0, 1).
                                                Dim kids As IList = GetType(C1.C1Preview.RenderObjectCollection).GetField("Items", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f.C1PInv.Document.Body.Children)
                                                Dim t As C1.C1Preview.RenderTable = kids(1)
                                                Dim tot As C1.C1Preview.RenderTable = CType(kids(2), C1.C1Preview.RenderTable).Cells(0, 1).RenderObject
                                                cDet = t.Cells(1, 2).Text & " " & t.Cells(2, 2).Text & " " & t.Cells(2, 5).Text & " " & tot.Cells(0, 1).Text
                                                f.Close()
                                            End Sub)
                   Ui.Answer(Of PrPo)(Sub(f) f.BtnExit.PerformClick())
                   Ui.Answer(Of FrmPO)(Sub(f) f.BtnExit.PerformClick())
                   m.mnuPartsPO.PerformClick()
                   ' Receives the 2 BP-100 on P.O. 1, the number the saved order got. No cost is
                   ' typed.
                   Ui.Answer(Of FrmInAdj)(Sub(f)
                                              f.txtPartNo.Text = "BP-100"
                                              f.txtVendor.Text = "PARTSRUS"
                                              f.txtPONum.Text = "1"
                                              f.txtQty.Text = "2"
                                              f.btnSave.PerformClick()
                                          End Sub)
                   Ui.AnswerBox("OK")
                   Ui.Answer(Of FrmInAdj)(Sub(f) f.BtnExit.PerformClick())
                   m.mnuPartsReceiveInAdj.PerformClick()
                   Assert.Equal({"Vendor Validation", "Parts Code Validation", "Receive Parts Inventory"}, Ui.Seen)
                   ' The lines print in part code order.
                   Assert.Equal("AF-20 BP-100 $90.00 $156.00", cDet)
                   ' Orders by detail id, so the BP-100 line entered first comes first.
                   Dim t2 As DataTable = EditTable.SqlTable("SELECT P.VENDOR, D.PARTNO, D.QTY, D.TOTAL, D.COMPLETE FROM PO P JOIN PODET D ON D.PONUM = P.PONUM WHERE P.PONUM = 1 ORDER BY D.PODETID")
                   Assert.Equal(2, t2.Rows.Count)
                   Assert.Equal("PARTSRUS", t2.Rows(0)("VENDOR").ToString.Trim)
                   ' The receipt found its P.O. line.
                   Assert.Equal("BP-100 True AF-20 False", String.Join(" ", t2.Rows.Cast(Of DataRow).Select(Function(r) r("PARTNO").ToString.Trim & " " & CStr(r("COMPLETE")))))
                   ' 90.00 for 2 BP-100 is 45.00 each, and 66.00 for 3 AF-20 is 22.00 each.
                   ' Together they make the 156.00 printed total.
                   Assert.Equal(90.0, CDbl(t2.Rows(0)("TOTAL")))
                   Assert.Equal(66.0, CDbl(t2.Rows(1)("TOTAL")))
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub ReceivingRefusesNoQuantityAVendorOrPONotOnFileAndAdjustsWithoutCost()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   ' Three refused receipts for BP-100: no quantity, a vendor not on file, and a
                   ' P.O. not on file for a valid vendor.
                   For Each c In {New With {.Qty = "0", .Vend = "", .PO = ""}, New With {.Qty = "1", .Vend = "NOPE", .PO = ""}, New With {.Qty = "1", .Vend = "PARTSRUS", .PO = "99"}}
                       ' The answers run only after the menu click, after the loop has ended. Each
                       ' lambda uses this per-iteration copy, so each sees its own case.
                       Dim v = c
                       Ui.Answer(Of FrmInAdj)(Sub(f)
                                                  f.txtPartNo.Text = "BP-100"
                                                  f.txtVendor.Text = v.Vend
                                                  f.txtPONum.Text = v.PO
                                                  f.txtQty.Text = v.Qty
                                                  f.btnSave.PerformClick()
                                              End Sub)
                       Ui.AnswerBox("OK")
                   Next
                   ' Part and vendor stay on the form from the last case. Clearing the P.O. and
                   ' picking the second type makes this an ADJUSTMENT.
                   Ui.Answer(Of FrmInAdj)(Sub(f)
                                              f.txtPONum.Text = ""
                                              f.cmbType.SelectedIndex = 1
                                              ' A negative quantity takes stock out: 12 - 2 = 10.
                                              f.txtQty.Text = "-2"
                                              f.txtCost.Text = "1.00"
                                              f.btnSave.PerformClick()
                                          End Sub)
                   Ui.AnswerBox("OK")
                   Ui.Answer(Of FrmInAdj)(Sub(f) f.BtnExit.PerformClick())
                   m.mnuPartsReceiveInAdj.PerformClick()
                   Assert.Equal({"Quantity Validation", "Vendor Validation", "P.O. Validation", "Receive Parts Inventory"}, Ui.Seen)
                   Assert.Equal(10L, Qty("BP-100"))
                   ' An adjustment is not a receipt, so QtyIn stays 0.
                   Assert.Equal(0L, Qty("BP-100", "QtyIn"))
                   ' The part's cost reads 45.00, not the 1.00 typed on the adjustment.
                   Assert.Equal(45.0, DBFOpen.GetDoubleData(SysVar.TPartsTable, "Cost"))
                   ' Single throws unless INADJ holds exactly one row, so none of the three
                   ' refused saves wrote one.
                   Assert.Equal("ADJUSTMENT", EditTable.SqlTable("SELECT TYPE FROM INADJ").Rows.Cast(Of DataRow).Single()(0).ToString.Trim)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub PartHistoriesShowReceiptsAndSales()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   ' Puts a sale of 2 BP-100 on invoice 5 straight into the invoice parts table
                   ' for the sales history to show.
                   SysVar.TInvPartTable.Insert()
                   SysVar.TInvPartTable.PutInt64("DetId", 1)
                   SysVar.TInvPartTable.PutInt64("INVOICE", 5)
                   SysVar.TInvPartTable.PutString("PartNo", "BP-100")
                   SysVar.TInvPartTable.PutDateTime("InvDate", Today)
                   SysVar.TInvPartTable.PutInt64("Qty", 2)
                   SysVar.TInvPartTable.PutDouble("Total", 179.9)
                   SysVar.TInvPartTable.Post()
                   Dim cPurch As String = "", cSale As String = ""
                   ' Uses the shared helper. BP-100 stays the current part on the parts screen,
                   ' and both history menus act on it.
                   Receive("BP-100", "6")
                   Ui.Answer(Of FrmParts)(Sub(f) f.mnuPurchaseHistory.PerformClick())
                   Ui.Answer(Of PartPurchHist)(Sub(f)
                                                   ' One entry per history row, made of its trimmed
                                                   ' TYPE and its QTY. "RECEIVED6" means a single
                                                   ' receipt row.
                                                   cPurch = String.Join(" ", f.DbGHist.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("TYPE").Value.ToString.Trim & r.Cells("QTY").Value.ToString))
                                                   f.BtnExit.PerformClick()
                                               End Sub)
                   Ui.Answer(Of FrmParts)(Sub(f) f.mnuSalesHistory.PerformClick())
                   Ui.Answer(Of PartSaleHist)(Sub(f)
                                                  ' Each sales row is shown as invoice:quantity.
                                                  cSale = String.Join(" ", f.DbGHist.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("INVOICE").Value.ToString & ":" & r.Cells("QTY").Value.ToString))
                                                  f.BtnExit.PerformClick()
                                              End Sub)
                   Ui.Answer(Of FrmParts)(Sub(f) f.BtnExit.PerformClick())
                   m.mnuPartsInventory.PerformClick()
                   ' 12 + 6 received = 18. The sale row written directly did not change the stock.
                   Assert.Equal(18L, Qty("BP-100"))
                   Assert.Equal("RECEIVED6", cPurch)
                   Assert.Equal("5:2", cSale)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub VendorOpenInvoicesPostReceiptsToPayables()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   SysVar.TSysValueTable.First()
                   ' Turns on the system setting that lets receipts be posted to payables.
                   SysVar.TSysValueTable.PutBoolean("PoToPayable", True)
                   SysVar.TSysValueTable.Post()
                   Dim nOpen As Integer = -1
                   ' Both receipts name vendor invoice inv-7. The open invoices screen shows them
                   ' together as one row.
                   Receive("BP-100", "2", "inv-7")
                   Receive("BD-200", "1", "inv-7")
                   Ui.Answer(Of FrmParts)(Sub(f) f.mnuVendorInvoice.PerformClick())
                   Ui.Answer(Of FrmPVOpen)(Sub(f)
                                               ' The number of open invoice rows before posting.
                                               nOpen = f.DbGOpen.Rows.Count
                                               ' An unknown payable code is refused with "Payable
                                               ' Type Validation".
                                               f.txtApCode.Text = "NOPE"
                                               f.btnPost.PerformClick()
                                           End Sub)
                   Ui.AnswerBox("OK")
                   Ui.Answer(Of FrmPVOpen)(Sub(f)
                                               f.txtApCode.Text = "PARTS"
                                               ' 6.00 GST is added to the 120.00 of goods: 2 × 40 +
                                               ' 1 × 40.
                                               f.txtGst.Text = "6.00"
                                               f.btnPost.PerformClick()
                                           End Sub)
                   ' Confirms the post under "Vendor Open Invoices".
                   Ui.AnswerBox("Yes")
                   Ui.Answer(Of FrmPVOpen)(Sub(f)
                                               ' Packs the two counts into one number: 1 open row
                                               ' before and 0 after gives 1 × 10 + 0 = 10.
                                               nOpen = nOpen * 10 + f.DbGOpen.Rows.Count
                                               f.BtnExit.PerformClick()
                                           End Sub)
                   Ui.Answer(Of FrmParts)(Sub(f) f.BtnExit.PerformClick())
                   m.mnuPartsInventory.PerformClick()
                   Assert.Equal({"Receive Parts Inventory", "Receive Parts Inventory", "Payable Type Validation", "Vendor Open Invoices"}, Ui.Seen)
                   Assert.Equal(10, nOpen)
                   Dim t As DataTable = EditTable.SqlTable("SELECT VENDOR, INVOICENUM, AMOUNT, TOTAL, OUTSTAND FROM PAYABLE")
                   Assert.Equal(1, t.Rows.Count)
                   ' One payable for PARTSRUS, with the invoice number stored in upper case.
                   Assert.Equal("PARTSRUS INV-7", t.Rows(0)("VENDOR").ToString.Trim & " " & t.Rows(0)("INVOICENUM").ToString.Trim)
                   Assert.Equal(120.0, CDbl(t.Rows(0)("AMOUNT")))
                   ' Outstanding is the amount plus GST: 120.00 + 6.00 = 126.00.
                   Assert.Equal(126.0, CDbl(t.Rows(0)("OUTSTAND")))
                   ' Every receipt is now flagged as posted to payables.
                   Assert.Equal(0L, CLng(EditTable.SqlTable("SELECT COUNT(*) FROM INADJ WHERE NOT PAYABLEPOSTED").Rows(0)(0)))
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    ''' <summary>A part searched for that the category shown does not hold: the list shows no rows, and no error.</summary>
    <Fact>
    Public Sub ASearchTheCategoryShownDoesNotHoldShowsNoRows()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Dim nRows As Integer = -1
                   Ui.Answer(Of FrmParts)(Sub(f)
                                              ' OF-10 is searched for while the screen shows
                                              ' BRAKES, a category that does not hold it.
                                              f.txtSchCode.Text = "OF-10"
                                              ' Running validation makes the search take effect,
                                              ' as leaving the box would.
                                              f.ValidateChildren()
                                              nRows = f.DbGPart.Rows.Count
                                              f.BtnExit.PerformClick()
                                          End Sub)
                   m.mnuPartsInventory.PerformClick()
                   Assert.Equal(0, nRows)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    ''' <summary>A cross reference added shows the cross part's number, vendor, price, cost, qty and description; Edit Cross Reference Part opens that part.</summary>
    <Fact>
    Public Sub CrossReferencesAreAddedAndRemoved()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Dim nShown As Integer = -1, nLoaded As Integer = -1
                   Dim aShown As New List(Of String), cOpened As String = "", cCross As String = ""
                   Ui.Answer(Of FrmParts)(Sub(f)
                                              ' Opens the cross reference screen for BP-100.
                                              Pick(f.DbGPart, "BP-100")
                                              f.btnCrossRef.PerformClick()
                                          End Sub)
                   Ui.Answer(Of FrmCrossPart)(Sub(f)
                                                  ' Picks BD-200 on this screen's own parts grid and
                                                  ' presses Add twice. One row is loaded on reopening,
                                                  ' so the second Add did not add a duplicate.
                                                  Pick(f.DbGPart, "BD-200")
                                                  f.btnAdd.PerformClick()
                                                  f.btnAdd.PerformClick()
                                                  f.btnSave.PerformClick()
                                              End Sub)
                   ' Saving the list asks "Save Cross Reference List", the only box this test
                   ' answers.
                   Ui.AnswerBox("Yes")
                   Ui.Answer(Of FrmParts)(Sub(f)
                                              ' Columns 0 to 4 and 6 are checked against their
                                              ' captions. Column 5 is left out.
                                              For Each i As Integer In {0, 1, 2, 3, 4, 6}
                                                  aShown.Add(f.DBGCrossPart.Columns(i).Caption & " " & f.DBGCrossPart.Rows(0).Cells(i).FormattedValue.ToString.Trim)
                                              Next
                                              ' Opens BD-200, the cross part, in the part editor.
                                              ' It is saved unchanged.
                                              f.btnEditCrossRef.PerformClick()
                                          End Sub)
                   Ui.Answer(Of PartEdit)(Sub(f)
                                              cOpened = f.txtDescript.Text
                                              f.btnSave.PerformClick()
                                          End Sub)
                   Ui.Answer(Of FrmParts)(Sub(f)
                                              ' After the editor closes, the cross grid is still
                                              ' on BD-200 and holds one row.
                                              cCross = f.DBGCrossPart(f.DBGCrossPart.Bookmark, 0).ToString.Trim
                                              nShown = f.DBGCrossPart.Rows.Count
                                              Pick(f.DbGPart, "BP-100")
                                              f.btnCrossRef.PerformClick()
                                          End Sub)
                   Ui.Answer(Of FrmCrossPart)(Sub(f)
                                                  nLoaded = f.DBGCrossRef.Rows.Count
                                                  ' Removes the one cross reference. This save shows
                                                  ' no box, and CROSSPART is empty afterwards.
                                                  f.btnRemove.PerformClick()
                                                  f.btnSave.PerformClick()
                                              End Sub)
                   Ui.Answer(Of FrmParts)(Sub(f) f.BtnExit.PerformClick())
                   m.mnuPartsInventory.PerformClick()
                   Assert.Equal({"Save Cross Reference List"}, Ui.Seen)
                   Assert.Equal({"Part No BD-200", "Vendor PARTSRUS", "Price 219", "Cost 120", "Qty 4", "Description BRAKE DRUM 16.5 IN"}, aShown)
                   Assert.Equal("BRAKE DRUM 16.5 IN", cOpened)
                   Assert.Equal("BD-200", cCross)
                   Assert.Equal(1, nShown)
                   Assert.Equal(1, nLoaded)
                   Assert.Equal(0, EditTable.SqlTable("SELECT * FROM CROSSPART").Rows.Count)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub ChoosingACategoryListsItsPartsAndTheBlankEntryListsAll()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Dim aRows As New List(Of Integer)
                   Ui.Answer(Of FrmParts)(Sub(f)
                                              ' The category list holds codes padded to width 20,
                                              ' so the exact search uses the padded code.
                                              f.C1CPartCat.SelectedIndex = f.C1CPartCat.FindStringExact(SysFunc.FillInSpace("ELECTRIC", 20))
                                              aRows.Add(f.DbGPart.Rows.Count)
                                              ' Entry 0 is the blank entry, which lists every
                                              ' part: 1 for ELECTRIC, then 5 in all.
                                              f.C1CPartCat.SelectedIndex = 0
                                              aRows.Add(f.DbGPart.Rows.Count)
                                              f.BtnExit.PerformClick()
                                          End Sub)
                   m.mnuPartsInventory.PerformClick()
                   Assert.Equal({1, 5}, aRows)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    ''' <summary>A column widened and saved on Exit comes back on reopening, and stays on a change of category.</summary>
    <Fact>
    Public Sub ASavedGridLayoutComesBackAndStaysOnACategoryChange()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Dim aWidths As New List(Of Integer)
                   Ui.Answer(Of FrmParts)(Sub(f)
                                              ' Widens the first column. On Exit the screen asks
                                              ' whether to save the layout.
                                              f.DbGPart.Splits(0).DisplayColumns(0).Width = 230
                                              f.BtnExit.PerformClick()
                                          End Sub)
                   Ui.AnswerBox("Yes")
                   ' The first opening, which saves the layout. The answer below is for the second
                   ' opening.
                   m.mnuPartsInventory.PerformClick()
                   Ui.Answer(Of FrmParts)(Sub(f)
                                              aWidths.Add(f.DbGPart.Splits(0).DisplayColumns(0).Width)
                                              f.C1CPartCat.SelectedIndex = f.C1CPartCat.FindStringExact(SysFunc.FillInSpace("ELECTRIC", 20))
                                              ' Changing category must not reset the saved width.
                                              aWidths.Add(f.DbGPart.Splits(0).DisplayColumns(0).Width)
                                              f.BtnExit.PerformClick()
                                          End Sub)
                   m.mnuPartsInventory.PerformClick()
                   ' The second Exit changed no layout, so only the first opening asked.
                   Assert.Equal({"Save Changes To Grid Layout"}, Ui.Seen)
                   Assert.Equal({230, 230}, aWidths)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub
End Class
