''' <summary>
''' Payables invoices (PAYABLE), opened from Payables and the toolbar: the outstanding ones first.
''' A new or changed invoice gets its Total (Amount and taxes), what is outstanding and its status;
''' Pay pays the invoice highlighted (PayOnePay). An invoice with payments cannot be deleted.
''' </summary>
Public Class FrmPayable
    Inherits FrmTable

    Public Sub New()
        ' The field list defines the editor's fields and labels, with the two tax labels taken
        ' from settings. The grid query sorts by STATUS first, and "DUE" sorts before "PAID", so
        ' outstanding invoices come first.
        MyBase.New("Payables Invoice", SysVar.TPayableTable, "PAYABLE_PAYID", {"PAYID:L:Payable Id", "VENDOR:20:Vendor Code (F5)", "INVOICENUM:40:Invoice No.", "INVDATE:D:Invoice Date", "DUEDATE:D:Due Date", "APCODE:20:Payable Type", "DESCRIPT:40:Description", "AMOUNT:M:Amount", "GST:M:" & TaxText(SysVar.iGstText, "GST"), "PST:M:" & TaxText(SysVar.iPstText, "PST")}, _
                   "SELECT PAYID, VENDOR, INVOICENUM, INVDATE, DUEDATE, APCODE, DESCRIPT, TOTAL, AMT_PAID, OUTSTAND, STATUS FROM PAYABLE ORDER BY STATUS, VENDOR, INVDATE")
        ' The rights code that Pay checks for write access.
        nRight = SysVar.AP_MAINTENANCE
        ' PAYDET rows are linked to the invoice through PAYID.
        AddLink(SysVar.TPayDetTable, "PAYDET_PAYID", "PAYID", "Payables Payment")
        AddButton("&Pay", "Enter a Payment on the Payables Invoice Highlighted", AddressOf btnPay_Click)
    End Sub

    ''' <summary>
    ''' Uses the configured tax name, or the default when the setting is missing or blank. A setting
    ''' of " HST " gives "HST"; an empty one gives "GST".
    ''' </summary>
    Private Shared Function TaxText(ByVal oText As Object, ByVal cDefault As String) As String
        If oText Is Nothing OrElse oText.ToString.Trim.Length = 0 Then Return cDefault
        Return oText.ToString.Trim
    End Function

    ''' <summary>
    ''' The base form asks for its editor here and gets EditPayable with the same title and field
    ''' list.
    ''' </summary>
    Protected Overrides Function NewEditor(ByVal cKey As String, ByVal cMode As String) As EditTable
        Return New EditPayable(cTitle, cFields, cKey, cMode)
    End Function

    Private Sub btnPay_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Needs a highlighted invoice and write access.
        If CurKey() = "" OrElse Not SysFunc.ScrAccess(nRight, "W") Then Exit Sub
        ' An OUTSTAND of zero or less means nothing is left to pay.
        If Val(DbGTable.CurrentRow.Cells("OUTSTAND").Value.ToString) <= 0 Then
            MsgBox("Payables Invoice Highlighted is Paid.", MsgBoxStyle.Information, "Payables Payment")
            Exit Sub
        End If
        Dim cKey As String = CurKey()
        ' The current key is the PAYID, turned into a Long for the payment form.
        Dim fPay As New PayOnePay(CLng(cKey))
        If fPay.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            ' After a payment the tables are reopened and the same invoice is highlighted again,
            ' so its new paid amounts show.
            OpenDatabases()
            HighlightRec(cKey)
        End If
        fPay.Dispose()
    End Sub

    ''' <summary>The invoice: vendor and payable type must be on file; the amounts set Total and OutStand.</summary>
    Private Class EditPayable
        Inherits EditTable

        Public Sub New(ByVal cT As String, ByVal cFlds() As String, ByVal cKey As String, ByVal cMode As String)
            MyBase.New(cT, SysVar.TPayableTable, "PAYABLE_PAYID", cFlds, cKey, cMode)
        End Sub

        Private Sub EditPayable_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
            ' The vendor box gets both F5 and double-click lookup. The three code fields
            ' upper-case text as it is typed, which matches the upper-casing at save.
            ToolTip.SetToolTip(Ctl("VENDOR"), "Enter Vendor Code - Press F5 or Double Click to Search / Browse Vendor File")
            AddHandler Ctl("VENDOR").KeyDown, AddressOf Vend_KeyDown
            AddHandler Ctl("VENDOR").DoubleClick, AddressOf Vend_DoubleClick
            For Each c As String In {"VENDOR", "INVOICENUM", "APCODE"}
                CType(Ctl(c), TextBox).CharacterCasing = CharacterCasing.Upper
            Next
        End Sub

        Private Sub Vend_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
            SysVar.iStrData = " "
            Dim GetSearch As New LookVend(Ctl("VENDOR").Text)
            ' The chosen vendor comes back through SysVar.iStrData, primed with a space before the
            ' lookup.
            If GetSearch.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then Ctl("VENDOR").Text = SysVar.iStrData.ToString.Trim
            GetSearch.Dispose()
        End Sub

        Private Sub Vend_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
            If e.KeyCode = Keys.F5 Then
                e.Handled = True
                ' F5 reuses the double-click lookup, and marking the key handled stops any other
                ' use of F5.
                Vend_DoubleClick(sender, e)
            End If
        End Sub

        ''' <summary>
        ''' The vendor is required and must be on file, the invoice number is required, and the
        ''' payable type is checked only when entered.
        ''' </summary>
        Protected Overrides Function CheckRec() As Boolean
            Dim cVend As String = Ctl("VENDOR").Text.Trim.ToUpper
            Dim cApCode As String = Ctl("APCODE").Text.Trim.ToUpper
            If cVend.Length = 0 OrElse Not SysVar.TVendorTable.Find("VENDOR:" & SysFunc.PrepareStr(SysFunc.FillInSpace(cVend, 20)), "VENDOR_VENDOR", False, False) Then
                MsgBox("Vendor Code Blank or NOT on File.", MsgBoxStyle.Critical, "Vendor Code Validation")
                Return False
            End If
            If Ctl("INVOICENUM").Text.Trim.Length = 0 Then
                MsgBox("Blank Invoice No. Please Enter the Vendor's Invoice Number!", MsgBoxStyle.Critical, Text)
                Return False
            End If
            If cApCode.Length > 0 AndAlso Not SysVar.TAPTypeTable.Find("APCODE:" & SysFunc.PrepareStr(SysFunc.FillInSpace(cApCode, 20)), "APTYPE_APCODE", False, False) Then
                MsgBox("Payable Type not on File!", MsgBoxStyle.Critical, "Payable Type Validation")
                Return False
            End If
            Return True
        End Function

        Protected Overrides Sub SaveMore()
            Dim t As VistaDB.DDA.IVistaDBTable = SysVar.TPayableTable
            ' Thousands commas are removed before Val, because Val stops reading at a comma.
            ' "1,200.00" + "60.00" + "84.00" gives 1344.00, rounded to cents.
            Dim nTotal As Double = Math.Round(Val(Ctl("AMOUNT").Text.Replace(",", "")) + Val(Ctl("GST").Text.Replace(",", "")) + Val(Ctl("PST").Text.Replace(",", "")), 2)
            Dim nPaid As Double = 0
            ' A new invoice gets a fresh PayableId and PONUM 0, with nothing paid. An existing
            ' invoice keeps the Amt_Paid already on its record.
            If lNew Then
                t.PutInt64("PayableId", SysFunc.NextId("PAYABLE", "PK_PAYABLEID", "PayableId"))
                t.PutInt64("PONUM", 0)
            Else
                nPaid = DBFOpen.GetDoubleData(t, "Amt_Paid")
            End If
            t.PutString("Vendor", Ctl("VENDOR").Text.Trim.ToUpper)
            t.PutString("InvoiceNum", Ctl("INVOICENUM").Text.Trim.ToUpper)
            t.PutString("ApCode", Ctl("APCODE").Text.Trim.ToUpper)
            t.PutDouble("Total", nTotal)
            t.PutDouble("Amt_Paid", nPaid)
            ' Outstanding is Total less the amount paid, floored at 0. A Total of 1344 with 1400
            ' paid stores 0.
            t.PutDouble("OutSTand", Math.Max(0, Math.Round(nTotal - nPaid, 2)))
            ' DUE only while something remains to pay; a zero or negative remainder gives PAID.
            t.PutString("Status", IIf(nTotal - nPaid > 0, "DUE", "PAID"))
        End Sub
    End Class
End Class
