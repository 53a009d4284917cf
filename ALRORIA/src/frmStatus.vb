''' <summary>
''' Shows a non-modal form whose label carries the given status text.
''' </summary>
Public Class frmStatus

    Public Sub Show(ByVal Message As String)
        Me.lblStatus.Text = Message
        MyBase.Show()
        ' Processes queued window messages so the new text paints before returning.
        Application.DoEvents()

    End Sub
End Class
