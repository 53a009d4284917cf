''' <summary>
''' Adds (isNew) or edits a credit card number of a customer (CCNUM) for PayInv. The expiry is kept
''' as MM/YYYY, the form PayInv reads back. The card's CCID goes back in SysVar.iRetVal.
''' </summary>
Public Class FrmCCard
    Inherits EditTable

    Public Sub New(ByVal nCCId As Long, ByVal cCust As String, ByVal lNew As Boolean)
        MyBase.New("Credit Card", SysVar.TCCNumTable, "CCNUM_CCID", {"CCID:L:Card Id", "PAYTYPE:20:Payment Type", "CCNUMBER:20:Card Number", "EXPIRYDATE:7:Expiry Date (MM/YYYY)"}, nCCId.ToString, If(lNew, "ADD", "EDIT"))
        cParentCol = "CUST_ID"
        cParentVal = cCust.ToString.Trim.ToUpper
    End Sub

    Private Sub FrmCCard_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        CType(Ctl("PAYTYPE"), TextBox).CharacterCasing = CharacterCasing.Upper
        ToolTip.SetToolTip(Ctl("PAYTYPE"), "Enter the Payment Type of the Card (a type that requires a number)")
        ToolTip.SetToolTip(Ctl("CCNUMBER"), "Enter Credit Card Number")
        ToolTip.SetToolTip(Ctl("EXPIRYDATE"), "Enter Card Expiry Month and Year as MM/YYYY")
    End Sub

    Protected Overrides Function CheckRec() As Boolean
        Dim cExp As String = Ctl("EXPIRYDATE").Text.Trim
        If Not SysVar.TPayTypeTable.Find("PAYTYPE:" & SysFunc.PrepareStr(SysFunc.FillInSpace(Ctl("PAYTYPE").Text.Trim.ToUpper, 20)), "PAYTYPE_PAYTYPE", False, False) Then
            MsgBox("Payment Type Blank or NOT on File.", MsgBoxStyle.Critical, "Payment Type Validation")
            Return False
        End If
        If Ctl("CCNUMBER").Text.Trim.Length = 0 Then
            MsgBox("Blank Card Number. Please Enter the Credit Card Number!", MsgBoxStyle.Critical, Text)
            Return False
        End If
        If Not cExp Like "##/####" OrElse Val(Mid(cExp, 1, 2)) < 1 Or Val(Mid(cExp, 1, 2)) > 12 Then
            MsgBox("Error in Expiry Date. Please Enter it as MM/YYYY!", MsgBoxStyle.Critical, "Credit Card Expiry Validation")
            Return False
        End If
        Return True
    End Function

    Protected Overrides Sub SaveMore()
        SysVar.TCCNumTable.PutString("PayType", Ctl("PAYTYPE").Text.Trim.ToUpper)
    End Sub
End Class
