''' <summary>
''' Adds or edits a decal purchase order (DECPURCH) for FrmDecPurch. The decals From..To of the
''' order go into the decal inventory (DECINV) linked by ORDERNUM, unused until assigned. The saved
''' order number goes back in SysVar.iRetVal.
''' </summary>
Public Class EditOrder
    Inherits EditTable

    Public Sub New(ByVal cOrdNo As String, ByVal lNew As Boolean, ByVal cMode As String)
        MyBase.New("Decal Purchase", SysVar.TDecPurchTable, "DECPURCH_ORDERNUM", {"ORDERNUM:20:Order No.", "FROMDECAL:15:From Decal", "TODECAL:15:To Decal", "PURCHDATE:D:Purchase Date"}, cOrdNo, If(lNew, "ADD", cMode))
    End Sub

    ''' <summary>Splits a decal number into its text prefix and its trailing digits.</summary>
    Private Shared Function DecPart(ByVal cDecal As String, ByRef cDigits As String) As String
        Dim i As Integer = cDecal.Length
        While i > 0 AndAlso Char.IsDigit(cDecal(i - 1))
            i -= 1
        End While
        cDigits = cDecal.Substring(i)
        Return cDecal.Substring(0, i)
    End Function

    Protected Overrides Function CheckRec() As Boolean
        Dim cFrom As String = Ctl("FROMDECAL").Text.Trim.ToUpper
        Dim cTo As String = Ctl("TODECAL").Text.Trim.ToUpper
        Dim nFrom, nTo As String
        nFrom = "" : nTo = ""
        If cFrom.Length = 0 Or cTo.Length = 0 Then
            MsgBox("Blank From or To Decal. Please Enter the Decal Range Purchased!", MsgBoxStyle.Critical, Text)
            Return False
        End If
        If DecPart(cFrom, nFrom) <> DecPart(cTo, nTo) Or nFrom.Length = 0 Or nTo.Length = 0 OrElse Val(nFrom) > Val(nTo) Then
            MsgBox("Error in Decal Range. From and To Decal must end in numbers, From not after To!", MsgBoxStyle.Critical, Text)
            Return False
        End If
        Return True
    End Function

    Protected Overrides Sub SaveMore()
        Dim cOrder As String = If(lNew, aCtl(0).Text, cKey).Trim.ToUpper
        Dim cFrom As String = Ctl("FROMDECAL").Text.Trim.ToUpper
        Dim nFrom, nTo As String
        nFrom = "" : nTo = ""
        Dim cPre As String = DecPart(cFrom, nFrom)
        DecPart(Ctl("TODECAL").Text.Trim.ToUpper, nTo)
        Dim cDecal As String
        For n As Long = CLng(nFrom) To CLng(nTo)
            ' The number keeps the width of the From decal's digits: A0098..A0102.
            cDecal = SysFunc.FillInSpace(cPre & n.ToString.PadLeft(nFrom.Length, "0"c), 15)
            If SysVar.TDecInvTable.Find("DECAL:" & SysFunc.PrepareStr(cDecal), "DECINV_DECAL", False, False) Then
                If DBFOpen.GetStrData(SysVar.TDecInvTable, "OrderNum").Trim.Length = 0 AndAlso DBFOpen.LockRecord(SysVar.TDecInvTable, "Decal Record") Then
                    SysVar.TDecInvTable.PutString("OrderNum", cOrder)
                    SysVar.TDecInvTable.Post()
                    SysVar.TDecInvTable.Unlock(SysVar.TDecInvTable.CurrentRow.RowId)
                End If
            Else
                SysVar.TDecInvTable.Insert()
                SysVar.TDecInvTable.PutString("Decal", cDecal)
                SysVar.TDecInvTable.PutString("OrderNum", cOrder)
                SysVar.TDecInvTable.Post()
            End If
        Next
    End Sub
End Class
