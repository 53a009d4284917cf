''' <summary>
''' Owners and lien holders (TROWN) of vehicle nTruck, opened from the invoice's Vehicle menu.
''' Link Invoice makes the holder highlighted the lien holder of invoice nInv (INVOICE.LeinId).
''' </summary>
Public Class FrmLienInv
    Inherits FrmTable

    ''' <summary>
    ''' Used only in the window title set in Load.
    ''' </summary>
    Private cCustId As String
    ''' <summary>
    ''' The invoice that the Link button writes to. With 0 or less there is no button and no
    ''' highlight.
    ''' </summary>
    Private nInvoice As Long

    Public Sub New(ByVal nTruck As Long, ByVal cCust As String, ByVal nInv As Long)
        MyBase.New("Lien Holder", SysVar.TTrOwnTable, "TROWN_TROWNID", {"TROWNID:L:Lien Holder Id", "COMPANY:50:Company", "CONTACT:30:Contact", "PHONE:P:Phone", "FROMDATE:D:From Date", "TODATE:D:To Date", "AMOUNT:M:Amount"}, "SELECT TROWNID, COMPANY, CONTACT, PHONE, FROMDATE, TODATE, AMOUNT FROM TROWN WHERE TRUCKID = @P ORDER BY FROMDATE")
        ' Limits the list to the owners of vehicle nTruck, the value used for @P in TRUCKID = @P.
        SetParent("TRUCKID", nTruck.ToString)
        ' The same invoice screen right that btnLink_Click checks with "W".
        nRight = SysVar.INVOICE_MAINTENANCE
        cCustId = cCust.ToString.Trim
        nInvoice = nInv
        ' Invoices refer to a holder through INVOICE_LEINID.
        AddLink(SysVar.TInvoiceTable, "INVOICE_LEINID", "LEINID", "Invoice")
        ' With nInv of 0 the form only lists and edits holders; Link Invoice is added only for a
        ' real invoice.
        If nInv > 0 Then AddButton("&Link Invoice", "Make the Lien Holder Highlighted the Lien Holder of Invoice " & nInv, AddressOf btnLink_Click)
    End Sub

    Protected Overrides Function NewEditor(ByVal cKey As String, ByVal cMode As String) As EditTable
        Return New EditLien(cTitle, cFields, cKey, cMode)
    End Function

    Private Sub FrmLienInv_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The title is set in Load, after the constructor has stored cCustId.
        Text = "Lien Holders - " & cCustId & "  " & SysFunc.GetCustomerName(cCustId)
        ' When the invoice already has a LeinId above 0, that holder's row is highlighted on
        ' opening. With 0 the default row stays.
        If nInvoice > 0 AndAlso SysVar.TInvoiceTable.Find("INVOICE:" & nInvoice, "INVOICE_INVOICE", False, False) Then
            If DBFOpen.GetInt64Data(SysVar.TInvoiceTable, "LeinId") > 0 Then HighlightRec(DBFOpen.GetInt64Data(SysVar.TInvoiceTable, "LeinId").ToString)
        End If
    End Sub

    Private Sub btnLink_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Leaves silently when no holder is highlighted or the user lacks write access to the
        ' invoice screen.
        If CurKey() = "" OrElse Not SysFunc.ScrAccess(SysVar.INVOICE_MAINTENANCE, "W") Then Exit Sub
        ' OrElse locks only after the invoice is found. A missing invoice and a failed lock both
        ' end here with the same message.
        If Not SysVar.TInvoiceTable.Find("INVOICE:" & nInvoice, "INVOICE_INVOICE", False, False) OrElse Not DBFOpen.LockRecord(SysVar.TInvoiceTable, "Invoice Record") Then
            MsgBox("Invoice Record Locked by another.  Cannot Save record.", MsgBoxStyle.Critical, "Link Lien Holder to Invoice")
            Exit Sub
        End If
        ' CurKey is the highlighted TROWNID as text; CLng turns it into the Int64 LeinId.
        SysVar.TInvoiceTable.PutInt64("LeinId", CLng(CurKey()))
        SysVar.TInvoiceTable.Post()
        ' Unlocking after Post keeps the lock until the new LeinId is written.
        SysVar.TInvoiceTable.Unlock(SysVar.TInvoiceTable.CurrentRow.RowId)
        MsgBox("Invoice " & nInvoice & " Linked to Lien Holder " & CurKey() & ".", MsgBoxStyle.Information, "Link Lien Holder to Invoice")
    End Sub

    Private Class EditLien
        Inherits EditTable

        Public Sub New(ByVal cT As String, ByVal cFlds() As String, ByVal cKey As String, ByVal cMode As String)
            MyBase.New(cT, SysVar.TTrOwnTable, "TROWN_TROWNID", cFlds, cKey, cMode)
        End Sub

        Protected Overrides Function CheckRec() As Boolean
            ' The company is the only field required; contact, phone, dates and amount may be
            ' blank.
            If Ctl("COMPANY").Text.Trim.Length > 0 Then Return True
            MsgBox("Blank Lien Holder Company. Please Enter the Company!", MsgBoxStyle.Critical, Text)
            Return False
        End Function
    End Class
End Class
