''' <summary>Parts inventory defaults (System menu): the SYSVALUE settings the parts screens read.</summary>
Public Class PartDefault
    Inherits SysDefault

    Public Sub New()
        MyBase.New("Parts Inventory Defaults", { _
            "PoToPayable:B:Purchase Orders go to Payables:Checked, received Purchase Orders become Vendor open invoices (Payables)"})
    End Sub
End Class
