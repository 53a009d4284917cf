#Region "Imports"

Imports C1.Win.C1Input
Imports C1.Win.C1Sizer

#End Region

Public Class WODefault

#Region "Load"
    Private Sub LoadSysRec()

        ' Create an empty defaults row when none exists, so that First and the reads below, and
        ' the save, always have a record.
        If SysVar.TSysValueTable.RowCount = 0 Then
            SysVar.TSysValueTable.Insert()
            SysVar.TSysValueTable.Post()
        End If
        SysVar.TSysValueTable.First()
        C1NOrderNum.Value = GetInt64Data(SysVar.TSysValueTable, "OrderNum")
        txtLegalWo.Text = GetStrData(SysVar.TSysValueTable, "LegalWo").ToString.Trim
        C1NOrderNum.Focus()

    End Sub

#End Region 'Procedures

#Region "Events"
    ' *************************************************************
    ' Event: WODefault closing
    ' *************************************************************
    Private Sub WODefault_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        System.GC.Collect()
    End Sub

    ' *************************************************************
    ' Event: WODefault load
    ' *************************************************************
    Private Sub WODefault_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(C1NOrderNum, "Enter Next Work Order Number")
        ToolTip.SetToolTip(txtLegalWo, "Work Order Legal text to print at the bottom of Work Order")
        ToolTip.SetToolTip(btnSave, "Save System Default and Exit")
        ToolTip.SetToolTip(btnCancel, "Close and Exit System Defaults Screen")
        LoadSysRec()

    End Sub

    ' *************************************************************
    ' Event: Form_KeyPress
    ' *************************************************************
    Private Sub WODefault_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' KeyPreview sends keys here first, so Enter moves to the next field instead of reaching
        ' the control, except in the legal text, where it starts a new line.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) AndAlso Not txtLegalWo.Focused Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub
#End Region 'Process

#Region "Button Press"
    ' *************************************************************
    ' Event: Cancel button click
    ' *************************************************************
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ' *************************************************************
    ' Event: Save button clicked
    ' *************************************************************
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        ' Locking and the Put calls act on the current row, so move to the defaults record first.
        SysVar.TSysValueTable.First()
        ' Values are written only while the lock is held; if it fails, the form stays open with
        ' the edits.
        If LockRecord(SysVar.TSysValueTable, "Work Order Defaults Record") Then
            Call SysVar.TSysValueTable.PutInt64("OrderNum", C1NOrderNum.Value)
            Call SysVar.TSysValueTable.PutString("LegalWo", txtLegalWo.Text.ToString)
            SysVar.TSysValueTable.Post()
            SysVar.TSysValueTable.Unlock(SysVar.TSysValueTable.CurrentRow.RowId)
            Me.Close()
        End If

    End Sub
#End Region 'Button Press Event

#Region "C1Numeric Edit Validating"
    ''' <summary>
    ''' A zero or blank entry becomes the highest order number on file plus one. A positive number
    ''' already on file is replaced the same way. For example, with 1042 on file and 1050 the
    ''' highest, 1042 becomes 1051.
    ''' </summary>
    Private Sub C1NOrderNum_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles C1NOrderNum.Validating
        Dim lngWOOrderNum As Long
        lngWOOrderNum = If(C1NOrderNum.Value Is Nothing OrElse Convert.IsDBNull(C1NOrderNum.Value), 0L, CLng(C1NOrderNum.Value))
        If lngWOOrderNum > 0 Then
            If SysVar.TWOrderTable.Find("ORDERNUM:" & lngWOOrderNum, "WORDER_ORDERNUM", False, False) Then
                ' The active index is set before Last so that Last lands on the highest order
                ' number.
                SysVar.TWOrderTable.ActiveIndex = "WORDER_ORDERNUM"
                SysVar.TWOrderTable.Last()
                If lngWOOrderNum <= GetInt64Data(SysVar.TWOrderTable, "OrderNum") Then
                    MsgBox("Work Order Number Already on File. Resetting to Last Work Order Number on File.", MsgBoxStyle.Critical, "Set Next Work Order Number")
                    SysVar.TWOrderTable.ActiveIndex = "WORDER_ORDERNUM"
                    SysVar.TWOrderTable.Last()
                    C1NOrderNum.Value = GetInt64Data(SysVar.TWOrderTable, "OrderNum") + 1
                End If
            End If
        Else
            SysVar.TWOrderTable.ActiveIndex = "WORDER_ORDERNUM"
            SysVar.TWOrderTable.Last()
            C1NOrderNum.Value = GetInt64Data(SysVar.TWOrderTable, "OrderNum") + 1
        End If
        lngWOOrderNum = 0
    End Sub
#End Region

End Class
