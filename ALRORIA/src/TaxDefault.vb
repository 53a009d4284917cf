' Edits the single system row that holds the tax defaults. These are the federal and provincial
' rates with their effective dates and previous rates, two extra taxes or fees, their display
' names, the registration number, and four flags for taxing the extra fees. On load, the form
' fills its controls from the first row of SysVar.TSysValueTable, creating that row if the table
' is empty, and renames labels and check boxes after the stored tax names. Validating handlers
' keep those captions in step as names are typed, and keep each extra fee either a percentage or a
' per-unit amount. Save locks the row, writes every control back, posts, unlocks, calls
' LoadDefaults and closes; Cancel closes without writing.
Imports System.Drawing
Imports System.ComponentModel
Imports C1.Win.C1TrueDBGrid
Imports VB = Microsoft.VisualBasic
Imports VistaDB.Engine
Imports VistaDB.DDA
Public Class TaxDefault

#Region "Load Sys Rec ( )"
    ''' <summary>
    ''' Reads the stored defaults into the controls, then derives the captions from them. The Load
    ''' handler calls it last, after the tooltips are set.
    ''' </summary>
    Private Sub LoadSysRec()
        ' An empty table gets one blank row inserted and posted, so First below lands on a row and
        ' the reads that follow have a record to read from.
        If SysVar.TSysValueTable.RowCount = 0 Then
            SysVar.TSysValueTable.Insert()
            SysVar.TSysValueTable.Post()
        End If
        ' Only the first row is used; btnSave also positions on First, so load and save address
        ' the same row.
        SysVar.TSysValueTable.First()
        C1NGstRate.Value = DBFOpen.GetDoubleData(SysVar.TSysValueTable, "GstRate")
        ' Names are trimmed when read, but btnSave writes the text boxes untrimmed, so padding
        ' typed by the user is stored and then dropped on the next load.
        txtFedGSTText.Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "FedGstText").ToString.Trim
        txtGstNo.Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "GstNo").ToString.Trim
        txtProvPstText.Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "ProvPstText").ToString.Trim

        txtOtherTax1Text.Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "OtherTax1Text").ToString.Trim
        txtOtherTax2Text.Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "OtherTax2Text").ToString.Trim

        ' A null effective date is shown as 1 January 1980, the same value btnSave writes when a
        ' date control is empty, so a blank date round-trips as that value.
        If SysVar.TSysValueTable.Get("GstDate").IsNull Then
            C1DGstDate.Value = New DateTime(1980, 1, 1)
        Else : C1DGstDate.Value = SysVar.TSysValueTable.Get("GstDate").Value
        End If
        If SysVar.TSysValueTable.Get("PstDate").IsNull Then
            C1DPstDate.Value = New DateTime(1980, 1, 1)
        Else : C1DPstDate.Value = SysVar.TSysValueTable.Get("PstDate").Value
        End If
        C1NOldPstRate.Value = DBFOpen.GetDoubleData(SysVar.TSysValueTable, "OldPstRate")
        C1NOldGstRate.Value = DBFOpen.GetDoubleData(SysVar.TSysValueTable, "OldGstRate")
        C1NPSTRate.Value = DBFOpen.GetDoubleData(SysVar.TSysValueTable, "PstRate")
        C1NOtherTax1.Value = DBFOpen.GetDoubleData(SysVar.TSysValueTable, "OtherTax1")
        C1NOtherTax2.Value = DBFOpen.GetDoubleData(SysVar.TSysValueTable, "OtherTax2")
        C1NOtherTax1Amt.Value = DBFOpen.GetDoubleData(SysVar.TSysValueTable, "OtherTax1Amt")
        C1NOtherTax2Amt.Value = DBFOpen.GetDoubleData(SysVar.TSysValueTable, "OtherTax2Amt")

        ChkGSTOnTax1.Checked = DBFOpen.GetBooleanData(SysVar.TSysValueTable, "GstOnTax1")
        ChkGSTOnTax2.Checked = DBFOpen.GetBooleanData(SysVar.TSysValueTable, "GstOnTax2")
        ChkPSTOnTax1.Checked = DBFOpen.GetBooleanData(SysVar.TSysValueTable, "PstOnTax1")

        ChkPSTOnTax2.Checked = DBFOpen.GetBooleanData(SysVar.TSysValueTable, "PstOnTax2")

        ' Labels are renamed only when a name is stored; with an empty name they keep their
        ' designer captions. For a stored name of HST, lblGstRate becomes "HST Rate %:" and lblGst
        ' becomes "HST Registration #:".
        If DBFOpen.GetStrData(SysVar.TSysValueTable, "FedGstText").ToString.Trim.Length > 0 Then
            lblGstRate.Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "FedGstText").ToString.Trim & " Rate %:"
            lblGst.Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "FedGstText").ToString.Trim & " Registration #:"

        End If

        If DBFOpen.GetStrData(SysVar.TSysValueTable, "ProvPstText").ToString.Trim.Length > 0 Then
            lblPstRate.Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "ProvPstText").ToString.Trim & " Rate %:"
        End If
        If DBFOpen.GetStrData(SysVar.TSysValueTable, "OtherTax1Text").ToString.Trim.Length > 0 Then
            lblOtherTax1.Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "OtherTax1Text").ToString.Trim & " Rate %:"
            lblOtherTax1Amt.Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "OtherTax1Text").ToString.Trim & " $$$ Per:"
        End If
        If DBFOpen.GetStrData(SysVar.TSysValueTable, "OtherTax2Text").ToString.Trim.Length > 0 Then
            lblOtherTax2.Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "OtherTax2Text").ToString.Trim & " Rate %:"
            lblOtherTax2Amt.Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "OtherTax2Text").ToString.Trim & " $$$ Per:"

        End If

        ' Check box captions pair a main tax with an extra fee using the text boxes filled above;
        ' PST and Eco Fee give "Apply PST on Eco Fee". Empty names are not defaulted here, so a
        ' caption can read "Apply  on ".
        ChkPSTOnTax1.Text = "Apply " & txtProvPstText.Text.ToString.Trim & " on " & txtOtherTax1Text.Text.ToString.Trim
        ChkGSTOnTax1.Text = "Apply " & txtFedGSTText.Text.ToString.Trim & " on " & txtOtherTax1Text.Text.ToString.Trim
        ChkPSTOnTax2.Text = "Apply " & txtProvPstText.Text.ToString.Trim & " on " & txtOtherTax2Text.Text.ToString.Trim
        ChkGSTOnTax2.Text = "Apply " & txtFedGSTText.Text.ToString.Trim & " on " & txtOtherTax2Text.Text.ToString.Trim
        ' Focus starts on the federal tax name, so its Validating handler runs when the user first
        ' leaves that box.
        txtFedGSTText.Focus()
    End Sub
