''' <summary>
''' Parts, purchase orders, receiving, returns, cores and categories, run from the main menu on
''' the sample data as a user would.
''' </summary>
Public Class PartsTests

    Private Shared Function Qty(ByVal cPno As String, Optional ByVal cCol As String = "Qty") As Long
        Assert.True(SysVar.TPartsTable.Find("PARTNO:" & SysFunc.PrepareStr(SysFunc.FillInSpace(cPno, 20)), "PARTS_PARTNO", False, False))
        Return DBFOpen.GetInt64Data(SysVar.TPartsTable, cCol)
    End Function

    Private Shared Sub Pick(ByVal f As FrmParts, ByVal cPno As String)
        For i As Integer = 0 To f.DbGPart.Rows.Count - 1
            If f.DbGPart(i, 0).ToString.Trim = cPno Then f.DbGPart.Row = i : Exit Sub
        Next
        Assert.Fail(cPno & " not on the parts grid")
    End Sub

    <Fact>
    Public Sub PartsInventoryAddsAPartAndDeletesIt()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Ui.Answer(Of FrmParts)(Sub(f) f.btnAdd.PerformClick())
                   Ui.Answer(Of PartEdit)(Sub(f) f.btnSave.PerformClick())
                   Ui.AnswerBox("OK")
                   Ui.Answer(Of PartEdit)(Sub(f)
                                              f.txtPartNo.Text = "wb-1"
                                              f.txtDescript.Text = "WIPER BLADE"
                                              f.txtCatCode.Text = "NOPE"
                                              f.btnSave.PerformClick()
                                          End Sub)
                   Ui.AnswerBox("OK")
                   Ui.Answer(Of PartEdit)(Sub(f)
                                              f.txtCatCode.Text = "ELECTRIC"
                                              f.txtQty.Text = "5"
                                              f.txtPrice.Text = "12.50"
                                              f.btnSave.PerformClick()
                                          End Sub)
                   Ui.Answer(Of FrmParts)(Sub(f)
                                              Assert.Equal("WB-1", f.DbGPart(f.DbGPart.Bookmark, 0).ToString.Trim)
                                              Assert.Equal(5L, Qty("WB-1"))
                                              f.btnAdd.PerformClick()
                                          End Sub)
                   Ui.Answer(Of PartEdit)(Sub(f)
                                              f.txtPartNo.Text = "BP-100"
                                              f.btnSave.PerformClick()
                                          End Sub)
                   Ui.AnswerBox("OK")
                   Ui.Answer(Of PartEdit)(Sub(f) f.btnCancel.PerformClick())
                   Ui.Answer(Of FrmParts)(Sub(f)
                                              Pick(f, "WB-1")
                                              f.btnDel.PerformClick()
                                          End Sub)
                   Ui.AnswerBox("Yes")
                   Ui.AnswerBox("OK")
                   Ui.Answer(Of FrmParts)(Sub(f) f.BtnExit.PerformClick())
                   m.mnuPartsInventory.PerformClick()
                   Assert.Equal({"Parts Code Validation", "Parts Category Validation", "Parts Code Validation", "Delete Parts Code Record", "Delete Parts Code Record"}, Ui.Seen)
                   Assert.False(SysVar.TPartsTable.Find("PARTNO:'WB-1'", "PARTS_PARTNO", False, False))
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub PartsCategoryAddsACategory()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Ui.Answer(Of FrmPartCat)(Sub(f) f.btnAdd.PerformClick())
                   Ui.Answer(Of EditPartCat)(Sub(f) f.btnSave.PerformClick())
                   Ui.AnswerBox("OK")
                   Ui.Answer(Of EditPartCat)(Sub(f)
                                                 f.txtCatCode.Text = "lights"
                                                 f.txtCatDesc.Text = "LIGHTING"
                                                 f.btnSave.PerformClick()
                                             End Sub)
                   Ui.Answer(Of FrmPartCat)(Sub(f) f.BtnExit.PerformClick())
                   m.mnuPartsCategory.PerformClick()
                   Assert.Single(Ui.Seen)
                   Assert.True(SysVar.TPartCatTable.Find("CATCODE:'LIGHTS'", "PARTCAT_CATCODE", False, False))
                   Assert.Equal("LIGHTING", DBFOpen.GetStrData(SysVar.TPartCatTable, "CatDesc").Trim)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub ReceivingOnAPOAddsStockAndCompletesTheOrder()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   SysVar.TPOTable.Insert()
                   SysVar.TPOTable.PutInt64("PONUM", 7)
                   SysVar.TPOTable.PutString("Vendor", "FILTERCO")
                   SysVar.TPOTable.PutBoolean("COMPLETE", False)
                   SysVar.TPOTable.Post()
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
                   Ui.Answer(Of FrmInAdj)(Sub(f)
                                              f.txtPartNo.Text = "NOPE"
                                              f.txtQty.Text = "1"
                                              f.btnSave.PerformClick()
                                          End Sub)
                   Ui.AnswerBox("OK")
                   Receive("OF-10", "10")
                   Receive("AF-20", "4")
                   Ui.Answer(Of FrmInAdj)(Sub(f) f.BtnExit.PerformClick())
                   m.mnuPartsReceiveInAdj.PerformClick()
                   Assert.Equal({"Parts Code Validation", "Receive Parts Inventory", "Receive Parts Inventory"}, Ui.Seen)
                   Assert.Equal(40L, Qty("OF-10"))
                   Assert.Equal(10L, Qty("OF-10", "QtyIn"))
                   Assert.Equal(9.0, DBFOpen.GetDoubleData(SysVar.TPartsTable, "Cost"))
                   Assert.Equal(14L, Qty("AF-20"))
                   Assert.Equal(0L, CLng(EditTable.SqlTable("SELECT COUNT(*) FROM PODET WHERE PONUM = 7 AND NOT COMPLETE").Rows(0)(0)))
                   Assert.True(SysVar.TPOTable.Find("PONUM:7", "PO_PONUM", False, False))
                   Assert.True(DBFOpen.GetBooleanData(SysVar.TPOTable, "COMPLETE"))
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub ReturnsTakeStockOutAndCoresNeedOutstandingOnes()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Ui.Answer(Of FrmPartRet)(Sub(f)
                                                f.txtVendor.Text = "PARTSRUS"
                                                f.DbGRet.Rows.Add("BD-200", 1, "", True)
                                                f.btnSave.PerformClick()
                                            End Sub)
                   Ui.AnswerBox("OK")
                   Ui.Answer(Of FrmPartRet)(Sub(f)
                                                f.DbGRet.Rows.Clear()
                                                f.DbGRet.Rows.Add("BP-100", 2, "", False)
                                                f.DbGRet.Rows.Add("BAT-31", 1, "", False)
                                                f.btnSave.PerformClick()
                                            End Sub)
                   Ui.AnswerBox("OK")
                   Ui.Answer(Of FrmPartRet)(Sub(f) f.BtnExit.PerformClick())
                   m.mnuPartsReturnsCore.PerformClick()
                   Assert.Equal({"Core Return Validation", "Parts Returns"}, Ui.Seen)
                   Assert.Equal(10L, Qty("BP-100"))
                   Assert.Equal(5L, Qty("BAT-31"))
                   Assert.Equal(4L, Qty("BD-200"))
                   Assert.Equal(2, EditTable.SqlTable("SELECT * FROM PARTRDET WHERE RETNUM = 1").Rows.Count)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub CoresAreAddedAndReturned()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Ui.Answer(Of FrmParts)(Sub(f)
                                              Pick(f, "BP-100")
                                              f.btnCore.PerformClick()
                                          End Sub)
                   Ui.AnswerBox("OK")
                   Ui.Answer(Of FrmParts)(Sub(f)
                                              Pick(f, "BD-200")
                                              f.btnCore.PerformClick()
                                          End Sub)
                   Ui.Answer(Of CoreAdj)(Sub(f)
                                             f.txtVendor.Text = "PARTSRUS"
                                             f.btnAdd.PerformClick()
                                             f.btnAdd.PerformClick()
                                             f.BtnExit.PerformClick()
                                         End Sub)
                   Ui.Answer(Of FrmParts)(Sub(f) f.BtnExit.PerformClick())
                   m.mnuPartsInventory.PerformClick()
                   Assert.Equal({"Part Core Settings validation"}, Ui.Seen)
                   Assert.Equal(2, EditTable.SqlTable("SELECT * FROM COREADJ WHERE PARTNO = 'BD-200' AND NOT COMPLETE").Rows.Count)
                   Ui.Answer(Of FrmPartRet)(Sub(f)
                                                f.txtVendor.Text = "PARTSRUS"
                                                f.DbGRet.Rows.Add("BD-200", 1, "", True)
                                                f.btnSave.PerformClick()
                                            End Sub)
                   Ui.AnswerBox("OK")
                   Ui.Answer(Of FrmPartRet)(Sub(f) f.BtnExit.PerformClick())
                   m.mnuPartsReturnsCore.PerformClick()
                   Assert.Equal(1, EditTable.SqlTable("SELECT * FROM COREADJ WHERE PARTNO = 'BD-200' AND NOT COMPLETE").Rows.Count)
                   Assert.Equal(4L, Qty("BD-200"))
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub PartListsMarkInActiveAndChangePrices()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Dim Edit = Sub(cCol As String, v As Object)
                                  Ui.Answer(Of FrmPartList)(Sub(f)
                                                                Dim t As DataTable = CType(f.DbGParts.DataSource, DataTable)
                                                                t.Select("PARTNO = 'AF-20'")(0)(cCol) = v
                                                                f.btnSave.PerformClick()
                                                            End Sub)
                                  Ui.AnswerBox("OK")
                                  Ui.Answer(Of FrmPartList)(Sub(f) f.BtnExit.PerformClick())
                              End Sub
                   Edit("ACTIVE", False)
                   m.mnuPartsInventoryInActive.PerformClick()
                   Edit("PRICE", 55.5)
                   m.mnuGlobalChangePartPrice.PerformClick()
                   Assert.Equal({"Mark Inventory Items as In-Active", "Update Inventory Items Selling Prices"}, Ui.Seen)
                   Qty("AF-20")
                   Assert.False(DBFOpen.GetBooleanData(SysVar.TPartsTable, "Active"))
                   Assert.Equal(55.5, DBFOpen.GetDoubleData(SysVar.TPartsTable, "Price"))
                   Qty("OF-10")
                   Assert.True(DBFOpen.GetBooleanData(SysVar.TPartsTable, "Active"))
                   Ui.AnswerBox("Yes")
                   m.mnuPartsInventoryZero.PerformClick()
                   Assert.Equal(0L, CLng(EditTable.SqlTable("SELECT COUNT(*) FROM PARTS WHERE QTY <> 0").Rows(0)(0)))
                   Ui.ExitProgram(m)
               End Sub)
    End Sub
End Class
