''' <summary>GL codes (GCODE), opened from Tables.</summary>
Public Class FrmGLCode
    Inherits FrmTable

    Public Sub New()
        ' Each field spec is colon separated, with the column first and the caption last. The grid
        ' lists GCODE rows in GLCODE order.
        MyBase.New("GL Code", SysVar.TGCodeTable, "GCODE_GLCODE", {"GLCODE:10:GL Code", "DESCRIPT:40:Description"}, "SELECT GLCODE, DESCRIPT FROM GCODE ORDER BY GLCODE")
        AddLink(SysVar.TInvoiceTable, "INVOICE_GLCODE", "GLCODE", "Invoice")
    End Sub
End Class