#End Region

#Region "TaxDefault_Load  ( )"
    Private Sub TaxDefault_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(C1NGstRate, "Enter Federal Sales Tax Rate %")
        ToolTip.SetToolTip(C1DGstDate, "Enter Effective date of Current Federal Sales Tax Rate")
        ToolTip.SetToolTip(C1NOldGstRate, "Enter Federal Sales Tax Rate % before effective date")
        ToolTip.SetToolTip(C1NPSTRate, "Enter Provincial/State Sales Tax Rate %")
        ToolTip.SetToolTip(C1DPstDate, "Enter Effective Date of Current Provincial/State Sales Tax Rate")
        ToolTip.SetToolTip(C1NOldPstRate, "Enter Provincial/State Sales Tax Rate % before effective Date")
        ToolTip.SetToolTip(C1NOtherTax1, "Enter Other Tax / Fee 1 Rate % - Based on Selling Price")
        ToolTip.SetToolTip(C1NOtherTax2, "Enter Other Tax / Fee 2 Rate % - Based on Selling Price")
        ToolTip.SetToolTip(ChkGSTOnTax1, "Check if Federal Tax is to be applied Other Tax / Fee 1")
        ToolTip.SetToolTip(ChkGSTOnTax2, "Check if Federal Tax is to be applied Other Tax / Fee 2")
        ToolTip.SetToolTip(ChkPSTOnTax1, "Check if Provincial/State Tax is to be applied Other Tax / Fee 1")
        ToolTip.SetToolTip(ChkPSTOnTax2, "Check if Provincial/State Tax is to be applied Other Tax / Fee 2")
        ToolTip.SetToolTip(txtOtherTax1Text, "Define Other Sales Tax / Fee")
        ToolTip.SetToolTip(txtOtherTax2Text, "Define Other Sales Tax / Fee")
        ToolTip.SetToolTip(txtFedGSTText, "Define Federal Sales Tax")
        ToolTip.SetToolTip(txtProvPstText, "Define Provincial / State Sales Tax")
        ToolTip.SetToolTip(C1NOtherTax1Amt, "Enter Amount to charge per unit instead of % of selling price")
        ToolTip.SetToolTip(C1NOtherTax2Amt, "Enter Amount to charge per unit instead of % of selling price")
        ToolTip.SetToolTip(txtGstNo, "Enter Federal Sales Tax Registration Number")
        ToolTip.SetToolTip(btnSave, "Save Sales Tax Defaults and Exit")
        ToolTip.SetToolTip(btnCancel, "Close and Exit Sales Tax Defaults Screen")
        LoadSysRec()
    End Sub
