''' <summary>
''' Vehicle inspection definition (INSTAB): the detail lines, in line order, that each new
''' inspection (FrmInspect) starts with. Details are free text kept as typed; ChangeInsDef also
''' renames a detail in the inspections already made.
''' </summary>
Public Class FrmInsTab
    Inherits FrmTable

    Public Sub New()
        MyBase.New("Inspection Definition", SysVar.TInsTabTable, "INSTAB_LINENUM", {"LINENUM:L:Line No.", "DETDATA:50:Inspection Detail"}, "SELECT LINENUM, DETDATA FROM INSTAB ORDER BY LINENUM")
        nRight = SysVar.DECAL_MAINTENANCE
    End Sub

    Protected Overrides Function NewEditor(ByVal cKey As String, ByVal cMode As String) As EditTable
        Return New EditInsTab(cTitle, cFields, cKey, cMode)
    End Function

    Private Class EditInsTab
        Inherits EditTable

        Public Sub New(ByVal cT As String, ByVal cFlds() As String, ByVal cKey As String, ByVal cMode As String)
            MyBase.New(cT, SysVar.TInsTabTable, "INSTAB_LINENUM", cFlds, cKey, cMode)
        End Sub

        Protected Overrides Function CheckRec() As Boolean
            Dim cDet As String = Ctl("DETDATA").Text.Trim
            If cDet.Length = 0 Then
                MsgBox("Blank Inspection Detail. Please Enter the Inspection Detail!", MsgBoxStyle.Critical, Text)
                Return False
            End If
            If SysVar.TInsTabTable.Find("DETDATA:" & SysFunc.PrepareStr(SysFunc.FillInSpaceAsIs(cDet, 50)), "INSTAB_DETDATA", False, False) AndAlso (lNew OrElse DBFOpen.GetInt64Data(SysVar.TInsTabTable, "LineNum") <> Val(cKey)) Then
                MsgBox("Inspection Detail already on file. Please Enter a Unique Inspection Detail!", MsgBoxStyle.Critical, Text)
                Return False
            End If
            Return True
        End Function
    End Class
End Class
