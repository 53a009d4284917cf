' Declares the controls of a Windows Forms dialog for a customer credit application and releases
' them when the form closes. The controls are a tab control with credit and legal pages, input
' fields for the applicant's business, principal, employer, trade-reference and bank details, a
' rich-text legal block, and several action buttons. Every control is a WithEvents field, so
' handlers in other parts of this partial class can attach to it with Handles clauses. The only
' behaviour here is disposal, which frees the designer's component container before the base form
' cleans up. One non-control field holds a customer key as a string for the rest of the class.
Option Strict Off
Option Explicit On

Imports C1.Win.C1FlexGrid
Imports System.Data.SqlClient
Imports C1.C1Report

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class CustApp : Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base Form still releases its window handle and child
        ' controls even if disposing the component container throws.
        Try
            ' Components are released only on an explicit Dispose call, where disposing is True,
            ' because during finalization other managed objects may already be gone. The Nothing
            ' check covers a form whose container was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The two TabPage fields that follow are named for the credit details and the legal terms.
    ''' </summary>
    Friend WithEvents CustTab As System.Windows.Forms.TabControl
    Friend WithEvents CustTabCredit As System.Windows.Forms.TabPage
    Friend WithEvents CustTabLegal As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    ''' <summary>
    ''' Phone, fax and other number-like fields use the C1 input text box, while names and addresses
    ''' use the standard TextBox. Code that reads or clears them must go through each control's own
    ''' type.
    ''' </summary>
    Friend WithEvents tdbCellNo As C1.Win.C1Input.C1TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCompany As System.Windows.Forms.TextBox
    Friend WithEvents txtDlNum As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtAddr1 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtAddr2 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    ''' <summary>
    ''' Flag stored as a checkbox, so its value is read as a Boolean Checked state rather than as
    ''' text.
    ''' </summary>
    Friend WithEvents ChkPORequired As System.Windows.Forms.CheckBox
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtPstNo As System.Windows.Forms.TextBox
    Friend WithEvents txtProvince As System.Windows.Forms.TextBox
    Friend WithEvents lblPstNo As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtPostalCode As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    ''' <summary>
    ''' A second Boolean flag, placed next to the PST number box and its label.
    ''' </summary>
    Friend WithEvents ChkPstExempt As System.Windows.Forms.CheckBox
    Friend WithEvents txtEMail As System.Windows.Forms.TextBox
    Friend WithEvents lblPhone As System.Windows.Forms.Label
    Friend WithEvents txtPrincipalName As System.Windows.Forms.TextBox
    Friend WithEvents TdbPhone As C1.Win.C1Input.C1TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents tdbFax As C1.Win.C1Input.C1TextBox
    Friend WithEvents lblFax As System.Windows.Forms.Label
    Friend WithEvents C1TSinNo As C1.Win.C1Input.C1TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' C1DDOB and C1DAppDate are both C1DateEdit controls, so dates come from the control's value
    ''' rather than from parsing typed text.
    ''' </summary>
    Friend WithEvents C1DDOB As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents C1TPrincipalPhone As C1.Win.C1Input.C1TextBox
    ''' <summary>
    ''' The principal, employer and bank blocks repeat the same address shape of two address lines,
    ''' city, province and postal code, plus a C1 phone box.
    ''' </summary>
    Friend WithEvents txtPrincipalAddr1 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtPrincipalAddr2 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtPrincipalCity As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtPrincipalProvince As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtPrincipalPostalCode As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents C1TEmployerPhone As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtEmployerAddr1 As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtEmployerAddr2 As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtEmployerCity As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtEmployerProvince As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtEmployerPostalCode As System.Windows.Forms.TextBox
    Friend WithEvents txtEmployer As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    ''' <summary>
    ''' The three trade references share one pattern, a name TextBox paired with a C1 phone box,
    ''' numbered 1 to 3 with a label for each.
    ''' </summary>
    Friend WithEvents C1TTrade1Phone As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtTradeName1 As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents C1TTrade3Phone As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtTradeName3 As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents C1TTrade2Phone As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtTradeName2 As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents C1TBankPhone As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtBankAddr1 As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents txtBankAddr2 As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents txtBankCity As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents txtBankProvince As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents txtBankPostalCode As System.Windows.Forms.TextBox
    Friend WithEvents txtBank As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    ''' <summary>
    ''' The bank account number is a plain TextBox, so no numeric format is enforced by its control
    ''' type.
    ''' </summary>
    Friend WithEvents txtBankAcc As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents C1DAppDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtPurchaseName As System.Windows.Forms.TextBox
    Friend WithEvents txtGstNo As System.Windows.Forms.TextBox
    Friend WithEvents lblGstNo As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' There are two Save/Cancel pairs and two Print buttons. Layout code decides where each one
    ''' sits, and each needs its own handler or a shared Handles list.
    ''' </summary>
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    ''' <summary>
    ''' RichTextBox is the only control type here that supports per-selection fonts, and it is
    ''' declared alongside the FontDialog and btnFont.
    ''' </summary>
    Friend WithEvents RichLegalText As System.Windows.Forms.RichTextBox
    Friend WithEvents btnSave1 As System.Windows.Forms.Button
    Friend WithEvents btnCancel1 As System.Windows.Forms.Button
    Friend WithEvents FontDialog As System.Windows.Forms.FontDialog
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' C1SizerLight resizes and repositions the form's controls in proportion when the form itself
    ''' is resized.
    ''' </summary>
    Friend WithEvents C1SLight As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents btnFont As System.Windows.Forms.Button
    Friend WithEvents btnPrint1 As System.Windows.Forms.Button
    Friend WithEvents btnPrint2 As System.Windows.Forms.Button
    ''' <summary>
    ''' HelpProvider attaches help strings or topics to individual controls so they can be shown on
    ''' F1.
    ''' </summary>
    Friend WithEvents CNetHelpProvider As HelpProvider
    ''' <summary>
    ''' C1NumericEdit is a numeric input, so C1NCrLimit yields a number rather than free text.
    ''' </summary>
    Friend WithEvents C1NCrLimit As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents Label20 As Label

    ''' <summary>
    ''' A class-level Dim is Private. Because Option Strict is Off, numeric values assigned to this
    ''' String convert implicitly, without a cast.
    ''' </summary>
    Dim cCustId As String
End Class
