''' <summary>Global change of a vendor code in every table that stores it (Global menu).</summary>
Public Class ChgVend
    Inherits ChgCode

    Public Sub New()
        MyBase.New("Vendor Code", SysVar.TVendorTable, "VENDOR_VENDOR", "VENDOR", "Name", False, _
                   Split("INADJ.VENDOR PARTS.VENDOR PAYABLE.VENDOR PAYCASH.VENDOR PO.VENDOR PODET.VENDOR PARTRET.VENDOR PARTRDET.VENDOR COREADJ.VENDOR SUBLET.VENDOR VENDOR.VENDOR"))
    End Sub

    Protected Overrides Function NewLook(ByVal cSeed As String) As Form
        Return New LookVend(cSeed)
    End Function
End Class
