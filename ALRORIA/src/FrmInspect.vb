''' <summary>
''' User defined vehicle inspections (INSPECT) with their detail lines (INSDET). A new inspection
''' starts with the lines of the inspection definition (INSTAB); Details sets each line's status
''' and readings; Print opens PrInspect with the inspection highlighted.
''' </summary>
Public Class FrmInspect
    Inherits FrmTable

    Public Sub New()
        ' The grid lists the newest inspections first, by INSID descending.
        MyBase.New("Inspection", SysVar.TInspectTable, "INSPECT_INSID", {"INSID:L:Inspection No.", "INSTYPE:7:Inspection Type", "INSDATE:D:Inspection Date", "CUST_ID:20:Customer Code (F5)", "UNITNO:15:Unit No.", "PLATENO:15:Plate No.", "MILEAGE:M:Mileage", "KMMP:2:KM/MI", "EMPID:20:Mechanic (Employee Id)", "INSSTICKER:20:Inspection Sticker", "DECAL:15:Decal", "MVEXPIRY:D:Safety Expiry", "ROADTEST:20:Road Test", "NOTES:T:Notes"}, "SELECT INSID, INSDATE, CUST_ID, UNITNO, PLATENO, INSTYPE, DECAL, MVEXPIRY FROM INSPECT ORDER BY INSID DESC")
        ' DECAL_MAINTENANCE is the right that Details and Print check through ScrAccess.
        nRight = SysVar.DECAL_MAINTENANCE
        AddButton("De&tails", "Enter the Inspection Details of the Inspection Highlighted", AddressOf btnDetail_Click)
        AddButton("&Print", "Print the Inspection Highlighted", AddressOf btnPrint_Click)
    End Sub

    Protected Overrides Function NewEditor(ByVal cKey As String, ByVal cMode As String) As EditTable
        Return New EditInspect(cTitle, cFields, cKey, cMode)
    End Function

    Protected Overrides Sub DelMore(ByVal cKey As String)
        ' Each pass finds the next INSDET row of the inspection, so the loop ends when none
        ' remain. A row that cannot be locked ends the loop, leaving it and any later rows in
        ' place.
        While SysVar.TInsDetTable.Find("INSID:" & CLng(Val(cKey)), "INSDET_INSID", False, False)
            If Not DBFOpen.LockRecord(SysVar.TInsDetTable, "Inspection Detail Record") Then Exit While
            SysVar.TInsDetTable.Delete()
            SysVar.TInsDetTable.Post()
        End While
    End Sub

    Private Sub btnDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Details needs a highlighted row and ScrAccess passing with "W"; Print below uses "WV".
        If CurKey() = "" OrElse Not SysFunc.ScrAccess(nRight, "W") Then Exit Sub
        ' CurKey is the highlighted INSID, converted to the number that FrmInsDet is built with.
        Dim fDet As New FrmInsDet(CLng(Val(CurKey())))
        fDet.ShowDialog(Me)
        fDet.Dispose()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If CurKey() = "" OrElse Not SysFunc.ScrAccess(nRight, "WV") Then Exit Sub
        Dim PrForm As New PrInspect(CLng(Val(CurKey())))
        PrForm.ShowDialog(Me)
        PrForm.Dispose()
    End Sub

    ''' <summary>The inspection header; a new one gets the definition's lines.</summary>
    Private Class EditInspect
        Inherits EditTable

        Public Sub New(ByVal cT As String, ByVal cFlds() As String, ByVal cKey As String, ByVal cMode As String)
            MyBase.New(cT, SysVar.TInspectTable, "INSPECT_INSID", cFlds, cKey, cMode)
        End Sub

        Private Sub EditInspect_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
            ToolTip.SetToolTip(Ctl("CUST_ID"), "Enter Customer Code - Press F5 or Double Click to Search / Browse Customer File")
            AddHandler Ctl("CUST_ID").KeyDown, AddressOf Cust_KeyDown
            AddHandler Ctl("CUST_ID").DoubleClick, AddressOf Cust_DoubleClick
            ' These fields upper-case text as it is typed. The others, such as PLATENO and
            ' INSSTICKER, keep the case entered.
            For Each c As String In {"INSTYPE", "CUST_ID", "UNITNO", "PLATENO", "KMMP", "EMPID", "DECAL"}
                CType(Ctl(c), TextBox).CharacterCasing = CharacterCasing.Upper
            Next
        End Sub

        Private Sub Cust_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
            ' The chosen customer comes back through SysVar.iStrData, reset first and read only on
            ' OK.
            SysVar.iStrData = " "
            Dim GetSearch As New LookCust(Ctl("CUST_ID").Text, "CUSTID")
            If GetSearch.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then Ctl("CUST_ID").Text = SysVar.iStrData.ToString.Trim
            GetSearch.Dispose()
        End Sub

        Private Sub Cust_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
            If e.KeyCode = Keys.F5 Then
                ' F5 runs the same lookup as a double click, and Handled keeps the key from going
                ' further.
                e.Handled = True
                Cust_DoubleClick(sender, e)
            End If
        End Sub

        Protected Overrides Function CheckRec() As Boolean
            Dim cCust As String = Ctl("CUST_ID").Text.Trim.ToUpper
            ' The customer is required and must be on file, looked up upper-cased and padded to 20
            ' characters.
            If cCust.Length = 0 OrElse Not SysVar.TCustomerTable.Find("CUST_ID:" & SysFunc.PrepareStr(SysFunc.FillInSpace(cCust, 20)), "CUSTOMER_CUSTID", False, False) Then
                MsgBox("Customer Code Blank or NOT on File.", MsgBoxStyle.Critical, "Customer Code Validation")
                Return False
            End If
            ' The employee is optional. When one is entered, GetEmployeeName must return a
            ' non-empty name.
            If Ctl("EMPID").Text.Trim.Length > 0 AndAlso SysFunc.GetEmployeeName(Ctl("EMPID").Text).Length = 0 Then
                MsgBox("Employee Id NOT on File.", MsgBoxStyle.Critical, "Employee Id Validation")
                Return False
            End If
            Return True
        End Function

        Protected Overrides Sub SaveMore()
            ' The customer is padded to 20 characters. This same string is used in the TRUCK
            ' lookup and written to each new INSDET row.
            Dim cCust As String = SysFunc.FillInSpace(Ctl("CUST_ID").Text.Trim, 20)
            Dim cUnit As String = Ctl("UNITNO").Text.Trim
            ' The vehicle is matched on unit number and customer together. With no match, TRUCKID
            ' keeps its current value, on new and edited records alike.
            If cUnit.Length > 0 AndAlso SysVar.TTruckTable.Find("UNITNO:" & SysFunc.PrepareStr(SysFunc.FillInSpace(cUnit, 15)) & ";CUST_ID:" & SysFunc.PrepareStr(cCust), "TRUCK_UNITNO", False, False) Then
                tTable.PutInt64("TRUCKID", DBFOpen.GetInt64Data(SysVar.TTruckTable, "TruckId"))
            End If
            ' Edited inspections stop here, so their detail lines are never regenerated.
            If Not lNew Then Exit Sub
            ' The new inspection's lines: one per definition detail, in line order.
            Dim nIns As Long = DBFOpen.GetInt64Data(tTable, "INSID")
            ' INSDETID continues after the highest existing id. When INSDET is empty, MAX is null
            ' and numbering starts at 1. For example, a maximum of 40 with three definition lines
            ' gives 41, 42 and 43.
            Dim dt As DataTable = SqlTable("SELECT MAX(INSDETID) AS N FROM INSDET")
            Dim nDet As Long = If(dt.Rows.Count = 0 OrElse IsDBNull(dt.Rows(0)(0)), 0, CLng(dt.Rows(0)(0)))
            Dim nLine As Long = 0
            For Each r As DataRow In SqlTable("SELECT DETDATA FROM INSTAB ORDER BY LINENUM").Rows
                nDet += 1
                nLine += 1
                SysVar.TInsDetTable.Insert()
                SysVar.TInsDetTable.PutInt64("INSDETID", nDet)
                SysVar.TInsDetTable.PutInt64("INSID", nIns)
                SysVar.TInsDetTable.PutInt64("LINENUM", nLine)
                ' Every copied line is DETAIL; HEADER can only be set later in the details.
                SysVar.TInsDetTable.PutString("DATATYPE", "DETAIL")
                SysVar.TInsDetTable.PutString("DETDATA", r(0).ToString.Trim)
                ' The inspection type and customer are copied onto each line.
                SysVar.TInsDetTable.PutString("INSTYPE", Ctl("INSTYPE").Text.Trim)
                SysVar.TInsDetTable.PutString("CUST_ID", cCust)
                SysVar.TInsDetTable.Post()
            Next
        End Sub
    End Class

    ''' <summary>Detail lines (INSDET) of one inspection; DATATYPE HEADER prints a line as a heading.</summary>
    Private Class FrmInsDet
        Inherits FrmTable

        Public Sub New(ByVal nIns As Long)
            ' Only lines whose INSID equals @P are listed, in LINENUM order. SetParent is given
            ' INSID with this inspection's number.
            MyBase.New("Inspection Detail", SysVar.TInsDetTable, "INSDET_INSDETID", {"INSDETID:L:Detail Id", "LINENUM:L:Line No.", "DATATYPE:6:Type (HEADER/DETAIL)", "DETDATA:50:Description", "PASSED:10:Status", "LEFTNUM:12:Left", "RIGHTNUM:12:Right", "EXTRADATA:15:Extra Note"}, "SELECT INSDETID, LINENUM, DATATYPE, DETDATA, PASSED, LEFTNUM, RIGHTNUM, EXTRADATA FROM INSDET WHERE INSID = @P ORDER BY LINENUM")
            SetParent("INSID", nIns.ToString)
            nRight = SysVar.DECAL_MAINTENANCE
        End Sub
    End Class
End Class