#End Region

#Region "TaxDefault_KeyPress ( )"
    Private Sub TaxDefault_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter (character 13) is marked handled and replaced by a Tab keystroke, moving focus to
        ' the next control in tab order, which in turn raises the Validating handlers below as
        ' each field is left.
        If e.KeyChar = Chr(13) Then e.Handled = True : SendKeys.Send("{Tab}")
    End Sub
#End Region

#Region "btnCancel_Click ( )"
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Nothing is written to the table; iRetVal is set to an empty string and the form closes,
        ' discarding any edits.
        iRetVal = ""
        Close()
    End Sub
#End Region

#Region "btnSave_Click ( )"
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' The row is positioned before locking. If LockRecord returns False, nothing is written
        ' and the form stays open with the edits in place.
        SysVar.TSysValueTable.First()
        ' Every Put call, the Post and the Unlock sit inside this branch, so the row is released
        ' only after all fields have been written and posted.
        If DBFOpen.LockRecord(SysVar.TSysValueTable, "System Tax Defaults Record") = True Then
            SysVar.TSysValueTable.PutDouble("GstRate", CDbl(C1NGstRate.Value))
            SysVar.TSysValueTable.PutDouble("OldGstRate", CDbl(C1NOldGstRate.Value))
            SysVar.TSysValueTable.PutDouble("PstRate", CDbl(C1NPSTRate.Value))
            SysVar.TSysValueTable.PutDouble("oldPstRate", CDbl(C1NOldPstRate.Value))
            SysVar.TSysValueTable.PutDouble("OtherTax1", CDbl(C1NOtherTax1.Value))
            SysVar.TSysValueTable.PutDouble("OtherTax2", CDbl(C1NOtherTax2.Value))
            SysVar.TSysValueTable.PutDouble("OtherTax2Amt", CDbl(C1NOtherTax2Amt.Value))
            SysVar.TSysValueTable.PutDouble("OtherTax1Amt", CDbl(C1NOtherTax1Amt.Value))
            SysVar.TSysValueTable.PutString("GstNo", txtGstNo.Text.ToString)
            SysVar.TSysValueTable.PutString("OtherTax1Text", txtOtherTax1Text.Text.ToString)
            SysVar.TSysValueTable.PutString("OtherTax2Text", txtOtherTax2Text.Text.ToString)
            SysVar.TSysValueTable.PutString("FedGstText", txtFedGSTText.Text.ToString)
            SysVar.TSysValueTable.PutString("ProvPstText", txtProvPstText.Text.ToString)
            SysVar.TSysValueTable.PutBoolean("GstOnTax1", ChkGSTOnTax1.Checked)
            SysVar.TSysValueTable.PutBoolean("PstOnTax1", ChkPSTOnTax1.Checked)
            SysVar.TSysValueTable.PutBoolean("GstOnTax2", ChkGSTOnTax2.Checked)
            SysVar.TSysValueTable.PutBoolean("PstOnTax2", ChkPSTOnTax2.Checked)


            ' ValueIsDbNull marks an empty date control; the 1980-01-01 value is written in that
            ' case, matching what LoadSysRec shows for a null date.
            If Not C1DGstDate.ValueIsDbNull Then
                SysVar.TSysValueTable.PutDateTime("GstDate", CDate(C1DGstDate.Value))
            Else : SysVar.TSysValueTable.PutDateTime("GstDate", New DateTime(1980, 1, 1))
            End If
            If Not C1DPstDate.ValueIsDbNull Then
                SysVar.TSysValueTable.PutDateTime("PstDate", CDate(C1DPstDate.Value))
            Else : SysVar.TSysValueTable.PutDateTime("PstDate", New DateTime(1980, 1, 1))
            End If
            ' Post commits the whole set of Put calls as one row update; Unlock then releases the
            ' lock using the id of the row just posted, which is still the current row.
            SysVar.TSysValueTable.Post()
            SysVar.TSysValueTable.Unlock(SysVar.TSysValueTable.CurrentRow.RowId)

        Else
            Exit Sub
        End If

        ' This runs only when the lock was taken and the row was written.
        LoadDefaults()


        ' Close is reached only after a successful save; a failed lock returns earlier with the
        ' form still open.
        Close()
    End Sub
