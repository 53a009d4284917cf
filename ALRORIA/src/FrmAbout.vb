' An About box that, when loaded, copies its owner's caption and icon and fills its labels from an
' AssemblyInfo instance; two link labels start a mailto address or a web page.
Option Strict On
Option Explicit On

Imports System.Windows.Forms


Public Class frmAbout

    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form must be shown with an owner; otherwise Owner is Nothing, the first line throws,
        ' and the catch shows that error message instead of filling the labels.
        Try
            ' Set the title of the form.
            Me.Text = "About " + Me.Owner.Text
            Me.Icon = Me.Owner.Icon
            ' Initialise all of the text displayed on the About Box.
            Dim y As New AssemblyInfo

            Me.lblTitle.Text = y.Title
            Me.lblVersion.Text = String.Format("Version {0}", y.Version)
            Me.lblCopyright.Text = y.Copyright
            Me.lblDescription.Text = y.Description
            Me.lblCodebase.Text = y.CodeBase
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub llEMail_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llEMail.LinkClicked
        Dim strTemp As String = ""
        strTemp = Me.llEMail.Text.ToString.Trim()
        ' The link's visible text, trimmed, becomes the mail address, so editing that label
        ' changes where mail goes.
        System.Diagnostics.Process.Start("mailto:" + strTemp.ToString)
        strTemp = Nothing
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        System.Diagnostics.Process.Start("iexplore", "http://www.vendor.example")
    End Sub
End Class
