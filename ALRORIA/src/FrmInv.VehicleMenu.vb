Partial Public Class FrmInv
    Inherits System.Windows.Forms.Form

#Region " Invoice Screen FUNCTIONS "

    ''' <summary>
    ''' Opens the maintenance-schedule dialog for the vehicle tied to the invoice on screen. It
    ''' needs a customer id in lblCust_Id and a TruckId stored on the invoice record, and otherwise
    ''' exits or warns.
    ''' </summary>
    Private Sub mnuInvVehicleReminder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInvVehicleReminder.Click
        Dim Cwrk1 As String = ""
        Cwrk1 = lblCust_Id.Text.ToString.Trim
        ' A blank customer label ends the handler silently, with no message.
        If Cwrk1.ToString.Length <= 0 Then Exit Sub
        ' When the access check with the "WV" code returns False, the handler just returns.
        If SysFunc.ScrAccess(SysVar.INVOICE_MAINTENANCE, "WV") = False Then Exit Sub

        Dim TruckId As Long = 0
        Dim NInvoice As Long = 0
        ' Val reads the leading number of the label text, so a blank or non-numeric label gives 0
        ' and the lookup below searches for "INVOICE:0".
        NInvoice = Val(lblInvoice.Text.ToString)
        ' When Find returns False, TruckId keeps its 0 default, which leads to the warning below
        ' rather than an error.
        If SysVar.TInvoiceTable.Find("INVOICE:" & CStr(NInvoice), "INVOICE_INVOICE", False, False) = True Then
            TruckId = DBFOpen.GetInt64Data(SysVar.TInvoiceTable, "TruckId")
        End If

        ' Only a positive TruckId counts as a linked vehicle. Zero or a negative value shows the
        ' critical message.
        If TruckId > 0 Then
            Dim form As New FrmMaintSch(Cwrk1.ToString, TruckId)
            ' The dialog is modal, so Dispose runs only after the user closes it.
            form.ShowDialog(Me)
            form.Dispose()
        Else
            MsgBox("No Vehicle Information to link service reminder to!", MsgBoxStyle.Critical, "Service Reminder")
        End If
        TruckId = 0
        NInvoice = 0
        Cwrk1 = Nothing
    End Sub

    ''' <summary>
    ''' Uses the same invoice-to-vehicle lookup as the reminder handler, but checks the "W" access
    ''' code and also passes the invoice number on.
    ''' </summary>
    Private Sub mnuInvVehicleLienHolders_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInvVehicleLienHolders.Click
        Dim Cwrk1 As String = ""
        Cwrk1 = lblCust_Id.Text.ToString.Trim
        If Cwrk1.ToString.Length <= 0 Then Exit Sub
        If SysFunc.ScrAccess(SysVar.INVOICE_MAINTENANCE, "W") = False Then Exit Sub

        Dim TruckId As Long = 0
        Dim NInvoice As Long = 0
        NInvoice = Val(lblInvoice.Text.ToString)
        If SysVar.TInvoiceTable.Find("INVOICE:" & CStr(NInvoice), "INVOICE_INVOICE", False, False) = True Then
            TruckId = DBFOpen.GetInt64Data(SysVar.TInvoiceTable, "TruckId")
        End If

        If TruckId > 0 Then
            ' The arguments go in this order: TruckId, then customer id, then invoice number.
            Dim form As New FrmLienInv(TruckId, Cwrk1.ToString, NInvoice)
            form.ShowDialog(Me)
            form.Dispose()
        Else
            MsgBox("No Vehicle Information to link to Lien Holders to!", MsgBoxStyle.Critical, "Lien Holders")
        End If
        TruckId = 0
        NInvoice = 0
        Cwrk1 = Nothing
    End Sub

    Private Sub mnuInvVehicleDocuments_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInvVehicleDocuments.Click
        If lblCust_Id.Text.ToString.Trim.ToString.Length <= 0 Then Exit Sub
        If SysFunc.ScrAccess(SysVar.INVOICE_MAINTENANCE, "W") = False Then Exit Sub

        Dim TruckId As Long = 0
        Dim NInvoice As Long = 0
        NInvoice = Val(lblInvoice.Text.ToString)
        If SysVar.TInvoiceTable.Find("INVOICE:" & CStr(NInvoice), "INVOICE_INVOICE", False, False) = True Then
            TruckId = DBFOpen.GetInt64Data(SysVar.TInvoiceTable, "TruckId")
        End If

        If TruckId > 0 Then
            ' Only the vehicle id is passed on, so the customer id is checked for presence but not
            ' used.
            Dim form As New FrmTrDoc(TruckId)
            form.ShowDialog(Me)
            form.Dispose()
        Else
            MsgBox("No Vehicle Information to link Documents to!", MsgBoxStyle.Critical, "Documents")
        End If
        TruckId = 0
        NInvoice = 0
    End Sub

    ''' <summary>
    ''' Needs no invoice or vehicle record. A missing customer id shows an information message
    ''' instead of exiting silently.
    ''' </summary>
    Private Sub mnuInvSMSText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInvSMSText.Click
        Dim Cwrk1 As String = ""
        Cwrk1 = lblCust_Id.Text.ToString.Trim
        If Cwrk1.ToString.Length > 0 Then
            ' A False access result ends the handler with no dialog and no message.
            If SysFunc.ScrAccess(SysVar.INVOICE_MAINTENANCE, "WV") Then
                Dim form As New FrmText(Cwrk1.ToString)
                form.ShowDialog(Me)
                form.Dispose()
            End If
        Else
            MsgBox("SMS Text is for On-Account customers only.", MsgBoxStyle.Information, "Send SMS (Text)")
        End If
        Cwrk1 = Nothing
    End Sub


#End Region

End Class