#End Region

#Region "txtFedGSTText_Validating ( )"
    ''' <summary>
    ''' Runs when focus leaves the federal name. An empty name is replaced by "GST" before any
    ''' caption is built. Both branches first set the check boxes to "on Tax/Fee n:", but the four
    ''' assignments at the end overwrite them, so the captions left on screen name the extra fees.
    ''' </summary>
    Private Sub txtFedGSTText_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtFedGSTText.Validating
        If txtFedGSTText.Text.ToString.Trim.Length > 0 Then
            lblGstRate.Text = txtFedGSTText.Text.ToString.Trim & " Rate %:"
            lblGst.Text = txtFedGSTText.Text.ToString.Trim & " Registration #:"
            ChkGSTOnTax1.Text = "Apply " & txtFedGSTText.Text.ToString.Trim & " on Tax/Fee 1:"
            ChkGSTOnTax2.Text = "Apply " & txtFedGSTText.Text.ToString.Trim & " on Tax/Fee 2:"

        Else : txtFedGSTText.Text = "GST"
            lblGstRate.Text = txtFedGSTText.Text.ToString.Trim & " Rate %:"
            lblGst.Text = txtFedGSTText.Text.ToString.Trim & " Registration #:"
            ChkGSTOnTax1.Text = "Apply " & txtFedGSTText.Text.ToString.Trim & " on Tax/Fee 1:"
            ChkGSTOnTax2.Text = "Apply " & txtFedGSTText.Text.ToString.Trim & " on Tax/Fee 2:"
        End If

        ' These four lines rebuild every check box caption from the current text of all four name
        ' boxes, so the captions match whichever name was just edited.
        ChkPSTOnTax2.Text = "Apply " & txtProvPstText.Text.ToString.Trim & " on " & txtOtherTax2Text.Text.ToString.Trim
        ChkGSTOnTax2.Text = "Apply " & txtFedGSTText.Text.ToString.Trim & " on " & txtOtherTax2Text.Text.ToString.Trim
        ChkPSTOnTax1.Text = "Apply " & txtProvPstText.Text.ToString.Trim & " on " & txtOtherTax1Text.Text.ToString.Trim
        ChkGSTOnTax1.Text = "Apply " & txtFedGSTText.Text.ToString.Trim & " on " & txtOtherTax1Text.Text.ToString.Trim
    End Sub
#End Region

#Region "txtProvPstText_Validating ( )"
    ''' <summary>
    ''' Same pattern for the provincial name, with "PST" as the fallback; lblGst is left alone
    ''' because it carries only the federal registration caption.
    ''' </summary>
    Private Sub txtProvPstText_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtProvPstText.Validating
        If txtProvPstText.Text.ToString.Trim.Length > 0 Then
            lblPstRate.Text = txtProvPstText.Text.ToString.Trim & " Rate %:"
            ChkPSTOnTax1.Text = "Apply " & txtProvPstText.Text.ToString.Trim & " on Tax/Fee 1"
            ChkPSTOnTax2.Text = "Apply " & txtProvPstText.Text.ToString.Trim & " on Tax/Fee 2"

        Else : txtProvPstText.Text = "PST"
            lblPstRate.Text = txtProvPstText.Text.ToString.Trim & " Rate %:"
            ChkPSTOnTax1.Text = "Apply " & txtProvPstText.Text.ToString.Trim & " on Tax/Fee 1"
            ChkPSTOnTax2.Text = "Apply " & txtProvPstText.Text.ToString.Trim & " on Tax/Fee 2"
        End If
        ChkPSTOnTax2.Text = "Apply " & txtProvPstText.Text.ToString.Trim & " on " & txtOtherTax2Text.Text.ToString.Trim
        ChkGSTOnTax2.Text = "Apply " & txtFedGSTText.Text.ToString.Trim & " on " & txtOtherTax2Text.Text.ToString.Trim
        ChkPSTOnTax1.Text = "Apply " & txtProvPstText.Text.ToString.Trim & " on " & txtOtherTax1Text.Text.ToString.Trim
        ChkGSTOnTax1.Text = "Apply " & txtFedGSTText.Text.ToString.Trim & " on " & txtOtherTax1Text.Text.ToString.Trim
    End Sub
#End Region

#Region "txtOtherTax1Text_Validating ( )"
    ''' <summary>
    ''' The fee 1 name falls back to "Other Tax 1". Only the two captions that mention fee 1 are
    ''' rebuilt, since the fee 2 captions do not contain this name.
    ''' </summary>
    Private Sub txtOtherTax1Text_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtOtherTax1Text.Validating
        If txtOtherTax1Text.Text.ToString.Trim.Length > 0 Then
            lblOtherTax1.Text = txtOtherTax1Text.Text.ToString.Trim & " Rate %:"
            lblOtherTax1Amt.Text = txtOtherTax1Text.Text.ToString.Trim & " $$$ Per:"
        Else : txtOtherTax1Text.Text = "Other Tax 1"
            lblOtherTax1.Text = txtOtherTax1Text.Text.ToString.Trim & " Rate %:"
            lblOtherTax1Amt.Text = txtOtherTax1Text.Text.ToString.Trim & " $$$ Per:"
        End If
        ChkPSTOnTax1.Text = "Apply " & txtProvPstText.Text.ToString.Trim & " on " & txtOtherTax1Text.Text.ToString.Trim
        ChkGSTOnTax1.Text = "Apply " & txtFedGSTText.Text.ToString.Trim & " on " & txtOtherTax1Text.Text.ToString.Trim
    End Sub
#End Region

#Region "txtOtherTax2Text_Validating ( )"
    ''' <summary>
    ''' The fee 2 name falls back to "Other Tax 2". Only the two fee 2 captions are rebuilt here.
    ''' </summary>
    Private Sub txtOtherTax2Text_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtOtherTax2Text.Validating
        If txtOtherTax2Text.Text.ToString.Trim.Length > 0 Then
            lblOtherTax2.Text = txtOtherTax2Text.Text.ToString.Trim & " Rate %:"
            lblOtherTax2Amt.Text = txtOtherTax2Text.Text.ToString.Trim & " $$$ Per:"
        Else : txtOtherTax2Text.Text = "Other Tax 2"
            lblOtherTax2.Text = txtOtherTax2Text.Text.ToString.Trim & " Rate %:"
            lblOtherTax2Amt.Text = txtOtherTax2Text.Text.ToString.Trim & " $$$ Per:"
        End If
        ChkPSTOnTax2.Text = "Apply " & txtProvPstText.Text.ToString.Trim & " on " & txtOtherTax2Text.Text.ToString.Trim
        ChkGSTOnTax2.Text = "Apply " & txtFedGSTText.Text.ToString.Trim & " on " & txtOtherTax2Text.Text.ToString.Trim
    End Sub
