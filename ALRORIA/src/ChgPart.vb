''' <summary>Global change of an inventory part code in every table that stores it (Global menu).</summary>
Public Class ChgPart
    Inherits ChgCode

    Public Sub New()
        MyBase.New("Part Code", SysVar.TPartsTable, "PARTS_PARTNO", "PARTNO", "Make Descript", False, _
                   Split("ESTPART.PARTNO INADJ.PARTNO PODET.PARTNO PARTRDET.PARTNO COREADJ.PARTNO INVPART.PARTNO WOPART.PARTNO PARTPIC.PARTNO CROSSPART.PARTNO CROSSPART.CPARTNO LABPART.PARTNO PARTS.PARTNO"))
    End Sub

    Protected Overrides Function NewLook(ByVal cSeed As String) As Form
        Return New LookParts(cSeed)
    End Function
End Class
