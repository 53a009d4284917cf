''' <summary>
''' Shows the stored money totals of one work order, which is found by the order number passed to
''' the constructor. On load, LoadWORec first clears the amount labels and sets the tax captions
''' from system settings. It then looks the order up in the shared TWOrderTable and fills each label
''' with a currency-formatted field. The GST caption is first worked out for today's date and is
''' replaced with one for the order's date when the record has a date. The window then moves to the
''' top-left corner and is titled with the order number.
''' </summary>
Public Class WOTot

    ''' <summary>
    ''' Set only in the constructor; used in both the lookup key and the window title.
    ''' </summary>
    Private nWONum As Long
    Public Sub New(ByVal nWo As Long)

        InitializeComponent()
        nWONum = nWo
    End Sub

    ''' <summary>
    ''' The amounts are cleared first, so if no order matches they stay blank.
    ''' </summary>
    Private Sub LoadWORec()
        lblParts.ResetText()
        lblLabour.ResetText()
        lblSupplies.ResetText()
        lblDisCount.ResetText()
        lblSubTot.ResetText()
        lblGst.ResetText()
        lblPst.ResetText()
        lblOtherTax1.ResetText()
        lblOtherTax2.ResetText()
        lblTotal.ResetText()

        ' The iGstText setting only decides whether a GST caption is set; the caption text comes
        ' from GetTaxText.
        If SysVar.iGstText.ToString.Trim.Length > 0 Then
            lblGstText.Text = SysFunc.GetTaxText("GST", Date.Now.Date).ToString.Trim & ":"
        End If

        If SysVar.iPstText.ToString.Trim.Length > 0 Then
            lblPstText.Text = SysVar.iPstText.ToString.Trim & ":"
        End If

        If SysVar.iOtherTax1Text.ToString.Trim.Length > 0 Then
            lblOtherTax1Text.Text = SysVar.iOtherTax1Text.ToString.Trim & ":"
        End If

        If SysVar.iOtherTax2Text.ToString.Trim.Length > 0 Then
            lblOtherTax2Text.Text = SysVar.iOtherTax2Text.ToString.Trim & ":"
        End If

        ' For order 1234 the key is "ORDERNUM:1234", searched on the WORDER_ORDERNUM index.
        If SysVar.TWOrderTable.Find("ORDERNUM:" & nWONum, "WORDER_ORDERNUM", False, False) Then

            lblParts.Text = Format(DBFOpen.GetDoubleData(SysVar.TWOrderTable, "Parts"), "$###,###,##0.00")
            lblLabour.Text = Format(DBFOpen.GetDoubleData(SysVar.TWOrderTable, "Labour"), "$###,###,##0.00")
            lblSupplies.Text = Format(DBFOpen.GetDoubleData(SysVar.TWOrderTable, "Supplies"), "$###,###,##0.00")
            lblDisCount.Text = Format(DBFOpen.GetDoubleData(SysVar.TWOrderTable, "DisCount"), "$###,###,##0.00")
            lblSubTot.Text = Format(DBFOpen.GetDoubleData(SysVar.TWOrderTable, "SubTot"), "$###,###,##0.00")
            lblGst.Text = Format(DBFOpen.GetDoubleData(SysVar.TWOrderTable, "Gst"), "$#,###,##0.00")
            lblPst.Text = Format(DBFOpen.GetDoubleData(SysVar.TWOrderTable, "Pst"), "$#,###,##0.00")
            lblOtherTax1.Text = Format(DBFOpen.GetDoubleData(SysVar.TWOrderTable, "OtherTax1"), "$#,###,##0.00")
            lblOtherTax2.Text = Format(DBFOpen.GetDoubleData(SysVar.TWOrderTable, "OtherTax2"), "$#,###,##0.00")
            lblTotal.Text = Format(DBFOpen.GetDoubleData(SysVar.TWOrderTable, "Total"), "$###,###,##0.00")

            ' Skipped when the date field is null, so the caption built from today's date stays.
            If Not SysVar.TWOrderTable.Get("OrdDate").IsNull Then
                If SysVar.iGstText.ToString.Trim.Length > 0 Then
                    lblGstText.Text = SysFunc.GetTaxText("GST", CDate(SysVar.TWOrderTable.Get("OrdDate").Value)).ToString.Trim & ":"
                End If
            End If
        End If

    End Sub

    Private Sub WOTot_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub

    Private Sub WOTot_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadWORec()
        Me.Top = 0
        Me.Left = 0
        ' Str puts a leading space before positive numbers, which Trim removes.
        Me.Text = "Invoice Total: " & Str(nWONum).ToString.Trim

        ' RetIsItUS decides the caption's spelling.
        lblLabouCap.Text = IIf(SysFunc.RetIsItUS, "Labor:", "Labour:")
    End Sub
End Class
