Imports VistaDB.DDA

''' <summary>
''' The shared rules of SysFunc the screens rest on, each checked the way its callers use it.
''' </summary>
Public Class SysFuncTests

    ''' <summary>
    ''' Returns the first column of each result row as a trimmed string, since stored keys come back
    ''' padded to their width.
    ''' </summary>
    Private Shared Function Sql(ByVal cSql As String) As List(Of String)
        Return EditTable.SqlTable(cSql).Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString.Trim).ToList()
    End Function

    ''' <summary>
    ''' Inserts one row from name and value pairs: field name first, then its value, and the row is
    ''' posted before the table is closed.
    ''' </summary>
    Private Shared Sub AddRow(ByVal cTable As String, ByVal ParamArray aVal() As Object)
        Dim t As IVistaDBTable = DBFOpen.OpenOneFile(cTable)
        t.Insert()
        ' Step 2 walks the pairs; with an odd count the last value has no partner and is skipped.
        For i As Integer = 0 To aVal.Length - 2 Step 2
            ' Select Case True takes the first type that matches; an Integer matches none of them
            ' and is stored as a string, so callers pass Long, Double or Date.
            Select Case True
                Case TypeOf aVal(i + 1) Is Date : t.PutDateTime(aVal(i).ToString, CDate(aVal(i + 1)))
                Case TypeOf aVal(i + 1) Is Double : t.PutDouble(aVal(i).ToString, CDbl(aVal(i + 1)))
                Case TypeOf aVal(i + 1) Is Long : t.PutInt64(aVal(i).ToString, CLng(aVal(i + 1)))
                Case Else : t.PutString(aVal(i).ToString, aVal(i + 1).ToString)
            End Select
        Next
        t.Post()
        t.Close()
    End Sub

    <Fact>
    Public Sub KeysArePaddedAndQuotedForFindAndSql()
        Ui.Run(Sub()
                   Ui.OpenData("SAMPLE.VDB5")
                   ' PrepareStr doubles the apostrophe and wraps the value in single quotes;
                   ' FillInSpace uppercases and pads on the right to the width, so "abc" at 5
                   ' becomes "ABC  ".
                   Assert.Equal("'O''Brien'", SysFunc.PrepareStr("O'Brien"))
                   Assert.Equal("ABC  ", SysFunc.FillInSpace("abc", 5))
                   AddRow("CUSTOMER", "Cust_Id", "O'BRIEN", "Company", "O'BRIEN TOWING")
                   ' The row is stored under the uppercase key and looked up in lowercase, and the
                   ' name must still come back.
                   Assert.Equal("O'BRIEN TOWING", SysFunc.GetCustomerName("o'brien"))
                   ' The same key through SQL: uppercased, padded to 20, then quoted with its
                   ' apostrophe doubled, it must match the stored Cust_Id.
                   Assert.Equal({"O'BRIEN TOWING"}, Sql("SELECT COMPANY FROM CUSTOMER WHERE CUST_ID = " & SysFunc.PrepareStr(SysFunc.FillInSpace("o'brien", 20))))
                   Ui.CloseData()
               End Sub)
    End Sub

    <Fact>
    Public Sub ADayRunsFromItsFirstToItsLastSecond()
        Ui.Run(Sub()
                   Ui.OpenData()
                   Dim d As Date = #3/5/2024 4:30:00 PM#
                   ' Both ends of the day come from one date and time: 4:30 PM gives midnight as
                   ' the start and 23:59:59 as the end.
                   Assert.Equal("2024-03-05 00:00:00", SysFunc.RetDBDateFormat(d))
                   Assert.Equal("2024-03-05 23:59:59", SysFunc.RetDBDateFormatTime(d))
                   Dim n As Long = 1
                   ' Invoices 1 to 4 sit one second before the day, at its start, inside it and
                   ' one second after it, so only 2 and 3 fall in the range.
                   For Each dInv As Date In {#3/4/2024 11:59:59 PM#, #3/5/2024#, d, #3/6/2024#}
                       AddRow("INVOICE", "Invoice", n, "InvDate", dInv)
                       n += 1
                   Next
                   Assert.Equal({"2", "3"}, Sql("SELECT INVOICE FROM INVOICE WHERE (INVDATE >= '" & SysFunc.RetDBDateFormat(d) & "' AND INVDATE <= '" & SysFunc.RetDBDateFormatTime(d) & "') ORDER BY INVOICE"))
                   Ui.CloseData()
               End Sub)
    End Sub

    <Fact>
    Public Sub PhonesAndAddressesArePrintedReadable()
        ' Stored values come back padded to their width (GetStrData gives " " for a null).
        Assert.Equal("(306) 555-1234", SysFunc.ReturnPhoneFormat("3065551234    "))
        ' Seven digits give no bracketed area code; a single space, the null form, gives an empty
        ' string.
        Assert.Equal("555-1234", SysFunc.ReturnPhoneFormat("5551234"))
        Assert.Equal("", SysFunc.ReturnPhoneFormat(" "))
        ' Padding is dropped from each part, which are joined as city, comma, province, two
        ' spaces, postal code.
        Assert.Equal("Regina, SK  S4P 1A1", SysFunc.CityProv("Regina                   ", "SK", "S4P 1A1    "))
        ' A blank address gives one character at most, so the printouts drop the line.
        Assert.True(SysFunc.CityProv(" ", " ", " ").Trim.Length <= 1)
    End Sub

    <Fact>
    Public Sub TaxRateEnteredOnItsScreenChangesOnItsDate()
        Ui.Run(Sub()
                   Ui.OpenData()
                   Dim f As New TaxDefault
                   Ui.Answer(Of TaxDefault)(Sub(t)
                                                ' Rates are entered as whole percents and come back
                                                ' as fractions, 5 becoming 0.05.
                                                t.C1NGstRate.Text = "5"
                                                t.C1NOldGstRate.Text = "7"
                                                t.C1DGstDate.Value = #7/1/2024#
                                                t.btnSave.PerformClick()
                                            End Sub)
                   f.ShowDialog()
                   ' A form shown with ShowDialog is not disposed when it closes, so it is
                   ' disposed here.
                   f.Dispose()
                   ' The old rate holds up to the day before the change date and the new one from
                   ' that day on; 6 is the number of decimal places compared.
                   Assert.Equal(0.07, SysFunc.GetGSTPercent(#6/30/2024#), 6)
                   Assert.Equal(0.05, SysFunc.GetGSTPercent(#7/1/2024#), 6)
                   Ui.CloseData()
               End Sub)
    End Sub

    <Fact>
    Public Sub ShopSuppliesOfAWorkOrderStopAtTheMaximum()
        Ui.Run(Sub()
                   Ui.OpenData()
                   SysVar.TSysValueTable.First()
                   ' The system values row is the first row of its table; it is locked before the
                   ' puts and unlocked by its row id after Post.
                   DBFOpen.LockRecord(SysVar.TSysValueTable, "")
                   SysVar.TSysValueTable.PutDouble("SupRate", 5)
                   SysVar.TSysValueTable.PutDouble("MaxSupDoll", 25)
                   SysVar.TSysValueTable.Post()
                   SysVar.TSysValueTable.Unlock(SysVar.TSysValueTable.CurrentRow.RowId)
                   Dim aSup As New List(Of Double)
                   For Each nLab As Double In {400.0, 600.0}
                       Dim nOrd As Long = SysFunc.ReturnWOrderNum()
                       AddRow("WORDER", "OrderNum", nOrd, "OrdDate", Today, "Labour", nLab)
                       ' As the work order screen does when Shop Supplies is ticked.
                       Assert.True(SysVar.TWOrderTable.Find("ORDERNUM:" & nOrd, "WORDER_ORDERNUM", False, False))
                       DBFOpen.LockRecord(SysVar.TWOrderTable, "Work Order Header Record")
                       SysFunc.CalcSuppliesWO(nOrd, True, False)
                       SysVar.TWOrderTable.Post()
                       SysVar.TWOrderTable.Unlock(SysVar.TWOrderTable.CurrentRow.RowId)
                       ' Supplies and Total are read back after Post, in pairs per order: Total is
                       ' labour plus supplies plus GST on the supplies, so 400 + 20 + 1 = 421 and
                       ' 600 + 25 + 1.25 = 626.25.
                       aSup.Add(DBFOpen.GetDoubleData(SysVar.TWOrderTable, "Supplies"))
                       aSup.Add(DBFOpen.GetDoubleData(SysVar.TWOrderTable, "Total"))
                   Next
                   ' 5% of 400 is 20; 5% of 600 is 30, held to 25; GST 5% on the supplies.
                   Assert.Equal({20.0, 421.0, 25.0, 626.25}, aSup)
                   Ui.CloseData()
               End Sub)
    End Sub

    <Fact>
    Public Sub ChequeAmountsAreWrittenInWords()
        ' Cents are written as two digits over 100, 07 for seven; an empty thousands group is
        ' skipped, and an amount under one dollar starts with Zero.
        Assert.Equal("One Thousand Two Hundred Thirty Four and 56/100", SysFunc.Write_Num(1234.56))
        Assert.Equal("Two Million Fifteen and 07/100", SysFunc.Write_Num(2000015.07))
        Assert.Equal("Zero and 99/100", SysFunc.Write_Num(0.99))
    End Sub

    <Fact>
    Public Sub ScreensOpenOnlyForTheRightsHeld()
        Ui.Run(Sub()
                   ' Rights are read by position: 1 holds W, 2 holds V, 3 holds N, and the other
                   ' ten hold W.
                   SysVar.iUserRight = "WVN" & StrDup(10, "W")
                   Ui.AnswerBox("OK")
                   Ui.AnswerBox("OK")
                   Ui.AnswerBox("OK")
                   ' The expected results read the second argument as the letters that grant
                   ' access: V at position 2 passes with "WV" but not with "W", and N at position
                   ' 3 passes with neither.
                   Assert.Equal({True, True, False, False, False},
                                {SysFunc.ScrAccess(1, "W"), SysFunc.ScrAccess(2, "WV"), SysFunc.ScrAccess(2, "W"), SysFunc.ScrAccess(3, "WV"), SysFunc.ScrAccess(3, "W")})
                   Assert.Equal(3, Ui.Seen.Count)
                   ' SysVar is shared by all tests, so the full set of rights is put back for the
                   ' tests that run after this one.
                   SysVar.iUserRight = StrDup(13, "W")
               End Sub)
    End Sub

    <Fact>
    Public Sub SequenceNumbersGrowAndLastAcrossAReopen()
        Ui.Run(Sub()
                   Ui.OpenData()
                   Dim aSeq As New List(Of Tuple(Of Func(Of Long), String, String)) From {
                       Tuple.Create(Of Func(Of Long), String, String)(AddressOf SysFunc.ReturnNextInvNo, "INVOICE", "Invoice"),
                       Tuple.Create(Of Func(Of Long), String, String)(AddressOf SysFunc.ReturnNextTransNo, "CASH", "TransNo"),
                       Tuple.Create(Of Func(Of Long), String, String)(AddressOf SysFunc.ReturnNextDepId, "DEPOSIT", "DepId"),
                       Tuple.Create(Of Func(Of Long), String, String)(AddressOf SysFunc.ReturnNextCrossId, "CROSSPART", "CrossId"),
                       Tuple.Create(Of Func(Of Long), String, String)(AddressOf SysFunc.ReturnNextSublet, "SUBLET", "SubLetNo"),
                       Tuple.Create(Of Func(Of Long), String, String)(AddressOf SysFunc.ReturnInvPartId, "WOPART", "DetId"),
                       Tuple.Create(Of Func(Of Long), String, String)(AddressOf SysFunc.ReturnInvLabId, "INVLAB", "DetId"),
                       Tuple.Create(Of Func(Of Long), String, String)(AddressOf SysFunc.ReturnCollNum, "COLLET", "CollNum"),
                       Tuple.Create(Of Func(Of Long), String, String)(AddressOf SysFunc.ReturnCustMsgId, "CUSTMSG", "CustMsgId"),
                       Tuple.Create(Of Func(Of Long), String, String)(AddressOf SysFunc.ReturnPayTransId, "PAYCASH", "PayTrans"),
                       Tuple.Create(Of Func(Of Long), String, String)(AddressOf SysFunc.ReturnNextOFFNum, "OFFSET", "OffNum"),
                       Tuple.Create(Of Func(Of Long), String, String)(AddressOf SysFunc.ReturnNextTruckId, "TRUCK", "TruckId"),
                       Tuple.Create(Of Func(Of Long), String, String)(AddressOf SysFunc.ReturnCashCustId, "CASHCUST", "CompId"),
                       Tuple.Create(Of Func(Of Long), String, String)(AddressOf SysFunc.ReturnWOrderNum, "WORDER", "OrderNum")}
                   Dim aLast As New List(Of Long)
                   For Each s In aSeq
                       ' Item1() reads the Func from the tuple and the second pair of parentheses
                       ' calls it.
                       Dim n As Long = s.Item1()()
                       AddRow(s.Item2, s.Item3, n)
                       Dim nNext As Long = s.Item1()()
                       ' The number must grow once a row holds it, so a generator never hands out
                       ' a number that is already stored.
                       Assert.True(nNext > n, s.Item2)
                       aLast.Add(nNext)
                   Next
                   ' All files are closed and reopened, and each generator must then give at least
                   ' the last number it gave before, so no number is handed out again after a
                   ' reopen.
                   DBFOpen.CloseAllFiles()
                   Assert.True(DBFOpen.OpenAllDbf())
                   For i As Integer = 0 To aSeq.Count - 1
                       Assert.True(aSeq(i).Item1()() >= aLast(i), aSeq(i).Item2)
                   Next
                   Ui.CloseData()
               End Sub)
    End Sub
End Class
