''' <summary>
''' Shows a C1PrintDocument in a preview control titled with the trimmed caption. When the
''' constructor's print flag is set, the Load handler hides the form, clicks the preview toolbar's
''' Print button and closes; otherwise it sizes the form to nearly fill the screen.
''' </summary>
Public Class PreviewNew

    Dim cHeader As String
    Dim lPrint As Boolean
    Public Sub New(ByVal PrintDoc As C1.C1Preview.C1PrintDocument, ByVal cCap As String, ByVal lP As Boolean)

        ' This call is required by the designer.
        InitializeComponent()
        C1PInv.Document = PrintDoc
        cHeader = cCap.ToString.Trim
        lPrint = lP
        ' Add any initialization after the InitializeComponent() call.


    End Sub
    Private Sub PreviewNew_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        System.GC.Collect()
    End Sub
    Private Sub PreviewNew_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = cHeader.ToString
        If lPrint Then
            Me.Hide()
            ' Lets pending window messages run after hiding, before the print click.
            Application.DoEvents()
            C1PInv.ToolBars.File.Print.PerformClick()
            Me.Close()
        Else
            Dim rect As Rectangle = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea

            Me.Size = New System.Drawing.Size(rect.Width - 10, rect.Height - 10)
            Me.Location = New System.Drawing.Point(5, 5)


            ' Places the preview 40 pixels below the exit button; a button at Top 10 with Height
            ' 30 puts the preview at 80.
            C1PInv.Top = btnExit.Top + btnExit.Height + 40
            C1PInv.Height = Me.Height - (btnExit.Top + btnExit.Height + 40)
            C1PInv.Width = Me.Width - 25
            btnExit.Left = Me.Width - 150
            rect = Nothing
        End If
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' A modal form closes when DialogResult is set.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

End Class
