''' <summary>
''' The work-order jobs as a user meets them: FrmMain's Work Order menu on the sample file.
''' </summary>
Public Class WorkOrderTests

    ''' <summary>Adds lines through the parts or labour dialog: code, quantity, Add; then OK.</summary>
    Private Shared Sub AddLines(ByVal d As DocLines, ParamArray lines() As Object)
        For i As Integer = 0 To lines.Length - 1 Step 2
            d.txtCode.Text = lines(i)
            d.NudQty.Value = lines(i + 1)
            d.btnAdd.PerformClick()
        Next
        d.btnOK.PerformClick()
    End Sub

    ''' <summary>Opens a new work order for BAKER with a two-line request, from the work-order screen.</summary>
    Private Shared Sub NewOrder(ByVal w As FrmWO, ByVal cCust As String)
        Ui.Answer(Of EditWD)(Sub(d)
                                 d.txtCust_Id.Text = cCust
                                 d.txtCompany.Text = cCust & " CO"
                                 d.btnSave.PerformClick()
                             End Sub)
        Ui.Answer(Of WODet)(Sub(d)
                                d.txtJobs.Text = "REPLACE FRONT BRAKES" & vbCrLf & "CHANGE OIL"
                                d.btnSave.PerformClick()
                            End Sub)
        w.mnuWONew.PerformClick()
    End Sub

    Private Shared Function Head(ByVal nWO As Long, ByVal cCol As String) As Double
        Assert.True(SysVar.TWOrderTable.Find("ORDERNUM:" & nWO, "WORDER_ORDERNUM", False, False))
        Return DBFOpen.GetDoubleData(SysVar.TWOrderTable, cCol)
    End Function

    <Fact>
    Public Sub NewWorkOrderWithRequestPartsAndLabour()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Dim nWO As Long = 0
                   Ui.Answer(Of FrmWO)(Sub(w)
                                           NewOrder(w, "BAKER")
                                           nWO = SysVar.iWorkOrderNum
                                           Assert.Equal(CStr(nWO), w.lblOrderNum.Text)
                                           Assert.Equal("BAKER", w.lblCust_Id.Text)
                                           ' A blank code, an unknown part, then two parts.
                                           Ui.Answer(Of WOPart)(Sub(d) AddLines(d, "", 1, "NOPART", 1, "BD-200", 1, "BAT-31", 2))
                                           Ui.AnswerBox("OK")
                                           Ui.AnswerBox("OK")
                                           w.mnuWOParts.PerformClick()
                                           Ui.Answer(Of WOLab)(Sub(d) AddLines(d, "SHOP", 1.5))
                                           w.mnuWOLabour.PerformClick()
                                           w.mnuWOExit.PerformClick()
                                       End Sub)
                   m.mnuWorkOrder.PerformClick()
                   Assert.Equal({"Work Order " & nWO & " - Parts Detail", "Work Order " & nWO & " - Parts Detail"}, Ui.Seen)
                   ' Parts 219 + 2 x 199.95, labour 1.5 x 120; GST 5 %, PST 6 % on each line.
                   Assert.Equal(618.9, Head(nWO, "Parts"), 2)
                   Assert.Equal(180.0, Head(nWO, "Labour"), 2)
                   Assert.Equal(39.95, Head(nWO, "Gst"), 2)
                   Assert.Equal(47.93, Head(nWO, "Pst"), 2)
                   Assert.Equal(886.78, Head(nWO, "Total"), 2)
                   SysVar.TWordDetTable.ActiveIndex = "WORDDET_ORDERNUM"
                   Assert.True(SysVar.TWordDetTable.Find("ORDERNUM:" & nWO, "WORDDET_ORDERNUM", False, False))
                   Assert.Equal("REPLACE FRONT BRAKES", DBFOpen.GetStrData(SysVar.TWordDetTable, "JobDet").ToString.Trim)
                   ' The parts left stock.
                   Assert.True(SysVar.TPartsTable.Find("PARTNO:'BAT-31'", "PARTS_PARTNO", False, False))
                   Assert.Equal(4L, DBFOpen.GetInt64Data(SysVar.TPartsTable, "Qty"))
                   Ui.ExitProgram(m)
               End Sub)
    End Sub
End Class
