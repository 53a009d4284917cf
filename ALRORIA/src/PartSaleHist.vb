''' <summary>
''' Sales history of one part: the invoice part lines (INVPART) with the invoice's customer,
''' newest first, on the PartPurchHist screen.
''' </summary>
Public Class PartSaleHist
    Inherits PartPurchHist

    Friend Sub New(ByVal cPNo As String)
        MyBase.New(cPNo)
        cSQL = "SELECT P.INVOICE, P.INVDATE, I.CUST_ID, I.COMPANY, P.QTY, P.PRICE, P.TOTAL FROM INVPART P " _
             & "LEFT JOIN INVOICE I ON I.INVOICE = P.INVOICE WHERE P.PARTNO = @PARTNO ORDER BY P.INVDATE DESC"
        Me.Text = "Part Sales History"
    End Sub
End Class
