''' <summary>
''' Documents of vehicle nTruck (TRDOC): a date, a description and the scanned image, which
''' View Document shows through PrDocView. A new document asks for its image file.
''' </summary>
Public Class FrmTrDoc
    Inherits FrmTable

    Public Sub New(ByVal nTruck As Long)
        MyBase.New("Vehicle Document", SysVar.TTrDocTable, "TRDOC_DOCID", {"DOCID:L:Document No.", "DOCDATE:D:Document Date", "DOCDESC:40:Description"}, "SELECT DOCID, DOCDATE, DOCDESC FROM TRDOC WHERE TRUCKID = @P ORDER BY DOCDATE")
        SetParent("TRUCKID", nTruck.ToString)
        nRight = SysVar.CUSTOMER_MAINTENANCE
        AddButton("View &Doc.", "View / Print the Document Highlighted", AddressOf btnViewDoc_Click)
        AddButton("&Image", "Replace the Image of the Document Highlighted", AddressOf btnImage_Click)
    End Sub

    Protected Overrides Function NewEditor(ByVal cKey As String, ByVal cMode As String) As EditTable
        Return New EditDoc(cTitle, cFields, cKey, cMode)
    End Function

    ''' <summary>Asks for an image file; "" when none is chosen.</summary>
    Friend Shared Function PickImage() As String
        Dim dlg As New OpenFileDialog With {.Title = "Document Image", .Filter = "Images|*.bmp;*.jpg;*.jpeg;*.png;*.gif;*.tif;*.tiff|All Files|*.*"}
        PickImage = If(dlg.ShowDialog() = Windows.Forms.DialogResult.OK, dlg.FileName, "")
        dlg.Dispose()
    End Function

    ''' <summary>Stores the image file cFile as DocImage of document nDoc.</summary>
    Friend Shared Sub PutImage(ByVal nDoc As Long, ByVal cFile As String)
        Try
            Dim iconn As New VistaDB.Provider.VistaDBConnection(DBFOpen.ConStr("W"))
            iconn.Open()
            Dim iCmd As New VistaDB.Provider.VistaDBCommand("UPDATE TRDOC SET DOCIMAGE = @Img WHERE DOCID = @DocId", iconn)
            iCmd.Parameters.AddWithValue("@Img", System.IO.File.ReadAllBytes(cFile))
            iCmd.Parameters.AddWithValue("@DocId", nDoc)
            iCmd.ExecuteNonQuery()
            iCmd.Dispose()
            iconn.Close()
            iconn.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Vehicle Document Image")
        End Try
    End Sub

    Private Sub btnViewDoc_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If CurKey() = "" OrElse Not SysFunc.ScrAccess(nRight, "WV") Then Exit Sub
        Dim fView As New PrDocView(CLng(CurKey()), "TRUCK")
        fView.ShowDialog(Me)
        fView.Dispose()
    End Sub

    Private Sub btnImage_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If CurKey() = "" OrElse Not SysFunc.ScrAccess(nRight, "W") Then Exit Sub
        Dim cFile As String = PickImage()
        If cFile <> "" Then PutImage(CLng(CurKey()), cFile)
    End Sub

    Private Class EditDoc
        Inherits EditTable

        Private cFile As String = ""

        Public Sub New(ByVal cT As String, ByVal cFlds() As String, ByVal cKey As String, ByVal cMode As String)
            MyBase.New(cT, SysVar.TTrDocTable, "TRDOC_DOCID", cFlds, cKey, cMode)
        End Sub

        Protected Overrides Function CheckRec() As Boolean
            If Ctl("DOCDESC").Text.Trim.Length = 0 Then
                MsgBox("Blank Document Description. Please Enter the Description!", MsgBoxStyle.Critical, Text)
                Return False
            End If
            If lNew Then
                cFile = PickImage()
                If cFile = "" Then
                    MsgBox("No Document Image Selected. Cannot Save record.", MsgBoxStyle.Critical, Text)
                    Return False
                End If
            End If
            Return True
        End Function

        Private Sub EditDoc_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
            If DialogResult = Windows.Forms.DialogResult.OK And cFile <> "" Then PutImage(CLng(SysVar.iRetVal), cFile)
        End Sub
    End Class
End Class
