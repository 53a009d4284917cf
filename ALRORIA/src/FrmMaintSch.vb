''' <summary>
''' Service reminders (MAINTSCH) of vehicle nTruck of customer cCust: the date a service is due and
''' what it is, opened from the invoice and work order screens and from the Service Reminder list.
''' </summary>
Public Class FrmMaintSch
    Inherits FrmTable

    ''' <summary>
    ''' cCustId and nTruckId only feed the window title built on load; the rows shown are selected
    ''' by the truck id handed to SetParent.
    ''' </summary>
    Private cCustId As String
    Private nTruckId As Long

    Public Sub New(ByVal cCust As String, ByVal nTruck As Long)
        ' The list query takes one parameter, @P, compared with TRUCKID, so only this truck's
        ' reminders appear, earliest due date first.
        MyBase.New("Service Reminder", SysVar.TMaintSchTable, "MAINTSCH_MAINTID", {"MAINTID:L:Reminder No.", "SCHDATE:D:Service Due Date", "MAINTDESC:40:Service Description"}, "SELECT MAINTID, SCHDATE, MAINTDESC FROM MAINTSCH WHERE TRUCKID = @P ORDER BY SCHDATE")
        SetParent("TRUCKID", nTruck.ToString)
        nRight = SysVar.CUSTOMER_MAINTENANCE
        ' The id is trimmed so the title carries no padding before the customer name.
        cCustId = cCust.ToString.Trim
        nTruckId = nTruck
    End Sub

    Protected Overrides Function NewEditor(ByVal cKey As String, ByVal cMode As String) As EditTable
        Return New EditMaint(cTitle, cFields, cKey, cMode)
    End Function

    Private Sub FrmMaintSch_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Text = "Service Reminder - " & cCustId & "  " & SysFunc.GetCustomerName(cCustId)
        ' The unit number is added only when the truck is found under TRUCK_TRUCKID; otherwise the
        ' title ends with the customer name.
        If SysVar.TTruckTable.Find("TRUCKID:" & nTruckId, "TRUCK_TRUCKID", False, False) Then Text &= "  Unit " & DBFOpen.GetStrData(SysVar.TTruckTable, "UnitNo").ToString.Trim
    End Sub

    Private Class EditMaint
        Inherits EditTable

        Public Sub New(ByVal cT As String, ByVal cFlds() As String, ByVal cKey As String, ByVal cMode As String)
            MyBase.New(cT, SysVar.TMaintSchTable, "MAINTSCH_MAINTID", cFlds, cKey, cMode)
        End Sub

        Protected Overrides Function CheckRec() As Boolean
            ' A DateTimePicker always holds some date, so its Checked box is what marks the due
            ' date as entered.
            If Not CType(Ctl("SCHDATE"), DateTimePicker).Checked Then
                MsgBox("Blank Service Due Date. Please Enter the Date!", MsgBoxStyle.Critical, Text)
                Return False
            End If
            ' A description made only of spaces counts as blank.
            If Ctl("MAINTDESC").Text.Trim.Length = 0 Then
                MsgBox("Blank Service Description. Please Enter the Service Due!", MsgBoxStyle.Critical, Text)
                Return False
            End If
            Return True
        End Function
    End Class
End Class
