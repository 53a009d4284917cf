Imports System.Windows.Forms
Imports VistaDB.Provider

Public Class ApVDet
    Private nTransNo As Long

    Public Sub New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' nTrans picks the PayDet rows whose PAYTRANS matches. The parameterless constructor leaves it
    ''' at 0.
    ''' </summary>
    Friend Sub New(ByVal nTrans As Long)
        Me.New()

        'Assign passed session values to class variables
        nTransNo = nTrans

    End Sub

    Private Sub OpenDatabases()
        ' Get data from PayDet
        Dim bDatabasesOpened = True
        ' Repeats until both the fill and the grid binding succeed; each failure shows the error
        ' and, if the user chooses Retry, runs the whole query again.
        While bDatabasesOpened   ' Outer While for failures
            Try
                ' Bind PayDet table from the data source 
                Using dbSelect As New VistaDB.Provider.VistaDBCommand("SELECT * FROM PayDet Where PAYTRANS = @PayTrans", SysVar.TConn)
                    ' Passed as a parameter so the transaction number never becomes part of the SQL
                    ' text.
                    dbSelect.Parameters.AddWithValue("@PayTrans", nTransNo)
                    Using dbcmd As New VistaDBDataAdapter With {
                        .SelectCommand = dbSelect
                    }
                        Dim ds As New DataSet
                        dbcmd.Fill(ds, "PAYDET")
                        DbGPayDet.SetDataBinding(ds, "PAYDET", True)
                        bDatabasesOpened = False
                    End Using
                End Using

            Catch sqlErr As Exception
                If MsgBox(sqlErr.Message, MsgBoxStyle.Critical Or MsgBoxStyle.RetryCancel, "Payable Invoice payment Database Connection - SQL Error") = MsgBoxResult.Cancel Then
                    bDatabasesOpened = False
                End If
            End Try
        End While
        bDatabasesOpened = False
    End Sub

    Private Sub ApVDet_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        nTransNo = 0
    End Sub

    Private Sub ApVDet_Load(sender As Object, e As EventArgs) Handles Me.Load
        ToolTip.SetToolTip(BtnExit, "Close and Exit View Payable Payments Detail screen")
        OpenDatabases()
    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        ' On a form shown with ShowDialog, setting DialogResult closes it.
        Dialogresult = DialogResult.OK
    End Sub

End Class
