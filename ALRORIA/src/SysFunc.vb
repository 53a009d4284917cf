Imports VistaDB.DDA

''' <summary>
''' Shared helpers called from every form: key and SQL text, dates, addresses, the user's folder,
''' access rights, tax and shop-supply settings from the first SYSVALUE row, the next numbers of
''' the tables and a few lookups. Members are called with and without the SysFunc prefix.
''' </summary>
Module SysFunc

#Region "Text, keys and dates"
    ''' <summary>
    ''' Quotes a value for a Find key or an SQL literal: O'Brien gives 'O''Brien'.
    ''' </summary>
    Public Function PrepareStr(cValue As String) As String
        Return "'" & Convert.ToString(cValue).Replace("'", "''") & "'"
    End Function

    ''' <summary>
    ''' Pads a code to its fixed key width in upper case ("abc", 5 gives "ABC  "). Longer text is
    ''' left at its length.
    ''' </summary>
    Public Function FillInSpace(cValue As String, nLen As Integer) As String
        Return Convert.ToString(cValue).ToUpper.PadRight(nLen)
    End Function

    ''' <summary>
    ''' Same padding with the text kept as typed, for free text keys (inspection details).
    ''' </summary>
    Public Function FillInSpaceAsIs(cValue As String, nLen As Integer) As String
        Return Convert.ToString(cValue).PadRight(nLen)
    End Function

    ''' <summary>
    ''' Start of the day as stored date text, for a lower bound: 2024-03-05 00:00:00.
    ''' </summary>
    Public Function RetDBDateFormat(dDate As Date) As String
        Return dDate.Date.ToString("yyyy-MM-dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' End of the day as stored date text, so an upper bound takes the whole day: 2024-03-05 23:59:59.
    ''' </summary>
    Public Function RetDBDateFormatTime(dDate As Date) As String
        Return dDate.Date.AddDays(1).AddSeconds(-1).ToString("yyyy-MM-dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Stored phone digits shown as (306) 555-1234; seven digits as 555-1234; anything else trimmed
    ''' as it is.
    ''' </summary>
    Public Function ReturnPhoneFormat(cPhone As String) As String
        Dim cNum As String = Convert.ToString(cPhone).Trim
        If cNum.Length = 10 And IsNumeric(cNum) Then Return "(" & cNum.Substring(0, 3) & ") " & cNum.Substring(3, 3) & "-" & cNum.Substring(6)
        If cNum.Length = 7 And IsNumeric(cNum) Then Return cNum.Substring(0, 3) & "-" & cNum.Substring(3)
        Return cNum
    End Function

    ''' <summary>
    ''' One address line "City, Prov  Postal". All blank gives "," so callers drop lines of one
    ''' character or less.
    ''' </summary>
    Public Function CityProv(cCity As String, cProv As String, cPostal As String) As String
        Return (Convert.ToString(cCity).Trim & ", " & Convert.ToString(cProv).Trim & "  " & Convert.ToString(cPostal).Trim).Trim
    End Function

    ''' <summary>
    ''' Normalises a number given as text (often from Str) to two decimals, so amounts compare to
    ''' the cent: " 12.5" gives "12.50".
    ''' </summary>
    Public Function CheckCents(cAmt As String) As String
        Return Format(Math.Round(Val(cAmt), 2), "0.00")
    End Function

    ''' <summary>
    ''' A cheque amount in words: 1234.56 gives "One Thousand Two Hundred Thirty Four and 56/100".
    ''' </summary>
    Public Function Write_Num(nAmount As Double) As String
        Dim nCents As Long = CLng(Math.Round(Math.Abs(nAmount) * 100))
        Dim nDoll As Long = nCents \ 100
        Dim cWords As String = ""
        Dim cScale() As String = {"", " Thousand", " Million", " Billion"}
        Dim i As Integer = 0
        If nDoll = 0 Then cWords = "Zero"
        Do While nDoll > 0
            If nDoll Mod 1000 > 0 Then cWords = (Hundreds(CInt(nDoll Mod 1000)) & cScale(i) & " " & cWords).Trim
            nDoll \= 1000
            i += 1
        Loop
        Return cWords & " and " & (nCents Mod 100).ToString("00") & "/100"
    End Function

    Private Function Hundreds(n As Integer) As String
        Dim cOnes() As String = {"", "One", "Two", "Three", "Four", "Five", "Six", "Seven", "Eight", "Nine", "Ten",
            "Eleven", "Twelve", "Thirteen", "Fourteen", "Fifteen", "Sixteen", "Seventeen", "Eighteen", "Nineteen"}
        Dim cTens() As String = {"", "", "Twenty", "Thirty", "Forty", "Fifty", "Sixty", "Seventy", "Eighty", "Ninety"}
        Dim cRet As String = ""
        If n >= 100 Then cRet = cOnes(n \ 100) & " Hundred "
        n = n Mod 100
        If n >= 20 Then
            cRet &= cTens(n \ 10) & " " & cOnes(n Mod 10)
        Else
            cRet &= cOnes(n)
        End If
        Return cRet.Trim
    End Function

    ''' <summary>
    ''' Number of printed lines the text wraps to in the given width (points) and font; at least 1.
    ''' </summary>
    Public Function GetNumberofLines(cText As String, oFont As Font, nWidth As Integer) As Integer
        If Convert.ToString(cText).Length = 0 Or oFont Is Nothing Then Return 1
        Using bmp As New Bitmap(1, 1), g As Graphics = Graphics.FromImage(bmp)
            g.PageUnit = GraphicsUnit.Point
            Dim oSize As SizeF = g.MeasureString(cText, oFont, nWidth)
            Return Math.Max(1, CInt(Math.Round(oSize.Height / oFont.GetHeight(g))))
        End Using
    End Function
#End Region

#Region "User, licence and access"
    ''' <summary>
    ''' The user's own data folder (logo, grid layouts, PATH.TXT, licence file), created when
    ''' absent. Ends in the path separator, as callers append file names.
    ''' </summary>
    Public Function ReturnUserDataPath() As String
        Dim cPath As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "ALRORIA")
        If Not IO.Directory.Exists(cPath) Then IO.Directory.CreateDirectory(cPath)
        Return cPath & IO.Path.DirectorySeparatorChar
    End Function

    ''' <summary>
    ''' No licence key scheme exists, so every key is refused and the program runs unlicensed.
    ''' </summary>
    Public Function GetLicenseNumber(cKey As String) As Boolean
        Return False
    End Function

    ''' <summary>
    ''' True when letter nRight of the user's rights (W change, V view and print, N none) is one of
    ''' the letters of cMode ("W" or "WV"); else tells the user why and returns False.
    ''' </summary>
    Public Function ScrAccess(nRight As Integer, cMode As String) As Boolean
        Dim cHeld As String = Mid(Convert.ToString(SysVar.iUserRight), nRight, 1).ToUpper
        If cHeld.Trim.Length = 1 And cMode.ToUpper.Contains(cHeld) Then Return True
        If cHeld = "V" Then
            MsgBox("You may only view and print on this screen. Changes are not allowed.", MsgBoxStyle.Exclamation, "Access Rights")
        Else
            MsgBox("You have no access rights to this screen.", MsgBoxStyle.Exclamation, "Access Rights")
        End If
        Return False
    End Function
#End Region

#Region "Settings of the first SYSVALUE row"
    Private Function SysBool(cField As String) As Boolean
        SysVar.TSysValueTable.First()
        Return DBFOpen.GetBooleanData(SysVar.TSysValueTable, cField)
    End Function

    Private Function SysDouble(cField As String) As Double
        SysVar.TSysValueTable.First()
        Return DBFOpen.GetDoubleData(SysVar.TSysValueTable, cField)
    End Function

    ''' <summary>
    ''' Reloads the global company name, country and tax captions after the defaults change.
    ''' </summary>
    Public Sub LoadDefaults()
        SysVar.TSysValueTable.First()
        SysVar.iClientName = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").Trim
        SysVar.iGstText = DBFOpen.GetStrData(SysVar.TSysValueTable, "FedGstText").Trim
        SysVar.iPstText = DBFOpen.GetStrData(SysVar.TSysValueTable, "ProvPstText").Trim
        SysVar.iOtherTax1Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "OtherTax1Text").Trim
        SysVar.iOtherTax2Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "OtherTax2Text").Trim
        If SysVar.iGstText.Length = 0 Then SysVar.iGstText = "GST"
        If SysVar.iPstText.Length = 0 Then SysVar.iPstText = "PST"
        If SysVar.iOtherTax1Text.Length = 0 Then SysVar.iOtherTax1Text = "Other Tax 1"
        If SysVar.iOtherTax2Text.Length = 0 Then SysVar.iOtherTax2Text = "Other Tax 2"
        SysVar.iClientCountry = RetClientDefault("COUNTRY")
    End Sub

    ''' <summary>
    ''' Defaults of the shop for new records: "PROVINCE" its province, "PHONE" its area code,
    ''' "COUNTRY" CANADA for a Canadian (or blank) province, else USA.
    ''' </summary>
    Public Function RetClientDefault(cWhich As String) As String
        SysVar.TSysValueTable.First()
        Dim cProv As String = DBFOpen.GetStrData(SysVar.TSysValueTable, "Province").Trim.ToUpper
        Select Case cWhich.Trim.ToUpper
            Case "PROVINCE"
                Return cProv
            Case "PHONE"
                Return Left(DBFOpen.GetStrData(SysVar.TSysValueTable, "Phone").Trim, 3)
            Case "COUNTRY"
                If cProv.Length = 0 Or Array.IndexOf(Split("AB BC MB NB NL NS NT NU ON PE QC SK YT"), cProv) >= 0 Then Return "CANADA"
                Return "USA"
        End Select
        Return ""
    End Function

    ''' <summary>
    ''' True for a shop in the United States ("Labor" instead of "Labour").
    ''' </summary>
    Public Function RetIsItUS() As Boolean
        ' The country LoadDefaults keeps, so this holds while the tables are closed (ReIndex).
        Return Convert.ToString(SysVar.iClientCountry) = "USA"
    End Function

    ''' <summary>
    ''' True for the shop of that name, whose work order requests show the outstanding balance.
    ''' </summary>
    Public Function IsItIxsator() As Boolean
        SysVar.TSysValueTable.First()
        Return DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToUpper.Contains("IXSATOR")
    End Function

    ''' <summary>
    ''' The federal tax caption on dDate: the one set in the tax defaults from GstDate on, the plain
    ''' cKind ("GST") before it or when none is set.
    ''' </summary>
    Public Function GetTaxText(cKind As String, dDate As Date) As String
        SysVar.TSysValueTable.First()
        Dim cText As String = DBFOpen.GetStrData(SysVar.TSysValueTable, "FedGstText").Trim
        If cText.Length = 0 Then Return cKind
        If Not SysVar.TSysValueTable.Get("GstDate").IsNull Then
            If dDate.Date < CDate(SysVar.TSysValueTable.Get("GstDate").Value).Date Then Return cKind
        End If
        Return cText
    End Function

    ''' <summary>
    ''' GST rate on dDate as a fraction: GstRate from GstDate on, OldGstRate before it (the tax
    ''' screen's percent boxes keep fractions).
    ''' </summary>
    Public Function GetGSTPercent(dDate As Date) As Double
        Return RateOn("Gst", dDate)
    End Function

    ''' <summary>
    ''' PST rate on dDate as a fraction: PstRate from PstDate on, OldPstRate before it.
    ''' </summary>
    Public Function GetPSTPercent(dDate As Date) As Double
        Return RateOn("Pst", dDate)
    End Function

    Private Function RateOn(cTax As String, dDate As Date) As Double
        SysVar.TSysValueTable.First()
        Dim cField As String = cTax & "Rate"
        If Not SysVar.TSysValueTable.Get(cTax & "Date").IsNull Then
            If dDate.Date < CDate(SysVar.TSysValueTable.Get(cTax & "Date").Value).Date Then cField = "Old" & cTax & "Rate"
        End If
        Return DBFOpen.GetDoubleData(SysVar.TSysValueTable, cField)
    End Function

    ''' <summary>
    ''' Other tax "TAX1"/"TAX2" of a line: OtherTaxn (a fraction) of the line total, or when no rate is set
    ''' OtherTaxnAmt per unit; rounded to the cent.
    ''' </summary>
    Public Function CalcOtherTax(cWhich As String, nLineTot As Double, nQty As Double) As Double
        Dim cField As String = "OtherTax" & Right(cWhich.Trim, 1)
        Dim nRate As Double = SysDouble(cField)
        If nRate > 0 Then Return Math.Round(nLineTot * nRate, 2)
        Return Math.Round(nQty * SysDouble(cField & "Amt"), 2)
    End Function

    ''' <summary>
    ''' Whether GST/PST is charged on the other taxes: "GSTTAX1" reads GstOnTax1, "PSTTAX2" PstOnTax2.
    ''' </summary>
    Public Function ChgTaxOnEHF(cWhich As String) As Boolean
        Dim cKey As String = cWhich.Trim.ToUpper
        Return SysBool(Left(cKey, 3) & "OnTax" & Right(cKey, 1))
    End Function

    ''' <summary>
    ''' Whether the invoice discount applies to "PARTS" (DiscParts) or "LABOUR" (DiscLabour).
    ''' </summary>
    Public Function GetDiscountSettings(cWhich As String) As Boolean
        Return SysBool(If(cWhich.Trim.ToUpper = "PARTS", "DiscParts", "DiscLabour"))
    End Function

    ''' <summary>
    ''' True when shop supplies are worked on labour alone (SupLabour), else on parts and labour.
    ''' </summary>
    Public Function GetSupplyLabour() As Boolean
        Return SysBool("SupLabour")
    End Function

    ''' <summary>
    ''' Shop supplies rate as a fraction (SupRate %).
    ''' </summary>
    Public Function GetSupRate() As Double
        Return SysDouble("SupRate") / 100
    End Function

    ''' <summary>
    ''' The most shop supplies charged on one invoice or work order (MaxSupDoll).
    ''' </summary>
    Public Function GetMaxSupDoll() As Double
        Return SysDouble("MaxSupDoll")
    End Function

    ''' <summary>
    ''' True when received purchase orders become vendor payables (PoToPayable).
    ''' </summary>
    Public Function GetPoToPayable() As Boolean
        Return SysBool("PoToPayable")
    End Function

    ''' <summary>
    ''' False when work orders show ***** instead of amounts (ShowDollarsWO).
    ''' </summary>
    Public Function ShowDollarsinWO() As Boolean
        Return SysBool("ShowDollarsWO")
    End Function

    ''' <summary>
    ''' True when invoices print in colour (ColorPrint).
    ''' </summary>
    Public Function ColorSet() As Boolean
        Return SysBool("ColorPrint")
    End Function

    ''' <summary>
    ''' Writes the stored logo (SYSVALUE Logo) to Logo.Bmp in the user folder, or a blank image when
    ''' none is stored, because the callers open that file next.
    ''' </summary>
    Public Sub LoadSysLogoFile()
        Dim cFile As String = ReturnUserDataPath() & "Logo.Bmp"
        SysVar.TSysValueTable.First()
        Try
            If Not SysVar.TSysValueTable.Get("Logo").IsNull Then
                SysVar.TSysValueTable.GetToFile("Logo", cFile)
            ElseIf Not IO.File.Exists(cFile) Then
                Using bmp As New Bitmap(1, 1)
                    bmp.SetPixel(0, 0, Color.White)
                    bmp.Save(cFile, Imaging.ImageFormat.Bmp)
                End Using
            End If
        Catch ex As IO.IOException
            ' The file is open in another window: that copy stays in use.
        End Try
    End Sub
#End Region

#Region "Grid layouts"
    ''' <summary>
    ''' True when the user saved a layout for the grid (a GRLAYOUT row of user and grid name).
    ''' </summary>
    Public Function ExistGridLayout(cGrid As String) As Boolean
        Return SysVar.TGrLayoutTable.Find("USERID:" & PrepareStr(FillInSpace(Convert.ToString(SysVar.iUserId).Trim, 10)) & ";GRIDNAME:" & PrepareStr(cGrid.ToUpper), "GRLAYOUT_USERGR", False, False)
    End Function

    ''' <summary>
    ''' Records that the user saved a layout for the grid (the caller wrote the file).
    ''' </summary>
    Public Sub SaveGridLayOut(cGrid As String)
        If ExistGridLayout(cGrid) Then Exit Sub
        SysVar.TGrLayoutTable.Insert()
        SysVar.TGrLayoutTable.PutString("UserId", Convert.ToString(SysVar.iUserId).Trim.ToUpper)
        SysVar.TGrLayoutTable.PutString("GridName", cGrid.ToUpper)
        SysVar.TGrLayoutTable.Post()
        SysVar.TGrLayoutTable.Unlock(SysVar.TGrLayoutTable.CurrentRow.RowId)
    End Sub

    ''' <summary>
    ''' Empties the filter bar text of every column of the grid.
    ''' </summary>
    Public Sub ClearFilterBarText(oGrid As C1.Win.C1TrueDBGrid.C1TrueDBGrid)
        For Each oCol In oGrid.Columns
            oCol.FilterText = ""
        Next
    End Sub
#End Region

#Region "Names and balances"
    ''' <summary>
    ''' Company name of a customer code, or "" when the code is not on file.
    ''' </summary>
    Public Function GetCustomerName(cCust As String) As String
        If SysVar.TCustomerTable.Find("CUST_ID:" & PrepareStr(FillInSpace(Convert.ToString(cCust).Trim, 20)), "CUSTOMER_CUSTID", False, False) Then
            Return DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").Trim
        End If
        Return ""
    End Function

    ''' <summary>
    ''' Name of a vendor code, or "".
    ''' </summary>
    Public Function GetVendorName(cVend As String) As String
        If SysVar.TVendorTable.Find("VENDOR:" & PrepareStr(FillInSpace(Convert.ToString(cVend).Trim, 20)), "VENDOR_VENDOR", False, False) Then
            Return DBFOpen.GetStrData(SysVar.TVendorTable, "Name").Trim
        End If
        Return ""
    End Function

    ''' <summary>
    ''' "First Last" of an employee id, or "".
    ''' </summary>
    Public Function GetEmployeeName(cId As String) As String
        If SysVar.TStaffTable.Find("ID:" & PrepareStr(FillInSpace(Convert.ToString(cId).Trim, 20)), "STAFF_ID", False, False) Then
            Return (DBFOpen.GetStrData(SysVar.TStaffTable, "FirstName").Trim & " " & DBFOpen.GetStrData(SysVar.TStaffTable, "LastName").Trim).Trim
        End If
        Return ""
    End Function

    ''' <summary>
    ''' Description of a part category code, or "".
    ''' </summary>
    Public Function GetCatNameDesc(cCat As String) As String
        If SysVar.TPartCatTable.Find("CATCODE:" & PrepareStr(FillInSpace(Convert.ToString(cCat).Trim, 20)), "PARTCAT_CATCODE", False, False) Then
            Return DBFOpen.GetStrData(SysVar.TPartCatTable, "CatDesc").Trim
        End If
        Return ""
    End Function

    ''' <summary>
    ''' Sum of OutStand of the customer's invoices that are neither void nor bad debt. Read through
    ''' a handle of its own, so the shared invoice cursor stays where the caller left it.
    ''' </summary>
    Public Function GetCustomerBalance(cCust As String) As Double
        Dim cKey As String = FillInSpace(Convert.ToString(cCust).Trim, 20)
        Dim nBal As Double = 0
        Dim tInv As IVistaDBTable = DBFOpen.OpenOneFile("INVOICE")
        tInv.ActiveIndex = "INVOICE_CUSTINV"
        If tInv.Find("CUST_ID:" & PrepareStr(cKey), "INVOICE_CUSTINV", True, False) Then
            Do While Not tInv.EndOfTable AndAlso DBFOpen.GetStrData(tInv, "Cust_Id").Trim.ToUpper = cKey.Trim
                If Not DBFOpen.GetBooleanData(tInv, "Void") And Not DBFOpen.GetBooleanData(tInv, "BadDebt") Then nBal += DBFOpen.GetDoubleData(tInv, "OutStand")
                tInv.Next()
            Loop
        End If
        tInv.Close()
        Return Math.Round(nBal, 2)
    End Function

    ''' <summary>
    ''' Stores the customer's outstanding balance (CUSTOMER.Balance) after a payment or a bad-debt change.
    ''' </summary>
    Public Sub UpdateCreditLimit(cCust As String)
        Dim nBal As Double = GetCustomerBalance(cCust)
        If SysVar.TCustomerTable.Find("CUST_ID:" & PrepareStr(FillInSpace(Convert.ToString(cCust).Trim, 20)), "CUSTOMER_CUSTID", False, False) Then
            If DBFOpen.LockRecord(SysVar.TCustomerTable, "Customer Record") Then
                SysVar.TCustomerTable.PutDouble("Balance", nBal)
                SysVar.TCustomerTable.Post()
                SysVar.TCustomerTable.Unlock(SysVar.TCustomerTable.CurrentRow.RowId)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets Amt_Paid, OutStand and Status (PAID when nothing is left, else DUE) of an invoice from
    ''' its payment rows in TRANS (type "P", stored negative). The date and flag are not needed for it.
    ''' </summary>
    Public Sub PostInvoiceBalanceAmt(nInv As Long, dPost As Date, lFlag As Boolean)
        Dim nPaid As Double = 0
        Dim tTrans As IVistaDBTable = DBFOpen.OpenOneFile("TRANS")
        tTrans.ActiveIndex = "TRANS_INVOICE"
        If tTrans.Find("INVOICE:" & nInv & ";TRANSTYPE:'P'", "TRANS_INVOICE", False, False) Then
            Do While Not tTrans.EndOfTable AndAlso DBFOpen.GetInt64Data(tTrans, "Invoice") = nInv AndAlso DBFOpen.GetStrData(tTrans, "TransType").Trim = "P"
                nPaid -= DBFOpen.GetDoubleData(tTrans, "Total")
                tTrans.Next()
            Loop
        End If
        tTrans.Close()
        If SysVar.TInvoiceTable.Find("INVOICE:" & nInv, "INVOICE_INVOICE", False, False) Then
            If DBFOpen.LockRecord(SysVar.TInvoiceTable, "Invoice Header Record") Then
                Dim nOut As Double = Math.Round(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Total") + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Debit") + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Credit") - nPaid, 2)
                SysVar.TInvoiceTable.PutDouble("Amt_Paid", Math.Round(nPaid, 2))
                SysVar.TInvoiceTable.PutDouble("OutStand", nOut)
                SysVar.TInvoiceTable.PutString("Status", If(nOut > 0, "DUE", "PAID"))
                SysVar.TInvoiceTable.Post()
                SysVar.TInvoiceTable.Unlock(SysVar.TInvoiceTable.CurrentRow.RowId)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Redoes the shop supplies of the work order on the current (locked) WORDER row when SupYn is
    ''' switched: on, rate of labour (or of parts and labour less discount) capped at the maximum;
    ''' off, none. The supplies' taxes and the totals follow; the caller posts the row.
    ''' </summary>
    Public Sub CalcSuppliesWO(nOrdNum As Long, lSupYn As Boolean, lChgPst As Boolean)
        Dim t As IVistaDBTable = SysVar.TWOrderTable
        Dim dDate As Date = DBFOpen.GetDateData(t, "OrdDate")
        Dim nLab As Double = DBFOpen.GetDoubleData(t, "Labour")
        Dim nBase As Double = DBFOpen.GetDoubleData(t, "Parts") + nLab - DBFOpen.GetDoubleData(t, "Discount")
        Dim nOld As Double = DBFOpen.GetDoubleData(t, "Supplies")
        Dim nSup As Double = 0
        If lSupYn Then
            nSup = If(GetSupplyLabour(), nLab, nBase) * GetSupRate()
            If nSup > GetMaxSupDoll() Then nSup = GetMaxSupDoll()
        End If
        nSup = Math.Round(nSup, 2)
        Dim nGst As Double = DBFOpen.GetDoubleData(t, "Gst") + Math.Round((nSup - nOld) * GetGSTPercent(dDate), 2)
        Dim nPst As Double = DBFOpen.GetDoubleData(t, "Pst")
        If lChgPst Then nPst += Math.Round((nSup - nOld) * GetPSTPercent(dDate), 2)
        t.PutDouble("Supplies", nSup)
        t.PutDouble("SubTot", Math.Round(nBase + nSup, 2))
        t.PutDouble("Gst", Math.Round(nGst, 2))
        t.PutDouble("Pst", Math.Round(nPst, 2))
        t.PutDouble("Total", Math.Round(nBase + nSup + nGst + nPst + DBFOpen.GetDoubleData(t, "OtherTax1") + DBFOpen.GetDoubleData(t, "OtherTax2"), 2))
    End Sub
#End Region

#Region "Next numbers"
    ''' <summary>
    ''' Highest value of the key on file plus one, read through a handle of its own so the shared
    ''' cursors keep their place. The numbers live in the tables, so they go on after a reopen.
    ''' </summary>
    Friend Function NextId(cTable As String, cIndex As String, cField As String) As Long
        Dim tTable As IVistaDBTable = DBFOpen.OpenOneFile(cTable)
        Dim nLast As Long = 0
        tTable.ActiveIndex = cIndex
        tTable.Last()
        If Not tTable.EndOfTable Then nLast = DBFOpen.GetInt64Data(tTable, cField)
        tTable.Close()
        Return nLast + 1
    End Function

    Public Function ReturnNextInvNo() As Long
        Return NextId("INVOICE", "INVOICE_INVOICE", "Invoice")
    End Function

    ''' <summary>
    ''' TransNo is shared by the TRANS rows of a payment and its CASH row; OFFSET rows keep it after
    ''' a reversal, so it is not handed out again.
    ''' </summary>
    Public Function ReturnNextTransNo() As Long
        Return Math.Max(Math.Max(NextId("TRANS", "TRANS_TRANSNO", "TransNo"), NextId("CASH", "CASH_TRANSNO", "TransNo")), NextId("OFFSET", "OFFSET_TRANSNO", "TransNo"))
    End Function

    Public Function ReturnNextDepId() As Long
        Return NextId("DEPOSIT", "DEPOSIT_DEPID", "DepId")
    End Function

    Public Function ReturnNextCrossId() As Long
        Return NextId("CROSSPART", "CROSSPART_CROSSID", "CrossId")
    End Function

    Public Function ReturnNextSublet() As Long
        Return NextId("SUBLET", "SUBLET_SUBLETNO", "SubLetNo")
    End Function

    ''' <summary>
    ''' Invoice and work-order part lines share one DetId sequence.
    ''' </summary>
    Public Function ReturnInvPartId() As Long
        Return Math.Max(NextId("INVPART", "INVPART_DETID", "DetId"), NextId("WOPART", "WOPART_DETID", "DetId"))
    End Function

    Public Function ReturnInvLabId() As Long
        Return NextId("INVLAB", "INVLAB_DETID", "DetId")
    End Function

    Public Function ReturnCollNum() As Long
        Return NextId("COLLET", "COLLET_COLLNUM", "CollNum")
    End Function

    Public Function ReturnCustMsgId() As Long
        Return NextId("CUSTMSG", "CUSTMSG_CUSTMSGID", "CustMsgId")
    End Function

    Public Function ReturnPayTransId() As Long
        Return NextId("PAYCASH", "PAYCASH_PAYTRANS", "PayTrans")
    End Function

    Public Function ReturnNextOFFNum() As Long
        Return NextId("OFFSET", "OFFSET_OFFNUM", "OffNum")
    End Function

    Public Function ReturnNextTruckId() As Long
        Return NextId("TRUCK", "TRUCK_TRUCKID", "TruckId")
    End Function

    Public Function ReturnCashCustId() As Long
        Return NextId("CASHCUST", "CASHCUST_COMPID", "CompId")
    End Function

    ''' <summary>
    ''' The next work order number set in the defaults (SYSVALUE OrderNum), raised past the highest
    ''' on file; OrderNum then holds the one after it.
    ''' </summary>
    Public Function ReturnWOrderNum() As Long
        Dim nNum As Long = NextId("WORDER", "WORDER_ORDERNUM", "OrderNum")
        SysVar.TSysValueTable.First()
        nNum = Math.Max(nNum, DBFOpen.GetInt64Data(SysVar.TSysValueTable, "OrderNum"))
        If DBFOpen.LockRecord(SysVar.TSysValueTable, "System Defaults Record") Then
            SysVar.TSysValueTable.PutInt64("OrderNum", nNum + 1)
            SysVar.TSysValueTable.Post()
            SysVar.TSysValueTable.Unlock(SysVar.TSysValueTable.CurrentRow.RowId)
        End If
        Return nNum
    End Function
#End Region

End Module
