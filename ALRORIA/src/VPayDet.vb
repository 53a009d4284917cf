' Shows the TRANS rows for one transaction number in a read-only grid. A caller creates the form
' through the Friend constructor, which stores the number. When the form loads, OpenDatabases
' queries TRANS on the shared SysVar.TConn connection and binds the results to DbGPayDet. Closing
' the form resets the number, and the exit button returns OK.
#Region " Imports "

Imports C1.Win.C1TrueDBGrid

Imports ALRORIA.CPublic

#End Region                 'Imports

Public Class VPayDet

#Region " Variable Declarations "

    '==========================================================================

    Private nTransNo As Long

    '==========================================================================

#End Region             'Variable Declarations

    '==========================================================================

#Region " Windows Constructor - Component Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Stores the number that OpenDatabases later filters on; with the parameterless constructor it
    ''' stays zero, so the query would ask for TRANSNO = 0.
    ''' </summary>
    Friend Sub New(ByVal nTrans As Long)
        Me.New()

        nTransNo = nTrans

    End Sub
#End Region                 'Windows Constructor - Component Designer generated code

#Region " General Procedures "

    '==========================================================================

    Private Sub OpenDatabases()

        Dim ADORepTrans As VistaDB.Provider.VistaDBDataAdapter = Nothing
        Dim bConFail As Boolean = True
        Dim tdsTrans As New DataSet

        ' Repeats until a fill succeeds; each failure shows the error and lets the user retry or
        ' cancel, and cancelling leaves the grid unbound.
        Do While bConFail

            Try
                ADORepTrans = New VistaDB.Provider.VistaDBDataAdapter
                ' Rows come back sorted by INVOICE, which sets the order they appear in the grid.
                ADORepTrans.SelectCommand = _
                    New VistaDB.Provider.VistaDBCommand("SELECT * FROM TRANS WHERE TRANSNO = " & _
                        CStr(nTransNo) & " ORDER BY INVOICE", SysVar.TConn)

                ADORepTrans.Fill(tdsTrans, "TRANS")

                ' The grid is bound only after Fill returns without error, so a failed attempt
                ' never binds a partial dataset.
                DbGPayDet.SetDataBinding(tdsTrans, "TRANS", True)

                ' Reached only when both the fill and the binding succeed, which ends the retry
                ' loop.
                bConFail = False

            Catch excpt As Exception
                If MsgBox(excpt.Message, MsgBoxStyle.Critical Or MsgBoxStyle.RetryCancel, "Invoice Receipts Database Connection - SQL Error") = MsgBoxResult.Cancel Then
                    bConFail = False
                End If
            Finally
                ' Runs after every attempt, whether it succeeded or failed, so each retry builds a
                ' fresh adapter and command.
                If ADORepTrans IsNot Nothing Then
                    If ADORepTrans.SelectCommand IsNot Nothing Then ADORepTrans.SelectCommand.Dispose()
                    ADORepTrans.Dispose()
                    ADORepTrans = Nothing
                End If
            End Try

        Loop

        bConFail = False

    End Sub

#End Region             'General Procedures

#Region " Form Procedures "

    Private Sub VPayDet_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        nTransNo = 0

        'This cleans up the disposed forms.
        GC.Collect()

    End Sub

    Private Sub VPayDet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ToolTip.SetToolTip(BtnExit, "Close and Exit View Payments Detail screen")

        ' Load runs the query before the form is first shown, so the grid is already filled when
        ' it appears.
        OpenDatabases()

    End Sub
#End Region             'Form Procedures

#Region " Navigation "

    '==========================================================================

#End Region             'Navigation

#Region " Button Click Events "

    '==========================================================================

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click

        ' On a form shown as a dialog, setting DialogResult closes it and returns OK to the
        ' caller.
        DialogResult = DialogResult.OK  'Puts value in sender result parameter

    End Sub

#End Region             'Button Click Events

End Class
