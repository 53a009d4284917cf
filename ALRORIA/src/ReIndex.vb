' A partial Windows Forms class that sets up its designer controls in the constructor and records
' a caller-supplied flag in lIndexAllNow. It also holds VistaDB database and table handle fields,
' and its Dispose override releases the designer container before the base form cleans up.
Imports VistaDB.DDA
Imports System.Security.Cryptography
Partial Public Class ReIndex
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' VistaDB DDA interface handles; nothing in this part of the class assigns them.
    ''' </summary>
    Dim vDb As IVistaDBDatabase
    Dim tTable As IVistaDBTable
    Friend WithEvents GroupBox20 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkPartRet As System.Windows.Forms.CheckBox
    Friend WithEvents txtPartRetDate As System.Windows.Forms.TextBox
    Friend WithEvents txtPartRetUser As System.Windows.Forms.TextBox
    Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight
    Dim nTimes As Long
    Friend WithEvents SyraLioHelpProvider As System.Windows.Forms.HelpProvider
    Dim lClosed As Boolean
    ''' <summary>
    ''' Set only from the constructor argument, so the caller fixes this flag's value when it
    ''' creates the form.
    ''' </summary>
    Dim lIndexAllNow As Boolean

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox

    ''' <summary>
    ''' Controls are built first, then the flag is stored.
    ''' </summary>
    Public Sub New(ByVal lInd As Boolean)


        InitializeComponent()
        lIndexAllNow = lInd
    End Sub
    ''' <summary>
    ''' The designer container is freed only on an explicit dispose with a non-null container; the
    ''' base form cleanup always runs.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
