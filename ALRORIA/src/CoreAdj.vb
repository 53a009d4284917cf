Imports VistaDB.Provider

''' <summary>
''' Core inventory of one core part (COREADJ): one row per core owed to a vendor, COMPLETE once
''' the core went back. nDetId is the invoice part line the cores come from (0 for none) and
''' lAllowAdd lets cores be added here. OK is returned when anything was saved.
''' </summary>
Public Class CoreAdj
    Private cPartNo As String
    ''' <summary>
    ''' Written into DetId of every core row that btnAdd inserts, tying those cores to the invoice
    ''' part line.
    ''' </summary>
    Private nDetId As Long
    Private lAllowAdd As Boolean
    ''' <summary>
    ''' Set by any add or returned-toggle. BtnExit turns it into OK or Cancel. It stays True even if
    ''' a toggle is later undone.
    ''' </summary>
    Private lChanged As Boolean

    Friend Sub New(ByVal cPNo As String, ByVal nDet As Long, ByVal lAdd As Boolean)
        InitializeComponent()
        cPartNo = cPNo.ToString.Trim.ToUpper
        nDetId = nDet
        lAllowAdd = lAdd
    End Sub

    Private Sub CoreAdj_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(txtQty, "Number of cores owed to the vendor")
        ToolTip.SetToolTip(btnAdd, "Add the cores to the core inventory of this part")
        ToolTip.SetToolTip(btnReturned, "Mark the highlighted core as returned to the vendor (or back to outstanding)")
        ToolTip.SetToolTip(BtnExit, "Close and Exit Core Adjustments Screen")
        lblPart.Text = "Part Code: " & cPartNo
        ' When the part is on file, its description joins the label and its vendor becomes the
        ' default vendor. When it is not, the vendor box stays blank, and btnAdd refuses until a
        ' vendor on file is chosen.
        If SysVar.TPartsTable.Find("PARTNO:" & SysFunc.PrepareStr(SysFunc.FillInSpace(cPartNo, 20)), "PARTS_PARTNO", False, False) Then
            lblPart.Text = lblPart.Text & "   " & DBFOpen.GetStrData(SysVar.TPartsTable, "Descript").ToString.Trim
            txtVendor.Text = DBFOpen.GetStrData(SysVar.TPartsTable, "Vendor").ToString.Trim
        End If
        dtpAdjDate.Value = Today
        txtQty.Text = "1"
        ' With lAllowAdd False the screen can only mark existing cores returned or outstanding.
        btnAdd.Enabled = lAllowAdd
        LoadCores()
    End Sub

    ''' <summary>
    ''' Enter is swallowed and sent on as Tab, so it moves to the next field instead of pressing a
    ''' button.
    ''' </summary>
    Private Sub CoreAdj_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = ChrW(13) Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from a fresh DataSet read through SysVar.TConn on each call. The
    ''' outstanding count is taken from the rows just read, so it always matches the grid. For
    ''' example, three rows with one COMPLETE gives 2. On an error the grid keeps its previous rows.
    ''' </summary>
    Private Sub LoadCores()
        Try
            Dim ds As New DataSet
            Dim da As New VistaDBDataAdapter()
            ' Same-day cores list in COREADJID order, which follows the NextId order in which
            ' btnAdd created them.
            Dim cmd As New VistaDBCommand("SELECT COREADJID, ADJDATE, VENDOR, DETID, COMPLETE FROM COREADJ WHERE PARTNO = @PARTNO ORDER BY ADJDATE, COREADJID", SysVar.TConn)
            cmd.Parameters.AddWithValue("@PARTNO", SysFunc.FillInSpace(cPartNo, 20))
            da.SelectCommand = cmd
            da.Fill(ds, "COREADJ")
            DbGCore.DataSource = ds.Tables("COREADJ")
            da.Dispose()
            lblOut.Text = "Outstanding Cores: " & ds.Tables("COREADJ").Select("COMPLETE = False").Length
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Core Adjustments - SQL Error")
        End Try
    End Sub

    Private Sub btnVendor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVendor.Click, txtVendor.DoubleClick
        ' The lookup hands back the chosen code in SysVar.iStrData. It is reset first, and a
        ' cancelled lookup leaves the box as it was.
        SysVar.iStrData = " "
        Dim LookVendor As New LookVend(txtVendor.Text.ToString)
        If LookVendor.ShowDialog(Me) = DialogResult.OK Then
            txtVendor.Text = SysVar.iStrData.ToString.Trim
        End If
        LookVendor.Dispose()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' Val turns non-numeric text into 0, which the next check rejects. A fraction is rounded
        ' by CLng, so "2.6" gives 3.
        Dim nQty As Long = CLng(Val(txtQty.Text))
        Dim cVend As String = txtVendor.Text.Trim.ToUpper
        If nQty <= 0 Then
            MsgBox("Please Enter the number of cores!", MsgBoxStyle.Critical, "Core Adjustments")
            txtQty.Focus()
            Exit Sub
        End If
        If cVend.Length = 0 OrElse Not SysVar.TVendorTable.Find("VENDOR:" & SysFunc.PrepareStr(SysFunc.FillInSpace(cVend, 20)), "VENDOR_VENDOR", False, False) Then
            MsgBox("Vendor Code blank or not on File!", MsgBoxStyle.Critical, "Vendor Validation")
            txtVendor.Focus()
            Exit Sub
        End If
        ' Cores are stored one per row. A quantity of 3 inserts three COREADJ rows, each with its
        ' own COREADJID, so each can be returned separately.
        For i As Long = 1 To nQty
            Dim nId As Long = SysFunc.NextId("COREADJ", "COREADJ_COREADJID", "COREADJID")
            SysVar.TCoreAdjTable.Insert()
            SysVar.TCoreAdjTable.PutInt64("COREADJID", nId)
            SysVar.TCoreAdjTable.PutString("PartNo", cPartNo)
            SysVar.TCoreAdjTable.PutString("Vendor", cVend)
            SysVar.TCoreAdjTable.PutDateTime("AdjDate", dtpAdjDate.Value.Date)
            SysVar.TCoreAdjTable.PutInt64("DetId", nDetId)
            SysVar.TCoreAdjTable.PutBoolean("Complete", False)
            SysVar.TCoreAdjTable.Post()
        Next
        lChanged = True
        LoadCores()
    End Sub

    Private Sub btnReturned_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReturned.Click
        If DbGCore.CurrentRow Is Nothing Then Exit Sub
        ' Only the id is taken from the grid. The row is found again in TCoreAdjTable and locked
        ' before it changes. If either step fails, nothing is written and the grid is not
        ' reloaded.
        Dim nId As Long = CLng(DbGCore.CurrentRow.Cells("COREADJID").Value)
        If SysVar.TCoreAdjTable.Find("COREADJID:" & nId, "COREADJ_COREADJID", False, False) AndAlso _
           DBFOpen.LockRecord(SysVar.TCoreAdjTable, "Core Adjustment Record") Then
            ' Flips the flag rather than setting it, so a second click puts a returned core back
            ' to outstanding.
            SysVar.TCoreAdjTable.PutBoolean("Complete", Not DBFOpen.GetBooleanData(SysVar.TCoreAdjTable, "Complete"))
            SysVar.TCoreAdjTable.Post()
            SysVar.TCoreAdjTable.Unlock(SysVar.TCoreAdjTable.CurrentRow.RowId)
            lChanged = True
            LoadCores()
        End If
    End Sub

    Private Sub BtnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        ' Setting DialogResult closes the modal form. The caller gets OK only when lChanged shows
        ' something was written.
        DialogResult = IIf(lChanged, DialogResult.OK, DialogResult.Cancel)
    End Sub
End Class
