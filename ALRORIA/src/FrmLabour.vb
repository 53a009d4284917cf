''' <summary>Labour rates (LABOUR) and the parts each labour code adds (LABPART), opened from Tables.</summary>
Public Class FrmLabour
    Inherits FrmTable

    ''' <summary>
    ''' Builds the labour table screen: the title says "Labor" when SysFunc.RetIsItUS is true and
    ''' "Labour" otherwise, and each field spec is a "NAME:kind:Caption" string for the LABOUR
    ''' columns that the query selects.
    ''' </summary>
    Public Sub New()
        MyBase.New(If(SysFunc.RetIsItUS, "Labor", "Labour") & " Rate", SysVar.TLabourTable, "LABOUR_LABNO", {"LABNO:20:Code", "DESCRIPT:60:Description", "PRICE:M:Price", "OVERRIDETAX:B:Override Tax"}, "SELECT LABNO, DESCRIPT, PRICE, OVERRIDETAX FROM LABOUR ORDER BY LABNO")
        ' Registers the invoice, work order and estimate labour tables, each searched by its LABNO
        ' index, as the three places that refer to a labour code.
        AddLink(SysVar.TInvLabTable, "INVLAB_LABNO", "LABNO", "Invoice")
        AddLink(SysVar.TWOLabTable, "WOLAB_LABNO", "LABNO", "Work Order")
        AddLink(SysVar.TEstLabTable, "ESTLAB_LABNO", "LABNO", "Estimate")
        ' The Parts button opens the LABPART rows of whichever code is highlighted when it is
        ' clicked.
        AddButton("&Parts", "Parts added with the Code Highlighted", AddressOf btnParts_Click)
    End Sub

    Private Sub btnParts_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' An empty CurKey means no row is highlighted, so nothing opens.
        If CurKey() = "" Then Exit Sub
        Dim fParts As New FrmLabPart(CurKey())
        fParts.ShowDialog(Me)
        fParts.Dispose()
    End Sub

    Protected Overrides Sub DelMore(ByVal cKey As String)
        ' Runs for a deleted labour code and removes its LABPART rows. The key goes through
        ' FillInSpace with width 20, the same width given to LABNO. Each pass finds the first
        ' matching row, deletes it and posts, and the loop stops when Find returns False; with no
        ' parts it does nothing.
        Do While SysVar.TLabPartTable.Find("LABNO:" & SysFunc.PrepareStr(SysFunc.FillInSpace(cKey, 20)), "LABPART_LABNO", False, False)
            SysVar.TLabPartTable.Delete()
            SysVar.TLabPartTable.Post()
        Loop
    End Sub
End Class

''' <summary>The parts (LABPART) a labour code adds to an invoice or work order.</summary>
Public Class FrmLabPart
    Inherits FrmTable

    Public Sub New(ByVal cLab As String)
        ' The query filters on LABNO = @P; SetParent on the next line supplies the labour code for
        ' LABNO.
        MyBase.New("Parts of " & cLab.Trim, SysVar.TLabPartTable, "LABPART_LABPARTID", {"LABPARTID:L:Id", "PARTNO:20:Part Number", "QTY:L:Quantity", "PRICEINCLUDED:B:Price Included"}, "SELECT LABPARTID, PARTNO, QTY, PRICEINCLUDED FROM LABPART WHERE LABNO = @P ORDER BY PARTNO")
        SetParent("LABNO", cLab)
    End Sub

    Protected Overrides Function NewEditor(ByVal cKey As String, ByVal cMode As String) As EditTable
        ' Overridden so that adding and changing parts goes through EditLabPart and its part
        ' number check.
        Return New EditLabPart(cTitle, cFields, cKey, cMode)
    End Function

    Private Class EditLabPart
        Inherits EditTable

        Public Sub New(ByVal cT As String, ByVal cFlds() As String, ByVal cKey As String, ByVal cMode As String)
            MyBase.New(cT, SysVar.TLabPartTable, "LABPART_LABPARTID", cFlds, cKey, cMode)
        End Sub

        Protected Overrides Function CheckRec() As Boolean
            ' The part number is trimmed, upper-cased and filled to width 20 before the lookup in
            ' PARTS. A number that is not found there shows the message and returns False.
            If SysVar.TPartsTable.Find("PARTNO:" & SysFunc.PrepareStr(SysFunc.FillInSpace(Ctl("PARTNO").Text.Trim.ToUpper, 20)), "PARTS_PARTNO", False, False) Then Return True
            MsgBox("Part Number not on File. Please Enter a Part Number of the Parts Inventory!", MsgBoxStyle.Critical, Text)
            Return False
        End Function

        Protected Overrides Sub SaveMore()
            ' The part number is stored trimmed and upper-cased, which is the same form that
            ' CheckRec looked up.
            SysVar.TLabPartTable.PutString("PartNo", Ctl("PARTNO").Text.Trim.ToUpper)
        End Sub
    End Class
End Class
