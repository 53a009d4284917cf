Imports VistaDB.Provider

''' <summary>
''' Purchase history of one part: its receipts and adjustments (INADJ), newest first.
''' PartSaleHist shows the sales side with the same screen.
''' </summary>
Public Class PartPurchHist
    ''' <summary>
    ''' Part code shown on the label, used as the search key and bound as the query parameter; it is
    ''' trimmed and upper-cased once in the constructor.
    ''' </summary>
    Protected cPartNo As String
    Protected cSQL As String = "SELECT DATEREC, TYPE, VENDOR, PONUM, PAYABLEINVOICE, QTY, COST, PRICE FROM INADJ " _
                             & "WHERE PARTNO = @PARTNO ORDER BY DATEREC DESC"

    Friend Sub New(ByVal cPNo As String)
        InitializeComponent()
        cPartNo = cPNo.ToString.Trim.ToUpper
    End Sub

    Private Sub PartPurchHist_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(BtnExit, "Close and Exit History Screen")
        lblPart.Text = "Part Code: " & cPartNo
        ' The description is added only when the part is found; a code missing from PARTS still
        ' loads its history.
        If SysVar.TPartsTable.Find("PARTNO:" & SysFunc.PrepareStr(SysFunc.FillInSpace(cPartNo, 20)), "PARTS_PARTNO", False, False) Then
            lblPart.Text = lblPart.Text & "   " & DBFOpen.GetStrData(SysVar.TPartsTable, "Descript").ToString.Trim
        End If
        Try
            Dim ds As New DataSet
            Dim da As New VistaDBDataAdapter()
            Dim cmd As New VistaDBCommand(cSQL, SysVar.TConn)
            ' The parameter takes the same FillInSpace width-20 form as the Find key above, so it
            ' is compared with the stored code in the same form.
            cmd.Parameters.AddWithValue("@PARTNO", SysFunc.FillInSpace(cPartNo, 20))
            da.SelectCommand = cmd
            da.Fill(ds, "HIST")
            DbGHist.DataSource = ds.Tables("HIST")
            da.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text & " - SQL Error")
        End Try
    End Sub

    Private Sub BtnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
End Class