#End Region

#Region "C1NOtherTax2_Validating"
    ''' <summary>
    ''' The percentage and the per-unit amount for an extra fee exclude each other, and a positive
    ''' rate clears the amount. For example, entering 2 in C1NOtherTax2 and tabbing away sets
    ''' C1NOtherTax2Amt to 0. A rate of zero leaves the amount as it was.
    ''' </summary>
    Private Sub C1NOtherTax2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles C1NOtherTax2.Validating
        If C1NOtherTax2.Value > 0 Then C1NOtherTax2Amt.Value = 0
    End Sub
#End Region

#Region "C1NOtherTax1_Validating"
    ''' <summary>
    ''' Same rule for fee 1: a positive rate zeroes C1NOtherTax1Amt when the rate box is left.
    ''' </summary>
    Private Sub C1NOtherTax1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles C1NOtherTax1.Validating
        If C1NOtherTax1.Value > 0 Then C1NOtherTax1Amt.Value = 0
    End Sub
#End Region

#Region "C1NOtherTax1Amt_Validating"
    ''' <summary>
    ''' Mirror rule: a positive per-unit amount, such as 0.25, zeroes C1NOtherTax1. With the rate
    ''' handler above, once the last edited box of the pair is validated, at most one of the two
    ''' stays above zero.
    ''' </summary>
    Private Sub C1NOtherTax1Amt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles C1NOtherTax1Amt.Validating
        If C1NOtherTax1Amt.Value > 0 Then C1NOtherTax1.Value = 0
    End Sub
#End Region

#Region "C1NOtherTax2Amt_Validating"
    ''' <summary>
    ''' Mirror rule for fee 2: a positive amount zeroes C1NOtherTax2, so the fee is charged per unit
    ''' and not as a percentage of the selling price.
    ''' </summary>
    Private Sub C1NOtherTax2Amt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles C1NOtherTax2Amt.Validating
        If C1NOtherTax2Amt.Value > 0 Then C1NOtherTax2.Value = 0
    End Sub
#End Region

End Class
