''' <summary>
''' The data files through the program's own code: DBFOpen opens and closes each file made by the
''' build, and a table screen finds, adds, changes and deletes its rows.
''' </summary>
Public Class DataTests

    <Fact>
    Public Sub EachDataFileOpensAndClosesAgain()
        Ui.Run(Sub()
                   ' Each file is opened and closed in turn, and every assert carries the file
                   ' name as its message, so a failure names the file it came from.
                   For Each cFile As String In {"Repair.VDB5", "BLANK.VDB5", "SAMPLE.VDB5"}
                       Ui.OpenData(cFile)
                       Assert.True(SysVar.iFileOpen, cFile)
                       ' The login id is padded to 10 characters with FillInSpace before
                       ' PrepareStr builds the key. The Find must hit on every file, the BLANK one
                       ' included.
                       Assert.True(SysVar.TPassWdTable.Find("LOGINID:" & SysFunc.PrepareStr(SysFunc.FillInSpace("ADMINSYS", 10)), "LOGINID", False, False), cFile)
                       ' Both lookup tables must hold at least one row in each file. An empty
                       ' table in any of the three files fails the test.
                       Assert.True(SysVar.TTrMakeTable.RowCount > 0 And SysVar.TCellProvTable.RowCount > 0, cFile)
                       Ui.CloseData()
                       Assert.False(SysVar.iFileOpen, cFile)
                       ' Nothing of the program holds the file any more: it opens exclusively.
                       Dim oConn As New VistaDB.Provider.VistaDBConnection(DBFOpen.ConStr("E"))
                       ' The exclusive connection string can open the file only after CloseData
                       ' has let go of it. A handle still held by the program would make this Open
                       ' fail.
                       oConn.Open()
                       oConn.Close()
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub PaymentTypesAreAddedChangedAndDeletedOnTheirScreen()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   ' The key is padded to 20 characters, the width used for PAYTYPE. It is written
                   ' in upper case, while the screen below is given "gift card".
                   Dim cKey As String = "PAYTYPE:" & SysFunc.PrepareStr(SysFunc.FillInSpace("GIFT CARD", 20))
                   Dim aSeen As New List(Of String)
                   ' An empty code leaves the code field as it is. The edit step then changes only
                   ' the REQNUMBER box before saving.
                   Dim fill = Sub(e As EditPayType, cCode As String, lReq As Boolean)
                                  If cCode <> "" Then e.Controls.Find("ctlPAYTYPE", True)(0).Text = cCode
                                  CType(e.Controls.Find("ctlREQNUMBER", True)(0), CheckBox).Checked = lReq
                                  e.btnSave.PerformClick()
                              End Sub
                   ' Gives "REQ=" and the flag when the row is found, and "none" when it is not.
                   ' aSeen thus records the row and its flag after each of add, edit and delete.
                   Dim state = Function() If(SysVar.TPayTypeTable.Find(cKey, "PAYTYPE_PAYTYPE", False, False), "REQ=" & DBFOpen.GetBooleanData(SysVar.TPayTypeTable, "REQNUMBER"), "none")
                   Ui.Answer(Of FrmPayType)(Sub(f)
                                                ' The code is typed in lower case, yet the first
                                                ' entry expected is "REQ=True GIFT CARD". That entry
                                                ' comes from the upper-case key and the grid's first
                                                ' column, so the saved code is upper case.
                                                Ui.Answer(Of EditPayType)(Sub(e) fill(e, "gift card", True))
                                                f.btnAdd.PerformClick()
                                                aSeen.Add(state() & " " & f.DbGPType.Columns(0).Text.Trim)
                                                Ui.Answer(Of EditPayType)(Sub(e) fill(e, "", False))
                                                f.btnEdit.PerformClick()
                                                aSeen.Add(state())
                                                ' Two boxes are answered for the delete: Yes to the
                                                ' question, then OK.
                                                Ui.AnswerBox("Yes")
                                                Ui.AnswerBox("OK")
                                                f.btnDel.PerformClick()
                                                ' After the delete the grid is expected to hold 5
                                                ' rows. The row is gone from the table as well, so
                                                ' the result reads "none 5".
                                                aSeen.Add(state() & " " & f.DbGPType.Splits(0).Rows.Count)
                                                f.BtnExit.PerformClick()
                                            End Sub)
                   m.mnuTablesPaymentType.PerformClick()
                   Assert.Equal({"REQ=True GIFT CARD", "REQ=False", "none 5"}, aSeen)
                   ' VISA is still on file, so only the type added here was deleted.
                   Assert.True(SysVar.TPayTypeTable.Find("PAYTYPE:" & SysFunc.PrepareStr(SysFunc.FillInSpace("VISA", 20)), "PAYTYPE_PAYTYPE", False, False))
                   Ui.ExitProgram(m)
               End Sub)
    End Sub
End Class
